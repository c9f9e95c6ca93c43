' Builds an Excel sheet listing the party's attire items. It starts a new workbook through
' late-bound COM, writes localized column headings from rsLanguage on row 4, then one row per
' rsPartyAttire record from row 6 onward, and a cost total below them. It relies on form state set
' by the caller: strHeading, an open rsLanguage, mRecipe's date and time formats, and an open
' rsPartyAttire. The attire recordset is read from its current position to EOF and is left at EOF.
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Attire recordset read forward-only by ExcelWriteAttire; callers must reopen or reposition it
    ''' before exporting again.
    ''' </summary>
    Dim rsPartyAttire As ADODB.Recordset
    Private Sub ExcelWriteAttire()
        Dim sngAttireTotal As Double = 0
        Dim ExcelApp, ExcelWkBk, xlWkSht
        Dim Range As Excel.Range

        ExcelApp = CreateObject("Excel.Application")
        ExcelWkBk = ExcelApp.Workbooks.Add
        xlWkSht = ExcelWkBk.Worksheets(1)
        ' ExcelApp.Range addresses the active sheet, which here is the workbook's first sheet.
        Range = ExcelApp.Range("F:F")
        Range.HorizontalAlignment = Excel.Constants.xlRight
        xlWkSht.Range("A2").Value = strHeading
        Range = ExcelApp.Range("A1:A2")
        Range.Font.ColorIndex = 3
        intLine = 4
        xlWkSht.Range("A" & intLine).Value = rsLanguage.Fields("PrintHead1").Value
        xlWkSht.Range("B" & intLine).Value = rsLanguage.Fields("PrintSupplier").Value
        xlWkSht.Range("C" & intLine).Value = rsLanguage.Fields("PrintEmail").Value
        xlWkSht.Range("D" & intLine).Value = rsLanguage.Fields("PrintPhone").Value
        xlWkSht.Range("E" & intLine).Value = rsLanguage.Fields("PrintContact").Value
        xlWkSht.Range("F" & intLine).Value = rsLanguage.Fields("PrintHead4").Value
        xlWkSht.Range("G" & intLine).Value = rsLanguage.Fields("PrintSupDate").Value
        xlWkSht.Range("H" & intLine).Value = rsLanguage.Fields("PrintSupTime").Value
        xlWkSht.Range("I" & intLine).Value = rsLanguage.Fields("PrintHead5").Value
        Range = ExcelApp.Range("A" & intLine & ":I" & intLine)
        Range.Borders.Weight = Excel.XlBorderWeight.xlThin
        Range.Font.Bold = True
        Range.Interior.Color = 65535
        ' intLine is raised before each write, so data starts at row 6 and row 5 stays blank.
        intLine = 5
        Do While Not rsPartyAttire.EOF
            intLine += 1
            xlWkSht.Range("A" & intLine).Value = rsPartyAttire.Fields("ClotheName").Value & ""
            xlWkSht.Range("B" & intLine).Value = rsPartyAttire.Fields("ClotheSupplier").Value & ""
            xlWkSht.Range("C" & intLine).Value = rsPartyAttire.Fields("ClotheSupplierMail").Value & ""
            xlWkSht.Range("D" & intLine).Value = rsPartyAttire.Fields("ClotheSupplierPhone").Value & ""
            xlWkSht.Range("E" & intLine).Value = rsPartyAttire.Fields("ClotheSupplierContact").Value & ""
            ' Costs are written as formatted text, so 1234.5 becomes "1,234.50".
            xlWkSht.Range("F" & intLine).Value = Format(rsPartyAttire.Fields("ClotheCost").Value, "###,##0.00")
            ' The arrival date and time cells are left empty when the field is not a date.
            If IsDate(rsPartyAttire.Fields("ClotheArrivalDate").Value) Then
                xlWkSht.Range("G" & intLine).Value = Format(rsPartyAttire.Fields("ClotheArrivalDate").Value, mRecipe.m_strDateFormat)
            End If
            If IsDate(rsPartyAttire.Fields("ClotheArrivalTime").Value) Then
                xlWkSht.Range("H" & intLine).Value = Format(rsPartyAttire.Fields("ClotheArrivalTime").Value, mRecipe.m_strTimeFormat)
            End If
            xlWkSht.Range("I" & intLine).Value = rsPartyAttire.Fields("ClotheNote").Value
            ' The total adds the raw field value, not the formatted text.
            sngAttireTotal += rsPartyAttire.Fields("ClotheCost").Value
            rsPartyAttire.MoveNext()
        Loop
        ' This leaves one blank row before the total, so three records on rows 6 to 8 put the
        ' total on row 10.
        intLine = intLine + 2
        xlWkSht.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        xlWkSht.Range("F" & intLine).Value = Format(sngAttireTotal, "###,##0.00")
        Range = ExcelApp.Range("F" & intLine)
        Range.Font.Bold = True

        ' AutoFit spans from the heading row to the total row so all the columns fit their
        ' contents.
        Range = xlWkSht.Range("A4", "I" & intLine)
        Range.EntireColumn.AutoFit()
        xlWkSht.Range("A1").Value = GroupBox4.Text

        ' Excel is shown and left open for the user, and only this code's references are dropped.
        ExcelApp.Application.Visible = True
        ExcelApp = Nothing
        ExcelWkBk = Nothing
        xlWkSht = Nothing
    End Sub
End Class
