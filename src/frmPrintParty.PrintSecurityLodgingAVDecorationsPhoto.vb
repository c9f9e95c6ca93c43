' Prints five party sections (security, lodging, audio-visual, decorations and photo) as tables on
' the shared cPrint object, with column captions taken from rsLanguage. Each method prints the
' group box text and strHeading, a bold caption row and a rule, then walks its recordset from the
' current row, printing one line per record and adding its price into a Static running total. When
' cPrint reports the page is full, the method closes the page, advances the recordset and returns,
' so a later call resumes at the following record with the total still growing. Once the recordset
' is exhausted it prints the total, ends the document if no pages remain, then clears the total
' and rewinds the recordset.
Imports ADODB

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

#Region "Party"

    ''' <summary>
    ''' Security table: supplier, cost, date range, time range and note for each row, with the cost
    ''' column and the total both right-justified to x=350.
    ''' </summary>
    Private Sub PrintSecurity()
        ' Keeps its value across calls, so the total printed after the loop covers every row of
        ' the section. It is cleared once the total has been printed.
        Static curSum As Double

        With cPrint
            .FontSize = 10
            .pPrint("", -1)
            .FontBold = True
            ' The title lines are printed on every call, so each page of a section that spans
            ' several pages starts with the same heading.
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint("", -1)

            ' Caption positions match the data printed in the loop: supplier at 30, cost at 300
            ' (its figures end at 350), dates at 500, times at 600 and note at 700.
            .pPrint(rsLanguage.Fields("PrintSupplier").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintHead4").Value, 300, True)
            .pPrint(rsLanguage.Fields("PrintFromTo").Value, 500, True)
            .pPrint(rsLanguage.Fields("PrintFromToTime").Value, 600, True)
            .pPrint(rsLanguage.Fields("PrintHead5").Value, 700, False)

            ' The rule runs from x=30 to 30 short of the page width.
            .pLine(30, .PageWidth - 30, 1, True)

            .FontBold = False
            .FontSize = 10
            .pPrint("", -1)

            ' Reading starts at the recordset's current position: the first row on a fresh run, or
            ' the row after the last one printed when an earlier call stopped at a full page.
            While rsPartySecurity.EOF = False
                .pPrint(rsPartySecurity.Fields("SecurityCompany").Value, 30, True)
                ' A null cost leaves the column blank; 1234.5 prints as "1,234.50" with its right
                ' edge at 350.
                If Not IsDBNull(rsPartySecurity.Fields("SecurityCost").Value) Then .pRightJust(Format(rsPartySecurity.Fields("SecurityCost").Value, "###,##0.00"), 350, True)
                ' The range is printed only when both ends are dates, so a row with only a start
                ' date leaves this column empty.
                If IsDate(rsPartySecurity.Fields("SecurityFromDate").Value) = True And IsDate(rsPartySecurity.Fields("SecurityToDate").Value) = True Then
                    .pPrint(Format(rsPartySecurity.Fields("SecurityFromDate").Value, m_strDateFormat) & " - " & Format(rsPartySecurity.Fields("SecurityToDate").Value, m_strDateFormat), 500, True)
                End If
                If IsDate(rsPartySecurity.Fields("SecurityFromTime").Value) = True And IsDate(rsPartySecurity.Fields("SecurityToTime").Value) = True Then
                    .pPrint(Format(rsPartySecurity.Fields("SecurityFromTime").Value, m_strTimeFormat) & " - " & Format(rsPartySecurity.Fields("SecurityToTime").Value, m_strTimeFormat), 600, True)
                End If
                ' Appending "" turns a DBNull note into an empty string before it reaches pPrintM
                ' with the span 700 to 900.
                .pPrintM(rsPartySecurity.Fields("SecurityNote").Value & "", 700, 900, False, False)

                ' Null costs add nothing; rows of 100, null and 250.5 leave curSum at 350.5.
                If Not IsDBNull(rsPartySecurity.Fields("SecurityCost").Value) Then curSum = curSum + rsPartySecurity.Fields("SecurityCost").Value

                ' The footer closes the full page, then MoveNext steps past the row just printed
                ' so the next call does not repeat it, then pNewPage. Returning here skips the
                ' total and the reset, so curSum and the cursor carry over.
                If .pEndOfPage = True Then
                    .pFooter()
                    rsPartySecurity.MoveNext()
                    .pNewPage()
                    Exit Sub
                Else
                    rsPartySecurity.MoveNext()
                End If
            End While

            ' Reached only after the last row, so the total appears once, at the end of the
            ' section, aligned with the cost column.
            .pPrint("", -1)
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            .pRightJust(Format(curSum, "###,##0.00"), 350, False)
            ' The footer and pEndDoc run only when cPrint reports no further pages.
            If .HasMorePages = False Then
                .pFooter()
                .pEndDoc()
            End If
        End With
        ' The reset and rewind happen only on this finished path, so the next run starts from a
        ' zero total and the first row.
        curSum = 0
        rsPartySecurity.MoveFirst()
    End Sub

    ''' <summary>
    ''' Lodging table: hotel, nights, persons, unit price, sum price, guests, date range and note;
    ''' the total is right-justified to 320 with the sum price column.
    ''' </summary>
    Private Sub PrintLodging()
        ' Holds the running total across page calls until the section finishes, as in
        ' PrintSecurity.
        Static curSum As Double

        With cPrint
            .FontSize = 10
            .pPrint("", -1)
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint("", -1)

            .pPrint(rsLanguage.Fields("PrintHotel").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintNights").Value, 100, True)
            .pPrint(rsLanguage.Fields("PrintSumPersons").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintHead3").Value, 250, True)
            .pPrint(rsLanguage.Fields("PrintHead4").Value, 300, True)
            .pPrint(rsLanguage.Fields("PrintWho").Value, 350, True)
            .pPrint(rsLanguage.Fields("PrintFromTo").Value, 550, True)
            .pPrint(rsLanguage.Fields("PrintHead5").Value, 700, False)

            .pLine(30, .PageWidth - 30, 1, True)

            .FontBold = False
            .FontSize = 10
            .pPrint("", -1)

            While rsPartyLodging.EOF = False
                .pPrint(rsPartyLodging.Fields("LodgingName").Value, 30, True)
                ' Nights and persons are right-justified to 180 and 230, under captions that begin
                ' at 100 and 200.
                .pRightJust(rsPartyLodging.Fields("LodgingNights").Value, 180, True)
                .pRightJust(rsPartyLodging.Fields("LodgingNumber").Value, 230, True)
                .pRightJust(Format(rsPartyLodging.Fields("LodgingAPrice").Value, "###,##0.00"), 280, True)
                ' Only the sum price is null-checked; a null leaves its column blank.
                If Not IsDBNull(rsPartyLodging.Fields("LodgingSumPrice").Value) Then .pRightJust(Format(rsPartyLodging.Fields("LodgingSumPrice").Value, "###,##0.00"), 320, True)
                .pPrintM(rsPartyLodging.Fields("LodgingWho").Value, 350, 500, False, True)
                ' The date range is printed only when both dates are valid.
                If IsDate(rsPartyLodging.Fields("LodgingFromDate").Value) = True And IsDate(rsPartyLodging.Fields("LodgingToDate").Value) = True Then
                    .pPrint(Format(rsPartyLodging.Fields("LodgingFromDate").Value, m_strDateFormat) & " - " & Format(rsPartyLodging.Fields("LodgingToDate").Value, m_strDateFormat), 550, True)
                End If
                .pPrintM(rsPartyLodging.Fields("LodgingNote").Value & "", 700, 900, False, False)

                ' The total is built from the sum price alone; unit prices never enter it.
                If Not IsDBNull(rsPartyLodging.Fields("LodgingSumPrice").Value) Then curSum = curSum + rsPartyLodging.Fields("LodgingSumPrice").Value

                ' Same page-break order as in PrintSecurity: footer, advance past the printed row,
                ' new page, then return with the total kept.
                If .pEndOfPage = True Then
                    .pFooter()
                    rsPartyLodging.MoveNext()
                    .pNewPage()
                    Exit Sub
                Else
                    rsPartyLodging.MoveNext()
                End If
            End While

            .pPrint("", -1)
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            ' The total shares the 320 right edge of the sum price column.
            .pRightJust(Format(curSum, "###,##0.00"), 320, False)
            If .HasMorePages = False Then
                .pFooter()
                .pEndDoc()
            End If
        End With
        ' Cleared and rewound only after the last row, ready for the next run.
        curSum = 0
        rsPartyLodging.MoveFirst()
    End Sub

    ''' <summary>
    ''' Audio-visual table: name, supplier, unit price, quantity, sum price, arrival date, arrival
    ''' time and note, with the note spanning 500 to 900.
    ''' </summary>
    Private Sub PrintAV()
        Static curSum As Double

        With cPrint
            .FontSize = 10
            .pPrint("", -1)
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint("", -1)

            .pPrint(rsLanguage.Fields("PrintHead1").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintSupplier").Value, 100, True)
            .pPrint(rsLanguage.Fields("PrintHead3").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintHead2").Value, 250, True)
            .pPrint(rsLanguage.Fields("PrintHead4").Value, 300, True)
            .pPrint(rsLanguage.Fields("PrintSupDate").Value, 350, True)
            .pPrint(rsLanguage.Fields("PrintSupTime").Value, 450, True)
            .pPrint(rsLanguage.Fields("PrintHead5").Value, 500, False)
            .pLine(30, .PageWidth - 30, 1, True)

            .FontBold = False
            .FontSize = 10
            .pPrint("", -1)

            While rsPartyAudioVisual.EOF = False
                .pPrint(rsPartyAudioVisual.Fields("AudioVisualName").Value, 30, True)
                ' Supplier and quantity are right-justified to 180 and 280 rather than
                ' left-aligned under their captions.
                .pRightJust(rsPartyAudioVisual.Fields("AudioVisualSupplier").Value, 180, True)
                .pRightJust(Format(rsPartyAudioVisual.Fields("AudioVisualPrice").Value, "###,##0.00"), 230, True)
                .pRightJust(rsPartyAudioVisual.Fields("AudioVisualQuantity").Value, 280, True)
                .pRightJust(Format(rsPartyAudioVisual.Fields("AudioVisualSumPrice").Value, "###,##0.00"), 320, True)
                ' Date and time are checked separately, so a row can show an arrival date with no
                ' time.
                If IsDate(rsPartyAudioVisual.Fields("AudioVisualArrivalDate").Value) = True Then
                    .pPrint(Format(rsPartyAudioVisual.Fields("AudioVisualArrivalDate").Value, m_strDateFormat), 350, True)
                End If
                If IsDate(rsPartyAudioVisual.Fields("AudioVisualArrivalTime").Value) = True Then
                    .pPrint(Format(rsPartyAudioVisual.Fields("AudioVisualArrivalTime").Value, m_strTimeFormat), 450, True)
                End If
                .pPrintM(rsPartyAudioVisual.Fields("AudioVisualNote").Value & "", 500, 900, False, False)

                ' The total adds every row's sum price; rows of 80 and 45.25 give 125.25.
                curSum = curSum + rsPartyAudioVisual.Fields("AudioVisualSumPrice").Value

                ' A full page ends this call after moving past the printed row; the next call
                ' continues from there.
                If .pEndOfPage = True Then
                    .pFooter()
                    rsPartyAudioVisual.MoveNext()
                    .pNewPage()
                    Exit Sub
                Else
                    rsPartyAudioVisual.MoveNext()
                End If
            End While

            .pPrint("", -1)
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            ' Printed with the same format and 320 right edge as the sum price column.
            .pRightJust(Format(curSum, "###,##0.00"), 320, False)
            If .HasMorePages = False Then
                .pFooter()
                .pEndDoc()
            End If
        End With
        ' The total and cursor are reset only after the section is complete.
        curSum = 0
        rsPartyAudioVisual.MoveFirst()
    End Sub

    ''' <summary>
    ''' Decorations use the same eight-column layout and positions as the audio-visual table.
    ''' </summary>
    Private Sub PrintDecorations()
        Static curSum As Double

        With cPrint
            .FontSize = 10
            .pPrint("", -1)
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint("", -1)

            .pPrint(rsLanguage.Fields("PrintHead1").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintSupplier").Value, 100, True)
            .pPrint(rsLanguage.Fields("PrintHead3").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintHead2").Value, 250, True)
            .pPrint(rsLanguage.Fields("PrintHead4").Value, 300, True)
            .pPrint(rsLanguage.Fields("PrintSupDate").Value, 350, True)
            .pPrint(rsLanguage.Fields("PrintSupTime").Value, 450, True)
            .pPrint(rsLanguage.Fields("PrintHead5").Value, 500, False)
            .pLine(30, .PageWidth - 30, 1, True)

            .FontBold = False
            .FontSize = 10
            .pPrint("", -1)

            While rsPartyDecorations.EOF = False
                .pPrint(rsPartyDecorations.Fields("DecorationName").Value, 30, True)
                ' Supplier, prices and quantity are right-justified to 180, 230, 280 and 320.
                .pRightJust(rsPartyDecorations.Fields("DecorationSupplier").Value, 180, True)
                .pRightJust(Format(rsPartyDecorations.Fields("DecorationPrice").Value, "###,##0.00"), 230, True)
                .pRightJust(rsPartyDecorations.Fields("DecorationQuantity").Value, 280, True)
                .pRightJust(Format(rsPartyDecorations.Fields("DecorationSumPrice").Value, "###,##0.00"), 320, True)
                ' Arrival date and time are each printed only when they hold a valid date value.
                If IsDate(rsPartyDecorations.Fields("DecorationArrivalDate").Value) = True Then
                    .pPrint(Format(rsPartyDecorations.Fields("DecorationArrivalDate").Value, m_strDateFormat), 350, True)
                End If
                If IsDate(rsPartyDecorations.Fields("DecorationArrivalTime").Value) = True Then
                    .pPrint(Format(rsPartyDecorations.Fields("DecorationArrivalTime").Value, m_strTimeFormat), 450, True)
                End If
                .pPrintM(rsPartyDecorations.Fields("DecorationNote").Value & "", 500, 900, False, False)

                ' Each row's sum price is added, so two rows of 60 and 40.5 give a total of
                ' "100.50".
                curSum = curSum + rsPartyDecorations.Fields("DecorationSumPrice").Value

                ' On a full page the footer is printed and the row is advanced before the new
                ' page, so no decoration is printed twice.
                If .pEndOfPage = True Then
                    .pFooter()
                    rsPartyDecorations.MoveNext()
                    .pNewPage()
                    Exit Sub
                Else
                    rsPartyDecorations.MoveNext()
                End If
            End While

            .pPrint("", -1)
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            .pRightJust(Format(curSum, "###,##0.00"), 320, False)
            ' The document is closed only when cPrint has no pages left to print.
            If .HasMorePages = False Then
                .pFooter()
                .pEndDoc()
            End If
        End With
        ' Reset here so another run starts from zero at the first decoration.
        curSum = 0
        rsPartyDecorations.MoveFirst()
    End Sub

    ''' <summary>
    ''' Photo table: name, price, what is supplied and note, with the note in a narrower 520 to 700
    ''' span than other sections.
    ''' </summary>
    Private Sub PrintPhoto()
        Static curSum As Double

        With cPrint
            .FontSize = 10
            .pPrint("", -1)
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint("", -1)

            .pPrint(rsLanguage.Fields("PrintHead1").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintHead4").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintSupplied").Value, 300, True)
            .pPrint(rsLanguage.Fields("PrintHead5").Value, 520, False)
            .pLine(30, .PageWidth - 30, 1, True)

            .FontBold = False
            .FontSize = 10
            .pPrint("", -1)

            While rsPartyPhoto.EOF = False
                .pPrint(rsPartyPhoto.Fields("PhotoName").Value, 30, True)
                ' The price is right-justified to 250, the same edge used for the total below.
                .pRightJust(Format(rsPartyPhoto.Fields("PhotoPrice").Value, "###,##0.00"), 250, True)
                ' The supplied-items text is given the span 300 to 500, and "" turns a DBNull into
                ' an empty string.
                .pPrintM(rsPartyPhoto.Fields("PhotoWhat").Value & "", 300, 500, False, True)
                .pPrintM(rsPartyPhoto.Fields("PhotoNote").Value & "", 520, 700, False, False)

                ' Every row's price is added; prices of 300 and 125 give a total of "425.00".
                curSum = curSum + rsPartyPhoto.Fields("PhotoPrice").Value

                ' A full page closes with the footer and moves to the next photo before starting a
                ' new page and returning.
                If .pEndOfPage = True Then
                    .pFooter()
                    rsPartyPhoto.MoveNext()
                    .pNewPage()
                    Exit Sub
                Else
                    rsPartyPhoto.MoveNext()
                End If
            End While

            .pPrint("", -1)
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            .pRightJust(Format(curSum, "###,##0.00"), 250, False)

            ' The footer and end of document run only once no pages remain.
            If .HasMorePages = False Then
                .pFooter()
                .pEndDoc()
            End If
        End With
        ' Clearing the total and rewinding here lets the photo section print again from its first
        ' row.
        curSum = 0
        rsPartyPhoto.MoveFirst()
    End Sub

#End Region

End Class
