' Lists remote recordings through type and camera filters, downloads the user's selection one file
' at a time, and handles the archive source buttons, hour range pickers and picture pan and zoom
' controls of the main form. Createname fills two parallel list boxes: VraieListeFichiers holds
' the raw server file names and DistantListAffiche holds the matching display labels, so both
' share the same indices. TelechArchive_Click copies the displayed selection onto the raw list,
' resets DlNr and calls BackgroundDL. BackgroundDL then starts each download and is re-entered by
' every completion. The source check boxes unset one another and repoint RecWatcher and
' PhotoWatcher before reloading the local lists.
Imports System.IO

Partial Public Class Form1
    Inherits Form


#Region "CreateName"
    ''' <summary>
    ''' Adds one server file to both lists if it passes the current FiltreType and FiltreCamera
    ''' choices; if either combo holds a value not tested below, nothing is added. Each branch adds
    ''' to VraieListeFichiers and DistantListAffiche together, keeping their indices aligned,
    ''' because the download code maps selected display indices straight onto the raw list.
    ''' </summary>
    Sub Createname(ByVal nom As String)

        ' The first of C1 to C4 found in the name sets the camera label; a name with none leaves
        ' it empty.
        Dim cam As String = ""
        If nom.Contains("C1") Then : cam = "Camera 1"
        ElseIf nom.Contains("C2") Then : cam = "Camera 2"
        ElseIf nom.Contains("C3") Then : cam = "Camera 3"
        ElseIf nom.Contains("C4") Then : cam = "Camera 4"
        End If

        ' The tags are tested in this order, so a name holding both _M and N_C is labelled video
        ' detection.
        Dim type As String = ""
        If nom.Contains("_M") Then : type = "Détection vidéo"
        ElseIf nom.Contains("N_C") Then : type = "Manuel"
        ElseIf nom.Contains("S_C") Then : type = "Programmé"
        ElseIf nom.Contains("_S") Then : type = "Détecteurs ext."
        End If

        ' A display label includes only the parts the filters leave open. With both filters open
        ' it shows type, camera and time. With only the type fixed it shows camera and time, and
        ' with both fixed it shows only the time from Rename.
        If FiltreType.SelectedItem = "Tous" Then
            If FiltreCamera.SelectedItem = "Toutes Cams" Then
                VraieListeFichiers.Items.Add(nom & ".csm")
                DistantListAffiche.Items.Add(type & " - " & cam & " - " & Rename(nom))
            ElseIf FiltreCamera.SelectedItem = "Camera 1" Then
                If nom.Contains("_C1") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(type & " - " & Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 2" Then
                If nom.Contains("_C2") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(type & " - " & Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 3" Then
                If nom.Contains("_C3") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(type & " - " & Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 4" Then
                If nom.Contains("_C4") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(type & " - " & Rename(nom))
                End If
            End If
        ElseIf FiltreType.SelectedItem = "Manuels" Then
            If FiltreCamera.SelectedItem = "Toutes Cams" Then
                If nom.Contains("N_") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(cam & " - " & Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 1" Then
                If nom.Contains("N_C1") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 2" Then
                If nom.Contains("N_C2") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 3" Then
                If nom.Contains("N_C3") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 4" Then
                If nom.Contains("N_C4") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            End If
        ElseIf FiltreType.SelectedItem = "Programmés" Then
            If FiltreCamera.SelectedItem = "Toutes Cams" Then
                If nom.Contains("S_") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(cam & " - " & Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 1" Then
                If nom.Contains("S_C1") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 2" Then
                If nom.Contains("S_C2") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 3" Then
                If nom.Contains("S_C3") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 4" Then
                If nom.Contains("S_C4") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            End If
        ElseIf FiltreType.SelectedItem = "Sur détection vidéo" Then
            If FiltreCamera.SelectedItem = "Toutes Cams" Then
                If nom.Contains("_M") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(cam & " - " & Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 1" Then
                If nom.Contains("_M1") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 2" Then
                If nom.Contains("_M2") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 3" Then
                If nom.Contains("_M3") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 4" Then
                If nom.Contains("_M4") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            End If
        ElseIf FiltreType.SelectedItem = "Sur détecteurs externes" Then
            If FiltreCamera.SelectedItem = "Toutes Cams" Then
                If nom.Contains("_S") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(cam & " - " & Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 1" Then
                If nom.Contains("_S1") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 2" Then
                If nom.Contains("_S2") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 3" Then
                If nom.Contains("_S3") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            ElseIf FiltreCamera.SelectedItem = "Camera 4" Then
                If nom.Contains("_S4") Then
                    VraieListeFichiers.Items.Add(nom & ".csm")
                    DistantListAffiche.Items.Add(Rename(nom))
                End If
            End If
        End If


    End Sub
#End Region

#Region "Rename"
    ''' <summary>
    ''' Drops the first 11 characters, then takes the 6 characters that start 10 from the end of the
    ''' remainder and formats them as pairs. For example, a remainder ending in 123456abcd gives
    ''' 12h34m56s. Substring throws for a name shorter than 21 characters.
    ''' </summary>
    Function Rename(ByVal nom As String)
        nom = nom.Substring(11)
        nom = nom.Substring(nom.Length - 10, 6)
        nom = nom.Substring(0, 2) & "h" & nom.Substring(2, 2) & "m" & nom.Substring(4, 2) & "s"

        Return nom
    End Function
#End Region

#Region "DistantTous_CheckedChanged"
    Private Sub DistantTous_CheckedChanged() Handles DistantTous.CheckedChanged
        ' Checking selects every displayed item one by one; unchecking clears the whole selection,
        ' and any exception from the clear is ignored.
        If DistantTous.Checked = True Then
            For ii As Integer = 0 To DistantListAffiche.Items.Count - 1
                DistantListAffiche.SetSelected(ii, True)
            Next
        Else
            Try
                DistantListAffiche.SelectedItems.Clear()
            Catch ex As Exception
            End Try
        End If
    End Sub
#End Region

#Region "BackgroundDL"
    ''' <summary>
    ''' Runs once directly from TelechArchive_Click to start the first file, then again on every
    ''' DownloadFileCompleted, so each completion starts the next download. DlNr is the index of the
    ''' next file within the current selection.
    ''' </summary>
    Private Sub BackgroundDL() Handles dlclient.DownloadFileCompleted
        ' STOP set the caption back: the cancelled download starts no further file.
        If TelechArchive.Text = "TELECHARGER" Then Exit Sub
        ' Same as DlNr < selected count. With three files selected, calls with DlNr 0, 1 and 2
        ' each start a download, and the fourth call reports the end and re-enables the controls.
        If DlNr + 1 < DistantListAffiche.SelectedItems.Count Or DlNr + 1 = DistantListAffiche.SelectedItems.Count Then
            ' Reads the raw selection by the same index as the display selection, which
            ' TelechArchive_Click made identical.
            Dim vfichier As String = VraieListeFichiers.SelectedItems(DlNr)
            Dim cam As String = ""
            If vfichier.Contains("C1") Then : cam = "Camera 1"
            ElseIf vfichier.Contains("C2") Then : cam = "Camera 2"
            ElseIf vfichier.Contains("C3") Then : cam = "Camera 3"
            ElseIf vfichier.Contains("C4") Then : cam = "Camera 4"
            End If

            Dim type As String = ""
            If vfichier.Contains("_M") Then : type = "Détection vidéo"
            ElseIf vfichier.Contains("N_C") Then : type = "Manuel"
            ElseIf vfichier.Contains("S_C") Then : type = "Programmé"
            ElseIf vfichier.Contains("_S") Then : type = "Détecteurs ext."
            End If

            ' Keeps the last 23 characters. The local name is built from positions 6–7, 4–5 and
            ' 0–3 joined by dots, then the labels, then positions 9–10, 11–12 and 13–14 as h, m
            ' and s.
            vfichier = vfichier.Substring(vfichier.Length - 23)

            Dim prettyvfichier = vfichier.Substring(6, 2) & "." & vfichier.Substring(4, 2) & "." & vfichier.Substring(0, 4) & " - " & type & " - " & cam & " - " & vfichier.Substring(9, 2) & "h" & vfichier.Substring(11, 2) & "m" & vfichier.Substring(13, 2) & "s"


            ' The request uses the raw server name, while the file is saved in the current
            ' recordings folder under the readable name with an .eac extension.
            dlclient.DownloadFileAsync(New Uri("http://" & Ip & ":" & Port & "/admin/rec_file/" & VraieListeFichiers.SelectedItems(DlNr)), RecWatcher.Path & "\" & prettyvfichier & ".eac")

            ' The counter is shown before DlNr is increased, so the first file reads (1/n).
            DownloaderStatus.Text = prettyvfichier & " (" & DlNr + 1 & "/" & DistantListAffiche.SelectedItems.Count & ")"

            DlNr = DlNr + 1
        Else
            DownloaderStatus.Text = "Terminé"
            Calendrier.Enabled = True
            FiltreCamera.Enabled = True
            FiltreType.Enabled = True
            FiltreHeure.Enabled = True
            DistantTous.Enabled = True
            DistantListAffiche.Enabled = True
            TelechArchive.Text = "TELECHARGER"
        End If
    End Sub
#End Region

#Region "TelechArchive_click()"
    ''' <summary>
    ''' The button caption holds the state. TELECHARGER starts a batch, and any other caption (STOP
    ''' during a batch) cancels it.
    ''' </summary>
    Private Sub TelechArchive_Click() Handles TelechArchive.Click
        If TelechArchive.Text = "TELECHARGER" Then
            If DistantListAffiche.SelectedItems.Count > 0 Then
                ' Locks the filters, date and list while downloading, because BackgroundDL reads
                ' the live selections on every completion and a rebuilt list would shift the
                ' indices.
                Calendrier.Enabled = False
                FiltreCamera.Enabled = False
                FiltreType.Enabled = False
                FiltreHeure.Enabled = False
                DistantTous.Enabled = False
                DistantListAffiche.Enabled = False
                TelechArchive.Text = "STOP"
                DownloaderStatus.Text = "Début du téléchargement..."
                Percent.Text = "0%"
                ' Mirrors the display selection onto the raw list. This relies on the list
                ' allowing multiple selection, where setting SelectedIndex adds an item instead of
                ' replacing the selection.
                VraieListeFichiers.SelectedItems.Clear()
                For Each item In DistantListAffiche.SelectedIndices
                    VraieListeFichiers.SelectedIndex = item
                Next
                DlNr = 0

                BackgroundDL()
            Else
                MsgBox("Vous devez selectionner un ou plusieurs enregistements à télécharger...")
            End If
        Else
            ' Stopping restores the controls and the caption before cancelling. The completion
            ' that the cancel raises then finds TELECHARGER and starts nothing more.
            Calendrier.Enabled = True
            FiltreCamera.Enabled = True
            FiltreType.Enabled = True
            FiltreHeure.Enabled = True
            DistantTous.Enabled = True
            DistantListAffiche.Enabled = True
            TelechArchive.Text = "TELECHARGER"
            dlclient.CancelAsync()
        End If
    End Sub
#End Region

#Region "mise à jour de la heure de fin en fonction de la heure début"
    ''' <summary>
    ''' Any new start hour invalidates the current selection, so select-all is unchecked before the
    ''' list is rebuilt by treatlist.
    ''' </summary>
    Private Sub FiltreHeure_SelectedIndexChanged() Handles FiltreHeure.SelectionChangeCommitted
        DistantTous.Checked = False
        FiltreHeureFin.Items.Clear()
        If FiltreHeure.SelectedItem.ToString <> "" Then
            ' Offers every hour after the start hour up to 23, then 00h. For example, a start of
            ' 08h gives 09h to 23h plus 00h (16 entries), and 23h gives only 00h. The first two
            ' characters must be digits or CInt throws.
            For i As Integer = CInt(FiltreHeure.SelectedItem.ToString.Substring(0, 2)) + 1 To 23
                Dim chiffre As String = ""
                If i < 10 Then
                    chiffre = "0"
                End If
                FiltreHeureFin.Items.Add(chiffre & i & "h")
            Next
            ' Setting SelectedIndex from code does not raise SelectionChangeCommitted, so
            ' treatlist is called below to apply the new range.
            FiltreHeureFin.Items.Add("00h")
            FiltreHeureFin.Enabled = True
            FiltreHeureFin.SelectedIndex = 0
        Else
            FiltreHeureFin.Enabled = False
        End If
        treatlist()
    End Sub
#End Region

#Region "LocalHeureFin Selectedindexchanged"
    Private Sub LocalHeureFin_SelectedIndexChanged() Handles LocalHeureFin.SelectionChangeCommitted
        ' A changed end hour reloads the local recordings, so the local selection box is reset
        ' first.
        LocalSelectCheckBox.Checked = False
        LoadEnregistrements()
    End Sub
#End Region

#Region "LocalHeureDebut Selectedindexchanged"
    ''' <summary>
    ''' Builds the local end hour choices with the same rule as FiltreHeure.
    ''' </summary>
    Private Sub LocalHeureDebut_SelectedIndexChanged() Handles LocalHeureDebut.SelectionChangeCommitted
        LocalHeureFin.Items.Clear()
        If LocalHeureDebut.SelectedItem.ToString <> "" Then
            For i As Integer = CInt(LocalHeureDebut.SelectedItem.ToString.Substring(0, 2)) + 1 To 23
                Dim chiffre As String = ""
                If i < 10 Then
                    chiffre = "0"
                End If
                LocalHeureFin.Items.Add(chiffre & i & "h")
            Next
            LocalHeureFin.Items.Add("00h")
            LocalHeureFin.Enabled = True
            LocalHeureFin.SelectedIndex = 0
        Else
            LocalHeureFin.Enabled = False
        End If
        ' Called directly because choosing the end hour from code raises no
        ' SelectionChangeCommitted.
        LocalHeureFin_SelectedIndexChanged()
    End Sub
#End Region

#Region "Slide Apercu click"
    Private Sub SlideApercu_Click() Handles SlideApercu.Click
        ' Toggles the preview panel between heights 205 and 15; any other height opens it at 205.
        If ApercuPanel.Height = 205 Then
            ApercuPanel.Height = 15
        Else
            ApercuPanel.Height = 205
        End If
    End Sub
#End Region

#Region "Slide Apercu mousedown"
    Private Sub SlideApercu_mousedown() Handles SlideApercu.MouseDown
        ' The pressed and normal images are chosen from the panel height when the event runs, with
        ' separate images for each state.
        If ApercuPanel.Height = 205 Then
            SlideApercu.BackgroundImage = My.Resources.slide_push
        Else
            SlideApercu.BackgroundImage = My.Resources.slide_inv_push
        End If
    End Sub
#End Region

#Region "slide apreçu mouseup"
    Private Sub SlideApercu_mouseup() Handles SlideApercu.MouseUp
        If ApercuPanel.Height = 205 Then
            SlideApercu.BackgroundImage = My.Resources.slide_norm
        Else
            SlideApercu.BackgroundImage = My.Resources.slide_inv_norm
        End If
    End Sub
#End Region

#Region "Advanced Checked changed"
    Private Sub Advanced_CheckedChanged() Handles Advanced.CheckedChanged
        ' Advanced mode hides LocalPlayTwo and opens Panel3 to 205; otherwise Panel3 shrinks to
        ' 25.
        If Advanced.Checked = True Then
            LocalPlayTwo.Visible = False
            Panel3.Height = 205
        Else
            LocalPlayTwo.Visible = True
            Panel3.Height = 25
        End If
    End Sub
#End Region

#Region "LocalSearch texchanged"
    Private Sub LocalSearch_Click() Handles LocalSearch.Click
        ' Clears the Recherche... placeholder on the first click only, so typed text is kept.
        If LocalSearch.Text = "Recherche..." Then
            LocalSearch.Text = ""
            LocalSearch.ForeColor = Color.Black
        End If
    End Sub
#End Region

#Region "Picturescroll scroll"
    Private Sub PictureZoom_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureZoom.ValueChanged
        ' Shows the zoom factor, for example x3, and lets LocatePictureView place the image for
        ' the new value.
        PicCentre.Text = "x" & PictureZoom.Value
        LocatePictureView()
    End Sub
#End Region

#Region "Picture Browser Controls"
    ''' <summary>
    ''' Each arrow button pans only while held: mouse down starts its timer and mouse up stops it.
    ''' </summary>
    Private Sub PicHaut_MouseDown() Handles PicHaut.MouseDown
        PicHautTimer.Enabled = True
    End Sub

    Private Sub PicHaut_MouseUp() Handles PicHaut.MouseUp
        PicHautTimer.Enabled = False
    End Sub

    Private Sub PicBas_MouseDown() Handles PicBas.MouseDown
        PicBasTimer.Enabled = True
    End Sub

    Private Sub Picbas_MouseUp() Handles PicBas.MouseUp
        PicBasTimer.Enabled = False
    End Sub

    Private Sub Picgauche_MouseDown() Handles PicGauche.MouseDown
        PicGaucheTimer.Enabled = True
    End Sub

    Private Sub Picgauche_MouseUp() Handles PicGauche.MouseUp
        PicGaucheTimer.Enabled = False
    End Sub

    Private Sub Picdroite_MouseDown() Handles PicDroite.MouseDown
        PicDroiteTimer.Enabled = True
    End Sub

    Private Sub Picdroite_MouseUp() Handles PicDroite.MouseUp
        PicDroiteTimer.Enabled = False
    End Sub

    Private Sub PicCentre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicCentre.Click
        ' The zoom reset runs the ValueChanged handler (when the value changes) before the image
        ' is moved back to the origin, so the origin wins.
        PictureZoom.Value = 1
        PictureView.Location = New Point(0, 0)
    End Sub

    ''' <summary>
    ''' Each tick moves the image by the square of the zoom, so zoom 3 moves it 9 pixels per tick.
    ''' Up raises Y and left raises X, and down and right subtract the same step.
    ''' </summary>
    Private Sub PicHautTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicHautTimer.Tick
        PictureView.Location = New Point(PictureView.Location.X, PictureView.Location.Y + PictureZoom.Value * PictureZoom.Value)
    End Sub

    Private Sub PicBasTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicBasTimer.Tick
        PictureView.Location = New Point(PictureView.Location.X, PictureView.Location.Y - PictureZoom.Value * PictureZoom.Value)
    End Sub

    Private Sub PicGaucheTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGaucheTimer.Tick
        PictureView.Location = New Point(PictureView.Location.X + PictureZoom.Value * PictureZoom.Value, PictureView.Location.Y)
    End Sub

    Private Sub PicDroiteTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicDroiteTimer.Tick
        PictureView.Location = New Point(PictureView.Location.X - PictureZoom.Value * PictureZoom.Value, PictureView.Location.Y)
    End Sub
#End Region

#Region "Scroll on the pictureview"
    ''' <summary>
    ''' Gives focus to the zoom control so that wheel input goes to the zoom instead of the picture.
    ''' </summary>
    Private Sub PictureView_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureView.MouseWheel
        PictureZoom.Select()
        PictureZoom.Focus()
    End Sub
#End Region

#Region "ZenneRel Button_Check sub"
    Private Sub ZenneRel_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZenneRel_Btn.Click
        ' Selecting a source only sets its check box; the CheckedChanged handler does the work.
        ' Setting Checked to its current value raises no event.
        Zennerel_check.Checked = True
    End Sub
#End Region


#Region "Welvifen Check"
    Private Sub Welvifen_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Welvifen_Btn.Click
        Welvifen_Check.Checked = True
    End Sub
#End Region

#Region "EAC Button_Click"

    Private Sub EAC_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EAC_Btn.Click
        Eac_Check.Checked = True
    End Sub

#End Region

#Region "MultLansato Btn_click"

    ''' <summary>
    ''' The combo handler is also called directly, so it runs even when this source was already
    ''' checked and no CheckedChanged is raised.
    ''' </summary>
    Private Sub MultLansato_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultLansato_Btn.Click
        MultLansato_Check.Checked = True
        MultLansatoCombo_SelectedIndexChanged()
    End Sub

#End Region


#Region "Zennerel_check checkedchanged"
    ''' <summary>
    ''' Checking one source unchecks the three others, whose handlers then only swap their button
    ''' image to the off state.
    ''' </summary>
    Private Sub Zennerel_check_CheckedChanged() Handles Zennerel_check.CheckedChanged
        If Zennerel_check.Checked = True Then
            InfoPanel.Visible = False
            ZenneRel_Btn.Image = My.Resources.zennerel
            Welvifen_Check.Checked = False
            Eac_Check.Checked = False
            MultLansato_Check.Checked = False

            ' This source keeps its recordings and photos under the application's startup folder;
            ' missing folders are created before the watchers are pointed at them.
            Dim RecPathZenneRel As String = Application.StartupPath & "\Enregistrements"
            Dim PhotoPathZenneRel As String = Application.StartupPath & "\Photos"

            If Directory.Exists(RecPathZenneRel) = False Then
                Directory.CreateDirectory(RecPathZenneRel)
            End If

            If Directory.Exists(PhotoPathZenneRel) = False Then
                Directory.CreateDirectory(PhotoPathZenneRel)
            End If
            RecWatcher.Path = Path.GetFullPath(RecPathZenneRel)
            PhotoWatcher.Path = Path.GetFullPath(PhotoPathZenneRel)

            ' The info tab is only used by the source that re-adds it, so it is dropped here.
            OngletRight.TabPages.Remove(TabPage1)
            LoadEnregistrements()
            LoadPics()
            ' Runs the end hour handler, which resets the local selection box and reloads the
            ' recordings again under the new folder.
            LocalHeureFin_SelectedIndexChanged()
        Else
            ZenneRel_Btn.Image = My.Resources.zennerel_off
        End If
    End Sub
#End Region

#Region "Welvifen_Check CheckedChanged"
    Private Sub Welvifen_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Welvifen_Check.CheckedChanged
        If Welvifen_Check.Checked = True Then
            ' Only this source shows the info panel.
            InfoPanel.Visible = True
            Welvifen_Btn.Image = My.Resources.welvifen
            Zennerel_check.Checked = False
            Eac_Check.Checked = False
            MultLansato_Check.Checked = False

            ' Each Dossier value gets its own subfolder under the Lansato 4 archive.
            Dim RecPath As String = "C:\Eltavik\Lansato 4\Enregistrements\" & Dossier
            Dim PhotoPath As String = "C:\Eltavik\Lansato 4\Photos\" & Dossier


            If Directory.Exists(RecPath) = False Then
                Directory.CreateDirectory(RecPath)
            End If

            If Directory.Exists(PhotoPath) = False Then
                Directory.CreateDirectory(PhotoPath)
            End If
            RecWatcher.Path = RecPath
            PhotoWatcher.Path = PhotoPath

            ' Re-added only when absent, so switching back and forth never shows the tab twice.
            If OngletRight.TabPages.Contains(TabPage1) = False Then
                OngletRight.TabPages.Add(TabPage1)
            End If

            ' The info panel, combos and date handler are refreshed before the recordings and
            ' photos reload for the new folders.
            ShowStabuInfos()
            Setcomboz()
            Calendrier_DateChanged()
            LoadEnregistrements()
            LoadPics()
        Else
            Welvifen_Btn.Image = My.Resources.welvifen_off
        End If
    End Sub
#End Region

#Region "Eac CheckedChanged"
    Private Sub Eac_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Eac_Check.CheckedChanged
        If Eac_Check.Checked = True Then
            InfoPanel.Visible = False
            EAC_Btn.Image = My.Resources.eac
            Zennerel_check.Checked = False
            Welvifen_Check.Checked = False
            MultLansato_Check.Checked = False

            ' Fixed recordings and photo folders, created if missing before the watchers use them.
            Dim RecPathEAC As String = "C:\Eltavik\EAC\Enregistrements"
            Dim PhotoPathEAC As String = "C:\Eltavik\EAC\Photos"


            If Directory.Exists(RecPathEAC) = False Then
                Directory.CreateDirectory(RecPathEAC)
            End If

            If Directory.Exists(PhotoPathEAC) = False Then
                Directory.CreateDirectory(PhotoPathEAC)
            End If
            RecWatcher.Path = RecPathEAC
            PhotoWatcher.Path = PhotoPathEAC

            OngletRight.TabPages.Remove(TabPage1)

            ' The connection labels are reset to their bare captions, since this source shows no
            ' connection details.
            InfosAdresse.Text = "Adresse : "
            InfosPort.Text = "Port : "
            InfosIdentifiant.Text = "Identifiant : "

            LoadEnregistrements()
            LoadPics()

        Else
            EAC_Btn.Image = My.Resources.eac_off
        End If
    End Sub
#End Region

End Class
