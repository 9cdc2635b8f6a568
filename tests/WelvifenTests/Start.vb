Imports System.IO
Imports Welvifen
Imports Xunit

''' <summary>
''' Starts Welvifen's main window as the program does (Welvifen.My.MyProject.Forms.Controleur, whose handle creation
''' runs Démarrage) in the test folder, which stands for the program folder. The stand-in stabu of
''' tests/run listens on port 19101 for admin / secret; STUB_LOG is the stand-in server's output.
''' </summary>
Public MustInherit Class WelvifenStart
    Implements IDisposable

    Protected ReadOnly Here As String = Application.StartupPath
    Protected ReadOnly Conf As String = Path.Combine(Application.StartupPath, "Confs", "demo.in4")

    Protected Sub New()
        ' An exception in a handler fails the test instead of opening Mono's exception dialog.
        Try
            Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        Catch ex As InvalidOperationException
        End Try
        If Directory.Exists(Path.Combine(Here, "Confs")) Then Directory.Delete(Path.Combine(Here, "Confs"), True)
        File.Delete(Path.Combine(Here, "oldstate.my"))
    End Sub

    ''' <summary>Puts the example identifier (README) into Confs.</summary>
    Protected Sub Identifier()
        Directory.CreateDirectory(Path.Combine(Here, "Confs"))
        File.Copy(Path.Combine(Here, "demo.in4"), Conf, True)
    End Sub

    ''' <summary>Shows Controleur; the identifier dialog of a first start is closed and reported.</summary>
    Protected Function Start(Optional ByRef askedForIdentifier As Boolean = False) As Controleur
        Dim asked As Boolean = False
        Dim watch As New Timer With {.Interval = 50}
        AddHandler watch.Tick, Sub()
                                   If Welvifen.My.MyProject.Forms.conffromnet.Visible Then
                                       asked = True
                                       Welvifen.My.MyProject.Forms.conffromnet.Close()
                                   End If
                               End Sub
        watch.Start()
        Welvifen.My.MyProject.Forms.Controleur.Show()
        WaitFor(Function() False, 0.5)
        watch.Stop()
        askedForIdentifier = asked
        Return Welvifen.My.MyProject.Forms.Controleur
    End Function

    Protected Function StabuSaid() As String
        Using r As New StreamReader(New FileStream(Environment.GetEnvironmentVariable("STUB_LOG"), FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Return r.ReadToEnd()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Welvifen.My.MyProject.Forms.Controleur.Visible Then
            ' Its watcher of Confs would else write the next test's oldstate.my: stop it, and run
            ' what it has already posted.
            Welvifen.My.MyProject.Forms.Controleur.FileSystemWatch.EnableRaisingEvents = False
            WaitFor(Function() False, 0.3)
            Try
                Welvifen.My.MyProject.Forms.Video.AxCTDx91.DisConnectSvr()
            Catch
            End Try
        End If
        Welvifen.My.MyProject.Forms.Controleur = Nothing
        Welvifen.My.MyProject.Forms.Video = Nothing
        Welvifen.My.MyProject.Forms.conffromnet = Nothing
        Welvifen.My.MyProject.Forms.config = Nothing
    End Sub
End Class
