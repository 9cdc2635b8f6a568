Option Strict On
Option Explicit On


Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\oldstate.my") Then
                Me.IsSingleInstance = CBool(My.Forms.Controleur.OldStateR("FORMS", "SingleInstance", "Boolean", System.Windows.Forms.Application.StartupPath & "\oldstate.my"))
            Else
                Me.IsSingleInstance = True
            End If
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.Controleur
        End Sub
    End Class
End Namespace
