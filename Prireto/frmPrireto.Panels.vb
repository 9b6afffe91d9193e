' Handles events for the form's settings panels. Validating the Y-axis maximum re-ranges the
' ZedGraph chart and saves settings. Focus handlers turn input controls white while they have
' focus and restore the RGB color held in color4 when focus leaves. Create_Counter_File builds a
' dated log file name from the save dialog's choice and a run counter kept in a file in the
' startup folder. It writes a header for one, two or three devices and stores heading strings and
' flags in form fields for the code that records data later.
Imports System.Threading
Imports ZedGraph
Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after txtMax passes validation. Rejects non-numeric text, then applies both Y limits
    ''' only when txtMin is also numeric and max is strictly greater than min. For example, min 0
    ''' and max 100 are applied, while min 100 and max 100 show the message. Either failure puts
    ''' focus back in txtMax.
    ''' </summary>
    Private Sub txtMax_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMax.Validated
        If Not IsNumeric(Me.txtMax.Text) Then
            MsgBox("Entered value should be numeric", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            txtMax.Focus()
            Exit Sub
        End If

        ' Val compares the numbers, so equal values fall through to the Else branch; CDbl then
        ' sets the axis limits from the same text.
        If IsNumeric(txtMin.Text) AndAlso Val(txtMax.Text) > Val(txtMin.Text) Then
            myPane.YAxis.Scale.Min = CDbl(txtMin.Text)
            myPane.YAxis.Scale.Max = CDbl(txtMax.Text)
            ' txt_minutes holds a number of minutes, and the chart needs seconds; 1.5 gives 90,
            ' and CInt rounds fractional results, so 0.0125 minutes (0.75 seconds) becomes 1.
            userDefMinute = CInt(CDbl(txt_minutes.Text) * 60)

            ' The X axis is reset to a window that starts now and runs userDefMinute seconds
            ' ahead. XDate turns each DateTime into ZedGraph's date scale value.
            myPane.XAxis.Scale.Min = New XDate(Now)
            myPane.XAxis.Scale.Max = New XDate(Now.AddSeconds(userDefMinute))
            myPane.XAxis.Scale.MinorUnit = DateUnit.Minute
            myPane.XAxis.Scale.MajorUnit = DateUnit.Hour
            ' AxisChange recalculates the scale layout after the limit changes, and Invalidate
            ' makes the graph control repaint with the new axes.
            zg1.AxisChange()
            zg1.Invalidate()
            ' The new limits and window length are saved only after all of the checks above pass,
            ' so rejected input is never saved.
            SaveSoftwareSettings()
        Else
            MsgBox("Value should be less than Y Axis Minimum", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            txtMax.Focus()
        End If
    End Sub

    Private Sub XpPanel2_GenPara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XpPanel2_GenPara.Click

    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if some code attaches it to an event.
    ''' </summary>
    Private Sub XpPanel2_GenPara_Collapsed(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Focus handlers come in pairs. GotFocus turns the control white while the user edits it, and
    ''' LostFocus restores the panel color. Some controls below have only a LostFocus handler.
    ''' </summary>
    Private Sub txt_minutes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_minutes.GotFocus
        txt_minutes.BackColor = Color.White
    End Sub

    Private Sub txt_minutes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_minutes.LostFocus

    End Sub

    Private Sub xppanel8_TableLayoutPanel8_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub xppanel8_TableLayoutPanel8_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)


    End Sub

    Private Sub xppanel8_TableLayoutPanel8_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)



    End Sub

    Private Sub Label31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label31.Click

    End Sub

    Private Sub txtMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMax.LostFocus
        ' color4 holds red, green and blue in indexes 0 to 2, and Color.FromArgb builds an opaque
        ' color from them; every LostFocus handler here uses this same color.
        txtMax.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub cmbAddress_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAddress.GotFocus
        cmbAddress.BackColor = Color.White
    End Sub

    Private Sub cmbAddress_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAddress.LostFocus
        cmbAddress.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub cmbComPort_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbComPort.GotFocus
        cmbComPort.BackColor = Color.White
    End Sub

    Private Sub cmbComPort_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbComPort.LostFocus
        cmbComPort.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub txt_basicrange_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_basicrange.GotFocus
        txt_basicrange.BackColor = Color.White
    End Sub

    Private Sub txt_basicrange_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_basicrange.LostFocus
        txt_basicrange.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub txt_inttemp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_inttemp.GotFocus
        txt_inttemp.BackColor = Color.White
    End Sub

    Private Sub txt_inttemp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_inttemp.LostFocus
        txt_inttemp.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub TableLayoutPanel5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TableLayoutPanel5.Paint

    End Sub

    Private Sub txt_srno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_srno.GotFocus
        txt_srno.BackColor = Color.White
    End Sub

    Private Sub txt_srno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_srno.LostFocus
        txt_srno.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub txt_swver_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_swver.GotFocus
        txt_swver.BackColor = Color.White
    End Sub

    Private Sub txt_swver_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_swver.LostFocus
        txt_swver.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub


    Private Sub txt_modelno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_modelno.GotFocus
        txt_modelno.BackColor = Color.White
    End Sub

    Private Sub txt_modelno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_modelno.LostFocus
        txt_modelno.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub txt_CalEmiss_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_CalEmiss.GotFocus
        txt_CalEmiss.BackColor = Color.White
    End Sub

    Private Sub txt_CalEmiss_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_CalEmiss.LostFocus
        txt_CalEmiss.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    ''' <summary>
    ''' txt_sigma has no GotFocus handler in this file, so this only resets its color to color4 when
    ''' focus leaves.
    ''' </summary>
    Private Sub txt_sigma_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sigma.LostFocus
        txt_sigma.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub txt_movavg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_movavg.LostFocus
        txt_movavg.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub cmb_analog_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_analog.LostFocus
        cmb_analog.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub cmb_comm_mode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_comm_mode.GotFocus
        cmb_comm_mode.BackColor = Color.White

    End Sub

    Private Sub cmb_comm_mode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_comm_mode.LostFocus
        cmb_comm_mode.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub


    Private Sub cmb_PickerOnOff_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_PickerOnOff.SelectedIndexChanged

    End Sub

    Private Sub cmb_PickerOnOff_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_PickerOnOff.LostFocus
        cmb_PickerOnOff.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub cmb_PickerHolder_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_PickerHolder.LostFocus
        cmb_PickerHolder.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub cmb_PickerTypes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_PickerTypes.LostFocus
        cmb_PickerTypes.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub txt_PTotSamples_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_PTotSamples.LostFocus
        txt_PTotSamples.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub txt_PAvgNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_PAvgNo.LostFocus
        txt_PAvgNo.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub txt_PDelayNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_PDelayNo.LostFocus
        txt_PDelayNo.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub cmb_ResponseTime_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_ResponseTime.LostFocus
        cmb_ResponseTime.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub txt_TA_Min_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_TA_Min.LostFocus
        txt_TA_Min.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub txt_TA_Max_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_TA_Max.LostFocus
        txt_TA_Max.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub cmbSensorType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSensorType.LostFocus
        cmbSensorType.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub

    Private Sub cmbUnit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUnit.LostFocus
        cmbUnit.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub


    ''' <summary>
    ''' This handler has no Handles clause, so the menu item reaches Create_Counter_File only if the
    ''' handler is attached elsewhere.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Create_Counter_File()
    End Sub

    Private Sub Save_Records_in_File_and_Give_Billits_No_Dev1()

    End Sub

    Public Sub CreateNewDataLogFileName_Dev1_BasedOnLogLastCounter(ByVal DevNo As Integer, ByVal strfilenameWoExt As String, ByVal OldFileName As String, ByVal strlogcounterpath As String)

    End Sub

    ''' <summary>
    ''' Prepares a new log file and writes its header. Nothing is written if the save dialog is
    ''' cancelled. The emissivity flag is still updated from the checkbox either way.
    ''' </summary>
    Private Sub Create_Counter_File()
        Dim fs As System.IO.FileStream
        Dim sw As System.IO.StreamWriter

        ' flag_RecordEmissivity copies the checkbox state before the dialog opens, so it changes
        ' even when the user cancels.
        If chk_record_emissivity.Checked = True Then

            flag_RecordEmissivity = True
        Else
            flag_RecordEmissivity = False
        End If

        ' Any result other than Cancel goes on to create the file.
        If SaveFileDialog1.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then

            ' The run counter lives in a fixed file next to the executable, separate from the
            ' folder the user picks in the dialog.
            CntLogFilePath = Application.StartupPath & "\Data_Logging_.txt"

            ' On the first run the counter file is created with the value 1, and LastCnt starts at
            ' 1. Later runs get LastCnt from Read_DataLogLastCounter.
            If (System.IO.File.Exists(CntLogFilePath) = False) Then
                fs = System.IO.File.Create(CntLogFilePath)
                sw = New System.IO.StreamWriter(fs)
                sw.WriteLine(1)
                ' The writer is flushed before the FileStream is closed so that the buffered "1"
                ' reaches the file.
                sw.Flush()
                fs.Close()
                LastCnt = 1
            Else
                LastCnt = Read_DataLogLastCounter(CntLogFilePath)
            End If
            Label95.Visible = True
            Filename = SaveFileDialog1.FileName
            ' Removes the last four characters, which assumes a dot and a three-letter extension.
            ' For example, "C:\log\run.txt" becomes "C:\log\run". A name shorter than four
            ' characters makes Remove throw.
            filenameWOExt = Filename.Remove(Len(Filename) - 4, 4)

            ' The final name adds the day, month, year and counter without zero padding, for
            ' example "C:\log\run_5-3-<year>-7.txt" for the fifth day of the third month with
            ' counter 7.
            Filename = filenameWOExt & "_" & Microsoft.VisualBasic.Day(Date.Today) & "-" & Month(Date.Today) & "-" & Year(Date.Today) & "-" & LastCnt & ".txt"

            'Create file header
            fs = New System.IO.FileStream(Filename, System.IO.FileMode.Create, System.IO.FileAccess.ReadWrite, System.IO.FileShare.ReadWrite)
            sw = New System.IO.StreamWriter(fs)
            ' Opening with FileMode.Create creates the file or truncates an existing one to zero
            ' length, so the append-mode writer below starts from an empty file.
            fs.Close()

            ' The True argument opens the file for appending. Because the file was just emptied,
            ' the header starts at the top.
            Using objwriter As New System.IO.StreamWriter(Filename, True)
                objwriter.WriteLine("No. of Device" & vbTab & cmbDeviceList.Items.Count)

                ' Device rows are written only for counts of 1, 2 or 3. Any other count, including
                ' zero, writes just the count line and leaves the pyrorange and RecordFileHeading
                ' fields as they were. Each branch reads the arrays from index 0 to count minus 1.
                If cmbDeviceList.Items.Count = 1 Then
                    ' A range is the minimum and maximum temperature, each followed by its unit.
                    ' For example, T_Min 0, T_Max 1000 and unit "°C" give "0°C...1000°C".
                    pyrorange1 = T_Min_Array(0) & Unit_Array(0) & "..." & T_Max_Array(0) & Unit_Array(0)
                    objwriter.WriteLine("Serial number: " & vbTab & SerialNo_Array(0) & vbTab & "Model:" & vbTab & Model_Array(0) & vbTab & "Basic Range :" & vbTab & pyrorange1)
                    objwriter.WriteLine("Date" & vbTab & "Time" & vbTab & DevName_Array(0) & " Temperature " & vbTab & " Emissivity")
                    PrintChNo1 = "No. of Device" & vbTab & "1" & "Emissivity"
                    RecordFileHeading_Dev1 = SerialNo_Array(0) & vbTab & pyrorange1
                ElseIf cmbDeviceList.Items.Count = 2 Then
                    pyrorange1 = T_Min_Array(0) & Unit_Array(0) & "..." & T_Max_Array(0) & Unit_Array(0)
                    pyrorange2 = T_Min_Array(1) & Unit_Array(1) & "..." & T_Max_Array(1) & Unit_Array(1)

                    objwriter.WriteLine("Serial number: " & vbTab & SerialNo_Array(0) & vbTab & "Model:" & vbTab & Model_Array(0) & vbTab & "Basic Range :" & vbTab & pyrorange1)
                    objwriter.WriteLine("Serial number: " & vbTab & SerialNo_Array(1) & vbTab & "Model:" & vbTab & Model_Array(1) & vbTab & "Basic Range :" & vbTab & pyrorange2)

                    ' With two devices the column header has a Time column before each device, so
                    ' each device has its own time, temperature and emissivity columns.
                    objwriter.WriteLine("Date" & vbTab & "Time" & vbTab & DevName_Array(0) & " Temperature " & vbTab & " Emissivity" & vbTab & "Time" & vbTab & DevName_Array(1) & " Temperature" & vbTab & " Emissivity")

                    ' PrintChNo1 and the RecordFileHeading fields store header text in form
                    ' fields, so other methods can use it after this one returns.
                    PrintChNo1 = "No. of Device" & vbTab & "2"
                    RecordFileHeading_Dev1 = SerialNo_Array(0) & vbTab & pyrorange1
                    RecordFileHeading_Dev2 = SerialNo_Array(1) & vbTab & pyrorange2
                ElseIf cmbDeviceList.Items.Count = 3 Then

                    pyrorange1 = T_Min_Array(0) & Unit_Array(0) & "..." & T_Max_Array(0) & Unit_Array(0)
                    pyrorange2 = T_Min_Array(1) & Unit_Array(1) & "..." & T_Max_Array(1) & Unit_Array(1)
                    pyrorange3 = T_Min_Array(2) & Unit_Array(2) & "..." & T_Max_Array(2) & Unit_Array(2)

                    objwriter.WriteLine("Serial number: " & vbTab & SerialNo_Array(0) & vbTab & "Model:" & vbTab & Model_Array(0) & vbTab & "Basic Range :" & vbTab & pyrorange1)
                    objwriter.WriteLine("Serial number: " & vbTab & SerialNo_Array(1) & vbTab & "Model:" & vbTab & Model_Array(1) & vbTab & "Basic Range :" & vbTab & pyrorange2)
                    objwriter.WriteLine("Serial number: " & vbTab & SerialNo_Array(2) & vbTab & "Model:" & vbTab & Model_Array(2) & vbTab & "Basic Range :" & vbTab & pyrorange3)

                    ' The three-device case also writes a short serial-and-range line for each
                    ' device after the full device lines.
                    objwriter.WriteLine(SerialNo_Array(0) & vbTab & pyrorange1)
                    objwriter.WriteLine(SerialNo_Array(1) & vbTab & pyrorange2)
                    objwriter.WriteLine(SerialNo_Array(2) & vbTab & pyrorange3)

                    ' With three devices there is one Date and Time pair, and temperature and
                    ' emissivity are separated by a tab.
                    objwriter.WriteLine("Date" & vbTab & "Time" & vbTab & DevName_Array(0) & " Temperature " & vbTab & " Emissivity" & vbTab & DevName_Array(1) & " Temperature" & vbTab & " Emissivity" & vbTab & DevName_Array(2) & " Temperature" & vbTab & " Emissivity")
                    PrintChNo1 = "No. of Device" & vbTab & "3"
                    RecordFileHeading_Dev1 = SerialNo_Array(0) & vbTab & pyrorange1
                    RecordFileHeading_Dev2 = SerialNo_Array(1) & vbTab & pyrorange2
                    RecordFileHeading_Dev3 = SerialNo_Array(2) & vbTab & pyrorange3

                End If

                objwriter.Flush()
                objwriter.Close()
            End Using
            ' Flag_Record_FileCreated is set only after the header has been written and the writer
            ' disposed. A cancelled dialog leaves it unchanged.
            Flag_Record_FileCreated = True
        End If
    End Sub


End Class
