''' <summary>
''' Downloads a user's configuration files from a web service into the application's Confs folder. A
''' click on Telech normalizes the login and password, builds a token from them and asynchronously
''' asks list.php for a semicolon-separated file list. The completion handler stores that list in
''' Confs and starts BackgroundDL, which downloads each .in4 entry on a worker thread and counts
''' failures in Echecs. When the worker ends, either Controleur's combos are reloaded and the form
''' closes, or an error box appears. Controleur's file watcher stays off while this form is open.
''' </summary>
Public Class conffromnet
    ''' <summary>
    ''' Server reply. It is set before BackgroundDL starts and is split again by the worker and by
    ''' the completion handler, so it must not change during a download.
    ''' </summary>
    Public Confs As String
    ' Read by BackgroundDL, whose thread may not touch the text boxes.
    Public LoginPass As String
    ''' <summary>
    ''' Counts files whose download or write threw. It is reset on each click, and only a zero count
    ''' leads to the success path.
    ''' </summary>
    Public Echecs As Integer
    Public WithEvents client As New Net.WebClient
    Private Sub Quitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quitter.Click
        Controleur.FileSystemWatch.EnableRaisingEvents = True
        Me.Close()
        ' In virtualized mode, leaving with no .in4 file in Confs ends the whole application
        ' through CloseWelvifen.
        If Controleur.virtualized And IO.Directory.GetFiles(Application.StartupPath & "\Confs", "*.in4").Length = 0 Then
            Controleur.CloseWelvifen()
        End If
    End Sub
    Public Sub Telech_Click() Handles Telech.Click
        If login.Text = "" Or pass.Text = "" Then
            MsgBox("Vous devez entrer vos login et mot de passe." & vbCrLf & "Ils vous ont étés fournis à la mise en service" & vbCrLf & "de votre installation")
            Exit Sub
        End If
        Confs = ""
        ' The text boxes themselves are lowercased and stripped of spaces, so the user sees the
        ' values that are sent; for example "Ab Cd" becomes "abcd".
        login.Text = login.Text.ToLower
        pass.Text = pass.Text.ToLower
        login.Text = Replace(login.Text, " ", Nothing)
        pass.Text = Replace(pass.Text, " ", Nothing)

        ' Both parts are percent-escaped so that they can sit in the query string here and in the
        ' download path the worker builds from the same token.
        LoginPass = Uri.EscapeDataString(login.Text) & "-" & Uri.EscapeDataString(pass.Text)
        Echecs = 0

        DlProgress.Visible = True
        Try
            ' The call returns at once, and its result arrives in CLient_DLString. The catch
            ' covers only failures to start the request.
            client.DownloadStringAsync(New Uri("http://confs.example/list.php?loginpass=" & LoginPass))
        Catch ex As Exception
            ErrorBox()
            DlProgress.Visible = False
        End Try
    End Sub

    Private Sub conffromnet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stopped so that files written into Confs raise no watcher events. Quitter and the
        ' success path turn it back on.
        Controleur.FileSystemWatch.EnableRaisingEvents = False
        DlProgress.Visible = False
        DlProgress.Value = 0
        DlProgress.Visible = False
        ' The form is placed relative to Controleur, 100 pixels lower when SmBgState is true.
        If Controleur.SmBgState = True Then
            Me.Location = New Point(Controleur.Location.X + 16, Controleur.Location.Y + 182)
        Else
            Me.Location = New Point(Controleur.Location.X + 16, Controleur.Location.Y + 82)
        End If
        login.Select()
    End Sub

    Private Sub hiddenpass_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hiddenpass.CheckedChanged
        If hiddenpass.Checked Then
            pass.PasswordChar = "*"
        Else
            pass.PasswordChar = Nothing
        End If
    End Sub
    Public Sub CLient_DLString(ByVal sender As Object, ByVal e As System.Net.DownloadStringCompletedEventArgs) Handles client.DownloadStringCompleted
        If e.Error IsNot Nothing Then
            ErrorBox()
            DlProgress.Visible = False
            Exit Sub
        End If
        Confs = e.Result
        Dim Fichiers As Array = Confs.Split(";")
        ' For a reply of "a.in4;b.in4", Maximum is 3 and the bar starts at 1.
        DlProgress.Maximum = Fichiers.Length + 1
        DlProgress.Value = 1

        ' An empty reply is taken as rejected credentials, and no worker is started.
        If Confs = "" Then
            MsgBox("Il semble que vos Informations soient érronées")
            DlProgress.Visible = False
        Else
            BackgroundDL.RunWorkerAsync()
        End If
    End Sub
    Private Sub BackgroundDL_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundDL.DoWork
        Dim Fichier As Array = Confs.Split(";")
        Dim Progress As Integer = 0
        For Each line As String In Fichier
            ' Entries without ".in4" are skipped and do not advance the progress count.
            If line.Contains(".in4") Then
                Dim Chemin As String = ConfPath(line)
                ' ConfPath returns Nothing for names resolving outside Confs. Such entries are not
                ' downloaded and not counted in Echecs, but they still advance progress.
                If Chemin IsNot Nothing Then
                    Try
                        ' The file in place is replaced only once its new copy has come.
                        Dim Donnees As Byte() = client.DownloadData("http://confs.example/" & LoginPass & "/welvifen/" & line)
                        ' Deletion is retried every 250 ms until the old file is gone.
                        While IO.File.Exists(Chemin)
                            IO.File.Delete(Chemin)
                            Threading.Thread.Sleep(250)
                        End While
                        IO.File.WriteAllBytes(Chemin, Donnees)
                    Catch ex As Exception
                        Echecs += 1
                    End Try
                End If
                Progress += 1
                ' ReportProgress raises ProgressSet on the UI thread.
                BackgroundDL.ReportProgress(Progress + 2)
            End If
        Next
    End Sub
    Private Function ConfPath(ByVal name As String) As String
        ' Any exception from GetFullPath, such as invalid path characters, falls through to
        ' Nothing.
        Try
            Dim baseDir As String = IO.Path.GetFullPath(Application.StartupPath & "\Confs\")
            Dim full As String = IO.Path.GetFullPath(baseDir & name)
            ' The length test rejects a name that resolves to the folder itself. The prefix test
            ' rejects names like "..\x.in4", which resolve one level above Confs.
            If full.Length > baseDir.Length AndAlso full.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
                Return full
            End If
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
    Private Sub ProgressSet(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundDL.ProgressChanged
        ' Values past Maximum are ignored, because ProgressBar throws when Value is set out of
        ' range.
        If e.ProgressPercentage <= DlProgress.Maximum Then
            DlProgress.Value = e.ProgressPercentage
        End If
    End Sub
    Private Sub BackgroundDL_Done(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundDL.RunWorkerCompleted
        Dim Fichier As Array = Confs.Split(";")
        ' Success needs zero failures and the first listed file on disk. Its name is the entry
        ' with its last four characters removed, so "site.in4" gives "site", and ".in4" is then
        ' added back.
        If Echecs = 0 And IO.File.Exists(Application.StartupPath & "\Confs\" & Fichier(0).ToString.Remove(Fichier(0).ToString.Length - 4, 4) & ".in4") Then
            ' Mono clears the selection for a name not (yet) in the list, where .NET leaves it as it is.
            If Controleur.Identifiant_Combo.Items.Contains(Fichier(0).ToString.Remove(Fichier(0).ToString.Length - 4, 4)) Then Controleur.Identifiant_Combo.SelectedItem = Fichier(0).ToString.Remove(Fichier(0).ToString.Length - 4, 4)
            MsgBox("Téléchargement réussi! " & vbCrLf & DlProgress.Maximum - 2 & " identifiant(s) téléchargé(s)...", MsgBoxStyle.Information)
            pass.Text = ""
            login.Text = ""
            DlProgress.Visible = False
            ' The dependent combos are emptied before PopulateIdentifiant reloads the list and the
            ' first identifier is selected.
            Controleur.Stabu_Combo.Items.Clear()
            Controleur.Site_Combo.Items.Clear()
            Controleur.PopulateIdentifiant()
            If Controleur.Identifiant_Combo.Items.Count > 0 Then
                Controleur.Identifiant_Combo.SelectedIndex = 0
            End If
            Controleur.FileSystemWatch.EnableRaisingEvents = True
            Me.Close()
        Else
            ErrorBox()
            DlProgress.Visible = False
        End If
    End Sub
    Public Sub ErrorBox()
        MsgBox("Une erreur s'est produite... " & vbCrLf & "Verifiez vos login, mot de passe et accès internet.", MsgBoxStyle.Information)
        ' The form closes here only when Telech is hidden; otherwise the user can retry.
        If Telech.Visible = False Then
            Me.Close()
        End If
    End Sub
    Sub conffromnet_FormClosing() Handles Me.FormClosing
        ' Quitter is made visible again whenever the form closes.
        Me.Quitter.Visible = True
    End Sub
End Class
