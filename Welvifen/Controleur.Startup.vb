' Startup for the controller form runs when its window handle is created. It creates the working
' folders, applies branding and virtualized mode, and restores saved interface state from
' oldstate.my through OldStateR, writing defaults with CreateMyState first when that file is
' missing. LoadVideo restores the video window's geometry and toggles, and LoadMe selects the
' saved identifier's .in4 configuration before the connection-checking thread starts. Order
' matters: Confs must exist before the watcher path is set, the stray .in4 must be deleted before
' FIRSTBOOT is computed, and oldstate.my must exist before any OldStateR call.
Imports Microsoft.VisualBasic.Strings
Imports System.Threading

Partial Public Class Controleur
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every setting read here depends on work done earlier in the same method, so moving a block
    ''' up or down can change the result. For example, virtualized is set before CreateMyState and
    ''' feeds its default folders, and PopulateIdentifiant fills the combo that CreateMyState takes
    ''' its default identifier from.
    ''' </summary>
    Private Sub Démarrage(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.HandleCreated

        ' If the shield image cannot be obtained, the exception is swallowed and startup continues
        ' with the menu item left without the image.
        Try
            MettreÀJourToolStripMenuItem.Image = UacStuff.GetUacShieldImage
        Catch ex As Exception

        End Try
        ' The recording and photo folders created here are the default RecDir and PicDir that
        ' CreateMyState writes when not virtualized.
        If Not System.IO.Directory.Exists(Application.StartupPath & "\Enregistrements") Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & "\Enregistrements")
        End If
        If Not System.IO.Directory.Exists(Application.StartupPath & "\Photos") Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & "\Photos")
        End If
        If Not System.IO.Directory.Exists(Application.StartupPath & "\Confs") Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & "\Confs")
        End If

        ' FileSystemWatcher.Path throws ArgumentException for a folder that does not exist, so the
        ' Confs folder must be created above this line.
        ' Mono watches a path with "\" without any event, hence the system's separator.
        Me.FileSystemWatch.Path = (Application.StartupPath & "\Confs").Replace("\", IO.Path.DirectorySeparatorChar)
        assembli.Text = "v" & My.Application.Info.Version.ToString

        ' The default "Eltavik" is returned when the value is absent, so the alternate logos load
        ' only for an exact match.
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Eltavik\Welvifen\", "Brand", "Eltavik") = "BeldaDor" Then
            Logo.Image = My.Resources.Resources.beldadorlogo
            Video.eltaviklogo.Image = My.Resources.Resources.beldadorlogovideo
            config.PictureBox2.Image = My.Resources.Resources.beldadorlogovideo
        End If


        ' The mere presence of a file named virtualized in the startup folder forces distant mode.
        ' The flag must be set before CreateMyState runs, because it chooses the desktop as the
        ' default recording and photo folder.
        virtualized = System.IO.File.Exists(Application.StartupPath & "\virtualized")
        If virtualized Then
            DISTANT = True
            Me.LOCALDISTANT_Btn.BackgroundImage = My.Resources.Resources.distant
        End If

        ' This is the name an empty identifier produces with the path pattern used in LoadMe. It
        ' is removed before the identifiers are counted and PopulateIdentifiant runs.
        If System.IO.File.Exists(Application.StartupPath & "\Confs\.in4") Then
            System.IO.File.Delete(Application.StartupPath & "\Confs\.in4")
        End If
        ' FIRSTBOOT is True only when no .in4 file is left after the deletion above. LoadMe then
        ' shows the conffromnet dialog.
        If System.IO.Directory.GetFiles(Application.StartupPath & "\Confs", "*.in4").Length = 0 Then
            FIRSTBOOT = True
        Else
            FIRSTBOOT = False
        End If

        ' Both relay modes are reset to Relais on every start rather than restored from saved
        ' state.
        Relais1Mode = "Relais"
        Relais2Mode = "Relais"
        Video.AxCTDx91.SetControlKey(0)
        ' PopulateIdentifiant runs before CreateMyState so that the combo is filled when
        ' CreateMyState picks its first entry as the default identifier.
        PopulateIdentifiant()
        ' When oldstate.my is missing, it must be created here because every OldStateR call below
        ' reads from it.
        If Not System.IO.File.Exists(Application.StartupPath & "\oldstate.my") Then
            CreateMyState()
        End If
        SmBgState = OldStateR("FORMS", " SmBgState", "Boolean", Application.StartupPath & "\oldstate.my")

        If SmBgState Then
            SmbgSub(False)
        Else
            SmbgSub(True)
        End If

        maxmin_Renamed.Xbt = 0
        maxmin_Renamed.Ybt = 0
        maxmin_Renamed.Xtp = 62
        maxmin_Renamed.Ytp = 64

        Dim hWnd As Integer
        Dim result As Integer
        ' The joystick is captured and released immediately, then its initial position is read
        ' into myJoy. Each result is overwritten and never checked, so a missing joystick does not
        ' stop startup.
        result = joySetCapture(hWnd, JOYSTICKID1, 1, 0)
        result = joyReleaseCapture(JOYSTICKID1)
        result = joyGetPosEx(JOYSTICKID1, myJoy)

        CA = OldStateR("FORMS", "Clavier", "Boolean", Application.StartupPath & "\oldstate.my")
        MA = OldStateR("FORMS", "Manette", "Boolean", Application.StartupPath & "\oldstate.my")

        ' The controller's track is placed at fond's top-left corner.
        track.Location = New System.Drawing.Point(fond.Location.X, fond.Location.Y)

        ' The saved volume is both the volume and a pixel offset: the default HPVolume of 100 puts
        ' Video.track 100 pixels to the right of Video.fond. A failure to set the volume on the
        ' control is ignored.
        Video.varsound = OldStateR("FORMS", "HPVolume", "Integer", Application.StartupPath & "\oldstate.my")
        Video.track.Location = New System.Drawing.Point(Video.fond.Location.X + Video.varsound, Video.fond.Location.Y)
        Try
            Video.AxCTDx91.SetSoundVolume(Video.varsound)
        Catch ex As Exception

        End Try

        EacRecDir = OldStateR("FORMS", " EacRecDir", "String", Application.StartupPath & "\oldstate.my")
        Recdir = OldStateR("FORMS", " RecDir", "String", Application.StartupPath & "\oldstate.my")
        PicDir = OldStateR("FORMS", " PicDir", "String", Application.StartupPath & "\oldstate.my")

        ' Each picture slider is restored and then copied into BR, CN, CL and HU, so those values
        ' start equal to the sliders (50 each with the defaults).
        config.LumiereSet.Value = OldStateR("FORMS", "Lumiere", "Integer", Application.StartupPath & "\oldstate.my")
        BR = config.LumiereSet.Value
        config.ContrasteSet.Value = OldStateR("FORMS", "Contraste", "Integer", Application.StartupPath & "\oldstate.my")
        CN = config.ContrasteSet.Value
        config.CouleurSet.Value = OldStateR("FORMS", "Couleur", "Integer", Application.StartupPath & "\oldstate.my")
        CL = config.CouleurSet.Value
        config.SaturationSet.Value = OldStateR("FORMS", "Saturation", "Integer", Application.StartupPath & "\oldstate.my")
        HU = config.SaturationSet.Value

        ' The command and connection flags are reset before LoadVideo and before any connection
        ' path below runs.
        CMD = "norm"
        CMDONSTATE = "false"
        AUTOCONNECTING = False
        CONNECTED = False
        DECOWANTED = False


        'Affichage vidéo
        LoadVideo()

        ' The video control is stripped of its border and status bar, and its reconnect count is
        ' set to zero.
        Video.AxCTDx91.BorderThick = 0
        Video.AxCTDx91.StatusBarHeight = 0
        Video.AxCTDx91.SetReConnectNum(0)

        ' A single PorteHaut value controls the visibility of three controls, while PorteBas
        ' controls only one.
        PORTEHAUT_Btn.Visible = OldStateR("FORMS", "PorteHaut", "Boolean", Application.StartupPath & "\oldstate.my")
        PorteR.Visible = OldStateR("FORMS", "PorteHaut", "Boolean", Application.StartupPath & "\oldstate.my")
        PorteL.Visible = OldStateR("FORMS", "PorteHaut", "Boolean", Application.StartupPath & "\oldstate.my")
        PORTEBAS_Btn.Visible = OldStateR("FORMS", "PorteBas", "Boolean", Application.StartupPath & "\oldstate.my")

        Video.RatioLock = OldStateR("FORMS", "RatioLock", "Boolean", Application.StartupPath & "\oldstate.my")
        If Video.RatioLock Then
            Video.LockBtn.BackgroundImage = My.Resources._43lock
        Else
            Video.LockBtn.BackgroundImage = My.Resources._43unlock
        End If


        ' One saved latency drives all four direction timers, and another drives both zoom timers
        ' (80 ms by default). Timer.Interval rejects values below 1, so a saved 0 would throw
        ' here.
        config.TourelleSet.Value = OldStateR("FORMS", "TourelleLatency", "Integer", Application.StartupPath & "\oldstate.my")

        HautTimer.Interval = config.TourelleSet.Value
        BasTimer.Interval = config.TourelleSet.Value
        GaucheTimer.Interval = config.TourelleSet.Value
        DroiteTimer.Interval = config.TourelleSet.Value

        config.ZoomSet.Value = OldStateR("FORMS", "ZoomLatency", "Integer", Application.StartupPath & "\oldstate.my")

        ZoomMoinsTimer.Interval = config.ZoomSet.Value
        ZoomPlusTimer.Interval = config.ZoomSet.Value

        LumiereautoCheck.Checked = OldStateR("FORMS", "LumiereAuto", "Boolean", Application.StartupPath & "\oldstate.my")

        ' With neither a video nor a conf switch on the command line, the saved AutoConnect flag
        ' chooses between LoadMeAuto and LoadMe. AUTOCONNECTING is raised before LoadMeAuto runs.
        ' If either switch is present, BootFromSwitches handles the start instead.
        If sRecupererParamLigneCommande("video") = "" And sRecupererParamLigneCommande("conf") = "" Then
            AUTOCONNECT.Checked = OldStateR("FORMS", "AutoConnect", "Boolean", Application.StartupPath & "\oldstate.my")
            If AUTOCONNECT.Checked Then
                AUTOCONNECTING = True
                LoadMeAuto()
            Else
                LoadMe()
            End If
        Else
            BootFromSwitches()
        End If
    End Sub
    ''' <summary>
    ''' CreateMyState writes default values for every FORMS key that startup reads. The layout
    ''' depends on the primary screen's working width: a 1024-pixel-wide area gets the 714x585
    ''' window at X 732, while 1280 gets 836x685 at X 842.
    ''' </summary>
    Sub CreateMyState()

        OldStateW("FORMS", "LastState", "NORM")


        If 1120 > Screen.PrimaryScreen.WorkingArea.Width Then
            OldStateW("FORMS", "LastWidth", "714")
            OldStateW("FORMS", "LastHeight", "585")
            OldStateW("FORMS", "LastLocPosHeight", "3")
            OldStateW("FORMS", "LastLocPosWidth", "15")
            OldStateW("FORMS", "LastLocPosY", "3")
            OldStateW("FORMS", "LastLocPosX", "732")
            OldStateW("FORMS", "SmBgState", "False")
        Else
            OldStateW("FORMS", "LastWidth", "836")
            OldStateW("FORMS", "LastHeight", "685")
            OldStateW("FORMS", "LastLocPosHeight", "5")
            OldStateW("FORMS", "LastLocPosWidth", "4")
            OldStateW("FORMS", "LastLocPosY", "5")
            OldStateW("FORMS", "LastLocPosX", "842")
            OldStateW("FORMS", "SmBgState", "True")
        End If
        OldStateW("FORMS", "SingleInstance", "True")
        OldStateW("FORMS", "Manette", "False")
        OldStateW("FORMS", "Clavier", "True")
        OldStateW("FORMS", "HPVolume", "100")
        OldStateW("FORMS", "MAGNET", "True")
        OldStateW("FORMS", "Target", "False")
        OldStateW("FORMS", "Player", "True")
        OldStateW("FORMS", "PorteHaut", "True")
        OldStateW("FORMS", "PorteBas", "True")

        ' When the combo is empty, setting index 0 throws and is ignored. SelectedItem then stays
        ' Nothing, which Visual Basic compares as equal to an empty string, so the identifier AHA
        ' is written.
        Try
            Identifiant_Combo.SelectedIndex = 0
        Catch ex As Exception

        End Try


        If Identifiant_Combo.SelectedItem <> "" Then
            OldStateW("FORMS", "Identifiant", Identifiant_Combo.SelectedItem)
        Else
            OldStateW("FORMS", "Identifiant", "AHA")
        End If


        OldStateW("FORMS", "Distant", "True")
        OldStateW("FORMS", "Canal", "1")
        OldStateW("FORMS", "AutoConnect", "False")
        OldStateW("FORMS", "Site", CStr(0))
        OldStateW("FORMS", "Stabu", CStr(0))
        OldStateW("FORMS", "AutoConnectIdent", "AHA")
        OldStateW("FORMS", "RatioLock", "True")
        OldStateW("FORMS", "Lumiere", "50")
        OldStateW("FORMS", "Contraste", "50")
        OldStateW("FORMS", "Couleur", "50")
        OldStateW("FORMS", "Saturation", "50")
        OldStateW("FORMS", "ZoomLatency", "80")
        OldStateW("FORMS", "TourelleLatency", "80")
        OldStateW("FORMS", "LumiereAuto", "True")
        OldStateW("FORMS", "seq_delai", "10000")
        OldStateW("FORMS", "seq_ordre", "1234")
        Dim SetupEac As String = ""
        Try
            ' Registry.GetValue returns Nothing when the key is absent, so ToString throws. The
            ' catch leaves SetupEac empty, and the fixed fallback folder is written below.
            SetupEac = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\NSIS_EAC", "Install_Dir", "").ToString()
        Catch ex As Exception

        End Try


        If SetupEac = "" Then
            OldStateW("FORMS", "EacRecDir", "C:\Eltavik\EAC\Enregistrements")
        Else
            OldStateW("FORMS", "EacRecDir", SetupEac & "\Enregistrements")
        End If

        ' virtualized was set in Démarrage before this method could be called, so the desktop
        ' defaults apply in virtualized mode.
        If virtualized Then
            OldStateW("FORMS", "RecDir", My.Computer.FileSystem.SpecialDirectories.Desktop)
            OldStateW("FORMS", "PicDir", My.Computer.FileSystem.SpecialDirectories.Desktop)
        Else
            OldStateW("FORMS", "RecDir", Application.StartupPath & "\Enregistrements")
            OldStateW("FORMS", "PicDir", Application.StartupPath & "\Photos")
        End If
    End Sub
    ''' <summary>
    ''' LoadVideo restores the video window from the saved geometry and toggles, shows it, and
    ''' always returns 0.
    ''' </summary>
    Function LoadVideo()

        Video.LastLocPosWidth = OldStateR("FORMS", "LastLocPosWidth", "Integer", Application.StartupPath & "\oldstate.my")
        Video.LastLocPosHeight = OldStateR("FORMS", "LastLocPosHeight", "Integer", Application.StartupPath & "\oldstate.my")
        Video.LastWidth = OldStateR("FORMS", "LastWidth", "Integer", Application.StartupPath & "\oldstate.my")
        Video.LastHeight = OldStateR("FORMS", "LastHeight", "Integer", Application.StartupPath & "\oldstate.my")
        Video.LastState = OldStateR("FORMS", "LastState", "String", Application.StartupPath & "\oldstate.my")


        ' MAGNET is held False while the windows are positioned and is only restored from the file
        ' afterwards.
        Video.MAGNET = False

        Video.LastLocPosX = OldStateR("FORMS", "LastLocPosX", "Integer", Application.StartupPath & "\oldstate.my")
        Video.LastLocPosY = OldStateR("FORMS", "LastLocPosY", "Integer", Application.StartupPath & "\oldstate.my")
        ' The controller form goes to LastLocPosX/Y, while the video window uses
        ' LastLocPosWidth/Height as its location further down.
        Me.Location = New System.Drawing.Point(Video.LastLocPosX, Video.LastLocPosY)
        ' Only MAX and NORM are acted on. Any other saved state leaves the video window at its
        ' designer position and size.
        If Video.LastState = "MAX" Then
            Video.MaximizeVideoOnLoad()
        End If
        If Video.LastState = "NORM" Then
            Video.Normalize.BackgroundImage = My.Resources.videonorm_push
            Video.Location = New System.Drawing.Point(Video.LastLocPosWidth, Video.LastLocPosHeight)
            Video.ClientSize = New System.Drawing.Size(OldStateR("FORMS", "LastWidth", "Integer", Application.StartupPath & "\oldstate.my"), OldStateR("FORMS", "LastHeight", "Integer", Application.StartupPath & "\oldstate.my"))
        End If

        If OldStateR("FORMS", "Target", "Boolean", Application.StartupPath & "\oldstate.my") Then
            Video.TargetOn()
        Else
            Video.TargetOff()
        End If

        Video.MAGNET = OldStateR("FORMS", "MAGNET", "Boolean", Application.StartupPath & "\oldstate.my")
        If Video.MAGNET Then
            MAGNET_Btn.BackgroundImage = My.Resources.magnet_on
        Else
            MAGNET_Btn.BackgroundImage = My.Resources.magnet
        End If

        If OldStateR("FORMS", "Player", "Boolean", Application.StartupPath & "\oldstate.my") Then
            Video.PlayerOn()
        Else
            Video.PlayerOff()
        End If

        ' The video window is shown only after its position, size, target, magnet and player state
        ' have been applied.
        Video.Show()
        Return 0
    End Function
    ''' <summary>
    ''' LoadMe applies the saved identifier's .in4 configuration, shows the first-boot dialog, may
    ''' start an update check, and then starts the server checks. It always returns 0.
    ''' </summary>
    Function LoadMe()
        If System.IO.File.Exists(Application.StartupPath & "\Confs\" & OldStateR("FORMS", "Identifiant", "String", Application.StartupPath & "\oldstate.my") & ".in4") Then
            ' Choosing the identifier writes the .in4's default site and stabu: the saved ones come first.
            Dim SAVEDSITE As Integer = OldStateR("FORMS", "Site", "Integer", Application.StartupPath & "\oldstate.my")
            Dim SAVEDSTABU As Integer = OldStateR("FORMS", "Stabu", "Integer", Application.StartupPath & "\oldstate.my")
            Identifiant_Combo.SelectedItem = OldStateR("FORMS", "Identifiant", "String", Application.StartupPath & "\oldstate.my")
            ' removehireslores runs between selecting the identifier and restoring the saved site
            ' and stabu indices.
            removehireslores()
            ' A saved index that is outside the combo's range makes SelectedIndex throw, and
            ' nothing here catches it.
            Site_Combo.SelectedIndex = SAVEDSITE
            Stabu_Combo.SelectedIndex = SAVEDSTABU
            ' The section name uses 1-based indices: site index 0 with stabu index 1 reads
            ' SITE1-STABU2. Any value other than Distant or Local leaves DISTANT as it was, for
            ' example True from virtualized.
            If OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "EacLocalDistant", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") = "Distant" Then
                DISTANT = True
            End If
            If OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "EacLocalDistant", "String", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4") = "Local" Then
                DISTANT = False
            End If
            If DISTANT = False Then
                Me.LOCALDISTANT_Btn.BackgroundImage = My.Resources.local
            Else
                Me.LOCALDISTANT_Btn.BackgroundImage = My.Resources.distant
            End If

            ' A Canal of 1 shows the hires image and 2 shows the lores image. Any other value
            ' leaves the button image unchanged.
            Video.HIRESLORESVAL = OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "Canal", "Short", Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4")

            If Video.HIRESLORESVAL = 1 Then
                Video.HiResLoRes.BackgroundImage = My.Resources.hires
            End If
            If Video.HIRESLORESVAL = 2 Then
                Video.HiResLoRes.BackgroundImage = My.Resources.lores
            End If
        End If

        ' The dialog is shown modally with a tool-window border and is then reset to borderless at
        ' 245x102, so a later showing uses that form.
        If FIRSTBOOT Then
            conffromnet.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
            conffromnet.ShowDialog()
            conffromnet.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            conffromnet.ClientSize = New System.Drawing.Size(245, 102)

        End If


        Try

            ' The update check runs only on Sundays from 13:00 onwards, because the hour must
            ' exceed 12, and only when a ping succeeds. The download completes asynchronously
            ' through GetVersion's events, and a failing ping or request is swallowed.
            If System.DateTime.Now.DayOfWeek = DayOfWeek.Sunday And TimeOfDay.Hour > 12 Then
                If My.Computer.Network.Ping("vendor.example") Then
                    GetVersion.DownloadStringAsync(New Uri("http://support.vendor.example/upd/welvifen"))
                End If
            End If
        Catch ex As Exception

        End Try

        ' CheckServ runs once synchronously, then BackGroundCheckServ_DoWork continues on a
        ' background thread, which does not keep the process alive when the forms close.
        CheckServ()

        trd = New Thread(AddressOf Me.BackGroundCheckServ_DoWork)
        trd.IsBackground = True
        trd.Start()
        Return 0
    End Function


End Class
