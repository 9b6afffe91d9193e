Imports Prireto

' The measuring jobs of Prireto's main form, driven as the program joins them, with the simulator
' (stubs/PyroSim, Prireto's fixed model) as the device.
Public Class MeasuringTests
    Inherits MainFormTests

    ''' <summary>
    ''' Only Show runs here, so the asserts check what the form fills in at load, before any
    ''' connect: the simulator's port must already be in the String array bound to cmbComPort, and
    ''' the fixed-model panel is shown while the P-GM panel is not.
    ''' </summary>
    <Fact>
    Public Sub Start_FillsListsAndShowsFixedModelPanel()
        ' Close(form) comes before End Using disposes the Device, so the form shuts down while the
        ' simulated port is still open; each test in this class keeps that order.
        Using dev As New Device("prireto.txt", "/dev/ttyUSB61")
            Dim form As New frmPrireto()
            form.Show()
            Assert.Contains(dev.PortName, CType(form.cmbComPort.DataSource, String()))
            Assert.Equal(255, form.cmbAddress.Items.Count)
            Assert.Equal("2 mSec", form.cmb_ResponseTime.Items(0))
            Assert.True(form.groupBoxPrireto.Visible)
            Assert.False(form.GroupBoxPGM.Visible)
            Assert.Equal("Temperature/°C", form.zg1.GraphPane.YAxis.Title.Text)
            Close(form)
        End Using
    End Sub

    ' Connect pressed again while the connect worker still reads the device waits for it.
    <Fact>
    Public Sub Connect_ShowsDeviceAndRecordsModel()
        Using dev As New Device("prireto.txt", "/dev/ttyUSB62")
            Dim form As New frmPrireto()
            form.Show()
            form.cmbComPort.SelectedItem = dev.PortName
            form.btn_Connect.PerformClick()
            ' ConnectedAddArrayList is private, so it is read by reflection; the list instance is
            ' fetched once, and the lambda below keeps watching that same object while the connect
            ' worker adds to it.
            Dim connected As ArrayList = GetType(frmPrireto).GetField("ConnectedAddArrayList", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
            ' SpinUntil polls for up to 15000 ms without pumping the form's messages and returns
            ' False on timeout, which fails the assert instead of hanging.
            Assert.True(Threading.SpinWait.SpinUntil(Function() connected.Count = 1, 15000))
            ' Disconnect and a second Connect follow at once, while the first connect worker may
            ' still be busy, which is the case the comment above the test describes.
            form.btn_disconnect.PerformClick()
            form.btn_Connect.PerformClick()
            ' Waiting for BW to be idle as well as for a serial number makes sure the second
            ' connect has finished before its values are read.
            Assert.True(WaitFor(Function() form.txt_srno.Text <> "" AndAlso Not form.BW.IsBusy))
            Assert.Equal("445566", form.txt_srno.Text)
            Assert.Equal("12.03", form.txt_swver.Text)
            Assert.Equal("SIM FIX", modelName)
            Assert.Equal("Hot", form.cmbDeviceList.Text)
            Assert.True(form.Visible)
            Close(form)
        End Using
    End Sub

    ''' <summary>
    ''' With SelectedIndex -1 no port is chosen, so opening fails first; then the right port is used
    ''' with address 5, where the simulator gives no answer, and Connect must stay usable with no
    ''' device added.
    ''' </summary>
    <Fact>
    Public Sub Connect_NoPortOrNoDevice_ShowsTheProgramsMessage()
        Using dev As New Device("prireto.txt", "/dev/ttyUSB63")
            Dim form As New frmPrireto()
            form.Show()
            form.cmbComPort.SelectedIndex = -1
            form.btn_Connect.PerformClick()
            Assert.StartsWith("Could not open the COM port.", form._StatusbarText.Text)
            form.cmbComPort.SelectedItem = dev.PortName
            form.cmbAddress.SelectedItem = 5
            form.btn_Connect.PerformClick()
            Assert.StartsWith("No Data From Pyrometer", form._StatusbarText.Text)
            Assert.True(form.btn_Connect.Enabled)
            Assert.Equal(0, form.cmbDeviceList.Items.Count)
            Close(form)
        End Using
    End Sub
    <Fact>
    Public Sub LiveTemperature_ShowsReadingsAndTrend()
        Using dev As New Device("prireto.txt", "/dev/ttyUSB64")
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srno.Text)
            Assert.True(WaitFor(Function() form.lblTemperature.Text = "1000" AndAlso form.txt_inttemp.Text = "35"))
            Assert.Equal("0.95", form.txt_CalEmiss.Text)
            ' Once a reading passes the first window's right edge, the window slides to hold it.
            Dim pane = form.zg1.GraphPane, firstMax As Double = pane.XAxis.Scale.Max
            ' firstMax is taken before newer points arrive; newest reads the X of the last point
            ' of the first curve each time it is called, so the wait sees points as they are
            ' added.
            Dim newest As Func(Of Double) = Function() pane.CurveList(0).Points(pane.CurveList(0).Points.Count - 1).X
            Assert.True(WaitFor(Function() pane.CurveList(0).Points.Count > 0 AndAlso newest() > firstMax))
            ' After the wait the newest X lies past the old right edge, so finding it inside
            ' Min..Max shows the axis window moved with it.
            Assert.InRange(newest(), pane.XAxis.Scale.Min, pane.XAxis.Scale.Max)
            form.txtMax.Text = "1500" : form.txtMin.Text = "500"
            ' Raising OnValidated by name runs the form's handler as though focus had left txtMax;
            ' only the new top of 1500 is checked, not txtMin's 500.
            Raise(form.txtMax, "OnValidated")
            Assert.Equal(1500, form.zg1.GraphPane.YAxis.Scale.Max)
            Close(form)
        End Using
    End Sub

    ''' <summary>
    ''' The emissivity write is started by the box losing focus, so OnLostFocus is raised after
    ''' Value is set; the status text is compared with the program's own spelling.
    ''' </summary>
    <Fact>
    Public Sub Parameters_EmissivityWrittenAndReadBack()
        Using dev As New Device("prireto.txt", "/dev/ttyUSB65")
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srno.Text)
            form.txt_emiss.Value = 0.8D
            Raise(form.txt_emiss, "OnLostFocus")
            Assert.True(WaitFor(Function() form._StatusbarText.Text = "Write Sucessfully"))
            ' The two literals join into one frame, 01WD0400010320, which must appear in the
            ' simulator's log of requests.
            Assert.Contains(dev.Log, Function(line) line.Contains("01WD04000103" & "20"))
            ' Waiting for a shown temperature lets the reading loop run again after the write
            ' before txt_emiss is checked for 0.8.
            Assert.True(WaitFor(Function() form.lblTemperature.Text <> ""))
            Assert.Equal(0.8D, form.txt_emiss.Value)
            Close(form)
        End Using
    End Sub

    ' The picker's Off / Auto is written as the tCL code, and the loop goes back to reading.
    <Fact>
    Public Sub Parameters_PickerAutoWrittenAndReadingGoesOn()
        Using dev As New Device("prireto.txt", "/dev/ttyUSB59")
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srno.Text)
            form.cmbPicker1.SelectedIndex = 1
            Raise(form.cmbPicker1, "OnSelectionChangeCommitted")
            Assert.True(WaitFor(Function() form._StatusbarText.Text = "Write Sucessfully"))
            Assert.Contains(dev.Log, Function(line) line.Contains("01WD0303010001"))
            ' requests marks how many log lines exist after the write; Skip(requests) looks only
            ' at later lines, so a read of 01RD000008 from before the write cannot pass the check.
            Dim requests As Integer = dev.Log.Length
            Assert.True(WaitFor(Function() dev.Log.Skip(requests).Any(Function(line) line.Contains("01RD000008"))))
            Close(form)
        End Using
    End Sub

    ''' <summary>
    ''' A sigma of 150 is caught when the box is validated: the message text is captured by Dialogs
    ''' and the box shows 0 afterwards.
    ''' </summary>
    <Fact>
    Public Sub Parameters_SigmaOutOfRange_ShowsMessageAndKeepsValue()
        Using dev As New Device("prireto.txt", "/dev/ttyUSB66"), boxes As New Dialogs()
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srno.Text)
            form.txt_sigma.Text = "150"
            Raise(form.txt_sigma, "OnValidated")
            Assert.Contains("Sigma value should be within 0 to 99", boxes.Texts)
            Assert.Equal("0", form.txt_sigma.Text)
            Close(form)
        End Using
    End Sub

    ' Records a log of a few readings in folder through the Record panel's start and stop buttons.
    Private Shared Function RecordLog(form As frmPrireto, folder As String) As String
        form.txtSetTime.Text = "0"
        ' The save dialog is answered with run.txt, yet the log found is run_*.txt, so the program
        ' adds a suffix to the chosen name.
        Using AnswerFileDialog(form.SaveFileDialog1, IO.Path.Combine(folder, "run.txt"))
            form.btn_StartRecord.PerformClick()
            ' Single fails if the folder holds no match or more than one, which is why each caller
            ' passes a fresh folder named with a new GUID.
            Dim log As String = IO.Directory.GetFiles(folder, "run_*.txt").Single()
            ' The file is read while recording still writes it; 7 lines are four header lines plus
            ' three readings, enough for callers that read line index 5.
            Assert.True(WaitFor(Function() IO.File.ReadAllLines(log).Length >= 7))
            form.btn_stopRecord.PerformClick()
            Return log
        End Using
    End Function

    <Fact>
    Public Sub Record_LogsReadings()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "prireto-record-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Using dev As New Device("prireto.txt", "/dev/ttyUSB67")
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srno.Text)
            Dim log As String = RecordLog(form, folder)
            ' Line index 5 is the second reading after the four header lines, written as 1000
            ' followed by the degree sign ChrW(176) and C.
            Assert.Contains("1000" & ChrW(176) & "C", IO.File.ReadAllLines(log)(5))
            Close(form)
        End Using
        ' The folder is removed only after the Using has closed the form and disposed the Device,
        ' so the log is no longer being written.
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub SpotSize_OpensAndCloses()
        Using dev As New Device("prireto.txt", "/dev/ttyUSB68")
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srno.Text)
            form.SpotSizeCalculationToolStripMenuItem.PerformClick()
            Assert.True(form.grp_spotsize.Visible)
            form.btn_close_spotsizepanel.PerformClick()
            Assert.False(form.grp_spotsize.Visible)
            form.btn_disconnect.PerformClick()
            Assert.True(form.btn_Connect.Enabled)
            Close(form)
        End Using
    End Sub

    ' Two devices on one line: each connect adds one, and choosing one in the list shows its values.
    <Fact>
    Public Sub DeviceList_ChoosingADeviceShowsItsValues()
        Using dev As New Device("prireto2.txt", "/dev/ttyUSB69")
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srno.Text)
            ' The connect worker must be idle before disconnecting, or the second connect would
            ' start while the first still reads.
            Assert.True(WaitFor(Function() Not form.BW.IsBusy))
            form.btn_disconnect.PerformClick()
            form.cmbAddress.SelectedIndex = 1
            form.btn_Connect.PerformClick()
            ' The second device's serial 778899 shows once it is connected; choosing index 0 and
            ' committing the selection brings back the first device's 445566.
            Assert.True(WaitFor(Function() form.cmbDeviceList.Items.Count = 2 AndAlso form.txt_srno.Text = "778899"))
            form.cmbDeviceList.SelectedIndex = 0
            Raise(form.cmbDeviceList, "OnSelectionChangeCommitted")
            Assert.Equal("445566", form.txt_srno.Text)
            ' The second device's curve is drawn at its own readings, not stacked on the first's.
            Dim pane = form.zg1.GraphPane
            Assert.True(WaitFor(Function() pane.CurveList.Count = 2 AndAlso pane.CurveList(1).Points.Count > 0))
            ' ValueHandler.GetValues gives the high value the pane draws point 0 at, which is
            ' compared with the Y stored in the curve.
            Dim drawn As New ZedGraph.ValueHandler(pane, False), baseValue, lowValue, highValue As Double
            drawn.GetValues(pane.CurveList(1), 0, baseValue, lowValue, highValue)
            Assert.Equal(pane.CurveList(1).Points(0).Y, highValue)
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub OfflineView_OpenLogShowsRowsAndGraph()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "prireto-offline-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Using dev As New Device("prireto.txt", "/dev/ttyUSB69")
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srno.Text)
            Dim log As String = RecordLog(form, folder)
            ' The open dialog is answered with the recorded log, and the graph is built on
            ' BW_Graph, so the asserts wait for that worker to finish.
            Using AnswerFileDialog(form.OpenFileDialog1, log)
                form.OpenToolStripMenuItem.PerformClick()
            End Using
            Assert.True(WaitFor(Function() Not form.BW_Graph.IsBusy))
            ' Rows exclude the four header lines, so the list view and the curve each hold one
            ' entry per recorded reading.
            Dim rows As Integer = IO.File.ReadAllLines(log).Length - 4
            Assert.Equal(rows, form.ListView1.Items.Count)
            Assert.Equal(rows, form.zg_recordview.GraphPane.CurveList(0).Points.Count)
            ' With readings of 1000 the Y scale starts at 900, 100 below them.
            Assert.Equal(900, form.zg_recordview.GraphPane.YAxis.Scale.Min)
            Assert.True(form.TabControl1.Visible)
            form.btn_close_recordview.PerformClick()
            Assert.False(form.TabControl1.Visible)
            ' Readings below zero: the scale widens below the lowest and above the highest.
            Dim cold As String = IO.Path.Combine(folder, "cold.txt"), C As String = ChrW(176) & "C"
            ' The file copies the log's layout: three header lines with device count, serial and
            ' range, a column title line, then rows of -60 and -50 degrees with X as emissivity.
            IO.File.WriteAllLines(cold, {"No. of Device" & vbTab & "1", "Serial number" & vbTab & "Basic Range", "445566" & vbTab & "-50" & C & "...100" & C,
                "Date" & vbTab & "Time" & vbTab & "Hot Temperature " & vbTab & " Emissivity", "17.12.2026" & vbTab & "10:00:00" & vbTab & "-60" & C & vbTab & "X", "17.12.2026" & vbTab & "10:00:01" & vbTab & "-50" & C & vbTab & "X"})
            Using AnswerFileDialog(form.OpenFileDialog1, cold)
                form.OpenToolStripMenuItem.PerformClick()
            End Using
            Assert.True(WaitFor(Function() Not form.BW_Graph.IsBusy))
            ' The lowest reading, -60, gives a minimum of -160, again 100 below it, and the top is
            ' 0 though both readings are below zero.
            Assert.Equal(-160, form.zg_recordview.GraphPane.YAxis.Scale.Min)
            Assert.Equal(0, form.zg_recordview.GraphPane.YAxis.Scale.Max)
            Close(form)
        End Using
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub Export_WritesLogToWorksheet()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "prireto-export-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim startFolder As String = Environment.CurrentDirectory
        ' Export1.xls is written to the current directory, so it is switched to the temp folder
        ' here and restored at the end.
        Environment.CurrentDirectory = folder
        Using dev As New Device("prireto.txt", "/dev/ttyUSB61")
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srno.Text)
            Dim log As String() = IO.File.ReadAllLines(RecordLog(form, folder))
            form.ExcelWorksheetToolStripMenuItem.PerformClick()
            Assert.True(WaitFor(Function() Not form.BW_ExportExcel.IsBusy))
            ' The sheet is read as plain text lines: a table name, the column titles in upper
            ' case, then the data rows.
            Dim sheet As String() = IO.File.ReadAllLines(IO.Path.Combine(folder, "Export1.xls"))
            Assert.Equal("table1", sheet(0))
            Assert.Equal("DATE" & vbTab & "TIME" & vbTab & "HOT TEMPERATURE " & vbTab & " EMISSIVITY", sheet(1))
            ' The log's rows after its four header lines must match the sheet's rows after its
            ' two, in order and one for one.
            Assert.Equal(log.Skip(4), sheet.Skip(2).Take(log.Length - 4))
            Close(form)
        End Using
        Environment.CurrentDirectory = startFolder
        IO.Directory.Delete(folder, True)
    End Sub

End Class
