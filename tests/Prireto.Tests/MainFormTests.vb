Imports Prireto

' What the tests of Prireto's main form share: each test starts as a new run of the program and
' drives the form as a user does, with the simulator (stubs/PyroSim) as the device.
Public MustInherit Class MainFormTests

    ' Module1 keeps the program's state for the process' lifetime: each test starts as a new run.
    Protected Sub New()
        If sp.IsOpen Then sp.Close()
        ConnectedAddArrayList.Clear()
        modelName = ""
        getModelNAme = True
    End Sub

    ' Pumps the form's messages until done() holds or the time is up.
    Protected Shared Function WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 15) As Boolean
        Dim limit As Date = Now.AddSeconds(seconds)
        Do Until done() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ' Opens the form and connects it to dev at address 1 as a user does; waits for the serial number.
    Protected Shared Function Connect(dev As Device, serialNumber As Func(Of notnotTest, String)) As notnotTest
        Dim form As New notnotTest()
        form.Show()
        form.cmbComPort.SelectedItem = dev.PortName
        form.btn_Connect.PerformClick()
        Assert.True(WaitFor(Function() serialNumber(form) <> ""))
        Return form
    End Function

    ' Raises a control's event as Windows does (OnLostFocus, OnValidated, OnSelectionChangeCommitted, ...).
    Protected Shared Sub Raise(control As Control, method As String)
        control.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, New Object() {EventArgs.Empty})
    End Sub

    ' Waits until the simulator has received a request that holds text.
    Protected Shared Function Received(dev As Device, text As String) As Boolean
        Return WaitFor(Function() Array.Exists(dev.Log, Function(line) line.StartsWith("request") AndAlso line.Contains(text)))
    End Function

    ' Answers the form's file dialogs with path while it runs: types it and presses Open / Save.
    Protected Shared Function AnswerFileDialogs(path As String) As Timer
        Dim ticker As New Timer With {.Interval = 50}
        AddHandler ticker.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.GetType().Name = "DialogForm" Then
                        Dim controls As New List(Of Control)
                        Dim pending As New Queue(Of Control)({f})
                        Do While pending.Count > 0
                            For Each c As Control In pending.Dequeue().Controls
                                controls.Add(c) : pending.Enqueue(c)
                            Next
                        Loop
                        controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                        controls.OfType(Of Button).First(Function(b) b.Text.Contains("Open") OrElse b.Text.Contains("Save")).PerformClick()
                    End If
                Next
            End Sub
        ticker.Start()
        Return ticker
    End Function

    Protected Shared Sub Close(form As notnotTest)
        form.Timer1P450.Stop()
        ' The loops run while the form's BW1_start is set; the program ends them by exiting.
        GetType(notnotTest).GetField("BW1_start", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, False)
        WaitFor(Function() Not (form.BW.IsBusy Or form.BW1.IsBusy Or form.BW1PGM.IsBusy Or form.BWP450.IsBusy Or form.BW1P450.IsBusy))
        form.Close()
        If sp.IsOpen Then sp.Close()
    End Sub

End Class
