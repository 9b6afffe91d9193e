Partial Class frmPrireto
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrireto))
        Me.TableLayoutPanel9.Controls.Add(Me.txt_TA_Min, 1, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.txt_SwitchOffLevel, 1, 5)
        Me.TableLayoutPanel9.Controls.Add(Me.cmbSensorType, 1, 4)
        Me.TableLayoutPanel9.Controls.Add(Me.Label19, 0, 4)
        Me.TableLayoutPanel9.Controls.Add(Me.Label22, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.Label31, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.cmb_ResponseTime, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label32, 0, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.Label50, 0, 5)
        Me.TableLayoutPanel9.Controls.Add(Me.Label33, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.cmb_comm_mode, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label38, 0, 10)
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
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label31.Location = New System.Drawing.Point(4, 26)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(121, 14)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "Response time"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label32.Location = New System.Drawing.Point(4, 70)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(121, 14)
        Me.Label32.TabIndex = 6
        Me.Label32.Text = "Subrange end"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label33.Location = New System.Drawing.Point(4, 4)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(121, 14)
        Me.Label33.TabIndex = 117
        Me.Label33.Text = "Comm. Mode"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label38.Location = New System.Drawing.Point(4, 224)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(121, 14)
        Me.Label38.TabIndex = 119
        Me.Label38.Text = "Emissivity Analog"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'BtnCalculateEmiss
        '
        Me.BtnCalculateEmiss.Location = New System.Drawing.Point(405, 33)
        Me.BtnCalculateEmiss.Name = "BtnCalculateEmiss"
        Me.BtnCalculateEmiss.Size = New System.Drawing.Size(79, 23)
        Me.BtnCalculateEmiss.TabIndex = 170
        Me.BtnCalculateEmiss.Text = "Match Temp."
        Me.BtnCalculateEmiss.UseVisualStyleBackColor = True
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(490, 38)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(57, 14)
        Me.Label95.TabIndex = 168
        Me.Label95.Text = "Label95"
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(680, 8)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(179, 37)
        Me.pb1.TabIndex = 160
        Me.pb1.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(542, 686)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 159
        Me.ComboBox1.Visible = False
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip2.Location = New System.Drawing.Point(3, 391)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(381, 22)
        Me.StatusStrip2.Stretch = False
        Me.StatusStrip2.TabIndex = 165
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AutoSize = False
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(1000, 17)
        Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_close_recordview
        '
        Me.btn_close_recordview.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btn_close_recordview.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.btn_close_recordview.Image = CType(resources.GetObject("btn_close_recordview.Image"), System.Drawing.Image)
        Me.btn_close_recordview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close_recordview.Location = New System.Drawing.Point(581, -34)
        Me.btn_close_recordview.Name = "btn_close_recordview"
        Me.btn_close_recordview.Size = New System.Drawing.Size(80, 37)
        Me.btn_close_recordview.TabIndex = 164
        Me.btn_close_recordview.Text = "Close"
        Me.btn_close_recordview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close_recordview.UseVisualStyleBackColor = True
        Me.btn_close_recordview.Visible = False
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCount.AutoSize = True
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.lblCount.Location = New System.Drawing.Point(865, -69)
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
        Me.cmbDeviceList.Location = New System.Drawing.Point(89, 42)
        Me.cmbDeviceList.Name = "cmbDeviceList"
        Me.cmbDeviceList.Size = New System.Drawing.Size(162, 21)
        Me.cmbDeviceList.TabIndex = 157
        '
        'XpPanel3_Picker
        '
        Me.XpPanel3_Picker.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel3_Picker.AnimationRate = 2
        Me.XpPanel3_Picker.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel3_Picker.Caption = "Peak Picker"
        Me.XpPanel3_Picker.CaptionCornerType = UIComponents.CornerType.Normal
        Me.XpPanel3_Picker.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel3_Picker.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel3_Picker.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel3_Picker.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel3_Picker.Controls.Add(Me.TableLayoutPanel3)
        Me.XpPanel3_Picker.Font = CType(New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold), System.Drawing.Font)
        Me.XpPanel3_Picker.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel3_Picker.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel3_Picker.ImageItems.ImageSet = Nothing
        Me.XpPanel3_Picker.Location = New System.Drawing.Point(944, 4)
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
        Me.XpPanel3_Picker.XPPanelStyle = UIComponents.XPPanelStyle.Office2007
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
        Me.TableLayoutPanel3.Controls.Add(Me.Label39, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label40, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label42, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label44, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label45, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.cmb_PickerHolder, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label47, 0, 3)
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
        Me.cmb_PickerTypes.Items.AddRange(New Object() {"Auto", "Out of range"})
        Me.cmb_PickerTypes.Location = New System.Drawing.Point(145, 49)
        Me.cmb_PickerTypes.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb_PickerTypes.Name = "cmb_PickerTypes"
        Me.cmb_PickerTypes.Size = New System.Drawing.Size(77, 21)
        Me.cmb_PickerTypes.TabIndex = 97
        '
        'cmb_PickerOnOff
        '
        Me.cmb_PickerOnOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmb_PickerOnOff.DropDownHeight = 80
        Me.cmb_PickerOnOff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_PickerOnOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_PickerOnOff.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmb_PickerOnOff.FormattingEnabled = True
        Me.cmb_PickerOnOff.IntegralHeight = False
        Me.cmb_PickerOnOff.Items.AddRange(New Object() {"Off", "On"})
        Me.cmb_PickerOnOff.Location = New System.Drawing.Point(145, 3)
        Me.cmb_PickerOnOff.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb_PickerOnOff.Name = "cmb_PickerOnOff"
        Me.cmb_PickerOnOff.Size = New System.Drawing.Size(77, 21)
        Me.cmb_PickerOnOff.TabIndex = 96
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label39.Location = New System.Drawing.Point(6, 121)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(133, 14)
        Me.Label39.TabIndex = 95
        Me.Label39.Text = "Delay samples num."
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label40.Location = New System.Drawing.Point(6, 98)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(133, 14)
        Me.Label40.TabIndex = 9
        Me.Label40.Text = "Samples numbers"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label42.Location = New System.Drawing.Point(6, 52)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(133, 14)
        Me.Label42.TabIndex = 5
        Me.Label42.Text = "Type of picker"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label44.Location = New System.Drawing.Point(6, 6)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(133, 14)
        Me.Label44.TabIndex = 1
        Me.Label44.Text = "Picker"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label45.Location = New System.Drawing.Point(6, 29)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(133, 14)
        Me.Label45.TabIndex = 3
        Me.Label45.Text = "Picker holder"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_PickerHolder
        '
        Me.cmb_PickerHolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmb_PickerHolder.DropDownHeight = 80
        Me.cmb_PickerHolder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_PickerHolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_PickerHolder.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmb_PickerHolder.FormattingEnabled = True
        Me.cmb_PickerHolder.IntegralHeight = False
        Me.cmb_PickerHolder.Items.AddRange(New Object() {"Off", "On"})
        Me.cmb_PickerHolder.Location = New System.Drawing.Point(145, 26)
        Me.cmb_PickerHolder.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb_PickerHolder.Name = "cmb_PickerHolder"
        Me.cmb_PickerHolder.Size = New System.Drawing.Size(77, 21)
        Me.cmb_PickerHolder.TabIndex = 4
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label47.Location = New System.Drawing.Point(6, 75)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(133, 14)
        Me.Label47.TabIndex = 6
        Me.Label47.Text = "Total samples numbers"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_PTotSamples
        '
        Me.txt_PTotSamples.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_PTotSamples.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_PTotSamples.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_PTotSamples.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_PTotSamples.ForeColor = System.Drawing.Color.Black
        Me.txt_PTotSamples.Location = New System.Drawing.Point(148, 75)
        Me.txt_PTotSamples.Multiline = True
        Me.txt_PTotSamples.Name = "txt_PTotSamples"
        Me.txt_PTotSamples.Size = New System.Drawing.Size(71, 14)
        Me.txt_PTotSamples.TabIndex = 8
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(269, 78)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1025, 614)
        Me.TabControl1.TabIndex = 162
        Me.TabControl1.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.ListView1)
        Me.TabPage2.Controls.Add(Me.grpInfo)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1017, 585)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Historical Data                   "
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.ListView1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(33, 5)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(1006, 572)
        Me.ListView1.TabIndex = 297
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "S/No."
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Date"
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Time"
        Me.ColumnHeader8.Width = 100
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Temperature"
        Me.ColumnHeader9.Width = 100
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Emissivity"
        Me.ColumnHeader10.Width = 80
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
        'grpInfo
        '
        Me.grpInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.grpInfo.Controls.Add(Me.LogoPictureBox)
        Me.grpInfo.Controls.Add(Me.btn_close_Info)
        Me.grpInfo.Controls.Add(Me.Label48)
        Me.grpInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpInfo.Location = New System.Drawing.Point(272, 45)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(319, 202)
        Me.grpInfo.TabIndex = 127
        Me.grpInfo.TabStop = False
        Me.grpInfo.Visible = False
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = CType(resources.GetObject("LogoPictureBox.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(57, 0)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(210, 85)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoPictureBox.TabIndex = 120
        Me.LogoPictureBox.TabStop = False
        '
        'btn_close_Info
        '
        Me.btn_close_Info.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btn_close_Info.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.btn_close_Info.Image = CType(resources.GetObject("btn_close_Info.Image"), System.Drawing.Image)
        Me.btn_close_Info.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close_Info.Location = New System.Drawing.Point(103, 151)
        Me.btn_close_Info.Name = "btn_close_Info"
        Me.btn_close_Info.Size = New System.Drawing.Size(89, 29)
        Me.btn_close_Info.TabIndex = 119
        Me.btn_close_Info.Text = "Close"
        Me.btn_close_Info.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close_Info.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(109, 122)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(92, 16)
        Me.Label48.TabIndex = 10
        Me.Label48.Text = "Version : 1.0.0"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.zg_recordview)
        Me.TabPage1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1017, 585)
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
        Me.zg_recordview.ScrollGrace = 0.0R
        Me.zg_recordview.ScrollMaxX = 0.0R
        Me.zg_recordview.ScrollMaxY = 0.0R
        Me.zg_recordview.ScrollMaxY2 = 0.0R
        Me.zg_recordview.ScrollMinX = 0.0R
        Me.zg_recordview.ScrollMinY = 0.0R
        Me.zg_recordview.ScrollMinY2 = 0.0R
        Me.zg_recordview.Size = New System.Drawing.Size(1006, 554)
        Me.zg_recordview.TabIndex = 4
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.zg1, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(265, 59)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 424.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 424.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 424.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 424.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 424.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 424.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 424.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 424.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 424.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 424.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(355, 424)
        Me.TableLayoutPanel1.TabIndex = 158
        '
        'zg1
        '
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.zg1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.zg1.IsShowHScrollBar = True
        Me.zg1.Location = New System.Drawing.Point(4, 4)
        Me.zg1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0.0R
        Me.zg1.ScrollMaxX = 0.0R
        Me.zg1.ScrollMaxY = 0.0R
        Me.zg1.ScrollMaxY2 = 0.0R
        Me.zg1.ScrollMinX = 0.0R
        Me.zg1.ScrollMinY = 0.0R
        Me.zg1.ScrollMinY2 = 0.0R
        Me.zg1.Size = New System.Drawing.Size(347, 323)
        Me.zg1.TabIndex = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem, Me.UtilityToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(4, 15)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(143, 24)
        Me.MenuStrip1.TabIndex = 152
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExcelWorksheetToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(156, 6)
        '
        'ExcelWorksheetToolStripMenuItem
        '
        Me.ExcelWorksheetToolStripMenuItem.Image = CType(resources.GetObject("ExcelWorksheetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExcelWorksheetToolStripMenuItem.Name = "ExcelWorksheetToolStripMenuItem"
        Me.ExcelWorksheetToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ExcelWorksheetToolStripMenuItem.Text = "Excel Worksheet"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(156, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(95, 22)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'UtilityToolStripMenuItem
        '
        Me.UtilityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpotSizeCalculationToolStripMenuItem})
        Me.UtilityToolStripMenuItem.Name = "UtilityToolStripMenuItem"
        Me.UtilityToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.UtilityToolStripMenuItem.Text = "Utility"
        '
        'SpotSizeCalculationToolStripMenuItem
        '
        Me.SpotSizeCalculationToolStripMenuItem.Name = "SpotSizeCalculationToolStripMenuItem"
        Me.SpotSizeCalculationToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.SpotSizeCalculationToolStripMenuItem.Text = "Spot Size Calculation"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_Connect, Me.ToolStripSeparator1, Me.btn_disconnect, Me.ToolStripSeparator3, Me.ToolStripButton2})
        Me.ToolStrip1.Location = New System.Drawing.Point(5, 39)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
    End Sub

End Class
