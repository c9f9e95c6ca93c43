' Builds a landscape Word document listing a party's promotional items from rsPartyPromotional,
' with column captions read from rsLanguage. The page header holds the group box caption,
' strHeading and a bordered one-row table of captions, so the captions repeat on each page above
' the borderless data table in the body. Prices are summed as the rows are written, and the total
' goes in the last table row.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Printing
Imports System.Data.OleDb
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    Private Sub WritePromotional()
        Dim dTotal As Double
        dTotal = 0
        m_wdApp = CreateObject("word.application")
        ' From here any failing Word or recordset call is skipped silently and the next line runs,
        ' so a missing field leaves its cell empty instead of stopping the report.
        On Error Resume Next
        Dim oDoc As Word.Document
        With m_wdApp
            oDoc = .Documents.Add
            .Application.Visible = True
            .ActiveWindow.ActivePane.View.Type = Word.WdViewType.wdPrintView
            .ActiveDocument.PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape


            ' Text is typed at the selection, so switching into the header first puts the two
            ' heading lines and the caption table on every page.
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader
            .Selection.TypeText(Text:=GroupBox4.Text)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=strHeading)
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()
            'create table
            Range = oDoc.Paragraphs.Add.Range
            ' The table is anchored at the selection, which is still in the header, not at the new
            ' paragraph range.
            oTable1 = Range.Tables.Add(.Selection.Range, 1, 6)
            oTable1.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
            oTable1.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
            'Select heading
            oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintHead1").Value
            oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintSupplied").Value
            oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintSupplier").Value
            oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintHead4").Value
            oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintFromTo").Value
            oTable1.Cell(1, 6).Range.Text = rsLanguage.Fields("PrintFromToTime").Value

            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument
            ' Moving to the last record and back makes RecordCount reliable before it sizes the
            ' table.
            rsPartyPromotional.MoveLast()
            rsPartyPromotional.MoveFirst()
            Range = oDoc.Paragraphs.Add.Range
            ' The table has one row per record plus two: with 3 records it has 5 rows, row 4 stays
            ' blank and row 5 holds the total.
            oTable2 = Range.Tables.Add(.Selection.Range, rsPartyPromotional.RecordCount + 2, 6)
            oTable2.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleNone
            oTable2.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleNone
            intLine = 0
            Do Until rsPartyPromotional.EOF
                intLine = intLine + 1
                oTable2.Cell(intLine, 1).Range.Text = rsPartyPromotional.Fields("PromotionalName").Value
                oTable2.Cell(intLine, 2).Range.Text = rsPartyPromotional.Fields("PromotionalDescription").Value & ""
                oTable2.Cell(intLine, 3).Range.Text = rsPartyPromotional.Fields("PromotionalSupplier").Value & ""
                oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyPromotional.Fields("PromotionalPrice").Value, "###,##0.00")
                ' The period cell is filled only when both ends are dates; otherwise it stays
                ' empty.
                If IsDate(rsPartyPromotional.Fields("PromotionalFromDate").Value) And IsDate(rsPartyPromotional.Fields("PromotionalToDate").Value) Then
                    oTable2.Cell(intLine, 5).Range.Text = Format(rsPartyPromotional.Fields("PromotionalFromDate").Value, m_strDateFormat) & " - " & Format(rsPartyPromotional.Fields("PromotionalToDate").Value, m_strDateFormat)
                End If
                If IsDate(rsPartyPromotional.Fields("PromotionalFromTime").Value) And IsDate(rsPartyPromotional.Fields("PromotionalToTime").Value) Then
                    oTable2.Cell(intLine, 6).Range.Text = Format(rsPartyPromotional.Fields("PromotionalFromTime").Value, m_strTimeFormat) & " - " & Format(rsPartyPromotional.Fields("PromotionalToTime").Value, m_strTimeFormat)
                End If
                dTotal = dTotal + rsPartyPromotional.Fields("PromotionalPrice").Value
                rsPartyPromotional.MoveNext()
            Loop

        End With
        ' intLine ends at the record count, so adding 2 skips the blank row and lands on the last
        ' table row.
        intLine = intLine + 2
        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        ' For example, a total of 1234.5 prints as 1,234.50.
        oTable2.Cell(intLine, 4).Range.Text = Format(dTotal, "###,##0.00")

        'Release Word
        m_wdApp = Nothing
    End Sub
End Class
