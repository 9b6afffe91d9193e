Partial Class allInPrireToNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(allInPrireToNew))
        Dim DataGridViewCellStyle104 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle105 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle106 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(1092, 79)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(238, 64)
        Me.TableLayoutPanel10.TabIndex = 19
        Me.TableLayoutPanel10.Visible = False
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(4, 8)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(92, 16)
        Me.Label57.TabIndex = 110
        Me.Label57.Text = "Com-Port"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator2})
        Me.ToolStrip2.Location = New System.Drawing.Point(100, 33)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(106, 25)
        Me.ToolStrip2.TabIndex = 6
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(88, 22)
        Me.ToolStripButton1.Text = "Connect"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ComboBox3
        '
        Me.ComboBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ComboBox3.DropDownHeight = 80
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.IntegralHeight = False
        Me.ComboBox3.Location = New System.Drawing.Point(100, 1)
        Me.ComboBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(126, 24)
        Me.ComboBox3.TabIndex = 0
        '
        'XpPanel2
        '
        Me.XpPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel2.AnimationRate = 2
        Me.XpPanel2.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel2.Caption = "Match Temparature"
        Me.XpPanel2.CaptionCornerType = UIComponents.CornerType.Upper
        Me.XpPanel2.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel2.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel2.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel2.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel2.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel2.ImageItems.ImageSet = Nothing
        Me.XpPanel2.Location = New System.Drawing.Point(1060, 189)
        Me.XpPanel2.Name = "XpPanel2"
        Me.XpPanel2.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel2.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel2.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.XpPanel2.Size = New System.Drawing.Size(446, 99)
        Me.XpPanel2.TabIndex = 24
        Me.XpPanel2.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel2.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel2.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel2.Visible = False
        Me.XpPanel2.XPPanelStyle = UIComponents.XPPanelStyle.Office2007
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(554, 23)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(100, 20)
        Me.TextBox6.TabIndex = 21
        Me.TextBox6.Visible = False
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(409, 23)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox4.TabIndex = 20
        Me.ComboBox4.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.XpPanel3)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.ComboBox5)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox2.Location = New System.Drawing.Point(332, 22)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(935, 639)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        '
        'XpPanel3
        '
        Me.XpPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel3.AnimationRate = 2
        Me.XpPanel3.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel3.Caption = "Data From Memory"
        Me.XpPanel3.CaptionCornerType = UIComponents.CornerType.Upper
        Me.XpPanel3.CaptionGradient.End = System.Drawing.Color.LightCyan
        Me.XpPanel3.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel3.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel3.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel3.Controls.Add(Me.TabControlPGM)
        Me.XpPanel3.Controls.Add(Me.lvPGM)
        Me.XpPanel3.Controls.Add(Me.ProgressBar1)
        Me.XpPanel3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel3.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel3.ImageItems.ImageSet = Nothing
        Me.XpPanel3.IsFixedHeight = True
        Me.XpPanel3.Location = New System.Drawing.Point(50, 78)
        Me.XpPanel3.Name = "XpPanel3"
        Me.XpPanel3.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel3.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel3.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel3.Size = New System.Drawing.Size(803, 525)
        Me.XpPanel3.TabIndex = 568
        Me.XpPanel3.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel3.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel3.VertAlignment = System.Drawing.StringAlignment.Center
        '
        'TabControlPGM
        '
        Me.TabControlPGM.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControlPGM.Controls.Add(Me.TabPage3)
        Me.TabControlPGM.Controls.Add(Me.TabPage4)
        Me.TabControlPGM.Location = New System.Drawing.Point(34, 43)
        Me.TabControlPGM.Name = "TabControlPGM"
        Me.TabControlPGM.SelectedIndex = 0
        Me.TabControlPGM.Size = New System.Drawing.Size(733, 423)
        Me.TabControlPGM.TabIndex = 598
        Me.TabControlPGM.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.ListViewPGM)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(725, 394)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Historical Data                   "
        '
        'ListViewPGM
        '
        Me.ListViewPGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ListViewPGM.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.ListViewPGM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListViewPGM.FullRowSelect = True
        Me.ListViewPGM.GridLines = True
        Me.ListViewPGM.Location = New System.Drawing.Point(5, 5)
        Me.ListViewPGM.Name = "ListViewPGM"
        Me.ListViewPGM.Size = New System.Drawing.Size(506, 399)
        Me.ListViewPGM.TabIndex = 297
        Me.ListViewPGM.UseCompatibleStateImageBehavior = False
        Me.ListViewPGM.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "S/No."
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Date"
        Me.ColumnHeader10.Width = 100
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Time"
        Me.ColumnHeader11.Width = 100
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Temperature"
        Me.ColumnHeader12.Width = 100
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Emissivity"
        Me.ColumnHeader13.Width = 80
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.zedgraphPGM)
        Me.TabPage4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(725, 394)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Historical Trend                   "
        '
        'zedgraphPGM
        '
        Me.zedgraphPGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.zedgraphPGM.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zedgraphPGM.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.zedgraphPGM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.zedgraphPGM.IsShowHScrollBar = True
        Me.zedgraphPGM.Location = New System.Drawing.Point(4, 3)
        Me.zedgraphPGM.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.zedgraphPGM.Name = "zedgraphPGM"
        Me.zedgraphPGM.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zedgraphPGM.ScrollGrace = 0
        Me.zedgraphPGM.ScrollMaxX = 0
        Me.zedgraphPGM.ScrollMaxY = 0
        Me.zedgraphPGM.ScrollMaxY2 = 0
        Me.zedgraphPGM.ScrollMinX = 0
        Me.zedgraphPGM.ScrollMinY = 0
        Me.zedgraphPGM.ScrollMinY2 = 0
        Me.zedgraphPGM.Size = New System.Drawing.Size(714, 423)
        Me.zedgraphPGM.TabIndex = 4
        '
        'lvPGM
        '
        Me.lvPGM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lvPGM.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18})
        Me.lvPGM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvPGM.FullRowSelect = True
        Me.lvPGM.GridLines = True
        Me.lvPGM.Location = New System.Drawing.Point(34, 44)
        Me.lvPGM.Name = "lvPGM"
        Me.lvPGM.Size = New System.Drawing.Size(506, 423)
        Me.lvPGM.TabIndex = 565
        Me.lvPGM.UseCompatibleStateImageBehavior = False
        Me.lvPGM.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "S/No."
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Date"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader15.Width = 100
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Time"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader16.Width = 100
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Temp"
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader17.Width = 100
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Emissivity"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader18.Width = 117
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(22, 495)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(776, 26)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 18
        Me.ProgressBar1.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Teal
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(623, 74)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(48, 23)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "Close"
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'ComboBox5
        '
        Me.ComboBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ComboBox5.DropDownHeight = 80
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.IntegralHeight = False
        Me.ComboBox5.Items.AddRange(New Object() {"4 -20 mA", "0 -20 mA", "0 -10 V"})
        Me.ComboBox5.Location = New System.Drawing.Point(63, 510)
        Me.ComboBox5.Margin = New System.Windows.Forms.Padding(0)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(109, 24)
        Me.ComboBox5.TabIndex = 1
        Me.ComboBox5.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.btnLoadeventsPGM)
        Me.Panel1.Controls.Add(Me.Label59)
        Me.Panel1.Controls.Add(Me.lblNofEvents)
        Me.Panel1.Controls.Add(Me.btnSaveEventsPGm)
        Me.Panel1.Controls.Add(Me.btnClearMemPGM)
        Me.Panel1.Controls.Add(Me.btnRetriveEventPGM)
        Me.Panel1.Location = New System.Drawing.Point(33, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(865, 63)
        Me.Panel1.TabIndex = 569
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Teal
        Me.Button6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(744, 10)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(106, 43)
        Me.Button6.TabIndex = 7
        Me.Button6.Text = "Close Events "
        Me.Button6.UseVisualStyleBackColor = False
        '
        'btnLoadeventsPGM
        '
        Me.btnLoadeventsPGM.BackColor = System.Drawing.Color.Teal
        Me.btnLoadeventsPGM.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadeventsPGM.ForeColor = System.Drawing.Color.White
        Me.btnLoadeventsPGM.Location = New System.Drawing.Point(636, 9)
        Me.btnLoadeventsPGM.Name = "btnLoadeventsPGM"
        Me.btnLoadeventsPGM.Size = New System.Drawing.Size(106, 43)
        Me.btnLoadeventsPGM.TabIndex = 6
        Me.btnLoadeventsPGM.Text = "Load Events "
        Me.btnLoadeventsPGM.UseVisualStyleBackColor = False
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(12, 17)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(172, 16)
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "No of Events Present : "
        '
        'lblNofEvents
        '
        Me.lblNofEvents.BackColor = System.Drawing.Color.White
        Me.lblNofEvents.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNofEvents.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNofEvents.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblNofEvents.Location = New System.Drawing.Point(190, 11)
        Me.lblNofEvents.Name = "lblNofEvents"
        Me.lblNofEvents.Size = New System.Drawing.Size(53, 34)
        Me.lblNofEvents.TabIndex = 0
        '
        'btnSaveEventsPGm
        '
        Me.btnSaveEventsPGm.BackColor = System.Drawing.Color.Teal
        Me.btnSaveEventsPGm.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveEventsPGm.ForeColor = System.Drawing.Color.White
        Me.btnSaveEventsPGm.Location = New System.Drawing.Point(530, 9)
        Me.btnSaveEventsPGm.Name = "btnSaveEventsPGm"
        Me.btnSaveEventsPGm.Size = New System.Drawing.Size(106, 43)
        Me.btnSaveEventsPGm.TabIndex = 5
        Me.btnSaveEventsPGm.Text = "Save Events "
        Me.btnSaveEventsPGm.UseVisualStyleBackColor = False
        '
        'btnClearMemPGM
        '
        Me.btnClearMemPGM.BackColor = System.Drawing.Color.Teal
        Me.btnClearMemPGM.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearMemPGM.ForeColor = System.Drawing.Color.White
        Me.btnClearMemPGM.Location = New System.Drawing.Point(414, 9)
        Me.btnClearMemPGM.Name = "btnClearMemPGM"
        Me.btnClearMemPGM.Size = New System.Drawing.Size(106, 43)
        Me.btnClearMemPGM.TabIndex = 2
        Me.btnClearMemPGM.Text = "Clear Memory"
        Me.btnClearMemPGM.UseVisualStyleBackColor = False
        '
        'btnRetriveEventPGM
        '
        Me.btnRetriveEventPGM.BackColor = System.Drawing.Color.Teal
        Me.btnRetriveEventPGM.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRetriveEventPGM.ForeColor = System.Drawing.Color.White
        Me.btnRetriveEventPGM.Location = New System.Drawing.Point(268, 9)
        Me.btnRetriveEventPGM.Name = "btnRetriveEventPGM"
        Me.btnRetriveEventPGM.Size = New System.Drawing.Size(125, 43)
        Me.btnRetriveEventPGM.TabIndex = 2
        Me.btnRetriveEventPGM.Text = "Retrive  Events"
        Me.btnRetriveEventPGM.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(49, 435)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 28
        Me.ComboBox1.Visible = False
        '
        'GroupBoxPortable
        '
        Me.GroupBoxPortable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBoxPortable.Controls.Add(Me.TableLayoutPanel11)
        Me.GroupBoxPortable.Controls.Add(Me.rdBack)
        Me.GroupBoxPortable.Controls.Add(Me.Label56)
        Me.GroupBoxPortable.Controls.Add(Me.rdSaveEvents)
        Me.GroupBoxPortable.Controls.Add(Me.rdShowData)
        Me.GroupBoxPortable.Controls.Add(Me.rdShowGraph)
        Me.GroupBoxPortable.Controls.Add(Me.XpPanel1P450)
        Me.GroupBoxPortable.Controls.Add(Me.lblEventsP450)
        Me.GroupBoxPortable.Controls.Add(Me.ProgressBar2)
        Me.GroupBoxPortable.Controls.Add(Me.Label61)
        Me.GroupBoxPortable.Controls.Add(Me.rdSaveallEvents)
        Me.GroupBoxPortable.Controls.Add(Me.ComboBox6)
        Me.GroupBoxPortable.Controls.Add(Me.Label62)
        Me.GroupBoxPortable.Controls.Add(Me.ComboBox7)
        Me.GroupBoxPortable.Controls.Add(Me.rdShowEvents)
        Me.GroupBoxPortable.Controls.Add(Me.rdClearMem)
        Me.GroupBoxPortable.Controls.Add(Me.rdClose)
        Me.GroupBoxPortable.Controls.Add(Me.ComboBox11)
        Me.GroupBoxPortable.Controls.Add(Me.rdLoadEvents)
        Me.GroupBoxPortable.Controls.Add(Me.ComboBox12)
        Me.GroupBoxPortable.Controls.Add(Me.XpPanel7)
        Me.GroupBoxPortable.Controls.Add(Me.XPPanel_MainGroupP450)
        Me.GroupBoxPortable.Location = New System.Drawing.Point(1119, 60)
        Me.GroupBoxPortable.Name = "GroupBoxPortable"
        Me.GroupBoxPortable.Size = New System.Drawing.Size(547, 674)
        Me.GroupBoxPortable.TabIndex = 149
        Me.GroupBoxPortable.TabStop = False
        Me.GroupBoxPortable.Visible = False
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.AutoScroll = True
        Me.TableLayoutPanel11.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.5!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.5!))
        Me.TableLayoutPanel11.Controls.Add(Me.Label63, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.ToolStrip3, 1, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.ComboBox8, 1, 0)
        Me.TableLayoutPanel11.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanel11.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(132, 647)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 2
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(201, 56)
        Me.TableLayoutPanel11.TabIndex = 6
        Me.TableLayoutPanel11.Visible = False
        '
        'Label63
        '
        Me.Label63.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(4, 4)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(82, 16)
        Me.Label63.TabIndex = 110
        Me.Label63.Text = "Com-Port"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton3, Me.ToolStripSeparator6})
        Me.ToolStrip3.Location = New System.Drawing.Point(90, 24)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip3.Size = New System.Drawing.Size(106, 25)
        Me.ToolStrip3.TabIndex = 6
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(88, 22)
        Me.ToolStripButton3.Text = "Connect"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ComboBox8
        '
        Me.ComboBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ComboBox8.DropDownHeight = 80
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.IntegralHeight = False
        Me.ComboBox8.Location = New System.Drawing.Point(90, 1)
        Me.ComboBox8.Margin = New System.Windows.Forms.Padding(0)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(104, 21)
        Me.ComboBox8.TabIndex = 0
        '
        'rdBack
        '
        Me.rdBack.AutoSize = True
        Me.rdBack.Enabled = False
        Me.rdBack.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdBack.ForeColor = System.Drawing.Color.Navy
        Me.rdBack.Location = New System.Drawing.Point(868, 64)
        Me.rdBack.Name = "rdBack"
        Me.rdBack.Size = New System.Drawing.Size(99, 20)
        Me.rdBack.TabIndex = 622
        Me.rdBack.TabStop = True
        Me.rdBack.Text = "Numerical"
        Me.rdBack.UseVisualStyleBackColor = True
        Me.rdBack.Visible = False
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label56.Location = New System.Drawing.Point(249, 72)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(419, 23)
        Me.Label56.TabIndex = 620
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label56.Visible = False
        '
        'rdSaveEvents
        '
        Me.rdSaveEvents.AutoSize = True
        Me.rdSaveEvents.Enabled = False
        Me.rdSaveEvents.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdSaveEvents.ForeColor = System.Drawing.Color.Navy
        Me.rdSaveEvents.Location = New System.Drawing.Point(973, 64)
        Me.rdSaveEvents.Name = "rdSaveEvents"
        Me.rdSaveEvents.Size = New System.Drawing.Size(192, 20)
        Me.rdSaveEvents.TabIndex = 623
        Me.rdSaveEvents.TabStop = True
        Me.rdSaveEvents.Text = "Save Blockwise Events"
        Me.rdSaveEvents.UseVisualStyleBackColor = True
        Me.rdSaveEvents.Visible = False
        '
        'rdShowData
        '
        Me.rdShowData.Enabled = False
        Me.rdShowData.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdShowData.ForeColor = System.Drawing.Color.Navy
        Me.rdShowData.Location = New System.Drawing.Point(674, 63)
        Me.rdShowData.Name = "rdShowData"
        Me.rdShowData.Size = New System.Drawing.Size(69, 20)
        Me.rdShowData.TabIndex = 621
        Me.rdShowData.TabStop = True
        Me.rdShowData.Text = "Data"
        Me.rdShowData.UseVisualStyleBackColor = True
        Me.rdShowData.Visible = False
        '
        'rdShowGraph
        '
        Me.rdShowGraph.AutoSize = True
        Me.rdShowGraph.Enabled = False
        Me.rdShowGraph.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdShowGraph.ForeColor = System.Drawing.Color.Navy
        Me.rdShowGraph.Location = New System.Drawing.Point(752, 63)
        Me.rdShowGraph.Name = "rdShowGraph"
        Me.rdShowGraph.Size = New System.Drawing.Size(112, 20)
        Me.rdShowGraph.TabIndex = 619
        Me.rdShowGraph.TabStop = True
        Me.rdShowGraph.Text = "Graph Mode"
        Me.rdShowGraph.UseVisualStyleBackColor = True
        Me.rdShowGraph.Visible = False
        '
        'XpPanel1P450
        '
        Me.XpPanel1P450.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel1P450.AnimationRate = 2
        Me.XpPanel1P450.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel1P450.Caption = "Data Details"
        Me.XpPanel1P450.CaptionCornerType = UIComponents.CornerType.Upper
        Me.XpPanel1P450.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel1P450.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel1P450.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel1P450.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel1P450.Controls.Add(Me.TabControlP450)
        Me.XpPanel1P450.Controls.Add(Me.dgv1P450)
        Me.XpPanel1P450.Controls.Add(Me.dgv2P450)
        Me.XpPanel1P450.Controls.Add(Me.zg_recordviewP450)
        Me.XpPanel1P450.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel1P450.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel1P450.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel1P450.ImageItems.ImageSet = Nothing
        Me.XpPanel1P450.Location = New System.Drawing.Point(292, 96)
        Me.XpPanel1P450.Name = "XpPanel1P450"
        Me.XpPanel1P450.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel1P450.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel1P450.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.XpPanel1P450.Size = New System.Drawing.Size(296, 498)
        Me.XpPanel1P450.TabIndex = 618
        Me.XpPanel1P450.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel1P450.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel1P450.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel1P450.XPPanelStyle = UIComponents.XPPanelStyle.Office2007
        '
        'TabControlP450
        '
        Me.TabControlP450.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControlP450.Controls.Add(Me.TabPage5)
        Me.TabControlP450.Controls.Add(Me.TabPage6)
        Me.TabControlP450.Location = New System.Drawing.Point(12, 45)
        Me.TabControlP450.Name = "TabControlP450"
        Me.TabControlP450.SelectedIndex = 0
        Me.TabControlP450.Size = New System.Drawing.Size(727, 433)
        Me.TabControlP450.TabIndex = 597
        Me.TabControlP450.Visible = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.ListViewRecordP450)
        Me.TabPage5.Controls.Add(Me.GroupBox3)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(719, 404)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Historical Data                   "
        '
        'ListViewRecordP450
        '
        Me.ListViewRecordP450.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ListViewRecordP450.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24})
        Me.ListViewRecordP450.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListViewRecordP450.FullRowSelect = True
        Me.ListViewRecordP450.GridLines = True
        Me.ListViewRecordP450.Location = New System.Drawing.Point(0, 0)
        Me.ListViewRecordP450.Name = "ListViewRecordP450"
        Me.ListViewRecordP450.Size = New System.Drawing.Size(723, 418)
        Me.ListViewRecordP450.TabIndex = 297
        Me.ListViewRecordP450.UseCompatibleStateImageBehavior = False
        Me.ListViewRecordP450.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "S/No."
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Block"
        Me.ColumnHeader20.Width = 100
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Date"
        Me.ColumnHeader21.Width = 100
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Time"
        Me.ColumnHeader22.Width = 100
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Temperature"
        Me.ColumnHeader23.Width = 80
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Emmissivity"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.PictureBox3)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox3.Location = New System.Drawing.Point(272, 45)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(319, 202)
        Me.GroupBox3.TabIndex = 127
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(57, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(210, 85)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 120
        Me.PictureBox3.TabStop = False
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(103, 151)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 29)
        Me.Button2.TabIndex = 119
        Me.Button2.Text = "Close"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(109, 122)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(92, 16)
        Me.Label54.TabIndex = 10
        Me.Label54.Text = "Version : 1.0.0"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.zgRecordAllP450)
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.TabPage6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(719, 404)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Historical Trend                   "
        '
        'zgRecordAllP450
        '
        Me.zgRecordAllP450.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.zgRecordAllP450.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zgRecordAllP450.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.zgRecordAllP450.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.zgRecordAllP450.IsShowHScrollBar = True
        Me.zgRecordAllP450.Location = New System.Drawing.Point(4, 3)
        Me.zgRecordAllP450.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.zgRecordAllP450.Name = "zgRecordAllP450"
        Me.zgRecordAllP450.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zgRecordAllP450.ScrollGrace = 0
        Me.zgRecordAllP450.ScrollMaxX = 0
        Me.zgRecordAllP450.ScrollMaxY = 0
        Me.zgRecordAllP450.ScrollMaxY2 = 0
        Me.zgRecordAllP450.ScrollMinX = 0
        Me.zgRecordAllP450.ScrollMinY = 0
        Me.zgRecordAllP450.ScrollMinY2 = 0
        Me.zgRecordAllP450.Size = New System.Drawing.Size(700, 432)
        Me.zgRecordAllP450.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label58)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(406, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(319, 202)
        Me.GroupBox1.TabIndex = 127
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(57, 152)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(210, 85)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 120
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(103, 227)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 29)
        Me.Button1.TabIndex = 119
        Me.Button1.Text = "Close"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(109, 274)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(92, 16)
        Me.Label58.TabIndex = 10
        Me.Label58.Text = "Version : 1.0.0"
        '
        'dgv1P450
        '
        Me.dgv1P450.AllowUserToResizeColumns = False
        DataGridViewCellStyle104.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle104.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv1P450.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle104
        Me.dgv1P450.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.dgv1P450.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgv1P450.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle105.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle105.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle105.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle105.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle105.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle105.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv1P450.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle105
        Me.dgv1P450.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv1P450.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgv1P450.Location = New System.Drawing.Point(12, 46)
        Me.dgv1P450.Name = "dgv1P450"
        Me.dgv1P450.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv1P450.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv1P450.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv1P450.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv1P450.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv1P450.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv1P450.Size = New System.Drawing.Size(700, 432)
        Me.dgv1P450.TabIndex = 147
        '
        'dgv2P450
        '
        Me.dgv2P450.AllowUserToResizeColumns = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv2P450.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgv2P450.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.dgv2P450.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle106.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle106.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle106.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle106.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle106.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle106.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv2P450.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle106
        Me.dgv2P450.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv2P450.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgv2P450.Location = New System.Drawing.Point(12, 46)
        Me.dgv2P450.Name = "dgv2P450"
        Me.dgv2P450.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv2P450.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv2P450.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv2P450.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv2P450.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv2P450.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv2P450.Size = New System.Drawing.Size(700, 428)
        Me.dgv2P450.TabIndex = 146
        '
        'zg_recordviewP450
        '
        Me.zg_recordviewP450.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg_recordviewP450.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.zg_recordviewP450.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.zg_recordviewP450.IsShowHScrollBar = True
        Me.zg_recordviewP450.Location = New System.Drawing.Point(12, 46)
        Me.zg_recordviewP450.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.zg_recordviewP450.Name = "zg_recordviewP450"
        Me.zg_recordviewP450.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg_recordviewP450.ScrollGrace = 0
        Me.zg_recordviewP450.ScrollMaxX = 0
        Me.zg_recordviewP450.ScrollMaxY = 0
        Me.zg_recordviewP450.ScrollMaxY2 = 0
        Me.zg_recordviewP450.ScrollMinX = 0
        Me.zg_recordviewP450.ScrollMinY = 0
        Me.zg_recordviewP450.ScrollMinY2 = 0
    End Sub
End Class
