' Exports the party's lodging records into a new, visible Excel workbook with one row per record
' and a closing total. The header row takes its captions from rsLanguage, and the data rows come
' from rsPartyLodging. The export reads rsPartyLodging forward to EOF and updates the shared row
' counter intLine.
Imports System.Data.OleDb
Imports excel = Microsoft.Office.Interop.Excel
Imports word = Microsoft.Office.Interop.Word
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be open and positioned before ExcelWriteLodging runs. The export moves it to EOF, so a
    ''' second call writes no data rows unless the recordset is repositioned first.
    ''' </summary>
    Dim rsPartyLodging As ADODB.Recordset

    Private Sub ExcelWriteLodging()

        Dim xlApp, xlBook, xlSheet
        Dim xlRange As excel.Range
        Dim dblLodgingSum As Double = 0

        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add
        xlSheet = xlBook.Worksheets(1)
        xlRange = xlApp.Range("G:I")
        xlRange.HorizontalAlignment = excel.Constants.xlRight

        xlSheet.Range("A2").Value = strHeading
        xlRange = xlApp.Range("A1:A2")
        xlRange.Font.ColorIndex = 3

        intLine = 4

        xlSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHotel").Value
        xlSheet.Range("B" & intLine).Value = rsLanguage.Fields("PrintAddres").Value
        xlSheet.Range("C" & intLine).Value = rsLanguage.Fields("PrintEmail").Value
        xlSheet.Range("D" & intLine).Value = rsLanguage.Fields("PrintPhone").Value
        xlSheet.Range("E" & intLine).Value = rsLanguage.Fields("PrintContact").Value
        xlSheet.Range("F" & intLine).Value = rsLanguage.Fields("PrintSumPersons").Value
        xlSheet.Range("G" & intLine).Value = rsLanguage.Fields("PrintHead3").Value
        xlSheet.Range("H" & intLine).Value = rsLanguage.Fields("PrintNights").Value
        xlSheet.Range("I" & intLine).Value = rsLanguage.Fields("PrintHead4").Value
        xlSheet.Range("J" & intLine).Value = rsLanguage.Fields("PrintWho").Value
        xlSheet.Range("K" & intLine).Value = rsLanguage.Fields("PrintFromTo").Value
        xlSheet.Range("L" & intLine).Value = rsLanguage.Fields("PrintHead5").Value

        xlRange = xlApp.Range("A" & intLine & ":L" & intLine)
        xlRange.Borders.Weight = excel.XlBorderWeight.xlThin
        xlRange.Font.Bold = True
        xlRange.Interior.Color = 65535 'Gelb
        ' The counter is incremented before each write, so row 5 stays blank and the first record
        ' lands on row 6.
        intLine = 5

        Do While Not rsPartyLodging.EOF
            intLine += 1
            xlSheet.Range("A" & intLine).Value = rsPartyLodging.Fields("LodgingName").Value & ""
            xlSheet.Range("B" & intLine).Value = rsPartyLodging.Fields("LodgingAddress").Value & ""
            xlSheet.Range("C" & intLine).Value = rsPartyLodging.Fields("LodgingMail").Value & ""
            xlSheet.Range("D" & intLine).Value = rsPartyLodging.Fields("LodgingPhone").Value & ""
            xlSheet.Range("E" & intLine).Value = rsPartyLodging.Fields("LodgingContact").Value & ""
            xlSheet.Range("F" & intLine).Value = rsPartyLodging.Fields("LodgingNumber").Value
            ' Format returns text, so the cell receives a string. In an en-US culture, 1234.5
            ' becomes "1,234.50".
            xlSheet.Range("G" & intLine).Value = Format(rsPartyLodging.Fields("LodgingAPrice").Value, "###,##0.00")
            xlSheet.Range("H" & intLine).Value = rsPartyLodging.Fields("LodgingNights").Value
            If Not IsDBNull(rsPartyLodging.Fields("LodgingSumPrice").Value) Then xlSheet.Range("I" & intLine).Value = Format(rsPartyLodging.Fields("LodgingSumPrice").Value, "###,##0.00")
            xlSheet.Range("J" & intLine).Value = rsPartyLodging.Fields("LodgingWho").Value & ""
            ' The date range is written only when both dates are valid. Otherwise column K stays
            ' empty.
            If IsDate(rsPartyLodging.Fields("LodgingFromDate").Value) And IsDate(rsPartyLodging.Fields("LodgingToDate").Value) Then
                xlSheet.Range("K" & intLine).Value = Format(rsPartyLodging.Fields("LodgingFromDate").Value, mRecipe.m_strDateFormat) & " - " & Format(rsPartyLodging.Fields("LodgingToDate").Value, mRecipe.m_strDateFormat)
            End If
            xlSheet.Range("L" & intLine).Value = rsPartyLodging.Fields("LodgingNote").Value & ""
            If Not IsDBNull(rsPartyLodging.Fields("LodgingSumPrice").Value) Then
                ' The total adds up the raw values, not the formatted text, and skips null sums.
                dblLodgingSum = dblLodgingSum + rsPartyLodging.Fields("LodgingSumPrice").Value
            End If
            rsPartyLodging.MoveNext()
        Loop
        ' This leaves one blank row before the total. For example, three records fill rows 6 to 8,
        ' and the total goes on row 10.
        intLine += 2
        xlSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        xlSheet.Range("I" & intLine).Value = Format(dblLodgingSum, "###,##0.00")
        xlRange = xlApp.Range("I" & intLine)
        xlRange.Font.Bold = True
        xlRange = xlSheet.Range("A4", "L" & intLine)
        xlRange.EntireColumn.AutoFit()

        ' A1 is filled last and keeps the red font set earlier.
        xlSheet.Range("A1").Value = Me.GroupBox4.Text

        'Mit der Anwendung verlinkt
        xlApp.Application.Visible = True
        ' Only the references are cleared. Excel stays open for the user.
        xlApp = Nothing
        xlBook = Nothing
        xlSheet = Nothing
    End Sub

End Class
