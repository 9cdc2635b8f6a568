' Handles the mouse events of the door, shutter, configuration, local/remote, light, zoom,
' direction, auto and rail buttons on the Controleur form. Nearly every button has a
' MouseDown/MouseUp pair that swaps its background image to give a pressed look, and Click
' handlers do the actual work. Camera commands go through Video.AxCTDx91: BypassSerialData with a
' string built around CAMPUSHED when PTZ is False, or a PTZRControl code when PTZ is True, and
' nothing is sent while CAMPUSHED is empty. Zoom and direction buttons send nothing themselves;
' they enable and disable timers and share the COMMANDMOUSEDOWN, CMD, CMDONSTATE and
' COMMANDTICKING fields. A right-button press on any of them drives the opposite direction.
Imports System.IO.Ports
Imports System.Threading

Partial Public Class Controleur
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shows the pressed image while a mouse button is held; VOLETHAUT_keyunpress restores the
    ''' normal image, so the two handlers must stay paired.
    ''' </summary>
    Private Sub VOLETHAUT_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VOLETHAUT_Btn.MouseDown
        Me.VOLETHAUT_Btn.BackgroundImage = My.Resources.volethaut_push

    End Sub


    ''' <summary>
    ''' Fires for any mouse button, so the normal image comes back whichever button was used.
    ''' </summary>
    Private Sub VOLETHAUT_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VOLETHAUT_Btn.MouseUp
        Me.VOLETHAUT_Btn.BackgroundImage = My.Resources.volethaut

    End Sub

    ''' <summary>
    ''' Hides the upper door button and both door-leaf images PorteL and PorteR in one step so they
    ''' disappear together; nothing in this file makes them visible again.
    ''' </summary>
    Private Sub PORTEHAUT_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PORTEHAUT_Btn.Click

        Me.PORTEHAUT_Btn.Visible = False
        Me.PorteL.Visible = False
        Me.PorteR.Visible = False

        ' Any exception from playback is caught and dropped, so a sound problem cannot undo or
        ' interrupt the visibility change made above.
        Try
            My.Computer.Audio.Play(My.Resources.whip1, AudioPlayMode.Background)

        Catch ex As System.Exception
        End Try

    End Sub

    Private Sub PORTEHAUT_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PORTEHAUT_Btn.MouseDown
        Me.PORTEHAUT_Btn.BackgroundImage = My.Resources.portehaut_push2

    End Sub


    Private Sub PORTEHAUT_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PORTEHAUT_Btn.MouseUp
        Me.PORTEHAUT_Btn.BackgroundImage = My.Resources.portehaut

    End Sub

    ''' <summary>
    ''' Reveals the lower door button; PORTEBAS_Btn_Click hides it again, so these two handlers form
    ''' a show/hide pair for that button.
    ''' </summary>
    Private Sub VOLETBAS_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VOLETBAS_Btn.Click

        Me.PORTEBAS_Btn.Visible = True

        Try

            ' A playback failure is swallowed here as in the other door handlers, after the button
            ' has already been shown.
            My.Computer.Audio.Play(My.Resources.whip1, AudioPlayMode.Background)


        Catch ex As System.Exception
        End Try

    End Sub

    Private Sub VOLETBAS_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VOLETBAS_Btn.MouseDown
        Me.VOLETBAS_Btn.BackgroundImage = My.Resources.voletbas_push

    End Sub


    Private Sub VOLETBAS_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VOLETBAS_Btn.MouseUp
        Me.VOLETBAS_Btn.BackgroundImage = My.Resources.voletbas

    End Sub

    ''' <summary>
    ''' The button hides itself on click and only VOLETBAS_Btn_Click brings it back.
    ''' </summary>
    Private Sub PORTEBAS_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PORTEBAS_Btn.Click
        Me.PORTEBAS_Btn.Visible = False

        Try
            My.Computer.Audio.Play(My.Resources.whip1, AudioPlayMode.Background)


        Catch ex As System.Exception
        End Try

    End Sub

    Private Sub PORTEBAS_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PORTEBAS_Btn.MouseDown
        Me.PORTEBAS_Btn.BackgroundImage = My.Resources.portebas_pushed

    End Sub
    Private Sub PORTEBAS_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PORTEBAS_Btn.MouseUp
        Me.PORTEBAS_Btn.BackgroundImage = My.Resources.portebas

    End Sub

    ''' <summary>
    ''' Opens ContextMenuStar at screen coordinates built from the form position plus the button
    ''' position, 40 pixels to the left and lowered by FondMovable's vertical offset. Example: form
    ''' at (100, 50), button at (300, 20), FondMovable at Y 30 gives X = 100 + 300 - 40 = 360 and Y
    ''' = 50 + 20 + 30 = 100. Only FondMovable's Y is added here, while the light menu also adds its
    ''' X.
    ''' </summary>
    Private Sub GETCONF_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GETCONF_Btn.Click
        ContextMenuStar.Show(Me.Location.X + Me.GETCONF_Btn.Location.X - 40, Me.Location.Y + Me.GETCONF_Btn.Location.Y + Me.FondMovable.Location.Y)

    End Sub

    Private Sub GETCONF_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GETCONF_Btn.MouseDown
        Me.GETCONF_Btn.BackgroundImage = My.Resources.getconf_push

    End Sub


    Private Sub GETCONF_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GETCONF_Btn.MouseUp
        Me.GETCONF_Btn.BackgroundImage = My.Resources.getconf

    End Sub

    ''' <summary>
    ''' Flips DISTANT and sets the image to match the new mode, then reconnects if needed, hands the
    ''' value to OldStateW and finally calls CheckServ, in that order.
    ''' </summary>
    Private Sub LOCALDISTANT_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LOCALDISTANT_Btn.Click

        If DISTANT = True Then
            DISTANT = False
            LOCALDISTANT_Btn.BackgroundImage = My.Resources.local
        Else
            DISTANT = True
            LOCALDISTANT_Btn.BackgroundImage = My.Resources.distant
        End If

        My.Computer.Audio.Play(My.Resources.clickwav, AudioPlayMode.Background)

        ' The reconnect happens only while GetCurStatus returns 7; in any other state only the
        ' flag, image and OldStateW call take effect.
        If Video.AxCTDx91.GetCurStatus = 7 Then
            'Deconnecter le Client
            'Le connecter apres selection distant/local

            If Video.AxCTDx91.GetCurStatus = 7 Then
                ' LDUsed is raised before the disconnect so it is already set when DisConnectSvr
                ' and Connect run.
                LDUsed = True
                Video.AxCTDx91.DisConnectSvr()
                Connect()
                ' After Connect the connect/disconnect button is given the connect image.
                CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.connect
            End If
        End If
        ' Runs whether or not a reconnect happened, passing the already flipped DISTANT value
        ' under "FORMS" and "Distant".
        Me.OldStateW("FORMS", "Distant", Me.DISTANT)

        ' CheckServ is called last, after the mode and any reconnect are settled.
        CheckServ()

    End Sub

    ''' <summary>
    ''' The left button sends the light command to the selected camera, the right button opens the
    ''' LumiereAuto menu, and the pressed image is shown for every button.
    ''' </summary>
    Private Sub LUMIERE_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LUMIERE_Btn.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The two blocks are exclusive through PTZ, and both are skipped when CAMPUSHED is
            ' empty. The serial string is the fixed prefix, CAMPUSHED, then the command suffix:
            ' with CAMPUSHED "01" it becomes "BYB19200=1B0102014E0403".
            If CAMPUSHED <> "" And PTZ = False Then
                Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "4E0403")
            End If
            If CAMPUSHED <> "" And PTZ = True Then
                Video.AxCTDx91.PTZRControl("LU")
            End If
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Position example: form at (100, 50), FondMovable at (10, 30), button at (200, 40)
            ' opens the menu at (310, 120).
            LumiereAuto.Show((Me.Location.X + Me.FondMovable.Location.X + Me.LUMIERE_Btn.Location.X), (Me.Location.Y + Me.FondMovable.Location.Y + Me.LUMIERE_Btn.Location.Y))
        End If
        Me.LUMIERE_Btn.BackgroundImage = My.Resources.lumiere_push

    End Sub


    Private Sub LUMIERE_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LUMIERE_Btn.MouseUp
        Me.LUMIERE_Btn.BackgroundImage = My.Resources.lumiere

    End Sub


    ''' <summary>
    ''' The zoom button is split into A and B controls sharing these handlers, so both halves change
    ''' image together. COMMANDMOUSEDOWN is set for any button, and a right press starts
    ''' ZoomMoinsTimer and lights the zoom-minus halves, making it act as the opposite button.
    ''' </summary>
    Private Sub ZOOMPLUS_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ZOOMPLUS_BtnA.MouseDown, ZOOMPLUS_BtnB.MouseDown

        COMMANDMOUSEDOWN = True

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ZoomPlusTimer.Enabled = True
            ZOOMPLUS_BtnA.BackgroundImage = My.Resources.zoomplusa
            ZOOMPLUS_BtnB.BackgroundImage = My.Resources.zoomplusb
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ZoomMoinsTimer.Enabled = True
            ZOOMMOINS_BtnA.BackgroundImage = My.Resources.zoommoinsa
            ZOOMMOINS_BtnB.BackgroundImage = My.Resources.zoommoinsb

        End If

    End Sub


    ''' <summary>
    ''' MouseUp reports the button being released, so a left release stops ZoomPlusTimer and a right
    ''' release stops ZoomMoinsTimer, matching what the press started. Clearing the image to Nothing
    ''' is the idle look for these buttons, unlike the door buttons, which get a normal image back.
    ''' </summary>
    Private Sub ZOOMPLUS_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ZOOMPLUS_BtnA.MouseUp, ZOOMPLUS_BtnB.MouseUp

        COMMANDMOUSEDOWN = False

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ZoomPlusTimer.Enabled = False
            ZOOMPLUS_BtnA.BackgroundImage = Nothing
            ZOOMPLUS_BtnB.BackgroundImage = Nothing
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ZoomMoinsTimer.Enabled = False
            ZOOMMOINS_BtnA.BackgroundImage = Nothing
            ZOOMMOINS_BtnB.BackgroundImage = Nothing
        End If


    End Sub
    ''' <summary>
    ''' Mirror of ZOOMPLUS_keypress: left starts ZoomMoinsTimer, right starts ZoomPlusTimer.
    ''' </summary>
    Private Sub ZOOMMOINS_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ZOOMMOINS_BtnA.MouseDown, ZOOMMOINS_BtnB.MouseDown

        COMMANDMOUSEDOWN = True

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ZoomMoinsTimer.Enabled = True
            ZOOMMOINS_BtnA.BackgroundImage = My.Resources.zoommoinsa
            ZOOMMOINS_BtnB.BackgroundImage = My.Resources.zoommoinsb
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ZoomPlusTimer.Enabled = True
            ZOOMPLUS_BtnA.BackgroundImage = My.Resources.zoomplusa
            ZOOMPLUS_BtnB.BackgroundImage = My.Resources.zoomplusb
        End If

    End Sub

    ''' <summary>
    ''' Stops the timer that the matching press started and clears the images of the halves that
    ''' were lit.
    ''' </summary>
    Private Sub ZOOMMOINS_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ZOOMMOINS_BtnA.MouseUp, ZOOMMOINS_BtnB.MouseUp

        COMMANDMOUSEDOWN = False

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ZoomMoinsTimer.Enabled = False
            ZOOMMOINS_BtnA.BackgroundImage = Nothing
            ZOOMMOINS_BtnB.BackgroundImage = Nothing
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ZoomPlusTimer.Enabled = False
            ZOOMPLUS_BtnA.BackgroundImage = Nothing
            ZOOMPLUS_BtnB.BackgroundImage = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Timers start on press only when CMD is "norm" or "pas". When CMD is "on", the press only
    ''' changes images and the start/stop decision is made on release. BringToFront keeps the lit
    ''' halves drawn above neighbouring arrow controls.
    ''' </summary>
    Private Sub DROITE_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DROITE_BtnA.MouseDown, DroiteBtn_B.MouseDown

        COMMANDMOUSEDOWN = True

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If CMD = "norm" Or CMD = "pas" Then
                DroiteTimer.Enabled = True
            End If
            Me.DROITE_BtnA.BringToFront()
            Me.DroiteBtn_B.BringToFront()
            Me.DROITE_BtnA.BackgroundImage = My.Resources.droitea
            Me.DroiteBtn_B.BackgroundImage = My.Resources.droiteb
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If CMD = "norm" Or CMD = "pas" Then
                GaucheTimer.Enabled = True
            End If
            Me.GAUCHE_BtnA.BringToFront()
            Me.GAUCHE_BtnB.BringToFront()
            Me.GAUCHE_BtnA.BackgroundImage = My.Resources.gauchea
            Me.GAUCHE_BtnB.BackgroundImage = My.Resources.gaucheb

        End If

    End Sub

    ''' <summary>
    ''' In "norm" or "pas" the release stops the timer, so movement lasts only while the button is
    ''' held. In "on" each release is a toggle: the other three direction timers are stopped first,
    ''' then CMDONSTATE decides whether this direction's timer starts or stops.
    ''' </summary>
    Private Sub DROITE_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DROITE_BtnA.MouseUp, DroiteBtn_B.MouseUp

        COMMANDMOUSEDOWN = False

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If CMD = "norm" Or CMD = "pas" Then
                DroiteTimer.Enabled = False
            End If
            Me.DROITE_BtnA.BackgroundImage = Nothing
            Me.DroiteBtn_B.BackgroundImage = Nothing
            '-Verifier le mode sur le timer droit ( si on )
            If CMD = "on" Then
                ' This branch sets COMMANDTICKING to True before the toggle, and the toggle then
                ' overwrites it, so its final value follows the new CMDONSTATE.
                COMMANDTICKING = True
                BasTimer.Enabled = False
                GaucheTimer.Enabled = False
                HautTimer.Enabled = False

                ' Worked case with CMD "on": CMDONSTATE False and a click on the right arrow
                ' starts DroiteTimer and sets CMDONSTATE True. A later click on any arrow stops
                ' the other timers, finds CMDONSTATE True, stops its own timer and sets it False,
                ' so a second click always stops movement instead of switching direction.
                If CMDONSTATE = True Then
                    CMDONSTATE = False
                    DroiteTimer.Enabled = False
                    COMMANDTICKING = False
                ElseIf CMDONSTATE = False Then
                    DroiteTimer.Enabled = True
                    CMDONSTATE = True
                    COMMANDTICKING = True
                End If

            End If


        End If

        ' A right release on the right arrow applies the left arrow's logic to GaucheTimer and the
        ' GAUCHE images, matching the right-button press above.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If CMD = "norm" Or CMD = "pas" Then
                GaucheTimer.Enabled = False
            End If
            Me.GAUCHE_BtnA.BackgroundImage = Nothing
            Me.GAUCHE_BtnB.BackgroundImage = Nothing
            If CMD = "on" Then
                BasTimer.Enabled = False
                DroiteTimer.Enabled = False
                HautTimer.Enabled = False

                If CMDONSTATE = True Then
                    CMDONSTATE = False
                    GaucheTimer.Enabled = False
                    COMMANDTICKING = False
                ElseIf CMDONSTATE = False Then
                    GaucheTimer.Enabled = True
                    COMMANDTICKING = True
                    CMDONSTATE = True
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Mirror of DROITE_keypress: left drives GaucheTimer, right drives DroiteTimer, with the same
    ''' "norm"/"pas" gate.
    ''' </summary>
    Private Sub GAUCHE_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GAUCHE_BtnA.MouseDown, GAUCHE_BtnB.MouseDown

        COMMANDMOUSEDOWN = True

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If CMD = "norm" Or CMD = "pas" Then
                GaucheTimer.Enabled = True
            End If
            Me.GAUCHE_BtnA.BringToFront()
            Me.GAUCHE_BtnB.BringToFront()
            Me.GAUCHE_BtnA.BackgroundImage = My.Resources.gauchea
            Me.GAUCHE_BtnB.BackgroundImage = My.Resources.gaucheb
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If CMD = "norm" Or CMD = "pas" Then
                DroiteTimer.Enabled = True
            End If
            Me.DROITE_BtnA.BringToFront()
            Me.DroiteBtn_B.BringToFront()
            Me.DROITE_BtnA.BackgroundImage = My.Resources.droitea
            Me.DroiteBtn_B.BackgroundImage = My.Resources.droiteb
        End If

    End Sub

    ''' <summary>
    ''' Same release rules as DROITE_keyunpress with left and right swapped; in "on" it toggles
    ''' through the shared CMDONSTATE.
    ''' </summary>
    Private Sub GAUCHE_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GAUCHE_BtnA.MouseUp, GAUCHE_BtnB.MouseUp

        COMMANDMOUSEDOWN = False

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If CMD = "norm" Or CMD = "pas" Then
                GaucheTimer.Enabled = False
            End If
            Me.GAUCHE_BtnA.BackgroundImage = Nothing
            Me.GAUCHE_BtnB.BackgroundImage = Nothing
            If CMD = "on" Then
                BasTimer.Enabled = False
                DroiteTimer.Enabled = False
                HautTimer.Enabled = False

                If CMDONSTATE = True Then
                    CMDONSTATE = False
                    GaucheTimer.Enabled = False
                    COMMANDTICKING = False
                ElseIf CMDONSTATE = False Then
                    GaucheTimer.Enabled = True
                    COMMANDTICKING = True
                    CMDONSTATE = True
                End If

            End If


        End If

        ' A right release here toggles DroiteTimer, matching the right-button press that lit the
        ' DROITE halves.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If CMD = "norm" Or CMD = "pas" Then
                DroiteTimer.Enabled = False
            End If
            Me.DROITE_BtnA.BackgroundImage = Nothing
            Me.DroiteBtn_B.BackgroundImage = Nothing
            If CMD = "on" Then
                BasTimer.Enabled = False
                GaucheTimer.Enabled = False
                HautTimer.Enabled = False

                If CMDONSTATE = True Then
                    CMDONSTATE = False
                    DroiteTimer.Enabled = False
                    COMMANDTICKING = False
                ElseIf CMDONSTATE = False Then
                    DroiteTimer.Enabled = True
                    COMMANDTICKING = True
                    CMDONSTATE = True
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Up arrow press: left starts HautTimer, right starts BasTimer, both only in "norm" or "pas"
    ''' mode.
    ''' </summary>
    Private Sub HAUT_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HAUT_BtnB.MouseDown, HAUT_BtnA.MouseDown

        COMMANDMOUSEDOWN = True

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If CMD = "norm" Or CMD = "pas" Then
                HautTimer.Enabled = True
            End If
            Me.HAUT_BtnA.BringToFront()
            Me.HAUT_BtnB.BringToFront()
            Me.HAUT_BtnA.BackgroundImage = My.Resources.hauta
            Me.HAUT_BtnB.BackgroundImage = My.Resources.hautb

        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If CMD = "norm" Or CMD = "pas" Then
                BasTimer.Enabled = True
            End If
            Me.BAS_BtnA.BringToFront()
            Me.BAS_BtnB.BringToFront()
            Me.BAS_BtnA.BackgroundImage = My.Resources.basa
            Me.BAS_BtnB.BackgroundImage = My.Resources.basb
        End If

    End Sub


    ''' <summary>
    ''' Up arrow release: it stops the held timer in "norm"/"pas", or, in "on", stops the other
    ''' three and toggles this one through CMDONSTATE.
    ''' </summary>
    Private Sub HAUT_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HAUT_BtnB.MouseUp, HAUT_BtnA.MouseUp

        COMMANDMOUSEDOWN = False

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If CMD = "norm" Or CMD = "pas" Then
                HautTimer.Enabled = False
            End If
            Me.HAUT_BtnA.BackgroundImage = Nothing
            Me.HAUT_BtnB.BackgroundImage = Nothing
            If CMD = "on" Then
                BasTimer.Enabled = False
                GaucheTimer.Enabled = False
                DroiteTimer.Enabled = False

                If CMDONSTATE = True Then
                    CMDONSTATE = False
                    HautTimer.Enabled = False
                    COMMANDTICKING = False
                ElseIf CMDONSTATE = False Then
                    HautTimer.Enabled = True
                    COMMANDTICKING = True
                    CMDONSTATE = True
                End If

            End If


        End If

        ' A right release acts on BasTimer and the BAS images, matching the right press that
        ' started the down direction.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If CMD = "norm" Or CMD = "pas" Then
                BasTimer.Enabled = False
            End If

            Me.BAS_BtnA.BackgroundImage = Nothing
            Me.BAS_BtnB.BackgroundImage = Nothing
            If CMD = "on" Then
                DroiteTimer.Enabled = False
                GaucheTimer.Enabled = False
                HautTimer.Enabled = False

                If CMDONSTATE = True Then
                    CMDONSTATE = False
                    BasTimer.Enabled = False
                    COMMANDTICKING = False
                ElseIf CMDONSTATE = False Then
                    COMMANDTICKING = True
                    BasTimer.Enabled = True
                    CMDONSTATE = True
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Mirror of HAUT_keypress: left drives BasTimer, right drives HautTimer.
    ''' </summary>
    Private Sub BAS_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BAS_BtnB.MouseDown, BAS_BtnA.MouseDown

        COMMANDMOUSEDOWN = True

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If CMD = "norm" Or CMD = "pas" Then
                BasTimer.Enabled = True
            End If
            Me.BAS_BtnA.BringToFront()
            Me.BAS_BtnB.BringToFront()
            Me.BAS_BtnA.BackgroundImage = My.Resources.basa
            Me.BAS_BtnB.BackgroundImage = My.Resources.basb
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If CMD = "norm" Or CMD = "pas" Then
                HautTimer.Enabled = True
            End If
            Me.HAUT_BtnA.BringToFront()
            Me.HAUT_BtnB.BringToFront()
            Me.HAUT_BtnA.BackgroundImage = My.Resources.hauta
            Me.HAUT_BtnB.BackgroundImage = My.Resources.hautb

        End If

    End Sub

    ''' <summary>
    ''' Down arrow release, same toggle logic as the other arrows, with left acting on BasTimer and
    ''' right on HautTimer.
    ''' </summary>
    Private Sub BAS_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BAS_BtnB.MouseUp, BAS_BtnA.MouseUp

        COMMANDMOUSEDOWN = False

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If CMD = "norm" Or CMD = "pas" Then
                BasTimer.Enabled = False
            End If
            Me.BAS_BtnA.BackgroundImage = Nothing
            Me.BAS_BtnB.BackgroundImage = Nothing
            If CMD = "on" Then
                DroiteTimer.Enabled = False
                GaucheTimer.Enabled = False
                HautTimer.Enabled = False

                If CMDONSTATE = True Then
                    CMDONSTATE = False
                    BasTimer.Enabled = False
                    COMMANDTICKING = False
                ElseIf CMDONSTATE = False Then
                    BasTimer.Enabled = True
                    COMMANDTICKING = True
                    CMDONSTATE = True
                End If

            End If


        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If CMD = "norm" Or CMD = "pas" Then
                HautTimer.Enabled = False
            End If
            Me.HAUT_BtnA.BackgroundImage = Nothing
            Me.HAUT_BtnB.BackgroundImage = Nothing
            If CMD = "on" Then
                BasTimer.Enabled = False
                GaucheTimer.Enabled = False
                DroiteTimer.Enabled = False

                If CMDONSTATE = True Then
                    CMDONSTATE = False
                    HautTimer.Enabled = False
                    COMMANDTICKING = False
                ElseIf CMDONSTATE = False Then
                    COMMANDTICKING = True
                    HautTimer.Enabled = True
                    CMDONSTATE = True
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sends the command once per click, as the serial string with suffix "4D0403" or the
    ''' PTZRControl code "AXON1", depending on PTZ; the MouseDown/MouseUp handlers below only change
    ''' the image.
    ''' </summary>
    Private Sub AUTO_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AUTO_BtnA.Click

        If CAMPUSHED <> "" And PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "4D0403")
        End If
        If CAMPUSHED <> "" And PTZ = True Then
            Video.AxCTDx91.PTZRControl("AXON1")
        End If

    End Sub

    Private Sub AUTO_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AUTO_BtnA.MouseDown
        Me.AUTO_BtnA.BackgroundImage = My.Resources.auto_push

    End Sub


    ''' <summary>
    ''' The image is cleared to Nothing on release, not replaced with a normal image.
    ''' </summary>
    Private Sub AUTO_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AUTO_BtnA.MouseUp
        Me.AUTO_BtnA.BackgroundImage = Nothing

    End Sub

    ''' <summary>
    ''' Sends one command per click, as the serial string with suffix "450403" or the PTZRControl
    ''' code "AT", and nothing when CAMPUSHED is empty.
    ''' </summary>
    Private Sub RAILSTOP_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RAILSTOP_Btn.Click

        If CAMPUSHED <> "" And PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "450403")
        End If
        If CAMPUSHED <> "" And PTZ = True Then
            Video.AxCTDx91.PTZRControl("AT")
        End If

    End Sub

    Private Sub RAILSTOP_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RAILSTOP_Btn.MouseDown
        Me.RAILSTOP_Btn.BackgroundImage = My.Resources.railstop_push

    End Sub
    Private Sub RAILSTOP_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RAILSTOP_Btn.MouseUp
        Me.RAILSTOP_Btn.BackgroundImage = My.Resources.railstop

    End Sub

    ''' <summary>
    ''' Rail commands are sent on MouseDown, once per press, and the release handler sends nothing.
    ''' Left sends the "440403" string or "ZO", right sends the "420403" string or "ZI".
    ''' </summary>
    Private Sub RAILGAUCHE_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RAILGAUCHE_Btn.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then

            If CAMPUSHED <> "" And PTZ = False Then
                Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "440403")

            End If
            If CAMPUSHED <> "" And PTZ = True Then
                Video.AxCTDx91.PTZRControl("ZO")

            End If
            Me.RAILGAUCHE_Btn.BackgroundImage = My.Resources.railgauche_push
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If CAMPUSHED <> "" And PTZ = False Then
                Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "420403")

            End If
            If CAMPUSHED <> "" And PTZ = True Then
                Video.AxCTDx91.PTZRControl("ZI")

            End If

            ' A right press on RAILGAUCHE_Btn shows the pressed image on RAILDROITE_Btn, not on
            ' the button that was clicked.
            Me.RAILDROITE_Btn.BackgroundImage = My.Resources.raildroite_push
        End If


    End Sub
    ''' <summary>
    ''' Restores the image on whichever control the matching press changed: RAILGAUCHE_Btn for the
    ''' left button, RAILDROITE_Btn for the right.
    ''' </summary>
    Private Sub RAILGAUCHE_keyunpress(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RAILGAUCHE_Btn.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.RAILGAUCHE_Btn.BackgroundImage = My.Resources.railgauche
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.RAILDROITE_Btn.BackgroundImage = My.Resources.raildroite
        End If

    End Sub


End Class
