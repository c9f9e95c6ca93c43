' Opens the Country table and this form's screen-text table on load, then rebuilds the language
' list and applies translated captions each time the form is activated. Choosing a language
' enables a button that copies the recipe and picture databases to language-suffixed files in
' m_Path, calls MakeAllNewRecordset for that language, and logs each step to Text1. Both
' recordsets are fields opened in Load, reused by LoadCombo and ReadText, and closed in
' FormClosing.
Option Strict Off
Option Explicit On
Imports ADODB
Public Class frmRecipeDatabases
    ''' <summary>
    ''' Opened on m_ConMain in Load, then reopened in LoadCombo with no connection argument, so that
    ''' reopen relies on the connection set in Load.
    ''' </summary>
    Dim rsCountry As Recordset
    Dim rsLanguage As Recordset

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        With frmHelp
            .Label1.Text = "RecipeDatabases"
            .Show()
        End With
    End Sub

    Private Sub LoadCombo()
        Dim sSQL As String
        Dim rs As Recordset
        Dim strLanguage As String

        ' ADO refuses to open a recordset that is already open, so it is closed first.
        If rsCountry.State <> ObjectStateEnum.adStateClosed Then rsCountry.Close()
        sSQL = "SELECT * FROM Country ORDER BY CountryLanguage"
        rsCountry.Open(sSQL, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        cboLanguage.Items.Clear()
        strLanguage = ""
        rs = rsCountry
        ' MoveFirst raises an error on an empty table, and LoadCombo has no handler of its own, so
        ' the error lands in the Activated handler's On Error Resume Next.
        rs.MoveFirst()
        Do While Not rs.EOF
            If Not (IsDBNull(rs.Fields("CountryLanguage").Value)) AndAlso rs.Fields("CountryLanguage").Value <> "N/A" Then
                ' Sorting by CountryLanguage puts duplicates next to each other, so comparing with
                ' the last added value is enough: rows English, English, French add English and
                ' French once each.
                If strLanguage <> rs.Fields("CountryLanguage").Value Then
                    cboLanguage.Items.Add(rs.Fields("CountryLanguage").Value)
                    strLanguage = rs.Fields("CountryLanguage").Value
                End If
            End If
            rs.MoveNext()
        Loop
        rs = Nothing

    End Sub
    Private Sub ReadText()
        On Error Resume Next

        With rsLanguage
            .MoveFirst()
            Do Until .EOF
                ' Only the first row whose Language equals m_FileExt sets the captions.
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Frame1.Text = .Fields("Frame1").Value
                    btnMakeNew.Text = .Fields("btnMakeNew").Value
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With

        'if not Found, make a new one, based on English:
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub
    Private Sub btnMakeNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeNew.Click
        Try
            Dim sFrom As String
            Dim sTo As String
            Dim sFromPics As String
            Dim sToPics As String

            ' With m_Path "C:\R" and "German" chosen, the targets are C:\R\Recipe_German.accdb and
            ' C:\R\RecipePictures_German.accdb.
            sFrom = m_Path & "\"
            sFrom = sFrom & "Recipe.accdb"
            sTo = m_Path & "\"
            sTo = sTo & "Recipe_" & cboLanguage.Text & ".accdb"
            sFromPics = m_Path & "\"
            sFromPics = sFromPics & "RecipePictures.accdb"
            sToPics = m_Path & "\"
            sToPics = sToPics & "RecipePictures_" & cboLanguage.Text & ".accdb"

            ' An existing target stops the whole operation before anything is copied.
            If System.IO.File.Exists(sTo) = True Then
                Text1.Text = Text1.Text & vbCrLf & "Recipe Database: " & sTo & " exist, can not copy!"
                btnMakeNew.Enabled = False
                Exit Sub
            End If
            If System.IO.File.Exists(sToPics) = True Then
                Text1.Text = Text1.Text & vbCrLf & "Recipe Picture Database: " & sToPics & " exist, can not copy!"
                btnMakeNew.Enabled = False
                Exit Sub
            End If

            If System.IO.File.Exists(sFrom) = True Then
                System.IO.File.Copy(sFrom, sTo)
                Text1.Text = Text1.Text & vbCrLf & "Recipe Database Copied !"
                ' The pictures database is copied only when the main database was found.
                If System.IO.File.Exists(sFromPics) = True Then
                    System.IO.File.Copy(sFromPics, sToPics)
                    Text1.Text = Text1.Text & vbCrLf & "Recipe Pictures Database Copied !"
                Else
                    Text1.Text = Text1.Text & vbCrLf & "Can not find Database: " & sFromPics
                End If
            Else
                Text1.Text = Text1.Text & vbCrLf & "Can not find Database: " & sFrom
            End If

            ' Runs even when a source database was missing.
            MakeAllNewRecordset(cboLanguage.Text)

            Text1.Text = Text1.Text & vbCrLf & vbCrLf & "The new language: " & cboLanguage.Text & " is established in the language database: RecipeLang.accdb as a copy of the English language" & vbCrLf & "You have to translate the text manually yourself, use the menu option: File/Screen Text !"

        Catch
            Text1.Text = Text1.Text & vbCrLf & Err.Description
        End Try
        ' Re-enabled only by picking a language in cboLanguage.
        btnMakeNew.Enabled = False
    End Sub

    ''' <summary>
    ''' Activated fires on every return to the form, so the list and captions are reloaded each
    ''' time.
    ''' </summary>
    Private Sub frmRecipeDatabases_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        LoadCombo()
        ReadText()
    End Sub
    Private Sub frmRecipeDatabases_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        rsCountry.Close()
        rsLanguage.Close()
    End Sub
    Private Sub frmRecipeDatabases_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsCountry = New Recordset
            rsCountry.Open("Country", m_ConMain, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            rsLanguage = New Recordset
            rsLanguage.Open("frmRecipeDatabases", m_ConLanguage, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        Catch exc As Exception
            ' On any open failure the form reports the message and closes itself.
            MsgBox(exc.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try

    End Sub

    Private Sub cboLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguage.SelectedIndexChanged
        btnMakeNew.Enabled = True
    End Sub
End Class
