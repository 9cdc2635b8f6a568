Imports System.IO
Imports System.Globalization

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Démarrage"
    ''' <summary>
    ''' The Lansato 4 identifier, the MultLansato configurations, the sources found on this
    ''' computer, then the ZenneRel source with the recordings folder saved last time.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dossier = OldStateR("Identifiant", "String")
        LoadMultLansatoCombo()
        ' A source is offered when it is on this computer: Lansato 4 with the sites of its
        ' identifier's .in4, MultLansato with at least one configuration, E.A.C with its folder.
        Welvifen_panel.Visible = Readconf("CLIENT", "SitesActifs", "String", "C:\Eltavik\Lansato 4\Confs\" & Dossier & ".in4") <> ""
        MultLansato_Panel.Visible = MultLansatoCombo.Items.Count > 0
        Eac_panel.Visible = Directory.Exists("C:\Eltavik\EAC")
        ' Createname lists nothing until both remote filters name a value.
        FiltreType.SelectedIndex = 0
        FiltreCamera.SelectedIndex = 0
        ' Avancé starts unticked: the filters start folded.
        Advanced_CheckedChanged()
        Zennerel_check.Checked = True
        Zennerel_Dossier.Text = LoadConfBasic("SelectedPath", RecWatcher.Path)
    End Sub
#End Region

#Region "Readconf"
    ''' <summary>
    ''' Same rules as ConfR, for the section and file given.
    ''' </summary>
    Public Function Readconf(ByVal Entete As String, ByVal Variable As String, ByVal LpType As String, ByVal Fichier As String) As String
        Dim RetVal As String = ""
        Dim n As Integer
        Dim TmpBld1 As New System.Text.StringBuilder(MAX_ENTRY)
        n = GetPrivateProfileString(Entete, Variable, RetVal, TmpBld1, MAX_ENTRY, Fichier)
        If LpType = "String" Then
            Readconf = TmpBld1.ToString
        ElseIf LpType = "Integer" Then
            Readconf = CInt(TmpBld1.ToString)
        Else

        End If
    End Function
#End Region

#Region "Liste locale"
    ''' <summary>
    ''' Lists the recordings of RecWatcher's folder, names without ".eac". The text filter always
    ''' applies; day, hours, type and camera only while Avancé is ticked, on names made as
    ''' BackgroundDL makes them: "DD.MM.YYYY - type - Camera N - HHhMMmSSs".
    ''' </summary>
    Private Sub LoadEnregistrements() Handles LocalCamNr.SelectionChangeCommitted, LocalType.SelectionChangeCommitted, LocalCalendar.DateChanged, Advanced.CheckedChanged
        ' The markers of BackgroundDL, in the order of LocalType's items after "Tous".
        Dim Types() As String = {"", " - Manuel - ", " - Programmé - ", " - Détection vidéo - ", " - Détecteurs ext. - "}
        Dim Fichiers() As String = Directory.GetFiles(RecWatcher.Path)
        Array.Sort(Fichiers)
        LocalFileList.Items.Clear()
        For Each Fichier As String In Fichiers
            If Fichier.EndsWith(".eac") = False Then Continue For
            Dim Nom As String = Path.GetFileNameWithoutExtension(Fichier)
            If LocalSearch.Text <> "Recherche..." And Nom.ToLower.Contains(LocalSearch.Text.ToLower) = False Then Continue For
            If Advanced.Checked = True Then
                Dim Jour As Date
                If Nom.Length < 19 OrElse Date.TryParseExact(Nom.Substring(0, 10), "dd.MM.yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, Jour) = False Then Continue For
                If Jour < LocalCalendar.SelectionStart.Date Or Jour > LocalCalendar.SelectionEnd.Date Then Continue For
                If LocalType.SelectedIndex > 0 AndAlso Nom.Contains(Types(LocalType.SelectedIndex)) = False Then Continue For
                If LocalCamNr.SelectedIndex > 0 AndAlso Nom.Contains(" - " & LocalCamNr.SelectedItem & " - ") = False Then Continue For
                If LocalHeureDebut.SelectedIndex > 0 Then
                    ' From the start hour up to the end hour, which is left out; "00h" ends the day.
                    Dim Debut As Integer = LocalHeureDebut.SelectedItem.Substring(0, 2)
                    Dim Fin As Integer = LocalHeureFin.SelectedItem.Substring(0, 2)
                    If Fin = 0 Then Fin = 24
                    Dim Heure As Integer = Nom.Substring(Nom.Length - 9, 2)
                    If Heure < Debut Or Heure >= Fin Then Continue For
                End If
            End If
            LocalFileList.Items.Add(Nom)
        Next
    End Sub

    ''' <summary>
    ''' The text filter follows the typing. InitializeComponent raises it too, before a source
    ''' gives the folder.
    ''' </summary>
    Private Sub LocalSearch_Changed() Handles LocalSearch.TextChanged
        If RecWatcher.Path <> "" Then LoadEnregistrements()
    End Sub

    ''' <summary>
    ''' Plays in ctd the selected recording that follows the one playing (FileInfo): the first one
    ''' when the player is stopped or after the last one. ctd_Playstopped calls it again.
    ''' </summary>
    Private Sub LireLocalFromList()
        Dim Nr As Integer = 0
        If PlayerState.Text <> "Stoppé" Then
            Nr = LocalFileList.SelectedItems.IndexOf(FileInfo.Text) + 1
            If Nr >= LocalFileList.SelectedItems.Count Then Nr = 0
        End If
        Dim Selection As String = LocalFileList.SelectedItems(Nr)
        ctd.StartPlayFile(RecWatcher.Path & "\" & Selection & ".eac", "", 0)
        ' A seek past the end stops on the last frame, which gives the length of the bar.
        ctd.SeekFrame(Integer.MaxValue)
        StatusBar.Maximum = ctd.GetPlayPos() + 1
        ctd.SeekFrame(0)
        StatusBar.Value = 0
        FileInfo.Text = Selection
        Factor = 1
        PlayerState.Text = "Lecture"
        PlayerPlayPause.Image = My.Resources.Pause1
        PlayerPlayPause.Text = ""
        justnextbtn.Visible = False
        justprevbtn.Visible = False
        GetPlayPosTimer.Enabled = True
    End Sub
#End Region

#Region "Téléchargement"
    ''' <summary>
    ''' The recording being downloaded, then the whole selection: DlNr already counts it.
    ''' </summary>
    Private Sub dlclient_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles dlclient.DownloadProgressChanged
        Progress.Value = e.ProgressPercentage
        Percent.Text = e.ProgressPercentage & "%"
        GlobalProgress.Value = ((DlNr - 1) * 100 + e.ProgressPercentage) \ DistantListAffiche.SelectedItems.Count
        GlobalPercent.Text = GlobalProgress.Value & "%"
    End Sub
#End Region

#Region "Lansato 4"
    ''' <summary>
    ''' Fills SiteCombo with the sites of the Lansato 4 identifier's .in4, then selects the site
    ''' and the building that Lansato 4 used last (oldstate.my).
    ''' </summary>
    Private Sub Setcomboz()
        Dim Conf As String = "C:\Eltavik\Lansato 4\Confs\" & Dossier & ".in4"
        Dim Sites As String = Readconf("CLIENT", "SitesActifs", "String", Conf)
        SiteCombo.Items.Clear()
        BatimentCombo.Items.Clear()
        If Sites <> "" Then
            For Site As Integer = 1 To Sites
                SiteCombo.Items.Add(Readconf("SITE" & Site, "NomSite", "String", Conf))
            Next
            SiteCombo.SelectedIndex = OldStateR("Site", "Integer")
            FillBatimentCombo()
            BatimentCombo.SelectedIndex = OldStateR("Stabu", "Integer")
        End If
    End Sub
#End Region

#Region "Photos"
    ''' <summary>
    ''' The photo fills the video area at zoom 1 and grows with the zoom, centred in it.
    ''' </summary>
    Private Sub LocatePictureView()
        Dim Largeur As Integer = VideoPanel.Width * PictureZoom.Value
        Dim Hauteur As Integer = (VideoPanel.Height - FileInfo.Height) * PictureZoom.Value
        PictureView.Size = New Size(Largeur, Hauteur)
        PictureView.Location = New Point((VideoPanel.Width - Largeur) \ 2, FileInfo.Height + (VideoPanel.Height - FileInfo.Height - Hauteur) \ 2)
    End Sub
#End Region

End Class

Namespace ScreenShot
    Public Class ScreenCapture
        ''' <summary>
        ''' A bitmap of Largeur x Hauteur pixels of the screen, from the top left corner of Zone.
        ''' </summary>
        Public Function CaptureDeskTopRectangle(ByVal Zone As Rectangle, ByVal Largeur As Integer, ByVal Hauteur As Integer) As Bitmap
            Dim Image As New Bitmap(Largeur, Hauteur)
            Using g As Graphics = Graphics.FromImage(Image)
                g.CopyFromScreen(Zone.Location, Point.Empty, New Size(Largeur, Hauteur))
            End Using
            Return Image
        End Function
    End Class
End Namespace
