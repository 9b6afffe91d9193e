' Finds a single pyrometer on a chosen serial port by probing bus addresses 1 to 255, then reads
' its model number, serial number, software version and sensor type into the form. It also lets
' the user write a new bus address to that device. The scan, the reads, the address write and the
' disconnect paths all share one port, which Connect configures and opens. Results pass back
' through module-level state that the device calls leave behind: DeviceConnected,
' GlobalLineAddress, PyroAdd1, ErrorCode, ExcaptionCd and FlagWriteSucess. The Display helpers
' turn those codes into status bar text. Writing an address needs a found device and an open port,
' and a successful write closes the port, so the next step is a fresh connect.
Imports System.Threading
Imports System.IO
Imports System.IO.Ports

Public Class frmPyroAddress
    Dim i As Integer
    Dim PosScanning As Integer
    ''' <summary>
    ''' The port starts with fixed settings, but Connect overwrites the name and every setting from
    ''' the form before each open.
    ''' </summary>
    Private WithEvents port1 As New System.IO.Ports.SerialPort("Com10", 19200, Parity.None, 8, StopBits.One)
    ''' <summary>
    ''' Cleared when the form closes so that a scan still running, which pumps messages between
    ''' probes, stops at its next check.
    ''' </summary>
    Dim keepLoopAlive As Boolean
    Dim SerialNumber As String
#Region " Variable Declaration "

    Private emiss_singleclr_increment_nos As Double = 0.01
    Private emiss_singleclr_decimals As Double = 2

    Private Flag_ShowForm As Boolean = False
    Private emiss_Twoclr_increment_nos As Double = 0.001
    Private emiss_Twoclr_decimals As Double = 3
    Public Emiss_Min_SingleClr_Range As Double = 0.01
    Public Emiss_Max_SingleClr_Range As Double = 1.0
#End Region

    ''' <summary>
    ''' The scan flag is cleared first so that a scan paused inside DoEvents leaves its loop; then
    ''' the port is closed and the whole application ends, not only this form.
    ''' </summary>
    Private Sub frmPyroAddress_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        keepLoopAlive = False
        Call Disconnect_ComPort()
        Application.Exit()
    End Sub
    Private Sub frmPyroAddress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = SWVersion

        ' Answering No ends the application; only on Yes is the port list filled, and the X button
        ' stays disabled until a device is found.
        If MsgBox("Please connect one device at a time. " & vbCrLf & "More than one device may create problem in communication." & vbCrLf & "Are you sure ' One device ' connected ?", vbInformation + vbYesNo) = MsgBoxResult.No Then
            Application.Exit()
        Else
            btt_X_SPC.Enabled = False
            AvailableComPorts(cmbComPorts)

        End If

    End Sub
    ''' <summary>
    ''' Refills the given combo box with the port names the system reports at this moment; with no
    ''' ports the list is left empty.
    ''' </summary>
    Private Sub AvailableComPorts(ByVal com As ComboBox)
        Dim commports As String
        Dim coms() As String
        coms = SerialPort.GetPortNames
        com.Items.Clear()
        For Each commports In coms
            Call com.Items.Add(commports)
        Next
    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Dim operation As Integer
        operation = 0

        i = "02"
        If Len(cmbComPorts.Text) > 0 Then
            PosScanning = "01"
            ' Reset here so that only errors raised during this connect attempt can stop the scan.
            ExcaptionCd = 0
            ' SerialPort rejects a PortName change while open, so an open port is closed before
            ' the settings below are applied.
            If port1.IsOpen Then
                port1.Close()

                Thread.Sleep(200)
                port1.Dispose()
            End If

            Dim scanAddress As Integer
            Try

                With port1
                    .PortName = cmbComPorts.Text
                    .BaudRate = 19200
                    .Parity = Parity.None : .DataBits = 8 : .StopBits = StopBits.One
                    .ReadBufferSize = 5700
                    .WriteBufferSize = 500
                    ' Sets the terminator that ReadLine and WriteLine use on this port to a null
                    ' character instead of a newline.
                    .NewLine = ControlChars.NullChar
                    .ReadTimeout = 300 : .WriteTimeout = 200

                End With
                ' Open failures are caught here and reported only in the status bar; they leave
                ' ExcaptionCd at 0 but the port closed, so the IsOpen test below skips the scan.
                Try
                    port1.Open()
                    port1.DtrEnable = True
                    port1.RtsEnable = True
                Catch ex As IO.IOException
                    _StatusBar1_Panel1.Text = "Port does not exist, check Comport !"
                Catch ex As UnauthorizedAccessException
                    _StatusBar1_Panel1.Text = "UnauthorizedAccessException- Port is already open"
                Catch ex As ArgumentException
                    _StatusBar1_Panel1.Text = "ArgumentException"
                Catch ex As InvalidOperationException
                    _StatusBar1_Panel1.Text = "InvalidOperationException"
                End Try
            Catch ex As UnauthorizedAccessException
                ' Codes 1 to 3 match the ExcaptionPort_1 to ExcaptionPort_3 texts that
                ' DisplayExcaptionMsg shows.
                ExcaptionCd = 1
            Catch ex As InvalidOperationException
                ExcaptionCd = 2
            Catch ex As TimeoutException
                ExcaptionCd = 3

            End Try
            ' With the port open and code 0 this clears the status bar; a nonzero code shows its
            ' message; a failed open with code 0 keeps the open-error text set above.
            If port1.IsOpen OrElse ExcaptionCd <> 0 Then DisplayExcaptionMsg()
            ' The scan runs only if the port opened and its setup left ExcaptionCd at 0.
            If ExcaptionCd = 0 AndAlso port1.IsOpen Then
                PosScanning = "01"
                ' Each probe call is expected to set DeviceConnected, and the loop ends at the
                ' first address where it is true after the call.
                DeviceConnected = False

                keepLoopAlive = True
                btnConnect.Enabled = False
                ' PosScanning holds 1, so addresses are tried upward at 19200 baud; a device at
                ' address 7 is found on the seventh probe.
                For scanAddress = PosScanning To 255 Step 1
                    If keepLoopAlive = False Then
                        Exit For
                    End If
                    ' Keeps the form responsive during the sweep and lets a form close clear
                    ' keepLoopAlive, which is tested again right after.
                    System.Windows.Forms.Application.DoEvents()
                    If keepLoopAlive = False Then Exit Sub
                    _StatusBar1_Panel1.Text = "Please Wait..........Connecting device with address number: " & scanAddress

                    ScanDeviceAddress_UsingBaudRate_old(19200, scanAddress, port1)
                    Dev_BaudRate = 19200
                    If DeviceConnected Then
                        _StatusBar1_Panel1.Text = ""
                        Exit For
                    End If
                Next
                If DeviceConnected = True Then
                    ' The scan returns the found address through GlobalLineAddress; it is copied
                    ' to PyroAdd1, which every later read and the address write use, then cleared
                    ' for the next scan.
                    PyroAdd1 = GlobalLineAddress
                    GlobalLineAddress = ""
                    _StatusBar1_Panel1.Text = "Pyrometer Address - " & PyroAdd1
                    ComPortNumber = cmbComPorts.Text

                    txt_old_address.Text = PyroAdd1
                    Frame_devAddress.Visible = True

                    Call SinglePointCalibration()

                    btnConnect.Enabled = False
                    btt_X_SPC.Enabled = True


                ElseIf DeviceConnected = False Then
                    _StatusBar1_Panel1.Text = ""
                    ' After a full sweep with no reply, Connect is enabled again so another port
                    ' can be tried.
                    btnConnect.Enabled = True
                    MessageBox.Show("Communication with device failed." & vbCrLf & " May be wrong port or multiple device connected.", SWVersion)
                End If
            End If ' EXCEPTION Condition
        ElseIf cmbComPorts.Text = "" Then
            MessageBox.Show("Please, select a correct COM Port", SWVersion)
            _StatusBar1_Panel1.Text = ""

        End If


    End Sub

    ''' <summary>
    ''' Reads three info segments in turn from the device at PyroAdd1 and shows the exception and
    ''' error codes after each. A field is filled only when both codes are 0, so one failed read
    ''' leaves its text box unchanged while the later reads still run.
    ''' </summary>
    Private Sub SinglePointCalibration()


        If Len(PyroAdd1) > 0 Then

            Call Read_Segment14_SensorModelNo(PyroAdd1, port1, Me)
            Call DisplayExcaptionMsg()
            If ExcaptionCd = 0 Then
                Call displayErrorMessage_Calibr_SiIngas(ErrorCode)
                If ErrorCode = 0 Then
                    Call RemoveSpace(strSModelNumber_Dev1)
                    ' A model text that already starts with the 8-character prefix is shown as it
                    ' is; any other gets the prefix and a space, so "ABC" becomes "PELNELIN ABC".
                    If Mid(strStringWithoutSpace, 1, 8) = "PELNELIN" Then
                        txtModelNo.Text = strStringWithoutSpace
                    Else
                        txtModelNo.Text = "PELNELIN" & " " & strStringWithoutSpace
                    End If
                End If
            End If
            Call Read_Segment20_SensorSrNo(PyroAdd1, port1, Me)
            Call DisplayExcaptionMsg()
            If ExcaptionCd = 0 Then
                Call displayErrorMessage_Calibr_SiIngas(ErrorCode)
                If ErrorCode = 0 Then
                    txtSerialNo.Text = SensorSerialNo_Dev1
                    SerialNumber = txtSerialNo.Text
                End If
            End If

            Call Read_Segment19_SWVer_SensorType(PyroAdd1, port1, Me)
            Call DisplayExcaptionMsg()
            If ExcaptionCd = 0 Then
                Call displayErrorMessage_Calibr_SiIngas(ErrorCode)
                If ErrorCode = 0 Then
                    txtSWVersion.Text = SWVer_Dev1
                    ' The type code may arrive as a bare digit or padded to four digits; any other
                    ' value leaves the previous text in the box.
                    If SensorType_Dev1 = "1" Or SensorType_Dev1 = "0001" Then
                        txtSensorType.Text = "Single color"
                    ElseIf SensorType_Dev1 = "2" Or SensorType_Dev1 = "0002" Then
                        txtSensorType.Text = "Two color"
                    ElseIf SensorType_Dev1 = "3" Or SensorType_Dev1 = "0003" Then
                        txtSensorType.Text = "Thermopile"
                    End If
                End If
            End If

            Call Read_Segment19_SWVer_SensorType(PyroAdd1, port1, Me)
            Call DisplayExcaptionMsg()
            If ExcaptionCd = 0 Then
                Call displayErrorMessage_Calibr_SiIngas(ErrorCode)
                If ErrorCode = 0 Then

                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Uses the same code-to-text mapping as DisplayExcaptionMsg but puts the DeviceName1 label in
    ''' front; with code 0 only the label is shown.
    ''' </summary>
    Sub DisplayExcaptionMsg_Dev1()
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
    ''' Maps error codes 1 to 7 to the ErrCode texts with the DeviceName1 label; 0 or a code above 7
    ''' leaves the status bar as it was.
    ''' </summary>
    Sub displayErrorMessage_ParameterScreen_Dev1(ByVal strErrCd As Integer)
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
    ''' Maps ExcaptionCd 1 to 3 to port messages and clears the status bar on 0; a positive code
    ''' above 3 leaves the text unchanged.
    ''' </summary>
    Sub DisplayExcaptionMsg()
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
    ''' Same mapping as the label version above without the label, but a code of 0 clears the status
    ''' bar.
    ''' </summary>
    Sub displayErrorMessage_Calibr_SiIngas(ByVal strErrCd As Integer)
        If Val(strErrCd) > 0 Then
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

    Private Sub bttClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Pauses between Close and Dispose; if the port is already closed, nothing is done.
    ''' </summary>
    Private Sub Disconnect_ComPort()
        If port1.IsOpen Then
            port1.Close()
            Thread.Sleep(200)
            port1.Dispose()
        End If
    End Sub

    Private Sub btt_Write_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btt_Write.Click
        If Not IsNumeric(txt_new_address.Text) Then
            MessageBox.Show("Enter valid device address", SWVersion)
            Exit Sub
        Else
            ' The text is compared as a number, so "7" passes, while "0" or "300" clears the box
            ' and shows the range message.
            If (txt_new_address.Text >= 1) And (txt_new_address.Text <= 255) Then
                ' Without a found address or an open port, the click does nothing.
                If Len(PyroAdd1) > 0 And port1.IsOpen Then
                    Write_PyrometerAddress(PyroAdd1, txt_new_address.Text, port1)

                    Call displayErrorMessage_ParameterScreen_Dev1(ErrorCode)
                    Call DisplayExcaptionMsg()
                    ' Only a reported successful write closes the port and resets the form for a
                    ' new connect; otherwise the connection stays up for another try.
                    If Not FlagWriteSucess = True Then
                    Else
                        MessageBox.Show("New device Address is : " & txt_new_address.Text & " Write sucessfully.", SWVersion)
                        Call Disconnect_ComPort()

                        btt_X_SPC.Enabled = False
                        btnConnect.Enabled = True
                        Frame_devAddress.Visible = False
                        txt_old_address.Text = ""
                        txt_new_address.Text = ""
                        cmbComPorts.Focus()
                    End If
                End If
            Else
                txt_new_address.Text = ""
                txt_new_address.Focus()
                MessageBox.Show("Address range is within 1 to 255", SWVersion)
                Exit Sub
            End If
        End If
    End Sub

    Private Sub btt_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If port1.IsOpen Then
            Try
                port1.Close()
                Thread.Sleep(100)
                port1.Dispose()
            Catch ex As IO.IOException
            End Try
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Drops the connection to a found device without exiting: closes the port if it is open and
    ''' swaps the button states so that Connect can be pressed again.
    ''' </summary>
    Private Sub btt_X_SPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btt_X_SPC.Click
        If Len(PyroAdd1) > 0 Then
            If port1.IsOpen Then
                Try
                    port1.Close()
                    Thread.Sleep(100)
                    port1.Dispose()
                Catch ex As IO.IOException
                End Try
            End If
            btnConnect.Enabled = True
            btt_X_SPC.Enabled = False
        End If
    End Sub

End Class
