' Builds a shopping list for a party as a new Word document, with food, beverage and drink items
' under one heading and a running total. WriteAllShopingList writes a title and a column-heading
' table into the page header, then counts the rows of the three recordsets to size one body table.
' It then fills the table section by section, using intLine as the shared row cursor and keeping
' one subtotal per section plus a grand total. Each section is written only if its Select function
' returned True.
Imports Microsoft.Office.Interop
Imports WindowsApplication1.mRecipe

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ' Declarations.
    Private rsPartyBeverage As ADODB.Recordset
    ''' <summary>
    ''' Recordsets for the beverage and drink sections, each read forward to EOF during the export.
    ''' </summary>
    Private rsPartyDrinks As ADODB.Recordset

    ''' <summary>
    ''' Starts a visible Word instance, fills one document and leaves it open, so the user can print
    ''' or save it from Word.
    ''' </summary>
    Private Sub WriteAllShopingList()

        ' Sum holds the current section's subtotal and is reset per section, SumPage accumulates
        ' the grand total, and FoodCount counts the item rows of all three sections.
        Dim Sum As Double = 0
        Dim SumPage As Double = 0
        Dim FoodCount As Long = 0

        Dim FoodNotEmpty, BeverageNotEmpty, DrinksNotEmpty As Boolean
        FoodNotEmpty = False
        BeverageNotEmpty = False
        DrinksNotEmpty = False

        Dim oWordDoc As Word.Document

        ' Stored in the shared m_wdApp field and created late-bound through CreateObject.
        m_wdApp = CreateObject("word.application")

        ' From here a failing statement is skipped and the next one runs, so a missing field or
        ' section does not stop the export.
        On Error Resume Next
        With m_wdApp
            oWordDoc = .Documents.Add
            .Application.Visible = True

            ' Output some text to the Word document.
            .ActiveWindow.ActivePane.View.Type = Word.WdViewType.wdPrintView
            .ActiveDocument.PageSetup.Orientation = Word.WdOrientation.wdOrientPortrait
            ' The title, heading and column-heading table are typed into the page header, so they
            ' repeat at the top of every printed page.
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader
            .Selection.TypeText(GroupBox4.Text)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(strHeading)
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()

            Range = oWordDoc.Paragraphs.Add.Range()
            oTable1 = Range.Tables.Add(.Selection.Range, 1, 5)
            oTable1.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
            oTable1.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
            oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintHead1").Value
            oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintHead2").Value
            oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintHead3").Value
            oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintHead4").Value
            oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintHead5").Value

            ' Returns to the main body before the item table is created, so that table is not
            ' placed in the header.
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument

            If SelectFoods() Then
                ' Moving to the end and back makes ADO report a full RecordCount, which the body
                ' table size depends on.
                rsPartyFood.MoveLast()
                rsPartyFood.MoveFirst()
                FoodCount = rsPartyFood.RecordCount
                FoodNotEmpty = True
            End If

            If SelectBeverage() Then
                rsPartyBeverage.MoveLast()
                rsPartyBeverage.MoveFirst()
                FoodCount += rsPartyBeverage.RecordCount
                BeverageNotEmpty = True
            End If

            If SelectDrinks() Then
                rsPartyDrinks.MoveLast()
                rsPartyDrinks.MoveFirst()
                FoodCount += rsPartyDrinks.RecordCount
                DrinksNotEmpty = True
            End If

            Range = oWordDoc.Paragraphs.Add.Range()
            ' Each present section uses its label row, its item rows, one blank row and a
            ' subtotal row, which is three rows beyond its items. For example, four food items
            ' fill rows 1 to 7. The grand total takes two rows more.
            oTable2 = Range.Tables.Add(.Selection.Range, CInt(FoodCount + 11), 5)
            oTable2.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleNone
            oTable2.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleNone

            ' intLine is the 1-based row cursor into oTable2, advanced before each write.
            intLine = 0


            ' For example, four food items, two beverages and no drinks give a 17-row table. Food
            ' uses rows 1 to 7, beverages rows 8 to 12, and the grand total lands on row 14. The
            ' three rows reserved for the missing drinks section remain empty at the end.
            If FoodNotEmpty Then
                intLine = intLine + 1

                oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("RadioButton3").Value
                Sum = 0

                While Not rsPartyFood.EOF
                    intLine = intLine + 1
                    oTable2.Cell(intLine, 1).Range.Text = rsPartyFood.Fields("FoodItem").Value
                    oTable2.Cell(intLine, 2).Range.Text = rsPartyFood.Fields("FoodItemQuantity").Value
                    ' The pattern always shows two decimals and at least one integer digit with
                    ' group separators, so 1234.5 becomes 1,234.50, with separators following the
                    ' current culture.
                    oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyFood.Fields("FoodItemAPrice").Value, "###,##0.00")
                    oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyFood.Fields("FoodItemSumPrice").Value, "###,##0.00")
                    ' Appending an empty string turns a Null note into empty text before it is put
                    ' into the cell.
                    oTable2.Cell(intLine, 5).Range.Text = rsPartyFood.Fields("FoodNotes").Value & ""
                    Sum += rsPartyFood.Fields("FoodItemSumPrice").Value
                    rsPartyFood.MoveNext()
                End While
                ' Skips one blank row, then writes the section subtotal on the next.
                intLine = intLine + 2
                oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
                oTable2.Cell(intLine, 4).Range.Text = Format(Sum, "###,##0.00")
                SumPage += Sum

            End If

            If BeverageNotEmpty Then
                intLine = intLine + 1

                oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("RadioButton4").Value
                Sum = 0

                ' Same layout as the food section: label row, item rows, a blank row, then the
                ' subtotal.
                While Not rsPartyBeverage.EOF
                    intLine = intLine + 1
                    oTable2.Cell(intLine, 1).Range.Text = rsPartyBeverage.Fields("BeverageItem").Value
                    oTable2.Cell(intLine, 2).Range.Text = rsPartyBeverage.Fields("BeverageQuantity").Value
                    oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyBeverage.Fields("BeverageItemAPrice").Value, "###,##0.00")
                    oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyBeverage.Fields("BeverageItemSumPrice").Value, "###,##0.00")
                    oTable2.Cell(intLine, 5).Range.Text = rsPartyBeverage.Fields("BeverageNotes").Value & ""
                    Sum += rsPartyBeverage.Fields("BeverageItemSumPrice").Value
                    rsPartyBeverage.MoveNext()
                End While
                intLine = intLine + 2
                oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
                oTable2.Cell(intLine, 4).Range.Text = Format(Sum, "###,##0.00")
                SumPage += Sum
            End If

            If DrinksNotEmpty Then
                intLine = intLine + 1

                oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("RadioButton5").Value
                Sum = 0

                ' Same layout as the food section, with the drink columns.
                While Not rsPartyDrinks.EOF
                    intLine = intLine + 1
                    oTable2.Cell(intLine, 1).Range.Text = rsPartyDrinks.Fields("DrinksItem").Value
                    oTable2.Cell(intLine, 2).Range.Text = rsPartyDrinks.Fields("DrinksQuantity").Value
                    oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyDrinks.Fields("DrinksItemAPrice").Value, "###,##0.00")
                    oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyDrinks.Fields("DrinksItemSumPrice").Value, "###,##0.00")
                    oTable2.Cell(intLine, 5).Range.Text = rsPartyDrinks.Fields("DrinksNotes").Value & ""
                    Sum += rsPartyDrinks.Fields("DrinksItemSumPrice").Value
                    rsPartyDrinks.MoveNext()
                End While
                intLine = intLine + 2
                oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
                oTable2.Cell(intLine, 4).Range.Text = Format(Sum, "###,##0.00")
                SumPage += Sum

            End If

            ' Leaves one blank row after the last subtotal, then writes the grand total of all
            ' sections that were written.
            intLine = intLine + 2
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintSumAll").Value
            oTable2.Cell(intLine, 4).Range.Text = Format(SumPage, "###,##0.00")
        End With

    End Sub

End Class
