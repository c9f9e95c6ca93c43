' A form that exports recipes from the recipe database to a chosen output. On load it opens the
' recordsets it needs, and each time it is activated it refills the country and type pick lists
' and sets its captions for the current language. The start button first reopens rsRecipe with the
' chosen filter (all, one country or one type) and then calls one writer, which walks rsRecipe
' from first to last row. The text writers build the whole output in strData and pass it with
' strWorkFile to SaveTextToFile, while the Word writer drives Word directly and takes its section
' labels from rsLanguage2. After any export the form closes, and the close handler closes every
' recordset.
Imports Microsoft.Office.Interop.Word
Imports System.io

Public Class frmExportRecipe
    ''' <summary>
    ''' Shared scratch state: each Select function leaves its query in strSql, and each file writer
    ''' sets strWorkFile and rebuilds strData from empty before saving.
    ''' </summary>
    Private strSql As String, strWorkFile As String, strData As String
    ''' <summary>
    ''' Used only by WriteHtmlFile, which walks the ingredients one character at a time.
    ''' </summary>
    Private strIngredients As String, strLetter As String

    Private rsRecipe As ADODB.Recordset
    Private rsRecipePictures As ADODB.Recordset
    Private rsRecipeTypeLanguage As ADODB.Recordset
    ''' <summary>
    ''' rsLanguage holds this form's captions; rsLanguage2 holds the recipe-screen labels that
    ''' WriteWordFile uses as section headings.
    ''' </summary>
    Private rsLanguage As ADODB.Recordset, rsLanguage2 As ADODB.Recordset
    Private rsMyRec As ADODB.Recordset, rsCountry As ADODB.Recordset

    ''' <summary>
    ''' Sets the form's captions from the rsLanguage row whose Language equals m_FileExt; if no row
    ''' matches, it passes rsLanguage with "English" and m_FileExt to MakeNewRecordset.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next

        ' This loop only moves the cursor: it stops on the matching rsLanguage2 row and leaves it
        ' there, so WriteWordFile later reads its Label and Frame fields from that row.
        With rsLanguage2
            .MoveFirst()
            While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
                    Exit While
                End If
                .MoveNext()
            End While
        End With

        With rsLanguage
            .MoveFirst()
            While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Option1_0.Text = .Fields("Option1_0").Value
                    Option1_1.Text = .Fields("Option1_1").Value
                    Option1_2.Text = .Fields("Option1_2").Value
                    Option2_0.Text = .Fields("Option2_0").Value
                    Option2_1.Text = .Fields("Option2_1").Value
                    Option2_2.Text = .Fields("Option2_2").Value
                    Option2_3.Text = .Fields("Option2_3").Value
                    Option2_4.Text = .Fields("Option2_4").Value
                    FrameCountry.Text = .Fields("frameCountry").Value
                    FrameType.Text = .Fields("frameType").Value
                    btnStart.Text = .Fields("btnStart").Value
                    ' With On Error Resume Next, a missing column leaves that control's caption
                    ' unchanged and the remaining captions are still set.
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            End While
        End With
        MakeNewRecordset(rsLanguage, "English", m_FileExt)       'ADD ENGLISH 
    End Sub

    ''' <summary>
    ''' Runs on every activation, not only the first, so the lists and captions are rebuilt each
    ''' time the form regains focus.
    ''' </summary>
    Private Sub frmExportRecipe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        LoadCountry()
        LoadType()
        Call ReadText()
    End Sub

    ''' <summary>
    ''' Fills cboType with type names and lstType with the matching counters in the same order. Item
    ''' i of one list therefore belongs to item i of the other, which cboType_SelectedIndexChanged
    ''' and SelectType rely on.
    ''' </summary>
    Private Function LoadType() As Boolean
        cboType.Items.Clear()
        lstType.Items.Clear()

        Dim strSql As String
        Try
            ' State is nonzero when the recordset is open, so an open recordset is closed before
            ' it is reopened with the new query.
            If rsRecipeTypeLanguage.State Then rsRecipeTypeLanguage.Close()
            strSql = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeName"
            rsRecipeTypeLanguage.Open(strSql, m_ConRecipe, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            ' In ADO, MoveFirst raises an error when the query returns no rows, so an empty type
            ' table returns False and leaves both lists empty.
            rsRecipeTypeLanguage.MoveFirst()
            LoadType = True
        Catch
            Err.Clear()
            LoadType = False
            Exit Function
        End Try

        With rsRecipeTypeLanguage
            .MoveFirst()
            While Not .EOF
                cboType.Items.Add(.Fields("TypeName").Value)
                ' Stored as Long so that SelectType can turn the selected item straight back into
                ' a number.
                lstType.Items.Add(CLng(.Fields("TypeCounter").Value))
                .MoveNext()
            End While
        End With
    End Function

    Private Sub LoadCountry()
        On Error Resume Next

        cboCountry.Items.Clear()
        ' The Open below passes no connection. After Close the recordset keeps the connection it
        ' was first opened with in the Load handler (m_ConMain), so the query runs there.
        If rsCountry.State Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

        With rsCountry
            .MoveFirst()
            While Not .EOF
                cboCountry.Items.Add(.Fields("Country").value)
                .MoveNext()
            End While
        End With
    End Sub

    ''' <summary>
    ''' Reloads every recipe sorted by name. It returns True, or False when the open fails or the
    ''' table is empty, because MoveFirst raises an error on an empty result.
    ''' </summary>
    Private Function SelectAll()
        Try
            If rsRecipe.State Then rsRecipe.Close()
            strSql = "SELECT * FROM Recipe ORDER BY Name"
            rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            SelectAll = True
        Catch
            Err.Clear()
            SelectAll = False
        End Try
    End Function

    ''' <summary>
    ''' Reloads the recipes whose trimmed country equals the trimmed combo text. It returns False on
    ''' no match, and btnStart_Click then reports that the country was not found.
    ''' </summary>
    Private Function SelectCountry() As Boolean
        Try
            If rsRecipe.State Then rsRecipe.Close()
            strSql = "SELECT * FROM Recipe WHERE Trim(RecipeCountry) ="
            ' The value is put between double quotes, with any embedded quote doubled: Italy gives
            ' WHERE Trim(RecipeCountry) ="Italy", and a text such as My "Best" becomes "My
            ' ""Best""".
            strSql = strSql & Chr(34) & Replace(Trim(cboCountry.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " ORDER BY Name"
            rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            SelectCountry = True
        Catch
            Err.Clear()
            SelectCountry = False
        End Try
    End Function

    ''' <summary>
    ''' Filters by the counter of the selected type, read from lstType rather than from the visible
    ''' combo text.
    ''' </summary>
    Private Function SelectType() As Boolean
        Try
            If rsRecipe.State Then rsRecipe.Close()
            strSql = "SELECT * FROM Recipe WHERE CLng(RecipeTypeCounter) ="
            ' For a selected counter of 7 the query becomes SELECT * FROM Recipe WHERE
            ' CLng(RecipeTypeCounter) ="7" ORDER BY Name.
            strSql = strSql & Chr(34) & CLng(lstType.SelectedItem) & Chr(34)
            strSql = strSql & " ORDER BY Name"
            rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            SelectType = True
        Catch
            Err.Clear()
            SelectType = False
        End Try
    End Function

    ''' <summary>
    ''' Writes Recipes.html in m_Path, with one block per recipe separated by a horizontal rule. An
    ''' existing file of that name is replaced.
    ''' </summary>
    Private Sub WriteHtmlFile()
        On Error Resume Next

        Dim c As Integer, temp As String = ""

        strWorkFile = m_Path & "\Recipes.html"
        strData = ""

        strData = strData & "<html>" & vbCrLf
        strData = strData & "<head>" & vbCrLf
        strData = strData & "<title>RalvaRix - The Good Life Recipes</title><br>" & vbCrLf
        strData = strData & "<body bgcolor=#C0C0C0>" & vbCrLf
        strData = strData & "</head>" & vbCrLf
        strData = strData & "<font face=Arial size=" & 2 & ">" & vbCrLf

        With rsRecipe
            .MoveFirst()
            While Not .EOF
                strData = strData & "<br>" & vbCrLf
                strData = strData & "Recipe Name   : " & rsRecipe.Fields("Name").Value & "<br>" & vbCrLf
                strData = strData & "Recipe Author : " & rsRecipe.Fields("Author").Value & "<br>" & vbCrLf
                strData = strData & "Recipe Country: " & rsRecipe.Fields("RecipeCountry").Value & "<br>" & vbCrLf
                strData = strData & "Recipe Type   : " & rsRecipe.Fields("RecipeType").Value & "<br>" & vbCrLf
                strData = strData & "Serves        : " & rsRecipe.Fields("Serves").Value & "<br>" & vbCrLf

                strData = strData & "<br><br>" & vbCrLf
                strData = strData & "Ingredients:<br>" & vbCrLf
                ' Appending "" makes sure a string is passed to the character loop below.
                strIngredients = rsRecipe.Fields("Ingredients").Value & ""
                ' Splits the ingredients at each carriage return and puts a <br> after every
                ' finished line. The text after the last CR is flushed after the loop. For "2
                ' eggs" CR LF "1 cup flour", "2 eggs" and a <br> are written first, and the LF
                ' plus "1 cup flour" follow from temp.
                For c = 1 To Len(strIngredients)
                    strLetter = Mid(strIngredients, c, 1)
                    If strLetter <> vbCr Then
                        temp &= strLetter
                    Else
                        strData = strData & temp & vbCrLf
                        temp = ""
                        strData = strData & "<br>" & vbCrLf
                    End If
                Next
                strData = strData & temp & vbCrLf
                ' temp must be emptied here, because it is reused for the next recipe's
                ' ingredients.
                temp = ""

                strData = strData & "<br><br>" & vbCrLf
                strData = strData & "Instructions:<br>" & vbCrLf
                strData = strData & rsRecipe.Fields("Instructions").Value & vbCrLf

                strData = strData & "<br><br>" & vbCrLf
                strData = strData & "Notes:<br>" & vbCrLf
                If Not rsRecipe.Fields("Notes").Value = "" Then
                    strData = strData & rsRecipe.Fields("Notes").Value & vbCrLf
                End If

                strData = strData & "<br><br>" & vbCrLf
                strData = strData & "<hr>" & vbCrLf

                .MoveNext()
            End While
        End With
        strData = strData & "</font>" & vbCrLf
        strData = strData & "</HTML>"

        ' A failed save shows only the exception message that SaveTextToFile displays itself.
        If SaveTextToFile(strData, strWorkFile) Then
            MsgBox("Printing finished!" & vbCrLf & "See: " & strWorkFile, MsgBoxStyle.ApplicationModal)
        End If
    End Sub


    ''' <summary>
    ''' Writes Recipe.mxp in m_Path, with each recipe between two "@@@@@" lines. This writer has no
    ''' error handler, so a failing field read raises its error to the caller.
    ''' </summary>
    Private Sub WriteMasterCook()

        strWorkFile = m_Path & "\Recipe.mxp"
        strData = ""
        With rsRecipe
            .MoveFirst()
            While Not .EOF
                strData = strData & "@@@@@" & vbCrLf
                strData = strData & "Title:       " & rsRecipe.Fields("Name").Value & vbCrLf & vbCrLf
                strData = strData & "Type:        " & rsRecipe.Fields("RecipeType").Value & "" & vbCrLf
                strData = strData & "Servings:    " & rsRecipe.Fields("Serves").Value & vbCrLf & vbCrLf
                strData = strData & "Ingredients: " & rsRecipe.Fields("Ingredients").Value & vbCrLf & vbCrLf
                strData = strData & "Instructions:" & rsRecipe.Fields("Instructions").Value & vbCrLf & vbCrLf
                strData = strData & "Notes:       " & rsRecipe.Fields("Notes").Value & "" & vbCrLf & vbCrLf
                strData = strData & "@@@@@" & vbCrLf & vbCrLf
                .MoveNext()
            End While
        End With

        If SaveTextToFile(strData, strWorkFile) Then
            MsgBox("Printing finished!" & vbCrLf & "See: " & strWorkFile, MsgBoxStyle.ApplicationModal)
        End If
    End Sub

    ''' <summary>
    ''' Writes Recipe.mmf in m_Path, with a header line before each recipe. It is the only writer
    ''' that also reports a failed save.
    ''' </summary>
    Private Sub WriteMealMasterFile()
        On Error Resume Next
        strWorkFile = m_Path & "\Recipe.mmf"
        strData = ""
        With rsRecipe
            .MoveFirst()
            While Not .EOF
                strData = strData & "------------- Recipe Extracted as Meal-Master(tm) from The RalvaRix software: The Good Life --------------" & vbCrLf & vbCrLf
                strData = strData & "Title:       " & rsRecipe.Fields("Name").Value & vbCrLf
                strData = strData & "Type:        " & rsRecipe.Fields("RecipeType").Value & "" & vbCrLf
                strData = strData & "Servings:    " & rsRecipe.Fields("Serves").Value & vbCrLf & vbCrLf
                strData = strData & "Ingredients: " & rsRecipe.Fields("Ingredients").Value & "" & vbCrLf & vbCrLf
                strData = strData & "Instructions:" & rsRecipe.Fields("Instructions").Value & "" & vbCrLf & vbCrLf
                strData = strData & "Notes:       " & rsRecipe.Fields("Notes").Value & "" & vbCrLf & vbCrLf
                .MoveNext()
            End While
        End With

        If SaveTextToFile(strData, strWorkFile) Then
            MsgBox("Printing finished!" & vbCrLf & "See: " & strWorkFile, MsgBoxStyle.ApplicationModal)
        Else
            MsgBox("Printing did not complete - sorry!", MsgBoxStyle.ApplicationModal)
        End If
    End Sub

    ''' <summary>
    ''' Writes the text to FullPath through a StreamWriter, which creates the file or overwrites it.
    ''' On any exception it shows the message and returns False, so callers only decide whether to
    ''' report success.
    ''' </summary>
    Public Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String) As Boolean
        Try
            Dim Contents As String
            Dim objReader As StreamWriter
            objReader = New StreamWriter(FullPath)
            Contents = strData
            objReader.Write(Contents)
            objReader.Close()
            SaveTextToFile = True
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            SaveTextToFile = False
        End Try
    End Function

    ''' <summary>
    ''' Writes Recipes.txt in m_Path: a title line, then one block per recipe ending with an
    ''' underscore rule.
    ''' </summary>
    Private Sub WriteTextFile()
        On Error Resume Next
        strWorkFile = m_Path & "\Recipes.txt"
        strData = "The Good Life Recipes" & vbCrLf & vbCrLf
        With rsRecipe
            .MoveFirst()
            While Not .EOF
                strData = strData & "Recipe Name   : " & rsRecipe.Fields("Name").Value & vbCrLf
                strData = strData & "Recipe Author : " & rsRecipe.Fields("Author").Value & vbCrLf
                strData = strData & "Recipe Country: " & rsRecipe.Fields("RecipeCountry").Value & vbCrLf
                strData = strData & "Recipe Type   : " & rsRecipe.Fields("RecipeType").Value & "" & vbCrLf
                strData = strData & "Serves        : " & rsRecipe.Fields("Serves").Value & vbCrLf & vbCrLf
                strData = strData & "Ingredients:" & vbCrLf
                strData = strData & rsRecipe.Fields("Ingredients").Value & "" & vbCrLf & vbCrLf
                strData = strData & "Instructions:" & vbCrLf
                strData = strData & rsRecipe.Fields("Instructions").Value & "" & vbCrLf & vbCrLf
                strData = strData & "Notes:" & vbCrLf
                ' An empty Notes field adds no line, so the rule follows the "Notes:" heading
                ' directly.
                If Not rsRecipe.Fields("Notes").Value = "" Then
                    strData = strData & rsRecipe.Fields("Notes").Value & vbCrLf
                End If
                strData = strData & "_____________________________________________________________" & vbCrLf & vbCrLf
                .MoveNext()
            End While
        End With

        If SaveTextToFile(strData, strWorkFile) Then
            MsgBox("Printing finished!" & vbCrLf & "See: " & strWorkFile, MsgBoxStyle.ApplicationModal)
        End If
    End Sub

    ''' <summary>
    ''' Loads the picture of the recipe rsRecipe is currently on, so it must only be called while
    ''' rsRecipe is positioned on a row. It returns False when there is no picture row or the bytes
    ''' cannot be decoded, and WriteWordFile then leaves out the picture section.
    ''' </summary>
    Private Function SelectPicture() As Boolean
        Try
            If rsRecipePictures.State Then rsRecipePictures.Close()
            strSql = "SELECT * FROM RecipePictures WHERE CLng(RecipeCounter) ="
            strSql = strSql & Chr(34) & CLng(rsRecipe.Fields("RecipeCounter").Value) & Chr(34)
            rsRecipePictures.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipePictures.MoveFirst()

            Dim JPEGData As Byte() = rsRecipePictures.Fields("Picture").Value
            Dim ms As New MemoryStream(JPEGData)
            ' A bitmap read from a stream needs that stream for as long as the bitmap exists.
            ' Copying it into a new Bitmap lets the decoded image be disposed at once.
            Dim decoded As System.Drawing.Image = Bitmap.FromStream(ms)
            Dim Bitmap1 As New Bitmap(decoded)
            decoded.Dispose()
            ' The old image is disposed only after it has been swapped out, so Picture1 never
            ' shows a disposed image.
            Dim oldImage As System.Drawing.Image = Picture1.Image
            Picture1.Image = Bitmap1
            If oldImage IsNot Nothing Then oldImage.Dispose()
            StretchSourcePictureFromPicture(Bitmap1, Picture1)
            Bitmap1.Dispose()
            ' This file is the hand-off to WriteWordFile, which inserts it into the document from
            ' the same path.
            Picture1.Image.Save(IO.Path.Combine(m_Path, "TempPicture.bmp"))

            SelectPicture = True
        Catch
            Err.Clear()
            SelectPicture = False
        End Try
    End Function

    ''' <summary>
    ''' Starts a visible Word instance and builds one new document. The page header holds a fixed
    ''' title, and each recipe is laid out on its own page with bold headings taken from the current
    ''' rsLanguage2 row.
    ''' </summary>
    Private Sub WriteWordFile()
        On Error Resume Next

        m_wdApp = CreateObject("word.application")

        With m_wdApp
            .Application.Visible = True
            .Documents.Add()
            .Caption = "Recipes"
            ' Switching SeekView to the page header makes the next TypeText land in the header;
            ' the switch back to the main document is needed before any recipe text is typed.
            .ActiveWindow.ActivePane.View.SeekView = WdSeekView.wdSeekCurrentPageHeader

            .Selection.TypeText(Text:="Recipes From TheGoodLife software by RalvaRix")

            .ActiveWindow.ActivePane.View.SeekView = WdSeekView.wdSeekMainDocument

            rsRecipe.MoveFirst()
            While Not rsRecipe.EOF
                With m_wdApp
                    .ActiveWindow.Selection.Font.Size = 14
                    .ActiveWindow.Selection.Font.Bold = True
                    .Selection.TypeText(Text:=rsRecipe.Fields("Name").Value & " (" & rsRecipe.Fields("RecipeCountry").Value & ")")

                    .ActiveWindow.Selection.Font.Size = 12
                    ' Chr(11) is a manual line break in Word, so author and servings go under the
                    ' title within the same paragraph.
                    .Selection.TypeText(Text:=Chr(11) & rsLanguage2.Fields("Label5").Value & "   " & Trim(rsRecipe.Fields("Author").Value))
                    .Selection.TypeText(Text:=Chr(11) & rsLanguage2.Fields("Label7").Value & "   " & rsRecipe.Fields("Serves").Value)

                    .ActiveWindow.Selection.TypeParagraph()
                    .ActiveWindow.Selection.Font.Bold = False
                    .ActiveWindow.Selection.Font.Size = 10

                    ' The picture section is only attempted when m_PicturesDatabase is set, and
                    ' only added when SelectPicture found and saved an image.
                    If m_PicturesDatabase Then      'Pictures in Database
                        If SelectPicture() Then     'There is a picture in the rsRecipePictures

                            .ActiveWindow.Selection.Font.Bold = True
                            .Selection.TypeText(Text:=Chr(11) & rsLanguage2.Fields("Frame5").Value)
                            .ActiveWindow.Selection.Font.Bold = False
                            .ActiveWindow.Selection.TypeParagraph()

                            Dim w1 As String = m_Path & "\TempPicture.bmp"
                            .Selection.InlineShapes.AddPicture(Filename:=w1, LinkToFile:=False,
                                SaveWithDocument:=True)
                        End If
                    End If

                    .ActiveWindow.Selection.TypeParagraph()
                    .ActiveWindow.Selection.TypeParagraph()

                    .ActiveWindow.Selection.Font.Bold = True
                    .Selection.TypeText(Text:=rsLanguage2.Fields("Label6").Value)
                    .ActiveWindow.Selection.Font.Bold = False

                    ' Replacing each CR LF with a vertical tab turns every ingredient line into a
                    ' Word line break, so the list stays one paragraph.
                    Dim mforword As String = Replace(rsRecipe.Fields("Ingredients").Value & "", vbCrLf, vbVerticalTab, 1)
                    .Selection.TypeText(Text:=Chr(11) & mforword)
                    .ActiveWindow.Selection.TypeParagraph()

                    .ActiveWindow.Selection.Font.Bold = True
                    .Selection.TypeText(Text:=rsLanguage2.Fields("Label9").Value)
                    .ActiveWindow.Selection.Font.Bold = False
                    .Selection.TypeText(Text:=Chr(11) & rsRecipe.Fields("Instructions").Value)
                    .ActiveWindow.Selection.TypeParagraph()

                    .ActiveWindow.Selection.Font.Bold = True
                    .Selection.TypeText(Text:=rsLanguage2.Fields("Frame4").Value)
                    .ActiveWindow.Selection.Font.Bold = False
                    .Selection.TypeText(Text:=Chr(11) & rsRecipe.Fields("Notes").Value)

                    .Selection.TypeParagraph()
                    ' InsertBreak with no argument inserts a page break, so each following recipe
                    ' starts on a new page.
                    .selection.InsertBreak()
                End With
                rsRecipe.MoveNext()
            End While
        End With
        ' Only this program's reference is released; Word stays open with the document for the
        ' user.
        m_wdApp = Nothing
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets every remaining recordset be closed even when an earlier one is
    ''' already closed or was never created because the Load handler stopped early.
    ''' </summary>
    Private Sub frmExportRecipe_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        rsRecipe.Close()
        rsRecipePictures.Close()
        rsRecipeTypeLanguage.Close()
        rsMyRec.Close()
        rsCountry.Close()
        rsLanguage.Close()
        rsLanguage2.Close()
    End Sub

    ''' <summary>
    ''' Opens each recordset on a whole table by name and on its own connection. The later Select
    ''' and Load functions reopen rsRecipe, rsCountry, rsRecipePictures and rsRecipeTypeLanguage
    ''' without a connection argument and rely on the connection set here.
    ''' </summary>
    Private Sub frmExportRecipe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

            rsLanguage = New ADODB.Recordset
            ' rsLanguage reads the frmExportRecipe table for this form's captions, and rsLanguage2
            ' reads the frmRecipe table for the Word headings.
            rsLanguage.Open("frmExportRecipe", m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

            rsRecipe = New ADODB.Recordset
            rsRecipe.Open("Recipe", m_ConRecipe, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

            rsRecipePictures = New ADODB.Recordset
            rsRecipePictures.Open("RecipePictures", m_ConRecipePic, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

            rsRecipeTypeLanguage = New ADODB.Recordset
            rsRecipeTypeLanguage.Open("RecipeTypeLanguage", m_ConRecipe, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

            rsLanguage2 = New ADODB.Recordset
            rsLanguage2.Open("frmRecipe", m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The three Option1 handlers clear the other two choices by hand and show only the frame whose
    ''' list the chosen filter needs: no frame for all recipes, the country frame, or the type
    ''' frame.
    ''' </summary>
    Private Sub Option1_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option1_0.Click
        FrameType.Visible = False
        FrameCountry.Visible = False
        Option1_1.Checked = False
        Option1_2.Checked = False
    End Sub

    Private Sub Option1_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option1_1.Click
        FrameType.Visible = False
        FrameCountry.Visible = True
        cboCountry.Focus()
        Option1_0.Checked = False
        Option1_2.Checked = False
    End Sub

    Private Sub Option1_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option1_2.Click
        FrameType.Visible = True
        FrameCountry.Visible = False
        Option1_0.Checked = False
        Option1_1.Checked = False
    End Sub

    ''' <summary>
    ''' Works in two steps: first rsRecipe is reloaded for the chosen filter, then exactly one
    ''' writer runs on it. With no filter option checked, rsRecipe keeps the whole Recipe table as
    ''' opened in the Load handler. With no format option checked, nothing is written, and the form
    ''' closes in both cases.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        If Option1_0.Checked Then
            If Not SelectAll() Then Exit Sub
        ElseIf Option1_1.Checked Then
            ' An empty country only beeps and returns focus to the combo; no query runs.
            If Len(cboCountry.Text) = 0 Then
                Beep()
                cboCountry.Focus()
                Exit Sub
            End If
            If Not SelectCountry() Then
                MsgBox("Recipe Country not found!")
                Exit Sub
            End If
        ElseIf Option1_2.Checked Then
            If Len(cboType.Text) = 0 Then
                cboType.Focus()
                Exit Sub
            End If

            If Not SelectType() Then
                MsgBox("Recipe Type not found!")
                Exit Sub
            End If
        End If

        If Option2_0.Checked Then
            MsgBox("MealMaster")
            WriteMealMasterFile()
        ElseIf Option2_1.Checked Then
            WriteMasterCook()
        ElseIf Option2_2.Checked Then
            WriteTextFile()
        ElseIf Option2_3.Checked Then
            WriteWordFile()
        ElseIf Option2_4.Checked Then
            WriteHtmlFile()
        End If

        ' Closing the form also raises FormClosed, which closes all the recordsets.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps lstType's selection at the same index as cboType, so SelectType reads the counter of
    ''' the type name the user picked.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboType.SelectedIndexChanged
        lstType.SelectedIndex = cboType.SelectedIndex
    End Sub
End Class
