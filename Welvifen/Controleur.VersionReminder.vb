' Compares a downloaded version string with the version text shown on the form, and shows a
' tooltip asking the user to update when they differ. The string arrives asynchronously through
' the DownloadStringCompleted event of the class's GetVersion web client.
Imports System.io
Imports System.Net
Imports System.Security.AccessControl
Imports Microsoft.Win32
Imports System.Timers
Imports System.Threading
Partial Public Class Controleur
    Inherits System.Windows.Forms.Form


    Public WithEvents R2Timer As System.Windows.Forms.Timer
    Public WithEvents R1Timer As System.Windows.Forms.Timer
    Public WithEvents Logo As System.Windows.Forms.PictureBox
    Public WithEvents LDHelpTimer As System.Windows.Forms.Timer
    Public WithEvents LaterCam1 As System.Windows.Forms.Timer
    Public WithEvents LaterCam2 As System.Windows.Forms.Timer
    Public WithEvents LaterCam3 As System.Windows.Forms.Timer
    Public WithEvents LaterCam4 As System.Windows.Forms.Timer
    Public WithEvents CheckPassTimeOut As System.Windows.Forms.Timer

    ''' <summary>
    ''' A failed or cancelled download returns before e.Result is read, so no alert is shown.
    ''' </summary>
    Public Sub GotVersion(ByVal sender As Object, ByVal e As System.Net.DownloadStringCompletedEventArgs) Handles GetVersion.DownloadStringCompleted

        '--alerte version mise à jour---
        If e.Error IsNot Nothing OrElse e.Cancelled Then Exit Sub
        ' The tooltip is placed 50 pixels below the version label when SmBgState is True, and 50
        ' pixels above it otherwise.
        Dim LaHeight% = IIf(SmBgState = True, 50, -50)
        ' This is an exact text comparison. For example, a label of "v1.2" and a result of "1.3"
        ' differ, so the tooltip appears. Any mismatch, including an older downloaded version,
        ' triggers it.
        If assembli.Text <> "v" & e.Result Then
            ' The tooltip stays visible for 15000 ms (15 seconds).
            TipVer.Show("v" & e.Result & " Mettez moi à jour! (Menu ""?"")", Me, assembli.Location.X, assembli.Location.Y + LaHeight, 15000)
        End If


    End Sub


End Class
