' Builds an Excel workbook of the party's gifts and shows it to the user without saving it. Row 1
' gets the text of GroupBox4 and row 2 gets strHeading, both in red. Row 4 holds column captions
' taken from rsLanguage. Each gift record then fills one row from row 5, and a total of the prices
' follows below the list.
Imports ADODB
Imports Microsoft.Office.Interop

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gift rows are read forward from the recordset's current position, so it must be open before
    ''' ExcelWriteGifts runs, and the loop leaves it at EOF.
    ''' </summary>
    Dim rsPartyGifts As Recordset

    Private Sub ExcelWriteGifts()

        Dim valPartyGifts As Double = 0
        Dim ObjExcel, ObjWorkbook, SheetObject As Object
        Dim rangeObject As Excel.Range

        ObjExcel = CreateObject("Excel.Application")
        ObjWorkbook = ObjExcel.Workbooks.Add
        SheetObject = ObjWorkbook.Worksheets(1)

        rangeObject = ObjExcel.Range("F:F")
        ' Prices are written as formatted text, so column F is right-aligned to line them up like
        ' numbers.
        rangeObject.HorizontalAlignment = Excel.Constants.xlRight

        SheetObject.Range("A2").Value = strHeading

        rangeObject = ObjExcel.Range("A1:A2")
        rangeObject.Font.ColorIndex = 3

        intLine = 4

        SheetObject.Range("A" & intLine).Value = rsLanguage.Fields("PrintHead1").Value
        SheetObject.Range("B" & intLine).Value = rsLanguage.Fields("PrintSupplier").Value
        SheetObject.Range("C" & intLine).Value = rsLanguage.Fields("PrintEmail").Value
        SheetObject.Range("D" & intLine).Value = rsLanguage.Fields("PrintPhone").Value
        SheetObject.Range("E" & intLine).Value = rsLanguage.Fields("PrintSupplied").Value
        SheetObject.Range("F" & intLine).Value = rsLanguage.Fields("PrintHead4").Value
        SheetObject.Range("G" & intLine).Value = rsLanguage.Fields("PrintHead5").Value
        rangeObject = ObjExcel.Range("A" & intLine & ":G" & intLine)
        rangeObject.Borders.Weight = Excel.XlBorderWeight.xlThin
        rangeObject.Font.Bold = True
        rangeObject.Interior.Color = 65535

        intLine = 5
        ' One row is written per gift, starting at row 5; if the recordset is already at EOF the
        ' table stays empty and the total is 0.
        While Not rsPartyGifts.EOF

            SheetObject.Range("A" & intLine).Value = rsPartyGifts.Fields("GiftName").Value & ""
            SheetObject.Range("B" & intLine).Value = rsPartyGifts.Fields("GiftSupplier").Value & ""
            SheetObject.Range("C" & intLine).Value = rsPartyGifts.Fields("GiftMail").Value & ""
            SheetObject.Range("D" & intLine).Value = rsPartyGifts.Fields("GiftPhone").Value & ""
            SheetObject.Range("E" & intLine).Value = rsPartyGifts.Fields("GiftDescription").Value & ""
            SheetObject.Range("F" & intLine).Value = Format(rsPartyGifts.Fields("GiftPrice").Value, "###,##0.00")
            SheetObject.Range("G" & intLine).Value = rsPartyGifts.Fields("GiftNotes").Value
            ' The total is built from the raw price values rather than the formatted text.
            valPartyGifts = valPartyGifts + rsPartyGifts.Fields("GiftPrice").Value
            intLine = intLine + 1
            rsPartyGifts.MoveNext()
        End While

        ' This leaves two blank rows: for example, three gifts fill rows 5 to 7, the loop ends
        ' with intLine at 8, so the total lands on row 10.
        intLine = intLine + 2
        SheetObject.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        SheetObject.Range("F" & intLine).Value = Format(valPartyGifts, "###,##0.00")

        rangeObject = ObjExcel.Range("F" & intLine)
        rangeObject.Font.Bold = True

        rangeObject = SheetObject.Range("A4", "G" & intLine)
        rangeObject.EntireColumn.AutoFit()

        SheetObject.Range("A1").Value = Me.GroupBox4.Text
        ' The workbook is shown to the user rather than saved or closed.
        ObjExcel.Application.Visible = True

        ObjExcel = Nothing : ObjWorkbook = Nothing : SheetObject = Nothing

    End Sub

End Class
