' Declares the fields of a Windows Forms window: designer-created controls and components, each
' held in a Friend WithEvents field, followed by the form's own working state. WithEvents lets
' event handlers bind to these controls through Handles clauses. Assigning a new instance to one
' of these fields unhooks the handlers from the old object and hooks them to the new one. The
' working state mixes background workers, timers and threads with ZedGraph panes and point lists,
' ArrayList and Object-array caches, command strings and Public Boolean flags that other classes
' can set. No field has an initializer, so every reference field starts as Nothing and every
' Boolean as False until some code assigns it.
Imports System
Imports System.IO
Imports System.Array
Imports System.Threading
Imports System.Media
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.IO.Ports
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class allInPrireToNew
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' DoWork runs on a thread-pool thread. ProgressChanged and RunWorkerCompleted are raised on
    ''' the thread that called RunWorkerAsync when that is the UI thread, so control updates belong
    ''' in those two events. Calling RunWorkerAsync while IsBusy is True throws
    ''' InvalidOperationException. The same rules hold for BW_Graph, BW_ExportExcel, BW1 and the PGM
    ''' and P450 workers.
    ''' </summary>
    Friend WithEvents BW As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread through the message loop, so a Tick
    ''' handler never overlaps another UI event handler. A long handler delays both the next Tick
    ''' and repainting. Interval is in milliseconds, and nothing fires until Enabled is True or
    ''' Start is called.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    ''' <summary>
    ''' FileName holds a usable path only after the user confirms the dialog, so read it only when
    ''' ShowDialog returns DialogResult.OK. Cancel leaves the previous value in place. The same
    ''' applies to SaveFileDialog2 and all the OpenFileDialog fields.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BW_Graph As System.ComponentModel.BackgroundWorker
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BW_ExportExcel As System.ComponentModel.BackgroundWorker
    Friend WithEvents BW1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents GroupBoxPGM As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' XPPanel and XPPanelGroup come from the UIComponents namespace. Like the standard controls,
    ''' they are Friend WithEvents, so any code in the same assembly can reach them and Handles
    ''' clauses can bind their events.
    ''' </summary>
    Friend WithEvents XpPanel2 As UIComponents.XPPanel
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents XpPanel3 As UIComponents.XPPanel
    Friend WithEvents TabControlPGM As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' In Details view, each ListViewItem's SubItems map to columns by position: SubItems(0) is the
    ''' item text under the first column, SubItems(1) goes under the second, and so on. An item with
    ''' three subitems under five columns leaves the last two cells blank.
    ''' </summary>
    Friend WithEvents ListViewPGM As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A ZedGraphControl exposes its first pane through GraphPane. Added points or changed axis
    ''' settings appear only after AxisChange recomputes the scales and Invalidate or Refresh
    ''' repaints the control.
    ''' </summary>
    Friend WithEvents zedgraphPGM As ZedGraph.ZedGraphControl
    Friend WithEvents lvPGM As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents btnLoadeventsPGM As System.Windows.Forms.Button
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents lblNofEvents As System.Windows.Forms.Label
    Friend WithEvents btnSaveEventsPGm As System.Windows.Forms.Button
    Friend WithEvents btnClearMemPGM As System.Windows.Forms.Button
    Friend WithEvents btnRetriveEventPGM As System.Windows.Forms.Button
    ''' <summary>
    ''' Value must stay between Minimum and Maximum, which default to 0 and 100; assigning 101
    ''' throws ArgumentOutOfRangeException. Counts therefore need scaling first: 37 of 50 items
    ''' gives 37 * 100 \ 50 = 74.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxPortable As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanelp450 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' A NumericUpDown keeps Value as a Decimal between Minimum and Maximum. Setting Value outside
    ''' that range throws ArgumentOutOfRangeException rather than clamping, so an outside number has
    ''' to be checked before assignment. The same holds for txt_emiss, txt_emissAnalog and
    ''' txt_SwitchOffLevel.
    ''' </summary>
    Friend WithEvents txt_emissP450 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblemissivityp450 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    ''' <summary>
    ''' With nothing selected, SelectedIndex is -1 and SelectedItem is Nothing, so
    ''' SelectedItem.ToString() then throws NullReferenceException. Setting SelectedIndex outside -1
    ''' to Items.Count - 1 throws ArgumentOutOfRangeException; this applies to every combo box here.
    ''' </summary>
    Friend WithEvents cmbUnitP450 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_tCL1P450 As System.Windows.Forms.ComboBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txt_modelnoP450 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txt_basicrangeP450 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txt_srnoP450 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txt_swverP450 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txt_inttempP450 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Radio buttons in the same parent container clear one another when AutoCheck is True, so at
    ''' most one per container is Checked. CheckedChanged fires for both the button being cleared
    ''' and the one being set, so one click raises two events.
    ''' </summary>
    Friend WithEvents rdBack As System.Windows.Forms.RadioButton
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents rdSaveEvents As System.Windows.Forms.RadioButton
    Friend WithEvents rdShowData As System.Windows.Forms.RadioButton
    Friend WithEvents rdShowGraph As System.Windows.Forms.RadioButton
    Friend WithEvents XpPanel1P450 As UIComponents.XPPanel
    Friend WithEvents TabControlP450 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents ListViewRecordP450 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents zgRecordAllP450 As ZedGraph.ZedGraphControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    ''' <summary>
    ''' Cells are addressed as Rows(r).Cells(c). While AllowUserToAddRows is True, the last row is
    ''' the new-row placeholder, so three data rows give Rows.Count = 4.
    ''' </summary>
    Friend WithEvents dgv1P450 As System.Windows.Forms.DataGridView
    Friend WithEvents dgv2P450 As System.Windows.Forms.DataGridView
    Friend WithEvents zg_recordviewP450 As ZedGraph.ZedGraphControl
    Friend WithEvents lblEventsP450 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents rdSaveallEvents As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents rdShowEvents As System.Windows.Forms.RadioButton
    Friend WithEvents rdClearMem As System.Windows.Forms.RadioButton
    Friend WithEvents XPPanel_MainGroupP450 As UIComponents.XPPanelGroup
    Friend WithEvents XpPanel4 As UIComponents.XPPanel
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents rdClose As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents rdLoadEvents As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents XpPanel7 As UIComponents.XPPanel
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents ListView5 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Timer1PGM and Timer1P450 follow the same UI-thread Tick rules as Timer1.
    ''' </summary>
    Friend WithEvents Timer1PGM As System.Windows.Forms.Timer
    Friend WithEvents BWPGM As System.ComponentModel.BackgroundWorker
    Friend WithEvents BW1PGM As System.ComponentModel.BackgroundWorker
    Friend WithEvents BW1P450 As System.ComponentModel.BackgroundWorker
    Friend WithEvents OpenFileDialog1PGM As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer1P450 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1P450 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BWP450 As System.ComponentModel.BackgroundWorker
    Friend WithEvents StatusStrip2 As System.Windows.Forms.StatusStrip
    Friend WithEvents groupBoxPrireto As System.Windows.Forms.GroupBox
    Friend WithEvents XpPanel7_OnlineTrend As UIComponents.XPPanel
    Friend WithEvents cmbPicker3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TxtRSBT As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents cmb_tCL1 As System.Windows.Forms.ComboBox
    Friend WithEvents XpPanel2_GenPara As UIComponents.XPPanel
    Friend WithEvents txt_emissAnalog As System.Windows.Forms.NumericUpDown
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents cmb_analog As System.Windows.Forms.ComboBox
    Friend WithEvents txt_emiss As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblemissivity As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_CalEmiss As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txt_TA_Max As System.Windows.Forms.TextBox
    Friend WithEvents txt_TA_Min As System.Windows.Forms.TextBox
    Friend WithEvents txt_SwitchOffLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbSensorType As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_ResponseTime As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_comm_mode As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rdAnalogEM As System.Windows.Forms.RadioButton
    Friend WithEvents rdSWEmis As System.Windows.Forms.RadioButton
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmbBox_OfflineData As System.Windows.Forms.ComboBox
    Friend WithEvents btn_close_recordview As System.Windows.Forms.Button
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents cmbDeviceList As System.Windows.Forms.ComboBox
    Friend WithEvents XpPanel3_Picker As UIComponents.XPPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txt_PDelayNo As System.Windows.Forms.TextBox
    Friend WithEvents txt_PAvgNo As System.Windows.Forms.TextBox
    Friend WithEvents cmb_PickerTypes As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_PickerOnOff As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmb_PickerHolder As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_PTotSamples As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents cmbSensorTypeP450 As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents XpPanel6 As UIComponents.XPPanel
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents cmbAdd1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents cmbPortNames As System.Windows.Forms.ComboBox
    Friend WithEvents btnConnectNew As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' ToolStrip items are components, not controls, so they never appear in a Controls collection
    ''' and are reached through their owning ToolStrip's Items. Setting Enabled on them works the
    ''' same way as on a button.
    ''' </summary>
    Friend WithEvents btn_Connect As System.Windows.Forms.ToolStripButton
    Friend WithEvents XpPanelGroup1 As UIComponents.XPPanelGroup
    Friend WithEvents XpPanel5 As UIComponents.XPPanel
    Friend WithEvents lblTemperature As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TxtMatchTemp As System.Windows.Forms.TextBox
    Friend WithEvents BtnCalculateEmiss As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btn_disconnect As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Fields declared with Dim at class level are Private. Those marked Public can be read and
    ''' replaced by any code holding a reference to the form. Each String here starts as Nothing and
    ''' each number as 0.
    ''' </summary>
    Dim OfflineUnit As String
    Dim Ctl_AddMode As Int32
    Dim Value_SetMode As Int32
    ''' <summary>
    ''' The Public Flag_Write_ Booleans are plain fields with no accessor around them, so any holder
    ''' of the form can set them. Each starts as False.
    ''' </summary>
    Public Flag_Write_SwitchOffLevel As Boolean
    Public Flag_Write_Emissivity As Boolean
    Public Flag_Write_AutoOffTime As Boolean
    Dim pyrorange1 As String
    Dim pyrorange2 As String
    Dim pyrorange3 As String
    Private RecordFileHeading_Dev1 As String
    Private RecordFileHeading_Dev2 As String
    Private RecordFileHeading_Dev3 As String
    Dim Flag_SetScaleToDefault As Boolean
    Dim AnalogControlPreviousValue As String
    Dim CommModeControlPreviousValue As String
    Dim FlagOldPyrometer As Boolean
    Dim ApplicationPath As String
    Dim EL50 As String
    Dim EL501 As String
    Dim EL502 As String
    Dim Zg1_GraphYTile_C As String
    Dim Offline_GraphYTile_C As String
    Dim Zg1_GraphYTile_F As String
    Dim Offline_GraphYTile_F As String
    Dim A150EM As String
    Dim A250EM As String
    Dim A450EM As String
    Dim AL514EM As String
    Public Flag_Write_TempHoldTime As Boolean
    Dim TimeCounter_HeadTemp As Double
    ''' <summary>
    ''' Array fields declared with empty parentheses stay Nothing until an array is assigned or
    ''' ReDim runs. Reading Length or any element before then throws NullReferenceException.
    ''' </summary>
    Dim SplitName() As String
    Dim FlagWorkCompleted As Boolean
    Dim cmd_ReadSegment30 As String
    Dim cmd_seg_2_09 As String
    Dim cmd_seg_03_06 As String
    ''' <summary>
    ''' DateTime is a value type, so an unassigned field holds DateTime.MinValue rather than
    ''' Nothing. In VB, comparing it with Nothing tests for exactly that value.
    ''' </summary>
    Dim currdatetime As System.DateTime
    Dim currdatetime_dev2 As System.DateTime
    ''' <summary>
    ''' Tables(name) on a DataSet returns Nothing when no table has that name, instead of throwing.
    ''' A lookup by name therefore needs a Nothing check before use.
    ''' </summary>
    Dim Ds As System.Data.DataSet
    Dim Filename As String
    Dim tablename As String
    ''' <summary>
    ''' An ArrayList stores Object, so a Double is boxed on Add and needs a conversion such as CDbl
    ''' when read back. Every ArrayList field here stays Nothing until a New ArrayList is assigned.
    ''' </summary>
    Dim autoOffTime_Array As ArrayList
    Dim tempHoldTime_Array As ArrayList
    ''' <summary>
    ''' The queue is first-in, first-out, and Dequeue on an empty queue throws
    ''' InvalidOperationException. Queue(Of T) does no locking of its own, so threads that share it
    ''' need one common lock around both Enqueue and Dequeue.
    ''' </summary>
    Dim Offline_que As Queue(Of String)
    ''' <summary>
    ''' A Thread object can be started only once; a second Start throws ThreadStateException, so
    ''' each run needs a new Thread. A thread whose IsBackground is False keeps the process alive
    ''' after the form closes.
    ''' </summary>
    Dim download_offline_thread As System.Threading.Thread
    Dim process_thread As System.Threading.Thread
    ''' <summary>
    ''' With no As clause, a field is typed Object, and with Option Strict Off its members are
    ''' resolved at run time. Read_lambda1_TwoColor, Read_lambda2_TwoColor, firstTimeDevConnected,
    ''' myLock, mylock1 and BlockName are typed the same way.
    ''' </summary>
    Dim basicRangeMin
    Dim OffLineFile As String
    Dim TotalDevices As Integer
    Dim TotalDevicesName As ArrayList
    ''' <summary>
    ''' ArrayList is a reference type, so a Public list handed to another class is shared rather
    ''' than duplicated. An Add or Clear through any holder is seen by every other holder.
    ''' </summary>
    Public FullRowArray As ArrayList
    Public FullRowArrayPGM As ArrayList
    Public FullRowArrayP450 As ArrayList
    Public FullRowArrayAllP450 As ArrayList
    Dim Dev1_Temp_Array As ArrayList
    Dim Dev1_Time_Array As ArrayList
    Dim Dev1_Emiss_Array As ArrayList
    Dim Dev2_Temp_Array As ArrayList
    Dim Dev2_Time_Array As ArrayList
    Dim Dev2_Emiss_Array As ArrayList
    Dim ChMin_Array As ArrayList
    Dim ChMax_Array As ArrayList

    ''' <summary>
    ''' List(Of Double) stores its values unboxed, so no conversion is needed on read. Like the
    ''' ArrayList fields, it is Nothing until constructed.
    ''' </summary>
    Dim measures As List(Of Double)
    Dim cmd_seg_2_07 As String
    Dim cmd_seg_2_08 As String
    ''' <summary>
    ''' SoundPlayer.Play returns immediately and plays on another thread, while PlaySync blocks the
    ''' caller until the sound ends. A missing or invalid wave source raises an exception when the
    ''' sound is loaded or played.
    ''' </summary>
    Dim myPlayer As SoundPlayer
    Dim NoOfEvents_Array As ArrayList
    Dim cmd_ReadSegment31 As String
    Dim cmd_ReadSegment_NewPickPicker As String
    Dim cmd_ReadPicker As String
    Dim Read_labda_1 As String
    Dim Read_FirstBright As String
    Dim Read_SecondBright As String
    Dim Read_lambda1_TwoColor
    Dim Read_lambda2_TwoColor
    Dim ColorFlag As Int32
    Dim Two_SigleColor As Int32
    Dim lmbd1 As String
    Dim lmbd2 As String
    Dim lmbd3 As String
    Public Flag_Write_DecayRate As Boolean
    Public Flag_Write_DelayTime As Boolean
    Public Flag_Write_RSBT As Boolean
    Public Flag_Write_Picker3 As Boolean
    Public Flag_Write_Picker1 As Boolean
    Public Flag_Write_SwitchPressRel As Boolean
    Dim Decay_Rate As ArrayList
    Dim Delay_Time As ArrayList
    Dim RSBT_Arry As ArrayList
    Dim PickPicker_Array As ArrayList
    Dim FB_Array As ArrayList
    Dim SB_Array As ArrayList
    Dim lambda1_Array As ArrayList
    Dim lambda2_Array As ArrayList
    Dim lambda1_Array_Single As ArrayList
    Dim FlagOver As Boolean
    Dim NoOfDev As Integer
    Dim t As System.Threading.Thread
    Dim DevIndx As Integer
    Dim DevIndx1 As Integer
    Public PrintChNo1 As String
    Public CurrentDevName As String

    Public Flag_Process As Boolean
    Public FlagStopProcess As Boolean
    Public ButtonMode As Int32
    Public flag_RecordEmissivity As Boolean
    Public Flag_Read As Boolean
    Public Flag_Write_Response As Boolean
    Public Flag_Write_tCL As Boolean
    Public Flag_Write_TAMin As Boolean
    Public Flag_Write_TAMax As Boolean
    Public Flag_Write_SensorType As Boolean
    Public Flag_Write_tCL_on_off As Boolean
    Public Flag_Write_WD As Boolean
    Public Flag_Write_SensorTypep450 As Boolean
    Public Flag_Write_Min_Bright As Boolean
    Public Flag_Write_Unit As Boolean
    Public Flag_Write_Sigma As Boolean
    Public Flag_Write_MovAvg As Boolean
    Public Flag_Write_DeviceName As Boolean
    Public Flag_Write_AnalogRange As Boolean
    Public flag_Write_CommMode As Boolean
    Public Flag_Show_Graph As Boolean
    Public FlagCloseEventFire As Boolean
    ''' <summary>
    ''' Int32 tops out at 2,147,483,647. With VB's default overflow checking, adding 1 to it throws
    ''' OverflowException, whereas TotRecords and LastCnt, as Long, hold 2,147,483,648 and far
    ''' beyond.
    ''' </summary>
    Public DataLogLimit As Int32
    Public flag_Write_EmmiMode As Boolean
    Public TotRecords As Long


    ''' <summary>
    ''' These five Public ArrayLists and the LogTime_Dev strings beside them can be replaced by
    ''' other classes. Code reading them should allow for Nothing until they are assigned.
    ''' </summary>
    Public GlobalTemperature_Array_Dev1 As ArrayList
    Public GlobalTemperature_Array_Dev2 As ArrayList
    Public GlobalTemperature_Array_Dev3 As ArrayList
    Public GlobalTemperature_Array_Dev4 As ArrayList
    Public GlobalTemperature_Array_Dev5 As ArrayList
    Public LogTime_Dev1 As String
    Public LogTime_Dev2 As String
    Public LogTime_Dev3 As String
    Public LogTime_Dev4 As String
    Public LogTime_Dev5 As String
    Public FileName1 As String
    Public FileName2 As String
    Public FileName3 As String
    Public PrintChNo2 As String
    Public PrintChNo3 As String

    ''' <summary>
    ''' PointPairList and RollingPointPairList both implement IPointListEdit, which adds Add(x, y)
    ''' and RemoveAt. A RollingPointPairList of capacity 3 given four points keeps only the last
    ''' three, overwriting the oldest.
    ''' </summary>
    Dim list1 As ZedGraph.IPointListEdit
    Dim list2 As ZedGraph.IPointListEdit
    Dim list3 As ZedGraph.IPointListEdit
    Dim list4 As ZedGraph.IPointListEdit
    Dim list5 As ZedGraph.IPointListEdit
    Dim list6 As ZedGraph.IPointListEdit
    Dim list7 As ZedGraph.IPointListEdit
    Dim list8 As ZedGraph.IPointListEdit
    Dim list9 As ZedGraph.IPointListEdit
    Dim strfilepath As String
    Dim resizing As Boolean
    ''' <summary>
    ''' In a TableLayoutPanel, rows with SizeType.Percent split the leftover space in proportion to
    ''' their Height. Rows of 30 and 70 sharing 200 spare pixels get 60 and 140.
    ''' </summary>
    Dim rowStyles As TableLayoutRowStyleCollection
    Dim columnStyles As TableLayoutColumnStyleCollection
    Dim myPaneAll As ZedGraph.GraphPane
    Dim OfflinePaneAll As ZedGraph.GraphPane
    Dim readTempArray As ArrayList
    Dim readTempArrayGraph As ArrayList
    ''' <summary>
    ''' A ToolTip attaches text to a control through SetToolTip(control, text). One ToolTip can
    ''' serve many controls, each with its own text.
    ''' </summary>
    Dim ToolTip1 As System.Windows.Forms.ToolTip
    Dim ToolTip2 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' GraphPane.AddCurve returns a LineItem. Its Points property is typed IPointList, so appending
    ''' points requires a cast to IPointListEdit, and the cast fails if the curve was built on a
    ''' read-only list.
    ''' </summary>
    Dim curve As ZedGraph.LineItem
    Dim list As ZedGraph.IPointListEdit
    Dim tickStart As Integer
    Dim Now1 As DateTime
    Dim timestamp As Double
    ''' <summary>
    ''' Despite its name, this field is a DateTime, a point in time, not a TimeSpan duration.
    ''' </summary>
    Dim timespan As DateTime
    Dim userDefMinute As Integer
    Dim stritem As String
    Dim testfile As String
    Dim WriteSucessful As Boolean
    Dim RecdValWoHex As Boolean
    Dim ReadSixByte As Boolean
    Dim ReadTenBytes As Boolean
    Dim Read_from As String
    Dim noofitems As Integer
    Dim start As Integer
    Dim INCRT As Integer
    ''' <summary>
    ''' VB names are case-insensitive, so inside this class str refers to this String field rather
    ''' than the Microsoft.VisualBasic Str function. Str(x) written here indexes the field's
    ''' characters instead of converting a number.
    ''' </summary>
    Dim str As String
    Dim str1 As String
    Dim str2 As String

    Dim strcmd As String
    Dim strRecdValue As String
    Dim strcal As String
    Dim StatusbarArray() As Object
    Dim SrNoArray() As Object
    Dim MsgMode As Int32
    Dim ToolStripComboMode As Int32
    Dim errorscodes() As String
    Dim portexcp() As String
    Dim Statuscodes() As String
    Dim PyroTemp As String
    Dim PyroTemp1 As String
    Dim PyroHeadTemp As String
    Dim PyroInternalTemp As String
    Dim mode As Int32
    ''' <summary>
    ''' Each element of these Object arrays can hold anything. A control or number stored in one
    ''' must be cast back with CType or DirectCast, or is otherwise used through late binding.
    ''' </summary>
    Dim FBghtArray() As Object
    Dim SBghtArray() As Object
    Dim IntTempArray() As Object
    Dim Objectarrays() As Object
    Dim DevList_Arrays() As Object
    Dim Temp_ObjArray() As Object
    Dim AnalogArray() As Object
    Dim T_Min_MaxArray() As Object
    Dim TA_MinArray() As Object
    Dim TA_MaxArray() As Object
    Dim TBr_MinArray() As Object
    Dim TauArray() As Object
    Dim SigmaArray() As Object
    Dim AllowedDiffArray() As Object
    Dim LineAddArray() As Object
    Dim UnitArray() As Object
    Dim MovAvgArray() As Object
    Dim BBDedArray() As Object
    Dim ClrFlagArray() As Object

    ''' <summary>
    ''' The tCL arrays follow the same Object-array rules: Nothing until allocated, and elements
    ''' need casting on read.
    ''' </summary>
    Dim tCLArray() As Object
    Dim tCLArray1() As Object
    Dim tCLArray2() As Object
    Dim tCLArray3() As Object
    Dim tCLArray4() As Object
    Dim tCLArray5() As Object
    Dim tCLArray6() As Object
    Dim tCLOnOffArray() As Object

    Dim PeakArray() As Object
    Dim PTotSamplesArray() As Object
    Dim PAvgNoArray() As Object

    Dim PDelayNoArray() As Object
    Dim PSTypeArray() As Object
    Dim PHoldValueArray() As Object

    Dim EmissArray() As Object
    Dim EmissAArray() As Object
    Dim EmissSlopeArray() As Object
    Dim CalEmissArray() As Object
    Dim lblEmissArray() As Object

    Dim Lamda1Array() As Object
    Dim Lamda2Array() As Object
    Dim Coeff1Array() As Object
    Dim Coeff2Array() As Object

    Dim ModelArray() As Object
    Dim DevNameArray() As Object
    Dim WDArray() As Object
    Dim WDArray2() As Object
    Dim SpotSizeArray() As Object
    Dim SpotSizeArray2() As Object


    Dim ApartureArray() As Object
    Dim SplitData_apart_spot() As String
    Dim LaserArray() As Object
    Dim OutputArray1() As Object
    Dim CommTypeArray() As Object
    Dim SWVerArray() As Object
    Dim SensTypeArray() As Object
    Dim SerialNoArray() As Object
    Dim SensorTypeSwitch As ArrayList

    ''' <summary>
    ''' When an axis uses AxisType.Date, X values are counted in days, so one second is 1 / 86400,
    ''' about 0.0000116 of a unit. Points must be added in that scale for the time labels to read
    ''' correctly.
    ''' </summary>
    Dim myPane As ZedGraph.GraphPane
    Dim OfflinePane As ZedGraph.GraphPane
    Dim myPanePGM As ZedGraph.GraphPane
    Dim OfflinePanePGM As ZedGraph.GraphPane
    Dim myPanePortable As ZedGraph.GraphPane
    Dim OfflinePanePortable As ZedGraph.GraphPane
    ''' <summary>
    ''' If these color numbers feed Color.FromArgb(r, g, b), each must lie between 0 and 255; 256
    ''' makes the call throw ArgumentException.
    ''' </summary>
    Dim color1() As Integer
    Dim color2() As Integer
    Dim color3() As Integer
    Dim color4() As Integer
    Dim FirstClr1 As Integer
    Dim FirstClr2 As Integer
    Dim FirstClr3 As Integer
    Dim SecondClr1 As Integer
    Dim SecondClr2 As Integer
    Dim SecondClr3 As Integer
    Dim ThirdClr1 As Integer
    Dim ThirdClr2 As Integer
    Dim ThirdClr3 As Integer
    Dim startIndex As Integer
    Dim PortExpCd As Integer
    Dim PortExpCd_1 As String
    Dim PortExpCd_2 As String
    Dim PortExpCd_3 As String
    Dim PortExpCd_4 As String
    Dim MsgLowEnergy As String
    Dim MsgErr As String
    Dim keepLoopAlive As Boolean
    Dim DeviceAdd As String
    Dim Add As String
    Dim SerialNo As String
    Dim SType As String
    Dim Flag_Already_Connected As Boolean
    Dim Dev_Connected As Boolean
    Dim Dev1_Connected As Boolean
    Dim Dev2_Connected As Boolean
    Dim Dev3_Connected As Boolean
    Dim startflag As Boolean
    Dim BW1_start As Boolean
    Dim BW1_CloseFormOnComplete As Boolean
    Dim BW1_ExportExcel As Boolean
    ''' <summary>
    ''' ArrayList accepts duplicates. Contains and IndexOf compare with Equals, so the String "10"
    ''' does not match the Integer 10, and IndexOf returns -1 when nothing matches.
    ''' </summary>
    Dim Pyrometer_AnalogType As ArrayList
    Dim Pyrometer_AnalogType1 As ArrayList
    Dim Pyrometer_CommMode As ArrayList
    Dim Pyrometer_AnalogType_APlus As ArrayList
    Dim Pyrometer_TCL As ArrayList
    Dim Pyrometer_Theromile_TCL As ArrayList
    Dim Pyrometer_T3_TCL As ArrayList
    Dim Pyrometer_TCL_Blank As ArrayList
    Dim Pyrometer_On_off_TCL As ArrayList
    Dim PyrometerSSensor As ArrayList
    Dim PyrometerTwoClrSensor As ArrayList
    Dim PyrometerThermopileSensor As ArrayList
    Dim ComNameArray() As String
    Dim AddressArrayList As ArrayList
    Dim ConnectedAddArrayList As ArrayList
    Dim Model_Array As ArrayList
    Dim SerialNo_Array As ArrayList
    Dim SWVer_Array As ArrayList

    Dim SClr_Tau_Array As ArrayList
    Dim TClr_Tau_Array As ArrayList
    Dim Therm_Tau_Array As ArrayList
    Dim Therm_Tau_ArrayEL50H As ArrayList
    Dim T3_Tau_array As ArrayList
    Dim T3_814_Tau_array As ArrayList
    Dim G2_Tau_Array As ArrayList
    Dim Tau_Array_PGM As ArrayList
    Dim TL8_Tau_Array As ArrayList

    Dim ResponseTime As Int32
    Dim Data_Array As ArrayList
    Dim LineAdd_Array As ArrayList
    Dim BBDed_Array As ArrayList
    Dim MovAvg_Array As ArrayList
    Dim Unit_Array As ArrayList
    Dim ClrFlag_Array As ArrayList

    Dim Emiss_Array As ArrayList
    Dim EmissA_Array As ArrayList
    Dim EmissSlope_Array As ArrayList
    Dim SensType_Array As ArrayList

    Dim Temp_Array As ArrayList
    Dim FBght_Array As ArrayList
    Dim SBght_Array As ArrayList
    Dim IntTemp_Array As ArrayList
    Dim T_Max_Array As ArrayList
    Dim T_Min_Array As ArrayList
    Dim TA_Min_Array As ArrayList
    Dim TA_Max_Array As ArrayList
    Dim TBr_Min_Array As ArrayList
    Dim Tau_Array As ArrayList
    Dim Sigma_Array As ArrayList
    Dim AllowedDiff_Array As ArrayList
    Dim tCL_Array As ArrayList
    Dim tCL_Array_on_off As ArrayList
    Dim tcl_Array_PyroValue As ArrayList
    Dim picker_on_off As ArrayList
    Dim Peak_Array As ArrayList
    Dim PTotSamples_Array As ArrayList
    Dim PAvgNo_Array As ArrayList
    Dim PDelayNo_Array As ArrayList
    Dim PSType_Array As ArrayList
    Dim PHoldValue_Array As ArrayList
    Dim Lamda1_Array As ArrayList
    Dim Lamda2_Array As ArrayList
    Dim Coeff1_Array As ArrayList
    Dim Coeff2_Array As ArrayList
    Dim Laser_Array As ArrayList
    Dim Output_Array As ArrayList
    Dim CommType_Array As ArrayList
    Dim WD_Array As ArrayList
    Dim DevName_Array As ArrayList
    Dim SpotSize_Array As ArrayList

    ''' <summary>
    ''' Double arithmetic is binary, so exact equality tests can fail after calculation: 0.1 + 0.2
    ''' is not equal to 0.3. Comparisons of measured or computed values need a tolerance.
    ''' </summary>
    Dim SensType As Double
    Dim Emiss As Double
    Dim EmissSlope As Double
    Dim Temp As Double
    Dim FBght As Double
    Dim SBght As Double
    Dim IntTemp As Double
    Dim T_Max As Double
    Dim T_Min As Double
    Dim TA_Max As Double
    Dim TA_Min As Double
    Dim TBr_Min As Double
    Dim Tau As Double
    Dim Sigma As Double
    Dim AllowedDiff As Double
    Dim Peak As Double
    Dim PTotSamples As Double
    Dim PAvgNo As Double
    Dim PDelayNo As Double
    Dim PSType As Double
    Dim PHoldValue As Double
    Dim Unit As Double
    Dim MovAvg As Double
    Dim BBDed As Double
    Dim ClrFlag As Double
    Dim Lamda1 As Double
    Dim Lamda2 As Double
    Dim Coeff1 As Double
    Dim Coeff2 As Double
    Dim Laser As Long
    Dim Output As Long
    Dim CommType As Long

    Dim Model As String
    Dim deg As String
    Dim Unit_C As String
    Dim Unit_F As String
    Dim SingleClr As String
    Dim TwoClr As String
    Dim Thermopile As String
    Dim Items As String
    ''' <summary>
    ''' Strings are immutable, so each concatenation that builds a command produces a new string.
    ''' Assigning it to one of these fields never changes a string another field already refers to.
    ''' </summary>
    Dim cmd_ReadSrNo As String
    Dim cmd_ReadLineAddress As String
    Dim cmd_SegmentEMMode As String
    Dim cmd_SegmentEM As String
    Dim cmd_ReadSegment0_HeadTemp As String
    Dim cmd_ReadSegment0_IntenalTemp As String
    Dim cmd_ReadSegment0 As String
    Dim cmd_ReadSegment1 As String
    Dim cmd_ReadSegment2 As String
    Dim cmd_ReadSegment3 As String
    Dim cmd_Segment4 As String
    Dim cmd_Segment9 As String
    Dim cmd_ReadSegment14 As String
    Dim cmd_Segment15_1 As String
    Dim cmd_Segment15_2 As String
    Dim cmd_ReadSegment19 As String
    Dim cmd_Segment14 As String
    Dim cmd_Segment20 As String
    Dim cmd_Segment19 As String
    Dim cmd_Segment29 As String
    Dim cmd_Segment29_item2 As String
    Dim cmd_Segment29_item3 As String

    Dim EmmiMode_Array As ArrayList

    ''' <summary>
    ''' Because VB ignores case, inside this class Err means this String field, not the
    ''' Microsoft.VisualBasic Err object. The runtime error object must be written as
    ''' Microsoft.VisualBasic.Err here.
    ''' </summary>
    Dim err As String
    Dim SegmentElementLimit() As Int32
    ''' <summary>
    ''' An enum field defaults to 0, which for DialogResult is DialogResult.None. Until a dialog
    ''' result is stored, this field reads as None.
    ''' </summary>
    Dim Result As DialogResult
    ''' <summary>
    ''' A StreamWriter buffers its text, which reaches the file only on Flush, Close or Dispose. The
    ''' file stays open and locked for writing until the writer is closed.
    ''' </summary>
    Dim m_CSVWriter As System.IO.StreamWriter
    Dim noDeviceCon As Boolean
    Dim SplitRowHeading() As String
    Dim flagopenfile As Boolean
    Dim Flag_PortErr_PyrometerErrCode As Boolean
    Dim FlagEM As Boolean
    Dim FlagEL50 As Boolean

    ''' <summary>
    ''' These callback fields are Nothing until assigned, and calling a member on one before then
    ''' throws NullReferenceException.
    ''' </summary>
    Dim obj_statusMsg As setTextCallBack
    Dim obj_CmbDevLst As Cmb_DevLst
    Dim obj_statusbar As TextMsg

    Dim firstTimeDevConnected
    Dim Temp1 As Double
    Dim Temp2 As Double
    ''' <summary>
    ''' As Objects, myLock and mylock1 are Nothing until assigned. SyncLock on Nothing throws
    ''' ArgumentNullException, so a lock object has to be created before any thread locks on it.
    ''' </summary>
    Dim myLock
    Dim mylock1
    Dim flagOneTime As Boolean
    Dim FlagOneTimeCount As Int32
    Dim FlagTwoClr As Boolean
    Dim NewEmiss_Array As ArrayList
    Dim NewEmissSlope_Array As ArrayList
    Dim obj_ShowTemp1 As SetTempTextCallback3
    Dim obj_ShowCalcEmissivity As SetTempTextCallback3
    Dim obj_ShowHeadTemp As SetTempTextCallback3
    Dim obj_ShowInternalTemp As SetTempTextCallback3
    Dim obj_Show_FBght_SBght As SetTempTextCallback4
    Dim obj_ToolStripCombo As SetTempTextCallback3
    Dim modelDis As String
    Public Flag_SaveDataLog As Boolean
    Public Flag_Record_FileCreated As Boolean
    Public CntLogFilePath As String
    Public filenameWOExt As String
    Public LastCnt As Long
    Dim isportOpen As Boolean
    ''' <summary>
    ''' List(Of String) grows as items are added, and reading an index at or past Count throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Dim listP450 As List(Of String)
    Dim listAllP450 As List(Of String)

    Dim BlockName

    ''' <summary>
    ''' A PointPairList implements IPointListEdit, so it can be assigned to any of the list1 to
    ''' list9 fields or passed to AddCurve.
    ''' </summary>
    Dim zg1_list1 As ZedGraph.PointPairList

End Class
