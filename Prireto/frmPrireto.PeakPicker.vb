' Sends peak-picker settings from the form to the device selected in cmbDeviceList, and refills a
' text box from the device when its input is rejected. The event handlers do not write. They clear
' Flag_Read and set a per-setting write flag, and the matching Write method later does the write,
' sets Flag_Read again and clears that flag. Each value is scaled to a whole number and sent as
' hex text through Write_Segment_rev1, whose result is read from the shared WriteSucessful.
' Rejected input triggers Read_Segment_rev1, and the box is refilled from Data_Array, where item 0
' is the decay rate, item 1 the delay and item 2 the reset-below temperature. Writes go to
' ConnectedAddArrayList at the selected index, while restore reads go to DeviceAdd.
Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

#Region "Write Decay Rate"
    ''' <summary>
    ''' Checks TxtDecay_Rate against a unit-dependent range and writes it times 100 to segment
    ''' 010801. When the input is rejected, it refills the box from device item 0 divided by 100.
    ''' Both unit branches use the same scaling and the same segment; only the upper bound differs.
    ''' </summary>
    Public Sub WriteDecayRate()
        Dim DecayRate As String = ""
        Dim VarCast_DecayRate As Double
        Dim VarCast_DecayRateSec As Double
        ' Any unit other than °C, including °F, goes to the Else branch with its 300.0 limit.
        If (cmbUnit.SelectedItem = "°C") Then
            If (TxtDecay_Rate.Text <> "") Then
                ' Only the success flag is used; the text is parsed again with CDbl below.
                If (Double.TryParse(TxtDecay_Rate.Text, 0.0)) Then

                    FormatNumber((TxtDecay_Rate.Text), 2)
                    ' Both ends are inclusive, so 0.0 and 166.66 are accepted.
                    If ((0.0 <= CDbl(TxtDecay_Rate.Text)) And (166.66 >= CDbl(TxtDecay_Rate.Text))) Then
                        ' With no devices listed, nothing is written and no message is shown, but
                        ' the flags at the end of the method are still reset.
                        If (cmbDeviceList.Items.Count > 0) Then
                            ' The value is scaled to hundredths and kept as text, e.g. 12.5
                            ' becomes "1250", which Hex sends as "4E2".
                            DecayRate = CDbl(TxtDecay_Rate.Text) * 100
                            ' cmbDeviceList needs a selection for this index. The outcome is
                            ' reported through WriteSucessful rather than a return value.
                            Call Write_Segment_rev1("010801", Hex(DecayRate), 19200, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
                            If (WriteSucessful = True) Then
                                VarCast_DecayRate = CDbl(TxtDecay_Rate.Text)
                                FormatNumber((VarCast_DecayRate), 2)
                                ' The box is rewritten rounded to two decimals, e.g. 12.3456 shows
                                ' as 12.35.
                                TxtDecay_Rate.Text = Math.Round(VarCast_DecayRate, 2)
                                _StatusbarText.Text = "Write Sucessfully"
                            Else
                                Call View_Port_Or_ErrorCode_Message()
                            End If
                            Flag_Read = True
                            Flag_Write_DecayRate = False
                        End If
                    Else
                        MessageBox.Show("Decay Rate Rage Between 0.0 To 166.66")
                        ' Restore path: it re-reads the device and shows item 0 divided by 100, so
                        ' a stored 1250 shows as 12.5. Any exception is swallowed, which leaves
                        ' the rejected text in the box.
                        Try
                            Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                            If (Not Flag_PortErr_PyrometerErrCode) Then
                                ' Each restore appends the cleaned item to the Decay_Rate list.
                                Call Decay_Rate.Add(RemoveNull(Data_Array.Item(0)))
                                TxtDecay_Rate.Text = Data_Array.Item(0) / 100
                            End If

                        Catch ex As Exception

                        End Try

                    End If

                Else
                    ' Non-numeric text takes the same restore path as an out-of-range value.
                    MessageBox.Show("Value should be numeric.")
                    Try
                        Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                        If (Not Flag_PortErr_PyrometerErrCode) Then
                            Call Decay_Rate.Add(RemoveNull(Data_Array.Item(0)))
                            TxtDecay_Rate.Text = Data_Array.Item(0) / 100
                        End If
                    Catch ex As Exception

                    End Try

                End If
            Else

                ' Blank text is rejected before parsing and also restored from the device.
                MessageBox.Show("Value Can not be blank..")
                Try
                    Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                    If (Not Flag_PortErr_PyrometerErrCode) Then
                        Call Decay_Rate.Add(RemoveNull(Data_Array.Item(0)))
                        TxtDecay_Rate.Text = Data_Array.Item(0) / 100
                    End If
                Catch ex As Exception

                End Try

            End If


        Else
            ' Same checks, write and restore as the °C branch, but the accepted range is 0.0 to
            ' 300.0 and the flags are reset only at the end of the method.
            If (TxtDecay_Rate.Text <> "") Then
                If (Double.TryParse(TxtDecay_Rate.Text, 0.0)) Then

                    FormatNumber((TxtDecay_Rate.Text), 2)
                    If ((0.0 <= CDbl(TxtDecay_Rate.Text)) And (300.0 >= CDbl(TxtDecay_Rate.Text))) Then
                        If (cmbDeviceList.Items.Count > 0) Then
                            ' The value is written with the same times-100 scaling as °C, with no
                            ' unit conversion.
                            DecayRate = CDbl(TxtDecay_Rate.Text) * 100
                            Call Write_Segment_rev1("010801", Hex(DecayRate), 19200, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
                            If (WriteSucessful = True) Then
                                VarCast_DecayRateSec = CDbl(TxtDecay_Rate.Text)
                                FormatNumber((VarCast_DecayRateSec), 2)
                                TxtDecay_Rate.Text = Math.Round(VarCast_DecayRateSec, 2)
                                _StatusbarText.Text = "Write Sucessfully"
                            Else
                                Call View_Port_Or_ErrorCode_Message()
                            End If
                        End If
                    Else
                        MessageBox.Show("Decay Rate Rage Between 0.0 To 300.0")
                        Try
                            Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                            If (Not Flag_PortErr_PyrometerErrCode) Then
                                Call Decay_Rate.Add(RemoveNull(Data_Array.Item(0)))
                                TxtDecay_Rate.Text = Data_Array.Item(0) / 100
                            End If
                        Catch ex As Exception

                        End Try

                    End If

                Else
                    MessageBox.Show("Value should be numeric.")
                    Try
                        Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                        If (Not Flag_PortErr_PyrometerErrCode) Then
                            Call Decay_Rate.Add(RemoveNull(Data_Array.Item(0)))
                            TxtDecay_Rate.Text = Data_Array.Item(0) / 100
                        End If

                    Catch ex As Exception

                    End Try

                End If
            Else
                MessageBox.Show("Value Can not be blank..")
                Try
                    Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                    If (Not Flag_PortErr_PyrometerErrCode) Then
                        Call Decay_Rate.Add(RemoveNull(Data_Array.Item(0)))
                        TxtDecay_Rate.Text = Data_Array.Item(0) / 100
                    End If
                Catch ex As Exception

                End Try

            End If
        End If
        ' Reached on every path, so the pending write is cleared even when validation failed or
        ' nothing was written.
        Flag_Read = True
        Flag_Write_DecayRate = False

    End Sub
#End Region
#Region "Write Delay Time"
    ''' <summary>
    ''' Accepts exactly 0 or a value from 0.02 to 10 and writes it times 100 to segment 010901, e.g.
    ''' 0.5 becomes 50, sent as "32". When the input is rejected, it refills the box from device
    ''' item 1 divided by 100.
    ''' </summary>
    Public Sub WriteDelayTime()
        Dim DelayTime As String = ""
        Dim VarCast_DelayTime As Double
        If (TxtDelay_Time.Text <> "") Then
            If (Double.TryParse(TxtDelay_Time.Text, 0.0)) Then
                FormatNumber((TxtDelay_Time.Text), 2)
                ' Values strictly between 0 and 0.02, such as 0.01, fail this test even though 0
                ' itself passes.
                If ((0 = CDbl(TxtDelay_Time.Text)) Or ((0.02 <= CDbl(TxtDelay_Time.Text)) And (10 >= CDbl(TxtDelay_Time.Text)))) Then
                    If (cmbDeviceList.Items.Count > 0) Then

                        DelayTime = CDbl(TxtDelay_Time.Text) * 100
                        Call Write_Segment_rev1("010901", Hex(DelayTime), 19200, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)

                        If (WriteSucessful = True) Then
                            VarCast_DelayTime = CDbl(TxtDelay_Time.Text)
                            FormatNumber((VarCast_DelayTime), 2)
                            TxtDelay_Time.Text = Math.Round(VarCast_DelayTime, 2)
                            _StatusbarText.Text = "Write Sucessfully"
                        Else
                            Call View_Port_Or_ErrorCode_Message()
                        End If
                    End If
                Else
                    MessageBox.Show("Delay Time Rage Between 0.02 to 10 Sec. Or Equal to 0")
                    ' This read is not inside Try, so an exception from it reaches the caller.
                    ' Decay_Rate still receives item 0 here.
                    Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                    If (Not Flag_PortErr_PyrometerErrCode) Then
                        Call Decay_Rate.Add(RemoveNull(Data_Array.Item(0)))
                        ' Item 1 holds the delay in hundredths, e.g. 250 shows as 2.5.
                        TxtDelay_Time.Text = Data_Array.Item(1) / 100
                    End If


                End If
            Else
                MessageBox.Show("Value should be numeric.")
                Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                If (Not Flag_PortErr_PyrometerErrCode) Then
                    Call Decay_Rate.Add(RemoveNull(Data_Array.Item(0)))
                    TxtDelay_Time.Text = Data_Array.Item(1) / 100
                End If
            End If
        Else
            MessageBox.Show("Value Can not be blank..")
            Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
            If (Not Flag_PortErr_PyrometerErrCode) Then
                Call Decay_Rate.Add(RemoveNull(Data_Array.Item(0)))
                TxtDelay_Time.Text = Data_Array.Item(1) / 100
            End If

        End If
        ' Runs on every path, including rejected input and an empty device list.
        Flag_Read = True
        Flag_Write_DelayTime = False
    End Sub
#End Region
#Region "Write RSBT"
    ''' <summary>
    ''' Checks that the reset-below temperature lies within the txt_TA_Min to txt_TA_Max subrange,
    ''' converts it to kelvin (offset 273) and writes it to segment 010A01. A unit other than °C or
    ''' °F writes nothing. Every path ends with readRSBT, so after a successful read the box shows
    ''' what the device holds.
    ''' </summary>
    Public Sub WriteRSBT()
        Dim RSBT As String
        If (cmbUnit.SelectedItem = "°C") Then
            If (TxtRSBT.Text <> "") Then
                If (Double.TryParse(TxtRSBT.Text, 0.0)) Then

                    ' The range check uses these rounded integers (CInt turns 99.6 into 100),
                    ' while the °C write below uses the unrounded text. The subrange boxes must
                    ' hold numbers for CInt to succeed.
                    Dim Int_TA_Min As Integer = CInt(txt_TA_Min.Text)
                    Dim Int_TA_Max As Integer = CInt(txt_TA_Max.Text)
                    Dim Int_TRSBT As Integer = CInt(TxtRSBT.Text)

                    If ((Int_TA_Min <= Int_TRSBT) And (Int_TRSBT <= Int_TA_Max)) Then
                        If (cmbDeviceList.Items.Count > 0) Then
                            RSBT = ""
                            ' Celsius to kelvin, e.g. 100 becomes 373, which Hex sends as "175".
                            ' Hex rounds a fractional result to the nearest whole number.
                            RSBT = (CDbl(TxtRSBT.Text) + 273)

                            Call Write_Segment_rev1("010A01", Hex(RSBT), 19200, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
                            Debug.Print("in RSBT Cel Write")

                            If (WriteSucessful = True) Then
                                _StatusbarText.Text = "Write Sucessfully"
                            Else
                                Call View_Port_Or_ErrorCode_Message()
                            End If

                        End If
                    Else
                        MessageBox.Show("Reset Below Temp. value should be in between Subrange.")
                        Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                        If (Not Flag_PortErr_PyrometerErrCode) Then
                            Call Decay_Rate.Add(RemoveNull(Data_Array.Item(0)))
                            ' Item 2 is in kelvin, so a stored 373 shows as 100.
                            TxtRSBT.Text = Data_Array.Item(2) - 273
                        End If

                    End If
                Else
                    MessageBox.Show("Value should be numeric.")
                    Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                    If (Not Flag_PortErr_PyrometerErrCode) Then
                        Call Decay_Rate.Add(RemoveNull(Data_Array.Item(2)))
                        TxtRSBT.Text = Data_Array.Item(2) - 273
                    End If

                End If
            Else
                MessageBox.Show("Value Can not be blank..")
                Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                If (Not Flag_PortErr_PyrometerErrCode) Then
                    Call Decay_Rate.Add(RemoveNull(Data_Array.Item(2)))
                    TxtRSBT.Text = (Data_Array.Item(2) - 273)
                End If

            End If

        ElseIf (cmbUnit.SelectedItem = "°F") Then

            If (TxtRSBT.Text <> "") Then
                If (Double.TryParse(TxtRSBT.Text, 0.0)) Then

                    Dim Int_TA_Min As Integer = CInt(txt_TA_Min.Text)
                    ' In °F the upper bound is txt_TA_Max minus 50, while the lower bound is used
                    ' unchanged.
                    Dim Int_TA_Max As Integer = CInt(txt_TA_Max.Text - 50)
                    Dim Int_TRSBT As Integer = CInt(TxtRSBT.Text)
                    Dim VarCast_RSBT As Double

                    If ((Int_TA_Min <= Int_TRSBT) And (Int_TRSBT <= Int_TA_Max)) Then
                        If (cmbDeviceList.Items.Count > 0) Then
                            RSBT = ""
                            ' This 100 ms pause before the write happens only in the °F branch.
                            System.Threading.Thread.Sleep(100)
                            ' Fahrenheit to kelvin uses the rounded integer, e.g. 212 gives
                            ' (5/9)*180 = 100, plus 273 = 373, sent as "175". 300 gives about
                            ' 421.9, which Hex rounds to 422.
                            VarCast_RSBT = ((5 / 9) * (Int_TRSBT - 32))
                            VarCast_RSBT = VarCast_RSBT + 273

                            Call Write_Segment_rev1("010A01", Hex(VarCast_RSBT), 19200, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
                            Debug.Print("in RSBT Fernite Write")

                            If (WriteSucessful = True) Then
                                _StatusbarText.Text = "Write Sucessfully"
                            Else
                                Call View_Port_Or_ErrorCode_Message()
                            End If

                        End If
                    Else
                        MessageBox.Show("Reset Below Temp. value should be in between Subrange.")
                        Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                        If (Not Flag_PortErr_PyrometerErrCode) Then
                            Call Decay_Rate.Add(RemoveNull(Data_Array.Item(0)))
                            ' Kelvin back to Fahrenheit for display, e.g. 373 gives 212.
                            TxtRSBT.Text = (((Data_Array.Item(2) - 273) * 9 / 5) + 32)
                        End If

                    End If
                Else
                    MessageBox.Show("Value should be numeric.")
                    Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                    If (Not Flag_PortErr_PyrometerErrCode) Then
                        Call Decay_Rate.Add(RemoveNull(Data_Array.Item(0)))
                        TxtRSBT.Text = (((Data_Array.Item(2) - 273) * 9 / 5) + 32)
                    End If
                End If
            Else

                MessageBox.Show("Value Can not be blank..")
                Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
                If (Not Flag_PortErr_PyrometerErrCode) Then
                    Call Decay_Rate.Add(RemoveNull(Data_Array.Item(0)))
                    TxtRSBT.Text = (((Data_Array.Item(2) - 273) * 9 / 5) + 32)
                End If
            End If

        End If
        Flag_Read = True
        Flag_Write_RSBT = False
        ' Runs after every attempt, so the box is overwritten with the device's stored value in
        ' the display unit, even after a successful write.
        Call readRSBT()
    End Sub

    ''' <summary>
    ''' Reads the reset-below temperature back from the device (item 2, kelvin) into TxtRSBT, in
    ''' the selected unit as the restore reads above do.
    ''' </summary>
    Public Sub readRSBT()
        Call Read_Segment_rev1(cmd_ReadSegment_NewPickPicker, "03", 19200, DeviceAdd, sp)
        If (Not Flag_PortErr_PyrometerErrCode) Then
            ' Any unit other than °F is shown as Celsius.
            If (cmbUnit.SelectedItem = "°F") Then
                TxtRSBT.Text = (((Data_Array.Item(2) - 273) * 9 / 5) + 32)
            Else
                TxtRSBT.Text = Data_Array.Item(2) - 273
            End If
        End If
    End Sub
#End Region
#Region "Write Pick Picker"
    ''' <summary>
    ''' Writes 1 or 0 to segment 030001 according to cmbPicker3. On success it sets the settings
    ''' panel height to 165 for On and 100 for Off. Any other selection, or an empty device list,
    ''' writes nothing.
    ''' </summary>
    Public Sub WritePickPicker()

        Dim Pick As String = ""
        If (cmbDeviceList.Items.Count > 0) Then

            If (cmbPicker3.SelectedItem = "On") Then
                Pick = "1"
                ' Hex("1") is simply "1", so the segment receives the digit unchanged.
                Call Write_Segment_rev1("030001", Hex(Pick), 19200, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
                ' Waits 100 ms after the write before WriteSucessful is checked.
                System.Threading.Thread.Sleep(100)
                If (WriteSucessful = True) Then
                    _StatusbarText.Text = "Write Sucessfully"

                    XpPanel1PickerSettings.Size = New Point(227, 165)
                Else
                    Call View_Port_Or_ErrorCode_Message()
                End If
            ElseIf (cmbPicker3.SelectedItem = "Off") Then
                Pick = "0"
                Call Write_Segment_rev1("030001", Hex(Pick), 19200, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
                System.Threading.Thread.Sleep(100)
                If (WriteSucessful = True) Then
                    _StatusbarText.Text = "Write Sucessfully"
                    XpPanel1PickerSettings.Size = New Point(227, 100)

                Else
                    Call View_Port_Or_ErrorCode_Message()
                End If
            End If

        End If
        ' Clears the pending picker write whether or not anything was sent.
        Flag_Read = True
        Flag_Write_Picker3 = False
    End Sub
#End Region
#Region "Combo Box Updates"

    ''' <summary>
    ''' Marks a pending picker write for WritePickPicker and pauses reading. The three parameter
    ''' boxes are enabled only while the selection is On; they do not change for any other value.
    ''' </summary>
    Private Sub CmbPicker3_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPicker3.SelectionChangeCommitted
        Flag_Read = False
        Flag_Write_Picker3 = True
        If (cmbPicker3.SelectedItem = "On") Then
            TxtDecay_Rate.Enabled = True
            TxtDelay_Time.Enabled = True
            TxtRSBT.Enabled = True
        ElseIf (cmbPicker3.SelectedItem = "Off") Then
            TxtDecay_Rate.Enabled = False
            TxtDelay_Time.Enabled = False
            TxtRSBT.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Only sets the flags; nothing is written from this handler.
    ''' </summary>
    Private Sub CmbPicker1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPicker1.SelectionChangeCommitted
        Flag_Read = False
        Flag_Write_tCL_on_off = True
    End Sub
#End Region
#Region "Text Box Validate"

    ''' <summary>
    ''' Validated fires after the box passes validation on losing focus. The range checks are left
    ''' to WriteDecayRate, which also clears this flag.
    ''' </summary>
    Private Sub TxtDecay_Rate_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDecay_Rate.Validated
        Flag_Read = False
        Flag_Write_DecayRate = True
    End Sub

    ''' <summary>
    ''' The pending delay write is done and cleared by WriteDelayTime.
    ''' </summary>
    Private Sub TxtDelay_Time_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDelay_Time.Validated
        Flag_Read = False
        Flag_Write_DelayTime = True
    End Sub

    ''' <summary>
    ''' The pending write is done by WriteRSBT, which also reads the value back.
    ''' </summary>
    Private Sub TxtRSBT_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRSBT.Validated
        Flag_Read = False
        Flag_Write_RSBT = True
    End Sub

#End Region


End Class
