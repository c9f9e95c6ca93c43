Public Class frmPrintPreview
    ' Callers fill txtDocument and call Show; Print shows the text in a print preview, from which
    ' it is printed. The text is drawn line by line, wrapped to the page width, with paging.
    Private strLines() As String
    Private intLine As Integer

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The preview and the print each run the document from its first line.
        strLines = Split(Replace(txtDocument.Text, vbCrLf, vbLf), vbLf)
        intLine = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim sngY As Single = e.MarginBounds.Top
        Dim sngHeight As Single
        Do While intLine <= UBound(strLines)
            sngHeight = e.Graphics.MeasureString(strLines(intLine) & " ", txtDocument.Font, e.MarginBounds.Width).Height
            ' A line that does not fit goes to the next page, unless the page is still empty.
            If sngY + sngHeight > e.MarginBounds.Bottom And sngY > e.MarginBounds.Top Then
                e.HasMorePages = True
                Exit Sub
            End If
            e.Graphics.DrawString(strLines(intLine), txtDocument.Font, Brushes.Black, New RectangleF(e.MarginBounds.Left, sngY, e.MarginBounds.Width, sngHeight))
            sngY = sngY + sngHeight
            intLine = intLine + 1
        Loop
        e.HasMorePages = False
    End Sub
End Class
