Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports ZenneRel

''' <summary>
''' Starts ZenneRel's Form1 in the test folder, which stands for the program folder, from an
''' empty working folder (the C:\ folders of the Lansato 4, E.A.C and MultLansato sources are
''' names under it) and without the registry keys of ZenneRel and MultLansato.
''' </summary>
Public MustInherit Class ZenneRelStart
    Implements IDisposable

    Protected ReadOnly Here As String = Application.StartupPath
    Protected ReadOnly Recs As String = Path.Combine(Application.StartupPath, "Enregistrements")
    Protected ReadOnly Pics As String = Path.Combine(Application.StartupPath, "Photos")
    Protected ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "zennerel-tests")
    Protected Zr As Form1

    Protected Sub New()
        Environment.CurrentDirectory = Path.GetTempPath()
        ' rm: Mono's Directory.Delete stumbles on the names with backslashes of the C:\ folders.
        For Each folder In {Recs, Pics, Work}
            Process.Start("rm", "-rf """ & folder & """").WaitForExit()
            Directory.CreateDirectory(folder)
        Next
        Environment.CurrentDirectory = Work
        Registry.CurrentUser.DeleteSubKeyTree("Software\BeldaDor", False)
    End Sub

    Protected Function Start() As Form1
        Zr = New Form1
        Zr.Show()
        WaitFor(Function() False, 0.3)
        Return Zr
    End Function

    ''' <summary>A recording of the stand-in control: one frame a line.</summary>
    Protected Sub Recording(ByVal name As String, Optional ByVal frames As Integer = 20)
        File.WriteAllLines(Path.Combine(Recs, name & ".eac"), Enumerable.Range(1, frames).Select(Function(i) name & " " & i))
    End Sub

    Protected Sub Photo(ByVal name As String)
        Using b As New Bitmap(64, 48)
            b.Save(Path.Combine(Pics, name), Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    ''' <summary>Lansato 4 with identifier demo: its oldstate.my and .in4 (one site, two stabus).</summary>
    Protected Sub Lansato4()
        Dim conf As String = "[CLIENT]" & vbLf & "SitesActifs=1" & vbLf & "[SITE1]" & vbLf & "NomSite=Maison" & vbLf & "StabusActives=2" & vbLf &
            "[SITE1-STABU1]" & vbLf & "NomStabu=Portail" & vbLf & "IpLocale=stabu.example" & vbLf & "Port=5010" & vbLf &
            "[SITE1-STABU2]" & vbLf & "NomStabu=Garage" & vbLf
        ' The Win32 stand-in reads C:\Eltavik\Lansato 4\... as C:/Eltavik/Lansato 4/... under the
        ' working folder; ConfR reads the program folder's Confs.
        Directory.CreateDirectory("C:/Eltavik/Lansato 4/Confs")
        File.WriteAllText("C:/Eltavik/Lansato 4/oldstate.my", "[FORMS]" & vbLf & "Identifiant=demo" & vbLf & "Site=0" & vbLf & "Stabu=0" & vbLf & "Distant=False" & vbLf)
        File.WriteAllText("C:/Eltavik/Lansato 4/Confs/demo.in4", conf)
        Directory.CreateDirectory(Path.Combine(Here, "Confs"))
        File.WriteAllText(Path.Combine(Here, "Confs", "demo.in4"), conf)
    End Sub

    ''' <summary>One MultLansato configuration, Entrepôt, at stabu.example (web port 80).</summary>
    Protected Sub MultLansato(Optional ByVal subkey As Integer = 0)
        Dim key As String = "HKEY_CURRENT_USER\Software\BeldaDor\Multinnova\" & subkey
        Registry.SetValue(key, "NomInstall", "Entrepôt")
        Registry.SetValue(key, "Adresse", "stabu.example")
        Registry.SetValue(key, "VideoPort", "5010")
        Registry.SetValue("HKEY_CURRENT_USER\Software\BeldaDor\Multinnova", "CurrentConf", "0")
    End Sub

    ''' <summary>Picks item in a combo as a user does (SelectionChangeCommitted).</summary>
    Protected Shared Sub Pick(ByVal combo As ComboBox, ByVal item As String)
        combo.SelectedItem = item
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(combo, {EventArgs.Empty})
    End Sub

    Protected Shared Function Items(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of String).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Zr IsNot Nothing Then Zr.Dispose()
        Registry.CurrentUser.DeleteSubKeyTree("Software\BeldaDor", False)
    End Sub
End Class
