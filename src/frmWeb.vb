Public Class frmWeb
    ' frmInternetLinks sets cboURL's text to the link to open, fills its list with the other links
    ' and calls Show.
    Private Sub frmWeb_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Len(cboURL.Text) Then WebBrowser1.Navigate(cboURL.Text)
    End Sub

    Private Sub cboURL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboURL.SelectedIndexChanged
        If Len(cboURL.Text) Then WebBrowser1.Navigate(cboURL.Text)
    End Sub

    Private Sub cboURL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboURL.KeyDown
        ' A typed address is opened with Enter.
        If e.KeyCode = Keys.Enter And Len(cboURL.Text) > 0 Then WebBrowser1.Navigate(cboURL.Text)
    End Sub
End Class
