' Shows live pyrometer readings, logs them and turns setting edits into device writes. Each
' reading is added to an in-memory list and, when logging is on, written as a tab-separated line
' to a log file. The reading is also plotted on a ZedGraph time chart whose x-axis scrolls. Status
' text reaches the form through Me.Invoke with obj_statusMsg, after MsgMode and str are set.
' Setting edits are checked against per-device arrays indexed by cmbDeviceList.SelectedIndex;
' accepted ones set Flag_Read = False and a Flag_Write_* flag. The sample count is the exception:
' it stops worker BW1, writes straight to the device, then restarts it.
#Region "Imports"
Imports ZedGraph
Imports System.Threading
Imports System.IO
Imports System.ComponentModel
Imports System.IO.Ports
Imports modMt500Protocol


Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
#End Region

Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An entry of date, LogTime_Dev1 and PyroTemp is added to GlobalTemperature_Array on every
    ''' call, even when logging is off. A file line is written only when Flag_SaveDataLog is set and
    ''' Filename is not empty.
    ''' </summary>
    Private Sub Save_Pyrometer_Temperature_Records_in_Log_File()
        GlobalTemperature_Array.Add(FormatDateTime(Now, DateFormat.ShortDate) & "," & LogTime_Dev1 & PyroTemp)
        If Flag_SaveDataLog = True Then
            If Len(Filename) > 0 Then
                Try
                    Try
                        ' Clears the status text (MsgMode 0, empty str) before writing. A failure
                        ' here is swallowed so the log line is still written.
                        MsgMode = 0
                        str = ""
                        Me.Invoke(obj_statusMsg, New Object() {str})
                    Catch ex As Exception

                    End Try

                    ' Opens the file in append mode, so earlier readings stay and each call adds
                    ' one line.
                    Using sw As StreamWriter = New StreamWriter(Filename, True)
                        sw.BaseStream.Seek(0, SeekOrigin.End)
                        ' An empty reading becomes one below the first device's minimum, for
                        ' example 249 when T_Min_Array(0) is 250. PyroTemp itself is changed, so
                        ' later code also sees this value.
                        If PyroTemp = "" Then PyroTemp = T_Min_Array(0) - 1

                        ' Without emissivity recording, the last column of each device is a
                        ' literal "X". One device gives four columns: date, time, temperature with
                        ' unit, and X. Two devices add three more. Any other device count writes
                        ' no line, though the file is still opened and flushed.
                        If flag_RecordEmissivity = False Then

                            If ConnectedAddArrayList.Count = 1 Then

                                sw.WriteLine(FormatDateTime(Now, DateFormat.ShortDate).ToString & vbTab & LogTime_Dev1.ToString & vbTab & PyroTemp.ToString & Unit_Array(0) & vbTab & "X")
                            ElseIf ConnectedAddArrayList.Count = 2 Then
                                sw.WriteLine(FormatDateTime(Now, DateFormat.ShortDate).ToString & vbTab & LogTime_Dev1.ToString & vbTab & PyroTemp.ToString & Unit_Array(0) & vbTab & "X" & vbTab & LogTime_Dev2.ToString & vbTab & PyroTemp1.ToString & Unit_Array(1) & vbTab & "X")

                            End If
                        Else

                            If ConnectedAddArrayList.Count = 1 Then
                                ' ModelArray(1) chooses the emissivity source for both devices.
                                ' With "T3", sensor types "1" and "3" log the txt_emiss text,
                                ' otherwise the stored Emiss_Array value. Every other sensor type
                                ' logs EmissSlope_Array.
                                If ModelArray(1).ToString.Contains("T3") = True Then
                                    sw.WriteLine(FormatDateTime(Now, DateFormat.ShortDate).ToString & vbTab & LogTime_Dev1.ToString & vbTab & PyroTemp.ToString & Unit_Array(0) & vbTab & IIf(SensType_Array(0) = "1" Or SensType_Array(0) = "3", txt_emiss.Text, CStr(EmissSlope_Array(0))))

                                Else
                                    sw.WriteLine(FormatDateTime(Now, DateFormat.ShortDate).ToString & vbTab & LogTime_Dev1.ToString & vbTab & PyroTemp.ToString & Unit_Array(0) & vbTab & IIf(SensType_Array(0) = "1" Or SensType_Array(0) = "3", CStr(Emiss_Array(0)), CStr(EmissSlope_Array(0))))

                                End If
                            ElseIf ConnectedAddArrayList.Count = 2 Then
                                If ModelArray(1).ToString.Contains("T3") = True Then
                                    sw.WriteLine(FormatDateTime(Now, DateFormat.ShortDate).ToString & vbTab & LogTime_Dev1.ToString & vbTab & PyroTemp.ToString & Unit_Array(0) & vbTab & IIf(SensType_Array(0) = "1" Or SensType_Array(0) = "3", txt_emiss.Text, CStr(EmissSlope_Array(0))) & vbTab & LogTime_Dev2.ToString & vbTab & PyroTemp1.ToString & Unit_Array(1) & vbTab & IIf(SensType_Array(1) = "1" Or SensType_Array(1) = "3", txt_emiss.Text, CStr(EmissSlope_Array(1))))
                                Else
                                    sw.WriteLine(FormatDateTime(Now, DateFormat.ShortDate).ToString & vbTab & LogTime_Dev1.ToString & vbTab & PyroTemp.ToString & Unit_Array(0) & vbTab & IIf(SensType_Array(0) = "1" Or SensType_Array(0) = "3", CStr(Emiss_Array(0)), CStr(EmissSlope_Array(0))) & vbTab & LogTime_Dev2.ToString & vbTab & PyroTemp1.ToString & Unit_Array(1) & vbTab & IIf(SensType_Array(1) = "1" Or SensType_Array(1) = "3", CStr(Emiss_Array(1)), CStr(EmissSlope_Array(1))))
                                End If
                            End If

                        End If
                        sw.Flush()
                    End Using

                Catch ioex As IOException
                    ' Only an IOException, such as the file being held open elsewhere, is reported
                    ' on the status bar. Any other exception leaves this method.
                    MsgMode = 0
                    str = Filename & ", File is used by another process!"
                    Me.Invoke(obj_statusMsg, New Object() {str})
                End Try

            End If
        End If

    End Sub

    ''' <summary>
    ''' Replaces an empty reading, or any reading taken while strStatusCd is positive, with one
    ''' below the selected device's minimum. Graph and log then get a below-range number instead of
    ''' a blank. Unlike the log method, this uses the selected device's index, not index 0.
    ''' </summary>
    Public Sub NoTemperature_Set_TMin(ByVal strNo As Integer)

        If PyroTemp = "" Or strStatusCd > 0 Then

            PyroTemp = T_Min_Array(cmbDeviceList.SelectedIndex) - 1

        End If

    End Sub

    ''' <summary>
    ''' Writes a header line and an "sp", tab, COM-port line to SWParameter.dat, which
    ''' Read_SaveSoftwareSettings reads back. The file name is relative to the current working
    ''' directory.
    ''' </summary>
    Private Sub SaveSoftwareSettings()
        Dim minutes As Double = CType(txt_minutes.Value, Double)


        Dim fs As New FileStream("SWParameter.dat", FileMode.OpenOrCreate, FileAccess.ReadWrite)
        Dim strm As New StreamWriter(fs)


        strm.WriteLine("SWParameter Settings")
        strm.WriteLine("sp" & vbTab & cmbComPort.Text)

        strm.Flush()
        strm.Close()

    End Sub
    ''' <summary>
    ''' The first ReadLine uses up the header line. Each loop pass then reads one more line, splits
    ''' it on tabs and applies the port when the key is "sp". The loop stops after the read that
    ''' returns Nothing.
    ''' </summary>
    Private Sub Read_SaveSoftwareSettings()
        Dim FileLinebyLine As String
        Dim myReader As StreamReader

        Dim explode_line() As String
        ' The shared Graphfilepath field is overwritten here with the settings path, so other code
        ' that uses it sees this value afterwards.
        Graphfilepath = System.Windows.Forms.Application.StartupPath() & "\" & "SWParameter.dat"

        If System.IO.File.Exists(Graphfilepath) Then
            Try
                myReader = File.OpenText(Graphfilepath)
                FileLinebyLine = myReader.ReadLine()
            Catch ex As Exception

            End Try

            While FileLinebyLine IsNot Nothing
                FileLinebyLine = myReader.ReadLine()
                explode_line = Split(FileLinebyLine, vbTab)

                If explode_line(0) = "sp" Then
                    cmbComPort.Text = explode_line(1)
                End If


            End While ' load from file 


            myReader.Close()

        End If

    End Sub
    ''' <summary>
    ''' Adds the newest reading or readings to the chart. It needs at least one curve, and curve 0
    ''' holds the first device. list1 is taken from curve 1 only when exactly two devices are
    ''' connected, and only list and list1 get points below.
    ''' </summary>
    Private Sub ShowGraph()
        If Flag_Show_Graph = True Then
            Try

                If Not ((zg1.GraphPane Is Nothing)) Then


                    If zg1.GraphPane.CurveList.Count <= 0 Then
                        Exit Sub
                    End If
                    curve = TryCast(zg1.GraphPane.CurveList(0), LineItem)

                    list = TryCast(curve.Points, IPointListEdit)
                    Dim indx As Integer = 1
                    If ConnectedAddArrayList.Count = 2 Then

                        Dim curve1 As LineItem = DirectCast(zg1.GraphPane.CurveList(indx), LineItem)
                        list1 = TryCast(curve1.Points, IPointListEdit)
                        indx = indx + 1

                    End If
                    If ConnectedAddArrayList.Count = 3 Then

                        Dim curve1 As LineItem = DirectCast(zg1.GraphPane.CurveList(indx), LineItem)
                        list2 = TryCast(curve1.Points, IPointListEdit)
                        indx = indx + 1

                    End If
                    If ConnectedAddArrayList.Count = 4 Then

                        Dim curve1 As LineItem = DirectCast(zg1.GraphPane.CurveList(indx), LineItem)
                        list3 = TryCast(curve1.Points, IPointListEdit)
                        indx = indx + 1

                    End If

                    If curve Is Nothing Then
                        Exit Sub
                    End If
                    If list Is Nothing Then
                        Exit Sub
                    End If

                    ' Time is measured in seconds
                    Dim time As Double = (Environment.TickCount - tickStart) / 1000.0


                    ' X values are ZedGraph XDate values built from wall-clock time, not the
                    ' tick-based seconds in time.
                    Now1 = DateTime.Now
                    timestamp = (New XDate(Now1))


                    ' Non-numeric readings are skipped. A second-device point is added only when
                    ' PyroTemp1 is numeric and above zero, so a zero or negative reading adds no
                    ' point.
                    If IsNumeric(PyroTemp) Then
                        list.Add(timestamp, PyroTemp)
                    End If
                    If ConnectedAddArrayList.Count >= 2 Then
                        If IsNumeric(PyroTemp1) AndAlso PyroTemp1 > 0 Then
                            list1.Add(timestamp, PyroTemp1)
                        End If
                    End If

                    Dim xScale As Scale = zg1.GraphPane.XAxis.Scale

                    ' Once the newest point passes the axis maximum, the window keeps its width
                    ' and moves so the maximum is now plus one Timer1 interval. Example: a
                    ' 60-second span with a 1000 ms interval puts Max at now + 1 s and Min 60 s
                    ' before Max.
                    If timestamp > xScale.Max Then
                        Dim Span As Double = xScale.Max - xScale.Min
                        xScale.Max = CType(New XDate(DateTime.Now.AddMilliseconds(Timer1.Interval)), Double)
                        xScale.Min = xScale.Max - Span
                    Else

                    End If

                    ' AxisChange recalculates the axes for the new data, and Invalidate repaints
                    ' the control.
                    zg1.AxisChange()
                    zg1.Invalidate()

                End If
            Catch ex As System.InvalidOperationException
                Debug.Print("err")

            Catch ex As System.ExecutionEngineException

            End Try


        End If
    End Sub

    ''' <summary>
    ''' Writes the head temperature only when DevIndx1 matches the selected device, so readings from
    ''' another device don't replace the shown value.
    ''' </summary>
    Private Sub SetDeviceHeadTemp(ByVal text As String)
        If DevIndx1 = cmbDeviceList.SelectedIndex Then

            txt_headtemp.Text = text

        End If
    End Sub
    ''' <summary>
    ''' Same DevIndx1 check as SetDeviceHeadTemp, applied to the internal temperature box.
    ''' </summary>
    Private Sub SetDeviceInternalTemp(ByVal text As String)
        If DevIndx1 = cmbDeviceList.SelectedIndex Then

            txt_inttemp.Text = text

        End If
    End Sub
    ''' <summary>
    ''' ToolStripComboMode 1 adds an item to the device list, 2 sets its text, and any other value
    ''' does nothing.
    ''' </summary>
    Private Sub AddItemsInToolStripCombo(ByVal text As String)
        If ToolStripComboMode = 1 Then

            cmbDeviceList.Items.Add(text)

        ElseIf ToolStripComboMode = 2 Then
            cmbDeviceList.Text = text

        End If
    End Sub
    Private Sub SetCalculatedEmissivity(ByVal text As String)

        txt_CalEmiss.Text = text

    End Sub
    ''' <summary>
    ''' Uses DevIndx, a different field from the DevIndx1 the head and internal temperature setters
    ''' check.
    ''' </summary>
    Private Sub SetDevice1Temp(ByVal text As String)
        If DevIndx = cmbDeviceList.SelectedIndex Then


            lblTemperature.Text = text

        Else

        End If

    End Sub
    Private Sub Set_FBght_SBhgt_Temp(ByVal text As String, ByVal text1 As String)


        txt_FBght.Text = text
        txt_SBght.Text = text1

    End Sub

    Private Sub BW1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BW1.ProgressChanged

    End Sub
    Private Sub BW1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW1.RunWorkerCompleted
        BW1_CloseFormOnComplete = True
        Thread.Sleep(100)
    End Sub

    ''' <summary>
    ''' RunWorkerAsync throws InvalidOperationException while the worker is still busy. That
    ''' exception is caught and only printed, so starting too early is silently ignored.
    ''' </summary>
    Private Sub Start_BW1()
        Try

            BW1_start = True
            BW1_CloseFormOnComplete = True
            Thread.Sleep(100)
            BW1.RunWorkerAsync()

        Catch ex As System.InvalidOperationException
            Debug.Print("St")
        Catch ex As NullReferenceException

        Catch ex As MissingMethodException

        End Try
    End Sub
    ''' <summary>
    ''' CancelAsync only asks the worker to stop; it does not wait. The 100 ms sleeps give a short
    ''' delay without confirming that the worker has finished.
    ''' </summary>
    Private Sub Stop_BW1()
        Try
            If BW1.IsBusy Then
                BW1.CancelAsync()
                BW1_start = False

                Thread.Sleep(100)
            End If
            BW1_start = False
            BW1_CloseFormOnComplete = False
            Thread.Sleep(100)
        Catch ex As System.InvalidOperationException
            Debug.Print("DoWork")
        Catch ex As NullReferenceException

        Catch ex As MissingMethodException

        End Try

    End Sub
    Private Sub cmbUnit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUnit.GotFocus

        cmbUnit.BackColor = Color.White

    End Sub
    ''' <summary>
    ''' Requests a unit write only when the chosen unit differs from the selected device's stored
    ''' unit. The write itself is done elsewhere, driven by the flags.
    ''' </summary>
    Private Sub cmbUnit_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUnit.SelectionChangeCommitted
        If cmbDeviceList.Items.Count > 0 Then
            If cmbUnit.Text <> Unit_Array(cmbDeviceList.SelectedIndex) Then

                Flag_Read = False
                Flag_Write_Unit = True

            End If
        End If
    End Sub

    Private Sub txt_emiss_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_emiss.GotFocus
        txt_emiss.BackColor = Color.White

    End Sub

    ''' <summary>
    ''' Restores the background colour from the color4 RGB values. It requests an emissivity write
    ''' every time focus leaves the box, even if the value is unchanged.
    ''' </summary>
    Private Sub txt_emiss_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_emiss.LostFocus
        txt_emiss.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))

        Flag_Read = False
        Flag_Write_Emissivity = True

    End Sub

    Private Sub txt_TA_Min_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_TA_Min.GotFocus
        txt_TA_Min.BackColor = Color.White

    End Sub
    ''' <summary>
    ''' A non-numeric entry reverts silently, and a value outside the device's T_Min..T_Max reverts
    ''' with a message. Otherwise the value must be below Subrange end minus 51: with TA_Max 600,
    ''' 548 passes and 549 is refused.
    ''' </summary>
    Private Sub txt_TA_Min_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_TA_Min.Validated
        If cmbDeviceList.Items.Count > 0 Then
            If Not IsNumeric(txt_TA_Min.Text) Then
                txt_TA_Min.Text = TA_Min_Array(cmbDeviceList.SelectedIndex)
            ElseIf CInt(txt_TA_Min.Text) < T_Min_Array(cmbDeviceList.SelectedIndex) Or CInt(txt_TA_Min.Text) > T_Max_Array(cmbDeviceList.SelectedIndex) Then
                MessageBox.Show("Value is  not within the subrange", Me.Text)
                txt_TA_Min.Text = TA_Min_Array(cmbDeviceList.SelectedIndex)
                txt_TA_Min.Focus()
            Else
                If CInt(txt_TA_Min.Text) >= CInt(txt_TA_Max.Text) - 51 Then
                    MessageBox.Show(" Value should be less then -51 of 'Subrange end' ", Me.Text)
                    txt_TA_Min.Text = TA_Min_Array(cmbDeviceList.SelectedIndex)
                    txt_TA_Min.Focus()

                Else
                    Flag_Read = False
                    Flag_Write_TAMin = True
                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' A positive PortExpCd is shown first, with MsgMode 1. Otherwise ErrorCode is shown with
    ''' MsgMode 2, and only when it is positive.
    ''' </summary>
    Private Sub View_Port_Or_ErrorCode_Message()
        If PortExpCd > 0 Then
            MsgMode = 1

            str = CStr(PortExpCd)
            Me.Invoke(obj_statusMsg, New Object() {str})


        Else
            MsgMode = 2

            str = CStr(ErrorCode)

            If ErrorCode > 0 Then

                Me.Invoke(obj_statusMsg, New Object() {str})

            End If
        End If

    End Sub
    Private Sub txt_TA_Max_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_TA_Max.GotFocus
        txt_TA_Max.BackColor = Color.White

    End Sub
    ''' <summary>
    ''' An out-of-range value reverts to the device limit T_Max_Array, not the stored TA_Max_Array
    ''' value. Otherwise it must be at least Subrange begin plus 51: with TA_Min 300, 351 passes and
    ''' 350 is refused.
    ''' </summary>
    Private Sub txt_TA_Max_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_TA_Max.Validated
        If cmbDeviceList.Items.Count > 0 Then

            If Not IsNumeric(txt_TA_Max.Text) Then
                txt_TA_Max.Text = TA_Max_Array(cmbDeviceList.SelectedIndex)

            ElseIf CInt(txt_TA_Max.Text) > T_Max_Array(cmbDeviceList.SelectedIndex) Or CInt(txt_TA_Max.Text) < T_Min_Array(cmbDeviceList.SelectedIndex) Then


                MessageBox.Show("Value not within the sub range", Me.Text)
                txt_TA_Max.Text = T_Max_Array(cmbDeviceList.SelectedIndex)
                txt_TA_Max.Focus()

            Else
                If CInt(txt_TA_Max.Text) >= CInt(txt_TA_Min.Text) + 51 Then


                    Flag_Read = False
                    Flag_Write_TAMax = True
                Else

                    MessageBox.Show(" Subrange end value should be grater then +51 of 'Subrange begin' ", Me.Text)
                    txt_TA_Max.Text = TA_Max_Array(cmbDeviceList.SelectedIndex)
                    txt_TA_Max.Focus()

                End If
            End If
        End If

    End Sub


    Private Sub txt_PTotSamples_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_PTotSamples.GotFocus
        txt_PTotSamples.BackColor = Color.White

    End Sub
    ''' <summary>
    ''' Accepts 1 to 250 and writes only when the value differs from the stored one. BW1 is stopped
    ''' around the direct port write and restarted whatever the result.
    ''' </summary>
    Private Sub txt_PTotSamples_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_PTotSamples.Validated
        If cmbDeviceList.Items.Count > 0 Then
            If Not IsNumeric(txt_PTotSamples.Text) Then
                txt_PTotSamples.Text = PTotSamples_Array(cmbDeviceList.SelectedIndex)
            ElseIf CInt(txt_PTotSamples.Text) < 1 Or CInt(txt_PTotSamples.Text) > 250 Then
                MessageBox.Show("Total Samples value should within 1 to 250", Me.Text)
                txt_PTotSamples.Text = PTotSamples_Array(cmbDeviceList.SelectedIndex)
            Else
                If PTotSamples_Array(cmbDeviceList.SelectedIndex) <> txt_PTotSamples.Text Then
                    Stop_BW1()
                    ' The value goes out as hexadecimal text, so 250 is sent as "FA" and 12 as
                    ' "C".
                    Write_Segment_rev1("030101", Hex(CInt(txt_PTotSamples.Text)), BaudRate, ConnectedAddArrayList(cmbDeviceList.SelectedIndex), sp)
                    If WriteSucessful = True Then
                        ' The stored value changes only after a confirmed write. A failed write
                        ' keeps the old stored value, and the status bar shows the port or error
                        ' code.
                        PTotSamples_Array(cmbDeviceList.SelectedIndex) = txt_PTotSamples.Text
                    Else
                        View_Port_Or_ErrorCode_Message()
                    End If
                    Start_BW1()
                End If
            End If
        End If

    End Sub

    Private Sub txt_PAvgNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_PAvgNo.GotFocus
        txt_PAvgNo.BackColor = Color.White

    End Sub


End Class
