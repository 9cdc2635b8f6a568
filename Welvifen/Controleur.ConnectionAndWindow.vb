' Runs the controller window's session life cycle, alongside a separate Video form that holds the
' ActiveX player. LoadMeAuto restores the previous session and starts the update check and the
' server-check thread. CloseWelvifen writes window, player and session state back to oldstate.my
' and to the profile before ending the process. The player's status drives three paths:
' ProgressBarInfo polls it on a timer, DISCONNECTEDInfo and CONNECTEDInfo react to drops and
' connects, and the connect button reads it to choose between Connect and DeConnect. SeqUsed,
' LDUsed, DECOWANTED, CONNECTED and CAMINITIATED are shared between these methods, so the order in
' which they are set matters.
Imports System.IO, System.Xml, System.Threading, System.Security.Permissions, System.Security.AccessControl

Partial Public Class Controleur
    Inherits System.Windows.Forms.Form


#Region "Chargements Auto --> BlaBla"

#Region "LoadMeAuto **Auto Connect**"
    ''' <summary>
    ''' Restores the last session: if the profile named by the "AutoConnectIdent" key in oldstate.my
    ''' exists, it reloads the channel, site, stabu and camera from that profile and connects. The
    ''' update check and the server-check thread start whether or not a profile was found.
    ''' </summary>
    Public Function LoadMeAuto()

#Region "Si Auto-connect -> Confs+Connect"
        ' The profile path is built from the stored identifier, so a missing key or a deleted
        ' profile skips the whole restore. The update check and the thread below still run.
        If File.Exists(Application.StartupPath & "\Confs\" & OldStateR("FORMS", "AutoConnectIdent", "String", Application.StartupPath & "\oldstate.my") & ".in4") Then
            Identifiant_Combo.SelectedItem = OldStateR("FORMS", "AutoConnectIdent", "String", Application.StartupPath & "\oldstate.my")
            Call removehireslores()
            Stabu_Combo.Enabled = False
            Site_Combo.Enabled = False
            Identifiant_Combo.Enabled = False
            ' The reconnect uses the mode and channel saved at the last close, not the profile
            ' defaults. CloseWelvifen writes both under FORMS.
            DISTANT = CBool(OldStateR("FORMS", "Distant", "Boolean", Application.StartupPath & "\oldstate.my"))
            If DISTANT = False Then LOCALDISTANT_Btn.BackgroundImage = My.Resources.local
            If DISTANT = True Then LOCALDISTANT_Btn.BackgroundImage = My.Resources.distant
            Video.HIRESLORESVAL = CShort(OldStateR("FORMS", "Canal", "Short", Application.StartupPath & "\oldstate.my"))
            If Video.HIRESLORESVAL = 2 Then Video.HiResLoRes.BackgroundImage = My.Resources.lores
            If Video.HIRESLORESVAL = 1 Then Video.HiResLoRes.BackgroundImage = My.Resources.hires
            Site_Combo.SelectedIndex = OldStateR("BOXCOMPORTEMENT", "BoxDefaultSite", "Integer", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") - 1
            Stabu_Combo.SelectedIndex = OldStateR("BOXCOMPORTEMENT", "BoxDefaultStabu", "Integer", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") - 1
            CAMINITIATED = CByte(OldStateR("BOXCOMPORTEMENT", "BoxDefaultCam", "Byte", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4"))
            LS = CInt(OldStateR("OPTIONS", "LeverSoleil", "Integer", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4"))
            CS = CInt(OldStateR("OPTIONS", "CoucherSoleil", "Integer", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4"))
            Dim SERV As String = Site_Combo.SelectedIndex + 1
            Dim STAB As String = Stabu_Combo.SelectedIndex + 1
            PTZ = CBool(OldStateR("SITE" & SERV & "-STABU" & STAB, "PlaMobil", "Boolean", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4"))
            ' Clearing DECOWANTED lets DISCONNECTEDInfo reconnect by itself if this session drops
            ' later.
            DECOWANTED = False
            Dim User As String = OldStateR("SITE" & SERV & "-STABU" & STAB, "Login", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4")
            Dim Pass As String = OldStateR("SITE" & SERV & "-STABU" & STAB, "Pass", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4")
            Dim DnsDistante As String
            ' DISTANT picks the host key: DnsDistante for remote, IpLocale for local. The same
            ' Port key serves both.
            If DISTANT = True Then
                DnsDistante = OldStateR("SITE" & SERV & "-STABU" & STAB, "DnsDistante", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4")
            End If
            If DISTANT = False Then
                DnsDistante = OldStateR("SITE" & SERV & "-STABU" & STAB, "IpLocale", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4")
            End If

            Dim Port As Short = CShort(OldStateR("SITE" & SERV & "-STABU" & STAB, "Port", "Short", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4"))
            CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.deconnect
            ' This parses as (ServType = "CTSV-MP4-4DD") = False. Any other server type connects
            ' with the channel number as the video index. That type instead maps channel and
            ' camera to a combined index.
            If OldStateR("SITE" & SERV & "-STABU" & STAB, "ServType", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") = "CTSV-MP4-4DD" = False Then
                Dim VID As Integer
                VID = Video.HIRESLORESVAL
                Video.AxCTDx91.ConnectSvr(User, Pass, "", DnsDistante, Port, 1, VID, 1)
                Identifiant_Combo.Enabled = False
                Site_Combo.Enabled = False
                Stabu_Combo.Enabled = False
                LDUsed = False
                AUTOCONNECTING = False
            Else
                Dim ci As Integer
                ' For the named server type, hires uses camera numbers 1 to 4 and lores uses 5 to
                ' 8. Camera 0 means the first camera. Lores with CAMINITIATED = 3 gives ci = 3 + 4
                ' = 7. A channel other than 1 or 2 leaves ci at 0.
                If Video.HIRESLORESVAL = 1 Then
                    If CAMINITIATED = 0 Then
                        ci = 1
                    Else
                        ci = CAMINITIATED
                    End If
                ElseIf Video.HIRESLORESVAL = 2 Then
                    If CAMINITIATED = 0 Then
                        ci = 5
                    Else
                        ci = CAMINITIATED + 4
                    End If
                End If
                Dim VID As Integer
                VID = Video.HIRESLORESVAL
                Identifiant_Combo.Enabled = False
                Site_Combo.Enabled = False
                Stabu_Combo.Enabled = False
                LDUsed = False
                ' Camera 1 pushes "FF" and cameras 2 to 4 push their two-digit number. Camera 0
                ' leaves CAMPUSHED unchanged.
                If CAMINITIATED = 1 Then CAMPUSHED = "FF"
                If CAMINITIATED = 2 Then CAMPUSHED = "02"
                If CAMINITIATED = 3 Then CAMPUSHED = "03"
                If CAMINITIATED = 4 Then CAMPUSHED = "04"
                ' AdjustVideo runs before ConnectSvr, so the Video form is laid out before the
                ' stream arrives.
                Video.AdjustVideo()
                Video.AxCTDx91.ConnectSvr(User, Pass, "", DnsDistante, Port, 1, ci, 1)
            End If
        End If
#End Region

#Region "Recup Infos PKG -> Threads"
        ' EVENTUELLE MISE A JOUR DE MANIERE SILENCIEUSE, ET TELECHARGEMENT D'UN SEUL CLICK
        Try
            ' The update check runs only on Sunday afternoons and only when the update host
            ' answers a ping. DownloadStringAsync returns at once, and any exception here,
            ' including a failed ping, is ignored.
            If Date.Now.DayOfWeek = DayOfWeek.Sunday And TimeOfDay.Hour > 12 Then
                If My.Computer.Network.Ping("vendor.example") = True Then
                    GetVersion.DownloadStringAsync(New Uri("http://support.vendor.example/upd/welvifen"))
                End If
            End If
        Catch ex As Exception
        End Try
        ' CheckServ runs once on the UI thread, then the worker repeats the check. IsBackground
        ' lets the process exit without waiting for that thread.
        Call CheckServ()
        trd = New System.Threading.Thread(AddressOf BackGroundCheckServ_DoWork)
        trd.IsBackground = True
        trd.Start()

#End Region

        ' Returns 0 whether or not a profile was restored.
        Return (0)
    End Function
#End Region

#Region "Check Msg = Click + MouseOver"

#End Region

#End Region

#Region "Setup Identifiants"
    ''' <summary>
    ''' Rebuilds the identifier list from every top-level file in Confs, so every profile file
    ''' becomes an entry.
    ''' </summary>
    Public Function PopulateIdentifiant()
        Identifiant_Combo.Items.Clear()
        For Each tmp As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Confs", FileIO.SearchOption.SearchTopLevelOnly)
            tmp = My.Computer.FileSystem.GetName(tmp)
            ' Only the last extension is stripped, so "site.a.in4" lists as "site.a". A file name
            ' with no dot gives IndexDeb = -1, and Substring then throws.
            Dim IndexDeb As Integer = tmp.LastIndexOf(".")
            Identifiant_Combo.Items.Add(tmp.Substring(0, IndexDeb))
        Next
        Return (0)
    End Function
#End Region

#Region "Close-Min-Conn-Dconn.etc"

    ''' <summary>
    ''' With MAGNET on, the Video form follows the controller. It is placed so that its client width
    ''' plus 3 pixels ends at the controller's left edge, top-aligned. A controller at X = 800 with
    ''' a 640-wide client puts Video at X = 157.
    ''' </summary>
    Private Sub MagnetWorks(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        If Video.MAGNET = True Then
            ' WHOMOVES marks the controller as the source while Video is moved. Any code that
            ' checks the flag during that move sees "CONTROLEUR", and the flag goes back to "NONE"
            ' afterwards. A move already marked with another source is not followed.
            If Video.WHOMOVES = "NONE" Or Video.WHOMOVES = "CONTROLEUR" Then
                Video.WHOMOVES = "CONTROLEUR"
                Video.Location = New Point(Me.Location.X - Video.ClientSize.Width - 3, Me.Location.Y)
                Video.WHOMOVES = "NONE"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every resize, including restoring from minimized. It shows Video and briefly focuses
    ''' it to bring it forward, then returns focus to the controller.
    ''' </summary>
    Private Sub OnMeShow(ByVal eventSender As [Object], ByVal e As EventArgs) Handles Me.Resize
        Video.Show()
        Video.Focus()
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Setting WindowState raises Resize, and that handler shows Video again. Hide must therefore
    ''' come after the state change.
    ''' </summary>
    Public Function MinimizeVideo()
        Me.WindowState = FormWindowState.Minimized
        Video.Hide()
        Return (0)
    End Function

    ''' <summary>
    ''' The close is cancelled so nothing tears down before the state is saved. CloseWelvifen then
    ''' ends the process itself.
    ''' </summary>
    Private Sub F_Main_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        e.Cancel = True
        ' Application.Exit in CloseWelvifen raises this event again: under Mono, a second
        ' CloseWelvifen from there hangs in End.
        If QUITTING Then Exit Sub
        DeConnect()
        CloseWelvifen()
    End Sub

    ''' <summary>
    ''' Set at the start of CloseWelvifen, so the Closing event that Application.Exit raises again
    ''' returns early.
    ''' </summary>
    Dim QUITTING As Boolean

    Public Function CloseWelvifen()
        QUITTING = True
        ' The sequence timer and the player are stopped first, so neither acts while state is
        ' being saved.
        Sequence_Timer.Enabled = False
        Video.Playerstop()

#Region "Si dernier = Lire Infos Video + Controleur"
        ' This parses as (Text = "") = False. Nothing is saved unless an identifier is selected,
        ' so an empty selection keeps the previous oldstate.my values.
        If Identifiant_Combo.Text = "" = False Then
            ' A disabled Maximize button is saved as "MAX". In that case the geometry comes from
            ' Video's Last* values rather than its current maximized size and position.
            If Video.Maximize.Enabled = False Then
                OldStateW("FORMS", "LastState", "MAX")
                OldStateW("FORMS", "LastWidth", Video.LastWidth)
                OldStateW("FORMS", "LastHeight", Video.LastHeight)
                OldStateW("FORMS", "LastLocPosHeight", Video.LastLocPosHeight)
                OldStateW("FORMS", "LastLocPosWidth", Video.LastLocPosWidth)
                OldStateW("FORMS", "LastLocPosY", Video.LastLocPosY)
                OldStateW("FORMS", "LastLocPosX", Video.LastLocPosX)
            Else
                OldStateW("FORMS", "LastState", "NORM")
                OldStateW("FORMS", "LastWidth", Video.Width)
                OldStateW("FORMS", "LastHeight", Video.Height)
                ' In the normal state, the LastLocPosHeight and LastLocPosWidth keys hold Video's
                ' Y and X. LastLocPosY and LastLocPosX hold the controller's position.
                OldStateW("FORMS", "LastLocPosHeight", Video.Location.Y)
                OldStateW("FORMS", "LastLocPosWidth", Video.Location.X)
                OldStateW("FORMS", "LastLocPosY", Me.Location.Y)
                OldStateW("FORMS", "LastLocPosX", Me.Location.X)
            End If
            ' Volume is saved as the slider's offset from its track background. A slider at X =
            ' 150 over a background at X = 100 stores 50.
            OldStateW("FORMS", "HPVolume", Video.track.Location.X - Video.fond.Location.X)
            OldStateW("FORMS", "MAGNET", Video.MAGNET)
            OldStateW("FORMS", "Target", Video.Targettop.Visible)
            OldStateW("FORMS", "Player", Video.PLAYER.Visible)
            OldStateW("FORMS", "RatioLock", Video.RatioLock)
            OldStateW("FORMS", "SmBgState", SmBgState.ToString)
            OldStateW("FORMS", "LumiereAuto", LumiereautoCheck.Checked)
            OldStateW("FORMS", "PorteHaut", PORTEHAUT_Btn.Visible)
            OldStateW("FORMS", "PorteBas", PORTEBAS_Btn.Visible)
            If Identifiant_Combo.Text = "" = False Then OldStateW("FORMS", "Identifiant", Identifiant_Combo.Text) Else OldStateW("FORMS", "Identifiant", "AHA")
            OldStateW("FORMS", "Distant", DISTANT)
            OldStateW("FORMS", "Canal", Video.HIRESLORESVAL)
            OldStateW("FORMS", "AutoConnect", AUTOCONNECT.Checked)
            OldStateW("FORMS", "Site", Site_Combo.SelectedIndex)
            OldStateW("FORMS", "Stabu", Stabu_Combo.SelectedIndex)
            ' The section name is rebuilt from the 1-based indexes, so indexes 0 and 0 write to
            ' "SITE1-STABU1". The mode is stored as the words "Distant" or "Local", beside the
            ' channel.
            If DISTANT = True Then SaveAutoConnect("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "EacLocalDistant", "Distant")
            If DISTANT = False Then SaveAutoConnect("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "EacLocalDistant", "Local")
            SaveAutoConnect("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "Canal", Video.HIRESLORESVAL)
        End If
#End Region

        '  ON EFFACE LES FICHIERS CREES POUR PORTABLE
        If virtualized = True Then
            ' For a portable run, the profile folder and oldstate.my are deleted after they were
            ' just written, so nothing is left on the machine.
            Directory.Delete(Application.StartupPath & "\Confs", True)
            File.Delete(Application.StartupPath & "\oldstate.my")
        End If
        Application.Exit()
        End ' -> CLOSING XX

        Return (0)
    End Function
#End Region

#Region "Disconnect/Connect Infos/Click"
    ''' <summary>
    ''' Handles a dropped or ended connection. It turns the connect button back to "connect" and
    ''' hides the sequence button.
    ''' </summary>
    Public Sub DISCONNECTEDInfo()
        LDHelpTimer.Enabled = False
        CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.connect
        chen_btn.Visible = False
        chen_btn.BackgroundImage = My.Resources.chen_off
        ' This assigns the comparison. SeqUsed records whether the sequence timer was running
        ' before it is stopped, and CONNECTEDInfo restores the timer from that value.
        SeqUsed = Sequence_Timer.Enabled = True
        Sequence_Timer.Enabled = False
        ' With LDUsed set, the relays, CONNECTED and the logo overlay are left alone and no
        ' reconnect is attempted. CONNECTEDInfo clears LDUsed on the next connect.
        If LDUsed = False Then
            ' SIGNAUX RELAIS ROUGES
            R1_Btn.BackgroundImage = My.Resources.r1_off_norm
            R2_Btn.BackgroundImage = My.Resources.r2_off_norm

            ' LOGIQUE CONNECT / DECONNECT
            CONNECTED = False
            ' PICMINUTEWAS is cleared on every drop that takes this path.
            Video.PICMINUTEWAS = ""
            If Video.ISPLAYING = False Then
                Video.eltaviklogo.Visible = True
                Video.ConnectedState.Visible = True
            End If
            ' A drop reconnects unless the user asked to disconnect. Each further failure comes
            ' back here and retries.
            If DECOWANTED = False Then Connect()
        End If
    End Sub

    ''' <summary>
    ''' Handles a successful connect. It restores the sequence timer to its state before the drop
    ''' and swaps the button image to "disconnect".
    ''' </summary>
    Public Sub CONNECTEDInfo()
        LDHelpTimer.Enabled = False
        chen_btn.Visible = True
        Sequence_Timer.Enabled = SeqUsed
        If SeqUsed = True Then chen_btn.BackgroundImage = My.Resources.chen_on
        CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.deconnect
        ' After an LDUsed reconnect, only the flags and the overlay are updated. Relays,
        ' microphone, colours and camera keep their current values.
        If LDUsed = True Then
            LDUsed = False
            CONNECTED = True
            Video.eltaviklogo.Visible = False
            Video.ConnectedState.Visible = False
        Else
            CONNECTED = True
            Video.eltaviklogo.Visible = False
            Video.ConnectedState.Visible = False

            ' SIGNAUX RELAIS
            Dim SERV As String = Site_Combo.SelectedIndex + 1
            ' The relay modes are read from the profile section of the current site and stabu,
            ' using the same 1-based numbering as LoadMeAuto.
            Dim STAB As String = Stabu_Combo.SelectedIndex + 1

            Relais1Mode = OldStateR("SITE" & SERV & "-STABU" & STAB, "Relais1Mode", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4")
            Relais2Mode = OldStateR("SITE" & SERV & "-STABU" & STAB, "Relais2Mode", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4")

            ' "Poussoir" and "Relais" show the plain off image and "Cornactiv" shows its own
            ' image. Any other mode leaves the button image unchanged.
            If Relais1Mode = "Poussoir" Or Relais1Mode = "Relais" Then R1_Btn.BackgroundImage = My.Resources.r1_off_norm
            If Relais1Mode = "Cornactiv" Then R1_Btn.BackgroundImage = My.Resources.cornchrono_norm
            If Relais2Mode = "Poussoir" Or Relais2Mode = "Relais" Then R2_Btn.BackgroundImage = My.Resources.r2_off_norm
            If Relais2Mode = "Cornactiv" Then R2_Btn.BackgroundImage = My.Resources.cornopen_norm
            ' Both relay flags are cleared, and the "RF1" and "RF2" commands are sent, so local
            ' state and the device start from the same point.
            RELAIS1 = False : RELAIS2 = False
            Video.AxCTDx91.PTZRControl("RF1") : Video.AxCTDx91.PTZRControl("RF2")
            ' If SetMicVolume throws, the slider move is skipped with it and the error is ignored.
            Try
                Video.AxCTDx91.SetMicVolume(1)
                track.Location = New System.Drawing.Point(fond.Location.X + 1, track.Location.Y)
            Catch ex As Exception
            End Try

            ' LUMINOSITE COUL..?
            Video.AxCTDx91.AdjustColor("BR", BR)
            ' The stored brightness, hue, colour and contrast values are reapplied on every full
            ' connect.
            Video.AxCTDx91.AdjustColor("HU", HU)
            Video.AxCTDx91.AdjustColor("CL", CL)
            Video.AxCTDx91.AdjustColor("CN", CN)


            ' Reselects the camera chosen at start-up. CAMINITIATED = 0 or any value above 4
            ' selects none.
            If CAMINITIATED = 1 Then cam1()
            If CAMINITIATED = 2 Then cam2()
            If CAMINITIATED = 3 Then cam3()
            If CAMINITIATED = 4 Then cam4()

        End If
    End Sub
#End Region

#Region "Timer = Statut Connect/Disconnect"
    ''' <summary>
    ''' Runs on every timer tick. Player status 0 to 6 sets both the overlay text and the progress
    ''' image. Status 7 changes only the image and keeps the "Affichage" text, and values outside 0
    ''' to 7 change nothing.
    ''' </summary>
    Private Sub ProgressBarInfo(ByVal eventSender As Object, ByVal e As EventArgs) Handles ProgressbarTimer.Tick

        Dim state As Integer = Video.AxCTDx91.GetCurStatus

        If state = 0 Then
            Video.ConnectedState.Text = ""
            Progress.Image = My.Resources.progress_0
        ElseIf state = 1 Then
            Video.ConnectedState.Text = "Tentative de Connection..."
            Progress.Image = My.Resources.progress_1
        ElseIf state = 2 Then
            Video.ConnectedState.Text = "Localisation Du Serveur..."
            Progress.Image = My.Resources.progress_2
        ElseIf state = 3 Then
            Video.ConnectedState.Text = "Authentification..."
            Progress.Image = My.Resources.progress_3
        ElseIf state = 4 Then
            Video.ConnectedState.Text = "Authentification OK..."
            Progress.Image = My.Resources.progress_4
        ElseIf state = 5 Then
            Video.ConnectedState.Text = "Droits OK..."
            Progress.Image = My.Resources.progress_5
        ElseIf state = 6 Then
            Video.ConnectedState.Text = "Affichage de la Video..."
            Progress.Image = My.Resources.progress_6
        ElseIf state = 7 Then
            Progress.Image = My.Resources.progress_7
        End If

        ' Keyboard control is active only while the controller or Video is in the foreground, and
        ' then it follows CA.
        Dim hwnd As IntPtr = GetForegroundWindow()
        If Video.Handle = hwnd Or Me.Handle = hwnd Then
            KeybTimer.Enabled = CA
        Else
            KeybTimer.Enabled = False
        End If

        myJoy.dwSize = 64
        myJoy.dwFlags = &HFFFFFFFF

        ' And evaluates both sides, so the joystick is polled on every tick. joyGetPosEx returns 0
        ' when the joystick answers. If it fails or the option is unchecked, JoyTimer keeps its
        ' previous state instead of being switched off.
        If joyGetPosEx(JOYSTICKID1, myJoy) = 0 And config.ManetteActive.Checked = True Then JoyTimer.Enabled = MA

        ' Disp is read on every tick and sets the green or red indicator.
        If Disp = True Then StabGlow.BackgroundImage = My.Resources.stabgreen Else StabGlow.BackgroundImage = My.Resources.stabred
    End Sub
#End Region

#Region "BallsUp/Down_Clicks/Mouse etc.."

    ''' <summary>
    ''' Follows the same sequence as closing the window: disconnect first, then save and exit.
    ''' </summary>
    Private Sub EXIT_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EXIT_Btn.Click
        DeConnect()
        CloseWelvifen()
    End Sub

    Private Sub EXIT_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EXIT_Btn.MouseDown
        EXIT_Btn.BackgroundImage = My.Resources.fermer_push
    End Sub

    Private Sub EXIT_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EXIT_Btn.MouseUp
        EXIT_Btn.BackgroundImage = My.Resources.fermer
    End Sub

    Private Sub HELP_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HELP_Btn.Click
        ' The help menu opens just inside the controller's top-left corner.
        Aide.Show(Me.Location.X + 5, Me.Location.Y + 10)
    End Sub

    Private Sub HELP_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HELP_Btn.MouseDown
        HELP_Btn.BackgroundImage = My.Resources.help_push
    End Sub

    Private Sub HELP_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HELP_Btn.MouseUp
        HELP_Btn.BackgroundImage = My.Resources.help
    End Sub

    Private Sub CONNECTDECONNECT_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CONNECTDECONNECT_Btn.Click
        ' Mono gives the right button's release to this button, not to the menu its press opened.
        If TypeOf e Is MouseEventArgs AndAlso CType(e, MouseEventArgs).Button = MouseButtons.Right Then Exit Sub
        ' Any status above 0 is treated as connected or connecting and disconnects. Status 0
        ' starts a connection.
        If Video.AxCTDx91.GetCurStatus > 0 Then
            ' After a manual disconnect the sequence timer is stopped. The sequence image is
            ' dimmed only if a sequence was running when the last drop was recorded.
            DeConnect()
            Sequence_Timer.Enabled = False
            If SeqUsed = True Then chen_btn.BackgroundImage = My.Resources.chen_off
        Else
            Connect()
        End If
    End Sub

    ''' <summary>
    ''' A left press shows the pushed image for the action that a click would take. A right press
    ''' opens the soft-disconnect menu 130 pixels left of the controller.
    ''' </summary>
    Private Sub CONNECTDECONNECT_Btn_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CONNECTDECONNECT_Btn.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            If Video.AxCTDx91.GetCurStatus < 1 Then
                CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.connect_push
            Else
                CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.deconnect_push
            End If
        ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
            DeconnectSoft.Show(Me.Location.X + -130, Me.Location.Y + 5)
        End If
    End Sub

    ''' <summary>
    ''' On release, the image is set again from the live status, so it matches the action the next
    ''' click will take.
    ''' </summary>
    Private Sub CONNECTDECONNECT_Btn_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CONNECTDECONNECT_Btn.MouseUp
        If Video.AxCTDx91.GetCurStatus < 1 Then
            CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.connect
        Else
            CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.deconnect
        End If
    End Sub

    Private Sub REDUCE_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REDUCE_Btn.Click
        MinimizeVideo()
    End Sub

    Private Sub REDUCE_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles REDUCE_Btn.MouseDown
        REDUCE_Btn.BackgroundImage = My.Resources.reduce_push
    End Sub

    Private Sub REDUCE_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles REDUCE_Btn.MouseUp
        REDUCE_Btn.BackgroundImage = My.Resources.reduce
    End Sub

    ''' <summary>
    ''' Shows the door controls. If the sound fails to play, the error is ignored so the controls
    ''' still appear.
    ''' </summary>
    Private Sub VOLETHAUT_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VOLETHAUT_Btn.Click
        PORTEHAUT_Btn.Visible = True
        PorteL.Visible = True
        PorteR.Visible = True
        Try
            My.Computer.Audio.Play(My.Resources.whip1, AudioPlayMode.Background)
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
