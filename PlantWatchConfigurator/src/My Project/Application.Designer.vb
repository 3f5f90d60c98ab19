Namespace My

    ' Start-up of the configurator: the main window is frmMain's default instance, through which
    ' every editor reaches the window (frmMain.X).
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThrough()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
            ' Mono makes each message box an owned form of the main window and finalizes it at End; its
            ' finalizer then lays out the main window, whose image and X connection are already freed.
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() MainForm?.SuspendLayout()
        End Sub

        <Global.System.Diagnostics.DebuggerStepThrough()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PlantWatchConfigurator.frmMain
        End Sub

    End Class

End Namespace
