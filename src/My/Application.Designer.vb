Option Strict On
Option Explicit On


Namespace My

    ' The start (MyType WindowsForms): frmLogin is the main form. It only hides itself when the
    ' splash or the main window opens, so the program ends when frmLogin closes or Application.Exit
    ' is called.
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
            Me.MainForm = Global.TimeTracker.frmLogin
        End Sub
    End Class
End Namespace
