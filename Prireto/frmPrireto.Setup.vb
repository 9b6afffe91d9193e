#Region "Imports"

Imports System
Imports System.IO
Imports System.IO.Ports

Imports Microsoft.Office.Interop

Imports System.Collections

Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Imports ZedGraph

Imports System.Drawing
Imports System.Drawing.Drawing2D

#End Region

Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

#Region "NEW Functions"

    Public Sub Intialize_File_Stream()
        '-------------------------------------------
        ' REVISION 5-9-2014
        '--------------------------------------------------

        Dim _fs As FileStream

        Dim _sw As StreamWriter

    End Sub
    Private Sub MyContextMenuBuilder(ByVal control As ZedGraphControl, _
                                         ByVal menuStrip As ContextMenuStrip, _
                                         ByVal mousePt As Excel.Point, _
                                         ByVal objState As ZedGraphControl.ContextMenuObjectState)

        For Each myitem As ToolStripMenuItem In menuStrip.Items
            If DirectCast(myitem.Tag, String) = "set_default" Then
                menuStrip.Items.Remove(myitem)
                ' The loop must end right after Remove, because changing menuStrip.Items while For
                ' Each walks it breaks the enumeration. Only the first item tagged set_default is
                ' removed.
                Exit For
            End If
        Next
    End Sub
    Private Function CheckCSVString(ByVal _string As String) As String


        Return _string

    End Function
    Private Sub ShowSaveAsForExportCSV()

        Try
            'Open SaveFileDialog1

            SaveFileDialog1.Filter = "CSV files (*.csv)|*.csv"
            ' Cancelling returns here, before any file is opened or written.
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            ' Creates the StreamWriter File for the save option
            m_CSVWriter = New StreamWriter(SaveFileDialog1.FileName)
            ' Writes information to the StreamWriter file and saves them to a csv file

            WriteCSVToStream()

            ' Close the StreamWriter 
            m_CSVWriter.Close()

            ' Display a messagebox indicating the File has been saved
            MessageBox.Show("CSV File Saved", " ZedGraph ", MessageBoxButtons.OK)

        Catch ex As Exception
            ' If any problem occurs, close the StreamWriter and display the error message
            If m_CSVWriter IsNot Nothing Then m_CSVWriter.Close()
            ' ex.ToString shows the exception type, message and stack trace, not just the message.
            MessageBox.Show(ex.ToString)

        End Try

    End Sub
    ''' <summary>
    ''' Each point becomes one "X,Y" line ending in CRLF. On a date axis X is an XDate double, not
    ''' formatted text, so 1.5 would mean noon on the day after the XDate origin.
    ''' </summary>
    Private Sub WriteCSVToStream()
        ' Store the headers of the X and Y axes in strings

        Dim xHdr As String = zg1.GraphPane.XAxis.Title.Text
        Dim yHdr As String = zg1.GraphPane.YAxis.Title.Text

        ' Write a for loop to transfer the datapoints to a csv file
        ' from the ZedGraph List
        For i As Integer = 0 To CType(list, IPointList).Count - 1
            ' Paste the X values and the Y values of each point to the list
            ' and create a new line to begin to paste the next point just below
            m_CSVWriter.Write(list(i).X & "," & list(i).Y & vbCrLf)


        Next
    End Sub
    Private Sub GraphSettings_Revision1()

        Dim myCurve01 As LineItem = Nothing
        Dim RPPL_time_pe As RollingPointPairList = Nothing
        Dim myCurve02 As LineItem = Nothing
        Dim RPPL_time_pyr As RollingPointPairList = Nothing
        Dim myCurve03 As LineItem = Nothing
        Dim RPPL_time_amb As RollingPointPairList = Nothing


        ' Assign the GraphPane variable "myPane" with the graph that is created on the GUI
        ' This will cut down on code and when the line "myPane" is typed and period(.) then use 
        ' intellisense to perform any necessary properties and methods associated with the graph
        myPane = zg1.GraphPane

        ' Make a RollingPointPairList as curve's data source.
        RPPL_time_pe = New RollingPointPairList(10000)
        ' Each curve keeps only its latest 10000 points. Once a list is full, adding a point drops
        ' the oldest one.
        myCurve01 = myPane.AddCurve("", RPPL_time_pe, Color.Blue, SymbolType.None)

        RPPL_time_pyr = New RollingPointPairList(10000)
        myCurve02 = myPane.AddCurve("", RPPL_time_pyr, Color.Red, SymbolType.None)

        RPPL_time_amb = New RollingPointPairList(10000)
        myCurve03 = myPane.AddCurve("", RPPL_time_amb, Color.Black, SymbolType.None)


        ' Sets the start at DateTime.Now

        ' REVISION 5-12-2014
        myPane.XAxis.Scale.Min = New XDate(DateTime.Now)
        ' The visible time window spans userDefMinute seconds from the moment the graph is set up.
        myPane.XAxis.Scale.Max = New XDate(DateTime.Now.AddSeconds(userDefMinute))
        ' REVISION 5-12-2014
        myPane.XAxis.Scale.MinorUnit = DateUnit.Minute
        myPane.XAxis.Scale.MajorUnit = DateUnit.Hour


        ' Need to search scaling
        myPane.YAxis.Scale.Min = 0
        myPane.YAxis.Scale.Min = 300
        myPane.YAxis.Scale.Max = 1300

        ' interchanged MajorStep > MinorStep values

        myPane.XAxis.Scale.MinorStep = 1
        ' With the units set above, minor ticks fall every 1 minute and major ticks every 5 hours.
        myPane.XAxis.Scale.MajorStep = 5

        ' Make sure the Y axis is rescaled to accommodate actual data
        zg1.AxisChange()

        'Start the Stopwatch so that the pts can be added to graph based on timing condition
        tickStart = Environment.TickCount

        ' Set the GraphPane and chart fill colors and turn off the GraphPane border
        zg1.GraphPane.Fill.Color = Color.FromArgb(color4(0), color4(1), color4(2))
        myPane = zg1.GraphPane
        myPane.Border.IsVisible = False
        ' color4 must hold at least three entries, read as red, green and blue, each 0 to 255, or
        ' FromArgb throws. The pane and the chart area share that colour.
        myPane.Chart.Fill = New Fill(Color.FromArgb(color4(0), color4(1), color4(2)))
        Dim pickAColor As Color




    End Sub
    Private Sub frmAST_Rev1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp


    End Sub
    Private Sub Get_ComPorts()

        ' Fill Com array
        ComNameArray = System.IO.Ports.SerialPort.GetPortNames()
        ' REVISION 11/28/2012
        Array.Sort(ComNameArray)
        ' ---------------------------------------------------

        ' Populate the COM port dropdown list
        Try
            ' Array.Sort compares the names as strings, so "COM10" lands before "COM2", and the
            ' default pick is whichever name sorts first.
            cmbComPort.DataSource = ComNameArray

            ' Don't allow the user to type an option or change the value
            cmbComPort.DropDownStyle = ComboBoxStyle.DropDownList

            ' Set the default position
            cmbComPort.SelectedIndex = 0

            cmbComPort.Focus()

        Catch
        End Try

    End Sub
    Private Sub Fill_PortExceptions()
        ' Slot 0 is never filled, so lookups here are 1-based.
        portexcp(1) = "Port does not exist, check sp !"
        portexcp(2) = "The current instance of the SerialPort is already open."
        portexcp(3) = "Access is denied to the port"
        portexcp(4) = "Error: Port does not exit, check COM !"

    End Sub
    Private Sub Fill_Pyrometer_ErrorCodes_and_StatusCodes()
        ' Error texts use slots 1..7 and status texts use slots 1..19. Slot 0 of each array is
        ' left unset.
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
        ' Fill the array with values 1-255 to populate the 
        ' "cmbAddress" dropdown box 
        For j As Integer = 0 To 254
            ' j runs 0..254, so the list holds addresses 1..255 and list index 0 is address 1. The
            ' list is never cleared, so a second call appends another 1..255 run.
            AddressArrayList.Add(j + 1)
        Next

        ' Bind the arraylist to the drop down box
        cmbAddress.DataSource = AddressArrayList


        ' Don't allow the user to type an option or change the value
        cmbAddress.DropDownStyle = ComboBoxStyle.DropDownList

        ' Set the default position
        cmbAddress.SelectedIndex = 0


    End Sub
    Private Sub Fill_TCLPGM_Portable() '09042013   PLOYMERS_1

        ' Portable receiver -transition class, sensor mode, resolution
        ' TCL AND BLANK FOR PORTABLE
        With Pyrometer_TCL
            ' The order of Add calls fixes each option's index: "Off" is 0, "Auto" is 1, and "25
            ' Sec." is 12.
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
            ' This list holds a single "NA" entry.
            .Add("NA")
        End With


    End Sub
    Private Sub Add_ResponseTimePGM()

        ' Unlike Pyrometer_TCL, this list has no "Off" or "Auto" entry and starts at 2 mSec.
        With Tau_Array_PGM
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

    End Sub
#End Region




End Class
