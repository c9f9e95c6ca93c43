' Lets the user output drink recipes for one of four scopes: every drink, the drinks of one type,
' the drinks of one group, or the single drink whose number is in txtID. The output can go to a
' print preview, to Word or to an HTML file. Load opens the drink, lookup and language recordsets,
' and Activated then fills the captions and the group and type lists. btnPrint_Click re-queries
' rsDrinks through one of the Select functions, and every output routine then reads that shared
' recordset, most of them taking section headings from the current row of rsLanguage2. For
' printing, intPrint records the scope so the PrintPage handler can pick the list layout or the
' single-drink layout, and cPrint does the drawing.
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Exception

Public Class frmPrintDrinks

    Dim strHeading As String
    Dim strFileName As String
    Dim strSql As String
    ''' <summary>
    ''' Scope code: 0 all drinks, 1 by type, 2 by group, 3 single drink. It is set just before
    ''' PrintWithPreview, which reads it for orientation, and mPD_PrintPage reads it to pick the
    ''' layout.
    ''' </summary>
    Dim intPrint As Integer
    ''' <summary>
    ''' curPicture, abBytes and memStream are scratch storage for SavePicture: the decoded bitmap,
    ''' the raw picture bytes and the stream over them.
    ''' </summary>
    Dim curPicture As Bitmap
    Dim strPrintFile As String

    ''' <summary>
    ''' Holds the drawing and page state across PrintPage calls; mPD_BeginPrint restarts it with
    ''' pStartDoc at the start of each run.
    ''' </summary>
    Dim cPrint As New cPrintClass
    ''' <summary>
    ''' Declared WithEvents so that BeginPrint and PrintPage are handled below; the same document is
    ''' handed to both the print dialog and the preview.
    ''' </summary>
    Private WithEvents mPD As New PrintDocument

    Dim abBytes() As Byte
    Dim memStream As MemoryStream

    ''' <summary>
    ''' Reopened with a new query by each Select function; output routines either read its current
    ''' row or walk it from the first row.
    ''' </summary>
    Dim rsDrinks As ADODB.Recordset
    Dim rsDrinkGroup As ADODB.Recordset
    Dim rsCountry As ADODB.Recordset
    Dim rsMyRec As ADODB.Recordset
    Dim rsDrinkType As ADODB.Recordset
    ''' <summary>
    ''' Label texts from the frmDrinks language table. ReadText leaves its cursor on the current
    ''' language's row, and the output routines read section headings from whatever row that is.
    ''' </summary>
    Dim rsLanguage2 As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset


#Region "Options"
    ''' <summary>
    ''' The four scope options act as one group: checking one clears the other three by hand.
    ''' Option0 leads to SelectAll, so neither filter frame is needed.
    ''' </summary>
    Private Sub Option0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option0.CheckedChanged

        If Option0.Checked = True Then

            Option1.Checked = False
            Option2.Checked = False
            Option3.Checked = False

            FrameType.Visible = False
            FrameGroup.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Option1 leads to SelectType, which reads cboType, so only the type frame is shown.
    ''' </summary>
    Private Sub Option1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1.CheckedChanged

        If Option1.Checked = True Then

            Option0.Checked = False
            Option2.Checked = False
            Option3.Checked = False
            FrameGroup.Visible = False

            FrameType.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Option2 leads to SelectGroup, which reads cboGroup, so only the group frame is shown.
    ''' </summary>
    Private Sub Option2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option2.CheckedChanged

        If Option2.Checked = True Then

            Option0.Checked = False
            Option1.Checked = False
            Option3.Checked = False

            FrameType.Visible = False
            FrameGroup.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Option3 leads to SelectDrink, which reads txtID rather than either combo, so both frames are
    ''' hidden.
    ''' </summary>
    Private Sub Option3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option3.CheckedChanged

        If Option3.Checked = True Then

            Option0.Checked = False
            Option1.Checked = False
            Option2.Checked = False

            FrameType.Visible = False
            FrameGroup.Visible = False

        End If
    End Sub
#End Region

    Private Sub ReadText()
        ' Errors resume at the next statement, so a missing field or language row leaves the
        ' affected caption as it was.
        On Error Resume Next

        ' This loop only positions the cursor. It stops on the row whose Language equals
        ' m_FileExt, and the later LabelN reads depend on that row. With no match the cursor ends
        ' at EOF.
        With rsLanguage2
            .MoveFirst()
            Do While Not .EOF
                If .Fields!Language.Value = mRecipe.m_FileExt Then
                    Exit Do
                End If
                .MoveNext()
            Loop
        End With


        ' Applies the captions from the first row matching the current language to the form and
        ' its controls.
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                If .Fields!Language.Value = mRecipe.m_FileExt Then
                    Me.Text = .Fields!Form.Value
                    Option0.Text = .Fields!Option0.Value
                    Option1.Text = .Fields!Option1.Value
                    Option2.Text = .Fields!Option2.Value
                    Option3.Text = .Fields!Option3.Value
                    Option2_0.Text = .Fields("Option2(0)").Value
                    Option2_1.Text = .Fields("Option2(1)").Value
                    FrameType.Text = .Fields!FrameType.Value
                    FrameGroup.Text = .Fields!FrameGroup.Value
                    FramePrint.Text = .Fields!FramePrint.Value
                    btnPrint.Text = .Fields!btnPrint.Value
                    .Update()
                    Exit Do

                End If
                .MoveNext()
            Loop

        End With


    End Sub

#Region "Print with HTML"
    ''' <summary>
    ''' Writes the current rsDrinks row as one HTML page, using the section headings from
    ''' rsLanguage2's current row.
    ''' </summary>
    Private Sub DrinksPrintWithHTML()
        On Error Resume Next
        Dim strText As String
        ' Appending "" turns a DBNull name into an empty string before Trim. For example, a
        ' DrinkName of " Mojito " gives Mojito.html in the application directory.
        strFileName = My.Application.Info.DirectoryPath & "\" & Trim(rsDrinks!DrinkName.Value & "") & ".html"
        ' File number 1 is used for the whole page. Because errors resume, Err is tested right
        ' after FileOpen so a failed open stops before anything is written.
        FileOpen(1, strFileName, OpenMode.Output)
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Information, "") : Exit Sub

        PrintLine(1, "<html>")
        PrintLine(1, "<head>")
        PrintLine(1, "<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">")
        PrintLine(1, "<title>Recipe: " & Trim(rsDrinks!DrinkName.Value) & "</title>")
        PrintLine(1, "</head><body bgcolor=#C0C0C0>")
        PrintLine(1, "<p align=Right>This Recipe is made by<b><font color=#FF0000> TheGoodLife_Net </font></b>")
        PrintLine(1, "<br><a href=http://www.ralvarix.example>http://www.ralvarix.example</a></p>")
        PrintLine(1, "<hr>")

        PrintLine(1, "<br><b>" & rsLanguage2!Label9.Value & "</b>  " & Trim(rsDrinks!DrinkName.Value & "") & " (" & rsDrinks!DrinkCountry.Value & "" & ")")
        PrintLine(1, "<br><b>" & rsLanguage2!Label13.Value & "</b>  " & Trim(rsDrinks!DrinkAuthor.Value & ""))
        PrintLine(1, "<br><b>" & rsLanguage2!Label8.Value & "</b>  " & rsDrinks!DrinkType.Value & "")
        PrintLine(1, "<br><b>" & rsLanguage2!Label11.Value & "</b>  " & rsDrinks!DrinksServes.Value)

        strText = Trim(rsDrinks!DrinkRecipe.Value & "")
        ' Line breaks become <br> tags, or the browser would run the lines together. For example,
        ' "1 lime" & vbCrLf & "mint" becomes "1 lime<br>mint".
        strText = Replace(strText, vbCrLf, "<br>")
        PrintLine(1, "<br><br><i><b>" & rsLanguage2!Label10.Value & "</b></i><br>" & strText)

        strText = Trim(rsDrinks!DrinkInstruction.Value & "")
        strText = Replace(strText, vbCrLf, "<br>")
        PrintLine(1, "<br><br><i><b>" & rsLanguage2!Label12.Value & "</b></i><br>" & strText)

        ' The notes heading and text are written only when the field holds a value, so a drink
        ' without notes ends after its instructions.
        If Not IsDBNull(rsDrinks!DrinkNotes.Value) Then
            strText = Trim(rsDrinks!DrinkNotes.Value)
            strText = Replace(strText, vbCrLf, "<br>")
            PrintLine(1, "<br><br><i><b>" & rsLanguage2!Label14.Value & "</b></i><br>" & strText)
        End If

        PrintLine(1, "</body></html>")

        ' Closing frees file number 1, which the other HTML export opens again.
        FileClose(1)
        MsgBox("Printing complete, see " & strFileName)

    End Sub
#End Region


#Region "Print all with HTML"

    ''' <summary>
    ''' Writes every row of rsDrinks, in the order set by the last Select query, to one file with a
    ''' fixed name in the application directory. Each drink gets one recipe block.
    ''' </summary>
    Private Sub DrinksPrintAllHTML()
        On Error Resume Next

        Dim strText As String
        strFileName = My.Application.Info.DirectoryPath & "\TheGoodLife_Drinks_Recipes.html"
        FileOpen(1, strFileName, OpenMode.Output)
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Information, "") : Exit Sub

        PrintLine(1, "<html>")
        PrintLine(1, "<head>")
        PrintLine(1, "<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">")
        ' The title is written before the loop, so it carries the first drink's name from the
        ' result.
        PrintLine(1, "<title>Recipe: " & Trim(rsDrinks!DrinkName.Value & "") & "</title>")
        PrintLine(1, "</head><body bgcolor=#C0C0C0>")
        PrintLine(1, "<p align=Right>These Drinks recipes are made by<b><font color=#FF0000> TheGoodLife_Net </font></b>")
        PrintLine(1, "<br><a href=http://www.ralvarix.example>http://www.ralvarix.example</a></p>")
        PrintLine(1, "<hr>")

        With rsDrinks
            ' MoveFirst is needed because earlier output may have left the cursor at EOF.
            .MoveFirst()
            Do While Not .EOF

                PrintLine(1, "<br><b>" & rsLanguage2!Label9.Value & "</b>  " & Trim(rsDrinks!DrinkName.Value & "") & " (" & rsDrinks!DrinkCountry.Value & "" & ")")
                PrintLine(1, "<br><b>" & rsLanguage2!Label13.Value & "</b>  " & Trim(rsDrinks!DrinkAuthor.Value & ""))
                PrintLine(1, "<br><b>" & rsLanguage2!Label8.Value & "</b>  " & rsDrinks!DrinkType.Value & "")
                PrintLine(1, "<br><b>" & rsLanguage2!Label11.Value & "</b>  " & rsDrinks!DrinksServes.Value)

                strText = Trim(rsDrinks!DrinkRecipe.Value & "")
                strText = Replace(strText, vbCrLf, "<br>")
                PrintLine(1, "<br><br><i><b>" & rsLanguage2!Label10.Value & "</b></i><br>" & strText)

                strText = Trim(rsDrinks!DrinkInstruction.Value & "")
                strText = Replace(strText, vbCrLf, "<br>")
                PrintLine(1, "<br><br><i><b>" & rsLanguage2!Label12.Value & "</b></i><br>" & strText)

                If Not IsDBNull(rsDrinks!DrinkNotes.Value) Then
                    strText = Trim(rsDrinks!DrinkNotes.Value & "")
                    strText = Replace(strText, vbCrLf, "<br>")
                    PrintLine(1, "<br><br><i><b>" & rsLanguage2!Label14.Value & "</b></i><br>" & strText)
                End If

                ' A rule ends each drink's block before the next one starts.
                PrintLine(1, "<hr><br>")
                .MoveNext()
            Loop
        End With


        PrintLine(1, "</body></html>")

        FileClose(1)
        MsgBox("Printing complete, see " & strFileName)
    End Sub

#End Region

#Region "Print with Word"

    ''' <summary>
    ''' The scope option picks the query and Option2_0 or Option2_2 picks the output; when neither
    ''' of those two is checked, the Word branch runs. A Select that returns False (no rows,
    ''' non-numeric input or a query error) ends that branch with nothing produced.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        On Error Resume Next

        If Option0.Checked = True Then
            If Option2_0.Checked = True Then
                If SelectAll() Then
                    ' intPrint must be set before PrintWithPreview, because both the page
                    ' orientation and the PrintPage layout are read from it.
                    intPrint = 0
                    PrintWithPreview()
                End If
            Else
                If Option2_2.Checked = True Then
                    ' For any multi-drink scope, HTML output always goes to the combined file.
                    If SelectAll() Then DrinksPrintAllHTML()
                Else
                    If SelectAll() Then WriteAll()
                End If
            End If
        ElseIf Option1.Checked = True Then
            If Option2_0.Checked = True Then
                If SelectType() Then
                    intPrint = 1
                    PrintWithPreview()
                End If
            Else
                If Option2_2.Checked = True Then
                    If SelectType() Then DrinksPrintAllHTML()
                Else
                    If SelectType() Then WriteAll()
                End If
            End If
        ElseIf Option2.Checked = True Then
            If Option2_0.Checked = True Then
                If SelectGroup() Then
                    intPrint = 2
                    PrintWithPreview()
                End If
            Else
                If Option2_2.Checked = True Then
                    If SelectGroup() Then DrinksPrintAllHTML()
                Else
                    If SelectGroup() Then WriteAll()
                End If
            End If
        ElseIf Option3.Checked = True Then
            If Option2_0.Checked = True Then
                If SelectDrink() Then
                    intPrint = 3
                    PrintWithPreview()
                End If
            Else
                If Option2_2.Checked = True Then
                    If SelectDrink() Then
                        ' Only the single-drink scope writes a per-drink HTML file named after the
                        ' drink.
                        DrinksPrintWithHTML()
                    End If
                Else
                    If SelectDrink() Then
                        WriteShown()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub PrintWithPreview()
        Dim blnYes As Boolean
        'Define and print to a dialog
        With New PrintDialog
            ' Attaching mPD means the printer chosen in the dialog is kept in the document's
            ' settings, which the preview then uses.
            .Document = mPD
            .AllowPrintToFile = False
            .AllowSomePages = False
            .AllowSelection = False
            .AllowCurrentPage = False
            .ShowHelp = False
            .ShowNetwork = True
            blnYes = (.ShowDialog() = DialogResult.OK)
        End With

        ' Cancelling the dialog ends here with no preview.
        If blnYes = True Then

            ' The single-drink sheet prints portrait; the lists print landscape so that their
            ' columns, which reach x=950, fit on the page.
            If intPrint = 3 Then
                mPD.DefaultPageSettings.Landscape = False
            Else
                mPD.DefaultPageSettings.Landscape = True
            End If

            Dim PrintPreviewDialog1 As New PrintPreviewDialog
            With PrintPreviewDialog1
                .WindowState = FormWindowState.Maximized
                .Document = mPD
                mPD.PrintController = New StandardPrintController ' the print dialog's controller would send the pages to the printer
                ' Showing the preview renders the document, which raises BeginPrint and then
                ' PrintPage once per page.
                .ShowDialog()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Builds one Word document through late-bound automation, walking all of rsDrinks from its
    ''' first row and putting each drink on its own page. Word is left visible and open for the
    ''' user; setting m_wdApp to Nothing only drops this form's reference to it.
    ''' </summary>
    Private Sub WriteAll()

        Try

                mRecipe.m_wdApp = CreateObject("word.application")
                mRecipe.m_wdApp.Application.Visible = True
                mRecipe.m_wdApp.Documents.Add()

                ' The size is set once on the selection, so all text typed afterwards uses 10
                ' point.
                mRecipe.m_wdApp.ActiveWindow.Selection.Font.Size = 10
                rsDrinks.MoveFirst()

                Do While Not rsDrinks.EOF
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

                    ' Each section is typed text followed by TypeParagraph calls; two calls in a
                    ' row leave a blank line between sections.
                    mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label9.Value & " " & rsDrinks!DrinkName.Value & " (" & rsDrinks!DrinkCountry.Value & "" & ")")
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

                    mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label4.Value & " " & rsDrinks!DrinkType.Value & "")
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

                    mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label3.Value & " " & rsDrinks!DrinkGroup.Value & "")
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

                    mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label10.Value)
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
                    mRecipe.m_wdApp.Selection.TypeText(Text:=rsDrinks!DrinkRecipe.Value & "")
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
                    mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label11.Value & " " & rsDrinks!DrinksServes.Value)
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
                    mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label12.Value)
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
                    mRecipe.m_wdApp.Selection.TypeText(Text:=rsDrinks!DrinkInstruction.Value & "")
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
                    mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label13.Value & " " & rsDrinks!DrinkAuthor.Value & "")
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
                    mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label14.Value)
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
                    mRecipe.m_wdApp.Selection.TypeText(Text:=rsDrinks!DrinkNotes.Value & "")
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
                    mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

                    ' A picture is inserted only for rows with picture data, written to the
                    ' TempPicture.bmp file in m_Path.
                    If Not IsDBNull(rsDrinks!DrinkPicture.Value) Then

                        ' strFileName must name the same file that SavePicture writes, because
                        ' AddPicture reads it back. SaveWithDocument embeds the image, so the file
                        ' can be overwritten for the next drink.
                        strFileName = mRecipe.m_Path & "\TempPicture.bmp"
                        SavePicture()
                        mRecipe.m_wdApp.Selection.InlineShapes.AddPicture(Filename:=strFileName, LinkToFile:=False, SaveWithDocument:=True)
                        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
                    End If
                    mRecipe.m_wdApp.Selection.TypeParagraph()
                    ' InsertBreak with no argument inserts a page break, so the next drink starts
                    ' on a new page.
                    mRecipe.m_wdApp.selection.InsertBreak()

                    rsDrinks.MoveNext()
                Loop

        Catch ex As Exception
            ' Any automation or data error ends the whole export, leaving what was typed so far in
            ' the visible document.
            MsgBox(Err.Description)
            Err.Clear()
        End Try
        mRecipe.m_wdApp = Nothing

    End Sub
#End Region

#Region "Print vb.net"
    ''' <summary>
    ''' Prints one page of the list per call. mPD_PrintPage calls it once per page, and the position
    ''' of rsDrinks carries over between calls, so each page continues where the previous page's
    ''' loop stopped. The heading row repeats on every page because each call starts with it.
    ''' Heading and rows share the same x positions, for example 30 for the name and 300 for the
    ''' country, so the columns line up.
    ''' </summary>
    Private Sub PrintAllDrinks()
        With cPrint
            .FontBold = True
            .FontSize = 10
            .pPrint("Drink Name", 30, True)
            .pPrint("Country", 300, True)
            .pPrint("Group", 400, True)
            .pPrint("Type", 500, True)
            .pPrint("Author", 600, True)
            .pPrint("Serves", 900, True)
            .pPrint("Picture", 950, False)
            .FontBold = False
            ' The rule under the heading runs from x=30 to 50 short of the page width.
            .pLine(30, cPrint.PageWidth - 50, 1, True)
            .pPrint("", -1, False)

            ' There is no MoveFirst here. BeginPrint rewinds once per run, and every later page
            ' must start at the row after the last one printed.
            Do While Not rsDrinks.EOF
                .pPrint(rsDrinks!DrinkName.Value, 30, True)
                .pPrint(rsDrinks!DrinkCountry.Value & "", 300, True)
                .pPrint(rsDrinks!DrinkGroup.Value & "", 400, True)
                .pPrint(rsDrinks!DrinkType.Value & "", 500, True)
                .pPrint(rsDrinks!DrinkAuthor.Value & "", 600, True)
                ' Serves is right-justified to end at 920, just left of the Picture column at 950.
                .pRightJust(rsDrinks!DrinksServes.Value, 920, True)
                ' An X in the last column marks rows that have picture data.
                If Not IsDBNull(rsDrinks!DrinkPicture.Value) Then
                    .pPrint("X", 950, False)
                Else
                    .pPrint("", 950, False)
                End If

                ' When the page is full the loop moves past the row just printed and leaves, so the
                ' next PrintPage call starts at the following row.
                If .pEndOfPage Then
                    .pFooter("")
                    .pNewPage()
                    rsDrinks.MoveNext()
                    Exit Do
                Else
                    rsDrinks.MoveNext()

                End If
            Loop
            ' The footer and end of document are written only when cPrint reports no more pages. A
            ' page that broke out of the loop early has already written its own footer.
            If Not .HasMorePages Then
                .pFooter("")
                .pEndDoc()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Types the current drink into a new Word document with the same sections as one pass of
    ''' WriteAll, at 12 point and without a trailing page break.
    ''' </summary>
    Private Sub WriteShown()

        mRecipe.m_wdApp = CreateObject("word.application")
        mRecipe.m_wdApp.Application.Visible = True
        mRecipe.m_wdApp.Documents.Add()

        mRecipe.m_wdApp.ActiveWindow.Selection.Font.Size = 12

        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

        mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label9.Value & " " & rsDrinks!DrinkName.Value & " (" & rsDrinks!DrinkCountry.Value & "" & ")")
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

        mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label4.Value & " " & rsDrinks!DrinkType.Value & "")
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

        mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label3.Value & " " & rsDrinks!DrinkGroup.Value & "")
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

        mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label10.Value)
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        mRecipe.m_wdApp.Selection.TypeText(Text:=rsDrinks!DrinkRecipe.Value & "")
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label11.Value & " " & rsDrinks!DrinksServes.Value)
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label12.Value)
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        mRecipe.m_wdApp.Selection.TypeText(Text:=rsDrinks!DrinkInstruction.Value & "")
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label13.Value & " " & rsDrinks!DrinkAuthor.Value & "")
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        mRecipe.m_wdApp.Selection.TypeText(Text:=rsLanguage2!Label14.Value)
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        mRecipe.m_wdApp.Selection.TypeText(Text:=rsDrinks!DrinkNotes.Value & "")
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()

        ' As in WriteAll, the picture is written to TempPicture.bmp first and then embedded from
        ' that file.
        If Not IsDBNull(rsDrinks!DrinkPicture.Value) Then

            strFileName = mRecipe.m_Path & "\TempPicture.bmp"
            SavePicture()
            mRecipe.m_wdApp.Selection.InlineShapes.AddPicture(Filename:=strFileName, LinkToFile:=False, SaveWithDocument:=True)
            mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        End If
        mRecipe.m_wdApp = Nothing

    End Sub
    ''' <summary>
    ''' The current drink's picture bytes, decoded into a bitmap and saved as TempPicture.bmp in m_Path:
    ''' the file that the printout draws and the Word export inserts.
    ''' </summary>
    Private Sub SavePicture()
        ' DrinkPicture holds the image as a byte array. The assignment fails on a DBNull value, so
        ' each caller tests IsDBNull first.
        abBytes = rsDrinks!DrinkPicture.Value
        memStream = New MemoryStream(abBytes)
        ' The decoded image is copied into a new Bitmap because an image from FromStream needs its
        ' stream for its whole lifetime, and the copy does not.
        curPicture = New Bitmap(System.Drawing.Image.FromStream(memStream))
        ' Each call overwrites the same file, so only the current drink's picture is on disk.
        curPicture.Save(IO.Path.Combine(mRecipe.m_Path, "TempPicture.bmp"))
    End Sub

    ''' <summary>
    ''' Prints the whole current drink in a single PrintPage call and then ends the document, so the
    ''' single-drink printout is one page. Short fields print a bold heading at x=30 with the value
    ''' on the same line at x=200. The recipe, instructions and notes start at x=30 under their
    ''' headings.
    ''' </summary>
    Private Sub PrintShownDrink()

        With cPrint
            .FontSize = 12


            .pBox(-1, -1, -1, 90, &HC0E0FF, -1, True)

            .pPrint("", -1, False)

            .FontBold = True
            .pPrint(rsLanguage2!Label9.Value, 30, True)
            .FontBold = False
            .pPrint(rsDrinks!DrinkName.Value & " (" & rsDrinks!DrinkCountry.Value & "" & ")", 200, False)
            .FontBold = True
            .pPrint(rsLanguage2!Label3.Value, 30, True)
            .FontBold = False
            .pPrint(rsDrinks!DrinkGroup.Value & "", 200, False)
            .FontBold = True
            .pPrint(rsLanguage2!Label13.Value, 30, True)
            .FontBold = False
            .pPrint(rsDrinks!DrinkAuthor.Value & "", 200, False)

            .pDoubleLine(-1, -1, 1, True)

            .pPrint("", -1, False)
            .pPrint("", -1, False)

            .FontBold = True
            .pPrint(rsLanguage2!Label11.Value, 30, True)
            .FontBold = False
            .pPrint(rsDrinks!DrinksServes.Value, 200, False)
            .pPrint("", -1, False)

            ' Everything below this point prints at 10 point.
            .FontSize = 10

            .pPrint("", -1, False)
            'Picture
            If Not IsDBNull(rsDrinks!DrinkPicture.Value) Then
                ' The picture is saved as TempPicture.bmp, then reloaded from that file for printing.
                SavePicture()

                ' The picture is drawn at x=550 on the current line, 220 wide and 220 high.
                ' CurrentY is then moved down 220 by hand so the recipe text starts below the
                ' picture rather than over it.
                .pPrintPicture(Image.FromFile(IO.Path.Combine(mRecipe.m_Path, "TempPicture.bmp")), 550, .CurrentY, 220, 220, False, False)
                .CurrentY += 220

            End If

            .FontBold = True
            .pPrint(rsLanguage2!Label10.Value, 30, False)
            .FontBold = False
            .pPrint(rsDrinks!DrinkRecipe.Value, 30, False)

            .pLine(30, cPrint.PageWidth - 30, 1, True)

            .pPrint("", -1, False)
            .FontBold = True
            .pPrint(rsLanguage2!Label12.Value, 30, False)
            .FontBold = False
            .pPrint(Format(rsDrinks!DrinkInstruction.Value & "", ""), 30, False)
            .pPrint("", -1, False)
            .pLine(30, cPrint.PageWidth - 30, 1, True)
            .FontBold = True
            .pPrint("", -1, False)
            .pPrint(rsLanguage2!Label14.Value, 30, False)
            .FontBold = False
            .pPrint(rsDrinks!DrinkNotes.Value & "", 30, False)

            ' Footer and end of document close the single page.
            .pFooter("")
            .pEndDoc()

        End With
    End Sub
#End Region

    ''' <summary>
    ''' Replaces rsDrinks with the drink whose LineCounter matches the number in txtID. For "12" the
    ''' query ends WHERE CLng(LineCounter) ="12". Text that CLng cannot convert raises an error, and
    ''' the function returns False.
    ''' </summary>
    Private Function SelectDrink() As Boolean
        Try

            ' State is nonzero when the recordset is open; opening a recordset that is already
            ' open raises an error.
            If rsDrinks.State Then rsDrinks.Close()


            strSql = "SELECT * FROM Drinks WHERE CLng(LineCounter) ="
            strSql = strSql & """" & CLng(txtID.Text) & """"

            ' No connection is passed, so the query runs on the connection the recordset was given
            ' in Load.
            rsDrinks.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            ' MoveFirst raises an error on an empty result, which turns "no such drink" into a
            ' False result.
            rsDrinks.MoveFirst()
            SelectDrink = True
        Catch
            Err.Clear()
            SelectDrink = False
        End Try
    End Function

#Region "Form-handling"

    ''' <summary>
    ''' Runs every time the form gains focus, not only once, so the captions and both lists are
    ''' rebuilt each time. Load has already opened the recordsets by then.
    ''' </summary>
    Private Sub frmPrintDrinks_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        ReadText()
        LoadGroup()
        LoadType()
    End Sub

    Private Sub frmPrintDrinks_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Errors resume at the next statement, so a Close that fails does not stop the remaining
        ' recordsets from closing.
        On Error Resume Next
        rsLanguage.Close()
        rsLanguage2.Close()
        rsMyRec.Close()
        rsCountry.Close()
        rsDrinks.Close()
        rsDrinkGroup.Close()
        rsDrinkType.Close()
    End Sub

    ''' <summary>
    ''' Opens whole tables by name on three connections: drink data on m_ConDrinks, MyRec and
    ''' Country on m_ConMain, and the two caption tables on m_ConLanguage. If any open fails, the
    ''' form shows the message and closes itself.
    ''' </summary>
    Private Sub frmPrintDrinks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            rsDrinks = New ADODB.Recordset
            rsDrinks.Open("Drinks", mRecipe.m_ConDrinks, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsDrinkGroup = New ADODB.Recordset
            rsDrinkGroup.Open("DrinkGroup", mRecipe.m_ConDrinks, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsDrinkType = New ADODB.Recordset
            rsDrinkType.Open("DrinkType", mRecipe.m_ConDrinks, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", mRecipe.m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", mRecipe.m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmPrintDrinks", mRecipe.m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            ' The section headings used by every export come from the frmDrinks caption table, not
            ' from this form's own table.
            rsLanguage2 = New ADODB.Recordset
            rsLanguage2.Open("frmDrinks", mRecipe.m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try

    End Sub

#End Region

#Region "Dropdown"

    Public Sub LoadGroup()
        On Error Resume Next
        ' Clearing first stops repeated Activated calls from adding the groups again.
        cboGroup.Items.Clear()

        With rsDrinkGroup
            .MoveFirst()
            Do While Not .EOF
                cboGroup.Items.Add(.Fields!DrinkGroup.Value)
                .MoveNext()
            Loop
        End With
    End Sub

    Public Sub LoadType()
        On Error Resume Next
        ' Clearing first stops repeated Activated calls from adding the types again.
        cboType.Items.Clear()

        With rsDrinkType
            .MoveFirst()
            Do While Not .EOF
                cboType.Items.Add(.Fields!DrinkType.Value)
                .MoveNext()
            Loop
        End With
    End Sub

#End Region

#Region "Search"

    Private Function SelectGroup() As Boolean

        Try

            If rsDrinks.State() Then rsDrinks.Close()

            strSql = "SELECT * FROM Drinks WHERE Trim(DrinkGroup) ="
            ' Trim on both sides makes the match ignore leading and trailing blanks. Doubling the
            ' double quotes keeps a value with quotes inside one string literal, so Tom "Special"
            ' becomes "Tom ""Special""".
            strSql = strSql & """" & Replace(Trim$(cboGroup.Text), """", """""") & """"
            ' Sorting by name gives the list printouts and exports alphabetical order.
            strSql = strSql & " ORDER BY DrinkName"
            rsDrinks.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsDrinks.MoveFirst()
            SelectGroup = True

        Catch
            Err.Clear()
            SelectGroup = False

        End Try


    End Function

    Private Function SelectType() As Boolean

        Try

            If rsDrinks.State() Then rsDrinks.Close()

            strSql = "SELECT * FROM Drinks WHERE Trim(DrinkType) ="
            ' Same quoting and trimming as SelectGroup, applied to the type text from cboType.
            strSql = strSql & """" & Replace(Trim$(cboType.Text), """", """""") & """"
            strSql = strSql & " ORDER BY DrinkName"
            rsDrinks.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsDrinks.MoveFirst()
            SelectType = True

        Catch
            Err.Clear()
            SelectType = False

        End Try


    End Function

    Private Function SelectAll() As Boolean

        Try
            If rsDrinks.State Then rsDrinks.Close()

            ' Every drink, sorted by name; an empty table makes MoveFirst fail and the function
            ' return False.
            strSql = "SELECT * FROM Drinks ORDER BY DrinkName"

            rsDrinks.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsDrinks.MoveFirst()

            SelectAll = True
        Catch
            Err.Clear()
            SelectAll = False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Raised at the start of every print run, including each preview rendering and each print from
    ''' the preview window. Rewinding rsDrinks and restarting cPrint makes a second run produce the
    ''' same pages as the first.
    ''' </summary>
    Private Sub mPD_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles mPD.BeginPrint

        rsDrinks.MoveFirst()
        cPrint.pStartDoc()
    End Sub

    Private Sub mPD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles mPD.PrintPage

        ' cPrint draws through the current page's event arguments, so it must receive them before
        ' any drawing.
        cPrint.PrintPage = e

        ' Scopes 0 to 2 share the paged list layout; scope 3 uses the one-page recipe sheet.
        Select Case intPrint
            Case 0, 1, 2
                PrintAllDrinks()
            Case 3
                PrintShownDrink()
        End Select

    End Sub

    ''' <summary>
    ''' The three output options act as one group: checking one clears the other two.
    ''' </summary>
    Private Sub Option2_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option2_0.CheckedChanged
        If Option2_0.Checked = True Then
            Option2_1.Checked = False
            Option2_2.Checked = False
        End If
    End Sub

    Private Sub Option2_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option2_1.CheckedChanged
        If Option2_1.Checked = True Then
            Option2_0.Checked = False
            Option2_2.Checked = False
        End If
    End Sub


    Private Sub Option2_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option2_2.CheckedChanged
        If Option2_2.Checked = True Then
            Option2_0.Checked = False
            Option2_1.Checked = False
        End If
    End Sub
End Class
