Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports Welvifen
Imports Xunit

''' <summary>
''' W4 (rest) to W13 and W17: Welvifen drives the stand-in stabu, which prints every command it
''' gets. Welvifen reads keys with GetKeyState (X's key map), so a key is held with xdotool while
''' the handler that the program runs on it is run; the joystick is the stand-in's file named by
''' WELVIFEN_JOYSTICK. Quitting ends the process, so W13 and W17 run Welvifen as a child process.
''' </summary>
Public Class DriveTests
    Inherits WelvifenStart
    Implements IDisposable

    ''' <summary>
    ''' Length of the stabu output that Since(True) last consumed; Since returns only what came
    ''' after it.
    ''' </summary>
    Private mark As Integer
    ''' <summary>
    ''' One file per test process id, so parallel runs never share a joystick state; JoystickOn
    ''' hands this path to the program through WELVIFEN_JOYSTICK.
    ''' </summary>
    Private ReadOnly Joy As String = Path.Combine(Path.GetTempPath(), "welvifen-joystick-" & Process.GetCurrentProcess().Id)

    Private ReadOnly Property Vid As Video
        Get
            ' The default Video instance from My.Forms, which is the same window that Welvifen
            ' itself drives.
            Return Welvifen.My.MyProject.Forms.Video
        End Get
    End Property

    ''' <summary>Starts with the example identifier (edited by edit) and connects.</summary>
    Private Function Connected(Optional ByVal edit As Func(Of String, String) = Nothing, Optional ByVal picked As Boolean = False) As Controleur
        Identifier()
        If edit IsNot Nothing Then File.WriteAllText(Conf, edit(File.ReadAllText(Conf)))
        ' With picked, the identifier is also copied as garage.in4, so the combo lists more than
        ' one identifier to pick from.
        If picked Then File.Copy(Conf, Path.Combine(Here, "Confs", "garage.in4"))
        Dim c = Start()
        If picked Then
            ' demo chosen from the identifier list with the mouse: the combo keeps the keys until
            ' connecting takes them from it (else Down chooses garage and disconnects).
            Raise(c.PORTEHAUT_Btn, "Click")
            WaitFor(Function() False, 0.5)
            Dim at = c.Identifiant_Combo.PointToScreen(Point.Empty)
            ' Width minus 8, at 13 pixels down, puts the pointer on the combo's drop-down arrow.
            ' The next click, 8 pixels below the combo, lands on the first row of the open list.
            Xdotool("mousemove " & at.X + c.Identifiant_Combo.Width - 8 & " " & at.Y + 13 & " click 1")
            WaitFor(Function() False, 1)
            Xdotool("mousemove " & at.X + 20 & " " & at.Y + c.Identifiant_Combo.Height + 8 & " click 1")
            WaitFor(Function() False, 1)
            ' The combo must still hold the focus here, which is the condition the comment above
            ' describes.
            Assert.True(c.Identifiant_Combo.Focused)
        End If
        ' Drops earlier output so that the wait below matches only lines produced by this connect.
        Since(True)
        Raise(c.CONNECTDECONNECT_Btn, "Click")
        ' The connection counts as done only when CONNECTED is set and an AdjustColor CN line has
        ' arrived, within 10 seconds.
        Assert.True(WaitFor(Function() c.CONNECTED AndAlso Since().Contains("stabu AdjustColor CN "), 10))
        ' Each test starts from an empty Since, so Expect and Count see only what the test itself
        ' caused.
        Since(True)
        Return c
    End Function

    ''' <summary>The stabu's lines since the last Since(True).</summary>
    Private Function Since(Optional ByVal reset As Boolean = False) As String
        Dim all = StabuSaid()
        ' Math.Min makes a mark past the end give an empty tail instead of throwing. Only lines
        ' starting with "stabu " are kept, each ended with LF. Example: mark 0 and "x\nstabu
        ' A\nstabu B\n" give "stabu A\nstabu B\n"; the trailing empty piece is dropped.
        Dim s = String.Concat(all.Substring(Math.Min(mark, all.Length)).Split(ChrW(10)).Where(Function(l) l.StartsWith("stabu ")).Select(Function(l) l & vbLf))
        ' The mark moves to the full length, past any non-stabu lines too, but only after the
        ' result has been built.
        If reset Then mark = all.Length
        Return s
    End Function

    ''' <summary>The identifier without sun hours (CoucherSoleil 0): no automatic light.</summary>
    Private Shared Function NoSun(ByVal t As String) As String
        ' Only the exact text "CoucherSoleil=19" is replaced; an identifier with another value
        ' passes unchanged.
        Return t.Replace("CoucherSoleil=19", "CoucherSoleil=0")
    End Function

    Private Function Expect(ByVal line As String, Optional ByVal seconds As Double = 3) As Boolean
        ' The "stabu " prefix and the LF suffix make this match a whole line, so "MovePreset 1"
        ' does not match "MovePreset 12".
        Return WaitFor(Function() Since().Contains("stabu " & line & vbLf), seconds)
    End Function

    Private Function Count(ByVal line As String) As Integer
        ' Multiline anchors make each match a complete line, and Escape keeps spaces and other
        ' characters literal. Duplicates are counted, which the repeat tests rely on.
        Return Regex.Matches(Since(), "^stabu " & Regex.Escape(line) & "$", RegexOptions.Multiline).Count
    End Function

    ''' <summary>Holds key (xdotool's name) while action runs.</summary>
    Private Shared Sub Holding(ByVal key As String, ByVal action As Action)
        ' The key goes down in X before the action, so GetKeyState sees it held while the handler
        ' runs.
        Xdotool("keydown " & key)
        Try
            action()
        Finally
            ' keyup runs in Finally so that a failing assertion never leaves a key held for later
            ' tests.
            Xdotool("keyup " & key)
        End Try
    End Sub

    ''' <summary>A short press, for a child's window under the pointer (X repeats a key held long).</summary>
    Private Shared Sub Tap(ByVal key As String)
        Holding(key, Sub() Threading.Thread.Sleep(300))
    End Sub

    ''' <summary>A key of KeyBoardHookPress, run on its KeyPress; the pointer is off the windows.</summary>
    Private Shared Sub Press(ByVal c As Controleur, ByVal key As String, ByVal ch As Char)
        ' The pointer is moved off every window before the key goes down; the handler is then
        ' called directly while the key is held.
        Xdotool("mousemove 1270 1010")
        Holding(key, Sub() c.KeyBoardHookPress(c, New KeyPressEventArgs(ch)))
    End Sub

    ''' <summary>The pointer over the controller: KeybTimer runs while Welvifen is in front.</summary>
    Private Shared Sub PointAt(ByVal c As Controleur)
        ' This point inside the controller puts Welvifen in front, which KeybTimer needs.
        Xdotool("mousemove " & (c.Left + 138) & " " & (c.Top + 87))
    End Sub

    Private Shared Function Mouse(ByVal b As MouseButtons, Optional ByVal x As Integer = 5) As MouseEventArgs
        ' One click at (x, 5) with no wheel delta. The x value matters on the fond sliders, where
        ' W9 reads it as a volume: 27 gives 27.
        Return New MouseEventArgs(b, 1, x, 5, 0)
    End Function

    Private Sub Joystick(ByVal state As String)
        ' Several axes go on one line separated by ';', which becomes one line each. An empty
        ' state writes a lone LF, the centred stick.
        File.WriteAllText(Joy, state.Replace(";", vbLf) & vbLf)
    End Sub

    ''' <summary>The stand-in joystick, centred, with the settings window's joystick box on.</summary>
    Private Sub JoystickOn(ByVal c As Controleur)
        ' The file is centred and the variable set before the box is clicked, so the joystick
        ' never starts from a leftover state.
        Joystick("")
        Environment.SetEnvironmentVariable("WELVIFEN_JOYSTICK", Joy)
        Welvifen.My.MyProject.Forms.config.Show()
        Raise(Welvifen.My.MyProject.Forms.config.ManetteActive, "Click")
        Assert.True(WaitFor(Function() c.JoyTimer.Enabled, 2))
    End Sub

    Private Shared Sub Scroll(ByVal t As TrackBar, ByVal value As Integer)
        ' Setting Value alone raises no Scroll event; OnScroll is invoked so the settings handlers
        ' run as if the bar had been dragged.
        t.Value = value
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t, {EventArgs.Empty})
    End Sub

    Private Sub Finish() Implements IDisposable.Dispose
        ' Clears the variable and the file first, then hands over to the inherited Dispose.
        Environment.SetEnvironmentVariable("WELVIFEN_JOYSTICK", Nothing)
        File.Delete(Joy)
        Dispose()
    End Sub

    <Fact>
    Public Sub W4_RightClickDisconnectsWithoutTurningTheCamerasOff()
        Dim c = Connected()
        c.cam1()
        Assert.True(Expect("MovePreset 1"))
        Raise(c.CONNECTDECONNECT_Btn, "MouseDown", Mouse(MouseButtons.Right))
        Raise(c.CONNECTDECONNECT_Btn, "Click", Mouse(MouseButtons.Right))
        Assert.True(c.DeconnectSoft.Visible)
        ' A status of 7 is read as connected throughout these tests, and 0 as disconnected.
        Assert.Equal(7, Vid.AxCTDx91.GetCurStatus)
        c.deconnecttoolstrip.PerformClick()
        c.DeconnectSoft.Close()
        Assert.True(WaitFor(Function() Vid.AxCTDx91.GetCurStatus = 0, 2))
        WaitFor(Function() False, 0.5)
        ' Disconnecting from the right-click menu sends no MovePreset 5, unlike quitting with Q in
        ' W13.
        Assert.DoesNotContain("MovePreset 5", Since())
        ' "FF" is camera 1's code, as in W5's fixed-camera table, so the chosen camera stays 1.
        Assert.Equal("FF", c.CAMPUSHED)
        Assert.True(c.Identifiant_Combo.Enabled)
    End Sub

    <Fact>
    Public Sub W4_LocalDistantByKeyAndButton_AndTheHintWhenTheStabuDoesNotAnswer()
        ' Names under .invalid never resolve, so the distant stabu never answers.
        Dim c = Connected(Function(t) t.Replace("DnsDistante=localhost", "DnsDistante=distant.invalid"))
        ' D: distant; the line is dropped for the distant address, which does not answer.
        Press(c, "d", "d"c)
        Assert.True(c.DISTANT)
        ' Waits 11 seconds while answering any message box, and collects the hint that the failed
        ' distant connection shows.
        Dim hint = Answering(Sub() WaitFor(Function() False, 11))
        Assert.Contains("difficultés a vous connecter en DISTANT", hint)
        ' A status of 0 to 3 means no video connection came up.
        Assert.InRange(Vid.AxCTDx91.GetCurStatus, 0, 3)
        Assert.DoesNotContain("LOGIN", Since())
        ' The button: local again (nothing to reconnect), connect, then the button reconnects.
        Raise(c.LOCALDISTANT_Btn, "Click")
        Assert.False(c.DISTANT)
        Assert.Equal("127.0.0.1", c.ServL)
        Raise(c.CONNECTDECONNECT_Btn, "Click")
        Assert.True(Expect("LOGIN admin secret 1"))
        Assert.True(WaitFor(Function() Vid.AxCTDx91.GetCurStatus = 7, 3))
        Raise(c.LOCALDISTANT_Btn, "Click")
        Assert.Equal("distant.invalid", c.ServL)
        Assert.True(WaitFor(Function() Vid.AxCTDx91.GetCurStatus < 7, 2))
        ' Only the local LOGIN counts: switching to distant while connected logged in nowhere
        ' else.
        Assert.Equal(1, Count("LOGIN admin secret 1"))
        Assert.Contains("Distant=True", File.ReadAllText(Path.Combine(Here, "oldstate.my")))
    End Sub

    <Fact>
    Public Sub W4_HiResLoRes_AndTheStabuLightFollowsThePassword()
        Dim c = Connected()
        Assert.True(WaitFor(Function() c.Disp, 6))
        Raise(Vid.HiResLoRes, "Click")
        Assert.True(Expect("LOGIN admin secret 2"))
        ' 2S is a Short literal, matching the field's type.
        Assert.Equal(2S, Vid.HIRESLORESVAL)
        File.WriteAllText(Conf, File.ReadAllText(Conf).Replace("Pass=secret", "Pass=autre"))
        Raise(c.LOCALDISTANT_Btn, "Click")
        ' Two clicks go to distant and back to local, which reconnects with the password just
        ' written to Conf.
        Raise(c.LOCALDISTANT_Btn, "Click")
        Assert.True(WaitFor(Function() Not c.Disp, 8))
    End Sub

    <Fact>
    Public Sub W5_CamerasByButtonKeyAndJoystick_PresetLaterAndLightInSunHours()
        ' Sun hours from 0 to 24 cover the whole day, so choosing a camera also turns the light on
        ' (LU).
        Dim c = Connected(Function(t) t.Replace("LeverSoleil=7", "LeverSoleil=0").Replace("CoucherSoleil=19", "CoucherSoleil=24"))
        Raise(c.CAM2_Btn, "Click")
        Assert.Equal("02", c.CAMPUSHED)
        ' The preset is not sent at the moment of the click, only shortly after, as the next
        ' Expect shows.
        Assert.DoesNotContain("MovePreset", Since())
        Assert.True(Expect("MovePreset 2"))
        Assert.True(Expect("PTZRControl LU"))
        Press(c, "3", "3"c)
        Assert.True(Expect("MovePreset 3"))
        JoystickOn(c)
        ' Button bit 2 is camera 4, as in the joystick map test.
        Joystick("BUTTONS 2")
        Assert.True(Expect("MovePreset 4"))
        Assert.Equal("04", c.CAMPUSHED)
    End Sub

    <Fact>
    Public Sub W5_FixedCamerasGetSerialFramesWithTheirCode()
        ' PlaMobil=False makes the cameras fixed, so they get serial frames instead of named PTZ
        ' commands.
        Dim c = Connected(Function(t) NoSun(t).Replace("PlaMobil=True", "PlaMobil=False"))
        Dim cams = {c.CAM1_Btn, c.CAM2_Btn, c.CAM3_Btn, c.CAM4_Btn}
        Dim codes = {"FF", "02", "03", "04"}
        For i = 0 To 3
            Raise(cams(i), "Click")
            ' The loop variable i is read inside the lambda, but WaitFor runs it at once, so it
            ' sees this pass's value. For i = 1, the expected frame is 1B0102F0020403.
            Assert.True(WaitFor(Function() Since().Contains("stabu BypassSerialData BYB19200=1B0102F00" & (i + 1) & "0403"), 2))
            For Each cmd In Commands(c, {"47", "4A", "48", "49", "4C", "4B", "4E", "44", "42", "4D", "45"})
                WaitFor(Function() False, 0.1)
                ' The short pause lets the previous command's output arrive before the reset, so
                ' it cannot leak into this Expect.
                Since(True)
                cmd.Item1.Invoke()
                ' The frame is built as prefix, camera code, command code and tail. For camera 2
                ' and up (47), it is 1B010202470403.
                Assert.True(Expect("BypassSerialData BYB19200=1B0102" & codes(i) & cmd.Item2 & "0403"), codes(i) & cmd.Item2)
                cmd.Item3.Invoke()
            Next
        Next
    End Sub

    ''' <summary>Up, down, left, right, zoom in and out (held), light, rail left and right (pressed), auto, rail stop (clicked).</summary>
    Private Shared Function Commands(ByVal c As Controleur, ByVal said As String()) As List(Of Tuple(Of Action, String, Action))
        ' Each entry is (press, expected text, release), in the order of said. Indexes 0 to 8 are
        ' the held buttons, 9 is AUTO and 10 is RAILSTOP, so said needs 11 items.
        Dim l As New List(Of Tuple(Of Action, String, Action))
        Dim held = {c.HAUT_BtnA, c.BAS_BtnA, c.GAUCHE_BtnA, c.DROITE_BtnA, c.ZOOMPLUS_BtnA, c.ZOOMMOINS_BtnA, c.LUMIERE_Btn, c.RAILGAUCHE_Btn, c.RAILDROITE_Btn}
        For i = 0 To held.Length - 1
            ' b is copied on each pass so that every lambda keeps its own button.
            Dim b = held(i)
            l.Add(Tuple.Create(Of Action, String, Action)(Sub() Raise(b, "MouseDown", Mouse(MouseButtons.Left)), said(i), Sub() Raise(b, "MouseUp", Mouse(MouseButtons.Left))))
        Next
        ' Clicked buttons have nothing to release; pumping messages once stands in for the release
        ' step.
        Dim none As Action = Sub() Application.DoEvents()
        l.Add(Tuple.Create(Of Action, String, Action)(Sub() Raise(c.AUTO_BtnA, "Click"), said(9), none))
        l.Add(Tuple.Create(Of Action, String, Action)(Sub() Raise(c.RAILSTOP_Btn, "Click"), said(10), none))
        Return l
    End Function

    <Fact>
    Public Sub W6_W7_PtzStabuGetsNamedCommandsByButtonAndKey()
        Dim c = Connected(AddressOf NoSun, True)
        Raise(c.CAM1_Btn, "Click")
        For Each cmd In Commands(c, {"U1", "D1", "L1", "R1", "RD", "LD", "LU", "ZO", "ZI", "AXON1", "AT"})
            WaitFor(Function() False, 0.1)
            Since(True)
            cmd.Item1.Invoke()
            Assert.True(Expect("PTZRControl " & cmd.Item2), cmd.Item2)
            cmd.Item3.Invoke()
        Next
        ' The first word is the xdotool key name, and its first letter is the KeyPress char. "i
        ' ZO", for example, holds i and passes 'i'.
        For Each k In {"i ZO", "o AT", "p ZI", "e LU", "a AXON1"}
            Since(True)
            Press(c, k.Split(" "c)(0), k(0))
            Assert.True(Expect("PTZRControl " & k.Split(" "c)(1)), k)
        Next
        ' Arrow and page keys go through KeybTimer, which needs the pointer over the controller.
        PointAt(c)
        For Each k In {"Up U1", "Down D1", "Left L1", "Right R1", "Prior RD", "Next LD"}
            Since(True)
            Holding(k.Split(" "c)(0), Sub() Assert.True(Expect("PTZRControl " & k.Split(" "c)(1)), k))
            WaitFor(Function() False, 0.2)
            Since(True)
            WaitFor(Function() False, 0.3)
            ' After release and a 0.2 s settle, 0.3 s more must bring no new line, so each command
            ' stops with its key.
            Assert.Equal("", Since())
        Next
    End Sub

    <Fact>
    Public Sub W6_MouseButtonsMirror_WheelAndMiddleClickZoom()
        Dim c = Connected()
        c.cam1()
        ' The right button mirrors the left: up sends D1, and zoom-plus (RD on the left button)
        ' sends LD.
        Raise(c.HAUT_BtnA, "MouseDown", Mouse(MouseButtons.Right))
        Assert.True(Expect("PTZRControl D1"))
        Raise(c.HAUT_BtnA, "MouseUp", Mouse(MouseButtons.Right))
        Raise(c.ZOOMPLUS_BtnA, "MouseDown", Mouse(MouseButtons.Right))
        Assert.True(Expect("PTZRControl LD"))
        Raise(c.ZOOMPLUS_BtnA, "MouseUp", Mouse(MouseButtons.Right))
        WaitFor(Function() False, 0.2)
        Since(True)
        Raise(c, "MouseWheel", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 120))
        Raise(c, "MouseWheel", New MouseEventArgs(MouseButtons.None, 0, 5, 5, -120))
        ' Wheel +120 gives RD and -120 gives LD, exactly these two lines in this order.
        Assert.True(WaitFor(Function() Since() = "stabu PTZRControl RD" & vbLf & "stabu PTZRControl LD" & vbLf, 2), Since())
        Since(True)
        Raise(c, "MouseClick", Mouse(MouseButtons.Middle))
        ' A middle click sends LD repeatedly. The count must reach 60, and after 0.3 s more it
        ' must be exactly 60, so the run stops by itself.
        Assert.True(WaitFor(Function() Count("PTZRControl LD") >= 60, 20))
        WaitFor(Function() False, 0.3)
        Assert.Equal(60, Count("PTZRControl LD"))
    End Sub

    <Fact>
    Public Sub W6_NpoCyclesNormPasOnPas_OneStepOrLatched()
        Dim c = Connected()
        c.cam1()
        Dim modes As New List(Of String)
        For i = 1 To 4
            Raise(c.npo, "Click")
            modes.Add(c.CMD)
        Next
        ' Four clicks from the start give pas, on, pas, norm, so the cycle has period four.
        Assert.Equal({"pas", "on", "pas", "norm"}, modes)
        Raise(c.npo, "Click")
        Raise(c.HAUT_BtnA, "MouseDown", Mouse(MouseButtons.Left))
        WaitFor(Function() False, 0.5)
        Raise(c.HAUT_BtnA, "MouseUp", Mouse(MouseButtons.Left))
        ' In pas mode, a half-second hold sends U1 just once.
        Assert.Equal(1, Count("PTZRControl U1"))
        Raise(c.npo, "Click")
        Assert.Equal("on", c.CMD)
        Since(True)
        Raise(c.GAUCHE_BtnA, "MouseDown", Mouse(MouseButtons.Left))
        Raise(c.GAUCHE_BtnA, "MouseUp", Mouse(MouseButtons.Left))
        ' In on mode, a quick click keeps L1 repeating; at least three within 2 s shows the latch.
        Assert.True(WaitFor(Function() Count("PTZRControl L1") >= 3, 2))
        Raise(c.GAUCHE_BtnA, "MouseDown", Mouse(MouseButtons.Left))
        Raise(c.GAUCHE_BtnA, "MouseUp", Mouse(MouseButtons.Left))
        WaitFor(Function() False, 0.2)
        Since(True)
        WaitFor(Function() False, 0.3)
        ' A second click releases the latch: 0.3 s after the settle, nothing more arrives.
        Assert.Equal("", Since())
    End Sub

    <Fact>
    Public Sub W5_4DD_ACameraIsChosenByReconnectingToItsStream()
        Dim c = Connected(Function(t) t.Replace("ServType=CTSV-MP4-S1000", "ServType=CTSV-MP4-4DD"))
        Raise(c.CAM3_Btn, "Click")
        ' With the 4DD server type, choosing camera 3 logs in again to a stream as well as sending
        ' the preset.
        Assert.True(Expect("LOGIN admin secret 3"))
        Assert.True(Expect("MovePreset 3"))
        Assert.Equal("03", c.CAMPUSHED)
        Raise(Vid.HiResLoRes, "Click")
        Assert.True(Expect("LOGIN admin secret 7"))
        ' Disconnected without turning the cameras off, the same camera connects again.
        Assert.True(WaitFor(Function() Vid.AxCTDx91.GetCurStatus = 7, 3))
        c.deconnecttoolstrip.PerformClick()
        Assert.True(WaitFor(Function() Vid.AxCTDx91.GetCurStatus = 0, 2))
        Since(True)
        Raise(c.CAM3_Btn, "Click")
        Assert.True(Expect("LOGIN admin secret 7"))
        ' A disconnect clears the camera: LoRes then gives camera 1's low stream.
        Assert.True(WaitFor(Function() Vid.AxCTDx91.GetCurStatus = 7, 3))
        Raise(c.CONNECTDECONNECT_Btn, "Click")
        Assert.True(WaitFor(Function() Vid.AxCTDx91.GetCurStatus = 0, 2))
        Since(True)
        Raise(c.CONNECTDECONNECT_Btn, "Click")
        Assert.True(Expect("LOGIN admin secret 5"))
    End Sub

    <Fact>
    Public Sub W5_SequenceShowsTheCamerasOfSeqOrdreEverySeqDelai()
        Dim c = Connected()
        ' The sequence settings are written before chen_btn is clicked, so this run reads 400 ms
        ' and order 3142.
        c.OldStateW("FORMS", "seq_delai", "400")
        c.OldStateW("FORMS", "seq_ordre", "3142")
        Raise(c.chen_btn, "Click")
        Assert.Equal(400, c.Sequence_Timer.Interval)
        ' Waiting for the first MovePreset 3, then stopping, cuts off exactly one round. With 400
        ' ms steps, the round takes about 1.6 s, within 4 s.
        Assert.True(WaitFor(Function() Count("MovePreset 3") = 1, 4))
        Raise(c.chen_btn, "Click")
        ' The 0.6 s wait shows that no preset follows the stop.
        WaitFor(Function() False, 0.6)
        ' From the second of the order, round: 1, 4, 2, then 3.
        Assert.Equal("1423", String.Concat(Regex.Matches(Since(), "MovePreset (\d)").Cast(Of Match).Select(Function(m) m.Groups(1).Value)))
    End Sub

    <Fact>
    Public Sub W5_TheLightComesOnInsideTheSunHoursOnly()
        Dim c = Connected()
        Dim h = Now.Hour
        ' Cases for hour h (14 for example): from 14 to 15 the light is on, from 15 to 16 it is
        ' off, and from 13 to 14 it is off, so the end hour is excluded.
        For Each t In {Tuple.Create(h, h + 1, True), Tuple.Create(h + 1, h + 2, False), Tuple.Create(h - 1, h, False)}
            c.LS = t.Item1
            c.CS = t.Item2
            ' The timer is reset before each cam1, so the assertion reflects only that call.
            c.Cam820Timer.Enabled = False
            c.cam1()
            Assert.Equal(t.Item3, c.Cam820Timer.Enabled)
        Next
        c.LS = 0
        c.CS = 24
        ' With automatic light unchecked, no light comes even with sun hours from 0 to 24.
        c.LumiereautoCheck.Checked = False
        c.Cam820Timer.Enabled = False
        c.cam2()
        Assert.False(c.Cam820Timer.Enabled)
    End Sub

    <Fact>
    Public Sub W8_RelaysInTheirThreeModes()
        Dim c = Connected(Function(t) t.Replace("Relais2Mode=Poussoir", "Relais2Mode=Cornactiv"))
        ' Relais: each press switches.
        Raise(c.R1_Btn, "Click")
        Assert.True(Expect("PTZRControl RO1"))
        Press(c, "r", "r"c)
        Assert.True(Expect("PTZRControl RF1"))
        ' Cornactiv: on, off a second later; presses meanwhile do nothing.
        Since(True)
        ' The t key starts relay 2's pulse; the R2 click during the pulse must add nothing.
        Press(c, "t", "t"c)
        Raise(c.R2_Btn, "Click")
        Assert.True(Expect("PTZRControl RF2", 2))
        WaitFor(Function() False, 0.3)
        ' Since(True) returns and resets in one call: exactly one RO2 then RF2 pair.
        Assert.Equal("stabu PTZRControl RO2" & vbLf & "stabu PTZRControl RF2" & vbLf, Since(True))
        ' Poussoir: the same pulse.
        c.Relais1Mode = "Poussoir"
        Raise(c.R1_Btn, "Click")
        Assert.True(Expect("PTZRControl RO1"))
        ' Right after the click, RF1 has not been sent yet; it follows within 2 s.
        Assert.DoesNotContain("RF1", Since())
        Assert.True(Expect("PTZRControl RF1", 2))
    End Sub

    <Fact>
    Public Sub W9_SpeakerAndMicrophoneVolumes_Mute_PushToTalk()
        Dim c = Connected()
        Dim ctdx9 = Vid.AxCTDx91
        Raise(Vid.fond, "MouseDown", Mouse(MouseButtons.Left, 27))
        Assert.Equal(27, ctdx9.GetSoundVolume)
        PointAt(c)
        Holding("y", Sub() Assert.True(WaitFor(Function() ctdx9.GetSoundVolume > 35, 3)))
        Holding("h", Sub() Assert.True(WaitFor(Function() ctdx9.GetSoundVolume < 20, 3)))
        ' ChrW(8) is the Backspace character that KeyPress receives for that key.
        Press(c, "BackSpace", ChrW(8))
        Assert.NotEqual(0, ctdx9.GetSoundMute)
        Raise(Vid.Mute_Btn, "Click")
        Assert.Equal(0, ctdx9.GetSoundMute)
        Raise(c.fond, "MouseDown", Mouse(MouseButtons.Left, 40))
        Assert.Equal(40, ctdx9.GetMicVolume)
        Assert.True(Expect("AudioConnect 0 0 0 0 0 8"))
        PointAt(c)
        Holding("7", Sub() Assert.True(WaitFor(Function() ctdx9.GetMicVolume > 45, 3)))
        Holding("6", Sub() Assert.True(WaitFor(Function() ctdx9.GetMicVolume < 35, 3)))
        Since(True)
        Raise(c.talk_btn, "MouseDown", Mouse(MouseButtons.Left))
        Raise(c.talk_btn, "MouseUp", Mouse(MouseButtons.Left))
        ' Talk_Keydown and Talk_Keyup are called directly with the 0 key.
        c.Talk_Keydown(c, New KeyEventArgs(Keys.D0))
        c.Talk_Keyup(c, New KeyEventArgs(Keys.D0))
        ' The button pair and the key pair together must give this sequence of eight lines, 4, 2,
        ' 8, 1 twice, and nothing else.
        Dim talk = String.Concat({4, 2, 8, 1, 4, 2, 8, 1}.Select(Function(n) "stabu AudioConnect 0 0 0 0 0 " & n & vbLf))
        Assert.True(WaitFor(Function() Since() = talk, 2), Since())
    End Sub

    <Fact>
    Public Sub Joystick_AxesPovAndButtonsAsJoyTickAndJoyButtonsMapThem()
        Dim c = Connected(AddressOf NoSun)
        c.cam1()
        JoystickOn(c)
        ' Each entry is "joystick state|expected line". An expected line without a space is a
        ' PTZRControl command name.
        For Each t In {"X 0|L1", "X 65535|R1", "Y 0|U1", "Y 65535|D1", "Z 0|RD", "Z 65535|LD", "POV 27000|ZO", "POV 9000|ZI", "POV 18000|AT",
                       "BUTTONS 4|MovePreset 1", "BUTTONS 8|MovePreset 2", "BUTTONS 1|MovePreset 3", "BUTTONS 2|MovePreset 4",
                       "BUTTONS 64|LU", "BUTTONS 256|AXON1", "BUTTONS 128|LOGIN admin secret 1"}
            Since(True)
            Joystick(t.Split("|"c)(0))
            Dim said = t.Split("|"c)(1)
            Assert.True(Expect(If(said.Contains(" "), said, "PTZRControl " & said)), t)
            Joystick("")
            ' Centred for 0.7 s between states, so each command stops before the next state is
            ' written.
            WaitFor(Function() False, 0.7)
        Next
        ' At the bounds of the dead zones nothing moves.
        Since(True)
        ' These values must send no movement command.
        Joystick("X 15000;Y 50000;Z 512")
        WaitFor(Function() False, 0.5)
        Assert.DoesNotContain("PTZRControl", Since())
        Joystick("")
        ' The BUTTONS 128 step above left the program in distant mode.
        Assert.True(c.DISTANT)
        Joystick("BUTTONS 512")
        ' Button bit 512 maximizes the video, as space does in W10, which disables Maximize.
        Assert.True(WaitFor(Function() Not Vid.Maximize.Enabled, 2))
        Dim sound = Vid.AxCTDx91.GetSoundVolume
        Dim mic = Vid.AxCTDx91.GetMicVolume
        Joystick("R 65535;U 65535")
        ' Both axes at 65535 turn the speaker down and the microphone up by more than 5 within 3
        ' s.
        Assert.True(WaitFor(Function() Vid.AxCTDx91.GetSoundVolume < sound And Vid.AxCTDx91.GetMicVolume > mic + 5, 3))
        ' The settings box off stops the joystick.
        Raise(Welvifen.My.MyProject.Forms.config.ManetteActive, "Click")
        ' Unticking the box stops JoyTimer at once, so the X 0 written below sends no L1.
        Assert.False(c.JoyTimer.Enabled)
        Since(True)
        Joystick("X 0")
        WaitFor(Function() False, 0.5)
        Assert.DoesNotContain("L1", Since())
    End Sub

    <Fact>
    Public Sub W10_MagnetAdjustLayoutMinimizeShuttersMaximizeRatio()
        Identifier()
        Dim c = Start()
        Dim v = Vid
        c.Location = New Point(c.Left - 100, c.Top + 20)
        ' The video sticks to the controller's left with a 3-pixel gap, top aligned. With a client
        ' width of 714, v.Left is c.Left - 717.
        Assert.True(WaitFor(Function() v.Left = c.Left - v.ClientSize.Width - 3 And v.Top = c.Top, 2))
        Raise(c.SmBgBtn, "Click")
        Assert.Equal(New Size(276, 585), c.ClientSize)
        c.AjusterLaVidéoToolStripMenuItem.PerformClick()
        ' Adjusting gives the video the controller's height of 585.
        Assert.Equal(New Size(714, 585), v.ClientSize)
        Assert.Equal(c.Left - 717, v.Left)
        ' Pressing the magnet detaches the video: moving the controller 50 pixels leaves the video
        ' where it was.
        Raise(c.MAGNET_Btn, "MouseDown", Mouse(MouseButtons.Left))
        Dim was = v.Location
        c.Location = New Point(c.Left + 50, c.Top)
        WaitFor(Function() False, 0.3)
        Assert.Equal(was, v.Location)
        Raise(c.REDUCE_Btn, "Click")
        Assert.False(v.Visible)
        ' A Resize of the controller brings the hidden video back.
        Raise(c, "Resize")
        Assert.True(v.Visible)
        Raise(c.PORTEHAUT_Btn, "Click")
        Raise(c.PORTEBAS_Btn, "Click")
        Assert.False(c.PORTEHAUT_Btn.Visible Or c.PorteL.Visible Or c.PorteR.Visible Or c.PORTEBAS_Btn.Visible)
        Raise(c.VOLETHAUT_Btn, "Click")
        Raise(c.VOLETBAS_Btn, "Click")
        Assert.True(c.PORTEHAUT_Btn.Visible And c.PorteL.Visible And c.PorteR.Visible And c.PORTEBAS_Btn.Visible)
        Dim normal = v.Bounds
        Press(c, "space", " "c)
        Assert.False(v.Maximize.Enabled)
        ' Space maximizes the video to its screen's working area; a second space restores the
        ' bounds it had.
        Assert.True(WaitFor(Function() v.Bounds = Screen.FromControl(v).WorkingArea, 2))
        Press(c, "space", " "c)
        Assert.True(WaitFor(Function() v.Bounds = normal, 2))
        Dim h = v.AxCTDx91.Height
        Raise(v.LockBtn, "Click")
        Assert.False(v.RatioLock)
        ' Unlocking the ratio resizes the video control.
        Assert.NotEqual(h, v.AxCTDx91.Height)
    End Sub

    <Fact>
    Public Sub W11_SettingsApplyAndAreKeptForTheNextStart()
        Dim c = Connected()
        Dim cfg = Welvifen.My.MyProject.Forms.config
        Raise(c.CONFIG_Btn, "Click")
        Assert.True(cfg.Visible)
        Scroll(cfg.LumiereSet, 70)
        Assert.True(Expect("AdjustColor BR 70"))
        Scroll(cfg.SaturationSet, 30)
        ' The saturation bar sends an AdjustColor HU line.
        Assert.True(Expect("AdjustColor HU 30"))
        Scroll(cfg.TourelleSet, 150)
        Scroll(cfg.ZoomSet, 200)
        ' TourelleSet sets the four movement timers and ZoomSet the two zoom timers, as the
        ' restart check shows.
        Assert.Equal(150, c.GaucheTimer.Interval)
        Assert.Equal(200, c.ZoomPlusTimer.Interval)
        Raise(cfg.ManetteActive, "Click")
        Assert.True(c.MA)
        ' The inherited Dispose ends this run, so the next Start has to read the values back from
        ' what was saved.
        Dispose()
        c = Start()
        ' Only BR and HU were changed; CN and CL keep 50.
        Assert.Equal({70, 50, 50, 30}, {c.BR, c.CN, c.CL, c.HU})
        Assert.Equal({150, 150, 150, 150, 200, 200}, {c.HautTimer.Interval, c.BasTimer.Interval, c.GaucheTimer.Interval, c.DroiteTimer.Interval, c.ZoomPlusTimer.Interval, c.ZoomMoinsTimer.Interval})
        Assert.True(c.MA)
    End Sub

    <Fact>
    Public Sub W12_SavedStateAndActive_ThenARestartConnectsAtOnce()
        Dim c = Connected()
        Raise(c.CAM2_Btn, "Click")
        Assert.Contains("Etat Sauvegardé, Autoconnection Activée", Answering(Sub() c.SaveState_Btn.PerformClick()))
        Assert.True(c.AUTOCONNECT.Checked)
        ' Camera 2, chosen before saving, is written to the identifier as BoxDefaultCam.
        Assert.Contains("BoxDefaultCam=2", File.ReadAllText(Conf))
        ' Quitting (W13) writes AutoConnect from the menu's "Active".
        c.OldStateW("FORMS", "AutoConnect", c.AUTOCONNECT.Checked)
        Dispose()
        Since(True)
        c = Start()
        ' With autoconnect saved, the new start connects within 10 s without a click and goes to
        ' camera 2.
        Assert.True(WaitFor(Function() c.CONNECTED, 10))
        Assert.True(Expect("MovePreset 2"))
        Assert.Equal({"demo", "Maison", "Portail", "02"}, {c.Identifiant_Combo.Text, c.Site_Combo.Text, c.Stabu_Combo.Text, c.CAMPUSHED})
        c.AUTOCONNECT.PerformClick()
        Assert.False(c.AUTOCONNECT.Checked)
    End Sub

    ''' <summary>Runs Welvifen.exe of the test folder; TMPDIR of its own, as a Welvifen already running hands a start over to itself.</summary>
    Private Function Child(ByVal args As String) As Process
        ' The forms of the tests before are gone (their X windows bear the same names).
        Assert.True(WaitFor(Function() Xdotool("search --onlyvisible --name ""^(Video|Eltavik Lansato 4)$""") = "", 5))
        ' mono runs Welvifen.exe from the test folder, without a shell, so it reads the same Confs
        ' and oldstate.my.
        Dim info As New ProcessStartInfo("mono", "Welvifen.exe " & args) With {.WorkingDirectory = Here, .UseShellExecute = False}
        ' CreateDirectory also returns a folder that already exists, so the children of one test
        ' process share this TMPDIR.
        info.EnvironmentVariables("TMPDIR") = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "welvifen-child-" & Process.GetCurrentProcess().Id)).FullName
        Return Process.Start(info)
    End Function

    ''' <summary>The place of the child's form on the screen.</summary>
    Private Shared Function Window(ByVal title As String) As Integer()
        Dim found As String = ""
        WaitFor(Function()
                    ' getwindowgeometry --shell prints lines such as X=... and Y=...; the search
                    ' is retried until an X line appears, for up to 30 s.
                    found = Xdotool("search --onlyvisible --name ""^" & title & "$"" getwindowgeometry --shell")
                    Return Regex.IsMatch(found, "^X=\d+", RegexOptions.Multiline)
                End Function, 30)
        ' Returns {X, Y}. If no window appeared, the empty group makes CInt throw, which fails the
        ' test.
        Return {"X", "Y"}.Select(Function(k) CInt(Regex.Match(found, "^" & k & "=(\d+)", RegexOptions.Multiline).Groups(1).Value)).ToArray()
    End Function

    <Fact>
    Public Sub W13_QuitByTheQKeySavesTheStateThatTheNextStartReads()
        Identifier()
        Dim p = Child("")
        Try
            Dim w = Window("Eltavik Lansato 4")
            Xdotool("mousemove " & (w(0) + 138) & " " & (w(1) + 87))
            ' The pointer is placed on the child's controller at the same offset as PointAt, and
            ' then Return connects it.
            Tap("Return")
            Assert.True(Expect("AdjustColor CN 50", 8))
            Since(True)
            Tap("d")
            Assert.True(Expect("LOGIN admin secret 1", 5))
            WaitFor(Function() False, 1)
            Since(True)
            Tap("q")
            Assert.True(p.WaitForExit(15000))
            ' Quitting with Q sends MovePreset 5 before the process exits.
            Assert.Contains("stabu MovePreset 5", Since())
        Finally
            If Not p.HasExited Then p.Kill()
        End Try
        Assert.Contains("Distant=True", File.ReadAllText(Path.Combine(Here, "oldstate.my")))
        Assert.Contains("EacLocalDistant=Distant", File.ReadAllText(Conf))
        ' The in-process start reads the state that the child saved on quitting.
        Dim c = Start()
        Assert.True(c.DISTANT)
        ' The video comes back at the size it was saved with.
        Assert.Contains("LastWidth=" & Vid.Width & vbCrLf & "LastHeight=" & Vid.Height, File.ReadAllText(Path.Combine(Here, "oldstate.my")))
    End Sub

    <Fact>
    Public Sub W13_PortableModeQuitLeavesNoConfsAndNoState()
        Identifier()
        Dim marker = Path.Combine(Here, "virtualized")
        ' The virtualized marker file beside the program selects the mode under test; it is
        ' removed in Finally.
        File.WriteAllText(marker, "")
        Dim p = Child("")
        Try
            Dim w = Window("Eltavik Lansato 4")
            ' Waiting for oldstate.my first means the check after quitting proves it was removed.
            WaitFor(Function() File.Exists(Path.Combine(Here, "oldstate.my")), 5)
            ' A click at 231,15 of the controller's window quits the child.
            Xdotool("mousemove " & (w(0) + 231) & " " & (w(1) + 15) & " click 1")
            Assert.True(p.WaitForExit(15000))
            Assert.False(Directory.Exists(Path.Combine(Here, "Confs")))
            Assert.False(File.Exists(Path.Combine(Here, "oldstate.my")))
        Finally
            If Not p.HasExited Then p.Kill()
            File.Delete(marker)
        End Try
    End Sub

    <Fact>
    Public Sub W17_TheVideoSwitchPlaysARecordingAtStart()
        Identifier()
        Dim recording = Path.Combine(Here, "Enregistrements", "le portail.eac")
        Directory.CreateDirectory(Path.GetDirectoryName(recording))
        ' A recording of 80 text lines in the Enregistrements folder.
        File.WriteAllLines(recording, Enumerable.Range(1, 80).Select(Function(i) "Portail, image " & i))
        ' With the conf switch after it, which adds its identifier.
        Dim added = Path.Combine(Path.GetTempPath(), "atelier.in4")
        File.Copy(Conf, added, True)
        Dim p = Child("video """ & recording & """ conf " & added)
        Try
            ' The conf argument copies the added identifier into Confs.
            Assert.True(WaitFor(Function() File.Exists(Path.Combine(Here, "Confs", "atelier.in4")), 20))
            Dim w = Window("Video")
            WaitFor(Function() False, 1)
            Dim playing = Brightness(w)
            WaitFor(Function() False, 9)
            ' At its end the control shows its state alone, without the file and frame lines.
            Dim ended = Brightness(w)
            ' While playing, the top left must be more than 30% brighter than after the end. If
            ' the ended value is 0.10, playing must exceed 0.13.
            Assert.True(playing > ended * 1.3, playing & " " & ended)
        Finally
            p.Kill()
            p.WaitForExit()
        End Try
    End Sub

    ''' <summary>Mean brightness of the top left of a window, where the CTDx9 stand-in writes.</summary>
    Private Shared Function Brightness(ByVal window As Integer()) As Double
        Dim shot = Path.Combine(Path.GetTempPath(), "welvifen-shot.png")
        ' ImageMagick's import grabs the whole screen, because the child's window belongs to
        ' another process.
        Process.Start(New ProcessStartInfo("import", "-window root " & shot) With {.UseShellExecute = False}).WaitForExit()
        ' convert crops 400x100 at the window's X,Y, and fx:mean prints the mean brightness from 0
        ' to 1.
        Dim p = Process.Start(New ProcessStartInfo("convert", shot & " -crop 400x100+" & window(0) & "+" & window(1) & " -format %[fx:mean] info:") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim mean = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        ' The invariant culture parses the decimal point whatever the locale.
        Return Double.Parse(mean, Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
