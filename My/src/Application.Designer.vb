Option Strict On
Option Explicit On


Namespace My
    
    'The application's own part of My.Application: the compiler supplies the rest and its Sub Main.
    Partial Friend Class MyApplication
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = false
            Me.EnableVisualStyles = true
            Me.SaveMySettingsOnExit = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub
        
        'My.Settings is read before the main window opens, so that its save on Shutdown is wired.
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Dim settings As MySettings = My.Settings
            Me.MainForm = New Global.System.Windows.Forms.Form()
        End Sub
    End Class
End Namespace
