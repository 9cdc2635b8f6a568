<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VerifServDns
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
        Me.Infos = New System.Windows.Forms.Label
        Me.Fermer = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Infos
        '
        Me.Infos.Location = New System.Drawing.Point(10, 10)
        Me.Infos.Name = "Infos"
        Me.Infos.Size = New System.Drawing.Size(330, 100)
        '
        'Fermer
        '
        Me.Fermer.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Fermer.Location = New System.Drawing.Point(265, 115)
        Me.Fermer.Name = "Fermer"
        Me.Fermer.Size = New System.Drawing.Size(75, 23)
        Me.Fermer.Text = "Fermer"
        '
        'VerifServDns
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Fermer
        Me.ClientSize = New System.Drawing.Size(350, 145)
        Me.Controls.Add(Me.Infos)
        Me.Controls.Add(Me.Fermer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "VerifServDns"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vérification des ports et du DNS dynamique"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Infos As System.Windows.Forms.Label
    Friend WithEvents Fermer As System.Windows.Forms.Button
End Class
