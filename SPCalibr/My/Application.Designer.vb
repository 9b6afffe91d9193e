Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        ''' <summary>
        ''' The program starts at the password form; started with the argument /address it opens
        ''' the device-address tool instead.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            If Me.CommandLineArgs.Contains("/address") Then
                Me.MainForm = Global.SPCalibr.frmPyroAddress
            Else
                Me.MainForm = Global.SPCalibr.frmPassword
            End If
        End Sub
    End Class

End Namespace
