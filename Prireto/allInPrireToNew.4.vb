' Configures and reads connected pyrometers over the serial port `sp`. It also opens and checks
' that port, fills the response-time choice lists and reacts to port or device error codes. Each
' write routine sends a value with `Write_Segment_rev1` to the device at
' `ConnectedAddArrayList(cmbDeviceList.SelectedIndex)`. It then checks `WriteSucessful` and either
' shows success on the status bar or calls `View_Port_Or_ErrorCode_Message`. UI handlers request
' work by setting `Flag_Read` and one `Flag_Write_*` flag, and the write routines reverse that
' pair when they finish. `Flag_PortErr_PyrometerErrCode` is raised by
' `Check_PortError_and_PyrometerErrorCode` and, while set, stops `Read_From_PyrometerPGM` from
' reading.
Option Explicit On
Imports System
Imports System.IO.Ports
Imports System.IO
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Threading
Imports System.Drawing
Imports System.Drawing.Bitmap
Imports System.Diagnostics
Imports System.Reflection.Assembly
Imports System.Windows
Imports System.Collections
Partial Public Class allInPrireToNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Swaps the read request for an auto-off write request, but only when at least one device is
    ''' listed. `RunWorkerAsync` raises `InvalidOperationException` on a `BackgroundWorker` that is
    ''' already running, so `BW1PGM` is started only when idle. Otherwise the request waits in the
    ''' flags.
    ''' </summary>
    Private Sub cmbOffTime_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOffTime.SelectionChangeCommitted
        If (cmbDeviceList.Items.Count > 0) Then
            Flag_Read = False
            Flag_Write_AutoOffTime = True
        End If
        If (BW1PGM.IsBusy <> True) Then
            ' Start the asynchronous operation.
            BW1PGM.RunWorkerAsync()
        End If
        BW1_start = True
    End Sub
    ''' <summary>
    ''' Sends the emissivity multiplied by 1000 as a hex string. For example, 0.95 gives 950, which
    ''' `Hex` rounds to a whole number and writes as "3B6". The P-GM models always use 19200 baud,
    ''' while the P450/P250/P450C models use the current `BaudRate`.
    ''' </summary>
    Private Sub Write_Emissivity_SegmentPGM()

        If modelName = "AST P-GM" Or modelName = "AST P-GM +" Then
            Write_Segment_rev1("040001", Hex(Convert.ToDouble(txt_emissPGM.Value) * Convert.ToDouble(1000)), 19200, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
            If WriteSucessful = True Then
            Else
                View_Port_Or_ErrorCode_Message()
            End If
        ElseIf modelName = "AST P450" Or modelName = "AST P250" Or modelName = "AST P450C" Then
            ' With an empty device list `SelectedIndex` is -1, so the P450 family writes nothing
            ' in that case.
            If cmbDeviceList.Items.Count > 0 Then

                ' Sensor type 2 takes its value in segment "040101" and caches it in
                ' `EmissSlope_Array`. Every other type uses "040001" and `Emiss_Array`. Each cache
                ' is updated only after a confirmed write, so it keeps matching the device.
                If SensType_Array.Item(cmbDeviceList.SelectedIndex) = 2 Then
                    Write_Segment_rev1("040101", Hex(Convert.ToDouble(txt_emissP450.Value) * Convert.ToDouble(1000)), BaudRate, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
                    If WriteSucessful = True Then
                        EmissSlope_Array.Item(cmbDeviceList.SelectedIndex) = Convert.ToDouble(txt_emissP450.Value)
                    Else
                        View_Port_Or_ErrorCode_Message()
                    End If
                Else
                    Write_Segment_rev1("040001", Hex(Convert.ToDouble(txt_emissP450.Value) * Convert.ToDouble(1000)), BaudRate, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
                    If WriteSucessful = True Then
                        Emiss_Array.Item(cmbDeviceList.SelectedIndex) = Convert.ToDouble(txt_emissP450.Value)
                    Else
                        View_Port_Or_ErrorCode_Message()
                    End If
                End If

                If WriteSucessful = True Then
                    _StatusbarText.Text = "Write Sucessfully"
                End If

                Flag_Read = True
                Flag_Write_Emissivity = False

            End If

        End If

        ' Runs for every model, including the P-GM branch, which does not reset the flags itself.
        ' The flags are restored in both the normal and the caught path, so the pending emissivity
        ' write is cleared and polling resumes.
        Try

            If WriteSucessful = True Then
                _StatusbarText.Text = "Write Sucessfully"
            End If
            Flag_Read = True
            Flag_Write_Emissivity = False

        Catch e As ArgumentOutOfRangeException


            Flag_Read = True
            Flag_Write_Emissivity = False

        End Try

    End Sub
    ''' <summary>
    ''' Maps the unit combo to 0 for the first entry and 1 for any other. It writes that to segment
    ''' "020101" at 19200 baud for both model families. On success the new unit text is cached in
    ''' `Unit_Array` before `Unit_Conversion` runs.
    ''' </summary>
    Private Sub Write_Unit_SegmentPGM()

        Debug.Print("iN Write_Unit_SegmentPGM METHOD")

        If modelName = "AST P-GM" Or modelName = "AST P-GM +" Then


            If cmbUnitPGM.SelectedIndex = 0 Then
                stritem = 0
            Else
                stritem = 1
            End If

            Write_Segment_rev1("020101", Hex(stritem), 19200, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)

            If WriteSucessful = True Then
                Unit_Array.Item(cmbDeviceList.SelectedIndex) = cmbUnitPGM.Text
                _StatusbarText.Text = "Write Sucessfully"
                Unit_Conversion()
            Else
                View_Port_Or_ErrorCode_Message()
            End If

            Flag_Read = True
            Flag_Write_Unit = False
        ElseIf modelName = "AST P450" Or modelName = "AST P250" Or modelName = "AST P450C" Then


            If cmbUnitP450.SelectedIndex = 0 Then
                stritem = 0
            Else
                stritem = 1
            End If

            Write_Segment_rev1("020101", Hex(stritem), 19200, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)

            If WriteSucessful = True Then
                Unit_Array.Item(cmbDeviceList.SelectedIndex) = cmbUnitP450.Text
                _StatusbarText.Text = "Write Sucessfully"
                Unit_Conversion()
            Else
                View_Port_Or_ErrorCode_Message()
            End If

            Flag_Read = True
            Flag_Write_Unit = False

        End If

    End Sub
    ''' <summary>
    ''' Sends the combo position plus one, so the first entry is sent as 1. For example, index 2
    ''' gives 3, written as hex "3" to segment "020701".
    ''' </summary>
    Private Sub Write_AutoOffPGM()
        If cmbDeviceList.Items.Count > 0 Then
            stritem = cmbOffTime.SelectedIndex + 1
            Write_Segment_rev1("020701", Hex(stritem), 19200, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
            If WriteSucessful = True Then

                _StatusbarText.Text = "Write Sucessfully"

            Else
                View_Port_Or_ErrorCode_Message()
            End If
            Flag_Read = True
            Flag_Write_AutoOffTime = False

        End If

    End Sub
    ''' <summary>
    ''' Uses the same plus-one mapping as the auto-off time, but writes to segment "020801" and
    ''' clears `Flag_Write_TempHoldTime`.
    ''' </summary>
    Private Sub Write_Hold_TimePGM()
        If cmbDeviceList.Items.Count > 0 Then
            stritem = cmbHoldTime.SelectedIndex + 1
            Write_Segment_rev1("020801", Hex(stritem), 19200, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
            If WriteSucessful = True Then
                _StatusbarText.Text = "Write Sucessfully"
            Else

                View_Port_Or_ErrorCode_Message()
            End If

            Flag_Read = True
            Flag_Write_TempHoldTime = False

        End If
    End Sub

    ''' <summary>
    ''' Turning off cross-thread checks lets this routine touch form controls from a worker thread
    ''' without an exception.
    ''' </summary>
    Private Sub Read_From_PyrometerPGM()

        Try

            Control.CheckForIllegalCrossThreadCalls = False

            Flag_Show_Graph = False
            ' The loop only leaves `DevIndx` at the last connected index, `Count - 1`, and leaves
            ' it unchanged when the list is empty.
            For i = 0 To ConnectedAddArrayList.Count - 1
                DevIndx = i
            Next

            ' Reading is skipped while a port or device error is flagged, so a failing port is not
            ' polled again.
            If Flag_PortErr_PyrometerErrCode <> True Then
                Read_Internal_Temperature(cmbDeviceList.SelectedIndex)
            End If

        Catch ex As InvalidOperationException

        End Try

    End Sub


    ''' <summary>
    ''' `OpenFile` returns an empty string when no file is chosen. In that case the record view is
    ''' not shown.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click

        flagopenfile = True
        OffLineFile = OpenFile()
        If Len(OffLineFile) > 0 Then


            TableLayoutPanel1.SendToBack()
            Label53.Visible = False
            TabControl1.Visible = True
            TabControl1.BringToFront()
            btn_close_recordview.Visible = True
            btn_close_recordview.BringToFront()
            btn_close_recordview.Location = New Point(800, 70)
            ' A worker still busy with an earlier file is not started again.
            If BW_Graph.IsBusy <> True Then BW_Graph.RunWorkerAsync()

            ' Right after the start above, the worker is normally busy, so this usually just
            ' pauses 100 ms. The `Else` start runs only if the worker has already finished.
            If BW_Graph.IsBusy = True Then
                System.Threading.Thread.Sleep(100)
            Else
                flagopenfile = True
                BW_Graph.RunWorkerAsync()
            End If

            flagopenfile = True

        End If

    End Sub
    ''' <summary>
    ''' Closes the port first if it is open, then reopens it and asks the device for segment
    ''' `cmd_Segment14` at 19200 baud. On a timeout it asks again at 9600 baud.
    ''' </summary>
    Private Sub OpenComPort()
        Dim ModelCom As String
        Try

            If sp.IsOpen = True Then
                Call Close_Comport()
            End If
            Try

                sp.Open()

                If sp.IsOpen = True Then

                    Try
                        Read_Segment_rev1(cmd_Segment14, "01", 19200, DeviceAdd, sp)
                    Catch exeb As TimeoutException
                        Read_Segment_rev1(cmd_Segment14, "01", 9600, DeviceAdd, sp)
                    End Try

                    ModelCom = ""
                    ' The reply is turned into a model name: a reply already starting with "AST"
                    ' is used as is, and any other reply gets `CompID` and a space in front. If
                    ' the result differs from the `modelName` found at startup, the form is
                    ' closed.
                    If Mid(RemoveNull(Data_Array.Item(0)), 1, 3) <> "AST" Then
                        ModelCom = CompID & " " & RemoveNull(Data_Array.Item(0))
                    Else
                        ModelCom = RemoveNull(Data_Array.Item(0))
                    End If

                    If modelName <> ModelCom Then
                        MsgBox("The Device Connected is Different than Earlier ,the application will be closed.")
                        Me.Close()
                    End If


                End If

            Catch ex As StackOverflowException
                ' The inner handlers catch every exception from opening the port and from the
                ' model check. The outer handlers therefore only see failures from `Close_Comport`
                ' or from setting DTR/RTS.
                _StatusbarText.Text = "No Data From Pyrometer. Most likely COM port has been removed, or is unavailable."
            Catch ex As Exception
                _StatusbarText.Text = "No Data From Pyrometer. Most likely COM port has been removed, or is unavailable."
            End Try


            ' DTR and RTS are set even when the inner open attempt failed.
            sp.DtrEnable = True
            sp.RtsEnable = True
        Catch ex As IO.IOException

            Debug.Print("1627")
            _StatusbarText.Text = PortExpCd_1
            PortExpCd = 1
            ' Retries by calling `OpenComPort` again, as the final two handlers also do.
            OpenComPort()
        Catch ex As InvalidOperationException
            _StatusbarText.Text = PortExpCd_2
            PortExpCd = 2
            'permission to the NAMED COM port has been denied
        Catch ex As UnauthorizedAccessException
            _StatusbarText.Text = PortExpCd_3
            PortExpCd = 3
        Catch ex As ArgumentException
            _StatusbarText.Text = PortExpCd_3
            PortExpCd = 3
        Catch ex As StackOverflowException
            MsgBox("No Data From Pyrometer. Most likely COM port has been removed, or is unavailable.")
            OpenComPort()
        Catch ex As Exception
            MsgBox("No Data From Pyrometer. Most likely COM port has been removed, or is unavailable.")
            OpenComPort()

        End Try


    End Sub
    ''' <summary>
    ''' Works like `OpenComPort`, but first sets the port to the current `BaudRate`, 8 data bits, no
    ''' parity and one stop bit. It also sets the buffer sizes, a NUL `NewLine` and one-second read
    ''' and write timeouts.
    ''' </summary>
    Private Sub OpenComPort1()
        Dim ModelCom As String
        Try

            If sp.IsOpen = True Then
                Call Close_Comport()
            End If

            sp.BaudRate = BaudRate
            sp.Parity = Parity.None
            sp.DataBits = 8
            sp.StopBits = StopBits.One
            sp.ReadBufferSize = 700
            sp.WriteBufferSize = 500
            sp.NewLine = ChrW(0)
            sp.ReadTimeout = 1000
            sp.WriteTimeout = 1000


            Try

                sp.Open()

                If sp.IsOpen = True Then

                    Try
                        Read_Segment_rev1(cmd_Segment14, "01", 19200, DeviceAdd, sp)
                    Catch exeb As TimeoutException
                        Read_Segment_rev1(cmd_Segment14, "01", 9600, DeviceAdd, sp)
                    End Try

                    ModelCom = ""
                    If Mid(RemoveNull(Data_Array.Item(0)), 1, 3) <> "AST" Then
                        ModelCom = CompID & " " & RemoveNull(Data_Array.Item(0))
                    Else
                        ModelCom = RemoveNull(Data_Array.Item(0))
                    End If

                    If modelName <> ModelCom Then
                        MsgBox("The Device connected erlier is not the same ,the application will be close.")
                        Me.Close()
                    End If


                End If

            Catch ex As Exception
                ' Any failure in the open-and-probe step falls back to `OpenComPort`, which
                ' reopens the port with the settings already made here.
                MsgBox("No Data From Pyrometer. Most likely COM port has been removed, or is unavailable.")
                OpenComPort()
            End Try

            sp.DtrEnable = True
            sp.RtsEnable = True
        Catch ex As IO.IOException
            'A device attached to the system is not functioning.
            Debug.Print("1627")
            _StatusbarText.Text = PortExpCd_1
            PortExpCd = 1
            OpenComPort()
        Catch ex As InvalidOperationException
            _StatusbarText.Text = PortExpCd_2
            PortExpCd = 2
            'permission to the NAMED COM port has been denied
        Catch ex As UnauthorizedAccessException
            _StatusbarText.Text = PortExpCd_3
            PortExpCd = 3
        Catch ex As ArgumentException
            _StatusbarText.Text = PortExpCd_3
            PortExpCd = 3
        Catch ex As StackOverflowException
            MsgBox("No Data From Pyrometer. Most likely COM port has been removed, or is unavailable.")
        End Try
    End Sub
    ''' <summary>
    ''' Sets `Flag_Already_Connected` when `startIndex` matches an address in
    ''' `ConnectedAddArrayList`, and stops at the first match. An empty list leaves the flag
    ''' `False`.
    ''' </summary>
    Private Sub check_device_address_already_connected_or_not()

        Flag_Already_Connected = False
        For i = 0 To ConnectedAddArrayList.Count - 1

            Try
                If ConnectedAddArrayList.Item(i) = startIndex Then
                    Flag_Already_Connected = True
                    Exit Sub
                End If
            Catch ex As InvalidOperationException

            End Try
        Next
    End Sub
    ''' <summary>
    ''' Fills the response-time lists in order from shortest to longest. `tCL_Array` starts with
    ''' "Off" and "On" before its times. Entries are appended, so a second call would duplicate
    ''' every list.
    ''' </summary>
    Private Sub Add_ResponseTime()
        With SClr_Tau_Array
            .Add("2 mSec")
            .Add("6 mSec")
            .Add("10 mSec")
            .Add("20 mSec")
            .Add("60 mSec")
            .Add("100 mSec")
            .Add("200 mSec")
            .Add("600 mSec")
            .Add("1 Sec.")
            .Add("2 Sec.")
            .Add("6 Sec.")
            .Add("10 Sec.")

        End With
        With TClr_Tau_Array
            .Add("20 mSec")
            .Add("60 mSec")
            .Add("100 mSec")
            .Add("200 mSec")
            .Add("600 mSec")
            .Add("1 Sec.")
            .Add("2 Sec.")
            .Add("6 Sec.")
            .Add("10 Sec.")
        End With
        With Therm_Tau_Array
            .Add("20 mSec")
            .Add("60 mSec")
            .Add("100 mSec")
            .Add("200 mSec")
            .Add("600 mSec")
            .Add("1 Sec.")
            .Add("2 Sec.")
            .Add("6 Sec.")
            .Add("10 Sec.")
        End With
        With Therm_Tau_ArrayEL50H
            .Add("60 mSec")
            .Add("100 mSec")
            .Add("200 mSec")
            .Add("600 mSec")
            .Add("1 Sec.")
            .Add("2 Sec.")
            .Add("6 Sec.")
            .Add("10 Sec.")

        End With
        With tCL_Array
            .Add("Off")
            .Add("On")
            .Add("60 mSec")
            .Add("100 mSec")
            .Add("200 mSec")
            .Add("600 mSec")
            .Add("1 Sec.")
            .Add("2 Sec.")
            .Add("6 Sec.")
            .Add("10 Sec.")
            .Add("25 Sec.")

        End With

        With T3_Tau_array
            .Add("10 mSec")
            .Add("20 mSec")
            .Add("60 mSec")
            .Add("100 mSec")
            .Add("200 mSec")
            .Add("600 mSec")
            .Add("1 Sec.")
            .Add("2 Sec.")
            .Add("6 Sec.")
            .Add("10 Sec.")

        End With
        With T3_814_Tau_array
            .Add("60 mSec")
            .Add("100 mSec")
            .Add("200 mSec")
            .Add("600 mSec")
            .Add("1 Sec.")
            .Add("2 Sec.")
            .Add("6 Sec.")
            .Add("10 Sec.")

        End With
        With G2_Tau_Array
            .Add("250 mSec")
            .Add("500 mSec")
            .Add("1 Sec.")
            .Add("2 Sec.")
            .Add("5 Sec.")
            .Add("10 Sec.")
        End With
    End Sub
    ''' <summary>
    ''' The flag is raised before anything else, so `Read_From_PyrometerPGM` skips reading while
    ''' this check runs.
    ''' </summary>
    Private Sub Check_PortError_and_PyrometerErrorCode()
        Flag_PortErr_PyrometerErrCode = True
        Try

            MsgMode = 1
            str = PortExpCd
            ' A port error takes precedence over a device error code. Only a zero `ErrorCode`
            ' clears the flag, and the port-error path leaves it set. `MsgMode` tells the status
            ' delegate which kind of code `str` holds.
            If PortExpCd > 0 Then
                ' `Invoke` runs the status delegate on the UI thread and waits for it. It raises
                ' `ObjectDisposedException`, caught below, when the form is already disposed.
                Me.Invoke(obj_statusMsg, New Object() {str})
                Flag_PortErr_PyrometerErrCode = True
                OpenComPort()
                ' After reopening the port, the main routine for the model family runs again. The
                ' P-GM models run nothing extra here.
                If modelName = "AST P450" Or modelName = "AST P250" Or modelName = "AST P450C" Then
                    MAin2_P450()
                ElseIf modelName = "AST P-GM" Or modelName = "AST P-GM +" Then

                Else
                    Main2()
                End If
            Else
                MsgMode = 2
                str = ErrorCode
                If ErrorCode > 0 Then
                    Me.Invoke(obj_statusMsg, New Object() {str})
                    Flag_PortErr_PyrometerErrCode = True
                Else
                    Flag_PortErr_PyrometerErrCode = False
                End If
            End If
        Catch e As ObjectDisposedException

        Catch ex As TimeoutException
            Debug.Print("1839")
        Catch io As IO.IOException
            Debug.Print("Io")

        Catch ex As InvalidOperationException
            Debug.Print("Check")
        End Try

    End Sub


End Class
