Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

#Region "P450 workers"
    ''' <summary>
    ''' The P450 / P250 connect-and-read routine, started by Timer1P450.
    ''' </summary>
    Private Sub BWP450_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWP450.DoWork
        MAin2_P450()
    End Sub

    Private Sub BW1P450_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles BW1P450.Disposed
        BW1_start = False
    End Sub

    ''' <summary>
    ''' Every 2 s while a P450 / P250 is connected: a device at the chosen address that is not read
    ''' yet is read (BWP450), afterwards its read/write loop (BW1P450) is kept going. Nothing
    ''' happens for other models or a closed port.
    ''' </summary>
    Private Sub Timer1P450_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1P450.Tick
        If (modelName = "AST P450" Or modelName = "AST P250") And sp.IsOpen And Not BWP450.IsBusy Then
            check_device_address_already_connected_or_not()
            If Flag_Already_Connected = False Then
                BWP450.RunWorkerAsync()
            ElseIf Not BW1P450.IsBusy Then
                BW1_start = True
                BW1P450.RunWorkerAsync()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops the P450 loop and its timer, so that the events memory has the port to itself; the
    ''' caller starts the timer again.
    ''' </summary>
    Private Sub Stop_BW1P450()
        Timer1P450.Stop()
        BW1_start = False
        Do While BW1P450.IsBusy Or BWP450.IsBusy
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub
#End Region

#Region "P450 parameters"
    Private Sub cmbUnitP450_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUnitP450.GotFocus
        cmbUnitP450.BackColor = Color.White
    End Sub

    Private Sub cmbUnitP450_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUnitP450.SelectionChangeCommitted
        If cmbDeviceList.Items.Count > 0 Then
            Flag_Read = False
            Flag_Write_Unit = True
        End If
        BW1_start = True
        If Not BW1P450.IsBusy Then BW1P450.RunWorkerAsync()
    End Sub

    Private Sub cmb_tCL1P450_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_tCL1P450.SelectionChangeCommitted
        Flag_Read = False
        Flag_Write_tCL = True
        BW1_start = True
        If Not BW1P450.IsBusy Then BW1P450.RunWorkerAsync()
    End Sub

    Private Sub txt_emissP450_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_emissP450.LostFocus
        txt_emissP450.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
        Flag_Read = False
        Flag_Write_Emissivity = True
        BW1_start = True
        If Not BW1P450.IsBusy Then BW1P450.RunWorkerAsync()
    End Sub
#End Region

#Region "P450 events memory"
    ''' <summary>
    ''' The number of events stored in the selected device (segment 1F item 0); 0 after an error,
    ''' which the status bar shows.
    ''' </summary>
    Private Function Read_Number_Of_EventsP450() As Integer
        Read_Segment_rev1(cmd_ReadSegment31 & "00", "01", BaudRate, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
        If Flag_PortErr_PyrometerErrCode Then View_Port_Or_ErrorCode_Message() : Return 0
        Return Data_Array(0)
    End Function

    Private Sub rdShowEvents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdShowEvents.Click
        If cmbDeviceList.Items.Count > 0 Then
            Stop_BW1P450()
            lblEventsP450.Text = Read_Number_Of_EventsP450()
            Timer1P450.Start()
        End If
    End Sub

    ''' <summary>
    ''' Reads every stored event (segment 1F: event k in the 9 items from 9k-8: block, day, month,
    ''' year, hour, minute, second, temperature K, emissivity x1000) and saves them as rows of tab
    ''' separated block, date, time, temperature (in the device's unit) and emissivity.
    ''' </summary>
    Private Sub rdSaveallEvents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdSaveallEvents.Click
        If cmbDeviceList.Items.Count > 0 Then
            Dim index As Integer = cmbDeviceList.SelectedIndex
            Stop_BW1P450()
            Dim count As Integer = Read_Number_Of_EventsP450()
            lblEventsP450.Text = count
            listAllP450.Clear()
            ProgressBar2.Maximum = count
            ProgressBar2.Value = 0
            ProgressBar2.Visible = True
            For number As Integer = 1 To count
                Read_Segment_rev1(cmd_ReadSegment31 & Hex(number * 9 - 8).PadLeft(2, "0"c), "09", BaudRate, ConnectedAddArrayList(index), sp)
                If Flag_PortErr_PyrometerErrCode Then View_Port_Or_ErrorCode_Message() : Exit For
                listAllP450.Add(Data_Array(0) & vbTab & CInt(Data_Array(1)).ToString("00") & "/" & CInt(Data_Array(2)).ToString("00") & "/" & CInt(Data_Array(3)).ToString("00") _
                    & vbTab & CInt(Data_Array(4)).ToString("00") & ":" & CInt(Data_Array(5)).ToString("00") & ":" & CInt(Data_Array(6)).ToString("00") _
                    & vbTab & Kelvin_To_Unit(Data_Array(7), Unit_Array(index)) & vbTab & Data_Array(8) / 1000)
                ProgressBar2.Value = number
            Next
            ProgressBar2.Visible = False
            Timer1P450.Start()
            If listAllP450.Count > 0 AndAlso SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                IO.File.WriteAllLines(SaveFileDialog1.FileName, listAllP450)
                _StatusbarText.Text = listAllP450.Count & " events saved in " & SaveFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a saved events file: lists its rows and plots their temperatures over time on the
    ''' block graph and the trend page.
    ''' </summary>
    Private Sub rdLoadEvents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdLoadEvents.Click
        OpenFileDialog1P450.Filter = SaveFileDialog1.Filter
        OpenFileDialog1P450.FileName = ""
        If OpenFileDialog1P450.ShowDialog() = DialogResult.OK Then
            Dim points As New ZedGraph.PointPairList
            Dim temperatures As New ArrayList
            FullRowArrayP450.Clear()
            FullRowArrayP450.AddRange(IO.File.ReadAllLines(OpenFileDialog1P450.FileName))
            For Each row As String In FullRowArrayP450
                Dim fields As String() = Split(row, vbTab)
                points.Add(New ZedGraph.XDate(Date.ParseExact(fields(1) & " " & fields(2), "dd/MM/yy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)), CDbl(fields(3)))
                temperatures.Add(fields(3))
            Next
            FillOfflineData_ListViewp450()
            For Each graph As ZedGraph.ZedGraphControl In New ZedGraph.ZedGraphControl() {zg_recordviewP450, zgRecordAllP450}
                graph.GraphPane.CurveList.Clear()
                graph.GraphPane.AddCurve("", points, Color.Blue, ZedGraph.SymbolType.Circle)
                graph.GraphPane.XAxis.Type = ZedGraph.AxisType.Date
                graph.AxisChange()
                graph.Invalidate()
            Next
            ChMin_Array.Clear() : ChMin_Array.Add(GetMin(temperatures))
            ChMax_Array.Clear() : ChMax_Array.Add(GetMax(temperatures))
            FitToScale_offlinetrendP450()
            XpPanel1P450.Width = TabControlP450.Right + 12
            XpPanel1P450.BringToFront()
            rdShowData_Click(sender, e)
            For Each button As RadioButton In New RadioButton() {rdShowData, rdShowGraph, rdBack, rdSaveEvents}
                button.Visible = True : button.Enabled = True
            Next
        End If
    End Sub

    Private Sub rdClearMem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdClearMem.Click
        If cmbDeviceList.Items.Count > 0 AndAlso MessageBox.Show("Clear all events stored in the pyrometer?", "Clear Memory", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Stop_BW1P450()
            Write_Segment_rev1(cmd_ReadSegment31 & "0001", "0", BaudRate, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
            If WriteSucessful = True Then _StatusbarText.Text = "Write Sucessfully" Else View_Port_Or_ErrorCode_Message()
            lblEventsP450.Text = Read_Number_Of_EventsP450()
            Timer1P450.Start()
        End If
    End Sub

    Private Sub rdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdClose.Click
        TabControlP450.Visible = False
        zg_recordviewP450.Visible = False
        XpPanel1P450.Width = 0
        For Each button As RadioButton In New RadioButton() {rdShowData, rdShowGraph, rdBack, rdSaveEvents}
            button.Visible = False : button.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' The data page (the events list and the trend) in front of the block graph.
    ''' </summary>
    Private Sub rdShowData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdShowData.Click, rdBack.Click
        zg_recordviewP450.Visible = False
        TabControlP450.Visible = True
        TabControlP450.BringToFront()
    End Sub

    Private Sub rdShowGraph_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdShowGraph.Click
        TabControlP450.Visible = False
        zg_recordviewP450.Visible = True
        zg_recordviewP450.BringToFront()
    End Sub

    ''' <summary>
    ''' Saves the shown block of events (the rows listed) through SaveFileDialog1.
    ''' </summary>
    Private Sub rdSaveEvents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdSaveEvents.Click
        If FullRowArrayP450.Count > 0 AndAlso SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            IO.File.WriteAllLines(SaveFileDialog1.FileName, CType(FullRowArrayP450.ToArray(GetType(String)), String()))
        End If
    End Sub
#End Region

End Class
