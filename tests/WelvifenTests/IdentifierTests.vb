Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' W2, W3, W14, W15, W16: the identifiers (list, file, drop, switch, delete, search, watched
''' folder), their download, the utilities, help and update. The stand-in server's conf accounts are
''' the folders of STUB_CONFS; the host programs of stubs/host print what they open to HOST_LOG.
''' </summary>
Public Class IdentifierTests
    Inherits WelvifenStart

    ''' <summary>
    ''' Instance and non-public flags reach private members by reflection: the ToolTip's popup
    ''' window, the FileDialog's inner form and controls, and conffromnet.ConfPath.
    ''' </summary>
    Private Const Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    <Fact>
    Public Sub W2_SitesAndStabusFollowTheChosenIdentifier()
        Identifier()
        Another("bureau", "Bureau")
        ' Without default site and stabu, with a default site past the sites, without sites.
        Dim demo = File.ReadAllText(Conf)
        ' nu has neither default key; the loop below expects its combos to show the same Maison
        ' and Portail as demo.
        File.WriteAllText(Path.Combine(Here, "Confs", "nu.in4"), demo.Replace("BoxDefaultSite=1", "").Replace("BoxDefaultStabu=1", ""))
        ' loin names a default site of 3, and the loop below expects the same Maison and Portail
        ' as for nu.
        File.WriteAllText(Path.Combine(Here, "Confs", "loin.in4"), demo.Replace("BoxDefaultSite=1", "BoxDefaultSite=3"))
        ' vide sets SitesActifs to 0, and its site combo must then hold no items.
        File.WriteAllText(Path.Combine(Here, "Confs", "vide.in4"), demo.Replace("SitesActifs=1", "SitesActifs=0"))
        Dim c = Start()
        ' Only the set of names is checked, not their order, because both sides are sorted; each
        ' name is a Confs file name without .in4.
        Assert.Equal({"bureau", "demo", "loin", "nu", "vide"}, c.Identifiant_Combo.Items.Cast(Of String).OrderBy(Function(n) n))
        ' bureau differs from demo only in NomSite, so the site combo changes to Bureau while the
        ' stabu stays Portail.
        c.Identifiant_Combo.SelectedItem = "bureau"
        Assert.Equal("Bureau", c.Site_Combo.Text)
        Assert.Equal("Portail", c.Stabu_Combo.Text)
        For Each name In {"nu", "loin"}
            c.Identifiant_Combo.SelectedItem = name
            Assert.Equal({"Maison", "Portail"}, {c.Site_Combo.Text, c.Stabu_Combo.Text})
        Next
        c.Identifiant_Combo.SelectedItem = "vide"
        Assert.Equal(0, c.Site_Combo.Items.Count)
    End Sub

    <Fact>
    Public Sub W2_NewIdentifierFromFile()
        Identifier()
        Dim c = Start()
        ' Choosing must be armed before the click: its timer only ticks inside the message loop of
        ' the dialog that the click opens.
        Choosing(c, Outside("garage.in4", "Garage"))
        c.NouvelIdentifiantDepuisFichierToolStripMenuItem.PerformClick()
        ' The chosen file is copied into Confs under its own name, and that name without .in4
        ' becomes the selected identifier.
        Assert.True(File.Exists(Path.Combine(Here, "Confs", "garage.in4")))
        Assert.Equal("garage", c.Identifiant_Combo.Text)
        Assert.Equal("Garage", c.Site_Combo.Text)
    End Sub

    <Fact>
    Public Sub W2_DroppedIdentifierIsAddedAndChosen()
        Identifier()
        Dim c = Start()
        ' The form's DragDrop handler gets a FileDrop data object that holds the single path.
        Raise(c, "DragDrop", Dropping(Outside("atelier.in4", "Atelier")))
        Assert.True(File.Exists(Path.Combine(Here, "Confs", "atelier.in4")))
        Assert.Equal("atelier", c.Identifiant_Combo.Text)
        Assert.Equal("Atelier", c.Site_Combo.Text)
    End Sub

    <Fact>
    Public Sub W2_ConfSwitchAddsAndChoosesTheIdentifier()
        ' The switch needs a program started with arguments, so a copy of bin/ in its own temp
        ' folder is run under mono, apart from Here.
        Dim folder = CopyOfProgram()
        Dim state = Path.Combine(folder, "oldstate.my")
        Dim p = Process.Start(New ProcessStartInfo("mono", "Welvifen.exe conf " & Outside("atelier.in4", "Atelier")) With {.WorkingDirectory = folder, .UseShellExecute = False})
        Try
            ' Success is read from the copy's oldstate.my, which must come to record
            ' Identifiant=atelier.
            Assert.True(WaitFor(Function() File.Exists(state) AndAlso File.ReadAllText(state).Contains("Identifiant=atelier"), 30))
            Assert.True(File.Exists(Path.Combine(folder, "Confs", "atelier.in4")))
        Finally
            ' The program stays open after the switch, so it is killed and waited for before its
            ' folder is deleted.
            p.Kill()
            p.WaitForExit()
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub W2_DeleteThisIdentifier()
        Identifier()
        Another("bureau", "Bureau")
        Dim c = Start()
        c.Identifiant_Combo.SelectedItem = "demo"
        ' The confirmation is answered Yes, and the text shown with it must contain the question.
        Assert.Contains("Etes vous sur?", Answering(Sub() c.SupprimerCetIdentifiantToolStripMenuItem.PerformClick(), DialogResult.Yes))
        Assert.False(File.Exists(Conf))
        ' With demo.in4 gone, bureau is the only identifier left, and it becomes the selection.
        Assert.Equal({"bureau"}, c.Identifiant_Combo.Items.Cast(Of String))
        Assert.Equal("bureau", c.Identifiant_Combo.Text)
    End Sub

    <Fact>
    Public Sub W2_RightClickSearchChoosesAnIdentifier()
        Identifier()
        Another("garage", "Garage")
        Dim c = Start()
        ' A right-click MouseDown on the identifier combo must bring up both the search box and
        ' its result list.
        Raise(c.Identifiant_Combo, "MouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Assert.True(c.Search.Visible And c.ListConfs.Visible)
        ' Any part of the file name, in any case.
        c.Search.Text = "aRa"
        ' "aRa" matches gARAge when case is ignored and does not occur in demo, so the list holds
        ' only garage.
        Assert.Equal({"garage"}, c.ListConfs.Items.Cast(Of String))
        ' Picking a result selects that identifier and hides both search controls.
        c.ListConfs.SelectedItem = "garage"
        Assert.Equal("garage", c.Identifiant_Combo.Text)
        Assert.False(c.Search.Visible Or c.ListConfs.Visible)
    End Sub

    <Fact>
    Public Sub W2_ListFollowsTheConfsFolder()
        Identifier()
        Dim c = Start()
        ' The file is written after Start, so only a watch on the Confs folder can bring it into
        ' the combo.
        Another("entrepot", "Entrepot")
        Assert.True(WaitFor(Function() c.Identifiant_Combo.Items.Contains("entrepot"), 10))
    End Sub

    <Fact>
    Public Sub W3_DownloadsTheIdentifiersOfAnAccount()
        Identifier()
        ' The account folder joins login and pass with a hyphen; the form below is given "Multi"
        ' and "PW " (capital letters, trailing space) and must still reach multi-pw.
        Account("multi-pw", "bureau", "maison")
        Dim c = Start()
        Dim f = Welvifen.My.MyProject.Forms.conffromnet
        ' conffromnet opens modally from the menu click, so the fields are filled and Telech
        ' pressed from a timer once the form is visible.
        Timed(Function()
                  If Not f.Visible Then Return False
                  f.login.Text = "Multi"
                  f.pass.Text = "PW "
                  f.Telech.PerformClick()
                  Return True
              End Function)
        Dim said = Answering(Sub() c.NouvelIdentifiantDepuisInternetToolStripMenuItem.PerformClick())
        ' The account holds two files, which gives the count of 2 in the message; the form must be
        ' closed afterwards.
        Assert.Contains("Téléchargement réussi! " & vbCrLf & "2 identifiant(s) téléchargé(s)...", said)
        Assert.True(File.Exists(Path.Combine(Here, "Confs", "bureau.in4")) And File.Exists(Path.Combine(Here, "Confs", "maison.in4")))
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub W3_AsksForBothFieldsAndRefusesAnUnknownAccount()
        Identifier()
        Start()
        Dim f = Welvifen.My.MyProject.Forms.conffromnet
        f.Show()
        f.login.Text = "demo"
        ' With the password empty, the click is refused with a request for both fields.
        Assert.Contains("Vous devez entrer vos login et mot de passe.", Answering(Sub() f.Telech_Click()))
        f.pass.Text = "faux"
        Dim said = Answering(Sub()
                                 f.Telech_Click()
                                 ' The download runs in the background, so waiting for DlProgress
                                 ' to hide lets its error message appear while Answering is still
                                 ' listening.
                                 WaitFor(Function() Not f.DlProgress.Visible, 10)
                             End Sub)
        ' No folder named demo-faux is created by this test, so the account is unknown and the
        ' error text is expected.
        Assert.Contains("Il semble que vos Informations soient érronées", said)
        f.Close()
    End Sub

    <Fact>
    Public Sub W3_UpdateThisIdentifierWithItsLoginInstallAndPass()
        Identifier()
        Account("demo-secret")
        Dim demo = File.ReadAllText(Conf)
        ' The served demo.in4 gets an extra Marque=serveur line, which proves afterwards that the
        ' local file was replaced.
        File.WriteAllText(Path.Combine(Environment.GetEnvironmentVariable("STUB_CONFS"), "demo-secret", "demo.in4"), demo & "Marque=serveur" & vbCrLf)
        Dim c = Start()
        Dim said = Answering(Sub()
                                 c.MettreÀJourLidentifiantToolStripMenuItem.PerformClick()
                                 WaitFor(Function() Not Welvifen.My.MyProject.Forms.conffromnet.Visible, 10)
                             End Sub)
        Assert.Contains("1 identifiant(s) téléchargé(s)", said)
        ' The local Conf now carries the server's added line, and the same identifier stays
        ' selected.
        Assert.Contains("Marque=serveur", File.ReadAllText(Conf))
        Assert.Equal("demo", c.Identifiant_Combo.Text)
        ' The account's demo.in4 can't be had (bureau.in4 can): an error, not a success.
        Dim served = Path.Combine(Environment.GetEnvironmentVariable("STUB_CONFS"), "demo-secret")
        File.Delete(Path.Combine(served, "demo.in4"))
        ' A folder in place of demo.in4 makes that one download fail while bureau.in4 is still
        ' served; the result must still be an error.
        Directory.CreateDirectory(Path.Combine(served, "demo.in4"))
        File.WriteAllText(Path.Combine(served, "bureau.in4"), demo)
        said = Answering(Sub()
                             c.MettreÀJourLidentifiantToolStripMenuItem.PerformClick()
                             WaitFor(Function() Not Welvifen.My.MyProject.Forms.conffromnet.Visible, 10)
                         End Sub)
        Assert.Contains("Une erreur s'est produite", said)
        Assert.DoesNotContain("réussi", said)
    End Sub

    <Fact>
    Public Sub W14_CopyTheRemoteAddress()
        Identifier()
        Dim c = Start()
        c.CopierLadresseDistanteToolStripMenuItem.PerformClick()
        ' The remote address copied for demo is localhost.
        Assert.Equal("localhost", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub W14_CheckPortsAndDynDns()
        Identifier()
        Dim c = Start()
        Dim v = Welvifen.My.MyProject.Forms.VerifServDns
        Dim shown As String = ""
        ' VerifServDns is shown modally, so a timer reads Infos once the web port line has
        ' appeared, then closes the form so that PerformClick returns.
        Timed(Function()
                  If Not v.Visible OrElse Not v.Infos.Text.Contains("Port web") Then Return False
                  shown = v.Infos.Text
                  v.Close()
                  Return True
              End Function)
        c.VérifierLeDNSDynamiqueToolStripMenuItem.PerformClick()
        Assert.Contains("DNS dynamique localhost : 127.0.0.1", shown)
        Assert.Contains("Port vidéo " & StabuPort() & " : répond", shown)
        ' The web port is "8" followed by the character at index 3 of the stabu port: a Port=5432
        ' would give 82.
        Assert.Contains("Port web 8" & StabuPort()(3) & " : répond", shown)
    End Sub

    <Fact>
    Public Sub W14_ConfigureTheServerInTheBrowserAndCopyThePassword()
        Identifier()
        Dim c = Start()
        ' The mark counts the host log lines from before the click, so only lines written after it
        ' are searched.
        Dim mark = OpenedLines().Length
        c.ConfigurerLeServeurSousIEToolStripMenuItem.PerformClick()
        Assert.True(WaitFor(Function() OpenedLines().Skip(mark).Contains("iexplore.exe http://127.0.0.1:8" & StabuPort()(3) & "/admin/login.htm"), 5))
        ' Along with opening the admin page, the server's password is placed on the clipboard.
        Assert.Equal("secret", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub W14_RestartTheServer()
        Identifier()
        Dim c = Start()
        Dim r = Welvifen.My.MyProject.Forms.RebootServ
        ' The earlier "stabu reboot" lines are counted, so the assert below can require exactly
        ' one more.
        Dim restarts = StabuSaid().Split({vbLf}, StringSplitOptions.None).Count(Function(l) l = "stabu reboot")
        Dim shown As String = ""
        Timed(Function()
                  If Not r.Visible Then Return False
                  ' RebootServ runs modally from the menu click, so Redemarrer is pressed from the
                  ' timer once the form is visible.
                  r.Redemarrer.PerformClick()
                  shown = r.Infos.Text
                  r.Close()
                  Return True
              End Function)
        c.ToolStripMenuItem1.PerformClick()
        Assert.Contains("Le serveur redémarre.", shown)
        Assert.Equal(restarts + 1, StabuSaid().Split({vbLf}, StringSplitOptions.None).Count(Function(l) l = "stabu reboot"))
    End Sub

    <Fact>
    Public Sub W14_EditTheConf()
        Identifier()
        Dim c = Start()
        Dim mark = OpenedLines().Length
        c.EditerLaConfToolStripMenuItem.PerformClick()
        ' The expected line joins Here and \Confs\demo.in4 with backslashes.
        Assert.True(WaitFor(Function() OpenedLines().Skip(mark).Contains("notepad.exe " & Here & "\Confs\demo.in4"), 5))
    End Sub

    <Fact>
    Public Sub W15_HelpEntriesOpenWhatTheyName()
        Identifier()
        Dim c = Start()
        Dim mark = OpenedLines().Length
        c.Pem.PerformClick()
        c.SupportEltavikcom.PerformClick()
        c.AideEnLigne.PerformClick()
        ' Waiting for the first three lines before manual.pdf is created keeps the first
        ' AideEnLigne click on the online manual.
        WaitFor(Function() OpenedLines().Length = mark + 3, 5)
        ' With manual.pdf next to the program, the same entry opens the local file instead.
        File.WriteAllText(Path.Combine(Here, "manuel.pdf"), "")
        c.AideEnLigne.PerformClick()
        File.Delete(Path.Combine(Here, "manuel.pdf"))
        For Each line In {"explorer.exe http://support.eltavik.com/pem.exe", "explorer.exe http://support.eltavik.com",
                          "explorer.exe http://support.eltavik.com/manuel.pdf", "explorer.exe " & Here & "\manuel.pdf"}
            ' Each expected line is searched for among the new log lines, whatever their order.
            Assert.True(WaitFor(Function() OpenedLines().Skip(mark).Contains(line), 5), line)
        Next
    End Sub

    <Fact>
    Public Sub W16_UpdateStartsTheUpdaterAndQuits()
        ' The update ends the program, so it runs as a separate process in a copied folder and not
        ' in the test's own forms.
        Dim folder = CopyOfProgram()
        Dim p = Process.Start(New ProcessStartInfo("mono", "Welvifen.exe") With {.WorkingDirectory = folder, .UseShellExecute = False})
        Try
            Dim at, box As Point
            Assert.True(WaitFor(Function()
                                    ' Corner returns Point.Empty until a visible window of p has a
                                    ' title that matches the pattern.
                                    at = Corner(p, "^Eltavik")
                                    Return at <> Point.Empty
                                End Function, 30))
            ' The condition never holds, so this only pauses, letting the window settle before the
            ' clicks.
            WaitFor(Function() False, 3)
            ' HELP_Btn opens the Aide menu at the window's corner; "Mettre à jour" is its fourth entry.
            Xdotool("mousemove " & at.X + 189 & " " & at.Y + 15 & " click 1")
            WaitFor(Function() False, 1)
            Xdotool("mousemove " & at.X + 125 & " " & at.Y + 88 & " click 1")
            ' The question box answers Yes to Return, the pointer over it.
            Assert.True(WaitFor(Function()
                                    box = Corner(p, "^Welvifen$")
                                    Return box <> Point.Empty
                                End Function, 10))
            Xdotool("mousemove " & box.X + 20 & " " & box.Y + 20 & " key Return")
            ' The updater must start from the copied folder, and then the program itself must
            ' exit.
            Assert.True(WaitFor(Function() Updaters(folder).Length > 0, 20))
            Assert.True(WaitFor(Function() p.HasExited, 20))
        Finally
            ' Updaters still running from the copy are killed before its folder is deleted.
            For Each u In Updaters(folder)
                Process.GetProcessById(u).Kill()
            Next
            If Not p.HasExited Then p.Kill()
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub W16_ADifferentVendorVersionShowsTheReminder()
        Identifier()
        Dim c = Start()
        ' The program asks on Sunday afternoons when vendor.example answers a ping; here the same
        ' download is started at once.
        c.GetVersion.DownloadStringAsync(New Uri("http://support.vendor.example/upd/welvifen"))
        ' ToolTip keeps its popup in the private tooltip_window field; reading it shows whether
        ' the reminder is on screen and what it says.
        Dim tip = CType(GetType(ToolTip).GetField("tooltip_window", Hidden).GetValue(c.TipVer), Control)
        Assert.True(WaitFor(Function() tip.Visible, 10))
        Assert.Contains("Mettez moi à jour! (Menu ""?"")", tip.Text)
        ' The tip must not be the local assembli text followed by the message, so the version it
        ' shows comes from the download.
        Assert.NotEqual(c.assembli.Text & " Mettez moi à jour! (Menu ""?"")", tip.Text)
    End Sub

    <Fact>
    Public Sub ConfPath_RefusesNamesOutsideConfs()
        Identifier()
        Start()
        ' ConfPath is private, so it is called by reflection on the shared conffromnet instance.
        Dim confPath = GetType(Welvifen.conffromnet).GetMethod("ConfPath", Hidden)
        Dim f = Welvifen.My.MyProject.Forms.conffromnet
        ' A plain file name maps to its path in Confs, the same path as Conf.
        Assert.Equal(Conf, confPath.Invoke(f, {"demo.in4"}))
        For Each name In {"../demo.in4", "..\demo.in4", "a/../../demo.in4", "..\..\demo.in4"}
            ' Each name that climbs out of Confs, with either separator, gets Nothing.
            Assert.Null(confPath.Invoke(f, {name}))
        Next
    End Sub

    <Fact>
    Public Sub FileAdds_TakeOnlyIn4Files()
        Identifier()
        Dim c = Start()
        Dim notes = Outside("notes.txt", "Notes")
        ' A .txt file is refused with the incompatibility message, whether it is dropped or chosen
        ' in the dialog.
        Assert.Contains("Fichier Incompatible avec Lansato 4", Answering(Sub() Raise(c, "DragDrop", Dropping(notes))))
        Choosing(c, notes)
        Assert.Contains("Fichier Incompatible avec Lansato 4", Answering(Sub() c.NouvelIdentifiantDepuisFichierToolStripMenuItem.PerformClick()))
        ' Confs still holds only demo.in4, so neither refusal copied anything into it.
        Assert.Equal({"demo.in4"}, Directory.GetFiles(Path.Combine(Here, "Confs")).Select(Function(n) Path.GetFileName(n)))
    End Sub

    ''' <summary>An identifier NAME.in4 in Confs, a copy of demo.in4 whose site is named site.</summary>
    Private Sub Another(ByVal name As String, ByVal site As String)
        ' The Replace needs the exact NomSite=Maison text; without it the copy keeps demo's site
        ' name.
        File.WriteAllText(Path.Combine(Here, "Confs", name & ".in4"), File.ReadAllText(Conf).Replace("NomSite=Maison", "NomSite=" & site))
    End Sub

    ''' <summary>A file name (a copy of demo.in4 with site site) outside Confs; returns its path.</summary>
    Private Function Outside(ByVal name As String, ByVal site As String) As String
        Dim folder = Path.Combine(Here, "apport")
        Directory.CreateDirectory(folder)
        ' The copy is read from Here's demo.in4 rather than Conf, so tests that edit or delete
        ' Conf do not change it.
        File.WriteAllText(Path.Combine(folder, name), File.ReadAllText(Path.Combine(Here, "demo.in4")).Replace("NomSite=Maison", "NomSite=" & site))
        Return Path.Combine(folder, name)
    End Function

    ''' <summary>The conf server's account LOGIN-PASS, holding copies of demo.in4 named names.</summary>
    Private Sub Account(ByVal loginPass As String, ByVal ParamArray names() As String)
        Dim folder = Path.Combine(Environment.GetEnvironmentVariable("STUB_CONFS"), loginPass)
        ' A folder left by an earlier run is removed first, so the account serves only the named
        ' files.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        For Each name In names
            File.WriteAllText(Path.Combine(folder, name & ".in4"), File.ReadAllText(Path.Combine(Here, "demo.in4")))
        Next
    End Sub

    Private Function StabuPort() As String
        ' The first Port= line of demo.in4 loses its five-character prefix: Port=5432 gives
        ' "5432". First throws if there is no such line.
        Return File.ReadAllLines(Path.Combine(Here, "demo.in4")).First(Function(l) l.StartsWith("Port=")).Substring(5)
    End Function

    Private Shared Function OpenedLines() As String()
        Dim log = Environment.GetEnvironmentVariable("HOST_LOG")
        ' With no log written yet, the result is an empty array, so a mark taken then is 0.
        Return If(File.Exists(log), File.ReadAllLines(log), New String() {})
    End Function

    Private Shared Function Dropping(ByVal file As String) As DragEventArgs
        ' One path is given in FileDrop format, at position 0,0, with Copy both allowed and
        ' chosen.
        Return New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
    End Function

    ''' <summary>Answers the program's next open file dialog (OpenConf) with file.</summary>
    Private Shared Sub Choosing(ByVal c As Welvifen.Controleur, ByVal file As String)
        Timed(Function()
                  ' The dialog's private form is Nothing or hidden until the dialog opens;
                  ' returning False keeps the timer polling.
                  Dim dialog = CType(GetType(FileDialog).GetField("form", Hidden).GetValue(c.OpenConf), Form)
                  If dialog Is Nothing OrElse Not dialog.Visible Then Return False
                  ' The name is typed into the dialog's file box and its open button pressed, the
                  ' way a user would choose the file.
                  CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(c.OpenConf), ComboBox).Text = file
                  CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(c.OpenConf), Button).PerformClick()
                  Return True
              End Function)
    End Sub

    ''' <summary>Runs work on the message loop until it returns True.</summary>
    Private Shared Sub Timed(ByVal work As Func(Of Boolean))
        Dim t As New Timer With {.Interval = 100}
        ' The timer stops after the first True, so the work succeeds once; ticks come only from a
        ' running message loop, such as the one of a modal form.
        AddHandler t.Tick, Sub() If work() Then t.Stop()
        t.Start()
    End Sub

    ''' <summary>A program folder of its own: the programs of the build's bin/ and demo.in4 in Confs.</summary>
    Private Function CopyOfProgram() As String
        ' The N format of a new Guid gives a name that belongs to this one copy.
        Dim folder = Path.Combine(Path.GetTempPath(), "welvifen-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "Confs"))
        ' bin/ lies three levels above Here, and only .exe, .dll, .config and .so files are
        ' copied.
        For Each f In Directory.GetFiles(Path.Combine(Here, "..", "..", "..", "bin")).Where(Function(n) {".exe", ".dll", ".config", ".so"}.Contains(Path.GetExtension(n)))
            File.Copy(f, Path.Combine(folder, Path.GetFileName(f)))
        Next
        File.Copy(Path.Combine(Here, "demo.in4"), Path.Combine(folder, "Confs", "demo.in4"))
        Return folder
    End Function

    ''' <summary>The processes running folder's WelvifenUpdater.exe (under Mono all are named mono-sgen).</summary>
    Private Shared Function Updaters(ByVal folder As String) As Integer()
        Return Directory.GetDirectories("/proc").Select(Function(d) Path.GetFileName(d)).Where(
            Function(id)
                Try
                    ' Each all-digit /proc entry is a process, and its cmdline must contain the
                    ' folder followed by /WelvifenUpdater.exe.
                    Return id.All(AddressOf Char.IsDigit) AndAlso File.ReadAllText("/proc/" & id & "/cmdline").Contains(folder & "/WelvifenUpdater.exe")
                Catch ex As IOException
                    ' A process that ends while its cmdline is being read raises IOException and
                    ' is skipped.
                    Return False
                End Try
            End Function).Select(AddressOf Integer.Parse).ToArray()
    End Function

    ''' <summary>Top-left corner of the visible window of p whose title matches title (Empty if none).</summary>
    Private Shared Function Corner(ByVal p As Process, ByVal title As String) As Point
        ' xdotool prints the geometry in shell form as X=... and Y=...; the regex takes both
        ' numbers, and no match gives Point.Empty.
        Dim at = Text.RegularExpressions.Regex.Match(Xdotool("search --onlyvisible --pid " & p.Id & " --name " & title & " getwindowgeometry --shell"), "X=(\d+)\s+Y=(\d+)")
        Return If(at.Success, New Point(CInt(at.Groups(1).Value), CInt(at.Groups(2).Value)), Point.Empty)
    End Function
End Class
