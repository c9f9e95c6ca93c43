' Handles the winery form's buttons for the winery map, the winery pictures, the website, mail,
' help and printing. Map actions use Picture2 and the WineryMap field of rsWineyards; picture
' actions mirror them with Picture1 and the Picture field of rsWineyardPictures. Each load or
' paste re-encodes the image into a memory stream and writes the bytes with AppendChunk before
' Update. Printing goes through mPD: btnStartPrinting picks one or all wineries, and preview or
' export. BeginPrint then prepares cPrint, and PrintPage hands each page to cPrint before drawing.
Imports ADODB
Imports System.Environment
Imports System.Diagnostics
Imports System.Media
Imports Microsoft.Office.Interop
Imports Microsoft.office.Interop.Word
Imports Word = Microsoft.office.Interop.Word
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.Devices
Imports System.IO

Partial Public Class frmWineyards
    Inherits System.Windows.Forms.Form


''' <summary>
''' Cancelling the dialog leaves FileName at the empty string set below, which ends the handler. The
''' file is decoded once into curPicture, shown stretched in Picture2, then saved in its own
''' RawFormat, so WineryMap keeps the file's encoding.
''' </summary>
Private Sub btnNewMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewMap.Click
    Dim msBuffer As New System.IO.MemoryStream

    ' With On Error Resume Next in force, a failing step does not stop the handler, and the lines
    ' after it still run; only a file that cannot be read as a picture is reported and ends it.
    On Error Resume Next
    With Cmd1
        .FileName = "" 'no default File
        .Title = "Load Picture from disk"
        ' The text before the bar is what the dialog displays; only the patterns after it filter
        ' the list.
        .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff; *.cmx; *.pcx; *.kdc)|*.bmp;*.jpg; *.jpeg; *.tif; *.tiff; *.gif; *.cmx; *.pcx; *.kdc"
        .FilterIndex = 1 'First Filter by Default
        .ShowDialog()

        If Len(.FileName) = 0 Then Exit Sub 'If there's no Filename Then Exit

        Err.Clear()
        curPicture = New Bitmap(.FileName)
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Information, "") : Exit Sub
        Picture2.Image = curPicture
        mRecipe.StretchSourcePictureFromPicture(curPicture, Picture2) 'res=2
        curPicture.Save(msBuffer, curPicture.RawFormat)
        abBytes = msBuffer.ToArray()
        rsWineyards.Fields("WineryMap").AppendChunk(abBytes)
        rsWineyards.Update()

    End With

End Sub
''' <summary>
''' No is the default button, so pressing Enter keeps the map. On Yes the box is cleared and
''' WineryMap is saved as an empty string.
''' </summary>
Private Sub btnDelMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelMap.Click
    Dim myMsg, myStyle, myTitle, myResponse, myHelpFile

    On Error Resume Next

    On Error Resume Next
    myMsg = "Do you really want to delete this Wineyard Map ?"
    myStyle = vbYesNo + vbQuestion + vbDefaultButton2  ' Define buttons.
    myTitle = "DELETE RECORD"  ' Define title.

    ' Display message.
    myResponse = MsgBox(myMsg, myStyle, myTitle)
    If myResponse = vbYes Then    ' User chose Yes.

        Picture2.Image = Nothing
        rsWineyards.Fields("WineryMap").Value = ""
        rsWineyards.Update()

    End If
    On Error Resume Next

End Sub
Private Sub btnCopyMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyMap.Click
    If Picture2.Image IsNot Nothing Then
        My.Computer.Clipboard.SetImage(Picture2.Image)
    End If
End Sub

''' <summary>
''' The image is written to TempPicture.bmp in the application folder and read back, so
''' curPicture.RawFormat is that file's format rather than the clipboard's in-memory one. Each paste
''' overwrites the file. An empty clipboard only shows a message.
''' </summary>
Private Sub btnPasteMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasteMap.Click
    Dim msBuffer As New System.IO.MemoryStream
    Dim Result() As Byte
    If Not My.Computer.Clipboard.GetImage() Is Nothing Then
        Picture2.Image = My.Computer.Clipboard.GetImage
        Picture2.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
        curPicture = New Bitmap(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
        curPicture.Save(msBuffer, curPicture.RawFormat)
        Result = msBuffer.ToArray()
        With rsWineyards
            .Fields("WineryMap").AppendChunk(Result)
            .Update()
        End With
        mRecipe.StretchSourcePictureFromPicture(curPicture, Picture2) 'res=1
    Else : MsgBox("The Clipbord does not contain any valid image!")
    End If
End Sub

''' <summary>
''' An empty txtYard7 gives Len 0, which counts as False. Using disposes only the Process object,
''' not what it started.
''' </summary>
Private Sub btnConnectInternet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectInternet.Click
    Using proc As New Process
        If Len(txtYard7.Text) Then
            proc.StartInfo.FileName = txtYard7.Text
            proc.Start()
        End If
    End Using
End Sub
''' <summary>
''' Each mail button sends its own address field (txtYard11, txtYard15 or txtYard20) to frmEmail's
''' recipient box; an empty field does nothing.
''' </summary>
Private Sub btnMail1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMail1.Click
    If Len(txtYard11.Text) Then
        With frmEmail
            .txtSendTo.Text = txtYard11.Text
            .Show()
        End With
    End If
End Sub

Private Sub btnMail2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMail2.Click
    If Len(txtYard15.Text) Then
        With frmEmail
            .txtSendTo.Text = txtYard15.Text
            .Show()
        End With
    End If
End Sub

Private Sub btnMail3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMail3.Click
    If Len(txtYard20.Text) Then
        With frmEmail
            .txtSendTo.Text = txtYard20.Text
            .Show()
        End With
    End If
End Sub

Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
    With frmHelp
        .Label1.Text = "frmWineyards"
        .Show()
    End With
End Sub
''' <summary>
''' Option0 means the current winery alone, otherwise all wineries. Option2 means print with
''' preview, otherwise export. Both all-wineries paths call SortWineyards first.
''' </summary>
Private Sub btnStartPrinting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartPrinting.Click
    If Option0.Checked Then
        If Option2.Checked Then
            'there should be printed only one reord

            PrintWithPreview()

        Else 'Option3 printing all records i.e. export all records 
            Call WriteWineyard()
        End If
    Else
        If Option2.Checked Then
            'we need to sort according to regions,contriy and wineyards
            Call SortWineyards()
            PrintWithPreview()
        Else
            Call SortWineyards()
            Call WriteAllWineyards()
        End If
        ' Printing all wineries moves rsWineyards away from the selected winery, because
        ' BeginPrint rewinds it. SelectWinery therefore runs again when List1_1 has a selection.
        ' Frame5 is hidden after every branch.
        If List1_1.SelectedIndex >= 0 Then SelectWinery()
    End If
    Frame5.Visible = False
End Sub

''' <summary>
''' Only an OK from the print dialog leads to the preview, and the chosen printer stays on mPD, the
''' dialog's Document. The orientation follows Option0: portrait for one winery, landscape for all.
''' </summary>
Private Sub PrintWithPreview()
    Dim returnValue As Boolean
    Dim pdPrintDialog As New PrintDialog
    With pdPrintDialog
        .Document = mPD
        .AllowPrintToFile = False
        .AllowSomePages = False
        .AllowSelection = False
        .AllowCurrentPage = False
        .ShowHelp = False
        .ShowNetwork = True
        returnValue = (.ShowDialog() = System.Windows.Forms.DialogResult.OK)
    End With

    If returnValue = True Then 'Set document properties 

        If Option0.Checked Then
            mPD.DefaultPageSettings.Landscape = False
        Else
            mPD.DefaultPageSettings.Landscape = True
        End If

        Dim PPD As New PrintPreviewDialog
        With PPD
            .WindowState = FormWindowState.Maximized
            .Document = mPD
            mPD.PrintController = New Drawing.Printing.StandardPrintController ' the print dialog's controller would send the pages to the printer
            .ShowDialog()
        End With
    End If

End Sub

''' <summary>
''' Runs at the start of each pass of mPD, so each pass starts cPrint anew. The RecordCount check
''' keeps MoveFirst off an empty recordset.
''' </summary>
Private Sub mPD_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles mPD.BeginPrint
    cPrint.pStartDoc()
    ' All wineries are printed from the first each run; the preview's pass left them at the end.
    If Not Option0.Checked And rsWineyards.RecordCount > 0 Then rsWineyards.MoveFirst()
End Sub


Private Sub mPD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles mPD.PrintPage
    ' cPrint receives this page's arguments before the routine chosen by Option0 draws, so that
    ' routine draws onto this page.
    cPrint.PrintPage = e
    If Option0.Checked Then
        PrintWineyard()
    Else
        PrintAllWineyards()
    End If

End Sub


''' <summary>
''' Same steps as btnNewMap, but for Picture1 and the Picture field of the current
''' rsWineyardPictures row.
''' </summary>
Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
    Dim msBuffer As New System.IO.MemoryStream

    On Error Resume Next
    With Cmd1
        .FileName = "" 'no default File
        .Title = "Load Picture from disk"
        .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff; *.cmx; *.pcx; *.kdc)|*.bmp;*.jpg; *.jpeg; *.tif; *.tiff; *.gif; *.cmx; *.pcx; *.kdc"
        .FilterIndex = 1 'First Filter by Default
        .ShowDialog()

        If Len(.FileName) = 0 Then Exit Sub 'If there's no Filename Then Exit

        Err.Clear()
        curPicture = New Bitmap(.FileName)
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Information, "") : Exit Sub
        Picture1.Image = curPicture
        mRecipe.StretchSourcePictureFromPicture(curPicture, Picture1) 'res=2
        curPicture.Save(msBuffer, curPicture.RawFormat)
        abBytes = msBuffer.ToArray()
        rsWineyardPictures.Fields("Picture").AppendChunk(abBytes)
        rsWineyardPictures.Update()

    End With

End Sub

''' <summary>
''' The current record is saved before the fields are cleared. boolNewRecord is set only afterwards,
''' so the save still sees the flag as it was for the previous record.
''' </summary>
Private Sub btnNewPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewPic.Click
    Call SavePictureRecord()
    Call ClearPictureFields()
    boolNewRecord = True
    txtPic0.Focus()
End Sub

Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
    ' Clearing first means that an empty Picture1 leaves the clipboard empty, not holding an older
    ' copy.
    My.Computer.Clipboard.Clear()
    If Picture1.Image IsNot Nothing Then
        My.Computer.Clipboard.SetImage(Picture1.Image)
    End If

End Sub

Private Sub btnDeletePic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePic.Click
    Dim myMsg, myStyle, myTitle, myResponse, myHelpFile

    On Error Resume Next

    On Error Resume Next
    myMsg = "Do you really want to delete this Wineyard Picture record ?"
    myStyle = vbYesNo + vbQuestion + vbDefaultButton2  ' Define buttons.
    myTitle = "DELETE RECORD"  ' Define title.

    ' Display message.
    myResponse = MsgBox(myMsg, myStyle, myTitle)
    If myResponse = vbYes Then    ' User chose Yes.
        ' On Yes the current row is deleted and List2 is reloaded. If List2 is then empty, setting
        ' index 0 fails and On Error Resume Next passes over it.
        rsWineyardPictures.Delete()
        Call LoadList2()  'there is only one record,a default one 
        List2.SelectedIndex = 0
    End If
    On Error Resume Next

End Sub

''' <summary>
''' Same steps as btnPasteMap, but for Picture1 and rsWineyardPictures, overwriting the same
''' TempPicture.bmp.
''' </summary>
Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
    Dim msBuffer As New System.IO.MemoryStream
    Dim Result() As Byte
    If Not My.Computer.Clipboard.GetImage() Is Nothing Then
        Picture1.Image = My.Computer.Clipboard.GetImage
        Picture1.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
        curPicture = New Bitmap(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
        curPicture.Save(msBuffer, curPicture.RawFormat)
        Result = msBuffer.ToArray()
        With rsWineyardPictures
            .Fields("Picture").AppendChunk(Result)
            .Update()
        End With
        mRecipe.StretchSourcePictureFromPicture(curPicture, Picture1) ' res = 1
    Else : MsgBox("The Clipbord does not contain any valid image!")
    End If
End Sub

Private Sub txtPic0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPic0.TextChanged
End Sub
End Class
