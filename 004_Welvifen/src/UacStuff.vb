''' <summary>
''' Elevation helpers: the shield image shown on the update menu entry and the start of a program
''' with the rights it needs ("runas").
''' </summary>
Public Class UacStuff

    Public Shared Function GetUacShieldImage() As Image
        Return SystemIcons.Shield.ToBitmap()
    End Function

    Public Shared Sub RunAsAdmin(ByVal Fichier As String, ByVal Attendre As Boolean)
        Dim info As New ProcessStartInfo(Fichier)
        info.UseShellExecute = True
        info.Verb = "runas"
        Dim p As Process = Process.Start(info)
        If Attendre Then p.WaitForExit()
    End Sub
End Class
