' Exports the party's security bookings to a new, visible Word document in landscape print view. A
' bordered table of localized column titles from rsLanguage goes into the page header. A
' borderless table in the main body then gets one row per rsPartySecurity record, plus two extra
' rows; the last one holds the cost total. The Word objects and the row counter are shared form
' fields that carry state between these steps.
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    Private Sub WriteSecurity()
        Dim curTotal As Double
        Dim wd As Microsoft.Office.Interop.Word.Document

        curTotal = 0
        ' Word is started before On Error Resume Next, so a failure to create it still raises an
        ' error to the caller. After that line, any failing statement is skipped and the next one
        ' runs.
        m_wdApp = CreateObject("word.application")
        On Error Resume Next
        With m_wdApp
            wd = .Documents.Add()

            .Application.Visible = True
            .ActiveWindow.ActivePane.View.Type = Microsoft.Office.Interop.Word.WdViewType.wdPrintView
            .ActiveDocument.PageSetup.Orientation = Microsoft.Office.Interop.Word.WdOrientation.wdOrientLandscape
            ' Because the header view is active, the title lines and the header table are typed
            ' into the page header, so they repeat on every page.
            .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekCurrentPageHeader

            .Selection.TypeText(Text:=GroupBox4.Text)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=strHeading)
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()

            'Insert Header
            Range = wd.Paragraphs.Add.Range
            ' The table is added at the current selection, which is still in the header, not at
            ' the new paragraph's range.
            oTable1 = Range.Tables.Add(.Selection.Range, 1, 5)

            oTable1.Borders.OutsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle
            oTable1.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle
            oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintSupplier").Value
            oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintHead4").Value
            oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintFromTo").Value
            oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintFromToTime").Value
            oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintHead5").Value

            ' Switching back to the main document makes the data table land in the body rather
            ' than the header.
            .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekMainDocument

            'Fill Table
            rsPartySecurity.MoveLast()
            rsPartySecurity.MoveFirst()
            Range = wd.Paragraphs.Add.Range
            ' The two extra rows are one blank separator and one total row. For example, 3 records
            ' give a 5-row table, with the total in row 5.
            oTable2 = Range.Tables.Add(.Selection.Range, rsPartySecurity.RecordCount + 2, 5)

            oTable2.Borders.OutsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleNone
            oTable2.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleNone

            intLine = 0

            While rsPartySecurity.EOF = False
                intLine = intLine + 1
                oTable2.Cell(intLine, 1).Range.Text = rsPartySecurity.Fields("SecurityCompany").Value
                oTable2.Cell(intLine, 2).Range.Text = Format(rsPartySecurity.Fields("SecurityCost").Value, "###,##0.00")
                ' Both ends of the range must be valid dates; otherwise the cell stays empty.
                If IsDate(rsPartySecurity.Fields("SecurityFromDate").Value) = True And IsDate(rsPartySecurity.Fields("SecurityToDate").Value) = True Then
                    oTable2.Cell(intLine, 3).Range.Text = Format(rsPartySecurity.Fields("SecurityFromDate").Value, m_strDateFormat) & " - " & Format(rsPartySecurity.Fields("SecurityToDate").Value, m_strDateFormat)
                End If
                If IsDate(rsPartySecurity.Fields("SecurityFromTime").Value) = True And IsDate(rsPartySecurity.Fields("SecurityToTime").Value) = True Then
                    oTable2.Cell(intLine, 4).Range.Text = Format(rsPartySecurity.Fields("SecurityFromTime").Value, m_strTimeFormat) & " - " & Format(rsPartySecurity.Fields("SecurityToTime").Value, m_strTimeFormat)
                End If
                ' Appending "" turns a Null note into an empty string before it is assigned.
                oTable2.Cell(intLine, 5).Range.Text = rsPartySecurity.Fields("SecurityNote").Value & ""
                curTotal = curTotal + rsPartySecurity.Fields("SecurityCost").Value

                rsPartySecurity.MoveNext()
            End While
        End With

        ' After the loop, intLine equals RecordCount, so adding 2 reaches the last row and leaves
        ' one blank row above the total.
        intLine = intLine + 2
        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        oTable2.Cell(intLine, 2).Range.Text = Format(curTotal, "###,##0.00")

        ' Only the reference is released; Word stays open with the document visible for the user.
        m_wdApp = Nothing
    End Sub
End Class
