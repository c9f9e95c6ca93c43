' Lets the user view a recipe page in an embedded browser, loaded from a typed address or a local
' HTML file, and type the drink's details into fields to save them as a new row in the Drinks
' table. Load opens the recordsets on the main, language and drinks connections. Each activation
' then sets the captions from the language table and refills the country, language, group and type
' lists. Save first checks that the name and country pair is new, then adds the row, with an
' optional picture read from disk.
Imports ADODB
Public Class frmImportHTMLDrinks

    Private strExt As String
    Private lngPosition As Long
    Private strDum As String
    Private lngRecipes As Long
    Private lngRecipeNo As Long
    Private strPath As String

    Private strSql As String
    ''' <summary>
    ''' These recordsets are opened in Load with cursor type 3 (static) and lock type 2
    ''' (pessimistic), read by the loaders and Save, and closed when the form closes.
    ''' </summary>
    Private rsDrinks As ADODB.Recordset
    Private rsDrinkGroup As ADODB.Recordset
    Private rsDrinkType As ADODB.Recordset
    Private rsLanguage As ADODB.Recordset
    Private rsMyRec As ADODB.Recordset
    Private rsCountry As ADODB.Recordset

    ''' <summary>
    ''' Returns True only when a Drinks row already has the same trimmed name and country. An empty
    ''' result makes MoveFirst raise, and that error, like any other here, lands in Catch and gives
    ''' False.
    ''' </summary>
    Private Function ControlDrinkName() As Boolean
        Try
            If rsDrinks.State <> 0 Then rsDrinks.Close()
            strSql = "SELECT * FROM Drinks WHERE Trim(DrinkName) ="
            ' Embedded double quotes are doubled so the literal stays closed, e.g. Say "Hi"
            ' becomes "Say ""Hi""".
            strSql = strSql & Chr(34) & Replace(Trim(Me.txtName.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " AND Trim(DrinkCountry) ="
            strSql = strSql & Chr(34) & Replace(Trim(cboCountry.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            rsDrinks.Open(strSql, , 3, 2)
            rsDrinks.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Clears first so that repeated activations do not add the types twice. With an empty
    ''' recordset, MoveFirst's error is skipped and the loop ends at once on EOF.
    ''' </summary>
    Public Sub LoadType()

        On Error Resume Next
        cboType.Items.Clear()
        With rsDrinkType
            .MoveFirst()
            Do While Not .EOF
                cboType.Items.Add(.Fields("DrinkType").Value)
                .MoveNext()
            Loop
        End With
    End Sub
    Public Sub LoadGroup()
        On Error Resume Next
        cboGroup.Items.Clear()
        lstGroup.Items.Clear()
        With rsDrinkGroup
            .MoveFirst()
            Do While Not .EOF
                cboGroup.Items.Add(.Fields("DrinkGroup").Value)
                ' lstGroup holds each group's number at the same index as its name in cboGroup, so
                ' the two lists stay parallel.
                lstGroup.Items.Add(CLng(.Fields("DrinkGroupNo").Value))
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Copies captions from the first row whose Language equals mRecipe.m_FileExt and leaves at
    ''' once. If no row matches, control reaches MakeNewRecordset with "English".
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = mRecipe.m_FileExt Then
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
                    cmdSave.Text = .Fields("cmdSave").Value
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        MakeNewRecordset(rsLanguage, "English", mRecipe.m_FileExt)
    End Sub
    Private Sub frmImportHTMLDrinks_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        On Error Resume Next
        ReadText()
        LoadCountry()
        LoadGroup()
        LoadType()

    End Sub
    ''' <summary>
    ''' Fills the country list alphabetically, then reopens the table sorted by language. Because
    ''' equal languages then sit next to each other, comparing each one with the last one added
    ''' lists every non-empty language once, e.g. English, English, German gives English, German.
    ''' </summary>
    Private Sub LoadCountry()
        On Error Resume Next
        cboLanguage.Items.Clear()
        cboCountry.Items.Clear()
        Dim strLand As String
        If rsCountry.State <> 0 Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, , 3, 2)
        With rsCountry
            .MoveFirst()
            Do While Not .EOF
                cboCountry.Items.Add(.Fields("Country").Value)
                .MoveNext()
            Loop
        End With

        If rsCountry.State <> 0 Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY CountryLanguage"
        rsCountry.Open(strSql, , 3, 2)
        strLand = ""
        With rsCountry
            .MoveFirst()
            Do While Not .EOF
                If Not .Fields("CountryLanguage").Value = "" Then
                    If strLand <> .Fields("CountryLanguage").Value Then
                        cboLanguage.Items.Add(.Fields("CountryLanguage").Value)
                        strLand = .Fields("CountryLanguage").Value
                    End If
                End If
                .MoveNext()
            Loop
        End With
    End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        ' The form's name goes to frmHelp through its Label1.
        With My.Forms.frmHelp
            .Label1.Text = "frmImportHTMLDrinks"
            .Show()
        End With

    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim ms As New System.IO.MemoryStream
        On Error Resume Next
        ' An existing name and country pair ends the save with no message.
        If ControlDrinkName() Then Exit Sub
        With rsDrinks
            ' If the check query failed to open, the full Drinks table is reopened. Otherwise
            ' AddNew runs on the filtered, empty result.
            If .State = 0 Then .Open("Drinks", m_ConDrinks, 3, 2)
            .AddNew()
            .Fields("DrinkLanguage").Value = Trim(cboLanguage.Text)
            .Fields("DrinkCountry").Value = Trim(cboCountry.Text)
            .Fields("DrinkType").Value = Trim(cboType.Text)
            .Fields("DrinkGroup").Value = Trim(cboGroup.Text)
            .Fields("DrinkName").Value = Trim(txtName.Text)
            ' Length is tested after trimming, so an author of only spaces is stored as "N/A".
            If Len(Trim(txtAuthor.Text)) Then
                .Fields("DrinkAuthor").Value = Trim(txtAuthor.Text)
            Else
                .Fields("DrinkAuthor").Value = "N/A"
            End If
            .Fields("DrinkRecipe").Value = Trim(txtIngredients.Text)
            .Fields("DrinkInstruction").Value = Trim(txtInstruction.Text)
            .Fields("DrinksServes").Value = CInt(txtServes.Text)
            ' The untrimmed length is tested here, so a note of only spaces is still written, as
            ' an empty trimmed string.
            If Len(txtNote.Text) Then
                .Fields("DrinkNotes").Value = Trim(txtNote.Text)
            End If
            ' The date is stored as text in day.month.four-digit-year form.
            .Fields("DrinkDateInDatabase").Value = Format(Now(), "dd.MM.yyyy")
            ' This discards any error raised by the field assignments above, such as CInt on
            ' non-numeric serves text. After it, only the picture load or Update can decide
            ' whether the row is kept.
            Err.Clear()
            If Len(txtPicturePath.Text) Then
                m_myStm = New ADODB.Stream
                m_myStm.Type = StreamTypeEnum.adTypeBinary
                m_myStm.Open()
                m_myStm.LoadFromFile(txtPicturePath.Text)
                ' Read with no argument returns the stream's whole content, so the complete file
                ' bytes go into the field.
                .Fields("DrinkPicture").Value() = m_myStm.Read()
                m_myStm.Close()
            End If
            If Err.Number = 0 Then .Update()
            If Err.Number <> 0 Then
                MsgBox(Err.Description, MsgBoxStyle.Information, "")
                ' CancelUpdate drops the pending new row, and the typed fields are kept so the
                ' user can correct them.
                .CancelUpdate()
                Exit Sub
            End If
        End With
        ' Only the recipe-specific fields are reset, and serves goes back to 1. Language, country,
        ' type and group stay selected for the next entry.
        txtName.Text = ""
        txtAuthor.Text = ""
        txtIngredients.Text = ""
        txtInstruction.Text = ""
        txtServes.Text = 1
        txtNote.Text = ""
        txtPicturePath.Text = ""
    End Sub

    Private Sub frmImportHTMLDrinks_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Errors are skipped so that a recordset that never opened does not stop the others from
        ' closing.
        On Error Resume Next
        rsDrinks.Close()
        rsDrinkGroup.Close()
        rsDrinkType.Close()
        rsMyRec.Close()
        rsCountry.Close()
        rsLanguage.Close()
    End Sub

    Private Sub frmImportHTMLDrinks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, 3, 2)
            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, 3, 2)
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmImportHTMLDrinks", m_ConLanguage, 3, 2)
            rsDrinks = New ADODB.Recordset
            rsDrinks.Open("Drinks", mRecipe.m_ConDrinks, 3, 2)
            rsDrinkGroup = New ADODB.Recordset
            rsDrinkGroup.Open("DrinkGroup", mRecipe.m_ConDrinks, 3, 2)
            rsDrinkType = New ADODB.Recordset
            rsDrinkType.Open("DrinkType", mRecipe.m_ConDrinks, 3, 2)
        Catch ex As Exception
            ' A failure at any step shows its message and closes the form. Recordsets after that
            ' step stay unassigned.
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    Private Sub cmdConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConnect.Click

        WebBrowser1.Navigate(Trim(htmlPath.Text))

    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click

        Try
            With Cmd1
                .FileName = ""
                .Title = "Load Picture from disk"
                .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff; *.cmx; *.pcx; *.kdc)|*.bmp;*.jpg; *.jpeg; *.tif; *.tiff; *.gif; *.cmx; *.pcx; *.kdc"
                .FilterIndex = 1
                .ShowDialog()
                ' An empty file name means the dialog was cancelled.
                If Len(.FileName) = 0 Then Exit Sub
                ' Only the path is kept here. The file itself is read when the drink is saved.
                txtPicturePath.Text = .FileName
            End With
        Catch
            Err.Clear()
        End Try

    End Sub

    Private Sub cmdConnectDisk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConnectDisk.Click
        Try
            With Cmd1
                .FileName = ""
                .Title = "Load Internet link from disk"
                .Filter = "Link (*.html; *.htm; *.mht)|*.html;*.htm; *.mht"
                .FilterIndex = 1
                .ShowDialog()
                If Len(.FileName) = 0 Then Exit Sub
                ' The chosen local file is shown in the browser in the same way as a typed
                ' address.
                WebBrowser1.Navigate(Trim(.FileName))
            End With
        Catch
            Err.Clear()
        End Try
    End Sub
End Class
