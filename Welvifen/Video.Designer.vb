<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Video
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
        Me.AxCTDx91 = New AxCTDX9Lib.AxCTDx9
        Me.eltaviklogo = New System.Windows.Forms.PictureBox
        Me.ConnectedState = New System.Windows.Forms.Label
        Me.Targettop = New System.Windows.Forms.PictureBox
        Me.Player = New System.Windows.Forms.Panel
        Me.Maximize = New System.Windows.Forms.PictureBox
        Me.Normalize = New System.Windows.Forms.PictureBox
        Me.LockBtn = New System.Windows.Forms.PictureBox
        Me.Mute_Btn = New System.Windows.Forms.PictureBox
        Me.MuteImg = New System.Windows.Forms.PictureBox
        Me.track = New System.Windows.Forms.PictureBox
        Me.fond = New System.Windows.Forms.PictureBox
        Me.HiResLoRes = New System.Windows.Forms.PictureBox
        CType(Me.AxCTDx91, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Player.SuspendLayout()
        Me.SuspendLayout()
        '
        'AxCTDx91
        '
        Me.AxCTDx91.Enabled = True
        Me.AxCTDx91.Location = New System.Drawing.Point(0, 0)
        Me.AxCTDx91.Name = "AxCTDx91"
        Me.AxCTDx91.Size = New System.Drawing.Size(640, 480)
        Me.AxCTDx91.TabIndex = 0
        '
        'eltaviklogo
        '
        Me.eltaviklogo.BackColor = System.Drawing.Color.Black
        Me.eltaviklogo.Image = Global.Welvifen.My.Resources.Resources.eltaviklogo
        Me.eltaviklogo.Location = New System.Drawing.Point(220, 180)
        Me.eltaviklogo.Name = "eltaviklogo"
        Me.eltaviklogo.Size = New System.Drawing.Size(200, 80)
        Me.eltaviklogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.eltaviklogo.TabStop = False
        '
        'ConnectedState
        '
        Me.ConnectedState.BackColor = System.Drawing.Color.Black
        Me.ConnectedState.ForeColor = System.Drawing.Color.White
        Me.ConnectedState.Location = New System.Drawing.Point(170, 270)
        Me.ConnectedState.Name = "ConnectedState"
        Me.ConnectedState.Size = New System.Drawing.Size(300, 20)
        Me.ConnectedState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Targettop
        '
        Me.Targettop.BackColor = System.Drawing.Color.Red
        Me.Targettop.Location = New System.Drawing.Point(315, 235)
        Me.Targettop.Name = "Targettop"
        Me.Targettop.Size = New System.Drawing.Size(10, 10)
        Me.Targettop.TabStop = False
        Me.Targettop.Visible = False
        '
        'Player
        '
        Me.Player.BackColor = System.Drawing.Color.Black
        Me.Player.Controls.Add(Me.Maximize)
        Me.Player.Controls.Add(Me.Normalize)
        Me.Player.Controls.Add(Me.LockBtn)
        Me.Player.Controls.Add(Me.Mute_Btn)
        Me.Player.Controls.Add(Me.MuteImg)
        Me.Player.Controls.Add(Me.track)
        Me.Player.Controls.Add(Me.fond)
        Me.Player.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Player.Location = New System.Drawing.Point(0, 480)
        Me.Player.Name = "Player"
        Me.Player.Size = New System.Drawing.Size(640, 24)
        '
        'Maximize
        '
        Me.Maximize.BackgroundImage = Global.Welvifen.My.Resources.Resources.bgBtn
        Me.Maximize.Location = New System.Drawing.Point(4, 2)
        Me.Maximize.Name = "Maximize"
        Me.Maximize.Size = New System.Drawing.Size(20, 20)
        Me.Maximize.TabStop = False
        '
        'Normalize
        '
        Me.Normalize.BackgroundImage = Global.Welvifen.My.Resources.Resources.smBtn
        Me.Normalize.Location = New System.Drawing.Point(28, 2)
        Me.Normalize.Name = "Normalize"
        Me.Normalize.Size = New System.Drawing.Size(20, 20)
        Me.Normalize.TabStop = False
        '
        'LockBtn
        '
        Me.LockBtn.BackgroundImage = Global.Welvifen.My.Resources.Resources._43unlock
        Me.LockBtn.Location = New System.Drawing.Point(52, 2)
        Me.LockBtn.Name = "LockBtn"
        Me.LockBtn.Size = New System.Drawing.Size(20, 20)
        Me.LockBtn.TabStop = False
        '
        'Mute_Btn
        '
        Me.Mute_Btn.BackgroundImage = Global.Welvifen.My.Resources.Resources.Mute_Btn_ON
        Me.Mute_Btn.Location = New System.Drawing.Point(480, 2)
        Me.Mute_Btn.Name = "Mute_Btn"
        Me.Mute_Btn.Size = New System.Drawing.Size(20, 20)
        Me.Mute_Btn.TabStop = False
        '
        'MuteImg
        '
        Me.MuteImg.BackColor = System.Drawing.Color.Red
        Me.MuteImg.Location = New System.Drawing.Point(504, 8)
        Me.MuteImg.Name = "MuteImg"
        Me.MuteImg.Size = New System.Drawing.Size(8, 8)
        Me.MuteImg.TabStop = False
        Me.MuteImg.Visible = False
        '
        'track
        '
        Me.track.BackgroundImage = Global.Welvifen.My.Resources.Resources.slider
        Me.track.Location = New System.Drawing.Point(520, 4)
        Me.track.Name = "track"
        Me.track.Size = New System.Drawing.Size(6, 16)
        Me.track.TabStop = False
        '
        'fond
        '
        Me.fond.BackgroundImage = Global.Welvifen.My.Resources.Resources.fondtrack
        Me.fond.BackColor = System.Drawing.Color.DimGray
        Me.fond.Location = New System.Drawing.Point(520, 4)
        Me.fond.Name = "fond"
        Me.fond.Size = New System.Drawing.Size(106, 16)
        Me.fond.TabStop = False
        '
        'HiResLoRes
        '
        Me.HiResLoRes.BackgroundImage = Global.Welvifen.My.Resources.Resources.hires
        Me.HiResLoRes.Location = New System.Drawing.Point(4, 4)
        Me.HiResLoRes.Name = "HiResLoRes"
        Me.HiResLoRes.Size = New System.Drawing.Size(30, 16)
        Me.HiResLoRes.TabStop = False
        '
        'Video
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(640, 504)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.HiResLoRes)
        Me.Controls.Add(Me.Targettop)
        Me.Controls.Add(Me.ConnectedState)
        Me.Controls.Add(Me.eltaviklogo)
        Me.Controls.Add(Me.AxCTDx91)
        Me.Controls.Add(Me.Player)
        Me.KeyPreview = True
        Me.Name = "Video"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Video"
        CType(Me.AxCTDx91, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Player.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxCTDx91 As AxCTDX9Lib.AxCTDx9
    Friend WithEvents eltaviklogo As System.Windows.Forms.PictureBox
    Friend WithEvents ConnectedState As System.Windows.Forms.Label
    Friend WithEvents Targettop As System.Windows.Forms.PictureBox
    Friend WithEvents Player As System.Windows.Forms.Panel
    Friend WithEvents Maximize As System.Windows.Forms.PictureBox
    Friend WithEvents Normalize As System.Windows.Forms.PictureBox
    Friend WithEvents LockBtn As System.Windows.Forms.PictureBox
    Friend WithEvents Mute_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents MuteImg As System.Windows.Forms.PictureBox
    Friend WithEvents track As System.Windows.Forms.PictureBox
    Friend WithEvents fond As System.Windows.Forms.PictureBox
    Friend WithEvents HiResLoRes As System.Windows.Forms.PictureBox
End Class
