Partial Class frmPrireto
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrireto))
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Size = New System.Drawing.Size(97, 25)
        Me.ToolStrip1.TabIndex = 154
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btn_Connect
        '
        Me.btn_Connect.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.btn_Connect.Image = CType(resources.GetObject("btn_Connect.Image"), System.Drawing.Image)
        Me.btn_Connect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_Connect.Name = "btn_Connect"
        Me.btn_Connect.Size = New System.Drawing.Size(73, 22)
        Me.btn_Connect.Text = "Connect"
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
        Me.btn_disconnect.Size = New System.Drawing.Size(87, 22)
        Me.btn_disconnect.Text = "Disconnect"
        Me.btn_disconnect.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton2.Text = "Fit To Scale"
        Me.ToolStripButton2.Visible = False
        '
        'grp_spotsize
        '
        Me.grp_spotsize.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.grp_spotsize.Controls.Add(Me.Label49)
        Me.grp_spotsize.Controls.Add(Me.txt_install_wrk_distance1)
        Me.grp_spotsize.Controls.Add(Me.btn_calc_spotSize)
        Me.grp_spotsize.Controls.Add(Me.txt_install_spot_size)
        Me.grp_spotsize.Controls.Add(Me.btn_close_spotsizepanel)
        Me.grp_spotsize.Controls.Add(Me.Label51)
        Me.grp_spotsize.Controls.Add(Me.PictureBox2)
        Me.grp_spotsize.Controls.Add(Me.txtSpotSize)
        Me.grp_spotsize.Controls.Add(Me.Label52)
        Me.grp_spotsize.Controls.Add(Me.txtAperture)
        Me.grp_spotsize.Controls.Add(Me.Label53)
        Me.grp_spotsize.Controls.Add(Me.txt_manuf_wrk_dist)
        Me.grp_spotsize.Controls.Add(Me.Label54)
        Me.grp_spotsize.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.grp_spotsize.Location = New System.Drawing.Point(270, 72)
        Me.grp_spotsize.Name = "grp_spotsize"
        Me.grp_spotsize.Size = New System.Drawing.Size(1030, 617)
        Me.grp_spotsize.TabIndex = 163
        Me.grp_spotsize.TabStop = False
        Me.grp_spotsize.Visible = False
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label49.Location = New System.Drawing.Point(308, 46)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(176, 14)
        Me.Label49.TabIndex = 126
        Me.Label49.Text = "Installed working distnce (mm)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.btn_calc_spotSize.Location = New System.Drawing.Point(600, 43)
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
        Me.btn_close_spotsizepanel.Location = New System.Drawing.Point(600, 94)
        Me.btn_close_spotsizepanel.Name = "btn_close_spotsizepanel"
        Me.btn_close_spotsizepanel.Size = New System.Drawing.Size(89, 29)
        Me.btn_close_spotsizepanel.TabIndex = 118
        Me.btn_close_spotsizepanel.Text = "Close"
        Me.btn_close_spotsizepanel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close_spotsizepanel.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label51.Location = New System.Drawing.Point(308, 92)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(133, 14)
        Me.Label51.TabIndex = 107
        Me.Label51.Text = "Installed spot size(mm)"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label51.Visible = False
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
        '
        'txtSpotSize
        '
        Me.txtSpotSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txtSpotSize.Enabled = False
        Me.txtSpotSize.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txtSpotSize.ForeColor = System.Drawing.Color.Black
        Me.txtSpotSize.Location = New System.Drawing.Point(194, 89)
        Me.txtSpotSize.Multiline = True
        Me.txtSpotSize.Name = "txtSpotSize"
        Me.txtSpotSize.Size = New System.Drawing.Size(91, 19)
        Me.txtSpotSize.TabIndex = 105
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label52.Location = New System.Drawing.Point(16, 87)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(172, 19)
        Me.Label52.TabIndex = 104
        Me.Label52.Text = "Spot Size (mm)                S="
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAperture
        '
        Me.txtAperture.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txtAperture.Enabled = False
        Me.txtAperture.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txtAperture.ForeColor = System.Drawing.Color.Black
        Me.txtAperture.Location = New System.Drawing.Point(194, 55)
        Me.txtAperture.Multiline = True
        Me.txtAperture.Name = "txtAperture"
        Me.txtAperture.Size = New System.Drawing.Size(91, 19)
        Me.txtAperture.TabIndex = 103
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label53.Location = New System.Drawing.Point(16, 55)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(171, 19)
        Me.Label53.TabIndex = 102
        Me.Label53.Text = "Aperture (mm)                A="
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_manuf_wrk_dist
        '
        Me.txt_manuf_wrk_dist.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_manuf_wrk_dist.Enabled = False
        Me.txt_manuf_wrk_dist.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.txt_manuf_wrk_dist.ForeColor = System.Drawing.Color.Black
        Me.txt_manuf_wrk_dist.Location = New System.Drawing.Point(194, 26)
        Me.txt_manuf_wrk_dist.Multiline = True
        Me.txt_manuf_wrk_dist.Name = "txt_manuf_wrk_dist"
        Me.txt_manuf_wrk_dist.Size = New System.Drawing.Size(91, 19)
        Me.txt_manuf_wrk_dist.TabIndex = 101
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.5!)
        Me.Label54.Location = New System.Drawing.Point(16, 25)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(172, 19)
        Me.Label54.TabIndex = 99
        Me.Label54.Text = "Working Distance (mm) WD="
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmpriretoNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1370, 731)
        Me.Controls.Add(Me.groupBoxPrireto)
        Me.Controls.Add(Me.GroupBoxPortable)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBoxPGM)
        Me.Name = "frmpriretoNew"
        Me.Text = "Contoso Prireto"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBoxPGM.ResumeLayout(False)
        Me.GroupBoxPGM.PerformLayout()
        CType(Me.XpPanelGroupPGM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XpPanelGroupPGM.ResumeLayout(False)
        Me.XpPanelPGM.ResumeLayout(False)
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
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBoxPortable.ResumeLayout(False)
        Me.GroupBoxPortable.PerformLayout()
        Me.TableLayoutPanelp450.ResumeLayout(False)
        Me.TableLayoutPanelp450.PerformLayout()
        CType(Me.txt_emissP450, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XpPanel1P450.ResumeLayout(False)
        Me.TabControlP450.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.dgv1P450, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv2P450, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XPPanel_MainGroupP450, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPPanel_MainGroupP450.ResumeLayout(False)
        Me.XpPanel4.ResumeLayout(False)
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.XpPanel7.ResumeLayout(False)
        Me.groupBoxPrireto.ResumeLayout(False)
        Me.groupBoxPrireto.PerformLayout()
        Me.XpPanel1_Temp.ResumeLayout(False)
        Me.XpPanel7_OnlineTrend.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        CType(Me.txt_minutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XpPanel4_AdvPara.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.XPPanel_MainGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPPanel_MainGroup.ResumeLayout(False)
        Me.XpPanel8_RecordView.ResumeLayout(False)
        Me.XpPanel8_RecordView.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.XpPanel6_communication.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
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
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.XpPanel3_Picker.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grp_spotsize.ResumeLayout(False)
        Me.grp_spotsize.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
