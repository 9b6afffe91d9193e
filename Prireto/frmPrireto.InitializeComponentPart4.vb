Imports XPPanel_demo
Imports System.IO.Ports
Imports System.ComponentModel
Imports ZedGraph

Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrireto))
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(131, 14)
        Label1.TabIndex = 95
        Label1.Text = "Moving avg "
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label2.AutoSize = True
        Label2.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label2.Location = New System.Drawing.Point(6, 98)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(131, 14)
        Label2.TabIndex = 9
        Label2.Text = "Sigma"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label3.AutoSize = True
        Label3.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label3.Location = New System.Drawing.Point(6, 52)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(131, 14)
        Label3.TabIndex = 5
        Label3.Text = "Tbrightness 2"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label4.AutoSize = True
        Label4.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label4.Location = New System.Drawing.Point(6, 29)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(131, 14)
        Label4.TabIndex = 3
        Label4.Text = "Tbrightness 1"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label17.AutoSize = True
        Label17.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label17.Location = New System.Drawing.Point(6, 75)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(131, 14)
        Label17.TabIndex = 6
        Label17.Text = "Minimum brightness"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_TBr_Min
        '
        txt_TBr_Min.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        txt_TBr_Min.BorderStyle = System.Windows.Forms.BorderStyle.None
        txt_TBr_Min.Font = New System.Drawing.Font("Tahoma", 8.5!)
        txt_TBr_Min.ForeColor = System.Drawing.Color.Black
        txt_TBr_Min.Location = New System.Drawing.Point(143, 72)
        txt_TBr_Min.Margin = New System.Windows.Forms.Padding(0)
        txt_TBr_Min.Multiline = True
        txt_TBr_Min.Name = "txt_TBr_Min"
        txt_TBr_Min.Size = New System.Drawing.Size(75, 16)
        txt_TBr_Min.TabIndex = 8
        '
        'XPPanel_MainGroup
        '
        XPPanel_MainGroup.AutoScroll = True
        XPPanel_MainGroup.BackColor = System.Drawing.Color.Transparent
        XPPanel_MainGroup.Controls.Add(XpPanel8_RecordView)
        XPPanel_MainGroup.Controls.Add(XpPanel6_communication)
        XPPanel_MainGroup.Controls.Add(XpPanel5_info)
        XPPanel_MainGroup.Controls.Add(XpPanel1PickerSettings)
        XPPanel_MainGroup.Controls.Add(XpPanel2_GenPara)
        XPPanel_MainGroup.Location = New System.Drawing.Point(-1, 179)
        XPPanel_MainGroup.Name = "XPPanel_MainGroup"
        XPPanel_MainGroup.PanelGradient = CType(resources.GetObject("XPPanel_MainGroup.PanelGradient"), UIComponents.GradientColor)
        XPPanel_MainGroup.Size = New System.Drawing.Size(260, 408)
        XPPanel_MainGroup.TabIndex = 166
        '
        'XpPanel8_RecordView
        '
        XpPanel8_RecordView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        XpPanel8_RecordView.AnimationRate = 2
        XpPanel8_RecordView.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        XpPanel8_RecordView.BackColor = System.Drawing.Color.Transparent
        XpPanel8_RecordView.Caption = "Record"
        XpPanel8_RecordView.CaptionCornerType = UIComponents.CornerType.Rounded
        XpPanel8_RecordView.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        XpPanel8_RecordView.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        XpPanel8_RecordView.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        XpPanel8_RecordView.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        XpPanel8_RecordView.Controls.Add(txtSetTime)
        XpPanel8_RecordView.Controls.Add(lblSetTime)
        XpPanel8_RecordView.Controls.Add(btn_StartRecord)
        XpPanel8_RecordView.Controls.Add(btn_stopRecord)
        XpPanel8_RecordView.Controls.Add(TableLayoutPanel8)
        XpPanel8_RecordView.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        XpPanel8_RecordView.ForeColor = System.Drawing.SystemColors.WindowText
        XpPanel8_RecordView.HorzAlignment = System.Drawing.StringAlignment.Near
        XpPanel8_RecordView.ImageItems.ImageSet = Nothing
        XpPanel8_RecordView.Location = New System.Drawing.Point(8, 609)
        XpPanel8_RecordView.Name = "XpPanel8_RecordView"
        XpPanel8_RecordView.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        XpPanel8_RecordView.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        XpPanel8_RecordView.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        XpPanel8_RecordView.PanelState = UIComponents.XPPanelState.Closed
        XpPanel8_RecordView.Size = New System.Drawing.Size(227, 33)
        XpPanel8_RecordView.TabIndex = 301
        XpPanel8_RecordView.TextColors.Foreground = System.Drawing.Color.White
        XpPanel8_RecordView.TextHighlightColors.Foreground = System.Drawing.Color.White
        XpPanel8_RecordView.VertAlignment = System.Drawing.StringAlignment.Center
        XpPanel8_RecordView.XPPanelStyle = UIComponents.XPPanelStyle.XPGradient
        '
        'txtSetTime
        '
        txtSetTime.Location = New System.Drawing.Point(174, 64)
        txtSetTime.Name = "txtSetTime"
        txtSetTime.Size = New System.Drawing.Size(39, 20)
        txtSetTime.TabIndex = 13
        '
        'lblSetTime
        '
        lblSetTime.AutoSize = True
        lblSetTime.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        lblSetTime.Location = New System.Drawing.Point(-1, 64)
        lblSetTime.Name = "lblSetTime"
        lblSetTime.Size = New System.Drawing.Size(168, 26)
        lblSetTime.TabIndex = 12
        lblSetTime.Text = "Set Time For Recording Data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(In Seconds)"
        '
        'btn_StartRecord
        '
        btn_StartRecord.Font = New System.Drawing.Font("Tahoma", 8.5!)
        btn_StartRecord.Image = CType(resources.GetObject("btn_StartRecord.Image"), System.Drawing.Image)
        btn_StartRecord.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        btn_StartRecord.Location = New System.Drawing.Point(2, 99)
        btn_StartRecord.Name = "btn_StartRecord"
        btn_StartRecord.Size = New System.Drawing.Size(90, 26)
        btn_StartRecord.TabIndex = 10
        btn_StartRecord.Text = "  Start"
        btn_StartRecord.UseVisualStyleBackColor = True
        '
        'btn_stopRecord
        '
        btn_stopRecord.Font = New System.Drawing.Font("Tahoma", 8.5!)
        btn_stopRecord.Image = CType(resources.GetObject("btn_stopRecord.Image"), System.Drawing.Image)
        btn_stopRecord.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        btn_stopRecord.Location = New System.Drawing.Point(123, 99)
        btn_stopRecord.Name = "btn_stopRecord"
        btn_stopRecord.Size = New System.Drawing.Size(90, 26)
        btn_stopRecord.TabIndex = 11
        btn_stopRecord.Text = "  Stop"
        btn_stopRecord.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel8
        '
        TableLayoutPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        TableLayoutPanel8.BackColor = System.Drawing.Color.Transparent
        TableLayoutPanel8.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        TableLayoutPanel8.ColumnCount = 2
        TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 56.75676!))
        TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 43.24324!))
        TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        TableLayoutPanel8.Controls.Add(Label5, 0, 0)
        TableLayoutPanel8.Controls.Add(chk_record_emissivity, 1, 0)
        TableLayoutPanel8.Cursor = System.Windows.Forms.Cursors.Arrow
        TableLayoutPanel8.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        TableLayoutPanel8.Location = New System.Drawing.Point(2, 33)
        TableLayoutPanel8.Name = "TableLayoutPanel8"
        TableLayoutPanel8.RowCount = 1
        TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        TableLayoutPanel8.Size = New System.Drawing.Size(223, 28)
        TableLayoutPanel8.TabIndex = 4
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label5.Location = New System.Drawing.Point(4, 1)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(118, 20)
        Label5.TabIndex = 112
        Label5.Text = "Record Emissivity"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_record_emissivity
        '
        chk_record_emissivity.Font = New System.Drawing.Font("Tahoma", 8.5!)
        chk_record_emissivity.Location = New System.Drawing.Point(129, 4)
        chk_record_emissivity.Name = "chk_record_emissivity"
        chk_record_emissivity.Size = New System.Drawing.Size(15, 14)
        chk_record_emissivity.TabIndex = 10
        chk_record_emissivity.UseVisualStyleBackColor = True
        '
        'XpPanel6_communication
        '
        XpPanel6_communication.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        XpPanel6_communication.AnimationRate = 2
        XpPanel6_communication.BackColor = System.Drawing.Color.Transparent
        XpPanel6_communication.Caption = "Communication"
        XpPanel6_communication.CaptionCornerType = UIComponents.CornerType.Rounded
        XpPanel6_communication.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        XpPanel6_communication.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        XpPanel6_communication.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        XpPanel6_communication.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        XpPanel6_communication.Controls.Add(TableLayoutPanel6)
        XpPanel6_communication.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        XpPanel6_communication.ForeColor = System.Drawing.SystemColors.WindowText
        XpPanel6_communication.HorzAlignment = System.Drawing.StringAlignment.Near
        XpPanel6_communication.ImageItems.ImageSet = Nothing
        XpPanel6_communication.Location = New System.Drawing.Point(8, 495)
        XpPanel6_communication.Name = "XpPanel6_communication"
        XpPanel6_communication.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        XpPanel6_communication.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        XpPanel6_communication.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        XpPanel6_communication.Size = New System.Drawing.Size(227, 106)
        XpPanel6_communication.TabIndex = 300
        XpPanel6_communication.TextColors.Foreground = System.Drawing.Color.White
        XpPanel6_communication.TextHighlightColors.Foreground = System.Drawing.Color.White
        XpPanel6_communication.VertAlignment = System.Drawing.StringAlignment.Center
        XpPanel6_communication.XPPanelStyle = UIComponents.XPPanelStyle.XPGradient
        '
        'TableLayoutPanel6
        '
        TableLayoutPanel6.AutoScroll = True
        TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        TableLayoutPanel6.ColumnCount = 2
        TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.03571!))
        TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.96429!))
        TableLayoutPanel6.Controls.Add(txt_deviceName, 1, 2)
        TableLayoutPanel6.Controls.Add(Label37, 0, 2)
        TableLayoutPanel6.Controls.Add(Label27, 0, 1)
        TableLayoutPanel6.Controls.Add(cmbAddress, 1, 0)
        TableLayoutPanel6.Controls.Add(Label21, 0, 0)
        TableLayoutPanel6.Controls.Add(cmbComPort, 1, 1)
        TableLayoutPanel6.Cursor = System.Windows.Forms.Cursors.Arrow
        TableLayoutPanel6.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        TableLayoutPanel6.Location = New System.Drawing.Point(1, 33)
        TableLayoutPanel6.Name = "TableLayoutPanel6"
        TableLayoutPanel6.RowCount = 3
        TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        TableLayoutPanel6.Size = New System.Drawing.Size(225, 71)
        TableLayoutPanel6.TabIndex = 6
        '
        'txt_deviceName
        '
        txt_deviceName.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        txt_deviceName.BorderStyle = System.Windows.Forms.BorderStyle.None
        txt_deviceName.Dock = System.Windows.Forms.DockStyle.Fill
        txt_deviceName.Font = New System.Drawing.Font("Tahoma", 8.5!)
        txt_deviceName.ForeColor = System.Drawing.Color.Black
        txt_deviceName.Location = New System.Drawing.Point(133, 48)
        txt_deviceName.MaxLength = 10
        txt_deviceName.Multiline = True
        txt_deviceName.Name = "txt_deviceName"
        txt_deviceName.Size = New System.Drawing.Size(88, 19)
        txt_deviceName.TabIndex = 112
        '
        'Label37
        '
        Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label37.AutoSize = True
        Label37.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label37.Location = New System.Drawing.Point(4, 50)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(122, 14)
        Label37.TabIndex = 111
        Label37.Text = "Device Name"
        Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label27.AutoSize = True
        Label27.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label27.Location = New System.Drawing.Point(4, 26)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(122, 14)
        Label27.TabIndex = 110
        Label27.Text = "Com-Port"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAddress
        '
        cmbAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        cmbAddress.DropDownHeight = 80
        cmbAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbAddress.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cmbAddress.Font = New System.Drawing.Font("Tahoma", 8.5!)
        cmbAddress.FormattingEnabled = True
        cmbAddress.IntegralHeight = False
        cmbAddress.Items.AddRange(New Object() {"4 -20 mA", "0 -20 mA", "0 -10 V"})
        cmbAddress.Location = New System.Drawing.Point(130, 1)
        cmbAddress.Margin = New System.Windows.Forms.Padding(0)
        cmbAddress.Name = "cmbAddress"
        cmbAddress.Size = New System.Drawing.Size(94, 21)
        cmbAddress.TabIndex = 1
        '
        'Label21
        '
        Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label21.AutoSize = True
        Label21.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label21.Location = New System.Drawing.Point(4, 4)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(122, 14)
        Label21.TabIndex = 1
        Label21.Text = "Address"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbComPort
        '
        cmbComPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        cmbComPort.DropDownHeight = 80
        cmbComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbComPort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cmbComPort.Font = New System.Drawing.Font("Tahoma", 8.5!)
        cmbComPort.FormattingEnabled = True
        cmbComPort.IntegralHeight = False
        cmbComPort.Location = New System.Drawing.Point(130, 23)
        cmbComPort.Margin = New System.Windows.Forms.Padding(0)
        cmbComPort.Name = "cmbComPort"
        cmbComPort.Size = New System.Drawing.Size(94, 21)
        cmbComPort.TabIndex = 0
        '
        'XpPanel5_info
        '
        XpPanel5_info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        XpPanel5_info.AnimationRate = 2
        XpPanel5_info.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        XpPanel5_info.BackColor = System.Drawing.Color.Transparent
        XpPanel5_info.Caption = "Info"
        XpPanel5_info.CaptionCornerType = UIComponents.CornerType.Rounded
        XpPanel5_info.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        XpPanel5_info.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        XpPanel5_info.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        XpPanel5_info.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        XpPanel5_info.Controls.Add(TableLayoutPanel5)
        XpPanel5_info.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        XpPanel5_info.ForeColor = System.Drawing.SystemColors.WindowText
        XpPanel5_info.HorzAlignment = System.Drawing.StringAlignment.Near
        XpPanel5_info.ImageItems.ImageSet = Nothing
        XpPanel5_info.Location = New System.Drawing.Point(8, 454)
        XpPanel5_info.Name = "XpPanel5_info"
        XpPanel5_info.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        XpPanel5_info.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        XpPanel5_info.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        XpPanel5_info.PanelState = UIComponents.XPPanelState.Closed
        XpPanel5_info.Size = New System.Drawing.Size(227, 33)
        XpPanel5_info.TabIndex = 300
        XpPanel5_info.TextColors.Foreground = System.Drawing.Color.White
        XpPanel5_info.TextHighlightColors.Foreground = System.Drawing.Color.White
        XpPanel5_info.VertAlignment = System.Drawing.StringAlignment.Center
        XpPanel5_info.XPPanelStyle = UIComponents.XPPanelStyle.XPGradient
        '
        'TableLayoutPanel5
        '
        TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        TableLayoutPanel5.ColumnCount = 2
        TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.92857!))
        TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.07143!))
        TableLayoutPanel5.Controls.Add(txt_spotSize, 1, 7)
        TableLayoutPanel5.Controls.Add(Label36, 0, 7)
        TableLayoutPanel5.Controls.Add(txt_WD, 1, 6)
        TableLayoutPanel5.Controls.Add(Label35, 0, 6)
        TableLayoutPanel5.Controls.Add(Label28, 0, 0)
        TableLayoutPanel5.Controls.Add(txt_modelno, 1, 0)
        TableLayoutPanel5.Controls.Add(Label25, 0, 5)
        TableLayoutPanel5.Controls.Add(Label24, 0, 1)
        TableLayoutPanel5.Controls.Add(txt_inttemp, 1, 5)
        TableLayoutPanel5.Controls.Add(txt_basicrange, 1, 1)
        TableLayoutPanel5.Controls.Add(Label23, 0, 2)
        TableLayoutPanel5.Controls.Add(txt_srno, 1, 2)
        TableLayoutPanel5.Controls.Add(Label43, 0, 4)
        TableLayoutPanel5.Controls.Add(Label26, 0, 3)
        TableLayoutPanel5.Controls.Add(txt_headtemp, 1, 4)
        TableLayoutPanel5.Controls.Add(txt_swver, 1, 3)
        TableLayoutPanel5.Cursor = System.Windows.Forms.Cursors.Arrow
        TableLayoutPanel5.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        TableLayoutPanel5.Location = New System.Drawing.Point(2, 34)
        TableLayoutPanel5.Name = "TableLayoutPanel5"
        TableLayoutPanel5.RowCount = 8
        TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        TableLayoutPanel5.Size = New System.Drawing.Size(225, 176)
        TableLayoutPanel5.TabIndex = 5
        '
        'txt_spotSize
        '
        txt_spotSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        txt_spotSize.BorderStyle = System.Windows.Forms.BorderStyle.None
        txt_spotSize.Enabled = False
        txt_spotSize.Font = New System.Drawing.Font("Tahoma", 8.5!)
        txt_spotSize.ForeColor = System.Drawing.Color.Black
        txt_spotSize.Location = New System.Drawing.Point(135, 157)
        txt_spotSize.Multiline = True
        txt_spotSize.Name = "txt_spotSize"
        txt_spotSize.Size = New System.Drawing.Size(86, 15)
        txt_spotSize.TabIndex = 123
        '
        'Label36
        '
        Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label36.AutoSize = True
        Label36.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label36.Location = New System.Drawing.Point(4, 154)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(124, 21)
        Label36.TabIndex = 122
        Label36.Text = "Spot Size-Aprt. (mm) 12345"
        Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_WD
        '
        txt_WD.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        txt_WD.BorderStyle = System.Windows.Forms.BorderStyle.None
        txt_WD.Dock = System.Windows.Forms.DockStyle.Fill
        txt_WD.Enabled = False
        txt_WD.Font = New System.Drawing.Font("Tahoma", 8.5!)
        txt_WD.ForeColor = System.Drawing.Color.Black
        txt_WD.Location = New System.Drawing.Point(135, 135)
        txt_WD.Multiline = True
        txt_WD.Name = "txt_WD"
        txt_WD.Size = New System.Drawing.Size(86, 15)
        txt_WD.TabIndex = 121
        '
        'Label35
        '
        Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label35.AutoSize = True
        Label35.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label35.Location = New System.Drawing.Point(4, 135)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(124, 14)
        Label35.TabIndex = 120
        Label35.Text = "Working Dist..(mm)"
        Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label28.AutoSize = True
        Label28.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label28.Location = New System.Drawing.Point(4, 4)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(124, 14)
        Label28.TabIndex = 108
        Label28.Text = "Model"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_modelno
        '
        txt_modelno.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        txt_modelno.BorderStyle = System.Windows.Forms.BorderStyle.None
        txt_modelno.Enabled = False
        txt_modelno.Font = New System.Drawing.Font("Tahoma", 8.5!)
        txt_modelno.ForeColor = System.Drawing.Color.Black
        txt_modelno.Location = New System.Drawing.Point(135, 4)
        txt_modelno.Multiline = True
        txt_modelno.Name = "txt_modelno"
        txt_modelno.Size = New System.Drawing.Size(86, 15)
        txt_modelno.TabIndex = 109
        '
        'Label25
        '
        Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label25.AutoSize = True
        Label25.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label25.Location = New System.Drawing.Point(4, 113)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(124, 14)
        Label25.TabIndex = 3
        Label25.Text = "Internal temp."
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label24.AutoSize = True
        Label24.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label24.Location = New System.Drawing.Point(4, 26)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(124, 14)
        Label24.TabIndex = 1
        Label24.Text = "Basic range"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_inttemp
        '
        txt_inttemp.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        txt_inttemp.BorderStyle = System.Windows.Forms.BorderStyle.None
        txt_inttemp.Dock = System.Windows.Forms.DockStyle.Fill
        txt_inttemp.Enabled = False
        txt_inttemp.Font = New System.Drawing.Font("Tahoma", 8.5!)
        txt_inttemp.ForeColor = System.Drawing.Color.Black
        txt_inttemp.Location = New System.Drawing.Point(135, 113)
        txt_inttemp.Multiline = True
        txt_inttemp.Name = "txt_inttemp"
        txt_inttemp.Size = New System.Drawing.Size(86, 15)
        txt_inttemp.TabIndex = 106
        '
        'txt_basicrange
        '
        txt_basicrange.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        txt_basicrange.BorderStyle = System.Windows.Forms.BorderStyle.None
        txt_basicrange.Enabled = False
        txt_basicrange.Font = New System.Drawing.Font("Tahoma", 8.5!)
        txt_basicrange.ForeColor = System.Drawing.Color.Black
        txt_basicrange.Location = New System.Drawing.Point(135, 26)
        txt_basicrange.Multiline = True
        txt_basicrange.Name = "txt_basicrange"
        txt_basicrange.Size = New System.Drawing.Size(86, 15)
        txt_basicrange.TabIndex = 105
        '
        'Label23
        '
        Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label23.AutoSize = True
        Label23.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label23.Location = New System.Drawing.Point(4, 48)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(124, 14)
        Label23.TabIndex = 5
        Label23.Text = "Serial number"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_srno
        '
        txt_srno.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        txt_srno.BorderStyle = System.Windows.Forms.BorderStyle.None
        txt_srno.Enabled = False
        txt_srno.Font = New System.Drawing.Font("Tahoma", 8.5!)
        txt_srno.ForeColor = System.Drawing.Color.Black
        txt_srno.Location = New System.Drawing.Point(135, 48)
        txt_srno.Multiline = True
        txt_srno.Name = "txt_srno"
        txt_srno.Size = New System.Drawing.Size(86, 14)
        txt_srno.TabIndex = 107
        '
        'Label43
        '
        Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label43.AutoSize = True
        Label43.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label43.Location = New System.Drawing.Point(4, 91)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(124, 14)
        Label43.TabIndex = 124
        Label43.Text = "Head Temp."
        Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label26.AutoSize = True
        Label26.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label26.Location = New System.Drawing.Point(4, 69)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(124, 14)
        Label26.TabIndex = 6
        Label26.Text = "FW Version"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_headtemp
        '
        txt_headtemp.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        txt_headtemp.BorderStyle = System.Windows.Forms.BorderStyle.None
        txt_headtemp.Dock = System.Windows.Forms.DockStyle.Fill
        txt_headtemp.Enabled = False
        txt_headtemp.Font = New System.Drawing.Font("Tahoma", 8.5!)
        txt_headtemp.ForeColor = System.Drawing.Color.Black
        txt_headtemp.Location = New System.Drawing.Point(135, 91)
        txt_headtemp.Multiline = True
        txt_headtemp.Name = "txt_headtemp"
        txt_headtemp.Size = New System.Drawing.Size(86, 15)
        txt_headtemp.TabIndex = 125
        '
        'txt_swver
        '
        txt_swver.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        txt_swver.BorderStyle = System.Windows.Forms.BorderStyle.None
        txt_swver.Enabled = False
        txt_swver.Font = New System.Drawing.Font("Tahoma", 8.5!)
        txt_swver.ForeColor = System.Drawing.Color.Black
        txt_swver.Location = New System.Drawing.Point(135, 69)
        txt_swver.Multiline = True
        txt_swver.Name = "txt_swver"
        txt_swver.Size = New System.Drawing.Size(86, 15)
        txt_swver.TabIndex = 8
        '
        'XpPanel1PickerSettings
        '
        XpPanel1PickerSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        XpPanel1PickerSettings.AnimationRate = 2
        XpPanel1PickerSettings.BackColor = System.Drawing.Color.Transparent
        XpPanel1PickerSettings.Caption = "Picker Settings"
        XpPanel1PickerSettings.CaptionCornerType = UIComponents.CornerType.Rounded
        XpPanel1PickerSettings.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        XpPanel1PickerSettings.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        XpPanel1PickerSettings.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        XpPanel1PickerSettings.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        XpPanel1PickerSettings.Controls.Add(TableLayoutPanel2)
        XpPanel1PickerSettings.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        XpPanel1PickerSettings.ForeColor = System.Drawing.SystemColors.WindowText
        XpPanel1PickerSettings.HorzAlignment = System.Drawing.StringAlignment.Near
        XpPanel1PickerSettings.ImageItems.ImageSet = Nothing
        XpPanel1PickerSettings.Location = New System.Drawing.Point(8, 281)
        XpPanel1PickerSettings.Name = "XpPanel1PickerSettings"
        XpPanel1PickerSettings.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        XpPanel1PickerSettings.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        XpPanel1PickerSettings.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        XpPanel1PickerSettings.Size = New System.Drawing.Size(227, 165)
        XpPanel1PickerSettings.TabIndex = 4
        XpPanel1PickerSettings.TextColors.Foreground = System.Drawing.Color.White
        XpPanel1PickerSettings.TextHighlightColors.Foreground = System.Drawing.Color.White
        XpPanel1PickerSettings.VertAlignment = System.Drawing.StringAlignment.Center
        XpPanel1PickerSettings.XPPanelStyle = UIComponents.XPPanelStyle.XPGradient
        '
        'TableLayoutPanel2
        '
        TableLayoutPanel2.AutoScroll = True
        TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        TableLayoutPanel2.ColumnCount = 2
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.64286!))
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.35714!))
        TableLayoutPanel2.Controls.Add(cmbPicker1, 1, 0)
        TableLayoutPanel2.Controls.Add(Label60, 0, 0)
        TableLayoutPanel2.Controls.Add(TxtDelay_Time, 1, 4)
        TableLayoutPanel2.Controls.Add(Label72, 0, 5)
        TableLayoutPanel2.Controls.Add(TxtDecay_Rate, 1, 3)
        TableLayoutPanel2.Controls.Add(Label73, 0, 4)
        TableLayoutPanel2.Controls.Add(Label74, 0, 3)
        TableLayoutPanel2.Controls.Add(cmbPicker3, 1, 2)
        TableLayoutPanel2.Controls.Add(Label75, 0, 2)
        TableLayoutPanel2.Controls.Add(TxtRSBT, 1, 5)
        TableLayoutPanel2.Controls.Add(Label76, 0, 1)
        TableLayoutPanel2.Controls.Add(cmb_tCL1, 1, 1)
        TableLayoutPanel2.Cursor = System.Windows.Forms.Cursors.Arrow
        TableLayoutPanel2.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        TableLayoutPanel2.Location = New System.Drawing.Point(1, 33)
        TableLayoutPanel2.Name = "TableLayoutPanel2"
        TableLayoutPanel2.RowCount = 6
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        TableLayoutPanel2.Size = New System.Drawing.Size(225, 127)
        TableLayoutPanel2.TabIndex = 6
        '
        'cmbPicker1
        '
        cmbPicker1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        cmbPicker1.DropDownHeight = 80
        cmbPicker1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbPicker1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cmbPicker1.Font = New System.Drawing.Font("Tahoma", 8.5!)
        cmbPicker1.FormattingEnabled = True
        cmbPicker1.IntegralHeight = False
        cmbPicker1.Items.AddRange(New Object() {"Off", "Auto"})
        cmbPicker1.Location = New System.Drawing.Point(156, 1)
        cmbPicker1.Margin = New System.Windows.Forms.Padding(0)
        cmbPicker1.Name = "cmbPicker1"
        cmbPicker1.Size = New System.Drawing.Size(68, 21)
        cmbPicker1.TabIndex = 120
        '
        'Label60
        '
        Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label60.AutoSize = True
        Label60.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label60.Location = New System.Drawing.Point(4, 4)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(148, 14)
        Label60.TabIndex = 117
        Label60.Text = "Auto"
        Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDelay_Time
        '
        TxtDelay_Time.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        TxtDelay_Time.BorderStyle = System.Windows.Forms.BorderStyle.None
        TxtDelay_Time.Dock = System.Windows.Forms.DockStyle.Fill
        TxtDelay_Time.Enabled = False
        TxtDelay_Time.Font = New System.Drawing.Font("Tahoma", 8.5!)
        TxtDelay_Time.ForeColor = System.Drawing.Color.Black
        TxtDelay_Time.Location = New System.Drawing.Point(159, 88)
        TxtDelay_Time.MaxLength = 10
        TxtDelay_Time.Multiline = True
        TxtDelay_Time.Name = "TxtDelay_Time"
        TxtDelay_Time.Size = New System.Drawing.Size(62, 14)
        TxtDelay_Time.TabIndex = 116
        '
        'Label72
        '
        Label72.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label72.AutoSize = True
        Label72.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label72.Location = New System.Drawing.Point(4, 109)
        Label72.Name = "Label72"
        Label72.Size = New System.Drawing.Size(148, 14)
        Label72.TabIndex = 114
        Label72.Text = "Reset Below Temp."
        Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDecay_Rate
        '
        TxtDecay_Rate.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        TxtDecay_Rate.BorderStyle = System.Windows.Forms.BorderStyle.None
        TxtDecay_Rate.Dock = System.Windows.Forms.DockStyle.Fill
        TxtDecay_Rate.Enabled = False
        TxtDecay_Rate.Font = New System.Drawing.Font("Tahoma", 8.5!)
        TxtDecay_Rate.ForeColor = System.Drawing.Color.Black
        TxtDecay_Rate.Location = New System.Drawing.Point(159, 67)
        TxtDecay_Rate.MaxLength = 10
        TxtDecay_Rate.Multiline = True
        TxtDecay_Rate.Name = "TxtDecay_Rate"
        TxtDecay_Rate.Size = New System.Drawing.Size(62, 14)
        TxtDecay_Rate.TabIndex = 113
        '
        'Label73
        '
        Label73.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label73.AutoSize = True
        Label73.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label73.Location = New System.Drawing.Point(4, 88)
        Label73.Name = "Label73"
        Label73.Size = New System.Drawing.Size(148, 14)
        Label73.TabIndex = 111
        Label73.Text = "Delay Time (Sec.)"
        Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Label74.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label74.AutoSize = True
        Label74.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label74.Location = New System.Drawing.Point(4, 67)
        Label74.Name = "Label74"
        Label74.Size = New System.Drawing.Size(148, 14)
        Label74.TabIndex = 110
        Label74.Text = "Decay Rate (Temp./Sec.)"
        Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPicker3
        '
        cmbPicker3.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        cmbPicker3.DropDownHeight = 80
        cmbPicker3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbPicker3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cmbPicker3.Font = New System.Drawing.Font("Tahoma", 8.5!)
        cmbPicker3.FormattingEnabled = True
        cmbPicker3.IntegralHeight = False
        cmbPicker3.Items.AddRange(New Object() {"On", "Off"})
        cmbPicker3.Location = New System.Drawing.Point(156, 43)
        cmbPicker3.Margin = New System.Windows.Forms.Padding(0)
        cmbPicker3.Name = "cmbPicker3"
        cmbPicker3.Size = New System.Drawing.Size(67, 21)
        cmbPicker3.TabIndex = 1
        '
        'Label75
        '
        Label75.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label75.AutoSize = True
        Label75.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label75.Location = New System.Drawing.Point(4, 46)
        Label75.Name = "Label75"
        Label75.Size = New System.Drawing.Size(148, 14)
        Label75.TabIndex = 1
        Label75.Text = "Smart"
        Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRSBT
        '
        TxtRSBT.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        TxtRSBT.BorderStyle = System.Windows.Forms.BorderStyle.None
        TxtRSBT.Enabled = False
        TxtRSBT.Location = New System.Drawing.Point(159, 109)
        TxtRSBT.Name = "TxtRSBT"
        TxtRSBT.Size = New System.Drawing.Size(52, 13)
        TxtRSBT.TabIndex = 115
        '
        'Label76
        '
        Label76.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label76.AutoSize = True
        Label76.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Label76.Location = New System.Drawing.Point(4, 25)
        Label76.Name = "Label76"
        Label76.Size = New System.Drawing.Size(148, 14)
        Label76.TabIndex = 118
        Label76.Text = "tCL"
        Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_tCL1
        '
        cmb_tCL1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        cmb_tCL1.DropDownHeight = 80
        cmb_tCL1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb_tCL1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cmb_tCL1.Font = New System.Drawing.Font("Tahoma", 8.5!)
        cmb_tCL1.FormattingEnabled = True
        cmb_tCL1.IntegralHeight = False
        cmb_tCL1.Location = New System.Drawing.Point(156, 22)
        cmb_tCL1.Margin = New System.Windows.Forms.Padding(0)
        cmb_tCL1.Name = "cmb_tCL1"
        cmb_tCL1.Size = New System.Drawing.Size(68, 21)
        cmb_tCL1.TabIndex = 112
        '
        'XpPanel2_GenPara
        '
        XpPanel2_GenPara.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        XpPanel2_GenPara.AnimationRate = 2
        XpPanel2_GenPara.AutoScrollMargin = New System.Drawing.Size(5, 0)
        XpPanel2_GenPara.BackColor = System.Drawing.Color.Transparent
        XpPanel2_GenPara.Caption = "Parameters"
        XpPanel2_GenPara.CaptionCornerType = UIComponents.CornerType.Rounded
        XpPanel2_GenPara.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        XpPanel2_GenPara.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        XpPanel2_GenPara.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        XpPanel2_GenPara.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        XpPanel2_GenPara.Controls.Add(txt_emissAnalog)
        XpPanel2_GenPara.Controls.Add(TableLayoutPanel9)
        XpPanel2_GenPara.Controls.Add(rdAnalogEM)
        XpPanel2_GenPara.Controls.Add(rdSWEmis)
        XpPanel2_GenPara.Controls.Add(Label46)
        XpPanel2_GenPara.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        XpPanel2_GenPara.ForeColor = System.Drawing.SystemColors.WindowText
        XpPanel2_GenPara.HorzAlignment = System.Drawing.StringAlignment.Near
        XpPanel2_GenPara.ImageItems.ImageSet = Nothing
        XpPanel2_GenPara.IsFixedHeight = True
        XpPanel2_GenPara.Location = New System.Drawing.Point(8, 8)
        XpPanel2_GenPara.Name = "XpPanel2_GenPara"
        XpPanel2_GenPara.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        XpPanel2_GenPara.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        XpPanel2_GenPara.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        XpPanel2_GenPara.Size = New System.Drawing.Size(227, 265)
        XpPanel2_GenPara.TabIndex = 298
        XpPanel2_GenPara.TextColors.Foreground = System.Drawing.Color.White
        XpPanel2_GenPara.TextHighlightColors.Foreground = System.Drawing.Color.White
        XpPanel2_GenPara.VertAlignment = System.Drawing.StringAlignment.Center
        '
        'txt_emissAnalog
        '
        txt_emissAnalog.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        txt_emissAnalog.BorderStyle = System.Windows.Forms.BorderStyle.None
        txt_emissAnalog.DecimalPlaces = 2
        txt_emissAnalog.Font = New System.Drawing.Font("Tahoma", 8.5!)
        txt_emissAnalog.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        txt_emissAnalog.Location = New System.Drawing.Point(8, 325)
        txt_emissAnalog.Name = "txt_emissAnalog"
        txt_emissAnalog.Size = New System.Drawing.Size(86, 17)
        txt_emissAnalog.TabIndex = 300
        txt_emissAnalog.Visible = False
        '
        'TableLayoutPanel9
        '
        TableLayoutPanel9.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        TableLayoutPanel9.ColumnCount = 2
        TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.90411!))
        TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.09589!))
        TableLayoutPanel9.Controls.Add(Label41, 1, 10)
        TableLayoutPanel9.Controls.Add(cmb_analog, 1, 8)
        TableLayoutPanel9.Controls.Add(txt_emiss, 1, 9)
        TableLayoutPanel9.Controls.Add(lblemissivity, 0, 9)
        TableLayoutPanel9.Controls.Add(Label18, 0, 8)
        TableLayoutPanel9.Controls.Add(txt_CalEmiss, 1, 7)
        TableLayoutPanel9.Controls.Add(Label15, 0, 7)
        TableLayoutPanel9.Controls.Add(cmbUnit, 1, 6)
        TableLayoutPanel9.Controls.Add(Label29, 0, 6)
        TableLayoutPanel9.Controls.Add(txt_TA_Max, 1, 3)
    End Sub

End Class
