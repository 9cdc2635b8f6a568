<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class config
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ManetteActive = New System.Windows.Forms.CheckBox
        Me.LumiereSet = New System.Windows.Forms.TrackBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.ContrasteSet = New System.Windows.Forms.TrackBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.CouleurSet = New System.Windows.Forms.TrackBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.SaturationSet = New System.Windows.Forms.TrackBar
        Me.Label4 = New System.Windows.Forms.Label
        Me.TourelleSet = New System.Windows.Forms.TrackBar
        Me.Label5 = New System.Windows.Forms.Label
        Me.ZoomSet = New System.Windows.Forms.TrackBar
        Me.Label6 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.Welvifen.My.Resources.Resources.eltaviklogo
        Me.PictureBox2.Location = New System.Drawing.Point(10, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(320, 55)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabStop = False
        Me.Controls.Add(Me.PictureBox2)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.Text = "Luminosité"
        '
        'LumiereSet
        '
        Me.LumiereSet.Location = New System.Drawing.Point(130, 65)
        Me.LumiereSet.Maximum = 100
        Me.LumiereSet.Minimum = 0
        Me.LumiereSet.Name = "LumiereSet"
        Me.LumiereSet.Size = New System.Drawing.Size(200, 45)
        Me.LumiereSet.TickFrequency = 10
        Me.LumiereSet.Value = 50
        Me.Controls.Add(Me.LumiereSet)
        Me.Controls.Add(Me.Label1)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.Text = "Contraste"
        '
        'ContrasteSet
        '
        Me.ContrasteSet.Location = New System.Drawing.Point(130, 110)
        Me.ContrasteSet.Maximum = 100
        Me.ContrasteSet.Minimum = 0
        Me.ContrasteSet.Name = "ContrasteSet"
        Me.ContrasteSet.Size = New System.Drawing.Size(200, 45)
        Me.ContrasteSet.TickFrequency = 10
        Me.ContrasteSet.Value = 50
        Me.Controls.Add(Me.ContrasteSet)
        Me.Controls.Add(Me.Label2)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.Text = "Couleur"
        '
        'CouleurSet
        '
        Me.CouleurSet.Location = New System.Drawing.Point(130, 155)
        Me.CouleurSet.Maximum = 100
        Me.CouleurSet.Minimum = 0
        Me.CouleurSet.Name = "CouleurSet"
        Me.CouleurSet.Size = New System.Drawing.Size(200, 45)
        Me.CouleurSet.TickFrequency = 10
        Me.CouleurSet.Value = 50
        Me.Controls.Add(Me.CouleurSet)
        Me.Controls.Add(Me.Label3)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 205)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.Text = "Saturation"
        '
        'SaturationSet
        '
        Me.SaturationSet.Location = New System.Drawing.Point(130, 200)
        Me.SaturationSet.Maximum = 100
        Me.SaturationSet.Minimum = 0
        Me.SaturationSet.Name = "SaturationSet"
        Me.SaturationSet.Size = New System.Drawing.Size(200, 45)
        Me.SaturationSet.TickFrequency = 10
        Me.SaturationSet.Value = 50
        Me.Controls.Add(Me.SaturationSet)
        Me.Controls.Add(Me.Label4)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 250)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.Text = "Latence Tourelle (ms)"
        '
        'TourelleSet
        '
        Me.TourelleSet.Location = New System.Drawing.Point(130, 245)
        Me.TourelleSet.Maximum = 500
        Me.TourelleSet.Minimum = 10
        Me.TourelleSet.Name = "TourelleSet"
        Me.TourelleSet.Size = New System.Drawing.Size(200, 45)
        Me.TourelleSet.TickFrequency = 50
        Me.TourelleSet.Value = 80
        Me.Controls.Add(Me.TourelleSet)
        Me.Controls.Add(Me.Label5)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 295)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.Text = "Latence Zoom (ms)"
        '
        'ZoomSet
        '
        Me.ZoomSet.Location = New System.Drawing.Point(130, 290)
        Me.ZoomSet.Maximum = 500
        Me.ZoomSet.Minimum = 10
        Me.ZoomSet.Name = "ZoomSet"
        Me.ZoomSet.Size = New System.Drawing.Size(200, 45)
        Me.ZoomSet.TickFrequency = 50
        Me.ZoomSet.Value = 80
        Me.Controls.Add(Me.ZoomSet)
        Me.Controls.Add(Me.Label6)
        '
        'ManetteActive
        '
        Me.ManetteActive.Checked = True
        Me.ManetteActive.Location = New System.Drawing.Point(10, 340)
        Me.ManetteActive.Name = "ManetteActive"
        Me.ManetteActive.Size = New System.Drawing.Size(320, 20)
        Me.ManetteActive.Text = "Manette (Joystick) active"
        Me.Controls.Add(Me.ManetteActive)
        '
        'config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 370)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Réglages"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ManetteActive As System.Windows.Forms.CheckBox
    Friend WithEvents LumiereSet As System.Windows.Forms.TrackBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ContrasteSet As System.Windows.Forms.TrackBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CouleurSet As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SaturationSet As System.Windows.Forms.TrackBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TourelleSet As System.Windows.Forms.TrackBar
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ZoomSet As System.Windows.Forms.TrackBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
