Imports System.IO
Imports Xunit

''' <summary>W1 (start) and the connect part of W4.</summary>
Public Class StartAndConnectTests
    Inherits WelvifenStart

    <Fact>
    Public Sub W1_FirstStartCreatesFoldersAndStateAndAsksForAnIdentifier()
        ' The constructor deleted Confs, so this start finds no identifier; Start closes the
        ' dialog that opens and reports it through asked.
        Dim asked As Boolean
        Dim c = Start(asked)
        Assert.True(asked)
        ' The folder name is the assertion message, so a failure tells which folder is missing.
        For Each folder In {"Enregistrements", "Photos", "Confs"}
            Assert.True(Directory.Exists(Path.Combine(Here, folder)), folder)
        Next
        ' The constructor deleted oldstate.my, so this start must have written it.
        Assert.Contains("LastState=NORM", File.ReadAllText(Path.Combine(Here, "oldstate.my")))
        Assert.True(c.Visible And Welvifen.My.MyProject.Forms.Video.Visible)
    End Sub

    <Fact>
    Public Sub W1_RestartRestoresIdentifierSiteAndStabu()
        Identifier()
        ' Two sites, the second the default: the chosen site 1 and stabu 2 are not the defaults.
        Dim demo = File.ReadAllText(Conf)
        ' The section text runs from [SITE1-STABU1] up to [OPTIONS]; both markers must be present
        ' in that order, or Substring gets a negative length and throws.
        Dim stabu = demo.Substring(demo.IndexOf("[SITE1-STABU1]"), demo.IndexOf("[OPTIONS]") - demo.IndexOf("[SITE1-STABU1]"))
        File.WriteAllText(Conf, demo.Replace("SitesActifs=1", "SitesActifs=2").Replace("StabusActives=1", "StabusActives=2").Replace("BoxDefaultSite=1", "BoxDefaultSite=2") &
                          stabu.Replace("STABU1", "STABU2").Replace("Portail", "Garage") & "[SITE2]" & vbLf & "NomSite=Bureau" & vbLf & "StabusActives=1" & vbLf &
                          stabu.Replace("SITE1", "SITE2").Replace("Portail", "Accueil"))
        Dim first = Start()
        ' Index 0 picks site 1, Maison, and index 1 picks its second stabu, Garage; neither is a
        ' default, so the restart can only show them if they were saved.
        first.Site_Combo.SelectedIndex = 0
        first.Stabu_Combo.SelectedIndex = 1
        ' Dispose stops the Confs watcher and clears the forms, so the next Start builds a new
        ' Controleur that reads the saved state.
        Dispose()
        Assert.Contains("Identifiant=demo", File.ReadAllText(Path.Combine(Here, "oldstate.my")))
        Dim asked As Boolean
        Dim c = Start(asked)
        Assert.False(asked)
        Assert.Equal("demo", c.Identifiant_Combo.Text)
        Assert.Equal("Maison", c.Site_Combo.Text)
        Assert.Equal("Garage", c.Stabu_Combo.Text)
    End Sub

    <Fact>
    Public Sub W4_ConnectsThenReconnectsAfterADrop()
        Identifier()
        Dim c = Start()
        Dim v = Welvifen.My.MyProject.Forms.Video
        ' The log keeps growing, so the count taken before the click is the baseline.
        Dim logins As Integer = CountOf(StabuSaid(), "LOGIN admin secret")
        Raise(c.CONNECTDECONNECT_Btn, "Click")
        Assert.True(WaitFor(Function() c.CONNECTED, 10))
        Assert.False(v.ConnectedState.Visible Or v.eltaviklogo.Visible)
        Assert.Equal(7, v.AxCTDx91.GetCurStatus)
        ' The other lines are checked only after this one has appeared, and they are expected to
        ' be in the log by then.
        Assert.True(WaitFor(Function() StabuSaid().Contains("AdjustColor CN 50"), 5))
        Dim said As String = StabuSaid()
        For Each line In {"PTZRControl RF1", "PTZRControl RF2", "AdjustColor BR 50", "AdjustColor HU 50", "AdjustColor CL 50"}
            Assert.Contains(line, said)
        Next
        ' The stabu drops the line: DISCONNECTEDInfo shows the logo and connects again.
        Process.Start("kill", "-USR1 " & Environment.GetEnvironmentVariable("STUB_PID")).WaitForExit()
        Assert.True(WaitFor(Function() Not c.CONNECTED, 5))
        Assert.True(WaitFor(Function() c.CONNECTED, 10))
        ' Two more logins: one from the click and one from the reconnection after the drop.
        Assert.Equal(logins + 2, CountOf(StabuSaid(), "LOGIN admin secret"))
    End Sub

    <Fact>
    Public Sub W4_AWrongPasswordNeverConnects()
        Identifier()
        File.WriteAllText(Conf, File.ReadAllText(Conf).Replace("Pass=secret", "Pass=wrong"))
        Dim c = Start()
        Dim highest As Integer = 0
        Raise(c.CONNECTDECONNECT_Btn, "Click")
        ' The function always returns False, so WaitFor runs for its full time while highest keeps
        ' the largest status seen.
        WaitFor(Function()
                    highest = Math.Max(highest, Welvifen.My.MyProject.Forms.Video.AxCTDx91.GetCurStatus)
                    Return False
                End Function, 3)
        ' A value of at least 1 shows that a connection was tried; a value below 7, the status the
        ' connect test reads once connected, shows it never got there.
        Assert.InRange(highest, 1, 6)
        Assert.False(c.CONNECTED)
    End Sub

    ''' <summary>
    ''' Removing each occurrence shortens text by part's length: "ab ab x" with "ab" gives (7 - 3) \
    ''' 2 = 2. part must not be empty, because its length is the divisor.
    ''' </summary>
    Private Shared Function CountOf(ByVal text As String, ByVal part As String) As Integer
        Return (text.Length - text.Replace(part, "").Length) \ part.Length
    End Function
End Class
