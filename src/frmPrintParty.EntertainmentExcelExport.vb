' Exports the party's entertainment bookings to a new, visible Excel workbook through late-bound
' COM automation. Localized captions from rsLanguage form a bold, yellow, bordered header on row
' 4. Each record of rsPartyEntertainment then fills one row, and its cost is summed into a total
' written two rows below the last record. The loop reads forward from the recordset's current
' position to EOF and leaves it there, so earlier rows are skipped.
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entertainment rows read by ExcelWriteEntertainment, which advances this recordset to EOF.
    ''' </summary>
    Dim rsPartyEntertainment As ADODB.Recordset

    Private Sub ExcelWriteEntertainment()
        Dim dblCost As Double = 0
        Dim objExcel As Object
        Dim objWorkbook As Object
        Dim objWorksheet As Object
        Dim rg As Excel.Range
        objExcel = CreateObject("Excel.Application")
        objWorkbook = objExcel.Workbooks.Add
        objWorksheet = objWorkbook.Worksheets(1)
        rg = objExcel.Range("I:I")
        rg.HorizontalAlignment = Excel.Constants.xlLeft
        objWorksheet.Range("A2").Value = strHeading
        rg = objExcel.Range("A1:A2")
        rg.Font.ColorIndex = 3 'red
        intLine = 4
        objWorksheet.Range("A" & intLine).Value = rsLanguage("PrintArtist").Value
        objWorksheet.Range("B" & intLine).Value = rsLanguage("PrintSupDate").Value
        objWorksheet.Range("C" & intLine).Value = rsLanguage("PrintSupTime").Value
        objWorksheet.Range("D" & intLine).Value = rsLanguage("PrintDuration").Value
        objWorksheet.Range("E" & intLine).Value = rsLanguage("PrintSupplier").Value
        objWorksheet.Range("F" & intLine).Value = rsLanguage("PrintEmail").Value
        objWorksheet.Range("G" & intLine).Value = rsLanguage("PrintPhone").Value
        objWorksheet.Range("H" & intLine).Value = rsLanguage("PrintContact").Value
        objWorksheet.Range("I" & intLine).Value = rsLanguage("PrintHead4").Value
        objWorksheet.Range("J" & intLine).Value = rsLanguage("PrintHead5").Value
        rg = objExcel.Range("A" & intLine & ":J" & intLine)
        rg.Borders.Weight = Excel.XlBorderWeight.xlThin
        rg.Font.Bold = True
        rg.Interior.Color = &HFFFF
        ' The counter is incremented before each write, so data starts on row 6 and row 5 stays
        ' blank; two records fill rows 6 and 7, and the total lands on row 9.
        intLine = 5
        Do Until rsPartyEntertainment.EOF
            intLine = intLine + 1
            objWorksheet.Range("A" & intLine).Value = rsPartyEntertainment("EntertainmentPerformer").Value & ""
            If (IsDate(rsPartyEntertainment("EntertainmentDate").Value)) Then
                objWorksheet.Range("B" & intLine).Value = Format(rsPartyEntertainment("EntertainmentDate").Value, m_strDateFormat)
            End If
            If (IsDate(rsPartyEntertainment("EntertainmentFrom").Value)) Then
                objWorksheet.Range("C" & intLine).Value = Format(rsPartyEntertainment("EntertainmentFrom").Value, m_strTimeFormat)
            End If
            objWorksheet.Range("D" & intLine).Value = rsPartyEntertainment("EntertainmentDuration").Value
            objWorksheet.Range("E" & intLine).Value = rsPartyEntertainment("EntertainmentOffice").Value & ""
            objWorksheet.Range("F" & intLine).Value = rsPartyEntertainment("EntertainmentOfficeMail").Value & ""
            objWorksheet.Range("G" & intLine).Value = rsPartyEntertainment("EntertainmentOfficePhone").Value & ""
            objWorksheet.Range("H" & intLine).Value = rsPartyEntertainment("EntertainmentOfficeContact").Value & ""
            ' Format turns 1234.5 into the text "1,234.50", so the raw value is summed separately
            ' below.
            objWorksheet.Range("I" & intLine).Value = Format(rsPartyEntertainment("EntertainmentCost").Value, "###,##0.00")
            objWorksheet.Range("J" & intLine).Value = rsPartyEntertainment("EntertainmentNote").Value & ""
            dblCost = dblCost + rsPartyEntertainment("EntertainmentCost").Value
            rsPartyEntertainment.MoveNext()
        Loop
        intLine = intLine + 2
        objWorksheet.Range("A" & intLine).Value = rsLanguage("PrintHeadSum").Value
        objWorksheet.Range("I" & intLine).Value = Format(dblCost, "###,##0.00")
        rg = objExcel.Range("I" & intLine)
        rg.Font.Bold = True
        ' Column widths are fitted to everything from the header row through the total row.
        rg = objWorksheet.Range("A4", "J" & intLine)
        rg.EntireColumn.AutoFit()
        ' A1 takes the group box caption and was already coloured red with A2.
        objWorksheet.Range("A1").Value = GroupBox4.Text
        objExcel.Application.Visible = True
        ' Only the local references are cleared; the visible Excel window stays open for the user.
        objExcel = Nothing
        objWorkbook = Nothing
        objWorksheet = Nothing

    End Sub
End Class
