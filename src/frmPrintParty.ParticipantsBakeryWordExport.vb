' Builds two landscape Word reports from this form's ADO recordsets: a participant list with
' invitation marks, and a bakery item list with a cost total. Each method starts Word, writes the
' GroupBox4 caption and strHeading into the page header, and adds a one-row caption table there,
' filled from rsLanguage. It then returns to the main body and adds a table with one row per
' record. The methods share the form fields m_wdApp, Range, oTable1, oTable2 and intLine.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Excel
Imports ADODB


Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaves Word open and visible so the user can print or save the participant list.
    ''' </summary>
    Private Sub WriteParticipants()

        m_wdApp = CreateObject("word.application")

        ' From here on, any failing Word or recordset call is skipped and the next line runs, so a
        ' bad field leaves its cell blank instead of stopping the export.
        On Error Resume Next

        With m_wdApp
            Dim wdDoc As Word.Document

            'Start Word and open the document template.
            wdDoc = .Documents.Add

            .Application.Visible = True

            .ActiveWindow.ActivePane.View.Type = WdViewType.wdPrintView
            .ActiveDocument.PageSetup.Orientation = WdOrientation.wdOrientLandscape
            ' While the view is on the header, Selection sits in the page header, so the text and
            ' caption table below are placed there and repeat on every page.
            .ActiveWindow.ActivePane.View.SeekView = WdSeekView.wdSeekCurrentPageHeader

            .Selection.TypeText(Text:=GroupBox4.Text)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=strHeading)
            .ActiveWindow.Selection.TypeParagraph()


            'Define a range at the end of the document.
            Range = wdDoc.Paragraphs.Add.Range

            ' The table is placed at the current selection, which is in the header, and not at the
            ' new paragraph in Range.
            oTable1 = Range.Tables.Add(.Selection.Range, 1, 8)

            'Define the table style
            oTable1.Borders.OutsideLineStyle = WdLineStyle.wdLineStyleSingle
            oTable1.Borders.InsideLineStyle = WdLineStyle.wdLineStyleSingle

            oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintGuestName").Value
            oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintAddres").Value
            oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintEmail").Value
            oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintPhone").Value
            oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("SpecialAttention").Value
            oTable1.Cell(1, 6).Range.Text = rsLanguage.Fields("InvitePrOutlook").Value
            oTable1.Cell(1, 7).Range.Text = rsLanguage.Fields("InvitePrPost").Value
            oTable1.Cell(1, 8).Range.Text = rsLanguage.Fields("InvitationAccepted").Value

            ' Switching back to the main document moves the selection into the body, where the
            ' data table is placed.
            .ActiveWindow.ActivePane.View.SeekView = WdSeekView.wdSeekMainDocument

            ' Moving to the last record and back before RecordCount is read leaves the cursor on
            ' the first record for the loop.
            rsPartyParticipants.MoveLast()
            rsPartyParticipants.MoveFirst()

            Range = wdDoc.Paragraphs.Add.Range
            ' The table gets exactly one row per participant, so intLine runs from 1 to
            ' RecordCount.
            oTable2 = Range.Tables.Add(.Selection.Range, rsPartyParticipants.RecordCount, 8)

            'Define the table style
            oTable2.Borders.OutsideLineStyle = WdLineStyle.wdLineStyleSingle
            oTable2.Borders.InsideLineStyle = WdLineStyle.wdLineStyleSingle

            intLine = 0

            While Not rsPartyParticipants.EOF
                intLine = intLine + 1

                ' Appending "" turns a null database value into empty text before it is written to
                ' the cell.
                oTable2.Cell(intLine, 1).Range.Text = rsPartyParticipants.Fields("ParticipantFirstName").Value & "  " & rsPartyParticipants.Fields("ParticipantLastName").Value & ""
                oTable2.Cell(intLine, 2).Range.Text = rsPartyParticipants.Fields("ParticipantAddress1").Value & ""
                oTable2.Cell(intLine, 3).Range.Text = rsPartyParticipants.Fields("ParticipantMail").Value & ""
                oTable2.Cell(intLine, 4).Range.Text = rsPartyParticipants.Fields("ParticipantPhone").Value & ""
                oTable2.Cell(intLine, 5).Range.Text = rsPartyParticipants.Fields("ParticipantAttention").Value & ""

                ' Only a true flag writes an "X"; a false flag leaves the cell empty.
                If rsPartyParticipants.Fields("ParticipantInvited").Value Then oTable2.Cell(intLine, 6).Range.Text = "X"
                If rsPartyParticipants.Fields("ParticipantsInvitedPost").Value Then oTable2.Cell(intLine, 7).Range.Text = "X"
                If rsPartyParticipants.Fields("ParticipantAccepted").Value Then oTable2.Cell(intLine, 8).Range.Text = "X"

                rsPartyParticipants.MoveNext()
            End While

        End With

        ' Dropping the reference does not close Word, which stays open showing the document.
        m_wdApp = Nothing

    End Sub
    ''' <summary>
    ''' Follows the same header and caption steps as WriteParticipants, then lists bakery items and
    ''' a cost total.
    ''' </summary>
    Private Sub WriteBakery()

        Dim dblCostsTotal As Double

        dblCostsTotal = 0

        m_wdApp = CreateObject("word.application")

        On Error Resume Next

        With m_wdApp
            Dim wdDoc As Word.Document

            'Start Word and open the document template.
            wdDoc = .Documents.Add

            .Application.Visible = True

            .ActiveWindow.ActivePane.View.Type = WdViewType.wdPrintView
            .ActiveDocument.PageSetup.Orientation = WdOrientation.wdOrientLandscape
            .ActiveWindow.ActivePane.View.SeekView = WdSeekView.wdSeekCurrentPageHeader

            .Selection.TypeText(Text:=GroupBox4.Text)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=strHeading)
            .ActiveWindow.Selection.TypeParagraph()

            'Define a range at the end of the document.
            Range = wdDoc.Paragraphs.Add.Range

            oTable1 = Range.Tables.Add(.Selection.Range, 1, 8)

            'Define the table style
            oTable1.Borders.OutsideLineStyle = WdLineStyle.wdLineStyleSingle
            oTable1.Borders.InsideLineStyle = WdLineStyle.wdLineStyleSingle

            oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintHead1").Value
            oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintSupplier").Value
            oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintHead3").Value
            oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintHead2").Value
            oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintHead4").Value
            oTable1.Cell(1, 6).Range.Text = rsLanguage.Fields("PrintSupDate").Value
            oTable1.Cell(1, 7).Range.Text = rsLanguage.Fields("PrintSupTime").Value
            oTable1.Cell(1, 8).Range.Text = rsLanguage.Fields("PrintHead5").Value


            .ActiveWindow.ActivePane.View.SeekView = WdSeekView.wdSeekMainDocument

            ' The recordset is moved to the last record and back before RecordCount sizes the
            ' table.
            rsPartyBakery.MoveLast()
            rsPartyBakery.MoveFirst()

            'Define a range at the end of the document.
            Range = wdDoc.Paragraphs.Add.Range

            ' Two extra rows leave a blank row and a total row. For example, 3 items give 5 rows:
            ' items in rows 1–3, row 4 blank, total in row 5.
            oTable2 = Range.Tables.Add(.Selection.Range, CInt(rsPartyBakery.RecordCount + 2), 8)

            'Define the table style
            oTable2.Borders.OutsideLineStyle = WdLineStyle.wdLineStyleNone
            ' Unlike the participant table, the body table has no borders.
            oTable2.Borders.InsideLineStyle = WdLineStyle.wdLineStyleNone

            rsPartyBakery.MoveFirst()

            intLine = 0

            While Not rsPartyBakery.EOF
                intLine = intLine + 1

                oTable2.Cell(intLine, 1).Range.Text = rsPartyBakery.Fields("BakeryName").Value
                oTable2.Cell(intLine, 2).Range.Text = rsPartyBakery.Fields("BakerySupplier").Value
                ' The format gives thousands grouping and two decimals, for example 1234.5 becomes
                ' "1,234.50", with separators taken from the current culture.
                oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyBakery.Fields("BakeryCost").Value, "###,##0.00")
                oTable2.Cell(intLine, 4).Range.Text = rsPartyBakery.Fields("BakeryQuantity").Value
                oTable2.Cell(intLine, 5).Range.Text = rsPartyBakery.Fields("BakeryCostTot").Value
                ' Date and time cells are filled only when the value can be read as a date, so
                ' null or invalid values leave the cell empty.
                If IsDate(rsPartyBakery.Fields("BakeryArrivalDate").Value) Then oTable2.Cell(intLine, 6).Range.Text = Format(rsPartyBakery.Fields("BakeryArrivalDate").Value, m_strDateFormat)
                If IsDate(rsPartyBakery.Fields("BakeryArrivalTime").Value) Then oTable2.Cell(intLine, 7).Range.Text = Format(rsPartyBakery.Fields("BakeryArrivalTime").Value, m_strTimeFormat)
                oTable2.Cell(intLine, 8).Range.Text = rsPartyBakery.Fields("BakeryNotes").Value & ""

                ' If BakeryCostTot is null, the addition fails and is skipped, so that row adds
                ' nothing to the total.
                dblCostsTotal = dblCostsTotal + rsPartyBakery.Fields("BakeryCostTot").Value

                rsPartyBakery.MoveNext()
            End While

        End With

        ' After the loop intLine holds the last item row. Adding 2 skips the blank row and lands
        ' on the final table row.
        intLine = intLine + 2

        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        ' The sum is written under column 5, the column that holds each row's BakeryCostTot.
        oTable2.Cell(intLine, 5).Range.Text = Format(dblCostsTotal, "###,##0.00")

        m_wdApp = Nothing

    End Sub

End Class
