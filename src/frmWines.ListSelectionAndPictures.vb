' Handlers on the wine form that keep each combo or visible list in step by index with a twin list
' (cboRegion_1/lstRegion_1, List1/List1_1, List2/List2_1, cboSupplier/lstSupplier), then read keys
' or text from the twin. The chosen wine's bottle picture lives as bytes in rsWines' WineBottlePic
' field. It is decoded into a Bitmap for Picture1, cleared by writing DBNull, or saved as
' Picture.bmp under m_Path and launched. Choosing a brand reopens rsWines filtered by that brand,
' refills List1 and selects its first row, which in turn loads that wine.
Partial Public Class frmWines
    Inherits System.Windows.Forms.Form

    Private Sub cboRegion_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRegion_1.SelectedIndexChanged
        ' Both lists must be filled in the same order, or the mirrored index points at another
        ' region.
        lstRegion_1.SelectedIndex = cboRegion_1.SelectedIndex
        If SelectOneRegion() = True Then txtWineRegion.Text = rsWineRegion.Fields("LineCounter").Value
    End Sub

    Private Sub btnDeletePic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePic.Click
        ' The field is nulled and written back at once with Update, before the picture box is
        ' emptied.
        rsWines.Fields("WineBottlePic").Value = DBNull.Value
        rsWines.Update()

        Picture1.Image = Nothing
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        With frmHelp
            .Label1.Text = "frmWines"
            .Show()
        End With
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        ' UpdateWine and both disconnects run before the index changes, while the previously
        ' selected wine is still the current record.
        UpdateWine()
        DisconnectFieldsText()
        DisconnectFieldsWine()

        List1_1.SelectedIndex = List1.SelectedIndex


        List2.Items.Clear()
        List2_1.Items.Clear()

        Try
            If SelectCurrentWine() = True Then
                ConnectFieldsWine()

                If SelectWineText() = True Then
                    LoadList2()
                    ' If LoadList2 added no rows, setting index 0 throws, and the Catch skips the
                    ' rest, including the picture load.
                    List2.SelectedIndex = 0
                    List2_1.SelectedIndex = List2.SelectedIndex

                    ShowCurrentText(List2_1.SelectedItem)

                    ConnectFieldsText()
                End If

                ' Only a non-null field is decoded; a null field just empties Picture1.
                If IsDBNull(rsWines.Fields("WineBottlePic").Value) = False Then
                    Dim x As Byte()

                    x = rsWines.Fields("WineBottlePic").Value                                  'here you get the picture from the recordset as an array of bytes 
                    Dim stream As New IO.MemoryStream(x)         'put the array into the stream object 
                    curPicture = New Bitmap(Image.FromStream(stream))    'write object from stream to the bitmap that then the system understands and knows and can present to client image:) 
                    Me.Picture1.Image = curPicture ' here you load the picture 

                    StretchSourcePictureFromPicture(curPicture, Picture1)


                Else
                    Me.Picture1.Image = Nothing
                End If

            End If

            curPicture = Nothing
        Catch
            Err.Clear()
        End Try
        ' Runs after the Catch as well, so curPicture is cleared on every path.
        curPicture = Nothing
    End Sub

    Private Sub cboSupplier_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSupplier.SelectedIndexChanged
        ' With no supplier chosen the index is -1, Items.Item fails, and under Resume Next
        ' txtSupplierID keeps its old text.
        On Error Resume Next

        lstSupplier.SelectedIndex = cboSupplier.SelectedIndex

        txtSupplierID.Text = CStr(CLng(lstSupplier.Items.Item(lstSupplier.SelectedIndex)))
    End Sub

    Private Sub cmdBrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrand.Click
        On Error Resume Next

        List1.Items.Clear()
        rsWines.MoveFirst()
        If rsWines.State <> 0 Then rsWines.Close()

        strSql = "SELECT * FROM Wine WHERE Trim(WineBrand) ="
        ' Inner double quotes are doubled so they stay literal. For example, 12" Red becomes "12""
        ' Red". Both sides are trimmed before comparing.
        strSql = strSql & """" & Trim(cboBrand_0.Text).Replace("""", """""") & """;"
        rsWines.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsWines.MoveFirst()

        LoadList1()

        ' This fires List1_SelectedIndexChanged, which loads the first wine of the brand.
        List1.SelectedIndex = 0
    End Sub
    Private Sub cmdItemPicShowScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWinePicShowScreen.Click
        Dim FileName As String

        Try
            If IsDBNull(rsWines.Fields("WineBottlePic").Value) = False Then
                ' A fixed file name is used, and adSaveCreateOverWrite replaces it on each call.
                FileName = m_Path & "\Picture.bmp"
                m_myStm = New ADODB.Stream 'Create an instance of the ADODB.Stream object
                m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary 'Set the type of data it will process. 1 = Binary
                m_myStm.Open()    'Open the stream for reading and writing
                m_myStm.Write(rsWines.Fields("WineBottlePic").Value)
                m_myStm.SaveToFile(FileName, ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                m_myStm.Close()
            Else
                Beep()
                MsgBox("No Picture found !")
                ' Leaves before any process is started, since there is no file to open.
                Exit Sub
            End If
            m_myStm = Nothing

            Using MyProcess As System.Diagnostics.Process = New System.Diagnostics.Process()
                MyProcess.StartInfo.FileName = FileName
                MyProcess.Start()
            End Using
        Catch
            Err.Clear()
        End Try
    End Sub
End Class
