' Loads a recorded tab-separated log file for one or two devices, parses each data row into
' parallel time, temperature and emissivity lists, and plots the temperatures as ZedGraph curves
' with a padded Y range. The raw rows are kept in FullRowArray so that the list-view fillers can
' show them later. The same form also runs a BackgroundWorker loop that, on each pass, either
' reads from the device or performs one queued write. UI event handlers queue a write by clearing
' Flag_Read and setting one write flag. Each write routine then clears its own flag and sets
' Flag_Read again, so the loop goes back to reading.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Threading
Imports ZedGraph
Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form
#Region "Zedgraph Recorded data View Offline"

    ''' <summary>
    ''' Parses OffLineFile in a single pass. The first line's second field gives the device count. A
    ''' "Serial number: " line fills the status text. A "Date" line marks the column header, and
    ''' every non-empty line after it counts as a data row. The method then builds the point lists,
    ''' sets the Y range from the per-device extremes and calls FitToScale_offlinetrend, which
    ''' overrides that range with padding.
    ''' </summary>
    Private Sub ViewOfflineGraph()
        Dim mytemp As String() ' Temp Array
        Dim myemissivity As String() ' emissivity array
        Dim k As Long
        Dim flag_onetime As Boolean
        Dim dev1_max_value, dev1_min_value, dev2_max_value, dev2_min_value As Double
        Dim Dev1_LinePoint As LineItem = Nothing
        Dim Dev2_LinePoint As LineItem = Nothing
        Dim GetTextBoxSendText As setTextCallBack

        Dim str_recorded_Linestring1 As String() 'this will store one line from the recrded file
        Dim myDate9 As String()
        Dim pointsOffline11 As New ZedGraph.PointPairList
        Dim pointsOffline12 As New ZedGraph.PointPairList
        ' Turns off the exception WinForms throws when a control is touched from a non-UI thread,
        ' so the label and combo updates below do not fail when this runs off the UI thread.
        Control.CheckForIllegalCrossThreadCalls = False
        flag_onetime = False
        TotalDevices = 0

        ' Every list and view filled by this method is emptied first, so loading a file twice does
        ' not append a second copy of its rows.
        cmbBox_OfflineData.Items.Clear()
        ''----------------------add clear because it is adding old values again 
        FullRowArray.Clear()
        Dev1_Time_Array.Clear()
        Dev1_Temp_Array.Clear()
        Dev1_Emiss_Array.Clear()
        Dev2_Time_Array.Clear()
        Dev2_Temp_Array.Clear()
        Dev2_Emiss_Array.Clear()
        ListView1.Items.Clear()
        ChMin_Array.Clear()
        ChMax_Array.Clear()

        Try
            ' Any failure while opening the file or reading its first line ends the method here.
            ' This includes a missing tab field in that line. The shared reader is closed before
            ' leaving.
            srFileReader = File.OpenText(OffLineFile)
            sInputLine = srFileReader.ReadLine()
            myDate9 = Split(sInputLine, vbTab)
            TotalDevices = myDate9(1)
        Catch ex As Exception
            MessageBox.Show("File is being used by data logging process, Close the SW and Try Again")
            If srFileReader IsNot Nothing Then srFileReader.Close()
            Exit Sub
        End Try

        ' The next line is read at the top of the body, so the header line is never handled as
        ' data. The last pass processes the Nothing returned at end of file. Len of Nothing is 0,
        ' so that pass adds no row.
        Do While Not sInputLine Is Nothing
            Label95.Visible = True
            sInputLine = srFileReader.ReadLine
            str_recorded_Linestring1 = Split(sInputLine, vbTab)
            ' The model, serial number and range come from fields 3, 1 and 5 of this line. The
            ' label is set through Invoke only when the call comes from another thread.
            If str_recorded_Linestring1(0) = "Serial number: " Then
                Dim StatusText2 As String
                StatusText2 = "Historical Data For Model : " & vbTab & str_recorded_Linestring1(3) & "      Serial Number : " & vbTab & str_recorded_Linestring1(1) & "     Basic Range  :" & vbTab & str_recorded_Linestring1(5)
                _StatusbarText.Text = StatusText2
                If (Label95.InvokeRequired) Then Label95.Invoke(New SetLablelControlTextInvoker(AddressOf SetTextLabel), New Object() {Label95, StatusText2}) Else Label95.Text = StatusText2
            End If
            If Len(sInputLine) > 0 Then

                If myDate9(0) = "No. of Device" Then TotalDevices = myDate9(1)

                ' Only the header row sets flag_onetime and SplitName, and SplitName keeps the
                ' column names for the curve labels. Rows that appear before the header are
                ' skipped.
                If str_recorded_Linestring1(0) = "Date" Then

                    SplitName = Split(sInputLine, vbTab)
                    flag_onetime = True
                End If

                If flag_onetime = True Then
                    ' Each data row goes into the combo box and FullRowArray even when its
                    ' temperature is not numeric. Only numeric readings reach the plot lists.
                    If str_recorded_Linestring1(0) <> "Date" Then
                        ''' Add to the FullRowArray
                        cmbBox_OfflineData.Items.Add(sInputLine)
                        FullRowArray.Add(sInputLine)
                        ''---------------------------------------------------
                        Try
                            ''----------------------------------------------
                            If (TotalDevices = 1) Then
                                ''----------------------------------------------
                                mytemp = Split(str_recorded_Linestring1(2), "°")
                                ' The temperature field carries its unit after a degree sign. For
                                ' example, "1234.5°C" splits into "1234.5" and "C". The value is
                                ' plotted, and the unit is reused in the Y axis title.
                                OfflineUnit = mytemp(1)
                                If IsNumeric(mytemp(0)) Then
                                    ' For a single device, the row layout is date, time,
                                    ' temperature and emissivity in fields 0 to 3.
                                    Dev1_Time_Array.Add(str_recorded_Linestring1(1))
                                    Dev1_Temp_Array.Add(mytemp(0))
                                    Dev1_Emiss_Array.Add(str_recorded_Linestring1(3))
                                End If
                                ''----------------------------------------------
                            ElseIf (TotalDevices = 2) Then
                                ''----------------------------------------------

                                mytemp = Split(str_recorded_Linestring1(2), "°")
                                ' With two devices, fields 4, 5 and 6 hold device 2's time,
                                ' temperature and emissivity. Each device is filtered separately,
                                ' so one device can have more points than the other.
                                myemissivity = Split(str_recorded_Linestring1(5), "°")
                                OfflineUnit = mytemp(1)
                                If IsNumeric(mytemp(0)) Then
                                    Dev1_Time_Array.Add(str_recorded_Linestring1(1))
                                    Dev1_Temp_Array.Add(mytemp(0))
                                    Dev1_Emiss_Array.Add(str_recorded_Linestring1(3))
                                End If

                                If IsNumeric(myemissivity(0)) Then
                                    Dev2_Time_Array.Add(str_recorded_Linestring1(4))
                                    Dev2_Temp_Array.Add(myemissivity(0))
                                    Dev2_Emiss_Array.Add(str_recorded_Linestring1(6))
                                End If
                                ''----------------------------------------------
                            End If
                        Catch ex As System.IndexOutOfRangeException

                        End Try
                        '''-------------------------------------------------------------
                    End If
                End If

            End If
        Loop
        ''--close the file 

        srFileReader.Close()

        ''----------------------------------------------------
        GetTextBoxSendText = New setTextCallBack(AddressOf SetText)
        ' Runs SetText on the UI thread with the form's caption.
        Me.Invoke(GetTextBoxSendText, Me.Text)
        pointsOffline11.Clear()
        pointsOffline12.Clear()
        OfflinePane.CurveList.Clear()
        zg_recordview.GraphPane.CurveList.Clear()
        zg_recordview.GraphPane.GraphObjList.Clear()
        If (TotalDevices = 1) Then

            For k = 0 To Dev1_Time_Array.Count - 1
                ' TimeValue keeps only the time of day, so every point shares the same date part
                ' and the X order follows clock time alone. ToOADate turns that time into the
                ' double that ZedGraph needs for a Date axis.
                currdatetime = TimeValue(Dev1_Time_Array(k))
                pointsOffline11.Add(currdatetime.ToOADate, CDbl(Dev1_Temp_Array(k)))
            Next
        ElseIf (TotalDevices = 2) Then
            For k = 0 To Dev1_Time_Array.Count - 1

                currdatetime = TimeValue(Dev1_Time_Array(k))
                pointsOffline11.Add(currdatetime.ToOADate, CDbl(Dev1_Temp_Array(k)))
            Next
            k = 0
            For k = 0 To Dev2_Time_Array.Count - 1

                currdatetime_dev2 = TimeValue(Dev2_Time_Array(k))
                pointsOffline12.Add(currdatetime_dev2.ToOADate, CDbl(Dev2_Temp_Array(k)))
            Next
        End If
        ''---------------------------------------------------------------------
        '' get the max,min value 

        If (TotalDevices = 1) Then
            ' ChMax_Array and ChMin_Array get one entry per device. The Y axis limits below, and
            ' the padding in FitToScale_offlinetrend, are taken over these entries.
            dev1_max_value = GetMax(Dev1_Temp_Array)
            dev1_min_value = GetMin(Dev1_Temp_Array)
            ChMax_Array.Add(dev1_max_value)
            ChMin_Array.Add(dev1_min_value)
        ElseIf (TotalDevices = 2) Then
            dev1_max_value = GetMax(Dev1_Temp_Array)
            dev2_max_value = GetMax(Dev2_Temp_Array)
            dev1_min_value = GetMin(Dev1_Temp_Array)
            dev2_min_value = GetMin(Dev2_Temp_Array)
            ChMax_Array.Add(dev1_max_value)
            ChMax_Array.Add(dev2_max_value)
            ChMin_Array.Add(dev1_min_value)
            ChMin_Array.Add(dev2_min_value)
        End If
        ''------------------------------------------------------------------
        OfflinePane.YAxis.Scale.Max = GetMax(ChMax_Array)
        OfflinePane.YAxis.Scale.Min = GetMin(ChMin_Array)
        OfflinePane.Y2Axis.IsVisible = True

        If (TotalDevices = 1) Then
            ' Device 1 is drawn in blue and device 2 in red, without point symbols.
            Dev1_LinePoint = OfflinePane.AddCurve(SplitName(2), pointsOffline11, Color.Blue, SymbolType.None)

        ElseIf (TotalDevices = 2) Then
            Dev1_LinePoint = OfflinePane.AddCurve(SplitName(2), pointsOffline11, Color.Blue, SymbolType.None)
            Dev2_LinePoint = OfflinePane.AddCurve(SplitName(2), pointsOffline12, Color.Red, SymbolType.None)
        End If

        ' A Date axis reads the X values as OLE dates, and the format displays them as hours,
        ' minutes and seconds.
        OfflinePane.XAxis.Type = AxisType.Date
        OfflinePane.YAxis.Title.Text = "Temperature/" & "°" & OfflineUnit
        OfflinePane.XAxis.Scale.Format = "HH:mm:ss"

        OfflinePane.Y2Axis.Scale.FontSpec.FontColor = Color.Black
        OfflinePane.Y2Axis.Title.FontSpec.FontColor = Color.Black
        ' The Y2 axis is visible, but its scale labels are hidden. Only its major grid lines and
        ' tick settings show on the chart.
        OfflinePane.Y2Axis.MajorTic.IsOpposite = False
        OfflinePane.Y2Axis.MinorTic.IsOpposite = False
        OfflinePane.Y2Axis.Scale.IsVisible = False
        OfflinePane.Y2Axis.MajorGrid.IsVisible = True

        OfflinePane.Y2Axis.Scale.Align = AlignP.Inside

        ' The pane and chart backgrounds use the RGB triple stored in color4, which is the same
        ' color the emissivity box returns to when it loses focus.
        zg_recordview.GraphPane.Fill.Color = Color.FromArgb(color4(0), color4(1), color4(2))

        OfflinePane.Chart.Fill = New Fill(Color.FromArgb(color4(0), color4(1), color4(2)))
        zg_recordview.IsShowHScrollBar = True
        zg_recordview.IsShowVScrollBar = True
        zg_recordview.IsAutoScrollRange = True
        zg_recordview.IsScrollY2 = True
        zg_recordview.IsShowPointValues = True
        ' AxisChange recalculates the scales from the new curves, and Invalidate repaints the
        ' control.
        zg_recordview.AxisChange()
        zg_recordview.Invalidate()
        Set_Graph_Auto_Scale_OfflineTrend()
        FitToScale_offlinetrend()
    End Sub

#Region "Auto Scale Offline Trend PGM"
    ''' <summary>
    ''' Resets both axes of the PGM pane to automatic scaling so that the X scale is recalculated
    ''' from the data. It then takes the Y limits from the per-device extremes, with room added
    ''' below the lowest reading and above the highest one.
    ''' </summary>
    Private Sub FitToScale_offlinetrendPGM()
        ' The padded minimum is written to myPanePGM, the pane of zedgraphPGM, while the auto
        ' flags and the padded maximum are set on OfflinePanePGM.
        myPanePGM = zedgraphPGM.GraphPane

        OfflinePanePGM.YAxis.Scale.MinAuto = True
        OfflinePanePGM.YAxis.Scale.MaxAuto = True
        OfflinePanePGM.YAxis.Scale.MinorStepAuto = True
        OfflinePanePGM.YAxis.CrossAuto = True
        OfflinePanePGM.YAxis.Scale.MagAuto = True
        OfflinePanePGM.YAxis.Scale.FormatAuto = True
        ' -------------------------------
        OfflinePanePGM.XAxis.Scale.MinAuto = True
        OfflinePanePGM.XAxis.Scale.MaxAuto = True
        OfflinePanePGM.XAxis.Scale.MinorStepAuto = True
        OfflinePanePGM.XAxis.CrossAuto = True
        OfflinePanePGM.XAxis.Scale.MagAuto = True
        OfflinePanePGM.XAxis.Scale.FormatAuto = True

        OfflinePanePGM.YAxis.Scale.MinAuto = False
        OfflinePanePGM.YAxis.Scale.MaxAuto = True
        Dim min As Double
        min = GetMin(ChMin_Array)
        ' For a positive minimum, the limit is 100 units lower. For example, a lowest reading of
        ' 25 gives a Y minimum of -75.
        If min > 0 Then
            min = min - 100 ' Adds some space below
        Else
            min = min + 100
        End If
        myPanePGM.YAxis.Scale.Min = min
        Dim max As Double
        max = GetMax(ChMax_Array)
        ' For a positive maximum, the limit is 50 units higher. For example, a highest reading of
        ' 300 gives 350.
        If max > 0 Then
            max = max + 50 ' Adds some space above
        Else
            max = max - 50
        End If
        OfflinePanePGM.YAxis.Scale.Max = max

        ' Tell ZedGraph to refigure the 
        ' axes since the data have changed
        zedgraphPGM.AxisChange()
        zedgraphPGM.Invalidate()
    End Sub
#End Region

#Region "Auto Scale Offline Trend P450"
    ''' <summary>
    ''' Performs the same rescale on the P450 recording view. OfflinePanePortable is rebound to that
    ''' control's current pane first.
    ''' </summary>
    Private Sub FitToScale_offlinetrendP450()
        OfflinePanePortable = zg_recordviewP450.GraphPane

        OfflinePanePortable.YAxis.Scale.MinAuto = True
        OfflinePanePortable.YAxis.Scale.MaxAuto = True
        OfflinePanePortable.YAxis.Scale.MinorStepAuto = True
        OfflinePanePortable.YAxis.CrossAuto = True
        OfflinePanePortable.YAxis.Scale.MagAuto = True
        OfflinePanePortable.YAxis.Scale.FormatAuto = True
        ' -------------------------------
        OfflinePanePortable.XAxis.Scale.MinAuto = True
        OfflinePanePortable.XAxis.Scale.MaxAuto = True
        OfflinePanePortable.XAxis.Scale.MinorStepAuto = True
        OfflinePanePortable.XAxis.CrossAuto = True
        OfflinePanePortable.XAxis.Scale.MagAuto = True
        OfflinePanePortable.XAxis.Scale.FormatAuto = True

        OfflinePanePortable.YAxis.Scale.MinAuto = False
        OfflinePanePortable.YAxis.Scale.MaxAuto = True
        Dim min As Double
        min = GetMin(ChMin_Array)
        ' Both branches subtract 100, so the lower limit is always 100 below the smallest
        ' per-device minimum, whatever its sign.
        If min > 0 Then
            min = min - 100 ' Adds some space below
        Else
            min = min - 100
        End If
        OfflinePanePortable.YAxis.Scale.Min = min
        Dim max As Double
        max = GetMax(ChMax_Array)
        ' Both branches add 50, so the upper limit is always 50 above the largest per-device
        ' maximum.
        If max > 0 Then
            max = max + 50 ' Adds some space above
        Else
            max = max + 50
        End If
        OfflinePanePortable.YAxis.Scale.Max = max

        ' Tell ZedGraph to refigure the 
        ' axes since the data have changed
        zg_recordviewP450.AxisChange()
        zg_recordviewP450.Invalidate()
    End Sub
#End Region

    ''' <summary>
    ''' Applies the rescale to the main recording view, which is the last step of ViewOfflineGraph.
    ''' It must run after ChMin_Array and ChMax_Array are filled, because it overrides the Y limits
    ''' set there.
    ''' </summary>
    Private Sub FitToScale_offlinetrend()
        OfflinePane.YAxis.Scale.MinAuto = True
        OfflinePane.YAxis.Scale.MaxAuto = True
        OfflinePane.YAxis.Scale.MinorStepAuto = True
        OfflinePane.YAxis.CrossAuto = True
        OfflinePane.YAxis.Scale.MagAuto = True
        OfflinePane.YAxis.Scale.FormatAuto = True
        ' -------------------------------
        OfflinePane.XAxis.Scale.MinAuto = True
        OfflinePane.XAxis.Scale.MaxAuto = True
        OfflinePane.XAxis.Scale.MinorStepAuto = True
        OfflinePane.XAxis.CrossAuto = True
        OfflinePane.XAxis.Scale.MagAuto = True
        OfflinePane.XAxis.Scale.FormatAuto = True

        ' Turning Y MinAuto back off after the reset keeps the minimum assigned below from being
        ' replaced by AxisChange. Every other scale setting stays automatic.
        OfflinePane.YAxis.Scale.MinAuto = False
        OfflinePane.YAxis.Scale.MaxAuto = True
        Dim min As Double
        min = GetMin(ChMin_Array)
        ' The result is the smallest per-device minimum minus 100. For example, readings down to
        ' 850 give a minimum of 750.
        If min > 0 Then
            min = min - 100 ' Adds some space below
        Else
            min = min - 100
        End If
        OfflinePane.YAxis.Scale.Min = min
        Dim max As Double
        max = GetMax(ChMax_Array)
        ' The result is the largest per-device maximum plus 50. For example, a peak of 1200 gives
        ' 1250.
        If max > 0 Then
            max = max + 50 ' Adds some space above
        Else
            max = max + 50
        End If
        OfflinePane.YAxis.Scale.Max = max

        ' Tell ZedGraph to refigure the 
        ' axes since the data have changed
        zg_recordview.AxisChange()
        zg_recordview.Invalidate()
    End Sub

    Private Sub Add_Dev1_Curve()
    End Sub

    Private Sub Add_Dev2_Curve()
    End Sub

    Private Sub SetSize()
    End Sub
#End Region

#Region "Offline Data to Listview p450"
#Region "UAT 19"
    ''' <summary>
    ''' Rebuilds the P450 list from FullRowArrayP450 and numbers the rows from 1. It shows fields 1
    ''' to 4 of each row and skips field 0.
    ''' </summary>
    Private Sub FillOfflineData_ListViewp450()
        ' Fill the listview with the recorded offline data rows
        Try
            ListViewRecordP450.Items.Clear()
            Dim k As Integer
            For k = 0 To FullRowArrayP450.Count - 1
                Dim stringbuild As String()
                Try
                    stringbuild = Split(FullRowArrayP450(k), vbTab)
                    ' The numbered item is added before its fields. A row with too few fields
                    ' still adds one item, so Items.Item(k) keeps matching row k for the rows that
                    ' follow.
                    ListViewRecordP450.Items.Add(CStr(k + 1))
                    ListViewRecordP450.Items.Item(k).SubItems.Add(stringbuild(1))
                    ListViewRecordP450.Items.Item(k).SubItems.Add(stringbuild(2))
                    ListViewRecordP450.Items.Item(k).SubItems.Add(stringbuild(3))
                    ListViewRecordP450.Items.Item(k).SubItems.Add(stringbuild(4))
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception
        End Try
    End Sub
#End Region
#End Region

#Region "UAT z"
    ''' <summary>
    ''' Fills ListView1 from FullRowArray. This method does not clear the list, because
    ''' ViewOfflineGraph already empties it before reloading.
    ''' </summary>
    Private Sub FillOfflineData_ListView()
        ' Fill the listview with the recorded offline data rows
        Try
            Dim k As Integer
            For k = 0 To FullRowArray.Count - 1
                Dim stringbuild As String()
                Try
                    stringbuild = Split(FullRowArray(k), vbTab)
                    ListView1.Items.Add(CStr(k + 1))
#Region "Add Sub Items"
                    ' For one device, the four present fields are followed by blanks in the
                    ' device-2 columns. For two devices, all seven fields are copied. With any
                    ' other device count, only the row number is shown.
                    If (TotalDevices = 1) Then
                        ListView1.Items.Item(k).SubItems.Add(stringbuild(0))
                        ListView1.Items.Item(k).SubItems.Add(stringbuild(1))
                        ListView1.Items.Item(k).SubItems.Add(stringbuild(2))
                        ListView1.Items.Item(k).SubItems.Add(stringbuild(3))
                        ListView1.Items.Item(k).SubItems.Add("")
                        ListView1.Items.Item(k).SubItems.Add("")
                        ListView1.Items.Item(k).SubItems.Add("")
                        ListView1.Items.Item(k).SubItems.Add("")
                    ElseIf (TotalDevices = 2) Then
                        ListView1.Items.Item(k).SubItems.Add(stringbuild(0))
                        ListView1.Items.Item(k).SubItems.Add(stringbuild(1))
                        ListView1.Items.Item(k).SubItems.Add(stringbuild(2))
                        ListView1.Items.Item(k).SubItems.Add(stringbuild(3))
                        ListView1.Items.Item(k).SubItems.Add(stringbuild(4))
                        ListView1.Items.Item(k).SubItems.Add(stringbuild(5))
                        ListView1.Items.Item(k).SubItems.Add(stringbuild(6))
                    End If
#End Region

                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "Offline Data to Listview PGM"
    ''' <summary>
    ''' Runs only for the two P-GM model names. It rebuilds ListViewPGM from FullRowArrayPGM with
    ''' fields 1 to 4, numbering the rows from 1.
    ''' </summary>
    Private Sub FillOfflineData_ListViewPGM()
        ' Fill the listview with the recorded offline data rows
        Try
            If (modelName = "AST P-GM") Or (modelName = "AST P-GM +") Then
                ListViewPGM.Items.Clear()
                Dim k As Integer
                For k = 0 To FullRowArrayPGM.Count - 1
                    Dim stringbuild As String()
                    Try
                        stringbuild = Split(FullRowArrayPGM(k), vbTab)
                        ListViewPGM.Items.Add(CStr(k + 1))
                        ListViewPGM.Items.Item(k).SubItems.Add(stringbuild(1))
                        ListViewPGM.Items.Item(k).SubItems.Add(stringbuild(2))
                        ListViewPGM.Items.Item(k).SubItems.Add(stringbuild(3))
                        ListViewPGM.Items.Item(k).SubItems.Add(stringbuild(4))
                    Catch ex As Exception

                    End Try
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "BW Do Work Handler"
#Region "UAT27(3)"
    ''' <summary>
    ''' Serves both the PGM and the P450 workers. Each pass performs at most one operation, chosen
    ''' by the first true flag in order, and a pending read takes precedence over every write. The
    ''' loop ends only when BW1_start becomes False. After that, Unit_Conversion runs once.
    ''' </summary>
    Private Sub BW1PGM_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW1PGM.DoWork, BW1P450.DoWork

        Control.CheckForIllegalCrossThreadCalls = False

        Do Until BW1_start = False
            ' Flag_Process is False while an operation is in progress and True between passes.
            ' Other code can therefore tell whether a device exchange is under way.
            Flag_Process = False
            If (Flag_Read = True) Then
                Read_From_PyrometerPGM()
            ElseIf (Flag_Write_Emissivity = True) Then
                Write_Emissivity_SegmentPGM()
            ElseIf (Flag_Write_Response = True) Then
                Write_Response_SegmentPGM()
            ElseIf (Flag_Write_Unit = True) Then
                Write_Unit_SegmentPGM()
            ElseIf (Flag_Write_tCL = True) Then
                Write_tCL_SegmentPGM()
            ElseIf (Flag_Write_TempHoldTime = True) Then
                Write_Hold_TimePGM()
            ElseIf (Flag_Write_AutoOffTime = True) Then
                Write_AutoOffPGM()
            ElseIf (Flag_Write_SwitchPressRel = True) Then
                Write_SwitchPress_released()

            End If

            Flag_Process = True
            FlushMemory()
        Loop
        Unit_Conversion()

    End Sub
#End Region
#End Region

#Region "Write Response Unit PGM"
    ''' <summary>
    ''' Writes the response-time index to the selected device. The index is sent as hex text, so for
    ''' example 10 becomes "A". The request uses command "010501" at 19200 baud, to the address held
    ''' for the selected device entry. If the device list is empty, nothing is sent and both flags
    ''' are left as they are.
    ''' </summary>
    Private Sub Write_Response_SegmentPGM()
        If cmbDeviceList.Items.Count > 0 Then
            stritem = Get_Index_Value_From_ResponseTime_PGM()
            Write_Segment_rev1("010501", Hex(stritem), 19200, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
            If WriteSucessful = True Then
                ' The cached value in Tau_Array is updated only after the device confirms the
                ' write, which keeps the cache in step with the device.
                Tau_Array.Item(cmbDeviceList.SelectedIndex) = stritem
                _StatusbarText.Text = "Write Sucessfully"
            Else
                View_Port_Or_ErrorCode_Message()
            End If
            Flag_Read = True
            Flag_Write_Response = False
        End If
    End Sub
#End Region

#Region "cmbSwitchCon.SelectionChangeCommitted"
    ''' <summary>
    ''' Queues the switch press/release write only when a device is listed. This handler starts BW1,
    ''' whereas the PGM handlers start BW1PGM.
    ''' </summary>
    Private Sub cmbSwitchCon_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSwitchCon.SelectionChangeCommitted
        If cmbDeviceList.Items.Count > 0 Then
            Flag_Read = False
            Flag_Write_SwitchPressRel = True
        End If
        ' RunWorkerAsync throws when the worker is already busy, so a running loop is left to pick
        ' up the new flag on its next pass.
        If Not BW1.IsBusy = True Then
            BW1.RunWorkerAsync()
        End If
        BW1_start = True
    End Sub

#End Region

#Region "txt_emissPGM.Gotfocus"
    Private Sub txt_emissPGM_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_emissPGM.GotFocus
        txt_emissPGM.BackColor = Color.White
    End Sub
#End Region
#Region "txt_emissPGM.LostFocus"
    ''' <summary>
    ''' Restores the themed background and queues an emissivity write. This happens on every focus
    ''' loss, whether or not the text changed.
    ''' </summary>
    Private Sub txt_emissPGM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_emissPGM.LostFocus
        txt_emissPGM.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))

        Flag_Read = False
        Flag_Write_Emissivity = True
        If Not BW1PGM.IsBusy = True Then
            BW1PGM.RunWorkerAsync()
        End If
        BW1_start = True
    End Sub

#End Region


#Region "cmb_ResponseTime1PGM.SelectionChangeCommitted"
    ''' <summary>
    ''' Clearing Flag_Read first lets the worker's next pass choose the response write over a read.
    ''' </summary>
    Private Sub cmb_ResponseTime1PGM_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_ResponseTime1PGM.SelectionChangeCommitted
        Flag_Read = False
        Flag_Write_Response = True
        If Not BW1PGM.IsBusy = True Then
            BW1PGM.RunWorkerAsync()
        End If
        BW1_start = True
    End Sub

#End Region
#Region "cmb_tCL11PGM.SelectionChangeCommitted"
    Private Sub cmb_tCL11PGM_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_tCL11PGM.SelectionChangeCommitted
        Flag_Read = False
        Flag_Write_tCL = True
        If Not BW1PGM.IsBusy = True Then
            BW1PGM.RunWorkerAsync()
        End If
        BW1_start = True
    End Sub

#End Region

#Region "Write tCL PGM"
    ''' <summary>
    ''' Sends the selected tCL index, taken from the combo that matches the model, with command
    ''' "030301". For any other model name, stritem keeps whatever value it held before.
    ''' </summary>
    Private Sub Write_tCL_SegmentPGM()
        If (modelName = "AST P-GM") Or (modelName = "AST P-GM +") Then
            stritem = cmb_tCL11PGM.SelectedIndex
        ElseIf (modelName = "AST P450") Or (modelName = "AST P250") Then
            stritem = cmb_tCL1P450.SelectedIndex
        End If

        Write_Segment_rev1("030301", Hex(stritem), 19200, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
        If WriteSucessful = True Then
            _StatusbarText.Text = "Write Sucessfully"
            ' The stored tCL value for the selected device is updated only after a confirmed
            ' write.
            Set_Device_Value(tcl_Array_PyroValue, cmbDeviceList.SelectedIndex, stritem)
        Else
            View_Port_Or_ErrorCode_Message()
        End If
        ' Waits half a second before reads resume.
        Thread.Sleep(500)
        Flag_Read = True
        Flag_Write_tCL = False
    End Sub
#End Region
#Region "BW Start worker"
    ''' <summary>
    ''' Sets the loop and close-on-complete flags before starting the PGM worker, so the loop
    ''' condition holds when DoWork begins. An InvalidOperationException from starting a worker that
    ''' is already busy is caught and ignored here, as are the two other listed exceptions.
    ''' </summary>
    Private Sub Start_BW1PGM()
        Try
            BW1_start = True
            BW1_CloseFormOnComplete = True
            Thread.Sleep(100)
            BW1PGM.RunWorkerAsync()
        Catch ioex As InvalidOperationException
        Catch npe As NullReferenceException
        Catch mme As MissingMethodException
        End Try
    End Sub
#End Region
End Class
