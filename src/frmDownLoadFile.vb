''' <summary>
''' Shows recipe and recipe-picture zip files, one per language, each beside a size list kept in
''' step by index, and opens a matching HTML page from the program folder when a purchase button is
''' clicked. On load it opens the "frmDownLoadFile" recordset through mRecipe.m_ConLanguage, fills
''' the four lists and then calls ReadText. ReadText sets the captions from the row whose Language
''' equals mRecipe.m_FileExt. The recordset stays open while the form is open and is closed in
''' FormClosing.
''' </summary>
Public Class frmDownLoadFile
  ''' <summary>
  ''' Created in Load and closed in FormClosing; ReadText needs it open, so Load must open it before
  ''' calling ReadText.
  ''' </summary>
  Private rsLanguage As ADODB.Recordset

  Private Sub lstRecipe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstRecipe.SelectedIndexChanged
    ' Keeps the size on the same row as the chosen file, which relies on Load filling both lists
    ' in the same order.
    lstRecipeSize.SelectedIndex = lstRecipe.SelectedIndex
  End Sub

  Private Sub ReadText()
    'This Sub gets the strings for this form
    'In the selected language

    On Error Resume Next

    With rsLanguage
      ' Rewinds so each call searches from the first row; errors here are skipped because of On
      ' Error Resume Next.
      .MoveFirst()
      Do While Not .EOF
        If .Fields("Language").Value = mRecipe.m_FileExt Then
          Me.Text = .Fields("Form").Value
          Label1.Text = .Fields("Label1").Value
          Frame1.Text = .Fields("Frame1").Value
          Frame2.Text = .Fields("Frame2").Value
          cmdPurchaseRecipe.Text = .Fields("cmdPurchaseRecipe").Value
          cmdPurchasePictures.Text = .Fields("cmdPurchasePictures").Value
          .Update()
          Exit Sub
        End If
        .MoveNext()
      Loop
    End With

    ' Reached only when no row matches m_FileExt, so the captions keep their designer text.
    mRecipe.MakeNewRecordset(rsLanguage, "English", mRecipe.m_FileExt)

  End Sub


  Private Sub lstPictures_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPictures.SelectedIndexChanged
    lstPicturesSize.SelectedIndex = lstPictures.SelectedIndex
  End Sub

  Private Sub cmdPurchaseRecipe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPurchaseRecipe.Click
    Dim strHtml As String

    Try
      Using proc As New Process

        ' Drops the last four characters, the ".zip", so "Recipe_Danish.zip" becomes
        ' "Recipe_Danish" and then opens "Recipe_Danish.html" in the program folder. Any error in
        ' building the name or starting the process is shown in a message box.
        strHtml = Microsoft.VisualBasic.Left(lstRecipe.SelectedItem(), _
                                             Microsoft.VisualBasic.Len(lstRecipe.SelectedItem()) - 4)
        strHtml = strHtml & ".html"
        proc.StartInfo.FileName = My.Application.Info.DirectoryPath & "\" & strHtml
        proc.Start()
      End Using

    Catch ex As Exception
      MsgBox(Err.Description)
      Err.Clear()
    End Try
  End Sub

  Private Sub frmDownLoadFile_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    'Frees the space that the object uses in the memory
    On Error Resume Next

    ' Errors are ignored, so the form still closes if the open in Load failed.
    rsLanguage.Close()
  End Sub

  Private Sub frmDownLoadFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    On Error Resume Next

    rsLanguage = New ADODB.Recordset
    rsLanguage.Open("frmDownLoadFile", mRecipe.m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

    With lstRecipe
      .Items.Add("Recipe_Danish.zip")
      .Items.Add("Recipe_English.zip")
      .Items.Add("Recipe_German.zip")
      .Items.Add("Recipe_Norwegian.zip")
      .Items.Add("Recipe_Swedish.zip")
    End With

    With lstRecipeSize
      .Items.Add(" 4.8 Mb")
      .Items.Add("16.2 Mb")
      .Items.Add(" 1.7 Mb")
      .Items.Add(" 8.1 Mb")
      .Items.Add(" 1.4 Mb")
    End With

    With lstPictures
      .Items.Add("RecipePictures_Danish.zip")
      .Items.Add("RecipePictures_English.zip")
      .Items.Add("RecipePictures_German.zip")
      .Items.Add("RecipePictures_Norwegian.zip")
      .Items.Add("RecipePictures_Swedish.zip")
    End With

    With lstPicturesSize
      .Items.Add("270.8 Mb")
      .Items.Add("473.4 Mb")
      .Items.Add(" 41.6 Mb")
      .Items.Add("838.7 Mb")
      .Items.Add("109.1 Mb")
    End With

    ReadText()

  End Sub

  Private Sub cmdPurchasePictures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPurchasePictures.Click
    Dim strHtml As String
    Try
      Using proc As New Process

        ' Same naming rule as for recipes: "RecipePictures_German.zip" opens
        ' "RecipePictures_German.html".
        strHtml = Microsoft.VisualBasic.Left(lstPictures.SelectedItem(), _
                                             Microsoft.VisualBasic.Len(lstPictures.SelectedItem()) - 4)
        strHtml = strHtml & ".html"
        proc.StartInfo.FileName = My.Application.Info.DirectoryPath & "\" & strHtml
        proc.Start()
      End Using

    Catch ex As Exception
      MsgBox(Err.Description)
      Err.Clear()
    End Try
  End Sub

  Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
    With frmHelp
      ' Tells frmHelp which form asked for help through its Label1 text.
      .Label1.Text = "frmDownLoadFile"
      .Show()
    End With
  End Sub
End Class
