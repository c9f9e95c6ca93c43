Imports System.IO
Imports Word = Microsoft.Office.Interop.Word
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    Private rsPartyParticipants As ADODB.Recordset


    Public Sub CreateExcelMailMergeDataFile()
        'Creates the Excel file that will be used as the data source in the mailmerge
        Dim dCounter As Double = 0
        Dim xlsApp As Object
        Dim xlsDoc As Object
        Dim xlsSheet As Object

        xlsApp = CreateObject("Excel.Application")
        xlsApp.DisplayAlerts = False
        Try
            xlsDoc = xlsApp.Workbooks.Add
            xlsSheet = xlsDoc.Worksheets(1)


            'Create the field names in the first row (this will create the header row in the address list)
            xlsSheet.Range("A1").Value = "FirstName"
            xlsSheet.Range("B1").Value = "LastName"
            xlsSheet.Range("C1").Value = "Address"
            xlsSheet.Range("D1").Value = "CityStateZip"

            ' Row 1 holds the field names, so the first guest is written to row 2.
            intLine = 1

            rsPartyParticipants.MoveFirst()
            Do While Not rsPartyParticipants.EOF
                intLine = intLine + 1
                xlsSheet.Range("A" & intLine).Value = rsPartyParticipants.Fields("ParticipantFirstName").Value
                xlsSheet.Range("B" & intLine).Value = rsPartyParticipants.Fields("ParticipantLastName").Value
                xlsSheet.Range("C" & intLine).Value = rsPartyParticipants.Fields("ParticipantAddress1").Value
                ' Postcode and town share one column, separated by a space, to fill the single
                ' CityStateZip field.
                xlsSheet.Range("D" & intLine).Value = rsPartyParticipants.Fields("ParticipantZip").Value & " " & _
                                                        rsPartyParticipants.Fields("ParticipantTown").Value
                rsPartyParticipants.MoveNext()
            Loop

            xlsApp.ActiveWorkbook.SaveAs(FileName:=mRecipe.m_Path & "\DataDoc.xls")
            xlsApp.ActiveWorkbook.Close(True)
        Finally
            xlsApp.Quit()
        End Try

        ' The letter is linked only after the workbook is saved and closed, so the merge reads the
        ' written rows.
        wrdDoc.MailMerge.OpenDataSource(mRecipe.m_Path & "\DataDoc.xls")

    End Sub

    Public Sub CreateWordMailMergeDataFile()

        'Creates the Word document that will be used as the data source in the mailmerge
        On Error Resume Next
        Dim intCount As Integer
        Dim wrdDocData As Word.Document

        With wrdDoc.MailMerge
            'Create the field names in the first row
            .CreateDataSource(mRecipe.m_Path & "\DataDoc.doc", , , "FirstName, LastName, Address, CityStateZip")
        End With

        wrdDocData = wrdApp.Documents.Open(mRecipe.m_Path & "\DataDoc.doc")

        'The header row in the new data file has now been built.  We now need to fill the table
        'that contains the addresses

        'Add enough rows
        rsPartyParticipants.MoveLast()
        ' MoveLast above makes RecordCount known before the rows are added, and MoveFirst rewinds
        ' so filling starts with the first guest.
        rsPartyParticipants.MoveFirst()

        ' The new data source already has one empty row, so one row is added per further guest,
        ' giving cells for rows 2 onward.
        For intCount = 1 To rsPartyParticipants.RecordCount - 1
            wrdDocData.Tables(1).Rows.Add()
        Next

        ' Row 1 holds the field names, so the first guest goes in row 2.
        intCount = 1

        While Not rsPartyParticipants.EOF
            intCount = intCount + 1
            wrdDocData.Tables(1).Cell(intCount, 1).Range.InsertAfter(rsPartyParticipants.Fields("ParticipantFirstName").Value)
            wrdDocData.Tables(1).Cell(intCount, 2).Range.InsertAfter(rsPartyParticipants.Fields("ParticipantLastName").Value)
            wrdDocData.Tables(1).Cell(intCount, 3).Range.InsertAfter(rsPartyParticipants.Fields("ParticipantAddress1").Value)
            wrdDocData.Tables(1).Cell(intCount, 4).Range.InsertAfter(rsPartyParticipants.Fields("ParticipantZip").Value & " " & rsPartyParticipants.Fields("ParticipantTown").Value)
            rsPartyParticipants.MoveNext()
        End While

        wrdDocData.Save()
        ' Closing without saving is fine because the table was saved just above.
        wrdDocData.Close(False)

    End Sub


    Private Sub WritePlacingCards()

        m_wdApp = CreateObject("word.application")
        ' From here a failing statement is skipped and the cards go on.
        On Error Resume Next

        ' One card a page for each guest, the name large, bold and centred.
        With m_wdApp
            .Documents.Add()
            .Application.Visible = True
            .ActiveWindow.ActivePane.View.Type = Word.WdViewType.wdPrintView
            .Selection.ParagraphFormat.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
            .Selection.Font.Size = 36
            .Selection.Font.Bold = True

            While Not rsPartyParticipants.EOF
                .Selection.TypeText(Text:=rsPartyParticipants.Fields("ParticipantFirstName").Value & " " & rsPartyParticipants.Fields("ParticipantLastName").Value)
                rsPartyParticipants.MoveNext()
                ' Every card but the last ends in a page break.
                If Not rsPartyParticipants.EOF Then .Selection.InsertBreak()
            End While
        End With

        ' Word stays open and visible with the cards. Only this reference is dropped.
        m_wdApp = Nothing

    End Sub


End Class
