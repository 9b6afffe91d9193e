Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Timers
Imports System.Collections.ObjectModel
Imports System.Threading
Imports System.Collections.Generic
Imports ZedGraph
Imports System.Math
Imports Microsoft.Office.Interop
Imports System.Drawing
Imports System.Drawing.Printing

Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

#Region " Global "

    Dim OfflineUnit As String = ""

    Public Flag_Write_SwitchOffLevel As Boolean = False
    Public Flag_Write_Emissivity As Boolean = False
    Public Flag_Write_AutoOffTime As Boolean = False

    Dim pyrorange1 As String = ""
    Dim pyrorange2 As String = ""
    Dim pyrorange3 As String = ""


    Dim RecordFileHeading_Dev1 As String = ""
    Dim RecordFileHeading_Dev2 As String = ""
    Dim RecordFileHeading_Dev3 As String = ""
    Dim Flag_SetScaleToDefault As Boolean = True

    Dim AnalogControlPreviousValue As String = ""
    Dim CommModeControlPreviousValue As String = ""
    Dim FlagOldPyrometer As Boolean = False


    ''' <summary>
    ''' Starts empty. The Excel export joins it directly to "Export1.xls" for both the save path and
    ''' the path it later opens, so it must be set to a folder ending in a path separator before an
    ''' export. While it stays empty, both calls get only the bare file name.
    ''' </summary>
    Dim ApplicationPath As String = ""


    ''' <summary>
    ''' These three strings are spellings of one model name. The spot-size menu handler compares the
    ''' selected Model_Array entry against each of them with an exact string match and refuses the
    ''' feature on any hit. A spelling not listed here passes through and opens the panel.
    ''' </summary>
    Dim EL50 As String = "EL50"
    Dim EL501 As String = "EL-50"
    Dim EL502 As String = "E-L50"


    ''' <summary>
    ''' Each axis title comes as a Celsius and a Fahrenheit pair, with a live-graph copy and an
    ''' offline copy that hold the same text.
    ''' </summary>
    Dim Zg1_GraphYTile_C As String = "Temperature/°C"
    Dim Offline_GraphYTile_C As String = "Temperature/°C"
    Dim Zg1_GraphYTile_F As String = "Temperature/°F"
    Dim Offline_GraphYTile_F As String = "Temperature/°F"

    Dim A150EM As String = "A150 EM"
    Dim A250EM As String = "A250 EM"
    Dim A450EM As String = "A450 EM"
    Dim AL514EM As String = "AL514EM"


    Public Flag_Write_TempHoldTime As Boolean = False


    Public Flag_Write_SwitchPressRel As Boolean = False

    ' Flag to know if the work is completed
    Dim FlagWorkCompleted As Boolean = False

    Dim cmd_ReadSegment30 As String = "1E00"
    ''' <summary>
    ''' Starts empty. The text-file export places it unquoted after "Data Source=" in the Jet
    ''' connection string, so it must name the source before that export runs.
    ''' </summary>
    Dim Filename As String = ""
    ''' <summary>
    ''' The text-file export uses this name twice: as the table after FROM in its query, and as the
    ''' name of the DataTable that da.Fill adds to the freshly created Ds. That export then reads
    ''' Ds.Tables(0), which is this same table.
    ''' </summary>
    Dim tablename As String = "table1"


    Dim autoOffTime_Array As New ArrayList()
    Dim tempHoldTime_Array As New ArrayList()
    Dim Offline_que As Queue(Of String) = New Queue(Of String)()
    Dim OffLineFile As String = ""


    Dim TotalDevicesName As New ArrayList()


    Public FullRowArray As New ArrayList()
    Public FullRowArrayPGM As New ArrayList()
    Public FullRowArrayP450 As New ArrayList()
    Public FullRowArrayAllP450 As New ArrayList()


    Dim Dev1_Temp_Array As New ArrayList()
    Dim Dev1_Time_Array As New ArrayList()
    Dim Dev1_Emiss_Array As New ArrayList()


    Dim Dev2_Temp_Array As New ArrayList()
    Dim Dev2_Time_Array As New ArrayList()
    Dim Dev2_Emiss_Array As New ArrayList()

    'Added to get dynamically the Y axis scale

    Dim ChMin_Array As New ArrayList()
    Dim ChMax_Array As New ArrayList()


    Dim cmd_seg_2_07 As String = "0207"
    Dim cmd_seg_2_08 As String = "0208"
    Dim cmd_seg_2_09 As String = "0209"


    Dim myPlayer As New System.Media.SoundPlayer()


    Dim NoOfEvents_Array As New ArrayList()
    Dim cmd_ReadSegment31 As String = "1F"


    Dim cmd_ReadSegment_NewPickPicker As String = "0108"
    Dim cmd_ReadPicker As String = "0300"


    Dim Read_labda_1 As String = "0900"

    Dim Read_FirstBright As String = "0004"
    Dim Read_SecondBright As String = "0005"

    Dim Read_lambda1_TwoColor = "0914" 'Blue Chanel
    Dim Read_lambda2_TwoColor = "0915" 'Red Chanel


    Dim Two_SigleColor As Integer = 1


#Region "Added for P450"

    Public Flag_Write_DecayRate As Boolean = False
    Public Flag_Write_DelayTime As Boolean = False


    Public Flag_Write_RSBT As Boolean = False


    Public Flag_Write_Picker3 As Boolean = False
    Public Flag_Write_Picker1 As Boolean = False

    Dim Decay_Rate As New ArrayList()
    Dim Delay_Time As New ArrayList()


    Dim RSBT_Arry As New ArrayList()

    Dim PickPicker_Array As New ArrayList()

    Dim FB_Array As New ArrayList()
    Dim SB_Array As New ArrayList()

    Dim lambda1_Array As New ArrayList()
    Dim lambda2_Array As New ArrayList()

    Dim lambda1_Array_Single As New ArrayList()


#End Region


    Dim FlagOver As Boolean = False

#End Region

    '' <summary>...................................................global public variables...............................................
    '' Public: To get print value from newly connected device
    '' </summary>
    Public PrintChNo1 As String = ""


    Public CurrentDevName As String = ""


    '' <summary>
    '' To show the device working is not complete
    '' </summary>
    Public Flag_Process As Boolean = False



    '' <summary>
    '' Stop button clicked
    '' </summary>
    Public FlagStopProcess As Boolean = False


    Public flag_RecordEmissivity As Boolean = False

    Public Flag_Read As Boolean = False
    Public Flag_Write_Response As Boolean = False
    Public Flag_Write_tCL As Boolean = False

    Public Flag_Write_TAMin As Boolean = False
    Public Flag_Write_TAMax As Boolean = False

    Public Flag_Write_SensorType As Boolean = False

    Public Flag_Write_tCL_on_off As Boolean = False

    Public Flag_Write_WD As Boolean = False


    Public Flag_Write_Min_Bright As Boolean = False


    Public Flag_Write_Unit As Boolean = False
    Public Flag_Write_Sigma As Boolean = False
    Public Flag_Write_MovAvg As Boolean = False
    Public Flag_Write_DeviceName As Boolean = False
    Public Flag_Write_AnalogRange As Boolean = False
    Public flag_Write_CommMode As Boolean = False


    '' <summary>
    '' To show the graph...
    '' </summary>
    Public Flag_Show_Graph As Boolean = False

    Public FlagCloseEventFire As Boolean = False

    Public DataLogLimit As Integer = 10000


    '<summary>
    'To write EmissMode to device
    '</summary>
    Public flag_Write_EmmiMode As Boolean = False


    Public TotRecords As Long = 1
    Public GlobalTemperature_Array_Dev1 As New ArrayList()
    Public GlobalTemperature_Array_Dev2 As New ArrayList()
    Public GlobalTemperature_Array_Dev3 As New ArrayList()
    Public GlobalTemperature_Array_Dev4 As New ArrayList()
    Public GlobalTemperature_Array_Dev5 As New ArrayList()

    '' <summary>.............................................global public variables..................................................
    '' The code for local variables
    '' </summary>

    Dim resizing As Boolean = False


    Dim readTempArray As New ArrayList()
    Dim readTempArrayGraph As New ArrayList()
    '**************************************CODE START OF LOCAL VARIABLE DECLARATIONS**************************************************


    Dim tickStart As Integer = 0


    '' <summary>
    '' Requirement flags  and other variables for calling write Function
    '' </summary>
    Dim WriteSucessful As Boolean = False

    Dim RecdValWoHex As Boolean = False
    Dim ReadSixByte As Boolean = False
    Dim ReadTenBytes As Boolean = False

    Dim start As Integer = 6
    Dim INCRT As Integer = 4

    ''' <summary>
    ''' As with every other Object(1) array below, a Visual Basic array bound is inclusive, so each
    ''' array holds two slots, indexes 0 and 1. Both slots start as Nothing.
    ''' </summary>
    Dim StatusbarArray As Object() = New Object(1) {}

    Dim SrNoArray As Object() = New Object(1) {}
    '' <summary>
    '' Individual Pyrometer variables are in Array to hold Data of three devices....................
    '' </summary>
    Dim errorscodes As String() = New String(7) {}

    ''' <summary>
    ''' The bound 4 gives five slots, 0 through 4. The twenty-slot Statuscodes array below follows
    ''' the same inclusive rule with bound 19.
    ''' </summary>
    Dim portexcp As String() = New String(4) {}

    Dim Statuscodes As String() = New String(19) {}

    Dim PyroTemp As String = ""
    Dim PyroTemp1 As String = ""

    Dim PyroHeadTemp As String = ""
    Dim PyroInternalTemp As String = ""

    Dim FBghtArray As Object() = New Object(1) {}
    Dim SBghtArray As Object() = New Object(1) {}

    Dim IntTempArray As Object() = New Object(1) {}

    Dim Objectarrays As Object() = New Object(1) {}
    Dim DevList_Arrays As Object() = New Object(1) {}


    Dim Temp_ObjArray As Object() = New Object(1) {}

    Dim AnalogArray As Object() = New Object(1) {}
    Dim T_Min_MaxArray As Object() = New Object(1) {}
    Dim TA_MinArray As Object() = New Object(1) {}
    Dim TA_MaxArray As Object() = New Object(1) {}

    Dim TBr_MinArray As Object() = New Object(1) {}

    Dim TauArray As Object() = New Object(1) {}
    Dim SigmaArray As Object() = New Object(1) {}

    Dim AllowedDiffArray As Object() = New Object(1) {}


    Dim LineAddArray As Object() = New Object(1) {}


    Dim UnitArray As Object() = New Object(1) {}


    Dim MovAvgArray As Object() = New Object(1) {}


    Dim BBDedArray As Object() = New Object(1) {}


    Dim ClrFlagArray As Object() = New Object(1) {}

    Dim tCLArray As Object() = New Object(1) {}
    Dim tCLArray1 As Object() = New Object(1) {}
    Dim tCLArray2 As Object() = New Object(1) {}
    Dim tCLArray3 As Object() = New Object(1) {}
    Dim tCLArray4 As Object() = New Object(1) {}
    Dim tCLArray5 As Object() = New Object(1) {}
    Dim tCLArray6 As Object() = New Object(1) {}


    Dim tCLOnOffArray As Object() = New Object(1) {}


    Dim PeakArray As Object() = New Object(1) {}

    Dim PTotSamplesArray As Object() = New Object(1) {}


    Dim PAvgNoArray As Object() = New Object(1) {}


    Dim PDelayNoArray As Object() = New Object(1) {}


    Dim PSTypeArray As Object() = New Object(1) {}


    Dim PHoldValueArray As Object() = New Object(1) {}

    Dim EmissArray As Object() = New Object(1) {}
    Dim EmissAArray As Object() = New Object(1) {}

    Dim EmissSlopeArray As Object() = New Object(1) {}


    Dim CalEmissArray As Object() = New Object(1) {}

    Dim lblEmissArray As Object() = New Object(1) {}


    Dim Lamda1Array As Object() = New Object(1) {}
    Dim Lamda2Array As Object() = New Object(1) {}
    Dim Coeff1Array As Object() = New Object(1) {}
    Dim Coeff2Array As Object() = New Object(1) {}
    Dim ModelArray As Object() = New Object(1) {}


    Dim DevNameArray As Object() = New Object(1) {}


    Dim WDArray As Object() = New Object(1) {}
    Dim WDArray2 As Object() = New Object(1) {}

    Dim SpotSizeArray As Object() = New Object(1) {}
    Dim SpotSizeArray2 As Object() = New Object(1) {}


    Dim ApartureArray As Object() = New Object(1) {}

    Dim LaserArray As Object() = New Object(1) {}


    Dim OutputArray1 As Object() = New Object(1) {}


    Dim CommTypeArray As Object() = New Object(1) {}

    Dim SWVerArray As Object() = New Object(1) {}

    Dim SensTypeArray As Object() = New Object(1) {}
    Dim SerialNoArray As Object() = New Object(1) {}

    Dim SensorTypeSwitch As New ArrayList()


    ''' <summary>
    ''' color1 and color4 hold the same three values. Each array lists one colour as three integers.
    ''' </summary>
    Dim color1 As Integer() = New Integer() {212, 231, 237}


    Dim color2 As Integer() = New Integer() {68, 114, 148}


    Dim color3 As Integer() = New Integer() {143, 188, 219}


    Dim color4 As Integer() = New Integer() {212, 231, 237}


    ''' <summary>
    ''' Field initializers run in the order they are written, so color1 must stay declared above
    ''' these reads. Otherwise the array would still be Nothing and indexing it would throw. These
    ''' fields are plain Integer copies taken once at construction, so later changes to an array do
    ''' not reach them.
    ''' </summary>
    Dim FirstClr1 As Integer = color1(0)
    Dim FirstClr2 As Integer = color1(1)
    Dim FirstClr3 As Integer = color1(2)


    Dim SecondClr1 As Integer = color2(0)
    Dim SecondClr2 As Integer = color2(1)
    Dim SecondClr3 As Integer = color2(2)

    Dim ThirdClr1 As Integer = color3(0)
    Dim ThirdClr2 As Integer = color3(1)
    Dim ThirdClr3 As Integer = color3(2)


    ''' <summary>
    ''' The counter starts at 0. The four message strings that follow all carry the same text.
    ''' </summary>
    Dim PortExpCd As Integer = 0
    Dim PortExpCd_1 As String = "Could not open the COM port.  Most likely it is already in use, has been removed, or is unavailable."
    Dim PortExpCd_2 As String = "Could not open the COM port.  Most likely it is already in use, has been removed, or is unavailable."
    Dim PortExpCd_3 As String = "Could not open the COM port.  Most likely it is already in use, has been removed, or is unavailable."
    Dim PortExpCd_4 As String = "Could not open the COM port.  Most likely it is already in use, has been removed, or is unavailable."

    Dim MsgLowEnergy As String = "Too Low Energy!"

    Dim MsgErr As String = "Err"


    Dim keepLoopAlive As Boolean = True

    Dim DeviceAdd As String = "01"


    Dim Add As String = ""

    Dim Flag_Already_Connected As Boolean = False

    Dim Dev_Connected As Boolean = False
    Dim Dev1_Connected As Boolean = False
    Dim Dev2_Connected As Boolean = False
    Dim Dev3_Connected As Boolean = False

    Dim startflag As Boolean = False

    Dim BW1_start As Boolean = False

    Dim BW1_ExportExcel As Boolean = False

    '' <summary>
    '' Arraylist cosists of objects that contains the collection of all pyrometers and the 'AddressArratlist' contains
    '' the only address of the connected devices with software...........it will consist values called by polling device thread
    '' </summary>


    '' <summary>
    '' data list of '\device_ini\Pyrometer_ini.txt'
    '' </summary>

    Dim Pyrometer_AnalogType As New ArrayList()
    Dim Pyrometer_AnalogType1 As New ArrayList()


    Dim Pyrometer_CommMode As New ArrayList()

    Dim Pyrometer_TCL As New ArrayList()
    Dim Pyrometer_Theromile_TCL As New ArrayList()
    Dim Pyrometer_T3_TCL As New ArrayList()
    Dim Pyrometer_TCL_Blank As New ArrayList()

    Dim Pyrometer_On_off_TCL As New ArrayList()



    '' <summary>
    '' data list of '\device_ini\Pyrometers_Sensor_ini.txt'
    '' </summary>
    Dim PyrometerSSensor As New ArrayList()
    Dim PyrometerTwoClrSensor As New ArrayList()
    Dim PyrometerThermopileSensor As New ArrayList()

    Dim AddressArrayList As New ArrayList()
    Dim ConnectedAddArrayList As New ArrayList()

    ''' <summary>
    ''' The spot-size handler indexes this list with cmbDeviceList.SelectedIndex, so its entries
    ''' must stay in the same order as the combo box items. The handler checks only that the combo
    ''' box has items, so it relies on a valid selection whenever the list is not empty.
    ''' </summary>
    Dim Model_Array As New ArrayList()
    Dim SerialNo_Array As New ArrayList()
    Dim SWVer_Array As New ArrayList()
    Dim SClr_Tau_Array As New ArrayList()
    Dim TClr_Tau_Array As New ArrayList()
    Dim Therm_Tau_Array As New ArrayList()
    Dim Therm_Tau_ArrayEL50H As New ArrayList()
    Dim T3_Tau_array As New ArrayList()
    Dim T3_814_Tau_array As New ArrayList()


    Dim G2_Tau_Array As New ArrayList()
    Dim Tau_Array_PGM As New ArrayList()
    Dim TL8_Tau_Array As New ArrayList()

    Dim Data_Array As New ArrayList()

    Dim LineAdd_Array As New ArrayList()
    Dim BBDed_Array As New ArrayList()

    Dim MovAvg_Array As New ArrayList()
    Dim Unit_Array As New ArrayList()
    Dim ClrFlag_Array As New ArrayList()

    Dim Emiss_Array As New ArrayList()
    Dim EmissA_Array As New ArrayList()
    Dim EmissSlope_Array As New ArrayList()

    Dim SensType_Array As New ArrayList()

    Dim Temp_Array As New ArrayList()

    Dim FBght_Array As New ArrayList()
    Dim SBght_Array As New ArrayList()



    Dim IntTemp_Array As New ArrayList()

    Dim T_Max_Array As New ArrayList()
    Dim T_Min_Array As New ArrayList()

    Dim TA_Min_Array As New ArrayList()
    Dim TA_Max_Array As New ArrayList()
    Dim TBr_Min_Array As New ArrayList()

    Dim Tau_Array As New ArrayList()

    Dim Sigma_Array As New ArrayList()
    Dim AllowedDiff_Array As New ArrayList()


    Dim tCL_Array As New ArrayList()
    Dim tCL_Array_on_off As New ArrayList()
    Dim tcl_Array_PyroValue As New ArrayList()
    Dim picker_on_off As New ArrayList()

    Dim Peak_Array As New ArrayList()
    Dim PTotSamples_Array As New ArrayList()
    Dim PAvgNo_Array As New ArrayList()
    Dim PDelayNo_Array As New ArrayList()
    Dim PSType_Array As New ArrayList()
    Dim PHoldValue_Array As New ArrayList()


    'for 3 lampda values;
    Dim Lamda1_Array As New ArrayList()
    Dim Lamda2_Array As New ArrayList()
    Dim Coeff1_Array As New ArrayList()
    Dim Coeff2_Array As New ArrayList()

    Dim Laser_Array As New ArrayList()

    Dim Output_Array As New ArrayList()


    Dim CommType_Array As New ArrayList()

    Dim WD_Array As New ArrayList()


    Dim DevName_Array As New ArrayList()

    Dim SpotSize_Array As New ArrayList()
    '' <summary>.................................................Device_ini Arraylists......................................................


    Dim deg As String = "°"
    Dim Unit_C As String = "C"
    Dim Unit_F As String = "F"


    Dim SingleClr As String = "Single Color"
    Dim TwoClr As String = "Two Color"
    Dim Thermopile As String = "Thermopile"

    '*************************CODE END FOR LOCAL VARIABLES**********************

    Dim Items As String = "01"
    Dim cmd_ReadSrNo As String = "RD140001"
    Dim cmd_ReadLineAddress As String = "RD020001"
    Dim cmd_SegmentEMMode As String = "0206"
    Dim cmd_SegmentEM As String = "0401"
    Dim cmd_ReadSegment0_HeadTemp As String = "0007"
    Dim cmd_ReadSegment0_IntenalTemp As String = "0006"
    Dim cmd_ReadSegment0 As String = "0000"
    Dim cmd_ReadSegment1 As String = "0100"
    Dim cmd_ReadSegment2 As String = "0200"
    Dim cmd_ReadSegment3 As String = "0303"
    Dim cmd_Segment4 As String = "0400"

    'Auto cal command
    Dim cmd_Segment9 As String = "0900"

    Dim cmd_ReadSegment14 As String = "RD0E0001"
    Dim cmd_Segment15_1 As String = "0F01" 'TAMin
    Dim cmd_Segment15_2 As String = "0F03" 'TAMax
    Dim cmd_ReadSegment19 As String = "RD130002"
    Dim cmd_Segment14 As String = "0E00"
    Dim cmd_Segment20 As String = "1400"
    Dim cmd_Segment19 As String = "1300"
    Dim cmd_Segment29 As String = "1D00"
    Dim cmd_Segment29_item2 As String = "1D01"
    Dim cmd_Segment29_item3 As String = "1D02"
    Dim EmmiMode_Array As New ArrayList()
    Dim cmd_ReadSegment3_0 As String = "0300"

    ''' <summary>
    ''' An explicit bound together with an initializer must agree in Visual Basic. Bound 2 means
    ''' three elements, which matches the three values given, so adding a value also requires
    ''' raising the bound.
    ''' </summary>
    Dim SegmentElementLimit As Integer() = New Integer(2) {8, 8, 5}
    Dim flagopenfile As Boolean = False
    Dim Flag_PortErr_PyrometerErrCode As Boolean = False
    Dim FlagEM As Boolean = False
    Dim FlagEL50 As Boolean = False
    ''' <summary>
    ''' The Excel export passes this delegate to Me.Invoke together with the status text. Invoke
    ''' runs DisplayStatusMsg on the form's UI thread and waits for it to finish. The export sets
    ''' MsgMode to 0 before every such call.
    ''' </summary>
    Dim obj_statusMsg As setTextCallBack = New setTextCallBack(AddressOf DisplayStatusMsg)
    ''' <summary>
    ''' This delegate and obj_ToolStripCombo below both wrap AddItemsInToolStripCombo, each through
    ''' a different delegate type.
    ''' </summary>
    Dim obj_CmbDevLst As Cmb_DevLst = New Cmb_DevLst(AddressOf AddItemsInToolStripCombo)
    Dim obj_statusbar As TextMsg = New TextMsg(AddressOf DisplayStatusMsg_rev1)
    Dim myLock As New Object()
    Dim mylock1 As New Object()
    Dim flagOneTime As Boolean = True
    Dim FlagOneTimeCount As Integer = 0
    Dim FlagTwoClr As Boolean = False

    Dim NewEmiss_Array As New ArrayList()
    Dim NewEmissSlope_Array As New ArrayList()
    ''' <summary>
    ''' Each of these four delegates wraps a different display method behind the same
    ''' SetTempTextCallback3 type. Callers can therefore pick the target by choosing the field and
    ''' pass the same arguments to each.
    ''' </summary>
    Dim obj_ShowTemp1 As SetTempTextCallback3 = New SetTempTextCallback3(AddressOf SetDevice1Temp)
    Dim obj_ShowCalcEmissivity As SetTempTextCallback3 = New SetTempTextCallback3(AddressOf SetCalculatedEmissivity)
    Dim obj_ShowHeadTemp As SetTempTextCallback3 = New SetTempTextCallback3(AddressOf SetDeviceHeadTemp)
    Dim obj_ShowInternalTemp As SetTempTextCallback3 = New SetTempTextCallback3(AddressOf SetDeviceInternalTemp)
    ''' <summary>
    ''' This one alone uses the SetTempTextCallback4 type for its target Set_FBght_SBhgt_Temp.
    ''' </summary>
    Dim obj_Show_FBght_SBght As SetTempTextCallback4 = New SetTempTextCallback4(AddressOf Set_FBght_SBhgt_Temp)
    Dim obj_ToolStripCombo As SetTempTextCallback3 = New SetTempTextCallback3(AddressOf AddItemsInToolStripCombo)
    Public Flag_SaveDataLog As Boolean = False
    Public Flag_Record_FileCreated As Boolean = False

    Dim listP450 As New List(Of String)()


    Dim listAllP450 As New List(Of String)()
    '' <summary>
    '' The code for excel report variables
    '' </summary>

    Dim BlockName As Object = ""


#Region "Graph Variables"

    ''' <summary>
    ''' A ZedGraph PointPairList holds x/y pairs. This one starts empty.
    ''' </summary>
    Dim zg1_list1 As New PointPairList()

#End Region

    ''' <summary>
    ''' Instance field initializers run after the base Form constructor and before the rest of this
    ''' body. Every array, list, delegate and string above is therefore already set when
    ''' InitializeComponent creates the designer controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures that MyBase.Dispose runs even when disposing the designer components
        ' throws. The form's own handle and controls are therefore still released.
        Try
            ' The components container is released only when disposing is True, which is the path
            ' taken by an explicit Dispose call. It is also skipped when the designer created no
            ' components and the field is still Nothing.
            If disposing AndAlso (components IsNot Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
