' Builds a wine list or a single-wine sheet, either as a print preview or as a new Word document,
' chosen with two groups of option buttons. Load opens every recordset, and Activated fills the
' combos and applies the captions for the language in m_FileExt. The print button picks the rows
' into rsWines, sets strType and iPrint, and then calls a preview routine or a Word writer before
' the form closes. In preview, mPD raises BeginPrint to rewind rsWines, then raises PrintPage,
' which dispatches on iPrint to PrintRecordset or PrintShownWine. Both of these draw through
' cPrint, so the selection step must always run before mPD starts printing.
Imports ADODB
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop


Public Class frmPrintWines
    'My recordsets
    Private rsWines As ADODB.Recordset
    ''' <summary>
    ''' Reopened for one wine at a time, by SelectWineText for each list row or by SelectOne for the
    ''' shown wine. It supplies price, description, review and supplier fields.
    ''' </summary>
    Private rsWineText As ADODB.Recordset
    ''' <summary>
    ''' Rows are read in WineRegion order, so their LineCounter values line up with the region names
    ''' by index.
    ''' </summary>
    Private rsWineRegion As ADODB.Recordset
    Private rsWineBrand As ADODB.Recordset
    Private rsWineType As ADODB.Recordset
    ''' <summary>
    ''' Only its UseWord field is read, to choose the default output option on activation.
    ''' </summary>
    Private rsMyRec As ADODB.Recordset
    Private rsCountry As ADODB.Recordset
    ''' <summary>
    ''' Texts from the frmWines language table. ReadText leaves its cursor on the row for m_FileExt,
    ''' and the Word and single-wine layouts read their Label captions from that current row.
    ''' </summary>
    Private rsLanguage2 As ADODB.Recordset
    ''' <summary>
    ''' Texts from this form's own language table, used to caption the controls.
    ''' </summary>
    Private rsLanguage As ADODB.Recordset

    'My variables
    Private strSql As String
    Private strFileName As String
    ''' <summary>
    ''' Set by the print button before any output: 2 to 6 for the list layouts (country, region,
    ''' brand, type, all) and 7 for the single wine. PrintPage reads it.
    ''' </summary>
    Private iPrint As Integer
    ''' <summary>
    ''' Title text printed at the top of the list and typed into the Word header.
    ''' </summary>
    Private strType As String
    ''' <summary>
    ''' Copy of the displayed bottle picture, written to a file before it is printed.
    ''' </summary>
    Private curPicture As Bitmap

    'My classes
    Private cPrint As New cPrintClass

    'My Printer
    Private WithEvents mPD As New PrintDocument

    ''' <summary>
    ''' Called once per page from mPD_PrintPage. It resumes at the current rsWines row, which
    ''' BeginPrint rewound to the first row. Each page gets the title and the column headings, then
    ''' rows until cPrint reports that the page is full. On Error Resume Next makes any failing
    ''' field read or draw skip just that statement.
    ''' </summary>
    Private Sub PrintRecordset()
        On Error Resume Next

        With cPrint
            ' Title line at size 10, followed by a blank line.
            .FontSize = 10
            .pPrint(strType, 30, False)
            .pPrint(" ", -1, False)

            'Heading
            .FontBold = True
            ' In every row, each call except the last passes True and the row's final call passes
            ' False. The body rows below keep the same pattern and the same second arguments as
            ' these headings.
            .pPrint("Wine Name", 30, True)
            .pPrint("Wine Country", 350, True)
            .pPrint("Wine Region", 450, True)
            .pPrint("Wine Brand", 550, True)
            .pPrint("Wine Type", 680, True)
            .pRightJust("Price", 950, False)
            .pDoubleLine(-1, -1, 1, True)

            'Print all wines
            .FontBold = False
            ' Body rows use a smaller, non-bold font than the heading.
            .FontSize = 8

            .pPrint(" ", -1, False)

            Do Until rsWines.EOF
                ' Appending "" turns a Null field into an empty string, so a missing value prints
                ' as blank instead of raising an error.
                .pPrint(rsWines.Fields("WineName").Value & "", 30, True)
                .pPrint(rsWines.Fields("WineCountry").Value & "", 350, True)
                .pPrint(rsWines.Fields("WineRegion").Value & "", 450, True)
                .pPrint(rsWines.Fields("WineBrand").Value & "", 550, True)
                .pPrint(rsWines.Fields("WineType").Value & "", 680, True)
                'Get Price
                If SelectWineText() Then
                    ' SelectWineText has just reopened rsWineText for this row's WineCounter. The
                    ' price uses "#,#0.00", so 1234.5 becomes "1,234.50", followed by the unit and
                    ' the revision date in brackets.
                    .pRightJust(Format$(rsWineText.Fields("WinePrice").Value, "#,#0.00") & " " _
                    & rsWineText.Fields("WinePriceDim").Value & "    (" _
                    & Format$(rsWineText.Fields("WinePriceRevised").Value, mRecipe.m_strDateFormat) & ")", 950, False)
                Else
                    ' When the wine has no WineText row, the text "0.00" is printed in place of a
                    ' price.
                    .pRightJust("0.00", 850, False)
                End If

                'Check for end of page
                If .pEndOfPage() Then
                    ' Page is full. Move past the printed row and exit without ending the document, so
                    ' the next PrintPage call goes on with the remaining rows.
                    .pFooter("")
                    .pNewPage()
                    rsWines.MoveNext()
                    Exit Do
                Else
                    ' Advance to the next wine while the page still has room.
                    rsWines.MoveNext()
                End If
            Loop


            ' The footer and the end of the document are written only when cPrint reports no
            ' further pages. This is the call where the loop reached EOF without a page break.
            If .HasMorePages = False Then
                'End Of Sheet
                .pFooter("")
                .pEndDoc()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Requeries the type, brand, region and country tables in sorted order and refills their
    ''' combos. Open is given no connection, so each recordset uses the one it was given in Load. If
    ''' a table is empty, MoveFirst fails silently and the loop sees EOF at once, which leaves that
    ''' combo empty.
    ''' </summary>
    Private Sub LoadCombo()
        On Error Resume Next

        'Fill combos with database items
        If rsWineType.State Then rsWineType.Close()
        ' The Wine connection supplies type, brand and region; the Main connection supplies
        ' country, matching how Load opened them.
        strSql = "SELECT * FROM WineType ORDER BY WineType"
        rsWineType.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        rsWineType.MoveFirst()
        cboType.Items.Clear()
        Do While Not rsWineType.EOF
            cboType.Items.Add(rsWineType.Fields("WineType").Value)
            rsWineType.MoveNext()
        Loop

        If rsWineBrand.State Then rsWineBrand.Close()
        strSql = "SELECT * FROM WineBrand ORDER BY WineBrand"
        rsWineBrand.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        rsWineBrand.MoveFirst()
        cboBrand.Items.Clear()
        Do While Not rsWineBrand.EOF
            cboBrand.Items.Add(rsWineBrand.Fields("WineBrand").Value)
            rsWineBrand.MoveNext()
        Loop

        ' cboRegion and lstRegion are cleared and filled in the same loop, so entry i in the name
        ' combo and entry i in the LineCounter list belong to the same region.
        cboRegion.Items.Clear()
        lstRegion.Items.Clear()
        If rsWineRegion.State Then rsWineRegion.Close()
        strSql = "SELECT * FROM WineRegion ORDER BY WineRegion"
        rsWineRegion.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        rsWineRegion.MoveFirst()
        Do While Not rsWineRegion.EOF
            cboRegion.Items.Add(rsWineRegion.Fields("WineRegion").Value)
            ' Region ids are stored as Long so that SelectOneRegion can read them back with CLng.
            lstRegion.Items.Add(CLng(rsWineRegion.Fields("LineCounter").Value))
            rsWineRegion.MoveNext()
        Loop

        If rsCountry.State Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        rsCountry.MoveFirst()
        cboCountry.Items.Clear()
        Do While Not rsCountry.EOF
            cboCountry.Items.Add(rsCountry.Fields("Country").Value)
            rsCountry.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' Finds the row for language m_FileExt in both language tables. When the row exists in
    ''' rsLanguage, the form and control captions are applied from it. Otherwise rsLanguage is
    ''' handed to MakeNewRecordset with "English" and m_FileExt.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next

        Dim bolFound As Boolean

        ' This scan matters only for where it leaves the cursor: on the matching row, or at EOF
        ' when no row matches. Later Label reads use that row.
        With rsLanguage2
            bolFound = False
            .MoveFirst()
            'Find the language
            Do While Not .EOF
                ' Language rows are matched on exact equality with m_FileExt.
                If .Fields("Language").Value = m_FileExt Then
                    bolFound = True
                    Exit Do
                End If
                .MoveNext()
            Loop
        End With


        With rsLanguage
            bolFound = False
            .MoveFirst()
            'Find the language
            Do While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
                    bolFound = True
                    Exit Do
                End If
                .MoveNext()
            Loop

            If bolFound Then
                ' Field names such as "Option1(1)" carry the captions for the controls named
                ' Option1_1 and so on.
                Me.Text = .Fields("Form").Value
                Option1_1.Text = .Fields("Option1(1)").Value
                Option1_2.Text = .Fields("Option1(2)").Value
                Option1_3.Text = .Fields("Option1(3)").Value
                Option1_4.Text = .Fields("Option1(4)").Value
                Option1_5.Text = .Fields("Option1(5)").Value
                Option1_6.Text = .Fields("Option1(6)").Value
                FrameCountry.Text = .Fields("FrameCountry").Value
                FrameType.Text = .Fields("FrameType").Value
                FrameBrand.Text = .Fields("FrameBrand").Value
                FrameRegion.Text = .Fields("FrameRegion").Value
                btnPrint.Text = .Fields("btnPrint").Value
                Option2_0.Text = .Fields("Option2(0)").Value
                Option2_1.Text = .Fields("Option2(1)").Value
                .Update()
            Else
                'Make the new language
                MakeNewRecordset(rsLanguage, "English", m_FileExt)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same query and fill as the country part of LoadCombo, on its own.
    ''' </summary>
    Private Sub LoadCountry()
        On Error Resume Next

        cboCountry.Items.Clear()
        If rsCountry.State Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        With rsCountry
            .MoveFirst()
            Do While Not .EOF
                cboCountry.Items.Add(.Fields("Country").Value)
                .MoveNext()
            Loop
        End With
    End Sub


    ''' <summary>
    ''' Activated fires each time the form regains focus, so the combos are requeried and the
    ''' captions are reapplied on every activation.
    ''' </summary>
    Private Sub frmPrintWines_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next

        LoadCombo()
        ReadText()

        'Print options
        If rsMyRec.Fields("UseWord").Value Then
            ' A true UseWord preselects Word output; otherwise the preview is preselected.
            Option2_1.Checked = True
        Else
            Option2_0.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Refills the region names from the current contents of rsWineRegion without reopening it, and
    ''' leaves lstRegion as it is.
    ''' </summary>
    Private Sub LoadRegion()
        On Error Resume Next

        cboRegion.Items.Clear()

        'Fill the combos
        With rsWineRegion
            .MoveFirst()
            Do While Not .EOF
                cboRegion.Items.Add(.Fields("WineRegion").Value)
                .MoveNext()
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Refills the brand names from the current contents of rsWineBrand without reopening it.
    ''' </summary>
    Private Sub LoadBrand()
        On Error Resume Next

        cboBrand.Items.Clear()

        'Fill the combos
        With rsWineBrand
            .MoveFirst()
            Do While Not .EOF
                cboBrand.Items.Add(.Fields("WineBrand").Value)
                .MoveNext()
            Loop
        End With
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets the later Close calls still run when one recordset is already
    ''' closed or was never opened.
    ''' </summary>
    Private Sub frmPrintWines_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        rsWines.Close()
        rsWineText.Close()
        rsWineBrand.Close()
        rsWineType.Close()
        rsWineRegion.Close()
        rsCountry.Close()
        rsMyRec.Close()
        rsLanguage.Close()
        rsLanguage2.Close()
    End Sub

    ''' <summary>
    ''' Opens each table by name with a static cursor. Wine data comes from m_ConWine, settings and
    ''' countries from m_ConMain, and captions from m_ConLanguage. Later SQL reopens rely on the
    ''' connections attached here.
    ''' </summary>
    Private Sub frmPrintWines_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsWines = New ADODB.Recordset
            rsWines.Open("Wine", m_ConWine, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsWineText = New ADODB.Recordset
            rsWineText.Open("WineText", m_ConWine, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsWineBrand = New ADODB.Recordset
            rsWineBrand.Open("WineBrand", m_ConWine, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsWineType = New ADODB.Recordset
            rsWineType.Open("WineType", m_ConWine, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsWineRegion = New ADODB.Recordset
            rsWineRegion.Open("WineRegion", m_ConWine, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsMyRec = New ADODB.Recordset
            ' MyRec and Country are read through the Main connection, not the Wine one.
            rsMyRec.Open("MyRec", m_ConMain, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsLanguage = New ADODB.Recordset
            ' This form's captions come from its own table; rsLanguage2 borrows the frmWines table
            ' for the field labels.
            rsLanguage.Open("frmPrintWines", m_ConLanguage, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsLanguage2 = New ADODB.Recordset
            rsLanguage2.Open("frmWines", m_ConLanguage, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        Catch ex As Exception
            ' The first failing open shows its message and closes the form, and the recordsets
            ' after it are never created.
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try

    End Sub
    ''' <summary>
    ''' The six selection options are kept mutually exclusive by hand. Checking one clears the other
    ''' five and moves focus to the combo that supplies its filter value.
    ''' </summary>
    Private Sub Option1_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1_2.CheckedChanged
        If Option1_2.Checked Then
            cboRegion.Focus()
            Option1_1.Checked = False
            Option1_3.Checked = False
            Option1_4.Checked = False
            Option1_5.Checked = False
            Option1_6.Checked = False
        End If
    End Sub

    Private Sub Option1_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1_3.CheckedChanged
        If Option1_3.Checked Then
            cboBrand.Focus()
            Option1_1.Checked = False
            Option1_2.Checked = False
            Option1_4.Checked = False
            Option1_5.Checked = False
            Option1_6.Checked = False
        End If
    End Sub

    Private Sub Option1_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1_4.CheckedChanged
        If Option1_4.Checked Then
            cboType.Focus()
            Option1_1.Checked = False
            Option1_2.Checked = False
            Option1_3.Checked = False
            Option1_5.Checked = False
            Option1_6.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Options 5 and 6 need no combo, so they only clear the others.
    ''' </summary>
    Private Sub Option1_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1_5.CheckedChanged
        If Option1_5.Checked Then
            Option1_1.Checked = False
            Option1_2.Checked = False
            Option1_3.Checked = False
            Option1_4.Checked = False
            Option1_6.Checked = False
        End If
    End Sub

    Private Sub Option1_6_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1_6.CheckedChanged
        If Option1_6.Checked Then
            Option1_1.Checked = False
            Option1_2.Checked = False
            Option1_3.Checked = False
            Option1_4.Checked = False
            Option1_5.Checked = False
        End If
    End Sub

    Private Sub Option1_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1_1.CheckedChanged
        If Option1_1.Checked Then
            cboCountry.Focus()
            Option1_2.Checked = False
            Option1_3.Checked = False
            Option1_4.Checked = False
            Option1_5.Checked = False
            Option1_6.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' First builds the heading text from the checked option, then runs the matching select routine
    ''' and sends its rows either to a preview or to Word.
    ''' </summary>
    Private Sub btnPrint_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        'Printing type for the document
        Select Case True
            ' Select Case True takes the first option whose Checked is True. Example: with
            ' Option1_3 checked and "Acme" in cboBrand, strType is "Print all wines, one Brand =
            ' Acme".
            Case Option1_1.Checked
                strType = "Print all wines, one Country = " & cboCountry.Text
            Case Option1_2.Checked
                strType = "Print all wines, one Region = " & cboRegion.Text
            Case Option1_3.Checked
                strType = "Print all wines, one Brand = " & cboBrand.Text
            Case Option1_4.Checked
                strType = "Print all wines, one Type = " & cboType.Text
            Case Option1_5.Checked
                strType = "Print all wines"
            Case Option1_6.Checked
                strType = "Print the shown wine"
        End Select

        'Output selected recordsets
        If Option2_0.Checked Then
            ' Output happens only when the select routine returns True, so an empty filter or no
            ' matching wines gives no output.
            If Option1_1.Checked Then
                iPrint = 2
                If SelectOneCountry() Then PrintPreviewLandscape()
            End If
            If Option1_2.Checked Then
                iPrint = 3
                If SelectOneRegion() Then PrintPreviewLandscape()
            End If
            If Option1_3.Checked Then
                iPrint = 4
                If SelectOneBrand() Then PrintPreviewLandscape()
            End If
            If Option1_4.Checked Then
                iPrint = 5
                If SelectOneType() Then PrintPreviewLandscape()
            End If
            If Option1_5.Checked Then
                iPrint = 6
                If SelectAll() Then PrintPreviewLandscape()
            End If
            If Option1_6.Checked Then
                iPrint = 7
                ' The single-wine path ignores the result of SelectOne and always opens the
                ' preview.
                SelectOne()
                PrintPreview()
            End If
        Else
            'Print via MS Word
            If Option1_1.Checked Then
                iPrint = 2
                If SelectOneCountry() Then WriteRecordsetWord()
            End If
            If Option1_2.Checked Then
                iPrint = 3
                If SelectOneRegion() Then WriteRecordsetWord()
            End If
            If Option1_3.Checked Then
                iPrint = 4
                If SelectOneBrand() Then WriteRecordsetWord()
            End If
            If Option1_4.Checked Then
                iPrint = 5
                If SelectOneType() Then WriteRecordsetWord()
            End If
            If Option1_5.Checked Then
                iPrint = 6
                If SelectAll() Then WriteRecordsetWord()
            End If
            If Option1_6.Checked Then
                iPrint = 7
                SelectOne()
                WriteShownWine()
            End If
        End If

        ' The form closes after output. Any preview dialog was modal and has already finished,
        ' while a Word window stays open.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts Word and creates a new document. It puts the title and a one-row heading table into
    ''' the page header, then fills a body table with one row per wine in rsWines, including the
    ''' price from rsWineText where a WineText row exists.
    ''' </summary>
    Private Sub WriteRecordsetWord()
        On Error Resume Next

        Dim i As Integer
        Dim tblMain As Word.Table
        Dim tblSub As Word.Table
        Dim rng As Word.Range

        ' CreateObject starts a new Word instance on each call, held in m_wdApp.
        m_wdApp = CreateObject("word.application")
        With m_wdApp
            Dim D As Word.Document
            D = .Documents.Add()
            .Application.Visible = True

            ' Switch to the page header.
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader

            .ActiveWindow.Selection.TypeParagraph()

            .ActiveWindow.Selection.Font.Size = 8
            .ActiveWindow.Selection.TypeParagraph()

            ' Add a title to the document.
            .Selection.TypeText(strType)
            .ActiveWindow.Selection.TypeParagraph()

            'Add a new paragraph
            rng = D.Paragraphs.Add.Range

            ' Add the heading table with one row and six columns
            tblMain = rng.Tables.Add(.Selection.Range, 1, 6)

            ' Only the heading table gets a single outside border.
            tblMain.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle

            ' The captions come from the current rsLanguage2 row: Label12, 7, 8, 9, 10 and 13 head
            ' the name, country, region, brand, type and price columns, in the same order as the
            ' body cells.
            tblMain.Cell(1, 1).Range.Text = rsLanguage2.Fields("Label12").Value
            tblMain.Cell(1, 2).Range.Text = rsLanguage2.Fields("Label7").Value
            tblMain.Cell(1, 3).Range.Text = rsLanguage2.Fields("Label8").Value
            tblMain.Cell(1, 4).Range.Text = rsLanguage2.Fields("Label9").Value
            tblMain.Cell(1, 5).Range.Text = rsLanguage2.Fields("Label10").Value
            tblMain.Cell(1, 6).Range.Text = rsLanguage2.Fields("Label13").Value

            ' Switch to the main document.
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument
            .ActiveWindow.Selection.Font.Size = 8

            ' Add a table with one row for each wine.
            tblSub = rng.Tables.Add(.Selection.Range, rsWines.RecordCount, 6)

            ' i is the 1-based Word table row written for the current wine.
            i = 1
            'Loop through the recordset
            With rsWines
                .MoveFirst()
                ' The static cursor makes RecordCount exact, so the table sized from it has one
                ' row for each wine the loop visits.
                Do While Not .EOF
                    tblSub.Cell(i, 1).Range.Text = .Fields("WineName").Value & ""
                    tblSub.Cell(i, 2).Range.Text = .Fields("WineCountry").Value & ""
                    tblSub.Cell(i, 3).Range.Text = .Fields("WineRegion").Value & ""
                    tblSub.Cell(i, 4).Range.Text = .Fields("WineBrand").Value & ""
                    tblSub.Cell(i, 5).Range.Text = .Fields("WineType").Value & ""
                    ' When no WineText row exists, the price cell is left empty.
                    If SelectWineText() Then
                        tblSub.Cell(i, 6).Range.Text = Format$(rsWineText.Fields("WinePrice").Value, "#,#0.00") _
                        & " " & rsWineText.Fields("WinePriceDim").Value
                    End If
                    i = i + 1

                    .MoveNext()
                Loop
            End With

        End With
    End Sub

    ''' <summary>
    ''' Shows the printer dialog bound to mPD; Cancel ends without output. On OK, it switches mPD to
    ''' landscape and opens a maximized preview, which renders the pages by raising BeginPrint and
    ''' PrintPage.
    ''' </summary>
    Private Sub PrintPreviewLandscape()
        Dim pd As New PrintDialog
        Dim pdl As DialogResult
        Dim pp As PrintPreviewDialog
        'Chose type of printer
        With pd
            .Document = mPD
            .AllowPrintToFile = False
            .AllowSomePages = False
            .AllowSelection = False
            .AllowCurrentPage = False
            .ShowHelp = False
            .ShowNetwork = True

            'Display then print
            pdl = pd.ShowDialog()
        End With
        If pdl = Windows.Forms.DialogResult.OK Then
            ' Landscape is set only after the dialog, so it applies on top of whatever printer
            ' settings the user picked.
            mPD.DefaultPageSettings.Landscape = True
            pp = New PrintPreviewDialog

            'Maximize the preview screen
            With pp
                .WindowState = FormWindowState.Maximized
                .Document = mPD
                mPD.PrintController = New StandardPrintController ' the print dialog's controller would send the pages to the printer
                .ShowDialog()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Same flow as PrintPreviewLandscape, but the page orientation is left as mPD already has it.
    ''' </summary>
    Private Sub PrintPreview()
        Dim pd As New PrintDialog
        Dim pdl As DialogResult
        Dim pp As PrintPreviewDialog

        'Chose type of printer
        With pd
            .Document = mPD
            .AllowPrintToFile = False
            .AllowSomePages = False
            .AllowSelection = False
            .AllowCurrentPage = False
            .ShowHelp = False
            .ShowNetwork = True

            'Display then print
            pdl = pd.ShowDialog()
        End With
        If pdl = Windows.Forms.DialogResult.OK Then
            pp = New PrintPreviewDialog
            'Maximize the preview screen
            With pp
                .WindowState = FormWindowState.Maximized
                .Document = mPD
                mPD.PrintController = New StandardPrintController ' the print dialog's controller would send the pages to the printer
                .ShowDialog()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Returns False without touching rsWines when no country is entered. Otherwise it reloads
    ''' rsWines with that country's wines sorted by name.
    ''' </summary>
    Private Function SelectOneCountry() As Boolean
        Try
            SelectOneCountry = False
            'Check that a Country is entered
            If Len(cboCountry.Text) = 0 Then Exit Function
            ' rsWines must be closed before it can be reopened with new SQL; it keeps its
            ' connection from Load.
            If rsWines.State Then rsWines.Close()

            strSql = "SELECT * FROM Wine WHERE Trim(WineCountry) ="
            ' Both sides are trimmed, and double quotes in the text are doubled inside the quoted
            ' literal. Example: Chile gives WHERE Trim(WineCountry) ="Chile", and a"b gives
            ' ="a""b".
            strSql = strSql & Chr(34) & Replace(Trim$(cboCountry.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " ORDER BY WineName"
            rsWines.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            ' MoveFirst raises an error on an empty result, so a country with no wines goes to the
            ' Catch and returns False.
            rsWines.MoveFirst()
            SelectOneCountry = True
        Catch ex As Exception
            Err.Clear()
            SelectOneCountry = False
        End Try
    End Function
    ''' <summary>
    ''' Filters on the region id rather than the name: it uses the lstRegion entry that
    ''' cboRegion_SelectedIndexChanged selected. Example: choosing the fourth region selects
    ''' lstRegion index 3, and a LineCounter of 12 there gives WHERE CLng(WineRegionID) ="12".
    ''' </summary>
    Private Function SelectOneRegion() As Boolean
        Try
            SelectOneRegion = False
            'Check that a Region is entered
            If Len(cboRegion.Text) = 0 Then Exit Function
            If rsWines.State Then rsWines.Close()

            strSql = "SELECT * FROM Wine WHERE CLng(WineRegionID) ="
            ' When no list entry is selected, SelectedItem is Nothing and CLng of it gives 0.
            strSql = strSql & Chr(34) & CStr(CLng(lstRegion.SelectedItem)) & Chr(34)
            strSql = strSql & " ORDER BY WineName"
            rsWines.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsWines.MoveFirst()
            SelectOneRegion = True
        Catch ex As Exception
            Err.Clear()
            SelectOneRegion = False
        End Try
    End Function
    ''' <summary>
    ''' Same flow as SelectOneCountry, with the trimmed brand text as the filter and quotes doubled.
    ''' </summary>
    Private Function SelectOneBrand() As Boolean
        Try
            SelectOneBrand = False
            'Check that a Brand is entered
            If Len(cboBrand.Text) = 0 Then Exit Function
            If rsWines.State Then rsWines.Close()

            strSql = "SELECT * FROM Wine WHERE Trim(WineBrand) ="
            strSql = strSql & Chr(34) & Replace(Trim(cboBrand.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " ORDER BY WineName"
            rsWines.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsWines.MoveFirst()
            SelectOneBrand = True
        Catch ex As Exception
            Err.Clear()
            SelectOneBrand = False
        End Try
    End Function
    ''' <summary>
    ''' Same flow as SelectOneCountry, with the trimmed type text as the filter and quotes doubled.
    ''' </summary>
    Private Function SelectOneType() As Boolean
        Try
            SelectOneType = False
            'Check that a Type is entered
            If Len(cboType.Text) = 0 Then Exit Function
            If rsWines.State Then rsWines.Close()

            strSql = "SELECT * FROM Wine WHERE Trim(WineType) ="
            strSql = strSql & Chr(34) & Replace(Trim(cboType.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " ORDER BY WineName"
            rsWines.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsWines.MoveFirst()
            SelectOneType = True
        Catch ex As Exception
            Err.Clear()
            SelectOneType = False
        End Try
    End Function
    ''' <summary>
    ''' Loads every wine, sorted by name. It returns False only when the open fails or the table is
    ''' empty, because MoveFirst raises on an empty table.
    ''' </summary>
    Private Function SelectAll() As Boolean
        Try
            If rsWines.State Then rsWines.Close()

            strSql = "SELECT * FROM Wine ORDER BY WineName"

            rsWines.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsWines.MoveFirst()
            SelectAll = True
        Catch ex As Exception
            Err.Clear()
            SelectAll = False
        End Try
    End Function

    ''' <summary>
    ''' Loads both the Wine row and the WineText row for the number in txtWineNumber. Both
    ''' single-wine layouts read rsWineText directly and never call SelectWineText.
    ''' </summary>
    Private Function SelectOne() As Boolean
        Try
            If rsWines.State Then rsWines.Close()

            strSql = "SELECT * FROM Wine WHERE CLng(WineCounter) ="
            ' CLng raises an error for non-numeric text, so a bad number returns False before any
            ' query runs.
            strSql = strSql & Chr(34) & CLng(txtWineNumber.Text) & Chr(34)
            rsWines.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsWines.MoveFirst()

            ' rsWineText is reopened after rsWines, so a wine with no WineText row leaves rsWines
            ' loaded but still returns False.
            If rsWineText.State Then rsWineText.Close()

            strSql = "SELECT * FROM WineText WHERE CLng(WineCounter) ="
            strSql = strSql & Chr(34) & CLng(txtWineNumber.Text) & Chr(34)
            rsWineText.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsWineText.MoveFirst()
            SelectOne = True
        Catch ex As Exception
            Err.Clear()
            SelectOne = False
        End Try
    End Function
    ''' <summary>
    ''' Types the shown wine into a new Word document as labelled lines, each made from a caption of
    ''' the current rsLanguage2 row, a space and the value. It uses the single rows that SelectOne
    ''' loaded.
    ''' </summary>
    Private Sub WriteShownWine()
        On Error Resume Next

        ' A new Word instance is started, and all text is typed at the current selection in order.
        m_wdApp = CreateObject("word.application")

        With m_wdApp

            .Application.Visible = True
            .Documents.Add()

            .Selection.TypeParagraph()
            .ActiveWindow.Selection.Font.Bold = True
            .ActiveWindow.Selection.Font.Size = 14
            ' Title line in bold size 14: the wine name with its country in brackets. The lines
            ' after it return to size 12.
            .Selection.TypeText(rsWines.Fields("WineName").Value & " (" & rsWines.Fields("WineCountry").Value & ")")

            .ActiveWindow.Selection.Font.Bold = False
            .ActiveWindow.Selection.Font.Size = 12
            .Selection.TypeParagraph()
            .Selection.TypeText(rsLanguage2.Fields("Label9").Value & " " & rsWines.Fields("WineBrand").Value)
            .Selection.TypeParagraph()
            .Selection.TypeText(rsLanguage2.Fields("Label10").Value & " " & rsWines.Fields("WineType").Value)
            .Selection.TypeParagraph()
            .Selection.TypeText(rsLanguage2.Fields("Label8").Value & " " & rsWines.Fields("WineRegion").Value)
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .ActiveWindow.Selection.Font.Size = 10
            .Selection.TypeText(rsLanguage2.Fields("Label11").Value & " " & rsWines.Fields("WineryName").Value)
            .Selection.TypeParagraph()
            .Selection.TypeText(rsLanguage2.Fields("Label15").Value)
            .Selection.TypeParagraph()
            .Selection.TypeText(rsWineText.Fields("WineDescription").Value)
            .Selection.TypeParagraph()

            .Selection.TypeText(rsLanguage2.Fields("Label20").Value & " " & rsWineText.Fields("WineReviewBy").Value)
            .Selection.TypeParagraph()

            .Selection.TypeText(rsLanguage2.Fields("Label13").Value & " " & rsWineText.Fields("WinePrice").Value _
            & " " & rsWineText.Fields("WinePriceDim").Value)
            .Selection.TypeParagraph()

            .Selection.TypeText(rsLanguage2.Fields("Label14").Value & " " & rsWineText.Fields("WinePriceQuant").Value _
            & " " & rsWineText.Fields("WinePriceQuantDim").Value)
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()

            .Selection.TypeText(rsLanguage2.Fields("Label17").Value & " " & rsWines.Fields("PercentAlcohol").Value _
            & " " & rsLanguage2.Fields("Label23").Value)
            .Selection.TypeParagraph()

            .Selection.TypeText(rsLanguage2.Fields("Label18").Value & " " & rsWines.Fields("PercentSugar").Value _
            & " " & rsLanguage2.Fields("Label24").Value)
            .Selection.TypeParagraph()

            .Selection.TypeText(rsLanguage2.Fields("Label19").Value & " " & rsWines.Fields("PercentAcid").Value _
            & " " & rsLanguage2.Fields("Label25").Value)
            .Selection.TypeParagraph()

            .Selection.TypeText(rsLanguage2.Fields("Label21").Value & " " & rsWineText.Fields("WineSupplierName").Value)
            .Selection.TypeParagraph()

            .Selection.TypeText(rsLanguage2.Fields("Label22").Value & " " & rsWineText.Fields("WinePurchaseNumber").Value)
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            ' The check reads the stored picture field, but the image pasted through the clipboard
            ' is the one shown in Picture1.
            If Not IsDBNull(rsWines.Fields("WineBottlePic").Value) Then
                My.Computer.Clipboard.SetImage(Picture1.Image)
                .Selection.Paste()
            End If


        End With
    End Sub

    ''' <summary>
    ''' The two output choices, preview or Word, clear each other the same way the selection options
    ''' do.
    ''' </summary>
    Private Sub Option2_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option2_0.CheckedChanged
        If Option2_0.Checked = True Then Option2_1.Checked = False
    End Sub

    Private Sub Option2_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option2_1.CheckedChanged
        If Option2_1.Checked = True Then Option2_0.Checked = False
    End Sub

    ''' <summary>
    ''' Runs at the start of every rendering pass, including the preview, so rsWines is rewound and
    ''' each pass starts from the first selected wine.
    ''' </summary>
    Private Sub mPD_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles mPD.BeginPrint
        cPrint.pStartDoc()
        ' PrintRecordset continues from the current row, so without this rewind a pass would begin
        ' where the last one stopped.
        rsWines.MoveFirst()
    End Sub

    ''' <summary>
    ''' cPrint receives each page's event arguments before any drawing, since all layouts draw
    ''' through it.
    ''' </summary>
    Private Sub mPD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles mPD.PrintPage
        cPrint.PrintPage = e

        ' Values 2 to 6 share the list layout and differ only in strType and the rows selected.
        ' Value 7 prints the single-wine sheet, and other values draw nothing.
        Select Case iPrint
            Case 2
                PrintRecordset()
            Case 3
                PrintRecordset()
            Case 4
                PrintRecordset()
            Case 5
                PrintRecordset()
            Case 6
                PrintRecordset()
            Case 7
                PrintShownWine()
        End Select
    End Sub

    ''' <summary>
    ''' Reloads rsWineText with the WineText row for the wine at the current rsWines position. It
    ''' returns False when there is no such row, because MoveFirst raises on the empty result, or
    ''' when WineCounter cannot be converted.
    ''' </summary>
    Private Function SelectWineText() As Boolean
        Try
            With rsWineText
                If .State Then .Close()

                strSql = "SELECT * FROM WineText WHERE CLng(WineCounter) ="
                ' Example: a current WineCounter of 57 gives WHERE CLng(WineCounter) ="57".
                strSql = strSql & Chr(34) & CLng(rsWines.Fields("WineCounter").Value) & Chr(34)
                .Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
                .MoveFirst()
            End With

            SelectWineText = True
        Catch ex As Exception
            Err.Clear()
            SelectWineText = False
        End Try
    End Function

    ''' <summary>
    ''' Lays out one page for the wine loaded by SelectOne: caption and value pairs from
    ''' rsLanguage2, rsWines and rsWineText, with the bottle picture, footer and document end. It
    ''' never asks for another page.
    ''' </summary>
    Private Sub PrintShownWine()
        On Error Resume Next

        With cPrint
            'Draw a box around
            .FontSize = 12
            .pBox(-1, -1, -1, 90, 12640511, -1, True)

            .pPrint(" ", -1, False)
            'Heading
            .FontBold = True
            ' Each pair prints the caption with True at 30, then the value with False at 200, the
            ' same True then False pattern as the list rows.
            .pPrint(rsLanguage2.Fields("Label12").Value, 30, True)
            .pPrint(rsWines.Fields("WineName").Value, 200, False)
            .pPrint(rsLanguage2.Fields("Label7").Value, 30, True)
            .pPrint(rsWines.Fields("WineCountry").Value & "", 200, False)
            .pPrint(rsLanguage2.Fields("Label8").Value, 30, True)
            .pPrint(rsWines.Fields("WineRegion").Value & "", 200, False)
            .FontBold = False
            .pPrint(" ", -1, False)

            'Draw the bitmap
            If Not IsDBNull(rsWines.Fields("WineBottlePic").Value) Then
                ' The displayed image is saved as TempPicture.bmp under m_Path and loaded back
                ' from that file for pPrintPicture. Each print overwrites the same file.
                curPicture = New Bitmap(Picture1.Image)
                curPicture.Save(IO.Path.Combine(m_Path, "TempPicture.bmp"))
                .pPrintPicture(Image.FromFile(IO.Path.Combine(m_Path, "TempPicture.bmp")), 550, .CurrentY, 220, 420, False, False)
                ' CurrentY is moved down by 220 after the picture is drawn.
                .CurrentY = .CurrentY + 220
            End If

            .pPrint(" ", -1, False)
            .pPrint(rsLanguage2.Fields("Label11").Value, 30, True)
            .pPrint(rsWines.Fields("WineryName").Value & "", 200, False)
            .pPrint(" ", -1, False)


            ' IsDate picks the price form. With a revision date it prints, for example, 12.5 with
            ' unit EUR as "12.50 EUR (" plus the date in m_strDateFormat and ")"; without one it
            ' prints just "12.50 EUR".
            .pPrint(rsLanguage2.Fields("Label13").Value, 30, True)
            If IsDate(rsWineText.Fields("WinePriceRevised").Value) Then
                'Print the original price and revised price
                .pPrint(Format$(rsWineText.Fields("WinePrice").Value, "#,#0.00") & " " _
                & rsWineText.Fields("WinePriceDim").Value & "" & " (" _
                & Format$(rsWineText.Fields("WinePriceRevised").Value, mRecipe.m_strDateFormat) & ")", 200, False)
            Else
                ' "#,#0.00" always shows two decimals and groups thousands, so 1500 prints as
                ' "1,500.00".
                .pPrint(Format$(rsWineText.Fields("WinePrice").Value, "#,#0.00") & " " _
                & rsWineText.Fields("WinePriceDim").Value & "", 200, False)
            End If


            .pPrint(rsLanguage2.Fields("Label14").Value, 30, True)
            .pPrint(Format$(rsWineText.Fields("WinePriceQuant").Value, "#,#0.00") & " " _
            & rsWineText.Fields("WinePriceQuantDim").Value, 200, False)
            .pPrint(" ", -1, False)


            .pPrint(rsLanguage2.Fields("Label16").Value, 30, True)
            .pPrint(rsWineText.Fields("WineBlend").Value & "", 200, False)

            .pPrint(rsLanguage2.Fields("Label17").Value, 30, True)
            ' Percentages use "0.00", so 13 prints as "13.00", followed by the unit caption.
            .pPrint(Format$(rsWines.Fields("PercentAlcohol").Value, "0.00") & " " _
            & rsLanguage2.Fields("Label23").Value, 200, False)


            .pPrint(rsLanguage2.Fields("Label18").Value, 30, True)
            .pPrint(Format$(rsWines.Fields("PercentSugar").Value, "0.00") & " " _
            & rsLanguage2.Fields("Label24").Value, 200, False)


            .pPrint(rsLanguage2.Fields("Label19").Value, 30, True)
            .pPrint(Format$(rsWines.Fields("PercentAcid").Value, "0.00") & " " _
            & rsLanguage2.Fields("Label24").Value, 200, False)
            .pPrint(" ", -1, False)

            .pPrint(rsLanguage2.Fields("Label20").Value, 30, True)
            .pPrint(rsWineText.Fields("WineReviewBy").Value & "", 200, False)

            .pPrint(rsLanguage2.Fields("Label21").Value, 30, True)
            .pPrint(rsWineText.Fields("WineSupplierName").Value & "", 200, False)


            .pPrint(rsLanguage2.Fields("Label22").Value, 30, True)
            .pPrint(rsWineText.Fields("WinePurchaseNumber").Value, 200, False)
            .pPrint(" ", -1, False)


            ' The description caption and its text both start at 30, since the description can be
            ' longer than one value column.
            .pPrint(rsLanguage2.Fields("Label15").Value, 30, False)
            .pPrint(rsWineText.Fields("WineDescription").Value & "", 30, False)
            'Preview the printing
            .pFooter("")
            ' Unlike the list layout, the document ends on the first page.
            .pEndDoc()

        End With
    End Sub

    ''' <summary>
    ''' Keeps lstRegion on the same index as cboRegion, so SelectOneRegion reads the LineCounter
    ''' that belongs to the chosen region name.
    ''' </summary>
    Private Sub cboRegion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRegion.SelectedIndexChanged
        lstRegion.SelectedIndex = cboRegion.SelectedIndex
    End Sub
End Class
