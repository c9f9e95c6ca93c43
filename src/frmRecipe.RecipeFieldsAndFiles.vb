' Moves recipe data between the form's controls and the rsRecipe recordset, fills the country and
' language lists, and gathers file listings from folders. ClearRecipeFields blanks the controls,
' ShowRecipeFields copies the current record into them, and UpdateRecipeFields writes them back,
' so rsRecipe must already be on the intended record before either of the last two runs.
' FormatPath normalizes a folder path. GetFiles uses it to collect matching file paths.
' DirFileInformation turns those paths into FileInformation entries and can descend into
' subfolders.
Imports System.IO

Partial Public Class frmRecipe
    Inherits System.Windows.Forms.Form

    '--------------------------------------------------------------
    ' Recipe Specific Functions
    '--------------------------------------------------------------

    Private Sub ClearRecipeFields()

        txtName.Text = ""
        txtAuthor.Text = ""
        txtIngredients.Text = ""
        ' Numeric boxes are reset to 0 rather than left empty, which the CLng calls in
        ' UpdateRecipeFields can convert.
        txtServes.Text = 0
        txtCounter.Text = ""
        txtPreparation.Text = ""
        txtNotes.Text = ""
        Check1.Checked = False
        cboRecipeCountry_1.Text = ""
        cboRecipeType_1.Text = ""
        txtPhotographer.Text = ""
        Picture1.Image = Nothing
        txtTypeID.Text = ""
        txtDiff.Text = ""
        txtPrep.Text = 0
        txtCook.Text = 0
        txtSub.Text = 0

    End Sub

    Private Sub UpdateRecipeFields()

        ' A failing assignment, such as CLng on non-numeric text, is skipped, and the remaining
        ' fields and Update still run.
        On Error Resume Next

        ' Without a name nothing is written, and the record is not updated.
        If Len(txtName.Text) = 0 Then Exit Sub

        With rsRecipe

            .Fields("RecipeLanguage").Value = cboLanguage.Text
            .Fields("RecipeCountry").Value = cboRecipeCountry_1.Text
            .Fields("RecipeType").Value = cboRecipeType_1.Text
            .Fields("RecipeTypeCounter").Value = CLng(txtTypeID.Text)
            .Fields("Name").Value = Trim$(txtName.Text)
            .Fields("Author").Value = Trim$(txtAuthor.Text)
            .Fields("Ingredients").Value = Trim$(txtIngredients.Text)
            .Fields("Serves").Value = CLng(txtServes.Text)
            .Fields("Instructions").Value = Trim$(txtPreparation.Text)
            .Fields("Notes").Value = Trim$(txtNotes.Text)
            ' The CheckState enum is stored as its integer: 0 for unchecked, 1 for checked.
            .Fields("FavoriteDish").Value = Check1.CheckState
            .Fields("PictureAuthor").Value = Format$(txtPhotographer.Text)

            .Fields("DifGrad").Value = txtDiff.Text

            .Fields("PreTime").Value = txtPrep.Text
            .Fields("CookTime").Value = txtCook.Text
            .Fields("SubTime").Value = txtSub.Text

            ' Update commits all the assignments above to the current record in one step.
            .Update()

        End With
    End Sub

    Private Sub ShowRecipeFields()

        ' A value that cannot be assigned leaves its control showing whatever it held before.
        On Error Resume Next

        With rsRecipe
            txtName.Text = .Fields("Name").Value
            txtAuthor.Text = Format$(.Fields("Author").Value, "") & ""
            ' Concatenating with an empty string turns a null field into empty text instead of
            ' raising an error.
            txtIngredients.Text = .Fields("Ingredients").Value & ""
            txtServes.Text = .Fields("Serves").Value & ""
            txtCounter.Text = .Fields("RecipeCounter").Value
            txtPreparation.Text = Format$(.Fields("Instructions").Value, "") & ""
            txtNotes.Text = Format$(.Fields("Notes").Value, "") & ""
            ' Any nonzero stored value checks the box.
            If .Fields("FavoriteDish").Value Then
                Check1.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            cboRecipeCountry_1.Text = .Fields("RecipeCountry").Value & ""
            cboRecipeType_1.Text = .Fields("RecipeType").Value & ""
            txtTypeID.Text = CLng(.Fields("RecipeTypeCounter").Value)
            txtDiff.Text = .Fields("DifGrad").Value & ""

            txtPhotographer.Text = Format$(.Fields("PictureAuthor").Value, "") & ""

            txtPrep.Text = Format$(.Fields("PreTime").Value, "")
            txtCook.Text = Format$(.Fields("CookTime").Value, "")
            txtSub.Text = Format$(.Fields("SubTime").Value, "")
        End With
    End Sub

    Private Function FormatPath(ByVal FolderPath As String) As String

        On Error Resume Next

        ' Paths of two characters or fewer, such as "C:", are returned unchanged.
        If Len(FolderPath) > 2 Then

            ' Trailing backslashes are stripped one at a time, so "C:\Recipes\\" becomes
            ' "C:\Recipes" and "C:\" becomes "C:".
            Do Until Strings.Right(FolderPath, 1) <> "\"

                FolderPath = Strings.Left(FolderPath, Len(FolderPath) - 1)

            Loop

            ' Slashes are converted after trimming, so "C:/a/" ends as "C:\a\" with its trailing
            ' separator kept.
            FolderPath = Replace(FolderPath, "/", "\", , , vbBinaryCompare)

        End If

        If Len(FolderPath) > 2 Then

            ' The first two characters are kept so a leading "\\" survives, while each
            ' non-overlapping doubled backslash after them becomes one.
            FormatPath = Strings.Left(FolderPath, 2) & Replace(Mid$(FolderPath, 3), "\\", "\", , , vbBinaryCompare)

        Else

            FormatPath = FolderPath

        End If

    End Function

    Private Sub GetFiles(ByVal Files As Collection, ByVal Path As String, Optional ByVal Mask As String = "*.accdb")
        'Get Files Collection Of A Directory, Use Possible ; Delimited Mask - Possibly Multiple Masks

        Dim Masks() As String
        If InStr(Mask, ";", vbBinaryCompare) Then

            ' A mask such as "*.accdb;*.mdb" yields two masks, each searched in turn, so a file
            ' matching both is added twice.
            Masks = Split(Mask, ";", , vbBinaryCompare)

        Else

            ReDim Masks(0)
            Masks(0) = Mask

        End If

        Path = FormatPath(Path) & "\"

        On Error Resume Next

        Dim FileName As String
        Dim i As Long

        For i = 0 To UBound(Masks)

            ' Dir with a pattern returns the first match, and Dir() with no argument returns the
            ' next one, ending with an empty string.
            FileName = Dir(Path & "\" & Masks(i), FileAttribute.Normal)

            Do While Len(FileName)

                ' Entries carrying the Directory attribute are skipped, so only files are added.
                If Not (GetAttr(FormatPath(Path & FileName)) And FileAttribute.Directory) = FileAttribute.Directory Then Files.Add(Path & FileName)
                FileName = Dir()

            Loop

        Next i

    End Sub

    Private Sub DirFileInformation(ByRef File() As FileInformation, ByVal Path As String, _
                                            Optional ByVal UseRecursion As Boolean = False, _
                                            Optional ByVal Mask As String = "*.*")

        On Error Resume Next

        Dim Files As New Collection
        Dim Dirs As New Collection
        Dim l As Long, i As Long
        Dim FileName As String

        Path = FormatPath(Path) & "\"

        GetFiles(Files, Path, Mask)

        If Files.Count > 0 Then

            For l = 1 To Files.Count

                ' Each file is appended at UBound(File) + 1, so the array must already be
                ' dimensioned and slot 0 is not filled here.
                If UBound(File) = 0 Then
                    i = UBound(File) + 1
                Else
                    i = UBound(File) + 1
                End If

                ReDim Preserve File(i)

                With File(i)

                    ' Folder is the searched path without its trailing backslash, and Title is the
                    ' text after the last backslash.
                    .Folder = Strings.Left(Path, Len(Path) - 1)
                    .Path = Files(l)
                    .Title = Mid$(Files(l), InStrRev(Files(l), "\", , vbBinaryCompare) + 1)
                    .Size_Renamed = FileLen(Files(l))

                End With

            Next l

        End If

        If UseRecursion Then

            ' DoEvents lets the form process messages before each folder scan.
            Call My.Application.DoEvents()

            ' Dir with the Directory attribute also returns plain files, which is why GetAttr
            ' filters the names.
            FileName = Dir(Path, FileAttribute.Directory)

            Do While Len(FileName)

                If (GetAttr(Path & FileName) And FileAttribute.Directory) = FileAttribute.Directory Then Dirs.Add(Path & FileName)
                FileName = Dir()

            Loop

            ' All subfolder names are collected before recursing, because each recursive call
            ' restarts the single Dir enumeration.
            If Dirs.Count > 0 Then

                Do While Dirs.Count > 0

                    Call DirFileInformation(File, CStr(Dirs(1)), UseRecursion, Mask)
                    ' The first subfolder is removed only after its whole subtree is processed,
                    ' giving a depth-first walk.
                    Call Dirs.Remove(1)

                Loop

            End If

        End If

    End Sub

    Public Sub LoadCountry()

        On Error Resume Next

        cboRecipeCountry_0.Items.Clear()
        cboRecipeCountry_1.Items.Clear()

        ' A State of 1 means the recordset is open, so it is closed before being reopened with the
        ' new query.
        If rsCountry.State = 1 Then rsCountry.Close()

        strSql = "SELECT * FROM Country ORDER BY Country"

        ' Cursor type 3 is a static cursor, and lock type 2 is pessimistic locking.
        rsCountry.Open(strSql, , 3, 2)

        With rsCountry
            .MoveFirst()

            Do While Not .EOF

                cboRecipeCountry_0.Items.Add((.Fields("Country").Value))
                cboRecipeCountry_1.Items.Add((.Fields("Country").Value))

                .MoveNext()

            Loop
        End With
    End Sub

    Private Sub LoadAllLanguage()

        Dim sFileArray() As String
        Dim iCnt As Integer = -1
        Dim iPathLen As Integer
        Dim strLgName As String
        Dim strExtn As String


        sFileArray = Directory.GetFiles(My.Application.Info.DirectoryPath)
        For iCnt = 0 To UBound(sFileArray)
            'Determine whether file is of interest to us.
            iPathLen = InStr(sFileArray(iCnt), "Recipe_")
            If iPathLen <> 0 Then
                ' InStr is 1-based, so adding 7 skips "Recipe_". For example,
                ' "C:\App\Recipe_English.accdb" gives 8 + 7 = 15.
                iPathLen = iPathLen + 7
                Dim iIndex As Integer
                ' The length excludes ".accdb". In the same example, 27 - 15 - 5 = 7, and Mid
                ' extracts "English".
                iIndex = Len(sFileArray(iCnt)) - iPathLen - 5
                strLgName = Mid(sFileArray(iCnt), iPathLen, iIndex)
                strExtn = Strings.Right(sFileArray(iCnt), 5)

                If strExtn = "accdb" Then
                    cboLanguage.Items.Add(strLgName)
                End If
            End If
        Next iCnt
        cboLanguage.Text = m_FileExt
        ' Selecting index 0 picks the first listed language and replaces the text set just above.
        cboLanguage.SelectedIndex = 0
    End Sub

End Class
