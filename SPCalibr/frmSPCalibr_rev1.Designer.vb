<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSPCalibr_rev1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSPCalibr_rev1))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSWVersion = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtSensorType = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtModelNo = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtSerialNo = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbModel = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btt_X_SPC = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbAddress1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.cmbComPorts = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmbResponseTime = New System.Windows.Forms.ComboBox()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.txtEmissivity1 = New System.Windows.Forms.NumericUpDown()
        Me.Rdbtt_TwoClr = New System.Windows.Forms.RadioButton()
        Me.txt_Original_Emiss = New System.Windows.Forms.TextBox()
        Me.Rdbtt_SingleClr = New System.Windows.Forms.RadioButton()
        Me.lbl_emissname = New System.Windows.Forms.Label()
        Me.txt_hex = New System.Windows.Forms.TextBox()
        Me.Frame_SPC = New System.Windows.Forms.GroupBox()
        Me.grp_pyrotype_TwoWire = New System.Windows.Forms.GroupBox()
        Me.txt_userTemperature = New System.Windows.Forms.NumericUpDown()
        Me.btt_set = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_hex1 = New System.Windows.Forms.TextBox()
        Me.grp_pyrotype_others = New System.Windows.Forms.GroupBox()
        Me.btt_Up2 = New System.Windows.Forms.Button()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.btt_Up1 = New System.Windows.Forms.Button()
        Me.btt_DN1 = New System.Windows.Forms.Button()
        Me.btt_DN2 = New System.Windows.Forms.Button()
        Me.grpTempWindow_SPC = New System.Windows.Forms.GroupBox()
        Me.txtTemperature1_SPC = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        CType(Me.txtEmissivity1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_SPC.SuspendLayout()
        Me.grp_pyrotype_TwoWire.SuspendLayout()
        CType(Me.txt_userTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_pyrotype_others.SuspendLayout()
        Me.grpTempWindow_SPC.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-5, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(497, 90)
        Me.PictureBox1.TabIndex = 149
        Me.PictureBox1.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.txtSWVersion)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.txtSensorType)
        Me.GroupBox7.Controls.Add(Me.Label30)
        Me.GroupBox7.Controls.Add(Me.txtModelNo)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.txtSerialNo)
        Me.GroupBox7.Controls.Add(Me.Label51)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.DarkRed
        Me.GroupBox7.Location = New System.Drawing.Point(250, 99)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(241, 161)
        Me.GroupBox7.TabIndex = 148
        Me.GroupBox7.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gray
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(-1, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(239, 28)
        Me.Label2.TabIndex = 117
        Me.Label2.Text = "Pyrometer Details"
        '
        'txtSWVersion
        '
        Me.txtSWVersion.BackColor = System.Drawing.Color.White
        Me.txtSWVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSWVersion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWVersion.ForeColor = System.Drawing.Color.Black
        Me.txtSWVersion.Location = New System.Drawing.Point(129, 130)
        Me.txtSWVersion.Name = "txtSWVersion"
        Me.txtSWVersion.Size = New System.Drawing.Size(103, 26)
        Me.txtSWVersion.TabIndex = 100
        Me.txtSWVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtSWVersion.UseCompatibleTextRendering = True
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(6, 130)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(123, 26)
        Me.Label32.TabIndex = 99
        Me.Label32.Text = "SW Version"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label32.UseCompatibleTextRendering = True
        '
        'txtSensorType
        '
        Me.txtSensorType.BackColor = System.Drawing.Color.White
        Me.txtSensorType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSensorType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSensorType.ForeColor = System.Drawing.Color.Black
        Me.txtSensorType.Location = New System.Drawing.Point(129, 104)
        Me.txtSensorType.Name = "txtSensorType"
        Me.txtSensorType.Size = New System.Drawing.Size(103, 26)
        Me.txtSensorType.TabIndex = 98
        Me.txtSensorType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtSensorType.UseCompatibleTextRendering = True
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(6, 104)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(123, 26)
        Me.Label30.TabIndex = 97
        Me.Label30.Text = "Sensor Type"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label30.UseCompatibleTextRendering = True
        '
        'txtModelNo
        '
        Me.txtModelNo.BackColor = System.Drawing.Color.White
        Me.txtModelNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModelNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelNo.ForeColor = System.Drawing.Color.Black
        Me.txtModelNo.Location = New System.Drawing.Point(129, 78)
        Me.txtModelNo.Name = "txtModelNo"
        Me.txtModelNo.Size = New System.Drawing.Size(103, 26)
        Me.txtModelNo.TabIndex = 96
        Me.txtModelNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtModelNo.UseCompatibleTextRendering = True
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(6, 78)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(123, 26)
        Me.Label28.TabIndex = 95
        Me.Label28.Text = "Model No"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label28.UseCompatibleTextRendering = True
        '
        'txtSerialNo
        '
        Me.txtSerialNo.BackColor = System.Drawing.Color.White
        Me.txtSerialNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerialNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerialNo.ForeColor = System.Drawing.Color.Black
        Me.txtSerialNo.Location = New System.Drawing.Point(129, 52)
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.Size = New System.Drawing.Size(103, 26)
        Me.txtSerialNo.TabIndex = 94
        Me.txtSerialNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtSerialNo.UseCompatibleTextRendering = True
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(6, 52)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(123, 26)
        Me.Label51.TabIndex = 93
        Me.Label51.Text = "Serial Number"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label51.UseCompatibleTextRendering = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.cmbModel)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.btt_X_SPC)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.cmbAddress1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.btnConnect)
        Me.GroupBox2.Controls.Add(Me.cmbComPorts)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 98)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(237, 162)
        Me.GroupBox2.TabIndex = 145
        Me.GroupBox2.TabStop = False
        '
        'cmbModel
        '
        Me.cmbModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModel.FormattingEnabled = True
        Me.cmbModel.Items.AddRange(New Object() {"G2", "Others"})
        Me.cmbModel.Location = New System.Drawing.Point(121, 88)
        Me.cmbModel.Name = "cmbModel"
        Me.cmbModel.Size = New System.Drawing.Size(96, 23)
        Me.cmbModel.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 16)
        Me.Label3.TabIndex = 118
        Me.Label3.Text = "Pyrometer Model"
        '
        'btt_X_SPC
        '
        Me.btt_X_SPC.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.btt_X_SPC.Location = New System.Drawing.Point(121, 129)
        Me.btt_X_SPC.Name = "btt_X_SPC"
        Me.btt_X_SPC.Size = New System.Drawing.Size(79, 28)
        Me.btt_X_SPC.TabIndex = 117
        Me.btt_X_SPC.Text = "Disconnect"
        Me.btt_X_SPC.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Gray
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(2, 11)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(333, 28)
        Me.Label21.TabIndex = 116
        Me.Label21.Text = "Select PC COM Port"
        '
        'cmbAddress1
        '
        Me.cmbAddress1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAddress1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAddress1.FormattingEnabled = True
        Me.cmbAddress1.Location = New System.Drawing.Point(129, 217)
        Me.cmbAddress1.Name = "cmbAddress1"
        Me.cmbAddress1.Size = New System.Drawing.Size(96, 23)
        Me.cmbAddress1.TabIndex = 115
        Me.cmbAddress1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 221)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 16)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "Address [1 to 255]"
        Me.Label1.Visible = False
        '
        'btnConnect
        '
        Me.btnConnect.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnect.Location = New System.Drawing.Point(15, 129)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(75, 28)
        Me.btnConnect.TabIndex = 2
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'cmbComPorts
        '
        Me.cmbComPorts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComPorts.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbComPorts.FormattingEnabled = True
        Me.cmbComPorts.Location = New System.Drawing.Point(121, 59)
        Me.cmbComPorts.Name = "cmbComPorts"
        Me.cmbComPorts.Size = New System.Drawing.Size(96, 23)
        Me.cmbComPorts.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "COM Port"
        '
        '_StatusBar1_Panel1
        '
        Me._StatusBar1_Panel1.AutoSize = False
        Me._StatusBar1_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(472, 25)
        Me._StatusBar1_Panel1.Spring = True
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResponseTime
        '
        Me.cmbResponseTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResponseTime.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbResponseTime.FormattingEnabled = True
        Me.cmbResponseTime.Location = New System.Drawing.Point(397, 204)
        Me.cmbResponseTime.Name = "cmbResponseTime"
        Me.cmbResponseTime.Size = New System.Drawing.Size(93, 23)
        Me.cmbResponseTime.TabIndex = 147
        Me.cmbResponseTime.Visible = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 576)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(487, 25)
        Me.StatusBar1.TabIndex = 146
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'txtEmissivity1
        '
        Me.txtEmissivity1.DecimalPlaces = 3
        Me.txtEmissivity1.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.txtEmissivity1.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtEmissivity1.Location = New System.Drawing.Point(314, 120)
        Me.txtEmissivity1.Maximum = New Decimal(New Integer() {199, 0, 0, 131072})
        Me.txtEmissivity1.Name = "txtEmissivity1"
        Me.txtEmissivity1.Size = New System.Drawing.Size(85, 23)
        Me.txtEmissivity1.TabIndex = 131
        '
        'Rdbtt_TwoClr
        '
        Me.Rdbtt_TwoClr.AutoSize = True
        Me.Rdbtt_TwoClr.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rdbtt_TwoClr.Location = New System.Drawing.Point(314, 65)
        Me.Rdbtt_TwoClr.Name = "Rdbtt_TwoClr"
        Me.Rdbtt_TwoClr.Size = New System.Drawing.Size(85, 20)
        Me.Rdbtt_TwoClr.TabIndex = 130
        Me.Rdbtt_TwoClr.TabStop = True
        Me.Rdbtt_TwoClr.Text = "Two Color"
        Me.Rdbtt_TwoClr.UseVisualStyleBackColor = True
        '
        'txt_Original_Emiss
        '
        Me.txt_Original_Emiss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Original_Emiss.Enabled = False
        Me.txt_Original_Emiss.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Original_Emiss.Location = New System.Drawing.Point(400, 120)
        Me.txt_Original_Emiss.Name = "txt_Original_Emiss"
        Me.txt_Original_Emiss.Size = New System.Drawing.Size(67, 22)
        Me.txt_Original_Emiss.TabIndex = 128
        Me.txt_Original_Emiss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Original_Emiss.Visible = False
        '
        'Rdbtt_SingleClr
        '
        Me.Rdbtt_SingleClr.AutoSize = True
        Me.Rdbtt_SingleClr.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rdbtt_SingleClr.Location = New System.Drawing.Point(314, 46)
        Me.Rdbtt_SingleClr.Name = "Rdbtt_SingleClr"
        Me.Rdbtt_SingleClr.Size = New System.Drawing.Size(95, 20)
        Me.Rdbtt_SingleClr.TabIndex = 129
        Me.Rdbtt_SingleClr.TabStop = True
        Me.Rdbtt_SingleClr.Text = "Single Color"
        Me.Rdbtt_SingleClr.UseVisualStyleBackColor = True
        '
        'lbl_emissname
        '
        Me.lbl_emissname.AutoSize = True
        Me.lbl_emissname.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_emissname.Location = New System.Drawing.Point(315, 99)
        Me.lbl_emissname.Name = "lbl_emissname"
        Me.lbl_emissname.Size = New System.Drawing.Size(41, 16)
        Me.lbl_emissname.TabIndex = 127
        Me.lbl_emissname.Text = "Emiss"
        '
        'txt_hex
        '
        Me.txt_hex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hex.Enabled = False
        Me.txt_hex.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_hex.Location = New System.Drawing.Point(80, 65)
        Me.txt_hex.Name = "txt_hex"
        Me.txt_hex.Size = New System.Drawing.Size(83, 22)
        Me.txt_hex.TabIndex = 126
        Me.txt_hex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame_SPC
        '
        Me.Frame_SPC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Frame_SPC.Controls.Add(Me.grp_pyrotype_TwoWire)
        Me.Frame_SPC.Controls.Add(Me.grp_pyrotype_others)
        Me.Frame_SPC.Controls.Add(Me.txtEmissivity1)
        Me.Frame_SPC.Controls.Add(Me.Rdbtt_TwoClr)
        Me.Frame_SPC.Controls.Add(Me.Rdbtt_SingleClr)
        Me.Frame_SPC.Controls.Add(Me.txt_Original_Emiss)
        Me.Frame_SPC.Controls.Add(Me.lbl_emissname)
        Me.Frame_SPC.Controls.Add(Me.grpTempWindow_SPC)
        Me.Frame_SPC.Controls.Add(Me.Label58)
        Me.Frame_SPC.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.Frame_SPC.ForeColor = System.Drawing.Color.Black
        Me.Frame_SPC.Location = New System.Drawing.Point(7, 290)
        Me.Frame_SPC.Name = "Frame_SPC"
        Me.Frame_SPC.Size = New System.Drawing.Size(473, 280)
        Me.Frame_SPC.TabIndex = 144
        Me.Frame_SPC.TabStop = False
        Me.Frame_SPC.Visible = False
        '
        'grp_pyrotype_TwoWire
        '
        Me.grp_pyrotype_TwoWire.Controls.Add(Me.txt_userTemperature)
        Me.grp_pyrotype_TwoWire.Controls.Add(Me.btt_set)
        Me.grp_pyrotype_TwoWire.Controls.Add(Me.Label6)
        Me.grp_pyrotype_TwoWire.Controls.Add(Me.Label4)
        Me.grp_pyrotype_TwoWire.Controls.Add(Me.txt_hex1)
        Me.grp_pyrotype_TwoWire.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.grp_pyrotype_TwoWire.Location = New System.Drawing.Point(8, 145)
        Me.grp_pyrotype_TwoWire.Name = "grp_pyrotype_TwoWire"
        Me.grp_pyrotype_TwoWire.Size = New System.Drawing.Size(221, 127)
        Me.grp_pyrotype_TwoWire.TabIndex = 133
        Me.grp_pyrotype_TwoWire.TabStop = False
        Me.grp_pyrotype_TwoWire.Visible = False
        '
        'txt_userTemperature
        '
        Me.txt_userTemperature.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.txt_userTemperature.Location = New System.Drawing.Point(9, 41)
        Me.txt_userTemperature.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.txt_userTemperature.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txt_userTemperature.Name = "txt_userTemperature"
        Me.txt_userTemperature.Size = New System.Drawing.Size(85, 23)
        Me.txt_userTemperature.TabIndex = 132
        Me.txt_userTemperature.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_userTemperature.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'btt_set
        '
        Me.btt_set.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btt_set.Location = New System.Drawing.Point(126, 39)
        Me.btt_set.Name = "btt_set"
        Me.btt_set.Size = New System.Drawing.Size(75, 28)
        Me.btt_set.TabIndex = 131
        Me.btt_set.Text = "Set"
        Me.btt_set.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 16)
        Me.Label6.TabIndex = 129
        Me.Label6.Text = "Enter Temperature"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 16)
        Me.Label4.TabIndex = 127
        Me.Label4.Text = "Hex "
        '
        'txt_hex1
        '
        Me.txt_hex1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hex1.Enabled = False
        Me.txt_hex1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_hex1.Location = New System.Drawing.Point(9, 96)
        Me.txt_hex1.Name = "txt_hex1"
        Me.txt_hex1.Size = New System.Drawing.Size(83, 22)
        Me.txt_hex1.TabIndex = 128
        Me.txt_hex1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grp_pyrotype_others
        '
        Me.grp_pyrotype_others.Controls.Add(Me.btt_Up2)
        Me.grp_pyrotype_others.Controls.Add(Me.Label53)
        Me.grp_pyrotype_others.Controls.Add(Me.btt_Up1)
        Me.grp_pyrotype_others.Controls.Add(Me.btt_DN1)
        Me.grp_pyrotype_others.Controls.Add(Me.btt_DN2)
        Me.grp_pyrotype_others.Controls.Add(Me.txt_hex)
        Me.grp_pyrotype_others.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.grp_pyrotype_others.Location = New System.Drawing.Point(8, 145)
        Me.grp_pyrotype_others.Name = "grp_pyrotype_others"
        Me.grp_pyrotype_others.Size = New System.Drawing.Size(221, 127)
        Me.grp_pyrotype_others.TabIndex = 132
        Me.grp_pyrotype_others.TabStop = False
        Me.grp_pyrotype_others.Visible = False
        '
        'btt_Up2
        '
        Me.btt_Up2.BackgroundImage = CType(resources.GetObject("btt_Up2.BackgroundImage"), System.Drawing.Image)
        Me.btt_Up2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btt_Up2.Location = New System.Drawing.Point(178, 39)
        Me.btt_Up2.Name = "btt_Up2"
        Me.btt_Up2.Size = New System.Drawing.Size(33, 28)
        Me.btt_Up2.TabIndex = 122
        Me.btt_Up2.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(79, 41)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(33, 16)
        Me.Label53.TabIndex = 120
        Me.Label53.Text = "Hex "
        '
        'btt_Up1
        '
        Me.btt_Up1.BackgroundImage = CType(resources.GetObject("btt_Up1.BackgroundImage"), System.Drawing.Image)
        Me.btt_Up1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btt_Up1.Location = New System.Drawing.Point(9, 16)
        Me.btt_Up1.Name = "btt_Up1"
        Me.btt_Up1.Size = New System.Drawing.Size(57, 49)
        Me.btt_Up1.TabIndex = 121
        Me.btt_Up1.UseVisualStyleBackColor = True
        '
        'btt_DN1
        '
        Me.btt_DN1.BackgroundImage = CType(resources.GetObject("btt_DN1.BackgroundImage"), System.Drawing.Image)
        Me.btt_DN1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btt_DN1.Location = New System.Drawing.Point(9, 63)
        Me.btt_DN1.Name = "btt_DN1"
        Me.btt_DN1.Size = New System.Drawing.Size(57, 49)
        Me.btt_DN1.TabIndex = 124
        Me.btt_DN1.UseVisualStyleBackColor = True
        '
        'btt_DN2
        '
        Me.btt_DN2.BackgroundImage = CType(resources.GetObject("btt_DN2.BackgroundImage"), System.Drawing.Image)
        Me.btt_DN2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btt_DN2.Location = New System.Drawing.Point(178, 66)
        Me.btt_DN2.Name = "btt_DN2"
        Me.btt_DN2.Size = New System.Drawing.Size(33, 28)
        Me.btt_DN2.TabIndex = 125
        Me.btt_DN2.UseVisualStyleBackColor = True
        '
        'grpTempWindow_SPC
        '
        Me.grpTempWindow_SPC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grpTempWindow_SPC.Controls.Add(Me.txtTemperature1_SPC)
        Me.grpTempWindow_SPC.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTempWindow_SPC.ForeColor = System.Drawing.Color.Black
        Me.grpTempWindow_SPC.Location = New System.Drawing.Point(7, 46)
        Me.grpTempWindow_SPC.Name = "grpTempWindow_SPC"
        Me.grpTempWindow_SPC.Size = New System.Drawing.Size(226, 96)
        Me.grpTempWindow_SPC.TabIndex = 108
        Me.grpTempWindow_SPC.TabStop = False
        Me.grpTempWindow_SPC.Text = "Temperature (C)"
        '
        'txtTemperature1_SPC
        '
        Me.txtTemperature1_SPC.BackColor = System.Drawing.Color.Black
        Me.txtTemperature1_SPC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTemperature1_SPC.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.txtTemperature1_SPC.ForeColor = System.Drawing.Color.Red
        Me.txtTemperature1_SPC.Location = New System.Drawing.Point(15, 33)
        Me.txtTemperature1_SPC.Name = "txtTemperature1_SPC"
        Me.txtTemperature1_SPC.Size = New System.Drawing.Size(147, 48)
        Me.txtTemperature1_SPC.TabIndex = 93
        Me.txtTemperature1_SPC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtTemperature1_SPC.UseCompatibleTextRendering = True
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Gray
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.Label58.ForeColor = System.Drawing.Color.Transparent
        Me.Label58.Location = New System.Drawing.Point(0, 11)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(473, 28)
        Me.Label58.TabIndex = 83
        Me.Label58.Text = "Single Point Calibration                                "
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label58.UseCompatibleTextRendering = True
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Black
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(154, 267)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(212, 32)
        Me.TextBox1.TabIndex = 150
        Me.TextBox1.Text = "Please Wait ......."
        Me.TextBox1.Visible = False
        '
        'frmSPCalibr_rev1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(487, 601)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmbResponseTime)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.Frame_SPC)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSPCalibr_rev1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Single Point Calibration"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.txtEmissivity1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_SPC.ResumeLayout(False)
        Me.Frame_SPC.PerformLayout()
        Me.grp_pyrotype_TwoWire.ResumeLayout(False)
        Me.grp_pyrotype_TwoWire.PerformLayout()
        CType(Me.txt_userTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_pyrotype_others.ResumeLayout(False)
        Me.grp_pyrotype_others.PerformLayout()
        Me.grpTempWindow_SPC.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSWVersion As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtSensorType As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtModelNo As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtSerialNo As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btt_X_SPC As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmbAddress1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents cmbComPorts As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmbResponseTime As System.Windows.Forms.ComboBox
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents txtEmissivity1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Rdbtt_TwoClr As System.Windows.Forms.RadioButton
    Friend WithEvents txt_Original_Emiss As System.Windows.Forms.TextBox
    Friend WithEvents Rdbtt_SingleClr As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_emissname As System.Windows.Forms.Label
    Friend WithEvents txt_hex As System.Windows.Forms.TextBox
    Friend WithEvents Frame_SPC As System.Windows.Forms.GroupBox
    Friend WithEvents btt_DN2 As System.Windows.Forms.Button
    Friend WithEvents btt_DN1 As System.Windows.Forms.Button
    Friend WithEvents btt_Up2 As System.Windows.Forms.Button
    Friend WithEvents btt_Up1 As System.Windows.Forms.Button
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents grpTempWindow_SPC As System.Windows.Forms.GroupBox
    Friend WithEvents txtTemperature1_SPC As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents cmbModel As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grp_pyrotype_others As System.Windows.Forms.GroupBox
    Friend WithEvents grp_pyrotype_TwoWire As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_hex1 As System.Windows.Forms.TextBox
    Friend WithEvents btt_set As System.Windows.Forms.Button
    Friend WithEvents txt_userTemperature As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
