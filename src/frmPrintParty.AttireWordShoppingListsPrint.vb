' Builds two kinds of party printout from ADODB recordsets. WriteAttire opens a visible Word
' document in landscape. It puts a title and a six-column caption table in the page header, then
' fills a body table with one row per attire record and a final total row. The food and beverage
' routines print through cPrint one page per call. Each keeps its recordset position and a Static
' running total between calls, so it carries on from the first unprinted row and rewinds the
' recordset once its total line is printed.
Imports Microsoft.Office.Interop.Word
Imports ADODB
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form


    Private Sub WriteAttire()
        Dim Total As Double = 0
        ' This runs before On Error Resume Next, so a failure to start Word still raises an error
        ' to the caller.
        m_wdApp = CreateObject("word.application")
        ' From here any failing statement is skipped, so a bad field or Word call leaves a cell
        ' empty instead of stopping the document.
        On Error Resume Next

        ' create doc
        Dim doc As Document
        With m_wdApp
            doc = .Documents.Add
            .Application.Visible = True
            .ActiveWindow.ActivePane.View.Type = WdViewType.wdPrintView

            .ActiveDocument.PageSetup.Orientation = WdOrientation.wdOrientLandscape

            ' write the heading
            .ActiveWindow.ActivePane.View.SeekView = WdSeekView.wdSeekCurrentPageHeader
            .Selection.TypeText(Text:=GroupBox4.Text)
            ' Insert a paragraph mark.
            .ActiveWindow.Selection.TypeParagraph()
            ' Insert text.
            .Selection.TypeText(Text:=strHeading)
            ' Insert a paragraph mark.
            .ActiveWindow.Selection.TypeParagraph()

            Range = doc.Paragraphs.Add.Range

            ' The selection is in the page header at this point, so the caption table goes there
            ' and sits above the body table on the page.
            oTable1 = Range.Tables.Add(.Selection.Range, 1, 6)
            oTable1.Borders.OutsideLineStyle = WdLineStyle.wdLineStyleSingle
            oTable1.Borders.InsideLineStyle = WdLineStyle.wdLineStyleSingle

            ' Use the Cells collection to extract the required cells
            ' and insert some text.
            oTable1.Cell(1, 1).Range.Text = CStr(rsLanguage.Fields("PrintHead1").Value)
            oTable1.Cell(1, 2).Range.Text = CStr(rsLanguage.Fields("PrintSupplier").Value)
            oTable1.Cell(1, 3).Range.Text = CStr(rsLanguage.Fields("PrintHead3").Value)
            oTable1.Cell(1, 4).Range.Text = CStr(rsLanguage.Fields("PrintSupDate").Value)
            oTable1.Cell(1, 5).Range.Text = CStr(rsLanguage.Fields("PrintSupTime").Value)
            oTable1.Cell(1, 6).Range.Text = CStr(rsLanguage.Fields("PrintHead5").Value)

            ' Returning to the main document makes the second table go into the body, not the
            ' header.
            .ActiveWindow.ActivePane.View.SeekView = WdSeekView.wdSeekMainDocument
            ' write attire.
            rsPartyAttire.MoveLast()
            rsPartyAttire.MoveFirst()

            Range = doc.Paragraphs.Add.Range
            ' The two extra rows are a blank spacer and the total row. For example, 3 records give
            ' 5 rows: data in rows 1 to 3, row 4 empty and the total in row 5.
            oTable2 = Range.Tables.Add(.Selection.Range, rsPartyAttire.RecordCount + 2, 6)
            oTable2.Borders.OutsideLineStyle = WdLineStyle.wdLineStyleNone
            oTable2.Borders.InsideLineStyle = WdLineStyle.wdLineStyleNone

            rsPartyAttire.MoveFirst()
            intLine = 0

            While rsPartyAttire.EOF = False
                intLine += 1
                oTable2.Cell(intLine, 1).Range.Text = CStr(rsPartyAttire.Fields("ClotheName").Value)
                oTable2.Cell(intLine, 2).Range.Text = CStr(rsPartyAttire.Fields("ClotheSupplier").Value)
                oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyAttire.Fields("ClotheCost").Value, "###,##0.00")
                ' Arrival date and time cells stay empty when the field does not hold a date, for
                ' example when it is Null.
                If IsDate(rsPartyAttire.Fields("ClotheArrivalDate").Value) Then
                    oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyAttire.Fields("ClotheArrivalDate").Value, m_strDateFormat)
                End If
                If IsDate(rsPartyAttire.Fields("ClotheArrivalTime").Value) Then
                    oTable2.Cell(intLine, 5).Range.Text = Format(rsPartyAttire.Fields("ClotheArrivalTime").Value, m_strTimeFormat)
                End If
                ' Appending an empty string turns a Null note into empty text before CStr.
                oTable2.Cell(intLine, 6).Range.Text = CStr(rsPartyAttire.Fields("ClotheNote").Value & "")
                Total += rsPartyAttire.Fields("ClotheCost").Value

                rsPartyAttire.MoveNext()
            End While

        End With
        ' This skips the spacer row. After 3 records intLine becomes 5, the last row of the table.
        intLine = intLine + 2
        oTable2.Cell(intLine, 1).Range.Text = CStr(rsLanguage.Fields("PrintHeadSum").Value)
        ' The total goes in column 3 so it lines up under the cost column.
        oTable2.Cell(intLine, 3).Range.Text = Format(Total, "###,##0.00")

        ' Only the reference is dropped, and Word stays open showing the finished document.
        m_wdApp = Nothing

    End Sub

    Private Sub PrintFoodShoppingList()
        ' Static keeps the sum across page-by-page calls. It goes back to 0 only after the total
        ' line is printed.
        Static Total As Double = 0

        If Not chkSelectFoods.Checked Then
            Exit Sub
        End If

        ' The heading is printed on every call, so each page starts with it.
        PrintHeading()
        With cPrint

            While rsPartyFood.EOF = False
                .pPrint(rsPartyFood.Fields("FoodItem").Value, 30, True)
                .pRightJust(rsPartyFood.Fields("FoodItemQuantity").Value, 180, True)
                .pRightJust(Format(rsPartyFood.Fields("FoodItemAPrice").Value, "###,##0.00"), 300, True)
                .pRightJust(Format(rsPartyFood.Fields("FoodItemSumPrice").Value, "###,##0.00"), 450, True)
                .pPrintM(CStr(rsPartyFood.Fields("FoodNotes").Value & ""), 500, 900, False, False)

                Total = Total + rsPartyFood.Fields("FoodItemSumPrice").Value

                ' The record pointer moves past the row just printed before returning, so the next
                ' call starts at the first unprinted row. Total keeps its value between calls, so it
                ' covers every row printed so far.
                If .pEndOfPage Then
                    .pFooter("")
                    rsPartyFood.MoveNext()
                    .pNewPage()
                    Exit Sub
                Else
                    rsPartyFood.MoveNext()
                End If
            End While
            ' This blank line separates the last item from the sum label and its total.
            .pPrint("", -1, False)
            .pPrint(CStr(rsLanguage.Fields("PrintHeadSum").Value), 30, True)
            .pRightJust(Format(Total, "###,##0.00"), 450, False)
            Total = 0

            ' The footer and end of the document are written here only when cPrint reports no
            ' further pages.
            If Not .HasMorePages Then
                .pFooter("")
                .pEndDoc()
            End If

        End With
        ' The rewind runs only after every row has been printed. A page-break exit skips it, so
        ' the next call resumes where this one stopped.
        rsPartyFood.MoveFirst()


    End Sub

    Private Sub PrintBeverageShoppingList()
        Static Total As Double = 0

        ' This list is skipped unless chkSelectFoods is checked.
        If Not chkSelectFoods.Checked Then
            Exit Sub
        End If
        ' Any failing print or field access is skipped from here on, so a bad row does not stop
        ' the page.
        On Error Resume Next
        PrintHeading()
        With cPrint

            While rsPartyBeverage.EOF = False

                .pPrint(rsPartyBeverage.Fields("BeverageItem").Value, 30, True)
                .pRightJust(rsPartyBeverage.Fields("BeverageQuantity").Value, 180, True)
                .pRightJust(Format(rsPartyBeverage.Fields("BeverageItemAPrice").Value, "###,##0.00"), 300, True)
                .pRightJust(Format(rsPartyBeverage.Fields("BeverageItemSumPrice").Value, "###,##0.00"), 450, True)
                ' A Null note prints as empty text.
                .pPrintM(rsPartyBeverage.Fields("BeverageNotes").Value & "", 500, 900, False, False)

                Total = Total + rsPartyBeverage.Fields("BeverageItemSumPrice").Value
                If .pEndOfPage Then
                    .pFooter("")
                    rsPartyBeverage.MoveNext()
                    .pNewPage()
                    Exit Sub
                Else
                    rsPartyBeverage.MoveNext()
                End If
            End While
            .pPrint("", -1, False)
            .pPrint(CStr(rsLanguage.Fields("PrintHeadSum").Value), 30, True)
            .pRightJust(Format(Total, "###,##0.00"), 450, False)
            Total = 0
            If Not .HasMorePages Then
                .pFooter("")
                .pEndDoc()
            End If
        End With
        ' The recordset is rewound only after the whole list and its total have printed.
        rsPartyBeverage.MoveFirst()


    End Sub

End Class
