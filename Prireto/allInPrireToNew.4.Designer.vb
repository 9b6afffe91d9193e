Imports System.Drawing.Drawing2D
Partial Public Class allInPrireToNew
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(allInPrireToNew))
        btn_disconnect.Size = New System.Drawing.Size(87, 22)
        btn_disconnect.Text = "Disconnect"
        btn_disconnect.Visible = False
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton2.Name = "ToolStripButton2"
        ToolStripButton2.Size = New System.Drawing.Size(70, 22)
        ToolStripButton2.Text = "Fit To Scale"
        ToolStripButton2.Visible = False
        ToolStripTextBox1.Name = "ToolStripTextBox1"
        ToolStripTextBox1.Size = New System.Drawing.Size(110, 25)
        ToolStripTextBox1.Visible = False
        XpPanel7_OnlineTrend.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        XpPanel7_OnlineTrend.AnimationRate = 2
        XpPanel7_OnlineTrend.BackColor = System.Drawing.Color.Transparent
        XpPanel7_OnlineTrend.Caption = "Online Trend"
        XpPanel7_OnlineTrend.CaptionCornerType = UIComponents.CornerType.Round
        XpPanel7_OnlineTrend.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        XpPanel7_OnlineTrend.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        XpPanel7_OnlineTrend.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        XpPanel7_OnlineTrend.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        XpPanel7_OnlineTrend.Controls.Add(Me.TableLayoutPanel7)
        XpPanel7_OnlineTrend.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        XpPanel7_OnlineTrend.ForeColor = System.Drawing.SystemColors.WindowText
        XpPanel7_OnlineTrend.HorzAlignment = System.Drawing.StringAlignment.Near
        XpPanel7_OnlineTrend.ImageItems.ImageSet = Nothing
        XpPanel7_OnlineTrend.Location = New System.Drawing.Point(622, 1)
        XpPanel7_OnlineTrend.Name = "XpPanel7_OnlineTrend"
        XpPanel7_OnlineTrend.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        XpPanel7_OnlineTrend.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        XpPanel7_OnlineTrend.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        XpPanel7_OnlineTrend.PanelState = UIComponents.XPPanelState.Expanded
        XpPanel7_OnlineTrend.Size = New System.Drawing.Size(200, 33)
        XpPanel7_OnlineTrend.TabIndex = 156
        XpPanel7_OnlineTrend.TextColors.Foreground = System.Drawing.Color.White
        XpPanel7_OnlineTrend.TextHighlightColors.Foreground = System.Drawing.Color.White
        XpPanel7_OnlineTrend.VertAlignment = System.Drawing.StringAlignment.Center
        XpPanel7_OnlineTrend.Visible = False
        XpPanel7_OnlineTrend.XPPanelStyle = UIComponents.XPPanelStyle.Office2007
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel7.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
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
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.TxtMatchTemp)
        Me.Panel4.Controls.Add(Me.BtnCalculateEmiss)
        Me.Panel4.Location = New System.Drawing.Point(10, 595)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(223, 46)
        Me.Panel4.TabIndex = 298
        '
        'TxtMatchTemp
        '
        Me.TxtMatchTemp.Location = New System.Drawing.Point(6, 11)
        Me.TxtMatchTemp.Name = "TxtMatchTemp"
        Me.TxtMatchTemp.Size = New System.Drawing.Size(70, 20)
        Me.TxtMatchTemp.TabIndex = 169
        '
        'BtnCalculateEmiss
        '
        Me.BtnCalculateEmiss.Location = New System.Drawing.Point(98, 10)
        Me.BtnCalculateEmiss.Name = "BtnCalculateEmiss"
        Me.BtnCalculateEmiss.Size = New System.Drawing.Size(86, 23)
        Me.BtnCalculateEmiss.TabIndex = 170
        Me.BtnCalculateEmiss.Text = "Match Temp."
        Me.BtnCalculateEmiss.UseVisualStyleBackColor = True
        '
        'btn_close_recordview
        '
        Me.btn_close_recordview.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btn_close_recordview.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close_recordview.Image = CType(resources.GetObject("btn_close_recordview.Image"), System.Drawing.Image)
        Me.btn_close_recordview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close_recordview.Location = New System.Drawing.Point(200, -3)
        Me.btn_close_recordview.Name = "btn_close_recordview"
        Me.btn_close_recordview.Size = New System.Drawing.Size(161, 24)
        Me.btn_close_recordview.TabIndex = 164
        Me.btn_close_recordview.Text = "Close Record View"
        Me.btn_close_recordview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close_recordview.UseVisualStyleBackColor = True
        Me.btn_close_recordview.Visible = False
        '
        'XpPanel4_AdvPara
        '
        Me.XpPanel4_AdvPara.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel4_AdvPara.AnimationRate = 2
        Me.XpPanel4_AdvPara.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel4_AdvPara.Caption = "Advance Parameters"
        Me.XpPanel4_AdvPara.CaptionCornerType = UIComponents.CornerType.Round
        Me.XpPanel4_AdvPara.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel4_AdvPara.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel4_AdvPara.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel4_AdvPara.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel4_AdvPara.Controls.Add(Me.TableLayoutPanel4)
        Me.XpPanel4_AdvPara.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel4_AdvPara.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel4_AdvPara.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel4_AdvPara.ImageItems.ImageSet = Nothing
        Me.XpPanel4_AdvPara.Location = New System.Drawing.Point(619, 5)
        Me.XpPanel4_AdvPara.Name = "XpPanel4_AdvPara"
        Me.XpPanel4_AdvPara.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel4_AdvPara.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel4_AdvPara.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel4_AdvPara.PanelState = UIComponents.XPPanelState.Expanded
        Me.XpPanel4_AdvPara.Size = New System.Drawing.Size(200, 33)
        Me.XpPanel4_AdvPara.TabIndex = 155
        Me.XpPanel4_AdvPara.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel4_AdvPara.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel4_AdvPara.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel4_AdvPara.Visible = False
        Me.XpPanel4_AdvPara.XPPanelStyle = UIComponents.XPPanelStyle.Office2007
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
        Me.TableLayoutPanel4.Controls.Add(Me.Label12, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.Label13, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label14, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label16, 0, 1)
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
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label12.Location = New System.Drawing.Point(6, 121)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(131, 14)
        Me.Label12.TabIndex = 95
        Me.Label12.Text = "Moving avg "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label13.Location = New System.Drawing.Point(6, 98)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(131, 14)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Sigma"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label14.Location = New System.Drawing.Point(6, 52)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(131, 14)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Tbrightness 2"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label16.Location = New System.Drawing.Point(6, 29)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(131, 14)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Tbrightness 1"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label17.Location = New System.Drawing.Point(6, 75)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(131, 14)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Minimum brightness"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_TBr_Min
        '
        Me.txt_TBr_Min.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_TBr_Min.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_TBr_Min.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_TBr_Min.ForeColor = System.Drawing.Color.Black
        Me.txt_TBr_Min.Location = New System.Drawing.Point(143, 72)
        Me.txt_TBr_Min.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_TBr_Min.Multiline = True
        Me.txt_TBr_Min.Name = "txt_TBr_Min"
        Me.txt_TBr_Min.Size = New System.Drawing.Size(75, 16)
        Me.txt_TBr_Min.TabIndex = 8
        '
        'XPPanel_MainGroup
        '
        Me.XPPanel_MainGroup.AutoScroll = True
        Me.XPPanel_MainGroup.BackColor = System.Drawing.Color.Transparent
        Me.XPPanel_MainGroup.Controls.Add(Me.XpPanel8_RecordView)
        Me.XPPanel_MainGroup.Controls.Add(Me.XpPanel5_info)
        Me.XPPanel_MainGroup.Controls.Add(Me.XpPanel1PickerSettings)
        Me.XPPanel_MainGroup.Controls.Add(Me.XpPanel2_GenPara)
        Me.XPPanel_MainGroup.Location = New System.Drawing.Point(0, 283)
        Me.XPPanel_MainGroup.Name = "XPPanel_MainGroup"
        Me.XPPanel_MainGroup.PanelGradient = CType(resources.GetObject("XPPanel_MainGroup.PanelGradient"), UIComponents.GradientColor)
        Me.XPPanel_MainGroup.PanelSpacing = 5
        Me.XPPanel_MainGroup.Size = New System.Drawing.Size(260, 293)
        Me.XPPanel_MainGroup.TabIndex = 166
        '
        'XpPanel8_RecordView
        '
        Me.XpPanel8_RecordView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel8_RecordView.AnimationRate = 2
        Me.XpPanel8_RecordView.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.XpPanel8_RecordView.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel8_RecordView.Caption = "Record"
        Me.XpPanel8_RecordView.CaptionCornerType = UIComponents.CornerType.Round
        Me.XpPanel8_RecordView.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel8_RecordView.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel8_RecordView.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel8_RecordView.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel8_RecordView.Controls.Add(Me.txtSetTime)
        Me.XpPanel8_RecordView.Controls.Add(Me.lblSetTime)
        Me.XpPanel8_RecordView.Controls.Add(Me.btn_StartRecord)
        Me.XpPanel8_RecordView.Controls.Add(Me.btn_stopRecord)
        Me.XpPanel8_RecordView.Controls.Add(Me.TableLayoutPanel8)
        Me.XpPanel8_RecordView.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel8_RecordView.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel8_RecordView.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel8_RecordView.ImageItems.ImageSet = Nothing
        Me.XpPanel8_RecordView.Location = New System.Drawing.Point(8, 354)
        Me.XpPanel8_RecordView.Name = "XpPanel8_RecordView"
        Me.XpPanel8_RecordView.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel8_RecordView.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel8_RecordView.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel8_RecordView.Size = New System.Drawing.Size(227, 124)
        Me.XpPanel8_RecordView.TabIndex = 301
        Me.XpPanel8_RecordView.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel8_RecordView.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel8_RecordView.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel8_RecordView.XPPanelStyle = UIComponents.XPPanelStyle.Office2007
        '
        'txtSetTime
        '
        Me.txtSetTime.Location = New System.Drawing.Point(174, 64)
        Me.txtSetTime.Name = "txtSetTime"
        Me.txtSetTime.Size = New System.Drawing.Size(39, 20)
        Me.txtSetTime.TabIndex = 13
        '
        'lblSetTime
        '
        Me.lblSetTime.AutoSize = True
        Me.lblSetTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetTime.Location = New System.Drawing.Point(-1, 64)
        Me.lblSetTime.Name = "lblSetTime"
        Me.lblSetTime.Size = New System.Drawing.Size(165, 28)
        Me.lblSetTime.TabIndex = 12
        Me.lblSetTime.Text = "Set Time For Recording Data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(In Seconds)"
        '
        'btn_StartRecord
        '
        Me.btn_StartRecord.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.btn_StartRecord.Image = CType(resources.GetObject("btn_StartRecord.Image"), System.Drawing.Image)
        Me.btn_StartRecord.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_StartRecord.Location = New System.Drawing.Point(5, 97)
        Me.btn_StartRecord.Name = "btn_StartRecord"
        Me.btn_StartRecord.Size = New System.Drawing.Size(90, 26)
        Me.btn_StartRecord.TabIndex = 10
        Me.btn_StartRecord.Text = "  Start"
        Me.btn_StartRecord.UseVisualStyleBackColor = True
        '
        'btn_stopRecord
        '
        Me.btn_stopRecord.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.btn_stopRecord.Image = CType(resources.GetObject("btn_stopRecord.Image"), System.Drawing.Image)
        Me.btn_stopRecord.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_stopRecord.Location = New System.Drawing.Point(110, 96)
        Me.btn_stopRecord.Name = "btn_stopRecord"
        Me.btn_stopRecord.Size = New System.Drawing.Size(90, 26)
        Me.btn_stopRecord.TabIndex = 11
        Me.btn_stopRecord.Text = "  Stop"
        Me.btn_stopRecord.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel8.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel8.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 56.75676!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 43.24324!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.chk_record_emissivity, 1, 0)
        Me.TableLayoutPanel8.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanel8.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(2, 33)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 253.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(223, 28)
        Me.TableLayoutPanel8.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label5.Location = New System.Drawing.Point(4, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 20)
        Me.Label5.TabIndex = 112
        Me.Label5.Text = "Record Emissivity"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_record_emissivity
        '
        Me.chk_record_emissivity.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.chk_record_emissivity.Location = New System.Drawing.Point(129, 4)
        Me.chk_record_emissivity.Name = "chk_record_emissivity"
        Me.chk_record_emissivity.Size = New System.Drawing.Size(15, 14)
        Me.chk_record_emissivity.TabIndex = 10
        Me.chk_record_emissivity.UseVisualStyleBackColor = True
        '
        'XpPanel5_info
        '
        Me.XpPanel5_info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel5_info.AnimationRate = 2
        Me.XpPanel5_info.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.XpPanel5_info.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel5_info.Caption = "Info"
        Me.XpPanel5_info.CaptionCornerType = UIComponents.CornerType.Round
        Me.XpPanel5_info.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel5_info.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel5_info.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel5_info.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel5_info.Controls.Add(Me.TableLayoutPanel5)
        Me.XpPanel5_info.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel5_info.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel5_info.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel5_info.ImageItems.ImageSet = Nothing
        Me.XpPanel5_info.Location = New System.Drawing.Point(8, 316)
        Me.XpPanel5_info.Name = "XpPanel5_info"
        Me.XpPanel5_info.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel5_info.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel5_info.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel5_info.PanelState = UIComponents.XPPanelState.Expanded
        Me.XpPanel5_info.Size = New System.Drawing.Size(227, 33)
        Me.XpPanel5_info.TabIndex = 300
        Me.XpPanel5_info.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel5_info.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel5_info.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel5_info.XPPanelStyle = UIComponents.XPPanelStyle.Office2007
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.92857!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.07143!))
        Me.TableLayoutPanel5.Controls.Add(Me.txt_spotSize, 1, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.Label36, 0, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.txt_WD, 1, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.Label35, 0, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.Label28, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.txt_modelno, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label25, 0, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.Label24, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.txt_inttemp, 1, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.txt_basicrange, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label23, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.txt_srno, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label43, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.Label26, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.txt_headtemp, 1, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.txt_swver, 1, 3)
        Me.TableLayoutPanel5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanel5.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(2, 34)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 8
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(225, 176)
        Me.TableLayoutPanel5.TabIndex = 5
        '
        'txt_spotSize
        '
        Me.txt_spotSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_spotSize.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_spotSize.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_spotSize.ForeColor = System.Drawing.Color.Black
        Me.txt_spotSize.Location = New System.Drawing.Point(135, 157)
        Me.txt_spotSize.Multiline = True
        Me.txt_spotSize.Name = "txt_spotSize"
        Me.txt_spotSize.Size = New System.Drawing.Size(86, 15)
        Me.txt_spotSize.TabIndex = 123
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label36.Location = New System.Drawing.Point(4, 154)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(124, 21)
        Me.Label36.TabIndex = 122
        Me.Label36.Text = "Spot Size-Aprt. (mm) 12345"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_WD
        '
        Me.txt_WD.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_WD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_WD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_WD.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_WD.ForeColor = System.Drawing.Color.Black
        Me.txt_WD.Location = New System.Drawing.Point(135, 135)
        Me.txt_WD.Multiline = True
        Me.txt_WD.Name = "txt_WD"
        Me.txt_WD.Size = New System.Drawing.Size(86, 15)
        Me.txt_WD.TabIndex = 121
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label35.Location = New System.Drawing.Point(4, 135)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(124, 14)
        Me.Label35.TabIndex = 120
        Me.Label35.Text = "Working Dist..(mm)"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label28.Location = New System.Drawing.Point(4, 4)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(124, 14)
        Me.Label28.TabIndex = 108
        Me.Label28.Text = "Model"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_modelno
        '
        Me.txt_modelno.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_modelno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_modelno.Enabled = False
        Me.txt_modelno.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_modelno.ForeColor = System.Drawing.Color.Black
        Me.txt_modelno.Location = New System.Drawing.Point(135, 4)
        Me.txt_modelno.Multiline = True
        Me.txt_modelno.Name = "txt_modelno"
        Me.txt_modelno.Size = New System.Drawing.Size(86, 15)
        Me.txt_modelno.TabIndex = 109
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label25.Location = New System.Drawing.Point(4, 113)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(124, 14)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "Internal temp."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label24.Location = New System.Drawing.Point(4, 26)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(124, 14)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Basic range"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_inttemp
        '
        Me.txt_inttemp.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_inttemp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_inttemp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_inttemp.Enabled = False
        Me.txt_inttemp.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_inttemp.ForeColor = System.Drawing.Color.Black
        Me.txt_inttemp.Location = New System.Drawing.Point(135, 113)
        Me.txt_inttemp.Multiline = True
        Me.txt_inttemp.Name = "txt_inttemp"
        Me.txt_inttemp.Size = New System.Drawing.Size(86, 15)
        Me.txt_inttemp.TabIndex = 106
        '
        'txt_basicrange
        '
        Me.txt_basicrange.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_basicrange.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_basicrange.Enabled = False
        Me.txt_basicrange.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_basicrange.ForeColor = System.Drawing.Color.Black
        Me.txt_basicrange.Location = New System.Drawing.Point(135, 26)
        Me.txt_basicrange.Multiline = True
        Me.txt_basicrange.Name = "txt_basicrange"
        Me.txt_basicrange.Size = New System.Drawing.Size(86, 15)
        Me.txt_basicrange.TabIndex = 105
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label23.Location = New System.Drawing.Point(4, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(124, 14)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "Serial number"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_srno
        '
        Me.txt_srno.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_srno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_srno.Enabled = False
        Me.txt_srno.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_srno.ForeColor = System.Drawing.Color.Black
        Me.txt_srno.Location = New System.Drawing.Point(135, 48)
        Me.txt_srno.Multiline = True
        Me.txt_srno.Name = "txt_srno"
        Me.txt_srno.Size = New System.Drawing.Size(86, 14)
        Me.txt_srno.TabIndex = 107
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label43.Location = New System.Drawing.Point(4, 91)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(124, 14)
        Me.Label43.TabIndex = 124
        Me.Label43.Text = "Head Temp."
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label26.Location = New System.Drawing.Point(4, 69)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(124, 14)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "FW Version"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_headtemp
        '
        Me.txt_headtemp.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_headtemp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_headtemp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_headtemp.Enabled = False
        Me.txt_headtemp.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_headtemp.ForeColor = System.Drawing.Color.Black
        Me.txt_headtemp.Location = New System.Drawing.Point(135, 91)
        Me.txt_headtemp.Multiline = True
        Me.txt_headtemp.Name = "txt_headtemp"
        Me.txt_headtemp.Size = New System.Drawing.Size(86, 15)
        Me.txt_headtemp.TabIndex = 125
        '
        'txt_swver
        '
        Me.txt_swver.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_swver.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_swver.Enabled = False
        Me.txt_swver.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_swver.ForeColor = System.Drawing.Color.Black
        Me.txt_swver.Location = New System.Drawing.Point(135, 69)
        Me.txt_swver.Multiline = True
        Me.txt_swver.Name = "txt_swver"
        Me.txt_swver.Size = New System.Drawing.Size(86, 15)
        Me.txt_swver.TabIndex = 8
        '
        'XpPanel1PickerSettings
        '
        Me.XpPanel1PickerSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanel1PickerSettings.AnimationRate = 2
        Me.XpPanel1PickerSettings.BackColor = System.Drawing.Color.Transparent
        Me.XpPanel1PickerSettings.Caption = "Peak Picker Settings"
        Me.XpPanel1PickerSettings.CaptionCornerType = UIComponents.CornerType.Round
        Me.XpPanel1PickerSettings.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel1PickerSettings.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanel1PickerSettings.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanel1PickerSettings.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanel1PickerSettings.Controls.Add(Me.TableLayoutPanel2)
        Me.XpPanel1PickerSettings.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanel1PickerSettings.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanel1PickerSettings.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanel1PickerSettings.ImageItems.ImageSet = Nothing
        Me.XpPanel1PickerSettings.Location = New System.Drawing.Point(8, 278)
        Me.XpPanel1PickerSettings.Name = "XpPanel1PickerSettings"
        Me.XpPanel1PickerSettings.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel1PickerSettings.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanel1PickerSettings.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.XpPanel1PickerSettings.PanelState = UIComponents.XPPanelState.Expanded
        Me.XpPanel1PickerSettings.Size = New System.Drawing.Size(227, 33)
        Me.XpPanel1PickerSettings.TabIndex = 4
        Me.XpPanel1PickerSettings.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanel1PickerSettings.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanel1PickerSettings.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanel1PickerSettings.XPPanelStyle = UIComponents.XPPanelStyle.Office2007
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoScroll = True
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.64286!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.35714!))
        Me.TableLayoutPanel2.Controls.Add(Me.cmbPicker1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label60, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtDelay_Time, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label72, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtDecay_Rate, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label73, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label74, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbPicker3, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label75, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtRSBT, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label76, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmb_tCL1, 1, 1)
        Me.TableLayoutPanel2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanel2.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(1, 33)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(225, 127)
        Me.TableLayoutPanel2.TabIndex = 6
        '
        'cmbPicker1
        '
        Me.cmbPicker1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbPicker1.DropDownHeight = 80
        Me.cmbPicker1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPicker1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbPicker1.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.cmbPicker1.FormattingEnabled = True
        Me.cmbPicker1.IntegralHeight = False
        Me.cmbPicker1.Items.AddRange(New Object() {"Off", "On"})
        Me.cmbPicker1.Location = New System.Drawing.Point(156, 1)
        Me.cmbPicker1.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPicker1.Name = "cmbPicker1"
        Me.cmbPicker1.Size = New System.Drawing.Size(68, 21)
        Me.cmbPicker1.TabIndex = 120
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label60.Location = New System.Drawing.Point(4, 4)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(148, 14)
        Me.Label60.TabIndex = 117
        Me.Label60.Text = "Auto"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDelay_Time
        '
        Me.TxtDelay_Time.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.TxtDelay_Time.BorderStyle = System.Windows.Forms.BorderStyle.None
    End Sub
End Class
