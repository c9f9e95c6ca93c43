' Exports the party's audio-visual bookings from rsPartyAudioVisual either to a new Excel workbook
' or to a new landscape Word document, with column titles taken from rsLanguage. Both routines
' walk the recordset to EOF, writing one row per record and adding AudioVisualSumPrice to a
' running total that is printed two rows below the last record. They share the row counter
' intLine, the heading strHeading and the GroupBox4 caption used as title. ExcelWriteAV starts
' from the recordset's current position, while WriteAV rewinds it before sizing its table. Both
' leave the Office application open and visible for the user.
Imports Microsoft.Office.Interop

Imports VB = Microsoft.VisualBasic
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Booking rows shared by both exports; each export leaves it positioned at EOF.
    ''' </summary>
    Private rsPartyAudioVisual As ADODB.Recordset

#Region "Excel"
    ''' <summary>
    ''' Layout of worksheet 1: title in A1, heading in A2, column titles in row 4, records from row
    ''' 6 on, and the total two rows below the last record.
    ''' </summary>
    Private Sub ExcelWriteAV()

        Dim sngSum As Double
        Dim objExcel As Object
        Dim objWorkbook As Object
        Dim objWorksheet As Object
        Dim Range As Microsoft.Office.Interop.Excel.Range
        sngSum = 0.0
        ' Late-bound, so a new Excel instance is started on every call.
        objExcel = CreateObject("Excel.Application")
        objWorkbook = objExcel.Workbooks.Add
        objWorksheet = objWorkbook.Worksheets(1)
        ' objExcel.Range refers to the active sheet, which is the new workbook's first sheet, so
        ' columns C to E are right-aligned there.
        Range = objExcel.Range("C:E")
        Range.HorizontalAlignment = Excel.Constants.xlRight
        ' A1 stays empty until the end of the routine; the red font is applied to both cells now.
        objWorksheet.Range("A2").Value = Me.strHeading
        Range = objExcel.Range("A1:A2")
        Range.Font.ColorIndex = 3
        intLine = 4

        objWorksheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHead1").Value
        objWorksheet.Range("B" & intLine).Value = rsLanguage.Fields("PrintHead2").Value
        objWorksheet.Range("C" & intLine).Value = rsLanguage.Fields("PrintHead3").Value
        objWorksheet.Range("D" & intLine).Value = rsLanguage.Fields("PrintHead4").Value
        objWorksheet.Range("E" & intLine).Value = rsLanguage.Fields("PrintSupplier").Value
        objWorksheet.Range("F" & intLine).Value = rsLanguage.Fields("PrintEmail").Value
        objWorksheet.Range("G" & intLine).Value = rsLanguage.Fields("PrintPhone").Value
        objWorksheet.Range("H" & intLine).Value = rsLanguage.Fields("PrintContact").Value
        objWorksheet.Range("I" & intLine).Value = rsLanguage.Fields("PrintSupDate").Value
        objWorksheet.Range("J" & intLine).Value = rsLanguage.Fields("PrintSupTime").Value
        objWorksheet.Range("K" & intLine).Value = rsLanguage.Fields("PrintHead5").Value

        Range = objExcel.Range("A" & intLine & ":K" & intLine)
        Range.Borders.Weight = Excel.XlBorderWeight.xlThin
        Range.Font.Bold = True
        Range.Interior.Color = 65535
        ' The loop increments before writing, so the first record lands on row 6 and row 5 stays
        ' blank.
        intLine = 5

        Do While Not rsPartyAudioVisual.EOF

            intLine = intLine + 1

            ' Appending an empty string turns a Null text field into "" before it reaches the
            ' cell; the quantity in B is written as is.
            objWorksheet.Range("A" & intLine).Value = rsPartyAudioVisual.Fields("AudioVisualName").Value & ""
            objWorksheet.Range("B" & intLine).Value = rsPartyAudioVisual.Fields("AudioVisualQuantity").Value
            ' Format turns the amounts into text with grouped thousands and two decimals, so
            ' 1234.5 becomes 1,234.50 under a culture that groups with commas.
            objWorksheet.Range("C" & intLine).Value = Format(rsPartyAudioVisual.Fields("AudioVisualPrice").Value, "###,##0.00")
            objWorksheet.Range("D" & intLine).Value = Format(rsPartyAudioVisual.Fields("AudioVisualSumPrice").Value, "###,##0.00")
            objWorksheet.Range("E" & intLine).Value = rsPartyAudioVisual.Fields("AudioVisualSupplier").Value & ""
            objWorksheet.Range("F" & intLine).Value = rsPartyAudioVisual.Fields("AudioVisualSupplierMail").Value & ""
            objWorksheet.Range("G" & intLine).Value = rsPartyAudioVisual.Fields("AudioVisualSupplierPhone").Value & ""
            objWorksheet.Range("H" & intLine).Value = rsPartyAudioVisual.Fields("AudioVisualSupplierContact").Value & ""

            ' IsDate leaves the cell empty when the arrival date is Null or not a date; the time
            ' column is handled the same way.
            If IsDate(rsPartyAudioVisual.Fields("AudioVisualArrivalDate").Value) Then
                objWorksheet.Range("I" & intLine).Value = Format(rsPartyAudioVisual.Fields("AudioVisualArrivalDate").Value, mRecipe.m_strDateFormat)
            End If
            If IsDate(rsPartyAudioVisual.Fields("AudioVisualArrivalTime").Value) Then
                objWorksheet.Range("J" & intLine).Value = Format(rsPartyAudioVisual.Fields("AudioVisualArrivalTime").Value, mRecipe.m_strTimeFormat)
            End If

            objWorksheet.Range("K" & intLine).Value = rsPartyAudioVisual.Fields("AudioVisualNote").Value & ""

            ' The raw field value is added rather than the formatted text, so the total is not
            ' rounded per row.
            sngSum = sngSum + rsPartyAudioVisual.Fields("AudioVisualSumPrice").Value

            rsPartyAudioVisual.MoveNext()
        Loop


        ' One empty row separates the records from the total; with three records on rows 6 to 8,
        ' the total goes on row 10.
        intLine = intLine + 2
        objWorksheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        objWorksheet.Range("D" & intLine).Value = Format(sngSum, "###,##0.00")

        Range = objExcel.Range("D" & intLine)
        Range.Font.Bold = True

        Range = objWorksheet.Range("A4", "K" & intLine)
        ' EntireColumn widens all of columns A to K to fit their content, including the A2
        ' heading.
        Range.EntireColumn.AutoFit()

        ' The title is written after AutoFit, so column A is not widened to fit it.
        objWorksheet.Range("A1").Value = GroupBox4.Text

        ' Only the references are released below; the workbook stays open and unsaved in the
        ' visible Excel window.
        objExcel.Application.Visible = True
        objExcel = Nothing ' Setzen Sie die Variable auf Nothing.
        objWorkbook = Nothing ' Setzen Sie die Variable auf Nothing.
        objWorksheet = Nothing ' Setzen Sie die Variable auf Nothing.

    End Sub

#End Region

#Region "Word"
    ''' <summary>
    ''' Builds a landscape Word document in the form of WriteDecorations: the page header holds the
    ''' title, the heading and a one-row table of column titles, the body one row per audio-visual
    ''' booking and the total.
    ''' </summary>
    Private Sub WriteAV()

        Dim sum As Double = 0

        ' m_wdApp is a form-level field; each call starts a new Word instance through late
        ' binding.
        m_wdApp = CreateObject("word.application")
        ' From here, any failing call is skipped and execution continues with the next statement,
        ' so a bad cell or field does not stop the export.
        On Error Resume Next

        Dim doc As Word.Document
        doc = m_wdApp.Documents.Add
        m_wdApp.Application.Visible = True

        m_wdApp.ActiveWindow.ActivePane.View.Type = Word.WdViewType.wdPrintView
        m_wdApp.ActiveDocument.PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape
        ' Typing into the page header makes the title, heading and column-title table repeat on
        ' every page.
        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader

        m_wdApp.Selection.TypeText(GroupBox4.Text)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()
        m_wdApp.Selection.TypeText(strHeading)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        Range = doc.Paragraphs.Add().Range
        oTable1 = Range.Tables.Add(m_wdApp.Selection.Range, 1, 8)
        oTable1.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
        oTable1.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleSingle

        ' The column order differs from the Excel export: name, supplier, price, quantity, total,
        ' date, time, note.
        oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintHead1").Value
        oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintSupplier").Value
        oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintHead3").Value
        oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintHead2").Value
        oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintHead4").Value
        oTable1.Cell(1, 6).Range.Text = rsLanguage.Fields("PrintSupDate").Value
        oTable1.Cell(1, 7).Range.Text = rsLanguage.Fields("PrintSupTime").Value
        oTable1.Cell(1, 8).Range.Text = rsLanguage.Fields("PrintHead5").Value

        ' Back in the main body, so the booking table goes into the page content and not the
        ' header.
        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument

        ' Moving to the end and back lets RecordCount reflect all records and restarts the loop at
        ' the first record.
        rsPartyAudioVisual.MoveLast()
        rsPartyAudioVisual.MoveFirst()

        Range = doc.Paragraphs.Add().Range
        ' The two extra rows hold a blank spacer and the total.
        oTable2 = Range.Tables.Add(m_wdApp.Selection.Range, rsPartyAudioVisual.RecordCount + 2, 8)
        oTable2.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleNone
        oTable2.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleNone
        ' Table rows are numbered from 1, so the counter starts at 0 and is incremented before
        ' each write.
        intLine = 0

        While Not rsPartyAudioVisual.EOF
            intLine = intLine + 1

            oTable2.Cell(intLine, 1).Range.Text = rsPartyAudioVisual.Fields("AudioVisualName").Value
            oTable2.Cell(intLine, 2).Range.Text = rsPartyAudioVisual.Fields("AudioVisualSupplier").Value
            oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyAudioVisual.Fields("AudioVisualPrice").Value, "###,##0.00")
            oTable2.Cell(intLine, 4).Range.Text = rsPartyAudioVisual.Fields("AudioVisualQuantity").Value
            oTable2.Cell(intLine, 5).Range.Text = Format(rsPartyAudioVisual.Fields("AudioVisualSumPrice").Value, "###,##0.00")
            If IsDate(rsPartyAudioVisual.Fields("AudioVisualArrivalDate").Value) Then oTable2.Cell(intLine, 6).Range.Text = Format(rsPartyAudioVisual.Fields("AudioVisualArrivalDate").Value, m_strDateFormat)
            If IsDate(rsPartyAudioVisual.Fields("AudioVisualArrivalTime").Value) Then oTable2.Cell(intLine, 7).Range.Text = Format(rsPartyAudioVisual.Fields("AudioVisualArrivalTime").Value, m_strTimeFormat)
            oTable2.Cell(intLine, 8).Range.Text = rsPartyAudioVisual.Fields("AudioVisualNote").Value & ""

            sum = sum + rsPartyAudioVisual.Fields("AudioVisualSumPrice").Value
            rsPartyAudioVisual.MoveNext()
        End While
        ' With three records on rows 1 to 3, row 4 stays blank and the total lands in row 5, the
        ' last of RecordCount + 2 rows.
        intLine = intLine + 2
        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        oTable2.Cell(intLine, 5).Range.Text = Format(sum, "###,##0.00")

        ' Only the reference is dropped; the document stays open, unsaved, in the visible Word
        ' window.
        m_wdApp = Nothing

    End Sub
#End Region

End Class
