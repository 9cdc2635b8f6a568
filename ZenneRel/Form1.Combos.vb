' Routes combo box events to form routines: committing a SiteCombo choice refills BatimentCombo,
' committing a BatimentCombo choice calls ShowStabuInfos, and each MultLansatoCombo index change
' forwards to a parameterless routine.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub BatimentCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles BatimentCombo.SelectionChangeCommitted
        ShowStabuInfos()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on user commits, so refilling BatimentCombo from code
    ''' does not raise BatimentCombo's handler.
    ''' </summary>
    Private Sub SiteCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles SiteCombo.SelectionChangeCommitted
        FillBatimentCombo()
    End Sub

    ''' <summary>
    ''' SelectedIndexChanged also fires when code sets the index, so programmatic changes reach this
    ''' routine too.
    ''' </summary>
    Private Sub MultLansatoCombo_IndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MultLansatoCombo.SelectedIndexChanged
        MultLansatoCombo_SelectedIndexChanged()
    End Sub

End Class
