Imports System.IO
Imports Xunit

''' <summary>The rules the local jobs rest on: hour ranges, name filters, photo numbering.</summary>
Public Class RuleTests
    Inherits ZenneRelStart

    <Fact>
    Public Sub HourRange_EndHoursFollowTheStartAndTheListKeepsStartUpToBeforeEnd()
        ' The four recordings straddle the 21h and 23h boundaries by one second, so each bound's
        ' inclusion or exclusion shows in the list counts below.
        For Each h In {"20h59m59s", "21h00m00s", "22h59m59s", "23h00m00s"}
            Recording("15.12.2025 - Manuel - Camera 1 - " & h)
        Next
        Dim f = Start()
        f.Advanced.Checked = True
        f.LocalCalendar.SetDate(New Date(2025, 12, 15))
        Pick(f.LocalHeureDebut, "21h")
        Assert.Equal({"22h", "23h", "00h"}, f.LocalHeureFin.Items.Cast(Of String))
        ' With the first end hour, 22h, only 21h00m00s lies in [21h, 22h); 20h59m59s falls before
        ' the start.
        Assert.Equal({"15.12.2025 - Manuel - Camera 1 - 21h00m00s"}, Items(f.LocalFileList))
        Pick(f.LocalHeureFin, "23h")
        ' End 23h adds 22h59m59s but not 23h00m00s, since the end hour is excluded.
        Assert.Equal(2, f.LocalFileList.Items.Count)
        ' "00h" ends the day.
        Pick(f.LocalHeureFin, "00h")
        Assert.Equal(3, f.LocalFileList.Items.Count)
        Pick(f.LocalHeureDebut, "23h")
        ' Start 23h leaves 00h as the only end hour after it.
        Assert.Equal({"00h"}, f.LocalHeureFin.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub NameFilters_DayTypeCameraAndTextOnTheNamesOfTheDownloads()
        Dim names() As String = {"14.12.2025 - Manuel - Camera 1 - 10h00m00s", "15.12.2025 - Programmé - Camera 2 - 10h00m00s",
                                 "15.12.2025 - Manuel - Camera 2 - 11h00m00s", "16.12.2025 - Détecteurs ext. - Camera 3 - 10h00m00s"}
        For Each name In names
            Recording(name)
        Next
        Dim f = Start()
        ' Folded, only the text filters.
        f.LocalSearch.Text = "camera 2"
        ' The search matches "Camera 2" despite the case, and lists the 11h recording before the
        ' 10h one.
        Assert.Equal({names(2), names(1)}, Items(f.LocalFileList))
        f.LocalSearch.Text = ""
        f.Advanced.Checked = True
        f.LocalCalendar.SetSelectionRange(New Date(2025, 12, 15), New Date(2025, 12, 16))
        ' The 15–16 range drops the 14.12 recording, leaving 3.
        Assert.Equal(3, f.LocalFileList.Items.Count)
        Pick(f.LocalType, "Manuels")
        ' The 14.12 Manuel recording stays out, since the day range still applies.
        Assert.Equal({names(2)}, Items(f.LocalFileList))
        ' Resetting the type to "Tous" lets the camera filter act alone.
        Pick(f.LocalType, "Tous")
        Pick(f.LocalCamNr, "Camera 3")
        Assert.Equal({names(3)}, Items(f.LocalFileList))
    End Sub
End Class
