Namespace My
    ' The program starts on the main window, Inicial.
    Partial Friend Class MyApplication
        <Global.System.Diagnostics.DebuggerStepThrough()> _
        Public Sub New()
            ' Windows authentication mode is used. Several copies of the program may run at once,
            ' and user settings are saved on exit.
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThrough()> _
        Protected Overrides Sub OnCreateMainForm()
            ' The default instance of Inicial becomes the main form, so under AfterMainFormCloses,
            ' closing it ends the program.
            Me.MainForm = Global.Manager.Demo.Inicial
        End Sub
    End Class
End Namespace
