''' <summary>
''' Copies recipes and their pictures from one recipe database to another. Both are chosen from
''' files in the application folder whose names contain Recipe_ and .accdb, and each is paired with
''' a RecipePictures_ file. Picking the source opens its two connections and fills the source recipe
''' and type lists. Picking the target opens the target Recipe and RecipePictures tables and fills
''' the target type list. Choosing a language, country, type or single recipe re-queries
''' rsRecipeFrom, shows the match count in txtTransfer and enables only the matching Start button.
''' That button then walks rsRecipeFrom, or for a single recipe uses its current row, and calls
''' WriteRecipe or WriteRecipeType, which append to rsRecipeTo and rsRecipePicturesTo.
''' </summary>
Public Class frmTransferRecipe
    ''' <summary>
    ''' Holds the chosen source file name minus its six-character ".accdb" ending; it is used only
    ''' to derive the companion picture-file name.
    ''' </summary>
    Private strNameFrom As String
    Private strNameTo As String
    ''' <summary>
    ''' Shared scratch text for every query; each method sets it right before the Open that uses it.
    ''' </summary>
    Private strSql As String
    Private boolFirst As Boolean
    ''' <summary>
    ''' abBytes, memStream and curPicture carry one picture at a time through the picture step of
    ''' WriteRecipe or WriteRecipeType.
    ''' </summary>
    Private abBytes() As Byte
    Private memStream As IO.MemoryStream
    Private curPicture As Bitmap
    ''' <summary>
    ''' The four connections are opened by the two database combo handlers. The recipe and type
    ''' recordsets are later reopened with SQL text alone and reuse them, so a database must be
    ''' picked before its lists or queries work.
    ''' </summary>
    Private FromCon As ADODB.Connection
    Private FromConPic As ADODB.Connection
    Private ToCon As ADODB.Connection
    Private ToConPic As ADODB.Connection
    ''' <summary>
    ''' Supplies the PaswordDatabase field placed in every connection string built in this form.
    ''' </summary>
    Private rsMyRec As ADODB.Recordset
    ''' <summary>
    ''' Working source set: each Select method replaces its rows with the current filter, and the
    ''' Write loops walk it row by row.
    ''' </summary>
    Private rsRecipeFrom As ADODB.Recordset
    ''' <summary>
    ''' Stays open on the whole target Recipe table; every copy is appended here.
    ''' </summary>
    Private rsRecipeTo As ADODB.Recordset
    Private rsDatabaseRecipe As ADODB.Recordset
    Private rsRecipeTypeFrom As ADODB.Recordset
    Private rsRecipePicturesFrom As ADODB.Recordset
    Private rsRecipePicturesTo As ADODB.Recordset
    ''' <summary>
    ''' Reopened twice in LoadCountry, first sorted by Country and then by CountryLanguage.
    ''' </summary>
    Private rsCountry As ADODB.Recordset
    Private rsLanguage As ADODB.Recordset
    ''' <summary>
    ''' Holds the target's RecipeTypeLanguage rows. WriteDatabaseType appends to it, and
    ''' WriteRecipeType reads the TypeCounter of the row it is left on.
    ''' </summary>
    Private rsTempType As ADODB.Recordset
    Private rsTempKeywords As ADODB.Recordset

    ''' <summary>
    ''' Finds the rsLanguage row whose Language equals m_FileExt and copies its columns into the
    ''' caption, labels and frames; each column is named after the control it fills.
    ''' </summary>
    Private Sub ShowText()
        On Error Resume Next

        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Label3.Text = .Fields("Label3").Value
                    Label4.Text = .Fields("Label4").Value
                    Label5.Text = .Fields("Label5").Value
                    Label6.Text = .Fields("Label6").Value
                    Label7.Text = .Fields("Label7").Value
                    Label8.Text = .Fields("Label8").Value
                    Label9.Text = .Fields("Label9").Value
                    Label10.Text = .Fields("Label10").Value
                    Label11.Text = .Fields("Label11").Value
                    lblDone.Text = .Fields("lblDone").Value
                    Frame1.Text = .Fields("Frame1").Value
                    Frame2.Text = .Fields("Frame2").Value
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        ' Reached when the loop runs past the last row without a match, because a match leaves
        ' through Exit Sub.
        Call MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    ''' <summary>
    ''' Fills both country boxes from the Country table, then both language boxes with each
    ''' distinct, non-empty CountryLanguage.
    ''' </summary>
    Private Sub LoadCountry()
        On Error Resume Next
        cboCountry0.Items.Clear()
        cboCountry1.Items.Clear()
        If rsCountry.State Then
            rsCountry.Close()
        End If
        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsCountry.MoveFirst()
        Dim strTemp As String
        With rsCountry
            .MoveFirst()
            Do While Not .EOF
                cboCountry0.Items.Add(.Fields("Country").Value)
                cboCountry1.Items.Add(.Fields("Country").Value)
                .MoveNext()
            Loop
        End With
        cboLanguage0.Items.Clear()
        cboLanguage1.Items.Clear()
        If rsCountry.State Then
            rsCountry.Close()
        End If
        strSql = "SELECT * FROM Country ORDER BY CountryLanguage"
        rsCountry.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsCountry.MoveFirst()
        strTemp = ""
        With rsCountry
            Do While Not .EOF
                ' The rows are sorted by CountryLanguage, so equal values are adjacent and
                ' comparing with the previous one drops repeats: English, English, French adds two
                ' items. Empty values are skipped and leave strTemp unchanged.
                If Not (.Fields("CountryLanguage").Value = "") Then
                    If strTemp <> .Fields("CountryLanguage").Value Then
                        cboLanguage0.Items.Add(.Fields("CountryLanguage").Value)
                        cboLanguage1.Items.Add(.Fields("CountryLanguage").Value)
                        strTemp = .Fields("CountryLanguage").Value
                    End If
                End If
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Lists the application folder's files whose full path contains both ".accdb" and "Recipe_".
    ''' The paired picture files do not match, because in "RecipePictures_" the word Recipe is
    ''' followed by P, not an underscore.
    ''' </summary>
    Private Sub LoadDatabase()
        On Error Resume Next
        cboDatabase0.Items.Clear()
        cboDatabase1.Items.Clear()
        Dim strArray As String()
        Dim iBack As Integer
        Dim strFile As String
        Dim iPosition As Integer
        strArray = IO.Directory.GetFiles(My.Application.Info.DirectoryPath)
        For iBack = 0 To UBound(strArray)
            iPosition = InStr(strArray(iBack), ".accdb")
            If iPosition Then
                iPosition = InStr(strArray(iBack), "Recipe_")
                If iPosition Then
                    strFile = strArray(iBack)
                    ' Keeps the text from the first "Recipe_" onward, which drops the folder.
                    ' InStr counts from 1, so Len - (iPosition - 1) characters are kept: a path
                    ' ending in \Recipe_Main.accdb gives Recipe_Main.accdb.
                    strFile = Strings.Right(strFile, Len(strFile) - (iPosition - 1))
                    cboDatabase0.Items.Add(strFile)
                    cboDatabase1.Items.Add(strFile)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Loads source recipe names into cboRecipe0 and their RecipeCounter values into lstRecipe0 in
    ''' the same loop. Index i of one list therefore matches index i of the other, which the
    ''' cboRecipe0 handler relies on.
    ''' </summary>
    Private Sub LoadRecipeFrom()
        cboRecipe0.Items.Clear()
        lstRecipe0.Items.Clear()
        ' The set is closed and reopened with SQL text only, so it reuses the connection it was
        ' opened on in cboDatabase0_SelectedIndexChanged.
        If rsRecipeFrom.State Then
            rsRecipeFrom.Close()
        End If
        strSql = "SELECT * FROM Recipe ORDER BY Name"
        rsRecipeFrom.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        ' On an empty table MoveFirst raises an error. This method has no handler, so the error
        ' goes to the caller, whose On Error Resume Next carries on with LoadTypeFrom.
        rsRecipeFrom.MoveFirst()
        With rsRecipeFrom
            .MoveFirst()
            Do While Not .EOF
                cboRecipe0.Items.Add(.Fields("Name").Value)
                lstRecipe0.Items.Add(CLng(.Fields("RecipeCounter").Value))
                .MoveNext()
            Loop
        End With
    End Sub
    Private Sub LoadRecipeTo()
        cboRecipe1.Items.Clear()
        lstRecipe1.Items.Clear()
        If rsRecipeTo.State Then
            rsRecipeTo.Close()
        End If
        strSql = "SELECT * FROM Recipe ORDER BY Name"
        rsRecipeTo.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsRecipeTo.MoveFirst()
        With rsRecipeFrom
            .MoveFirst()
            Do While Not .EOF
                cboRecipe1.Items.Add(.Fields("Name").Value)
                lstRecipe1.Items.Add(CLng(.Fields("RecipeCounter").Value))
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Fills cboType0 with the source type names and lstType0 with their TypeCounter values at
    ''' matching indexes.
    ''' </summary>
    Private Sub LoadTypeFrom()
        On Error Resume Next
        rsRecipeTypeFrom = New ADODB.Recordset
        ' Opening the whole table first binds the new recordset to FromCon; the sorted reopen
        ' below names no connection and uses that one.
        rsRecipeTypeFrom.Open("RecipeTypeLanguage", FromCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        cboType0.Items.Clear()
        lstType0.Items.Clear()
        If rsRecipeTypeFrom.State Then
            rsRecipeTypeFrom.Close()
        End If
        strSql = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeName"
        rsRecipeTypeFrom.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsRecipeTypeFrom.MoveFirst()
        With rsRecipeTypeFrom
            Do While Not .EOF
                cboType0.Items.Add(.Fields("TypeName").Value)
                lstType0.Items.Add(CLng(.Fields("TypeCounter").Value))
                .MoveNext()
            Loop
        End With
    End Sub
    Private Sub LoadTypeTo()
        On Error Resume Next
        rsTempType = New ADODB.Recordset
        ' Same binding step as in LoadTypeFrom, here to ToCon. rsTempType stays open afterward as
        ' the set WriteDatabaseType appends to, so the target must be picked before btnStart3.
        rsTempType.Open("RecipeTypeLanguage", ToCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        cboType1.Items.Clear()
        lstType1.Items.Clear()
        If rsTempType.State Then
            rsTempType.Close()
        End If
        strSql = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeName"
        rsTempType.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsTempType.MoveFirst()
        With rsTempType
            Do While Not .EOF
                cboType1.Items.Add(.Fields("TypeName").Value)
                lstType1.Items.Add(CLng(.Fields("TypeCounter").Value))
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Narrows rsRecipeFrom to the recipe whose counter is selected in lstRecipe0 and leaves it on
    ''' that row for btnStart4.
    ''' </summary>
    Private Sub SelectRecipe()
        Try
            With rsRecipeFrom
                If .State Then .Close()
                strSql = "SELECT * FROM Recipe WHERE CLng(RecipeCounter) ="
                ' The counter is placed between double quotes in the SQL, for example WHERE
                ' CLng(RecipeCounter) ="42".
                strSql = strSql + Chr(34) & CLng(lstRecipe0.SelectedItem) & Chr(34)
                .Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                ' MoveLast fetches every matching row so RecordCount is complete, and MoveFirst
                ' returns the cursor for the Write loops. With no match MoveLast raises, the Catch
                ' shows the message, and txtTransfer keeps its old count.
                .MoveLast()
                .MoveFirst()
                Me.txtTransfer.Text = .RecordCount
            End With
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
    Private Sub SelectCountry()
        Try
            With rsRecipeFrom
                If .State Then .Close()
                strSql = "SELECT * FROM Recipe WHERE Trim(RecipeCountry) ="
                ' Any double quote in the chosen name is doubled so it stays inside the quoted
                ' literal; Trim on both sides lets padded stored values match.
                strSql = strSql + Chr(34) & Replace(Trim(cboCountry0.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
                .Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                .MoveLast()
                .MoveFirst()
                Me.txtTransfer.Text = .RecordCount
            End With
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
    Private Sub SelectLanguage()
        Try
            With rsRecipeFrom
                If .State Then .Close()
                strSql = "SELECT * FROM Recipe WHERE Trim(RecipeLanguage) ="
                ' Same quoting and trimming as SelectCountry, applied to the language box.
                strSql = strSql + Chr(34) & Replace(Trim(cboLanguage0.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
                .Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                .MoveLast()
                .MoveFirst()
                Me.txtTransfer.Text = .RecordCount
            End With
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
    Private Sub SelectType()
        Try
            With rsRecipeFrom
                If .State Then .Close()
                strSql = "SELECT * FROM Recipe WHERE CLng(RecipeTypeCounter) ="
                ' Uses the TypeCounter from lstType0, which the cboType0 handler keeps at the same
                ' index as the chosen name.
                strSql = strSql + Chr(34) & CLng(lstType0.SelectedItem) & Chr(34)
                .Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                .MoveLast()
                .MoveFirst()
                Me.txtTransfer.Text = .RecordCount
            End With
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Re-runs the country query, then copies each matching row; ProgressBar1 shows the 1-based
    ''' AbsolutePosition of the row being copied.
    ''' </summary>
    Private Sub WriteCountry()
        On Error Resume Next
        SelectCountry()
        With rsRecipeFrom
            .MoveFirst()
            Do While Not .EOF
                ProgressBar1.Value = .AbsolutePosition
                ' WriteRecipe reads rsRecipeFrom's current row without moving it, so the MoveNext
                ' below is what advances the loop.
                WriteRecipe()
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Appends a type row with only TypeName set. rsTempType must already be open, which LoadTypeTo
    ''' does when a target is picked.
    ''' </summary>
    Private Sub WriteDatabaseType(ByVal sType As String)
        On Error Resume Next
        With rsTempType
            .AddNew()
            .Fields("TypeName").Value = Trim(sType)
            .Update()
        End With
    End Sub
    Private Sub WriteLanguage()
        On Error Resume Next
        ' Same pattern as WriteCountry, driven by the language filter.
        SelectLanguage()
        With rsRecipeFrom
            .MoveFirst()
            Do While Not .EOF
                ProgressBar1.Value = .AbsolutePosition
                WriteRecipe()
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Appends one copy of rsRecipeFrom's current row to rsRecipeTo. If the source picture file has
    ''' a row for that recipe, it also adds a picture row linked to the new copy.
    ''' </summary>
    Private Sub WriteRecipe()
        On Error Resume Next
        With rsRecipeTo
            .AddNew()
            ' Appending an empty string turns a Null text column into an empty string. The Serves
            ' and time columns are copied as they are, so Null stays Null there.
            .Fields("RecipeLanguage").Value = rsRecipeFrom.Fields("RecipeLanguage").Value & ""
            .Fields("RecipeCountry").Value = rsRecipeFrom.Fields("RecipeCountry").Value & ""
            .Fields("RecipeType").Value = rsRecipeFrom.Fields("RecipeType").Value & ""
            ' If the source value is Null, CLng fails and On Error Resume Next skips just this
            ' assignment; the same holds for CBool on FavoriteDish.
            .Fields("RecipeTypeCounter").Value = CLng(rsRecipeFrom.Fields("RecipeTypeCounter").Value)
            .Fields("Name").Value = rsRecipeFrom.Fields("Name").Value & ""
            .Fields("Author").Value = rsRecipeFrom.Fields("Author").Value & ""
            .Fields("Ingredients").Value = rsRecipeFrom.Fields("Ingredients").Value & ""
            .Fields("Instructions").Value = rsRecipeFrom.Fields("Instructions").Value & ""
            .Fields("Serves").Value = rsRecipeFrom.Fields("Serves").Value
            .Fields("Notes").Value = rsRecipeFrom.Fields("Notes").Value & ""
            .Fields("FavoriteDish").Value = CBool(rsRecipeFrom.Fields("FavoriteDish").Value)
            .Fields("PictureAuthor").Value = rsRecipeFrom.Fields("PictureAuthor").Value & ""
            .Fields("PreTime").Value = rsRecipeFrom.Fields("PreTime").Value
            .Fields("CookTime").Value = rsRecipeFrom.Fields("CookTime").Value
            .Fields("SubTime").Value = rsRecipeFrom.Fields("SubTime").Value
            .Fields("DifGrad").Value = rsRecipeFrom.Fields("DifGrad").Value & ""
            .Update()
            ' Leaves rsRecipeTo on the appended row, so the picture step reads the new copy's
            ' RecipeCounter, which this method never sets itself.
            .MoveLast()
        End With
        'Transfer picture
        If (SearchForPicture()) Then
            ' Only the first picture row that SearchForPicture found is used.
            abBytes = rsRecipePicturesFrom.Fields("Picture").Value
            memStream = New IO.MemoryStream(abBytes)
            curPicture = New Bitmap(Bitmap.FromStream(memStream))
            ImageFrom.Image = curPicture
            ' The blob is decoded into a Bitmap, shown in ImageFrom and saved to TempPicture.bmp
            ' in m_Path. The stream below reloads that file, so the target stores the bytes
            ' written by Bitmap.Save, not the original blob.
            curPicture.Save(IO.Path.Combine(m_Path, "TempPicture.bmp"))
            m_myStm = New ADODB.Stream
            m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
            m_myStm.Open()
            m_myStm.LoadFromFile(m_Path & "\TempPicture.bmp")
            ' State 0 means closed; the set is reopened with the source and connection it was last
            ' opened with.
            If rsRecipePicturesTo.State = 0 Then rsRecipePicturesTo.Open(, , , , -1)
            rsRecipePicturesTo.AddNew()
            ' Links the picture to the target copy's counter rather than the source's, so the new
            ' picture row points at the new recipe.
            rsRecipePicturesTo.Fields("RecipeCounter").Value = CLng(rsRecipeTo.Fields("RecipeCounter").Value)
            rsRecipePicturesTo.Fields("Picture").Value = m_myStm.Read()
            rsRecipePicturesTo.Update()
            m_myStm = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Opens rsRecipePicturesFrom on the rows of the source picture file whose RecipeCounter equals
    ''' the current source recipe's. Returns True only if MoveFirst lands on a row; an empty result
    ''' makes MoveFirst raise, and the Catch returns False.
    ''' </summary>
    Private Function SearchForPicture() As Boolean
        Try
            If rsRecipePicturesFrom.State Then
                rsRecipePicturesFrom.Close()
            End If
            strSql = "SELECT * FROM RecipePictures WHERE CLng(RecipeCounter)="
            strSql = strSql + Chr(34) & CType(rsRecipeFrom.Fields("RecipeCounter").Value, Long) & Chr(34)
            rsRecipePicturesFrom.Open(strSql, FromConPic, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipePicturesFrom.MoveFirst()
            SearchForPicture = True
        Catch
            SearchForPicture = False
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Same copy and picture step as WriteRecipe, except for the type fields. Name is copied
    ''' without appending an empty string, so a Null name passes through as Null.
    ''' </summary>
    Private Sub WriteRecipeType(ByVal sType As String)
        On Error Resume Next
        With rsRecipeTo
            .AddNew()
            .Fields("RecipeLanguage").Value = rsRecipeFrom.Fields("RecipeLanguage").Value & ""
            .Fields("RecipeCountry").Value = rsRecipeFrom.Fields("RecipeCountry").Value & ""
            ' Unlike WriteRecipe, the type is the one chosen in cboType1: its name, and the
            ' TypeCounter of the row WriteType wrote for it in the target file.
            .Fields("RecipeType").Value = sType
            .Fields("RecipeTypeCounter").Value = CLng(rsTempType.Fields("TypeCounter").Value)
            .Fields("Name").Value = rsRecipeFrom.Fields("Name").Value
            .Fields("Author").Value = rsRecipeFrom.Fields("Author").Value & ""
            .Fields("Ingredients").Value = rsRecipeFrom.Fields("Ingredients").Value & ""
            .Fields("Instructions").Value = rsRecipeFrom.Fields("Instructions").Value & ""
            .Fields("PictureAuthor").Value = rsRecipeFrom.Fields("PictureAuthor").Value & ""
            .Fields("Serves").Value = rsRecipeFrom.Fields("Serves").Value
            .Fields("Notes").Value = rsRecipeFrom.Fields("Notes").Value & ""
            .Fields("FavoriteDish").Value = CBool(rsRecipeFrom.Fields("FavoriteDish").Value)
            .Fields("PreTime").Value = rsRecipeFrom.Fields("PreTime").Value
            .Fields("CookTime").Value = rsRecipeFrom.Fields("CookTime").Value
            .Fields("SubTime").Value = rsRecipeFrom.Fields("SubTime").Value
            .Fields("DifGrad").Value = rsRecipeFrom.Fields("DifGrad").Value & ""
            .Update()
            .MoveLast()
        End With
        'Transfer picture
        If (SearchForPicture()) Then
            abBytes = rsRecipePicturesFrom.Fields("Picture").Value
            memStream = New IO.MemoryStream(abBytes)
            curPicture = New Bitmap(Bitmap.FromStream(memStream))
            ImageFrom.Image = curPicture
            curPicture.Save(IO.Path.Combine(m_Path, "TempPicture.bmp"))
            m_myStm = New ADODB.Stream
            m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
            m_myStm.Open()
            m_myStm.LoadFromFile(m_Path & "\TempPicture.bmp")
            If rsRecipePicturesTo.State = 0 Then rsRecipePicturesTo.Open(, , , , -1)
            rsRecipePicturesTo.AddNew()
            rsRecipePicturesTo.Fields("RecipeCounter").Value = CLng(rsRecipeTo.Fields("RecipeCounter").Value)
            rsRecipePicturesTo.Fields("Picture").Value = m_myStm.Read()
            rsRecipePicturesTo.Update()
            m_myStm = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Needs a source type in cboType0 and a target type name in cboType1. If either is empty it
    ''' beeps and focuses the first empty box without copying.
    ''' </summary>
    Private Sub WriteType()
        On Error Resume Next
        If (Not Len(Me.cboType0.Text) = 0) And (Not Len(Me.cboType1.Text) = 0) Then
            ' The target type row is written once, before the copies, so that they take its
            ' TypeCounter. No check is made for an existing row with the same TypeName.
            WriteDatabaseType(Me.cboType1.Text)
            ' Re-queries so the loop starts from a fresh set holding only the chosen source type's
            ' recipes.
            SelectType()
            With rsRecipeFrom
                .MoveFirst()
                Do While Not .EOF
                    ProgressBar1.Value = .AbsolutePosition
                    ' cboType1 starts with cboType0's text, but it is read here as it stands, and
                    ' that text becomes both the new type row's name and each copy's RecipeType.
                    WriteRecipeType(Me.cboType1.Text)
                    .MoveNext()
                Loop
            End With
        Else
            Beep()
            If Len(Me.cboType0.Text) = 0 Then
                Me.cboType0.Focus()
            Else
                Me.cboType1.Focus()
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Every Start button needs both database boxes filled and focuses the first empty one. This
    ''' one copies the recipes of the chosen language, and lblDone appears only after the copy
    ''' returns.
    ''' </summary>
    Private Sub btnStart1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart1.Click
        lblDone.Visible = False
        If Len(cboDatabase0.Text) = 0 Then
            cboDatabase0.Focus()
        ElseIf Len(cboDatabase1.Text) = 0 Then
            cboDatabase1.Focus()
        Else
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            WriteLanguage()
            ProgressBar1.Visible = False
            lblDone.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the recipes of the chosen country.
    ''' </summary>
    Private Sub btnStart2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart2.Click
        lblDone.Visible = False
        If Len(cboDatabase0.Text) = 0 Then
            cboDatabase0.Focus()
        ElseIf Len(cboDatabase1.Text) = 0 Then
            cboDatabase1.Focus()
        Else
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            WriteCountry()
            ProgressBar1.Visible = False
            lblDone.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the recipes of the chosen source type under the target type named in cboType1.
    ''' </summary>
    Private Sub btnStart3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart3.Click
        lblDone.Visible = False
        If Len(cboDatabase0.Text) = 0 Then
            cboDatabase0.Focus()
        ElseIf Len(cboDatabase1.Text) = 0 Then
            cboDatabase1.Focus()
        Else
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            WriteType()
            ProgressBar1.Visible = False
            lblDone.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Copies one recipe: WriteRecipe runs once on rsRecipeFrom's current row, which SelectRecipe
    ''' left on the chosen recipe. ProgressBar1 stays at 0 here.
    ''' </summary>
    Private Sub btnStart4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart4.Click
        lblDone.Visible = False
        If Len(cboDatabase0.Text) = 0 Then
            cboDatabase0.Focus()
        ElseIf Len(cboDatabase1.Text) = 0 Then
            cboDatabase1.Focus()
        Else
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            WriteRecipe()
            ProgressBar1.Visible = False
            lblDone.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Each of the four source filter boxes enables only its own Start button, so one transfer mode
    ''' is armed at a time; this one arms btnStart2.
    ''' </summary>
    Private Sub cboCountry0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCountry0.SelectedIndexChanged
        lblDone.Visible = False
        If Len(cboCountry0.Text) = 0 Then
            Exit Sub
        End If
        btnStart1.Enabled = False
        btnStart2.Enabled = True
        btnStart3.Enabled = False
        btnStart4.Enabled = False
        ' The target box only mirrors the choice; the copy takes RecipeCountry from each source
        ' row.
        cboCountry1.Text = cboCountry0.Text
        SelectCountry()
    End Sub

    Private Sub cboDatabase0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDatabase0.SelectedIndexChanged
        lblDone.Visible = False
        On Error Resume Next
        txtNameFrom.Text = cboDatabase0.Text
        ' Strips ".accdb" and derives the picture file from the text after the first underscore.
        ' Recipe_English.accdb gives Recipe_English; the underscore is at 7, so 14 - 7 = 7
        ' characters, English, remain, and the result is RecipePictures_English.accdb.
        strNameFrom = Strings.Left(txtNameFrom.Text, Len(txtNameFrom.Text) - 6)
        Dim iPosition As Integer = InStr(strNameFrom, "_")
        Dim strConstr As String
        Dim strPicture As String = Strings.Right(strNameFrom, Len(strNameFrom) - iPosition)
        strPicture = "RecipePictures_" & strPicture & ".accdb"

        FromCon = New ADODB.Connection
        ' Both source connections use the ACE OLE DB provider, the folder m_Path and the same
        ' password from rsMyRec.
        strConstr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & m_Path & "/" & cboDatabase0.Text & ";" & "Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"
        FromCon.ConnectionString = strConstr
        FromCon.Open("", "", "", -1)
        rsRecipeFrom = New ADODB.Recordset
        ' rsRecipeFrom is replaced and bound to FromCon here, so LoadRecipeFrom's SQL-only reopen
        ' runs against the new file.
        rsRecipeFrom.Open("Recipe", FromCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        FromConPic = New ADODB.Connection
        strConstr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & m_Path & "/" & strPicture & ";" & "Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"
        FromConPic.ConnectionString = strConstr
        FromConPic.Open("", "", "", -1)
        ' Only created here; SearchForPicture opens it once per recipe with FromConPic.
        rsRecipePicturesFrom = New ADODB.Recordset
        Call LoadRecipeFrom()
        Call LoadTypeFrom()
    End Sub

    Private Sub cboDatabase1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDatabase1.SelectedIndexChanged
        lblDone.Visible = False
        On Error Resume Next
        txtNameTo.Text = cboDatabase1.Text
        strNameTo = Strings.Left(txtNameTo.Text, Len(txtNameTo.Text) - 6)
        Dim iPosition As Integer = InStr(strNameTo, "_")
        Dim strConstr As String
        Dim strPicture As String = Strings.Right(strNameTo, Len(strNameTo) - iPosition)
        strPicture = "RecipePictures_" & strPicture & ".accdb"

        ToCon = New ADODB.Connection
        strConstr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & m_Path & "/" & Me.cboDatabase1.Text & ";" & "Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"
        ToCon.ConnectionString = strConstr
        ToCon.Open("", "", "", -1)
        rsRecipeTo = New ADODB.Recordset
        rsRecipeTo.Open("Recipe", ToCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

        ToConPic = New ADODB.Connection
        strConstr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & m_Path & "/" & strPicture & ";" & "Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"
        ToConPic.ConnectionString = strConstr
        ToConPic.Open("", "", "", -1)
        rsRecipePicturesTo = New ADODB.Recordset
        ' The whole target picture table is opened so the Write methods can append to it directly.
        rsRecipePicturesTo.Open("RecipePictures", ToConPic, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        ' For the target only the type lists are loaded; its recipes are not listed.
        Call LoadTypeTo()
    End Sub

    Private Sub cboLanguage0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguage0.SelectedIndexChanged
        lblDone.Visible = False
        If Len(cboLanguage0.Text) = 0 Then
            Exit Sub
        End If
        ' Arms btnStart1 only and runs the language query at once, so the count appears before the
        ' copy starts.
        btnStart1.Enabled = True
        btnStart2.Enabled = False
        btnStart3.Enabled = False
        btnStart4.Enabled = False
        cboLanguage1.Text = cboLanguage0.Text
        SelectLanguage()
    End Sub

    Private Sub cboRecipe0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRecipe0.SelectedIndexChanged
        lblDone.Visible = False
        If Len(cboRecipe0.Text) = 0 Then
            Exit Sub
        End If
        ' Moves lstRecipe0 to the same index, so SelectRecipe reads the counter of the chosen
        ' name.
        Me.lstRecipe0.SelectedIndex = cboRecipe0.SelectedIndex
        btnStart1.Enabled = False
        btnStart2.Enabled = False
        btnStart3.Enabled = False
        btnStart4.Enabled = True
        cboRecipe1.Text = cboRecipe0.Text
        SelectRecipe()
    End Sub

    Private Sub cboType0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType0.SelectedIndexChanged
        lblDone.Visible = False
        If Len(cboType0.Text) = 0 Then
            Exit Sub
        End If
        ' Keeps lstType0 on the chosen type's index, so SelectType and WriteType use its
        ' TypeCounter.
        Me.lstType0.SelectedIndex = cboType0.SelectedIndex
        btnStart1.Enabled = False
        btnStart2.Enabled = False
        btnStart3.Enabled = True
        btnStart4.Enabled = False
        cboType1.Text = cboType0.Text
        SelectType()
    End Sub

    ''' <summary>
    ''' Has no Handles clause; frmTransferRecipe_Load calls it after ShowText to fill the database,
    ''' country and language lists.
    ''' </summary>
    Private Sub Me_Activate()
        On Error Resume Next
        Call LoadDatabase()
        Call LoadCountry()
    End Sub

    ''' <summary>
    ''' Closes the form-level recordsets; On Error Resume Next lets it pass over ones that were
    ''' never opened or are already closed.
    ''' </summary>
    Private Sub frmTransferRecipe_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        rsRecipeFrom.Close()
        rsRecipePicturesFrom.Close()
        rsRecipeTo.Close()
        rsRecipePicturesTo.Close()
        rsDatabaseRecipe.Close()
        rsRecipeTypeFrom.Close()
        rsCountry.Close()
        rsMyRec.Close()
        rsTempType.Close()
        rsTempKeywords.Close()
        rsLanguage.Close()
    End Sub

    ''' <summary>
    ''' Opens the starting recordsets. Recipe is opened twice on m_ConRecipe until the database
    ''' handlers replace those sets, and the settings, country and text tables are opened on
    ''' m_ConMain and m_ConLanguage. Any failure shows the message and closes the form.
    ''' </summary>
    Private Sub frmTransferRecipe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsRecipeFrom = New ADODB.Recordset
            rsRecipeFrom.Open("Recipe", m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipeTo = New ADODB.Recordset
            rsRecipeTo.Open("Recipe", m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsDatabaseRecipe = New ADODB.Recordset
            rsDatabaseRecipe.Open("DatabaseRecipe", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsLanguage = New ADODB.Recordset
            ' The text table is named after the form, with one row per language and one column per
            ' control that ShowText fills.
            rsLanguage.Open("frmTransferRecipe", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            Call ShowText()
            Call Me_Activate()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

End Class
