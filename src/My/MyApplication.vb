' Configures the application framework with Windows authentication, multiple instances, visual
' styles, settings saved on exit, and shutdown when frmMainForm closes.
Namespace My
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Startup fires before the main form is created, so StartupModule.Main runs first.
            StartupModule.Main()
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.frmMainForm
        End Sub

    End Class
End Namespace
