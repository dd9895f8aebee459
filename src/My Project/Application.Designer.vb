Option Strict On
Option Explicit On

Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Apocalypse_Revived_Launcher.Startup
        End Sub

        ''' <summary>
        ''' The splash hands over to the main window, so the launcher ends when that one closes.
        ''' </summary>
        Friend Sub HandOverTo(mainWindow As Global.System.Windows.Forms.Form)
            Me.MainForm = mainWindow
        End Sub
    End Class
End Namespace
