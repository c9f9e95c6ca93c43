Imports ADODB

Public Class frmHelp
    ''' <summary>
    ''' Stays open between activations; its cursor rests on the row last shown, which FormClosing
    ''' writes back to.
    ''' </summary>
    Private rsLanguage As Recordset
    Private rsLanguage2 As Recordset
    ''' <summary>
    ''' The topic whose help text was last loaded, compared with Label1.Text to skip a reload.
    ''' </summary>
    Private strTopic As String
    Private Sub frmHelp_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        If rsLanguage IsNot Nothing AndAlso rsLanguage.State = ObjectStateEnum.adStateOpen Then
            If strTopic = Label1.Text Then Exit Sub
            rsLanguage.Close()
        End If
        strTopic = Label1.Text
        rsLanguage = New Recordset
        ' Label1.Text names the topic's record source, so it must be set before activation; the
        ' text box is reloaded only when the topic has changed since it was loaded.
        rsLanguage.Open(Label1.Text, mRecipe.m_ConLanguage, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        With rsLanguage
            ' The first pass looks for the row in the current language; the second falls back to
            ' the English row, and if neither exists the text box keeps its previous contents.
            .MoveFirst()
            While Not .EOF
                If .Fields("Language").Value = mRecipe.m_FileExt Then
                    Text1.Rtf = rsLanguage.Fields("Help").Value
                    Exit Sub
                End If
                .MoveNext()
            End While
            .MoveFirst()
            While Not .EOF
                If .Fields("Language").Value = "English" Then
                    Text1.Rtf = rsLanguage.Fields("Help").Value
                    Exit Sub
                End If
                .MoveNext()
            End While
        End With
    End Sub

    ''' <summary>
    ''' Finds the row for the current language: an empty Form field is seeded with the form's
    ''' caption, otherwise the stored caption replaces it, and the row is saved either way.
    ''' </summary>
    Private Sub ReadText()
        With rsLanguage2
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = mRecipe.m_FileExt Then
                    If .Fields("Form").Value = "" Then
                        .Fields("Form").Value = Me.Text
                    Else
                        Me.Text = .Fields("Form").Value
                    End If
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
    End Sub
    Private Sub frmHelp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Saves only when the box holds text, into whichever row activation left current.
        If Len(Text1.Text) Then
            With rsLanguage
                .Fields("Help").Value = Text1.Rtf
                .Update()
            End With
        End If
        rsLanguage.Close()
        rsLanguage2.Close()
    End Sub
    Private Sub frmHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        rsLanguage2 = New Recordset
        ' Must be open before ReadText, which walks this recordset.
        rsLanguage2.Open("frmHelp", mRecipe.m_ConLanguage, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ReadText()
        ' Puts the form's top-left corner 416 pixels from the right and 616 from the bottom of the
        ' working area.
        Me.SetDesktopLocation(My.Computer.Screen.WorkingArea.Width - 416, My.Computer.Screen.WorkingArea.Height - 616)
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        With frmEditHelp
            .Text = "Edit: " & Label1.Text
            .lblHelp.Text = Label1.Text
            .Show()
        End With
        ' Closing runs FormClosing, so any edits are saved before the edit form takes over.
        Me.Close()
    End Sub
End Class
