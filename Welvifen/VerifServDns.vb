''' <summary>Checks the current stabu's DynDNS name and ports (Utilitaires menu).</summary>
Public Class VerifServDns

    ''' <summary>
    ''' Reads the stabu of the current identifier, site and stabu as CheckServ does, then shows what
    ''' its DynDNS name resolves to and whether its video port (Port) and its web port ("8" and the
    ''' fourth character of Port) answer on that name.
    ''' </summary>
    Private Sub VerifServDns_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim Section As String = "SITE" + (Controleur.Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Controleur.Stabu_Combo.SelectedIndex + 1).ToString
        Dim Fichier As String = Application.StartupPath + "\Confs\" + Controleur.Identifiant_Combo.Text + ".in4"
        Dim DnsDistante As String = Controleur.OldStateR(Section, "DnsDistante", "String", Fichier)
        Dim Port As String = Controleur.OldStateR(Section, "Port", "String", Fichier)
        Dim PortWeb As String = "8" + Mid(Port, 4, 1)
        Infos.Text = "Vérification de " & DnsDistante & "..."
        Infos.Refresh()
        Dim Adresse As String
        Try
            Adresse = String.Join(", ", Array.ConvertAll(Net.Dns.GetHostAddresses(DnsDistante), Function(a) a.ToString))
        Catch ex As Exception
            Adresse = "introuvable"
        End Try
        Infos.Text = Controleur.Stabu_Combo.Text & vbCrLf & _
            "DNS dynamique " & DnsDistante & " : " & Adresse & vbCrLf & _
            "Port vidéo " & Port & " : " & Repond(DnsDistante, Port) & vbCrLf & _
            "Port web " & PortWeb & " : " & Repond(DnsDistante, PortWeb)
    End Sub

    Private Function Repond(ByVal Hote As String, ByVal Port As String) As String
        Try
            Using Client As New Net.Sockets.TcpClient
                If Client.BeginConnect(Hote, CInt(Port), Nothing, Nothing).AsyncWaitHandle.WaitOne(2000) AndAlso Client.Connected Then
                    Return "répond"
                End If
            End Using
        Catch ex As Exception
        End Try
        Return "ne répond pas"
    End Function
End Class
