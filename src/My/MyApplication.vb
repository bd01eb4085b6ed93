' Sets up the Windows Forms application framework with Windows authentication, multiple instances
' allowed, visual styles, settings saved on exit, and frmMain as the main form.
Option Strict On
Option Explicit On


Namespace My
Partial Friend Class MyApplication

    <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Sub New()
        MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
        Me.IsSingleInstance = false
        Me.EnableVisualStyles = true
        Me.SaveMySettingsOnExit = true
        ' The application ends as soon as the main form closes, even if other forms remain open.
        Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
    End Sub

    <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
    Protected Overrides Sub OnCreateMainForm()
        Me.MainForm = Global.LabelInitializer.frmMain
    End Sub
End Class
End Namespace
