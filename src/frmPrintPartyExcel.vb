' Exports the party's costs from the form's open ADO recordsets into a new Excel workbook, which
' is created through late binding and left open and visible for the user. ExcelWritePhoto writes
' the photo section by itself. ExcelWriteAll writes every section in turn: for each one,
' ExcelWriteAllSection calls ExcelWriteAllHead for the titles, writes one row per record using
' ExcelAllValue for each cell, then calls ExcelWriteAllSum. All of these share the form field
' intLine as the current sheet row and move it down before they write, so sections stack in the
' order they are called. The grand total is carried ByRef through dblSumAll, and each recordset is
' read up to EOF and left there.
Imports System.Data.OleDb
Imports ADODB
Imports Microsoft.Office.Interop
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Writes the photo list on its own: column titles on row 4, items from row 6 down and the
    ''' total two rows below the last item. With no photo rows, the total lands on row 7.
    ''' </summary>
    Private Sub ExcelWritePhoto()

        Dim TotalSum As Double = 0

        ' CreateObject starts a new Excel instance with late binding, and Workbooks.Add opens a
        ' fresh workbook whose first sheet receives everything below.
        Dim excelapp As Object = CreateObject("Excel.Application")
        Dim excelbook As Object = excelapp.Workbooks.Add
        Dim excelsheet = excelbook.Worksheets(1)

        ' excelapp.Range refers to the active sheet, which is the new workbook's sheet. Column G
        ' holds the prices, so its text amounts line up on the right.
        CType(excelapp.Range("G:I"), Excel.Range).HorizontalAlignment = Excel.Constants.xlRight

        excelsheet.Range("A2").value = strHeading
        CType(excelapp.range("A1:A2"), Excel.Range).Font.ColorIndex = 3


        ' Row 3 stays blank between the heading block in A1:A2 and the column titles.
        intLine = 4

        excelsheet.Range("A" & intLine).value = rsLanguage.Fields("PrintHead1").Value
        excelsheet.Range("B" & intLine).value = rsLanguage.Fields("PrintAddres").Value
        excelsheet.Range("C" & intLine).value = rsLanguage.Fields("PrintEmail").Value
        excelsheet.Range("D" & intLine).value = rsLanguage.Fields("PrintPhone").Value
        excelsheet.Range("E" & intLine).value = rsLanguage.Fields("PrintContact").Value
        excelsheet.Range("F" & intLine).value = rsLanguage.Fields("PrintSupplied").Value
        excelsheet.Range("G" & intLine).value = rsLanguage.Fields("PrintHead4").Value
        excelsheet.Range("H" & intLine).value = rsLanguage.Fields("PrintHead5").Value
        With CType(excelapp.Range("A" & intLine & ":" & "H" & intLine), Excel.Range)
            .Borders.Weight = Excel.XlBorderWeight.xlThin
            .Font.Bold = True
            ' 65535 is yellow, the same fill that ExcelWriteAllHead uses.
            .Interior.Color = 65535
        End With

        ' Row 5 stays blank because the loop adds one before it writes, so the first photo goes to
        ' row 6.
        intLine = 5
        Do Until rsPartyPhoto.EOF
            intLine = intLine + 1

            ' Appending "" turns a DBNull field into an empty string, so a missing value writes a
            ' blank cell.
            excelsheet.range("A" & intLine).value = rsPartyPhoto.Fields("PhotoName").Value & ""
            excelsheet.range("B" & intLine).value = rsPartyPhoto.Fields("PhotoAddress").Value & ""
            excelsheet.range("C" & intLine).value = rsPartyPhoto.Fields("PhotoMail").Value & ""
            excelsheet.range("D" & intLine).value = rsPartyPhoto.Fields("PhotoPhone").Value & ""
            excelsheet.range("E" & intLine).value = rsPartyPhoto.Fields("PhotoContact").Value & ""
            excelsheet.range("F" & intLine).value = rsPartyPhoto.Fields("PhotoWhat").Value & ""
            ' The price is written as formatted text, for example 1234.5 becomes "1,234.50", while
            ' TotalSum adds up the raw field value.
            excelsheet.range("G" & intLine).value = Format(rsPartyPhoto.Fields("PhotoPrice").Value, "###,##0.00")
            excelsheet.range("H" & intLine).value = rsPartyPhoto.Fields("PhotoNote").Value & ""


            TotalSum = TotalSum + rsPartyPhoto.Fields("PhotoPrice").Value

            rsPartyPhoto.MoveNext()

        Loop

        ' Skipping two rows leaves one blank row between the last item and the total.
        intLine = intLine + 2
        excelsheet.range("A" & intLine).value = rsLanguage.Fields("PrintHeadSum").Value
        excelsheet.range("G" & intLine).value = Format(TotalSum, "###,##0.00")
        CType(excelapp.Range("G" & intLine), Excel.Range).Font.Bold = True
        ' AutoFit widens columns A to L to fit everything from the title row down to the total
        ' row.
        CType(excelsheet.Range("A4", "L" & intLine), Excel.Range).EntireColumn.AutoFit()
        ' A1 is filled last, with the text of GroupBox4.
        excelsheet.range("A1").value = GroupBox4.Text
        ' Excel is left running with the unsaved workbook in front of the user; setting the
        ' variables to Nothing only clears these references.
        excelapp.Application.Visible = True
        excelapp = Nothing
        excelbook = Nothing
        excelsheet = Nothing

    End Sub

    ''' <summary>
    ''' Writes all cost sections of the party into one new Excel sheet, in the form of the
    ''' per-section routines: A1 party, A2 heading, then per section its title, the column titles,
    ''' one row per item and the section total, and at the end the total of all sections. As in
    ''' frmPrintParty_Activated, a party without catering lists food, beverage and drinks, a party
    ''' with catering the catering. A section whose Select finds no rows is left out.
    ''' </summary>
    Private Sub ExcelWriteAll()

        Dim dblSumAll As Double = 0
        Dim dblSum As Double = 0
        Dim app As Object = CreateObject("Excel.Application")
        Dim ws As Object = app.Workbooks.Add.Worksheets(1)

        ws.Range("A2").Value = strHeading
        CType(app.Range("A1:A2"), Excel.Range).Font.ColorIndex = 3
        ' Starting at 2 means the first section title lands on row 4, because ExcelWriteAllHead
        ' adds two before it writes.
        intLine = 2

        ' Each Select call is the condition for writing its section. The entries in the heads list
        ' and the fields list pair up by position, and that position also picks the column.
        If SelectAttire() Then ExcelWriteAllSection(app, ws, rsPartyAttire, "RadioButton6", "PrintHead1,PrintSupplier,PrintEmail,PrintPhone,PrintContact,PrintHead4,PrintSupDate,PrintSupTime,PrintHead5", "ClotheName,ClotheSupplier,ClotheSupplierMail,ClotheSupplierPhone,ClotheSupplierContact,ClotheCost:s,ClotheArrivalDate:d,ClotheArrivalTime:t,ClotheNote", dblSumAll)
        ' When the food check box is ticked, the catering branch is never tried, even if catering
        ' data exists.
        If chkSelectFoods.Checked Then
            If SelectFoods() Then ExcelWriteAllSection(app, ws, rsPartyFood, "RadioButton3", "PrintHead1,PrintHead2,PrintHead3,PrintHead4,PrintHead5", "FoodItem,FoodItemQuantity,FoodItemAPrice:n,FoodItemSumPrice:s,FoodNotes", dblSumAll)
            If SelectBeverage() Then ExcelWriteAllSection(app, ws, rsPartyBeverage, "RadioButton4", "PrintHead1,PrintHead2,PrintHead3,PrintHead4,PrintHead5", "BeverageItem,BeverageQuantity,BeverageItemAPrice:n,BeverageItemSumPrice:s,BeverageNotes", dblSumAll)
            If SelectDrinks() Then ExcelWriteAllSection(app, ws, rsPartyDrinks, "RadioButton5", "PrintHead1,PrintHead2,PrintHead3,PrintHead4,PrintHead5", "DrinksItem,DrinksQuantity,DrinksItemAPrice:n,DrinksItemSumPrice:s,DrinksNotes", dblSumAll)
        ElseIf SelectCatering() Then
            ' The five categories are columns of the one catering row; the total is per adult and
            ' per child, as in ExcelWriteCatering.
            ExcelWriteAllHead(app, ws, "RadioButton7", "PrintSupplier,PrintSupplied,PrintAdult,PrintChild")
            ' One sheet row per category, all read from the current row of rsPartyCatering. Field
            ' names are built from the category, so "Food" reads SupplierFood, FoodSupplied,
            ' FoodValue and FoodValueChild.
            For Each s As String In Split("Food,Beverage,Cutlery,Plates,Miscellaneous", ",")
                intLine = intLine + 1
                ws.Range("A" & intLine).Value = rsPartyCatering.Fields("Supplier" & s).Value & ""
                ws.Range("B" & intLine).Value = rsPartyCatering.Fields(s & "Supplied").Value & ""
                ws.Range("C" & intLine).Value = Format(rsPartyCatering.Fields(s & "Value").Value, "###,##0.00")
                ws.Range("D" & intLine).Value = Format(rsPartyCatering.Fields(s & "ValueChild").Value, "###,##0.00")
                ' The section total is price times head count for each group. For example, a Value
                ' of 10 with 20 adults and a ValueChild of 5 with 8 children adds 10*20 + 5*8 =
                ' 240. CDbl and CInt need numeric values here.
                dblSum = dblSum + CDbl(rsPartyCatering.Fields(s & "Value").Value) * CInt(txtParticipantsAdult.Text) + CDbl(rsPartyCatering.Fields(s & "ValueChild").Value) * CInt(txtParticipantsChild.Text)
            Next
            ' The total for all five categories is written under the adult price column C and
            ' added to dblSumAll.
            ExcelWriteAllSum(app, ws, "C", dblSum, dblSumAll)
        End If
        If SelectBakery() Then ExcelWriteAllSection(app, ws, rsPartyBakery, "RadioButton9", "PrintHead1,PrintSupplier,PrintHead3,PrintHead2,PrintHead4,PrintSupDate,PrintSupTime,PrintHead5", "BakeryName,BakerySupplier,BakeryCost:n,BakeryQuantity,BakeryCostTot:s,BakeryArrivalDate:d,BakeryArrivalTime:t,BakeryNotes", dblSumAll)
        If SelectDecorations() Then ExcelWriteAllSection(app, ws, rsPartyDecorations, "RadioButton10", "PrintHead1,PrintHead2,PrintHead3,PrintHead4,PrintSupplier,PrintEmail,PrintPhone,PrintContact,PrintSupDate,PrintSupTime,PrintHead5", "DecorationName,DecorationQuantity,DecorationPrice:n,DecorationSumPrice:s,DecorationSupplier,DecorationSupplierMail,DecorationSupplierPhone,DecorationSupplierContact,DecorationArrivalDate:d,DecorationArrivalTime:t,DecorationNote", dblSumAll)
        If SelectEntertainment() Then ExcelWriteAllSection(app, ws, rsPartyEntertainment, "RadioButton11", "PrintArtist,PrintSupDate,PrintSupTime,PrintDuration,PrintSupplier,PrintEmail,PrintPhone,PrintContact,PrintHead4,PrintHead5", "EntertainmentPerformer,EntertainmentDate:d,EntertainmentFrom:t,EntertainmentDuration,EntertainmentOffice,EntertainmentOfficeMail,EntertainmentOfficePhone,EntertainmentOfficeContact,EntertainmentCost:s,EntertainmentNote", dblSumAll)
        If SelectLocation() Then ExcelWriteAllSection(app, ws, rsPartyLocation, "RadioButton12", "Label94,Label95,Label102,Label103,Label104,Label105,Label96,Label99,Label97,Label98,Label101,Label100", "LocationName,LokationAddress,LocationLessor,LocationLessorMail,LocationLessorPhone,LocationLessorContact,LokationRentDateFrom:d,LocationRentTimeFrom:t,LocationRentDateTo:d,LocationRentTimeTo:t,LocationCost:s,LocationNote", dblSumAll)
        If SelectAV() Then ExcelWriteAllSection(app, ws, rsPartyAudioVisual, "RadioButton13", "PrintHead1,PrintHead2,PrintHead3,PrintHead4,PrintSupplier,PrintEmail,PrintPhone,PrintContact,PrintSupDate,PrintSupTime,PrintHead5", "AudioVisualName,AudioVisualQuantity,AudioVisualPrice:n,AudioVisualSumPrice:s,AudioVisualSupplier,AudioVisualSupplierMail,AudioVisualSupplierPhone,AudioVisualSupplierContact,AudioVisualArrivalDate:d,AudioVisualArrivalTime:t,AudioVisualNote", dblSumAll)
        If SelectLodging() Then ExcelWriteAllSection(app, ws, rsPartyLodging, "RadioButton14", "PrintHotel,PrintAddres,PrintEmail,PrintPhone,PrintContact,PrintSumPersons,PrintHead3,PrintNights,PrintHead4,PrintWho,PrintFromTo,PrintHead5", "LodgingName,LodgingAddress,LodgingMail,LodgingPhone,LodgingContact,LodgingNumber,LodgingAPrice:n,LodgingNights,LodgingSumPrice:s,LodgingWho,LodgingFromDate-LodgingToDate:d,LodgingNote", dblSumAll)
        If SelectSecurity() Then ExcelWriteAllSection(app, ws, rsPartySecurity, "RadioButton15", "PrintSupplier,PrintAddres,PrintEmail,PrintPhone,PrintContact,PrintHead4,PrintFromTo,PrintFromToTime,PrintHead5", "SecurityCompany,SecurityAddress,SecurityMail,SecurityPhone,SecurityContact,SecurityCost:s,SecurityFromDate-SecurityToDate:d,SecurityFromTime-SecurityToTime:t,SecurityNote", dblSumAll)
        If SelectTransport() Then ExcelWriteAllSection(app, ws, rsPartyTransport, "RadioButton16", "PrintHead1,PrintWhoTransport,PrintFromWhereToWhere,PrintHead4,PrintHead5", "TransportName,TransportWhom,TransportFromTo,TransportCost:s,TransportNote", dblSumAll)
        If SelectPhoto() Then ExcelWriteAllSection(app, ws, rsPartyPhoto, "RadioButton17", "PrintHead1,PrintAddres,PrintEmail,PrintPhone,PrintContact,PrintSupplied,PrintHead4,PrintHead5", "PhotoName,PhotoAddress,PhotoMail,PhotoPhone,PhotoContact,PhotoWhat,PhotoPrice:s,PhotoNote", dblSumAll)
        If SelectGifts() Then ExcelWriteAllSection(app, ws, rsPartyGifts, "RadioButton18", "PrintHead1,PrintSupplier,PrintEmail,PrintPhone,PrintSupplied,PrintHead4,PrintHead5", "GiftName,GiftSupplier,GiftMail,GiftPhone,GiftDescription,GiftPrice:s,GiftNotes", dblSumAll)
        If SelectPromotional() Then ExcelWriteAllSection(app, ws, rsPartyPromotional, "RadioButton19", "PrintHead1,PrintSupplier,PrintEmail,PrintPhone,PrintContact,PrintHead4,PrintSupplied,PrintFromTo,PrintFromToTime", "PromotionalName,PromotionalSupplier,PromotionalMail,PromotionalPhone,PromotionalContact,PromotionalPrice:s,PromotionalDescription,PromotionalFromDate-PromotionalToDate:d,PromotionalFromTime-PromotionalToTime:t", dblSumAll)
        If SelectCleaning() Then ExcelWriteAllSection(app, ws, rsPartyCleaning, "RadioButton20", "PrintHead1,PrintSupplier,PrintEmail,PrintPhone,PrintContact,PrintHead4,PrintSupplied,PrintFromTo,PrintHead5", "CleaningName,CleaningSupplier,CleaningMail,CleaningPhone,CleaningContact,CleaningPrice:s,CleaningDescription,CleaningDate:d,CleaningNote", dblSumAll)
        If SelectExtra() Then ExcelWriteAllSection(app, ws, rsPartyExtra, "RadioButton21", "PrintHead1,PrintSupplied,PrintSupplier,PrintEmail,PrintPhone,PrintContact,PrintHead4,PrintHead5", "ExtraName,ExtraDescription,ExtraSupplier,ExtraMail,ExtraPhone,ExtraContact,ExtraPrice:s,ExtraNote", dblSumAll)

        ' The grand total goes in column B, two rows below the last section's total.
        intLine = intLine + 2
        ws.Range("A" & intLine).Value = rsLanguage.Fields("PrintSumAll").Value
        ws.Range("B" & intLine).Value = Format(dblSumAll, "###,##0.00")
        CType(app.Range("A" & intLine & ":B" & intLine), Excel.Range).Font.Bold = True

        ' Columns A to L cover the widest sections, such as location and lodging with twelve
        ' fields each.
        CType(ws.Range("A3", "L" & intLine), Excel.Range).EntireColumn.AutoFit()
        ws.Range("A1").Value = GroupBox4.Text
        app.Application.Visible = True
        app = Nothing
        ws = Nothing

    End Sub

    ''' <summary>
    ''' One section of ExcelWriteAll, from rs's current row to EOF. strHeads names the column titles
    ''' (LabelNN from rsLanguage2, the rest from rsLanguage), strFields the fields, in the same
    ''' order. A field may be two joined by "-" for a from - to range, and end in ":n" for an amount,
    ''' ":s" for the amount the section total adds up, ":d" for a date or ":t" for a time.
    ''' </summary>
    Private Sub ExcelWriteAllSection(ByVal app As Object, ByVal ws As Object, ByVal rs As ADODB.Recordset, ByVal strTitle As String, ByVal strHeads As String, ByVal strFields As String, ByRef dblSumAll As Double)

        ' Field index i becomes column Chr(65 + i), so index 0 is A and index 11 is L. Only single
        ' letters are produced, which allows up to 26 fields.
        Dim strField() As String = Split(strFields, ",")
        ' Stays A until a ":s" field is reached in some row; after that it holds that field's
        ' column.
        Dim strSumCol As String = "A"
        Dim dblSum As Double = 0
        Dim i As Integer

        ExcelWriteAllHead(app, ws, strTitle, strHeads)
        Do While Not rs.EOF
            intLine = intLine + 1
            For i = 0 To UBound(strField)
                ws.Range(Chr(65 + i) & intLine).Value = ExcelAllValue(rs, strField(i))
                If Microsoft.VisualBasic.Right(strField(i), 2) = ":s" Then
                    strSumCol = Chr(65 + i)
                    ' The part before ":" is the field name, so "PhotoPrice:s" reads PhotoPrice. A
                    ' DBNull amount is left out of the sum.
                    If Not IsDBNull(rs.Fields(Split(strField(i), ":")(0)).Value) Then dblSum = dblSum + rs.Fields(Split(strField(i), ":")(0)).Value
                End If
            Next
            rs.MoveNext()
        Loop
        ' For the photo section, PhotoPrice is at index 6, so its total goes in column G under the
        ' prices.
        ExcelWriteAllSum(app, ws, strSumCol, dblSum, dblSumAll)

    End Sub

    ' Writes a section title and, below it, the column titles in bold on yellow with borders.
    Private Sub ExcelWriteAllHead(ByVal app As Object, ByVal ws As Object, ByVal strTitle As String, ByVal strHeads As String)

        ' The number of heads sets how many columns get a title and how wide the formatted title
        ' range is.
        Dim strHead() As String = Split(strHeads, ",")
        Dim rng As Excel.Range
        Dim i As Integer

        ' Skipping two rows leaves one blank row after the previous section. The title goes on
        ' this row, the column titles on the next, and ExcelWriteAllSection adds one more row
        ' before its first item.
        intLine = intLine + 2
        ' strTitle is a field name in rsLanguage, for example "RadioButton6", and the section
        ' title is that field's text.
        ws.Range("A" & intLine).Value = rsLanguage.Fields(strTitle).Value
        CType(app.Range("A" & intLine), Excel.Range).Font.Bold = True
        intLine = intLine + 1
        For i = 0 To UBound(strHead)
            If Microsoft.VisualBasic.Left(strHead(i), 5) = "Label" Then
                ws.Range(Chr(65 + i) & intLine).Value = rsLanguage2.Fields(strHead(i)).Value
            Else
                ws.Range(Chr(65 + i) & intLine).Value = rsLanguage.Fields(strHead(i)).Value
            End If
        Next
        ' The range runs from A to the column of the last title; five titles give A to E.
        rng = app.Range("A" & intLine & ":" & Chr(65 + UBound(strHead)) & intLine)
        rng.Borders.Weight = Excel.XlBorderWeight.xlThin
        rng.Font.Bold = True
        rng.Interior.Color = 65535

    End Sub

    ' Writes the section total one blank row below the items and adds it to dblSumAll.
    Private Sub ExcelWriteAllSum(ByVal app As Object, ByVal ws As Object, ByVal strCol As String, ByVal dblSum As Double, ByRef dblSumAll As Double)

        intLine = intLine + 2
        ws.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        ' The sum is written as formatted text, for example 240 becomes "240.00".
        ws.Range(strCol & intLine).Value = Format(dblSum, "###,##0.00")
        CType(app.Range(strCol & intLine), Excel.Range).Font.Bold = True
        ' The unformatted double is added, so rounding for display never affects the grand total.
        dblSumAll = dblSumAll + dblSum

    End Sub

    ' The text of one ExcelWriteAllSection cell; a date or range that is not a date stays empty.
    Private Function ExcelAllValue(ByVal rs As ADODB.Recordset, ByVal strField As String) As String

        ' Appending ":" makes sure strPart(1) always exists. "FoodNotes" splits to "FoodNotes" and
        ' "", which falls to Case Else, while "ClotheCost:s" gives "ClotheCost" and "s".
        Dim strPart() As String = Split(strField & ":", ":")
        ' A range spec such as "LodgingFromDate-LodgingToDate" gives two names; any other spec
        ' gives one.
        Dim strName() As String = Split(strPart(0), "-")
        Dim i As Integer

        Select Case strPart(1)
            Case "n", "s"
                ' For a DBNull amount nothing is assigned, so the function returns Nothing.
                If Not IsDBNull(rs.Fields(strName(0)).Value) Then ExcelAllValue = Format(rs.Fields(strName(0)).Value, "###,##0.00")
            Case "d", "t"
                ExcelAllValue = ""
                For i = 0 To UBound(strName)
                    ' If any part of a range is not a date, the whole cell is empty rather than
                    ' showing half a range.
                    If Not IsDate(rs.Fields(strName(i)).Value) Then Return ""
                    ' Two valid parts are joined as "from - to", each formatted with the form's
                    ' date or time format string.
                    If i > 0 Then ExcelAllValue = ExcelAllValue & " - "
                    If strPart(1) = "d" Then
                        ExcelAllValue = ExcelAllValue & Format(rs.Fields(strName(i)).Value, m_strDateFormat)
                    Else
                        ExcelAllValue = ExcelAllValue & Format(rs.Fields(strName(i)).Value, m_strTimeFormat)
                    End If
                Next
            Case Else
                ' Plain text fields are appended to "", which turns DBNull into an empty string.
                ExcelAllValue = rs.Fields(strName(0)).Value & ""
        End Select

    End Function

End Class
