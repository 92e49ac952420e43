Option Strict On
Option Explicit On


Namespace My

Partial Friend NotInheritable Class MyApplication
    Inherits Global.Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase

    <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Sub New()
        MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
        ' A second launch hands its arguments to the running instance.
        Me.IsSingleInstance = true
        Me.EnableVisualStyles = true
        Me.SaveMySettingsOnExit = true
        ' The process ends when every open form closes, not just the main form.
        Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
    End Sub

    <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Protected Overrides Sub OnCreateMainForm()
        Me.MainForm = Global.MainWindow
    End Sub
End Class

End Namespace
