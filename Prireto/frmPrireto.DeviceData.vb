Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

#Region "Segment read and write"
    ''' <summary>
    ''' Reads strItems (two hex digits) items from strSegment ("ssii": segment and first item) of the
    ''' device at decimal address strAdd into Data_Array. Items are 4 hex digits, given back as
    ''' decimal text; the serial number (segment 14) has 6, and the model (segment 0E) is 10 raw
    ''' characters. A refused reply leaves Data_Array empty and its last digit in ErrorCode, a port
    ''' failure sets PortExpCd (1 I/O, 2 invalid operation, 3 access denied); either one sets
    ''' Flag_PortErr_PyrometerErrCode. A read timeout is not caught: it reaches the caller.
    ''' </summary>
    Private Sub Read_Segment_rev1(ByVal strSegment As String, ByVal strItems As String, ByVal intBaudRate As Integer, ByVal strAdd As String, ByVal ComPort As IO.Ports.SerialPort)
        Read_from = strSegment
        noofitems = ConvertHexadecimalToDecimal(strItems)
        ReadTenBytes = (Mid(strSegment, 1, 2) = "0E")
        ReadSixByte = (Mid(strSegment, 1, 2) = "14")
        RecdValWoHex = ReadTenBytes
        If ReadTenBytes Then INCRT = 10 Else If ReadSixByte Then INCRT = 6 Else INCRT = 4

        Data_Array.Clear()
        PortExpCd = 0
        ErrorCode = 0
        Try
            Send_Frame("RD" & Read_from & strItems, intBaudRate, strAdd, ComPort)
            If CheckMeterReceivedData(strRecdValue) Then
                For index As Integer = 0 To noofitems - 1
                    If RecdValWoHex Then
                        Data_Array.Add(Mid(strRecdValue, start + index * INCRT, INCRT))
                    Else
                        Data_Array.Add(ConvertHexadecimalToDecimal(Mid(strRecdValue, start + index * INCRT, INCRT)))
                    End If
                Next
            Else
                Try
                    ErrorCode = CInt(Mid(strRecdValue, Len(strRecdValue), 1))
                Catch ex As InvalidCastException
                Catch ex As ArgumentException
                End Try
            End If
        Catch ex As IO.IOException
            PortExpCd = 1
        Catch ex As InvalidOperationException
            PortExpCd = 2
        Catch ex As UnauthorizedAccessException
            PortExpCd = 3
        End Try
        Flag_PortErr_PyrometerErrCode = (PortExpCd > 0 Or ErrorCode > 0)
    End Sub

    ''' <summary>
    ''' Writes strValue (hex, padded to 4 digits) to strSegment ("ssiinn": segment, first item,
    ''' count) of the device at decimal address strAdd. WriteSucessful is True only when the device
    ''' acknowledges; otherwise ErrorCode holds the reply's last digit, or PortExpCd the port
    ''' failure (1 I/O, 2 invalid operation, 3 access denied, 4 no reply in time).
    ''' </summary>
    Private Sub Write_Segment_rev1(ByVal strSegment As String, ByVal strValue As String, ByVal intBaudRate As Integer, ByVal strAdd As String, ByVal ComPort As IO.Ports.SerialPort)
        WriteSucessful = False
        PortExpCd = 0
        ErrorCode = 0
        Try
            Send_Frame("WD" & strSegment & strValue.PadLeft(4, "0"c), intBaudRate, strAdd, ComPort)
            If CheckAcknowledgement(strRecdValue) Then
                WriteSucessful = True
            Else
                Try
                    ErrorCode = CInt(Mid(strRecdValue, Len(strRecdValue), 1))
                Catch ex As InvalidCastException
                Catch ex As ArgumentException
                End Try
            End If
        Catch ex As IO.IOException
            PortExpCd = 1
        Catch ex As InvalidOperationException
            PortExpCd = 2
        Catch ex As UnauthorizedAccessException
            PortExpCd = 3
        Catch ex As TimeoutException
            PortExpCd = 4
        End Try
    End Sub

    ''' <summary>
    ''' Sends strCommand to the device at decimal address strAdd, framed as the protocol module
    ''' frames it (STX, address as two hex digits, command, ETX, checksum, NUL), and reads the
    ''' reply line into strRecdValue. Port failures and a read timeout reach the caller.
    ''' </summary>
    Private Sub Send_Frame(ByVal strCommand As String, ByVal intBaudRate As Integer, ByVal strAdd As String, ByVal ComPort As IO.Ports.SerialPort)
        ' The address goes out as two hex digits, e.g. 12 -> "0C".
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strcmd = strAdd & strCommand
        ModMT500Protocol.HexString(strcmd)
        strcmd = Chr(STX) & strcmd & Chr(ETX) & Mid(Hex(ModMT500Protocol.totstrvalue + 3), 2, 2) & Chr(0)
        ComPort.BaudRate = intBaudRate
        ComPort.NewLine = Chr(0)
        ComPort.ReadTimeout = 1000
        ComPort.DiscardInBuffer()
        ComPort.Write(strcmd)
        strRecdValue = ComPort.ReadLine()
    End Sub
#End Region

#Region "Connect and read"
    ''' <summary>
    ''' Connect-and-read for the fixed model (BW): a device at DeviceAdd that is not connected yet is
    ''' read (identity, parameters and picker settings), joins the device list and is selected; the
    ''' panel then shows the selected device and the measuring loop (BW1PGM for a P-GM) starts.
    ''' </summary>
    Private Sub Main2()
        Dim index As Integer
        Control.CheckForIllegalCrossThreadCalls = False
        check_device_address_already_connected_or_not()
        If Flag_Already_Connected = False Then
            index = ConnectedAddArrayList.Count
            Read_Segment_rev1(cmd_ReadSegment3_0, "06", BaudRate, DeviceAdd, sp)
            Set_Device_Value(Peak_Array, index, Data_Array(0))
            Set_Device_Value(PTotSamples_Array, index, Data_Array(1))
            Set_Device_Value(PAvgNo_Array, index, Data_Array(2))
            Set_Device_Value(PDelayNo_Array, index, Data_Array(3))
            Set_Device_Value(PSType_Array, index, Data_Array(4))
            Set_Device_Value(PHoldValue_Array, index, Data_Array(5))
            Read_Device_Data(index)
        End If
        Me.Invoke(New MethodInvoker(AddressOf Fill_Device_Data))
        If modelName = "AST P-GM" Or modelName = "AST P-GM +" Then Start_BW1PGM() Else Start_BW1()
    End Sub

    ''' <summary>
    ''' The P450 / P250 twin of Main2: reads a new device as Main2 does, with its tCL (segment 03
    ''' item 3) instead of the picker settings, shows the portable panel and the internal
    ''' temperature. The P450 workers are started elsewhere.
    ''' </summary>
    Private Sub MAin2_P450()
        Dim index As Integer
        Control.CheckForIllegalCrossThreadCalls = False
        check_device_address_already_connected_or_not()
        If Flag_Already_Connected = False Then
            index = ConnectedAddArrayList.Count
            Read_Segment_rev1(cmd_ReadSegment3, "01", BaudRate, DeviceAdd, sp)
            Set_Device_Value(tcl_Array_PyroValue, index, Data_Array(0))
            Read_Device_Data(index)
        End If
        Me.Invoke(New MethodInvoker(AddressOf Fill_Device_Data))
        Read_Internal_Temperature(cmbDeviceList.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Reads model, serial number, software version, sensor type, unit, moving average, ranges and
    ''' emissivity of the device at DeviceAdd into the device lists at DeviceIndex, then adds it to
    ''' the connected addresses and the device list (named DeviceName1 to DeviceName3) and selects it.
    ''' </summary>
    Private Sub Read_Device_Data(ByVal DeviceIndex As Integer)
        Read_Segment_rev1(cmd_Segment14, "01", BaudRate, DeviceAdd, sp)
        Set_Device_Value(Model_Array, DeviceIndex, RemoveNull(Data_Array(0)))
        Read_Segment_rev1(cmd_Segment20, "01", BaudRate, DeviceAdd, sp)
        Set_Device_Value(SerialNo_Array, DeviceIndex, Data_Array(0))
        ' The version comes as decimal digits: 1203 is shown as 12.03.
        Read_Segment_rev1(cmd_Segment19, "02", BaudRate, DeviceAdd, sp)
        Set_Device_Value(SWVer_Array, DeviceIndex, Format(Data_Array(0) / 100, "0.00"))
        Set_Device_Value(SensType_Array, DeviceIndex, Data_Array(1))
        Read_Segment_rev1(cmd_ReadSegment2, "05", BaudRate, DeviceAdd, sp)
        Set_Device_Value(Unit_Array, DeviceIndex, IIf(Data_Array(1) = "1", deg & Unit_F, deg & Unit_C))
        Set_Device_Value(MovAvg_Array, DeviceIndex, Data_Array(2))
        Read_Temperature_Range(DeviceAdd, DeviceIndex)
        ' Emissivity and slope come in thousandths.
        Read_Segment_rev1(cmd_Segment4, "02", BaudRate, DeviceAdd, sp)
        Set_Device_Value(Emiss_Array, DeviceIndex, Data_Array(0) / 1000)
        Set_Device_Value(EmissSlope_Array, DeviceIndex, Data_Array(1) / 1000)
        Set_Device_Value(DevName_Array, DeviceIndex, Choose(DeviceIndex + 1, DeviceName1, DeviceName2, DeviceName3))

        ConnectedAddArrayList.Add(DeviceAdd)
        ToolStripComboMode = 1
        Me.Invoke(obj_ToolStripCombo, New Object() {DevName_Array(DeviceIndex)})
        ToolStripComboMode = 2
        Me.Invoke(obj_ToolStripCombo, New Object() {DevName_Array(DeviceIndex)})
    End Sub

    ''' <summary>
    ''' Reads segment 01 of the device at strAdd: the basic range, subrange and minimum brightness
    ''' (kelvin, kept in the device's unit from Unit_Array), response time code, sigma and the
    ''' allowed difference (tenths).
    ''' </summary>
    Private Sub Read_Temperature_Range(ByVal strAdd As String, ByVal DeviceIndex As Integer)
        Read_Segment_rev1(cmd_ReadSegment1, "08", BaudRate, strAdd, sp)
        Set_Device_Value(T_Max_Array, DeviceIndex, Kelvin_To_Unit(Data_Array(0), Unit_Array(DeviceIndex)))
        Set_Device_Value(T_Min_Array, DeviceIndex, Kelvin_To_Unit(Data_Array(1), Unit_Array(DeviceIndex)))
        Set_Device_Value(TA_Max_Array, DeviceIndex, Kelvin_To_Unit(Data_Array(2), Unit_Array(DeviceIndex)))
        Set_Device_Value(TA_Min_Array, DeviceIndex, Kelvin_To_Unit(Data_Array(3), Unit_Array(DeviceIndex)))
        Set_Device_Value(TBr_Min_Array, DeviceIndex, Kelvin_To_Unit(Data_Array(4), Unit_Array(DeviceIndex)))
        Set_Device_Value(Tau_Array, DeviceIndex, Data_Array(5))
        Set_Device_Value(Sigma_Array, DeviceIndex, Data_Array(6))
        Set_Device_Value(AllowedDiff_Array, DeviceIndex, Data_Array(7) / 10)
    End Sub

    ''' <summary>
    ''' Puts Value at DeviceIndex of a device list, adding it for a new device.
    ''' </summary>
    Private Sub Set_Device_Value(ByVal DeviceList As ArrayList, ByVal DeviceIndex As Integer, ByVal Value As Object)
        If DeviceIndex < DeviceList.Count Then DeviceList(DeviceIndex) = Value Else DeviceList.Add(Value)
    End Sub

    ''' <summary>
    ''' A device temperature (kelvin) in °C, or in °F when UnitText is "°F".
    ''' </summary>
    Private Function Kelvin_To_Unit(ByVal Kelvin As Double, ByVal UnitText As String) As Double
        If UnitText = deg & Unit_F Then Return ((Kelvin - 273) * 9 / 5) + 32
        Return Kelvin - 273
    End Function

    ''' <summary>
    ''' Shows the selected device's stored values in the panel of the connected model (P-GM, P450 /
    ''' P250, or the fixed model) and titles the live graph with its unit.
    ''' </summary>
    Private Sub Fill_Device_Data()
        Dim index As Integer = cmbDeviceList.SelectedIndex
        Dim BasicRange As String = T_Min_Array(index) & Unit_Array(index) & "..." & T_Max_Array(index) & Unit_Array(index)
        If modelName = "AST P-GM" Or modelName = "AST P-GM +" Then
            txt_modelnoPGM.Text = Model_Array(index)
            txt_srnoPGM.Text = SerialNo_Array(index)
            txt_swverPGM.Text = SWVer_Array(index)
            txt_basicrangePGM.Text = BasicRange
            txt_emissPGM.Value = Emiss_Array(index)
            cmbUnitPGM.SelectedItem = Unit_Array(index)
        ElseIf modelName = "AST P450" Or modelName = "AST P250" Then
            txt_modelnoP450.Text = Model_Array(index)
            txt_srnoP450.Text = SerialNo_Array(index)
            txt_swverP450.Text = SWVer_Array(index)
            txt_basicrangeP450.Text = BasicRange
            txt_emissP450.Value = Emiss_Array(index)
            cmbUnitP450.SelectedItem = Unit_Array(index)
            cmb_tCL1P450.SelectedIndex = tcl_Array_PyroValue(index)
        Else
            ' ModelArray(1) is the shown model that the response-time and logging code look at.
            ModelArray(1) = Model_Array(index)
            txt_modelno.Text = ModelArray(1)
            txt_srno.Text = SerialNo_Array(index)
            txt_swver.Text = SWVer_Array(index)
            txt_basicrange.Text = BasicRange
            cmbUnit.SelectedItem = Unit_Array(index)
            ' Sensor types 1 and 3 show the emissivity, the others (two colour) the slope.
            txt_emiss.Value = IIf(SensType_Array(index) = "1" Or SensType_Array(index) = "3", Emiss_Array(index), EmissSlope_Array(index))
            txt_TA_Min.Text = TA_Min_Array(index)
            txt_TA_Max.Text = TA_Max_Array(index)
            txt_TBr_Min.Text = TBr_Min_Array(index)
            txt_sigma.Text = Sigma_Array(index)
            txt_movavg.Text = MovAvg_Array(index)
            txt_SwitchOffLevel.Value = AllowedDiff_Array(index)
            cmb_PickerOnOff.SelectedIndex = Peak_Array(index)
            cmb_PickerHolder.SelectedIndex = PHoldValue_Array(index)
            txt_PTotSamples.Text = PTotSamples_Array(index)
            txt_PAvgNo.Text = PAvgNo_Array(index)
            txt_PDelayNo.Text = PDelayNo_Array(index)
            txt_deviceName.Text = DevName_Array(index)
        End If
        zg1.GraphPane.YAxis.Title.Text = IIf(Unit_Array(index) = deg & Unit_F, Zg1_GraphYTile_F, Zg1_GraphYTile_C)
        zg1.Invalidate()
    End Sub

    ''' <summary>
    ''' After a unit change: reads the selected device's temperatures (kelvin) again, keeps them in
    ''' its unit from Unit_Array and shows them.
    ''' </summary>
    Private Sub Unit_Conversion()
        Dim index As Integer = cmbDeviceList.SelectedIndex
        Read_Temperature_Range(ConnectedAddArrayList(index), index)
        Me.Invoke(New MethodInvoker(AddressOf Fill_Device_Data))
    End Sub

    ''' <summary>
    ''' Reads the internal temperature (segment 00 item 6) of the connected device at DeviceIndex
    ''' and shows it in the portable panel of the connected model.
    ''' </summary>
    Private Sub Read_Internal_Temperature(ByVal DeviceIndex As Integer)
        Read_Segment_rev1(cmd_ReadSegment0_IntenalTemp, "01", BaudRate, ConnectedAddArrayList(DeviceIndex), sp)
        If Flag_PortErr_PyrometerErrCode = False Then
            PyroInternalTemp = Data_Array(0)
            If modelName = "AST P450" Or modelName = "AST P250" Then
                txt_inttempP450.Text = PyroInternalTemp
            Else
                txt_inttempPGM.Text = PyroInternalTemp
            End If
        End If
    End Sub

    Private Sub Close_Comport()
        sp.Close()
    End Sub
#End Region

#Region "Files and scale"
    ''' <summary>
    ''' Lets the user pick a log file; returns "" when the dialog is cancelled.
    ''' </summary>
    Private Function OpenFile() As String
        OpenFileDialog1.Filter = SaveFileDialog1.Filter
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then Return OpenFileDialog1.FileName
        Return ""
    End Function

    ''' <summary>
    ''' The smallest number in Values (0 when it is empty).
    ''' </summary>
    Private Function GetMin(ByVal Values As ArrayList) As Double
        For index As Integer = 0 To Values.Count - 1
            If index = 0 OrElse CDbl(Values(index)) < GetMin Then GetMin = CDbl(Values(index))
        Next
    End Function

    ''' <summary>
    ''' The largest number in Values (0 when it is empty).
    ''' </summary>
    Private Function GetMax(ByVal Values As ArrayList) As Double
        For index As Integer = 0 To Values.Count - 1
            If index = 0 OrElse CDbl(Values(index)) > GetMax Then GetMax = CDbl(Values(index))
        Next
    End Function
#End Region

#Region "Text callbacks"
    ''' <summary>
    ''' Sets the form's caption (setTextCallBack target, invoked from the graph worker).
    ''' </summary>
    Private Sub SetText(ByVal [text] As String)
        Me.Text = [text]
    End Sub

    Private Sub SetTextLabel(ByRef ctl As Control, ByVal [text] As String)
        ctl.Text = [text]
    End Sub

    ''' <summary>
    ''' Status-bar text by MsgMode: 1 the port exception text for the code in text, 2 the pyrometer
    ''' error text for the code in text, otherwise the text itself.
    ''' </summary>
    Private Sub DisplayStatusMsg(ByVal [text] As String)
        If MsgMode = 1 Then
            _StatusbarText.Text = portexcp(CInt([text]))
        ElseIf MsgMode = 2 Then
            _StatusbarText.Text = errorscodes(CInt([text]))
        Else
            _StatusbarText.Text = [text]
        End If
    End Sub

    Private Sub DisplayStatusMsg_rev1(ByVal [text] As String)
        _StatusbarText.Text = [text]
    End Sub
#End Region

End Class
