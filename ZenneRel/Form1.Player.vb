' Drives a media player panel built on the player control ctd, with a still-frame preview control
' prev, a local recording list, a photo tab and a remote listing loaded into the ListDl browser.
' PlayerPlayPause.Text works as a state flag: "." means paused or stopped and "" means playing,
' while PlayerState.Text holds the status label that the play/pause handler compares against
' "Stoppé". The shared Factor holds the fast-forward or rewind speed from 1 to 7, and the handlers
' that return to normal play set it back to 1 and turn RewindTimer off, since that timer otherwise
' keeps seeking backwards. GetPlayPosTimer copies the play position into StatusBar, and the two
' folder watchers rebuild the recording and photo lists. Choosing a date in Calendrier loads a
' listing page into ListDl, and its DocumentCompleted event hands the page text to ReadAndAdd,
' which splits it into recording names and filters them by hour.
#Region "Imports"

Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Threading
Imports System.Text
Imports Microsoft.Win32
#End Region

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Player"

#Region "Lecture"

    ''' <summary>
    ''' While the label is "Stoppé", a click is passed to LocalPlay_Click, which reloads the
    ''' selected list item. Otherwise the click toggles between playing (Text "") and paused (Text
    ''' "."), and the frame-step buttons are shown only while paused.
    ''' </summary>
    Private Sub PlayerPlayPause_Click() Handles PlayerPlayPause.Click

        If PlayerState.Text <> "Stoppé" Then
            ' This cancels any rewind or fast-forward first, so that PlayFile(1) resumes at normal
            ' speed.
            RewindTimer.Enabled = False
            Factor = 1
            If PlayerPlayPause.Text = "." Then
                ctd.PlayFile(1)
                justnextbtn.Visible = False
                justprevbtn.Visible = False
                PlayerPlayPause.Image = My.Resources.Pause1
                PlayerState.Text = "Lecture"
                PlayerPlayPause.Text = ""
            Else
                If PlayerPlayPause.Text = "" Then
                    PlayerPlayPause.Text = "."
                    PlayerPlayPause.Image = My.Resources.Play1
                    PlayerState.Text = "Pause"
                    ctd.PauseFile()
                    justnextbtn.Visible = True
                    justprevbtn.Visible = True
                End If
            End If
        Else
            LocalPlay_Click()
        End If


    End Sub
    ''' <summary>
    ''' The pressed image is picked from the same "." flag as the click handler, and the mouse-up
    ''' handler restores the matching normal image.
    ''' </summary>
    Private Sub Playerpause_mousedown() Handles PlayerPlayPause.MouseDown

        If PlayerPlayPause.Text = "." Then
            PlayerPlayPause.Image = My.Resources.play_i
        Else
            PlayerPlayPause.Image = My.Resources.pause_i
        End If

    End Sub
    Private Sub Playerpause_mouseup() Handles PlayerPlayPause.MouseUp

        If PlayerPlayPause.Text = "." Then
            PlayerPlayPause.Image = My.Resources.Play1
        Else
            PlayerPlayPause.Image = My.Resources.Pause1
        End If

    End Sub
#End Region

#Region "Stop"
    ''' <summary>
    ''' LocalPlay_Click also calls this before it loads a new file. A failing StopFile is swallowed,
    ''' so the UI reset below still runs when nothing is loaded.
    ''' </summary>
    Public Sub PlayerStopSub() Handles PlayerStop.Click
        Try
            ctd.StopFile()
        Catch ex As Exception
        End Try
        GetPlayPosTimer.Enabled = False
        RewindTimer.Enabled = False
        Factor = 1

        ' With this label, the next play/pause click goes to LocalPlay_Click instead of resuming
        ' with PlayFile.
        PlayerState.Text = "Stoppé"
        justnextbtn.Visible = False
        justprevbtn.Visible = False

        PlayerPlayPause.Image = Nothing
        PlayerPlayPause.Text = "."
    End Sub
    Private Sub PlayerStop_mousedown() Handles PlayerStop.MouseDown
        PlayerStop.BackgroundImage = My.Resources.stop_i
    End Sub
    Private Sub PlayerStop_mouseup() Handles PlayerStop.MouseUp
        PlayerStop.BackgroundImage = My.Resources._stop
    End Sub
#End Region

#Region "Suivant"
    Private Sub PlayerNext_Click() Handles PlayerNext.Click
        Factor = 1
        RewindTimer.Enabled = False
        If LocalFileList.SelectedItems.Count > 0 Then
            LireLocalFromList()
        Else
            MsgBox("Aucun Enregistrement sélectionné dans la liste de lecture!")
        End If
    End Sub

    Private Sub PlayerNext_MouseDown() Handles PlayerNext.MouseDown
        PlayerNext.BackgroundImage = My.Resources.next_i
    End Sub

    Private Sub PlayerNext_MouseUp() Handles PlayerNext.MouseUp
        PlayerNext.BackgroundImage = My.Resources._next
    End Sub
#End Region

#Region "Avancement"
    ''' <summary>
    ''' Positions of 1 and up are shown as position + 1, so position 41 sets the bar to 42. Position
    ''' 0 leaves the bar unchanged, and errors such as a value above StatusBar.Maximum are
    ''' swallowed.
    ''' </summary>
    Private Sub GetPlayPosTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GetPlayPosTimer.Tick
        Try
            Dim myNewPos As Integer = ctd.GetPlayPos()
            If myNewPos > 0 Then
                StatusBar.Value = myNewPos + 1
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Subtracting 1 undoes the offset added in the timer tick, so a bar value of 42 seeks frame
    ''' 41.
    ''' </summary>
    Private Sub Avancement_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBar.Scroll

        ctd.SeekFrame(StatusBar.Value - 1)

    End Sub
#End Region

#Region "Just Buttons"
    ''' <summary>
    ''' Frame 0 is the lower limit: the player seeks back one frame only when the position read is
    ''' above 0.
    ''' </summary>
    Private Sub justprevbtn_Click() Handles justprevbtn.Click
        Dim myNewPos As Integer
        RewindTimer.Enabled = False
        Factor = 1
        myNewPos = ctd.GetPlayPos()


        If myNewPos > 0 Then
            ctd.SeekFrame(ctd.GetPlayPos() - 1)

        End If

    End Sub

    Private Sub justprevbtn_mousedown() Handles justprevbtn.MouseDown
        justprevbtn.BackgroundImage = My.Resources.playbacksmall_i

    End Sub
    Private Sub justprevbtn_mouseup() Handles justprevbtn.MouseUp
        justprevbtn.BackgroundImage = My.Resources.playbacksmall

    End Sub
    ''' <summary>
    ''' A step forward plays at normal speed for 100 ms and then pauses, so the size of the step
    ''' depends on time, not on one exact frame. The sleep also blocks the UI thread for that time.
    ''' </summary>
    Private Sub justnextbtn_Click() Handles justnextbtn.Click
        RewindTimer.Enabled = False
        Factor = 1
        ctd.PlayFile(1)
        System.Threading.Thread.Sleep(100)
        ctd.PauseFile()

    End Sub
    Private Sub justnextbtn_mousedown() Handles justnextbtn.MouseDown
        justnextbtn.BackgroundImage = My.Resources.playsmall_i

    End Sub
    Private Sub justnextbtn_mouseup() Handles justnextbtn.MouseUp
        justnextbtn.BackgroundImage = My.Resources.playsmall

    End Sub
#End Region

#Region "Configuration"
    ''' <summary>
    ''' Writes the setting as a string value under the application's key in the current user's
    ''' registry hive, where LoadConfBasic reads it back.
    ''' </summary>
    Public Sub SaveConfBasic(ByVal Setting As String, ByVal Value As String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\BeldaDor\ZenneRel\", Setting, Value)
    End Sub

    ''' <summary>
    ''' A failed read, a missing value (the "" default, or Nothing when the key is missing, which VB
    ''' treats as equal to "") and a stored empty string all return ReturnValue. An empty setting
    ''' therefore can't be told apart from an absent one.
    ''' </summary>
    Public Function LoadConfBasic(ByVal Setting As String, ByVal ReturnValue As String) As Object
        Dim Valeur As String
        Try
            Valeur = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\BeldaDor\ZenneRel\", Setting, "")
        Catch ex As Exception
            Valeur = ReturnValue
        End Try
        If Valeur = "" Then
            Valeur = ReturnValue
        End If
        Return Valeur
    End Function
#End Region

#Region "Liste locale"
    ''' <summary>
    ''' For each selected name, the code deletes the .eac file and any .eaca file of the same name.
    ''' It skips the name shown in FileInfo, and a failure on one file is reported without stopping
    ''' the loop. The list is reloaded even when the user answers No.
    ''' </summary>
    Private Sub LocalSupp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocalSupp.Click
        If MsgBox("Voulez vous supprimer " & LocalFileList.SelectedItems.Count & " élément(s) sélectionné(s)?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            For Each Fichier As String In LocalFileList.SelectedItems
                If FileInfo.Text <> Fichier Then
                    Try
                        My.Computer.Clipboard.SetText(RecWatcher.Path & "\" & Fichier & ".eac")
                        File.Delete(RecWatcher.Path & "\" & Fichier & ".eac")
                        If File.Exists(RecWatcher.Path & "\" & Fichier & ".eaca") Then
                            File.Delete(RecWatcher.Path & "\" & Fichier & ".eaca")
                        End If
                    Catch ex As Exception
                        MsgBox("Le fichier " & Fichier & " n'a pas été supprimé.")
                    End Try
                Else
                    MsgBox("Le fichier " & Fichier & " n'a pas été supprimé car en cours d'utilisation.")
                End If
            Next
        End If
        LoadEnregistrements()
    End Sub

    ''' <summary>
    ''' When playback ends and list items are selected, LireLocalFromList runs again. Otherwise the
    ''' player stays paused at the end with the label "Fin.Pause", so the next play/pause click
    ''' calls PlayFile(1), because the label is not "Stoppé".
    ''' </summary>
    Private Sub ctd_Playstopped(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctd.PlayStopped
        GetPlayPosTimer.Enabled = False
        Factor = 1
        RewindTimer.Enabled = False
        If LocalFileList.SelectedItems.Count > 0 Then
            LireLocalFromList()
        Else
            ctd.PauseFile()
            PlayerState.Text = "Fin.Pause"
            justnextbtn.Visible = True
            justprevbtn.Visible = True
            PlayerPlayPause.Image = Nothing
            PlayerPlayPause.Text = "."
        End If
    End Sub

    ''' <summary>
    ''' This handles EventGet clicks. It seeks frame 8 only when StatusBar.Maximum is above 7.
    ''' </summary>
    Private Sub Event8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventGet.Click
        If StatusBar.Maximum > 7 Then
            ctd.SeekFrame(8)
        End If
    End Sub

    ''' <summary>
    ''' The preview runs only when ApercuPanel.Height is exactly 205 and CanPlay is set. It loads
    ''' the last selected item into prev and pauses it so that one frame shows. With nothing
    ''' selected, the preview is stopped.
    ''' </summary>
    Private Sub LocalFileList_Clicked() Handles LocalFileList.Click
        Dim Selection As String
        If ApercuPanel.Height = 205 Then
            If LocalFileList.SelectedItems.Count > 0 Then
                If CanPlay Then
                    Selection = LocalFileList.SelectedItems(LocalFileList.SelectedItems.Count - 1)
                    prev.StartPlayFile(RecWatcher.Path & "\" & Selection & ".eac", "", 0)
                    prev.PauseFile()
                    previnfo.Text = Selection
                End If
            Else
                prev.StopFile()
                previnfo.Text = "Pas d'aperçu"
            End If
        End If
        ' The select-all box is checked only when the selected count equals the item count, so an
        ' empty list with no selection also counts as all selected (0 = 0).
        If LocalFileList.SelectedItems.Count = LocalFileList.Items.Count Then
            LocalSelectCheckBox.Checked = True
        Else
            LocalSelectCheckBox.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when no item is selected. Otherwise it stops the current playback before
    ''' loading the selection.
    ''' </summary>
    Private Sub LocalPlay_Click() Handles LocalPlay.Click, LocalPlayTwo.Click
        If LocalFileList.SelectedItems.Count > 0 Then
            PlayerStopSub()
            LireLocalFromList()
        End If
    End Sub
#End Region

#Region "SoundBar"

    ''' <summary>
    ''' Double-clicking the photo viewer or the player control switches the form between maximized
    ''' and normal.
    ''' </summary>
    Private Sub ctd_AudioBusy(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) _
                             Handles PictureView.DoubleClick, ctd.LButtonDblClk

        If WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
        Else
            WindowState = FormWindowState.Maximized
        End If

    End Sub
    Private Sub SoundBar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoundBar.Scroll

        ctd.SetSoundVolume(SoundBar.Value)
        ' Moving the volume bar also turns position polling back on.
        GetPlayPosTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' The toggle is based on the mute state read from ctd (1 means muted), not on the button text,
    ''' so after the click the text shows the state just set.
    ''' </summary>
    Private Sub PlayerMute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayerMute.Click
        If ctd.GetSoundMute() = 1 Then
            PlayerMute.Text = "MUTE OFF"
            ctd.SetSoundMute(0)
        Else
            PlayerMute.Text = " MUTE ON"
            ctd.SetSoundMute(1)
        End If


    End Sub

    Private Sub PlayerMute_MouseDown() Handles PlayerMute.MouseDown

        PlayerMute.BackgroundImage = My.Resources.mute_i

    End Sub
    Private Sub PlayerMute_MouseUp() Handles PlayerMute.MouseUp

        PlayerMute.BackgroundImage = My.Resources.mute

    End Sub
#End Region

#End Region

#Region "Field Recorders"

    ''' <summary>
    ''' Reads key Variable from section SiteStabu of the .in4 file named by Dossier under the Confs
    ''' folder, with an empty default and a MAX_ENTRY buffer. The converted value is returned as a
    ''' String, so LpType only checks and normalizes the text: "Integer" turns " 42" into "42" and
    ''' "Boolean" turns "1" into "True". An empty value with a numeric or Boolean type throws
    ''' InvalidCastException to the caller, and an unknown LpType returns Nothing.
    ''' </summary>
    Public Function ConfR(ByVal SiteStabu As String, ByVal Variable As String, ByVal LpType As String) As String
        'Renvoie les infos voulues
        Dim RetVal As String = ""
        Dim n As Integer
        Dim TmpBld1 As New System.Text.StringBuilder(MAX_ENTRY)
        n = GetPrivateProfileString(SiteStabu, Variable, RetVal, TmpBld1, MAX_ENTRY, Application.StartupPath & "\Confs\" & Dossier & ".in4")
        If LpType = "String" Then
            ConfR = TmpBld1.ToString
        ElseIf LpType = "Integer" Then
            ConfR = CInt(TmpBld1.ToString)
        ElseIf LpType = "Boolean" Then
            ConfR = CBool(TmpBld1.ToString)
        ElseIf LpType = "Short" Then
            ConfR = CShort(TmpBld1.ToString)
        ElseIf LpType = "Byte" Then
            ConfR = CByte(TmpBld1.ToString)
        Else

        End If

    End Function
    ''' <summary>
    ''' Follows the same read and conversion rules as ConfR, using section "FORMS" of a fixed file
    ''' path.
    ''' </summary>
    Public Function OldStateR(ByVal Variable As String, ByVal LpType As String) As String

        Dim RetVal As String = ""
        Dim n As Integer
        Dim TmpBld1 As New System.Text.StringBuilder(MAX_ENTRY)
        n = GetPrivateProfileString("FORMS", Variable, RetVal, TmpBld1, MAX_ENTRY, "C:\Eltavik\Lansato 4\oldstate.my")
        If LpType = "String" Then
            OldStateR = TmpBld1.ToString
        ElseIf LpType = "Integer" Then
            OldStateR = CInt(TmpBld1.ToString)
        ElseIf LpType = "Boolean" Then
            OldStateR = CBool(TmpBld1.ToString)
        ElseIf LpType = "Short" Then
            OldStateR = CShort(TmpBld1.ToString)
        ElseIf LpType = "Byte" Then
            OldStateR = CByte(TmpBld1.ToString)
        Else

        End If

    End Function

#Region "AvancerRewind"

    ''' <summary>
    ''' Each click raises Factor by one and plays at that speed, so clicks from normal play give X2
    ''' up to X7, and the next click returns to normal play. Factor is shared with rewind, so
    ''' pressing this while rewinding at X3 starts fast-forward at X4.
    ''' </summary>
    Private Sub PlayerFwd_Click() Handles PlayerFwd.Click
        RewindTimer.Enabled = False
        If Factor = 7 Then
            Factor = 1
            ctd.PlayFile(Factor)
            PlayerPlayPause.Image = My.Resources.pause1
            PlayerPlayPause.Text = ""
            PlayerState.Text = "Lecture"
        Else
            Factor = Factor + 1
            ctd.PlayFile(Factor)


            PlayerState.Text = "Av.RapideX" & Factor
            PlayerPlayPause.Image = My.Resources.Play1
            ' The "." flag makes the next play/pause click resume at normal speed through
            ' PlayFile(1).
            PlayerPlayPause.Text = "."

        End If

    End Sub
    Private Sub PlayerFwd_Mousedown() Handles PlayerFwd.MouseDown


        PlayerFwd.BackgroundImage = My.Resources.ffw_i

    End Sub
    Private Sub PlayerFwd_Mouseup() Handles PlayerFwd.MouseUp


        PlayerFwd.BackgroundImage = My.Resources.ffw


    End Sub
    ''' <summary>
    ''' Rewinding works by seeking back Factor frames from the current position on each tick, so the
    ''' speed depends on both Factor and the timer interval.
    ''' </summary>
    Private Sub RewindTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RewindTimer.Tick
        ctd.SeekFrame(ctd.GetPlayPos() - Factor)

    End Sub
    ''' <summary>
    ''' Playback is paused first, because the timer does the rewinding by seeking. If Factor is
    ''' already 7, as after X7 fast-forward, the click returns to normal play instead of rewinding.
    ''' </summary>
    Private Sub PlayerRew_Click() Handles PlayerRew.Click

        ctd.PauseFile()

        If Factor = 7 Then
            Factor = 1
            RewindTimer.Enabled = False
            ctd.PlayFile(Factor)
            PlayerPlayPause.Image = My.Resources.pause1
            PlayerPlayPause.Text = ""
            PlayerState.Text = "Lecture"
            Exit Sub
        Else

            ' Whether the timer is running shows whether a rewind is already in progress. The
            ' first click starts at X1 and each further click adds 1, up to X6 before the reset
            ' case.
            If RewindTimer.Enabled = False Then
                Factor = 1
            Else
                Factor = Factor + 1
            End If
            PlayerState.Text = "Ret.RapideX" & Factor
            PlayerPlayPause.Image = My.Resources.Play1
            PlayerPlayPause.Text = "."
        End If



        ' The timer is turned on only after Factor and the labels are set. The Exit Sub above
        ' keeps it off when returning to normal play.
        RewindTimer.Enabled = True

    End Sub
    Private Sub PlayerRew_MouseDown() Handles PlayerRew.MouseDown
        PlayerRew.BackgroundImage = My.Resources.rew_i

    End Sub
    Private Sub PlayerRew_MouseUp() Handles PlayerRew.MouseUp
        PlayerRew.BackgroundImage = My.Resources.rew

    End Sub

#End Region

#Region "Affichage"

    ''' <summary>
    ''' Selects every item one at a time, or clears the whole selection and ignores any error from
    ''' the clear.
    ''' </summary>
    Private Sub LocalSelectCheckBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocalSelectCheckBox.Click

        If LocalSelectCheckBox.Checked = True Then

            For index As Integer = 0 To LocalFileList.Items.Count - 1
                LocalFileList.SetSelected(index, True)

            Next
        Else
            Try
                LocalFileList.SelectedItems.Clear()
            Catch ex As Exception
            End Try
        End If

    End Sub
#End Region

#Region "Appareil photo"

    ''' <summary>
    ''' The next photo number is one more than the largest number after the last "_" among all files
    ''' in the photo folder, whatever their base name. For example, x_0.jpg and y_3.jpg give 4, and
    ''' an empty folder gives 0. Only ".jpg" is stripped, so any other file there must still end in
    ''' a number after its last underscore, or CDbl throws.
    ''' </summary>
    Private Sub PlayerPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayerPhoto.Click
        Dim PicArray() As String = Directory.GetFiles(PhotoWatcher.Path)
        Dim CompteurPhoto As Integer = 0
        Dim CompteurMonteCamera As Integer = 0
        For Each Photo As String In PicArray
            Photo = Photo.Replace(".jpg", "")
            CompteurMonteCamera = CDbl(Photo.Substring(Photo.LastIndexOf("_") + 1)) + 1
            If CompteurMonteCamera > CompteurPhoto Then
                CompteurPhoto = CompteurMonteCamera
            End If
        Next

        ' The base name comes from FileInfo.Text, which Picload and OngletRight_Changed change.
        Photo(PhotoWatcher.Path & "\" & FileInfo.Text & "_" & CStr(CompteurPhoto) & ".jpg")
        My.Computer.Audio.Play(My.Resources.photo, AudioPlayMode.Background)

    End Sub
    Private Sub PlayerPhoto_MouseDown() Handles PlayerPhoto.MouseDown

        PlayerPhoto.BackgroundImage = My.Resources.cam_i

    End Sub
    Private Sub PlayerPhoto_MouseUp() Handles PlayerPhoto.MouseUp

        PlayerPhoto.BackgroundImage = My.Resources.cam

    End Sub

#End Region

#Region "GotoTrigger"
    Private Sub EventGet_Click()
        ctd.SeekFrame(8)

    End Sub
    Private Sub EventGet_Mousedown() Handles EventGet.MouseDown

        EventGet.BackgroundImage = My.Resources.gotodetec_i

    End Sub
    Private Sub EventGet_Mouseup() Handles EventGet.MouseUp

        EventGet.BackgroundImage = My.Resources.gotodetec

    End Sub

#End Region

#Region "Photos"

    ''' <summary>
    ''' Rebuilds one thumbnail button for each file whose text after its last dot is exactly ".bmp"
    ''' or ".jpg". The test is case-sensitive, so ".JPG" files are skipped.
    ''' </summary>
    Private Sub LoadPics()
        'Chargement des screenshots....
        ' The thumbnails replaced are disposed with their images, which keep their files open.
        For Each Pic As Control In PicturesCol.Controls.Cast(Of Control).ToArray
            If Pic.BackgroundImage IsNot Nothing Then Pic.BackgroundImage.Dispose()
            Pic.Dispose()
        Next
        PicturesCol.Controls.Clear()
        Dim Vignette As System.Windows.Forms.Button
        Dim PicArray() As String = Directory.GetFiles(PhotoWatcher.Path)
        For Each Item As String In PicArray
            If Item.Substring(Item.LastIndexOf(".")) = ".bmp" Or Item.Substring(Item.LastIndexOf(".")) = ".jpg" Then

                Vignette = New Button
                Vignette.BackgroundImage = New Bitmap(Item)
                Vignette.BackgroundImageLayout = ImageLayout.Stretch

                ' The button's Name holds the full path, which Picload reads back to open the
                ' image.
                Vignette.Name = Item
                Vignette.Text = Path.GetFileName(Item)
                Vignette.TextAlign = ContentAlignment.BottomLeft
                Vignette.ForeColor = Color.White
                Vignette.Size = New System.Drawing.Size(100, 82)

                PicturesCol.Controls.Add(Vignette)

                AddHandler Vignette.Click, AddressOf Picload

            End If
        Next



    End Sub

    ''' <summary>
    ''' The sender is used late-bound, so it must be a control with a Name holding a file path, as
    ''' set by LoadPics. The path is also stored in pictodel.
    ''' </summary>
    Private Sub Picload(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.Enabled = True
        Dim FichierPhoto As String = sender.Name.ToString
        pictodel = FichierPhoto


        PictureView.Visible = True
        PictureZoom.Visible = True
        PicGauche.Visible = True
        PicDroite.Visible = True
        PicHaut.Visible = True
        PicBas.Visible = True
        PicCentre.Visible = True


        PictureView.BackgroundImageLayout = ImageLayout.Stretch

        'La PictureBox prend l'apparence du bouton....
        If PictureView.BackgroundImage IsNot Nothing Then PictureView.BackgroundImage.Dispose()
        PictureView.BackgroundImage = New Bitmap(FichierPhoto)
        FileInfo.Text = Path.GetFileName(FichierPhoto)

    End Sub
    Public Sub OngletRight_Changed() Handles OngletRight.SelectedIndexChanged
        ' Index 1 is the photo tab. Leaving it hides the viewer and clears FileInfo, which the
        ' delete guard and photo names also read.
        If OngletRight.SelectedIndex = 1 Then
        Else
            PictureView.Visible = False
            PictureZoom.Visible = False
            PicGauche.Visible = False
            PicDroite.Visible = False
            PicHaut.Visible = False
            PicBas.Visible = False
            PicCentre.Visible = False
            FileInfo.Text = ""

        End If
    End Sub

#End Region

#Region "Infotechs"

    ''' <summary>
    ''' Each Changed event from the watcher triggers a full reload of the list.
    ''' </summary>
    Private Sub RecWatcher_Changed() Handles RecWatcher.Changed
        LoadEnregistrements()

    End Sub

    Private Sub PhotoWatcher_Changed() Handles PhotoWatcher.Changed
        LoadPics()

    End Sub

    ''' <summary>
    ''' Runs only when Ip is set, the download button reads "TELECHARGER" and one of the two source
    ''' boxes is checked.
    ''' </summary>
    Private Sub Calendrier_DateChanged() Handles Calendrier.DateChanged

        If Ip <> "" And TelechArchive.Text = "TELECHARGER" Then

            If Welvifen_Check.Checked = True Or MultLansato_Check.Checked = True Then
                Percent.Text = "0%"
                DownloaderStatus.Text = "Listage des enregistrements en cours..."

                'On charge les enregistrements dans la webbrowser
                Dim JourFormate As String = Calendrier.SelectionStart.Day
                ' Day and month are padded to two digits, so 3 March becomes day "03" and month
                ' "03".
                If JourFormate.Length < 2 Then
                    JourFormate = "0" & JourFormate
                End If

                Dim MoisFormate As String = Calendrier.SelectionStart.Month

                If MoisFormate.Length < 2 Then
                    MoisFormate = "0" & MoisFormate
                End If


                Dim UrlListe As String

                UrlListe = "http://" & Ip & ":" & Port & "/cgi-bin/admin_search_view.cgi?key_yesr=" & Calendrier.SelectionStart.Year & "&key_mon=" & MoisFormate & "&key_day=" & JourFormate & "&key_option=ALL&key_cam_num=1&page=0"
                Try
                    ListDl.Navigate(New Uri(UrlListe))
                    ' When the browser's Url already equals the request, Refresh is also called.
                    ' Navigation errors are swallowed.
                    If ListDl.Url = New Uri(UrlListe) Then
                        ListDl.Refresh()
                    End If
                Catch ex As Exception
                End Try


            End If

        End If

    End Sub

    ''' <summary>
    ''' The percentage is Math.Round(current / maximum * 100), and it is applied only when it falls
    ''' between 0 and 100. A zero maximum gives NaN or infinity, which fails the range test and is
    ''' skipped. For example, 45 of 60 gives 75, shown as "75%".
    ''' </summary>
    Public Sub GlobalProgressOnListing(ByVal sender As Object, ByVal e As WebBrowserProgressChangedEventArgs) Handles ListDl.ProgressChanged
        Try
            If Math.Round((e.CurrentProgress / e.MaximumProgress * 100)) < 101 And Math.Round((e.CurrentProgress / e.MaximumProgress * 100)) > -1 Then
                Progress.Value = Math.Round(e.CurrentProgress / e.MaximumProgress * 100)
                GlobalProgress.Value = Progress.Value
                ' Values below 10 get a leading zero, so 7 is shown as "07%".
                If CStr(Math.Round(e.CurrentProgress / e.MaximumProgress * 100)).Length < 2 Then
                    Percent.Text = "0" & CStr(Math.Round(e.CurrentProgress / e.MaximumProgress * 100)) & "%"
                    GlobalPercent.Text = Percent.Text
                Else
                    Percent.Text = CStr(Math.Round(e.CurrentProgress / e.MaximumProgress * 100)) & "%"
                    GlobalPercent.Text = Percent.Text
                End If
            End If
            If Percent.Text = "100%" Then

                DownloaderStatus.Text = "Terminé"
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Clears both lists and parses the last loaded page again, either when the page finishes
    ''' loading or when FiltreCamera, FiltreType or FiltreHeureFin commits a choice. The filters are
    ''' therefore applied without a new request.
    ''' </summary>
    Sub treatlist() Handles ListDl.DocumentCompleted, FiltreCamera.SelectionChangeCommitted, FiltreType.SelectionChangeCommitted, FiltreHeureFin.SelectionChangeCommitted
        VraieListeFichiers.Items.Clear()
        DistantListAffiche.Items.Clear()
        ReadAndAdd(ListDl.DocumentText)
    End Sub

    ''' <summary>
    ''' Both markup fragments are replaced by the separator "²", and the text is split on it. A
    ''' piece is kept only if it starts with "2" and contains neither ".csa" nor "&gt;&lt;". Each
    ''' kept piece that passes the hour filter is passed to Createname.
    ''' </summary>
    Public Sub ReadAndAdd(ByVal InPutText As String)
        InPutText = InPutText.Replace("../admin/rec_file/", "²")
        InPutText = InPutText.Replace(".csm'><img src=", "²")
        Dim sp As Array = InPutText.Split(New Char() {"²"c})
        For Each ssp As String In sp
            If ssp.StartsWith("2") = True And ssp.Contains(".csa") = False And ssp.Contains("><") = False Then
                ' An empty or missing FiltreHeure selection (Nothing equals "" here) keeps every
                ' piece.
                If FiltreHeure.SelectedItem = "" Then
                    Createname(ssp)
                Else
                    Dim Filt As Integer = FiltreHeure.SelectedItem.Substring(0, 2)
                    Dim FiltFin As Integer = FiltreHeureFin.SelectedItem.Substring(0, 2)
                    If FiltFin = 0 Then FiltFin = 24 ' "00h" is the end of the day.
                    ' The hour of a recording is the two characters that start ten from the end of
                    ' the piece, so in a 30-character piece these are characters 20 and 21.
                    Dim EnR As Integer = ssp.Substring(ssp.Length - 10, 2)
                    If EnR = Filt Then
                        Createname(ssp)

                    Else
                        ' With a start of "08" and an end of "12", hour 8 passes by equality,
                        ' hours 9 to 11 pass by range, and hour 12 is left out. An end of "00"
                        ' becomes 24, so everything from the start hour through 23 passes.
                        If EnR > Filt And EnR < FiltFin Then
                            Createname(ssp)
                        End If
                    End If
                End If
            End If

        Next
        ' The placeholder line is added only when no piece passed, so the list is never left
        ' empty.
        If DistantListAffiche.Items.Count = 0 Then
            DistantListAffiche.Items.Add("Aucun enregistrement!")
        End If
        DistantTous_CheckedChanged()
    End Sub

#End Region

#End Region

End Class
