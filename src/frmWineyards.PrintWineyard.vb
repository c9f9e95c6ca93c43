' Lays out one vineyard record and a list heading on the shared cPrint object. Field values come
' from rsWineyards, and captions come from the form's labels or from rsLanguage. PrintWineyard
' writes the current row as caption/value pairs grouped into contact, overnight stay, holiday home
' and wine tasting sections, then closes the page or the document as cPrint reports. PrintHeading
' prints bold column captions. Font size and bold are state held by cPrint, so each setting stays
' in force until it is changed.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports ADODB
Partial Public Class frmWineyards
    Inherits System.Windows.Forms.Form

    ' Printing
    ''' <summary>
    ''' Prints the current record of rsWineyards, so the caller must position the recordset on a
    ''' valid row before calling.
    ''' </summary>
    Private Sub PrintWineyard()
        ' Size 12 covers the header block; it drops to 10 before the contact section.
        cPrint.FontSize = 12

        With rsWineyards

            cPrint.pBox(-1, -1, -1, 90, &HC0FFFF, -1, True)
            cPrint.pPrint("", -1, False)
            cPrint.FontBold = True
            ' Each caption is printed at column 30 with True and its value follows at column 200
            ' with False; this pairing repeats for most fields below.
            cPrint.pPrint(Label6.Text, 30, True)
            cPrint.FontBold = False

            ' Name and country are joined into one value, so name X and country Y print as "X
            ' (Y)".
            cPrint.pPrint(.Fields("WineryName").Value & " (" & .Fields("WineryCountry").Value & ")", 200, False)

            cPrint.FontBold = True
            cPrint.pPrint(Label1.Text, 30, True)
            cPrint.FontBold = False
            ' Appending an empty string makes a null field print as empty text.
            cPrint.pPrint(.Fields("WineryCountry").Value & "", 200, False)

            cPrint.pPrint(Label5.Text, 30, True)
            cPrint.pPrint(.Fields("WineRegion").Value & "", 200, False)

            ' Description
            cPrint.FontSize = 10
            cPrint.pDoubleLine(-1, -1, 1, True)
            cPrint.pPrint("", -1, False)
            cPrint.pPrint(Label8.Text, 30, False)
            cPrint.pPrint(.Fields("WineryAddress").Value, 30, False)

            cPrint.pPrint(Label9.Text, 30, True)
            cPrint.pPrint(.Fields("WineryContact").Value & "", 200, False)

            cPrint.pPrint(Label10.Text, 30, True)
            cPrint.pPrint(.Fields("WineryPhone").Value & "", 200, False)

            cPrint.pPrint(Label11.Text, 30, True)
            cPrint.pPrint(.Fields("WineryFax").Value & "", 200, False)

            cPrint.pPrint(Label12.Text, 30, True)
            cPrint.pPrint(.Fields("WineryEmail").Value & "", 200, False)

            cPrint.pPrint(Label13.Text, 30, True)
            cPrint.pPrint(.Fields("WineryInternet").Value & "", 200, False)


            ' Overnight Stay
            cPrint.FontBold = True
            cPrint.pPrint(Frame2.Text, 30, False)
            cPrint.FontBold = False

            cPrint.pPrint(Label14.Text, 30, True)
            ' The flag field is tested as a Boolean and printed as Yes or No rather than its raw
            ' value.
            If .Fields("OvernightStay").Value Then
                cPrint.pPrint("Yes", 200, False)
            Else
                cPrint.pPrint("No", 200, False)
            End If

            cPrint.pPrint(Label15.Text, 30, True)
            ' Price and currency are joined with a space, so 50 and EUR print as "50 EUR".
            cPrint.pPrint(.Fields("OvernightStayPrice").Value & " " & .Fields("OvernightStayCurrency").Value & "", 200, False)

            ' Holiday Home
            cPrint.pPrint(Frame3.Text, 30, False)

            cPrint.pPrint(Label23.Text, 30, True)
            If .Fields("Holiday").Value Then
                cPrint.pPrint("Yes", 200, False)
            Else
                cPrint.pPrint("No", 200, False)
            End If

            cPrint.pPrint(Label22.Text, 30, True)
            cPrint.pPrint(.Fields("HolidayPrice").Value & " " & .Fields("HolidayCurrency").Value & "", 200, True)

            cPrint.pPrint("", -1, False)
            ' Wine Taste
            cPrint.FontBold = True
            cPrint.pPrint(Frame4.Text, 30, False)
            cPrint.FontBold = False

            cPrint.pPrint(Label28.Text, 30, True)

            If .Fields("WineTaste").Value Then
                cPrint.pPrint("Yes", 200, False)
            Else
                cPrint.pPrint("No", 200, False)
            End If


            cPrint.pPrint(Label27.Text, 30, True)
            cPrint.pPrint(.Fields("WineTastePrice").Value & " " & .Fields("WineTasteCurrency").Value & "", 200, True)

            ' Description
            cPrint.pPrint("", -1, False)
            cPrint.pPrint(Label7.Text, 30, False)
            ' The description is printed at column 30 like its caption rather than at the value
            ' column.
            cPrint.pPrint(.Fields("WineryDescription").Value & "", 30, False)

        End With

        ' End of Page : YES
        If cPrint.pEndOfPage() Then
            ' The footer is written before pNewPage so that it lands on the page being closed.
            cPrint.pFooter("")
            cPrint.pNewPage()
        End If

        ' End of Document : YES
        If Not cPrint.HasMorePages Then
            ' When cPrint reports no further pages, the last footer is written and pEndDoc
            ' finishes the print job.
            cPrint.pFooter("")
            cPrint.pEndDoc()
        End If
    End Sub
    Public Sub PrintHeading()
        With cPrint
            .FontSize = 10
            .pPrint("", -1, False)
            .pPrint("", -1, False)
            .FontBold = True
            ' The x positions 30, 350, 500, 700 and 850 set the column layout, and only the last
            ' caption passes False.
            .pPrint(rsLanguage.Fields("Label6").Value, 30, True)
            .pPrint(rsLanguage.Fields("Label4").Value, 350, True)
            .pPrint(rsLanguage.Fields("Label5").Value, 500, True)
            .pPrint(rsLanguage.Fields("Label10").Value, 700, True)
            .pPrint(rsLanguage.Fields("Label13").Value, 850, False)
            .FontBold = False
            .pDoubleLine(-1, -1, 1, True)
            .pPrint("", -1, False)
            ' The smaller size stays in effect for whatever is printed after the heading.
            .FontSize = 8
        End With
    End Sub

End Class
