Partial Class frmPrireto
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrireto))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxPGM = New System.Windows.Forms.GroupBox
        Me.XpPanelGroupPGM = New UIComponents.XPPanelGroup
        Me.XpPanelPGM = New UIComponents.XPPanel(385)
        Me.TableLayoutPanelPGM = New System.Windows.Forms.TableLayoutPanel
        Me.cmbSwitchCon = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.cmbHoldTime = New System.Windows.Forms.ComboBox
        Me.cmbOffTime = New System.Windows.Forms.ComboBox
        Me.lblAutoOFF = New System.Windows.Forms.Label
        Me.txt_inttempPGM = New System.Windows.Forms.TextBox
        Me.txt_swverPGM = New System.Windows.Forms.TextBox
        Me.cmb_tCL11PGM = New System.Windows.Forms.ComboBox
        Me.cmb_ResponseTime1PGM = New System.Windows.Forms.ComboBox
        Me.txt_srnoPGM = New System.Windows.Forms.TextBox
        Me.txt_basicrangePGM = New System.Windows.Forms.TextBox
        Me.txt_modelnoPGM = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_emissPGM = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbUnitPGM = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblTempHoldTime = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel
        Me.Label57 = New System.Windows.Forms.Label
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.XpPanel2 = New UIComponents.XPPanel(99)
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.XpPanel3 = New UIComponents.XPPanel(525)
        Me.TabControlPGM = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ListViewPGM = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.zedgraphPGM = New ZedGraph.ZedGraphControl
        Me.lvPGM = New System.Windows.Forms.ListView
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.Button3 = New System.Windows.Forms.Button
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button6 = New System.Windows.Forms.Button
        Me.btnLoadeventsPGM = New System.Windows.Forms.Button
        Me.Label59 = New System.Windows.Forms.Label
        Me.lblNofEvents = New System.Windows.Forms.Label
        Me.btnSaveEventsPGm = New System.Windows.Forms.Button
        Me.btnClearMemPGM = New System.Windows.Forms.Button
        Me.btnRetriveEventPGM = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmbBox_OfflineData = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label58 = New System.Windows.Forms.Label
        Me.BW = New System.ComponentModel.BackgroundWorker
        Me.BW1 = New System.ComponentModel.BackgroundWorker
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.BW_Graph = New System.ComponentModel.BackgroundWorker
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.BW_ExportExcel = New System.ComponentModel.BackgroundWorker
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1PGM = New System.Windows.Forms.Timer(Me.components)
        Me.BWPGM = New System.ComponentModel.BackgroundWorker
        Me.BW1PGM = New System.ComponentModel.BackgroundWorker
        Me.OpenFileDialog1PGM = New System.Windows.Forms.OpenFileDialog
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me._StatusbarText = New System.Windows.Forms.ToolStripStatusLabel
        Me.miniToolStrip = New System.Windows.Forms.ToolStrip
        Me.Timer1P450 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1P450 = New System.Windows.Forms.OpenFileDialog
        Me.BWP450 = New System.ComponentModel.BackgroundWorker
        Me.BW1P450 = New System.ComponentModel.BackgroundWorker
        Me.GroupBoxPortable = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanelp450 = New System.Windows.Forms.TableLayoutPanel
        Me.txt_emissP450 = New System.Windows.Forms.NumericUpDown
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.cmbUnitP450 = New System.Windows.Forms.ComboBox
        Me.cmb_tCL1P450 = New System.Windows.Forms.ComboBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.txt_modelnoP450 = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.txt_basicrangeP450 = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.txt_srnoP450 = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.txt_swverP450 = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.txt_inttempP450 = New System.Windows.Forms.TextBox
        Me.rdBack = New System.Windows.Forms.RadioButton
        Me.Label56 = New System.Windows.Forms.Label
        Me.rdSaveEvents = New System.Windows.Forms.RadioButton
        Me.rdShowData = New System.Windows.Forms.RadioButton
        Me.rdShowGraph = New System.Windows.Forms.RadioButton
        Me.XpPanel1P450 = New UIComponents.XPPanel(498)
        Me.TabControlP450 = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.ListViewRecordP450 = New System.Windows.Forms.ListView
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.zgRecordAllP450 = New ZedGraph.ZedGraphControl
        Me.dgv1P450 = New System.Windows.Forms.DataGridView
        Me.dgv2P450 = New System.Windows.Forms.DataGridView
        Me.zg_recordviewP450 = New ZedGraph.ZedGraphControl
        Me.lblEventsP450 = New System.Windows.Forms.Label
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.Label61 = New System.Windows.Forms.Label
        Me.rdSaveallEvents = New System.Windows.Forms.RadioButton
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.rdShowEvents = New System.Windows.Forms.RadioButton
        Me.rdClearMem = New System.Windows.Forms.RadioButton
        Me.XPPanel_MainGroupP450 = New UIComponents.XPPanelGroup
        Me.XpPanel4 = New UIComponents.XPPanel(98)
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel
        Me.Label63 = New System.Windows.Forms.Label
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.rdClose = New System.Windows.Forms.RadioButton
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.rdLoadEvents = New System.Windows.Forms.RadioButton
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.XpPanel7 = New UIComponents.XPPanel(600)
        Me.Button9 = New System.Windows.Forms.Button
        Me.ListView5 = New System.Windows.Forms.ListView
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.groupBoxPrireto = New System.Windows.Forms.GroupBox
        Me.XpPanel1_Temp = New UIComponents.XPPanel(102)
        Me.lblTemperature = New System.Windows.Forms.Label
        Me.TxtMatchTemp = New System.Windows.Forms.TextBox
        Me.XpPanel7_OnlineTrend = New UIComponents.XPPanel(100)
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.txt_minutes = New System.Windows.Forms.NumericUpDown
        Me.txtMax = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtMin = New System.Windows.Forms.TextBox
        Me.XpPanel4_AdvPara = New UIComponents.XPPanel(100)
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.txt_SBght = New System.Windows.Forms.TextBox
        Me.txt_FBght = New System.Windows.Forms.TextBox
        Me.txt_movavg = New System.Windows.Forms.TextBox
        Me.txt_sigma = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txt_TBr_Min = New System.Windows.Forms.TextBox
        Me.XPPanel_MainGroup = New UIComponents.XPPanelGroup
        Me.XpPanel8_RecordView = New UIComponents.XPPanel(150)
        Me.txtSetTime = New System.Windows.Forms.TextBox
        Me.lblSetTime = New System.Windows.Forms.Label
        Me.btn_StartRecord = New System.Windows.Forms.Button
        Me.btn_stopRecord = New System.Windows.Forms.Button
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.Label5 = New System.Windows.Forms.Label
        Me.chk_record_emissivity = New System.Windows.Forms.CheckBox
        Me.XpPanel6_communication = New UIComponents.XPPanel(106)
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.txt_deviceName = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmbAddress = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbComPort = New System.Windows.Forms.ComboBox
        Me.XpPanel5_info = New UIComponents.XPPanel(208)
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.txt_spotSize = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txt_WD = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txt_modelno = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txt_inttemp = New System.Windows.Forms.TextBox
        Me.txt_basicrange = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txt_srno = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txt_headtemp = New System.Windows.Forms.TextBox
        Me.txt_swver = New System.Windows.Forms.TextBox
        Me.XpPanel1PickerSettings = New UIComponents.XPPanel(165)
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.cmbPicker1 = New System.Windows.Forms.ComboBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.TxtDelay_Time = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.TxtDecay_Rate = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.cmbPicker3 = New System.Windows.Forms.ComboBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.TxtRSBT = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.cmb_tCL1 = New System.Windows.Forms.ComboBox
        Me.XpPanel2_GenPara = New UIComponents.XPPanel(265)
        Me.txt_emissAnalog = New System.Windows.Forms.NumericUpDown
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.Label41 = New System.Windows.Forms.Label
        Me.cmb_analog = New System.Windows.Forms.ComboBox
        Me.txt_emiss = New System.Windows.Forms.NumericUpDown
        Me.lblemissivity = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txt_CalEmiss = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbUnit = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txt_TA_Max = New System.Windows.Forms.TextBox
        Me.txt_TA_Min = New System.Windows.Forms.TextBox
        Me.txt_SwitchOffLevel = New System.Windows.Forms.NumericUpDown
        Me.cmbSensorType = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.cmb_ResponseTime = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.cmb_comm_mode = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.rdAnalogEM = New System.Windows.Forms.RadioButton
        Me.rdSWEmis = New System.Windows.Forms.RadioButton
        Me.Label46 = New System.Windows.Forms.Label
        Me.BtnCalculateEmiss = New System.Windows.Forms.Button
        Me.Label95 = New System.Windows.Forms.Label
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.btn_close_recordview = New System.Windows.Forms.Button
        Me.lblCount = New System.Windows.Forms.Label
        Me.cmbDeviceList = New System.Windows.Forms.ComboBox
        Me.XpPanel3_Picker = New UIComponents.XPPanel(100)
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.txt_PDelayNo = New System.Windows.Forms.TextBox
        Me.txt_PAvgNo = New System.Windows.Forms.TextBox
        Me.cmb_PickerTypes = New System.Windows.Forms.ComboBox
        Me.cmb_PickerOnOff = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.cmb_PickerHolder = New System.Windows.Forms.ComboBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txt_PTotSamples = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.grpInfo = New System.Windows.Forms.GroupBox
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.btn_close_Info = New System.Windows.Forms.Button
        Me.Label48 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.zg_recordview = New ZedGraph.ZedGraphControl
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.zg1 = New ZedGraph.ZedGraphControl
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExcelWorksheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UtilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpotSizeCalculationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btn_Connect = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btn_disconnect = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.grp_spotsize = New System.Windows.Forms.GroupBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txt_install_wrk_distance1 = New System.Windows.Forms.TextBox
        Me.btn_calc_spotSize = New System.Windows.Forms.Button
        Me.txt_install_spot_size = New System.Windows.Forms.TextBox
        Me.btn_close_spotsizepanel = New System.Windows.Forms.Button
        Me.Label51 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.txtSpotSize = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtAperture = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.txt_manuf_wrk_dist = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.GroupBoxPGM.SuspendLayout()
        CType(Me.XpPanelGroupPGM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XpPanelGroupPGM.SuspendLayout()
        Me.XpPanelPGM.SuspendLayout()
        Me.TableLayoutPanelPGM.SuspendLayout()
        CType(Me.txt_emissPGM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.XpPanel3.SuspendLayout()
        Me.TabControlPGM.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBoxPortable.SuspendLayout()
        Me.TableLayoutPanelp450.SuspendLayout()
        CType(Me.txt_emissP450, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XpPanel1P450.SuspendLayout()
        Me.TabControlP450.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.dgv1P450, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv2P450, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XPPanel_MainGroupP450, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPPanel_MainGroupP450.SuspendLayout()
        Me.XpPanel4.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.XpPanel7.SuspendLayout()
        Me.groupBoxPrireto.SuspendLayout()
        Me.XpPanel1_Temp.SuspendLayout()
        Me.XpPanel7_OnlineTrend.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        CType(Me.txt_minutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XpPanel4_AdvPara.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.XPPanel_MainGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPPanel_MainGroup.SuspendLayout()
        Me.XpPanel8_RecordView.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.XpPanel6_communication.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.XpPanel5_info.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.XpPanel1PickerSettings.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.XpPanel2_GenPara.SuspendLayout()
        CType(Me.txt_emissAnalog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel9.SuspendLayout()
        CType(Me.txt_emiss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_SwitchOffLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip2.SuspendLayout()
        Me.XpPanel3_Picker.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpInfo.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.grp_spotsize.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        '
        'GroupBoxPGM
        '
        Me.GroupBoxPGM.Controls.Add(Me.XpPanelGroupPGM)
        Me.GroupBoxPGM.Controls.Add(Me.ComboBox2)
        Me.GroupBoxPGM.Controls.Add(Me.TableLayoutPanel10)
        Me.GroupBoxPGM.Controls.Add(Me.XpPanel2)
        Me.GroupBoxPGM.Controls.Add(Me.TextBox6)
        Me.GroupBoxPGM.Controls.Add(Me.ComboBox4)
        Me.GroupBoxPGM.Controls.Add(Me.GroupBox2)
        Me.GroupBoxPGM.Controls.Add(Me.MenuStrip2)
        Me.GroupBoxPGM.Controls.Add(Me.cmbBox_OfflineData)
        Me.GroupBoxPGM.Location = New System.Drawing.Point(487, 17)
        Me.GroupBoxPGM.Name = "GroupBoxPGM"
        Me.GroupBoxPGM.Size = New System.Drawing.Size(340, 489)
        Me.GroupBoxPGM.TabIndex = 145
        Me.GroupBoxPGM.TabStop = False
        Me.GroupBoxPGM.Visible = False
        '
        'XpPanelGroupPGM
        '
        Me.XpPanelGroupPGM.AutoScroll = True
        Me.XpPanelGroupPGM.BackColor = System.Drawing.Color.Transparent
        Me.XpPanelGroupPGM.Controls.Add(Me.XpPanelPGM)
        Me.XpPanelGroupPGM.Location = New System.Drawing.Point(14, 46)
        Me.XpPanelGroupPGM.Name = "XpPanelGroupPGM"
        Me.XpPanelGroupPGM.PanelGradient = CType(resources.GetObject("XpPanelGroupPGM.PanelGradient"), UIComponents.GradientColor)
        Me.XpPanelGroupPGM.Size = New System.Drawing.Size(350, 509)
        Me.XpPanelGroupPGM.TabIndex = 22
        '
        'XpPanelPGM
        '
        Me.XpPanelPGM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XpPanelPGM.AnimationRate = 2
        Me.XpPanelPGM.AutoScrollMargin = New System.Drawing.Size(5, 0)
        Me.XpPanelPGM.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.XpPanelPGM.BackColor = System.Drawing.Color.Transparent
        Me.XpPanelPGM.Caption = "Parameters"
        Me.XpPanelPGM.CaptionCornerType = UIComponents.CornerType.Trapizoid
        Me.XpPanelPGM.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanelPGM.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.XpPanelPGM.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanelPGM.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XpPanelPGM.Controls.Add(Me.TableLayoutPanelPGM)
        Me.XpPanelPGM.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XpPanelPGM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XpPanelPGM.HorzAlignment = System.Drawing.StringAlignment.Near
        Me.XpPanelPGM.ImageItems.ImageSet = Nothing
        Me.XpPanelPGM.IsFixedHeight = True
        Me.XpPanelPGM.Location = New System.Drawing.Point(8, 8)
        Me.XpPanelPGM.Name = "XpPanelPGM"
        Me.XpPanelPGM.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanelPGM.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XpPanelPGM.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.XpPanelPGM.Size = New System.Drawing.Size(334, 385)
        Me.XpPanelPGM.TabIndex = 2
        Me.XpPanelPGM.TextColors.Foreground = System.Drawing.Color.White
        Me.XpPanelPGM.TextHighlightColors.Foreground = System.Drawing.Color.White
        Me.XpPanelPGM.VertAlignment = System.Drawing.StringAlignment.Center
        Me.XpPanelPGM.XPPanelStyle = UIComponents.XPPanelStyle.LinearGradientBackground
        '
        'TableLayoutPanelPGM
        '
        Me.TableLayoutPanelPGM.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanelPGM.ColumnCount = 2
        Me.TableLayoutPanelPGM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.0!))
        Me.TableLayoutPanelPGM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.0!))
        Me.TableLayoutPanelPGM.Controls.Add(Me.cmbSwitchCon, 1, 4)
        Me.TableLayoutPanelPGM.Controls.Add(Me.Label55, 0, 4)
        Me.TableLayoutPanelPGM.Controls.Add(Me.cmbHoldTime, 1, 11)
        Me.TableLayoutPanelPGM.Controls.Add(Me.cmbOffTime, 1, 10)
        Me.TableLayoutPanelPGM.Controls.Add(Me.lblAutoOFF, 0, 10)
        Me.TableLayoutPanelPGM.Controls.Add(Me.txt_inttempPGM, 1, 9)
        Me.TableLayoutPanelPGM.Controls.Add(Me.txt_swverPGM, 1, 8)
        Me.TableLayoutPanelPGM.Controls.Add(Me.cmb_tCL11PGM, 1, 3)
        Me.TableLayoutPanelPGM.Controls.Add(Me.cmb_ResponseTime1PGM, 1, 1)
        Me.TableLayoutPanelPGM.Controls.Add(Me.txt_srnoPGM, 1, 7)
        Me.TableLayoutPanelPGM.Controls.Add(Me.txt_basicrangePGM, 1, 6)
        Me.TableLayoutPanelPGM.Controls.Add(Me.txt_modelnoPGM, 1, 5)
        Me.TableLayoutPanelPGM.Controls.Add(Me.Label7, 0, 6)
        Me.TableLayoutPanelPGM.Controls.Add(Me.Label8, 0, 5)
        Me.TableLayoutPanelPGM.Controls.Add(Me.txt_emissPGM, 1, 0)
        Me.TableLayoutPanelPGM.Controls.Add(Me.Label9, 0, 0)
        Me.TableLayoutPanelPGM.Controls.Add(Me.Label10, 0, 1)
        Me.TableLayoutPanelPGM.Controls.Add(Me.Label11, 0, 2)
        Me.TableLayoutPanelPGM.Controls.Add(Me.cmbUnitPGM, 1, 2)
        Me.TableLayoutPanelPGM.Controls.Add(Me.Label13, 0, 7)
        Me.TableLayoutPanelPGM.Controls.Add(Me.Label14, 0, 8)
        Me.TableLayoutPanelPGM.Controls.Add(Me.Label16, 0, 9)
        Me.TableLayoutPanelPGM.Controls.Add(Me.lblTempHoldTime, 0, 11)
        Me.TableLayoutPanelPGM.Controls.Add(Me.Label12, 0, 3)
        Me.TableLayoutPanelPGM.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanelPGM.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanelPGM.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanelPGM.Location = New System.Drawing.Point(1, 33)
        Me.TableLayoutPanelPGM.Name = "TableLayoutPanelPGM"
        Me.TableLayoutPanelPGM.RowCount = 12
        Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        Me.TableLayoutPanelPGM.Size = New System.Drawing.Size(280, 330)
        Me.TableLayoutPanelPGM.TabIndex = 2
        '
        'cmbSwitchCon
        '
        Me.cmbSwitchCon.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbSwitchCon.DropDownHeight = 80
        Me.cmbSwitchCon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSwitchCon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSwitchCon.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSwitchCon.FormattingEnabled = True
        Me.cmbSwitchCon.IntegralHeight = False
        Me.cmbSwitchCon.ItemHeight = 16
        Me.cmbSwitchCon.Items.AddRange(New Object() {"Press", "Release"})
        Me.cmbSwitchCon.Location = New System.Drawing.Point(173, 107)
        Me.cmbSwitchCon.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSwitchCon.Name = "cmbSwitchCon"
        Me.cmbSwitchCon.Size = New System.Drawing.Size(106, 24)
        Me.cmbSwitchCon.TabIndex = 127
        '
        'Label55
        '
        Me.Label55.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(4, 107)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(165, 20)
        Me.Label55.TabIndex = 126
        Me.Label55.Text = "Data Capture " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbHoldTime
        '
        Me.cmbHoldTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbHoldTime.DropDownHeight = 80
        Me.cmbHoldTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHoldTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbHoldTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHoldTime.FormattingEnabled = True
        Me.cmbHoldTime.IntegralHeight = False
        Me.cmbHoldTime.ItemHeight = 16
        Me.cmbHoldTime.Location = New System.Drawing.Point(173, 300)
        Me.cmbHoldTime.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbHoldTime.Name = "cmbHoldTime"
        Me.cmbHoldTime.Size = New System.Drawing.Size(106, 24)
        Me.cmbHoldTime.TabIndex = 124
        Me.cmbHoldTime.Visible = False
        '
        'cmbOffTime
        '
        Me.cmbOffTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbOffTime.DropDownHeight = 80
        Me.cmbOffTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOffTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbOffTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOffTime.FormattingEnabled = True
        Me.cmbOffTime.IntegralHeight = False
        Me.cmbOffTime.ItemHeight = 16
        Me.cmbOffTime.Location = New System.Drawing.Point(173, 267)
        Me.cmbOffTime.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbOffTime.Name = "cmbOffTime"
        Me.cmbOffTime.Size = New System.Drawing.Size(106, 24)
        Me.cmbOffTime.TabIndex = 123
        Me.cmbOffTime.Visible = False
        '
        'lblAutoOFF
        '
        Me.lblAutoOFF.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoOFF.Location = New System.Drawing.Point(4, 267)
        Me.lblAutoOFF.Name = "lblAutoOFF"
        Me.lblAutoOFF.Size = New System.Drawing.Size(161, 32)
        Me.lblAutoOFF.TabIndex = 121
        Me.lblAutoOFF.Text = "Auto Off Timings(Minutes)"
        Me.lblAutoOFF.Visible = False
        '
        'txt_inttempPGM
        '
        Me.txt_inttempPGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_inttempPGM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_inttempPGM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_inttempPGM.Enabled = False
        Me.txt_inttempPGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_inttempPGM.ForeColor = System.Drawing.Color.Black
        Me.txt_inttempPGM.Location = New System.Drawing.Point(176, 240)
        Me.txt_inttempPGM.Multiline = True
        Me.txt_inttempPGM.Name = "txt_inttempPGM"
        Me.txt_inttempPGM.Size = New System.Drawing.Size(100, 23)
        Me.txt_inttempPGM.TabIndex = 120
        '
        'txt_swverPGM
        '
        Me.txt_swverPGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_swverPGM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_swverPGM.Enabled = False
        Me.txt_swverPGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_swverPGM.ForeColor = System.Drawing.Color.Black
        Me.txt_swverPGM.Location = New System.Drawing.Point(176, 213)
        Me.txt_swverPGM.Multiline = True
        Me.txt_swverPGM.Name = "txt_swverPGM"
        Me.txt_swverPGM.Size = New System.Drawing.Size(100, 20)
        Me.txt_swverPGM.TabIndex = 119
        '
        'cmb_tCL11PGM
        '
        Me.cmb_tCL11PGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmb_tCL11PGM.DropDownHeight = 80
        Me.cmb_tCL11PGM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_tCL11PGM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_tCL11PGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_tCL11PGM.FormattingEnabled = True
        Me.cmb_tCL11PGM.IntegralHeight = False
        Me.cmb_tCL11PGM.ItemHeight = 16
        Me.cmb_tCL11PGM.Location = New System.Drawing.Point(173, 82)
        Me.cmb_tCL11PGM.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb_tCL11PGM.Name = "cmb_tCL11PGM"
        Me.cmb_tCL11PGM.Size = New System.Drawing.Size(106, 24)
        Me.cmb_tCL11PGM.TabIndex = 112
        '
        'cmb_ResponseTime1PGM
        '
        Me.cmb_ResponseTime1PGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmb_ResponseTime1PGM.DropDownHeight = 80
        Me.cmb_ResponseTime1PGM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ResponseTime1PGM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_ResponseTime1PGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_ResponseTime1PGM.FormattingEnabled = True
        Me.cmb_ResponseTime1PGM.IntegralHeight = False
        Me.cmb_ResponseTime1PGM.Location = New System.Drawing.Point(173, 28)
        Me.cmb_ResponseTime1PGM.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb_ResponseTime1PGM.Name = "cmb_ResponseTime1PGM"
        Me.cmb_ResponseTime1PGM.Size = New System.Drawing.Size(106, 24)
        Me.cmb_ResponseTime1PGM.TabIndex = 4
        '
        'txt_srnoPGM
        '
        Me.txt_srnoPGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_srnoPGM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_srnoPGM.Enabled = False
        Me.txt_srnoPGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_srnoPGM.ForeColor = System.Drawing.Color.Black
        Me.txt_srnoPGM.Location = New System.Drawing.Point(176, 187)
        Me.txt_srnoPGM.Multiline = True
        Me.txt_srnoPGM.Name = "txt_srnoPGM"
        Me.txt_srnoPGM.Size = New System.Drawing.Size(100, 19)
        Me.txt_srnoPGM.TabIndex = 118
        '
        'txt_basicrangePGM
        '
        Me.txt_basicrangePGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_basicrangePGM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_basicrangePGM.Enabled = False
        Me.txt_basicrangePGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_basicrangePGM.ForeColor = System.Drawing.Color.Black
        Me.txt_basicrangePGM.Location = New System.Drawing.Point(176, 159)
        Me.txt_basicrangePGM.Multiline = True
        Me.txt_basicrangePGM.Name = "txt_basicrangePGM"
        Me.txt_basicrangePGM.Size = New System.Drawing.Size(100, 21)
        Me.txt_basicrangePGM.TabIndex = 117
        '
        'txt_modelnoPGM
        '
        Me.txt_modelnoPGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_modelnoPGM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_modelnoPGM.Enabled = False
        Me.txt_modelnoPGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_modelnoPGM.ForeColor = System.Drawing.Color.Black
        Me.txt_modelnoPGM.Location = New System.Drawing.Point(176, 131)
        Me.txt_modelnoPGM.Multiline = True
        Me.txt_modelnoPGM.Name = "txt_modelnoPGM"
        Me.txt_modelnoPGM.Size = New System.Drawing.Size(100, 21)
        Me.txt_modelnoPGM.TabIndex = 116
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 161)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(165, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Basic range"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 133)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(165, 16)
        Me.Label8.TabIndex = 108
        Me.Label8.Text = "Model"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_emissPGM
        '
        Me.txt_emissPGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.txt_emissPGM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_emissPGM.DecimalPlaces = 2
        Me.txt_emissPGM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_emissPGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_emissPGM.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txt_emissPGM.Location = New System.Drawing.Point(176, 4)
        Me.txt_emissPGM.Name = "txt_emissPGM"
        Me.txt_emissPGM.Size = New System.Drawing.Size(100, 19)
        Me.txt_emissPGM.TabIndex = 94
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(165, 16)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Emissivity"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(165, 16)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Response time"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(165, 16)
        Me.Label11.TabIndex = 97
        Me.Label11.Text = "Unit"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbUnitPGM
        '
        Me.cmbUnitPGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.cmbUnitPGM.DropDownHeight = 80
        Me.cmbUnitPGM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnitPGM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbUnitPGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnitPGM.FormattingEnabled = True
        Me.cmbUnitPGM.IntegralHeight = False
        Me.cmbUnitPGM.Items.AddRange(New Object() {"°C", "°F"})
        Me.cmbUnitPGM.Location = New System.Drawing.Point(173, 55)
        Me.cmbUnitPGM.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbUnitPGM.Name = "cmbUnitPGM"
        Me.cmbUnitPGM.Size = New System.Drawing.Size(106, 24)
        Me.cmbUnitPGM.TabIndex = 110
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 188)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(165, 16)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Serial number"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 215)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(165, 16)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "FW Version"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(4, 237)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 18)
        Me.Label16.TabIndex = 114
        Me.Label16.Text = "Internal Temp"
        '
        'lblTempHoldTime
        '
        Me.lblTempHoldTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempHoldTime.Location = New System.Drawing.Point(4, 300)
        Me.lblTempHoldTime.Name = "lblTempHoldTime"
        Me.lblTempHoldTime.Size = New System.Drawing.Size(165, 29)
        Me.lblTempHoldTime.TabIndex = 122
        Me.lblTempHoldTime.Text = "Temp Hold Time (Seconds)"
        Me.lblTempHoldTime.Visible = False
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 86)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(165, 16)
        Me.Label12.TabIndex = 111
        Me.Label12.Text = "Clear Time (tCL)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(696, 22)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox2.TabIndex = 27
        Me.ComboBox2.Visible = False
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.AutoScroll = True
        Me.TableLayoutPanel10.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.77215!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.22785!))
        Me.TableLayoutPanel10.Controls.Add(Me.Label57, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.ToolStrip2, 1, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.ComboBox3, 1, 0)
        Me.TableLayoutPanel10.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TableLayoutPanel10.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(1092, 79)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(238, 64)
        Me.TableLayoutPanel10.TabIndex = 19
        Me.TableLayoutPanel10.Visible = False
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(4, 8)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(92, 16)
        Me.Label57.TabIndex = 110
        Me.Label57.Text = "Com-Port"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator2})
        Me.ToolStrip2.Location = New System.Drawing.Point(100, 33)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(106, 25)
        Me.ToolStrip2.TabIndex = 6
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(88, 22)
        '
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
