' Drives the form's MultLansato mode and its helpers. Ticking the mode box unticks the other
' modes, creates the recording and photo folders, points the two watchers at them and refreshes
' the lists. Connection settings come either from numbered registry subkeys, listed in
' MultLansatoCombo with MultLansatoCles holding each item's subkey, or from SITEn-STABUm sections
' read through ConfR, OldStateR and Readconf. Both paths fill the form's Ip, Port, Login and Pass
' fields and the info labels. Photo saves a JPEG of the ctd area, and Suppics deletes the chosen
' picture and reloads the list.
Imports System.IO
Imports System.Net.Mail
Imports System.Net.NetworkInformation
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Multinnova"

#Region "Interface"
    Private Sub MultLansato_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultLansato_Check.CheckedChanged

        ' Only checking does the setup; unchecking just swaps the button image and leaves the
        ' watchers and tab as they are.
        If MultLansato_Check.Checked = True Then
            InfoPanel.Visible = True
            MultLansato_Btn.Image = My.Resources.multinnova
            Zennerel_check.Checked = False
            Welvifen_Check.Checked = False
            Eac_Check.Checked = False
            Dim Record As String = "C:\BeldaDor\MultLansato\Enregistrements"
            Dim Photo As String = "C:\BeldaDor\MultLansato\Photos"
            ' The folders must exist before the watcher paths are set, because
            ' FileSystemWatcher.Path rejects a missing directory.
            If Not Directory.Exists(Record) Then Directory.CreateDirectory(Record)
            If Not Directory.Exists(Photo) Then Directory.CreateDirectory(Photo)
            RecWatcher.Path = Record
            PhotoWatcher.Path = Photo

            ' The tab is added only when absent, so ticking again does not duplicate it.
            If OngletRight.TabPages.Contains(TabPage1) = False Then
                OngletRight.TabPages.Add(TabPage1)
            End If
            Setcomboz()
            Calendrier_DateChanged()
            LoadEnregistrements()
            LoadPics()
        Else
            MultLansato_Btn.Image = My.Resources.multinnova_off
        End If
    End Sub

#End Region

#Region "Start Multinnova"
    Private Sub Help_Btn_Click(sender As System.Object, e As System.EventArgs) Handles Help_Btn.Click
        ' The quotes keep a startup path with spaces as one argument to explorer; without a local
        ' manual the online copy is opened.
        If File.Exists(Application.StartupPath & "\manuel.pdf") Then
            Shell("explorer.exe " & Chr(34) & Application.StartupPath & "\manuel.pdf" & Chr(34), vbNormalFocus)
        Else
            Shell("explorer.exe http://support.vendor.example/zennerel/manuel.pdf", vbMinimizedFocus)
        End If

    End Sub

    Private Sub Cherche_Dossier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cherche_Dossier.Click
        DossierEnregistrementsDialog.RootFolder = Environment.SpecialFolder.Desktop
        DossierEnregistrementsDialog.SelectedPath = Zennerel_Dossier.Text

        DossierEnregistrementsDialog.ShowDialog()
        ' On cancel, SelectedPath keeps the value set above, so the text is unchanged. Assigning
        ' the text raises Zennerel_Dossier_TextChanged, which saves the path.
        Zennerel_Dossier.Text = DossierEnregistrementsDialog.SelectedPath

        ' GetFullPath resolves a relative entry against the current directory before the watcher
        ' gets it.
        If Zennerel_check.Checked = True Then
            RecWatcher.Path = Path.GetFullPath(Zennerel_Dossier.Text)
        End If
    End Sub

    Private Sub Zennerel_Dossier_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zennerel_Dossier.TextChanged
        ' This runs on every change, typed or set by the browse button, so each edit is saved at
        ' once.
        SaveConfBasic("SelectedPath", Zennerel_Dossier.Text)

        If Zennerel_check.Checked = True Then
            RecWatcher.Path = Path.GetFullPath(Zennerel_Dossier.Text)
            LoadEnregistrements()
        End If
    End Sub

#End Region

#Region "Mindscape Multinnova"

    ''' <summary>
    ''' The name is searched as plain text anywhere in the command line, so it carries its own
    ''' separator, as "/p=" does below.
    ''' </summary>
    Function sRecupererParamLigneCommande(ByVal sNomParametre As String) As String

        Dim iPositionDebut As Integer
        Dim iPositionSuivante As Integer

        'Chercher le paramètre
        iPositionDebut = InStr(Command(), sNomParametre)

        If iPositionDebut > 0 Then
            iPositionSuivante = InStr(iPositionDebut, Command(), " ")
            ' InStr and Mid are 1-based and InStr returns 0 when the name is absent. With command
            ' line "a /p=5 /q=6" and name "/p=", the match is at 3, so Mid starts at 6 and returns
            ' "5", up to the next space, or to the end of the line when there is none.
            If iPositionSuivante > 0 Then Return Mid(Command(), iPositionDebut + Len(sNomParametre), iPositionSuivante - iPositionDebut - Len(sNomParametre))
            Return Mid(Command(), iPositionDebut + Len(sNomParametre))
        Else
            ' An absent parameter and an empty value both give an empty string.
            Return "" 'Si le paramètre n'est pas trouvé
        End If

    End Function

    ' The subkey of each configuration of MultLansatoCombo, at the same index.
    Dim MultLansatoCles As New List(Of Integer)

    Sub LoadMultLansatoCombo()
        'charger le combo avec les noms des configurations trouvées sur l'ordinateur du client
        Dim b As Integer = 0
        ' A missing subkey or NomInstall value compares equal to "" and is skipped. Combo
        ' positions can therefore differ from subkey numbers: names under subkeys 0 and 3 become
        ' items 0 and 1, with MultLansatoCles holding 0 and 3.
        For b = 0 To 98
            Dim str As String = ""
            Try
                str = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\BeldaDor\Multinnova\" & b, "NomInstall", "")
            Catch ex As Exception

            End Try

            If str <> "" Then
                MultLansatoCombo.Items.Add(str)
                MultLansatoCles.Add(b)
            End If
        Next
        'selectionner le dernier loadé : 
        Try
            ' CurrentConf is used as a combo position, not a subkey number. A position the combo
            ' lacks throws, and the throw is ignored.
            MultLansatoCombo.SelectedIndex = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\BeldaDor\Multinnova", "CurrentConf", "0")
        Catch ex As Exception

        End Try
        MultLansatoCombo_SelectedIndexChanged()

    End Sub
    Private Sub MultLansatoCombo_SelectedIndexChanged()
        ' The selected position is turned into a subkey through MultLansatoCles before any setting
        ' is read.
        If MultLansato_Check.Checked = True And MultLansatoCombo.SelectedIndex > -1 Then
            'charger les infos de la config sélectionnée
            Ip = LoadConf("Adresse", MultLansatoCles(MultLansatoCombo.SelectedIndex))
            ' The port is "8" followed by VideoPort from its fourth character: "10080" gives
            ' "880". A value shorter than three characters makes Substring throw.
            Port = "8" & LoadConf("VideoPort", MultLansatoCles(MultLansatoCombo.SelectedIndex)).ToString.Substring(3)
            Login = LoadConf("Login", MultLansatoCles(MultLansatoCombo.SelectedIndex))
            Pass = LoadConf("Pass", MultLansatoCles(MultLansatoCombo.SelectedIndex))

            'et affichage dans le panel d'info
            InfosAdresse.Text = "Adresse : " & Ip
            InfosPort.Text = "Port : " & Port
            InfosIdentifiant.Text = "Identifiant : " & MultLansatoCombo.SelectedItem
        End If
    End Sub
    Function LoadConf(ByVal Setting As String, ByVal Config As Integer)
        ' Returns the raw registry object: the value, "" when the subkey lacks Setting, or Nothing
        ' when the subkey is missing.
        LoadConf = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\BeldaDor\Multinnova\" & Config & "\", Setting, "")
    End Function

#End Region

#Region "MscribeNG"
    Private Sub ShowStabuInfos()
        ' The + 1 binds before &, so OldStateR's site 0 and stabu 1 read section SITE1-STABU2.
        ' Only the fourth port character follows the "8" here, so "10080" gives "88".
        Port = "8" & ConfR("SITE" & OldStateR("Site", "Integer") + 1 & "-STABU" & OldStateR("Stabu", "Integer") + 1, "Port", "String").Substring(3, 1)
        Login = ConfR("SITE" & OldStateR("Site", "Integer") + 1 & "-STABU" & OldStateR("Stabu", "Integer") + 1, "Login", "String")
        Pass = ConfR("SITE" & OldStateR("Site", "Integer") + 1 & "-STABU" & OldStateR("Stabu", "Integer") + 1, "Pass", "String")
        ' Distant state picks the remote DNS name, otherwise the local IP.
        If OldStateR("Distant", "Boolean") = True Then
            Ip = ConfR("SITE" & OldStateR("Site", "Integer") + 1 & "-STABU" & OldStateR("Stabu", "Integer") + 1, "DnsDistante", "String")
        Else
            Ip = ConfR("SITE" & OldStateR("Site", "Integer") + 1 & "-STABU" & OldStateR("Stabu", "Integer") + 1, "IpLocale", "String")
        End If
        InfosAdresse.Text = "Adresse : " & Ip
        InfosPort.Text = "Port : " & Port
        InfosIdentifiant.Text = "Identifiant : " & Dossier
    End Sub

    Private Sub FillBatimentCombo()
        BatimentCombo.Items.Clear()
        ' Each test rereads StabusActives for the selected site. A count of 2 lists STABU1 and
        ' STABU2, counts above 4 still list four, and no selection reads SITE0.
        If CDbl(Readconf("SITE" & SiteCombo.SelectedIndex + 1, "StabusActives", "Integer", "C:\Eltavik\Lansato 4\Confs\" & Dossier & ".in4")) > 0 Then
            BatimentCombo.Items.Insert(0, Readconf("SITE" & SiteCombo.SelectedIndex + 1 & "-STABU1", "NomStabu", "String", "C:\Eltavik\Lansato 4\Confs\" & Dossier & ".in4"))
        End If
        If CDbl(Readconf("SITE" & SiteCombo.SelectedIndex + 1, "StabusActives", "Integer", "C:\Eltavik\Lansato 4\Confs\" & Dossier & ".in4")) > 1 Then
            BatimentCombo.Items.Insert(1, Readconf("SITE" & SiteCombo.SelectedIndex + 1 & "-STABU2", "NomStabu", "String", "C:\Eltavik\Lansato 4\Confs\" & Dossier & ".in4"))
        End If
        If CDbl(Readconf("SITE" & SiteCombo.SelectedIndex + 1, "StabusActives", "Integer", "C:\Eltavik\Lansato 4\Confs\" & Dossier & ".in4")) > 2 Then
            BatimentCombo.Items.Insert(2, Readconf("SITE" & SiteCombo.SelectedIndex + 1 & "-STABU3", "NomStabu", "String", "C:\Eltavik\Lansato 4\Confs\" & Dossier & ".in4"))
        End If
        If CDbl(Readconf("SITE" & SiteCombo.SelectedIndex + 1, "StabusActives", "Integer", "C:\Eltavik\Lansato 4\Confs\" & Dossier & ".in4")) > 3 Then
            BatimentCombo.Items.Insert(3, Readconf("SITE" & SiteCombo.SelectedIndex + 1 & "-STABU4", "NomStabu", "String", "C:\Eltavik\Lansato 4\Confs\" & Dossier & ".in4"))
        End If
    End Sub
#End Region
#End Region


    ''' <summary>
    ''' Inside this method File is the string parameter and hides System.IO.File.
    ''' </summary>
    Private Sub Photo(File As String)
        Me.Focus()
        Dim Shot As New ScreenShot.ScreenCapture
        ' The rectangle is ctd's position, offset by the form's location and fixed amounts and
        ' moved down by FileInfo.Height. The size passed after it removes FileInfo.Height from
        ' ctd's height.
        Dim ImageCapturee As  _
        Bitmap = Shot.CaptureDeskTopRectangle(New Rectangle(ctd.Location.X + Location.X + 8, ctd.Location.Y + Location.Y + 28 + FileInfo.Height, ctd.Width, ctd.Height), ctd.Width, ctd.Height - FileInfo.Height)
        ' The full path: GDI+ under Mono takes the name as it is, without MONO_IOMAP.
        ImageCapturee.Save(Path.GetFullPath(File), System.Drawing.Imaging.ImageFormat.Jpeg)
        ImageCapturee.Dispose()
    End Sub

    Private Sub Suppics_Click(sender As System.Object, e As System.EventArgs) Handles Suppics.Click
        If pictodel <> "" Then
            ' All images are released before the delete, since one still holding the file would
            ' make File.Delete fail, and the empty Catch would hide that.
            For Each Pic As Control In PicturesCol.Controls
                Pic.BackgroundImage.Dispose()
                Pic.BackgroundImage = Nothing
            Next
            PictureView.BackgroundImage.Dispose()
            PictureView.BackgroundImage = Nothing

            Try
                File.Delete(pictodel)
            Catch ex As Exception

            End Try

            ' pictodel is cleared after the reload, so a second click does nothing.
            LoadPics()
            pictodel = ""
        End If
    End Sub
End Class
