' Creates a dated, counter-numbered text log with a header describing one to three devices, and
' exports that log to a DataSet for Excel on a background worker.
' Create_Counter_File_WithExtraInformation gets the next counter from Read_DataLogLastCounter and
' stores the log path in Filename. The Excel menu handler and BW_ExportExcel_DoWork later reuse
' that path. ConvertToDataset finds the log's column headings by looking for the line starting
' with "Date", which the header writer puts last. The remaining handlers colour fields on focus,
' set the Flag_Read and Flag_Write_* request flags, and fit the ZedGraph Y axis to the ambient
' ranges.
Imports System.IO.Ports
Imports ZedGraph
Imports System.IO

Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the log name from the chosen save name by replacing its extension with
    ''' "_day-month-year-counter.txt". For example, "run.dat" with counter 7 becomes
    ''' "run_D-M-YYYY-7.txt".
    ''' </summary>
    Private Sub Create_Counter_File_WithExtraInformation()
        ' flag_RecordEmissivity is copied from the checkbox before the dialog opens, so it changes
        ' even when the user cancels.
        If chk_record_emissivity.Checked = True Then
            flag_RecordEmissivity = True
        Else : flag_RecordEmissivity = False
        End If
        If Not SaveFileDialog1.ShowDialog = DialogResult.Cancel Then
            ' The counter file always sits in the application startup folder, whatever folder the
            ' user picks for the log.
            CntLogFilePath = Application.StartupPath & "\Data_Log_Cnt_.dat"

            ' When no counter file exists yet, it is created containing 1, and 1 becomes the
            ' counter.
            If Not File.Exists(CntLogFilePath) Then
                Dim fs As FileStream = File.Create(CntLogFilePath)
                Dim sw As StreamWriter = New StreamWriter(fs)
                sw.WriteLine(1)
                sw.Flush()
                fs.Close()
                LastCnt = 1
            Else
                ' Otherwise the counter is the first field of the counter file's last line plus
                ' one, so a last line of "4" gives 5.
                LastCnt = CLng(Read_DataLogLastCounter(CntLogFilePath))
            End If
            Filename = SaveFileDialog1.FileName
            ' Exactly four characters are cut, so the chosen name must end in a dot and a
            ' three-letter extension.
            filenameWOExt = Filename.Remove(Len(Filename) - 4, 4)
            Filename = filenameWOExt & "_" & Microsoft.VisualBasic.Day(DateTime.Today) & "-" & Microsoft.VisualBasic.Month(DateTime.Today) & "-" & Microsoft.VisualBasic.Year(DateTime.Today) & "-" & LastCnt & ".txt"
            ' FileMode.Create makes the file empty, so the appending writer below starts from an
            ' empty file.
            Dim fs1 As New FileStream(Filename, FileMode.Create, FileAccess.ReadWrite, FileShare.ReadWrite)
            Dim sw1 As StreamWriter = New StreamWriter(fs1)
            fs1.Close()

            Using headerWriter As New StreamWriter(Filename, True)
                headerWriter.WriteLine("No. of Device" & vbTab & cmbDeviceList.Items.Count)
                ' The header layout depends on the device count, and the arrays are read at
                ' indexes 0 to count-1. Any count other than 1, 2 or 3 writes only the
                ' device-count line.
                If cmbDeviceList.Items.Count = 1 Then
                    ' Range text is minimum, unit, "...", maximum, unit. For example, 0, "°C" and
                    ' 1000 give "0°C...1000°C".
                    pyrorange1 = T_Min_Array(0) & Unit_Array(0) & "..." & T_Max_Array(0) & Unit_Array(0)
                    headerWriter.WriteLine("Serial number" & vbTab & "Basic Range")
                    headerWriter.WriteLine(SerialNo_Array(0) & vbTab & pyrorange1)
                    headerWriter.WriteLine("Date" & vbTab & "Time" & vbTab & DevName_Array(0) & " Temperature " & vbTab & " Emissivity")
                    PrintChNo1 = "No. of Device" & vbTab & "1Emissivity"
                    ' RecordFileHeading_DevN keep each device's serial/range line, and PrintChNo1
                    ' keeps the device-count text.
                    RecordFileHeading_Dev1 = SerialNo_Array(0) & vbTab & pyrorange1
                ElseIf cmbDeviceList.Items.Count = 2 Then
                    pyrorange1 = T_Min_Array(0) & Unit_Array(0) & "..." & T_Max_Array(0) & Unit_Array(0)
                    pyrorange2 = T_Min_Array(1) & Unit_Array(1) & "..." & T_Max_Array(1) & Unit_Array(1)
                    headerWriter.WriteLine("Serial number" & vbTab & "Basic Range")
                    headerWriter.WriteLine(SerialNo_Array(0) & vbTab & pyrorange1)
                    headerWriter.WriteLine(SerialNo_Array(1) & vbTab & pyrorange2)
                    headerWriter.WriteLine("Date" & vbTab & "Time" & vbTab & DevName_Array(0) & " Temperature " & vbTab & " Emissivity" & vbTab & "Time" & vbTab & DevName_Array(1) & " Temperature" & vbTab & " Emissivity")
                    PrintChNo1 = "No. of Device" & vbTab & "2"
                    RecordFileHeading_Dev1 = SerialNo_Array(0) & vbTab & pyrorange1
                    RecordFileHeading_Dev2 = SerialNo_Array(1) & vbTab & pyrorange2
                ElseIf cmbDeviceList.Items.Count = 3 Then
                    pyrorange1 = T_Min_Array(0) & Unit_Array(0) & "..." & T_Max_Array(0) & Unit_Array(0)
                    pyrorange2 = T_Min_Array(1) & Unit_Array(1) & "..." & T_Max_Array(1) & Unit_Array(1)
                    pyrorange3 = T_Min_Array(2) & Unit_Array(2) & "..." & T_Max_Array(2) & Unit_Array(2)
                    headerWriter.WriteLine("Serial number" & vbTab & "Basic Range")
                    headerWriter.WriteLine(SerialNo_Array(0) & vbTab & pyrorange1)
                    headerWriter.WriteLine(SerialNo_Array(1) & vbTab & pyrorange2)
                    headerWriter.WriteLine(SerialNo_Array(2) & vbTab & pyrorange3)
                    headerWriter.WriteLine("Date" & vbTab & "Time" & vbTab & DevName_Array(0) & " Temperature " & vbTab & " Emissivity" & vbTab & DevName_Array(1) & " Temperature" & " Emissivity" & vbTab & DevName_Array(2) & " Temperature" & " Emissivity")
                    PrintChNo1 = "No. of Device" & vbTab & "3"
                    RecordFileHeading_Dev1 = SerialNo_Array(0) & vbTab & pyrorange1
                    RecordFileHeading_Dev2 = SerialNo_Array(1) & vbTab & pyrorange2
                    RecordFileHeading_Dev3 = SerialNo_Array(2) & vbTab & pyrorange3
                End If
                headerWriter.Flush()
                headerWriter.Close()
            End Using
            ' This flag is set only when the dialog was not cancelled.
            Flag_Record_FileCreated = True
        End If
    End Sub
    ''' <summary>
    ''' On Error Resume Next skips any failing read or conversion, so a missing file leaves res as
    ''' Nothing. CLng in the caller turns Nothing into 0. For a file with lines "1" and "2", the
    ''' result is 3.
    ''' </summary>
    Public Function Read_DataLogLastCounter(ByVal strlogcounterFilePath As String) 'Reading Last counter of the file for no. of log taken  
        On Error Resume Next
        Dim data As String, res As Object, lastCounterVal As String, result() As String
        data = ""
        If File.Exists(strlogcounterFilePath) Then
            Dim sr As New StreamReader(strlogcounterFilePath)
            ' Each line overwrites res, so only the last line decides the result.
            Do While sr.Peek() <> -1
                data = sr.ReadLine
                result = Split(data, ",")
                lastCounterVal = result(0)
                res = CDbl(CDbl(lastCounterVal) + 1)
            Loop
            sr.Close()
        Else
        End If
        Return res
    End Function
    Private Sub cmb_tCL1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_tCL1.GotFocus
        cmb_tCL1.BackColor = Color.White
    End Sub
    Private Sub cmb_tCL1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_tCL1.LostFocus
        ' LostFocus restores the RGB background held in color4, undoing the white shown while the
        ' field had focus.
        cmb_tCL1.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub
    ''' <summary>
    ''' Committing a new choice stops reading and raises the tCL write request.
    ''' </summary>
    Private Sub cmb_tCL1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_tCL1.SelectionChangeCommitted
        Flag_Read = False
        Flag_Write_tCL = True
    End Sub
    ''' <summary>
    ''' Warns when the chosen address is already in ConnectedAddArrayList. With an empty list the
    ''' loop does not run, the flag stays True, and the buttons are left unchanged.
    ''' </summary>
    Private Sub cmbAddress_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAddress.SelectionChangeCommitted
        Dim flag_exist_address As Boolean = True
        ' The loop stops at the first match, so the flag ends False only when no entry matched.
        For Lp As Integer = 0 To ConnectedAddArrayList.Count - 1
            If cmbAddress.Text = ConnectedAddArrayList.Item(Lp) Then
                MsgBox("Device Already connected", MsgBoxStyle.Exclamation, Text)
                flag_exist_address = True
                Exit For
            Else
                flag_exist_address = False
            End If
        Next
        If flag_exist_address = False Then
            btn_Connect.Enabled = True : btn_disconnect.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Sets both axes back to automatic, then fixes the Y range from the ambient arrays. For
    ''' example, a GetMin result of -20 gives a minimum of -120, and a GetMax result of 60 gives a
    ''' maximum of 110.
    ''' </summary>
    Private Sub FitToScale()
        With myPane.YAxis
            .Scale.MinAuto = True
            .Scale.MaxAuto = True
            .Scale.MinorStepAuto = True
            .CrossAuto = True
            .Scale.MagAuto = True
            .Scale.FormatAuto = True
        End With
        With myPane.XAxis
            .Scale.MinAuto = True
            .Scale.MaxAuto = True
            .Scale.MinorStepAuto = True
            .CrossAuto = True
            .Scale.MagAuto = True
            .Scale.FormatAuto = True
        End With
        myPane.YAxis.Scale.MinAuto = False
        myPane.YAxis.Scale.MaxAuto = True
        Dim MinAmb As Double
        Dim MaxAmb As Double

        MinAmb = GetMin(TA_Min_Array)
        If MinAmb > 0 Then
            MinAmb = MinAmb - 100
        Else
            MinAmb = MinAmb - 100
        End If
        myPane.YAxis.Scale.Min = MinAmb
        MaxAmb = GetMax(TA_Max_Array)
        If MaxAmb > 0 Then
            MaxAmb = MaxAmb + 50
        Else
            MaxAmb = MaxAmb + 50
        End If
        myPane.YAxis.Scale.Max = MaxAmb
        ' AxisChange recomputes the scales from these settings, and Invalidate repaints the graph.
        zg1.AxisChange()
        Me.zg1.Invalidate()
    End Sub
    Private Sub btn_disconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_disconnect.Click
        btn_Connect.Enabled = True : btn_disconnect.Enabled = False
    End Sub
    Private Sub cmbComPort_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbComPort.SelectionChangeCommitted
        SaveSoftwareSettings()
    End Sub
    Private Sub cmbDeviceList_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDeviceList.SelectionChangeCommitted
        ' Device data is reloaded only when more than one address is connected. Cross-thread
        ' checks are switched off first so Fill_Device_Data can touch controls.
        If ConnectedAddArrayList.Count > 1 Then
            CheckForIllegalCrossThreadCalls = False
            Fill_Device_Data()
        End If
    End Sub
    Private Sub btn_close_recordview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close_recordview.Click
        Label95.Visible = False
        TabControl1.SendToBack() : TabControl1.Visible = False : TableLayoutPanel1.BringToFront()
        btn_close_recordview.Visible = False
        ' Automatic graph scaling is reapplied only at 19200 baud.
        If BaudRate = 19200 Then
            Set_Graph_Auto_Scale()
        End If
    End Sub
    Private Sub txt_deviceName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_deviceName.GotFocus
        txt_deviceName.BackColor = Color.White
    End Sub
    Private Sub txt_deviceName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_deviceName.LostFocus
        txt_deviceName.BackColor = Color.FromArgb(color4(0), color4(1), color4(2))
    End Sub
    ''' <summary>
    ''' A device name write is requested only when a device is listed and the trimmed name is not
    ''' blank.
    ''' </summary>
    Private Sub txt_deviceName_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_deviceName.Validated
        If cmbDeviceList.Items.Count > 0 Then
            If Len(Trim(txt_deviceName.Text)) > 0 Then
                Flag_Read = False
                Flag_Write_DeviceName = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Exports the current log, asking for a file through OpenFile only when no log has been
    ''' recorded yet. If the worker is busy, BW1_ExportExcel is cleared instead of starting a second
    ''' run.
    ''' </summary>
    Private Sub ExcelWorksheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelWorksheetToolStripMenuItem.Click
        If Len(Filename) = 0 Then
            Filename = OpenFile()
        End If
        If BW_ExportExcel.IsBusy Then
            BW1_ExportExcel = False
        Else
            BW1_ExportExcel = True
            BW_ExportExcel.RunWorkerAsync()
        End If
    End Sub
    Private Sub BW_ExportExcel_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BW_ExportExcel.Disposed
        BW1_ExportExcel = False
    End Sub
    ''' <summary>
    ''' This runs on the worker thread, with cross-thread checks off so the menu item can be
    ''' disabled during conversion and pasting.
    ''' </summary>
    Private Sub BW_ExportExcel_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW_ExportExcel.DoWork
        CheckForIllegalCrossThreadCalls = False
        If BW1_ExportExcel = True Then
            If Len(Filename) > 0 Then
                ExcelWorksheetToolStripMenuItem.Enabled = False
                Ds = ConvertToDataset(Filename, tablename, vbTab, DataLogLimit)
                ExcelWorkSheetFunction_Using_ObjectPastingMethod()
                ExcelWorksheetToolStripMenuItem.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads a delimited log into one table. Lines are skipped until one whose first field is
    ''' "Date", with at most totrows lines read. That line's fields become the column names, and
    ''' every later line becomes a row.
    ''' </summary>
    Public Shared Function ConvertToDataset(ByVal File As String, ByVal tblName As String, ByVal delimiter As String, ByVal totrows As Long) As Data.DataSet
        Dim lines() As String
        Dim tab() As String
        Dim result As String
        Dim dsOut As System.Data.DataSet = New Data.DataSet()
        Dim sR As StreamReader = New StreamReader(File)
        'read lines up to the column heading line
        Dim m As Long = 1
        ' If no "Date" line appears within totrows lines, the columns come from the last line
        ' read.
        For m = 1 To totrows
            lines = sR.ReadLine.Split(delimiter.ToCharArray)
            If lines(0) = "Date" Then
                Exit For
            End If
        Next
        'read only column
        dsOut.Tables.Add(tblName)
        ' "#", "'" and "&" are removed from each column name. Repeated names get "_1", "_2" and so
        ' on, so a heading with "Time" twice yields "Time" and "Time_1".
        For Each ColumnName In lines
            Dim found As Boolean = False
            Dim inc As Integer = 0
            Dim list As String = ""
            Do While found = False
                Dim column As String = ColumnName + list
                column = column.Replace("#", "")
                column = column.Replace("'", "")
                column = column.Replace("&", "")
                If Not dsOut.Tables(tblName).Columns.Contains(column) Then
                    dsOut.Tables(tblName).Columns.Add(column)
                    found = True
                Else
                    inc += 1
                    list = "_" + inc.ToString
                End If
            Loop
        Next
        'read rest data
        result = sR.ReadToEnd
        ' The remainder is split on Environment.NewLine, so a trailing newline produces a final
        ' row whose first column is empty.
        Dim AllData As String() = result.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        'lines and delimit
        For Each r As String In AllData
            tab = r.Split(delimiter.ToCharArray)
            ' Rows.Add fills the columns in order and throws when a line has more fields than
            ' there are columns.
            dsOut.Tables(tblName).Rows.Add(tab)
        Next
        Return dsOut
    End Function
End Class
