Imports System.IO
Imports Microsoft.Win32
Imports Xunit

''' <summary>Z1-Z4, Z6, Z7 through ZenneRel's Form1.</summary>
Public Class JobTests
    Inherits ZenneRelStart

    ''' <summary>
    ''' The names follow date - type - camera - time, and A sorts before B. As files they take the
    ''' .eac extension, which the lists drop.
    ''' </summary>
    Const A As String = "14.12.2025 - Manuel - Camera 1 - 10h00m00s"
    Const B As String = "15.12.2025 - Détection vidéo - Camera 2 - 09h05m00s"

    <Fact>
    Public Sub Z1_StartsOnZenneRelWithTheSavedFolderAndOffersTheSourcesFound()
        ' This folder differs from Recs and is stored as the last choice, so finding its file in
        ' the list proves the saved path is used.
        Dim saved As String = Path.Combine(Work, "Archives")
        Directory.CreateDirectory(saved)
        File.WriteAllText(Path.Combine(saved, A & ".eac"), "1")
        Registry.SetValue("HKEY_CURRENT_USER\Software\BeldaDor\ZenneRel", "SelectedPath", saved)
        ' Both other sources are configured, yet the start must still select ZenneRel.
        Lansato4()
        MultLansato()
        Dim f = Start()
        Assert.True(f.Zennerel_check.Checked)
        Assert.Equal(saved, f.Zennerel_Dossier.Text)
        Assert.Equal({A}, Items(f.LocalFileList))
        ' Dossier and the combo text come from the configurations these two calls put in place.
        Assert.Equal("demo", f.Dossier)
        Assert.Equal("Entrepôt", f.MultLansatoCombo.Text)
        Assert.True(f.Welvifen_panel.Visible And f.MultLansato_Panel.Visible)
        ' No EAC folder exists here, unlike in Z2, and its panel stays hidden.
        Assert.False(f.Eac_panel.Visible)
    End Sub

    <Fact>
    Public Sub Z2_EachSourceSetsItsFoldersTabsAndInformation()
        Lansato4()
        MultLansato()
        ' The folder is created before Start, so the EAC source is available when its button is
        ' clicked.
        Directory.CreateDirectory("C:\Eltavik\EAC")
        Dim f = Start()
        f.Welvifen_Btn.PerformClick()
        ' The recordings path is the source's Enregistrements folder plus a subfolder named after
        ' the identifier.
        Assert.Equal("C:\Eltavik\Lansato 4\Enregistrements\demo", f.RecWatcher.Path)
        Assert.Equal({"Identifiant : demo", "Adresse : stabu.example", "Port : 80"}, {f.InfosIdentifiant.Text, f.InfosAdresse.Text, f.InfosPort.Text})
        ' Items(1) is the site's second stabu.
        Assert.Equal({"Maison", "Portail", "Garage"}, {f.SiteCombo.Text, f.BatimentCombo.Text, f.BatimentCombo.Items(1)})
        Assert.True(f.InfoPanel.Visible And f.OngletRight.TabPages.Contains(f.TabPage1))
        f.EAC_Btn.PerformClick()
        ' The EAC source uses fixed folders for both recordings and photos, and has no identifier,
        ' so the information panel and its tab go away.
        Assert.Equal({"C:\Eltavik\EAC\Enregistrements", "C:\Eltavik\EAC\Photos"}, {f.RecWatcher.Path, f.PhotoWatcher.Path})
        Assert.False(f.Welvifen_Check.Checked Or f.InfoPanel.Visible Or f.OngletRight.TabPages.Contains(f.TabPage1))
        f.MultLansato_Btn.PerformClick()
        Assert.Equal("C:\BeldaDor\MultLansato\Enregistrements", f.RecWatcher.Path)
        Assert.Equal({"Identifiant : Entrepôt", "Adresse : stabu.example", "Port : 80"}, {f.InfosIdentifiant.Text, f.InfosAdresse.Text, f.InfosPort.Text})
        f.ZenneRel_Btn.PerformClick()
        ' Back on ZenneRel, both watchers return to the test's own folders.
        Assert.Equal({Recs, Pics}, {f.RecWatcher.Path, f.PhotoWatcher.Path})
        Assert.False(f.MultLansato_Check.Checked Or f.InfoPanel.Visible Or f.OngletRight.TabPages.Contains(f.TabPage1))
        ' The only MultLansato configuration is subkey 1.
        f.Dispose()
        ' With subkey 0 gone, the button must find the configuration under subkey 1 and still show
        ' the same three lines.
        Registry.CurrentUser.DeleteSubKeyTree("Software\BeldaDor\Multinnova\0")
        MultLansato(1)
        f = Start()
        f.MultLansato_Btn.PerformClick()
        Assert.Equal({"Identifiant : Entrepôt", "Adresse : stabu.example", "Port : 80"}, {f.InfosIdentifiant.Text, f.InfosAdresse.Text, f.InfosPort.Text})
    End Sub

    <Fact>
    Public Sub Z3_ListsPreviewsSelectsAllAndDeletesButTheRecordingPlaying()
        Recording(A)
        Recording(B)
        ' This is a sound file belonging to A; the deletion must remove it along with A's .eac.
        File.WriteAllText(Path.Combine(Recs, A & ".eaca"), "son")
        Dim f = Start()
        f.OngletRight.SelectedTab = f.TabPage2
        Assert.Equal({A, B}, Items(f.LocalFileList))
        ' Mono scales the designer's 205 with the font; the slide bar sets the open height.
        If f.ApercuPanel.Height <> 205 Then Raise(f.SlideApercu, "Click")
        f.LocalFileList.SetSelected(1, True)
        Raise(f.LocalFileList, "Click")
        Assert.Equal(B, f.previnfo.Text)
        ' Playing B puts it in use, and the deletion must respect that.
        f.LocalPlayTwo.PerformClick()
        ' The check box selects every item, so both are now selected.
        Raise(f.LocalSelectCheckBox, "Click")
        Assert.Equal(2, f.LocalFileList.SelectedItems.Count)
        ' The confirmation is answered Yes, and said holds the messages shown during the click.
        Dim said As String = Answering(Sub() f.LocalSupp.PerformClick(), DialogResult.Yes)
        Assert.Contains("Voulez vous supprimer 2 élément(s) sélectionné(s)?", said)
        Assert.Contains("Le fichier " & B & " n'a pas été supprimé car en cours d'utilisation.", said)
        ' A and its .eaca are gone; only B's .eac remains.
        Assert.Equal({B & ".eac"}, Directory.GetFiles(Recs).Select(Function(p) Path.GetFileName(p)))
        Assert.Equal({B}, Items(f.LocalFileList))
    End Sub

    <Fact>
    Public Sub Z4_PlaysTheSelectionOneAfterTheOtherWithEveryControl()
        Recording(A, 12)
        Recording(B, 30)
        Photo("x_3.jpg")
        Dim f = Start()
        f.OngletRight.SelectedTab = f.TabPage2
        f.LocalFileList.SetSelected(0, True)
        f.LocalFileList.SetSelected(1, True)
        f.LocalPlayTwo.PerformClick()
        ' StatusBar's maximum equals the frame count given to Recording.
        Assert.Equal({A, "Lecture", "12"}, {f.FileInfo.Text, f.PlayerState.Text, CStr(f.StatusBar.Maximum)})
        ' 12 frames at 10 a second, then the next selected recording.
        Assert.True(WaitFor(Function() f.FileInfo.Text = B, 5))
        f.PlayerPlayPause.PerformClick()
        Assert.Equal("Pause", f.PlayerState.Text)
        f.EventGet.PerformClick()
        Assert.Equal(8, f.ctd.GetPlayPos())
        ' A step forward plays 100 ms: one frame at 10 a second.
        f.justnextbtn.PerformClick()
        Dim stepped As Integer = f.ctd.GetPlayPos()
        ' A range of two allows for where the step lands.
        Assert.InRange(stepped, 9, 10)
        f.justprevbtn.PerformClick()
        ' A step back is exactly one frame from where the step forward ended.
        Assert.Equal(stepped - 1, f.ctd.GetPlayPos())
        ' Setting Value in code does not raise Scroll, so the protected OnScroll is invoked
        ' through reflection to run the form's Scroll handler as a user's drag would.
        Dim slide = Sub(bar As TrackBar, value As Integer)
                        bar.Value = value
                        GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(bar, {EventArgs.Empty})
                    End Sub
        slide(f.StatusBar, 21)
        ' A slider value of 21 gives play position 20 here, one below the slider value.
        Assert.Equal(20, f.ctd.GetPlayPos())
        slide(f.SoundBar, 40)
        Assert.Equal(40, f.ctd.GetSoundVolume())
        f.PlayerFwd.PerformClick()
        ' The first fast-forward press gives x2.
        Assert.Equal("Av.RapideX2", f.PlayerState.Text)
        f.PlayerRew.PerformClick()
        ' A rewind after a fast forward starts at x1; it does not carry over the forward speed.
        Assert.Equal("Ret.RapideX1", f.PlayerState.Text)
        ' Starting from about 20, rewinding must bring the position below 18.
        Assert.True(WaitFor(Function() f.ctd.GetPlayPos() < 18, 3))
        f.PlayerMute.PerformClick()
        Assert.Equal(1, f.ctd.GetSoundMute())
        ' The photo takes the name of the playing recording, B, while its number follows x_3.jpg,
        ' the highest in Pics, whatever that file's prefix.
        f.PlayerPhoto.PerformClick()
        ' The number after the highest in the folder.
        Assert.True(File.Exists(Path.Combine(Pics, B & "_4.jpg")))
        ' Rewind up to x7, then once more: normal play.
        For i = 1 To 7
            f.PlayerRew.PerformClick()
        Next
        Assert.Equal("Lecture", f.PlayerState.Text)
        Dim at As Integer = f.ctd.GetPlayPos()
        ' Normal play must advance by more than 2 positions.
        Assert.True(WaitFor(Function() f.ctd.GetPlayPos() > at + 2, 2))
        f.PlayerStop.PerformClick()
        ' Stop shows Stoppé and puts the position back to 0.
        Assert.Equal({"Stoppé", "0"}, {f.PlayerState.Text, CStr(f.ctd.GetPlayPos())})
    End Sub

    <Fact>
    Public Sub Z6_ShowsViewsZoomsPansCentresAndDeletesPhotos()
        Photo("x_0.jpg")
        Photo("x_1.jpg")
        Dim f = Start()
        f.OngletRight.SelectedTab = f.TabPage4
        ' Each photo in Pics gets one button.
        Assert.Equal(2, f.PicturesCol.Controls.Count)
        Dim x1 As Button = f.PicturesCol.Controls.Cast(Of Button).First(Function(t) t.Text = "x_1.jpg")
        x1.PerformClick()
        Assert.True(f.PictureView.Visible)
        Assert.Equal("x_1.jpg", f.FileInfo.Text)
        ' Zoom 3 makes the view three times the video panel's width, and the centre button shows
        ' x3.
        f.PictureZoom.Value = 3
        Assert.Equal({"x3", CStr(3 * f.VideoPanel.Width)}, {f.PicCentre.Text, CStr(f.PictureView.Width)})
        Dim top As Integer = f.PictureView.Top
        ' Panning continues while the button is held, so Top keeps growing until MouseUp is raised
        ' to end it.
        Raise(f.PicHaut, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.True(WaitFor(Function() f.PictureView.Top > top, 2))
        Raise(f.PicHaut, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        f.PicCentre.PerformClick()
        ' Centring resets the zoom to 1 and moves the view back to the panel's corner.
        Assert.Equal({"1", "0", "0"}, {CStr(f.PictureZoom.Value), CStr(f.PictureView.Left), CStr(f.PictureView.Top)})
        ' This button is kept before the deletion so the test can check afterwards that the old
        ' buttons were disposed.
        Dim x0 As Button = f.PicturesCol.Controls.Cast(Of Button).First(Function(t) t.Text = "x_0.jpg")
        ' Suppics deletes x_1.jpg, the photo on show.
        f.Suppics.PerformClick()
        Assert.False(File.Exists(Path.Combine(Pics, "x_1.jpg")))
        ' The thumbnails are rebuilt from the folder, which leaves only x_0.jpg.
        Assert.Equal({"x_0.jpg"}, f.PicturesCol.Controls.Cast(Of Button).Select(Function(t) t.Text))
        ' The thumbnails replaced are let go.
        Assert.True(x0.IsDisposed)
    End Sub

    <Fact>
    Public Sub Z7_ChoosesTheRecordingsFolderForNextTimeAndOpensTheManual()
        Dim chosen As String = Path.Combine(Work, "Archives")
        Directory.CreateDirectory(chosen)
        File.WriteAllText(Path.Combine(chosen, A & ".eac"), "1")
        Dim f = Start()
        ' The user picks the folder: the dialog's choice is set, then the dialog closes.
        Dim pick As New Timer With {.Interval = 100}
        ' ShowDialog blocks inside PerformClick, so this timer, running on the same message loop,
        ' treats any open form other than f as the dialog. It stops after the first one it finds,
        ' so it closes nothing else.
        AddHandler pick.Tick, Sub()
                                  For Each d As Form In Application.OpenForms
                                      If d IsNot f Then
                                          f.DossierEnregistrementsDialog.SelectedPath = chosen
                                          d.DialogResult = DialogResult.Cancel
                                          pick.Stop()
                                          Exit For
                                      End If
                                  Next
                              End Sub
        pick.Start()
        f.Cherche_Dossier.PerformClick()
        ' The chosen folder becomes the watched folder, and its file is listed.
        Assert.Equal(chosen, f.RecWatcher.Path)
        Assert.Equal({A}, Items(f.LocalFileList))
        ' The choice is stored under SelectedPath, the value Z1 shows being read at start.
        Assert.Equal(chosen, Registry.GetValue("HKEY_CURRENT_USER\Software\BeldaDor\ZenneRel", "SelectedPath", ""))
        ' Shell's explorer.exe is the host stand-in of stubs/host, which writes down what it opens.
        Environment.SetEnvironmentVariable("PATH", Path.GetFullPath(Path.Combine(Here, "../../../stubs/host")) & ":" & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("HOST_LOG", Path.Combine(Work, "host.log"))
        f.Help_Btn.PerformClick()
        ' The opened process runs on its own, so the test waits for the log to appear.
        Assert.True(WaitFor(Function() File.Exists(Path.Combine(Work, "host.log")), 5))
        Assert.Equal("explorer.exe http://support.vendor.example/zennerel/manuel.pdf", File.ReadAllText(Path.Combine(Work, "host.log")).Trim())
    End Sub
End Class
