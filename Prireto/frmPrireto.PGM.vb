' Partial form code that writes single settings to the selected pyrometer, opens and checks the
' serial port, and fills the response-time lists. The selection handlers raise a Flag_Write_ flag,
' clear Flag_Read and start BW1PGM. Each Write_ method sends one segment at 19200 baud to the
' address in ConnectedAddArrayList at cmbDeviceList.SelectedIndex, and checks WriteSucessful. It
' then updates the status bar or the per-device cache, clears its own flag and sets Flag_Read back
' to True. Connecting opens sp, reads segment 14 to learn the model, and starts BW;
' Check_PortError_and_PyrometerErrorCode turns PortExpCd or ErrorCode into a status message.
Imports System.IO.Ports
Imports System.Threading

Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form


#Region "Stop BW1PGM"
    ''' <summary>
    ''' Asks BW1PGM to stop and clears BW1_start and BW1_CloseFormOnComplete either way; the 100 ms
    ''' sleeps only give the worker time to see the cancel request, and exceptions such as
    ''' CancelAsync on a worker without cancellation support are swallowed.
    ''' </summary>
    Private Sub Stop_BW1PGM()
        Try
            If BW1PGM.IsBusy Then
                BW1PGM.CancelAsync()
                BW1_start = False
                System.Threading.Thread.Sleep(100)
            End If
            BW1_start = False
            BW1_CloseFormOnComplete = False
            System.Threading.Thread.Sleep(100)
        Catch ex As InvalidOperationException
        Catch ex As NullReferenceException
        Catch ex As MissingMethodException
        End Try
    End Sub
#End Region

#Region "cmbUnit_SelectionChangeCommitted"
    Private Sub cmbUnitPGM_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUnitPGM.SelectionChangeCommitted
        ' A write flag is raised only when at least one device is listed, but the worker is
        ' started either way.
        If cmbDeviceList.Items.Count > 0 Then
            Flag_Read = False
            Flag_Write_Unit = True
        End If
        ' If BW1PGM is already running, no second run starts and only the raised flag is left
        ' behind.
        If Not BW1PGM.IsBusy Then BW1PGM.RunWorkerAsync()
        BW1_start = True
    End Sub
#End Region

    ''' <summary>
    ''' Same pattern as the unit handler, raising Flag_Write_TempHoldTime.
    ''' </summary>
    Private Sub cmbHoldTime_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoldTime.SelectionChangeCommitted
        If cmbDeviceList.Items.Count > 0 Then
            Flag_Read = False
            Flag_Write_TempHoldTime = True
        End If
        If Not BW1PGM.IsBusy Then BW1PGM.RunWorkerAsync()
        BW1_start = True
    End Sub

    ''' <summary>
    ''' Same pattern, raising Flag_Write_AutoOffTime.
    ''' </summary>
    Private Sub cmbOffTime_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOffTime.SelectionChangeCommitted
        If cmbDeviceList.Items.Count > 0 Then
            Flag_Read = False
            Flag_Write_AutoOffTime = True
        End If
        If Not BW1PGM.IsBusy Then BW1PGM.RunWorkerAsync()
        BW1_start = True
    End Sub

#Region "Emissivity"
    ''' <summary>
    ''' The emissivity is scaled by 1000 and sent as hex to segment "040001"; for example 0.95
    ''' becomes 950 and is sent as "3B6". P-GM models read txt_emissPGM and P450/P250 read
    ''' txt_emissP450; for any other model nothing is sent.
    ''' </summary>
    Private Sub Write_Emissivity_SegmentPGM()
        If modelName = "AST P-GM" Or modelName = "AST P-GM +" Then
            Write_Segment_rev1("040001", Hex(Convert.ToDouble(txt_emissPGM.Value) * 1000), 19200, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
            If WriteSucessful = True Then
                ' The cached value is only updated after a confirmed write, so Emiss_Array keeps
                ' the last value the device accepted.
                Emiss_Array(cmbDeviceList.SelectedIndex) = txt_emissPGM.Value
            Else
                View_Port_Or_ErrorCode_Message()
            End If
        ElseIf modelName = "AST P450" Or modelName = "AST P250" Then
            Write_Segment_rev1("040001", Hex(Convert.ToDouble(txt_emissP450.Value) * 1000), 19200, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
            If WriteSucessful = True Then
                Emiss_Array(cmbDeviceList.SelectedIndex) = txt_emissP450.Value
            Else
                View_Port_Or_ErrorCode_Message()
            End If
        End If
        ' Flags are reset in both the normal path and the catch, so Flag_Read is restored even
        ' when the status update throws.
        Try
            If WriteSucessful = True Then _StatusbarText.Text = "Write Sucessfully"
            Flag_Read = True
            Flag_Write_Emissivity = False
        Catch ex As ArgumentOutOfRangeException
            Flag_Read = True
            Flag_Write_Emissivity = False
        End Try
    End Sub
#End Region

#Region "Unit"
    ''' <summary>
    ''' Unit index 0 is sent as 0 and any other index, including -1 when nothing is selected, is
    ''' sent as 1 to segment "020101".
    ''' </summary>
    Private Sub Write_Unit_SegmentPGM()
        Debug.Print("iN Write_Unit_SegmentPGM METHOD")
        If modelName = "AST P-GM" Or modelName = "AST P-GM +" Then
            If cmbUnitPGM.SelectedIndex = 0 Then
                stritem = 0
            Else : stritem = 1
            End If
            Write_Segment_rev1("020101", Hex(stritem), 19200, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
            If WriteSucessful = True Then
                Unit_Array(cmbDeviceList.SelectedIndex) = cmbUnitPGM.Text
                _StatusbarText.Text = "Write Sucessfully"
                ' Unit_Conversion runs only after the device accepted the new unit, after
                ' Unit_Array already holds the combo text.
                Unit_Conversion()
            Else
                View_Port_Or_ErrorCode_Message()
            End If
            ' Flags are reset whether or not the write succeeded, but only for the two known model
            ' groups; other models leave Flag_Write_Unit set.
            Flag_Read = True
            Flag_Write_Unit = False
        ElseIf modelName = "AST P450" Or modelName = "AST P250" Then
            ' The P450/P250 branch is identical except that it reads cmbUnitP450.
            If cmbUnitP450.SelectedIndex = 0 Then
                stritem = 0
            Else : stritem = 1
            End If
            Write_Segment_rev1("020101", Hex(stritem), 19200, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
            If WriteSucessful = True Then
                Unit_Array(cmbDeviceList.SelectedIndex) = cmbUnitP450.Text
                _StatusbarText.Text = "Write Sucessfully"
                Unit_Conversion()
            Else
                View_Port_Or_ErrorCode_Message()
            End If
            Flag_Read = True
            Flag_Write_Unit = False
        End If
    End Sub
#End Region

#Region "AutoOff"
    ''' <summary>
    ''' Off-time index is shifted by one before sending to "020701": index 0 sends "1" and index 9
    ''' sends "A". Nothing is sent or reset when the device list is empty.
    ''' </summary>
    Private Sub Write_AutoOffPGM()
        If cmbDeviceList.Items.Count > 0 Then
            stritem = cmbOffTime.SelectedIndex + 1
            Write_Segment_rev1("020701", Hex(stritem), 19200, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
            If WriteSucessful = True Then _StatusbarText.Text = "Write Sucessfully" Else View_Port_Or_ErrorCode_Message()
            Flag_Read = True
            Flag_Write_AutoOffTime = False
        End If
    End Sub
#End Region

#Region "Hold_Time"
    ''' <summary>
    ''' Hold time uses the same index plus one encoding on segment "020801", so index 2 sends "3".
    ''' </summary>
    Private Sub Write_Hold_TimePGM()
        If cmbDeviceList.Items.Count > 0 Then
            stritem = cmbHoldTime.SelectedIndex + 1
            Write_Segment_rev1("020801", Hex(stritem), 19200, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
            If WriteSucessful = True Then _StatusbarText.Text = "Write Sucessfully" Else View_Port_Or_ErrorCode_Message()
            Flag_Read = True
            Flag_Write_TempHoldTime = False
        End If
    End Sub
#End Region

#Region "Swich_Connection"
    ''' <summary>
    ''' The switch mode is inverted on the wire: combo index 0 sends 1, and any other index forces
    ''' the combo to index 1 and sends 0, to segment "020901".
    ''' </summary>
    Private Sub Write_SwitchPress_released()
        If cmbDeviceList.Items.Count > 0 Then
            If cmbSwitchCon.SelectedIndex = 0 Then
                stritem = 1
            Else : cmbSwitchCon.SelectedIndex = 1
                stritem = 0
            End If
            Write_Segment_rev1("020901", Hex(stritem), 19200, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
            If WriteSucessful = True Then _StatusbarText.Text = "Write Sucessfully" Else View_Port_Or_ErrorCode_Message()
            Flag_Read = True
            Flag_Write_SwitchPressRel = False
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Turning off the cross-thread check lets this method touch controls from a worker thread.
    ''' </summary>
    Private Sub Read_From_PyrometerPGM()
        Try
            CheckForIllegalCrossThreadCalls = False
            Flag_Show_Graph = False
            Dim index As Integer
            ' After the loop DevIndx holds the last index, Count - 1, or keeps its old value when
            ' no addresses are connected.
            For index = 0 To ConnectedAddArrayList.Count - 1
                DevIndx = index
            Next
            ' The internal temperature is read only when the last port and error-code check found
            ' no fault.
            If Flag_PortErr_PyrometerErrCode = False Then Read_Internal_Temperature(cmbDeviceList.SelectedIndex)
        Catch ex As InvalidOperationException
        End Try
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        ' The worker runs only after a non-empty path comes back from OpenFile; the record view is
        ' brought forward before the graph worker starts.
        flagopenfile = True
        OffLineFile = OpenFile()
        If Len(OffLineFile) > 0 Then
            TableLayoutPanel1.SendToBack()
            TabControl1.Visible = True : TabControl1.BringToFront()
            btn_close_recordview.Visible = True : btn_close_recordview.BringToFront()
            If Not BW_Graph.IsBusy Then BW_Graph.RunWorkerAsync()
            ' If the first start left the worker busy this only waits 100 ms; otherwise it starts
            ' it, with both statements on the Else side.
            If BW_Graph.IsBusy Then Thread.Sleep(100) Else flagopenfile = True : BW_Graph.RunWorkerAsync()
            flagopenfile = True
        End If
    End Sub

    Private Sub btn_Connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Connect.Click
        With Me
            ' Connect and address controls stay disabled for the whole attempt and are re-enabled
            ' only on failure.
            .btn_Connect.Enabled = False
            .cmbAddress.Enabled = False
        End With
        Flag_Read = False
        PortExpCd = 0
        BW1_start = False

        ' Both branches of this line clear BW1_start and dispose BW1, so the result is the same
        ' whether BW1 is busy or not.
        If BW1.IsBusy Then BW1_start = False : BW1.Dispose() Else : BW1_start = False : BW1.Dispose()

        DeviceAdd = cmbAddress.Text
        OpenComPort()
        ' startIndex keeps the address text used by check_device_address_already_connected_or_not.
        startIndex = cmbAddress.Text

        ' PortExpCd compared to Nothing means zero, so BW starts only when OpenComPort recorded no
        ' port error and the port is open.
        If PortExpCd = Nothing And sp.IsOpen Then

            ' When BW is still busy, this pumps UI messages every 100 ms until it finishes and
            ' then starts it again with startflag False; an idle BW starts with startflag True.
            If BW.IsBusy Then : startflag = False : BW1_CloseFormOnComplete = True : Do While BW.IsBusy : Application.DoEvents() : System.Threading.Thread.Sleep(100) : Loop : BW.RunWorkerAsync()
            Else : startflag = True : BW.RunWorkerAsync()
            End If

            Flag_Read = True
        Else
            ' On failure the port is closed and the controls are reset so another connect can be
            ' tried.
            Close_Comport()
            btn_Connect.Enabled = True
            cmbAddress.Enabled = True
            btn_disconnect.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens sp on the chosen COM port with its existing settings, reads the model name from
    ''' segment 14 at 19200 baud and retries at 9600 on a timeout. Failures set PortExpCd to 1 (IO),
    ''' 2 (invalid operation) or 3 (access denied or bad name).
    ''' </summary>
    Private Sub OpenComPort()
        Dim model1 As String
        Try
            If sp.IsOpen Then Close_Comport()
            sp.PortName = cmbComPort.Text
            Try
                sp.Open()
                If sp.IsOpen Then
                    Try
                        Read_Segment_rev1(cmd_Segment14, "01", 19200, DeviceAdd, sp)
                    Catch ex As TimeoutException
                        Read_Segment_rev1(cmd_Segment14, "01", 9600, DeviceAdd, sp)
                    End Try
                    model1 = ""
                    ' Names that do not start with "AST" get CompID and a space prefixed, so both
                    ' reads compare in the same form.
                    If Not (Mid(RemoveNull(Data_Array(0)), 1, 3) = "AST") Then model1 = CompID & " " & RemoveNull(Data_Array(0)) Else : model1 = RemoveNull(Data_Array(0))
                    ' The first connect records the model; a model other than the one recorded
                    ' earlier closes the form instead of continuing.
                    If getModelNAme Then modelName = model1 : getModelNAme = False : Show_Model_GroupBox()
                    ' A mismatch closes the form, but the rest of this method still runs.
                    If modelName <> model1 Then MsgBox("The Device Connecred is Different than Earlier ,the application will be closed.") : Close()
                End If
            Catch ex As StackOverflowException
                _StatusbarText.Text = "No Data From Pyrometer. Most likely COM port has been removed, or is unavailable."
            Catch ex As Exception
                _StatusbarText.Text = "No Data From Pyrometer. Most likely COM port has been removed, or is unavailable."
                Close_Comport()
            End Try
            ' DTR and RTS are set even when the inner open failed, as long as no outer exception
            ' was raised.
            sp.DtrEnable = True
            sp.RtsEnable = True
        Catch ex As IO.IOException
            ' IOException records code 1 and calls OpenComPort again, once: an IOException in
            ' that call leaves code 1.
            Debug.Print("1627")
            _StatusbarText.Text = PortExpCd_1
            If PortExpCd = 1 Then Exit Sub
            PortExpCd = 1
            OpenComPort()
        Catch ex As InvalidOperationException
            _StatusbarText.Text = PortExpCd_2
            PortExpCd = 2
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
    ''' Like OpenComPort but first applies 8 data bits, no parity, one stop bit, buffer sizes, a NUL
    ''' line ending and 1000 ms timeouts. It only compares the model and never records it.
    ''' </summary>
    Private Sub OpenComPort1()
        Dim model1 As String
        Try
            If sp.IsOpen Then Close_Comport()
            sp.BaudRate = BaudRate
            sp.Parity = Parity.None
            sp.DataBits = 8
            sp.StopBits = IO.Ports.StopBits.One
            sp.ReadBufferSize = 700
            sp.WriteBufferSize = 500
            sp.NewLine = Chr(0)
            sp.ReadTimeout = 1000
            sp.WriteTimeout = 1000
            Try
                sp.Open()
                If sp.IsOpen Then
                    Try
                        Read_Segment_rev1(cmd_Segment14, "01", 19200, DeviceAdd, sp)
                    Catch ex As TimeoutException
                        Read_Segment_rev1(cmd_Segment14, "01", 9600, DeviceAdd, sp)
                    End Try
                    model1 = ""
                    If Not (Mid(RemoveNull(Data_Array(0)), 1, 3) = "AST") Then model1 = CompID & " " & RemoveNull(Data_Array(0)) Else : model1 = RemoveNull(Data_Array(0))
                    If modelName <> model1 Then MsgBox("The Device connected erlier is not the same ,the application will be close.") : Me.Close()
                End If
            Catch ex As Exception
                MsgBox("No Data From Pyrometer. Most likely COM port has been removed, or is unavailable.")
                ' A failure here falls back to OpenComPort, not this method, so the explicit port
                ' settings are not reapplied.
                OpenComPort()
            End Try

            sp.DtrEnable = True
            sp.RtsEnable = True
        Catch ex As IO.IOException
            Debug.Print("1627")
            _StatusbarText.Text = PortExpCd_1
            PortExpCd = 1
            ' Unlike OpenComPort there is no once-only guard here; the retry goes to OpenComPort,
            ' whose own guard stops repeated IO retries.
            OpenComPort()
        Catch ex As InvalidOperationException
            _StatusbarText.Text = PortExpCd_2
            PortExpCd = 2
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
    ''' Sets Flag_Already_Connected when startIndex equals any stored address and stops at the first
    ''' match; with an empty list the flag stays False.
    ''' </summary>
    Private Sub check_device_address_already_connected_or_not()
        Dim index As Integer
        Flag_Already_Connected = False
        For index = 0 To ConnectedAddArrayList.Count - 1
            Try
                If ConnectedAddArrayList.Item(index) = startIndex Then Flag_Already_Connected = True : Exit Sub
            Catch ex As InvalidOperationException
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Entries are appended without clearing, so each call adds another full copy to every list.
    ''' The lists hold 12, 9, 9, 8, 11, 10, 8 and 6 entries in order.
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
        ' tCL_Array is the only list that starts with the non-time choices "Off" and "Auto".
        With tCL_Array
            .Add("Off")
            .Add("Auto")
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
    ''' The flag is set True first, so any exception caught below leaves the reading path blocked.
    ''' </summary>
    Private Sub Check_PortError_and_PyrometerErrorCode()
        Flag_PortErr_PyrometerErrCode = True
        Try
            MsgMode = 1
            str = PortExpCd
            ' A port error takes precedence over a pyrometer error: MsgMode 1 reports PortExpCd on
            ' the UI thread through obj_statusMsg, reopens the port and reruns the model's main
            ' routine. P-GM models skip that rerun.
            If PortExpCd > 0 Then
                Me.Invoke(obj_statusMsg, New Object() {str})
                Flag_PortErr_PyrometerErrCode = True
                OpenComPort()
                If modelName = "AST P450" Or modelName = "AST P250" Then
                    MAin2_P450()
                ElseIf modelName = "AST P-GM" Or modelName = "AST P-GM +" Then
                Else : Main2()
                End If
            Else
                ' Without a port error, MsgMode 2 reports ErrorCode; the flag becomes False only
                ' when both codes are zero.
                MsgMode = 2
                str = ErrorCode
                If ErrorCode > 0 Then
                    Me.Invoke(obj_statusMsg, New Object() {str})
                    Flag_PortErr_PyrometerErrCode = True
                Else
                    Flag_PortErr_PyrometerErrCode = False
                End If
            End If

        Catch ex As ObjectDisposedException
        Catch ex As TimeoutException
            Debug.Print("1839")
        Catch ex As IO.IOException
            Debug.Print("Io")
        Catch ex As InvalidOperationException
            Debug.Print("Check")
        End Try
    End Sub

End Class
