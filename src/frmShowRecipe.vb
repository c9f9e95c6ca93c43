''' <summary>
''' Sets Grid1 to single, full-row selection whenever the form activates, then names each row the
''' user selects by its first-column text in a message box.
''' </summary>
Public Class frmShowRecipe

    Private Sub frmShowRecipe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Grid1.GridLines = True
        Grid1.FullRowSelect = True
        Grid1.HideSelection = False
        Grid1.MultiSelect = False
    End Sub

    Private Sub Grid1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.SelectedIndexChanged
        ' Clearing a selection also raises this event with nothing selected, so leaving here keeps
        ' Item(0) from failing.
        If Grid1.SelectedIndices.Count = 0 Then
            Exit Sub
        End If
        Dim currentitem As System.Windows.Forms.ListViewItem
        currentitem = Grid1.SelectedItems.Item(0)
        MessageBox.Show(currentitem.Text + " has been selected.")
    End Sub
End Class
