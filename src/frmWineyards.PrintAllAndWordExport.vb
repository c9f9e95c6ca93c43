Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Partial Public Class frmWineyards
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Prints rows from wherever rsWineyards currently stands, not from the first record. Each call
    ''' writes the column headings and then one row per record. It stops at the first page break or
    ''' at the end of the recordset, so one call fills at most one page.
    ''' </summary>
    Private Sub PrintAllWineyards()

        ' The headings are printed on every call, so each page opens with the column titles, and
        ' PrintHeading leaves font size 8 set for the rows.
        PrintHeading()

        With cPrint
            ' If the recordset is already at EOF, no rows print and control goes straight to the
            ' closing check below.
            Do Until rsWineyards.EOF
                ' Appending "" turns a Null field into an empty string.
                .pPrint(rsWineyards.Fields("WineryName").Value & "", 30, True)
                ' The x positions 30, 350, 500, 700 and 850 match those in PrintHeading, so a
                ' column moved in one place must be moved in the other.
                .pPrint(rsWineyards.Fields("WineryCountry").Value & "", 350, True)
                .pPrint(rsWineyards.Fields("WineRegion").Value & "", 500, True)
                .pPrint(rsWineyards.Fields("WineryPhone").Value & "", 700, True)
                ' The earlier cells pass True to keep the line open for the next column; this last
                ' cell passes False, which ends the row.
                .pPrint(rsWineyards.Fields("WineryInternet").Value & "", 850, False)
                ' At a page break the loop moves past the printed record and exits, so the next call
                ' picks up from the following record.
                If .pEndOfPage() Then
                    .pFooter("")
                    .pNewPage()
                    rsWineyards.MoveNext()
                    Exit Do
                Else
                    rsWineyards.MoveNext()
                End If
            Loop

            ' The closing footer and end of document are sent only once, after the last page.
            If .HasMorePages = False Then
                ' Both exits from the loop reach this check. While HasMorePages is still True, the
                ' document is left open for the next call to continue it.
                .pFooter("")
                .pEndDoc()
            End If
        End With


    End Sub

	''' <summary>
	''' Exports the whole list to a new, visible Word document. It puts a one-row title table in the
	''' page header and a credit line in the footer. It then adds a body table with one row per
	''' record, filled from the first record whatever the recordset's current position.
	''' </summary>
	Private Sub WriteAllWineyards()

        Dim objdoc As Word.Document
        Dim objtable As Word.Table
        Dim objTable2 As Word.Table
        Dim objwordrange As Word.Range

        Dim recCount As Integer

        ' Each call starts a new Word instance through late binding and stores it in m_wdApp,
        ' replacing any earlier reference. Nothing here closes Word, so it stays open for the
        ' user.
        m_wdApp = CreateObject("word.application")

        With m_wdApp

            objdoc = .Documents.Add
            .Application.Visible = True
            ' The title table is placed in the page header so the column titles repeat on every
            ' page.
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader
            .ActiveWindow.Selection.Font.Bold = True
            .ActiveWindow.Selection.Font.Size = 8


            ' Both tables are added through this range's Tables collection, but the first
            ' argument, the current selection, decides where each one lands: first the header,
            ' then the main text.
            objwordrange = objdoc.Paragraphs.Add.Range
            ' Five columns, one for each field written into the body rows below.
            objtable = objwordrange.Tables.Add(.Selection.Range, 1, 5)

            objtable.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle

            .ActiveWindow.Selection.Font.Bold = True
            ' The titles come from rsLanguage with the same labels and column order as
            ' PrintHeading, so printed and exported lists carry the same headings.
            objtable.Cell(1, 1).Range.Text = rsLanguage.Fields("Label6").Value
            objtable.Cell(1, 2).Range.Text = rsLanguage.Fields("Label4").Value
            objtable.Cell(1, 3).Range.Text = rsLanguage.Fields("Label5").Value
            objtable.Cell(1, 4).Range.Text = rsLanguage.Fields("Label10").Value
            objtable.Cell(1, 5).Range.Text = rsLanguage.Fields("Label13").Value

            .ActiveWindow.Selection.Font.Bold = False

            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageFooter
            .ActiveWindow.Selection.Font.Size = 8
            .Selection.ParagraphFormat.Alignment = Word.WdHorizontalLineAlignment.wdHorizontalLineAlignCenter
            .Selection.TypeText(Text:="This page is printed by the GoodLife program - www.goodlife-wine.example")

            ' Return to the main text before adding the body table, or it would land in the
            ' footer.
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument
            .ActiveWindow.Selection.Font.Size = 8


            ' The body table is sized from RecordCount, so the recordset must report a real count;
            ' a cursor that returns -1 would fail here.
            objTable2 = objwordrange.Tables.Add(.Selection.Range, rsWineyards.RecordCount, 5)
            ' Rewind first, because printing or an earlier pass may have left the recordset at
            ' EOF.
            rsWineyards.MoveFirst()
            ' Word table rows and cells are numbered from 1.
            recCount = 1

            ' The body table was created with RecordCount rows, so each record fills exactly one
            ' existing row.
            Do While Not rsWineyards.EOF
                objTable2.Cell(recCount, 1).Range.Text = rsWineyards.Fields("WineryName").Value & ""
                objTable2.Cell(recCount, 2).Range.Text = rsWineyards.Fields("WineryCountry").Value & ""
                objTable2.Cell(recCount, 3).Range.Text = rsWineyards.Fields("WineRegion").Value & ""
                objTable2.Cell(recCount, 4).Range.Text = rsWineyards.Fields("WineryPhone").Value & ""
                objTable2.Cell(recCount, 5).Range.Text = rsWineyards.Fields("WineryInternet").Value & ""
                ' With three records, rows 1, 2 and 3 are filled and recCount ends at 4.
                recCount = recCount + 1
                rsWineyards.MoveNext()
            Loop

        End With

    End Sub

	''' <summary>
	''' Exports only the record rsWineyards is positioned on, so the caller must select a row first.
	''' Each line is typed at the Word selection. The labels come from the form's own controls,
	''' unlike WriteAllWineyards, which reads them from rsLanguage.
	''' </summary>
	Private Sub WriteWineyard()

        m_wdApp = CreateObject("word.application")

        With m_wdApp

            .Documents.Add()
            .Application.Visible = True

            ' Font settings apply to the text typed after them, so each change lasts until the
            ' next one.
            .ActiveWindow.Selection.Font.Size = 12
            .ActiveWindow.Selection.Font.Bold = True
            ' Chr(9) puts a tab between each label and its value, so the values line up at the tab
            ' stop.
            .Selection.TypeText(Text:=Label6.Text & Chr(9) & rsWineyards.Fields("WineryName").Value & " (" & rsWineyards.Fields("WineryCountry").Value & ")")
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=Label1.Text & Chr(9) & rsWineyards.Fields("WineryCountry").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=Label5.Text & Chr(9) & rsWineyards.Fields("WineRegion").Value & "")
            ' Bold is switched off only after the region line, so the name, country and region
            ' block is bold.
            .ActiveWindow.Selection.Font.Bold = False
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()

            .ActiveWindow.Selection.Font.Size = 10
            .Selection.TypeText(Text:=Label8.Text)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=rsWineyards.Fields("WineryAddress").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=Label9.Text & Chr(9) & rsWineyards.Fields("WineryContact").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=Label10.Text & Chr(9) & rsWineyards.Fields("WineryPhone").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=Label11.Text & Chr(9) & rsWineyards.Fields("WineryFax").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=Label12.Text & Chr(9) & rsWineyards.Fields("WineryEmail").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=Label13.Text & Chr(9) & rsWineyards.Fields("WineryInternet").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()

            .ActiveWindow.Selection.Font.Bold = True
            .Selection.TypeText(Text:=Frame2.Text)
            .ActiveWindow.Selection.Font.Bold = False
            .ActiveWindow.Selection.TypeParagraph()
            ' IIf reads the field as a Boolean. The literal "Yes" or "No" is written, not text
            ' from the language table.
            .Selection.TypeText(Text:=Label14.Text & Chr(9) & IIf(rsWineyards.Fields("OvernightStay").Value, "Yes", "No"))
            .ActiveWindow.Selection.TypeParagraph()
            ' The price is written as stored, not formatted to two decimals the way ShowWinery
            ' shows it.
            .Selection.TypeText(Text:=Label15.Text & Chr(9) & rsWineyards.Fields("OvernightStayPrice").Value & " " & rsWineyards.Fields("OvernightStayCurrency").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()

            .Selection.TypeText(Text:=Frame3.Text)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=Label23.Text & Chr(9) & IIf(rsWineyards.Fields("Holiday").Value, "Yes", "No"))
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=Label22.Text & Chr(9) & rsWineyards.Fields("HolidayPrice").Value & " " & rsWineyards.Fields("HolidayCurrency").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()

            .ActiveWindow.Selection.Font.Bold = True
            .Selection.TypeText(Text:=Frame4.Text)
            .ActiveWindow.Selection.Font.Bold = False
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=Label28.Text & Chr(9) & IIf(rsWineyards.Fields("WineTaste").Value, "Yes", "No"))
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=Label27.Text & Chr(9) & rsWineyards.Fields("WineTastePrice").Value & " " & rsWineyards.Fields("WineTasteCurrency").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()

            ' No paragraph mark follows the description, so the document ends with its text.
            .Selection.TypeText(Text:=Label7.Text)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=rsWineyards.Fields("WineryDescription").Value & "")

        End With

    End Sub

End Class
