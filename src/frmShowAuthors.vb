' Lists the recipes written by the author typed into Text1. Load opens the Recipe table and this
' form's language texts. btnSearch reopens rsRecipe through SelectAuthor with a parameterized
' query and fills two parallel lists, with names in List1 and RecipeCounter values in List1_1.
' Selecting a name moves both lists to the same index, and FormClosing closes both recordsets.
Option Strict Off
Option Explicit On


Public Class frmShowAuthors

    Dim strSql As String
    Dim rsRecipe As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset

    ''' <summary>
    ''' Copies every stored caption of the first row for m_FileExt onto the controls and writes
    ''' nothing into the row; if no row matches, MakeNewRecordset runs.
    ''' </summary>
    Private Sub ReadText()

        On Error Resume Next

        Dim rsT As ADODB.Recordset

        rsT = rsLanguage
        With rsT
            .MoveFirst()

            Do While Not .EOF

                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Frame1.Text = .Fields("Frame1").Value
                    Frame2.Text = .Fields("Frame2").Value
                    btnShow.Text = .Fields("btnShow").Value

                    .Update()

                    Exit Sub

                End If

                .MoveNext()

            Loop
        End With

        '**********************************************************************************
        ' Translation to English if the language not found and add the language to the Language.mdb
        '**********************************************************************************
        MakeNewRecordset(rsLanguage, "English", m_FileExt)

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        On Error Resume Next

        ' Both lists are cleared together so that index i in List1 pairs with index i in List1_1.
        List1.Items.Clear()
        List1_1.Items.Clear()

        ' To search the Author in the Recipe.mdb and put the names in a listbox.
        If SelectAuthor() Then
            With rsRecipe
                .MoveFirst()
                Do While Not .EOF
                    ' If the user have written the Author name the display all recipes from this Author.
                    If Trim(.Fields("Author").Value) = Trim(Text1.Text) Then

                        ' Adding to both lists in the same step keeps a name and its RecipeCounter
                        ' at the same index.
                        List1.Items.Add(.Fields("Name").Value)
                        List1_1.Items.Add(CLng(.Fields("RecipeCounter").Value))

                    End If
                    .MoveNext()
                Loop
            End With
        End If

    End Sub

    Private Function SelectAuthor() As Boolean

        Try
            ' State is nonzero while the recordset is open, so it is closed before it is reopened
            ' with the new query.
            If rsRecipe.State Then rsRecipe.Close()

            strSql = "SELECT * FROM Recipe WHERE Trim(Author) = ?"
            strSql = strSql & " ORDER BY Name"

            Dim cmdAuthor As New ADODB.Command
            cmdAuthor.ActiveConnection = rsRecipe.ActiveConnection
            cmdAuthor.CommandText = strSql
            ' The trimmed text is bound to the ? placeholder, up to 255 characters; "  Smith "
            ' matches rows whose trimmed Author is "Smith", ordered by Name.
            cmdAuthor.Parameters.Append(cmdAuthor.CreateParameter("Author", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Trim(Text1.Text)))

            rsRecipe.Open(cmdAuthor, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' MoveFirst on an empty result raises an error, which the Catch turns into False, so
            ' the lists stay empty.
            rsRecipe.MoveFirst()

            SelectAuthor = True

        Catch
            Err.Clear()

            SelectAuthor = False
        End Try

    End Function

    Private Sub frmShowAuthors_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Errors are ignored so the form still closes when Load failed before a recordset was
        ' opened.
        On Error Resume Next

        ' Close the Recordset
        rsRecipe.Close()

        rsLanguage.Close()

    End Sub

    Private Sub frmShowAuthors_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Open the Recipe.mdb
            rsRecipe = New ADODB.Recordset
            rsRecipe.Open("Recipe", m_ConRecipe, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmShowAuthors", m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            ReadText()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try

    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click

        Me.Close()

    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged

        ' Selects the RecipeCounter that belongs to the clicked name.
        List1_1.SelectedIndex = List1.SelectedIndex

    End Sub
End Class
