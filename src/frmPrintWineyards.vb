''' <summary>
''' Keeps this form's option and print-button captions in step with a language recordset, which must
''' already be open in rsLanguage. ReadText finds the row matching m_FileExt and moves caption text
''' between that row and the controls.
''' </summary>
Public Class frmPrintWineyards
    Dim strHeading As String
    Dim rsMyRec As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset

    Private Sub ReadText()
        ' Any failing statement, such as a missing field, is skipped and execution carries on with
        ' the next one.
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                ' Only the first matching row is used, because of the Exit Sub below.
                If .Fields("Language").Value = m_FileExt Then
                    ' Each caption follows the same rule: an empty field is filled from the
                    ' control's current text, otherwise the stored text replaces the control's.
                    If .Fields("Option1(0)").Value = "" Then
                        .Fields("Option1(0)").Value = Option0.Text
                    Else
                        Option0.Text = .Fields("Option1(0)").Value
                    End If
                    If .Fields("Option1(1)").Value = "" Then
                        .Fields("Option1(1)").Value = Option1.Text
                    Else
                        Option1.Text = .Fields("Option1(1)").Value
                    End If
                    If .Fields("Option2(0)").Value = "" Then
                        .Fields("Option2(0)").Value = Option2.Text
                    Else
                        Option2.Text = .Fields("Option2(0)").Value
                    End If
                    If .Fields("Option2(1)").Value = "" Then
                        .Fields("Option2(1)").Value = Option3.Text
                    Else
                        Option3.Text = .Fields("Option2(1)").Value
                    End If
                    If .Fields("btnPrint").Value = "" Then
                        .Fields("btnPrint").Value = btnPrint.Text
                    Else
                        btnPrint.Text = .Fields("btnPrint").Value
                    End If
                    ' Saves any fields just filled; if no row matches, the loop ends at EOF and
                    ' nothing changes.
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
    End Sub
End Class
