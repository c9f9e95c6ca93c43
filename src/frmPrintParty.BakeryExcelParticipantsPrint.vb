' Builds two party reports from open recordsets: an Excel workbook that lists bakery orders with a
' cost total, and a printed participant list laid out through cPrint. Column captions come from
' rsLanguage fields. Both routines also read shared form state such as strHeading, intLine and the
' recordsets. PrintParticipants prints at most one page per call. When a page fills, it advances
' the recordset, starts a new page and returns, so later pages need further calls.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop.Word

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared print helper; its font and CurrentY state carry over between PrintParticipants calls.
    ''' </summary>
    Dim cPrint As New cPrintClass

    Dim rsPartyBakery As ADODB.Recordset

    ''' <summary>
    ''' Reads rsPartyBakery from its current position to EOF and leaves it at EOF, so a second call
    ''' without repositioning writes no rows.
    ''' </summary>
    Private Sub ExcelWriteBakery()
        Dim dblTot As Double = 0

        Dim oBook As Object
        Dim oSheet As Object
        Dim ExcelApp As Object
        Dim ExcelRange As Microsoft.Office.Interop.Excel.Range
        ExcelApp = CreateObject("Excel.Application")
        oBook = ExcelApp.Workbooks.Add
        oSheet = oBook.Worksheets(1)

        ' Right-aligns the cost, quantity and total columns on the active sheet of the new
        ' workbook.
        ExcelRange = ExcelApp.Range("C:E")
        ExcelRange.HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight

        oSheet.Range("A2").Value = strHeading
        ExcelRange = ExcelApp.Range("A1:A2")
        ExcelRange.Font.ColorIndex = 3

        intLine = 4
        oSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHead1").Value
        oSheet.Range("B" & intLine).Value = rsLanguage.Fields("PrintSupplier").Value
        oSheet.Range("C" & intLine).Value = rsLanguage.Fields("PrintHead3").Value
        oSheet.Range("D" & intLine).Value = rsLanguage.Fields("PrintHead2").Value
        oSheet.Range("E" & intLine).Value = rsLanguage.Fields("PrintHead4").Value
        oSheet.Range("F" & intLine).Value = rsLanguage.Fields("PrintSupDate").Value
        oSheet.Range("G" & intLine).Value = rsLanguage.Fields("PrintSupTime").Value
        oSheet.Range("H" & intLine).Value = rsLanguage.Fields("PrintHead5").Value
        ExcelRange = ExcelApp.Range("A" & intLine & ":H" & intLine)
        ExcelRange.Borders.Weight = 2
        ExcelRange.Font.Bold = True
        ExcelRange.Interior.Color = 65535
        ' intLine is incremented before each write, so data starts at row 6 and row 5 stays empty
        ' under the header.
        intLine = 5
        Do While Not rsPartyBakery.EOF
            intLine = intLine + 1
            oSheet.Range("A" & intLine).Value = rsPartyBakery.Fields("BakeryName").Value & ""
            oSheet.Range("B" & intLine).Value = rsPartyBakery.Fields("BakerySupplier").Value & ""
            ' Amounts are written as formatted text, so 1234.5 becomes "1,234.50".
            oSheet.Range("C" & intLine).Value = Format$(rsPartyBakery.Fields("BakeryCost").Value, "###,##0.00")
            oSheet.Range("D" & intLine).Value = rsPartyBakery.Fields("BakeryQuantity").Value
            oSheet.Range("E" & intLine).Value = Format$(rsPartyBakery.Fields("BakeryCostTot").Value, "###,##0.00")
            If IsDate(rsPartyBakery.Fields("BakeryArrivalDate").Value) = True Then oSheet.Range("F" & intLine).Value = Format$(rsPartyBakery.Fields("BakeryArrivalDate").Value, m_strDateFormat)
            If IsDate(rsPartyBakery.Fields("BakeryArrivalTime").Value) = True Then oSheet.Range("G" & intLine).Value = Format$(rsPartyBakery.Fields("BakeryArrivalTime").Value, m_strTimeFormat)
            oSheet.Range("H" & intLine).Value = rsPartyBakery.Fields("BakeryNotes").Value & ""
            dblTot = dblTot + rsPartyBakery.Fields("BakeryCostTot").Value
            rsPartyBakery.MoveNext()
        Loop

        ' The sum row sits one blank row below the data; with three records in rows 6 to 8, it
        ' lands on row 10.
        intLine = intLine + 2
        oSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        oSheet.Range("E" & intLine).Value = Format$(dblTot, "###,##0.00")
        ExcelRange = ExcelApp.Range("E" & intLine)
        ExcelRange.Font.Bold = True


        ExcelRange = oSheet.Range("A4", "I" & intLine)
        ExcelRange.EntireColumn.AutoFit()
        oSheet.Range("A1").Value = GroupBox4.Text
        ExcelApp.Application.Visible = True

        ' Only the references are dropped; Excel stays open and visible for the user.
        ExcelApp = Nothing
        oBook = Nothing
        oSheet = Nothing

    End Sub
    Private Sub PrintParticipants()
        Dim _PrintLine As Long

        With cPrint
            .FontSize = 10
            .pPrint("", -1, False)
            .FontBold = True
            .pPrint(GroupBox4.Text, 30, False)
            .pPrint(strHeading, 30, False)
            .pPrint("", -1, False)
            .pPrint(rsLanguage.Fields("PrintGuestName").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintEmail").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintPhone").Value, 400, True)
            .pPrint(rsLanguage.Fields("SpecialAttention").Value, 500, False)
            .pLine(30, .PageWidth - 30, 1, True)
            .FontBold = False
            .FontSize = 10
            .pPrint("", -1, False)

            ' _PrintLine holds the lowest Y reached by any column, since pPrintM can wrap the
            ' attention text over several lines.
            _PrintLine = .CurrentY

            Do While Not rsPartyParticipants.EOF
                ' Each row starts below the tallest cell of the previous row.
                .CurrentY = _PrintLine
                .pPrint("", -1, False)
                .pPrint(rsPartyParticipants.Fields("ParticipantFirstName").Value & "  " & rsPartyParticipants.Fields("ParticipantLastName").Value & "", 30, True) 'First + Last Name
                .pPrint(rsPartyParticipants.Fields("ParticipantMail").Value & "", 200, True) 'Mail
                .pPrint(rsPartyParticipants.Fields("ParticipantPhone").Value & "", 400, True) 'Phone
                .pPrintM(rsPartyParticipants.Fields("ParticipantAttention").Value & "", 500, .PageWidth - 30, False, False)
                If .CurrentY > _PrintLine Then _PrintLine = .CurrentY
                ' On a full page, the current record is consumed before returning, so the next
                ' call continues with the following participant under a fresh header.
                If .pEndOfPage = True Then
                    .pFooter("")
                    rsPartyParticipants.MoveNext()
                    .pNewPage()
                    Exit Sub
                Else
                    rsPartyParticipants.MoveNext()
                End If
            Loop
            ' The footer and end of document are emitted only once the recordset is exhausted.
            If .HasMorePages = False Then
                .pFooter("")
                .pEndDoc()
            End If

        End With
        ' Reached only after the last page, so the recordset is rewound for a later print while
        ' mid-document calls keep their position.
        rsPartyParticipants.MoveFirst()

    End Sub


End Class
