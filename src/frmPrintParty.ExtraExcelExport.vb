' Builds a new Excel workbook that lists the party's extras from rsPartyExtra, with headings taken
' from rsLanguage, one row per record, and a price total at the end. The loop reads rsPartyExtra
' from its current position until EOF, so the recordset must be open and positioned before the
' call, and it is left at EOF afterwards.
Imports Microsoft.Office.Interop

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    Dim rsPartyExtra As ADODB.Recordset


    Private Sub ExcelWriteExtra()

        Dim curTotal As Double = 0

        Dim objExcel
        Dim objExcelWkBk
        Dim objExcelWkSht
        Dim objRange As Excel.Range

        objExcel = CreateObject("Excel.Application")
        objExcelWkBk = objExcel.Workbooks.Add
        objExcelWkSht = objExcelWkBk.Worksheets(1)
        objRange = objExcel.Range("G:I")
        objRange.HorizontalAlignment = Excel.Constants.xlRight

        objExcelWkSht.Range("A2").Value = strHeading

        objRange = objExcel.Range("A1:A2")
        objRange.Font.ColorIndex = 3

        intLine = 4

        objExcelWkSht.Range("A" & intLine).Value = rsLanguage!PrintHead1
        objExcelWkSht.Range("B" & intLine).Value = rsLanguage!PrintSupplied
        objExcelWkSht.Range("C" & intLine).Value = rsLanguage!PrintSupplier
        objExcelWkSht.Range("D" & intLine).Value = rsLanguage!PrintEmail
        objExcelWkSht.Range("E" & intLine).Value = rsLanguage!PrintPhone
        objExcelWkSht.Range("F" & intLine).Value = rsLanguage!PrintContact
        objExcelWkSht.Range("G" & intLine).Value = rsLanguage!PrintHead4
        objExcelWkSht.Range("H" & intLine).Value = rsLanguage!PrintHead5

        objRange = objExcel.Range("A" & intLine & ":H" & intLine)
        objRange.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        objRange.Font.Bold = True
        objRange.Interior.Color = 65535

        ' Data rows start directly under the header row 4, so row 3 stays empty.
        intLine = 5

        Do While Not rsPartyExtra.EOF

            objExcelWkSht.Range("A" & intLine).Value = rsPartyExtra!ExtraName & ""
            objExcelWkSht.Range("B" & intLine).Value = rsPartyExtra!ExtraDescription & ""
            objExcelWkSht.Range("C" & intLine).Value = rsPartyExtra!ExtraSupplier & ""
            objExcelWkSht.Range("D" & intLine).Value = rsPartyExtra!ExtraMail & ""
            objExcelWkSht.Range("E" & intLine).Value = rsPartyExtra!ExtraPhone & ""
            objExcelWkSht.Range("F" & intLine).Value = rsPartyExtra!ExtraContact & ""
            ' The price is written as formatted text, for example 1234.5 becomes "1,234.50", while
            ' curTotal adds the raw value.
            objExcelWkSht.Range("G" & intLine).Value = Format(rsPartyExtra!ExtraPrice.Value, "###,##0.00")
            objExcelWkSht.Range("H" & intLine).Value = rsPartyExtra!ExtraNote & ""

            curTotal = curTotal + rsPartyExtra!ExtraPrice

            rsPartyExtra.MoveNext()

            intLine = intLine + 1

        Loop

        ' The loop leaves intLine one past the last data row, so adding 2 leaves one blank row;
        ' with 3 records the sum goes on row 10.
        intLine = intLine + 2

        objExcelWkSht.Range("A" & intLine).Value = rsLanguage!PrintHeadSum
        objExcelWkSht.Range("G" & intLine).Value = Format(curTotal, "###,##0.00")
        objRange = objExcel.Range("G" & intLine)
        objRange.Font.Bold = True

        objRange = objExcelWkSht.Range("A4", "H" & intLine)
        objRange.EntireColumn.AutoFit()

        objExcelWkSht.Range("A1").Value = GroupBox4.Text

        objExcel.Application.Visible = True


        ' Only the references are dropped; Excel stays open and visible for the user.
        objExcel = Nothing
        objExcelWkBk = Nothing
        objExcelWkSht = Nothing

    End Sub

End Class
