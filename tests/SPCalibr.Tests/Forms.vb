''' <summary>Waits for what a form's timers and handlers do, pumping its messages meanwhile.</summary>
Public Module Forms
    Public Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 15)
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.True(condition(), "timed out")
    End Sub

    Public Function Sent(device As Device, frame As String) As Boolean
        Return device.Log.Any(Function(line) line.Contains(frame))
    End Function
End Module
