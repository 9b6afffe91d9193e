Partial Class allInPrireToNew
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(allInPrireToNew))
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
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label11.Location = New System.Drawing.Point(6, 121)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(133, 14)
        Me.Label11.TabIndex = 95
        Me.Label11.Text = "Delay samples num."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label6.Location = New System.Drawing.Point(6, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(133, 14)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Samples numbers"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label7.Location = New System.Drawing.Point(6, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 14)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Type of picker"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label8.Location = New System.Drawing.Point(6, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 14)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Picker"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label9.Location = New System.Drawing.Point(6, 29)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 14)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Picker holder"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label10.Location = New System.Drawing.Point(6, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(133, 14)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Total samples numbers"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.zg1, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(268, 58)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 594.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 594.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 594.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 594.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 594.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 594.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 594.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 594.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 594.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 594.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1025, 596)
        Me.TableLayoutPanel1.TabIndex = 158
        '
        'zg1
        '
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.zg1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.zg1.IsShowHScrollBar = True
        Me.zg1.Location = New System.Drawing.Point(6, 6)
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
        Me.zg1.Size = New System.Drawing.Size(1, 500)
        Me.zg1.TabIndex = 1
        '
        'grp_spotsize
        '
        Me.grp_spotsize.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.grp_spotsize.Controls.Add(Me.PictureBox4)
        Me.grp_spotsize.Controls.Add(Me.Label40)
        Me.grp_spotsize.Controls.Add(Me.txt_install_wrk_distance1)
        Me.grp_spotsize.Controls.Add(Me.btn_calc_spotSize)
        Me.grp_spotsize.Controls.Add(Me.txt_install_spot_size)
        Me.grp_spotsize.Controls.Add(Me.btn_close_spotsizepanel)
        Me.grp_spotsize.Controls.Add(Me.Label32)
        Me.grp_spotsize.Controls.Add(Me.txtSpotSize)
        Me.grp_spotsize.Controls.Add(Me.Label33)
        Me.grp_spotsize.Controls.Add(Me.txtAperture)
        Me.grp_spotsize.Controls.Add(Me.Label38)
        Me.grp_spotsize.Controls.Add(Me.txt_manuf_wrk_dist)
        Me.grp_spotsize.Controls.Add(Me.Label39)
        Me.grp_spotsize.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.grp_spotsize.Location = New System.Drawing.Point(268, 49)
        Me.grp_spotsize.Name = "grp_spotsize"
        Me.grp_spotsize.Size = New System.Drawing.Size(1030, 603)
        Me.grp_spotsize.TabIndex = 163
        Me.grp_spotsize.TabStop = False
        Me.grp_spotsize.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(7, 126)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(903, 399)
        Me.PictureBox4.TabIndex = 127
        Me.PictureBox4.TabStop = False
        '
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label40.Location = New System.Drawing.Point(303, 30)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(176, 14)
        Me.Label40.TabIndex = 126
        Me.Label40.Text = "Installed working distnce (mm)"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_install_wrk_distance1
        '
        Me.txt_install_wrk_distance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_install_wrk_distance1.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_install_wrk_distance1.ForeColor = System.Drawing.Color.Black
        Me.txt_install_wrk_distance1.Location = New System.Drawing.Point(484, 26)
        Me.txt_install_wrk_distance1.Multiline = True
        Me.txt_install_wrk_distance1.Name = "txt_install_wrk_distance1"
        Me.txt_install_wrk_distance1.Size = New System.Drawing.Size(91, 19)
        Me.txt_install_wrk_distance1.TabIndex = 125
        '
        'btn_calc_spotSize
        '
        Me.btn_calc_spotSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btn_calc_spotSize.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.btn_calc_spotSize.Image = CType(resources.GetObject("btn_calc_spotSize.Image"), System.Drawing.Image)
        Me.btn_calc_spotSize.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btn_calc_spotSize.Location = New System.Drawing.Point(600, 36)
        Me.btn_calc_spotSize.Name = "btn_calc_spotSize"
        Me.btn_calc_spotSize.Size = New System.Drawing.Size(89, 29)
        Me.btn_calc_spotSize.TabIndex = 123
        Me.btn_calc_spotSize.Text = "Calculate"
        Me.btn_calc_spotSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_calc_spotSize.UseVisualStyleBackColor = True
        '
        'txt_install_spot_size
        '
        Me.txt_install_spot_size.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_install_spot_size.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_install_spot_size.ForeColor = System.Drawing.Color.Black
        Me.txt_install_spot_size.Location = New System.Drawing.Point(487, 88)
        Me.txt_install_spot_size.Multiline = True
        Me.txt_install_spot_size.Name = "txt_install_spot_size"
        Me.txt_install_spot_size.Size = New System.Drawing.Size(91, 19)
        Me.txt_install_spot_size.TabIndex = 122
        Me.txt_install_spot_size.Visible = False
        '
        'btn_close_spotsizepanel
        '
        Me.btn_close_spotsizepanel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btn_close_spotsizepanel.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.btn_close_spotsizepanel.Image = CType(resources.GetObject("btn_close_spotsizepanel.Image"), System.Drawing.Image)
        Me.btn_close_spotsizepanel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close_spotsizepanel.Location = New System.Drawing.Point(600, 87)
        Me.btn_close_spotsizepanel.Name = "btn_close_spotsizepanel"
        Me.btn_close_spotsizepanel.Size = New System.Drawing.Size(89, 29)
        Me.btn_close_spotsizepanel.TabIndex = 118
        Me.btn_close_spotsizepanel.Text = "Close"
        Me.btn_close_spotsizepanel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close_spotsizepanel.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label32.Location = New System.Drawing.Point(308, 92)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(133, 14)
        Me.Label32.TabIndex = 107
        Me.Label32.Text = "Installed spot size(mm)"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label32.Visible = False
        '
        'txtSpotSize
        '
        Me.txtSpotSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txtSpotSize.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txtSpotSize.ForeColor = System.Drawing.Color.Black
        Me.txtSpotSize.Location = New System.Drawing.Point(194, 89)
        Me.txtSpotSize.Multiline = True
        Me.txtSpotSize.Name = "txtSpotSize"
        Me.txtSpotSize.Size = New System.Drawing.Size(91, 19)
        Me.txtSpotSize.TabIndex = 105
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label33.Location = New System.Drawing.Point(16, 87)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(172, 19)
        Me.Label33.TabIndex = 104
        Me.Label33.Text = "Spot Size (mm)                S="
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAperture
        '
        Me.txtAperture.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txtAperture.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txtAperture.ForeColor = System.Drawing.Color.Black
        Me.txtAperture.Location = New System.Drawing.Point(194, 55)
        Me.txtAperture.Multiline = True
        Me.txtAperture.Name = "txtAperture"
        Me.txtAperture.Size = New System.Drawing.Size(91, 19)
        Me.txtAperture.TabIndex = 103
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label38.Location = New System.Drawing.Point(16, 55)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(171, 19)
        Me.Label38.TabIndex = 102
        Me.Label38.Text = "Aperture (mm)                A="
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_manuf_wrk_dist
        '
        Me.txt_manuf_wrk_dist.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_manuf_wrk_dist.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_manuf_wrk_dist.ForeColor = System.Drawing.Color.Black
        Me.txt_manuf_wrk_dist.Location = New System.Drawing.Point(194, 26)
        Me.txt_manuf_wrk_dist.Multiline = True
        Me.txt_manuf_wrk_dist.Name = "txt_manuf_wrk_dist"
        Me.txt_manuf_wrk_dist.Size = New System.Drawing.Size(91, 19)
        Me.txt_manuf_wrk_dist.TabIndex = 101
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label39.Location = New System.Drawing.Point(16, 25)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(172, 19)
        Me.Label39.TabIndex = 99
        Me.Label39.Text = "Working Distance (mm) WD="
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.Image = CType(resources.GetObject("Label53.Image"), System.Drawing.Image)
        Me.Label53.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label53.Location = New System.Drawing.Point(399, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(273, 45)
        Me.Label53.TabIndex = 301
        Me.Label53.Text = "."
        '
        'XpPanelGroup1
        '
        Me.XpPanelGroup1.AutoScroll = True
        Me.XpPanelGroup1.BackColor = System.Drawing.Color.Transparent
        Me.XpPanelGroup1.Location = New System.Drawing.Point(421, 274)
        Me.XpPanelGroup1.Name = "XpPanelGroup1"
        Me.XpPanelGroup1.PanelGradient = CType(resources.GetObject("XpPanelGroup1.PanelGradient"), UIComponents.GradientColor)
        Me.XpPanelGroup1.Size = New System.Drawing.Size(256, 77)
        Me.XpPanelGroup1.TabIndex = 300
        Me.XpPanelGroup1.Visible = False
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.Filter = "TEXT files (*.txt)|*.txt"
        '
        'allInPrireToNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1370, 749)
        Me.Controls.Add(Me.GroupBoxPGM)
        Me.Controls.Add(Me.XpPanelGroup1)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.groupBoxPrireto)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Controls.Add(Me.GroupBoxPortable)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "allInPrireToNew"
        Me.Text = "OmegaSoft"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBoxPGM.ResumeLayout(False)
        Me.GroupBoxPGM.PerformLayout()
        CType(Me.XpPanelGroupPGM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XpPanelGroupPGM.ResumeLayout(False)
        Me.XpPanelPGM.ResumeLayout(False)
        Me.XpPanelPGM.PerformLayout()
        Me.XpPanel1.ResumeLayout(False)
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.TableLayoutPanelPGM.ResumeLayout(False)
        Me.TableLayoutPanelPGM.PerformLayout()
        CType(Me.txt_emissPGM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.XpPanel3.ResumeLayout(False)
        Me.TabControlPGM.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBoxPortable.ResumeLayout(False)
        Me.GroupBoxPortable.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.XpPanel1P450.ResumeLayout(False)
        Me.TabControlP450.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv1P450, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv2P450, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XpPanel7.ResumeLayout(False)
        CType(Me.XPPanel_MainGroupP450, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPPanel_MainGroupP450.ResumeLayout(False)
        Me.XpPanel4.ResumeLayout(False)
        Me.TableLayoutPanelp450.ResumeLayout(False)
        Me.TableLayoutPanelp450.PerformLayout()
        CType(Me.txt_emissP450, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.groupBoxPrireto.ResumeLayout(False)
        Me.groupBoxPrireto.PerformLayout()
        Me.XpPanel5.ResumeLayout(False)
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XpPanel6.ResumeLayout(False)
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.XpPanel7_OnlineTrend.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        CType(Me.txt_minutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.XpPanel4_AdvPara.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.XPPanel_MainGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPPanel_MainGroup.ResumeLayout(False)
        Me.XpPanel8_RecordView.ResumeLayout(False)
        Me.XpPanel8_RecordView.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.XpPanel5_info.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.XpPanel1PickerSettings.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.XpPanel2_GenPara.ResumeLayout(False)
        Me.XpPanel2_GenPara.PerformLayout()
        CType(Me.txt_emissAnalog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        CType(Me.txt_emiss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_SwitchOffLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XpPanel6_communication.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.XpPanel3_Picker.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.grp_spotsize.ResumeLayout(False)
        Me.grp_spotsize.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XpPanelGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
