' Prints the catering, location, entertainment and transport sections of a party report through
' the shared cPrint object. Captions come from rsLanguage or rsLanguage2, and values come from a
' recordset for each section. Each routine writes the group box caption and strHeading, then a
' bold header and the data rows. The catering routine always closes with pFooter and pEndDoc; the
' others do so only when HasMorePages is False. The entertainment and transport routines print at
' most one page per call: on a full page they write the footer, step past the printed row, call
' pNewPage and return, so the caller must invoke them again to continue.
Imports ADODB
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints five fixed catering rows from the current rsPartyCatering record, each with a
    ''' per-adult and a per-child price, then the total cost for all participants. It has no
    ''' page-break handling and always ends the document.
    ''' </summary>
    Private Sub PrintCatering()
        Dim lngSum As Double
        lngSum = 0

        With cPrint
            .FontSize = 10
            .pPrint(" ")
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(" ")
            ' The heading carries the adult and child counts from the text boxes, which are the
            ' same counts the total below is multiplied by.
            .pPrint(strHeading & "  (" & rsLanguage.Fields("PrintSumAdult").Value & "  " & txtParticipantsAdult.Text & " - " & rsLanguage.Fields("PrintSumChild").Value & "  " & txtParticipantsChild.Text & ")", 30)
            .pPrint(" ")
            .pPrint(" ")
            ' Every header call but the last passes True, so the four captions share one line;
            ' each data row follows the same pattern. The price columns are right-justified to end
            ' at 550 and 700, under headers that start at 500 and 650.
            .pPrint(rsLanguage.Fields("PrintSupplier").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintSupplied").Value, 300, True)
            .pPrint(rsLanguage.Fields("PrintAdult").Value, 500, True)
            .pPrint(rsLanguage.Fields("PrintChild").Value, 650)
            .pLine(30, .PageWidth - 30, 1, True)
            .FontBold = False
            .FontSize = 10
            .pPrint(" ")

            .pPrint(rsPartyCatering.Fields("SupplierFood").Value, 30, True)
            ' The supplied-items text wraps between x 300 and 480, so it stays clear of the adult
            ' price column.
            .pPrintM(rsPartyCatering.Fields("FoodSupplied").Value, 300, 480, , True)
            .pRightJust(Format(rsPartyCatering.Fields("FoodValue").Value, "###,##0.00"), 550, True)
            .pRightJust(Format(rsPartyCatering.Fields("FoodValueChild").Value, "###,##0.00"), 700)
            ' Row cost is the adult price times the adult count plus the child price times the
            ' child count. For example, FoodValue 12.50 with 4 adults and FoodValueChild 6.00 with
            ' 2 children gives 50 + 12 = 62. CInt needs both participant boxes to hold numeric
            ' text, or the conversion raises an error.
            lngSum = CDbl(rsPartyCatering.Fields("FoodValue").Value * CInt(txtParticipantsAdult.Text)) + CDbl(rsPartyCatering.Fields("FoodValueChild").Value) * CInt(txtParticipantsChild.Text)

            .pPrint(rsPartyCatering.Fields("SupplierBeverage").Value, 30, True)
            .pPrintM(rsPartyCatering.Fields("BeverageSupplied").Value, 300, 480, , True)
            .pRightJust(Format(rsPartyCatering.Fields("BeverageValue").Value, "###,##0.00"), 550, True)
            .pRightJust(Format(rsPartyCatering.Fields("BeverageValueChild").Value, "###,##0.00"), 700)
            ' The same formula is applied to beverages and added to the running total; cutlery,
            ' plates and miscellaneous accumulate the same way.
            lngSum = lngSum + (CDbl(rsPartyCatering.Fields("BeverageValue").Value * CInt(txtParticipantsAdult.Text)) + CDbl(rsPartyCatering.Fields("BeverageValueChild").Value) * CInt(txtParticipantsChild.Text))

            .pPrint(rsPartyCatering.Fields("SupplierCutlery").Value, 30, True)
            .pPrintM(rsPartyCatering.Fields("CutlerySupplied").Value, 300, 480, , True)
            .pRightJust(Format(rsPartyCatering.Fields("CutleryValue").Value, "###,##0.00"), 550, True)
            .pRightJust(Format(rsPartyCatering.Fields("CutleryValueChild").Value, "###,##0.00"), 700)
            lngSum = lngSum + (CDbl(rsPartyCatering.Fields("CutleryValue").Value * CInt(txtParticipantsAdult.Text)) + CDbl(rsPartyCatering.Fields("CutleryValueChild").Value) * CInt(txtParticipantsChild.Text))

            .pPrint(rsPartyCatering.Fields("SupplierPlates").Value, 30, True)
            .pPrintM(rsPartyCatering.Fields("PlatesSupplied").Value, 300, 480, , True)
            .pRightJust(Format(rsPartyCatering.Fields("PlatesValue").Value, "###,##0.00"), 550, True)
            .pRightJust(Format(rsPartyCatering.Fields("PlatesValueChild").Value, "###,##0.00"), 700)
            lngSum = lngSum + (CDbl(rsPartyCatering.Fields("PlatesValue").Value * CInt(txtParticipantsAdult.Text)) + CDbl(rsPartyCatering.Fields("PlatesValueChild").Value) * CInt(txtParticipantsChild.Text))

            .pPrint(rsPartyCatering.Fields("SupplierMiscellaneous").Value, 30, True)
            .pPrintM(rsPartyCatering.Fields("MiscellaneousSupplied").Value, 300, 480, , True)
            .pRightJust(Format(rsPartyCatering.Fields("MiscellaneousValue").Value, "###,##0.00"), 550, True)
            .pRightJust(Format(rsPartyCatering.Fields("MiscellaneousValueChild").Value, "###,##0.00"), 700)
            lngSum = lngSum + (CDbl(rsPartyCatering.Fields("MiscellaneousValue").Value * CInt(txtParticipantsAdult.Text)) + _
            CDbl(rsPartyCatering.Fields("MiscellaneousValueChild").Value) * CInt(txtParticipantsChild.Text))

            .pPrint(" ")
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            ' The grand total lines up with the adult price column and covers both adults and
            ' children.
            .pRightJust(Format(lngSum, "###,##0.00"), 550)

            .pFooter()
            .pEndDoc()

        End With

    End Sub
    ''' <summary>
    ''' Prints the current rsPartyLocation record as label/value lines, with captions from
    ''' rsLanguage2 at x 30 and values at x 300.
    ''' </summary>
    Private Sub PrintLocation()

        With cPrint
            .FontSize = 10
            .pPrint(" ")
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint(" ")
            .pLine(30, .PageWidth - 30, 1, True)
            .FontBold = False
            .FontSize = 10
            .pPrint(" ")
            .pPrint(" ")

            .pPrint(rsLanguage2.Fields("Label94").Value, 30, True)
            ' Appending "" turns a Null field into an empty string before it reaches pPrint.
            .pPrint(rsPartyLocation.Fields("LocationName").Value & "", 300)
            .pPrint(rsLanguage2.Fields("Label95").Value, 30, True)
            .pPrint(rsPartyLocation.Fields("LokationAddress").Value & "", 300)
            .pPrint(rsLanguage2.Fields("Label102").Value, 30, True)
            .pPrint(rsPartyLocation.Fields("LocationLessor").Value & "", 300)
            .pPrint(rsLanguage2.Fields("Label103").Value, 30, True)
            .pPrint(rsPartyLocation.Fields("LocationLessorMail").Value & "", 300)
            .pPrint(rsLanguage2.Fields("Label104").Value, 30, True)
            .pPrint(rsPartyLocation.Fields("LocationLessorPhone").Value & "", 300)
            .pPrint(rsLanguage2.Fields("Label105").Value, 30, True)
            .pPrint(rsPartyLocation.Fields("LocationLessorContact").Value & "", 300)
            .pPrint(rsLanguage2.Fields("Label96").Value, 30, True)

            ' A date or time is formatted with m_strDateFormat or m_strTimeFormat only when IsDate
            ' accepts it. Otherwise an empty string is printed, so the row begun by the label is
            ' still completed and the next label starts a new line.
            If IsDate(rsPartyLocation.Fields("LokationRentDateFrom").Value) Then
                .pPrint(Format(rsPartyLocation.Fields("LokationRentDateFrom").Value, m_strDateFormat), 300)
            Else
                .pPrint("", 300)
            End If
            .pPrint(rsLanguage2.Fields("Label99").Value, 30, True)

            If IsDate(rsPartyLocation.Fields("LocationRentTimeFrom").Value) Then
                .pPrint(Format(rsPartyLocation.Fields("LocationRentTimeFrom").Value, m_strTimeFormat), 300)
            Else
                .pPrint("", 300)
            End If
            .pPrint(rsLanguage2.Fields("Label97").Value, 30, True)
            If IsDate(rsPartyLocation.Fields("LocationRentDateTo").Value) Then
                .pPrint(Format(rsPartyLocation.Fields("LocationRentDateTo").Value, m_strDateFormat), 300)
            Else
                .pPrint("", 300)
            End If
            .pPrint(rsLanguage2.Fields("Label98").Value, 30, True)
            If IsDate(rsPartyLocation.Fields("LocationRentTimeTo").Value) Then
                .pPrint(Format(rsPartyLocation.Fields("LocationRentTimeTo").Value, m_strTimeFormat), 300)
            Else
                .pPrint("", 300)
            End If
            .pPrint(rsLanguage2.Fields("Label101").Value, 30, True)
            .pPrint(Format(rsPartyLocation.Fields("LocationCost").Value, "###,##0.00"), 300)

            .pPrint(rsLanguage2.Fields("Label100").Value, 30, True)
            ' The note wraps from 300 to the right margin at PageWidth - 30, the same edge as the
            ' rule under the heading.
            .pPrintM(rsPartyLocation.Fields("LocationNote").Value & "", 300, .PageWidth - 30)

            If .HasMorePages = False Then
                .pFooter()
                .pEndDoc()
            End If

        End With
        ' Rewinds rsPartyLocation so a later print reads it from the first record.
        rsPartyLocation.MoveFirst()

    End Sub

    ''' <summary>
    ''' Prints one row per entertainment record (performer, office, cost, date, start time and note)
    ''' followed by a cost total, at most one page per call.
    ''' </summary>
    Private Sub PrintEntertainment()

        Static lngSum As Double

        With cPrint
            .FontSize = 10
            .pPrint(" ")
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint(" ")
            .pPrint(rsLanguage.Fields("PrintArtist").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintSupplier").Value, 100, True)
            .pPrint(rsLanguage.Fields("PrintHead3").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintSupDate").Value, 350, True)
            .pPrint(rsLanguage.Fields("PrintSupTime").Value, 450, True)
            .pPrint(rsLanguage.Fields("PrintHead5").Value, 500)

            .pLine(30, .PageWidth - 30, 1, True)
            .FontBold = False
            .FontSize = 10
            .pPrint(" ")

            ' The loop starts wherever the cursor was left: the first record on the first call, or
            ' the record after the last one printed when resuming after a page break.
            Do Until rsPartyEntertainment.EOF

                .pPrint(rsPartyEntertainment.Fields("EntertainmentPerformer").Value, 30, True)
                .pPrint(rsPartyEntertainment.Fields("EntertainmentOffice").Value, 100, True)

                ' Cost is right-aligned to end at x 230, under the header that starts at 200; the
                ' total below uses the same edge.
                .pRightJust(Format(rsPartyEntertainment.Fields("EntertainmentCost").Value, "###,##0.00"), 230, True)
                ' Date and start time are printed only when IsDate accepts them; otherwise those
                ' columns stay blank and the row continues with the note, which wraps from 500 to
                ' 900 and ends the line.
                If IsDate(rsPartyEntertainment.Fields("EntertainmentDate").Value) Then .pPrint(Format(rsPartyEntertainment.Fields("EntertainmentDate").Value, m_strDateFormat), 350, True)
                If IsDate(rsPartyEntertainment.Fields("EntertainmentFrom").Value) Then .pPrint(Format(rsPartyEntertainment.Fields("EntertainmentFrom").Value, m_strTimeFormat), 450, True)
                .pPrintM(rsPartyEntertainment.Fields("EntertainmentNote").Value & "", 500, 900)
                ' lngSum keeps its value across page breaks and is cleared once the total is
                ' printed.
                lngSum = lngSum + rsPartyEntertainment.Fields("EntertainmentCost").Value

                ' MoveNext must come before the early exit, or the row just printed would repeat
                ' on the next page. For example, with three bookings and a page that fills after
                ' the second, the first call prints rows 1–2 and exits on row 3. The second call
                ' reprints the heading, prints row 3, and then prints the total of all three.
                If .pEndOfPage Then
                    .pFooter()
                    rsPartyEntertainment.MoveNext()
                    .pNewPage()
                    Exit Sub
                Else
                    rsPartyEntertainment.MoveNext()
                End If
            Loop

            .pPrint(" ")
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            .pRightJust(Format(lngSum, "###,##0.00"), 230)
            ' The total is reset only after it is printed, so a fresh report starts from zero.
            lngSum = 0

            If .HasMorePages = False Then
                .pFooter()
                .pEndDoc()
            End If

        End With
        ' Rewinds for the next report; this line is skipped on the page-break exit, where the
        ' cursor must stay on the next unprinted record.
        rsPartyEntertainment.MoveFirst()

    End Sub

    ''' <summary>
    ''' Prints transport records (name, whom, from/to, cost and note) using the same
    ''' one-page-per-call paging as the entertainment routine.
    ''' </summary>
    Private Sub PrintTransport()
        ' The Static total persists across the page-break calls and is cleared only after the
        ' total line is printed.
        Static lngSum As Double

        With cPrint
            .FontSize = 10
            .pPrint(" ")
            .FontBold = True
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint(" ")
            .pPrint(rsLanguage.Fields("PrintHead1").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintWhoTransport").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintFromWhereToWhere").Value, 400, True)
            .pPrint(rsLanguage.Fields("PrintHead4").Value, 600, True)
            .pPrint(rsLanguage.Fields("PrintHead5").Value, 700)
            .pLine(30, .PageWidth - 30, 1, True)
            .FontBold = False
            .FontSize = 10
            .pPrint(" ")

            Do Until rsPartyTransport.EOF
                .pPrint(rsPartyTransport.Fields("TransportName").Value, 30, True)
                ' The whom and from/to texts wrap within 200–390 and 390–590, so long entries stay
                ' in their columns; the note wraps from 700 to 900 and ends the row.
                .pPrintM(rsPartyTransport.Fields("TransportWhom").Value, 200, 390, , True)
                .pPrintM(rsPartyTransport.Fields("TransportFromTo").Value, 390, 590, , True)
                .pRightJust(Format(rsPartyTransport.Fields("TransportCost").Value, "###,##0.00"), 650, True)
                .pPrintM(rsPartyTransport.Fields("TransportNote").Value & "", 700, 900)
                ' Each cost is added once, right after its row is printed, so a row that fills the
                ' page is not counted again on the next call.
                lngSum = lngSum + rsPartyTransport.Fields("TransportCost").Value
                If .pEndOfPage Then
                    .pFooter()
                    rsPartyTransport.MoveNext()
                    .pNewPage()
                    Exit Sub
                Else
                    rsPartyTransport.MoveNext()
                End If
            Loop

            .pPrint(" ")
            .pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
            ' The total is right-aligned at 650, the same edge as the cost column.
            .pRightJust(Format(lngSum, "###,##0.00"), 650)
            lngSum = 0

            If .HasMorePages = False Then
                .pFooter()
                .pEndDoc()
            End If

        End With
        ' Rewinds rsPartyTransport once all records are printed, so a later print starts at the
        ' first record.
        rsPartyTransport.MoveFirst()

    End Sub

End Class
