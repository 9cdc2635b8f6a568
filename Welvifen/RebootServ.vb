''' <summary>Restarts the current stabu (Utilitaires menu).</summary>
Public Class RebootServ
    Private Serveur, Port, Login, Pass As String

    ''' <summary>
    ''' Reads the stabu of the current identifier, site and stabu as CheckServ does (the LAN address,
    ''' or the DynDNS name when distant) and asks.
    ''' </summary>
    Private Sub RebootServ_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim Section As String = "SITE" + (Controleur.Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Controleur.Stabu_Combo.SelectedIndex + 1).ToString
        Dim Fichier As String = Application.StartupPath + "\Confs\" + Controleur.Identifiant_Combo.Text + ".in4"
        If Controleur.DISTANT = False Then
            Serveur = Controleur.OldStateR(Section, "IpLocale", "String", Fichier)
        Else
            Serveur = Controleur.OldStateR(Section, "DnsDistante", "String", Fichier)
        End If
        Port = Controleur.OldStateR(Section, "Port", "String", Fichier)
        Login = Controleur.OldStateR(Section, "Login", "String", Fichier)
        Pass = Controleur.OldStateR(Section, "Pass", "String", Fichier)
        Infos.Text = "Redémarrer le serveur " & Controleur.Stabu_Combo.Text & " (" & Serveur & ") ?" & vbCrLf & "La vidéo sera coupée pendant le redémarrage."
        Redemarrer.Enabled = True
    End Sub

    ''' <summary>
    ''' The restart is the stabu's admin page cgi-bin/admin_reboot.cgi on its web port ("8" and the
    ''' fourth character of Port), opened with the stabu's Login and Pass.
    ''' </summary>
    Private Sub Redemarrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Redemarrer.Click
        Redemarrer.Enabled = False
        Try
            Dim Client As New Net.WebClient
            Client.Credentials = New Net.NetworkCredential(Login, Pass)
            Client.DownloadString("http://" & Serveur & ":8" & Port.Substring(3, 1) & "/cgi-bin/admin_reboot.cgi")
            Infos.Text = "Le serveur redémarre." & vbCrLf & "La vidéo reviendra dans quelques minutes."
        Catch ex As Exception
            Infos.Text = "Le serveur n'a pas pu être redémarré :" & vbCrLf & ex.Message
        End Try
    End Sub
End Class
