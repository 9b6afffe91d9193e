' A stand-in for the pyrometer on a serial port, for the tests: starts stubs/device.sh (a socat pty
' pair and the PyroSim simulator with a data file from stubs/PyroSim/data) on a link such as
' /dev/ttyUSB51, collects what the simulator prints, and stops it all on Dispose.
Public Class Device
    Implements IDisposable

    Private ReadOnly Script As System.Diagnostics.Process
    Private ReadOnly Lines As New System.Collections.Generic.List(Of String)

    ''' <summary>The program's side of the pty pair, to be opened as the COM port.</summary>
    Public ReadOnly Property PortName As String

    Public Sub New(dataFile As String, Optional link As String = "/dev/ttyUSB51")
        PortName = link
        ' The repository root is the first folder above the test assembly that holds stubs/.
        Dim root As String = System.IO.Path.GetDirectoryName(New Uri(GetType(Device).Assembly.CodeBase).LocalPath)
        Do Until System.IO.Directory.Exists(System.IO.Path.Combine(root, "stubs"))
            root = System.IO.Path.GetDirectoryName(root)
        Loop
        Dim start As New System.Diagnostics.ProcessStartInfo("bash", "stubs/device.sh " & link & " " & If(dataFile.Contains("/"), dataFile, "stubs/PyroSim/data/" & dataFile)) With {
            .WorkingDirectory = root, .UseShellExecute = False, .RedirectStandardOutput = True}
        Script = System.Diagnostics.Process.Start(start)
        AddHandler Script.OutputDataReceived,
            Sub(sender As Object, e As System.Diagnostics.DataReceivedEventArgs)
                If e.Data Is Nothing Then Return
                SyncLock Lines
                    Lines.Add(e.Data)
                End SyncLock
            End Sub
        Script.BeginOutputReadLine()
        ' The simulator prints "ready: ..." once it has opened the device's side.
        Dim waited As Integer = 0
        Do Until System.IO.File.Exists(link) AndAlso System.Array.Exists(Log, Function(line) line.StartsWith("ready"))
            If Script.HasExited OrElse waited > 30000 Then Throw New InvalidOperationException("The device did not start: " & String.Join(vbLf, Log))
            System.Threading.Thread.Sleep(100)
            waited += 100
        Loop
    End Sub

    ''' <summary>The lines the simulator has printed so far (each request and reply).</summary>
    Public ReadOnly Property Log As String()
        Get
            SyncLock Lines
                Return Lines.ToArray()
            End SyncLock
        End Get
    End Property

    ''' <summary>TERM lets device.sh stop socat and the simulator and remove the links.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Script.HasExited Then System.Diagnostics.Process.Start("kill", "-TERM " & Script.Id).WaitForExit()
        Script.WaitForExit(10000)
        Script.Dispose()
    End Sub

End Class
