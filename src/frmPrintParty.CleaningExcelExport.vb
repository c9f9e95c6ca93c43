' Exports a party's cleaning entries to a new, visible Excel workbook through late-bound COM
' automation. Column captions come from rsLanguage. rsPartyCleaning is read forward from its
' current row to EOF, so the caller must open and position it first, and it is left at EOF
' afterwards. Each record fills one sheet row, and its price is added to a total that a sum row
' reports.
Imports ADODB
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Word
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleaning entries consumed by ExcelWriteCleaning; its cursor position is shared state between
    ''' caller and export.
    ''' </summary>
    Dim rsPartyCleaning As ADODB.Recordset
    Private Sub ExcelWriteCleaning()
        Dim dblTotal As Double
        Dim appXL As Object
        Dim wbXl As Object
        Dim shXL As Object
        Dim rngXL As Microsoft.Office.Interop.Excel.Range

        dblTotal = 0
        appXL = CreateObject("Excel.Application")
        wbXl = appXL.Workbooks.Add
        shXL = wbXl.Worksheets(1)
        ' Prices are written as formatted text, so right alignment makes them read like numbers.
        rngXL = appXL.Range("F:F")
        rngXL.HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
        shXL.Range("A2").Value = strHeading
        rngXL = appXL.Range("A1:A2")
        rngXL.Font.ColorIndex = 3
        intLine = 4
        shXL.Range("A" & intLine).Value = rsLanguage.Fields("PrintHead1").Value
        shXL.Range("B" & intLine).Value = rsLanguage.Fields("PrintSupplier").Value
        shXL.Range("C" & intLine).Value = rsLanguage.Fields("PrintEmail").Value
        shXL.Range("D" & intLine).Value = rsLanguage.Fields("PrintPhone").Value
        shXL.Range("E" & intLine).Value = rsLanguage.Fields("PrintContact").Value
        shXL.Range("F" & intLine).Value = rsLanguage.Fields("PrintHead4").Value
        shXL.Range("G" & intLine).Value = rsLanguage.Fields("PrintSupplied").Value
        shXL.Range("H" & intLine).Value = rsLanguage.Fields("PrintFromTo").Value
        shXL.Range("I" & intLine).Value = rsLanguage.Fields("PrintHead5").Value
        rngXL = appXL.Range("A" & intLine & ":I" & intLine)
        rngXL.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        rngXL.Font.Bold = True
        rngXL.Interior.Color = 65535
        intLine = 5
        Do While rsPartyCleaning.EOF = False
            ' The counter rises before writing, so row 5 stays blank and the first record lands on
            ' row 6.
            intLine = intLine + 1
            shXL.Range("A" & intLine).Value = rsPartyCleaning.Fields("CleaningName").Value & ""
            shXL.Range("B" & intLine).Value = rsPartyCleaning.Fields("CleaningSupplier").Value & ""
            shXL.Range("C" & intLine).Value = rsPartyCleaning.Fields("CleaningMail").Value & ""
            shXL.Range("D" & intLine).Value = rsPartyCleaning.Fields("CleaningPhone").Value & ""
            shXL.Range("E" & intLine).Value = rsPartyCleaning.Fields("CleaningContact").Value & ""
            shXL.Range("F" & intLine).Value = Format(rsPartyCleaning.Fields("CleaningPrice").Value, "###,##0.00")
            shXL.Range("G" & intLine).Value = rsPartyCleaning.Fields("CleaningDescription").Value & ""
            ' Values that fail IsDate, such as nulls, leave column H empty instead of being
            ' formatted.
            If IsDate(rsPartyCleaning.Fields("CleaningDate").Value) = True Then
                shXL.Range("H" & intLine).Value = Format(rsPartyCleaning.Fields("CleaningDate").Value, mRecipe.m_strDateFormat)
            End If
            shXL.Range("I" & intLine).Value = rsPartyCleaning.Fields("CleaningNote").Value & ""
            ' The total adds the raw price, not the formatted text in column F.
            dblTotal = dblTotal + rsPartyCleaning.Fields("CleaningPrice").Value
            rsPartyCleaning.MoveNext()
        Loop
        ' One blank row precedes the sum, so with three records on rows 6 to 8 the sum lands on
        ' row 10.
        intLine = intLine + 2
        shXL.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        shXL.Range("F" & intLine).Value = Format(dblTotal, "###,##0.00")
        rngXL = appXL.Range("F" & intLine)
        rngXL.Font.Bold = True
        rngXL = shXL.Range("A4", "I" & intLine)
        rngXL.EntireColumn.AutoFit()
        shXL.Range("A1").Value = GroupBox4.Text
        appXL.Application.Visible = True

        ' Excel stays open for the user; the workbook is never saved here.
        appXL = Nothing
        wbXl = Nothing
        shXL = Nothing
    End Sub

End Class
