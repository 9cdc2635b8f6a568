Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Threading
Imports System.Net
Imports ICSharpCode.SharpZipLib
Imports System.Runtime.InteropServices
Imports System.Security.Permissions

Public Class Form1

    Private Declare Function GetSystemDirectory Lib "kernel32" Alias _
    "GetSystemDirectoryA" (ByVal lpBuffer As String, _
    ByVal nSize As Long) As Long

    ''' <summary>
    ''' Compares the version of the Welvifen.exe in the updater's own folder with the version string
    ''' served by the update site, and disables install when no string was received.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        verinst.Text = FileVersionInfo.GetVersionInfo(Application.StartupPath & "\Welvifen.exe").FileVersion
        Dim monitor As New WebClient
        Try
            ' A WebException is swallowed and leaves verdispo empty, which the test below reports
            ' as no connection.
            verdispo.Text = monitor.DownloadString("http://support.updates.example/upd/welvifen")
        Catch ex As WebException
        End Try


        If (verdispo.Text <> "") Then
            ' Version compares part by part, so "1.10" ranks above "1.9"; the text must hold two
            ' to four numeric parts, or the constructor throws.
            If New Version(verdispo.Text) > New Version(verinst.Text) Then
                Status.Text = "Vous pouvez installer la mise à jour..."

            ElseIf New Version(verdispo.Text) = New Version(verinst.Text) Then
                Status.Text = "Welvifen est à jour!"

            ElseIf New Version(verdispo.Text) < New Version(verinst.Text) Then
                Status.Text = "Votre version est supérieure... Veinard!"
            End If
        Else
            Status.Text = "Problème critique / Pas d'internet..."
            install.Enabled = False
        End If


    End Sub

    Private Sub install_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles install.Click

        ' Process names carry no ".exe", and the match is case-sensitive.
        If IsRunning("Welvifen") = True Then

            MsgBox("Vous devez d'abord fermer Welvifen")

        Else
            Quit.Enabled = False
            install.Enabled = False
            ' Removes a leftover archive; File.Delete raises no error when the file is absent.
            IO.File.Delete(Application.StartupPath & "\" & "update.zip")

            Dim url As New System.Uri("http://support.updates.example/upd/welvifen/update.zip")
            ' Returns at once; the finished download lands in ProgressFinished, which drives the
            ' remaining steps.
            DownloadClient.DownloadFileAsync(url, Application.StartupPath & "\" & "update.zip")
        End If

    End Sub

    ''' <summary>
    ''' Its completion handler chains both downloads. Etape is the stage: 1 for update.zip,
    ''' extracted into the application folder, and 2 for activex.zip, extracted into the system
    ''' directory.
    ''' </summary>
    Public WithEvents DownloadClient As New WebClient
    Public Etape As Integer = 1

    Private Sub ProgressChanged(ByVal sender As System.Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles DownloadClient.DownloadProgressChanged



        If Etape = 1 Then

            ' Each stage fills half the bar: stage 1 maps 0-100% to 0-50 and stage 2 to 50-100, so
            ' 40% in stage 2 shows 70.
            Progress.Value = (e.ProgressPercentage / 2)

            Status.Text = "Téléchargement... " & (e.ProgressPercentage / 2) & "%"
        ElseIf Etape = 2 Then

            Progress.Value = (e.ProgressPercentage / 2) + 50

            Status.Text = "Téléchargement... " & ((e.ProgressPercentage / 2) + 50) & "%"

        End If

    End Sub


    Private Sub ProgressFinished(ByVal sender As System.Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles DownloadClient.DownloadFileCompleted

        ' A failure in either stage resets to stage 1 and re-enables both buttons, so the whole
        ' update can be retried.
        If e.Error IsNot Nothing Then
            Status.Text = "Problème critique / Pas d'internet..."
            Quit.Enabled = True
            install.Enabled = True
            Etape = 1
            Exit Sub
        End If
        If Etape = 1 Then

            Status.Text = "Téléchargement Lansato 4 terminé"

            '=Dézipage

            Dim fasterZip As New Zip.FastZip
            fasterZip.ExtractZip(Application.StartupPath & "\" & "\update.zip", Application.StartupPath, "")

            IO.File.Delete(Application.StartupPath & "\" & "update.zip")

            Quit.Enabled = False
            install.Enabled = False
            IO.File.Delete(Application.StartupPath & "\" & "activex.zip")

            Dim url As New System.Uri("http://support.updates.example/upd/welvifen/activex.zip")
            DownloadClient.DownloadFileAsync(url, Application.StartupPath & "\" & "activex.zip")
            ' Set after the second download starts; WebClient raises its events through the UI
            ' message loop, so none can run before this handler returns.
            Etape = 2


        ElseIf Etape = 2 Then

            Status.Text = "Téléchargement ActiveX terminé"

            '=Dézipage

            Dim fasterZip As New Zip.FastZip
            fasterZip.ExtractZip(Application.StartupPath & "\" & "\activex.zip", Environment.SystemDirectory, "")

            IO.File.Delete(Application.StartupPath & "\" & "activex.zip")

            ' Deletes the settings file, so values saved by Welvifen are not carried over.
            IO.File.Delete(Application.StartupPath & "\" & "oldstate.my")


            Status.Text = "Mise à jour terminée"
            verinst.Text = FileVersionInfo.GetVersionInfo(Application.StartupPath & "\Welvifen.exe").FileVersion

            Quit.Enabled = True
            Etape = 1


        End If

    End Sub

    Private Sub Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quit.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Scans every running process and returns a Boolean typed as Object, which the caller's "=
    ''' True" test still compares correctly.
    ''' </summary>
    Public Function IsRunning(ByVal ProcessName As String)

        Dim Runn As Boolean = False
        For Each Name As Process In Process.GetProcesses
            If Name.ProcessName = ProcessName Then
                Runn = True
            End If
        Next

        Return Runn

    End Function


End Class
