''' <summary>
''' The video window: it hosts the CTDx9 control beside the controller, hands the control's
''' connection events and its keys on to Controleur, and keeps the layout that Controleur saves
''' into oldstate.my.
''' </summary>
Public Class Video

    ''' <summary>
    ''' Holds 1 for HiRes and 2 for LoRes. HiResLoRes_Click swaps between the two, and Controleur
    ''' pins it to 1 for the one server type that hides the toggle.
    ''' </summary>
    Public HIRESLORESVAL As Short = 1
    ''' <summary>
    ''' PlayerOn copies this flag to the toggle, so a toggle that Controleur has hidden stays hidden
    ''' when the player bar comes back.
    ''' </summary>
    Public HiResLoResVisible As Boolean = True
    Public ServeurType As String
    Public varsound As Integer
    Public RatioLock As Boolean
    Public MAGNET As Boolean
    ''' <summary>
    ''' Holds "VIDEO" only while MagnetWorks moves the controller and returns to "NONE" afterwards.
    ''' If the handler finds any other value, it leaves the controller where it is.
    ''' </summary>
    Public WHOMOVES As String = "NONE"
    Public PICMINUTEWAS As String
    ''' <summary>
    ''' Lets Playerstop act once per PlayVid. A second stop, or PlayStopped arriving after a manual
    ''' stop, skips the control calls.
    ''' </summary>
    Public ISPLAYING As Boolean
    Public LastState As String
    ''' <summary>
    ''' While maximized: the normal size and place of this window (LastLocPosWidth/Height are its
    ''' X and Y) and of the controller (LastLocPosX/Y), as CloseWelvifen saves them.
    ''' </summary>
    Public LastWidth, LastHeight, LastLocPosWidth, LastLocPosHeight, LastLocPosX, LastLocPosY As Integer

#Region "Connexion -> Controleur"
    Private Sub Connected(ByVal sender As Object, ByVal e As EventArgs) Handles AxCTDx91.ReadyInfo
        Controleur.CONNECTEDInfo()
    End Sub

    Private Sub Disconnected(ByVal sender As Object, ByVal e As EventArgs) Handles AxCTDx91.OnDisconnectedSvr
        Controleur.DISCONNECTEDInfo()
    End Sub

    Private Sub Video_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        Controleur.KeyBoardHookPress(sender, e)
    End Sub

    Private Sub Video_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Controleur.Talk_Keydown(sender, e)
    End Sub

    Private Sub Video_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        Controleur.Talk_Keyup(sender, e)
    End Sub
#End Region

#Region "Taille et Position"
    ''' <summary>
    ''' Saves the normal geometry before maximizing so NormalizeVideo can restore it. The Maximize
    ''' button is disabled while maximized, so this cannot overwrite the saved values with maximized
    ''' ones.
    ''' </summary>
    Public Sub MaximizeVideo()
        LastWidth = Width
        LastHeight = Height
        LastLocPosWidth = Location.X
        LastLocPosHeight = Location.Y
        LastLocPosX = Controleur.Location.X
        LastLocPosY = Controleur.Location.Y
        MaximizeVideoOnLoad()
    End Sub

    ''' <summary>The Last* geometry is the one read from oldstate.my.</summary>
    Public Sub MaximizeVideoOnLoad()
        WindowState = FormWindowState.Maximized
        ' A disabled Maximize marks the maximized state: Normalize_Click, NormalizeVideo and
        ' MagnetWorks all test it.
        Maximize.Enabled = False
        ' Without a window manager (Mono under Xvfb) the state alone changes nothing.
        If WindowState <> FormWindowState.Maximized Then Bounds = Screen.FromControl(Me).WorkingArea
        Normalize.BackgroundImage = My.Resources.smBtn
    End Sub

    Public Sub NormalizeVideo()
        WindowState = FormWindowState.Normal
        ' Restores the place and size that MaximizeVideo or oldstate.my recorded. On a first
        ' normalize with no recorded values, all of them are 0.
        Location = New Point(LastLocPosWidth, LastLocPosHeight)
        Size = New Size(LastWidth, LastHeight)
        Maximize.Enabled = True
        Normalize.BackgroundImage = My.Resources.videonorm_push
    End Sub

    ''' <summary>
    ''' The control fills the window above the player bar; with RatioLock it keeps 4:3, centred.
    ''' </summary>
    Public Sub AdjustVideo()
        Dim w As Integer = ClientSize.Width
        ' The player bar's height is subtracted only while it is shown, so PlayerOn and PlayerOff
        ' both call this method again.
        Dim h As Integer = ClientSize.Height - If(Player.Visible, Player.Height, 0)
        If RatioLock Then
            ' Whichever side is too long is cut, using integer division. For example, with
            ' 1000x600, 3000 > 2400, so w becomes 600*4\3 = 800 and the control starts at x
            ' (1000-800)\2 = 100. With 800x700, h becomes 800*3\4 = 600.
            If w * 3 > h * 4 Then w = h * 4 \ 3 Else h = w * 3 \ 4
        End If
        AxCTDx91.Bounds = New Rectangle((ClientSize.Width - w) \ 2, 0, w, h)
        ' The logo and target are centred on the control, not on the window. ConnectedState sits
        ' 10 px under the logo.
        eltaviklogo.Location = New Point(AxCTDx91.Left + (w - eltaviklogo.Width) \ 2, (h - eltaviklogo.Height) \ 2)
        ConnectedState.Location = New Point(AxCTDx91.Left + (w - ConnectedState.Width) \ 2, eltaviklogo.Bottom + 10)
        Targettop.Location = New Point(AxCTDx91.Left + (w - Targettop.Width) \ 2, (h - Targettop.Height) \ 2)
        ' Keeps the toggle 4 px inside the control's top-right corner, so it follows the 4:3
        ' shrink.
        HiResLoRes.Location = New Point(AxCTDx91.Right - HiResLoRes.Width - 4, 4)
    End Sub

    Private Sub Video_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        AdjustVideo()
    End Sub

    ''' <summary>With the magnet on, the controller follows this window, as it is followed.</summary>
    Private Sub MagnetWorks(ByVal sender As Object, ByVal e As EventArgs) Handles Me.LocationChanged
        ' The magnet works only in the normal state. A maximized window or a minimized one never
        ' drags the controller.
        If MAGNET = True And WindowState = FormWindowState.Normal And Maximize.Enabled Then
            If WHOMOVES = "NONE" Or WHOMOVES = "VIDEO" Then
                WHOMOVES = "VIDEO"
                ' The controller is placed 3 px past this window's client width, level with its
                ' top.
                Controleur.Location = New Point(Location.X + ClientSize.Width + 3, Location.Y)
                WHOMOVES = "NONE"
            End If
        End If
    End Sub

    Private Sub Maximize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Maximize.Click
        MaximizeVideo()
    End Sub

    Private Sub Normalize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Normalize.Click
        If Maximize.Enabled = False Then NormalizeVideo()
    End Sub

    Private Sub LockBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LockBtn.Click
        RatioLock = Not RatioLock
        If RatioLock Then LockBtn.BackgroundImage = My.Resources._43lock Else LockBtn.BackgroundImage = My.Resources._43unlock
        AdjustVideo()
    End Sub

    Public Sub TargetOn()
        Targettop.Visible = True
    End Sub

    Public Sub TargetOff()
        Targettop.Visible = False
    End Sub

    Public Sub PlayerOn()
        Player.Visible = True
        HiResLoRes.Visible = HiResLoResVisible
        AdjustVideo()
    End Sub

    Public Sub PlayerOff()
        Player.Visible = False
        HiResLoRes.Visible = False
        AdjustVideo()
    End Sub
#End Region

#Region "Son + Canal"
    Private Sub Mute_Btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mute_Btn.Click
        ' A mute state of 0 counts as sound on here, and -1 is what this code sets to mute.
        If AxCTDx91.GetSoundMute = 0 Then
            AxCTDx91.SetSoundMute(-1)
            MuteImg.Visible = True
            Mute_Btn.BackgroundImage = My.Resources.Mute_Btn_OFF
        Else
            AxCTDx91.SetSoundMute(0)
            MuteImg.Visible = False
            Mute_Btn.BackgroundImage = My.Resources.Mute_Btn_ON
        End If
    End Sub

    ''' <summary>The speaker volume is the thumb's offset, 1 to 100, as the microphone's.</summary>
    Private Sub fond_move(ByVal sender As Object, ByVal e As MouseEventArgs) Handles fond.MouseMove, fond.MouseDown
        ' Only X from 1 to 100 is taken, so the volume never reaches 0. The thumb moves by the
        ' same offset.
        If e.Button = Windows.Forms.MouseButtons.Left And e.X > 0 And e.X < 101 Then
            track.Location = New Point(fond.Location.X + e.X, fond.Location.Y)
            AxCTDx91.SetSoundVolume(e.X)
        End If
    End Sub

    ''' <summary>Switches HiRes/LoRes and reconnects on the other channel, as the D key does.</summary>
    Private Sub HiResLoRes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HiResLoRes.Click
        If HIRESLORESVAL = 1 Then
            HIRESLORESVAL = 2
            HiResLoRes.BackgroundImage = My.Resources.lores
        Else
            HIRESLORESVAL = 1
            HiResLoRes.BackgroundImage = My.Resources.hires
        End If
        ' Only in status 7 does the switch disconnect and reconnect. In any other status, only the
        ' value and the image change.
        If AxCTDx91.GetCurStatus = 7 Then
            Controleur.LDUsed = True
            AxCTDx91.DisConnectSvr()
            Controleur.Connect()
            Controleur.CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.connect
        End If
    End Sub
#End Region

#Region "Lecture"
    Public Sub PlayVid(ByVal Fichier As String)
        ISPLAYING = True
        eltaviklogo.Visible = False
        ConnectedState.Visible = False
        ' Opens the file, then plays it. Playerstop undoes this in reverse order, StopFile before
        ' EndPlayFile.
        AxCTDx91.StartPlayFile(Fichier, "", 0)
        AxCTDx91.PlayFile(1)
    End Sub

    Public Sub Playerstop()
        If ISPLAYING = True Then
            ISPLAYING = False
            AxCTDx91.StopFile()
            AxCTDx91.EndPlayFile()
        End If
    End Sub

    Private Sub Played(ByVal sender As Object, ByVal e As EventArgs) Handles AxCTDx91.PlayStopped
        ' When the file ends by itself, this stops it through Playerstop. The logo comes back even
        ' when a manual stop already ran.
        Playerstop()
        eltaviklogo.Visible = True
    End Sub
#End Region

End Class
