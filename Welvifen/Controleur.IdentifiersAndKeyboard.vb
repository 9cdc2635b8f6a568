' Lets an operator choose an identifier, site and stabu from .in4 files in the Confs folder under
' the startup path, and drives the video control on the Video form from menus, the keyboard and a
' mic-level slider. Changing the site rebuilds the stabu list from the file named by
' Identifiant_Combo.Text. Selecting a stabu drops any live connection, saves the choice and runs
' CheckServ. Keys are read with GetKeyState, either once per KeyPress or by KeybTimer polling held
' keys. CAMPUSHED, PTZ and DISTANT decide which command each key sends. The movement timers are
' shared with mouse and joystick input through the COMMANDMOUSEDOWN, COMMANDTICKING and ISJOY
' flags.
Partial Public Class Controleur
    Inherits System.Windows.Forms.Form


    Private Sub SiteChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Site_Combo.SelectedValueChanged
        ' Rebuilds the list from scratch each time. Slot n is inserted only while the site's
        ' StabusActives count is greater than n-1, so at most four names appear. For example, a
        ' count of 2 inserts the names from SITEx-STABU1 and SITEx-STABU2 only.
        Stabu_Combo.Items.Clear()
        If OldStateR("SITE" & Site_Combo.SelectedIndex + 1, "StabusActives", "Integer", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") > 0 Then
            Stabu_Combo.Items.Insert(0, OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU1", "NomStabu", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4"))
        End If
        If OldStateR("SITE" & Site_Combo.SelectedIndex + 1, "StabusActives", "Integer", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") > 1 Then
            Stabu_Combo.Items.Insert(1, OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU2", "NomStabu", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4"))
        End If
        If OldStateR("SITE" & Site_Combo.SelectedIndex + 1, "StabusActives", "Integer", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") > 2 Then
            Stabu_Combo.Items.Insert(2, OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU3", "NomStabu", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4"))
        End If
        If OldStateR("SITE" & Site_Combo.SelectedIndex + 1, "StabusActives", "Integer", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") > 3 Then
            Stabu_Combo.Items.Insert(3, OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU4", "NomStabu", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4"))
        End If
        ' An Integer compares equal to Nothing when it is 0, so a stored default of 0 is treated
        ' as stabu 1. The 1-based default then becomes a 0-based index, so a default of 2 selects
        ' index 1.
        Dim DEFAULTSTABU As Integer = OldStateR("BOXCOMPORTEMENT", "BoxDefaultStabu", "Integer", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4")
        If DEFAULTSTABU = Nothing Then
            DEFAULTSTABU = 1
        End If
        Stabu_Combo.SelectedIndex = DEFAULTSTABU - 1
        ' OldStateW takes no file path, so the chosen site index is saved apart from the
        ' identifier's .in4 file.
        OldStateW("FORMS", "Site", Site_Combo.SelectedIndex)
    End Sub

    Private Sub StabuChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Stabu_Combo.SelectedValueChanged
        ' A stabu change must not leave a session open on the previous stabu, so any status above
        ' 0 disconnects before the new index is saved and CheckServ runs.
        If Video.AxCTDx91.GetCurStatus > 0 Then
            DeConnect()
        End If
        OldStateW("FORMS", "Stabu", Stabu_Combo.SelectedIndex)
        CheckServ()
    End Sub

    Private Sub deconnecttoolstrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deconnecttoolstrip.Click
        ' Stops playback before the server disconnect. If DECOWANTED was already set, camera 0 is
        ' selected first.
        Video.Playerstop()
        If DECOWANTED = True Then
            Cam0()
        End If
        DECOWANTED = True
        Video.AxCTDx91.DisConnectSvr()
        Video.eltaviklogo.Visible = True
        Video.ConnectedState.Visible = True
        ' Unlocks the identifier, site and stabu choices so another target can be picked, and puts
        ' the connect image back on the toggle button.
        Identifiant_Combo.Enabled = True
        Site_Combo.Enabled = True
        Stabu_Combo.Enabled = True
        CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.connect
    End Sub

    Private Sub SupprimerCetIdentifiantToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupprimerCetIdentifiantToolStripMenuItem.Click
        If MsgBox("Etes vous sur?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The file is deleted only on Yes. The lists are cleared and the identifiers reloaded
            ' either way, so the form always reflects what is on disk. The first identifier is
            ' selected when any remain.
            IO.File.Delete(Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4")
        End If
        Stabu_Combo.Items.Clear()
        Site_Combo.Items.Clear()
        PopulateIdentifiant()
        If Identifiant_Combo.Items.Count > 0 Then
            Identifiant_Combo.SelectedIndex = 0
        End If
    End Sub

    Private Sub NouvelIdentifiantDepuisFichierToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NouvelIdentifiantDepuisFichierToolStripMenuItem.Click
        OpenConf.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        If OpenConf.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim SELECTEDFILES() As String
            ' Only the first selected file is used. It is accepted when its name ends in ".in4",
            ' compared case-sensitively on the last four characters.
            SELECTEDFILES = OpenConf.FileNames
            Dim NAMELONG As String
            NAMELONG = My.Computer.FileSystem.GetName(SELECTEDFILES(0))
            If SELECTEDFILES(0).Substring(SELECTEDFILES(0).Length - 4) = ".in4" Then
                If IO.File.Exists(Application.StartupPath & "\Confs\" & NAMELONG) Then
                    If MsgBox("Le Fichier Existe Déja, Voulez vous l'écraser?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' On overwrite the identifier name is already listed, so the list is not
                        ' reloaded. The combo selects the name without its extension, so
                        ' "client.in4" becomes "client". Answering No leaves everything unchanged.
                        IO.File.Copy(SELECTEDFILES(0), Application.StartupPath & "\Confs\" & My.Computer.FileSystem.GetName(SELECTEDFILES(0)), True)
                        Identifiant_Combo.SelectedItem = NAMELONG.Substring(0, NAMELONG.Length - 4)
                    End If
                Else
                    ' A new file is copied without overwrite, and the identifier list is reloaded
                    ' before selecting it so that the new name exists as an item.
                    IO.File.Copy(SELECTEDFILES(0), Application.StartupPath & "\Confs\" & My.Computer.FileSystem.GetName(SELECTEDFILES(0)), False)
                    PopulateIdentifiant()
                    Identifiant_Combo.SelectedItem = NAMELONG.Substring(0, NAMELONG.Length - 4)
                End If
            Else
                MsgBox("Fichier Incompatible avec Lansato 4", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    Private Sub NouvelIdentifiantDepuisInternetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NouvelIdentifiantDepuisInternetToolStripMenuItem.Click
        Dim conftop As Boolean
        Dim vidtop As Boolean
        ' Both forms' TopMost flags are saved and cleared so the modal dialog cannot be covered by
        ' a topmost window. They are restored once the dialog closes.
        conftop = TopMost
        vidtop = Video.TopMost
        TopMost = False
        Video.TopMost = False
        conffromnet.ShowDialog()
        TopMost = conftop
        Video.TopMost = vidtop
    End Sub

    Public Sub KeyBoardHookPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Reads the physical key state with GetKeyState rather than the event's character,
        ' treating a negative result as pressed. Space sits outside the ElseIf chain, so it can
        ' toggle the video size in the same press as another command. The rest of the chain acts
        ' on at most one key, in the order written.
        If CA = True Then
            If GetKeyState(Keys.Space) < 0 Then
                If Video.Maximize.Enabled = True Then
                    Video.MaximizeVideo()
                Else
                    Video.NormalizeVideo()
                End If
            End If
            If GetKeyState(Keys.D3) < 0 Then
                cam3()
            ElseIf GetKeyState(Keys.D4) < 0 Then
                cam4()
            ElseIf GetKeyState(Keys.D1) < 0 Then
                cam1()
            ElseIf GetKeyState(Keys.D2) < 0 Then
                cam2()
            ElseIf GetKeyState(Keys.Q) < 0 Then
                DeConnect()
                CloseWelvifen()
            ElseIf GetKeyState(Keys.Back) < 0 Then
                ' Toggles the control's mute between 0 and -1 and keeps the mute image and button
                ' picture in step with it.
                If Video.AxCTDx91.GetSoundMute = 0 Then
                    Video.AxCTDx91.SetSoundMute(-1)
                    Video.MuteImg.Visible = True
                    Video.Mute_Btn.BackgroundImage = My.Resources.Mute_Btn_OFF
                Else
                    Video.AxCTDx91.SetSoundMute(0)
                    Video.MuteImg.Visible = False
                    Video.Mute_Btn.BackgroundImage = My.Resources.Mute_Btn_ON
                End If
            ElseIf GetKeyState(Keys.T) < 0 Then
                RELAIS_2()
            ElseIf GetKeyState(Keys.R) < 0 Then
                RELAIS_1()
            ElseIf GetKeyState(Keys.N) < 0 Then
                ' N cycles through the active stabus and wraps. With StabusActives = 3 and index
                ' 2, the test 2 < 2 fails and index 0 is selected. The new index then fires
                ' StabuChanged.
                If Stabu_Combo.SelectedIndex < OldStateR("SITE" & Site_Combo.SelectedIndex + 1, "StabusActives", "Integer", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") - 1 Then
                    Stabu_Combo.SelectedIndex = Stabu_Combo.SelectedIndex + 1
                Else
                    Stabu_Combo.SelectedIndex = 0
                End If
            ElseIf GetKeyState(Keys.E) < 0 And CAMPUSHED <> Nothing Then
                If CAMPUSHED <> Nothing And PTZ = False Then
                    ' Without PTZ, the camera value is placed between a fixed serial prefix and a
                    ' suffix. Only the suffix changes between the E, A, I, O and P keys. With PTZ,
                    ' a named command is sent through PTZRControl instead.
                    Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" + CAMPUSHED.ToString + "4E0403")
                End If
                If CAMPUSHED <> Nothing And PTZ = True Then
                    Video.AxCTDx91.PTZRControl("LU")
                End If
            ElseIf GetKeyState(Keys.B) < 0 Then
                ' B cycles through sites the same way, bounded by SitesActifs in the CLIENT
                ' section. The new index fires SiteChanged, which rebuilds the stabu list.
                If Site_Combo.SelectedIndex < OldStateR("CLIENT", "SitesActifs", "Integer", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") - 1 Then
                    Site_Combo.SelectedIndex = Site_Combo.SelectedIndex + 1
                Else
                    Site_Combo.SelectedIndex = 0
                End If
            ElseIf GetKeyState(Keys.D) < 0 Then
                ' D flips between local and distant mode. If the status is 7, the session is
                ' dropped and Connect is called again with LDUsed set.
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
            ElseIf GetKeyState(Keys.A) < 0 And CAMPUSHED <> Nothing Then
                If CAMPUSHED <> Nothing And PTZ = False Then
                    Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" + CAMPUSHED.ToString + "4D0403")
                End If
                If CAMPUSHED <> Nothing And PTZ = True Then
                    Video.AxCTDx91.PTZRControl("AXON1")
                End If
            ElseIf GetKeyState(Keys.I) < 0 Then
                If CAMPUSHED <> Nothing And PTZ = False Then
                    Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" + CAMPUSHED.ToString + "440403")
                End If
                If CAMPUSHED <> Nothing And PTZ = True Then
                    Video.AxCTDx91.PTZRControl("ZO")
                End If
            ElseIf GetKeyState(Keys.O) < 0 Then
                If CAMPUSHED <> Nothing And PTZ = False Then
                    Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" + CAMPUSHED.ToString + "450403")
                End If
                If CAMPUSHED <> Nothing And PTZ = True Then
                    Video.AxCTDx91.PTZRControl("AT")
                End If
            ElseIf GetKeyState(Keys.P) < 0 Then
                If CAMPUSHED <> Nothing And PTZ = False Then
                    Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" + CAMPUSHED.ToString + "420403")
                End If
                If CAMPUSHED <> Nothing And PTZ = True Then
                    Video.AxCTDx91.PTZRControl("ZI")
                End If
            ElseIf GetKeyState(Keys.Enter) < 0 Then
                ' Enter toggles the session: a status above 1 disconnects, anything lower
                ' connects.
                If (Video.AxCTDx91.GetCurStatus > 1) Then
                    DeConnect()
                Else
                    Connect()
                End If
            End If
        End If
    End Sub

    Private Sub KeybTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeybTimer.Tick
        ' Arrow and page keys only drive movement while the status is 7 and a camera is held in
        ' CAMPUSHED. Pressing a key starts the matching repeat timer.
        If (Video.AxCTDx91.GetCurStatus = 7) And CAMPUSHED <> Nothing Then
            If GetKeyState(Keys.Down) < 0 Then
                BasTimer.Enabled = True
            End If
            If GetKeyState(Keys.Right) < 0 Then
                DroiteTimer.Enabled = True
            End If
            If GetKeyState(Keys.Up) < 0 Then
                HautTimer.Enabled = True
            End If
            If GetKeyState(Keys.Left) < 0 Then
                GaucheTimer.Enabled = True
            End If
            If GetKeyState(Keys.PageDown) < 0 Then
                ZoomMoinsTimer.Enabled = True
            End If
            If GetKeyState(Keys.PageUp) < 0 Then
                ZoomPlusTimer.Enabled = True
            End If
            ' Released keys stop their timers only when no mouse command, ticking command or
            ' joystick axis is active. This way keyboard polling does not cancel movement started
            ' by another input.
            If COMMANDMOUSEDOWN = False And COMMANDTICKING = False And ISJOYX = False And ISJOYY = False And ISJOYZ = False Then
                If GetKeyState(Keys.Up) > -1 Then
                    HautTimer.Enabled = False
                End If
                If GetKeyState(Keys.Down) > -1 Then
                    BasTimer.Enabled = False
                End If
                If GetKeyState(Keys.Left) > -1 Then
                    GaucheTimer.Enabled = False
                End If
                If GetKeyState(Keys.Right) > -1 Then
                    DroiteTimer.Enabled = False
                End If
                If GetKeyState(Keys.PageUp) > -1 Then
                    ZoomPlusTimer.Enabled = False
                End If

                If GetKeyState(Keys.PageDown) > -1 Then
                    ZoomMoinsTimer.Enabled = False
                End If
            End If
        End If
        ' The speaker slider is Video.track's offset from Video.fond, kept between 1 and 100. Each
        ' tick moves it one pixel and sends the new offset as the volume. For example, offset 50
        ' with H held becomes 49 and SetSoundVolume(49) is called. H takes priority over Y, then
        ' 7, then 6. Exceptions from the control are ignored and the slider keeps its new
        ' position.
        If GetKeyState(Keys.H) < 0 And Video.track.Location.X - Video.fond.Location.X > 1 Then
            Try
                Video.track.Location = New Point(Video.track.Location.X - 1, Video.track.Location.Y)
                Video.AxCTDx91.SetSoundVolume(Video.track.Location.X - Video.fond.Location.X)
            Catch ex As Exception
            End Try
        Else
            If GetKeyState(Keys.Y) < 0 And Video.track.Location.X - Video.fond.Location.X < 100 Then
                Try
                    Video.track.Location = New Point(Video.track.Location.X + 1, Video.track.Location.Y)
                    Video.AxCTDx91.SetSoundVolume(Video.track.Location.X - Video.fond.Location.X)
                Catch ex As Exception
                End Try
            Else
                ' Keys 7 and 6 work the mic slider on this form the same way, sending the offset
                ' to SetMicVolume.
                If GetKeyState(Keys.D7) < 0 And track.Location.X - fond.Location.X < 100 Then
                    Try
                        track.Location = New Point(track.Location.X + 1, track.Location.Y)
                        Video.AxCTDx91.SetMicVolume(track.Location.X - fond.Location.X)
                    Catch ex As Exception
                    End Try
                Else
                    If GetKeyState(Keys.D6) < 0 And track.Location.X - fond.Location.X > 1 Then
                        Try
                            track.Location = New Point(track.Location.X - 1, track.Location.Y)
                            Video.AxCTDx91.SetMicVolume(track.Location.X - fond.Location.X)
                        Catch ex As Exception
                        End Try
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub fond_move(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fond.MouseMove
        ' Only a left-button drag with X from 1 to 100 counts. The slider is placed so its offset
        ' from fond equals e.X, the same scale KeybTimer uses, and e.X becomes the mic volume.
        If e.Button = Windows.Forms.MouseButtons.Left And e.X > 0 And e.X < 101 Then
            track.Location = New Point(fond.Location.X + e.X, fond.Location.Y)
            Try
                Video.AxCTDx91.SetMicVolume(e.X)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
            ' The mic level read back picks the last AudioConnect argument: 2 when it is below 2,
            ' otherwise 8.
            If Video.AxCTDx91.GetMicVolume < 2 Then
                Video.AxCTDx91.AudioConnect(0, 0, 0, 0, 0, 2)
            Else
                Video.AxCTDx91.AudioConnect(0, 0, 0, 0, 0, 8)
            End If
        End If
    End Sub

    Private Sub fond_mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fond.MouseDown
        ' Forwards a click to the move handler so a single press sets the level without a drag.
        fond_move(sender, e)
    End Sub

End Class
