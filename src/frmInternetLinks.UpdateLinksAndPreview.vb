' Handles the internet-links form: saves edited link fields back to the shared rsInternetLinks
' recordset, keeps parallel lists in step with the visible ones, and prints or previews the
' current link. Selection handlers follow a save-then-move order. Pending edits are written to the
' current record before ClearLinks, SelectThisLink or SelectType move to another entry. PrintShown
' lays out the current link record with captions taken from rsLanguage through cPrint.
' PrintWithPreview sends mPD through a printer dialog and then a preview.
Imports System.Drawing.Printing


Partial Public Class frmInternetLinks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every editor control into the current rsInternetLinks record and saves it. An empty
    ''' Text1_0 means nothing is written. Because of On Error Resume Next, a field assignment that
    ''' fails is skipped without notice.
    ''' </summary>
    Private Sub UpdateLinks()
        Dim rs As ADODB.Recordset
        On Error Resume Next
        If Len(Text1_0.Text) = 0 Then Exit Sub
        rs = rsInternetLinks
        ' Non-numeric input leaves the stored ID as it was. For example, "abc" keeps the old
        ' LinkGroupID, while "12" stores 12.
        If IsNumeric(txtGroup1.Text) Then rs.Fields("LinkGroupID").Value = CLng(txtGroup1.Text)
        rs.Fields("LinkGroupName").Value = cboGroup_1.Text
        If IsNumeric(txtType1.Text) Then rs.Fields("LinkTypeID").Value = CLng(txtType1.Text)
        rs.Fields("LinkTypeName").Value = cboType_1.Text
        rs.Fields("LinkLanguage").Value = cboLanguage_1.Text
        rs.Fields("LinkCountry").Value = cboCountry_1.Text
        rs.Fields("LinkName").Value = Text1_0.Text
        rs.Fields("LinkHyper").Value = Text1_1.Text
        rs.Fields("LinkNote").Value = Text1_2.Text
        rs.Fields("LinkUserName").Value = Text1_3.Text
        rs.Fields("LinkPassWord").Value = Text1_4.Text
        ' Text that isn't a date is ignored, so a blank or mistyped date keeps the value already
        ' stored.
        If IsDate(Text1_5.Text) Then
            rs.Fields("LinkInDatabase").Value = Text1_5.Text
        End If
        If IsDate(Text1_6.Text) Then
            rs.Fields("LinkLastUsed").Value = Text1_6.Text
        End If
        If Check1.Checked Then
            rs.Fields("LinkFavourite").Value = True
        Else
            rs.Fields("LinkFavourite").Value = False
        End If
        If Check2.Checked Then
            rs.Fields("LinkInWebBrowser").Value = True
        Else
            rs.Fields("LinkInWebBrowser").Value = False
        End If
        ' Clearing here means the check below reacts only to Update, not to earlier skipped
        ' assignment errors.
        Err.Clear()
        rs.Update()
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Information, "")
            ' Discards the pending field changes so the record keeps its saved values after a
            ' failed Update.
            rs.CancelUpdate()
        End If
        rs = Nothing
    End Sub

    Private Sub lstType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstType.Click
        Dim rs As ADODB.Recordset
        ' Edits to the type text boxes are saved to the current type record before the selection
        ' changes. The flag is reset so the same edit isn't written twice.
        If boolTypeChanged Then
            rs = rsInternetType
            rs.Fields("TypeTextEnglish").Value = txtType_0.Text
            rs.Fields("TypeTextYourLanguage").Value = txtType_1.Text
            rs.Update()
            rs = Nothing
            boolTypeChanged = False
        End If
        ' The parallel list lstType_1 gets the same index. The text boxes are refilled only when
        ' SelectType returns True.
        lstType_1.SelectedIndex = lstType.SelectedIndex
        If SelectType() Then
            rs = rsInternetType
            txtType_0.Text = rs.Fields("TypeTextEnglish").Value
            txtType_1.Text = rs.Fields("TypeTextYourLanguage").Value
            rs = Nothing
        End If
    End Sub

    Private Sub cboGroup_0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGroup_0.SelectedIndexChanged
        ' Same index pairing as for types. LoadType runs only when SelectType succeeds.
        listGroup0.SelectedIndex = cboGroup_0.SelectedIndex
        If SelectType() Then LoadType()
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        ' The order matters: the current record is saved before the fields are cleared and the
        ' selection moves, otherwise unsaved edits would be lost.
        UpdateLinks()
        ClearLinks()
        List1_1.SelectedIndex = List1.SelectedIndex
        If SelectThisLink() Then ShowLinks()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Printing does not start here; this only makes Frame7 visible.
        Frame7.Visible = True
    End Sub


    ' Show the printer dialog and print 
    ' if the user clicks OK.

    Private Sub PrintWithPreview()
        Dim print_ok As Boolean
        ' Let the user select the printer settings.
        Dim dlg_print As New PrintDialog
        Dim dlg As PrintPreviewDialog
        With dlg_print
            ' Both dialogs use the same mPD, so printer settings chosen here carry into the
            ' preview.
            .Document = mPD
            .AllowPrintToFile = False
            .AllowSomePages = False
            .AllowSelection = False
            .AllowCurrentPage = False

            .ShowHelp = False

            ' Display these if desired.
            .ShowNetwork = True

            ' Display the dialog.
            print_ok = .ShowDialog() = DialogResult.OK
        End With
        ' The preview opens only after OK; cancelling the printer dialog produces nothing.
        If print_ok Then
            dlg = New PrintPreviewDialog()

            With dlg
                .WindowState = FormWindowState.Maximized
                .Document = mPD
                mPD.PrintController = New StandardPrintController ' the print dialog's controller would send the pages to the printer
                .ShowDialog()
            End With
        End If
    End Sub


    ''' <summary>
    ''' Each field is printed as a caption from rsLanguage at position 30, followed by its value at
    ''' 200. Appending "" turns a Null field into an empty string before printing.
    ''' </summary>
    Private Sub PrintShown()
        With cPrint
            .pStartDoc()
            .FontSize = 12
            .pBox(, , , 90, 12640511)
            .pPrint("")
            .FontBold = True
            .pPrint(rsLanguage.Fields("Label11").Value, 30, True)
            .FontBold = False
            .pPrint(rsInternetLinks.Fields("LinkName").Value & "", 200)
            .FontBold = True
            .pPrint(rsLanguage.Fields("Label6").Value, 30, True)
            .FontBold = False
            .pPrint(rsInternetLinks.Fields("LinkLanguage").Value & "", 200)
            .FontBold = True
            .pPrint(rsLanguage.Fields("Label5").Value, 30, True)
            .FontBold = False
            .pPrint(rsInternetLinks.Fields("LinkCountry").Value & "", 200)
            .pPrint("")
            .FontSize = 10
            .pDoubleLine()
            .pPrint("")
            .pPrint(rsLanguage.Fields("Label12").Value, 30, True)
            .pPrint(rsInternetLinks.Fields("LinkHyper").Value & "", 200)
            .pPrint(rsLanguage.Fields("Label13").Value, 30, True)
            .pPrint(rsInternetLinks.Fields("LinkUserName").Value & "", 200)
            .pPrint(rsLanguage.Fields("Label14").Value, 30, True)
            .pPrint(rsInternetLinks.Fields("LinkPassWord").Value & "", 200)
            .pPrint(rsLanguage.Fields("Label16").Value, 30, True)
            ' Dates print as dd.MM.yyyy. A non-date prints an empty value so the caption still has
            ' a line beside it.
            If IsDate(rsInternetLinks.Fields("LinkInDatabase").Value) Then
                .pPrint(Format(rsInternetLinks.Fields("LinkInDatabase").Value, "dd.MM.yyyy"), 200)
            Else
                .pPrint("", 200)
            End If
            .pPrint(rsLanguage.Fields("Label17").Value, 30, True)
            If IsDate(rsInternetLinks.Fields("LinkLastUsed").Value) Then
                .pPrint(Format(rsInternetLinks.Fields("LinkLastUsed").Value, "dd.MM.yyyy"), 200)
            Else
                .pPrint("", 200)
            End If
            .pPrint("")
            ' If the page is full before the note, the footer is written first and then a new page
            ' begins.
            If .pEndOfPage() Then
                .pFooter("")
                .pNewPage()
            End If
            .pPrint(rsLanguage.Fields("Label15").Value, 30, False)
            .pPrint(Trim(rsInternetLinks.Fields("LinkNote").Value & ""), 30)
            ' The footer and end of document run only when no further pages are pending.
            If Not .HasMorePages Then
                cPrint.pFooter("")
                cPrint.pEndDoc()
            End If
        End With
    End Sub

End Class
