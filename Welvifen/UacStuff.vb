''' <summary>
''' Elevation helpers: the shield image shown on the update menu entry and the start of a program
''' with the rights it needs ("runas").
''' </summary>
Public Class UacStuff

    Public Shared Function GetUacShieldImage() As Image
        Return SystemIcons.Shield.ToBitmap()
    End Function

    Public Shared Sub RunAsAdmin(ByVal Fichier As String, ByVal Attendre As Boolean)
        ' The callers join folder and name with "\". Mono starts the program from such a path but
        ' then misses its folder and its .config (binding redirects), hence the system's separator.
        Dim info As New ProcessStartInfo(Fichier.Replace("\", IO.Path.DirectorySeparatorChar))
        info.UseShellExecute = True
        info.Verb = "runas"
        Dim p As Process = Process.Start(info)
        If Attendre Then p.WaitForExit()
    End Sub
End Class
