Imports System
Imports System.Text
Imports System.IO
Imports System.IO.Ports

Partial Public Class Controleur
    Inherits Form

#Region "Reglages Capturé(e)"
#Region "Cam4"
    ''' <summary>
    ''' Three cases by server type and status. If the type is not "CTSV-MP4-4DD" and status is 7,
    ''' only indicators change. For the "CTSV-MP4-4DD" type the camera is part of the stream
    ''' requested in Connect, so changing camera means disconnecting and reconnecting. The second
    ''' test does not check status, so with that type the status 0 and 1..6 branches are never
    ''' reached.
    ''' </summary>
    Public Sub cam2()

        'Si on est connecté et que la Cam2 n'est pas déjà sélectionnée
        If Video.AxCTDx91.GetCurStatus() = 7 And (OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "ServType", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4") <> "CTSV-MP4-4DD") Then
            'Met a jour les indicateurs visuels
            LaterCam2.Enabled = True  'Pour eviter la désynchronisation

            ' Cam820 and SaveState_Btn_Click read this text, and SaveState_Btn_Click maps only "",
            ' "FF" and "02".."04".
            CAMPUSHED = "02"
            Cam2Highlight.Image = My.Resources.cam2_selected
            Cam1Highlight.Image = My.Resources.cam1_not_selected
            Cam3Highlight.Image = My.Resources.cam3_not_selected
            Cam4Highlight.Image = My.Resources.cam4_not_selected

            ' LS and CS are the values read by the last Connect. The test is LS <= hour < CS. With
            ' LS=7 and CS=20 it holds from 07:00 to 19:59. And does not short-circuit, so all
            ' three parts are always evaluated.
            If Now.Hour > (LS - 1) And Now.Hour < CS And LumiereautoCheck.Checked = True Then 'Lance la lumiere Auto
                Cam820Timer.Enabled = True
            End If
            'Sinon si on a une box 04D03D
        ElseIf OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "ServType", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4") = "CTSV-MP4-4DD" Then
            'Et si la camera selectionnée est déjà activée
            If CAMPUSHED = "02" And Video.AxCTDx91.GetCurStatus() > 0 Then
                'S'occupe juste des indicateurs
                LaterCam2.Enabled = True  'Pour eviter la désynchronisation


                Cam2Highlight.Image = My.Resources.cam2_selected
                Cam1Highlight.Image = My.Resources.cam1_not_selected
                Cam3Highlight.Image = My.Resources.cam3_not_selected
                Cam4Highlight.Image = My.Resources.cam4_not_selected


                If Now.Hour > (LS - 1) And Now.Hour < CS And LumiereautoCheck.Checked = True Then 'Lance la lumiere Auto
                    Cam820Timer.Enabled = True
                End If
            Else
                LDUsed = False
                CAMPUSHED = "02"
                ' Connect turns this number into the stream index, so it must be set before
                ' Connect runs.
                CAMINITIATED = 2
                ' During auto-connect the camera choice is only recorded; the reconnect is left to
                ' the auto-connect path.
                If AUTOCONNECTING = False Then
                    Video.AxCTDx91.DisConnectSvr()
                    Connect()
                End If
            End If


            ' Connexion si déconnecté
        ElseIf Video.AxCTDx91.GetCurStatus() = 0 Then
            CAMINITIATED = 2
            Connect()
            'Reconnexion si spiral
        ElseIf Video.AxCTDx91.GetCurStatus() > 0 And Video.AxCTDx91.GetCurStatus() < 7 Then
            Video.AxCTDx91.DisConnectSvr()
            CAMINITIATED = 2
            Connect()


        End If
        ' Runs on every path, including a camera click that leaves the connection as it was, and
        ' ends any auto-connect pass.
        CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.deconnect
        AUTOCONNECTING = False
    End Sub
    Public Sub cam3()


        'Si on est connecté et que la Cam3 n'est pas déjà sélectionnée
        If Video.AxCTDx91.GetCurStatus() = 7 And (OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "ServType", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4") <> "CTSV-MP4-4DD") Then
            'Met a jour les indicateurs visuels
            LaterCam3.Enabled = True  'Pour eviter la désynchronisation

            CAMPUSHED = "03"
            Cam3Highlight.Image = My.Resources.cam3_selected
            Cam2Highlight.Image = My.Resources.cam2_not_selected
            Cam1Highlight.Image = My.Resources.cam1_not_selected
            Cam4Highlight.Image = My.Resources.cam4_not_selected

            If Now.Hour > (LS - 1) And Now.Hour < CS And LumiereautoCheck.Checked = True Then 'Lance la lumiere Auto
                Cam820Timer.Enabled = True
            End If
            'Sinon si on a une box 04D03D
        ElseIf OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "ServType", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4") = "CTSV-MP4-4DD" Then
            'Et si la camera selectionnée est déjà activée
            If CAMPUSHED = "03" And Video.AxCTDx91.GetCurStatus() > 0 Then
                'S'occupe juste des indicateurs
                LaterCam3.Enabled = True  'Pour eviter la désynchronisation


                Cam3Highlight.Image = My.Resources.cam3_selected
                Cam2Highlight.Image = My.Resources.cam2_not_selected
                Cam1Highlight.Image = My.Resources.cam1_not_selected
                Cam4Highlight.Image = My.Resources.cam4_not_selected

                If Now.Hour > (LS - 1) And Now.Hour < CS And LumiereautoCheck.Checked = True Then 'Lance la lumiere Auto
                    Cam820Timer.Enabled = True
                End If
            Else
                LDUsed = False
                CAMPUSHED = "03"
                CAMINITIATED = 3
                If AUTOCONNECTING = False Then
                    Video.AxCTDx91.DisConnectSvr()
                    Connect()
                End If
            End If


            'Connexion si déconnecté
        ElseIf Video.AxCTDx91.GetCurStatus() = 0 Then
            CAMINITIATED = 3
            Connect()
            'Reconnexion si spiral
        ElseIf Video.AxCTDx91.GetCurStatus() > 0 And Video.AxCTDx91.GetCurStatus() < 7 Then
            Video.AxCTDx91.DisConnectSvr()
            CAMINITIATED = 3
            Connect()


        End If
        CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.deconnect
        AUTOCONNECTING = False
    End Sub
    Public Sub cam4()

        'Si on est connecté et que la Cam4 n'est pas déjà sélectionnée
        If Video.AxCTDx91.GetCurStatus() = 7 And (OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "ServType", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4") <> "CTSV-MP4-4DD") Then
            'Met a jour les indicateurs visuels
            LaterCam4.Enabled = True  'Pour eviter la désynchronisation

            CAMPUSHED = "04"
            Cam4Highlight.Image = My.Resources.cam4_selected
            Cam2Highlight.Image = My.Resources.cam2_not_selected
            Cam3Highlight.Image = My.Resources.cam3_not_selected
            Cam1Highlight.Image = My.Resources.cam1_not_selected

            If Now.Hour > (LS - 1) And Now.Hour < CS And LumiereautoCheck.Checked = True Then 'Lance la lumiere Auto
                Cam820Timer.Enabled = True
            End If
            'Sinon si on a une box 04D03D
        ElseIf OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "ServType", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4") = "CTSV-MP4-4DD" Then
            'Et si la camera selectionnée est déjà activée
            If CAMPUSHED = "04" And Video.AxCTDx91.GetCurStatus() > 0 Then
                'S'occupe juste des indicateurs
                LaterCam4.Enabled = True  'Pour eviter la désynchronisation


                Cam4Highlight.Image = My.Resources.cam4_selected
                Cam2Highlight.Image = My.Resources.cam2_not_selected
                Cam3Highlight.Image = My.Resources.cam3_not_selected
                Cam1Highlight.Image = My.Resources.cam1_not_selected

                If Now.Hour > (LS - 1) And Now.Hour < CS And LumiereautoCheck.Checked = True Then 'Lance la lumiere Auto
                    Cam820Timer.Enabled = True
                End If
            Else
                LDUsed = False
                CAMPUSHED = "04"
                CAMINITIATED = 4
                If AUTOCONNECTING = False Then
                    Video.AxCTDx91.DisConnectSvr()
                    Connect()
                End If
            End If
            'Connexion si déconnecté
        ElseIf Video.AxCTDx91.GetCurStatus() = 0 Then
            CAMINITIATED = 4
            Connect()
            'Reconnexion si spiral
        ElseIf Video.AxCTDx91.GetCurStatus() > 0 And Video.AxCTDx91.GetCurStatus() < 7 Then
            Video.AxCTDx91.DisConnectSvr()
            CAMINITIATED = 4
            Connect()


        End If
        CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.deconnect
        AUTOCONNECTING = False

    End Sub
    ''' <summary>
    ''' One-shot. The timer disables itself first, so each enable in camN sends exactly one command.
    ''' CAMPUSHED is spliced verbatim into the serial string.
    ''' </summary>
    Private Sub Cam820(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cam820Timer.Tick
        Cam820Timer.Enabled = False
        If PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102" & CAMPUSHED.ToString & "4E0403")
        End If
        If PTZ = True Then
            Video.AxCTDx91.PTZRControl("LU")
        End If

    End Sub

#End Region
#End Region

    ''' <summary>
    ''' Needs identifier, stabu and site all non-empty. Otherwise nothing is read or sent. LS, CS
    ''' and PTZ are refreshed here, so camN and Cam820 use the values from the last connect.
    ''' </summary>
    Public Overloads Sub Connect()


        If Identifiant_Combo.Text <> "" And Stabu_Combo.Text <> "" And Site_Combo.Text <> "" Then
            'Adjust Video aux ratios
            Video.AdjustVideo()

            Dim iStream As Integer

            'La connection est desirée
            DECOWANTED = False


            'Met a Jour Lever Et Coucher De Soleil
            LS = OldStateR("OPTIONS", "LeverSoleil", "Integer", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4")
            CS = OldStateR("OPTIONS", "CoucherSoleil", "Integer", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4")

            'Met a jour le paramètre de la camera motorisée
            PTZ = OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "PlaMobil", "Boolean", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4")

            'Va chercher les adresse et ports sur le ini
            Dim suser As String = OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "Login", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4")
            Dim spass As String = OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "Pass", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4")


            Dim iPort As Short = OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "Port", "Short", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4")


            'Si l'appareil est une 43D
            If OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "ServType", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4") <> "CTSV-MP4-4DD" Then

                'Recupere le mode de la cam44
                iStream = Video.HIRESLORESVAL

            Else
                'Sinon on prend le mode de la box: Mode full = Mode Full >>> Mode Low = Mode Low
                If Video.HIRESLORESVAL = 1 Then
                    ' Compared with Nothing, a numeric CAMINITIATED of 0 also matches, so no
                    ' camera chosen yet means stream 1.
                    If CAMINITIATED = Nothing Then
                        iStream = 1
                    Else
                        iStream = CAMINITIATED
                    End If

                ElseIf Video.HIRESLORESVAL = 2 Then
                    ' Low mode uses the camera number plus 4. Camera 3 gives stream 7, and camera
                    ' 3 in full mode gives stream 3; no camera chosen yet means camera 1, stream 5.
                    ' If HIRESLORESVAL is neither 1 nor 2, iStream stays 0.
                    If CAMINITIATED = Nothing Then
                        iStream = 5
                    Else
                        iStream = CAMINITIATED + 4
                    End If

                End If

            End If

            'Va chercher l'adresse sir
            Dim sAdresse As String

            ' Exactly one of the two reads fills sAdresse: DnsDistante when distant, IpLocale
            ' otherwise.
            If DISTANT = True Then
                sAdresse = OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "DnsDistante", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4")
            End If
            'On Override l'adresse si on doit se connecter en LOCAL
            If DISTANT = False Then
                sAdresse = OldStateR("SITE" & Site_Combo.SelectedIndex + 1 & "-STABU" & Stabu_Combo.SelectedIndex + 1, "IpLocale", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4")
            End If


            'Regle le format d'affichage du client à 4:3. #Formats Disponibles."
            Video.AxCTDx91.ViewOption = 4


            'Active le helpTimer
            LDHelpTimer.Enabled = False
            ' Disabling then enabling restarts the timer's interval from now, even if it was
            ' already running.
            LDHelpTimer.Enabled = True

            'Lance la commande de connexion
            Video.AxCTDx91.ConnectSvr(suser, spass, "", sAdresse, iPort, 1, iStream, 1)

            'Desactive les combos
            Identifiant_Combo.Enabled = False
            Stabu_Combo.Enabled = False
            Site_Combo.Enabled = False
            ' Mono leaves the keys with a disabled combo (Windows moves the focus away): the arrows would change it.
            Me.Focus()


        Else
            MsgBox("Vous devez selectionner identifiant, site et stabu avant de vous connecter!", MsgBoxStyle.Information)
        End If


    End Sub
    Public Overloads Function DeConnect()
        'Arrete le helpTimer
        LDHelpTimer.Enabled = False

        Video.Playerstop()

        'Eteint le projecteur
        Cam0()

        'Active la procedure d'arret par comparaison
        DECOWANTED = True


        If PTZ = False Then
            Video.AxCTDx91.BypassSerialData("BYB19200=1B0102F04304030102044304030102034304030102024304030102FF430403")
        End If
        If PTZ = True Then
            Video.AxCTDx91.MovePreset(5)
        End If

        'Ferme la connection
        Try
            Video.AxCTDx91.DisConnectSvr()
        Catch ex As Exception
            'Ignore if disconnected
        End Try

        'Replace Logo
        Video.eltaviklogo.Visible = True
        Video.ConnectedState.Visible = True

        'Reactive Le Combo identifiant
        Identifiant_Combo.Enabled = True
        Stabu_Combo.Enabled = True
        Site_Combo.Enabled = True

        ' Always 0.
        Return 0
    End Function

    'Permet de faire bouger le form
    Private Sub Contour_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, Progress.MouseDown, Logo.MouseDown, assembli.MouseDown, FondMovable.MouseDown

        ' ReleaseCapture plus WM_NCLBUTTONDOWN with hit-test HTCAPTION makes Windows treat the
        ' press as a title-bar drag, which moves the borderless window. This only happens with the
        ' left button while Video.Maximize is enabled.
        If Video.Maximize.Enabled = True AndAlso e.Button = MouseButtons.Left Then
            ReleaseCapture()
            SendMessage(Me.Handle.ToInt32(), WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If

        Video.Focus()
        Me.Focus()

    End Sub

    Private Sub Me_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        'S'occupe de la fenetre principale en tant que droppable
        'Envoie le nom d'un fichier sur le controleur, vérifie s'il est .in4 et le copie le cas échéant
        'Ou demande une confirmation si besoin

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub Me_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Dim ConfToDrop() As String
        Dim FilenameToDrop As String

        ConfToDrop = e.Data.GetData(DataFormats.FileDrop)
        ' Only the first dropped file is used; the others are ignored.
        FilenameToDrop = My.Computer.FileSystem.GetName(ConfToDrop(0))

        ' The comparison is case-sensitive, so ".IN4" is rejected.
        If (ConfToDrop(0).Substring(ConfToDrop(0).Length - 4) = ".in4") Then
            If File.Exists(Application.StartupPath & "\Confs\" & FilenameToDrop) Then
                If (MsgBox("Le Fichier Existe Déja, Voulez vous l'écraser?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                    File.Copy(ConfToDrop(0), Application.StartupPath & "\Confs\" & My.Computer.FileSystem.GetName(ConfToDrop(0)), True)
                    ' Setting SelectedItem raises SelectedValueChanged, which reloads the sites
                    ' through ConfigChanged. The file already existed, so the list needs no
                    ' refresh.
                    Identifiant_Combo.SelectedItem = FilenameToDrop.Substring(0, FilenameToDrop.Length - 4)
                End If
            Else
                File.Copy(ConfToDrop(0), Application.StartupPath & "\Confs\" & My.Computer.FileSystem.GetName(ConfToDrop(0)), False)
                ' Refreshes the list first so the new name exists as an item before it is
                ' selected.
                PopulateIdentifiant()
                Identifiant_Combo.SelectedItem = FilenameToDrop.Substring(0, FilenameToDrop.Length - 4)
            End If
        Else
            MsgBox("Fichier Incompatible avec Lansato 4", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Writes to FichierA, not to the identifier's .in4. Returns True when
    ''' WritePrivateProfileString reports success (non-zero).
    ''' </summary>
    Public Function OldStateW(ByVal Section As String, ByVal Cle As String, ByVal Valeur As String) As Boolean
        ' Ecrit une valeur dans la section d'INI légalement basée dans le repertoire
        Dim lReturn As Boolean = WritePrivateProfileString(Section, Cle, Valeur, FichierA) <> 0
        Return lReturn

    End Function

    ''' <summary>
    ''' Writes to the .in4 of the identifier currently shown, so an identifier must be selected for
    ''' this to land in the right file.
    ''' </summary>
    Public Function SaveAutoConnect(ByVal Section As String, ByVal Cle As String, ByVal Valeur As String) As Boolean
        ' Ecrit une valeur dans la section d'INI légalement basée dans le repertoire
        Dim FichierP As String = Application.StartupPath & "\Confs\" & Identifiant_Combo.Text & ".in4"
        Dim lReturn As Boolean = WritePrivateProfileString(Section, Cle, Valeur, FichierP) <> 0
        Return lReturn

    End Function


    ''' <summary>
    ''' Reads one key of an INI file and returns it as text. The default passed for a missing key is
    ''' an empty string, which "Integer" reads as 0. For "Integer", "Boolean", "Short" and "Byte"
    ''' the text goes through CInt, CBool, CShort or CByte, so a non-numeric value, or an empty one
    ''' but for "Integer", throws InvalidCastException. Any other LpType returns Nothing.
    ''' </summary>
    Public Function OldStateR(ByVal Entete As String, ByVal Variable As String, ByVal LpType As String, ByVal File As String) As String
        Dim value As String = ""
        Dim sb As New StringBuilder(MAX_ENTRY)
        Dim LR As Integer
        LR = GetPrivateProfileString(Entete, Variable, value, sb, MAX_ENTRY, File)
        If LpType = "String" Then
            Return (sb.ToString)
        ElseIf LpType = "Integer" Then
            Dim tmp As String
            tmp = sb.ToString
            If tmp = "" Then tmp = "0"
            Return (CStr(CInt(tmp)))
        ElseIf LpType = "Boolean" Then
            Return (CStr(CBool(sb.ToString)))
        ElseIf LpType = "Short" Then
            ' CShort throws OverflowException outside -32768..32767, so a stored port of 40000
            ' fails here rather than being truncated.
            Return (CStr(CShort(sb.ToString)))
        ElseIf LpType = "Byte" Then
            Return (CStr(CByte(sb.ToString)))
        End If
    End Function

    Public Function BootFromSwitches()

        'Charge la video si la commande existe
        If sRecupererParamLigneCommande("video") <> "" Then
            LoadMe()
            Video.PlayVid(sRecupererParamLigneCommande("video"))
        End If

        If sRecupererParamLigneCommande("conf") <> "" Then
            Dim FilenameToDrop As String

            FilenameToDrop = My.Computer.FileSystem.GetName(sRecupererParamLigneCommande("conf"))

            If File.Exists(Application.StartupPath & "\Confs\" & FilenameToDrop) Then
                ' If overwrite is refused, the old file and selection stay, but LoadMe below still
                ' runs.
                If (MsgBox("Le Fichier Existe Déja, Voulez vous l'écraser?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                    File.Copy(sRecupererParamLigneCommande("conf"), Application.StartupPath & "\Confs\" & My.Computer.FileSystem.GetName(sRecupererParamLigneCommande("conf")), True)
                    Identifiant_Combo.SelectedItem = FilenameToDrop.Substring(0, FilenameToDrop.Length - 4)
                End If
            Else
                File.Copy(sRecupererParamLigneCommande("conf"), Application.StartupPath & "\Confs\" & My.Computer.FileSystem.GetName(sRecupererParamLigneCommande("conf")), False)
                PopulateIdentifiant()
                Identifiant_Combo.SelectedItem = FilenameToDrop.Substring(0, FilenameToDrop.Length - 4)
            End If

            LoadMe()

        End If

        Return 0
    End Function

    'Va chercher la valeur du parametre demandé
    Function sRecupererParamLigneCommande(ByVal sNomParametre As String) As String
        Dim iDebutParametre As Integer
        Dim iDebutValeur As Integer
        Dim sValeur As String

        ' InStr matches the name anywhere in the command line. The value is the word after the
        ' name and its space, or the text between quotes when it starts with one. For the line
        ' video a.avi conf "c:\mes confs\b.in4", video gives a.avi and conf c:\mes confs\b.in4.
        iDebutParametre = InStr(Command, sNomParametre)        ' Cherche le parametre
        If iDebutParametre > 0 Then                            ' Si on l'a trouvé, alors
            iDebutValeur = InStr(iDebutParametre, Command, " ")   ' Cherche le debut de la valeur
            sValeur = Mid(Command, iDebutParametre + Len(sNomParametre) + 1) ' va chercher la valeur
            If sValeur.StartsWith(Chr(34)) Then sValeur = sValeur.Split(Chr(34))(1) Else sValeur = sValeur.Split(" "c)(0)
        Else                                                   ' Sinon c'est que le parametre n'a pas été trouvé
            sValeur = ""                                       ' Retourner une chaine vide
        End If
        sRecupererParamLigneCommande = sValeur                  ' Renvoi la fonction
    End Function
    Private Sub SaveState_Btn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveState_Btn.Click

        ' Uses And, so the warning appears only when both are empty. Having either one is enough
        ' to continue.
        If Identifiant_Combo.Text = "" And CAMPUSHED = "" Then
            MsgBox("Vous devez au minimum selectionner un identifiant et une caméra!", MsgBoxStyle.Exclamation)
        Else
            If Identifiant_Combo.Text <> "" Then
                OldStateW("FORMS", "AutoConnectIdent", Identifiant_Combo.Text)

            Else
                OldStateW("FORMS", "AutoConnectIdent", "AHA")
            End If


            ' SelectedIndex + 1 stores the 1-based numbers read back by ConfigChanged. No
            ' selection (-1) is stored as 0.
            SaveAutoConnect("BOXCOMPORTEMENT", "BoxDefaultSite", Site_Combo.SelectedIndex + 1)
            SaveAutoConnect("BOXCOMPORTEMENT", "BoxDefaultStabu", Stabu_Combo.SelectedIndex + 1)

            ' Any CAMPUSHED value outside these five writes nothing, so the previous BoxDefaultCam
            ' remains.
            If CAMPUSHED = "" Then
                SaveAutoConnect("BOXCOMPORTEMENT", "BoxDefaultCam", "0")
            End If
            If CAMPUSHED = "FF" Then
                SaveAutoConnect("BOXCOMPORTEMENT", "BoxDefaultCam", "1")
            End If
            If CAMPUSHED = "02" Then
                SaveAutoConnect("BOXCOMPORTEMENT", "BoxDefaultCam", "2")
            End If
            If CAMPUSHED = "03" Then
                SaveAutoConnect("BOXCOMPORTEMENT", "BoxDefaultCam", "3")
            End If
            If CAMPUSHED = "04" Then
                SaveAutoConnect("BOXCOMPORTEMENT", "BoxDefaultCam", "4")
            End If
            AUTOCONNECT.Checked = True

            MsgBox("Etat Sauvegardé, Autoconnection Activée", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub ConfigChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Identifiant_Combo.SelectedValueChanged
        Dim Stab As Integer
        'Vide les sites dans le combobox
        Site_Combo.Items.Clear()
        'Remets les sites
        If OldStateR("CLIENT", "SitesActifs", "Integer", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4") > 0 Then
            Site_Combo.Items.Insert(0, OldStateR("SITE1", "NomSite", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4"))
        End If
        If OldStateR("CLIENT", "SitesActifs", "Integer", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4") > 1 Then
            Site_Combo.Items.Insert(1, OldStateR("SITE2", "NomSite", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4"))
        End If
        If OldStateR("CLIENT", "SitesActifs", "Integer", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4") > 2 Then
            Site_Combo.Items.Insert(2, OldStateR("SITE3", "NomSite", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4"))
        End If
        If OldStateR("CLIENT", "SitesActifs", "Integer", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4") > 3 Then
            Site_Combo.Items.Insert(3, OldStateR("SITE4", "NomSite", "String", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4"))
        End If

        'Selectionne un site par défaut


        Stab = OldStateR("BOXCOMPORTEMENT", "BoxDefaultSite", "Integer", Application.StartupPath + "\Confs\" & Identifiant_Combo.Text & ".in4")

        If Identifiant_Combo.Text <> "" Then
            OldStateW("FORMS", "Identifiant", Identifiant_Combo.Text)
        Else
            OldStateW("FORMS", "Identifiant", "AHA")
        End If

        ' A default missing or past the sites inserted above gives the first site, and no site
        ' leaves none selected.
        If Stab = 0 Or Stab > Site_Combo.Items.Count Then
            Stab = Math.Min(1, Site_Combo.Items.Count)
        End If

        Site_Combo.SelectedIndex = Stab - 1
    End Sub
End Class
