''' <summary>
''' Lets the user set up and produce a cookbook from the recipe database. The Load handler opens
''' every recordset, and the first Activated pass fills the captions, lists and the Cookbook row's
''' saved settings into the controls. btnPrint_Click narrows rsRecipe to all recipes, one type or
''' one country, then sends them to a print preview, a Word document or HTML files on disk. All
''' three outputs walk rsRecipe's cursor and read their captions from rsLanguage2 at its current
''' row, and SelectPicture loads each recipe's picture into imgRecipe for them. The picture buttons
''' store images in the Cookbook row at once, while the other settings are written back when the
''' form closes.
''' </summary>
Public Class frmCookbook
    ''' <summary>
    ''' Shared by every query builder in the form; each method overwrites it just before opening its
    ''' recordset, so it never carries a value from one call to the next.
    ''' </summary>
    Dim strSql As String

    ''' <summary>
    ''' Set True only at the end of a Load that opened every recordset; the Activated handler uses
    ''' it to run the one-time setup once and then clears it.
    ''' </summary>
    Dim boolFirst As Boolean
    ''' <summary>
    ''' Becomes True only after ConnectFields has run, so FormClosing writes the controls back to
    ''' the Cookbook row only when they were first filled from it.
    ''' </summary>
    Dim boolConnected As Boolean
    ''' <summary>
    ''' Keeps the page state (PageNumber, CurrentY and the rest) from one PrintPage event to the
    ''' next, so the cover and the recipe pages follow on across events.
    ''' </summary>
    Dim cPrint As New cPrintClass
    ''' <summary>
    ''' Declared WithEvents so that mPD_BeginPrint and mPD_PrintPage are called for it during the
    ''' preview.
    ''' </summary>
    Private WithEvents mPD As New Drawing.Printing.PrintDocument
    ''' <summary>
    ''' curPicture, abBytes and memStream are scratch values shared by all picture loaders; each
    ''' caller overwrites them, so they hold only the most recent image.
    ''' </summary>
    Dim curPicture As Bitmap
    Dim abBytes() As Byte
    Dim memStream As System.IO.MemoryStream
    ''' <summary>
    ''' Holds the recipes chosen in btnPrint_Click; PrintDefaultPage prints whichever row the cursor
    ''' is on and then advances it, while the Word and HTML paths start again from MoveFirst.
    ''' </summary>
    Dim rsRecipe As ADODB.Recordset
    Dim rsRecipePictures As ADODB.Recordset
    Dim rsCookbook As ADODB.Recordset
    Dim rsCountry As ADODB.Recordset
    Dim rsRecipeTypeLanguage As ADODB.Recordset
    Dim rsMyRec As ADODB.Recordset
    ''' <summary>
    ''' ReadText leaves this on the row for the current language; the print, Word and HTML code read
    ''' their section captions (Label1, Label6, Frame4 and so on) from that row.
    ''' </summary>
    Dim rsLanguage2 As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset
    ''' <summary>
    ''' These three strings are the only values that PrintDefaultPage and PrintRecipesWord compare
    ''' cboColor.Text against; in PrintDefaultPage any text other than Red or Black falls through to
    ''' White.
    ''' </summary>
    Private Sub LoadColor()
        With cboColor
            .Items.Add("Red")
            .Items.Add("Black")
            .Items.Add("White")
        End With
    End Sub
    ''' <summary>
    ''' Positions rsRecipePictures on the picture row of rsRecipe's current recipe without loading
    ''' the image. A result with no rows makes MoveFirst raise an error, so both a failed query and
    ''' a missing picture return False.
    ''' </summary>
    Private Function SearchForPicture() As Boolean
        Try
            If Not rsRecipePictures.State = ADODB.ObjectStateEnum.adStateOpen Then rsRecipePictures.Close()
            ' The counter is written between double quotes, so recipe counter 42 gives the
            ' condition CLng(RecipeCounter)="42".
            strSql = "SELECT * FROM RecipePictures WHERE CLng(RecipeCounter)="
            strSql = strSql & Chr(34) & CLng(rsRecipe.Fields("RecipeCounter").Value) & Chr(34)
            rsRecipePictures.Open(strSql, ,
                    ADODB.CursorTypeEnum.adOpenDynamic,
                    ADODB.LockTypeEnum.adLockOptimistic)
            rsRecipePictures.MoveFirst()
            Return True
        Catch
            ' Assigning to the function name sets the value returned once the Catch block ends.
            SearchForPicture = False
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Draws one page for each PrintPage event. Page 1 is the cover: the front picture, then the
    ''' front text in the chosen font, size and colour. Every later call prints the recipe at
    ''' rsRecipe's current row and moves on, so rsRecipe must already be on its first row and
    ''' rsLanguage2 on the language row.
    ''' </summary>
    Private Sub PrintDefaultPage()
        'Print the page using Windows Printer
        Dim lng, CurY As Long
        Dim str As String

        With cPrint
            If .PageNumber = 1 Then
                ' The front picture is printed only when the Cookbook row stores one. It goes from
                ' Picture1 to a temporary bitmap file and back through Image.FromFile.
                If Not IsDBNull(rsCookbook.Fields("FrontPicture").Value) Then
                    Picture1.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
                    cPrint.pPrintPicture(System.Drawing.Image.FromFile(IO.Path.Combine(mRecipe.m_Path, "TempPicture.bmp")), -1, -1, 0, 0, False, False)
                End If
                .FontBold = True
                .FontName = cboFont0.Text
                ' The size is taken from the combo box text, so the text must hold a number for
                ' this assignment to succeed.
                .FontSize = cboSize0.Text
                If cboColor.Text = "Red" Then
                    .FontForeColor = System.Drawing.Color.Red
                ElseIf cboColor.Text = "Black" Then
                    .FontForeColor = System.Drawing.Color.Black
                Else
                    .FontForeColor = System.Drawing.Color.White
                End If
                ' The title starts halfway down the page; with a PageHeight of 1100 it begins at
                ' 550.
                .CurrentY = cPrint.PageHeight / 2
                ' The front text is passed as a block running from 30 to 100 short of the page
                ' width.
                .pPrintM(Text1.Text, 30, cPrint.PageWidth - 100, True, False)
                .FontBold = False
                .pPrint("", -1, False)
                ' Ends the cover page; recipe pages come only from later PrintPage calls that take
                ' the branch below.
                .pNewPage()
            Else
                ' When the cursor is already past the last recipe, no recipe is drawn and only the
                ' end-of-document check below runs.
                If Not rsRecipe.EOF Then
                    ' The watermark is drawn before any of the recipe text on the page.
                    If Not IsDBNull(rsCookbook.Fields("WatermarkPicture").Value) Then
                        cPrint.pPrintPicture(Picture2.Image, -1, -1, 0, 0, False, False)
                    End If
                    .pPrint("", -1, False)
                    .FontForeColor = System.Drawing.Color.Black
                    .FontName = cboFont1.Text
                    .FontSize = 18
                    .FontBold = True
                    .pPrint(rsRecipe.Fields("Name").Value, 30, False)
                    .FontBold = False
                    .FontSize = cboSize1.Text
                    .pPrint("", -1, False)
                    .pPrint("", -1, False)
                    ' Each caption from the language row goes at x 30 and its value at x 150;
                    ' appending "" turns a null field into an empty string.
                    .pPrint(rsLanguage2.Fields("Label1").Value, 30, True)
                    .pPrint(rsRecipe.Fields("RecipeCountry").Value & "", 150, False)
                    .pPrint(rsLanguage2.Fields("Label5").Value, 30, True)
                    .pPrint(rsRecipe.Fields("Author").Value & "", 150, False)
                    .pPrint(rsLanguage2.Fields("Label7").Value, 30, True)
                    .pPrint(rsRecipe.Fields("Serves").Value, 150, False)
                    .pPrint("", -1, False)
                    .pPrint("", -1, False)
                    ' The picture is placed from this height, and the ingredients return to it
                    ' after the picture.
                    CurY = .CurrentY
                    ' SelectPicture loads the current recipe's picture into imgRecipe. It is
                    ' written out as a temporary bitmap and printed as a 220 by 220 box at x 550,
                    ' and lng records its bottom edge.
                    If SelectPicture() = True Then
                        curPicture = New Bitmap(imgRecipe.Image)
                        curPicture.Save(IO.Path.Combine(m_Path, "TempPicture.bmp"))
                        cPrint.pPrintPicture(System.Drawing.Image.FromFile(IO.Path.Combine(mRecipe.m_Path, "TempPicture.bmp")), 550, .CurrentY, 220, 220, False, False)
                        lng = .CurrentY + 220
                    End If
                    ' Goes back to the top of the picture so the ingredients print down the left
                    ' side, next to it instead of under it.
                    .CurrentY = CurY
                    .FontBold = True
                    .pPrint(rsLanguage2.Fields("Label6").Value, 30, False)
                    .pPrint("", -1, False)
                    .FontBold = False
                    .pPrint(Trim(rsRecipe.Fields("Ingredients").Value & ""), 30, False)
                    .pPrint("", -1, False)
                    ' Moves past the picture when the ingredients end above it. For example, a
                    ' picture placed at 400 gives lng 620, so ingredients ending at 500 are moved
                    ' to 620; with no picture lng stays 0 and nothing moves.
                    If .CurrentY < lng Then .CurrentY = lng
                    .pLine(30, .PageWidth - 30, 1, True)
                    .pPrint("", -1, False)
                    .FontBold = True
                    .pPrint(rsLanguage2.Fields("Label9").Value, 30, False)
                    .FontBold = False
                    .pPrint("", -1, False)
                    ' Instructions, a blank line, the notes caption and the notes are joined into
                    ' one block. Each pair of Chr(13) Chr(10) is a line break, so two pairs leave
                    ' an empty line between them.
                    str = rsRecipe.Fields("Instructions").Value & "" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                        rsLanguage2.Fields("Frame4").Value & Chr(13) & Chr(10) & rsRecipe.Fields("Notes").Value & ""
                    .pPrintM(str, 30, cPrint.PageWidth - 30, False, False)
                    .pFooter("")
                    .pNewPage()
                    ' Advances to the next recipe so the next PrintPage call prints it.
                    rsRecipe.MoveNext()
                End If
                ' When HasMorePages is False, the footer is printed, the document ended and
                ' rsRecipe rewound, so a second run of the same document, such as printing from
                ' the preview, starts again at the first recipe.
                If .HasMorePages = False Then
                    .pFooter("")
                    .pEndDoc()
                    rsRecipe.MoveFirst()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Both lists are cleared before filling, so repeated calls never duplicate entries; the
    ''' sixteen sizes are stored as integers, and ConnectFields can still set a stored size that is
    ''' not among them.
    ''' </summary>
    Private Sub PopulateListSize()
        cboSize0.Items.Clear()
        cboSize1.Items.Clear()
        cboSize0.Items.Add(8)
        cboSize0.Items.Add(9)
        cboSize0.Items.Add(10)
        cboSize0.Items.Add(11)
        cboSize0.Items.Add(12)
        cboSize0.Items.Add(14)
        cboSize0.Items.Add(16)
        cboSize0.Items.Add(18)
        cboSize0.Items.Add(20)
        cboSize0.Items.Add(22)
        cboSize0.Items.Add(24)
        cboSize0.Items.Add(26)
        cboSize0.Items.Add(28)
        cboSize0.Items.Add(36)
        cboSize0.Items.Add(48)
        cboSize0.Items.Add(72)
        cboSize1.Items.Add(8)
        cboSize1.Items.Add(9)
        cboSize1.Items.Add(10)
        cboSize1.Items.Add(11)
        cboSize1.Items.Add(12)
        cboSize1.Items.Add(14)
        cboSize1.Items.Add(16)
        cboSize1.Items.Add(18)
        cboSize1.Items.Add(20)
        cboSize1.Items.Add(22)
        cboSize1.Items.Add(24)
        cboSize1.Items.Add(26)
        cboSize1.Items.Add(28)
        cboSize1.Items.Add(36)
        cboSize1.Items.Add(48)
        cboSize1.Items.Add(72)
    End Sub
    ''' <summary>
    ''' Reopens rsCountry sorted by name and copies each Country value into cboCountry, whose text
    ''' SelectCountry later uses as its filter. Under On Error Resume Next, an empty table or a
    ''' failed open leaves the list empty with no message.
    ''' </summary>
    Public Sub LoadCountry()
        Dim rs As ADODB.Recordset

        On Error Resume Next
        cboCountry.Items.Clear()
        ' Open on a recordset that is still open raises an error in ADO, so it is closed first;
        ' with no connection argument, Open uses the connection the recordset was given in the
        ' Load handler.
        If rsCountry.State <> ADODB.ObjectStateEnum.adStateClosed Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, ,
                  ADODB.CursorTypeEnum.adOpenDynamic,
                  ADODB.LockTypeEnum.adLockOptimistic)
        ' rs refers to the same recordset object, so moving rs moves rsCountry's cursor as well.
        rs = rsCountry
        rs.MoveFirst()
        Do Until rs.EOF
            cboCountry.Items.Add(rs.Fields("Country").Value)
            rs.MoveNext()
        Loop
    End Sub
    ''' <summary>
    ''' Fills cboType with type names and lstType with the matching counters in one loop, so an
    ''' index in one list matches the same index in the other. cboType_SelectedIndexChanged and
    ''' SelectType depend on this.
    ''' </summary>
    Public Sub LoadRecipeType()
        Dim rs As ADODB.Recordset

        On Error Resume Next
        cboType.Items.Clear()
        lstType.Items.Clear()
        If rsRecipeTypeLanguage.State <> ADODB.ObjectStateEnum.adStateClosed Then rsRecipeTypeLanguage.Close()
        strSql = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeName"
        rsRecipeTypeLanguage.Open(strSql, ,
                              ADODB.CursorTypeEnum.adOpenDynamic,
                              ADODB.LockTypeEnum.adLockOptimistic)
        rs = rsRecipeTypeLanguage
        rs.MoveFirst()
        Do Until rs.EOF
            cboType.Items.Add(rs.Fields("TypeName").Value)
            lstType.Items.Add(CLng(rs.Fields("TypeCounter").Value))
            rs.MoveNext()
        Loop
    End Sub
    ''' <summary>
    ''' Writes one HTML page per recipe into the application folder, named after the recipe with
    ''' spaces turned into underscores, then an Index.htm that links to every page. File number 1 is
    ''' closed before each new file opens it. An error shows its description, and pages already
    ''' written stay on disk.
    ''' </summary>
    Private Sub PrintHtml()
        Dim rs As ADODB.Recordset
        Dim strHTML, strFileName, str As String

        strFileName = ""
        Try
            rs = rsRecipe
            rs.MoveFirst()
            Do While Not rs.EOF
                ' "Apple Pie" becomes Apple_Pie.html, so recipes whose names differ only by a
                ' space or an underscore write to the same file and the later one replaces the
                ' earlier.
                strFileName = Replace(rs.Fields("Name").Value, " ", "_")
                strHTML = My.Application.Info.DirectoryPath & "\" & strFileName & ".html"
                ' OpenMode.Output creates the file or empties an existing one before writing.
                FileOpen(1, strHTML, OpenMode.Output)
                PrintLine(1, "<html>")
                PrintLine(1, "<head>")
                PrintLine(1, "<meta http-equiv=" & Chr(34) & _
                    "Content-Type" & Chr(34) & " content=" & Chr(34) & _
                    "text/html; charset=windows-1252" & Chr(34) & ">")
                PrintLine(1, "<title>Recipe: " & Trim(rs.Fields("Name").Value) & "</title>")
                PrintLine(1, "</head><body bgcolor=#C0C0C0>")
                PrintLine(1, "<p align=Right>This Recipe is made by<b><font color=#FF0000> TheGoodLife_Net </font></b>")
                PrintLine(1, "<br><a href=http://www.contoso.example>http://www.contoso.example</a></p>")
                PrintLine(1, "<hr>")
                PrintLine(1, "<br><b>" & rsLanguage2.Fields("Label4").Value & "</b>  " & Trim(rs.Fields("Name").Value & "") & _
                    " (" & rs.Fields("RecipeCountry").Value & "" & ")")
                PrintLine(1, "<br><b>" & rsLanguage2.Fields("Label5").Value & "</b>  " & Trim(rs.Fields("Author").Value & ""))
                PrintLine(1, "<br><b>" & rsLanguage2.Fields("Label2").Value & "</b>  " & rs.Fields("RecipeType").Value & "")
                PrintLine(1, "<br><b>" & rsLanguage2.Fields("Label7").Value & "</b>  " & rs.Fields("Serves").Value)
                str = Trim(rs.Fields("Ingredients").Value & "")
                ' Line breaks in the stored text are turned into <br> tags so the page keeps the
                ' same lines.
                str = Replace(str, vbCrLf, "<br>")
                PrintLine(1, "<br><br><i><b>" & rsLanguage2.Fields("Label6").Value & "</b></i><br>" & str)
                str = Trim(rs.Fields("Instructions").Value & "")
                str = Replace(str, vbCrLf, "<br>")
                PrintLine(1, "<br><br><i><b>" & rsLanguage2.Fields("Label9").Value & "</b></i><br>" & str)
                ' The notes section appears only when the field is not null; an empty but non-null
                ' note still gets its heading.
                If IsDBNull(rs.Fields("Notes").Value) = False Then
                    str = Trim(rs.Fields("Notes").Value)
                    str = Replace(str, vbCrLf, "<br>")
                    PrintLine(1, "<br><br><i><b>" & rsLanguage2.Fields("Frame4").Value & "</b></i><br>" & str)
                End If
                PrintLine(1, "</body></html>")
                FileClose(1)
                rs.MoveNext()
            Loop
            ' The index is written after all recipe pages, and strHTML is left holding its path
            ' for the closing message.
            strHTML = My.Application.Info.DirectoryPath & "\Index.htm"
            FileOpen(1, strHTML, OpenMode.Output)
            PrintLine(1, "<html>")
            PrintLine(1, "<head>")
            PrintLine(1, "<meta http-equiv=" & Chr(34) & _
                    "Content-Type" & Chr(34) & " content=" & Chr(34) & _
                    "text/htm; charset=windows-1252" & Chr(34) & ">")
            PrintLine(1, "<title>Recipe Cookbook from TheGoodLife program</title>")
            PrintLine(1, "</head><body bgcolor=#C0C0C0>")
            PrintLine(1, "<p align=Right>These Recipes are made by <b><font color=#FF0000>TheGoodLife_Net</font></b>")
            PrintLine(1, "<br><a href=http://www.contoso.example>http://www.contoso.example</a>")
            PrintLine(1, "<a href=mailto:info@contoso.example>    - info@contoso.example</a></p>")
            PrintLine(1, "<hr>")
            PrintLine(1, "<br><b><h1 align=Center>" & rsCookbook.Fields("FrontPageText").Value & "" & "</h1></b>")
            PrintLine(1, "<br>")
            rs = rsRecipe
            rs.MoveFirst()
            Do While Not rs.EOF
                ' The link is built with the same Replace as the page file name so that every link
                ' matches its file.
                strFileName = Replace(rs.Fields("Name").Value, " ", "_") & ".html"
                PrintLine(1, "<br><b><a href=" & strFileName & ">" & rs.Fields("Name").Value & "</a></b>")
                rs.MoveNext()
            Loop
            PrintLine(1, "</body></html>")
            FileClose(1)
            MsgBox("Printing complete, see " & strHTML)
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Print Recipe HTML pages")
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user choose a printer for mPD, then shows the document maximised in a preview; the
    ''' preview raises BeginPrint and PrintPage, which run PrintDefaultPage. Cancelling the first
    ''' dialog prints nothing and leaves rsRecipe unchanged.
    ''' </summary>
    Private Sub PrintDefault()
        'Lets print to default Printer
        Dim pd As New System.Windows.Forms.PrintDialog

        With pd
            .Document = mPD
            ' PrintDefaultPage always prints every recipe from the cover onward and ignores page
            ' ranges, so the range and selection choices are turned off.
            .AllowPrintToFile = False
            .AllowSomePages = False
            .AllowSelection = False
            .AllowCurrentPage = False
            .ShowHelp = False
            .ShowNetwork = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                With New System.Windows.Forms.PrintPreviewDialog
                    .WindowState = FormWindowState.Maximized
                    .Document = mPD
                    mPD.PrintController = New Drawing.Printing.StandardPrintController ' the print dialog's controller would send the pages to the printer
                    .ShowDialog()
                End With
            End If
        End With
    End Sub
    ''' <summary>
    ''' Requires rsRecipe to be on a record, because the picture is matched by that recipe's
    ''' RecipeCounter. Any failure, including a recipe with no RecipePictures row, returns False
    ''' without a message box, since it runs while a page is drawn.
    ''' </summary>
    Private Function SelectPicture() As Boolean
        Try
            ' With no connection argument, the reopened query runs on the connection given in the
            ' Load handler.
            If rsRecipePictures.State <> ADODB.ObjectStateEnum.adStateClosed Then rsRecipePictures.Close()
            strSql = "SELECT * FROM RecipePictures WHERE CLng(RecipeCounter) ="
            ' The current recipe's counter is quoted, so counter 7 gives CLng(RecipeCounter) ="7".
            strSql = strSql & Chr(34) & CLng(rsRecipe.Fields("RecipeCounter").Value) & Chr(34)
            rsRecipePictures.Open(strSql, ,
                    ADODB.CursorTypeEnum.adOpenDynamic,
                    ADODB.LockTypeEnum.adLockOptimistic)
            rsRecipePictures.MoveFirst()
            ' The stored picture is read as a byte array; a null value cannot be used as one, so a
            ' row without a picture also ends in the Catch block.
            abBytes = rsRecipePictures.Fields("Picture").Value
            memStream = New System.IO.MemoryStream(abBytes)
            ' Copying into a new Bitmap leaves an image that no longer depends on memStream, which
            ' GDI+ otherwise needs kept open for the image's whole life.
            curPicture = New Bitmap(System.Drawing.Image.FromStream(memStream))
            ' imgRecipe.Image is what PrintDefaultPage and PrintRecipesWord read after this
            ' returns True.
            imgRecipe.Image = curPicture
            StretchSourcePictureFromPicture(curPicture, imgRecipe)
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Starts Word through late binding and builds the cookbook in a new document: a cover with the
    ''' front text and picture, a footer with page numbers, a table of contents at a bookmark, then
    ''' one page per recipe. Each recipe name gets Heading 1, which the table picks up when it is
    ''' updated at the end. Under On Error Resume Next a failing step is skipped silently; if Word
    ''' cannot be started, no document appears.
    ''' </summary>
    Private Sub PrintRecipesWord()
        Dim StrText As String

        ' Missing.Value fills the optional COM arguments left at their defaults.
        Dim Missing As Object = System.Reflection.Missing.Value 'Optional
        Dim visible As Object = True
        Dim strTableContent As Object = "BookmarkContents"
        Dim strToc As Object = "TableOfContents"
        Dim defaultTableBehavior As Object = "2"
        Dim autoFitBehavior As Object = "1"
        Dim style As Object = "Heading 1"
        On Error Resume Next
        m_wdApp = CreateObject("word.application")
        With m_wdApp
            .Application.Visible = True
            .Documents.Add()
            .Caption = "My Cookbook"
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphCenter
            .Selection.ParagraphFormat.Style.font.Bold = True
            .ActiveWindow.Selection.Font.Name = cboFont0.Text
            ' CInt on the size text means a non-numeric size raises an error, which On Error
            ' Resume Next skips, leaving the previous font size.
            .ActiveWindow.Selection.Font.Size = CInt(cboSize0.Text)
            If cboColor.Text = "Black" Then
                .ActiveWindow.Selection.Font.Color = Microsoft.Office.Interop.Word.WdColor.wdColorBlack
            ElseIf cboColor.Text = "Red" Then
                .ActiveWindow.Selection.Font.Color = Microsoft.Office.Interop.Word.WdColor.wdColorRed
            ElseIf cboColor.Text = "White" Then
                .ActiveWindow.Selection.Font.Color = Microsoft.Office.Interop.Word.WdColor.wdColorWhite
            End If
            .Selection.TypeText(Text:=Text1.Text)
            .ActiveWindow.Selection.Font.Bold = False
            .Selection.TypeParagraph()
            ' Images reach Word by pasting, so the user's clipboard contents are replaced by the
            ' picture.
            My.Computer.Clipboard.SetImage(Picture1.Image)
            .Selection.Paste()
            .ActiveWindow.Selection.Font.Color = Microsoft.Office.Interop.Word.WdColor.wdColorBlack
            ' Switches the typing position into the footer; the text and fields typed there apply
            ' to the footer until SeekView is set back to the main document.
            .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekCurrentPageFooter
            .Selection.TypeParagraph()
            .Selection.Paragraphs.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphLeft
            .ActiveWindow.Selection.Font.Name = "Arial"
            .ActiveWindow.Selection.Font.Size = 8
            .ActiveWindow.Selection.TypeText("TheGoodLife Cookbook by Contoso")
            .ActiveWindow.Selection.TypeText(vbTab)
            .ActiveWindow.Selection.TypeText(vbTab)
            .ActiveWindow.Selection.TypeText("Page ")
            ' The PAGE and NUMPAGES fields produce footer text such as "Page 3 of 12".
            .ActiveWindow.Selection.Fields.Add(.Selection.Range, Microsoft.Office.Interop.Word.WdFieldType.wdFieldPage, Missing, Missing)
            .ActiveWindow.Selection.TypeText(" of ")
            .ActiveWindow.Selection.Fields.Add(.Selection.Range, Microsoft.Office.Interop.Word.WdFieldType.wdFieldNumPages, Missing, Missing)
            .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekMainDocument
            .selection.InsertBreak()
            .Selection.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphLeft
            .ActiveWindow.Selection.Font.Name = cboFont1.Text
            .ActiveWindow.Selection.Font.Size = CInt(cboSize1.Text)
            .Selection.TypeText(Text:="You have to manually insert this Table Of Contents, using the function in Word")
            .Selection.TypeParagraph()
            ' Bookmark the TOC for easier reference
            .ActiveDocument.Bookmarks.Add(Range:=.Selection.Range, Name:="BookmarkContents")
            ' The table is inserted at the bookmarked position; Update at the end refills it from
            ' the headings typed in the loop below.
            .TablesOfContents.Add(Missing, visible, autoFitBehavior, Missing, Missing, Missing, _
                visible, visible, Missing, visible, visible, visible)
            .Selection.TypeParagraph()
            .selection.InsertBreak()
        End With
        Dim rs As ADODB.Recordset
        rs = rsRecipe
        rs.MoveFirst()
        ' rs refers to rsRecipe, so this loop reads the recipes chosen in btnPrint_Click from the
        ' first row, and the break inserted at the end of each pass gives each recipe its own
        ' page.
        Do While Not rs.EOF
            With m_wdApp.ActiveWindow.Selection.Font
                .Bold = True
                .Size = 18
                .Italic = True
            End With
            m_wdApp.Selection.Paragraphs.OutlineLevel = Microsoft.Office.Interop.Word.WdOutlineLevel.wdOutlineLevel1
            m_wdApp.Selection.Range.set_Style(style)
            m_wdApp.Selection.TypeText(Text:=rs.Fields("Name").Value)
            ' Add the recipe name to Table Of Contents
            With m_wdApp.ActiveWindow.Selection.Font
                .Bold = False
                .Size = CInt(cboSize1.Text)
                .Italic = False
            End With
            m_wdApp.Selection.TypeParagraph()
            ' After the name paragraph, the outline level returns to body text so the lines that
            ' follow are left out of the table of contents.
            m_wdApp.Selection.Paragraphs.OutlineLevel = Microsoft.Office.Interop.Word.WdOutlineLevel.wdOutlineLevelBodyText
            m_wdApp.Selection.TypeParagraph()
            m_wdApp.Selection.Style = m_wdApp.ActiveDocument.Styles("Normal")
            m_wdApp.Selection.TypeText(Text:=rsLanguage2.Fields("Label5").Value & " " & _
                Format(rs.Fields("Author").Value, "") & Chr(11))
            m_wdApp.Selection.TypeText(Text:=rsLanguage2.Fields("Label7").Value & " " & rs.Fields("Serves").Value)
            m_wdApp.Selection.TypeParagraph()
            ' SelectPicture looks up the picture of rs's current row, because rs and rsRecipe are
            ' the same recordset; recipes without a picture get no picture heading.
            If SelectPicture() = True Then
                m_wdApp.ActiveWindow.Selection.Font.Bold = True
                m_wdApp.Selection.TypeText(Text:=Chr(11) & rsLanguage2.Fields("Frame5").Value)
                ' Need to reset the font to default
                m_wdApp.ActiveWindow.Selection.Font.Bold = False
                m_wdApp.ActiveWindow.Selection.TypeParagraph()
                My.Computer.Clipboard.SetImage(imgRecipe.Image)
                m_wdApp.Selection.Paste()
            End If
            m_wdApp.Selection.TypeParagraph()
            With m_wdApp.ActiveWindow.Selection.Font
                .Bold = True
                .Size = 12
            End With
            m_wdApp.Selection.TypeText(Text:=rsLanguage2.Fields("Label6").Value & Chr(11))
            With m_wdApp.ActiveWindow.Selection.Font
                .Size = CInt(cboSize1.Text)
                .Bold = False
            End With
            ' Line breaks in the ingredients become Chr(11) so the whole list stays one paragraph.
            StrText = Replace(rs.Fields("Ingredients").Value & "", vbCrLf, Chr(11))
            m_wdApp.Selection.TypeText(Text:=StrText)
            m_wdApp.Selection.TypeParagraph()
            With m_wdApp.ActiveWindow.Selection.Font
                .Bold = True
                .Size = 12
            End With
            m_wdApp.Selection.TypeText(Text:=rsLanguage2.Fields("Label9").Value & Chr(11))
            With m_wdApp.ActiveWindow.Selection.Font
                .Size = CInt(cboSize1.Text)
                .Bold = False
            End With
            If Not rs.Fields("Instructions").Value = "" Then
                m_wdApp.Selection.TypeText(Text:=rs.Fields("Instructions").Value)
            End If
            m_wdApp.Selection.TypeParagraph()
            If Not rs.Fields("Notes").Value = "" Then
                With m_wdApp.ActiveWindow.Selection.Font
                    .Bold = True
                    .Size = 12
                End With
                m_wdApp.Selection.TypeText(Text:=rsLanguage2.Fields("Frame4").Value & Chr(11))
                With m_wdApp.ActiveWindow.Selection.Font
                    .Size = CInt(cboSize1.Text)
                    .Bold = False
                End With
                m_wdApp.Selection.TypeText(Text:=rs.Fields("Notes").Value)
            End If
            m_wdApp.Selection.TypeParagraph()
            m_wdApp.selection.InsertBreak()
            rs.MoveNext()
        Loop
        ' Finally update the TOC
        With m_wdApp
            ' The table of contents is updated only after every heading has been typed, so it
            ' lists all recipes.
            .ActiveDocument.Bookmarks("BookmarkContents").Select()
            .ActiveDocument.TablesOfContents(1).Update()
        End With
        ' Only this form's reference is released; the Word window stays open and visible with the
        ' finished document.
        m_wdApp = Nothing
    End Sub
    ''' <summary>
    ''' Makes two passes over the language tables for the m_FileExt language. The first leaves
    ''' rsLanguage2 on that language's row, which the print code reads captions from; when no row
    ''' matches, the cursor is left at EOF. The second finds this form's row in rsLanguage and
    ''' copies its texts to the controls.
    ''' </summary>
    Private Sub ReadText()
        Dim rs As ADODB.Recordset

        On Error Resume Next
        rs = rsLanguage2
        rs.MoveFirst()
        Do While Not rs.EOF
            ' Exit Do leaves the cursor on the matching row; that position is the result of this
            ' loop.
            If rs.Fields("Language").Value = m_FileExt Then Exit Do
            rs.MoveNext()
        Loop

        rs = rsLanguage
        rs.MoveFirst()
        Do While Not rs.EOF
            If rs.Fields("Language").Value = m_FileExt Then
                Me.Text = rs.Fields("Form").Value
                Label1.Text = rs.Fields("Label1").Value
                Label2.Text = rs.Fields("Label2").Value
                Label3.Text = rs.Fields("Label3").Value
                Label4.Text = rs.Fields("Label4").Value
                Label5.Text = rs.Fields("Label5").Value
                Label6.Text = rs.Fields("Label6").Value
                Label7.Text = rs.Fields("Label7").Value
                Label8.Text = rs.Fields("Label8").Value
                Frame1.Text = rs.Fields("Frame1").Value
                Frame2.Text = rs.Fields("Frame2").Value
                Frame3.Text = rs.Fields("Frame3").Value
                Frame4.Text = rs.Fields("Frame4").Value
                Frame5.Text = rs.Fields("Frame5").Value
                Frame6.Text = rs.Fields("Frame6").Value
                Option1_0.Text = rs.Fields("Option1_0").Value
                Option1_1.Text = rs.Fields("Option1_1").Value
                Option1_2.Text = rs.Fields("Option1_2").Value
                Option2_0.Text = rs.Fields("Option2_0").Value
                Option2_1.Text = rs.Fields("Option2_1").Value
                Option2_2.Text = rs.Fields("Option2_2").Value
                btnPrint.Text = rs.Fields("btnPrint").Value
                rs.Update()
                Exit Sub
            End If
            rs.MoveNext()
        Loop
        'create an English version for English
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub
    ''' <summary>
    ''' Reopens rsRecipe with every recipe sorted by name, on the connection it was given in the
    ''' Load handler.
    ''' </summary>
    Private Sub SelectAll()
        If rsRecipe.State <> ADODB.ObjectStateEnum.adStateClosed Then rsRecipe.Close()
        strSql = "SELECT * FROM Recipe ORDER BY Name"
        rsRecipe.Open(strSql, ,
                 ADODB.CursorTypeEnum.adOpenDynamic,
                 ADODB.LockTypeEnum.adLockOptimistic)
        ' An empty table is left at EOF, which btnPrint_Click reports.
        If Not rsRecipe.EOF Then rsRecipe.MoveFirst()
    End Sub
    ''' <summary>
    ''' Reloads rsRecipe with the recipes whose RecipeCountry equals cboCountry.Text, sorted by
    ''' name. It returns False when the query fails or finds no rows, since MoveFirst on an empty
    ''' result raises an error.
    ''' </summary>
    Private Function SelectCountry() As Boolean
        Try
            If rsRecipe.State <> ADODB.ObjectStateEnum.adStateClosed Then rsRecipe.Close()
            strSql = "SELECT * FROM Recipe WHERE RecipeCountry ="
            ' Quotes inside the country name are doubled so they stay inside the literal; Cote "d"
            ' becomes "Cote ""d""".
            strSql = strSql & Chr(34) & Replace(cboCountry.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " ORDER BY Name"
            rsRecipe.Open(strSql, ,
                    ADODB.CursorTypeEnum.adOpenDynamic,
                    ADODB.LockTypeEnum.adLockOptimistic)
            rsRecipe.MoveFirst()
            Return True
        Catch
            SelectCountry = False
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Reloads rsRecipe with the recipes of the type selected in lstType, sorted by name, returning
    ''' False on a failed query or an empty result. With nothing selected, CLng(Nothing) gives 0, so
    ''' the condition compares against "0".
    ''' </summary>
    Private Function SelectType() As Boolean
        Try
            If rsRecipe.State <> ADODB.ObjectStateEnum.adStateClosed Then rsRecipe.Close()
            strSql = "SELECT * FROM Recipe WHERE CLng(RecipeTypeCounter) ="
            strSql = strSql & Chr(34) & CLng(lstType.SelectedItem) & Chr(34)
            strSql = strSql & " ORDER BY Name"
            rsRecipe.Open(strSql, m_ConRecipe,
                    ADODB.CursorTypeEnum.adOpenDynamic,
                    ADODB.LockTypeEnum.adLockOptimistic)
            rsRecipe.MoveFirst()
            Return True
        Catch
            SelectType = False
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' The first option group picks the recipe set (all, one type or one country) into rsRecipe,
    ''' and the second picks the output: print preview, Word or HTML. Each selection that fails
    ''' stops here with a message, before any output starts.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        'Print Recipe
        If Option1_0.Checked = True Then
            SelectAll()
            ' SelectAll returns no flag, so an empty result is detected here by rsRecipe being at
            ' EOF.
            If rsRecipe.EOF Then
                Beep()
                MsgBox("Can'nt find any Recipes!")
                Exit Sub
            End If
        ElseIf Option1_1.Checked = True Then
            If SelectType() = False Then
                Beep()
                MsgBox("Can'nt find any Recipes this Recipe Type!")
                Exit Sub
            End If
        Else
            If SelectCountry() = False Then
                Beep()
                MsgBox("Can'nt find any Recipes this Country!")
                Exit Sub
            End If
        End If
        If Option2_0.Checked = True Then
            ' Print Recipes to Default Windows Printer
            PrintDefault()
        ElseIf Option2_1.Checked = True Then
            ' Print to Word
            PrintRecipesWord()
        Else
            ' Print to HTML-pages on Disk
            PrintHtml()
        End If
        ' Closing raises FormClosing, which saves the settings and closes the recordsets; the
        ' print path runs in modal dialogs, so this happens only after the preview is dismissed.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Asks for confirmation with the style value in intSel; only a reply equal to 6 clears
    ''' Picture1 and stores a null FrontPicture. Under On Error Resume Next a failed Update shows no
    ''' message.
    ''' </summary>
    Private Sub cmdDelete_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete_0.Click
        Dim intSel As Integer

        intSel = 292
        On Error Resume Next
        Dim vAnswer = MsgBox("Do you really want to delete this Picture ?", intSel, _
                             "DELETE RECORD")
        If vAnswer = 6 Then
            With rsCookbook
                Picture1.Image = Nothing
                .Fields("FrontPicture").Value = DBNull.Value
                .Update()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same as cmdDelete_0_Click, but for Picture2 and the WatermarkPicture field.
    ''' </summary>
    Private Sub cmdDelete_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete_1.Click
        Dim intSel As Integer

        intSel = 292
        On Error Resume Next
        Dim vAnswer = MsgBox("Do you really want to delete this Picture ?", intSel, _
                             "DELETE RECORD")
        If vAnswer = 6 Then
            With rsCookbook
                Picture2.Image = Nothing
                .Fields("WatermarkPicture").Value = DBNull.Value
                .Update()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Loads a chosen file into Picture1 and stores the file's own bytes in FrontPicture at once.
    ''' The Bitmap is built before the database is touched, so a file that cannot be decoded stops
    ''' in the Catch block and leaves the stored picture unchanged.
    ''' </summary>
    Private Sub cmdOpen_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen_0.Click
        'load one Picture
        Try
            With Cmd1
                ' FileName is cleared first so that a cancelled dialog leaves it empty and the sub
                ' exits without changes.
                .FileName = ""
                .Title = "Load Picture from disk"
                .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff; *.cmx; *.pcx; *.kdc)|*.bmp;*.jpg; *.jpeg; *.tif; *.tiff; *.gif; *.cmx; *.pcx; *.kdc"
                .FilterIndex = 1
                .ShowDialog()
                If Len(.FileName) = 0 Then Exit Sub
                curPicture = New Bitmap(.FileName)
                Picture1.Image = curPicture
                StretchSourcePictureFromPicture(curPicture, Picture1)
                m_myStm = New ADODB.Stream
                m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
                m_myStm.Open()
                ' The file's bytes are stored exactly as read, whatever its format; ConnectFields
                ' later decodes them with Image.FromStream.
                m_myStm.LoadFromFile(.FileName)
                rsCookbook.Fields("FrontPicture").Value = m_myStm.Read
                rsCookbook.Update()
                m_myStm.Close()
            End With
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Open Disk File")
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Same as cmdOpen_0_Click, but for Picture2 and the WatermarkPicture field.
    ''' </summary>
    Private Sub cmdOpen_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen_1.Click
        'load one Picture
        Try
            With Cmd1
                .FileName = ""
                .Title = "Load Picture from disk"
                .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff; *.cmx; *.pcx; *.kdc)|*.bmp;*.jpg; *.jpeg; *.tif; *.tiff; *.gif; *.cmx; *.pcx; *.kdc"
                .FilterIndex = 1
                .ShowDialog()
                If Len(.FileName) = 0 Then Exit Sub
                curPicture = New Bitmap(.FileName)
                Picture2.Image = curPicture
                StretchSourcePictureFromPicture(curPicture, Picture2)
                m_myStm = New ADODB.Stream
                m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
                m_myStm.Open()
                m_myStm.LoadFromFile(.FileName)
                rsCookbook.Fields("WatermarkPicture").Value = m_myStm.Read
                rsCookbook.Update()
                m_myStm.Close()
            End With
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Open Disk File")
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Activated fires every time the form gains focus, so boolFirst limits this setup to the first
    ''' activation after a successful Load. The captions, lists, sizes, colours and fonts are filled
    ''' before ConnectFields copies the saved settings into them.
    ''' </summary>
    Private Sub frmCookbook_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        If boolFirst = True Then
            ReadText()
            LoadRecipeType()
            LoadCountry()
            PopulateListSize()
            LoadColor()
            With cboFont0
                .ReloadFonts()
            End With
            With cboFont1
                .ReloadFonts()
            End With
            ConnectFields()
            boolConnected = True
            boolFirst = False
        End If
    End Sub
    ''' <summary>
    ''' Copies the settings of the Cookbook row that rsCookbook is on into the controls. Each Use
    ''' flag sets its own option button, and the stored pictures are decoded into Picture1 and
    ''' Picture2 when they are not null. UpdateFields writes the same fields back.
    ''' </summary>
    Private Sub ConnectFields()
        With rsCookbook
            If .Fields("UseDefault").Value Then
                Option2_0.Checked = True
            Else
                Option2_0.Checked = False
            End If
            If .Fields("UseWord").Value Then
                Option2_1.Checked = True
            Else
                Option2_1.Checked = False
            End If
            If .Fields("UseHTML").Value Then
                Option2_2.Checked = True
            Else
                Option2_2.Checked = False
            End If
            cboFont0.Text = .Fields("FontNameFront").Value & ""
            cboFont1.Text = .Fields("FontNameIn").Value & ""
            cboSize0.Text = .Fields("FontSizeFront").Value
            cboSize1.Text = .Fields("FontSizeIn").Value
            cboColor.Text = .Fields("FrontTextColor").Value & ""
            Text1.Text = .Fields("FrontPageText").Value & ""
            If IsDBNull(.Fields("FrontPicture").Value) = False Then
                abBytes = .Fields("FrontPicture").Value
                memStream = New System.IO.MemoryStream(abBytes)
                ' The copy into a new Bitmap means the image does not depend on memStream, which
                ' the next picture overwrites.
                curPicture = New Bitmap(System.Drawing.Image.FromStream(memStream))
                Picture1.Image = curPicture
                StretchSourcePictureFromPicture(curPicture, Picture1)
            End If
            If IsDBNull(.Fields("WatermarkPicture").Value) = False Then
                abBytes = .Fields("WatermarkPicture").Value
                memStream = New System.IO.MemoryStream(abBytes)
                curPicture = New Bitmap(System.Drawing.Image.FromStream(memStream))
                Picture2.Image = curPicture
                StretchSourcePictureFromPicture(curPicture, Picture2)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Reverse of ConnectFields: writes the three option states, fonts, sizes, front text and
    ''' colour into the current Cookbook row and saves it. Pictures are not written here because the
    ''' open, paste and delete handlers save them straight away.
    ''' </summary>
    Private Sub UpdateFields()
        On Error Resume Next
        With rsCookbook
            If Option2_0.Checked = True Then
                .Fields("UseDefault").Value = True
            Else
                .Fields("UseDefault").Value = False
            End If
            If Option2_1.Checked = True Then
                .Fields("UseWord").Value = True
            Else
                .Fields("UseWord").Value = False
            End If
            If Option2_2.Checked = True Then
                .Fields("UseHTML").Value = True
            Else
                .Fields("UseHTML").Value = False
            End If
            .Fields("FontNameFront").Value = cboFont0.Text
            .Fields("FontNameIn").Value = cboFont1.Text
            .Fields("FontSizeFront").Value = cboSize0.Text
            .Fields("FontSizeIn").Value = cboSize1.Text
            .Fields("FrontPageText").Value = Text1.Text
            .Fields("FrontTextColor").Value = cboColor.Text
            .Update()
        End With
    End Sub
    ''' <summary>
    ''' Settings are saved only when ConnectFields has run. On Error Resume Next lets every Close be
    ''' attempted even when a recordset is already closed or was never opened because Load failed.
    ''' </summary>
    Private Sub frmCookbook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If boolConnected Then UpdateFields()
        rsRecipe.Close()
        rsRecipePictures.Close()
        rsCookbook.Close()
        rsCountry.Close()
        rsRecipeTypeLanguage.Close()
        rsMyRec.Close()
        rsLanguage2.Close()
        rsLanguage.Close()
    End Sub
    ''' <summary>
    ''' Opens each table as an updatable dynamic recordset on its shared connection. rsLanguage uses
    ''' the caption table for this form and rsLanguage2 the caption table named frmRecipe. Any
    ''' failure shows the message and closes the form, leaving boolFirst False, so no setup runs and
    ''' no settings are saved.
    ''' </summary>
    Private Sub frmCookbook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            rsRecipe = New ADODB.Recordset
            rsRecipe.Open("Recipe", m_ConRecipe,
                              ADODB.CursorTypeEnum.adOpenDynamic,
                              ADODB.LockTypeEnum.adLockOptimistic)
            rsRecipePictures = New ADODB.Recordset
            rsRecipePictures.Open("RecipePictures", m_ConRecipePic,
                              ADODB.CursorTypeEnum.adOpenDynamic,
                              ADODB.LockTypeEnum.adLockOptimistic)
            rsCookbook = New ADODB.Recordset
            rsCookbook.Open("Cookbook", m_ConRecipe,
                            ADODB.CursorTypeEnum.adOpenDynamic,
                            ADODB.LockTypeEnum.adLockOptimistic)
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain,
                            ADODB.CursorTypeEnum.adOpenDynamic,
                            ADODB.LockTypeEnum.adLockOptimistic)
            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain,
                                 ADODB.CursorTypeEnum.adOpenDynamic,
                                 ADODB.LockTypeEnum.adLockOptimistic)
            rsRecipeTypeLanguage = New ADODB.Recordset
            rsRecipeTypeLanguage.Open("RecipeTypeLanguage", m_ConRecipe,
                                                   ADODB.CursorTypeEnum.adOpenDynamic,
                                                   ADODB.LockTypeEnum.adLockOptimistic)
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmCookbook", m_ConLanguage,
                                           ADODB.CursorTypeEnum.adOpenDynamic,
                                           ADODB.LockTypeEnum.adLockOptimistic)
            rsLanguage2 = New ADODB.Recordset
            rsLanguage2.Open("frmRecipe", m_ConLanguage,
                                           ADODB.CursorTypeEnum.adOpenDynamic,
                                           ADODB.LockTypeEnum.adLockOptimistic)
            boolFirst = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Takes the clipboard image, re-encodes it as BMP bytes, writes them into FrontPicture with
    ''' AppendChunk and saves the row before showing the image. Unlike cmdOpen_0_Click, the stored
    ''' bytes are always BMP, whatever the original format.
    ''' </summary>
    Private Sub cmdPaste_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPaste_0.Click
        Dim memStream As System.IO.MemoryStream
        Dim rs As ADODB.Recordset

        ' This local memStream hides the form field of the same name.
        memStream = New System.IO.MemoryStream
        Try
            If My.Computer.Clipboard.ContainsImage = True Then
                curPicture = New Bitmap(My.Computer.Clipboard.GetImage)
                If Not curPicture Is Nothing Then
                    curPicture.Save(memStream, Imaging.ImageFormat.Bmp)
                    abBytes = memStream.ToArray
                    rs = rsCookbook
                    rs.Fields("FrontPicture").AppendChunk(abBytes)
                    rs.Update()
                    rs = Nothing
                    Picture1.Image = curPicture
                    StretchSourcePictureFromPicture(curPicture, Picture1)
                Else
                    MsgBox("Clipboard does not contain a valid image")
                End If
            Else
                MsgBox("Clipboard does not contain an image")
            End If
        Catch
            MsgBox("Clipboard does not contain a valid image")
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Same as cmdPaste_0_Click, but for WatermarkPicture and Picture2.
    ''' </summary>
    Private Sub cmdPaste_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPaste_1.Click
        Dim memStream As System.IO.MemoryStream
        Dim rs As ADODB.Recordset

        memStream = New System.IO.MemoryStream
        Try
            If My.Computer.Clipboard.ContainsImage = True Then
                curPicture = New Bitmap(My.Computer.Clipboard.GetImage)
                If Not curPicture Is Nothing Then
                    curPicture.Save(memStream, Imaging.ImageFormat.Bmp)
                    abBytes = memStream.ToArray
                    rs = rsCookbook
                    rs.Fields("WatermarkPicture").AppendChunk(abBytes)
                    rs.Update()
                    rs = Nothing
                    Picture2.Image = curPicture
                    StretchSourcePictureFromPicture(curPicture, Picture2)
                Else
                    MsgBox("Clipboard does not contain a valid image")
                End If
            Else
                MsgBox("Clipboard does not contain an image")
            End If
        Catch
            MsgBox("Clipboard does not contain a valid image")
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Keeps lstType on the same index as the chosen name, so SelectType reads the counter that
    ''' belongs to that name.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        lstType.SelectedIndex = cboType.SelectedIndex
    End Sub
    ''' <summary>
    ''' Called at the start of each print run, before the first PrintPage event, so cPrint begins a
    ''' new document every time the preview renders or prints.
    ''' </summary>
    Private Sub mPD_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles mPD.BeginPrint
        With cPrint
            .pStartDoc()
        End With
    End Sub
    ''' <summary>
    ''' Hands this page's event arguments to cPrint so that PrintDefaultPage draws onto the current
    ''' page.
    ''' </summary>
    Private Sub mPD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles mPD.PrintPage
        With cPrint
            .PrintPage = e
            Call PrintDefaultPage()
        End With
    End Sub
End Class
