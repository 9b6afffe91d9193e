Partial Public Class allInPrireToNew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(allInPrireToNew))
        '
        'TxtDelay_Time
        '
        Me.TxtDelay_Time.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtDelay_Time.Enabled = False
        Me.TxtDelay_Time.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.TxtDelay_Time.ForeColor = System.Drawing.Color.Black
        Me.TxtDelay_Time.Location = New System.Drawing.Point(159, 88)
        Me.TxtDelay_Time.MaxLength = 10
        Me.TxtDelay_Time.Multiline = True
        Me.TxtDelay_Time.Name = "TxtDelay_Time"
        Me.TxtDelay_Time.Size = New System.Drawing.Size(62, 14)
        Me.TxtDelay_Time.TabIndex = 116
        '
        'Label72
        '
        Me.Label72.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label72.Location = New System.Drawing.Point(4, 109)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(148, 14)
        Me.Label72.TabIndex = 114
        Me.Label72.Text = "Reset Below Temp."
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDecay_Rate
        '
        Me.TxtDecay_Rate.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TxtDecay_Rate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtDecay_Rate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtDecay_Rate.Enabled = False
        Me.TxtDecay_Rate.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.TxtDecay_Rate.ForeColor = System.Drawing.Color.Black
        Me.TxtDecay_Rate.Location = New System.Drawing.Point(159, 67)
        Me.TxtDecay_Rate.MaxLength = 10
        Me.TxtDecay_Rate.Multiline = True
        Me.TxtDecay_Rate.Name = "TxtDecay_Rate"
        Me.TxtDecay_Rate.Size = New System.Drawing.Size(62, 14)
        Me.TxtDecay_Rate.TabIndex = 113
        '
        'Label73
        '
        Me.Label73.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label73.Location = New System.Drawing.Point(4, 88)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(148, 14)
        Me.Label73.TabIndex = 111
        Me.Label73.Text = "Delay Time (Sec.)"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label74.Location = New System.Drawing.Point(4, 67)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(148, 14)
        Me.Label74.TabIndex = 110
        Me.Label74.Text = "Decay Rate (Temp./Sec.)"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPicker3
        '
        Me.cmbPicker3.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbPicker3.DropDownHeight = 80
        Me.cmbPicker3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPicker3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbPicker3.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmbPicker3.FormattingEnabled = True
        Me.cmbPicker3.IntegralHeight = False
        Me.cmbPicker3.Items.AddRange(New Object() {"On", "Off"})
        Me.cmbPicker3.Location = New System.Drawing.Point(156, 43)
        Me.cmbPicker3.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPicker3.Name = "cmbPicker3"
        Me.cmbPicker3.Size = New System.Drawing.Size(67, 21)
        Me.cmbPicker3.TabIndex = 1
        '
        'Label75
        '
        Me.Label75.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label75.Location = New System.Drawing.Point(4, 46)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(148, 14)
        Me.Label75.TabIndex = 1
        Me.Label75.Text = "Smart"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRSBT
        '
        Me.TxtRSBT.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TxtRSBT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtRSBT.Enabled = False
        Me.TxtRSBT.Location = New System.Drawing.Point(159, 109)
        Me.TxtRSBT.Name = "TxtRSBT"
        Me.TxtRSBT.Size = New System.Drawing.Size(52, 13)
        Me.TxtRSBT.TabIndex = 115
        '
        'Label76
        '
        Me.Label76.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label76.Location = New System.Drawing.Point(4, 25)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(148, 14)
        Me.Label76.TabIndex = 118
        Me.Label76.Text = "tCL"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_tCL1
        '
        Me.cmb_tCL1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmb_tCL1.DropDownHeight = 80
        Me.cmb_tCL1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_tCL1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_tCL1.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmb_tCL1.FormattingEnabled = True
        Me.cmb_tCL1.IntegralHeight = False
        Me.cmb_tCL1.Location = New System.Drawing.Point(156, 22)
        Me.cmb_tCL1.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb_tCL1.Name = "cmb_tCL1"
        Me.cmb_tCL1.Size = New System.Drawing.Size(68, 21)
        Me.cmb_tCL1.TabIndex = 112
        '
        'XpPanel2_GenPara
        '
        Me.XpPanel2_GenPara.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel2_GenPara.AnimationRate = 2
        Me.XpPanel2_GenPara.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel2_GenPara.Caption = "Parameters"
        Me.XpPanel2_GenPara.CaptionCornerType = UIComponents.CornerType.Top
        Me.XpPanel2_GenPara.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel2_GenPara.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel2_GenPara.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel2_GenPara.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel2_GenPara.Controls.Add(Me.txt_emissAnalog)
        Me.XpPanel2_GenPara.Controls.Add(Me.TableLayoutPanel9)
        Me.XpPanel2_GenPara.Controls.Add(Me.rdAnalogEM)
        Me.XpPanel2_GenPara.Controls.Add(Me.rdSWEmis)
        Me.XpPanel2_GenPara.Controls.Add(Me.Label46)
        Me.XpPanel2_GenPara.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel2_GenPara.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel2_GenPara.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel2_GenPara.ImageItems.ImageSet = Nothing
        Me.XpPanel2_GenPara.IsFixedHeight = True
        Me.XpPanel2_GenPara.Location = New System.Drawing.Point(8, 8)
        Me.XpPanel2_GenPara.Name = "XpPanel2_GenPara"
        Me.XpPanel2_GenPara.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel2_GenPara.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel2_GenPara.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel2_GenPara.Size = New System.Drawing.Size(227, 265)
        Me.XpPanel2_GenPara.TabIndex = 298
        Me.XpPanel2_GenPara.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel2_GenPara.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel2_GenPara.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel2_GenPara.XPPanelStyle = UIComponents.XPPanelStyle.Gradient
        '
        'txt_emissAnalog
        '
        Me.txt_emissAnalog.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_emissAnalog.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_emissAnalog.DecimalPlaces = 2
        Me.txt_emissAnalog.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_emissAnalog.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txt_emissAnalog.Location = New System.Drawing.Point(8, 325)
        Me.txt_emissAnalog.Name = "txt_emissAnalog"
        Me.txt_emissAnalog.Size = New System.Drawing.Size(86, 17)
        Me.txt_emissAnalog.TabIndex = 300
        Me.txt_emissAnalog.Visible = False
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.90411!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.09589!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label41, 1, 10)
        Me.TableLayoutPanel9.Controls.Add(Me.cmb_analog, 1, 8)
        Me.TableLayoutPanel9.Controls.Add(Me.txt_emiss, 1, 9)
        Me.TableLayoutPanel9.Controls.Add(Me.lblemissivity, 0, 9)
        Me.TableLayoutPanel9.Controls.Add(Me.Label18, 0, 8)
        Me.TableLayoutPanel9.Controls.Add(Me.txt_CalEmiss, 1, 7)
        Me.TableLayoutPanel9.Controls.Add(Me.Label15, 0, 7)
        Me.TableLayoutPanel9.Controls.Add(Me.cmbUnit, 1, 6)
        Me.TableLayoutPanel9.Controls.Add(Me.Label29, 0, 6)
        Me.TableLayoutPanel9.Controls.Add(Me.txt_TA_Max, 1, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.txt_TA_Min, 1, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.txt_SwitchOffLevel, 1, 5)
        Me.TableLayoutPanel9.Controls.Add(Me.cmbSensorType, 1, 4)
        Me.TableLayoutPanel9.Controls.Add(Me.Label19, 0, 4)
        Me.TableLayoutPanel9.Controls.Add(Me.Label22, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.cmb_ResponseTime, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label2, 0, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.Label50, 0, 5)
        Me.TableLayoutPanel9.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.cmb_comm_mode, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label4, 0, 10)
        Me.TableLayoutPanel9.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanel9.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(5, 37)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 11
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(219, 227)
        Me.TableLayoutPanel9.TabIndex = 2
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(132, 221)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(83, 20)
        Me.Label41.TabIndex = 298
        '
        'cmb_analog
        '
        Me.cmb_analog.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmb_analog.DropDownHeight = 80
        Me.cmb_analog.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_analog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_analog.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmb_analog.FormattingEnabled = True
        Me.cmb_analog.IntegralHeight = False
        Me.cmb_analog.Location = New System.Drawing.Point(129, 177)
        Me.cmb_analog.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb_analog.Name = "cmb_analog"
        Me.cmb_analog.Size = New System.Drawing.Size(89, 21)
        Me.cmb_analog.TabIndex = 116
        '
        'txt_emiss
        '
        Me.txt_emiss.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_emiss.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_emiss.DecimalPlaces = 2
        Me.txt_emiss.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_emiss.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txt_emiss.Location = New System.Drawing.Point(132, 202)
        Me.txt_emiss.Name = "txt_emiss"
        Me.txt_emiss.Size = New System.Drawing.Size(83, 17)
        Me.txt_emiss.TabIndex = 94
        '
        'lblemissivity
        '
        Me.lblemissivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblemissivity.AutoSize = True
        Me.lblemissivity.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.lblemissivity.Location = New System.Drawing.Point(4, 202)
        Me.lblemissivity.Name = "lblemissivity"
        Me.lblemissivity.Size = New System.Drawing.Size(121, 14)
        Me.lblemissivity.TabIndex = 1
        Me.lblemissivity.Text = "Emissivity"
        Me.lblemissivity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label18.Location = New System.Drawing.Point(4, 180)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(121, 14)
        Me.Label18.TabIndex = 115
        Me.Label18.Text = "Analog range"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_CalEmiss
        '
        Me.txt_CalEmiss.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_CalEmiss.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_CalEmiss.Enabled = False
        Me.txt_CalEmiss.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_CalEmiss.ForeColor = System.Drawing.Color.Black
        Me.txt_CalEmiss.Location = New System.Drawing.Point(129, 155)
        Me.txt_CalEmiss.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_CalEmiss.Multiline = True
        Me.txt_CalEmiss.Name = "txt_CalEmiss"
        Me.txt_CalEmiss.Size = New System.Drawing.Size(88, 20)
        Me.txt_CalEmiss.TabIndex = 114
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label15.Location = New System.Drawing.Point(4, 158)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(121, 14)
        Me.Label15.TabIndex = 113
        Me.Label15.Text = "Relative Energy"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbUnit
        '
        Me.cmbUnit.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbUnit.DropDownHeight = 80
        Me.cmbUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbUnit.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmbUnit.FormattingEnabled = True
        Me.cmbUnit.IntegralHeight = False
        Me.cmbUnit.Items.AddRange(New Object() {"°C", "°F"})
        Me.cmbUnit.Location = New System.Drawing.Point(129, 133)
        Me.cmbUnit.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Size = New System.Drawing.Size(89, 21)
        Me.cmbUnit.TabIndex = 110
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label29.Location = New System.Drawing.Point(4, 136)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(121, 14)
        Me.Label29.TabIndex = 97
        Me.Label29.Text = "Unit"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_TA_Max
        '
        Me.txt_TA_Max.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_TA_Max.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_TA_Max.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_TA_Max.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_TA_Max.ForeColor = System.Drawing.Color.Black
        Me.txt_TA_Max.Location = New System.Drawing.Point(132, 70)
        Me.txt_TA_Max.Multiline = True
        Me.txt_TA_Max.Name = "txt_TA_Max"
        Me.txt_TA_Max.Size = New System.Drawing.Size(83, 15)
        Me.txt_TA_Max.TabIndex = 96
        '
        'txt_TA_Min
        '
        Me.txt_TA_Min.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_TA_Min.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_TA_Min.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_TA_Min.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_TA_Min.ForeColor = System.Drawing.Color.Black
        Me.txt_TA_Min.Location = New System.Drawing.Point(132, 48)
        Me.txt_TA_Min.Multiline = True
        Me.txt_TA_Min.Name = "txt_TA_Min"
        Me.txt_TA_Min.Size = New System.Drawing.Size(83, 15)
        Me.txt_TA_Min.TabIndex = 95
        '
        'txt_SwitchOffLevel
        '
        Me.txt_SwitchOffLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_SwitchOffLevel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_SwitchOffLevel.DecimalPlaces = 2
        Me.txt_SwitchOffLevel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_SwitchOffLevel.Enabled = False
        Me.txt_SwitchOffLevel.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_SwitchOffLevel.Location = New System.Drawing.Point(132, 114)
        Me.txt_SwitchOffLevel.Name = "txt_SwitchOffLevel"
        Me.txt_SwitchOffLevel.Size = New System.Drawing.Size(83, 17)
        Me.txt_SwitchOffLevel.TabIndex = 93
        '
        'cmbSensorType
        '
        Me.cmbSensorType.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbSensorType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSensorType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSensorType.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmbSensorType.FormattingEnabled = True
        Me.cmbSensorType.Location = New System.Drawing.Point(129, 89)
        Me.cmbSensorType.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSensorType.Name = "cmbSensorType"
        Me.cmbSensorType.Size = New System.Drawing.Size(89, 21)
        Me.cmbSensorType.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label19.Location = New System.Drawing.Point(4, 92)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(121, 14)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Sensor type"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label22.Location = New System.Drawing.Point(4, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(121, 14)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Subrange begin"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label1.Location = New System.Drawing.Point(4, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Response time"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_ResponseTime
        '
        Me.cmb_ResponseTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmb_ResponseTime.DropDownHeight = 80
        Me.cmb_ResponseTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ResponseTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_ResponseTime.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmb_ResponseTime.FormattingEnabled = True
        Me.cmb_ResponseTime.IntegralHeight = False
        Me.cmb_ResponseTime.Location = New System.Drawing.Point(129, 23)
        Me.cmb_ResponseTime.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb_ResponseTime.Name = "cmb_ResponseTime"
        Me.cmb_ResponseTime.Size = New System.Drawing.Size(89, 21)
        Me.cmb_ResponseTime.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label2.Location = New System.Drawing.Point(4, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 14)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Subrange end"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(4, 114)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(121, 14)
        Me.Label50.TabIndex = 92
        Me.Label50.Text = "Switch Off Level %"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label3.Location = New System.Drawing.Point(4, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 14)
        Me.Label3.TabIndex = 117
        Me.Label3.Text = "Comm. Mode"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_comm_mode
        '
        Me.cmb_comm_mode.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmb_comm_mode.DropDownHeight = 80
        Me.cmb_comm_mode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_comm_mode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_comm_mode.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmb_comm_mode.FormattingEnabled = True
        Me.cmb_comm_mode.IntegralHeight = False
        Me.cmb_comm_mode.Location = New System.Drawing.Point(129, 1)
        Me.cmb_comm_mode.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb_comm_mode.Name = "cmb_comm_mode"
        Me.cmb_comm_mode.Size = New System.Drawing.Size(89, 21)
        Me.cmb_comm_mode.TabIndex = 118
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label4.Location = New System.Drawing.Point(4, 224)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 14)
        Me.Label4.TabIndex = 119
        Me.Label4.Text = "Emissivity Analog"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdAnalogEM
        '
        Me.rdAnalogEM.AutoSize = True
        Me.rdAnalogEM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdAnalogEM.Location = New System.Drawing.Point(134, 321)
        Me.rdAnalogEM.Name = "rdAnalogEM"
        Me.rdAnalogEM.Size = New System.Drawing.Size(62, 18)
        Me.rdAnalogEM.TabIndex = 299
        Me.rdAnalogEM.TabStop = True
        Me.rdAnalogEM.Text = "Analog"
        Me.rdAnalogEM.UseVisualStyleBackColor = True
        '
        'rdSWEmis
        '
        Me.rdSWEmis.AutoSize = True
        Me.rdSWEmis.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdSWEmis.Location = New System.Drawing.Point(134, 299)
        Me.rdSWEmis.Name = "rdSWEmis"
        Me.rdSWEmis.Size = New System.Drawing.Size(75, 18)
        Me.rdSWEmis.TabIndex = 298
        Me.rdSWEmis.TabStop = True
        Me.rdSWEmis.Text = "Software"
        Me.rdSWEmis.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(4, 299)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(115, 23)
        Me.Label46.TabIndex = 298
        Me.Label46.Text = "Set Emissivity Mode"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(347, 10)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(0, 14)
        Me.Label95.TabIndex = 168
        Me.Label95.Tag = "nnn"
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(687, 9)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(179, 37)
        Me.pb1.TabIndex = 160
        Me.pb1.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(276, 35)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1025, 615)
        Me.TabControl1.TabIndex = 162
        Me.TabControl1.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.ListView1)
        Me.TabPage2.Controls.Add(Me.XpPanel6_communication)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1017, 586)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Historical Data                   "
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(7, 126)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(903, 399)
        Me.PictureBox2.TabIndex = 106
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(33, 5)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(853, 572)
        Me.ListView1.TabIndex = 297
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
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
        'XpPanel6_communication
        '
        Me.XpPanel6_communication.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel6_communication.AnimationRate = 2
        Me.XpPanel6_communication.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel6_communication.Caption = "Communication"
        Me.XpPanel6_communication.CaptionCornerType = UIComponents.CornerType.Top
        Me.XpPanel6_communication.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel6_communication.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel6_communication.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel6_communication.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel6_communication.Controls.Add(Me.TableLayoutPanel6)
        Me.XpPanel6_communication.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel6_communication.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel6_communication.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel6_communication.ImageItems.ImageSet = Nothing
        Me.XpPanel6_communication.Location = New System.Drawing.Point(70, 443)
        Me.XpPanel6_communication.Name = "XpPanel6_communication"
        Me.XpPanel6_communication.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel6_communication.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel6_communication.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.XpPanel6_communication.PanelState = UIComponents.XPPanelState.Collapsed
        Me.XpPanel6_communication.Size = New System.Drawing.Size(200, 33)
        Me.XpPanel6_communication.TabIndex = 300
        Me.XpPanel6_communication.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel6_communication.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel6_communication.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel6_communication.Visible = False
        Me.XpPanel6_communication.XPPanelStyle = UIComponents.XPPanelStyle.Gradient
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoScroll = True
        Me.TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.03571!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.96429!))
        Me.TableLayoutPanel6.Controls.Add(Me.txt_deviceName, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Label37, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Label27, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.cmbAddress, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label21, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.cmbComPort, 1, 1)
        Me.TableLayoutPanel6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanel6.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(1, 33)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 3
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(225, 71)
        Me.TableLayoutPanel6.TabIndex = 6
        '
        'txt_deviceName
        '
        Me.txt_deviceName.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_deviceName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_deviceName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_deviceName.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_deviceName.ForeColor = System.Drawing.Color.Black
        Me.txt_deviceName.Location = New System.Drawing.Point(133, 48)
        Me.txt_deviceName.MaxLength = 10
        Me.txt_deviceName.Multiline = True
        Me.txt_deviceName.Name = "txt_deviceName"
        Me.txt_deviceName.Size = New System.Drawing.Size(88, 19)
        Me.txt_deviceName.TabIndex = 112
        '
        'Label37
        '
        Me.Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label37.Location = New System.Drawing.Point(4, 50)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(122, 14)
        Me.Label37.TabIndex = 111
        Me.Label37.Text = "Device Name"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label27.Location = New System.Drawing.Point(4, 26)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(122, 14)
        Me.Label27.TabIndex = 110
        Me.Label27.Text = "Com-Port"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAddress
        '
        Me.cmbAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbAddress.DropDownHeight = 80
        Me.cmbAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAddress.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbAddress.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmbAddress.FormattingEnabled = True
        Me.cmbAddress.IntegralHeight = False
        Me.cmbAddress.Items.AddRange(New Object() {"4 -20 mA", "0 -20 mA", "0 -10 V"})
        Me.cmbAddress.Location = New System.Drawing.Point(130, 1)
        Me.cmbAddress.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbAddress.Name = "cmbAddress"
        Me.cmbAddress.Size = New System.Drawing.Size(94, 21)
        Me.cmbAddress.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label21.Location = New System.Drawing.Point(4, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(122, 14)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Address"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbComPort
        '
        Me.cmbComPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbComPort.DropDownHeight = 80
        Me.cmbComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComPort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbComPort.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmbComPort.FormattingEnabled = True
        Me.cmbComPort.IntegralHeight = False
        Me.cmbComPort.Location = New System.Drawing.Point(130, 23)
        Me.cmbComPort.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbComPort.Name = "cmbComPort"
        Me.cmbComPort.Size = New System.Drawing.Size(94, 21)
        Me.cmbComPort.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.zg_recordview)
        Me.TabPage1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1017, 586)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Historical Trend                   "
        '
        'zg_recordview
        '
        Me.zg_recordview.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.zg_recordview.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg_recordview.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.zg_recordview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.zg_recordview.IsShowHScrollBar = True
        Me.zg_recordview.Location = New System.Drawing.Point(4, 3)
        Me.zg_recordview.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.zg_recordview.Name = "zg_recordview"
        Me.zg_recordview.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg_recordview.ScrollGrace = 0
        Me.zg_recordview.ScrollMaxX = 0
        Me.zg_recordview.ScrollMaxY = 0
        Me.zg_recordview.ScrollMaxY2 = 0
        Me.zg_recordview.ScrollMinX = 0
        Me.zg_recordview.ScrollMinY = 0
        Me.zg_recordview.ScrollMinY2 = 0
        Me.zg_recordview.Size = New System.Drawing.Size(1006, 554)
        Me.zg_recordview.TabIndex = 4
        '
        'cmbBox_OfflineData
        '
        Me.cmbBox_OfflineData.FormattingEnabled = True
        Me.cmbBox_OfflineData.Location = New System.Drawing.Point(549, 687)
        Me.cmbBox_OfflineData.Name = "cmbBox_OfflineData"
        Me.cmbBox_OfflineData.Size = New System.Drawing.Size(121, 21)
        Me.cmbBox_OfflineData.TabIndex = 159
        Me.cmbBox_OfflineData.Visible = False
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCount.AutoSize = True
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.lblCount.Location = New System.Drawing.Point(872, 132)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(93, 14)
        Me.lblCount.TabIndex = 161
        Me.lblCount.Text = "Subrange begin"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCount.Visible = False
        '
        'cmbDeviceList
        '
        Me.cmbDeviceList.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbDeviceList.DropDownHeight = 50
        Me.cmbDeviceList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeviceList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbDeviceList.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmbDeviceList.FormattingEnabled = True
        Me.cmbDeviceList.IntegralHeight = False
        Me.cmbDeviceList.ItemHeight = 13
        Me.cmbDeviceList.Location = New System.Drawing.Point(97, 35)
        Me.cmbDeviceList.Name = "cmbDeviceList"
        Me.cmbDeviceList.Size = New System.Drawing.Size(150, 21)
        Me.cmbDeviceList.TabIndex = 157
        '
        'XpPanel3_Picker
        '
        Me.XpPanel3_Picker.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel3_Picker.AnimationRate = 2
        Me.XpPanel3_Picker.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel3_Picker.Caption = "Peak Picker"
        Me.XpPanel3_Picker.CaptionCornerType = UIComponents.CornerType.Top
        Me.XpPanel3_Picker.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel3_Picker.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel3_Picker.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel3_Picker.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel3_Picker.Controls.Add(Me.TableLayoutPanel3)
        Me.XpPanel3_Picker.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel3_Picker.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel3_Picker.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel3_Picker.ImageItems.ImageSet = Nothing
        Me.XpPanel3_Picker.Location = New System.Drawing.Point(951, 5)
        Me.XpPanel3_Picker.Name = "XpPanel3_Picker"
        Me.XpPanel3_Picker.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel3_Picker.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel3_Picker.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel3_Picker.PanelState = UIComponents.XPPanelState.Collapsed
        Me.XpPanel3_Picker.Size = New System.Drawing.Size(200, 33)
        Me.XpPanel3_Picker.TabIndex = 153
        Me.XpPanel3_Picker.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel3_Picker.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel3_Picker.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel3_Picker.Visible = False
        Me.XpPanel3_Picker.XPPanelStyle = UIComponents.XPPanelStyle.Gradient
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.InsetDouble
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 64.41441!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.58559!))
        Me.TableLayoutPanel3.Controls.Add(Me.txt_PDelayNo, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.txt_PAvgNo, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.cmb_PickerTypes, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.cmb_PickerOnOff, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label11, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label6, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label7, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label9, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.cmb_PickerHolder, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label10, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.txt_PTotSamples, 1, 3)
        Me.TableLayoutPanel3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanel3.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(2, 39)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 6
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(225, 140)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'txt_PDelayNo
        '
        Me.txt_PDelayNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_PDelayNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_PDelayNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_PDelayNo.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_PDelayNo.ForeColor = System.Drawing.Color.Black
        Me.txt_PDelayNo.Location = New System.Drawing.Point(148, 121)
        Me.txt_PDelayNo.Multiline = True
        Me.txt_PDelayNo.Name = "txt_PDelayNo"
        Me.txt_PDelayNo.Size = New System.Drawing.Size(71, 14)
        Me.txt_PDelayNo.TabIndex = 99
        '
        'txt_PAvgNo
        '
        Me.txt_PAvgNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_PAvgNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_PAvgNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_PAvgNo.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_PAvgNo.ForeColor = System.Drawing.Color.Black
        Me.txt_PAvgNo.Location = New System.Drawing.Point(148, 98)
        Me.txt_PAvgNo.Multiline = True
        Me.txt_PAvgNo.Name = "txt_PAvgNo"
        Me.txt_PAvgNo.Size = New System.Drawing.Size(71, 14)
        Me.txt_PAvgNo.TabIndex = 98
        '
        'cmb_PickerTypes
        '
        Me.cmb_PickerTypes.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmb_PickerTypes.DropDownHeight = 80
        Me.cmb_PickerTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_PickerTypes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_PickerTypes.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmb_PickerTypes.FormattingEnabled = True
        Me.cmb_PickerTypes.IntegralHeight = False
    End Sub

#End Region

End Class
