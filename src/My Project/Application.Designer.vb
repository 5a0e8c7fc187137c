'------------------------------------------------------------------------------
' Application definition: the program starts at the login form.
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            ' Under Mono a service call made on the UI thread can wait out its whole timeout when
            ' the thread has a Windows Forms synchronization context; the program uses none.
            Global.System.Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall = False
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.zenrovex.login
        End Sub
    End Class
End Namespace
