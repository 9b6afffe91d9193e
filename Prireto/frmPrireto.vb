' Declares the controls and state of a Windows Forms window built from ZedGraph chart controls,
' list views, panels, menus, tool strips, timers, file dialogs and background workers. Every
' control is a Friend WithEvents field, so handlers bound with Handles clauses follow whatever
' instance the field currently holds. The other fields have no initializers. Numbers start at
' zero, Booleans at False, DateTime at DateTime.MinValue, and arrays, lists, panes, threads and
' writers at Nothing until something assigns them. All of this state belongs to one form instance,
' so two open copies of the form do not share values.
Imports ZedGraph
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An IContainer disposes every component added to it when the container itself is disposed,
    ''' which is how non-visual parts such as timers can be released together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so Tick handlers can touch controls
    ''' directly, but a slow handler blocks the window while it runs.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Assigning a new object to a WithEvents field detaches the Handles-bound handlers from the
    ''' old object and attaches them to the new one; setting it to Nothing leaves them attached to
    ''' nothing.
    ''' </summary>
    Friend WithEvents GroupBoxPGM As System.Windows.Forms.GroupBox
    Friend WithEvents XpPanelGroupPGM As UIComponents.XPPanelGroup
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents XpPanel2 As UIComponents.XPPanel
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents XpPanel3 As UIComponents.XPPanel
    Friend WithEvents TabControlPGM As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Five ColumnHeader fields follow; a ListView in Details view shows one column per header
    ''' added to its Columns collection, in the order added.
    ''' </summary>
    Friend WithEvents ListViewPGM As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents zedgraphPGM As ZedGraph.ZedGraphControl
    ''' <summary>
    ''' Five more ColumnHeader fields follow this list view, declared separately from those after
    ''' ListViewPGM.
    ''' </summary>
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
    ''' ProgressBar.Value must stay between Minimum and Maximum; a value outside that range throws
    ''' ArgumentOutOfRangeException rather than being clamped.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbBox_OfflineData As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A BackgroundWorker runs DoWork on a thread-pool thread, so DoWork must not touch controls;
    ''' ProgressChanged and RunWorkerCompleted run back on the thread that called RunWorkerAsync
    ''' when that is the UI thread.
    ''' </summary>
    Friend WithEvents BW As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Calling RunWorkerAsync while this worker is still busy throws InvalidOperationException, so
    ''' each worker can run only one job at a time and IsBusy must be checked first.
    ''' </summary>
    Friend WithEvents BW1 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' ShowDialog on a file dialog returns a DialogResult; FileName is meaningful only when that
    ''' result is OK.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BW_Graph As System.ComponentModel.BackgroundWorker
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BW_ExportExcel As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Several Timer and BackgroundWorker fields are declared side by side; each is an independent
    ''' object with its own Tick or DoWork events.
    ''' </summary>
    Friend WithEvents Timer1PGM As System.Windows.Forms.Timer
    Friend WithEvents BWPGM As System.ComponentModel.BackgroundWorker
    Friend WithEvents BW1PGM As System.ComponentModel.BackgroundWorker
    Friend WithEvents OpenFileDialog1PGM As System.Windows.Forms.OpenFileDialog
    Friend WithEvents XpPanelPGM As UIComponents.XPPanel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txt_WD As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txt_modelno As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt_inttemp As System.Windows.Forms.TextBox
    Friend WithEvents txt_basicrange As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txt_srno As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txt_headtemp As System.Windows.Forms.TextBox
    Friend WithEvents txt_swver As System.Windows.Forms.TextBox
    Friend WithEvents XpPanel1PickerSettings As UIComponents.XPPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmbPicker1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TxtDelay_Time As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents TxtDecay_Rate As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents cmbPicker3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TxtRSBT As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents cmb_tCL1 As System.Windows.Forms.ComboBox
    Friend WithEvents XpPanel2_GenPara As UIComponents.XPPanel
    ''' <summary>
    ''' Despite the txt_ prefix this is a NumericUpDown, whose Value is a Decimal clamped to Minimum
    ''' through Maximum, and setting Value outside that range throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents txt_emissAnalog As System.Windows.Forms.NumericUpDown
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents cmb_analog As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Also a NumericUpDown, with the same Decimal Value and range rule as txt_emissAnalog.
    ''' </summary>
    Friend WithEvents txt_emiss As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblemissivity As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_CalEmiss As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txt_TA_Max As System.Windows.Forms.TextBox
    Friend WithEvents txt_TA_Min As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A NumericUpDown as well, so code reading it gets a Decimal and needs a conversion to store
    ''' it in a Double field.
    ''' </summary>
    Friend WithEvents txt_SwitchOffLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbSensorType As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cmb_ResponseTime As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cmb_comm_mode As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButtons with AutoCheck set uncheck their siblings only when they share the same parent
    ''' container.
    ''' </summary>
    Friend WithEvents rdAnalogEM As System.Windows.Forms.RadioButton
    Friend WithEvents rdSWEmis As System.Windows.Forms.RadioButton
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents BtnCalculateEmiss As System.Windows.Forms.Button
    Friend WithEvents Label95 As System.Windows.Forms.Label
    ''' <summary>
    ''' Has the same Minimum/Maximum rule for Value as ProgressBar1.
    ''' </summary>
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents StatusStrip2 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btn_close_recordview As System.Windows.Forms.Button
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents cmbDeviceList As System.Windows.Forms.ComboBox
    Friend WithEvents XpPanel3_Picker As UIComponents.XPPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txt_PDelayNo As System.Windows.Forms.TextBox
    Friend WithEvents txt_PAvgNo As System.Windows.Forms.TextBox
    Friend WithEvents cmb_PickerTypes As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_PickerOnOff As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents cmb_PickerHolder As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txt_PTotSamples As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents grpInfo As System.Windows.Forms.GroupBox
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents btn_close_Info As System.Windows.Forms.Button
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents zg_recordview As ZedGraph.ZedGraphControl
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declared as a ToolStripSeparator despite its menu-item name, so it has no Click behaviour of
    ''' a normal item; the same holds for ToolStripMenuItem2.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExcelWorksheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpotSizeCalculationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_Connect As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_disconnect As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents grp_spotsize As System.Windows.Forms.GroupBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txt_install_wrk_distance1 As System.Windows.Forms.TextBox
    Friend WithEvents btn_calc_spotSize As System.Windows.Forms.Button
    Friend WithEvents txt_install_spot_size As System.Windows.Forms.TextBox
    Friend WithEvents btn_close_spotsizepanel As System.Windows.Forms.Button
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtSpotSize As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtAperture As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txt_manuf_wrk_dist As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents XpPanel1_Temp As UIComponents.XPPanel
    Friend WithEvents lblTemperature As System.Windows.Forms.Label
    Friend WithEvents cmbSwitchCon As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label


    ''' <summary>
    ''' Class-level Dim fields are Private, visible only inside this class, and these two Integers
    ''' start at 0.
    ''' </summary>
    Dim Ctl_AddMode As Integer
    Dim Value_SetMode As Integer

    Dim TimeCounter_HeadTemp As Double


    ''' <summary>
    ''' Stays Nothing until assigned, so reading Length or an element before a Split result is
    ''' stored throws NullReferenceException.
    ''' </summary>
    Dim SplitName As String()
    ''' <summary>
    ''' Starts at DateTime.MinValue, which any comparison or subtraction treats as a real date far
    ''' in the past.
    ''' </summary>
    Dim currdatetime As DateTime
    Dim currdatetime_dev2 As DateTime


    Dim Ds As DataSet
    ''' <summary>
    ''' Plain Thread objects do not marshal to the UI thread, so code they run must use
    ''' Control.Invoke or BeginInvoke to update controls.
    ''' </summary>
    Dim download_offline_thread As Threading.Thread
    Dim process_thread As Threading.Thread
    ''' <summary>
    ''' Declared with no As clause, so its type is Object; values stored in it are boxed, and
    ''' arithmetic on it is resolved at run time.
    ''' </summary>
    Dim basicRangeMin

    Dim TotalDevices As Integer

    ''' <summary>
    ''' Declared but not created here, so it is Nothing until a New List(Of Double) is assigned;
    ''' calling Add before that throws NullReferenceException.
    ''' </summary>
    Dim measures As System.Collections.Generic.List(Of Double)


    Dim ColorFlag As Integer
    Dim lmbd1 As String
    Dim lmbd2 As String
    Dim lmbd3 As String

    Dim NoOfDev As Integer

    Dim t As Threading.Thread
    Dim DevIndx As Integer
    Dim DevIndx1 As Integer

    ''' <summary>
    ''' Public, so any code holding a reference to this form can read or change it.
    ''' </summary>
    Public ButtonMode As Integer


    ''' <summary>
    ''' Five public strings, one per numbered device suffix, each Nothing until assigned.
    ''' </summary>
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
    ''' Nine IPointListEdit fields in three groups of three; this ZedGraph interface lets code add,
    ''' remove and clear points of a curve's point list in place.
    ''' </summary>
    Private list1 As IPointListEdit
    Private list2 As IPointListEdit
    Private list3 As IPointListEdit


    Private list4 As IPointListEdit
    Private list5 As IPointListEdit
    Private list6 As IPointListEdit

    Private list7 As IPointListEdit
    Private list8 As IPointListEdit
    Private list9 As IPointListEdit


    Dim strfilepath As String
    Dim rowStyles As TableLayoutRowStyleCollection
    Dim columnStyles As TableLayoutColumnStyleCollection
    ''' <summary>
    ''' A GraphPane held in a field refers to one pane object; if the owning ZedGraphControl is
    ''' given a different pane, this field keeps pointing at the old one.
    ''' </summary>
    Dim myPaneAll As GraphPane
    Dim OfflinePaneAll As GraphPane
    ''' <summary>
    ''' These ToolTip fields are not WithEvents, so none of their events can be handled through
    ''' Handles clauses.
    ''' </summary>
    Dim ToolTip1 As ToolTip
    Dim ToolTip2 As ToolTip
    Dim curve As LineItem
    Dim list As IPointListEdit

    Dim Now1 As DateTime
    Dim timestamp As Double
    ''' <summary>
    ''' Typed DateTime despite its name, so it holds a point in time, not a TimeSpan duration.
    ''' </summary>
    Dim timespan As DateTime

    Dim userDefMinute As Integer
    Dim stritem As String
    Dim testfile As String


    Dim Read_from As String
    Dim noofitems As Integer
    Dim str As String
    Dim str1 As String
    Dim str2 As String

    Dim strcmd As String
    Dim strRecdValue As String
    Dim strcal As String


    ''' <summary>
    ''' Both start at 0; their meaning comes only from the values assigned to them.
    ''' </summary>
    Dim MsgMode As Integer
    Dim ToolStripComboMode As Integer



    Dim mode As Integer

    Dim SplitData_apart_spot As String()

    ''' <summary>
    ''' Six more GraphPane fields, each Nothing until assigned; a Nothing pane throws
    ''' NullReferenceException when its curves or axes are accessed.
    ''' </summary>
    Dim myPane As GraphPane
    Dim OfflinePane As GraphPane
    Dim myPanePGM As GraphPane
    Dim OfflinePanePGM As GraphPane
    Dim myPanePortable As GraphPane
    Dim OfflinePanePortable As GraphPane

    Dim startIndex As Integer

    Dim SerialNo As String
    Dim SType As String
    ''' <summary>
    ''' Starts False, like every Boolean field without an initializer.
    ''' </summary>
    Dim BW1_CloseFormOnComplete As Boolean

    Dim ComNameArray As String()

    Dim ResponseTime As Integer

    'RecordView



    Dim SensType As Double

    ''' <summary>
    ''' These Doubles start at 0.0, so any division by one of them before it is assigned yields
    ''' Infinity or NaN rather than an exception.
    ''' </summary>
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


    ''' <summary>
    ''' Sample, averaging and delay counts are held as Double, so whole-number checks or loop bounds
    ''' need an explicit conversion.
    ''' </summary>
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
    ''' <summary>
    ''' In VB.NET Long is a 64-bit integer, so Laser, Output and CommType each hold 64-bit values.
    ''' </summary>
    Dim Laser As Long
    Dim Output As Long
    Dim CommType As Long

    Dim Model As String


    'cmds


    Dim Result As System.Windows.Forms.DialogResult
    ''' <summary>
    ''' A StreamWriter buffers its output; text reaches the file only after Flush, Close or Dispose,
    ''' and an unclosed writer keeps the file locked.
    ''' </summary>
    Dim m_CSVWriter As StreamWriter
    Dim SplitRowHeading() As String

    'Member variable

    Dim Temp1 As Double
    ''' <summary>
    ''' Starts at 0.0, like Temp1 declared beside it.
    ''' </summary>
    Dim Temp2 As Double

    ''' <summary>
    ''' Public strings, so other classes can read or replace these paths directly.
    ''' </summary>
    Public CntLogFilePath As String
    Public filenameWOExt As String

    ''' <summary>
    ''' A 64-bit counter that starts at 0.
    ''' </summary>
    Public LastCnt As Long

    ''' <summary>
    ''' Private and False by default.
    ''' </summary>
    Private isportOpen As Boolean

End Class
