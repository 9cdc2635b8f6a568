' Turns joystick, keyboard, mouse and menu input on the controller window into camera, audio and
' layout actions, most of them sent through Video.AxCTDx91. Joy_Tick reads the joystick state in
' myJoy on each JoyTimer tick. Stick deflections switch the direction and zoom timers on or off,
' hat and button presses run one-shot commands, and two extra axes step the sound and microphone
' sliders. Two self-disabling timers limit repetition: JoyAntiDiag blocks stick moves just after
' an axis is released, and JoyBtns blocks hat and button actions until its tick clears it. Camera
' commands are sent as a serial string built around CAMPUSHED when PTZ is False, or as a
' PTZRControl code when PTZ is True, and are skipped while CAMPUSHED is empty.
Imports System.IO
Partial Public Class Controleur
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each axis counts as deflected below 15000 or above 50000, and anything in between is a dead
    ''' zone. For example, dwXpos = 8000 with JoyAntiDiag off enables GaucheTimer. When the stick
    ''' comes back to a middle value such as 32000, the Else branch stops both horizontal timers.
    ''' </summary>
    Private Sub Joy_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles JoyTimer.Tick

        'Mouvements motorises

        If myJoy.dwXpos > -1 And myJoy.dwXpos < 15000 And JoyAntiDiag.Enabled = False Then 'GAUCHE
            GaucheTimer.Enabled = True
            ISJOYX = True
        ElseIf myJoy.dwXpos > 50000 And myJoy.dwXpos < 65536 And JoyAntiDiag.Enabled = False Then 'DROITE
            DroiteTimer.Enabled = True
            ISJOYX = True
        Else
            ' ISJOYX makes the stop and the JoyAntiDiag start happen once per release, not on
            ' every tick while the stick rests in the dead zone.
            If ISJOYX Then
                GaucheTimer.Enabled = False
                DroiteTimer.Enabled = False
                ISJOYX = False
                ' While JoyAntiDiag is enabled, every X and Y test fails. So a stick passing
                ' through a corner as it is released does not start the neighbouring direction.
                JoyAntiDiag.Enabled = True
            End If
        End If

        ' The Y axis follows the same rules as X. Both axes share JoyAntiDiag, so releasing either
        ' one briefly blocks movement on both.
        If myJoy.dwYpos > -1 And myJoy.dwYpos < 15000 And JoyAntiDiag.Enabled = False Then 'HAUT
            HautTimer.Enabled = True
            ISJOYY = True
        ElseIf myJoy.dwYpos > 50000 And myJoy.dwYpos < 65536 And JoyAntiDiag.Enabled = False Then 'BAS
            BasTimer.Enabled = True
            ISJOYY = True
        Else
            If ISJOYY Then
                HautTimer.Enabled = False
                BasTimer.Enabled = False
                ISJOYY = False
                JoyAntiDiag.Enabled = True
            End If
        End If

        'PRESET
        If myJoy.dwPOV = 27000 And JoyBtns.Enabled = False Then 'OUEST
            ' Hat positions must match exactly, so any other hat value sends nothing. Enabling
            ' JoyBtns after a command stops the same command from repeating on every tick while
            ' the hat is held.
            If CAMPUSHED <> "" And PTZ = False Then Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "440403")
            If CAMPUSHED <> "" And PTZ = True Then Video.AxCTDx91.PTZRControl("ZO")
            JoyBtns.Enabled = True

        ElseIf myJoy.dwPOV = 9000 And JoyBtns.Enabled = False Then 'EST
            If CAMPUSHED <> "" And PTZ = False Then Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "420403")
            If CAMPUSHED <> "" And PTZ = True Then Video.AxCTDx91.PTZRControl("ZI")
            JoyBtns.Enabled = True

        ElseIf myJoy.dwPOV = 18000 And JoyBtns.Enabled = False Then 'NORD
            If CAMPUSHED <> "" And PTZ = False Then Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "450403")
            If CAMPUSHED <> "" And PTZ = True Then Video.AxCTDx91.PTZRControl("AT")
            JoyBtns.Enabled = True
        End If

        ' The zoom axis uses tighter thresholds, so only near-full travel zooms. Unlike X and Y,
        ' it ignores JoyAntiDiag and does not start it on release.
        If myJoy.dwZpos < 512 Then
            ZoomPlusTimer.Enabled = True
            ISJOYZ = True
        ElseIf myJoy.dwZpos > 64900 Then
            ZoomMoinsTimer.Enabled = True
            ISJOYZ = True
        Else
            If ISJOYZ Then
                ZoomPlusTimer.Enabled = False
                ZoomMoinsTimer.Enabled = False
                ISJOYZ = False
            End If
        End If

        'Caméras  
        If myJoy.dwButtons = 4 Then 'CAM X
            ' dwButtons is compared as a whole value, so a button only acts when it is pressed
            ' alone. For example, A and X together give 5, which matches no branch.
            JoyButtons("X")
        ElseIf myJoy.dwButtons = 8 Then 'CAM Y
            JoyButtons("Y")
        ElseIf myJoy.dwButtons = 1 Then 'CAM A
            JoyButtons("A")
        ElseIf myJoy.dwButtons = 2 Then 'CAM B 
            JoyButtons("B")
        ElseIf myJoy.dwButtons = 16 Then 'SITE 
            JoyButtons("Site")
        ElseIf myJoy.dwButtons = 32 Then 'STABU
            JoyButtons("Stabu")
        ElseIf myJoy.dwButtons = 64 Then 'ECLAIRAGE
            JoyButtons("Eclairage")
        ElseIf myJoy.dwButtons = 256 Then 'AUTO
            JoyButtons("Auto")
        ElseIf myJoy.dwButtons = 128 Then 'LOCAL/DISTANT
            JoyButtons("LocalDistant")
        ElseIf myJoy.dwButtons = 512 Then 'PLEIN ECRAN
            JoyButtons("FullScreen")
        End If

        ' i records whether the axis is pushed low. The Exception variables only serve as Catch
        ' targets, so a failing slider move or volume call is ignored.
        Dim i As Boolean
        Dim soundUpError As Exception
        Dim soundDownError As Exception
        Dim micDownError As Exception
        Dim micUpError As Exception
        If myJoy.dwRpos < 5000 Then
            i = True
        Else
            i = False
        End If

        ' The sound volume sent is the knob's offset from its background, kept between 1 and 100
        ' and moved one pixel per tick. For example, an offset of 40 with dwRpos = 2000 becomes
        ' 41, and SetSoundVolume(41) is sent.
        If i = True And Video.track.Location.X - Video.fond.Location.X < 100 Then
            Try
                Video.track.Location = New Point(Video.track.Location.X + 1, Video.track.Location.Y)
                Video.AxCTDx91.SetSoundVolume(Video.track.Location.X - Video.fond.Location.X)
            Catch soundUpError
            End Try
        Else
            If myJoy.dwRpos > 60000 And Video.track.Location.X - Video.fond.Location.X > 1 Then
                Try
                    Video.track.Location = New Point(Video.track.Location.X - 1, Video.track.Location.Y)
                    Video.AxCTDx91.SetSoundVolume(Video.track.Location.X - Video.fond.Location.X)
                Catch soundDownError
                End Try
            End If
        End If


        ' The U axis drives this form's own microphone slider (track and fond, not Video's) in the
        ' opposite sense: low values lower the volume and high values raise it, within the same 1
        ' to 100 range.
        If myJoy.dwUpos < 5000 Then
            i = True
        Else
            i = False
        End If
        If i = True And track.Location.X - fond.Location.X > 1 Then
            Try
                track.Location = New Point(track.Location.X - 1, track.Location.Y)
                Video.AxCTDx91.SetMicVolume(track.Location.X - fond.Location.X)
            Catch micDownError
            End Try
        Else
            If myJoy.dwUpos > 60000 And track.Location.X - fond.Location.X < 100 Then
                Try
                    track.Location = New Point(track.Location.X + 1, track.Location.Y)
                    Video.AxCTDx91.SetMicVolume(track.Location.X - fond.Location.X)
                Catch micUpError
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' This timer disables itself on its first tick, so its interval sets how long stick movement
    ''' stays blocked after a release.
    ''' </summary>
    Private Sub JoyAntiDiag_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles JoyAntiDiag.Tick
        JoyAntiDiag.Enabled = False
    End Sub

    ''' <summary>
    ''' The check and the immediate enable allow one action per JoyBtns period, and later presses
    ''' are ignored until JoyBtns_Tick clears it. The function always returns 0, and callers discard
    ''' the value.
    ''' </summary>
    Private Function JoyButtons(ByVal Func As String)
        If JoyBtns.Enabled = False Then
            JoyBtns.Enabled = True

            ' Buttons do not map to cameras in letter order: X and Y select cameras 1 and 2, and A
            ' and B select 3 and 4.
            If Func = "A" Then cam3()
            If Func = "B" Then cam4()
            If Func = "X" Then cam1()
            If Func = "Y" Then cam2()

            'SITE

            If Func = "Site" Then
                ' Cycles through the active site count read from the identifier's .in4 file and
                ' wraps at the end. For example, with SitesActifs = 3 the index goes 0, 1, 2, then
                ' back to 0.
                If Site_Combo.SelectedIndex < OldStateR("CLIENT", "SitesActifs", "Integer", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") - 1 Then
                    Site_Combo.SelectedIndex = Site_Combo.SelectedIndex + 1
                Else
                    Site_Combo.SelectedIndex = 0
                End If
            End If

            'STABU
            If Func = "Stabu" Then
                ' The stabu count is read from section "SITE" plus the 1-based site index, so it
                ' follows the current Site_Combo selection.
                If Stabu_Combo.SelectedIndex < OldStateR("SITE" & Site_Combo.SelectedIndex + 1, "StabusActives", "Integer", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") - 1 Then
                    Stabu_Combo.SelectedIndex = Stabu_Combo.SelectedIndex + 1
                Else
                    Stabu_Combo.SelectedIndex = 0
                End If
            End If

            'Eclairage

            If Func = "Eclairage" Then
                If CAMPUSHED <> "" And PTZ = False Then Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "4E0403")
                If CAMPUSHED <> "" And PTZ = True Then Video.AxCTDx91.PTZRControl("LU")  'LAMPEPTZ                                                                  
            End If

            'Auto
            If Func = "Auto" Then
                If CAMPUSHED <> "" And PTZ = False Then Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "4D0403")
                If CAMPUSHED <> "" And PTZ = True Then Video.AxCTDx91.PTZRControl("AXON1")
            End If
            'DISTANT Local

            If Func = "LocalDistant" Then
                ' Flips DISTANT and its button image first. Then, if the status reads 7, it
                ' disconnects and calls Connect so the new mode is used, with LDUsed set before
                ' Connect runs.
                CheckServ()
                If DISTANT = True Then
                    DISTANT = False
                    LOCALDISTANT_Btn.BackgroundImage = My.Resources.local
                Else
                    DISTANT = True
                    LOCALDISTANT_Btn.BackgroundImage = My.Resources.distant
                End If
                My.Computer.Audio.Play(My.Resources.clickwav, AudioPlayMode.Background)
                If Video.AxCTDx91.GetCurStatus = 7 Then
                    If Video.AxCTDx91.GetCurStatus = 7 Then
                        LDUsed = True
                        Video.AxCTDx91.DisConnectSvr()
                        Connect()
                        CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.connect
                    End If
                End If
            End If
            If Func = "FullScreen" Then
                ' The Enabled state of Maximize decides whether this press maximizes or restores
                ' the video window.
                If Video.Maximize.Enabled = True Then
                    Video.MaximizeVideo()
                Else
                    Video.NormalizeVideo()
                End If
            End If
        End If
        Return 0

    End Function

    Private Sub JoyBtns_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles JoyBtns.Tick
        JoyBtns.Enabled = False
    End Sub

    ''' <summary>
    ''' CanDeco is False while the two AudioConnect calls run. Talk_Btn_MouseUp only sends its
    ''' release calls once CanDeco is True again.
    ''' </summary>
    Private Sub Talk_Btn_MouseDown()
        CanDeco = False
        talk_btn.Image = My.Resources.talkred_pushed
        Video.AxCTDx91.AudioConnect(0, 0, 0, 0, 0, 4)
        Video.AxCTDx91.AudioConnect(0, 0, 0, 0, 0, 2)
        CanDeco = True
    End Sub

    ''' <summary>
    ''' Either the top-row 0 or the numpad 0 acts as push-to-talk. While the key is held, Windows
    ''' key repeat can raise KeyDown several times.
    ''' </summary>
    Public Sub Talk_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.D0 Or e.KeyCode = Keys.NumPad0 Then
            Talk_Btn_MouseDown()
        End If
    End Sub

    Public Sub Talk_Keyup(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.D0 Or e.KeyCode = Keys.NumPad0 Then
            Talk_Btn_MouseUp()
        End If
    End Sub

    Private Sub Talk_Btn_MouseUp()
        If CanDeco Then
            Video.AxCTDx91.AudioConnect(0, 0, 0, 0, 0, 8)
            Video.AxCTDx91.AudioConnect(0, 0, 0, 0, 0, 1)
        End If
    End Sub

    ''' <summary>
    ''' A right-click opens the search overlay. Search is cleared first so Look lists every
    ''' configuration.
    ''' </summary>
    Private Sub Identifiant_Combo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Identifiant_Combo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Search.Text = ""
            Look()
            ListConfs.BringToFront()
            ListConfs.Visible = True
            Search.Visible = True
            CloseSearch.Visible = True
            Search.Select()
        End If
    End Sub

    ''' <summary>
    ''' Picking an entry selects the same identifier in the combo and hides the overlay. An empty
    ''' selection leaves the overlay open.
    ''' </summary>
    Private Sub ListConfs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListConfs.SelectedIndexChanged
        If ListConfs.SelectedItem <> "" Then
            Identifiant_Combo.SelectedItem = ListConfs.SelectedItem
            CloseSearch.Visible = False
            ListConfs.Visible = False : Search.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Lists each file in Confs whose name contains the search text, ignoring case, and cuts the
    ''' name at its last dot. For example, "Client1.in4" is shown as "Client1".
    ''' </summary>
    Public Sub Look()
        ListConfs.Items.Clear()
        Dim fileName As String
        Dim dotIndex As Integer
        For Each fileName In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Confs")
            fileName = My.Computer.FileSystem.GetName(fileName)
            If fileName.ToLower.Contains(Search.Text.ToLower) Or Search.Text = "" Then
                dotIndex = fileName.LastIndexOf(".")
                ListConfs.Items.Add(fileName.Substring(0, dotIndex))
            End If
        Next
    End Sub

    Private Sub Pem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pem.Click
        Shell("explorer.exe http://support.eltavik.com/pem.exe", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub SupportEltavikcom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SupportEltavikcom.Click
        Shell("explorer.exe http://support.eltavik.com", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub AideEnLigne_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AideEnLigne.Click
        ' The local manual is preferred. Its path is wrapped in Chr(34) quotes so spaces in the
        ' startup path reach explorer intact. Otherwise the online copy is opened.
        If File.Exists(Application.StartupPath & "\manuel.pdf") Then
            Shell("explorer.exe " & Chr(34) & Application.StartupPath & "\manuel.pdf" & Chr(34), AppWinStyle.NormalFocus)
        Else
            Shell("explorer.exe http://support.eltavik.com/manuel.pdf", AppWinStyle.MinimizedFocus)
        End If
    End Sub

    ''' <summary>
    ''' Seq holds camera numbers from index 1, and a 0 marks the end. With Seq(1)=2, Seq(2)=4 and
    ''' Seq(3)=0, successive ticks show cam2, cam4, cam2 and so on. Entries outside 1 to 4 select no
    ''' camera.
    ''' </summary>
    Private Sub Sequence_Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sequence_Timer.Tick
        If Seq(SeqStep + 1) <> 0 Then
            SeqStep = SeqStep + 1
        Else
            SeqStep = 1
        End If
        If Seq(SeqStep) = 1 Then cam1()
        If Seq(SeqStep) = 2 Then cam2()
        If Seq(SeqStep) = 3 Then cam3()
        If Seq(SeqStep) = 4 Then cam4()
    End Sub

    Private Sub Controleur_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' Only exact deltas of +120 and -120 are handled, one command per wheel notch. A delta
        ' covering several notches at once sends nothing.
        If e.Delta = 120 Then
            If CAMPUSHED <> "" And PTZ = False Then Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "4C0403")
            If CAMPUSHED <> "" And PTZ = True Then Video.AxCTDx91.PTZRControl("RD")
        ElseIf e.Delta = -120 Then
            If CAMPUSHED <> "" And PTZ = False Then Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "4B0403")
            If CAMPUSHED <> "" And PTZ = True Then Video.AxCTDx91.PTZRControl("LD")

        End If
    End Sub

    ''' <summary>
    ''' A middle click schedules 60 zoom-out steps on ZoomOUT and highlights both zoom-minus
    ''' buttons. This happens only when a camera is selected.
    ''' </summary>
    Private Sub Controleur_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            If CAMPUSHED <> "" Then
                ZoomOUTNr = 60
                ZoomOUT.Enabled = True
                ZOOMMOINS_BtnA.BackgroundImage = My.Resources.zoommoinsa : ZOOMMOINS_BtnB.BackgroundImage = My.Resources.zoommoinsb
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each tick sends one zoom-out command and counts down. The tick after the 60th command stops
    ''' the timer and clears the button images. CAMPUSHED is read here without checking it again.
    ''' </summary>
    Private Sub ZoomOUT_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomOUT.Tick
        If ZoomOUTNr = 0 Then
            ZoomOUT.Enabled = False : ZOOMMOINS_BtnA.BackgroundImage = Nothing : ZOOMMOINS_BtnB.BackgroundImage = Nothing
        Else
            ZoomOUTNr = ZoomOUTNr - 1
            If PTZ = False Then Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "4B0403")
            If PTZ = True Then Video.AxCTDx91.PTZRControl("LD")
        End If
    End Sub

    ''' <summary>
    ''' The section name is built from 1-based indexes. For example, site index 1 and stabu index 0
    ''' read "SITE2-STABU1". Any failure leaves the clipboard unchanged.
    ''' </summary>
    Private Sub CopierLadresseDistanteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopierLadresseDistanteToolStripMenuItem.Click
        Try
            My.Computer.Clipboard.SetText((OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "DnsDistante", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4")))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A one-shot timer: it disables itself, then suggests the other connection mode if the status
    ''' is still below 4.
    ''' </summary>
    Private Sub LDHelpTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LDHelpTimer.Tick
        LDHelpTimer.Enabled = False
        If Video.AxCTDx91.GetCurStatus() < 4 Then
            If DISTANT = True Then
                MsgBox("Il Semble que vous ayez des difficultés a vous connecter en DISTANT," & vbCrLf & " avez vous essayé en LOCAL ?")
            Else
                MsgBox("Il Semble que vous ayez des difficultés a vous connecter en LOCAL," & vbCrLf & " avez vous essayé en DISTANT ?")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The pushed image is shown on MouseDown and the normal image on MouseUp, each chosen by the
    ''' current SmBgState.
    ''' </summary>
    Private Sub SmBgBtn_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmBgBtn.MouseUp
        If SmBgState = True Then
            SmBgBtn.Image = My.Resources.smBtn
        Else
            SmBgBtn.Image = My.Resources.bgBtn
        End If
    End Sub

    Private Sub SmBgBtn_MouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmBgBtn.MouseDown
        If SmBgState = True Then
            SmBgBtn.Image = My.Resources.smBtn_push
        Else
            SmBgBtn.Image = My.Resources.bgBtn_push
        End If
    End Sub

    ''' <summary>
    ''' SmbgSub receives the current state and switches to the other layout.
    ''' </summary>
    Private Sub SmBgBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmBgBtn.Click
        SmbgSub(SmBgState)
        Try
            My.Computer.Audio.Play(My.Resources.whip1, AudioPlayMode.Background)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' True switches to the compact layout: the logo is hidden, FondMovable moves up 100 pixels and
    ''' the height drops from 685 to 585. Each branch sets SmBgState to the opposite of State.
    ''' </summary>
    Public Sub SmbgSub(ByVal State As Boolean)
        If State = True Then
            SmBgState = False
            SmBgBtn.Image = My.Resources.bgBtn
            Logo.Visible = False
            FondMovable.Location = New Point(0, 32)
            Me.ClientSize = New Size(276, 585)
        Else
            SmBgState = True
            SmBgBtn.Image = My.Resources.smBtn
            Logo.Visible = True
            FondMovable.Location = New Point(0, 132)
            Me.ClientSize = New Size(276, 685)
        End If
    End Sub

    ''' <summary>
    ''' The video window gets a width of 1.22 times this form's client height, placed to the left
    ''' with a 3-pixel gap and aligned to the top. For example, a height of 585 gives 713.7, which
    ''' is converted to 714.
    ''' </summary>
    Private Sub AjusterLaVidéoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AjusterLaVidéoToolStripMenuItem.Click
        Video.ClientSize = New Size(ClientSize.Height * 1.22, ClientSize.Height)
        Video.Location = New Point(Location.X - Video.ClientSize.Width - 3, Location.Y)
    End Sub

End Class
