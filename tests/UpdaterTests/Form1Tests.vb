Imports System.IO
Imports WelvifenUpdater
Imports Xunit

''' <summary>
''' U1-U3 through the updater's Form1, against the stand-in update server that tests/run starts
''' (STUB_UPDATES is the folder it serves; http_proxy points at it).
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Folder named by STUB_UPDATES. Start writes the offered version into its "version" file, and
    ''' the failed-download test moves its update.zip away and back.
    ''' </summary>
    Private ReadOnly Served As String = Environment.GetEnvironmentVariable("STUB_UPDATES")
    ''' <summary>
    ''' The updater's own folder: the installed Welvifen.exe is placed here, and the update is
    ''' unpacked here.
    ''' </summary>
    Private ReadOnly Here As String = Application.StartupPath
    ''' <summary>
    ''' The form that Start opened last, kept so that Dispose can close it even when an assertion
    ''' has failed mid-test.
    ''' </summary>
    Private Updater As Form1

    ''' <summary>
    ''' xunit builds a new instance for each test. The overwrite matters because U1 copies
    ''' xunit.console.exe over Welvifen.exe, and the next test must start again from version
    ''' 1.0.0.0.
    ''' </summary>
    Public Sub New()
        ' Welvifen.exe of file version 1.0.0.0 beside the updater: this test assembly serves.
        File.Copy(GetType(Form1Tests).Assembly.Location, Path.Combine(Here, "Welvifen.exe"), True)
    End Sub

    ''' <summary>
    ''' Closes only the form that Start opened last; a test that opens several forms disposes the
    ''' earlier ones itself.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Updater IsNot Nothing Then Updater.Dispose()
    End Sub

    ''' <summary>
    ''' The version file is written before the form is created, and the tests read its labels as
    ''' soon as Start returns, with no wait. So the form must have finished its check by the time
    ''' Show returns.
    ''' </summary>
    Private Function Start(ByVal offered As String) As Form1
        File.WriteAllText(Path.Combine(Served, "version"), offered)
        Updater = New Form1
        Updater.Show()
        Return Updater
    End Function

    <Fact>
    Public Sub U1_ShowsBothVersionsAndWhichIsNewer()
        Dim f = Start("2.0.0.0")
        Assert.Equal("1.0.0.0", f.verinst.Text)
        Assert.Equal("2.0.0.0", f.verdispo.Text)
        Assert.Equal("Vous pouvez installer la mise à jour...", f.Status.Text)
        ' Start overwrites Updater, so each form is disposed here before the next Start; otherwise
        ' it would stay open.
        Updater.Dispose()
        Assert.Equal("Welvifen est à jour!", Start("1.0.0.0").Status.Text)
        Updater.Dispose()
        Assert.Equal("Votre version est supérieure... Veinard!", Start("0.9.0.0").Status.Text)
        Updater.Dispose()
        ' Versions compare by their numbers: 10.0.0.0 is newer than 2.9.3 (xunit.console.exe's).
        File.Copy(Path.Combine(Here, "xunit.console.exe"), Path.Combine(Here, "Welvifen.exe"), True)
        Assert.Equal("Vous pouvez installer la mise à jour...", Start("10.0.0.0").Status.Text)
    End Sub

    <Fact>
    Public Sub U1_NoAnswerDisablesInstaller()
        ' An empty answer from the server counts as a failure, just like no server.
        Dim f = Start("")
        Assert.Equal("Problème critique / Pas d'internet...", f.Status.Text)
        Assert.False(f.install.Enabled)
        f.Dispose()
        ' No server at all.
        Dim proxy = Net.WebRequest.DefaultWebProxy
        ' The proxy is swapped only while the form is built and checks, and it is restored in
        ' Finally so that later tests reach the server again.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:9")
        Try
            f = Start("2.0.0.0")
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
        End Try
        ' On no answer, the available-version label stays empty.
        Assert.Equal({"", "Problème critique / Pas d'internet..."}, {f.verdispo.Text, f.Status.Text})
        Assert.False(f.install.Enabled)
    End Sub

    <Fact>
    Public Sub U2_RefusesWhileWelvifenRuns()
        Dim sleeper As String = Path.Combine(Path.GetTempPath(), "Welvifen")
        ' A copy of sleep named Welvifen runs for 30 seconds, so a process with that name exists
        ' while the install button is clicked.
        File.Copy("/bin/sleep", sleeper, True)
        Dim running As Process = Process.Start(sleeper, "30")
        Try
            Dim f = Start("2.0.0.0")
            ' Answering collects the message box's text and closes it; Trim drops the line end
            ' that AppendLine added.
            Assert.Equal("Vous devez d'abord fermer Welvifen", Answering(Sub() f.install.PerformClick()).Trim())
            Assert.True(f.install.Enabled)
        Finally
            ' Killed in Finally so that the sleeper does not outlive a failed assertion.
            running.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub U2_DownloadsAndUnpacksTheUpdate()
        ' Deleting this first means the read below proves that this run unpacked the file.
        File.Delete(Path.Combine(Here, "readme-update.txt"))
        Dim f = Start("2.0.0.0")
        f.install.PerformClick()
        Assert.True(WaitFor(Function() f.Etape = 2 And f.Status.Text = "Téléchargement ActiveX terminé"))
        ' update.zip is unpacked into the program folder and removed.
        Assert.Equal("payload", File.ReadAllText(Path.Combine(Here, "readme-update.txt")))
        Assert.False(File.Exists(Path.Combine(Here, "update.zip")))
        Assert.True(File.Exists(Path.Combine(Here, "activex.zip")))
        Assert.Equal(100, f.Progress.Value)
        ' activex.zip targets Windows' system folder, which Mono gives as "": SharpZipLib refuses
        ' it, so the update stops there under Mono (README).
        WaitFor(Function() False, 1)
        Assert.Equal("Téléchargement ActiveX terminé", f.Status.Text)
    End Sub

    <Fact>
    Public Sub U2_AFailedDownloadStopsTheUpdateAndGivesQuitterBack()
        Dim zip = Path.Combine(Served, "update.zip")
        ' Without update.zip, the download fails; Finally puts it back for the other tests.
        File.Move(zip, zip & ".away")
        Try
            Dim f = Start("2.0.0.0")
            f.install.PerformClick()
            Assert.True(WaitFor(Function() f.Quit.Enabled, 10))
            ' Etape stays at 1 after the failure, and the install button is enabled again for a
            ' retry.
            Assert.Equal({"1", "Problème critique / Pas d'internet..."}, {CStr(f.Etape), f.Status.Text})
            Assert.True(f.install.Enabled)
        Finally
            File.Move(zip & ".away", zip)
        End Try
    End Sub

    <Fact>
    Public Sub U3_QuitterCloses()
        Dim f = Start("2.0.0.0")
        f.Quit.PerformClick()
        ' Quitter hides the form within 5 seconds.
        Assert.True(WaitFor(Function() Not f.Visible, 5))
    End Sub
End Class
