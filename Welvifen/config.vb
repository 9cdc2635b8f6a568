''' <summary>
''' The settings window: picture, turret and zoom latency, joystick. Each change applies at once
''' and is kept in oldstate.my under the keys that Démarrage reads.
''' </summary>
Public Class config

    ''' <summary>
    ''' Sets the box from Controleur.MA when the window first loads; since closing only hides it,
    ''' later showings keep the box as the user left it.
    ''' </summary>
    Private Sub config_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ManetteActive.Checked = Controleur.MA
    End Sub

    ''' <summary>
    ''' One handler serves all four sliders, so each scroll rewrites all four values and all four
    ''' keys, not just the one that moved.
    ''' </summary>
    Private Sub Couleurs(ByVal sender As Object, ByVal e As EventArgs) Handles LumiereSet.Scroll, ContrasteSet.Scroll, CouleurSet.Scroll, SaturationSet.Scroll
        Controleur.BR = LumiereSet.Value
        Controleur.CN = ContrasteSet.Value
        Controleur.CL = CouleurSet.Value
        Controleur.HU = SaturationSet.Value
        Controleur.OldStateW("FORMS", "Lumiere", LumiereSet.Value)
        Controleur.OldStateW("FORMS", "Contraste", ContrasteSet.Value)
        Controleur.OldStateW("FORMS", "Couleur", CouleurSet.Value)
        Controleur.OldStateW("FORMS", "Saturation", SaturationSet.Value)
        ' Without a connection the values are only stored; the colour adjustments reach the video
        ' control only while connected.
        If Controleur.CONNECTED Then
            Video.AxCTDx91.AdjustColor("BR", Controleur.BR)
            Video.AxCTDx91.AdjustColor("HU", Controleur.HU)
            Video.AxCTDx91.AdjustColor("CL", Controleur.CL)
            Video.AxCTDx91.AdjustColor("CN", Controleur.CN)
        End If
    End Sub

    ''' <summary>
    ''' The four direction timers share one interval, so the turret steps at the same rate in every
    ''' direction.
    ''' </summary>
    Private Sub TourelleSet_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles TourelleSet.Scroll
        Controleur.HautTimer.Interval = TourelleSet.Value
        Controleur.BasTimer.Interval = TourelleSet.Value
        Controleur.GaucheTimer.Interval = TourelleSet.Value
        Controleur.DroiteTimer.Interval = TourelleSet.Value
        Controleur.OldStateW("FORMS", "TourelleLatency", TourelleSet.Value)
    End Sub

    ''' <summary>
    ''' Both zoom timers take the same value, so zooming in and out run at one rate.
    ''' </summary>
    Private Sub ZoomSet_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles ZoomSet.Scroll
        Controleur.ZoomMoinsTimer.Interval = ZoomSet.Value
        Controleur.ZoomPlusTimer.Interval = ZoomSet.Value
        Controleur.OldStateW("FORMS", "ZoomLatency", ZoomSet.Value)
    End Sub

    Private Sub ManetteActive_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ManetteActive.Click
        Controleur.MA = ManetteActive.Checked
        ' ProgressBarInfo only turns the joystick on; off is applied here.
        If ManetteActive.Checked = False Then Controleur.JoyTimer.Enabled = False
        Controleur.OldStateW("FORMS", "Manette", ManetteActive.Checked)
    End Sub

    ''' <summary>Closing only hides the window, which keeps its values for the controller.</summary>
    Private Sub config_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close by the user becomes a hide; closes for other reasons, such as
        ' Application.Exit or Windows shutdown, still go through.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub
End Class
