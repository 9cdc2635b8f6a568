<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conffromnet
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

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.login = New System.Windows.Forms.TextBox
        Me.pass = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Telech = New System.Windows.Forms.Button
        Me.Quitter = New System.Windows.Forms.Button
        Me.hiddenpass = New System.Windows.Forms.CheckBox
        Me.DlProgress = New System.Windows.Forms.ProgressBar
        Me.BackgroundDL = New System.ComponentModel.BackgroundWorker
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(27, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Identifiant:"
        '
        'login
        '
        Me.login.Location = New System.Drawing.Point(86, 6)
        Me.login.Name = "login"
        Me.login.Size = New System.Drawing.Size(147, 20)
        Me.login.TabIndex = 1
        '
        'pass
        '
        Me.pass.Location = New System.Drawing.Point(86, 32)
        Me.pass.Name = "pass"
        Me.pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pass.Size = New System.Drawing.Size(147, 20)
        Me.pass.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(9, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Mot de passe:"
        '
        'Telech
        '
        Me.Telech.Location = New System.Drawing.Point(12, 75)
        Me.Telech.Name = "Telech"
        Me.Telech.Size = New System.Drawing.Size(144, 23)
        Me.Telech.TabIndex = 4
        Me.Telech.Text = "Télécharger!"
        Me.Telech.UseVisualStyleBackColor = True
        '
        'Quitter
        '
        Me.Quitter.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Quitter.Location = New System.Drawing.Point(158, 75)
        Me.Quitter.Name = "Quitter"
        Me.Quitter.Size = New System.Drawing.Size(75, 23)
        Me.Quitter.TabIndex = 5
        Me.Quitter.Text = "Abandonner"
        Me.Quitter.UseVisualStyleBackColor = True
        '
        'hiddenpass
        '
        Me.hiddenpass.AutoSize = True
        Me.hiddenpass.BackColor = System.Drawing.Color.Transparent
        Me.hiddenpass.Checked = True
        Me.hiddenpass.CheckState = System.Windows.Forms.CheckState.Checked
        Me.hiddenpass.ForeColor = System.Drawing.Color.White
        Me.hiddenpass.Location = New System.Drawing.Point(86, 57)
        Me.hiddenpass.Name = "hiddenpass"
        Me.hiddenpass.Size = New System.Drawing.Size(137, 17)
        Me.hiddenpass.TabIndex = 3
        Me.hiddenpass.TabStop = False
        Me.hiddenpass.Text = "Cacher le mot de passe"
        Me.hiddenpass.UseVisualStyleBackColor = False
        '
        'DlProgress
        '
        Me.DlProgress.Location = New System.Drawing.Point(13, 5)
        Me.DlProgress.Maximum = 101
        Me.DlProgress.Name = "DlProgress"
        Me.DlProgress.Size = New System.Drawing.Size(220, 67)
        Me.DlProgress.TabIndex = 8
        Me.DlProgress.Visible = False
        '
        'BackgroundDL
        '
        Me.BackgroundDL.WorkerReportsProgress = True
        Me.BackgroundDL.WorkerSupportsCancellation = True
        '
        'conffromnet
        '
        Me.AcceptButton = Me.Telech
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.conffondnet
        Me.CancelButton = Me.Quitter
        Me.ClientSize = New System.Drawing.Size(245, 102)
        Me.ControlBox = False
        Me.Controls.Add(Me.DlProgress)
        Me.Controls.Add(Me.hiddenpass)
        Me.Controls.Add(Me.Quitter)
        Me.Controls.Add(Me.Telech)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pass)
        Me.Controls.Add(Me.login)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "conffromnet"
        Me.ShowIcon = False
        Me.Text = "Télécharger ou mettre à jour un identifiant"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents login As System.Windows.Forms.TextBox
    Friend WithEvents pass As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Telech As System.Windows.Forms.Button
    Friend WithEvents Quitter As System.Windows.Forms.Button
    Friend WithEvents hiddenpass As System.Windows.Forms.CheckBox
    Friend WithEvents DlProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents BackgroundDL As System.ComponentModel.BackgroundWorker
End Class
