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
        Me.MainForm = Global.SplashForm
    End Sub

    ' Uma exceção que o código não tratou é mostrada como as outras mensagens do programa, e o
    ' programa continua, como faz o diálogo de erro do .NET (sob Mono a janela deixaria de responder).
    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        MessageBox.Show(e.Exception.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        e.ExitApplication = False
    End Sub
End Class

End Namespace
