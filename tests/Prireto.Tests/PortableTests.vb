Imports Prireto

' The portable models' panels of Prireto's main form (P-GM, P450 / P250), driven as the program
' joins them, with the simulator (stubs/PyroSim, pgm.txt or p450.txt) as the device.
Public Class PortableTests

    ' Module1 keeps the program's state for the process' lifetime: each test starts as a new run.
    Public Sub New()
        If sp.IsOpen Then sp.Close()
        ConnectedAddArrayList.Clear()
        modelName = ""
        getModelNAme = True
    End Sub

    ' Pumps the form's messages until done() holds or the time is up.
    Private Shared Function WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 15) As Boolean
        Dim limit As Date = Now.AddSeconds(seconds)
        Do Until done() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ' Opens the form and connects it to dev at address 1 as a user does; waits for the serial number.
    Private Shared Function Connect(dev As Device, serialNumber As Func(Of notnotTest, String)) As notnotTest
        Dim form As New notnotTest()
        form.Show()
        form.cmbComPort.SelectedItem = dev.PortName
        form.btn_Connect.PerformClick()
        Assert.True(WaitFor(Function() serialNumber(form) <> ""))
        Return form
    End Function

    ' Runs the form's handler of a control's event, as the event does.
    Private Shared Sub Raise(form As notnotTest, handler As String)
        GetType(notnotTest).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
    End Sub

    ' Waits until the simulator has received a request that holds text.
    Private Shared Function Received(dev As Device, text As String) As Boolean
        Return WaitFor(Function() Array.Exists(dev.Log, Function(line) line.StartsWith("request") AndAlso line.Contains(text)))
    End Function

    Private Shared Sub Close(form As notnotTest)
        form.Timer1P450.Stop()
        ' The loops run while the form's BW1_start is set; the program ends them by exiting.
        GetType(notnotTest).GetField("BW1_start", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, False)
        WaitFor(Function() Not (form.BW.IsBusy Or form.BW1PGM.IsBusy Or form.BWP450.IsBusy Or form.BW1P450.IsBusy))
        form.Close()
        If sp.IsOpen Then sp.Close()
    End Sub

    ' Answers the next file dialog of dialog with path, as a user typing it and pressing the button.
    Private Shared Function Answer(dialog As FileDialog, path As String) As Timer
        Dim ticker As New Timer With {.Interval = 100}
        AddHandler ticker.Tick,
            Sub()
                Dim shown As Form = GetType(CommonDialog).GetField("form", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)
                If shown Is Nothing OrElse Not shown.Visible Then Return
                ticker.Stop()
                CType(GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog), ComboBox).Text = path
                CType(GetType(FileDialog).GetField("openSaveButton", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog), Button).PerformClick()
            End Sub
        ticker.Start()
        Return ticker
    End Function

    <Fact>
    Public Sub PGM_Connect_ShowsPanelWithInternalTemperatureAndLists()
        Using dev As New Device("pgm.txt", "/dev/ttyUSB71")
            Dim form As notnotTest = Connect(dev, Function(f) f.txt_srnoPGM.Text)
            Assert.True(WaitFor(Function() form.txt_inttempPGM.Text = "35"))
            Assert.True(form.GroupBoxPGM.Visible)
            Assert.Equal("AST P-GM", form.txt_modelnoPGM.Text)
            Assert.Equal("556677", form.txt_srnoPGM.Text)
            Assert.Equal("12.03", form.txt_swverPGM.Text)
            Assert.Equal("300°C...2000°C", form.txt_basicrangePGM.Text)
            Assert.Equal("2 mSec", form.cmb_ResponseTime1PGM.Items(0))
            Assert.Equal("25 Sec.", form.cmb_tCL11PGM.Items(12))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub PGM_EmissivityAndUnit_WrittenAndShownBack()
        Using dev As New Device("pgm.txt", "/dev/ttyUSB72")
            Dim form As notnotTest = Connect(dev, Function(f) f.txt_srnoPGM.Text)
            form.txt_emissPGM.Value = 0.9D
            Raise(form, "txt_emissPGM_LostFocus")
            Assert.True(Received(dev, "WD0400010384"))
            form.cmbUnitPGM.SelectedIndex = 1
            Raise(form, "cmbUnitPGM_SelectionChangeCommitted")
            Assert.True(Received(dev, "WD0201010001"))
            Assert.True(WaitFor(Function() form.txt_basicrangePGM.Text = "572°F...3632°F"))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub P450_Connect_ShowsPanelWithParameters()
        Using dev As New Device("p450.txt", "/dev/ttyUSB73")
            Dim form As notnotTest = Connect(dev, Function(f) f.txt_srnoP450.Text)
            Assert.True(WaitFor(Function() form.txt_inttempP450.Text = "35"))
            Assert.True(form.GroupBoxPortable.Visible)
            Assert.Equal("AST P450", form.txt_modelnoP450.Text)
            Assert.Equal("667788", form.txt_srnoP450.Text)
            Assert.Equal("12.03", form.txt_swverP450.Text)
            Assert.Equal("300°C...2000°C", form.txt_basicrangeP450.Text)
            Assert.Equal(0.95D, form.txt_emissP450.Value)
            Assert.Equal("°C", form.cmbUnitP450.Text)
            Assert.Equal("Off", form.cmb_tCL1P450.Text)
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub P450_EmissivityUnitAndTCL_Written()
        Using dev As New Device("p450.txt", "/dev/ttyUSB74")
            Dim form As notnotTest = Connect(dev, Function(f) f.txt_srnoP450.Text)
            form.txt_emissP450.Value = 0.9D
            Raise(form, "txt_emissP450_LostFocus")
            Assert.True(Received(dev, "WD0400010384"))
            form.cmbUnitP450.SelectedIndex = 1
            Raise(form, "cmbUnitP450_SelectionChangeCommitted")
            Assert.True(WaitFor(Function() form.txt_basicrangeP450.Text = "572°F...3632°F"))
            form.cmb_tCL1P450.SelectedIndex = 2
            Raise(form, "cmb_tCL1P450_SelectionChangeCommitted")
            Assert.True(Received(dev, "WD0303010002"))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub P450_EventsMemory_ShowSaveLoadClearClose()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "events" & Guid.NewGuid().ToString("N") & ".txt")
        Using dev As New Device("p450.txt", "/dev/ttyUSB75"), boxes As New Dialogs()
            Dim form As notnotTest = Connect(dev, Function(f) f.txt_srnoP450.Text)
            form.rdShowEvents.PerformClick()
            Assert.Equal("3", form.lblEventsP450.Text)

            Using Answer(form.SaveFileDialog1, file)
                form.rdSaveallEvents.PerformClick()
            End Using
            Assert.Equal("1" & vbTab & "12/03/24" & vbTab & "10:15:00" & vbTab & "1200" & vbTab & "0.95", IO.File.ReadAllLines(file)(0))

            Using Answer(form.OpenFileDialog1P450, file)
                form.rdLoadEvents.PerformClick()
            End Using
            Assert.Equal(3, form.ListViewRecordP450.Items.Count)
            Assert.Equal("13/03/24", form.ListViewRecordP450.Items(2).SubItems(1).Text)
            Assert.Equal(3, form.zgRecordAllP450.GraphPane.CurveList(0).Points.Count)
            Assert.True(form.TabControlP450.Visible)

            boxes.Answer = DialogResult.Yes
            form.rdClearMem.PerformClick()
            Assert.Equal("0", form.lblEventsP450.Text)

            form.rdClose.PerformClick()
            Assert.False(form.TabControlP450.Visible)
            Close(form)
        End Using
        IO.File.Delete(file)
    End Sub

End Class
