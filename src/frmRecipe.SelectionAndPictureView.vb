' Handles recipe-form events that copy combo choices into the current recipe record, rerun the
' ingredient search as text is typed, hide the search and favourites frames, and delete or show
' the stored recipe picture. The type combo and lstTypeID_1 are kept in step by index, so a type's
' name and counter are saved together. IsPicture is shared state: deleting the picture clears it,
' and the show-picture button exports only while it is True. Showing a picture writes the current
' rsRecipePictures field to a bitmap file under m_Path and then starts that file.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class frmRecipe
    Inherits System.Windows.Forms.Form

    Private Sub cboRecipeType_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRecipeType_1.SelectedIndexChanged
        On Error Resume Next
        ' lstTypeID_1 holds the IDs in the same order as the combo, so the same index picks the
        ' matching counter.
        lstTypeID_1.SelectedIndex = cboRecipeType_1.SelectedIndex
        txtTypeID.Text = lstTypeID_1.SelectedItem
        ' Errors such as a missing current record are skipped, so a failed write or Update leaves
        ' no message.
        With rsRecipe
            .Fields("RecipeType").Value = cboRecipeType_1.Text
            .Fields("RecipeTypeCounter").Value = lstTypeID_1.SelectedItem
            .Update()
        End With
    End Sub

    Private Sub txtFromFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFromFind.TextChanged
        ' Runs on every keystroke, so the search repeats for each typed character.
        If Not ShowIngredients((txtFromFind.Text)) Then
            MsgBox("Sorry call failed!")
        End If
    End Sub
    Private Sub btnDeletePic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePic.Click
        On Error Resume Next
        Dim Message, Title, Response ' Declare variables.
        Dim Style As Object
        Style = 292 ' Yes/No Icon and  Defaults to No.
        Title = "DELETE RECORD" ' Set title.
        Message = "Do you really want to delete this Recipe Picture ?"
        ' Display message.
        Response = MsgBox(Message, Style, Title)
        If Response = vbYes Then
            ' Removes the current picture record; clearing IsPicture afterwards makes the show
            ' button beep instead of exporting.
            rsRecipePictures.Delete() '********************0.74 change the Sub PicShow
            Picture1.Image = Nothing
            IsPicture = False
        End If
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        FrameFavourites.Visible = False
    End Sub

    Private Sub btnExitFrame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExitFrame.Click
        FrameSearch.Visible = False
    End Sub


    Private Sub cboRecipeCountry_0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRecipeCountry_0.SelectedIndexChanged
        On Error Resume Next
        UpdateRecipeFields()
    End Sub

    Private Sub cmdItemPicShowScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemPicShowScreen.Click
        Try

            Dim m_File As String

            '********************0.74 change the Sub PicShow
            If IsPicture = True Then
                ' Uses one fixed file name, so each export replaces the previous one.
                m_File = m_Path & "\Picture.bmp"

                m_myStm = New ADODB.Stream
                ' Binary mode writes the field's bytes unchanged to the file.
                m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
                m_myStm.Open(, ADODB.ConnectModeEnum.adModeUnknown, Options:=ADODB.StreamOpenOptionsEnum.adOpenStreamUnspecified, UserName:="", Password:="")

                m_myStm.Write(rsRecipePictures.Fields("Picture").Value)
                m_myStm.SaveToFile(m_File, ADODB.SaveOptionsEnum.adSaveCreateOverWrite)

                m_myStm.Close()
            Else
                Beep()
                MsgBox("No Picture found !")
                Exit Sub
            End If

            m_myStm = Nothing
            Using myProcess As New Process
                myProcess.StartInfo.FileName = m_File
                myProcess.Start()
            End Using

        Catch
            Err.Clear()
        End Try

    End Sub


    Private Sub cboLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguage.SelectedIndexChanged

    End Sub



    Private Structure FileInformation
        Dim Folder As String
        Dim Path As String
        Dim Title As String
        Dim Size_Renamed As Integer
    End Structure

End Class
