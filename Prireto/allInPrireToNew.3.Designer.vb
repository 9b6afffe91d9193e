Partial Class allInPrireToNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(allInPrireToNew))
        zg_recordviewP450.Size = New System.Drawing.Size(731, 440)
        zg_recordviewP450.TabIndex = 16
        zg_recordviewP450.Visible = False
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
        Me.ProgressBar2.Location = New System.Drawing.Point(27, 600)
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
        Me.ComboBox6.Location = New System.Drawing.Point(273, 649)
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
        Me.Label62.Location = New System.Drawing.Point(24, 583)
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
        Me.XpPanel7.CaptionCornerType = UIComponents.CornerType.TopLeft
        Me.XpPanel7.CaptionGradient.End = System.Drawing.Color.White
        Me.XpPanel7.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel7.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel7.CaptionUnderline = System.Drawing.Color.Aqua
        Me.XpPanel7.Controls.Add(Me.Button9)
        Me.XpPanel7.Controls.Add(Me.ListView5)
        Me.XpPanel7.Font = New Font("Tahoma", 10.0!, FontStyle.Bold)
        Me.XpPanel7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel7.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel7.ImageItems.ImageSet = Nothing
        Me.XpPanel7.IsFixedHeight = True
        Me.XpPanel7.Location = New System.Drawing.Point(1117, 96)
        Me.XpPanel7.Name = "XpPanel7"
        Me.XpPanel7.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel7.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel7.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel7.Size = New System.Drawing.Size(347, 600)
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
        'XPPanel_MainGroupP450
        '
        Me.XPPanel_MainGroupP450.AutoScroll = True
        Me.XPPanel_MainGroupP450.BackColor = System.Drawing.Color.Transparent
        Me.XPPanel_MainGroupP450.Controls.Add(Me.XpPanel4)
        Me.XPPanel_MainGroupP450.Location = New System.Drawing.Point(163, 168)
        Me.XPPanel_MainGroupP450.Name = "XPPanel_MainGroupP450"
        Me.XPPanel_MainGroupP450.PanelGradient = CType(resources.GetObject("XPPanel_MainGroupP450.PanelGradient"), UIComponents.GradientColor)
        Me.XPPanel_MainGroupP450.Size = New System.Drawing.Size(265, 403)
        Me.XPPanel_MainGroupP450.TabIndex = 606
        '
        'XpPanel4
        '
        Me.XpPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel4.AnimationRate = 2
        Me.XpPanel4.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel4.Caption = "Parameters"
        Me.XpPanel4.CaptionCornerType = UIComponents.CornerType.TopLeft
        Me.XpPanel4.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel4.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel4.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel4.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel4.Controls.Add(Me.TableLayoutPanelp450)
        Me.XpPanel4.Font = New Font("Tahoma", 10.0!, FontStyle.Bold)
        Me.XpPanel4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel4.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel4.ImageItems.ImageSet = Nothing
        Me.XpPanel4.Location = New System.Drawing.Point(8, 8)
        Me.XpPanel4.Name = "XpPanel4"
        Me.XpPanel4.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel4.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel4.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.XpPanel4.Size = New System.Drawing.Size(249, 304)
        Me.XpPanel4.TabIndex = 7
        Me.XpPanel4.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel4.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel4.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel4.XPPanelStyle = UIComponents.XPPanelStyle.Classic
        '
        'TableLayoutPanelp450
        '
        Me.TableLayoutPanelp450.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanelp450.ColumnCount = 2
        Me.TableLayoutPanelp450.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.63291!))
        Me.TableLayoutPanelp450.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.36709!))
        Me.TableLayoutPanelp450.Controls.Add(Me.cmbSensorTypeP450, 1, 3)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label55, 0, 3)
        Me.TableLayoutPanelp450.Controls.Add(Me.txt_emissP450, 1, 0)
        Me.TableLayoutPanelp450.Controls.Add(Me.lblemissivityp450, 0, 0)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label65, 0, 1)
        Me.TableLayoutPanelp450.Controls.Add(Me.cmbUnitP450, 1, 1)
        Me.TableLayoutPanelp450.Controls.Add(Me.cmb_tCL1P450, 1, 2)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label66, 0, 2)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label71, 0, 8)
        Me.TableLayoutPanelp450.Controls.Add(Me.txt_inttempP450, 1, 8)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label70, 0, 7)
        Me.TableLayoutPanelp450.Controls.Add(Me.txt_swverP450, 1, 7)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label69, 0, 6)
        Me.TableLayoutPanelp450.Controls.Add(Me.txt_srnoP450, 1, 6)
        Me.TableLayoutPanelp450.Controls.Add(Me.txt_basicrangeP450, 1, 5)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label68, 0, 5)
        Me.TableLayoutPanelp450.Controls.Add(Me.Label67, 0, 4)
        Me.TableLayoutPanelp450.Controls.Add(Me.txt_modelnoP450, 1, 4)
        Me.TableLayoutPanelp450.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanelp450.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanelp450.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanelp450.Location = New System.Drawing.Point(6, 45)
        Me.TableLayoutPanelp450.Name = "TableLayoutPanelp450"
        Me.TableLayoutPanelp450.RowCount = 9
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanelp450.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelp450.Size = New System.Drawing.Size(238, 231)
        Me.TableLayoutPanelp450.TabIndex = 2
        '
        'cmbSensorTypeP450
        '
        Me.cmbSensorTypeP450.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbSensorTypeP450.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSensorTypeP450.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSensorTypeP450.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmbSensorTypeP450.FormattingEnabled = True
        Me.cmbSensorTypeP450.Location = New System.Drawing.Point(120, 76)
        Me.cmbSensorTypeP450.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSensorTypeP450.Name = "cmbSensorTypeP450"
        Me.cmbSensorTypeP450.Size = New System.Drawing.Size(93, 21)
        Me.cmbSensorTypeP450.TabIndex = 122
        '
        'Label55
        '
        Me.Label55.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label55.Location = New System.Drawing.Point(4, 81)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(112, 14)
        Me.Label55.TabIndex = 121
        Me.Label55.Text = "Sensor type"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_emissP450
        '
        Me.txt_emissP450.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_emissP450.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_emissP450.DecimalPlaces = 2
        Me.txt_emissP450.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_emissP450.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txt_emissP450.Location = New System.Drawing.Point(123, 4)
        Me.txt_emissP450.Name = "txt_emissP450"
        Me.txt_emissP450.Size = New System.Drawing.Size(93, 19)
        Me.txt_emissP450.TabIndex = 94
        '
        'lblemissivityp450
        '
        Me.lblemissivityp450.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblemissivityp450.AutoSize = True
        Me.lblemissivityp450.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblemissivityp450.Location = New System.Drawing.Point(4, 5)
        Me.lblemissivityp450.Name = "lblemissivityp450"
        Me.lblemissivityp450.Size = New System.Drawing.Size(112, 16)
        Me.lblemissivityp450.TabIndex = 1
        Me.lblemissivityp450.Text = "Emissivity"
        Me.lblemissivityp450.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(4, 30)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(112, 16)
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
        Me.cmbUnitP450.Location = New System.Drawing.Point(120, 26)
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
        Me.cmb_tCL1P450.Location = New System.Drawing.Point(120, 51)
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
        Me.Label66.Size = New System.Drawing.Size(112, 16)
        Me.Label66.TabIndex = 111
        Me.Label66.Text = "Clear Time (tCL)"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(4, 201)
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
        Me.txt_inttempP450.Location = New System.Drawing.Point(123, 204)
        Me.txt_inttempP450.Multiline = True
        Me.txt_inttempP450.Name = "txt_inttempP450"
        Me.txt_inttempP450.Size = New System.Drawing.Size(93, 14)
        Me.txt_inttempP450.TabIndex = 120
        '
        'Label70
        '
        Me.Label70.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(4, 180)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(112, 16)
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
        Me.txt_swverP450.Location = New System.Drawing.Point(123, 179)
        Me.txt_swverP450.Multiline = True
        Me.txt_swverP450.Name = "txt_swverP450"
        Me.txt_swverP450.Size = New System.Drawing.Size(93, 13)
        Me.txt_swverP450.TabIndex = 119
        '
        'Label69
        '
        Me.Label69.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(4, 155)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(112, 16)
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
        Me.txt_srnoP450.Location = New System.Drawing.Point(123, 154)
        Me.txt_srnoP450.Multiline = True
        Me.txt_srnoP450.Name = "txt_srnoP450"
        Me.txt_srnoP450.Size = New System.Drawing.Size(93, 17)
        Me.txt_srnoP450.TabIndex = 118
        '
        'txt_basicrangeP450
        '
        Me.txt_basicrangeP450.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_basicrangeP450.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_basicrangeP450.Enabled = False
        Me.txt_basicrangeP450.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_basicrangeP450.ForeColor = System.Drawing.Color.Black
        Me.txt_basicrangeP450.Location = New System.Drawing.Point(123, 129)
        Me.txt_basicrangeP450.Multiline = True
        Me.txt_basicrangeP450.Name = "txt_basicrangeP450"
        Me.txt_basicrangeP450.Size = New System.Drawing.Size(93, 18)
        Me.txt_basicrangeP450.TabIndex = 117
        '
        'Label68
        '
        Me.Label68.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(4, 130)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(112, 16)
        Me.Label68.TabIndex = 1
        Me.Label68.Text = "Basic range"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label67
        '
        Me.Label67.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(4, 105)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(112, 16)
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
        Me.txt_modelnoP450.Location = New System.Drawing.Point(123, 104)
        Me.txt_modelnoP450.Multiline = True
        Me.txt_modelnoP450.Name = "txt_modelnoP450"
        Me.txt_modelnoP450.Size = New System.Drawing.Size(93, 18)
        Me.txt_modelnoP450.TabIndex = 116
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
        'BW1P450
        '
        Me.BW1P450.WorkerReportsProgress = True
        Me.BW1P450.WorkerSupportsCancellation = True
        '
        'OpenFileDialog1PGM
        '
        Me.OpenFileDialog1PGM.FileName = "OpenFileDialog1"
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
        'StatusStrip2
        '
        Me.StatusStrip2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StatusStrip2.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusbarText})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 727)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(1370, 22)
        Me.StatusStrip2.Stretch = False
        Me.StatusStrip2.TabIndex = 169
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        '_StatusbarText
        '
        Me._StatusbarText.AutoSize = False
        Me._StatusbarText.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me._StatusbarText.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me._StatusbarText.Name = "_StatusbarText"
        Me._StatusbarText.Size = New System.Drawing.Size(1000, 17)
        Me._StatusbarText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupBoxPrireto
        '
        Me.groupBoxPrireto.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.groupBoxPrireto.Controls.Add(Me.grp_spotsize)
        Me.groupBoxPrireto.Controls.Add(Me.XpPanel5)
        Me.groupBoxPrireto.Controls.Add(Me.grpInfo)
        Me.groupBoxPrireto.Controls.Add(Me.XpPanel6)
        Me.groupBoxPrireto.Controls.Add(Me.MenuStrip1)
        Me.groupBoxPrireto.Controls.Add(Me.ToolStrip1)
        Me.groupBoxPrireto.Controls.Add(Me.XpPanel7_OnlineTrend)
        Me.groupBoxPrireto.Controls.Add(Me.Panel4)
        Me.groupBoxPrireto.Controls.Add(Me.btn_close_recordview)
        Me.groupBoxPrireto.Controls.Add(Me.XpPanel4_AdvPara)
        Me.groupBoxPrireto.Controls.Add(Me.XPPanel_MainGroup)
        Me.groupBoxPrireto.Controls.Add(Me.Label95)
        Me.groupBoxPrireto.Controls.Add(Me.pb1)
        Me.groupBoxPrireto.Controls.Add(Me.TabControl1)
        Me.groupBoxPrireto.Controls.Add(Me.cmbBox_OfflineData)
        Me.groupBoxPrireto.Controls.Add(Me.lblCount)
        Me.groupBoxPrireto.Controls.Add(Me.cmbDeviceList)
        Me.groupBoxPrireto.Controls.Add(Me.XpPanel3_Picker)
        Me.groupBoxPrireto.Controls.Add(Me.TableLayoutPanel1)
        Me.groupBoxPrireto.Location = New System.Drawing.Point(7, -1)
        Me.groupBoxPrireto.Name = "groupBoxPrireto"
        Me.groupBoxPrireto.Size = New System.Drawing.Size(386, 728)
        Me.groupBoxPrireto.TabIndex = 170
        Me.groupBoxPrireto.TabStop = False
        Me.groupBoxPrireto.Visible = False
        '
        'XpPanel5
        '
        Me.XpPanel5.AnimationRate = 2
        Me.XpPanel5.AutoSize = True
        Me.XpPanel5.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel5.Caption = "Temperature"
        Me.XpPanel5.CaptionCornerType = UIComponents.CornerType.TopLeft
        Me.XpPanel5.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel5.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel5.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel5.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel5.Controls.Add(Me.lblTemperature)
        Me.XpPanel5.Font = New Font("Tahoma", 10.0!, FontStyle.Bold)
        Me.XpPanel5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel5.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel5.ImageItems.ImageSet = Nothing
        Me.XpPanel5.Location = New System.Drawing.Point(12, 189)
        Me.XpPanel5.Name = "XpPanel5"
        Me.XpPanel5.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel5.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel5.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.XpPanel5.Size = New System.Drawing.Size(224, 88)
        Me.XpPanel5.TabIndex = 173
        Me.XpPanel5.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel5.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel5.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel5.Visible = False
        '
        'lblTemperature
        '
        Me.lblTemperature.Font = New System.Drawing.Font("Arial Rounded MT Bold", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemperature.ForeColor = System.Drawing.Color.Red
        Me.lblTemperature.Location = New System.Drawing.Point(5, 34)
        Me.lblTemperature.Name = "lblTemperature"
        Me.lblTemperature.Size = New System.Drawing.Size(216, 54)
        Me.lblTemperature.TabIndex = 0
        Me.lblTemperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpInfo
        '
        Me.grpInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.grpInfo.Controls.Add(Me.LogoPictureBox)
        Me.grpInfo.Controls.Add(Me.btn_close_Info)
        Me.grpInfo.Controls.Add(Me.Label44)
        Me.grpInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpInfo.Location = New System.Drawing.Point(272, 194)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(141, 202)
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
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(109, 122)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(92, 16)
        Me.Label44.TabIndex = 10
        Me.Label44.Text = "Version : 1.0.2"
        '
        'XpPanel6
        '
        Me.XpPanel6.AllowDrop = True
        Me.XpPanel6.AnimationRate = 2
        Me.XpPanel6.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel6.Caption = "Communication"
        Me.XpPanel6.CaptionCornerType = UIComponents.CornerType.TopLeft
        Me.XpPanel6.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel6.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel6.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel6.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel6.Controls.Add(Me.TableLayoutPanel13)
        Me.XpPanel6.Font = New Font("Tahoma", 10.0!, FontStyle.Bold)
        Me.XpPanel6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel6.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel6.ImageItems.ImageSet = Nothing
        Me.XpPanel6.Location = New System.Drawing.Point(6, 66)
        Me.XpPanel6.Name = "XpPanel6"
        Me.XpPanel6.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel6.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel6.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.XpPanel6.Size = New System.Drawing.Size(241, 113)
        Me.XpPanel6.TabIndex = 302
        Me.XpPanel6.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel6.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel6.VertAlignment = System.Drawing.StringAlignment.Center
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.AutoScroll = True
        Me.TableLayoutPanel13.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel13.ColumnCount = 2
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.03571!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.96429!))
        Me.TableLayoutPanel13.Controls.Add(Me.Label77, 0, 1)
        Me.TableLayoutPanel13.Controls.Add(Me.cmbAdd1, 1, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label78, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.cmbPortNames, 1, 1)
        Me.TableLayoutPanel13.Controls.Add(Me.btnConnectNew, 1, 2)
        Me.TableLayoutPanel13.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanel13.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(6, 30)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 3
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(225, 92)
        Me.TableLayoutPanel13.TabIndex = 7
        '
        'Label77
        '
        Me.Label77.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label77.Location = New System.Drawing.Point(4, 26)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(122, 14)
        Me.Label77.TabIndex = 110
        Me.Label77.Text = "Com-Port"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAdd1
        '
        Me.cmbAdd1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbAdd1.DropDownHeight = 80
        Me.cmbAdd1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbAdd1.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmbAdd1.FormattingEnabled = True
        Me.cmbAdd1.IntegralHeight = False
        Me.cmbAdd1.Items.AddRange(New Object() {"4 -20 mA", "0 -20 mA", "0 -10 V"})
        Me.cmbAdd1.Location = New System.Drawing.Point(130, 1)
        Me.cmbAdd1.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbAdd1.Name = "cmbAdd1"
        Me.cmbAdd1.Size = New System.Drawing.Size(94, 21)
        Me.cmbAdd1.TabIndex = 1
        '
        'Label78
        '
        Me.Label78.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label78.Location = New System.Drawing.Point(4, 4)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(122, 14)
        Me.Label78.TabIndex = 1
        Me.Label78.Text = "Address"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPortNames
        '
        Me.cmbPortNames.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbPortNames.DropDownHeight = 80
        Me.cmbPortNames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPortNames.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbPortNames.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmbPortNames.FormattingEnabled = True
        Me.cmbPortNames.IntegralHeight = False
        Me.cmbPortNames.Location = New System.Drawing.Point(130, 23)
        Me.cmbPortNames.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPortNames.Name = "cmbPortNames"
        Me.cmbPortNames.Size = New System.Drawing.Size(94, 21)
        Me.cmbPortNames.TabIndex = 0
        '
        'btnConnectNew
        '
        Me.btnConnectNew.BackColor = System.Drawing.Color.Teal
        Me.btnConnectNew.ForeColor = System.Drawing.Color.White
        Me.btnConnectNew.Location = New System.Drawing.Point(133, 48)
        Me.btnConnectNew.Name = "btnConnectNew"
        Me.btnConnectNew.Size = New System.Drawing.Size(88, 31)
        Me.btnConnectNew.TabIndex = 111
        Me.btnConnectNew.Text = "Connect "
        Me.btnConnectNew.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.UtilityToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(6, 10)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(99, 24)
        Me.MenuStrip1.TabIndex = 171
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_Connect, Me.ToolStripSeparator1, Me.btn_disconnect, Me.ToolStripSeparator3, Me.ToolStripButton2, Me.ToolStripTextBox1})
        Me.ToolStrip1.Location = New System.Drawing.Point(7, 34)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(87, 25)
        Me.ToolStrip1.TabIndex = 172
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btn_Connect
        '
        Me.btn_Connect.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.btn_Connect.Image = CType(resources.GetObject("btn_Connect.Image"), System.Drawing.Image)
        Me.btn_Connect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_Connect.Name = "btn_Connect"
        Me.btn_Connect.Size = New System.Drawing.Size(63, 22)
        Me.btn_Connect.Text = "Device"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btn_disconnect
        '
        Me.btn_disconnect.Enabled = False
        Me.btn_disconnect.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.btn_disconnect.Image = CType(resources.GetObject("btn_disconnect.Image"), System.Drawing.Image)
        Me.btn_disconnect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_disconnect.Name = "btn_disconnect"
    End Sub

End Class
