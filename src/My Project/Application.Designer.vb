Option Strict On
Option Explicit On

Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            ' Mono saves a setting that still holds its declared default as empty, and so reads it
            ' back empty (ModeSelect1 "" instead of "Auto"); giving each its own value keeps it.
            For Each p As Global.System.Configuration.SettingsProperty In Global.MoistRoom2.Settings1.Default.Properties
                Global.MoistRoom2.Settings1.Default(p.Name) = Global.MoistRoom2.Settings1.Default(p.Name)
            Next
            Me.MainForm = Global.MoistRoom2.Form1
        End Sub
    End Class
End Namespace
