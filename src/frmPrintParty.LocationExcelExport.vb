' Exports the party's location records to a new Excel workbook as label and value pairs, then
' hands the open workbook to the user. The method reads two form-level recordsets: rsPartyLocation
' gives one block of twelve rows per record, walked from its current position to EOF, and
' rsLanguage2 gives the caption text for column A. Both must be open and positioned before the
' call, and the loop leaves rsPartyLocation at EOF. Runtime errors are ignored, so a failing step
' is skipped and the export goes on.
Imports Word = Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    Private rsPartyLocation As ADODB.Recordset
    ''' <summary>
    ''' Captions are read from the current record only and this method never moves it, so every
    ''' location block repeats the same labels.
    ''' </summary>
    Private rsLanguage2 As ADODB.Recordset

    Private Sub ExcelWriteLocation()

        ' A missing field name or a failed Excel call only leaves the affected cell empty instead
        ' of stopping the export.
        On Error Resume Next
        Dim objExcelFile As Object
        Dim objExcelSheet As Object
        Dim objExcel As Object
        Dim objRange As Excel.Range

        objExcel = CreateObject("Excel.Application")
        objExcelFile = objExcel.Workbooks.Add
        objExcelSheet = objExcelFile.Worksheets(1)

        objExcelSheet.Range("A1").Value = GroupBox4.Text
        objExcelSheet.Range("A2").Value = strHeading

        ' objExcel.Range acts on the active sheet, which for a fresh workbook is the same first
        ' worksheet as objExcelSheet.
        objRange = objExcel.Range("A:A")
        objRange.HorizontalAlignment = Excel.Constants.xlRight
        objRange = objExcel.Range("B:B")
        objRange.HorizontalAlignment = Excel.Constants.xlLeft

        objExcelSheet.Range("A2").Value = strHeading
        objRange = objExcel.Range("A1:A2")
        objRange.Font.ColorIndex = 3

        ' Row 3 stays blank between the heading and the details. Each location's twelve label and
        ' value pairs then follow from row 4.
        intLine = 4
        Do Until rsPartyLocation.EOF
        objExcelSheet.Range("A" & intLine).Value = rsLanguage2.Fields("Label94").Value
        ' Concatenating with an empty string turns a null field into "" before it is written.
        objExcelSheet.Range("B" & intLine).Value = rsPartyLocation.Fields("LocationName").Value & ""
        intLine = intLine + 1
        objExcelSheet.Range("A" & intLine).Value = rsLanguage2.Fields("Label95").Value
        objExcelSheet.Range("B" & intLine).Value = rsPartyLocation.Fields("LokationAddress").Value & ""
        intLine = intLine + 1

        objExcelSheet.Range("A" & intLine).Value = rsLanguage2.Fields("Label102").Value
        objExcelSheet.Range("B" & intLine).Value = rsPartyLocation.Fields("LocationLessor").Value & ""
        intLine = intLine + 1
        objExcelSheet.Range("A" & intLine).Value = rsLanguage2.Fields("Label103").Value
        objExcelSheet.Range("B" & intLine).Value = rsPartyLocation.Fields("LocationLessorMail").Value & ""
        intLine = intLine + 1
        objExcelSheet.Range("A" & intLine).Value = rsLanguage2.Fields("Label104").Value
        objExcelSheet.Range("B" & intLine).Value = rsPartyLocation.Fields("LocationLessorPhone").Value & ""
        intLine = intLine + 1
        objExcelSheet.Range("A" & intLine).Value = rsLanguage2.Fields("Label105").Value
        objExcelSheet.Range("B" & intLine).Value = rsPartyLocation.Fields("LocationLessorContact").Value & ""

        intLine = intLine + 1
        objExcelSheet.Range("A" & intLine).Value = rsLanguage2.Fields("Label96").Value
        ' The label is always written, but the value only when it parses as a date, so a null date
        ' leaves column B empty on that row.
        If IsDate(rsPartyLocation.Fields("LokationRentDateFrom").Value) Then
            objExcelSheet.Range("B" & intLine).Value = Format(rsPartyLocation.Fields("LokationRentDateFrom").Value, m_strDateFormat)
        End If
        intLine = intLine + 1
        objExcelSheet.Range("A" & intLine).Value = rsLanguage2.Fields("Label99").Value
        If IsDate(rsPartyLocation.Fields("LocationRentTimeFrom").Value) Then
            objExcelSheet.Range("B" & intLine).Value = Format(rsPartyLocation.Fields("LocationRentTimeFrom").Value, m_strTimeFormat)
        End If

        intLine = intLine + 1
        objExcelSheet.Range("A" & intLine).Value = rsLanguage2.Fields("Label97").Value
        If IsDate(rsPartyLocation.Fields("LocationRentDateTo").Value) Then
            objExcelSheet.Range("B" & intLine).Value = Format(rsPartyLocation.Fields("LocationRentDateTo").Value, m_strDateFormat)
        End If
        intLine = intLine + 1
        objExcelSheet.Range("A" & intLine).Value = rsLanguage2.Fields("Label98").Value
        If IsDate(rsPartyLocation.Fields("LocationRentTimeTo").Value) Then
            objExcelSheet.Range("B" & intLine).Value = Format(rsPartyLocation.Fields("LocationRentTimeTo").Value, m_strTimeFormat)
        End If

        intLine = intLine + 1
        objExcelSheet.Range("A" & intLine).Value = rsLanguage2.Fields("Label101").Value
        ' The cost gets thousands separators and two decimals, for example 1234.5 becomes
        ' "1,234.50".
        objExcelSheet.Range("B" & intLine).Value = Format(rsPartyLocation.Fields("LocationCost").Value, "###,##0.00")


        intLine = intLine + 1
        objExcelSheet.Range("A" & intLine).Value = rsLanguage2.Fields("Label100").Value
        objExcelSheet.Range("B" & intLine).Value = rsPartyLocation.Fields("LocationNote").Value & ""
        ' intLine now points at the first free row, so the next block starts directly below: the
        ' first location uses rows 4 to 15 and the second starts at 16.
        intLine = intLine + 1
        rsPartyLocation.MoveNext()
        Loop

        ' With no records the range is just A4:B4, but AutoFit works on the entire columns, so A
        ' and B are still sized to their contents.
        objRange = objExcel.Range("A4", "B" & intLine)
        objRange.EntireColumn.AutoFit()

        ' The workbook stays open and unsaved for the user; dropping the references below does not
        ' close Excel.
        objExcel.Application.Visible = True

        objExcel = Nothing
        objExcelFile = Nothing
        objExcelSheet = Nothing

    End Sub

End Class
