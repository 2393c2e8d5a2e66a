Namespace My

    'The part's start: SplashScreen is the main form. It checks the server, then hides itself and
    'shows Login, which opens Menu_Utama or MDI_Parent. The hidden SplashScreen stays open, so Log
    'Out and Switch Mode (which close the main window) do not end the program; Exit ends it with End.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SP.SplashScreen
        End Sub
    End Class
End Namespace
