Imports System.IO
Imports System.Net
Imports Xunit
Imports ZenneRel

''' <summary>
''' Z5 through ZenneRel's Form1, the MultLansato source at the stand-in stabu whose web port
''' serves the folder STUB_RECORDINGS (tests/run; http_proxy points at it), and the rules it rests
''' on. Mono's WebBrowser has no engine, so Navigate loads nothing: the day's page is given to
''' ReadAndAdd as DocumentCompleted (treatlist) would give it.
''' </summary>
Public Class RemoteTests
    Inherits ZenneRelStart

    Const Manual1 As String = "2N_C1_20251215-1430250000"
    Const Prog2 As String = "2S_C2_20251215-0905000000"
    Const Video3 As String = "2_M3_C3_20251215-2215000000"
    Const Sensor4 As String = "2_S4_C4_20251215-0100000000"
    Private ReadOnly Served As String = Environment.GetEnvironmentVariable("STUB_RECORDINGS")
    Const Saved As String = "C:/BeldaDor/MultLansato/Enregistrements"

    Private Function Remote(ParamArray onStabu() As String) As Form1
        For Each name In onStabu
            File.WriteAllText(Path.Combine(Served, name & ".csm"), name & " 1" & vbLf & name & " 2" & vbLf)
        Next
        MultLansato()
        ' WebClient writes to the full path of C:\BeldaDor\MultLansato\Enregistrements\..., which
        ' MONO_IOMAP turns into these folders under the working folder.
        Directory.CreateDirectory(Saved)
        Dim f = Start()
        f.MultLansato_Btn.PerformClick()
        f.OngletRight.SelectedTab = f.TabPage1
        Return f
    End Function

    Private Shared Function Page(ByVal names() As String) As String
        Return String.Concat(names.Select(Function(n) "<a href='../admin/rec_file/" & n & ".csm'><img src='r.gif'></a>"))
    End Function

    <Fact>
    Public Sub Z5_ListsTheDayAndDownloadsTheSelectionOneAfterTheOther()
        Dim f = Remote(Manual1, Prog2, Video3, "2N_C1_20251214-1000000000")
        f.Calendrier.SetDate(New Date(2025, 12, 15))
        Assert.Equal("Listage des enregistrements en cours...", f.DownloaderStatus.Text)
        ' The page of the day that Calendrier_DateChanged navigates to.
        f.ReadAndAdd(New WebClient().DownloadString("http://stabu.example:80/cgi-bin/admin_search_view.cgi?key_yesr=2025&key_mon=12&key_day=15&key_option=ALL&key_cam_num=1&page=0"))
        Assert.Equal({"Manuel - Camera 1 - 14h30m25s", "Programmé - Camera 2 - 09h05m00s", "Détection vidéo - Camera 3 - 22h15m00s"}, Items(f.DistantListAffiche))
        f.DistantListAffiche.SetSelected(0, True)
        f.DistantListAffiche.SetSelected(2, True)
        f.TelechArchive.PerformClick()
        Assert.Equal({"STOP", "15.12.2025 - Manuel - Camera 1 - 14h30m25s (1/2)"}, {f.TelechArchive.Text, f.DownloaderStatus.Text})
        Assert.False(f.Calendrier.Enabled Or f.DistantListAffiche.Enabled)
        Assert.True(WaitFor(Function() f.TelechArchive.Text = "TELECHARGER", 10))
        Assert.Equal({"Terminé", "100"}, {f.DownloaderStatus.Text, CStr(f.GlobalProgress.Value)})
        Assert.Equal(File.ReadAllText(Path.Combine(Served, Manual1 & ".csm")), File.ReadAllText(Saved & "/15.12.2025 - Manuel - Camera 1 - 14h30m25s.eac"))
        Assert.Equal(File.ReadAllText(Path.Combine(Served, Video3 & ".csm")), File.ReadAllText(Saved & "/15.12.2025 - Détection vidéo - Camera 3 - 22h15m00s.eac"))
        ' STOP gives the controls back at once, cancels the running download and starts no other.
        File.Delete(Saved & "/15.12.2025 - Détection vidéo - Camera 3 - 22h15m00s.eac")
        f.TelechArchive.PerformClick()
        f.TelechArchive.PerformClick()
        Assert.True(f.Calendrier.Enabled And f.DistantListAffiche.Enabled And f.TelechArchive.Text = "TELECHARGER")
        WaitFor(Function() False, 2)
        Assert.False(File.Exists(Saved & "/15.12.2025 - Détection vidéo - Camera 3 - 22h15m00s.eac"))
    End Sub

    <Fact>
    Public Sub Createname_TypeAndCameraMarkersThroughTheFilters()
        Dim f = Remote()
        f.ReadAndAdd(Page({Manual1, Prog2, Video3, Sensor4}))
        Assert.Equal({"Manuel - Camera 1 - 14h30m25s", "Programmé - Camera 2 - 09h05m00s", "Détection vidéo - Camera 3 - 22h15m00s", "Détecteurs ext. - Camera 4 - 01h00m00s"}, Items(f.DistantListAffiche))
        f.FiltreType.SelectedItem = "Manuels"
        f.FiltreCamera.SelectedItem = "Camera 1"
        f.DistantListAffiche.Items.Clear()
        f.VraieListeFichiers.Items.Clear()
        f.ReadAndAdd(Page({Manual1, Prog2, Video3, Sensor4}))
        Assert.Equal({"14h30m25s"}, Items(f.DistantListAffiche))
        Assert.Equal({Manual1 & ".csm"}, Items(f.VraieListeFichiers))
        f.FiltreType.SelectedItem = "Sur détecteurs externes"
        f.FiltreCamera.SelectedItem = "Camera 4"
        f.DistantListAffiche.Items.Clear()
        f.VraieListeFichiers.Items.Clear()
        f.ReadAndAdd(Page({Manual1, Prog2, Video3, Sensor4}))
        Assert.Equal({Sensor4 & ".csm"}, Items(f.VraieListeFichiers))
    End Sub

    <Fact>
    Public Sub HourFilter_FromTheStartHourUpToBeforeTheEndHour()
        Dim names() As String = {"2N_C1_20251215-1359590000", "2N_C1_20251215-1400000000", "2N_C1_20251215-1559590000", "2N_C1_20251215-1600000000", "2N_C1_20251215-2330000000"}
        Dim f = Remote()
        Pick(f.FiltreHeure, "14h")
        f.FiltreHeureFin.SelectedItem = "16h"
        ' treatlist listed the empty document of the engineless browser: "Aucun enregistrement!".
        f.DistantListAffiche.Items.Clear()
        f.ReadAndAdd(Page(names))
        Assert.Equal({"Manuel - Camera 1 - 14h00m00s", "Manuel - Camera 1 - 15h59m59s"}, Items(f.DistantListAffiche))
        ' "00h" ends the day.
        f.FiltreHeureFin.SelectedItem = "00h"
        f.DistantListAffiche.Items.Clear()
        f.ReadAndAdd(Page(names))
        Assert.Equal(4, f.DistantListAffiche.Items.Count)
    End Sub
End Class
