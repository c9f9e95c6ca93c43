' Exports the party's security records to a new Excel workbook and shows it to the user without
' saving. Rows 1–2 hold the title and heading, and row 4 is a bold header row whose captions come
' from rsLanguage. Each security record gets its own row from row 6 onward, and a cost total sits
' two rows below the last record. rsPartySecurity must already be open, because the loop reads
' forward from its current record to EOF.
Imports Microsoft.Office.Interop
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ExcelWriteSecurity never moves this back to the first record, so calling it again without a
    ''' requery writes no data rows.
    ''' </summary>
    Dim rsPartySecurity As ADODB.Recordset

    Private Sub ExcelWriteSecurity()

        Dim dblTotalSecurity As Double = 0


        Dim ApplicationExcel As Object
        Dim WorkBookExcel As Object
        Dim WorkSheetExcel As Object
        Dim RangeExcel As Excel.Range

        'Create a new Worksheet to write the Data
        ApplicationExcel = CreateObject("Excel.Application")
        WorkBookExcel = ApplicationExcel.Workbooks.Add
        WorkSheetExcel = WorkBookExcel.Worksheets(1)

        ' Range called on the Application object resolves against the active sheet, and column F
        ' holds every cost value.
        RangeExcel = ApplicationExcel.Range("F:F")
        RangeExcel.HorizontalAlignment = Excel.Constants.xlRight

        WorkSheetExcel.Range("A2").Value = strHeading
        RangeExcel = ApplicationExcel.Range("A1:A2")
        RangeExcel.Font.ColorIndex = 3


        ' Write all Field Names
        'Create and define the format of the Header
        intLine = 4

        WorkSheetExcel.Range("A" & intLine).Value = rsLanguage.Fields("PrintSupplier").Value
        WorkSheetExcel.Range("B" & intLine).Value = rsLanguage.Fields("PrintAddres").Value
        WorkSheetExcel.Range("C" & intLine).Value = rsLanguage.Fields("PrintEmail").Value
        WorkSheetExcel.Range("D" & intLine).Value = rsLanguage.Fields("PrintPhone").Value
        WorkSheetExcel.Range("E" & intLine).Value = rsLanguage.Fields("PrintContact").Value
        WorkSheetExcel.Range("F" & intLine).Value = rsLanguage.Fields("PrintHead4").Value
        WorkSheetExcel.Range("G" & intLine).Value = rsLanguage.Fields("PrintFromTo").Value
        WorkSheetExcel.Range("H" & intLine).Value = rsLanguage.Fields("PrintFromToTime").Value
        WorkSheetExcel.Range("I" & intLine).Value = rsLanguage.Fields("PrintHead5").Value

        RangeExcel = ApplicationExcel.Range("A" & intLine & ":I" & intLine)
        RangeExcel.Borders.Weight = 2
        RangeExcel.Font.Bold = True
        RangeExcel.Interior.Color = 65535

        ' The counter starts at 5 and is incremented before each write, so the first record lands
        ' on row 6 and row 5 stays blank.
        intLine = 5
        Do While Not rsPartySecurity.EOF
            intLine = intLine + 1
            ' Appending an empty string turns a DBNull field into a blank cell instead of failing.
            WorkSheetExcel.Range("A" & intLine).Value = rsPartySecurity.Fields("SecurityCompany").Value & ""
            WorkSheetExcel.Range("B" & intLine).Value = rsPartySecurity.Fields("SecurityAddress").Value & ""
            WorkSheetExcel.Range("C" & intLine).Value = rsPartySecurity.Fields("SecurityMail").Value & ""
            WorkSheetExcel.Range("D" & intLine).Value = rsPartySecurity.Fields("SecurityPhone").Value & ""
            WorkSheetExcel.Range("E" & intLine).Value = rsPartySecurity.Fields("SecurityContact").Value & ""
            If Not IsDBNull(rsPartySecurity.Fields("SecurityCost").Value) Then WorkSheetExcel.Range("F" & intLine).Value = Format(rsPartySecurity.Fields("SecurityCost").Value, "###,##0.00")

            ' Column G is filled only when both ends of the range read as dates; otherwise the
            ' cell stays empty. Column H follows the same rule.
            If IsDate(rsPartySecurity.Fields("SecurityFromDate").Value) And IsDate(rsPartySecurity.Fields("SecurityToDate").Value) Then
                WorkSheetExcel.Range("G" & intLine).Value = Format(rsPartySecurity.Fields("SecurityFromDate").Value, m_strDateFormat) & " - " & Format(rsPartySecurity.Fields("SecurityToDate").Value, m_strDateFormat)
            End If
            If IsDate(rsPartySecurity.Fields("SecurityFromTime").Value) And IsDate(rsPartySecurity.Fields("SecurityToTime").Value) Then
                WorkSheetExcel.Range("H" & intLine).Value = Format(rsPartySecurity.Fields("SecurityFromTime").Value, m_strTimeFormat) & " - " & Format(rsPartySecurity.Fields("SecurityToTime").Value, m_strTimeFormat)
            End If
            WorkSheetExcel.Range("I" & intLine).Value = rsPartySecurity.Fields("SecurityNote").Value & ""
            ' The raw number is summed rather than the formatted text, and null costs are skipped.
            ' For example, costs of 1200.5, null and 300 give a total of 1500.5, shown as
            ' "1,500.50".
            If Not IsDBNull(rsPartySecurity.Fields("SecurityCost").Value) Then
                dblTotalSecurity = dblTotalSecurity + rsPartySecurity.Fields("SecurityCost").Value
            End If
            rsPartySecurity.MoveNext()
        Loop
        ' One blank row separates the data from the total. If the last record is on row 8, the
        ' total goes on row 10; with no records, it goes on row 7.
        intLine = intLine + 2
        WorkSheetExcel.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        WorkSheetExcel.Range("F" & intLine).Value = Format(dblTotalSecurity, "###,##0.00")

        RangeExcel = ApplicationExcel.Range("F" & intLine)
        RangeExcel.Font.Bold = True

        ' AutoFit runs after every value is written, so the column widths match the final
        ' contents.
        RangeExcel = WorkSheetExcel.Range("A4", "I" & intLine)
        RangeExcel.EntireColumn.AutoFit()

        WorkSheetExcel.Range("A1").Value = GroupBox4.Text
        ' The workbook stays open for the user, and nothing is saved or closed here.
        ApplicationExcel.Application.Visible = True

        'Clean System
        ApplicationExcel = Nothing
        WorkBookExcel = Nothing
        WorkSheetExcel = Nothing

    End Sub

End Class
