Partial Class allInPrireToNew
   Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(allInPrireToNew))
    Me.BW = New System.ComponentModel.BackgroundWorker()
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
    Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
    Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
    Me.BW_Graph = New System.ComponentModel.BackgroundWorker()
    Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
    Me.BW_ExportExcel = New System.ComponentModel.BackgroundWorker()
    Me.BW1 = New System.ComponentModel.BackgroundWorker()
    Me.GroupBoxPGM = New System.Windows.Forms.GroupBox()
    Me.XpPanelGroupPGM = New UIComponents.XPPanelGroup()
    Me.XpPanelPGM = New UIComponents.XPPanel(543)
    Me.XpPanel1 = New UIComponents.XPPanel(174)
    Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
    Me.txt_modelnoPGM = New System.Windows.Forms.TextBox()
    Me.txt_inttempPGM = New System.Windows.Forms.TextBox()
    Me.Label31 = New System.Windows.Forms.Label()
    Me.Label42 = New System.Windows.Forms.Label()
    Me.txt_basicrangePGM = New System.Windows.Forms.TextBox()
    Me.txt_swverPGM = New System.Windows.Forms.TextBox()
    Me.Label49 = New System.Windows.Forms.Label()
    Me.txt_srnoPGM = New System.Windows.Forms.TextBox()
    Me.Label51 = New System.Windows.Forms.Label()
    Me.Label52 = New System.Windows.Forms.Label()
    Me.rd3 = New System.Windows.Forms.RadioButton()
    Me.rd2 = New System.Windows.Forms.RadioButton()
    Me.rd1 = New System.Windows.Forms.RadioButton()
    Me.TableLayoutPanelPGM = New System.Windows.Forms.TableLayoutPanel()
    Me.cmbHoldTime = New System.Windows.Forms.ComboBox()
    Me.cmbOffTime = New System.Windows.Forms.ComboBox()
    Me.lblAutoOFF = New System.Windows.Forms.Label()
    Me.cmb_ResponseTime1PGM = New System.Windows.Forms.ComboBox()
    Me.txt_emissPGM = New System.Windows.Forms.NumericUpDown()
    Me.Label45 = New System.Windows.Forms.Label()
    Me.Label47 = New System.Windows.Forms.Label()
    Me.Label48 = New System.Windows.Forms.Label()
    Me.cmbUnitPGM = New System.Windows.Forms.ComboBox()
    Me.lblTempHoldTime = New System.Windows.Forms.Label()
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.ComboBox2 = New System.Windows.Forms.ComboBox()
    Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
    Me.Label57 = New System.Windows.Forms.Label()
    Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
    Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.ComboBox3 = New System.Windows.Forms.ComboBox()
    Me.XpPanel2 = New UIComponents.XPPanel(99)
    Me.TextBox6 = New System.Windows.Forms.TextBox()
    Me.ComboBox4 = New System.Windows.Forms.ComboBox()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.XpPanel3 = New UIComponents.XPPanel(525)
    Me.TabControlPGM = New System.Windows.Forms.TabControl()
    Me.TabPage3 = New System.Windows.Forms.TabPage()
    Me.ListViewPGM = New System.Windows.Forms.ListView()
    Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.TabPage4 = New System.Windows.Forms.TabPage()
    Me.zedgraphPGM = New ZedGraph.ZedGraphControl()
    Me.lvPGM = New System.Windows.Forms.ListView()
    Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
    Me.Button3 = New System.Windows.Forms.Button()
    Me.ComboBox5 = New System.Windows.Forms.ComboBox()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.Button6 = New System.Windows.Forms.Button()
    Me.btnLoadeventsPGM = New System.Windows.Forms.Button()
    Me.Label59 = New System.Windows.Forms.Label()
    Me.lblNofEvents = New System.Windows.Forms.Label()
    Me.btnSaveEventsPGm = New System.Windows.Forms.Button()
    Me.btnClearMemPGM = New System.Windows.Forms.Button()
    Me.btnRetriveEventPGM = New System.Windows.Forms.Button()
    Me.ComboBox1 = New System.Windows.Forms.ComboBox()
    Me.GroupBoxPortable = New System.Windows.Forms.GroupBox()
    Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
    Me.Label63 = New System.Windows.Forms.Label()
    Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
    Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
    Me.ComboBox8 = New System.Windows.Forms.ComboBox()
    Me.rdBack = New System.Windows.Forms.RadioButton()
    Me.Label56 = New System.Windows.Forms.Label()
    Me.rdSaveEvents = New System.Windows.Forms.RadioButton()
    Me.rdShowData = New System.Windows.Forms.RadioButton()
    Me.rdShowGraph = New System.Windows.Forms.RadioButton()
    Me.XpPanel1P450 = New UIComponents.XPPanel(498)
    Me.TabControlP450 = New System.Windows.Forms.TabControl()
    Me.TabPage5 = New System.Windows.Forms.TabPage()
    Me.ListViewRecordP450 = New System.Windows.Forms.ListView()
    Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.PictureBox3 = New System.Windows.Forms.PictureBox()
    Me.Button2 = New System.Windows.Forms.Button()
    Me.Label54 = New System.Windows.Forms.Label()
    Me.TabPage6 = New System.Windows.Forms.TabPage()
    Me.zgRecordAllP450 = New ZedGraph.ZedGraphControl()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.Label58 = New System.Windows.Forms.Label()
    Me.dgv1P450 = New System.Windows.Forms.DataGridView()
    Me.dgv2P450 = New System.Windows.Forms.DataGridView()
    Me.zg_recordviewP450 = New ZedGraph.ZedGraphControl()
    Me.lblEventsP450 = New System.Windows.Forms.Label()
    Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
    Me.Label61 = New System.Windows.Forms.Label()
    Me.rdSaveallEvents = New System.Windows.Forms.RadioButton()
    Me.ComboBox6 = New System.Windows.Forms.ComboBox()
    Me.Label62 = New System.Windows.Forms.Label()
    Me.ComboBox7 = New System.Windows.Forms.ComboBox()
    Me.rdShowEvents = New System.Windows.Forms.RadioButton()
    Me.rdClearMem = New System.Windows.Forms.RadioButton()
    Me.rdClose = New System.Windows.Forms.RadioButton()
    Me.ComboBox11 = New System.Windows.Forms.ComboBox()
    Me.rdLoadEvents = New System.Windows.Forms.RadioButton()
    Me.ComboBox12 = New System.Windows.Forms.ComboBox()
    Me.XpPanel7 = New UIComponents.XPPanel(600)
    Me.Button9 = New System.Windows.Forms.Button()
    Me.ListView5 = New System.Windows.Forms.ListView()
    Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader33 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader34 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.XPPanel_MainGroupP450 = New UIComponents.XPPanelGroup()
    Me.XpPanel4 = New UIComponents.XPPanel(304)
    Me.TableLayoutPanelp450 = New System.Windows.Forms.TableLayoutPanel()
    Me.cmbSensorTypeP450 = New System.Windows.Forms.ComboBox()
    Me.Label55 = New System.Windows.Forms.Label()
    Me.txt_emissP450 = New System.Windows.Forms.NumericUpDown()
    Me.lblemissivityp450 = New System.Windows.Forms.Label()
    Me.Label65 = New System.Windows.Forms.Label()
    Me.cmbUnitP450 = New System.Windows.Forms.ComboBox()
    Me.cmb_tCL1P450 = New System.Windows.Forms.ComboBox()
    Me.Label66 = New System.Windows.Forms.Label()
    Me.Label71 = New System.Windows.Forms.Label()
    Me.txt_inttempP450 = New System.Windows.Forms.TextBox()
    Me.Label70 = New System.Windows.Forms.Label()
    Me.txt_swverP450 = New System.Windows.Forms.TextBox()
    Me.Label69 = New System.Windows.Forms.Label()
    Me.txt_srnoP450 = New System.Windows.Forms.TextBox()
    Me.txt_basicrangeP450 = New System.Windows.Forms.TextBox()
    Me.Label68 = New System.Windows.Forms.Label()
    Me.Label67 = New System.Windows.Forms.Label()
    Me.txt_modelnoP450 = New System.Windows.Forms.TextBox()
    Me.Timer1PGM = New System.Windows.Forms.Timer(Me.components)
    Me.BWPGM = New System.ComponentModel.BackgroundWorker()
    Me.BW1PGM = New System.ComponentModel.BackgroundWorker()
    Me.BW1P450 = New System.ComponentModel.BackgroundWorker()
    Me.OpenFileDialog1PGM = New System.Windows.Forms.OpenFileDialog()
    Me.Timer1P450 = New System.Windows.Forms.Timer(Me.components)
    Me.OpenFileDialog1P450 = New System.Windows.Forms.OpenFileDialog()
    Me.BWP450 = New System.ComponentModel.BackgroundWorker()
    Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
    Me._StatusbarText = New System.Windows.Forms.ToolStripStatusLabel()
    Me.groupBoxPrireto = New System.Windows.Forms.GroupBox()
    Me.XpPanel5 = New UIComponents.XPPanel(88)
    Me.lblTemperature = New System.Windows.Forms.Label()
    Me.grpInfo = New System.Windows.Forms.GroupBox()
    Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
    Me.btn_close_Info = New System.Windows.Forms.Button()
    Me.Label44 = New System.Windows.Forms.Label()
    Me.XpPanel6 = New UIComponents.XPPanel(113)
    Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
    Me.Label77 = New System.Windows.Forms.Label()
    Me.cmbAdd1 = New System.Windows.Forms.ComboBox()
    Me.Label78 = New System.Windows.Forms.Label()
    Me.cmbPortNames = New System.Windows.Forms.ComboBox()
    Me.btnConnectNew = New System.Windows.Forms.Button()
    Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
    Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
    Me.ExcelWorksheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
    Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.UtilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.SpotSizeCalculationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.btn_Connect = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.btn_disconnect = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
    Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
    Me.XpPanel7_OnlineTrend = New UIComponents.XPPanel(100)
    Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
    Me.txt_minutes = New System.Windows.Forms.NumericUpDown()
    Me.txtMax = New System.Windows.Forms.TextBox()
    Me.Label20 = New System.Windows.Forms.Label()
    Me.Label30 = New System.Windows.Forms.Label()
    Me.Label34 = New System.Windows.Forms.Label()
    Me.txtMin = New System.Windows.Forms.TextBox()
    Me.Panel4 = New System.Windows.Forms.Panel()
    Me.TxtMatchTemp = New System.Windows.Forms.TextBox()
    Me.BtnCalculateEmiss = New System.Windows.Forms.Button()
    Me.btn_close_recordview = New System.Windows.Forms.Button()
    Me.XpPanel4_AdvPara = New UIComponents.XPPanel(100)
    Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
    Me.txt_SBght = New System.Windows.Forms.TextBox()
    Me.txt_FBght = New System.Windows.Forms.TextBox()
    Me.txt_movavg = New System.Windows.Forms.TextBox()
    Me.txt_sigma = New System.Windows.Forms.TextBox()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.Label16 = New System.Windows.Forms.Label()
    Me.Label17 = New System.Windows.Forms.Label()
    Me.txt_TBr_Min = New System.Windows.Forms.TextBox()
    Me.XPPanel_MainGroup = New UIComponents.XPPanelGroup()
    Me.XpPanel8_RecordView = New UIComponents.XPPanel(124)
    Me.txtSetTime = New System.Windows.Forms.TextBox()
    Me.lblSetTime = New System.Windows.Forms.Label()
    Me.btn_StartRecord = New System.Windows.Forms.Button()
    Me.btn_stopRecord = New System.Windows.Forms.Button()
    Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.chk_record_emissivity = New System.Windows.Forms.CheckBox()
    Me.XpPanel5_info = New UIComponents.XPPanel(212)
    Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
    Me.txt_spotSize = New System.Windows.Forms.TextBox()
    Me.Label36 = New System.Windows.Forms.Label()
    Me.txt_WD = New System.Windows.Forms.TextBox()
    Me.Label35 = New System.Windows.Forms.Label()
    Me.Label28 = New System.Windows.Forms.Label()
    Me.txt_modelno = New System.Windows.Forms.TextBox()
    Me.Label25 = New System.Windows.Forms.Label()
    Me.Label24 = New System.Windows.Forms.Label()
    Me.txt_inttemp = New System.Windows.Forms.TextBox()
    Me.txt_basicrange = New System.Windows.Forms.TextBox()
    Me.Label23 = New System.Windows.Forms.Label()
    Me.txt_srno = New System.Windows.Forms.TextBox()
    Me.Label43 = New System.Windows.Forms.Label()
    Me.Label26 = New System.Windows.Forms.Label()
    Me.txt_headtemp = New System.Windows.Forms.TextBox()
    Me.txt_swver = New System.Windows.Forms.TextBox()
    Me.XpPanel1PickerSettings = New UIComponents.XPPanel(100)
    Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
    Me.cmbPicker1 = New System.Windows.Forms.ComboBox()
    Me.Label60 = New System.Windows.Forms.Label()
    Me.TxtDelay_Time = New System.Windows.Forms.TextBox()
    Me.Label72 = New System.Windows.Forms.Label()
    Me.TxtDecay_Rate = New System.Windows.Forms.TextBox()
    Me.Label73 = New System.Windows.Forms.Label()
    Me.Label74 = New System.Windows.Forms.Label()
    Me.cmbPicker3 = New System.Windows.Forms.ComboBox()
    Me.Label75 = New System.Windows.Forms.Label()
    Me.TxtRSBT = New System.Windows.Forms.TextBox()
    Me.Label76 = New System.Windows.Forms.Label()
    Me.cmb_tCL1 = New System.Windows.Forms.ComboBox()
    Me.XpPanel2_GenPara = New UIComponents.XPPanel(265)
    Me.txt_emissAnalog = New System.Windows.Forms.NumericUpDown()
    Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
    Me.Label41 = New System.Windows.Forms.Label()
    Me.cmb_analog = New System.Windows.Forms.ComboBox()
    Me.txt_emiss = New System.Windows.Forms.NumericUpDown()
    Me.lblemissivity = New System.Windows.Forms.Label()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.txt_CalEmiss = New System.Windows.Forms.TextBox()
    Me.Label15 = New System.Windows.Forms.Label()
    Me.cmbUnit = New System.Windows.Forms.ComboBox()
    Me.Label29 = New System.Windows.Forms.Label()
    Me.txt_TA_Max = New System.Windows.Forms.TextBox()
    Me.txt_TA_Min = New System.Windows.Forms.TextBox()
    Me.txt_SwitchOffLevel = New System.Windows.Forms.NumericUpDown()
    Me.cmbSensorType = New System.Windows.Forms.ComboBox()
    Me.Label19 = New System.Windows.Forms.Label()
    Me.Label22 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.cmb_ResponseTime = New System.Windows.Forms.ComboBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label50 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.cmb_comm_mode = New System.Windows.Forms.ComboBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.rdAnalogEM = New System.Windows.Forms.RadioButton()
    Me.rdSWEmis = New System.Windows.Forms.RadioButton()
    Me.Label46 = New System.Windows.Forms.Label()
    Me.Label95 = New System.Windows.Forms.Label()
    Me.pb1 = New System.Windows.Forms.ProgressBar()
    Me.TabControl1 = New System.Windows.Forms.TabControl()
    Me.TabPage2 = New System.Windows.Forms.TabPage()
    Me.PictureBox2 = New System.Windows.Forms.PictureBox()
    Me.ListView1 = New System.Windows.Forms.ListView()
    Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.XpPanel6_communication = New UIComponents.XPPanel(106)
    Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
    Me.txt_deviceName = New System.Windows.Forms.TextBox()
    Me.Label37 = New System.Windows.Forms.Label()
    Me.Label27 = New System.Windows.Forms.Label()
    Me.cmbAddress = New System.Windows.Forms.ComboBox()
    Me.Label21 = New System.Windows.Forms.Label()
    Me.cmbComPort = New System.Windows.Forms.ComboBox()
    Me.TabPage1 = New System.Windows.Forms.TabPage()
    Me.zg_recordview = New ZedGraph.ZedGraphControl()
    Me.cmbBox_OfflineData = New System.Windows.Forms.ComboBox()
    Me.lblCount = New System.Windows.Forms.Label()
    Me.cmbDeviceList = New System.Windows.Forms.ComboBox()
    Me.XpPanel3_Picker = New UIComponents.XPPanel(100)
    Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
    Me.txt_PDelayNo = New System.Windows.Forms.TextBox()
    Me.txt_PAvgNo = New System.Windows.Forms.TextBox()
    Me.cmb_PickerTypes = New System.Windows.Forms.ComboBox()
    Me.cmb_PickerOnOff = New System.Windows.Forms.ComboBox()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.cmb_PickerHolder = New System.Windows.Forms.ComboBox()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.txt_PTotSamples = New System.Windows.Forms.TextBox()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.zg1 = New ZedGraph.ZedGraphControl()
    Me.grp_spotsize = New System.Windows.Forms.GroupBox()
    Me.PictureBox4 = New System.Windows.Forms.PictureBox()
    Me.Label40 = New System.Windows.Forms.Label()
    Me.txt_install_wrk_distance1 = New System.Windows.Forms.TextBox()
    Me.btn_calc_spotSize = New System.Windows.Forms.Button()
    Me.txt_install_spot_size = New System.Windows.Forms.TextBox()
    Me.btn_close_spotsizepanel = New System.Windows.Forms.Button()
    Me.Label32 = New System.Windows.Forms.Label()
    Me.txtSpotSize = New System.Windows.Forms.TextBox()
    Me.Label33 = New System.Windows.Forms.Label()
    Me.txtAperture = New System.Windows.Forms.TextBox()
    Me.Label38 = New System.Windows.Forms.Label()
    Me.txt_manuf_wrk_dist = New System.Windows.Forms.TextBox()
    Me.Label39 = New System.Windows.Forms.Label()
    Me.Label53 = New System.Windows.Forms.Label()
    Me.XpPanelGroup1 = New UIComponents.XPPanelGroup()
    Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
    Me.GroupBoxPGM.SuspendLayout()
    CType(Me.XpPanelGroupPGM, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.XpPanelGroupPGM.SuspendLayout()
    Me.XpPanelPGM.SuspendLayout()
    Me.XpPanel1.SuspendLayout()
    Me.TableLayoutPanel12.SuspendLayout()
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
    Me.GroupBoxPortable.SuspendLayout()
    Me.TableLayoutPanel11.SuspendLayout()
    Me.ToolStrip3.SuspendLayout()
    Me.XpPanel1P450.SuspendLayout()
    Me.TabControlP450.SuspendLayout()
    Me.TabPage5.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabPage6.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dgv1P450, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dgv2P450, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.XpPanel7.SuspendLayout()
    CType(Me.XPPanel_MainGroupP450, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.XPPanel_MainGroupP450.SuspendLayout()
    Me.XpPanel4.SuspendLayout()
    Me.TableLayoutPanelp450.SuspendLayout()
    CType(Me.txt_emissP450, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.StatusStrip2.SuspendLayout()
    Me.groupBoxPrireto.SuspendLayout()
    Me.XpPanel5.SuspendLayout()
    Me.grpInfo.SuspendLayout()
    CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.XpPanel6.SuspendLayout()
    Me.TableLayoutPanel13.SuspendLayout()
    Me.MenuStrip1.SuspendLayout()
    Me.ToolStrip1.SuspendLayout()
    Me.XpPanel7_OnlineTrend.SuspendLayout()
    Me.TableLayoutPanel7.SuspendLayout()
    CType(Me.txt_minutes, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel4.SuspendLayout()
    Me.XpPanel4_AdvPara.SuspendLayout()
    Me.TableLayoutPanel4.SuspendLayout()
    CType(Me.XPPanel_MainGroup, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.XPPanel_MainGroup.SuspendLayout()
    Me.XpPanel8_RecordView.SuspendLayout()
    Me.TableLayoutPanel8.SuspendLayout()
    Me.XpPanel5_info.SuspendLayout()
    Me.TableLayoutPanel5.SuspendLayout()
    Me.XpPanel1PickerSettings.SuspendLayout()
    Me.TableLayoutPanel2.SuspendLayout()
    Me.XpPanel2_GenPara.SuspendLayout()
    CType(Me.txt_emissAnalog, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TableLayoutPanel9.SuspendLayout()
    CType(Me.txt_emiss, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txt_SwitchOffLevel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabControl1.SuspendLayout()
    Me.TabPage2.SuspendLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.XpPanel6_communication.SuspendLayout()
    Me.TableLayoutPanel6.SuspendLayout()
    Me.TabPage1.SuspendLayout()
    Me.XpPanel3_Picker.SuspendLayout()
    Me.TableLayoutPanel3.SuspendLayout()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.grp_spotsize.SuspendLayout()
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.XpPanelGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Timer1
    '
    Me.Timer1.Interval = 1
    '
    'Timer2
    '
    Me.Timer2.Interval = 20000
    '
    'Timer3
    '
    Me.Timer3.Interval = 1000
    '
    'SaveFileDialog1
    '
    Me.SaveFileDialog1.Filter = "TEXT files (*.txt)|*.txt"
    '
    'OpenFileDialog1
    '
    Me.OpenFileDialog1.FileName = "OpenFileDialog1"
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
    Me.GroupBoxPGM.Controls.Add(Me.ComboBox1)
    Me.GroupBoxPGM.Location = New System.Drawing.Point(1060, 8)
    Me.GroupBoxPGM.Name = "GroupBoxPGM"
    Me.GroupBoxPGM.Size = New System.Drawing.Size(528, 431)
    Me.GroupBoxPGM.TabIndex = 146
    Me.GroupBoxPGM.TabStop = False
    Me.GroupBoxPGM.Visible = False
    '
    'XpPanelGroupPGM
    '
    Me.XpPanelGroupPGM.AutoScroll = True
    Me.XpPanelGroupPGM.BackColor = System.Drawing.Color.Transparent
    Me.XpPanelGroupPGM.Controls.Add(Me.XpPanelPGM)
    Me.XpPanelGroupPGM.Location = New System.Drawing.Point(24, 22)
    Me.XpPanelGroupPGM.Name = "XpPanelGroupPGM"
    Me.XpPanelGroupPGM.PanelGradient = CType(resources.GetObject("XpPanelGroupPGM.PanelGradient"), UIComponents.GradientColor)
    Me.XpPanelGroupPGM.Size = New System.Drawing.Size(328, 563)
    Me.XpPanelGroupPGM.TabIndex = 29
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
    Me.XpPanelPGM.CaptionCornerType = UIComponents.CornerType.Top
    Me.XpPanelPGM.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
    Me.XpPanelPGM.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
    Me.XpPanelPGM.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
    Me.XpPanelPGM.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.XpPanelPGM.Controls.Add(Me.XpPanel1)
    Me.XpPanelPGM.Controls.Add(Me.rd3)
    Me.XpPanelPGM.Controls.Add(Me.rd2)
    Me.XpPanelPGM.Controls.Add(Me.rd1)
    Me.XpPanelPGM.Controls.Add(Me.TableLayoutPanelPGM)
    Me.XpPanelPGM.Controls.Add(Me.Panel2)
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
    Me.XpPanelPGM.Size = New System.Drawing.Size(312, 543)
    Me.XpPanelPGM.TabIndex = 2
    Me.XpPanelPGM.TextColors.Foreground = System.Drawing.Color.White
    Me.XpPanelPGM.TextHighlightColors.Foreground = System.Drawing.Color.White
    Me.XpPanelPGM.VertAlignment = System.Drawing.StringAlignment.Center
    Me.XpPanelPGM.XPPanelStyle = UIComponents.XPPanelStyle.OfficeXP
    '
    'XpPanel1
    '
    Me.XpPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.XpPanel1.AnimationRate = 2
    Me.XpPanel1.BackColor = System.Drawing.Color.Transparent
    Me.XpPanel1.Caption = "Info"
    Me.XpPanel1.CaptionCornerType = UIComponents.CornerType.Top
    Me.XpPanel1.CaptionGradient.End = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
    Me.XpPanel1.CaptionGradient.Start = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(148, Byte), Integer))
    Me.XpPanel1.CaptionGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
    Me.XpPanel1.CaptionUnderline = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.XpPanel1.Controls.Add(Me.TableLayoutPanel12)
    Me.XpPanel1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
    Me.XpPanel1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.XpPanel1.HorzAlignment = System.Drawing.StringAlignment.Near
    Me.XpPanel1.ImageItems.ImageSet = Nothing
    Me.XpPanel1.Location = New System.Drawing.Point(15, 356)
    Me.XpPanel1.Name = "XpPanel1"
    Me.XpPanel1.PanelGradient.End = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.XpPanel1.PanelGradient.Start = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.XpPanel1.PanelGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
    Me.XpPanel1.Size = New System.Drawing.Size(257, 174)
    Me.XpPanel1.TabIndex = 30
    Me.XpPanel1.TextColors.Foreground = System.Drawing.Color.White
    Me.XpPanel1.TextHighlightColors.Foreground = System.Drawing.Color.White
    Me.XpPanel1.VertAlignment = System.Drawing.StringAlignment.Center
    Me.XpPanel1.XPPanelStyle = UIComponents.XPPanelStyle.OfficeXP
    '
    'TableLayoutPanel12
    '
    Me.TableLayoutPanel12.AutoScroll = True
    Me.TableLayoutPanel12.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
    Me.TableLayoutPanel12.ColumnCount = 2
    Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.77215!))
    Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.22785!))
    Me.TableLayoutPanel12.Controls.Add(Me.txt_modelnoPGM, 1, 0)
    Me.TableLayoutPanel12.Controls.Add(Me.txt_inttempPGM, 1, 4)
    Me.TableLayoutPanel12.Controls.Add(Me.Label31, 0, 0)
    Me.TableLayoutPanel12.Controls.Add(Me.Label42, 0, 1)
    Me.TableLayoutPanel12.Controls.Add(Me.txt_basicrangePGM, 1, 1)
    Me.TableLayoutPanel12.Controls.Add(Me.txt_swverPGM, 1, 3)
    Me.TableLayoutPanel12.Controls.Add(Me.Label49, 0, 2)
    Me.TableLayoutPanel12.Controls.Add(Me.txt_srnoPGM, 1, 2)
    Me.TableLayoutPanel12.Controls.Add(Me.Label51, 0, 3)
    Me.TableLayoutPanel12.Controls.Add(Me.Label52, 0, 4)
    Me.TableLayoutPanel12.Cursor = System.Windows.Forms.Cursors.Arrow
    Me.TableLayoutPanel12.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
    Me.TableLayoutPanel12.Location = New System.Drawing.Point(12, 38)
    Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
    Me.TableLayoutPanel12.RowCount = 5
    Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
    Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
    Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
    Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
    Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
    Me.TableLayoutPanel12.Size = New System.Drawing.Size(238, 124)
    Me.TableLayoutPanel12.TabIndex = 7
    '
    'txt_modelnoPGM
    '
    Me.txt_modelnoPGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.txt_modelnoPGM.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txt_modelnoPGM.Enabled = False
    Me.txt_modelnoPGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_modelnoPGM.ForeColor = System.Drawing.Color.Black
    Me.txt_modelnoPGM.Location = New System.Drawing.Point(103, 4)
    Me.txt_modelnoPGM.Multiline = True
    Me.txt_modelnoPGM.Name = "txt_modelnoPGM"
    Me.txt_modelnoPGM.Size = New System.Drawing.Size(113, 17)
    Me.txt_modelnoPGM.TabIndex = 122
    '
    'txt_inttempPGM
    '
    Me.txt_inttempPGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.txt_inttempPGM.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txt_inttempPGM.Dock = System.Windows.Forms.DockStyle.Fill
    Me.txt_inttempPGM.Enabled = False
    Me.txt_inttempPGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_inttempPGM.ForeColor = System.Drawing.Color.Black
    Me.txt_inttempPGM.Location = New System.Drawing.Point(103, 100)
    Me.txt_inttempPGM.Multiline = True
    Me.txt_inttempPGM.Name = "txt_inttempPGM"
    Me.txt_inttempPGM.Size = New System.Drawing.Size(131, 20)
    Me.txt_inttempPGM.TabIndex = 121
    '
    'Label31
    '
    Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label31.AutoSize = True
    Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label31.Location = New System.Drawing.Point(4, 4)
    Me.Label31.Name = "Label31"
    Me.Label31.Size = New System.Drawing.Size(92, 16)
    Me.Label31.TabIndex = 108
    Me.Label31.Text = "Model"
    Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label42
    '
    Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label42.AutoSize = True
    Me.Label42.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label42.Location = New System.Drawing.Point(4, 28)
    Me.Label42.Name = "Label42"
    Me.Label42.Size = New System.Drawing.Size(92, 16)
    Me.Label42.TabIndex = 1
    Me.Label42.Text = "Basic range"
    Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txt_basicrangePGM
    '
    Me.txt_basicrangePGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.txt_basicrangePGM.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txt_basicrangePGM.Enabled = False
    Me.txt_basicrangePGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_basicrangePGM.ForeColor = System.Drawing.Color.Black
    Me.txt_basicrangePGM.Location = New System.Drawing.Point(103, 28)
    Me.txt_basicrangePGM.Multiline = True
    Me.txt_basicrangePGM.Name = "txt_basicrangePGM"
    Me.txt_basicrangePGM.Size = New System.Drawing.Size(113, 17)
    Me.txt_basicrangePGM.TabIndex = 117
    '
    'txt_swverPGM
    '
    Me.txt_swverPGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.txt_swverPGM.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txt_swverPGM.Enabled = False
    Me.txt_swverPGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_swverPGM.ForeColor = System.Drawing.Color.Black
    Me.txt_swverPGM.Location = New System.Drawing.Point(103, 76)
    Me.txt_swverPGM.Multiline = True
    Me.txt_swverPGM.Name = "txt_swverPGM"
    Me.txt_swverPGM.Size = New System.Drawing.Size(113, 17)
    Me.txt_swverPGM.TabIndex = 119
    '
    'Label49
    '
    Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label49.AutoSize = True
    Me.Label49.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label49.Location = New System.Drawing.Point(4, 52)
    Me.Label49.Name = "Label49"
    Me.Label49.Size = New System.Drawing.Size(92, 16)
    Me.Label49.TabIndex = 5
    Me.Label49.Text = "Serial number"
    Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txt_srnoPGM
    '
    Me.txt_srnoPGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.txt_srnoPGM.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txt_srnoPGM.Enabled = False
    Me.txt_srnoPGM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_srnoPGM.ForeColor = System.Drawing.Color.Black
    Me.txt_srnoPGM.Location = New System.Drawing.Point(103, 52)
    Me.txt_srnoPGM.Multiline = True
    Me.txt_srnoPGM.Name = "txt_srnoPGM"
    Me.txt_srnoPGM.Size = New System.Drawing.Size(113, 17)
    Me.txt_srnoPGM.TabIndex = 118
    '
    'Label51
    '
    Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label51.AutoSize = True
    Me.Label51.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label51.Location = New System.Drawing.Point(4, 76)
    Me.Label51.Name = "Label51"
    Me.Label51.Size = New System.Drawing.Size(92, 16)
    Me.Label51.TabIndex = 6
    Me.Label51.Text = "FW Version"
    Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label52
    '
    Me.Label52.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label52.Location = New System.Drawing.Point(4, 97)
    Me.Label52.Name = "Label52"
    Me.Label52.Size = New System.Drawing.Size(92, 18)
    Me.Label52.TabIndex = 114
    Me.Label52.Text = "Internal Temp"
    '
    'rd3
    '
    Me.rd3.AutoSize = True
    Me.rd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.rd3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rd3.Location = New System.Drawing.Point(16, 286)
    Me.rd3.Name = "rd3"
    Me.rd3.Size = New System.Drawing.Size(225, 36)
    Me.rd3.TabIndex = 8
    Me.rd3.TabStop = True
    Me.rd3.Text = "Peak Temperature  Hold Between  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pressing and Releasing Button"
    Me.rd3.UseVisualStyleBackColor = True
    '
    'rd2
    '
    Me.rd2.AutoSize = True
    Me.rd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.rd2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rd2.Location = New System.Drawing.Point(16, 244)
    Me.rd2.Name = "rd2"
    Me.rd2.Size = New System.Drawing.Size(248, 20)
    Me.rd2.TabIndex = 7
    Me.rd2.TabStop = True
    Me.rd2.Text = "Temperature Hold On Releasing Button"
    Me.rd2.UseVisualStyleBackColor = True
    '
    'rd1
    '
    Me.rd1.AutoSize = True
    Me.rd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.rd1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rd1.Location = New System.Drawing.Point(16, 206)
    Me.rd1.Name = "rd1"
    Me.rd1.Size = New System.Drawing.Size(241, 20)
    Me.rd1.TabIndex = 6
    Me.rd1.TabStop = True
    Me.rd1.Text = "Temperature Hold On Pressing Button"
    Me.rd1.UseVisualStyleBackColor = True
    '
    'TableLayoutPanelPGM
    '
    Me.TableLayoutPanelPGM.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
    Me.TableLayoutPanelPGM.ColumnCount = 2
    Me.TableLayoutPanelPGM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.0!))
    Me.TableLayoutPanelPGM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.0!))
    Me.TableLayoutPanelPGM.Controls.Add(Me.cmbHoldTime, 1, 4)
    Me.TableLayoutPanelPGM.Controls.Add(Me.cmbOffTime, 1, 3)
    Me.TableLayoutPanelPGM.Controls.Add(Me.lblAutoOFF, 0, 3)
    Me.TableLayoutPanelPGM.Controls.Add(Me.cmb_ResponseTime1PGM, 1, 1)
    Me.TableLayoutPanelPGM.Controls.Add(Me.txt_emissPGM, 1, 0)
    Me.TableLayoutPanelPGM.Controls.Add(Me.Label45, 0, 0)
    Me.TableLayoutPanelPGM.Controls.Add(Me.Label47, 0, 1)
    Me.TableLayoutPanelPGM.Controls.Add(Me.Label48, 0, 2)
    Me.TableLayoutPanelPGM.Controls.Add(Me.cmbUnitPGM, 1, 2)
    Me.TableLayoutPanelPGM.Controls.Add(Me.lblTempHoldTime, 0, 4)
    Me.TableLayoutPanelPGM.Cursor = System.Windows.Forms.Cursors.Arrow
    Me.TableLayoutPanelPGM.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TableLayoutPanelPGM.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
    Me.TableLayoutPanelPGM.Location = New System.Drawing.Point(10, 38)
    Me.TableLayoutPanelPGM.Name = "TableLayoutPanelPGM"
    Me.TableLayoutPanelPGM.RowCount = 5
    Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
    Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
    Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
    Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
    Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
    Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanelPGM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanelPGM.Size = New System.Drawing.Size(280, 146)
    Me.TableLayoutPanelPGM.TabIndex = 2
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
    Me.cmbHoldTime.Location = New System.Drawing.Point(173, 115)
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
    Me.cmbOffTime.Location = New System.Drawing.Point(173, 82)
    Me.cmbOffTime.Margin = New System.Windows.Forms.Padding(0)
    Me.cmbOffTime.Name = "cmbOffTime"
    Me.cmbOffTime.Size = New System.Drawing.Size(106, 24)
    Me.cmbOffTime.TabIndex = 123
    Me.cmbOffTime.Visible = False
    '
    'lblAutoOFF
    '
    Me.lblAutoOFF.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblAutoOFF.Location = New System.Drawing.Point(4, 82)
    Me.lblAutoOFF.Name = "lblAutoOFF"
    Me.lblAutoOFF.Size = New System.Drawing.Size(161, 32)
    Me.lblAutoOFF.TabIndex = 121
    Me.lblAutoOFF.Text = "Auto Off Timings(Minutes)"
    Me.lblAutoOFF.Visible = False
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
    'Label45
    '
    Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label45.AutoSize = True
    Me.Label45.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label45.Location = New System.Drawing.Point(4, 6)
    Me.Label45.Name = "Label45"
    Me.Label45.Size = New System.Drawing.Size(165, 16)
    Me.Label45.TabIndex = 1
    Me.Label45.Text = "Emissivity"
    Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label47
    '
    Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label47.AutoSize = True
    Me.Label47.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label47.Location = New System.Drawing.Point(4, 33)
    Me.Label47.Name = "Label47"
    Me.Label47.Size = New System.Drawing.Size(165, 16)
    Me.Label47.TabIndex = 3
    Me.Label47.Text = "Response time"
    Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label48
    '
    Me.Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label48.AutoSize = True
    Me.Label48.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label48.Location = New System.Drawing.Point(4, 60)
    Me.Label48.Name = "Label48"
    Me.Label48.Size = New System.Drawing.Size(165, 16)
    Me.Label48.TabIndex = 97
    Me.Label48.Text = "Unit"
    Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
    'lblTempHoldTime
    '
    Me.lblTempHoldTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTempHoldTime.Location = New System.Drawing.Point(4, 115)
    Me.lblTempHoldTime.Name = "lblTempHoldTime"
    Me.lblTempHoldTime.Size = New System.Drawing.Size(165, 29)
    Me.lblTempHoldTime.TabIndex = 122
    Me.lblTempHoldTime.Text = "Temp Hold Time (Seconds)"
    Me.lblTempHoldTime.Visible = False
    '
    'Panel2
    '
    Me.Panel2.Location = New System.Drawing.Point(14, 192)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(271, 147)
    Me.Panel2.TabIndex = 31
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
    InitializeComponentPart2()
    InitializeComponentPart3()
    InitializeComponentPart4()
    InitializeComponentPart5()
    InitializeComponentPart6()
    End Sub

End Class
