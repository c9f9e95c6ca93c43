' Lets the user pick a mail from the default Outlook inbox, read its body and enter a recipe that
' is added to the Recipe table. Load opens the ADO recordsets and sets boolFirst, and the first
' Activated then fills the country and type combo boxes, sets captions from the language table and
' lists the inbox. Selecting a row in List1 shows that mail's body by way of the parallel index
' list List1_0. Insert first looks for a recipe with the same trimmed name and country: a match is
' handed to frmRecipeControl together with the new values, and otherwise a new row is written.
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Runtime.InteropServices
Public Class frmInsertMail

    Private boolOutlook As Boolean
    Private boolFirst As Boolean

    Private iCount As Integer
    ''' <summary>
    ''' Shared scratch buffer that each query method rebuilds from scratch before opening a
    ''' recordset.
    ''' </summary>
    Private strSql As String

    ''' <summary>
    ''' Field initializers run when the form object is constructed, so Outlook is started or
    ''' attached to and the inbox items are fetched before Load; CheckMail and the List1 selection
    ''' handler both read oItems.
    ''' </summary>
    Dim oApp As Outlook.Application = New Outlook.Application
    Dim oNS As Outlook.NameSpace = oApp.GetNamespace("MAPI")
    Dim oInbox As Outlook.MAPIFolder = oNS.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox)
    Dim oItems As Outlook.Items = oInbox.Items
    Dim oMsg As Outlook.MailItem
    '
    Dim rsRecipe As ADODB.Recordset         'recipes
    Dim rsRecipeTypeLanguage As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset
    Dim rsMyRec As ADODB.Recordset
    Dim rsCountry As ADODB.Recordset

    '------------------------------------------------------------------
    Private Function ControlRecipeName() As Boolean
        'if recipe already has record in database
        Try
            ' Reports whether Recipe has a row with the same trimmed name and country, leaving
            ' rsRecipe positioned on it for btnInsert_Click to read. An empty result makes
            ' MoveFirst raise an error, and the Catch turns that, like any other error, into
            ' False.
            If rsRecipe.State <> 0 Then
                rsRecipe.Close()
            End If

            strSql = "SELECT * FROM Recipe WHERE Trim(Name) ="
            ' Embedded double quotes are doubled so the value stays one string literal; for
            ' example O"Brien becomes "O""Brien".
            strSql = strSql & """" & Replace(Trim(txtName.Text), """", """""") & """"
            strSql = strSql & " AND Trim(RecipeCountry) ="
            strSql = strSql & """" & Replace(Trim(cboCountry.Text), """", """""") & """"
            ' In ADO, 3 and 2 are the static cursor and the pessimistic lock, as in every Open
            ' call on this form.
            rsRecipe.Open(strSql, , 3, 2)
            rsRecipe.MoveFirst()
            ControlRecipeName = True
        Catch
            ControlRecipeName = False
            Err.Clear()
        End Try

    End Function

    '------------------------------------------------------------------
    Private Sub LoadType()
        ' Fills cboType and lstType in the same row order, so index n in one matches index n in
        ' the other. Neither list is cleared here, so this must run only once, which the boolFirst
        ' guard in Activated ensures.
        On Error Resume Next
        Dim rsTemp As ADODB.Recordset
        rsTemp = rsRecipeTypeLanguage
        rsTemp.MoveFirst()

        Do While Not rsTemp.EOF
            cboType.Items.Add(rsTemp.Fields("TypeName").Value)
            lstType.Items.Add(CLng(rsTemp.Fields("TypeCounter").Value))
            rsTemp.MoveNext()
        Loop

        rsTemp = Nothing
    
    End Sub

    '------------------------------------------------------------------
    Private Sub CheckMail()
        Dim i As Integer
        Dim iMax As Integer

        iMax = oItems.Count

        ' Outlook Items are 1-based. All four lists get one entry per mail item in the same order, so a
        ' row index means the same mail in each.
        For i = 1 To iMax
            ' Non-mail items such as meeting requests get no row, so row numbers and Outlook
            ' indices can differ; this is why the Outlook index i itself is stored in List1_0.
            If Not TypeOf oItems(i) Is Outlook.MailItem Then Continue For
            oMsg = oItems(i)
            List1.Items.Add(oMsg.ReceivedTime)
            List1_0.Items.Add(i)
            List1_1.Items.Add(oMsg.SenderName)
            ' A blank subject gets a placeholder so that List1_2 still holds one entry per row.
            If oMsg.Subject <> "" Then
                List1_2.Items.Add(oMsg.Subject)
            Else
                List1_2.Items.Add("???")
            End If
        Next

    End Sub

    Private Sub LoadRecipeType()
        ' Reloads the types sorted by name; it clears cboType but not lstType, so the two stay
        ' aligned only if lstType is empty beforehand.
        cboType.Items.Clear()

        If rsRecipeTypeLanguage.State <> 0 Then
            rsRecipeTypeLanguage.Close()
        End If
        strSql = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeName"
        rsRecipeTypeLanguage.Open(strSql, , 3, 2)
        rsRecipeTypeLanguage.MoveFirst()

        With rsRecipeTypeLanguage
            Do While Not .EOF
                cboType.Items.Add(.Fields("TypeName").Value)
                lstType.Items.Add(CLng(.Fields("TypeCounter").Value))
                .MoveNext()
            Loop
        End With
    End Sub

    '------------------------------------------------------------------
    Sub LoadCountry()
        ' Errors are ignored, so on an empty table MoveFirst fails, EOF is already True and the
        ' list is simply left empty.
        On Error Resume Next

        cboCountry.Items.Clear()

        If rsCountry.State <> 0 Then
            rsCountry.Close()
        End If
        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, , 3, 2)

        With rsCountry
            .MoveFirst()
            Do While Not .EOF
                cboCountry.Items.Add(.Fields("Country").Value)
                .MoveNext()
            Loop
        End With

    End Sub

    '------------------------------------------------------------------
    Private Sub ReadText()
        On Error Resume Next

        ' Takes the first row whose Language equals m_FileExt, copies its captions onto the form
        ' and stops there. If no row matches, the loop runs off the end and MakeNewRecordset is
        ' called with "English" and m_FileExt instead.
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
                    Label12.Text = .Fields("Label12").Value

                    Frame1.Text = .Fields("Frame1").Value
                    Frame2.Text = .Fields("Frame2").Value
                    btnInsert.Text = .Fields("btnInsert").Value

                    .Update()

                    Exit Sub

                End If

                .MoveNext()
            Loop
        End With

        MakeNewRecordset(rsLanguage, "English", m_FileExt)

    End Sub

    Private Sub ShowMail()

    End Sub

   
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        frmHelp.Label1.Text = "frmInsertMail"
        frmHelp.Show()
    End Sub

    '------------------------------------------------------------------
    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        On Error Resume Next

        ' On a name and country match, both the stored recipe and the typed values go to
        ' frmRecipeControl; the Exit Sub leaves this form's inputs untouched.
        If ControlRecipeName() Then
            With frmRecipeControl
                'load form with existing info
                .txtForm.Text = 1
                ' Appending an empty string turns a Null field into an empty string; Serves is
                ' assigned without it.
                .txtName.Text = rsRecipe.Fields("Name").Value & ""
                .txtIngredients.Text = rsRecipe.Fields("Ingredients").Value & ""
                .txtCountry.Text = rsRecipe.Fields("RecipeCountry").Value & ""
                .txtType.Text = rsRecipe.Fields("RecipeType").Value & ""
                .txtAuthor.Text = rsRecipe.Fields("Author").Value & ""
                .txtServes.Text = rsRecipe.Fields("Serves").Value
                .txtInstructions.Text = rsRecipe.Fields("Instructions").Value & ""
                .txtNotes.Text = rsRecipe.Fields("Notes").Value & ""

                .txtNewName.Text = txtName.Text             '   new record 
                .txtNewCountry.Text = cboCountry.Text
                .txtNewType.Text = cboType.Text
                ' CLng needs txtTypeID to hold a number, which cboType_SelectedIndexChanged writes
                ' once a type is picked.
                .txtNewTypeID.Text = CLng(txtTypeID.Text)
                .txtNewIngredients.Text = txtIngredients.Text
                .txtNewAuthor.Text = txtAuthor.Text
                .txtNewInstructions.Text = txtInstruction.Text
                .txtNewServes.Text = txtServes.Text
                .txtNewNotes.Text = txtNote.Text

                '---
                .Show()
                Exit Sub
            End With
        Else
            'no data save, so write new data into database
            With rsRecipe

                ' ControlRecipeName leaves rsRecipe open on its filtered query, so the new row is
                ' added through that recordset; the table is reopened only when the recordset is
                ' closed.
                If rsRecipe.State = 0 Then
                    rsRecipe.Open("Recipe", , 3, 2)
                End If

                .AddNew()
                .Fields("RecipeLanguage").Value = m_strDatabaseLanguage  'user's current database 
                .Fields("RecipeCountry").Value = cboCountry.Text
                .Fields("RecipeType").Value = cboType.Text
                .Fields("RecipeTypeCounter").Value = CLng(txtTypeID.Text)
                .Fields("Name").Value = txtName.Text
                ' A nonzero length counts as True; an empty or blank author is stored as "N/A".
                If Len(Trim(txtAuthor.Text)) Then
                    .Fields("Author").Value = txtAuthor.Text
                Else
                    .Fields("Author").Value = "N/A"
                End If
                .Fields("Ingredients").Value = txtIngredients.Text
                .Fields("Instructions").Value = txtInstruction.Text
                .Fields("Serves").Value = CInt(txtServes.Text)
                If Len(txtNote.Text) Then
                    .Fields("Notes").Value = txtNote.Text
                End If

                ' Clearing first makes Err.Number after Update reflect only the save, since On
                ' Error Resume Next has been passing over any errors from the field assignments.
                Err.Clear()
                .Update()
                If Err.Number <> 0 Then
                    MsgBox(Err.Description, vbInformation, "")
                    ' CancelUpdate drops the pending row, and the inputs are kept so the user can
                    ' correct them and try again.
                    .CancelUpdate()
                    Exit Sub
                End If
            End With

        End If

        ' Only these inputs are reset after a save; author, country and type stay filled for the
        ' next recipe.
        txtName.Text = ""
        txtIngredients.Text = ""
        txtInstruction.Text = ""
        txtNote.Text = ""
        txtServes.Text = ""

    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        On Error Resume Next
        ' lstType holds the TypeCounter at the same index as each name in cboType, so picking the
        ' name at index 2 copies the counter at index 2 into txtTypeID.
        lstType.SelectedIndex = cboType.SelectedIndex
        txtTypeID.Text = CLng(lstType.SelectedItem)
    End Sub

    '------------------------------------------------------------------
    Private Sub frmInsertMail_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next

        ' boolFirst becomes True only after a successful Load, so the lists are filled once even
        ' though Activated fires each time the form regains focus.
        If Not boolFirst Then Exit Sub  'if not first load, do not run

        LoadCountry()
        LoadType()

       
        ReadText()
        CheckMail()

        boolFirst = False

    End Sub
   
    Private Sub frmInsertMail_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        On Error Resume Next
        ' With errors ignored, every Close still runs even if an earlier recordset is already
        ' closed or was never opened.
        rsRecipe.Close()        'recipes
        rsRecipeTypeLanguage.Close() 'recipe type
        rsMyRec.Close()
        rsCountry.Close()
        rsLanguage.Close()

        oApp = Nothing
        oNS = Nothing
        oItems = Nothing
        oMsg = Nothing
    End Sub

    '------------------------------------------------------------------
    Private Sub frmInsertMail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failed open shows the error and closes the form before boolFirst is set, so
        ' Activated never fills the lists.
        Try
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, 3, 2)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, 3, 2)

            rsLanguage = New ADODB.Recordset
            ' The table named after the form holds the caption rows, one per language, that
            ' ReadText searches.
            rsLanguage.Open("frmInsertMail", m_ConLanguage, 3, 2)

            rsRecipe = New ADODB.Recordset         'recipes
            rsRecipe.Open("Recipe", m_ConRecipe, 3, 2)

            rsRecipeTypeLanguage = New ADODB.Recordset   'recipe type
            rsRecipeTypeLanguage.Open("RecipeTypeLanguage", m_ConRecipe, 3, 2)

            boolFirst = True
        Catch
            MsgBox(Err.Description, vbInformation, "")
            Err.Clear()
            Me.Close()
        End Try

    End Sub

    Private Sub txtName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.LostFocus
        ' vbProperCase capitalizes each word, so "apple pie" becomes "Apple Pie" before
        ' ControlRecipeName compares it.
        txtName.Text = StrConv(txtName.Text, vbProperCase, 0)
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged

        Try
            txtBody.Text = ""
            ' Selecting the same row in List1_0 yields the Outlook index; for example, if inbox
            ' item 2 is not a mail, row 0 holds 1 and row 1 holds 3.
            List1_0.SelectedIndex = List1.SelectedIndex
            oMsg = oItems(CInt(List1_0.SelectedItem))
            txtBody.Text = oMsg.Body          'text of selected item
        Catch
            MsgBox(Err.Description)
        End Try

    End Sub
End Class
