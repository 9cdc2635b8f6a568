' Drives cameras and relays from the controller form through the ActiveX control hosted on the
' Video form. MouseDown and MouseUp handlers only swap button images to show a press, while Click
' handlers call shared routines such as cam1, RELAIS_1 and RELAIS_2. Each camera command goes out
' either as a raw serial string built around CAMPUSHED or as a PTZ code, depending on the PTZ
' flag, and nothing is sent while CAMPUSHED is empty. State shared across handlers includes
' CAMPUSHED, CMD and LASTCMD, RELAIS1 and RELAIS2 with their mode strings, and the sequence
' settings read from oldstate.my.
Imports AxCTDx9Lib
Partial Public Class Controleur
    Inherits System.Windows.Forms.Form

    'Sequence d'affichage

    Private Sub RAILDROITE_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RAILDROITE_Btn.MouseDown
        ' The left and right buttons of this one control send two different commands, each
        ' available in serial and PTZ form.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The two Ifs are exclusive because PTZ is either False or True, so exactly one
            ' command goes out when a camera is selected and none when CAMPUSHED is empty.
            If CAMPUSHED <> "" And PTZ = False Then
                ' The serial string is a fixed prefix, then the camera code from CAMPUSHED, then a
                ' command suffix; with CAMPUSHED = "FF" as set by cam1, the text sent is the
                ' prefix followed by "FF420403".
                Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" + CAMPUSHED.ToString + "420403")
            End If
            If CAMPUSHED <> "" And PTZ = True Then
                Video.AxCTDx91.PTZRControl("ZI")
            End If
            RAILDROITE_Btn.BackgroundImage = My.Resources.raildroite_push
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If CAMPUSHED <> "" And PTZ = False Then
                Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" + CAMPUSHED.ToString + "440403")
            End If
            If CAMPUSHED <> "" And PTZ = True Then
                Video.AxCTDx91.PTZRControl("ZO")
            End If
            RAILGAUCHE_Btn.BackgroundImage = My.Resources.railgauche_push
        End If
    End Sub
    ''' <summary>
    ''' Each release restores the image that the press with the same button changed, so a left press
    ''' is undone by a left release and a right press by a right release.
    ''' </summary>
    Private Sub RAILDROITE_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RAILDROITE_Btn.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            RAILDROITE_Btn.BackgroundImage = My.Resources.raildroite
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            RAILGAUCHE_Btn.BackgroundImage = My.Resources.railgauche
        End If
    End Sub


    ''' <summary>
    ''' Each camera button follows the same pattern: Click runs the camera routine, and MouseDown
    ''' and MouseUp only swap between the pushed and normal images.
    ''' </summary>
    Private Sub CAM4_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAM4_Btn.Click
        cam4()
    End Sub
    Private Sub CAM4_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CAM4_Btn.MouseDown
        CAM4_Btn.BackgroundImage = My.Resources.cam4_push
    End Sub
    Private Sub CAM4_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CAM4_Btn.MouseUp
        CAM4_Btn.BackgroundImage = My.Resources.cam4
    End Sub


    Private Sub CAM3_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAM3_Btn.Click
        cam3()
    End Sub
    Private Sub CAM3_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CAM3_Btn.MouseDown
        CAM3_Btn.BackgroundImage = My.Resources.cam3_push
    End Sub
    Private Sub CAM3_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CAM3_Btn.MouseUp
        CAM3_Btn.BackgroundImage = My.Resources.cam3
    End Sub


    Private Sub CAM2_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAM2_Btn.Click
        cam2()
    End Sub
    Private Sub CAM2_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CAM2_Btn.MouseDown
        CAM2_Btn.BackgroundImage = My.Resources.cam2_push
    End Sub
    Private Sub CAM2_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CAM2_Btn.MouseUp
        CAM2_Btn.BackgroundImage = My.Resources.cam2
    End Sub


    Private Sub CAM1_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAM1_Btn.Click
        cam1()
    End Sub
    Private Sub CAM1_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CAM1_Btn.MouseDown
        CAM1_Btn.BackgroundImage = My.Resources.cam1_push
    End Sub
    Private Sub CAM1_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CAM1_Btn.MouseUp
        CAM1_Btn.BackgroundImage = My.Resources.cam1
    End Sub


    Private Sub R1_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R1_Btn.Click
        RELAIS_1()
    End Sub

    ''' <summary>
    ''' The pressed image depends on the mode. In "Relais" mode it follows the latched RELAIS1
    ''' state, and in "Poussoir" mode it always shows the on look. Any other mode string, including
    ''' the "Cornactiv" value handled by RELAIS_1, gets the chrono image.
    ''' </summary>
    Private Sub R1_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles R1_Btn.MouseDown
        If Relais1Mode = "Relais" And RELAIS1 = False Then R1_Btn.BackgroundImage = My.Resources.r1_off_pushed
        If Relais1Mode = "Relais" And RELAIS1 = True Then R1_Btn.BackgroundImage = My.Resources.r1_on_pushed
        If Relais1Mode = "Poussoir" Then R1_Btn.BackgroundImage = My.Resources.r1_on_pushed
        If Relais1Mode <> "Relais" And Relais1Mode <> "Poussoir" Then R1_Btn.BackgroundImage = My.Resources.cornchrono_pushed
    End Sub
    ''' <summary>
    ''' In "Poussoir" mode the release shows the off image at once, even though the relay itself is
    ''' switched off later by R1Timer_Tick.
    ''' </summary>
    Private Sub R1_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles R1_Btn.MouseUp
        If Relais1Mode = "Relais" And RELAIS1 = False Then R1_Btn.BackgroundImage = My.Resources.r1_off_norm
        If Relais1Mode = "Relais" And RELAIS1 = True Then R1_Btn.BackgroundImage = My.Resources.r1_on_norm
        If Relais1Mode = "Poussoir" Then R1_Btn.BackgroundImage = My.Resources.r1_off_norm
        If Relais1Mode <> "Relais" And Relais1Mode <> "Poussoir" Then R1_Btn.BackgroundImage = My.Resources.cornchrono_norm
    End Sub

    Private Sub R2_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R2_Btn.Click
        RELAIS_2()
    End Sub
    ''' <summary>
    ''' Same image rules as R1, with the open image used for any mode other than "Relais" or
    ''' "Poussoir".
    ''' </summary>
    Private Sub R2_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles R2_Btn.MouseDown
        If Relais2Mode = "Relais" And RELAIS2 = False Then R2_Btn.BackgroundImage = My.Resources.r2_off_pushed
        If Relais2Mode = "Relais" And RELAIS2 = True Then R2_Btn.BackgroundImage = My.Resources.r2_on_pushed
        If Relais2Mode = "Poussoir" Then R2_Btn.BackgroundImage = My.Resources.r2_on_pushed
        If Relais2Mode <> "Relais" And Relais2Mode <> "Poussoir" Then R2_Btn.BackgroundImage = My.Resources.cornopen_pushed
    End Sub
    Private Sub R2_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles R2_Btn.MouseUp
        If Relais2Mode = "Relais" And RELAIS2 = False Then R2_Btn.BackgroundImage = My.Resources.r2_off_norm
        If Relais2Mode = "Relais" And RELAIS2 = True Then R2_Btn.BackgroundImage = My.Resources.r2_on_norm
        If Relais2Mode = "Poussoir" Then R2_Btn.BackgroundImage = My.Resources.r2_off_norm
        If Relais2Mode <> "Relais" And Relais2Mode <> "Poussoir" Then R2_Btn.BackgroundImage = My.Resources.cornopen_norm
    End Sub

    ''' <summary>
    ''' A right-click opens MagnetContext at the sum of the button, form and FondMovable locations.
    ''' For example, a button at (10,20), the form at (300,100) and FondMovable at (5,5) give
    ''' (315,125). A left-click toggles Video.MAGNET instead.
    ''' </summary>
    Private Sub MAGNET_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MAGNET_Btn.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MagnetContext.Show(MAGNET_Btn.Location.X + Me.Location.X + FondMovable.Location.X, MAGNET_Btn.Location.Y + Me.Location.Y + FondMovable.Location.Y)
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            If Video.MAGNET = True Then
                Video.MAGNET = False
                MAGNET_Btn.BackgroundImage = My.Resources.magnet
            Else
                Video.MAGNET = True
                ' Docks the Video form to the left of this form at the same top. For example, with
                ' this form at X=800 and a Video client width of 640, Video is placed at X=157.
                ' The client width is used here, not the full outer width.
                Video.Location = New Point(Me.Location.X - Video.ClientSize.Width - 3, Me.Location.Y)
                MAGNET_Btn.BackgroundImage = My.Resources.magnet_on
                MAGNET_Btn.BackgroundImage = My.Resources.magnet_push
            End If
        End If


    End Sub
    ''' <summary>
    ''' The release image follows Video.MAGNET as it stands after the toggle in MouseDown. A
    ''' right-click leaves MAGNET unchanged, so the image simply returns to the current state.
    ''' </summary>
    Private Sub MAGNET_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MAGNET_Btn.MouseUp
        If Video.MAGNET = True Then
            MAGNET_Btn.BackgroundImage = My.Resources.magnet_on
        Else
            MAGNET_Btn.BackgroundImage = My.Resources.magnet
        End If
    End Sub

    ''' <summary>
    ''' The video is normalized first whenever Maximize is disabled. After that, if a sequence is
    ''' running the click only stops it, and the config form opens only when no sequence runs, so a
    ''' second click is then needed.
    ''' </summary>
    Private Sub CONFIG_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CONFIG_Btn.Click
        If Video.Maximize.Enabled = False Then Video.NormalizeVideo()
        If Sequence_Timer.Enabled = True Then
            Sequence_Timer.Enabled = False
            chen_btn.BackgroundImage = My.Resources.chen_off
        Else
            config.Show()
            If config.Focused = False Then config.Focus()
        End If
    End Sub
    Private Sub CONFIG_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CONFIG_Btn.MouseDown
        CONFIG_Btn.BackgroundImage = My.Resources.config_push
    End Sub
    Private Sub CONFIG_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CONFIG_Btn.MouseUp
        CONFIG_Btn.BackgroundImage = My.Resources.config
    End Sub

    ''' <summary>
    ''' Toggles the camera sequence. Stopping also resets SeqStep to 1, so the next start begins
    ''' from the first entry.
    ''' </summary>
    Private Sub chen_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chen_btn.Click
        If Sequence_Timer.Enabled = True Then
            SeqStep = 1
            Sequence_Timer.Enabled = False
            chen_btn.BackgroundImage = My.Resources.chen_off
        Else
            Dim TempoStr As String
            Dim OrdreStr As String
            ' The delay comes from key seq_delai in section FORMS of oldstate.my and falls back to
            ' "10000" when empty, which is 10 seconds since Timer.Interval is in milliseconds. The
            ' string is converted implicitly on assignment, so non-numeric text raises a cast
            ' error and a value below 1 is rejected by the timer.
            TempoStr = OldStateR("FORMS", "seq_delai", "String", Application.StartupPath + "\oldstate.my")
            If TempoStr = "" Then TempoStr = "10000"
            Sequence_Timer.Interval = TempoStr
            OrdreStr = OldStateR("FORMS", "seq_ordre", "String", Application.StartupPath + "\oldstate.my")
            ' The message is shown before the default is applied, so the user sees it only when no
            ' order was saved.
            If OrdreStr = "" Then MsgBox("Aucune séquence n'a été définie, nous partons pour 1,2,3,4")
            If OrdreStr = "" Then OrdreStr = "1234"
            ' Each character of the order string fills one slot from Seq(1) to Seq(4), so "3142"
            ' gives Seq(1)="3", Seq(2)="1", Seq(3)="4" and Seq(4)="2". Characters past the fourth
            ' are ignored, and a shorter string leaves the remaining slots holding their previous
            ' values.
            If OrdreStr.Length > 0 Then Seq(1) = OrdreStr.Substring(0, 1)
            If OrdreStr.Length > 1 Then Seq(2) = OrdreStr.Substring(1, 1)
            If OrdreStr.Length > 2 Then Seq(3) = OrdreStr.Substring(2, 1)
            If OrdreStr.Length > 3 Then Seq(4) = OrdreStr.Substring(3, 1)
            ' SeqStep is reset before the timer is enabled, so the first tick starts from Seq(1).
            SeqStep = 1
            Sequence_Timer.Enabled = True
            chen_btn.BackgroundImage = My.Resources.chen_on
        End If
    End Sub

    ''' <summary>
    ''' Each click moves CMD through the cycle norm, pas, on, pas, norm. LASTCMD records the
    ''' direction so that the "pas" state knows whether to go next to "on" ("down") or to "norm"
    ''' ("up"). Leaving "on" keeps LASTCMD at "up", so the next click returns to "norm". Any other
    ''' CMD value makes the click do nothing.
    ''' </summary>
    Private Sub npo_Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles npo.Click
        If CMD = "norm" Then
            CMD = "pas"
            LASTCMD = "down"
            npo.BackgroundImage = My.Resources.npo_pas
        ElseIf CMD = "on" Then
            CMD = "pas"
            npo.BackgroundImage = My.Resources.npo_pas
        ElseIf CMD = "pas" And LASTCMD = "down" Then
            CMD = "on"
            LASTCMD = "up"
            npo.BackgroundImage = My.Resources.npo_on
        ElseIf CMD = "pas" And LASTCMD = "up" Then
            CMD = "norm"
            LASTCMD = "down"
            npo.BackgroundImage = My.Resources.npo_norm
        End If
    End Sub

    ''' <summary>
    ''' Each tick resends the up command, so a movement repeats at the timer's interval for as long
    ''' as the timer runs. When CMD is "pas" the timer disables itself after its first tick, so only
    ''' one command goes out per start.
    ''' </summary>
    Private Sub HautFunc(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HautTimer.Tick
        If CAMPUSHED <> "" And PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" + CAMPUSHED.ToString + "470403")
        End If
        If CAMPUSHED <> "" And PTZ = True Then
            Video.AxCTDx91.PTZRControl("U1")
        End If
        If CMD = "pas" Then HautTimer.Enabled = False
    End Sub
    ''' <summary>
    ''' Same repeat-or-single-step pattern as HautFunc, using the down command.
    ''' </summary>
    Private Sub BasFunc(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BasTimer.Tick
        If CAMPUSHED <> "" And PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" + CAMPUSHED.ToString + "4A0403")
        End If
        If CAMPUSHED <> "" And PTZ = True Then
            Video.AxCTDx91.PTZRControl("D1")
        End If
        If CMD = "pas" Then BasTimer.Enabled = False
    End Sub
    ''' <summary>
    ''' Same pattern, using the left command.
    ''' </summary>
    Private Sub GaucheFunc(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GaucheTimer.Tick
        If CAMPUSHED <> "" And PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" + CAMPUSHED.ToString + "480403")
        End If
        If CAMPUSHED <> "" And PTZ = True Then
            Video.AxCTDx91.PTZRControl("L1")
        End If
        If CMD = "pas" Then GaucheTimer.Enabled = False
    End Sub
    ''' <summary>
    ''' Same pattern, using the right command.
    ''' </summary>
    Private Sub DroiteFunc(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DroiteTimer.Tick
        If CAMPUSHED <> "" And PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" + CAMPUSHED.ToString + "490403")
        End If
        If CAMPUSHED <> "" And PTZ = True Then
            Video.AxCTDx91.PTZRControl("R1")
        End If
        If CMD = "pas" Then DroiteTimer.Enabled = False
    End Sub
    ''' <summary>
    ''' Same pattern, using the zoom-plus serial suffix and PTZ code.
    ''' </summary>
    Private Sub ZoomPlusFunc(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ZoomPlusTimer.Tick
        If CAMPUSHED <> "" And PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" + CAMPUSHED.ToString + "4C0403")
        End If
        If CAMPUSHED <> "" And PTZ = True Then
            Video.AxCTDx91.PTZRControl("RD")
        End If
        If CMD = "pas" Then ZoomPlusTimer.Enabled = False
    End Sub
    ''' <summary>
    ''' Same pattern, using the zoom-minus serial suffix and PTZ code.
    ''' </summary>
    Private Sub ZoomMoinsFunc(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ZoomMoinsTimer.Tick
        If CAMPUSHED <> "" And PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" + CAMPUSHED.ToString + "4B0403")
        End If
        If CAMPUSHED <> "" And PTZ = True Then
            Video.AxCTDx91.PTZRControl("LD")
        End If
        If CMD = "pas" Then ZoomMoinsTimer.Enabled = False
    End Sub
    ''' <summary>
    ''' In "Relais" mode the call toggles the relay and latches the new state in RELAIS1 along with
    ''' its image. In "Poussoir" and "Cornactiv" modes it switches the relay on and starts R1Timer,
    ''' whose tick switches it off again. Checking R1Timer.Enabled makes presses during a running
    ''' pulse do nothing. The function always returns 0, typed as Object since no return type is
    ''' declared.
    ''' </summary>
    Public Function RELAIS_1()
        If Relais1Mode = "Relais" Then
            If RELAIS1 = True Then
                Video.AxCTDx91.PTZRControl("RF1")
                R1_Btn.BackgroundImage = My.Resources.r1_off_norm
                RELAIS1 = False
            Else
                Video.AxCTDx91.PTZRControl("RO1")
                R1_Btn.BackgroundImage = My.Resources.r1_on_norm
                RELAIS1 = True
            End If
        End If
        If Relais1Mode = "Poussoir" And R1Timer.Enabled = False Then
            Video.AxCTDx91.PTZRControl("RO1")
            R1_Btn.BackgroundImage = My.Resources.r1_on_norm
            R1Timer.Enabled = True
        End If
        If Relais1Mode = "Cornactiv" And R1Timer.Enabled = False Then
            Video.AxCTDx91.PTZRControl("RO1")
            R1Timer.Enabled = True
        End If
        Return 0
    End Function
    ''' <summary>
    ''' The timer disables itself first, so each pulse ends after exactly one tick. The off command
    ''' is sent whatever the current mode is.
    ''' </summary>
    Private Sub R1Timer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles R1Timer.Tick
        R1Timer.Enabled = False
        Video.AxCTDx91.PTZRControl("RF1")
        If Relais1Mode = "Relais" Then R1_Btn.BackgroundImage = My.Resources.r1_off_norm
    End Sub

    ''' <summary>
    ''' Same toggle and pulse behaviour as RELAIS_1, applied to relay 2 with RELAIS2 and R2Timer.
    ''' </summary>
    Public Function RELAIS_2()
        If Relais2Mode = "Relais" Then
            If RELAIS2 = True Then
                Video.AxCTDx91.PTZRControl("RF2")
                R2_Btn.BackgroundImage = My.Resources.r2_off_norm
                RELAIS2 = False
            Else
                Video.AxCTDx91.PTZRControl("RO2")
                R2_Btn.BackgroundImage = My.Resources.r2_on_norm
                RELAIS2 = True
            End If
        End If
        If Relais2Mode = "Poussoir" And R2Timer.Enabled = False Then
            Video.AxCTDx91.PTZRControl("RO2")
            R2_Btn.BackgroundImage = My.Resources.r2_on_norm
            R2Timer.Enabled = True
        End If
        If Relais2Mode = "Cornactiv" And R2Timer.Enabled = False Then
            Video.AxCTDx91.PTZRControl("RO2")
            R2Timer.Enabled = True
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Ends a relay 2 pulse with a single tick, sending the off command in any mode.
    ''' </summary>
    Private Sub R2Timer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles R2Timer.Tick
        R2Timer.Enabled = False
        Video.AxCTDx91.PTZRControl("RF2")
        If Relais2Mode = "Relais" Then R2_Btn.BackgroundImage = My.Resources.r2_off_norm
    End Sub

    ''' <summary>
    ''' Clears the camera selection. Because CAMPUSHED becomes empty, the movement handlers send
    ''' nothing until a camera is chosen again.
    ''' </summary>
    Public Function Cam0()
        CAMINITIATED = 0
        CAMPUSHED = ""
        Cam1Highlight.Image = My.Resources.cam1_not_selected
        Cam2Highlight.Image = My.Resources.cam2_not_selected
        Cam3Highlight.Image = My.Resources.cam3_not_selected
        Cam4Highlight.Image = My.Resources.cam4_not_selected
        Return 0
    End Function
    Public Sub cam1()
        ' ServType is read from the identifier's .in4 file under a section built from the 1-based
        ' combo indexes, so site index 0 and stabu index 2 give "SITE1-STABU3". Since And
        ' evaluates both sides, the file is read on every call, and read again by the ElseIf when
        ' this branch is not taken. This branch selects the camera at once when the status is 7
        ' and the server type differs from "CTSV-MP4-4DD".
        If Video.AxCTDx91.GetCurStatus = 7 And OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "ServType", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") <> "CTSV-MP4-4DD" Then
            LaterCam1.Enabled = True
            CAMPUSHED = ("FF")
            Cam1Highlight.Image = My.Resources.cam1_selected
            Cam2Highlight.Image = My.Resources.cam2_not_selected
            Cam3Highlight.Image = My.Resources.cam3_not_selected
            Cam4Highlight.Image = My.Resources.cam4_not_selected
            ' Cam820Timer starts only when the current hour lies from LS to CS-1 inclusive and the
            ' checkbox is checked; for example, LS=20 and CS=23 allow hours 20, 21 and 22.
            If Now.Hour > LS - 1 And Now.Hour < CS And LumiereautoCheck.Checked = True Then
                Cam820Timer.Enabled = True
            End If
        ElseIf OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "ServType", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") = "CTSV-MP4-4DD" Then
            ' For this server type, a camera already set to "FF" is only highlighted again while a
            ' connection is up or under way. Otherwise the state is reset and the server
            ' reconnected. The reconnect is skipped while AUTOCONNECTING is set.
            If CAMPUSHED = "FF" And Video.AxCTDx91.GetCurStatus > 0 Then
                LaterCam1.Enabled = True
                Cam1Highlight.Image = My.Resources.cam1_selected
                Cam2Highlight.Image = My.Resources.cam2_not_selected
                Cam3Highlight.Image = My.Resources.cam3_not_selected
                Cam4Highlight.Image = My.Resources.cam4_not_selected
                If Now.Hour > LS - 1 And Now.Hour < CS And LumiereautoCheck.Checked = True Then
                    Cam820Timer.Enabled = True
                End If
            Else
                ' CAMPUSHED is set to "FF" before reconnecting, so a later call made while the
                ' connection is up takes the highlight branch above.
                LDUsed = False
                CAMPUSHED = "FF"
                CAMINITIATED = 1
                If AUTOCONNECTING = False Then
                    Video.AxCTDx91.DisConnectSvr()
                    Connect()
                End If
            End If
        ElseIf Video.AxCTDx91.GetCurStatus = 0 Then
            CAMINITIATED = 1
            Connect()
        ElseIf Video.AxCTDx91.GetCurStatus > 0 And Video.AxCTDx91.GetCurStatus < 7 Then
            Video.AxCTDx91.DisConnectSvr()
            CAMINITIATED = 1
            Connect()
        End If
        ' These lines run on every path, so AUTOCONNECTING is cleared after any call and only the
        ' call made while it was set skips the reconnect.
        CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.deconnect
        AUTOCONNECTING = False
    End Sub

End Class
