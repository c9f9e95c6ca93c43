''' <summary>
''' File > Select New Language. Lists the languages of Main's Country table; OK stores the chosen
''' one as the screen language in MyRec.LanguageScreen and m_FileExt and redraws the captions of
''' the open recipe windows, as frmUser's language change does. The main window reads it from MyRec
''' at the next start.
''' </summary>
Public Class frmCountry
    Dim rsCountry As ADODB.Recordset
    Dim rsMyRec As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset

    Private Sub ReadText()
        ' A missing column or null caption skips only that control.
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    btnOK.Text = .Fields("btnOK").Value
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    Private Sub LoadCountry()
        cboLanguage.Items.Clear()
        With rsCountry
            If .BOF And .EOF Then Exit Sub
            .MoveFirst()
            Do While Not .EOF
                ' Several countries share a language, and "N/A" marks a country without one.
                If Not IsDBNull(.Fields("CountryLanguage").Value) AndAlso Trim(.Fields("CountryLanguage").Value) <> "" AndAlso .Fields("CountryLanguage").Value <> "N/A" Then
                    If Not cboLanguage.Items.Contains(Trim(.Fields("CountryLanguage").Value)) Then
                        cboLanguage.Items.Add(Trim(.Fields("CountryLanguage").Value))
                    End If
                End If
                .MoveNext()
            Loop
        End With
        cboLanguage.SelectedIndex = cboLanguage.Items.IndexOf(m_FileExt)
    End Sub

    Private Sub frmCountry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsCountry = New ADODB.Recordset
            rsCountry.Open("SELECT * FROM Country ORDER BY CountryLanguage", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmCountry", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            ReadText()
            LoadCountry()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    Private Sub frmCountry_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        rsCountry.Close()
        rsMyRec.Close()
        rsLanguage.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If cboLanguage.SelectedIndex < 0 Then Exit Sub
            m_FileExt = Trim(cboLanguage.Text)
            rsMyRec.Fields("LanguageScreen").Value = m_FileExt
            rsMyRec.Update()

            ' The main window and an open recipe window re-read their captions.
            MDIRecipe.ReadText()
            Dim frm As Form
            For Each frm In MDIRecipe.MdiChildren
                If TypeOf frm Is frmRecipe Then CType(frm, frmRecipe).ReadText()
            Next
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Err.Clear()
        End Try
    End Sub
End Class
