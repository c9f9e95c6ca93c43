Imports System.Data.OleDb
Imports ADODB
Imports Microsoft.Office.Interop
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form



    Private Sub ExcelWritePhoto()

        Dim TotalSum As Double = 0

        Dim excelapp As Object = CreateObject("Excel.Application")
        Dim excelbook As Object = excelapp.Workbooks.Add
        Dim excelsheet = excelbook.Worksheets(1)

        CType(excelapp.Range("G:I"), Excel.Range).HorizontalAlignment = Excel.Constants.xlRight

        excelsheet.Range("A2").value = strHeading
        CType(excelapp.range("A1:A2"), Excel.Range).Font.ColorIndex = 3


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
            .Interior.Color = 65535
        End With

        ' Starts at 5 but is incremented before each write, so data begins on row 6 and row 5
        ' stays blank.
        intLine = 5
        ' Reads from the recordset's current position and leaves it at EOF.
        Do Until rsPartyPhoto.EOF
            intLine = intLine + 1

            ' Appending "" turns a Null field into an empty string.
            excelsheet.range("A" & intLine).value = rsPartyPhoto.Fields("PhotoName").Value & ""
            excelsheet.range("B" & intLine).value = rsPartyPhoto.Fields("PhotoAddress").Value & ""
            excelsheet.range("C" & intLine).value = rsPartyPhoto.Fields("PhotoMail").Value & ""
            excelsheet.range("D" & intLine).value = rsPartyPhoto.Fields("PhotoPhone").Value & ""
            excelsheet.range("E" & intLine).value = rsPartyPhoto.Fields("PhotoContact").Value & ""
            excelsheet.range("F" & intLine).value = rsPartyPhoto.Fields("PhotoWhat").Value & ""
            ' Format returns text, so price cells hold strings rather than numbers, and the total
            ' below is summed from the raw field values instead.
            excelsheet.range("G" & intLine).value = Format(rsPartyPhoto.Fields("PhotoPrice").Value, "###,##0.00")
            excelsheet.range("H" & intLine).value = rsPartyPhoto.Fields("PhotoNote").Value & ""


            TotalSum = TotalSum + rsPartyPhoto.Fields("PhotoPrice").Value

            rsPartyPhoto.MoveNext()

        Loop

        ' Leaves one blank row before the total. With no suppliers, the total row is 7 and shows
        ' 0.00.
        intLine = intLine + 2
        excelsheet.range("A" & intLine).value = rsLanguage.Fields("PrintHeadSum").Value
        excelsheet.range("G" & intLine).value = Format(TotalSum, "###,##0.00")
        CType(excelapp.Range("G" & intLine), Excel.Range).Font.Bold = True
        CType(excelsheet.Range("A4", "L" & intLine), Excel.Range).EntireColumn.AutoFit()
        excelsheet.range("A1").value = GroupBox4.Text
        ' The workbook is left open for the user. Clearing the references below does not close
        ' Excel.
        excelapp.Application.Visible = True
        excelapp = Nothing
        excelbook = Nothing
        excelsheet = Nothing

    End Sub

End Class
