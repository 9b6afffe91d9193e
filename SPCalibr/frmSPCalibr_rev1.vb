' Runs a serial session with a pyrometer to check its calibration and adjust it at a single point.
' Connect scans bus addresses over the chosen COM port until the protocol module reports a device.
' SinglePointCalibration then switches the device with mode "0006", reads its identity and
' parameters into the form, and starts Timer2 to poll the temperature. The step buttons, the set
' button, the emissivity box and the color radio buttons write new values back to the device.
' State passes through module-level globals such as PyroAdd1, ErrorCode and ExcaptionCd, which
' each protocol call sets and the display helpers read; disconnecting or closing writes mode
' "0004" and closes the port.
Imports SPCalibr.ModMT500Protocol
Imports System.Threading
Public Class frmSPCalibr_rev1
    Dim i As Integer
    ''' <summary>
    ''' Start address of the connect scan, taken from cmbAddress1; btnConnect forces that text to
    ''' "01", so the scan begins at 1.
    ''' </summary>
    Dim PosScanning As Integer
    ''' <summary>
    ''' The port name, baud rate and timeouts given here are replaced in btnConnect before the port
    ''' is opened.
    ''' </summary>
    Private WithEvents port1 As New IO.Ports.SerialPort("Com10", 19200, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
    ''' <summary>
    ''' Checked on every pass of the address scan; btnConnect sets it True just before scanning, and
    ''' if it is False after the loop the form is closed.
    ''' </summary>
    Dim keepLoopAlive As Boolean
    Dim SerialNumber As String
    ''' <summary>
    ''' Step and decimal places for the emissivity box in single-color mode; the two-color pair
    ''' below uses a finer step of 0.001 with three decimals.
    ''' </summary>
    Dim emiss_singleclr_increment_nos As Double = 0.01
    Dim emiss_singleclr_decimals As Double = 2
    Dim Flag_ShowForm As Boolean = False
    Dim emiss_Twoclr_increment_nos As Double = 0.001
    Dim emiss_Twoclr_decimals As Double = 3
    ''' <summary>
    ''' Limits that SingleColor_EmissivitySettings applies to txtEmissivity1, so single-color values
    ''' stay within 0.01 to 1.
    ''' </summary>
    Dim Emiss_Min_SingleClr_Range As Double = 0.01
    Dim Emiss_Max_SingleClr_Range As Double = 1

    ''' <summary>
    ''' When a device session is open, this returns the device to mode "0004" before the port is
    ''' released, the same steps btt_X_SPC_Click takes on disconnect.
    ''' </summary>
    Private Sub frmSPCalibr_rev1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If port1.IsOpen Then

            ' Both timers are stopped first, so no temperature poll or memory flush runs between
            ' the mode write and the port close; the pauses of 100 and 200 ms separate the two.
            Timer3.Stop()
            Thread.Sleep(100)
            Timer2.Stop()
            Thread.Sleep(200)
            WriteSegment18_SwitchPyrometerMode(PyroAdd1, "0004", port1, Me)
            displayErrorMessage_Calibr_SiIngas(ErrorCode)
            DisplayExcaptionMsg()
            ' Failures while closing or disposing are swallowed, so Application.Exit below always
            ' runs.
            Try
                Thread.Sleep(200)
                port1.Close()
                Thread.Sleep(200)
                port1.Dispose()
            Catch ex As Exception

            End Try
        End If
        ' Ends the whole application, not just this form, whether or not a port was open.
        Application.Exit()
    End Sub
    ''' <summary>
    ''' btt_X_SPC stays disabled until a device is found, so there is nothing to disconnect before
    ''' Connect succeeds.
    ''' </summary>
    Private Sub frmSPCalibr_rev1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btt_X_SPC.Enabled = False
        MessageBox.Show("Software for the temperature-adjustment of selected PELNELIN pyrometers." & vbCrLf & _
                               "Kindly go through help section to find supported models with " & vbCrLf & _
                               "firmware version number." & vbCrLf & _
                               " " & vbCrLf & _
                               "Use software to checks the calibration of the instruments and " & vbCrLf & _
                               " If necessary adjusts them at single point", SWVersion)
        ' Creating Dropdown Items for Com Ports
        AvailableComPorts(cmbComPorts)
        ' Creating Dropdown Items for Address
        FillPyrometerAddress(cmbAddress1)
    End Sub
    ''' <summary>
    ''' Each entry is "0" followed by the number, so 1 gives "01", 10 gives "010" and 255 gives
    ''' "0255"; Val and CInt elsewhere read all of them back as plain numbers.
    ''' </summary>
    Private Sub FillPyrometerAddress(ByVal combo As ComboBox)
        Dim i As Integer
        combo.Items.Clear()
        For i = 1 To 255
            combo.Items.Add("0" & i)
        Next
    End Sub
    ''' <summary>
    ''' Lists the port names the system reports, in the order returned; with no ports the combo is
    ''' left empty.
    ''' </summary>
    Private Sub AvailableComPorts(ByVal com As ComboBox)
        Dim myPortName As String
        Dim ports() As String
        ports = IO.Ports.SerialPort.GetPortNames()
        com.Items.Clear()
        For Each myPortName In ports
            com.Items.Add(myPortName)
        Next myPortName

    End Sub
    ''' <summary>
    ''' Configures and opens port1, scans addresses for a responding device, and on success stores
    ''' its address in PyroAdd1 and starts the calibration session.
    ''' </summary>
    Private Sub btnConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Dim a, baudrateNew As Integer
        Dim scanAddress As Integer
        ' A model other than "G2" or "Others" leaves Dev_BaudRate and Model at their earlier
        ' values, and the response-time list is not rebuilt.
        If cmbModel.Text = "G2" Then
            Dev_BaudRate = 9600
            Model = "Two Wire"
            FillResponseTime()
        ElseIf cmbModel.Text = "Others" Then
            Dev_BaudRate = 19200
            Model = "Others"
            FillResponseTime()
        End If
        i = CInt("02")
        ' Because the address text is set to "01" just here, the check below can fail only on an
        ' empty COM port choice.
        cmbAddress1.Text = "01"
        If (Len(cmbComPorts.Text) > 0 And Len(cmbAddress1.Text) > 0) Then
            TextBox1.Visible = True
            TextBox1.Focus()
            PosScanning = Val(cmbAddress1.Text)
            ExcaptionCd = 0
            ' A port left open from an earlier session is closed first, so the settings below can
            ' be changed.
            If port1.IsOpen = True Then
                port1.Close()
                Thread.Sleep(200)
                port1.Dispose()
            End If
            Try
                With port1
                    .PortName = cmbComPorts.Text
                    ' The two setups differ only in speed and timeouts: 9600 baud with 5000 ms
                    ' read and 500 ms write for two-wire, and 19200 baud with 700 ms and 200 ms
                    ' for the others.
                    If Model = "Two Wire" Then
                        .BaudRate = 9600
                        .Parity = IO.Ports.Parity.None
                        .DataBits = 8
                        .StopBits = IO.Ports.StopBits.One
                        .ReadBufferSize = 700
                        .WriteBufferSize = 500
                        .NewLine = vbNullChar
                        .ReadTimeout = 5000
                        .WriteTimeout = 500
                    ElseIf Model = "Others" Then
                        .BaudRate = 19200
                        .Parity = IO.Ports.Parity.None
                        .DataBits = 8
                        .StopBits = IO.Ports.StopBits.One
                        .ReadBufferSize = 700
                        .WriteBufferSize = 500
                        .NewLine = vbNullChar
                        .ReadTimeout = 700
                        .WriteTimeout = 200
                    End If
                End With
                Try
                    port1.Open()
                    ' DTR and RTS are raised only once the port has opened.
                    port1.DtrEnable = True
                    port1.RtsEnable = True
                Catch ex1 As IO.IOException
                    _StatusBar1_Panel1.Text = "Port does not exist, check Comport !"
                Catch ex2 As UnauthorizedAccessException
                    _StatusBar1_Panel1.Text = "UnauthorizedAccessException- Port is already open"
                Catch ex3 As ArgumentException
                    _StatusBar1_Panel1.Text = "ArgumentException"
                Catch ex4 As InvalidOperationException
                    _StatusBar1_Panel1.Text = "InvalidOperationException"
                End Try

            Catch ex1 As UnauthorizedAccessException
                ExcaptionCd = 1

            Catch ex2 As InvalidOperationException
                ExcaptionCd = 2
            Catch ex3 As TimeoutException
                ExcaptionCd = 3
            End Try

            ' Shows the outer exception result; when ExcaptionCd is 0 this clears the status bar.
            DisplayExcaptionMsg()

            If ExcaptionCd = 0 Then
                'start's the baud rate for baud scanning
                PosScanning = CInt(cmbAddress1.Text)
                DeviceConnected = False
                keepLoopAlive = True
                ' Tries each address from the start address up to 255 and stops at the first one
                ' for which the module sets DeviceConnected; with start 1 that is at most 255
                ' attempts.
                For scanAddress = PosScanning To 255
                    If Not keepLoopAlive Then Exit For
                    ' Lets the form repaint the status text and handle input while the scan blocks
                    ' the UI thread.
                    Application.DoEvents()
                    _StatusBar1_Panel1.Text = "Please Wait..........Connecting device with address number: " & scanAddress
                    ' The scan always uses 19200 baud, whichever model was selected.
                    ScanDeviceAddress_UsingBaudRate_old(19200, scanAddress, port1)
                    If (DeviceConnected = True) Then
                        _StatusBar1_Panel1.Text = ""
                        Exit For
                    End If
                Next
                If Not keepLoopAlive Then
                    Thread.CurrentThread.Abort()
                    Me.Close()
                End If
                ' The found address is copied to PyroAdd1 and GlobalLineAddress is cleared, so a
                ' later scan starts from an empty value; every later write is gated on PyroAdd1
                ' being non-empty.
                If DeviceConnected = True Then
                    PyroAdd1 = GlobalLineAddress
                    GlobalLineAddress = ""
                    _StatusBar1_Panel1.Text = "Pyrometer Address - " & PyroAdd1
                    ComPortNumber = cmbComPorts.Text
                    ' The connect button is disabled only after the session setup returns.
                    SinglePointCalibration()
                    btnConnect.Enabled = False
                    btt_X_SPC.Enabled = True

                ElseIf DeviceConnected = False Then
                    _StatusBar1_Panel1.Text = "Device not connected, Check COM Port and Address!"
                End If
            End If

        Else
            If cmbComPorts.Text = "" Then
                MessageBox.Show("Please, select a correct COM Port", SWVersion)
                _StatusBar1_Panel1.Text = ""
            ElseIf cmbAddress1.Text = "" Then
                MessageBox.Show("Please, select a device address", SWVersion)
                _StatusBar1_Panel1.Text = ""
            Else
                MessageBox.Show("Please, select a correct COM Port and device address", SWVersion)
                _StatusBar1_Panel1.Text = ""
            End If
            TextBox1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Enters adjustment mode, reads model, serial number, firmware and sensor type, response time,
    ''' emissivity and the adjustment value, sets up the controls for single- or two-color use, and
    ''' starts polling.
    ''' </summary>
    Private Sub SinglePointCalibration()
        If Len(PyroAdd1) > 0 Then
            'For PCalib And Adjust
            ' Write Segment18. Pyrometer Mode Switch-Address_from Eeprom To Flash 

            MessageBox.Show("Please activate infrared source and wait," & vbCrLf & "until the desired temperature is reached !", SWVersion)
            ' Mode "0006" starts the session; btt_X_SPC_Click and FormClosed write "0004" to end
            ' it.
            WriteSegment18_SwitchPyrometerMode(PyroAdd1, "0006", port1, Me)
            displayErrorMessage_Calibr_SiIngas(ErrorCode)
            DisplayExcaptionMsg()
            If (ExcaptionCd = 0) Then
                displayErrorMessage_Calibr_SiIngas(ErrorCode)
                ' Only the identity and response-time reads depend on Flag_SwitchMode; the segment
                ' 4 and 28 reads below run whenever ExcaptionCd is 0.
                If (Flag_SwitchMode = True) Then
                    Read_Segment14_SensorModelNo(PyroAdd1, port1, Me)
                    DisplayExcaptionMsg()
                    If (ExcaptionCd = 0) Then
                        displayErrorMessage_Calibr_SiIngas(ErrorCode)
                        If (ErrorCode = 0) Then
                            RemoveSpace(strSModelNumber_Dev1)
                            ' After spaces are stripped, the same eight-character word used in the
                            ' comparison is put in front of the model number when the text does
                            ' not already start with it.
                            If (Mid(strStringWithoutSpace, 1, 8) = "PELNELIN") Then
                                txtModelNo.Text = strStringWithoutSpace
                            Else
                                txtModelNo.Text = "PELNELIN " + strStringWithoutSpace
                            End If
                        End If
                    End If
                    Read_Segment20_SensorSrNo(PyroAdd1, port1, Me)
                    DisplayExcaptionMsg()
                    If (ExcaptionCd = 0) Then
                        displayErrorMessage_Calibr_SiIngas(ErrorCode)
                        If (ErrorCode = 0) Then
                            txtSerialNo.Text = SensorSerialNo_Dev1
                            SerialNumber = txtSerialNo.Text
                        End If
                    End If
                    Read_Segment19_SWVer_SensorType(PyroAdd1, port1, Me)
                    DisplayExcaptionMsg()
                    If (ExcaptionCd = 0) Then
                        displayErrorMessage_Calibr_SiIngas(ErrorCode)
                        If (ErrorCode = 0) Then
                            txtSWVersion.Text = SWVer_Dev1
                            ' The sensor type is matched both unpadded and as four digits, so "2"
                            ' and "0002" both give "Two color"; any other value leaves the text
                            ' box unchanged.
                            If (SensorType_Dev1 = "1" Or SensorType_Dev1 = "0001") Then
                                txtSensorType.Text = "Single color"
                            ElseIf (SensorType_Dev1 = "2" Or SensorType_Dev1 = "0002") Then
                                txtSensorType.Text = "Two color"
                            ElseIf (SensorType_Dev1 = "3" Or SensorType_Dev1 = "0003") Then
                                txtSensorType.Text = "Thermopile"
                            End If
                        End If
                    End If
                    Read_Segment1(PyroAdd1, port1, Me)
                    DisplayExcaptionMsg()
                    If (ExcaptionCd = 0) Then
                        displayErrorMessage_Calibr_SiIngas(ErrorCode)
                        If (ErrorCode = 0) Then
                            ' The Tau code from segment 1 is mapped by the table for the current
                            ' Model; both tables select items in the list FillResponseTime built
                            ' for that same Model.
                            If Model = "Others" Then
                                SetTextBoxParameterofDev1_BasedOnSegment1()
                            Else
                                SetTextBoxParameterofDev1_BasedOnSegment1_TwoWire()
                            End If
                        End If
                    End If
                End If
                Read_Segment4_UsingBaudRate_new(1, PyroAdd1, Dev_BaudRate, port1)
                Read_Segment28_UsingBaudRate_new(1, PyroAdd1, Dev_BaudRate, port1)
                ' A single-color sensor cannot switch modes, so the two-color option is disabled
                ' and unchecked.
                If SensorType_Dev1 = 1 Or SensorType_Dev1 = "0001" Then
                    Rdbtt_SingleClr.Checked = True
                    Rdbtt_TwoClr.Enabled = False
                    Rdbtt_TwoClr.Checked = False
                    txt_Original_Emiss.Text = Emiss_Dev1
                    ' txt_hex1, the value shown by btt_set_Click, is seeded only in this branch.
                    txt_hex.Text = SPC_1
                    txt_hex1.Text = SPC_1
                    ' Assigning Value raises txtEmissivity1_ValueChanged, which writes the value
                    ' straight back to the device because PyroAdd1 is set and the port is open.
                    ' The value must also lie inside the control's Minimum and Maximum, or the
                    ' assignment throws, so a two-color minimum left from an earlier device is
                    ' lowered first; lowering it moves no value.
                    txtEmissivity1.Minimum = 0
                    txtEmissivity1.Value = Emiss_Dev1
                    SingleColor_EmissivitySettings()
                ElseIf SensorType_Dev1 = 2 Or SensorType_Dev1 = "0002" Then
                    ' A two-color sensor reports its current mode through segment 2:
                    ' ColourFlag_Dev1 0 sets up single-color controls and 1 sets up two-color
                    ' ones.
                    Read_Segment2_UsingBaudRate_new(1, PyroAdd1, Dev_BaudRate, port1)
                    displayErrorMessage_ParameterScreen_Dev1(ErrorCode)
                    DisplayExcaptionMsg_Dev1()
                    If ColourFlag_Dev1 = 0 Then
                        Rdbtt_SingleClr.Checked = True
                        Rdbtt_TwoClr.Enabled = True
                        txt_Original_Emiss.Text = Emiss_Dev1
                        txt_hex.Text = SPC_1
                        txtEmissivity1.Minimum = 0
                        txtEmissivity1.Value = Emiss_Dev1
                        SingleColor_EmissivitySettings()
                    ElseIf ColourFlag_Dev1 = 1 Then
                        Rdbtt_TwoClr.Checked = True
                        Rdbtt_SingleClr.Enabled = True
                        txt_Original_Emiss.Text = EmissSlope_Dev1
                        txt_hex.Text = SPC_2
                        ' The slope must fit the limits in force, so a single-color maximum left
                        ' from an earlier device is raised first; raising it moves no value. The
                        ' two-color limits of 0.75..1.25 are applied after it.
                        txtEmissivity1.Maximum = 1.25D
                        txtEmissivity1.Value = EmissSlope_Dev1
                        TwoColor_EmissivitySettings()
                    End If
                End If
                'Read Segment9-Pyrometer Transmission Cofficient
                If Model <> "Others" Then
                    Read_Segment9_UsingBaudRate_new(1, PyroAdd1, Dev_BaudRate, port1)
                    displayErrorMessage_ParameterScreen_Dev1(ErrorCode)
                    DisplayExcaptionMsg_Dev1()
                End If
                ' For "G2" the emissivity box and its label are hidden; for "Others" they are
                ' shown, and each model gets its own group box.
                If cmbModel.Text = "G2" Then
                    Frame_SPC.Visible = True
                    grp_pyrotype_TwoWire.Visible = True
                    cmbModel.Visible = False
                    lbl_emissname.Visible = False
                    txtEmissivity1.Visible = False
                ElseIf cmbModel.Text = "Others" Then
                    Frame_SPC.Visible = True
                    grp_pyrotype_others.Visible = True
                    cmbModel.Visible = False
                    lbl_emissname.Visible = True
                    txtEmissivity1.Visible = True
                End If

                ' Timer2 polls at the interval the response-time table gave Timer1; when no Tau
                ' code matched, Timer1 keeps whatever interval it already had.
                Timer2.Interval = Timer1.Interval
                Timer2.Start()
                ' Timer3 runs FlushMemory alongside the temperature poll for the rest of the
                ' session.
                Timer3.Start()
                grpTempWindow_SPC.Visible = True
                txtTemperature1_SPC.Text = ""

            End If

        End If
    End Sub
    ''' <summary>
    ''' Builds the response-time list that the Segment1 mapping methods index by position: 12
    ''' entries for "Others" and 6 for two-wire, so the highest indexes used are 11 and 5.
    ''' </summary>
    Private Sub FillResponseTime()
        Dim i As Integer
        cmbResponseTime.Items.Clear()
        If Model = "Others" Then
            With cmbResponseTime
                .Items.Add("20 mSec")
                .Items.Add("50 mSec")
                .Items.Add("100 mSec")
                .Items.Add("200 mSec")
                .Items.Add("300 mSec")
                .Items.Add("500 mSec")
                .Items.Add("1 Sec.")
                .Items.Add("2 Sec.")
                .Items.Add("3 Sec.")
                .Items.Add("4 Sec.")
                .Items.Add("5 Sec.")
                .Items.Add("10 Sec.")
            End With
        Else
            With cmbResponseTime
                .Items.Add("250 mSec")
                .Items.Add("500 mSec")
                .Items.Add("1 Sec.")
                .Items.Add("2 Sec.")
                .Items.Add("5 Sec.")
                .Items.Add("10 Sec.")
            End With
        End If
    End Sub

    ''' <summary>
    ''' Like DisplayExcaptionMsg, but prefixes DeviceName1 and, on code 0, leaves just the prefix
    ''' instead of clearing the status bar.
    ''' </summary>
    Public Sub DisplayExcaptionMsg_Dev1()
        On Error Resume Next
        If ExcaptionCd > 0 Then
            If ExcaptionCd = 1 Then
                _StatusBar1_Panel1.Text = DeviceName1 & " Msg :-" & ExcaptionPort_1
            ElseIf ExcaptionCd = 2 Then
                _StatusBar1_Panel1.Text = DeviceName1 & " Msg :-" & ExcaptionPort_2
            ElseIf ExcaptionCd = 3 Then
                _StatusBar1_Panel1.Text = DeviceName1 & " Msg :-" & ExcaptionPort_3
            End If
        Else
            _StatusBar1_Panel1.Text = DeviceName1 & " Msg :-"
        End If
    End Sub
    ''' <summary>
    ''' Maps the two-wire Tau code to a list position and a poll interval, then replaces Tau_Dev1
    ''' with the display text; for example "7" selects index 1, "500 mSec", and polls every 1000 ms.
    ''' An unknown code changes nothing.
    ''' </summary>
    Public Sub SetTextBoxParameterofDev1_BasedOnSegment1_TwoWire()
        If Tau_Dev1 = "2" Then
            cmbResponseTime.SelectedIndex = 0
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 500
            Timer2.Interval = 500
        ElseIf Tau_Dev1 = "7" Then
            cmbResponseTime.SelectedIndex = 1
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 1000
            Timer2.Interval = 1000
        ElseIf Tau_Dev1 = "15" Then
            cmbResponseTime.SelectedIndex = 2
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 2000
            Timer2.Interval = 2000
        ElseIf Tau_Dev1 = "35" Then
            cmbResponseTime.SelectedIndex = 3
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 5000
            Timer2.Interval = 5000
        ElseIf Tau_Dev1 = "90" Then
            cmbResponseTime.SelectedIndex = 4
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 7000
            Timer2.Interval = 7000
        ElseIf Tau_Dev1 = "195" Then
            cmbResponseTime.SelectedIndex = 5
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 10000
            Timer2.Interval = 10000
        End If
    End Sub
    ''' <summary>
    ''' Same mapping for the "Others" model, where the poll interval equals the response time; for
    ''' example "50" selects index 5, "500 mSec", and sets both timers to 500 ms.
    ''' </summary>
    Public Sub SetTextBoxParameterofDev1_BasedOnSegment1()
        If Tau_Dev1 = "1" Then
            cmbResponseTime.SelectedIndex = 0
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 20
            Timer2.Interval = 20
        ElseIf Tau_Dev1 = "3" Then
            cmbResponseTime.SelectedIndex = 1
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 50
            Timer2.Interval = 50
        ElseIf Tau_Dev1 = "5" Then
            cmbResponseTime.SelectedIndex = 2
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 100
            Timer2.Interval = 100
        ElseIf Tau_Dev1 = "10" Then
            cmbResponseTime.SelectedIndex = 3
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 200
            Timer2.Interval = 200
        ElseIf Tau_Dev1 = "30" Then
            cmbResponseTime.SelectedIndex = 4
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 300
            Timer2.Interval = 300
        ElseIf Tau_Dev1 = "50" Then
            cmbResponseTime.SelectedIndex = 5
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 500
            Timer2.Interval = 500
        ElseIf Tau_Dev1 = "100" Then
            cmbResponseTime.SelectedIndex = 6
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 1000
            Timer2.Interval = 1000
        ElseIf Tau_Dev1 = "300" Then
            cmbResponseTime.SelectedIndex = 7
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 2000
            Timer2.Interval = 2000
        ElseIf Tau_Dev1 = "500" Then
            cmbResponseTime.SelectedIndex = 8
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 3000
            Timer2.Interval = 3000
        ElseIf Tau_Dev1 = "1000" Then
            cmbResponseTime.SelectedIndex = 9
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 4000
            Timer2.Interval = 4000
        ElseIf Tau_Dev1 = "3000" Then
            cmbResponseTime.SelectedIndex = 10
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 5000
            Timer2.Interval = 5000
        ElseIf Tau_Dev1 = "5000" Then
            cmbResponseTime.SelectedIndex = 11
            Tau_Dev1 = cmbResponseTime.Text
            Timer1.Interval = 10000
            Timer2.Interval = 10000
        End If
    End Sub
    ''' <summary>
    ''' Shows ErrCode1 to ErrCode7 with the device-name prefix; code 0 or any code above 7 leaves
    ''' the status bar as it was.
    ''' </summary>
    Public Sub displayErrorMessage_ParameterScreen_Dev1(ByVal strErrCd As Integer)
        If Val(strErrCd) > 0 Then
            If strErrCd = 1 Then
                _StatusBar1_Panel1.Text = DeviceName1 & " Msg :-" & ErrCode1
            ElseIf strErrCd = 2 Then
                _StatusBar1_Panel1.Text = DeviceName1 & " Msg :-" & ErrCode2
            ElseIf strErrCd = 3 Then
                _StatusBar1_Panel1.Text = DeviceName1 & " Msg :-" & ErrCode3
            ElseIf strErrCd = 4 Then
                _StatusBar1_Panel1.Text = DeviceName1 & " Msg :-" & ErrCode4
            ElseIf strErrCd = 5 Then
                _StatusBar1_Panel1.Text = DeviceName1 & " Msg :-" & ErrCode5
            ElseIf strErrCd = 6 Then
                _StatusBar1_Panel1.Text = DeviceName1 & " Msg :-" & ErrCode6
            ElseIf strErrCd = 7 Then
                _StatusBar1_Panel1.Text = DeviceName1 & " Msg :-" & ErrCode7
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps ExcaptionCd 1, 2 and 3 to the matching port messages and clears the status bar on 0.
    ''' </summary>
    Public Sub DisplayExcaptionMsg()

        If ExcaptionCd > 0 Then
            If ExcaptionCd = 1 Then
                _StatusBar1_Panel1.Text = ExcaptionPort_1
            ElseIf ExcaptionCd = 2 Then
                _StatusBar1_Panel1.Text = ExcaptionPort_2
            ElseIf ExcaptionCd = 3 Then
                _StatusBar1_Panel1.Text = ExcaptionPort_3
            End If
        Else
            _StatusBar1_Panel1.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Ends the session the same way FormClosed does, then brings back the model choice and the
    ''' connect button so another device can be connected.
    ''' </summary>
    Private Sub btt_X_SPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btt_X_SPC.Click
        If Len(PyroAdd1) > 0 Then
            Timer3.Stop()
            Thread.Sleep(100)
            Timer2.Stop()
            Thread.Sleep(200)
            WriteSegment18_SwitchPyrometerMode(PyroAdd1, "0004", port1, Me)
            displayErrorMessage_Calibr_SiIngas(ErrorCode)
            DisplayExcaptionMsg()
            Thread.Sleep(200)
            If port1.IsOpen = True Then
                Try
                    port1.Close()
                    Thread.Sleep(100)
                    port1.Dispose()
                Catch ex As IO.IOException

                End Try
            End If
            btnConnect.Enabled = True
            btt_X_SPC.Enabled = False
            Frame_SPC.Visible = False
            cmbModel.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Like displayErrorMessage_ParameterScreen_Dev1 without the prefix, except that code 0 clears
    ''' the status bar.
    ''' </summary>
    Public Sub displayErrorMessage_Calibr_SiIngas(ByVal strErrCd As Integer)
        If (Val(strErrCd) > 0) Then
            If strErrCd = 1 Then
                _StatusBar1_Panel1.Text = ErrCode1
            ElseIf strErrCd = 2 Then
                _StatusBar1_Panel1.Text = ErrCode2
            ElseIf strErrCd = 3 Then
                _StatusBar1_Panel1.Text = ErrCode3
            ElseIf strErrCd = 4 Then
                _StatusBar1_Panel1.Text = ErrCode4
            ElseIf strErrCd = 5 Then
                _StatusBar1_Panel1.Text = ErrCode5
            ElseIf strErrCd = 6 Then
                _StatusBar1_Panel1.Text = ErrCode6
            ElseIf strErrCd = 7 Then
                _StatusBar1_Panel1.Text = ErrCode7
            End If
        Else
            _StatusBar1_Panel1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Each tick reads segment 0 and shows either the temperature or the message for the status
    ''' code; the temperature field is updated only when the status is 0.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Read_Segment0(PyroAdd1, port1, Me)
        displayErrorMessage_Calibr_SiIngas(ErrorCode)
        DisplayExcaptionMsg()
        ' Errors raised from here on are skipped, so an unexpected status value cannot stop the
        ' timer handler.
        On Error Resume Next
        If ExcaptionCd = 0 Then
            If strStatusCd = 0 Then
                _StatusBar1_Panel1.Text = ""
                txtTemperature1_SPC.Text = PyroTemp_Dev1
            ElseIf strStatusCd = 1 Then
                _StatusBar1_Panel1.Text = strStatusCd_1
            ElseIf strStatusCd = 2 Then
                _StatusBar1_Panel1.Text = strStatusCd_2
            ElseIf strStatusCd = 3 Then
                _StatusBar1_Panel1.Text = strStatusCd_3
            ElseIf strStatusCd = 4 Then
                _StatusBar1_Panel1.Text = strStatusCd_4
            ElseIf strStatusCd = 5 Then
                _StatusBar1_Panel1.Text = strStatusCd_5
            ElseIf strStatusCd = 6 Then
                _StatusBar1_Panel1.Text = strStatusCd_6
            ElseIf strStatusCd = 7 Then
                _StatusBar1_Panel1.Text = strStatusCd_7
            ElseIf strStatusCd = 8 Then
                _StatusBar1_Panel1.Text = strStatusCd_8
            ElseIf strStatusCd = 9 Then
                _StatusBar1_Panel1.Text = strStatusCd_9
            ElseIf strStatusCd = 10 Then
                _StatusBar1_Panel1.Text = strStatusCd_10
            ElseIf strStatusCd = 11 Then
                _StatusBar1_Panel1.Text = strStatusCd_11
            ElseIf strStatusCd = 12 Then
                _StatusBar1_Panel1.Text = strStatusCd_12
            ElseIf strStatusCd = 13 Then
                _StatusBar1_Panel1.Text = strStatusCd_13
            ElseIf strStatusCd = 14 Then
                _StatusBar1_Panel1.Text = strStatusCd_14
            End If
        End If
    End Sub

    ''' <summary>
    ''' These helpers let each step button lock the other three while its write runs.
    ''' </summary>
    Private Sub Disable_DN1()
        btt_DN1.Enabled = False
    End Sub

    Private Sub Disable_DN2()
        btt_DN2.Enabled = False
    End Sub
    Private Sub Disable_Up1()
        btt_Up1.Enabled = False
    End Sub
    Private Sub Disable_Up2()
        btt_Up2.Enabled = False
    End Sub
    Private Sub Enable_DN1()
        btt_DN1.Enabled = True
    End Sub

    Private Sub Enable_DN2()
        btt_DN2.Enabled = True
    End Sub
    Private Sub Enable_Up1()
        btt_Up1.Enabled = True
    End Sub
    Private Sub Enable_Up2()
        btt_Up2.Enabled = True
    End Sub
    ''' <summary>
    ''' Each step button moves the adjustment value by a fixed amount, checks the 1 to 10000 range,
    ''' shows it in hex and writes it to the segment for the checked color mode.
    ''' </summary>
    Private Sub btt_Up1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btt_Up1.Click
        Dim new_Address As Double
        If Len(PyroAdd1) > 0 And port1.IsOpen = True And ExcaptionCd = 0 Then
            Disable_Up2()
            Disable_DN1()
            Disable_DN2()
            ' For example, if txt_hex converts to 1000, this gives 968, shown as "3C8".
            new_Address = ConvertHexadecimalToDecimal(txt_hex.Text) - 32
            ' Out-of-range results are neither shown nor written; only the message appears.
            If (new_Address >= 1 And new_Address <= 10000) Then
                txt_hex.Text = Hex(new_Address)
                ' Polling is stopped around the write, so no segment 0 read is sent while the new
                ' value goes out.
                Timer2.Stop()
                Thread.Sleep(200)
                ' With neither color option checked, nothing is written, but the hex text has
                ' already changed.
                If Rdbtt_SingleClr.Checked Then
                    WriteSegment28_SPC(PyroAdd1, new_Address, port1)
                ElseIf Rdbtt_TwoClr.Checked Then
                    WriteSegment28_SPC2(PyroAdd1, new_Address, port1)
                End If
                Thread.Sleep(20)
                Timer2.Start()
            Else
                MsgBox("The range is from 1 to 10000!", MsgBoxStyle.Information, SWVersion)
            End If
            Enable_Up2()
            Enable_DN1()
            Enable_DN2()
        Else
            MsgBox("Device not connected", MsgBoxStyle.Information, SWVersion)
        End If
    End Sub
    ''' <summary>
    ''' Steps by 8 instead of 32; from 1000 it gives 992, shown as "3E0".
    ''' </summary>
    Private Sub btt_Up2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btt_Up2.Click
        Dim new_Address As Double
        If Len(PyroAdd1) > 0 And port1.IsOpen = True And ExcaptionCd = 0 Then
            Disable_Up1()
            Disable_DN1()
            Disable_DN2()
            new_Address = ConvertHexadecimalToDecimal(txt_hex.Text) - 8
            If (new_Address >= 1 And new_Address <= 10000) Then
                txt_hex.Text = Hex(new_Address)
                Timer2.Stop()
                Thread.Sleep(200)
                If Rdbtt_SingleClr.Checked Then
                    WriteSegment28_SPC(PyroAdd1, new_Address, port1)
                ElseIf Rdbtt_TwoClr.Checked Then
                    WriteSegment28_SPC2(PyroAdd1, new_Address, port1)
                End If
                Thread.Sleep(20)
                Timer2.Start()
            Else
                MsgBox("The range is from 1 to 10000!", MsgBoxStyle.Information, SWVersion)
            End If
            Enable_Up1()
            Enable_DN1()
            Enable_DN2()
        Else
            MsgBox("Device not connected", MsgBoxStyle.Information, SWVersion)
        End If
    End Sub
    ''' <summary>
    ''' Steps upward by 32; from 1000 it gives 1032, shown as "408".
    ''' </summary>
    Private Sub btt_DN1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btt_DN1.Click
        Dim new_Address As Double
        If Len(PyroAdd1) > 0 And port1.IsOpen = True And ExcaptionCd = 0 Then
            Disable_Up1()
            Disable_Up2()
            Disable_DN2()
            new_Address = ConvertHexadecimalToDecimal(txt_hex.Text) + 32
            If (new_Address >= 1 And new_Address <= 10000) Then
                txt_hex.Text = Hex(new_Address)
                Timer2.Stop()
                Thread.Sleep(200)
                If Rdbtt_SingleClr.Checked Then
                    WriteSegment28_SPC(PyroAdd1, new_Address, port1)
                ElseIf Rdbtt_TwoClr.Checked Then
                    WriteSegment28_SPC2(PyroAdd1, new_Address, port1)
                End If
                Thread.Sleep(20)
                Timer2.Start()

            Else
                MsgBox("The range is from 1 to 10000!", MsgBoxStyle.Information, SWVersion)
            End If
            Enable_Up2()
            Enable_Up1()
            Enable_DN2()
        Else
            MsgBox("Device not connected", MsgBoxStyle.Information, SWVersion)
        End If
    End Sub
    ''' <summary>
    ''' Steps upward by 8; from 1000 it gives 1008, shown as "3F0".
    ''' </summary>
    Private Sub btt_DN2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btt_DN2.Click
        Dim new_Address As Double
        If Len(PyroAdd1) > 0 And port1.IsOpen = True And ExcaptionCd = 0 Then
            Disable_Up1()
            Disable_Up2()
            Disable_DN1()
            new_Address = ConvertHexadecimalToDecimal(txt_hex.Text) + 8
            If (new_Address >= 1 And new_Address <= 10000) Then
                txt_hex.Text = Hex(new_Address)
                Timer2.Stop()
                Thread.Sleep(200)
                If Rdbtt_SingleClr.Checked Then
                    WriteSegment28_SPC(PyroAdd1, new_Address, port1)
                ElseIf Rdbtt_TwoClr.Checked Then
                    WriteSegment28_SPC2(PyroAdd1, new_Address, port1)
                End If
                Thread.Sleep(20)
                Timer2.Start()

            Else
                MsgBox("The range is from 1 to 10000!", MsgBoxStyle.Information, SWVersion)
            End If
            Enable_Up1()
            Enable_Up2()
            Enable_DN1()
        Else
            MsgBox("Device not connected", MsgBoxStyle.Information, SWVersion)
        End If
    End Sub
    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    ''' <summary>
    ''' Minimum is set before Maximum. NumericUpDown moves a current value that falls outside new
    ''' limits to the nearest limit, which raises ValueChanged and so writes that value to the
    ''' device while a session is open.
    ''' </summary>
    Private Sub SingleColor_EmissivitySettings()
        lbl_emissname.Text = "Emiss"
        txtEmissivity1.Increment = emiss_singleclr_increment_nos
        txtEmissivity1.DecimalPlaces = emiss_singleclr_decimals
        txtEmissivity1.Minimum = Emiss_Min_SingleClr_Range
        txtEmissivity1.Maximum = Emiss_Max_SingleClr_Range
    End Sub
    ''' <summary>
    ''' Two-color limits of 0.75 to 1.25; applying them can clamp a single-color value the same way.
    ''' </summary>
    Private Sub TwoColor_EmissivitySettings()
        lbl_emissname.Text = "Emiss ratio"
        txtEmissivity1.Increment = emiss_Twoclr_increment_nos
        txtEmissivity1.DecimalPlaces = emiss_Twoclr_decimals
        txtEmissivity1.Minimum = 0.75D
        txtEmissivity1.Maximum = 1.25D
    End Sub


    ''' <summary>
    ''' Only a two-color sensor is switched on the device; for other sensors only the control limits
    ''' change.
    ''' </summary>
    Private Sub Rdbtt_SingleClr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rdbtt_SingleClr.Click
        If Len(PyroAdd1) > 0 And port1.IsOpen = True And ExcaptionCd = 0 Then
            SingleColor_EmissivitySettings()
            ' Limits are set before the value is loaded, so it fits, and set again afterwards.
            If SensorType_Dev1 = 2 Then
                'Read Segment4-method 1 by Two color  or Method 2 by single color
                Read_Segment4_UsingBaudRate_new(1, PyroAdd1, 19200, port1)
                ' Writes 0 to segment 2 to select single-color operation, the same flag value
                ' SinglePointCalibration reads as single color.
                WriteSegment2_SensorTSwitch_UsingBaudRate(PyroAdd1, 0, port1)
                Read_Segment28_UsingBaudRate_new(1, PyroAdd1, 19200, port1)
                txt_hex.Text = SPC_1
                txt_Original_Emiss.Text = Emiss_Dev1
                txtEmissivity1.Value = Emiss_Dev1
                SingleColor_EmissivitySettings()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Applies two-color limits, switches the device with flag 1 in segment 2, rereads emissivity
    ''' and the adjustment value, and loads the slope into the box.
    ''' </summary>
    Private Sub Rdbtt_TwoClr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rdbtt_TwoClr.Click
        If Len(PyroAdd1) > 0 And port1.IsOpen = True And ExcaptionCd = 0 Then
            TwoColor_EmissivitySettings()
            Read_Segment4_UsingBaudRate_new(1, PyroAdd1, 19200, port1)
            ' Unlike the single-color handler, this runs without checking the sensor type.
            WriteSegment2_SensorTSwitch_UsingBaudRate(PyroAdd1, 1, port1)
            Read_Segment28_UsingBaudRate_new(1, PyroAdd1, 19200, port1)
            txt_hex.Text = SPC_2
            txt_Original_Emiss.Text = EmissSlope_Dev1
            txtEmissivity1.Value = EmissSlope_Dev1
            TwoColor_EmissivitySettings()
        End If
    End Sub

    ''' <summary>
    ''' Runs FlushMemory on each Timer3 tick while a session is open.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Every change to the box, whether made by the user or by code, is written at once: the slope
    ''' for two-color, emissivity otherwise.
    ''' </summary>
    Private Sub txtEmissivity1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmissivity1.ValueChanged
        If Len(PyroAdd1) > 0 And port1.IsOpen = True And ExcaptionCd = 0 Then
            If Rdbtt_TwoClr.Checked Then
                WriteSegment4_EmissivitySlope(PyroAdd1, txtEmissivity1.Value, port1)
                displayErrorMessage_ParameterScreen_Dev1(ErrorCode)
                DisplayExcaptionMsg()
            Else
                WriteSegment4_Emissivity(PyroAdd1, txtEmissivity1.Value, port1)
                displayErrorMessage_ParameterScreen_Dev1(ErrorCode)
                DisplayExcaptionMsg()
            End If
        Else
            ' Any value change without a session, including one made by code, shows this message.
            MsgBox("Device not connected", MsgBoxStyle.Information, SWVersion)
        End If
    End Sub
    ''' <summary>
    ''' Carries no Handles clause, so nothing in this class attaches it to an event.
    ''' </summary>
    Private Sub bttClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Computes an adjustment value from the target temperature typed by the user, the sensor
    ''' wavelength and the sensor temperature, then writes it to segment 28 in single-color form.
    ''' </summary>
    Private Sub btt_set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btt_set.Click
        Dim Lamda As String
        Dim Sensor_tempr As Double
        Dim new_Address As Double
        Dim Low_tempr As Double
        Dim High_tempr As Double
        Dim New_Temp As Double
        Dim delta_Temp As Double
        ' Lamda and Sensor_tempr are read from the module globals before the connection check, so
        ' the conversions run even when no device is connected.
        Lamda = ConvertHexToSingle(SwapString(strLamda1_Dev1))
        Sensor_tempr = CInt(FBght_Dev1)

        If Len(PyroAdd1) > 0 And port1.IsOpen = True And ExcaptionCd = 0 Then
            TextBox1.Visible = True
            TextBox1.Focus()
            btt_set.Enabled = False
            ' The text is converted to a number and 273 is added; entering 1000 gives 1273.
            New_Temp = txt_userTemperature.Text + 273
            High_tempr = (Exp((((14388 / Lamda) * (1 / (New_Temp) - (1 / (Sensor_tempr)))))) * 1000)  'Ratio look-up table changed by Hardware Dept.
            ' When New_Temp equals Sensor_tempr the exponent is 0 and the value is 1000; a larger
            ' New_Temp gives a negative exponent and a value below 1000 when Lamda is positive.
            new_Address = High_tempr
            ' Uses the same 1 to 10000 range as the step buttons; a value outside it is not
            ' written.
            If (new_Address >= 1 And new_Address <= 10000) Then
                txt_hex1.Text = Hex(new_Address)
                Timer2.Stop()
                Thread.Sleep(200)
                ' This always uses the single-color write, whatever color option is checked.
                WriteSegment28_SPC(PyroAdd1, new_Address, port1)
                Thread.Sleep(20)
                Timer2.Start()

            Else
                MsgBox("This Temperature cannot be set!", MsgBoxStyle.Information, SWVersion)
            End If
            btt_set.Enabled = True
            TextBox1.Visible = False
        Else
            MsgBox("Device not connected", MsgBoxStyle.Information, SWVersion)
        End If
    End Sub

    Private Sub txt_userTemperature_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_userTemperature.ValueChanged

    End Sub

    Private Sub Frame_SPC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Frame_SPC.Enter

    End Sub

End Class
