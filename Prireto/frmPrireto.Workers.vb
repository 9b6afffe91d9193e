Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

    ' The time of the next reading that recording logs.
    Dim NextLogTime As Date
    ' The first device's reading of the last pass, for the trend and the log.
    Dim FirstTemp As String = ""

#Region "Start and connect"
    ''' <summary>
    ''' Start: fills the code lists, addresses, response-time and tCL lists, lists the COM ports and
    ''' restores the saved one, sets up the live and offline graphs and shows the model's panel.
    ''' </summary>
    Private Sub frmPrireto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Fill_PortExceptions()
        Fill_Pyrometer_ErrorCodes_and_StatusCodes()
        Fill_DeviceAddress()
        Add_ResponseTime()
        Add_ResponseTimePGM()
        Fill_TCLPGM_Portable()
        cmb_ResponseTime.Items.AddRange(SClr_Tau_Array.ToArray())
        cmb_tCL1.Items.AddRange(tCL_Array.ToArray())
        cmb_ResponseTime1PGM.Items.AddRange(Tau_Array_PGM.ToArray())
        cmb_tCL11PGM.Items.AddRange(Pyrometer_TCL.ToArray())
        cmb_tCL1P450.Items.AddRange(Pyrometer_TCL.ToArray())
        Get_ComPorts()
        Read_SaveSoftwareSettings()
        Zg1_Settings_OnFormLoad()
        Zg_Reocrd_Graph_BasicSettingsNew()
        Show_Model_GroupBox()
        Timer1.Interval = 1000
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Shows the panel of the connected model kind (P-GM, P450 / P250, or the fixed model) and
    ''' hides the other two.
    ''' </summary>
    Private Sub Show_Model_GroupBox()
        GroupBoxPGM.Visible = (modelName = "AST P-GM" Or modelName = "AST P-GM +")
        GroupBoxPortable.Visible = (modelName = "AST P450" Or modelName = "AST P250")
        groupBoxPrireto.Visible = Not (GroupBoxPGM.Visible Or GroupBoxPortable.Visible)
        groupBoxPrireto.Dock = DockStyle.Fill : GroupBoxPGM.Dock = DockStyle.Fill : GroupBoxPortable.Dock = DockStyle.Fill
    End Sub

    Private Sub XpPanel1_Temp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XpPanel1_Temp.Paint

    End Sub

    Private Sub BW_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW.DoWork
        ' A P450 / P250 is read by Timer1P450 (BWP450).
        If Not (modelName = "AST P450" Or modelName = "AST P250") Then Main2()
    End Sub
#End Region

#Region "Measuring loop"
    ''' <summary>
    ''' The measuring loop (BW1), as BW1PGM_DoWork is for P-GM: each pass reads the connected
    ''' devices, or writes the one parameter a Flag_Write_* asks for and reads it back.
    ''' </summary>
    Private Sub BW1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW1.DoWork
        Dim index As Integer
        Control.CheckForIllegalCrossThreadCalls = False
        Do Until BW1_start = False
            Flag_Process = False
            index = cmbDeviceList.SelectedIndex
            Try
                If (Flag_Read = True) Then
                    Read_From_Pyrometer()
                ElseIf (Flag_Write_Emissivity = True) Then
                    Flag_Write_Emissivity = False
                    Write_Parameter("040001", Hex(CInt(txt_emiss.Value * 1000)))
                ElseIf (Flag_Write_Unit = True) Then
                    Flag_Write_Unit = False
                    Write_Parameter("020101", Hex(cmbUnit.SelectedIndex))
                ElseIf (Flag_Write_Response = True) Then
                    Flag_Write_Response = False
                    Write_Parameter("010501", Hex(Get_Index_Value_From_ResponseTime_SingleColour()))
                ElseIf (Flag_Write_tCL = True) Then
                    Flag_Write_tCL = False
                    Write_Parameter("030301", Hex(cmb_tCL1.SelectedIndex))
                ElseIf (Flag_Write_TAMin = True) Then
                    Flag_Write_TAMin = False
                    Write_Parameter("010301", Hex(Unit_To_Kelvin(txt_TA_Min.Text, Unit_Array(index))))
                ElseIf (Flag_Write_TAMax = True) Then
                    Flag_Write_TAMax = False
                    Write_Parameter("010201", Hex(Unit_To_Kelvin(txt_TA_Max.Text, Unit_Array(index))))
                ElseIf (Flag_Write_Min_Bright = True) Then
                    Flag_Write_Min_Bright = False
                    Write_Parameter("010401", Hex(Unit_To_Kelvin(txt_TBr_Min.Text, Unit_Array(index))))
                ElseIf (Flag_Write_Sigma = True) Then
                    Flag_Write_Sigma = False
                    Write_Parameter("010601", Hex(CInt(txt_sigma.Text)))
                ElseIf (Flag_Write_SwitchOffLevel = True) Then
                    Flag_Write_SwitchOffLevel = False
                    Write_Parameter("010701", Hex(CInt(txt_SwitchOffLevel.Value * 10)))
                ElseIf (Flag_Write_MovAvg = True) Then
                    Flag_Write_MovAvg = False
                    Write_Parameter("020201", Hex(CInt(txt_movavg.Text)))
                ElseIf (Flag_Write_SensorType = True) Then
                    Flag_Write_SensorType = False
                    Write_Parameter("130101", Hex(cmbSensorType.SelectedIndex + 1))
                ElseIf (Flag_Write_AnalogRange = True) Then
                    Flag_Write_AnalogRange = False
                    Write_Parameter("0F0101", Hex(cmb_analog.SelectedIndex))
                ElseIf (Flag_Write_DeviceName = True) Then
                    ' The device name is the program's own label of the device.
                    Flag_Write_DeviceName = False
                    DevName_Array(index) = Trim(txt_deviceName.Text)
                    cmbDeviceList.Items(index) = DevName_Array(index)
                    Flag_Read = True
                ElseIf (Flag_Write_DecayRate = True) Then
                    WriteDecayRate()
                ElseIf (Flag_Write_DelayTime = True) Then
                    WriteDelayTime()
                ElseIf (Flag_Write_RSBT = True) Then
                    WriteRSBT()
                ElseIf (Flag_Write_Picker3 = True) Then
                    WritePickPicker()
                ElseIf (Flag_Write_tCL_on_off = True) Then
                    ' The picker's Off / Auto are the first two tCL codes.
                    Flag_Write_tCL_on_off = False
                    Write_Parameter("030301", Hex(cmbPicker1.SelectedIndex))
                End If
            Catch ex As TimeoutException
                PortExpCd = 4
                View_Port_Or_ErrorCode_Message()
                Flag_Read = True
            End Try
            Flag_Process = True
            System.Threading.Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' One read pass: temperature, status, calculated emissivity, brightness, internal and head
    ''' temperatures of each connected device (segment 00), shown for the selected device, kept
    ''' for the trend (PyroTemp, PyroTemp1) and logged while recording.
    ''' </summary>
    Private Sub Read_From_Pyrometer()
        For index As Integer = 0 To ConnectedAddArrayList.Count - 1
            Read_Segment_rev1(cmd_ReadSegment0, "08", BaudRate, ConnectedAddArrayList(index), sp)
            If Flag_PortErr_PyrometerErrCode = False Then
                strStatusCd = Data_Array(1)
                ' A reading of 0 K is no reading.
                If Data_Array(0) = 0 Then PyroTemp = "" Else PyroTemp = Kelvin_To_Unit(Data_Array(0), Unit_Array(index))
                DevIndx = index : DevIndx1 = index
                Me.Invoke(obj_ShowTemp1, New Object() {IIf(strStatusCd > 0, Statuscodes(strStatusCd), PyroTemp)})
                If index = cmbDeviceList.SelectedIndex Then
                    Me.Invoke(obj_ShowCalcEmissivity, New Object() {CStr(Data_Array(2) / 1000)})
                    Me.Invoke(obj_Show_FBght_SBght, New Object() {Kelvin_To_Unit(Data_Array(4), Unit_Array(index)), Kelvin_To_Unit(Data_Array(5), Unit_Array(index))})
                End If
                Me.Invoke(obj_ShowInternalTemp, New Object() {Data_Array(6)})
                Me.Invoke(obj_ShowHeadTemp, New Object() {CStr(Data_Array(7) / 10)})
                If index = 1 Then PyroTemp1 = PyroTemp Else If index = 0 Then FirstTemp = PyroTemp
            Else
                View_Port_Or_ErrorCode_Message()
            End If
        Next
        PyroTemp = FirstTemp
        Flag_Show_Graph = True
        If Flag_SaveDataLog And Now >= NextLogTime Then
            LogTime_Dev1 = Format(Now, "HH:mm:ss") : LogTime_Dev2 = LogTime_Dev1
            Save_Pyrometer_Temperature_Records_in_Log_File()
            NextLogTime = Now.AddSeconds(Val(txtSetTime.Text))
        End If
    End Sub

    ''' <summary>
    ''' Writes strValue to strSegment of the selected device, shows the outcome and reads the
    ''' device's parameters back into the panel.
    ''' </summary>
    Private Sub Write_Parameter(ByVal strSegment As String, ByVal strValue As String)
        Dim index As Integer = cmbDeviceList.SelectedIndex
        Write_Segment_rev1(strSegment, strValue, BaudRate, ConnectedAddArrayList(index), sp)
        If WriteSucessful = True Then _StatusbarText.Text = "Write Sucessfully" Else View_Port_Or_ErrorCode_Message()
        Read_Segment_rev1(cmd_ReadSegment2, "05", BaudRate, ConnectedAddArrayList(index), sp)
        Unit_Array(index) = IIf(Data_Array(1) = "1", deg & Unit_F, deg & Unit_C)
        MovAvg_Array(index) = Data_Array(2)
        Read_Segment_rev1(cmd_Segment4, "02", BaudRate, ConnectedAddArrayList(index), sp)
        Emiss_Array(index) = Data_Array(0) / 1000
        EmissSlope_Array(index) = Data_Array(1) / 1000
        Unit_Conversion()
        Flag_Read = True
    End Sub

    ''' <summary>
    ''' A temperature in the unit UnitText (°F or °C) in kelvin.
    ''' </summary>
    Private Function Unit_To_Kelvin(ByVal Value As Double, ByVal UnitText As String) As Integer
        If UnitText = deg & Unit_F Then Return CInt((Value - 32) * 5 / 9 + 273)
        Return CInt(Value + 273)
    End Function

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ShowGraph()
    End Sub

    Private Sub BW_Graph_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW_Graph.DoWork
        ViewOfflineGraph()
        FillOfflineData_ListView()
    End Sub
#End Region

#Region "Record"
    ''' <summary>
    ''' Start record: the user names the log file; readings are logged every txtSetTime seconds
    ''' until Stop.
    ''' </summary>
    Private Sub btn_StartRecord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StartRecord.Click
        Create_Counter_File_WithExtraInformation()
        If Flag_Record_FileCreated = True Then
            NextLogTime = Now
            Flag_SaveDataLog = True
            btn_StartRecord.Enabled = False : btn_stopRecord.Enabled = True
        End If
    End Sub

    Private Sub btn_stopRecord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_stopRecord.Click
        Flag_SaveDataLog = False
        Flag_Record_FileCreated = False
        btn_StartRecord.Enabled = True : btn_stopRecord.Enabled = False
    End Sub
#End Region

End Class
