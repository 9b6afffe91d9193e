Partial Class frmPrireto
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrireto))
        '
        'ToolStripButton1
        '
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
        Me.XpPanel2.CaptionCornerType = UIComponents.CornerType.Top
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
        Me.XpPanel2.Size = New System.Drawing.Size(258, 99)
        Me.XpPanel2.TabIndex = 24
        Me.XpPanel2.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel2.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel2.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel2.Visible = False
        Me.XpPanel2.XPPanelStyle = UIComponents.XPPanelStyle.WindowsXP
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
        Me.GroupBox2.Controls.Add(Me.ProgressBar1)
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
        Me.XpPanel3.CaptionCornerType = UIComponents.CornerType.Top
        Me.XpPanel3.CaptionGradient.End = System.Drawing.Color.LightCyan
        Me.XpPanel3.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel3.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel3.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel3.Controls.Add(Me.TabControlPGM)
        Me.XpPanel3.Controls.Add(Me.lvPGM)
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
        Me.ListViewPGM.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListViewPGM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListViewPGM.FullRowSelect = True
        Me.ListViewPGM.GridLines = True
        Me.ListViewPGM.Location = New System.Drawing.Point(5, 5)
        Me.ListViewPGM.Name = "ListViewPGM"
        Me.ListViewPGM.Size = New System.Drawing.Size(506, 425)
        Me.ListViewPGM.TabIndex = 297
        Me.ListViewPGM.UseCompatibleStateImageBehavior = False
        Me.ListViewPGM.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "S/No."
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Date"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Time"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Temperature"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Emissivity"
        Me.ColumnHeader5.Width = 80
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
        Me.zedgraphPGM.ScrollGrace = 0.0R
        Me.zedgraphPGM.ScrollMaxX = 0.0R
        Me.zedgraphPGM.ScrollMaxY = 0.0R
        Me.zedgraphPGM.ScrollMaxY2 = 0.0R
        Me.zedgraphPGM.ScrollMinX = 0.0R
        Me.zedgraphPGM.ScrollMinY = 0.0R
        Me.zedgraphPGM.ScrollMinY2 = 0.0R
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
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(50, 551)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(803, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 18
        Me.ProgressBar1.Visible = False
        '
        'MenuStrip2
        '
        Me.MenuStrip2.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem5})
        Me.MenuStrip2.Location = New System.Drawing.Point(14, 23)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip2.Size = New System.Drawing.Size(93, 24)
        Me.MenuStrip2.TabIndex = 23
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator4, Me.ToolStripSeparator5, Me.ToolStripMenuItem4})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(37, 20)
        Me.ToolStripMenuItem3.Text = "File"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(89, 6)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(89, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(92, 22)
        Me.ToolStripMenuItem4.Text = "Exit"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(44, 20)
        Me.ToolStripMenuItem5.Text = "Help"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(95, 22)
        Me.ToolStripMenuItem6.Text = "Info"
        '
        'cmbBox_OfflineData
        '
        Me.cmbBox_OfflineData.FormattingEnabled = True
        Me.cmbBox_OfflineData.Location = New System.Drawing.Point(49, 435)
        Me.cmbBox_OfflineData.Name = "cmbBox_OfflineData"
        Me.cmbBox_OfflineData.Size = New System.Drawing.Size(121, 21)
        Me.cmbBox_OfflineData.TabIndex = 28
        Me.cmbBox_OfflineData.Visible = False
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
        Me.PictureBox1.Location = New System.Drawing.Point(57, 188)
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
        Me.Button1.Location = New System.Drawing.Point(103, 245)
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
        Me.Label58.Location = New System.Drawing.Point(109, 310)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(92, 16)
        Me.Label58.TabIndex = 10
        Me.Label58.Text = "Version : 1.0.0"
        '
        'BW
        '
        Me.BW.WorkerReportsProgress = True
        Me.BW.WorkerSupportsCancellation = True
        '
        'BW1
        '
        Me.BW1.WorkerReportsProgress = True
        Me.BW1.WorkerSupportsCancellation = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "TEXT files (*.txt)|*.txt"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer1PGM
        '
        Me.Timer1PGM.Interval = 1000
        '
        'BW1PGM
        '
        Me.BW1PGM.WorkerReportsProgress = True
        Me.BW1PGM.WorkerSupportsCancellation = True
        '
        'OpenFileDialog1PGM
        '
        Me.OpenFileDialog1PGM.FileName = "OpenFileDialog1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusbarText})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 709)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1370, 22)
        Me.StatusStrip1.TabIndex = 147
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        '_StatusbarText
        '
        Me._StatusbarText.Name = "_StatusbarText"
        Me._StatusbarText.Size = New System.Drawing.Size(0, 17)
        '
        'miniToolStrip
        '
        Me.miniToolStrip.AutoSize = False
        Me.miniToolStrip.BackColor = System.Drawing.Color.Transparent
        Me.miniToolStrip.CanOverflow = False
        Me.miniToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.miniToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.miniToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.miniToolStrip.Name = "miniToolStrip"
        Me.miniToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.miniToolStrip.Size = New System.Drawing.Size(106, 25)
        Me.miniToolStrip.TabIndex = 6
        '
        'Timer1P450
        '
        Me.Timer1P450.Enabled = True
        Me.Timer1P450.Interval = 2000
        '
        'OpenFileDialog1P450
        '
        Me.OpenFileDialog1P450.FileName = "OpenFileDialog1"
        '
        'BW1P450
        '
        Me.BW1P450.WorkerReportsProgress = True
        Me.BW1P450.WorkerSupportsCancellation = True
        '
        'GroupBoxPortable
        '
        Me.GroupBoxPortable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBoxPortable.Controls.Add(Me.TableLayoutPanelp450)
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
        Me.GroupBoxPortable.Controls.Add(Me.XPPanel_MainGroupP450)
        Me.GroupBoxPortable.Controls.Add(Me.rdClose)
        Me.GroupBoxPortable.Controls.Add(Me.ComboBox11)
        Me.GroupBoxPortable.Controls.Add(Me.rdLoadEvents)
        Me.GroupBoxPortable.Controls.Add(Me.ComboBox12)
        Me.GroupBoxPortable.Controls.Add(Me.XpPanel7)
        Me.GroupBoxPortable.Location = New System.Drawing.Point(830, 48)
        Me.GroupBoxPortable.Name = "GroupBoxPortable"
        Me.GroupBoxPortable.Size = New System.Drawing.Size(251, 218)
        Me.GroupBoxPortable.TabIndex = 148
        Me.GroupBoxPortable.TabStop = False
        Me.GroupBoxPortable.Visible = False
        '
        'TableLayoutPanelp450
        '
        Me.TableLayoutPanelp450.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanelp450.ColumnCount = 2
        Me.TableLayoutPanelp450.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelp450.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelp450.Controls.Add(Me.txt_emissP450, 1, 0)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label64, 0, 0)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label65, 0, 1)
        Me.TableLayoutPanelp450.Controls.Add(Me.cmbUnitP450, 1, 1)
        Me.TableLayoutPanelp450.Controls.Add(Me.cmb_tCL1P450, 1, 2)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label66, 0, 2)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label67, 0, 3)
        Me.TableLayoutPanelp450.Controls.Add(Me.txt_modelnoP450, 1, 3)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label68, 0, 4)
        Me.TableLayoutPanelp450.Controls.Add(Me.txt_basicrangeP450, 1, 4)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label69, 0, 5)
        Me.TableLayoutPanelp450.Controls.Add(Me.txt_srnoP450, 1, 5)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label70, 0, 6)
        Me.TableLayoutPanelp450.Controls.Add(Me.txt_swverP450, 1, 6)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label71, 0, 7)
        Me.TableLayoutPanelp450.Controls.Add(Me.txt_inttempP450, 1, 7)
        Me.TableLayoutPanelp450.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanelp450.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanelp450.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanelp450.Location = New System.Drawing.Point(45, 100)
        Me.TableLayoutPanelp450.Name = "TableLayoutPanelp450"
        Me.TableLayoutPanelp450.RowCount = 9
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelp450.Size = New System.Drawing.Size(201, 214)
        Me.TableLayoutPanelp450.TabIndex = 2
        '
        'txt_emissP450
        '
        Me.txt_emissP450.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_emissP450.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_emissP450.DecimalPlaces = 2
        Me.txt_emissP450.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_emissP450.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txt_emissP450.Location = New System.Drawing.Point(104, 4)
        Me.txt_emissP450.Name = "txt_emissP450"
        Me.txt_emissP450.Size = New System.Drawing.Size(93, 19)
        Me.txt_emissP450.TabIndex = 94
        '
        'Label64
        '
        Me.Label64.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(4, 6)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(93, 16)
        Me.Label64.TabIndex = 1
        Me.Label64.Text = "Emissivity"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(4, 33)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(93, 16)
        Me.Label65.TabIndex = 97
        Me.Label65.Text = "Unit"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbUnitP450
        '
        Me.cmbUnitP450.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbUnitP450.DropDownHeight = 80
        Me.cmbUnitP450.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnitP450.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbUnitP450.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnitP450.FormattingEnabled = True
        Me.cmbUnitP450.IntegralHeight = False
        Me.cmbUnitP450.Items.AddRange(New Object() {"°C", "°F"})
        Me.cmbUnitP450.Location = New System.Drawing.Point(101, 28)
        Me.cmbUnitP450.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbUnitP450.Name = "cmbUnitP450"
        Me.cmbUnitP450.Size = New System.Drawing.Size(93, 24)
        Me.cmbUnitP450.TabIndex = 0
        '
        'cmb_tCL1P450
        '
        Me.cmb_tCL1P450.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmb_tCL1P450.DropDownHeight = 80
        Me.cmb_tCL1P450.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_tCL1P450.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_tCL1P450.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_tCL1P450.FormattingEnabled = True
        Me.cmb_tCL1P450.IntegralHeight = False
        Me.cmb_tCL1P450.Location = New System.Drawing.Point(101, 55)
        Me.cmb_tCL1P450.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb_tCL1P450.Name = "cmb_tCL1P450"
        Me.cmb_tCL1P450.Size = New System.Drawing.Size(93, 24)
        Me.cmb_tCL1P450.TabIndex = 112
        '
        'Label66
        '
        Me.Label66.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(4, 55)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(93, 26)
        Me.Label66.TabIndex = 111
        Me.Label66.Text = "Clear Time (tCL)"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label67
        '
        Me.Label67.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(4, 86)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(93, 16)
        Me.Label67.TabIndex = 108
        Me.Label67.Text = "Model"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_modelnoP450
        '
        Me.txt_modelnoP450.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_modelnoP450.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_modelnoP450.Enabled = False
        Me.txt_modelnoP450.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_modelnoP450.ForeColor = System.Drawing.Color.Black
        Me.txt_modelnoP450.Location = New System.Drawing.Point(104, 85)
        Me.txt_modelnoP450.Multiline = True
        Me.txt_modelnoP450.Name = "txt_modelnoP450"
        Me.txt_modelnoP450.Size = New System.Drawing.Size(93, 19)
        Me.txt_modelnoP450.TabIndex = 116
        '
        'Label68
        '
        Me.Label68.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(4, 112)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(93, 16)
        Me.Label68.TabIndex = 1
        Me.Label68.Text = "Basic range"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_basicrangeP450
        '
        Me.txt_basicrangeP450.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_basicrangeP450.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_basicrangeP450.Enabled = False
        Me.txt_basicrangeP450.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_basicrangeP450.ForeColor = System.Drawing.Color.Black
        Me.txt_basicrangeP450.Location = New System.Drawing.Point(104, 111)
        Me.txt_basicrangeP450.Multiline = True
        Me.txt_basicrangeP450.Name = "txt_basicrangeP450"
        Me.txt_basicrangeP450.Size = New System.Drawing.Size(93, 18)
        Me.txt_basicrangeP450.TabIndex = 117
        '
        'Label69
        '
        Me.Label69.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(4, 139)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(93, 16)
        Me.Label69.TabIndex = 5
        Me.Label69.Text = "Serial number"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_srnoP450
        '
        Me.txt_srnoP450.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_srnoP450.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_srnoP450.Enabled = False
        Me.txt_srnoP450.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_srnoP450.ForeColor = System.Drawing.Color.Black
        Me.txt_srnoP450.Location = New System.Drawing.Point(104, 137)
        Me.txt_srnoP450.Multiline = True
        Me.txt_srnoP450.Name = "txt_srnoP450"
        Me.txt_srnoP450.Size = New System.Drawing.Size(93, 19)
        Me.txt_srnoP450.TabIndex = 118
        '
        'Label70
        '
        Me.Label70.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(4, 166)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(93, 16)
        Me.Label70.TabIndex = 6
        Me.Label70.Text = "FW Version"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_swverP450
        '
        Me.txt_swverP450.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_swverP450.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_swverP450.Enabled = False
        Me.txt_swverP450.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_swverP450.ForeColor = System.Drawing.Color.Black
        Me.txt_swverP450.Location = New System.Drawing.Point(104, 164)
        Me.txt_swverP450.Multiline = True
        Me.txt_swverP450.Name = "txt_swverP450"
        Me.txt_swverP450.Size = New System.Drawing.Size(93, 19)
        Me.txt_swverP450.TabIndex = 119
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(4, 189)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(93, 18)
        Me.Label71.TabIndex = 114
        Me.Label71.Text = "Internal Temp"
        '
        'txt_inttempP450
        '
        Me.txt_inttempP450.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_inttempP450.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_inttempP450.Enabled = False
        Me.txt_inttempP450.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_inttempP450.ForeColor = System.Drawing.Color.Black
        Me.txt_inttempP450.Location = New System.Drawing.Point(104, 192)
        Me.txt_inttempP450.Multiline = True
        Me.txt_inttempP450.Name = "txt_inttempP450"
        Me.txt_inttempP450.Size = New System.Drawing.Size(93, 17)
        Me.txt_inttempP450.TabIndex = 120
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
        Me.XpPanel1P450.CaptionCornerType = UIComponents.CornerType.Top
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
        Me.XpPanel1P450.Location = New System.Drawing.Point(257, 96)
        Me.XpPanel1P450.Name = "XpPanel1P450"
        Me.XpPanel1P450.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel1P450.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel1P450.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.XpPanel1P450.Size = New System.Drawing.Size(0, 498)
        Me.XpPanel1P450.TabIndex = 618
        Me.XpPanel1P450.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel1P450.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel1P450.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel1P450.XPPanelStyle = UIComponents.XPPanelStyle.WindowsXP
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
        Me.ListViewRecordP450.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23})
        Me.ListViewRecordP450.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListViewRecordP450.FullRowSelect = True
        Me.ListViewRecordP450.GridLines = True
        Me.ListViewRecordP450.Location = New System.Drawing.Point(0, 0)
        Me.ListViewRecordP450.Name = "ListViewRecordP450"
        Me.ListViewRecordP450.Size = New System.Drawing.Size(723, 418)
        Me.ListViewRecordP450.TabIndex = 297
        Me.ListViewRecordP450.UseCompatibleStateImageBehavior = False

    End Sub

End Class
