' Exports the party's decorations to a new Excel workbook through late-bound automation and leaves
' Excel open for the user. Column captions come from the current rsLanguage row; a header row is
' followed by one row per decoration record and a row with the total of the summed prices. The
' recordset is read from its current position to EOF, so it must be opened and positioned before
' the call and is left at EOF afterwards. Dates and times are formatted with m_strDateFormat and
' m_strTimeFormat.
Imports ADODB
Imports Microsoft.Office.Interop
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by other code of the form; this export only reads it forward.
    ''' </summary>
    Dim rsPartyDecorations As Recordset

    Private Sub ExcelWriteDecorations()
        Dim subTotal As Double = 0.0
        Dim exc As Object = CreateObject("Excel.Application")
        Dim wb As Object = exc.Workbooks.Add
        Dim ws As Object = wb.Worksheets(1)
        ' exc.Range addresses the active sheet, which is the new workbook's first sheet, so
        ' columns C to E are right-aligned there.
        Dim rng As Excel.Range = exc.Range("C:E")
        rng.HorizontalAlignment = Excel.Constants.xlRight

        ws.Range("A2").Value = strHeading
        rng = exc.Range("A1:A2")
        rng.Font.ColorIndex = 3

        ' The header goes on row 4, leaving rows 1 and 2 for the titles written to A1 and A2.
        intLine = 4
        ws.Range("A" & intLine).Value = rsLanguage.Fields("PrintHead1").Value
        ws.Range("B" & intLine).Value = rsLanguage.Fields("PrintHead2").Value
        ws.Range("C" & intLine).Value = rsLanguage.Fields("PrintHead3").Value
        ws.Range("D" & intLine).Value = rsLanguage.Fields("PrintHead4").Value
        ws.Range("E" & intLine).Value = rsLanguage.Fields("PrintSupplier").Value
        ws.Range("F" & intLine).Value = rsLanguage.Fields("PrintEmail").Value
        ws.Range("G" & intLine).Value = rsLanguage.Fields("PrintPhone").Value
        ws.Range("H" & intLine).Value = rsLanguage.Fields("PrintContact").Value
        ws.Range("I" & intLine).Value = rsLanguage.Fields("PrintSupDate").Value
        ws.Range("J" & intLine).Value = rsLanguage.Fields("PrintSupTime").Value
        ws.Range("K" & intLine).Value = rsLanguage.Fields("PrintHead5").Value

        rng = exc.Range("A" & intLine & ":K" & intLine)
        rng.Borders.Weight = Excel.XlBorderWeight.xlThin
        rng.Font.Bold = True
        rng.Interior.Color = 65535


        ' Incremented before each write, so the first record lands on row 6 and row 5 stays blank.
        intLine = 5

        Do While Not rsPartyDecorations.EOF

            intLine += 1
            ws.Range("A" & intLine).Value = rsPartyDecorations.Fields("DecorationName").Value & ""
            ws.Range("B" & intLine).Value = rsPartyDecorations.Fields("DecorationQuantity").Value
            ' Format returns text, so the price cells hold strings rather than numbers.
            ws.Range("C" & intLine).Value = Format(rsPartyDecorations.Fields("DecorationPrice").Value, "###,##0.00")
            ws.Range("D" & intLine).Value = Format(rsPartyDecorations.Fields("DecorationSumPrice").Value, "###,##0.00")
            ws.Range("E" & intLine).Value = rsPartyDecorations.Fields("DecorationSupplier").Value & ""
            ws.Range("F" & intLine).Value = rsPartyDecorations.Fields("DecorationSupplierMail").Value & ""
            ws.Range("G" & intLine).Value = rsPartyDecorations.Fields("DecorationSupplierPhone").Value & ""
            ws.Range("H" & intLine).Value = rsPartyDecorations.Fields("DecorationSupplierContact").Value & ""

            ' A value that is not a date leaves the cell empty.
            If IsDate(rsPartyDecorations.Fields("DecorationArrivalDate").Value) Then _
            ws.Range("I" & intLine).Value = Format(rsPartyDecorations.Fields("DecorationArrivalDate").Value, m_strDateFormat)

            If IsDate(rsPartyDecorations.Fields("DecorationArrivalTime").Value) Then _
            ws.Range("J" & intLine).Value = Format(rsPartyDecorations.Fields("DecorationArrivalTime").Value, m_strTimeFormat)

            ws.Range("K" & intLine).Value = rsPartyDecorations.Fields("DecorationNote").Value & ""
            ' The raw field value is summed, not the formatted text written to column D.
            subTotal += rsPartyDecorations.Fields("DecorationSumPrice").Value
            rsPartyDecorations.MoveNext()
        Loop

        ' With three records on rows 6 to 8, intLine is 8 here and the total goes on row 10.
        intLine += 2
        ws.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        ws.Range("D" & intLine).Value = Format(subTotal, "###,##0.00")

        rng = exc.Range("D" & intLine)
        rng.Font.Bold = True

        rng = ws.Range("A4", "K" & intLine)
        rng.EntireColumn.AutoFit()
        ws.Range("A1").Value = Me.GroupBox4.Text
        ' The references are released while the visible workbook stays open for the user.
        exc.Application.Visible = True
        exc = Nothing
        wb = Nothing
        ws = Nothing
    End Sub

End Class
