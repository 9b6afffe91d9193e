' Part of the form class that sets up the chart, the CSV export and the lookup lists the form
' uses. GraphSettings_Revision1 adds three curves to zg1 and sets its time axis and colours.
' ShowSaveAsForExportCSV opens the shared m_CSVWriter field, and WriteCSVToStream writes the
' points in list through it. The remaining routines fill combo boxes and string tables with port
' names, device addresses, message texts and time options.
Imports ZedGraph
Imports System
Imports System.IO.Ports
Imports System.Threading
Imports System.IO
Imports System.Drawing.SystemIcons
Imports System.Drawing.Drawing2D

Partial Public Class allInPrireToNew
    Inherits System.Windows.Forms.Form

    Public Sub Intialize_File_Stream()
        Dim pt_filestream As FileStream
        Dim pt_file As StreamWriter


    End Sub

    ''' <summary>
    ''' Removes the first menu item tagged "set_default" from the chart's context menu.
    ''' </summary>
    Private Sub MyContextMenuBuilder(control As ZedGraphControl,
                        menuStrip As ContextMenuStrip, mousePt As Microsoft.Office.Interop.Excel.Point,
                        objState As ZedGraphControl.ContextMenuObjectState)

        ' The Default is "SetDefaulte" tag
        For Each item As ToolStripMenuItem In menuStrip.Items
            If DirectCast(item.Tag, String) = "set_default" Then
                ' Leaving the loop right after the removal stops the For Each from going on over a
                ' collection that has just changed.
                menuStrip.Items.Remove(item)
                Exit For
            End If
        Next

    End Sub

    Private Function CheckCSVString(_string As String) As String

        Dim result As String
        result = _string

        Return result
    End Function

    Private Sub ShowSaveAsForExportCSV()
        Try

            SaveFileDialog1.Filter = "CSV files (*.csv)|*.csv"
            ' If the dialog is cancelled, the method returns before any file is created or
            ' overwritten.
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then
                Return
            End If
            ' WriteCSVToStream writes through this shared field, so the field must be assigned
            ' before that call.
            m_CSVWriter = New StreamWriter(SaveFileDialog1.FileName)
            'Write CSV 
            WriteCSVToStream()
            ' Close the CSV file.
            m_CSVWriter.Close()

            MessageBox.Show("CSV File Saved", " ZedGraph ", MessageBoxButtons.OK)

        Catch ex As Exception
            ' The writer may still be Nothing if the exception came before it was created, so it
            ' is checked before Close.
            If m_CSVWriter IsNot Nothing Then
                m_CSVWriter.Close()
            End If
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub WriteCSVToStream()

        Dim xTitle As String = zg1.GraphPane.XAxis.Title.Text
        Dim yTitle As String = zg1.GraphPane.YAxis.Title.Text

        For j As Integer = 0 To list.Count - 1

            ' Writes one "X,Y" line per point with no header row, in the order the points are
            ' stored. For example, a point (2, 850) becomes the line "2,850".
            m_CSVWriter.Write(list(j).X & "," & list(j).Y & Environment.NewLine)
        Next
    End Sub

    Private Sub GraphSettings_Revision1()
        Dim myCurve1, myCurve2, myCurve3 As LineItem
        Dim list1 As RollingPointPairList = Nothing
        Dim list2 As RollingPointPairList = Nothing
        Dim list3 As RollingPointPairList = Nothing


        myCurve1 = Nothing : myCurve2 = Nothing : myCurve3 = Nothing

        myPane = zg1.GraphPane


        ' A RollingPointPairList with capacity 10000 keeps only the newest 10000 points and
        ' overwrites the oldest ones, so each curve's memory stays bounded.
        list1 = New RollingPointPairList(10000)
        myCurve1 = myPane.AddCurve("", list1, Color.Blue, SymbolType.None)

        list2 = New RollingPointPairList(10000)
        myCurve2 = myPane.AddCurve("", list2, Color.Red, SymbolType.None)

        list3 = New RollingPointPairList(10000)
        myCurve3 = myPane.AddCurve("", list3, Color.Black, SymbolType.None)

        ' The X axis is a date axis that starts at the current time and ends userDefMinute seconds
        ' later.
        myPane.XAxis.Scale.Min = New XDate(DateTime.Now)
        myPane.XAxis.Scale.Max = New XDate(DateTime.Now.AddSeconds(userDefMinute))
        myPane.XAxis.Scale.MinorUnit = DateUnit.Minute
        myPane.XAxis.Scale.MajorUnit = DateUnit.Hour

        myPane.YAxis.Scale.Min = 0.0
        myPane.YAxis.Scale.Min = 300.0
        myPane.YAxis.Scale.Max = 1300.0

        myPane.XAxis.Scale.MinorStep = 1.0
        myPane.XAxis.Scale.MajorStep = 5.0
        ' AxisChange recalculates the axes from the scale values set above, so it must run after
        ' they are assigned.
        zg1.AxisChange()

        ' Environment.TickCount counts milliseconds since the system started.
        tickStart = Environment.TickCount

        ' Only the first three entries of color4 are used, as red, green and blue.
        zg1.GraphPane.Fill.Color = Color.FromArgb(color4(0), color4(1), color4(2))


        myPane = zg1.GraphPane
        myPane.Border.IsVisible = False

        myPane.Chart.Fill = New Fill(Color.FromArgb(color4(0), color4(1), color4(2)))

    End Sub

    Private Sub getAdd()
        Me.cmbAdd1.Items.Clear()
        ' Adds the numbers 1 to 255, so selecting index 0 picks 1.
        For I = 1 To 255
            Me.cmbAdd1.Items.Add(I)
        Next
        Me.cmbAdd1.SelectedIndex = 0
    End Sub
    Private Sub Get_ComPorts()

        ComNameArray = SerialPort.GetPortNames()
        ' Sorting is by string, so "COM10" comes before "COM2".
        Array.Sort(Of String)(ComNameArray)

        Try
            Me.cmbComPort.DataSource = ComNameArray
            Me.cmbComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            ' If no ports exist, setting SelectedIndex to 0 on the empty list throws. The empty
            ' Catch then skips the rest of the block, and cmbPortNames is left unconfigured.
            Me.cmbComPort.SelectedIndex = 0
            Me.cmbComPort.Focus()

            Me.cmbPortNames.DataSource = ComNameArray
            Me.cmbPortNames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbPortNames.SelectedIndex = 0
            Me.cmbPortNames.Focus()

        Catch
        End Try

    End Sub
    Private Sub Fill_PortExceptions()

        ' Entries start at index 1, so index 0 of portexcp is never filled here.
        portexcp(1) = "Port does not exist, check sp !"
        portexcp(2) = "The current instance of the SerialPort is already open."
        portexcp(3) = "Access is denied to the port"
        portexcp(4) = "Error: Port does not exit, check COM !"

    End Sub
    Private Sub Fill_Pyrometer_ErrorCodes_and_StatusCodes()

        ' Both tables are filled from index 1. Slot 0 is left unassigned by this routine.
        errorscodes(1) = "Invalid check sum"
        errorscodes(2) = "Unknown command"
        errorscodes(3) = "Data length error"
        errorscodes(4) = "ETX not found"
        errorscodes(5) = "Illegal Address"
        errorscodes(6) = "More than 99 items were requested"
        errorscodes(7) = "Unsuccessful write"

        Statuscodes(1) = "Signal is lower than sensor sensitivity"
        Statuscodes(2) = "Out of range due to T brightness minimum"
        Statuscodes(3) = "Big difference between brightness (Too Low Energy)"
        Statuscodes(4) = "Amplifier in saturation"
        Statuscodes(5) = "Amplifier can’t setup stable gain"
        Statuscodes(6) = "Sharp brightness jump"
        Statuscodes(7) = "Non stable object measurement"
        Statuscodes(8) = "No model number"
        Statuscodes(9) = "Device not calibrated"
        Statuscodes(10) = "Gain factor test not done"
        Statuscodes(11) = "Internal temperature warning"
        Statuscodes(12) = "DMA overflow"
        Statuscodes(13) = "Thermopile ambient temperature too low"
        Statuscodes(14) = "Thermopile ambient temperature too high"
        Statuscodes(15) = "Pyrometer in testing mode"
        Statuscodes(16) = "Pilot light ON"
        Statuscodes(17) = "Measurement below lower basic range"
        Statuscodes(18) = "Measurement exceeds upper basic range"
        Statuscodes(19) = "Pyrometer in warm up period"

    End Sub
    Private Sub Fill_DeviceAddress()

        For I = 0 To 254
            ' Appends the values 1 to 255 to whatever AddressArrayList already holds.
            AddressArrayList.Add(I + 1)
        Next
        Me.cmbAddress.DataSource = AddressArrayList
        Me.cmbAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList

    End Sub
    Private Sub Fill_TCLPGM_Portable()

        With Pyrometer_TCL
            ' Thirteen options are added, so index 0 is "Off", index 1 is "Auto" and index 12 is
            ' "25 Sec.".
            .Add("Off")
            .Add("Auto")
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
            .Add("25 Sec.")

        End With

        With Pyrometer_TCL_Blank
            ' This list holds the single placeholder entry "NA".
            .Add("NA")

        End With

    End Sub
End Class
