' Code-behind for the main form: these handlers read per-site settings from the configuration file
' chosen by the three combo boxes, drive camera timers, poll the server's availability in the
' background and launch outside tools from menu items. Settings are found under a section named
' from the site and stabu combo indexes, in Confs\<identifier>.in4 beside the executable.
' CheckServ fills the shared fields ServL, Port and Pass and resets Disp. The endless polling loop
' reads those fields on each pass and writes Disp, so a new CheckServ takes effect on the next
' poll.
Imports System.IO
Imports System.Net
Imports System.Threading

Partial Public Class Controleur
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whenever the identifier changes. It reads the server type for the selected site and
    ''' stabu and shows or hides the hi-res/lo-res toggle. For example, site index 0 and stabu index
    ''' 1 give section "SITE1-STABU2".
    ''' </summary>
    Public Sub removehireslores() Handles Identifiant_Combo.SelectedIndexChanged
        Video.ServeurType = OldStateR("SITE" + (Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Stabu_Combo.SelectedIndex + 1).ToString, "ServType", "String", Application.StartupPath + "\Confs\" + Identifiant_Combo.Text + ".in4")
        ' This server type forces hi-res: the toggle is hidden, its value is pinned to 1 and it
        ' shows the hires image.
        If Video.ServeurType = "CTSV-MP4-S3838" Then
            Video.HiResLoRes.Visible = False
            Video.HiResLoResVisible = False
            Video.HIRESLORESVAL = 1
            Video.HiResLoRes.BackgroundImage = My.Resources.hires

        Else
            ' For other types the toggle only follows the player's visibility, so it stays hidden
            ' while no video is shown.
            Video.HiResLoRes.Visible = Video.Player.Visible
            Video.HiResLoResVisible = True
        End If

    End Sub

    Private Sub LaterCam1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaterCam1.Tick
        ' Disabling the timer first makes each LaterCam timer a one-shot delay, so the camera
        ' command is sent once per start.
        LaterCam1.Enabled = False
        ' Without PTZ a fixed payload goes over the serial bypass; with PTZ the camera moves to
        ' the preset with the same number as the timer.
        If PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102F00104030102044304030102034304030102024304030102FF410403")
        End If
        If PTZ = True Then
            Video.AxCTDx91.MovePreset(1)
        End If
    End Sub

    Private Sub LaterCam2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaterCam2.Tick
        LaterCam2.Enabled = False
        If PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102F00204030102044304030102034304030102FF430403010202410403")
        End If
        If PTZ = True Then
            Video.AxCTDx91.MovePreset(2)
        End If
    End Sub

    Private Sub LaterCam3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaterCam3.Tick
        LaterCam3.Enabled = False
        If PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102F00304030102044304030102024304030102FF430403010203410403")
        End If
        If PTZ = True Then
            Video.AxCTDx91.MovePreset(3)
        End If
    End Sub

    Private Sub LaterCam4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaterCam4.Tick
        LaterCam4.Enabled = False
        If PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102F00404030102034304030102024304030102FF430403010204410403")
        End If
        If PTZ = True Then
            Video.AxCTDx91.MovePreset(4)
        End If
    End Sub


    Private Sub FileSystemWatch_Changed() Handles FileSystemWatch.Changed
        ' The site and stabu lists are cleared before the identifiers are reloaded, because they
        ' depend on the chosen identifier.
        Stabu_Combo.Items.Clear()
        Site_Combo.Items.Clear()
        PopulateIdentifiant()
        If Identifiant_Combo.Items.Count > 0 Then
            ' Selecting index 0 raises SelectedIndexChanged only if the index actually changes, so
            ' removehireslores may not run again when it was already 0.
            Identifiant_Combo.SelectedIndex = 0
        End If
        ' An open search is re-run so its results match the reloaded files.
        If Search.Visible = True Then
            Look()
        End If
    End Sub


    Private Sub EditerLaConfToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditerLaConfToolStripMenuItem.Click
        ' Uses the external configuration editor when it is installed, and otherwise opens the
        ' same .in4 file in Notepad.
        If System.IO.File.Exists("C:\Eltavik\Diagnoze\LansatoConfMaker.exe") = True Then
            Shell("C:\Eltavik\Diagnoze\LansatoConfMaker.exe /conf" + Application.StartupPath + "\Confs\" & Identifiant_Combo.SelectedItem & ".in4", AppWinStyle.NormalFocus)
        Else
            Shell("notepad.exe " + Chr(34) + Application.StartupPath + "\Confs\" & Identifiant_Combo.SelectedItem & ".in4" & Chr(34), AppWinStyle.NormalFocus)
        End If
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Replaces every inherited class style with the single Win32 drop-shadow style
            ' (CS_DROPSHADOW).
            cp.ClassStyle = &H20000
            Return cp
        End Get
    End Property

    Private Sub MettreÀJourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MettreÀJourToolStripMenuItem.Click
        If MsgBox("Etes vous sur de vouloir quitter Welvifen pour lancer la mise à jour?", vbYesNo) = vbYes Then
            ' The order matters: disconnect first, start the updater with elevation, then close
            ' the application.
            DeConnect()
            UacStuff.RunAsAdmin(Application.StartupPath + "\WelvifenUpdater.exe", False)
            CloseWelvifen()
        End If
    End Sub

    Private Sub CheckServ()
        ' The red indicator and Disp = False mark the server as unconfirmed until the background
        ' poll finds it.
        StabGlow.BackgroundImage = My.Resources.stabred
        Disp = False
        ' DISTANT chooses between the local IP and the remote DNS name for the same section.
        If DISTANT = False Then
            ServL = OldStateR("SITE" + (Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Stabu_Combo.SelectedIndex + 1).ToString, "IpLocale", "String", Application.StartupPath + "\Confs\" + Identifiant_Combo.Text + ".in4")
        Else
            ServL = OldStateR("SITE" + (Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Stabu_Combo.SelectedIndex + 1).ToString, "DnsDistante", "String", Application.StartupPath + "\Confs\" + Identifiant_Combo.Text + ".in4")
        End If
        Port = OldStateR("SITE" + (Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Stabu_Combo.SelectedIndex + 1).ToString, "Port", "String", Application.StartupPath + "\Confs\" + Identifiant_Combo.Text + ".in4")
        Pass = OldStateR("SITE" + (Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Stabu_Combo.SelectedIndex + 1).ToString, "Pass", "String", Application.StartupPath + "\Confs\" + Identifiant_Combo.Text + ".in4")
    End Sub

    Public Sub BackGroundCheckServ_DoWork()
        ' An endless loop at the lowest priority. Each pass waits up to 2000 ms for the request,
        ' then sleeps 2000 ms, so Disp is refreshed about every 2 to 4 seconds.
        System.Threading.Thread.CurrentThread.Priority = ThreadPriority.Lowest
        Do
            Try
                ' The HTTP port is "8" plus the fourth character of Port. For example, "8080"
                ' gives ":80". A Port shorter than four characters throws, and the Catch turns
                ' that into Disp = False.
                Disp = StringDownloader("http://" + ServL + ":8" + Port.ToString.Substring(3, 1) + "/admin/peopleguest.lst", Pass, 2000)
            Catch ex As Exception
                Disp = False
            End Try
            Thread.Sleep(2000)
        Loop
    End Sub

    ''' <summary>
    ''' Returns True only when the downloaded body contains pass. A timeout or HTTP error throws to
    ''' the caller instead of returning False.
    ''' </summary>
    Function StringDownloader(ByVal url As String, ByVal pass As String, ByVal tmeout As Integer) As Boolean
        Dim req As HttpWebRequest = WebRequest.Create(New Uri(url))
        req.Timeout = tmeout
        ' A response left open keeps its connection: past two for the host, requests time out.
        Dim resp As WebResponse = req.GetResponse
        Dim str As String = (New StreamReader(resp.GetResponseStream, System.Text.Encoding.GetEncoding("utf-8"))).ReadToEnd
        resp.Close()
        StringDownloader = str.Contains(pass)
    End Function

    ''' <summary>
    ''' One handler shared by the close button and the door and shutter buttons, so pressing any of
    ''' them dismisses the search panel and the config list.
    ''' </summary>
    Private Sub CloseSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseSearch.Click, PorteL.Click, PorteR.Click, PORTEHAUT_Btn.Click, VOLETHAUT_Btn.Click
        CloseSearch.Visible = False
        Search.Visible = False
        ListConfs.Visible = False
    End Sub

    Private Sub CopierLeMotDePasseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Any failure, from reading the setting or from the clipboard, is swallowed and leaves
            ' the clipboard unchanged.
            My.Computer.Clipboard.SetText(OldStateR("SITE" + (Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Stabu_Combo.SelectedIndex + 1).ToString, "Pass", "String", Application.StartupPath + "\Confs\" + Identifiant_Combo.Text + ".in4"))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ConfigurerLeServeurSousIEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurerLeServeurSousIEToolStripMenuItem.Click
        Dim server As String = ""
        If DISTANT = True Then
            server = OldStateR("SITE" + (Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Stabu_Combo.SelectedIndex + 1).ToString, "DnsDistante", "String", Application.StartupPath + "\Confs\" + Identifiant_Combo.Text + ".in4")
        End If
        If DISTANT = False Then
            server = OldStateR("SITE" + (Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Stabu_Combo.SelectedIndex + 1).ToString, "IpLocale", "String", Application.StartupPath + "\Confs\" + Identifiant_Combo.Text + ".in4")
        End If

        ' Opens the server's admin login page in Internet Explorer, using the same "8" plus
        ' fourth-character port rule as the background poll.
        Shell("c:\program files\Internet Explorer\iexplore.exe http://" + server + ":8" + OldStateR("SITE" + (Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Stabu_Combo.SelectedIndex + 1).ToString, "Port", "Short", Application.StartupPath + "\Confs\" + Identifiant_Combo.Text + ".in4").Substring(3, 1) + "/admin/login.htm", AppWinStyle.NormalFocus)
        Try
            ' Copies the password so it can be pasted into the login page just opened.
            My.Computer.Clipboard.SetText(OldStateR("SITE" + (Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Stabu_Combo.SelectedIndex + 1).ToString, "Pass", "String", Application.StartupPath + "\Confs\" + Identifiant_Combo.Text + ".in4"))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub VérifierLeDNSDynamiqueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VérifierLeDNSDynamiqueToolStripMenuItem.Click
        VerifServDns.ShowDialog()
    End Sub


    Private Sub MettreÀJourLidentifiantToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MettreÀJourLidentifiantToolStripMenuItem.Click
        ' The form fields are filled before Show and Telech_Click, so the download starts with the
        ' current section's login and password.
        conffromnet.Telech.Visible = False
        conffromnet.login.Text = OldStateR("SITE" + (Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Stabu_Combo.SelectedIndex + 1).ToString, "LoginInstall", "String", Application.StartupPath + "\Confs\" + Identifiant_Combo.Text + ".in4")
        conffromnet.pass.Text = OldStateR("SITE" + (Site_Combo.SelectedIndex + 1).ToString + "-STABU" + (Stabu_Combo.SelectedIndex + 1).ToString, "Pass", "String", Application.StartupPath + "\Confs\" + Identifiant_Combo.Text + ".in4")
        conffromnet.Show()
        conffromnet.Telech_Click()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        RebootServ.ShowDialog()
    End Sub

    ''' <summary>
    ''' Push-to-talk: pressing the talk button starts talking and releasing it stops.
    ''' </summary>
    Private Sub talk_btn_Released(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles talk_btn.MouseUp
        Talk_Btn_MouseUp()
    End Sub

    Private Sub talk_btn_Pressed(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles talk_btn.MouseDown
        Talk_Btn_MouseDown()
    End Sub

    Private Sub Search_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Search.TextChanged
        ' Each keystroke re-runs the search.
        Look()
    End Sub

End Class
