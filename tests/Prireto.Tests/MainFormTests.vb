Imports Prireto

' What the tests of Prireto's main form share: each test starts as a new run of the program and
' drives the form as a user does, with the simulator (stubs/PyroSim) as the device.
Public MustInherit Class MainFormTests
    Implements IDisposable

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

    ' Opens the form and connects it to dev at address 1 as a user does; waits for the serial number
    ' and for the connect worker to end, as the port serves one routine at a time.
    Protected Shared Function Connect(dev As Device, serialNumber As Func(Of frmPrireto, String)) As frmPrireto
        Dim form As New frmPrireto()
        form.Show()
        form.cmbComPort.SelectedItem = dev.PortName
        form.btn_Connect.PerformClick()
        Assert.True(WaitFor(Function() serialNumber(form) <> "" AndAlso Not form.BW.IsBusy AndAlso Not form.BWP450.IsBusy))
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

    ' Answers dialog while the form shows it with path: types it and presses Open / Save, again
    ' until the dialog is gone (a press while it is still opening is lost).
    Protected Shared Function AnswerFileDialog(dialog As FileDialog, path As String) As Timer
        Dim ticker As New Timer With {.Interval = 250}
        AddHandler ticker.Tick,
            Sub()
                Dim shown As Form = GetType(CommonDialog).GetField("form", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)
                If shown Is Nothing OrElse Not shown.Visible Then Return
                CType(GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog), ComboBox).Text = path
                CType(GetType(FileDialog).GetField("openSaveButton", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog), Button).PerformClick()
            End Sub
        ticker.Start()
        Return ticker
    End Function

    Protected Shared Sub Close(form As frmPrireto)
        form.Timer1P450.Stop()
        ' The loops run while the form's BW1_start is set; the program ends them by exiting.
        GetType(frmPrireto).GetField("BW1_start", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, False)
        WaitFor(Function() Not (form.BW.IsBusy Or form.BW1.IsBusy Or form.BW1PGM.IsBusy Or form.BWP450.IsBusy Or form.BW1P450.IsBusy))
        form.Close()
        If sp.IsOpen Then sp.Close()
    End Sub

    ' A test that failed before closing its form leaves the form's workers using the port: close it.
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As frmPrireto In Application.OpenForms.OfType(Of frmPrireto).ToList()
            Close(form)
        Next
    End Sub

End Class
