' Localizes the recipe keyword search dialog and hands the typed search word and a chosen search
' mode to frmRecipe. On load the form opens its own table of texts on m_ConLanguage, ReadText
' applies or fills in the captions, and the recordset is closed again. The radio buttons keep
' intNo at 0 or 1 until the find button passes it on and closes the dialog.
Option Strict Off
Option Explicit On


Public Class frmSearchRecipe

    'Local variable to hold which radiobutton was pressed
    Private intNo As Integer
    Dim rsLanguage As ADODB.Recordset

    ''' <summary>
    ''' Finds the row whose Language equals m_FileExt; for each caption it copies the stored text
    ''' onto the control, or, when the stored text is empty, writes the control's current text into
    ''' the row, and Update saves those writes.
    ''' </summary>
    Private Sub ReadText()

        On Error Resume Next

        Dim rsT As ADODB.Recordset

        rsT = rsLanguage
        With rsT
            .MoveFirst()
            Do While Not .EOF

                If .Fields("Language").Value = m_FileExt Then
                    If .Fields("Form").Value = "" Then
                        .Fields("Form").Value = Me.Text
                    Else
                        Me.Text = .Fields("Form").Value
                    End If

                    If .Fields("Label1").Value = "" Then
                        .Fields("Label1").Value = Label1.Text
                    Else
                        Label1.Text = .Fields("Label1").Value
                    End If

                    If .Fields("Option1(0)").Value = "" Then
                        .Fields("Option1(0)").Value = RadioButton1.Text
                    Else
                        RadioButton1.Text = .Fields("Option1(0)").Value
                    End If
                    If .Fields("Option1(1)").Value = "" Then
                        .Fields("Option1(1)").Value = RadioButton2.Text
                    Else
                        RadioButton2.Text = .Fields("Option1(1)").Value
                    End If

                    .Update()

                    ' Only the first matching row is used; a loop that ends without a match falls
                    ' through to MakeNewRecordset.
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

    Private Sub frmSearchRecipe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        rsLanguage = New ADODB.Recordset
        rsLanguage.Open("frmSearchRecipe", m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ReadText()
        rsLanguage.Close()

        intNo = 0

    End Sub

    Private Sub btnFindKeyword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindKeyword.Click

        ' Len gives 0 for an empty box, which counts as False under Option Strict Off, so only a
        ' non-empty search word is sent.
        If Len(TextBox1.Text) Then
            frmRecipe.FindKeyword(intNo, TextBox1.Text)
            Close()
        Else
            MsgBox("Please write a search word !")
        End If

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        intNo = 0

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        intNo = 1
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
