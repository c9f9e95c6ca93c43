' Prints six party-planning sheets (promotional items, extras, cleaning, gifts, bakery and
' attire), each through the shared cPrint object and its own ADO recordset. Every method is built
' the same way: it prints the group title, strHeading and a bold row of column headings taken from
' rsLanguage, then prints one row per record until the recordset ends or pEndOfPage returns True.
' When the page fills, the method prints a footer, advances the recordset, calls pNewPage and
' returns, so a later call carries on from the next record. Each method keeps a Static running
' total across these calls and prints it after the last row, then calls pEndDoc when HasMorePages
' is False. It rewinds its recordset with MoveFirst, so the next run starts again at the first
' record.
Option Explicit On
Imports ADODB

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    '=========================================================================
    '= Print Class
    '=========================================================================

    '===============================================================================================
    '=                          PRINT PARTY
    '===============================================================================================

    Private Sub PrintPromotional()

        Static dblPriceTotal As Double

        ' The total is kept between calls and cleared once it has been printed, so it sums
        ' every row of the sheet.

        With cPrint

            ' The heading block runs at the start of every call, so each page of a sheet repeats
            ' the group title, strHeading and the column headings.
            .FontSize = 10
            .pPrint()
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint()
            ' Heading captions are read by field name from the current row of rsLanguage. Their x
            ' positions (30, 200, 400, 600, 700, 900) match the x positions of the data calls in
            ' the loop below.
            .pPrint(rsLanguage.Fields("PrintHead1").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintSupplied").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintSupplier").Value, 400, True)
            .pPrint(rsLanguage.Fields("PrintHead4").Value, 600, True)
            .pPrint(rsLanguage.Fields("PrintFromTo").Value, 700, True)
            .pPrint(rsLanguage.Fields("PrintFromToTime").Value, 900)
            ' The rule runs from x 30 to PageWidth - 30, leaving the same margin on both sides;
            ' with a width of 850 it spans 30 to 820.
            .pLine(30, cPrint.PageWidth - 30, 1, True)
            .FontBold = False
            .FontSize = 10
            .pPrint()

            ' The loop starts at the recordset's current row, not at its first row. On a continued
            ' page, that is the row after the last one printed.
            Do While Not rsPartyPromotional.EOF

                .pPrint(rsPartyPromotional.Fields("PromotionalName").Value, 30, True)
                ' The description is bounded from 200 to 380, so it stops before the supplier
                ' column at 400. The supplier is bounded from 400 to 495.
                .pPrintM(rsPartyPromotional.Fields("PromotionalDescription").Value & "", 200, 380, False, True)
                .pPrintM(rsPartyPromotional.Fields("PromotionalSupplier").Value, 400, 495, False, True)
                ' "###,##0.00" groups thousands and keeps two decimals, so 1234.5 prints as
                ' "1,234.50" and 0 prints as "0.00". The price is right-aligned to x 650.
                .pRightJust(Format(rsPartyPromotional.Fields("PromotionalPrice").Value, "###,##0.00"), 650, True)
                ' The date range prints only when both ends pass IsDate. A filled from-date with
                ' an empty to-date leaves the column blank.
                If IsDate(rsPartyPromotional.Fields("PromotionalFromDate").Value) And IsDate(rsPartyPromotional.Fields("PromotionalToDate").Value) Then
                    .pPrint(Format(rsPartyPromotional.Fields("PromotionalFromDate").Value, mRecipe.m_strDateFormat) & " - " & Format(rsPartyPromotional.Fields("PromotionalToDate").Value, mRecipe.m_strDateFormat), 700, True)
                End If
                If IsDate(rsPartyPromotional.Fields("PromotionalFromTime").Value) And IsDate(rsPartyPromotional.Fields("PromotionalToTime").Value) Then
                    .pPrint(Format(rsPartyPromotional.Fields("PromotionalFromTime").Value, mRecipe.m_strTimeFormat) & " - " & Format(rsPartyPromotional.Fields("PromotionalToTime").Value, mRecipe.m_strTimeFormat), 900, True)
                End If
                ' The unformatted field value is added to the total, so rounding in the printed
                ' text does not affect the sum.
                dblPriceTotal = dblPriceTotal + rsPartyPromotional.Fields("PromotionalPrice").Value

                ' Before leaving on a full page, the footer is printed and the cursor is moved on.
                ' This means the next call neither reprints this row nor adds its price a second
                ' time.
                If .pEndOfPage Then
                    .pFooter()
                    rsPartyPromotional.MoveNext()
                    .pNewPage()
                    Exit Sub
                End If

                rsPartyPromotional.MoveNext()

            Loop

            ' This point is reached only after the last record is printed, so the sum line appears
            ' once, at the end of the sheet.
            .pPrint()
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            .pRightJust(Format(dblPriceTotal, "###,##0.00"), 650)
            ' Clearing the Static total here lets a later printout start again from zero.
            dblPriceTotal = 0
            ' The footer and pEndDoc run only when HasMorePages is False.
            If Not .HasMorePages Then
                .pFooter()
                .pEndDoc()
            End If

        End With

        ' The rewind happens only when the loop finishes. An early Exit Sub on a full page leaves
        ' the cursor where the next page should resume.
        rsPartyPromotional.MoveFirst()

    End Sub


    '===============================================================================================
    '=                          PRINT PARTY
    '===============================================================================================

    Private Sub PrintExtra()


        ' Same paging scheme as PrintPromotional: one page per call, resumed from the current row
        ' of rsPartyExtra, with the total kept across calls until it is printed.
        Static dblPriceTotal As Double


        With cPrint

            ' The header is rebuilt on each call, as in PrintPromotional. Here the columns are 30,
            ' 200, 400, 550 and 650, with no date or time columns.
            .FontSize = 10
            .pPrint()
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint()
            .pPrint(rsLanguage.Fields("PrintHead1").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintSupplied").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintSupplier").Value, 400, True)
            .pPrint(rsLanguage.Fields("PrintHead4").Value, 550, True)
            .pPrint(rsLanguage.Fields("PrintHead5").Value, 650)
            .pLine(30, cPrint.PageWidth - 30, 1, True)
            .FontBold = False
            .FontSize = 10
            .pPrint()

            ' Printing resumes from the current row of rsPartyExtra, which is the row after the
            ' one that ended the previous page.
            Do While Not rsPartyExtra.EOF

                .pPrint(rsPartyExtra.Fields("ExtraName").Value, 30, True)
                .pPrintM(rsPartyExtra.Fields("ExtraDescription").Value & "", 200, 380, False, True)
                .pPrintM(rsPartyExtra.Fields("ExtraSupplier").Value, 400, 495, False, True)
                ' The price is right-aligned to x 600, which keeps it clear of the note column
                ' that starts at 650.
                .pRightJust(Format(rsPartyExtra.Fields("ExtraPrice").Value, "###,##0.00"), 600, True)
                ' The note is bounded from 650 to 900 and is the last call for the row.
                .pPrintM(rsPartyExtra.Fields("ExtraNote").Value & "", 650, 900, False, False)
                dblPriceTotal = dblPriceTotal + rsPartyExtra.Fields("ExtraPrice").Value

                If .pEndOfPage Then
                    .pFooter()
                    ' The cursor advances before Exit Sub. Without this, the row just printed
                    ' would start the next page and be counted twice.
                    rsPartyExtra.MoveNext()
                    .pNewPage()
                    Exit Sub
                End If

                rsPartyExtra.MoveNext()

            Loop

            .pPrint()
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            ' The total is right-aligned at 600, the same edge as the row prices, so it lines up
            ' under the price column.
            .pRightJust(Format(dblPriceTotal, "###,##0.00"), 600)
            dblPriceTotal = 0
            If Not .HasMorePages Then
                .pFooter()
                .pEndDoc()
            End If

        End With

        ' This rewind is reached only after the whole sheet has printed.
        rsPartyExtra.MoveFirst()

    End Sub


    '===============================================================================================
    '=                          PRINT PARTY
    '===============================================================================================

    Private Sub PrintCleaning()

        ' The running total is kept across page calls and reset after it is printed, as on the
        ' other sheets.
        Static dblPriceTotal As Double


        With cPrint

            .FontSize = 10
            .pPrint()
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint()
            .pPrint(rsLanguage.Fields("PrintHead1").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintSupplied").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintSupplier").Value, 400, True)
            .pPrint(rsLanguage.Fields("PrintHead4").Value, 550, True)
            ' The cleaning sheet adds a date column at 600 and moves notes to 650, so the price is
            ' right-aligned at 550.
            .pPrint(rsLanguage.Fields("PrintSupDate").Value, 600, True)
            .pPrint(rsLanguage.Fields("PrintHead5").Value, 650)
            .pLine(30, cPrint.PageWidth - 30, 1, True)
            .FontBold = False
            .FontSize = 10
            .pPrint()

            Do While Not rsPartyCleaning.EOF

                .pPrint(rsPartyCleaning.Fields("CleaningName").Value, 30, True)
                .pPrintM(rsPartyCleaning.Fields("CleaningDescription").Value & "", 200, 380, False, True)
                .pPrintM(rsPartyCleaning.Fields("CleaningSupplier").Value, 400, 495, False, True)
                .pRightJust(Format(rsPartyCleaning.Fields("CleaningPrice").Value, "###,##0.00"), 550, True)
                ' The date value is passed straight to pPrint, without a date format or an IsDate
                ' check.
                .pPrint(rsPartyCleaning.Fields("CleaningDate").Value, 600, True)
                .pPrintM(rsPartyCleaning.Fields("CleaningNote").Value & "", 650, 900, False, False)
                ' A page break stores its part of the total here, and the next call keeps adding
                ' to it.
                dblPriceTotal = dblPriceTotal + rsPartyCleaning.Fields("CleaningPrice").Value

                If .pEndOfPage Then
                    .pFooter()
                    ' The cursor advances before returning, so the next page starts at the
                    ' following cleaning row.
                    rsPartyCleaning.MoveNext()
                    .pNewPage()
                    Exit Sub
                End If

                rsPartyCleaning.MoveNext()

            Loop

            .pPrint()
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            ' The sum is right-aligned to 550, the edge used for each price row.
            .pRightJust(Format(dblPriceTotal, "###,##0.00"), 550)
            dblPriceTotal = 0
            If Not .HasMorePages Then
                .pFooter()
                .pEndDoc()
            End If

        End With

        ' Rewinding after the sheet is complete lets it be printed again from the first row.
        rsPartyCleaning.MoveFirst()

    End Sub


    '===============================================================================================
    '=                          PRINT PARTY
    '===============================================================================================

    Private Sub PrintGifts()

        Static dblPriceTotal As Double


        With cPrint

            .FontSize = 10
            .pPrint()
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint()
            .pPrint(rsLanguage.Fields("PrintHead1").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintSupplied").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintSupplier").Value, 400, True)
            ' The gift sheet has no date column, so its price sits at 550 and its notes start at
            ' 600.
            .pPrint(rsLanguage.Fields("PrintHead4").Value, 500, True)
            .pPrint(rsLanguage.Fields("PrintHead5").Value, 600)
            .pLine(30, cPrint.PageWidth - 30, 1, True)
            .FontBold = False
            .FontSize = 10
            .pPrint()

            ' The loop carries on from wherever rsPartyGifts was left, whether on the first call
            ' or after a page break.
            Do While Not rsPartyGifts.EOF

                .pPrint(rsPartyGifts.Fields("GiftName").Value, 30, True)
                .pPrintM(rsPartyGifts.Fields("GiftDescription").Value & "", 200, 380, False, True)
                .pPrintM(rsPartyGifts.Fields("GiftSupplier").Value, 400, 495, False, True)
                .pRightJust(Format(rsPartyGifts.Fields("GiftPrice").Value, "###,##0.00"), 550, True)
                ' Notes run from 600 to 900. Appending "" passes the value to pPrintM as a string.
                .pPrintM(rsPartyGifts.Fields("GiftNotes").Value & "", 600, 900, False, False)
                ' With prices 10.5 and 20, the total reaches 30.5 and later prints as "30.50".
                dblPriceTotal = dblPriceTotal + rsPartyGifts.Fields("GiftPrice").Value

                If .pEndOfPage Then
                    .pFooter()
                    ' The cursor moves past the printed row before the new page is started.
                    rsPartyGifts.MoveNext()
                    .pNewPage()
                    Exit Sub
                End If

                rsPartyGifts.MoveNext()

            Loop

            .pPrint()
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            ' The sum is right-aligned at 550, matching the gift price column.
            .pRightJust(Format(dblPriceTotal, "###,##0.00"), 550)
            dblPriceTotal = 0
            If Not .HasMorePages Then
                .pFooter()
                .pEndDoc()
            End If

        End With

        ' The recordset returns to its first row only after the sheet is finished.
        rsPartyGifts.MoveFirst()

    End Sub


    '===============================================================================================
    '=                           PRINT PARTY
    '===============================================================================================

    Private Sub PrintBakery()

        Static dblPriceTotal As Double


        With cPrint

            .FontSize = 10
            .pPrint()
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint()
            .pPrint(rsLanguage.Fields("PrintHead1").Value, 30, True)
            ' The bakery layout is narrower: supplier at 100, two numeric columns at 200 and 250,
            ' a total at 300, date at 350, time at 450 and notes at 500.
            .pPrint(rsLanguage.Fields("PrintSupplier").Value, 100, True)
            .pPrint(rsLanguage.Fields("PrintHead3").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintHead2").Value, 250, True)
            .pPrint(rsLanguage.Fields("PrintHead4").Value, 300, True)
            .pPrint(rsLanguage.Fields("PrintSupDate").Value, 350, True)
            .pPrint(rsLanguage.Fields("PrintSupTime").Value, 450, True)
            .pPrint(rsLanguage.Fields("PrintHead5").Value, 500)
            .pLine(30, cPrint.PageWidth - 30, 1, True)
            .FontBold = False
            .FontSize = 10
            .pPrint()

            Do While Not rsPartyBakery.EOF

                .pPrint(rsPartyBakery.Fields("BakeryName").Value, 30, True)
                ' The supplier is right-aligned to x 180 instead of being printed from the left
                ' edge.
                .pRightJust(rsPartyBakery.Fields("BakerySupplier").Value & "", 180, True)
                ' Unit cost ends at 230, quantity at 280 and the row total at 320, each within its
                ' own heading span.
                .pRightJust(Format(rsPartyBakery.Fields("BakeryCost").Value, "###,##0.00"), 230, True)
                .pRightJust(rsPartyBakery.Fields("BakeryQuantity").Value, 280, True)
                .pRightJust(Format(rsPartyBakery.Fields("BakeryCostTot").Value, "###,##0.00"), 320, True)
                ' Arrival date and time are each checked on their own, so one can print while the
                ' other stays blank.
                If IsDate(rsPartyBakery.Fields("BakeryArrivalDate").Value) Then
                    .pPrint(Format(rsPartyBakery.Fields("BakeryArrivalDate").Value, mRecipe.m_strDateFormat), 350, True)
                End If
                If IsDate(rsPartyBakery.Fields("BakeryArrivalTime").Value) Then
                    .pPrint(Format(rsPartyBakery.Fields("BakeryArrivalTime").Value, mRecipe.m_strTimeFormat), 450, True)
                End If
                .pPrintM(rsPartyBakery.Fields("BakeryNotes").Value & "", 500, 900, False, False)
                ' The sheet total adds BakeryCostTot, the column ending at 320, not the unit cost.
                ' Rows with totals of 10.00 and 5.50 sum to 15.50.
                dblPriceTotal = dblPriceTotal + rsPartyBakery.Fields("BakeryCostTot").Value

                If .pEndOfPage Then
                    .pFooter()
                    ' The cursor advances before pNewPage, so the row that filled the page is not
                    ' repeated.
                    rsPartyBakery.MoveNext()
                    .pNewPage()
                    Exit Sub
                End If

                rsPartyBakery.MoveNext()

            Loop

            .pPrint()
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            ' The sum is right-aligned to 320, under the row-total column it adds up.
            .pRightJust(Format(dblPriceTotal, "###,##0.00"), 320)
            dblPriceTotal = 0
            If Not .HasMorePages Then
                .pFooter()
                .pEndDoc()
            End If

        End With

        ' The rewind runs only once the last bakery row and the sum have been printed.
        rsPartyBakery.MoveFirst()

    End Sub

    '===============================================================================================
    '=                           PRINT PARTY
    '===============================================================================================

    Private Sub PrintAttire()

        Static dblPriceTotal As Double


        With cPrint

            .FontSize = 10
            .pPrint()
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint()
            .pPrint(rsLanguage.Fields("PrintHead1").Value, 30, True)
            ' The attire sheet uses the bakery column positions but has no quantity or row-total
            ' columns.
            .pPrint(rsLanguage.Fields("PrintSupplier").Value, 100, True)
            .pPrint(rsLanguage.Fields("PrintHead3").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintSupDate").Value, 350, True)
            .pPrint(rsLanguage.Fields("PrintSupTime").Value, 450, True)
            .pPrint(rsLanguage.Fields("PrintHead5").Value, 500)
            .pLine(30, cPrint.PageWidth - 30, 1, True)
            .FontBold = False
            .FontSize = 10
            .pPrint()

            ' The loop starts at the current attire row, so a continued page picks up after the
            ' last row printed.
            Do While Not rsPartyAttire.EOF

                .pPrint(rsPartyAttire.Fields("ClotheName").Value, 30, True)
                .pRightJust(rsPartyAttire.Fields("ClotheSupplier").Value, 180, True)
                ' Cost is right-aligned to 300, and that same edge is used for the sum below.
                .pRightJust(Format(rsPartyAttire.Fields("ClotheCost").Value, "###,##0.00"), 300, True)
                ' As on the bakery sheet, a Null arrival date or time leaves its column blank.
                If IsDate(rsPartyAttire.Fields("ClotheArrivalDate").Value) Then .pPrint(Format(rsPartyAttire.Fields("ClotheArrivalDate").Value, mRecipe.m_strDateFormat), 350, True)
                If IsDate(rsPartyAttire.Fields("ClotheArrivalTime").Value) Then .pPrint(Format(rsPartyAttire.Fields("ClotheArrivalTime").Value, mRecipe.m_strTimeFormat), 450, True)
                .pPrintM(rsPartyAttire.Fields("ClotheNote").Value & "", 500, 900, False, False)
                ' Each row adds ClotheCost to the Static total, which holds its value across page
                ' breaks.
                dblPriceTotal = dblPriceTotal + rsPartyAttire.Fields("ClotheCost").Value

                If .pEndOfPage Then
                    .pFooter()
                    ' The cursor moves on before the new page, so the next call begins at the
                    ' following record.
                    rsPartyAttire.MoveNext()
                    .pNewPage()
                    Exit Sub
                End If

                rsPartyAttire.MoveNext()

            Loop

            .pPrint()
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            ' The sum uses the 300 edge of the cost column and then is cleared for the next
            ' printout.
            .pRightJust(Format(dblPriceTotal, "###,##0.00"), 300)
            dblPriceTotal = 0
            If Not .HasMorePages Then
                .pFooter()
                .pEndDoc()
            End If

        End With

        ' The rewind is reached only after the sheet completes. A page break returns earlier and
        ' leaves the cursor in place.
        rsPartyAttire.MoveFirst()

    End Sub

End Class
