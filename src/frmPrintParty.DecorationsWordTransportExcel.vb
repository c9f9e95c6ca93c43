' Exports a party's decorations to a new Word document and its transport entries to a new Excel
' workbook, each as a table of localized column titles, one row per record and a total row. Both
' routines walk an ADODB recordset to EOF while adding up a cost field. They share form state:
' rsLanguage for labels, strHeading, the GroupBox4 caption and the intLine row counter.
Imports ADODB
Imports Microsoft.Office.Interop

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read by ExcelWriteTransport from its current record up to EOF, so it must be open and
    ''' positioned before that call.
    ''' </summary>
    Dim rsPartyTransport As Recordset


#Region "Write to word"
    ''' <summary>
    ''' Builds a landscape Word document and leaves it open and visible for the user.
    ''' </summary>
    Private Sub WriteDecorations()

        Dim sum As Double = 0

        m_wdApp = CreateObject("word.application")
        ' From here on, a failing Word or recordset call is skipped and the routine carries on
        ' with the next statement.
        On Error Resume Next

        Dim doc As Word.Document
        doc = m_wdApp.Documents.Add
        m_wdApp.Application.Visible = True

        m_wdApp.ActiveWindow.ActivePane.View.Type = Word.WdViewType.wdPrintView
        m_wdApp.ActiveDocument.PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape

        ' The caption, heading and title table below are typed into the page header, so they
        ' repeat on every page.
        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader

        m_wdApp.Selection.TypeText(GroupBox4.Text)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        m_wdApp.Selection.TypeText(strHeading)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()


        Range = doc.Paragraphs.Add().Range
        ' The table is placed at the selection, which is still in the header at this point, not at
        ' the paragraph range just added.
        oTable1 = Range.Tables.Add(m_wdApp.Selection.Range, 1, 8)
        oTable1.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
        oTable1.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleSingle

        oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintHead1").Value
        oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintSupplier").Value
        oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintHead3").Value
        oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintHead2").Value
        oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintHead4").Value
        oTable1.Cell(1, 6).Range.Text = rsLanguage.Fields("PrintSupDate").Value
        oTable1.Cell(1, 7).Range.Text = rsLanguage.Fields("PrintSupTime").Value
        oTable1.Cell(1, 8).Range.Text = rsLanguage.Fields("PrintHead5").Value


        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument

        ' Moving to the last record and back makes RecordCount reliable for sizing the table and
        ' starts the loop at the first record.
        rsPartyDecorations.MoveLast()
        rsPartyDecorations.MoveFirst()

        Range = doc.Paragraphs.Add().Range
        ' One row per record plus a blank spacer row and a total row; with 3 records the table has
        ' 5 rows, rows 1 to 3 hold data and row 5 holds the total.
        oTable2 = Range.Tables.Add(m_wdApp.Selection.Range, rsPartyDecorations.RecordCount + 2, 8)
        oTable2.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleNone
        oTable2.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleNone
        intLine = 0

        While Not rsPartyDecorations.EOF
            intLine = intLine + 1

            oTable2.Cell(intLine, 1).Range.Text = rsPartyDecorations.Fields("DecorationName").Value
            oTable2.Cell(intLine, 2).Range.Text = rsPartyDecorations.Fields("DecorationSupplier").Value
            oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyDecorations.Fields("DecorationPrice").Value, "###,##0.00")


            oTable2.Cell(intLine, 4).Range.Text = rsPartyDecorations.Fields("DecorationQuantity").Value


            oTable2.Cell(intLine, 5).Range.Text = rsPartyDecorations.Fields("DecorationSumPrice").Value

            ' Non-date values leave the date and time cells empty.
            If IsDate(rsPartyDecorations.Fields("DecorationArrivalDate").Value) Then oTable2.Cell(intLine, 6).Range.Text = Format(rsPartyDecorations.Fields("DecorationArrivalDate").Value, m_strDateFormat)
            If IsDate(rsPartyDecorations.Fields("DecorationArrivalTime").Value) Then oTable2.Cell(intLine, 7).Range.Text = Format(rsPartyDecorations.Fields("DecorationArrivalTime").Value, m_strTimeFormat)

            ' Appending an empty string turns a Null note into blank text.
            oTable2.Cell(intLine, 8).Range.Text = rsPartyDecorations.Fields("DecorationNote").Value & ""

            sum = sum + rsPartyDecorations.Fields("DecorationSumPrice").Value
            rsPartyDecorations.MoveNext()
        End While
        ' Skips the spacer row; with 3 records intLine goes from 3 to 5.
        intLine = intLine + 2
        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        oTable2.Cell(intLine, 5).Range.Text = Format(sum, "###,##0.00")


        ' Only drops the reference; Word stays open.
        m_wdApp = Nothing


    End Sub
#End Region

#Region "Write to Excel"
    ''' <summary>
    ''' Writes transport rows to the first sheet of a new workbook and shows Excel.
    ''' </summary>
    Private Sub ExcelWriteTransport()

        Dim sum As Double = 0

        Dim app As Object = CreateObject("Excel.Application")
        Dim wb As Object

        wb = app.Workbooks.Add
        Dim sheet As Object


        Dim cellRange As Excel.Range

        sheet = wb.Worksheets(1)
        ' app.Range targets the active sheet, the new workbook's first one; column D holds costs.
        cellRange = app.Range("D:D")
        cellRange.HorizontalAlignment = Excel.Constants.xlRight


        sheet.Range("A2").Value = strHeading
        cellRange = app.Range("A1:A2")
        cellRange.Font.ColorIndex = 3

        intLine = 4

        sheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHead1").Value
        sheet.Range("B" & intLine).Value = rsLanguage.Fields("PrintWhoTransport").Value
        sheet.Range("C" & intLine).Value = rsLanguage.Fields("PrintFromWhereToWhere").Value
        sheet.Range("D" & intLine).Value = rsLanguage.Fields("PrintHead4").Value
        sheet.Range("E" & intLine).Value = rsLanguage.Fields("PrintHead5").Value

        cellRange = app.Range("A" & intLine & ":E" & intLine)

        cellRange.Borders.weight = Excel.XlBorderWeight.xlThin

        cellRange.Font.Bold = True
        cellRange.Interior.Color = 65535 'amarillo


        ' The loop increments before writing, so data starts at row 6 and row 5 stays blank; two
        ' records fill rows 6 and 7 and the total lands on row 9.
        intLine = 5

        While Not rsPartyTransport.EOF
            intLine = intLine + 1
            sheet.Range("A" & intLine).Value = rsPartyTransport.Fields("TransportName").Value
            sheet.Range("B" & intLine).Value = rsPartyTransport.Fields("TransportWhom").Value & ""
            sheet.Range("C" & intLine).Value = rsPartyTransport.Fields("TransportFromTo").Value & ""
            ' Format yields text in the cell, while the sum uses the raw field value.
            sheet.Range("D" & intLine).Value = Format(rsPartyTransport.Fields("TransportCost").Value, "###,##0.00")
            sheet.Range("E" & intLine).Value = rsPartyTransport.Fields("TransportNote").Value & ""

            sum = sum + rsPartyTransport.Fields("TransportCost").Value
            rsPartyTransport.MoveNext()
        End While

        intLine = intLine + 2

        sheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        sheet.Range("D" & intLine).Value = Format(sum, "###,##0.00")
        cellRange = app.Range("D" & intLine)
        cellRange.Font.Bold = True


        cellRange = sheet.Range("A4", "E" & intLine)
        cellRange.EntireColumn.AutoFit()

        ' The caption is written after AutoFit, so its length does not widen column A.
        sheet.Range("A1").Value = GroupBox4.Text

        ' The workbook stays open for the user after the references are dropped.
        app.Application.Visible = True
        app = Nothing
        wb = Nothing
        sheet = Nothing

    End Sub
#End Region


End Class
