Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrireto))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'ListViewRecordP450
        '
        Me.ListViewRecordP450.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "S/No."
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Date"
        Me.ColumnHeader20.Width = 100
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Time"
        Me.ColumnHeader21.Width = 100
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Temperature"
        Me.ColumnHeader22.Width = 100
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Emissivity"
        Me.ColumnHeader23.Width = 80
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.PictureBox3)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Label6)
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
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(109, 122)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Version : 1.0.0"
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
        Me.zgRecordAllP450.ScrollGrace = 0.0R
        Me.zgRecordAllP450.ScrollMaxX = 0.0R
        Me.zgRecordAllP450.ScrollMaxY = 0.0R
        Me.zgRecordAllP450.ScrollMaxY2 = 0.0R
        Me.zgRecordAllP450.ScrollMinX = 0.0R
        Me.zgRecordAllP450.ScrollMinY = 0.0R
        Me.zgRecordAllP450.ScrollMinY2 = 0.0R
        Me.zgRecordAllP450.Size = New System.Drawing.Size(700, 432)
        Me.zgRecordAllP450.TabIndex = 4
        '
        'dgv1P450
        '
        Me.dgv1P450.AllowUserToResizeColumns = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv1P450.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv1P450.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.dgv1P450.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgv1P450.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv1P450.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv1P450.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1P450.Location = New System.Drawing.Point(12, 46)
        Me.dgv1P450.Name = "dgv1P450"
        Me.dgv1P450.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv1P450.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv1P450.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv1P450.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv1P450.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv1P450.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv1P450.Size = New System.Drawing.Size(700, 432)
        Me.dgv1P450.TabIndex = 147
        '
        'dgv2P450
        '
        Me.dgv2P450.AllowUserToResizeColumns = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv2P450.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv2P450.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.dgv2P450.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv2P450.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv2P450.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv2P450.Location = New System.Drawing.Point(12, 46)
        Me.dgv2P450.Name = "dgv2P450"
        Me.dgv2P450.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv2P450.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgv2P450.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv2P450.RowsDefaultCellStyle = DataGridViewCellStyle8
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
        Me.zg_recordviewP450.ScrollGrace = 0.0R
        Me.zg_recordviewP450.ScrollMaxX = 0.0R
        Me.zg_recordviewP450.ScrollMaxY = 0.0R
        Me.zg_recordviewP450.ScrollMaxY2 = 0.0R
        Me.zg_recordviewP450.ScrollMinX = 0.0R
        Me.zg_recordviewP450.ScrollMinY = 0.0R
        Me.zg_recordviewP450.ScrollMinY2 = 0.0R
        Me.zg_recordviewP450.Size = New System.Drawing.Size(731, 440)
        Me.zg_recordviewP450.TabIndex = 16
        Me.zg_recordviewP450.Visible = False
        '
        'lblEventsP450
        '
        Me.lblEventsP450.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventsP450.ForeColor = System.Drawing.Color.Red
        Me.lblEventsP450.Location = New System.Drawing.Point(445, 16)
        Me.lblEventsP450.Name = "lblEventsP450"
        Me.lblEventsP450.Size = New System.Drawing.Size(74, 28)
        Me.lblEventsP450.TabIndex = 600
        Me.lblEventsP450.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar2
        '
        Me.ProgressBar2.ForeColor = System.Drawing.Color.DarkOrchid
        Me.ProgressBar2.Location = New System.Drawing.Point(27, 616)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(1165, 27)
        Me.ProgressBar2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar2.TabIndex = 609
        Me.ProgressBar2.Visible = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label61.Location = New System.Drawing.Point(230, 19)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(214, 18)
        Me.Label61.TabIndex = 601
        Me.Label61.Text = "No of Events  Present :--"
        '
        'rdSaveallEvents
        '
        Me.rdSaveallEvents.AutoSize = True
        Me.rdSaveallEvents.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdSaveallEvents.ForeColor = System.Drawing.SystemColors.MenuText
        Me.rdSaveallEvents.Location = New System.Drawing.Point(829, 19)
        Me.rdSaveallEvents.Name = "rdSaveallEvents"
        Me.rdSaveallEvents.Size = New System.Drawing.Size(132, 22)
        Me.rdSaveallEvents.TabIndex = 612
        Me.rdSaveallEvents.TabStop = True
        Me.rdSaveallEvents.Text = "Save Events "
        Me.rdSaveallEvents.UseVisualStyleBackColor = True
        '
        'ComboBox6
        '
        Me.ComboBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ComboBox6.DropDownHeight = 80
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.IntegralHeight = False
        Me.ComboBox6.Location = New System.Drawing.Point(121, 467)
        Me.ComboBox6.Margin = New System.Windows.Forms.Padding(0)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(93, 24)
        Me.ComboBox6.TabIndex = 603
        Me.ComboBox6.Visible = False
        '
        'Label62
        '
        Me.Label62.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(24, 355)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(92, 16)
        Me.Label62.TabIndex = 602
        Me.Label62.Text = "Response time"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label62.Visible = False
        '
        'ComboBox7
        '
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(149, 552)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(65, 21)
        Me.ComboBox7.TabIndex = 604
        Me.ComboBox7.Visible = False
        '
        'rdShowEvents
        '
        Me.rdShowEvents.AutoSize = True
        Me.rdShowEvents.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdShowEvents.ForeColor = System.Drawing.SystemColors.MenuText
        Me.rdShowEvents.Location = New System.Drawing.Point(547, 19)
        Me.rdShowEvents.Name = "rdShowEvents"
        Me.rdShowEvents.Size = New System.Drawing.Size(130, 22)
        Me.rdShowEvents.TabIndex = 611
        Me.rdShowEvents.TabStop = True
        Me.rdShowEvents.Text = "Show Events"
        Me.rdShowEvents.UseVisualStyleBackColor = True
        '
        'rdClearMem
        '
        Me.rdClearMem.AutoSize = True
        Me.rdClearMem.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdClearMem.ForeColor = System.Drawing.SystemColors.MenuText
        Me.rdClearMem.Location = New System.Drawing.Point(683, 19)
        Me.rdClearMem.Name = "rdClearMem"
        Me.rdClearMem.Size = New System.Drawing.Size(137, 22)
        Me.rdClearMem.TabIndex = 610
        Me.rdClearMem.TabStop = True
        Me.rdClearMem.Text = "Clear Memory"
        Me.rdClearMem.UseVisualStyleBackColor = True
        '
        'XPPanel_MainGroupP450
        '
        Me.XPPanel_MainGroupP450.AutoScroll = True
        Me.XPPanel_MainGroupP450.BackColor = System.Drawing.Color.Transparent
        Me.XPPanel_MainGroupP450.Controls.Add(Me.XpPanel4)
        Me.XPPanel_MainGroupP450.Location = New System.Drawing.Point(11, 509)
        Me.XPPanel_MainGroupP450.Name = "XPPanel_MainGroupP450"
        Me.XPPanel_MainGroupP450.PanelGradient = CType(resources.GetObject("XPPanel_MainGroupP450.PanelGradient"), UIComponents.GradientColor)
        Me.XPPanel_MainGroupP450.Size = New System.Drawing.Size(223, 403)
        Me.XPPanel_MainGroupP450.TabIndex = 606
        '
        'XpPanel4
        '
        Me.XpPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel4.AnimationRate = 2
        Me.XpPanel4.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel4.Caption = "Communication"
        Me.XpPanel4.CaptionCornerType = UIComponents.CornerType.Top
        Me.XpPanel4.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel4.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel4.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel4.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel4.Controls.Add(Me.TableLayoutPanel11)
        Me.XpPanel4.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel4.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel4.ImageItems.ImageSet = Nothing
        Me.XpPanel4.Location = New System.Drawing.Point(8, 8)
        Me.XpPanel4.Name = "XpPanel4"
        Me.XpPanel4.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel4.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel4.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.XpPanel4.Size = New System.Drawing.Size(207, 98)
        Me.XpPanel4.TabIndex = 7
        Me.XpPanel4.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel4.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel4.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel4.Visible = False
        Me.XpPanel4.XPPanelStyle = UIComponents.XPPanelStyle.OutlookExplorerBar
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
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(1, 33)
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
        'rdClose
        '
        Me.rdClose.AutoSize = True
        Me.rdClose.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdClose.ForeColor = System.Drawing.SystemColors.MenuText
        Me.rdClose.Location = New System.Drawing.Point(1098, 19)
        Me.rdClose.Name = "rdClose"
        Me.rdClose.Size = New System.Drawing.Size(138, 22)
        Me.rdClose.TabIndex = 617
        Me.rdClose.TabStop = True
        Me.rdClose.Text = "Close Events "
        Me.rdClose.UseVisualStyleBackColor = True
        '
        'ComboBox11
        '
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(417, 652)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox11.TabIndex = 616
        Me.ComboBox11.Visible = False
        '
        'rdLoadEvents
        '
        Me.rdLoadEvents.AutoSize = True
        Me.rdLoadEvents.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdLoadEvents.ForeColor = System.Drawing.SystemColors.MenuText
        Me.rdLoadEvents.Location = New System.Drawing.Point(960, 19)
        Me.rdLoadEvents.Name = "rdLoadEvents"
        Me.rdLoadEvents.Size = New System.Drawing.Size(132, 22)
        Me.rdLoadEvents.TabIndex = 615
        Me.rdLoadEvents.TabStop = True
        Me.rdLoadEvents.Text = "Load Events "
        Me.rdLoadEvents.UseVisualStyleBackColor = True
        '
        'ComboBox12
        '
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(19, 552)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox12.TabIndex = 607
        Me.ComboBox12.Visible = False
        '
        'XpPanel7
        '
        Me.XpPanel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel7.AnimationRate = 2
        Me.XpPanel7.AutoScrollMargin = New System.Drawing.Size(5, 0)
        Me.XpPanel7.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel7.Caption = "Pyrometer Data "
        Me.XpPanel7.CaptionCornerType = UIComponents.CornerType.Top
        Me.XpPanel7.CaptionGradient.End = System.Drawing.Color.White
        Me.XpPanel7.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel7.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel7.CaptionUnderline = System.Drawing.Color.Aqua
        Me.XpPanel7.Controls.Add(Me.Button9)
        Me.XpPanel7.Controls.Add(Me.ListView5)
        Me.XpPanel7.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel7.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel7.ImageItems.ImageSet = Nothing
        Me.XpPanel7.IsFixedHeight = True
        Me.XpPanel7.Location = New System.Drawing.Point(1117, 96)
        Me.XpPanel7.Name = "XpPanel7"
        Me.XpPanel7.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel7.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel7.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel7.Size = New System.Drawing.Size(51, 600)
        Me.XpPanel7.TabIndex = 613
        Me.XpPanel7.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel7.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel7.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel7.Visible = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(1159, 32)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(79, 31)
        Me.Button9.TabIndex = 546
        Me.Button9.Text = "Ok"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'ListView5
        '
        Me.ListView5.BackColor = System.Drawing.SystemColors.HighlightText
        Me.ListView5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader34})
        Me.ListView5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView5.FullRowSelect = True
        Me.ListView5.GridLines = True
        Me.ListView5.Location = New System.Drawing.Point(8, 35)
        Me.ListView5.Name = "ListView5"
        Me.ListView5.Size = New System.Drawing.Size(417, 512)
        Me.ListView5.TabIndex = 567
        Me.ListView5.UseCompatibleStateImageBehavior = False
        Me.ListView5.View = System.Windows.Forms.View.Details
        Me.ListView5.Visible = False
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "S/No."
        Me.ColumnHeader29.Width = 54
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Block No."
        Me.ColumnHeader30.Width = 84
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Date"
        Me.ColumnHeader31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader31.Width = 67
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Time"
        Me.ColumnHeader32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader32.Width = 95
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Temperature"
        Me.ColumnHeader33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader33.Width = 93
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "Emissivity"
        Me.ColumnHeader34.Width = 105
        '
        'groupBoxPrireto
        '
        Me.groupBoxPrireto.Controls.Add(Me.XpPanel1_Temp)
        Me.groupBoxPrireto.Controls.Add(Me.TxtMatchTemp)
        Me.groupBoxPrireto.Controls.Add(Me.XpPanel7_OnlineTrend)
        Me.groupBoxPrireto.Controls.Add(Me.XpPanel4_AdvPara)
        Me.groupBoxPrireto.Controls.Add(Me.XPPanel_MainGroup)
        Me.groupBoxPrireto.Controls.Add(Me.BtnCalculateEmiss)
        Me.groupBoxPrireto.Controls.Add(Me.Label95)
        Me.groupBoxPrireto.Controls.Add(Me.pb1)
        Me.groupBoxPrireto.Controls.Add(Me.ComboBox1)
        Me.groupBoxPrireto.Controls.Add(Me.StatusStrip2)
        Me.groupBoxPrireto.Controls.Add(Me.btn_close_recordview)
        Me.groupBoxPrireto.Controls.Add(Me.lblCount)
        Me.groupBoxPrireto.Controls.Add(Me.cmbDeviceList)
        Me.groupBoxPrireto.Controls.Add(Me.XpPanel3_Picker)
        Me.groupBoxPrireto.Controls.Add(Me.TabControl1)
        Me.groupBoxPrireto.Controls.Add(Me.TableLayoutPanel1)
        Me.groupBoxPrireto.Controls.Add(Me.MenuStrip1)
        Me.groupBoxPrireto.Controls.Add(Me.ToolStrip1)
        Me.groupBoxPrireto.Controls.Add(Me.grp_spotsize)
        Me.groupBoxPrireto.Location = New System.Drawing.Point(12, 9)
        Me.groupBoxPrireto.Name = "groupBoxPrireto"
        Me.groupBoxPrireto.Size = New System.Drawing.Size(387, 416)
        Me.groupBoxPrireto.TabIndex = 149
        Me.groupBoxPrireto.TabStop = False
        '
        'XpPanel1_Temp
        '
        Me.XpPanel1_Temp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel1_Temp.AnimationRate = 2
        Me.XpPanel1_Temp.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel1_Temp.Caption = "Temperature"
        Me.XpPanel1_Temp.CaptionCornerType = UIComponents.CornerType.Top
        Me.XpPanel1_Temp.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel1_Temp.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel1_Temp.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel1_Temp.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel1_Temp.Controls.Add(Me.lblTemperature)
        Me.XpPanel1_Temp.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel1_Temp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel1_Temp.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel1_Temp.ImageItems.ImageSet = Nothing
        Me.XpPanel1_Temp.IsFixedHeight = True
        Me.XpPanel1_Temp.Location = New System.Drawing.Point(5, 72)
        Me.XpPanel1_Temp.Name = "XpPanel1_Temp"
        Me.XpPanel1_Temp.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel1_Temp.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel1_Temp.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel1_Temp.Size = New System.Drawing.Size(239, 102)
        Me.XpPanel1_Temp.TabIndex = 171
        Me.XpPanel1_Temp.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel1_Temp.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel1_Temp.VertAlignment = System.Drawing.StringAlignment.Center
        '
        'lblTemperature
        '
        Me.lblTemperature.Font = New System.Drawing.Font("Arial Rounded MT Bold", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemperature.ForeColor = System.Drawing.Color.Red
        Me.lblTemperature.Location = New System.Drawing.Point(2, 37)
        Me.lblTemperature.Name = "lblTemperature"
        Me.lblTemperature.Size = New System.Drawing.Size(220, 57)
        Me.lblTemperature.TabIndex = 0
        Me.lblTemperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtMatchTemp
        '
        Me.TxtMatchTemp.Location = New System.Drawing.Point(265, 35)
        Me.TxtMatchTemp.Name = "TxtMatchTemp"
        Me.TxtMatchTemp.Size = New System.Drawing.Size(133, 20)
        Me.TxtMatchTemp.TabIndex = 169
        '
        'XpPanel7_OnlineTrend
        '
        Me.XpPanel7_OnlineTrend.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel7_OnlineTrend.AnimationRate = 2
        Me.XpPanel7_OnlineTrend.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel7_OnlineTrend.Caption = "Online Trend"
        Me.XpPanel7_OnlineTrend.CaptionCornerType = UIComponents.CornerType.Top
        Me.XpPanel7_OnlineTrend.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel7_OnlineTrend.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel7_OnlineTrend.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel7_OnlineTrend.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel7_OnlineTrend.Controls.Add(Me.TableLayoutPanel7)
        Me.XpPanel7_OnlineTrend.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel7_OnlineTrend.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel7_OnlineTrend.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel7_OnlineTrend.ImageItems.ImageSet = Nothing
        Me.XpPanel7_OnlineTrend.Location = New System.Drawing.Point(615, 0)
        Me.XpPanel7_OnlineTrend.Name = "XpPanel7_OnlineTrend"
        Me.XpPanel7_OnlineTrend.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel7_OnlineTrend.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel7_OnlineTrend.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel7_OnlineTrend.PanelState = UIComponents.XPPanelState.Collapsed
        Me.XpPanel7_OnlineTrend.Size = New System.Drawing.Size(200, 33)
        Me.XpPanel7_OnlineTrend.TabIndex = 156
        Me.XpPanel7_OnlineTrend.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel7_OnlineTrend.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel7_OnlineTrend.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel7_OnlineTrend.Visible = False
        Me.XpPanel7_OnlineTrend.XPPanelStyle = UIComponents.XPPanelStyle.OutlookExplorerBar
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel7.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.Controls.Add(Me.txt_minutes, 1, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.txtMax, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Label20, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.Label30, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Label34, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.txtMin, 1, 0)
        Me.TableLayoutPanel7.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanel7.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(2, 34)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 3
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(225, 68)
        Me.TableLayoutPanel7.TabIndex = 3
        '
        'txt_minutes
        '
        Me.txt_minutes.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_minutes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_minutes.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_minutes.Location = New System.Drawing.Point(133, 45)
        Me.txt_minutes.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_minutes.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.txt_minutes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt_minutes.Name = "txt_minutes"
        Me.txt_minutes.Size = New System.Drawing.Size(84, 17)
        Me.txt_minutes.TabIndex = 99
        Me.txt_minutes.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'txtMax
        '
        Me.txtMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txtMax.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMax.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txtMax.ForeColor = System.Drawing.Color.Black
        Me.txtMax.Location = New System.Drawing.Point(133, 23)
        Me.txtMax.Margin = New System.Windows.Forms.Padding(0)
        Me.txtMax.Multiline = True
        Me.txtMax.Name = "txtMax"
        Me.txtMax.Size = New System.Drawing.Size(91, 21)
        Me.txtMax.TabIndex = 98
        Me.txtMax.Text = "1300"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label20.Location = New System.Drawing.Point(4, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(125, 20)
        Me.Label20.TabIndex = 95
        Me.Label20.Text = "Time Span (Minutes)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label30.Location = New System.Drawing.Point(4, 26)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(125, 14)
        Me.Label30.TabIndex = 9
        Me.Label30.Text = "T Axis Max"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label34.Location = New System.Drawing.Point(4, 4)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(125, 14)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "T Axis Min"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMin
        '
        Me.txtMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txtMin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMin.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txtMin.ForeColor = System.Drawing.Color.Black
        Me.txtMin.Location = New System.Drawing.Point(133, 1)
        Me.txtMin.Margin = New System.Windows.Forms.Padding(0)
        Me.txtMin.Multiline = True
        Me.txtMin.Name = "txtMin"
        Me.txtMin.Size = New System.Drawing.Size(91, 21)
        Me.txtMin.TabIndex = 8
        Me.txtMin.Text = "300"
        '
        'XpPanel4_AdvPara
        '
        Me.XpPanel4_AdvPara.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel4_AdvPara.AnimationRate = 2
        Me.XpPanel4_AdvPara.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel4_AdvPara.Caption = "Advance Parameters"
        Me.XpPanel4_AdvPara.CaptionCornerType = UIComponents.CornerType.Top
        Me.XpPanel4_AdvPara.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel4_AdvPara.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel4_AdvPara.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel4_AdvPara.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel4_AdvPara.Controls.Add(Me.TableLayoutPanel4)
        Me.XpPanel4_AdvPara.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel4_AdvPara.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel4_AdvPara.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel4_AdvPara.ImageItems.ImageSet = Nothing
        Me.XpPanel4_AdvPara.Location = New System.Drawing.Point(612, 4)
        Me.XpPanel4_AdvPara.Name = "XpPanel4_AdvPara"
        Me.XpPanel4_AdvPara.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel4_AdvPara.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel4_AdvPara.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel4_AdvPara.PanelState = UIComponents.XPPanelState.Collapsed
        Me.XpPanel4_AdvPara.Size = New System.Drawing.Size(200, 33)
        Me.XpPanel4_AdvPara.TabIndex = 155
        Me.XpPanel4_AdvPara.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel4_AdvPara.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel4_AdvPara.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel4_AdvPara.Visible = False
        Me.XpPanel4_AdvPara.XPPanelStyle = UIComponents.XPPanelStyle.OutlookExplorerBar
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.InsetDouble
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 63.77551!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.22449!))
        Me.TableLayoutPanel4.Controls.Add(Me.txt_SBght, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.txt_FBght, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txt_movavg, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.txt_sigma, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label1, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.Label2, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label4, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label17, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txt_TBr_Min, 1, 3)
        Me.TableLayoutPanel4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanel4.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(2, 35)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 8
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(225, 188)
        Me.TableLayoutPanel4.TabIndex = 4
        '
        'txt_SBght
        '
        Me.txt_SBght.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_SBght.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_SBght.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_SBght.ForeColor = System.Drawing.Color.Black
        Me.txt_SBght.Location = New System.Drawing.Point(143, 49)
        Me.txt_SBght.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_SBght.Multiline = True
        Me.txt_SBght.Name = "txt_SBght"
        Me.txt_SBght.Size = New System.Drawing.Size(75, 16)
        Me.txt_SBght.TabIndex = 107
        '
        'txt_FBght
        '
        Me.txt_FBght.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_FBght.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_FBght.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_FBght.ForeColor = System.Drawing.Color.Black
        Me.txt_FBght.Location = New System.Drawing.Point(143, 26)
        Me.txt_FBght.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_FBght.Multiline = True
        Me.txt_FBght.Name = "txt_FBght"
        Me.txt_FBght.Size = New System.Drawing.Size(75, 16)
        Me.txt_FBght.TabIndex = 106
        '
        'txt_movavg
        '
        Me.txt_movavg.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_movavg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_movavg.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_movavg.ForeColor = System.Drawing.Color.Black
        Me.txt_movavg.Location = New System.Drawing.Point(143, 118)
        Me.txt_movavg.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_movavg.Multiline = True
        Me.txt_movavg.Name = "txt_movavg"
        Me.txt_movavg.Size = New System.Drawing.Size(75, 16)
        Me.txt_movavg.TabIndex = 102
        '
        'txt_sigma
        '
        Me.txt_sigma.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_sigma.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_sigma.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_sigma.ForeColor = System.Drawing.Color.Black
        Me.txt_sigma.Location = New System.Drawing.Point(143, 95)
        Me.txt_sigma.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_sigma.Multiline = True
        Me.txt_sigma.Name = "txt_sigma"
        Me.txt_sigma.Size = New System.Drawing.Size(75, 16)
        Me.txt_sigma.TabIndex = 98
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label1.Location = New System.Drawing.Point(6, 121)
    End Sub

End Class
