' Lets the user pick a set of recipes and an output for them, then produces that output from ADO
' recordsets. The selections are all recipes, by language, by type, by country, combinations of
' these, a single recipe by ID, or the picture. The outputs are a print preview, a list in
' frmShowRecipe's grid, a Word document, or an HTML file. Load opens the recordsets, and the first
' Activated fills the filter combos and sets captions from the language tables. btnPrint_Click
' then runs one Select function to reload rsRecipe and calls the chosen output routine. For
' previews it stores a report number in iReportID; each mPD PrintPage event dispatches on that
' number to a routine that draws through cPrint and leaves rsRecipe positioned where the next page
' continues.
Option Strict Off
Option Explicit On
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Word = Microsoft.Office.Interop.Word
Partial Public Class frmPrintRecipe
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Drawing helper shared by every preview routine; mPD_BeginPrint calls its pStartDoc, and
    ''' mPD_PrintPage hands it each page's event arguments before anything is drawn.
    ''' </summary>
    Dim cPrint As New cPrintClass
    ''' <summary>
    ''' Declared WithEvents so mPD_BeginPrint and mPD_PrintPage are wired to it; both dialogs in
    ''' PrintWithPreview are given this same document, so those handlers run for every rendering.
    ''' </summary>
    Private WithEvents mPD As New Printing.PrintDocument
    ''' <summary>
    ''' 1-based row index into oTable2 while WriteAllWord fills it, matching Word's 1-based Cell
    ''' numbering.
    ''' </summary>
    Dim intLine As Integer
    Dim oTable1 As Word.Table
    Dim oTable2 As Word.Table
    Dim Range As Word.Range
    Dim curPicture As Bitmap
    Dim strType As String
    Dim iPrint As Integer
    ''' <summary>
    ''' Title text set by btnPrint_Click from option captions and filter values; PrintHeading prints
    ''' it on every list page and WriteAllWord types it into the Word page header.
    ''' </summary>
    Dim strHeading As String
    ''' <summary>
    ''' Holds "X" when the current recipe has a picture and a single space otherwise, for the
    ''' picture column of the list report, the grid and the Word table.
    ''' </summary>
    Dim strPicture As String
    ''' <summary>
    ''' Shared SQL buffer; several Select functions declare a local of the same name that hides this
    ''' one.
    ''' </summary>
    Dim strSql As String
    ''' <summary>
    ''' Set True by Load only when every recordset opened, and cleared after the first Activated, so
    ''' combo filling and caption loading happen once although Activated fires each time the form
    ''' regains focus.
    ''' </summary>
    Dim boolFirst As Boolean
    ''' <summary>
    ''' Report number chosen in btnPrint_Click and read by mPD_PrintPage: 1, 2, 4, 5 and 6 print the
    ''' recipe list, 3 full recipes, 7 one recipe by ID, 8 the picture; 0 draws nothing.
    ''' </summary>
    Dim iReportID As Integer
    Dim strDocument As String
    ''' <summary>
    ''' Current recipe selection; each Select function closes and reopens it, and the output
    ''' routines walk it from its current row.
    ''' </summary>
    Dim rsRecipe As ADODB.Recordset
    Dim rsRecipePictures As ADODB.Recordset
    Dim rsRecipeType As ADODB.Recordset
    Dim rsCountry As ADODB.Recordset
    ''' <summary>
    ''' Caption table for this form; ReadText leaves it on the current language's row, and later
    ''' reads of Msg1 to Msg8 and button captions come from that row.
    ''' </summary>
    Dim rsLanguage As ADODB.Recordset
    ''' <summary>
    ''' Caption table named frmRecipe, positioned the same way by ReadText; the recipe layouts take
    ''' their section labels (Label2, Label4 to Label9, Frame4, Frame5) from it.
    ''' </summary>
    Dim rsLanguage2 As ADODB.Recordset
    Dim rsMyRec As ADODB.Recordset
    Dim rsSupplier As ADODB.Recordset

    ''' <summary>
    ''' Both loops stop on the row whose Language column equals mRecipe.m_FileExt and leave the
    ''' cursor there for every later Fields read; if no row matches, the loop runs to EOF and the
    ''' controls keep their designer text.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next

        ' rsLanguage2 is only positioned here, not read; the Word, HTML and recipe-preview
        ' routines read its fields later.
        rsLanguage2.MoveFirst()
        Do While rsLanguage2.EOF = False
            If rsLanguage2.Fields("Language").Value = mRecipe.m_FileExt Then
                Exit Do
            End If
            rsLanguage2.MoveNext()
        Loop
        rsLanguage.MoveFirst()
        Do While rsLanguage.EOF = False
            If rsLanguage.Fields("Language").Value = mRecipe.m_FileExt Then

                ' Column names mirror the control names, e.g. the column "Option1(3)" supplies the
                ' caption of Option1_3.
                Me.Text = CStr(rsLanguage.Fields("Form").Value)
                Option1_0.Text = CStr(rsLanguage.Fields("Option1(0)").Value)
                Option1_1.Text = CStr(rsLanguage.Fields("Option1(1)").Value)
                Option1_2.Text = CStr(rsLanguage.Fields("Option1(2)").Value)
                Option1_3.Text = CStr(rsLanguage.Fields("Option1(3)").Value)
                Option1_4.Text = CStr(rsLanguage.Fields("Option1(4)").Value)
                Option1_5.Text = CStr(rsLanguage.Fields("Option1(5)").Value)
                Option1_6.Text = CStr(rsLanguage.Fields("Option1(6)").Value)
                Option1_7.Text = CStr(rsLanguage.Fields("Option1(7)").Value)
                Option1_8.Text = CStr(rsLanguage.Fields("Option1(8)").Value)
                Option2_0.Text = CStr(rsLanguage.Fields("Option2(0)").Value)
                Option2_1.Text = CStr(rsLanguage.Fields("Option2(1)").Value)
                Option2_2.Text = CStr(rsLanguage.Fields("Option2(2)").Value)
                Option2_3.Text = CStr(rsLanguage.Fields("Option2(3)").Value)
                lblType.Text = CStr(rsLanguage.Fields("lblType").Value)

                lblLanguage.Text = CStr(rsLanguage.Fields("lblLanguage").Value)
                lblCountry.Text = CStr(rsLanguage.Fields("lblCountry").Value)
                btnPrint.Text = CStr(rsLanguage.Fields("btnPrint").Value)

                rsLanguage.Update()


                Exit Do
            End If
            rsLanguage.MoveNext()

        Loop
    End Sub
    ''' <summary>
    ''' Prints strHeading and the six column titles Msg1 to Msg6 at x 30, 100, 200, 350, 600 and
    ''' 700; the first five calls pass True as the third argument and the last does not, the same
    ''' pattern each PrintRecipe data row follows. PrintRecipe calls it at the top of every page.
    ''' </summary>
    Private Sub PrintHeading()
        With cPrint
            ' Bold is switched on for the heading and titles and off again before returning, so
            ' the data rows print in regular weight.
            .FontSize = 10
            .pPrint("")
            .FontBold = True
            .pPrint(strHeading, 30)
            .pPrint("")
            .pPrint(rsLanguage.Fields("Msg1").Value, 30, True)
            .pPrint(rsLanguage.Fields("Msg2").Value, 100, True)
            .pPrint(rsLanguage.Fields("Msg3").Value, 200, True)
            .pPrint(rsLanguage.Fields("Msg4").Value, 350, True)
            .pPrint(rsLanguage.Fields("Msg5").Value, 600, True)
            .pPrint(rsLanguage.Fields("Msg6").Value, 700)
            .pLine(30, 30)
            .FontBold = False
            .FontSize = 10
            .pPrint("")
        End With
    End Sub
    ''' <summary>
    ''' Runs once per PrintPage event. It prints the heading, then rows from rsRecipe's current
    ''' position until cPrint.pEndOfPage reports a full page, then adds a footer and a new page and
    ''' returns, so the next PrintPage call resumes with the following recipe. When the rows run out
    ''' first, the document is closed here.
    ''' </summary>
    Private Sub PrintRecipe()
        On Error Resume Next

        Dim strDummy As String

        With rsRecipe
            PrintHeading()

            While Not .EOF
                cPrint.pPrint(.Fields("RecipeCountry").Value & "", 30, True)
                cPrint.pPrint(.Fields("RecipeLanguage").Value & "", 100, True)
                cPrint.pPrint(.Fields("RecipeType").Value & "", 200, True)
                ' Names longer than 50 characters are cut to their first 50, e.g. a 62-character
                ' name prints its first 50; shorter names print whole.
                strDummy = Microsoft.VisualBasic.Left(.Fields("Name").Value, 50)
                cPrint.pPrint(strDummy, 350, True)
                If Not .Fields("Picture").Value = "" Then
                    strPicture = "X"
                Else
                    strPicture = " "
                End If
                cPrint.pPrint(strPicture, 700, True)
                cPrint.pRightJust(.Fields("Serves").Value, 750)
                ' The MoveNext before returning is needed: without it the row just printed at the
                ' bottom of this page would be printed again at the top of the next.
                If cPrint.pEndOfPage = True Then
                    .MoveNext()
                    cPrint.pFooter("")
                    cPrint.pNewPage()
                    Exit Sub
                End If
                .MoveNext()
            End While

        End With

        ' Reached only when the loop ran out of rows; while cPrint still reports more pages the
        ' document stays open.
        If cPrint.HasMorePages = False Then
            cPrint.pFooter("")
            cPrint.pEndDoc()

        End If
        ' Rewinds so a second rendering of the same document, such as printing from the preview,
        ' starts again from the first recipe.
        rsRecipe.MoveFirst()
    End Sub
    ''' <summary>
    ''' Reloads rsRecipe with every recipe sorted by name. MoveFirst raises an error on an empty
    ''' result, so an empty table returns False through the Catch just as a failed query does.
    ''' </summary>
    Private Function SelectRecipeAll() As Boolean

        Try
            ' State is nonzero while the recordset is open; it is closed first because ADO refuses
            ' to Open a recordset that is already open.
            If rsRecipe.State Then
                rsRecipe.Close()
            End If
            strSql = "SELECT * FROM Recipe ORDER BY Name"
            ' No connection is passed, so the recordset reuses the connection it was given when
            ' Load opened it.
            rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fills the three filter lists. cboType and lstType are filled in the same loop, so index n in
    ''' cboType (a type name) pairs with index n in lstType (that row's TypeCounter);
    ''' cboType_SelectedIndexChanged and the type queries rely on that pairing.
    ''' </summary>
    Private Sub LoadCombo()
        On Error Resume Next
        Dim strType As String
        Dim strSql As String


        If rsRecipeType.State Then
            rsRecipeType.Close()
        End If
        strSql = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeName"

        rsRecipeType.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

        cboType.Items.Clear()
        With rsRecipeType
            .MoveFirst()
            While .EOF = False
                cboType.Items.Add(.Fields("TypeName").Value)
                lstType.Items.Add(.Fields("TypeCounter").Value)
                .MoveNext()
            End While
        End With

        ' The country list comes from the Country table sorted by Country.
        If rsCountry.State Then
            rsCountry.Close()
        End If
        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

        cboLanguage.Items.Clear()
        cboCountry.Items.Clear()

        With rsCountry
            .MoveFirst()
            While .EOF = False
                cboCountry.Items.Add(.Fields("Country").Value)
                .MoveNext()
            End While
        End With

        If rsCountry.State Then
            rsCountry.Close()
        End If
        ' Reopened sorted by CountryLanguage so equal languages sit together; the loop adds a
        ' language only when it differs from the last one added, skipping blanks and "N/A".
        ' Example: sorted values "", "English", "English", "French", "N/A" add English and French,
        ' and "ALL" follows after the loop.
        strSql = "SELECT * FROM Country ORDER BY CountryLanguage"
        rsCountry.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

        strType = ""


        With rsCountry
            .MoveFirst()
            While .EOF = False
                If Not .Fields("CountryLanguage").Value = "" Then


                    If strType <> .Fields("CountryLanguage").Value Then

                        If .Fields("CountryLanguage").Value <> "N/A" Then

                            cboLanguage.Items.Add(.Fields("CountryLanguage").Value)

                            strType = .Fields("CountryLanguage").Value


                        End If

                    End If
                End If
                .MoveNext()
            End While
        End With

        cboLanguage.Items.Add("ALL")

        If rsCountry.State Then
            rsCountry.Close()
        End If
        ' Leaves rsCountry open on the whole unsorted table once the lists are built.
        strSql = "SELECT * FROM Country"
        rsCountry.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

    End Sub
    ''' <summary>
    ''' Wraps cboCountry.Text in double quotes and doubles any double quote inside it so it stays
    ''' part of the value, e.g. typed text a"b becomes "a""b" in the query. Returns False when the
    ''' query fails or finds no recipe.
    ''' </summary>
    Private Function SelectRecipeCountry() As Boolean

        Try
            If rsRecipe.State Then
                rsRecipe.Close()
            End If
            Dim strSql As String = "SELECT * FROM Recipe WHERE RecipeCountry ="
            strSql = strSql & Chr(34) & Replace(cboCountry.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " ORDER BY Name"
            rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Matches both the trimmed country and the type number in txtTypeNo, which
    ''' cboType_SelectedIndexChanged fills. CLng raises an error on empty or non-numeric text, so
    ''' with no type chosen the function returns False and btnPrint_Click stops without output.
    ''' </summary>
    Private Function SelectRecipeCountryType() As Boolean

        Try
            If rsRecipe.State Then
                rsRecipe.Close()
            End If
            Dim strSql As String = "SELECT * FROM Recipe WHERE Trim(RecipeCountry) ="
            strSql = strSql & Chr(34) & Replace(Trim(cboCountry.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " AND CLng(RecipeTypeCounter) ="
            ' CStr(CLng(...)) normalizes the text, e.g. " 07" becomes "7", before it is quoted
            ' into the query.
            strSql = strSql & Chr(34) & CStr(CLng(txtTypeNo.Text)) & Chr(34)

            strSql = strSql & " ORDER BY Name"
            rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same quoting as SelectRecipeCountry, applied to cboLanguage.Text.
    ''' </summary>
    Private Function SelectRecipeLanguage() As Boolean

        Try
            If rsRecipe.State Then
                rsRecipe.Close()
            End If
            Dim strSql As String = "SELECT * FROM Recipe WHERE RecipeLanguage ="
            strSql = strSql & Chr(34) & Replace(cboLanguage.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " ORDER BY Name"
            rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Takes the type number from lstType at its selected index rather than from txtTypeNo; with
    ''' nothing selected the index is -1, the Items lookup raises an error and the function returns
    ''' False.
    ''' </summary>
    Private Function SelectRecipeLanguageType() As Boolean

        Try
            If rsRecipe.State Then
                rsRecipe.Close()
            End If
            Dim strSql As String = "SELECT * FROM Recipe WHERE RecipeLanguage ="
            strSql = strSql & Chr(34) & Replace(cboLanguage.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " AND CLng(RecipeTypeCounter) ="
            strSql = strSql & Chr(34) & CStr(CLng(lstType.Items(lstType.SelectedIndex))) & Chr(34)

            strSql = strSql & " ORDER BY Name"
            rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Filters on the type counter alone, read from lstType the same way as in
    ''' SelectRecipeLanguageType.
    ''' </summary>
    Private Function SelectRecipeType() As Boolean

        Try
            If rsRecipe.State Then
                rsRecipe.Close()
            End If
            Dim strSql As String = "SELECT * FROM Recipe WHERE CLng(RecipeTypeCounter) ="
            strSql = strSql & Chr(34) & CStr(CLng(lstType.Items(lstType.SelectedIndex))) & Chr(34)

            strSql = strSql & " ORDER BY Name"
            rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)


            rsRecipe.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try

    End Function
    Private Function SelectType() As Boolean

        Try
            If rsRecipe.State Then
                rsRecipe.Close()
            End If
            Dim strSql As String = "SELECT * FROM Recipe WHERE CLng(RecipeTypeCounter) ="
            strSql = strSql & Chr(34) & CStr(CLng(lstType.SelectedIndex)) & Chr(34)

            rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Fills frmShowRecipe's Grid1 with one row per recipe in rsRecipe, using column titles from
    ''' rsLanguage, then shows that form without waiting for it to close.
    ''' </summary>
    Private Sub ShowGridText()
        On Error Resume Next

        Dim itm As New ListViewItem

        With frmShowRecipe
            .Grid1.View = View.Details
            .Grid1.GridLines = True
            .Grid1.FullRowSelect = True
            .Grid1.HideSelection = False
            .Grid1.MultiSelect = False

            ' Columns here run counter, name, country, language, type, serves and picture mark,
            ' matching the order of the SubItems added below rather than the printed list's order.
            .Grid1.Columns.Add(rsLanguage.Fields("Msg7").Value, 50, HorizontalAlignment.Right)
            .Grid1.Columns.Add(rsLanguage.Fields("Msg4").Value, 200, HorizontalAlignment.Left)
            .Grid1.Columns.Add(rsLanguage.Fields("Msg1").Value, 100, HorizontalAlignment.Left)
            .Grid1.Columns.Add(rsLanguage.Fields("Msg2").Value, 100, HorizontalAlignment.Left)
            .Grid1.Columns.Add(rsLanguage.Fields("Msg3").Value, 100, HorizontalAlignment.Left)
            .Grid1.Columns.Add(rsLanguage.Fields("Msg6").Value, 50, HorizontalAlignment.Right)
            .Grid1.Columns.Add("Picture", 50)

            rsRecipe.MoveFirst()

            ' An empty selection shows a message and leaves the other form hidden.
            If rsRecipe.RecordCount = 0 Then
                MsgBox("Sorry, no Recipe's avaliable !")
                Exit Sub
            End If

            While rsRecipe.EOF = False
                ' A non-empty Picture field marks the row with "X"; an empty string gives a blank.
                If Not rsRecipe.Fields("Picture").Value = "" Then
                    strPicture = "X"
                Else
                    strPicture = " "
                End If

                itm = New ListViewItem
                itm.Text = rsRecipe.Fields("RecipeCounter").Value
                itm.SubItems.Add(rsRecipe.Fields("Name").Value)
                itm.SubItems.Add(rsRecipe.Fields("RecipeCountry").Value)
                itm.SubItems.Add(rsRecipe.Fields("RecipeLanguage").Value)
                itm.SubItems.Add(rsRecipe.Fields("RecipeType").Value)
                itm.SubItems.Add(rsRecipe.Fields("Serves").Value)
                itm.SubItems.Add(strPicture)
                .Grid1.Items.Add(itm)
                rsRecipe.MoveNext()
            End While
            .Text = rsLanguage.Fields("Msg8").Value
            .btnPrintGrid.Text = rsLanguage.Fields("btnPrintGrid").Value
            .btnShow.Text = rsLanguage.Fields("btnShow").Value
            .txtForm.Text = 1
            .Show()
        End With

        Exit Sub

    End Sub
    ''' <summary>
    ''' Runs its body only on the first activation after a successful Load, since LoadCombo and
    ''' ReadText need the recordsets Load opened and would otherwise repeat on every focus change.
    ''' </summary>
    Private Sub frmPrintRecipe_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next

        If Not boolFirst Then Exit Sub
        LoadCombo()
        ReadText()
        boolFirst = False

        Exit Sub

    End Sub
    ''' <summary>
    ''' Opens the RecipePictures rows for the current rsRecipe record on mRecipe.m_ConRecipePic and
    ''' returns True when at least one exists; the Catch covers both a failed query and an empty
    ''' result from MoveFirst.
    ''' </summary>
    Private Function SearchForPicture() As Boolean
        Try
            If rsRecipePictures.State Then
                rsRecipePictures.Close()
            End If
            strSql = "SELECT * FROM RecipePictures WHERE CLng(RecipeCounter)="
            strSql = strSql & Chr(34) & CStr(CLng(rsRecipe.Fields("RecipeCounter").Value)) & Chr(34)
            rsRecipePictures.Open(strSql, mRecipe.m_ConRecipePic, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipePictures.MoveFirst()
            Return True
        Catch
            SearchForPicture = False
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Each Close runs under Resume Next, so a recordset that is already closed or was never opened
    ''' does not stop the rest from closing.
    ''' </summary>
    Private Sub frmPrintRecipe_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        On Error Resume Next
        rsRecipe.Close()
        rsRecipePictures.Close()
        rsRecipeType.Close()
        rsCountry.Close()
        rsMyRec.Close()
        rsSupplier.Close()
        rsLanguage.Close()
        rsLanguage2.Close()

    End Sub
    ''' <summary>
    ''' Opens each recordset on a whole table by name across four connections held in mRecipe; the
    ''' two caption tables are named after forms. Any failure shows the error and closes the form,
    ''' leaving boolFirst False so Activated loads nothing.
    ''' </summary>
    Private Sub frmPrintRecipe_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            rsRecipe = New ADODB.Recordset
            rsRecipe.Open("Recipe", mRecipe.m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipePictures = New ADODB.Recordset
            rsRecipePictures.Open("RecipePictures", mRecipe.m_ConRecipePic, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipeType = New ADODB.Recordset
            rsRecipeType.Open("RecipeTypeLanguage", mRecipe.m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", mRecipe.m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", mRecipe.m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsSupplier = New ADODB.Recordset
            rsSupplier.Open("Supplier", mRecipe.m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmPrintRecipe", mRecipe.m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsLanguage2 = New ADODB.Recordset
            rsLanguage2.Open("frmRecipe", mRecipe.m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            boolFirst = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
        Exit Sub

    End Sub
    ''' <summary>
    ''' Each Option1 click handler shows only the filter combos its selection needs and sets which
    ''' outputs are available: here no filter is shown and the HTML output, Option2_3, is disabled.
    ''' </summary>
    Private Sub Option1_0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_0.Click
        lblType.Visible = False
        cboType.Visible = False
        lblLanguage.Visible = False
        cboLanguage.Visible = False
        lblCountry.Visible = False
        cboCountry.Visible = False
        Option2_1.Enabled = True
        Option2_2.Enabled = True
        Option2_3.Enabled = False


    End Sub
    ''' <summary>
    ''' Language filter only; HTML output stays disabled as for Option1_0.
    ''' </summary>
    Private Sub Option1_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_1.Click
        lblType.Visible = False
        cboType.Visible = False
        lblLanguage.Visible = True
        cboLanguage.Visible = True
        lblCountry.Visible = False
        cboCountry.Visible = False
        Option2_1.Enabled = True
        Option2_2.Enabled = True
        Option2_3.Enabled = False
    End Sub
    ''' <summary>
    ''' Type filter only; Option2_3 keeps whatever enabled state it had.
    ''' </summary>
    Private Sub Option1_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_2.Click
        lblType.Visible = True
        cboType.Visible = True
        lblLanguage.Visible = False
        cboLanguage.Visible = False
        lblCountry.Visible = False
        cboCountry.Visible = False
        Option2_1.Enabled = True
        Option2_2.Enabled = True

    End Sub
    ''' <summary>
    ''' Type and language filters, matching SelectRecipeLanguageType.
    ''' </summary>
    Private Sub Option1_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_3.Click
        lblType.Visible = True
        cboType.Visible = True
        lblLanguage.Visible = True
        cboLanguage.Visible = True
        lblCountry.Visible = False
        cboCountry.Visible = False
        Option2_1.Enabled = True
        Option2_2.Enabled = True
        Option2_3.Enabled = True
    End Sub
    ''' <summary>
    ''' Country filter only; the language combo is hidden.
    ''' </summary>
    Private Sub Option1_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_4.Click
        lblType.Visible = False
        cboType.Visible = False
        lblLanguage.Visible = False
        cboLanguage.Visible = False
        lblCountry.Visible = True
        cboCountry.Visible = True
        Option2_1.Enabled = True
        Option2_2.Enabled = True
        Option2_3.Enabled = True
    End Sub
    ''' <summary>
    ''' Type and country filters, matching SelectRecipeCountryType.
    ''' </summary>
    Private Sub Option1_5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_5.Click
        lblType.Visible = True
        cboType.Visible = True
        lblLanguage.Visible = False
        cboLanguage.Visible = False
        lblCountry.Visible = True
        cboCountry.Visible = True
        Option2_1.Enabled = True
        Option2_2.Enabled = True
        Option2_3.Enabled = True
    End Sub
    ''' <summary>
    ''' Single recipe: no filter combos, since the recipe comes from txtRecipeID, and the grid
    ''' output Option2_1 is disabled.
    ''' </summary>
    Private Sub Option1_6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_6.Click
        Option2_1.Enabled = False
        Option2_2.Enabled = True
        Option2_3.Enabled = True
        lblType.Visible = Not True
        cboType.Visible = Not True
        lblLanguage.Visible = Not True
        cboLanguage.Visible = Not True
        lblCountry.Visible = Not True
        cboCountry.Visible = Not True
    End Sub
    ''' <summary>
    ''' Picture: every filter is hidden and Option2_1 to Option2_3 are disabled, leaving only the
    ''' preview output Option2_0.
    ''' </summary>
    Private Sub Option1_7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_7.Click
        Option2_1.Enabled = False
        Option2_2.Enabled = False
        Option2_3.Enabled = False
        lblType.Visible = Not True
        cboType.Visible = Not True
        lblLanguage.Visible = Not True
        cboLanguage.Visible = Not True
        lblCountry.Visible = Not True
        cboCountry.Visible = Not True

    End Sub
    ''' <summary>
    ''' Leaves this form and shows frmCookbook at once, without pressing btnPrint.
    ''' </summary>
    Private Sub Option1_8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_8.Click
        Me.Close()
        frmCookbook.Show()
    End Sub
    ''' <summary>
    ''' Chooses the selection from the checked Option1 button and the output from the checked
    ''' Option2 button. For Option1_1 to Option1_5 a selection that fails or finds nothing ends the
    ''' handler with the form still open, so the filters can be changed; after an output has run the
    ''' form closes. Any exception shows its description and also closes the form.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrint.Click

        Try
            ' Only the Option2_0 branches set a nonzero report number before calling
            ' PrintWithPreview.
            iReportID = 0

            If Option1_0.Checked Then
                ' Unlike the other selections, an empty or failed result here still falls through
                ' to Me.Close below.
                If SelectRecipeAll() Then
                    strHeading = Option1_0.Text
                    If Option2_0.Checked Then
                        iReportID = 1
                        PrintWithPreview()
                    ElseIf Option2_1.Checked Then
                        ShowGridText()
                    ElseIf Option2_2.Checked Then
                        WriteAllWord()
                    End If
                End If

            ElseIf Option1_1.Checked Then
                If Not SelectRecipeLanguage() Then Exit Sub
                strHeading = Option1_1.Text & " - " & lblLanguage.Text & " " & cboLanguage.Text
                If Option2_0.Checked Then
                    iReportID = 2
                    PrintWithPreview()
                ElseIf Option2_1.Checked Then
                    ShowGridText()
                ElseIf Option2_2.Checked Then
                    WriteAllWord()
                End If


            ElseIf Option1_2.Checked Then
                If Not SelectRecipeType() Then Exit Sub
                If Option2_0.Checked Then
                    iReportID = 3
                    PrintWithPreview()
                ElseIf Option2_1.Checked Then
                    ShowGridText()
                ElseIf Option2_2.Checked Then
                    WriteAllWord()
                ElseIf Option2_3.Checked Then
                    PrintAllHTML()
                End If

            ElseIf Option1_3.Checked Then
                If Not SelectRecipeLanguageType() Then Exit Sub
                strHeading = Option1_3.Text & " - " & lblLanguage.Text & " " & cboLanguage.Text & " - " & lblType.Text & " " & cboType.Text
                If Option2_0.Checked Then
                    iReportID = 4
                    PrintWithPreview()
                ElseIf Option2_1.Checked Then
                    ShowGridText()
                ElseIf Option2_2.Checked Then
                    WriteAllWord()
                ElseIf Option2_3.Checked Then
                    PrintAllHTML()
                End If

            ElseIf Option1_4.Checked Then
                If Not SelectRecipeCountry() Then Exit Sub
                strHeading = Option1_4.Text
                If Option2_0.Checked Then
                    iReportID = 5
                    PrintWithPreview()
                ElseIf Option2_1.Checked Then
                    ShowGridText()
                ElseIf Option2_2.Checked Then
                    WriteAllWord()
                ElseIf Option2_3.Checked Then
                    PrintAllHTML()
                End If

            ElseIf Option1_5.Checked Then
                If Not SelectRecipeCountryType() Then Exit Sub
                strHeading = Option1_5.Text & " - " & lblCountry.Text & " " & cboCountry.Text & " - " & lblType.Text & " " & cboType.Text
                If Option2_0.Checked Then
                    iReportID = 6
                    PrintWithPreview()
                ElseIf Option2_1.Checked Then
                    ShowGridText()
                ElseIf Option2_2.Checked Then
                    WriteAllWord()
                ElseIf Option2_3.Checked Then
                    PrintAllHTML()
                End If

            ElseIf Option1_6.Checked Then
                ' The single recipe is loaded here only for the preview; RecipePrintWithWord and
                ' RecipePrintWithHTML call SelectRecipe themselves.
                If Option2_0.Checked Then
                    iReportID = 7
                    If SelectRecipe() Then PrintWithPreview()
                ElseIf Option2_2.Checked Then
                    RecipePrintWithWord()
                ElseIf Option2_3.Checked Then
                    RecipePrintWithHTML()
                End If

            ElseIf Option1_7.Checked Then
                ' No recipe query runs for this option; PrintPicture draws whatever image Picture1
                ' holds.
                PrintPicture()

            ElseIf Option1_8.Checked Then
                Me.Close()
                frmCookbook.Show()

            Else
                Exit Sub
            End If

            ' The print and preview dialogs are modal, so they have returned before this line
            ' closes the form.
            Me.Close()
            Exit Sub
        Catch
            Beep()
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Printing..")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows the printer dialog for mPD first; only when the user confirms with OK does the preview
    ''' open on the same document, which raises BeginPrint and then PrintPage for each page.
    ''' </summary>
    Private Sub PrintWithPreview()
        Dim bolPrint As Boolean
        Dim pdPrint1 As New PrintDialog
        Dim ppvPrintPreview1 As PrintPreviewDialog

        With pdPrint1
            .Document = mPD 'specify name of PrintDocument object.
            .AllowPrintToFile = False 'disable Print to file checkbox.
            .AllowSomePages = False 'disable page selection buttons.
            .AllowSelection = False 'disable Selection page selection button.
            .AllowCurrentPage = False 'disable Current page button.
            .ShowHelp = False 'disable Help button.
            .ShowNetwork = True 'show the Network button.
            ' Cancel leaves bolPrint False and nothing is rendered.
            bolPrint = (.ShowDialog = Windows.Forms.DialogResult.OK)
        End With


        If bolPrint Then


            ppvPrintPreview1 = New PrintPreviewDialog
            With ppvPrintPreview1

                .WindowState = FormWindowState.Maximized
                .Document = mPD
                mPD.PrintController = New StandardPrintController ' the print dialog's controller would send the pages to the printer
                .ShowDialog()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Selects report 8 so mPD_PrintPage draws Picture1's image, then runs the same dialog sequence
    ''' as the other previews.
    ''' </summary>
    Public Sub PrintPicture()
        iReportID = 8
        PrintWithPreview()
    End Sub
    ''' <summary>
    ''' Loads the recipe named by txtRecipeID and types it into a new, visible Word document: title
    ''' in 14 pt bold, author and serves on following lines, then the picture, ingredients,
    ''' instructions and notes, each under a bold label from rsLanguage2. Nothing happens when
    ''' SelectRecipe returns False.
    ''' </summary>
    Public Sub RecipePrintWithWord()

        Dim strDummy As String
        If SelectRecipe() Then
            ' CreateObject returns a late-bound object; Option Strict Off at the top of the file
            ' is what allows the member calls made on it below.
            mRecipe.m_wdApp = CreateObject("word.application")
            With mRecipe.m_wdApp
                .Application.Visible = True
                .Documents.Add()

                .Caption = "Recipe: " & rsRecipe.Fields("Name").Value

                '================ SET SIZE AND BOLD CHARACTERS
                .ActiveWindow.Selection.Font.Size = 14
                .ActiveWindow.Selection.Font.Bold = True
                '================ END SIZE AND BOLD CHARACTERS

                .Selection.TypeText(Text:=rsRecipe.Fields("Name").Value & " (" & rsRecipe.Fields("RecipeCountry").Value & ")")
                .ActiveWindow.Selection.Font.Size = 12
                ' Chr(11) is Word's manual line break, so the author and serves lines stay inside
                ' the title paragraph instead of starting new ones.
                .Selection.TypeText(Text:=Chr(11) & rsLanguage2.Fields("Label5").Value & "   " & Trim(rsRecipe.Fields("Author").Value))
                .Selection.TypeText(Text:=Chr(11) & rsLanguage2.Fields("Label7").Value & "   " & rsRecipe.Fields("Serves").Value)
                .ActiveWindow.Selection.TypeParagraph()
                .ActiveWindow.Selection.Font.Bold = False
                .ActiveWindow.Selection.Font.Size = 10
                '
                .ActiveWindow.Selection.Font.Bold = True
                .Selection.TypeText(Text:=Chr(11) & rsLanguage2.Fields("Frame5").Value)
                .ActiveWindow.Selection.Font.Bold = Not True
                .ActiveWindow.Selection.TypeParagraph()
                '================================= PICTURE START

                If CheckPicture.Checked Then
                    ' The picture passes through the clipboard: SetImage replaces whatever the
                    ' clipboard held, and Paste inserts it at the Word selection.
                    My.Computer.Clipboard.SetImage(Picture1.Image)
                    .Selection.Paste()


                End If

                '================================= PICTURE END
                .ActiveWindow.Selection.TypeParagraph()

                .ActiveWindow.Selection.TypeParagraph()

                .ActiveWindow.Selection.Font.Bold = True
                .Selection.TypeText(Text:=rsLanguage2.Fields("Label6").Value)

                .ActiveWindow.Selection.Font.Bold = Not True
                ' Ingredients are stored with CR LF line ends; swapping them for Chr(11) keeps the
                ' whole list in one paragraph, e.g. "flour" CR LF "sugar" becomes two lines of the
                ' same paragraph.
                strDummy = Replace(rsRecipe.Fields("Ingredients").Value, vbCrLf, Chr(11))
                .Selection.TypeText(Text:=Chr(11) & strDummy)
                .ActiveWindow.Selection.TypeParagraph()

                .ActiveWindow.Selection.Font.Bold = True
                .Selection.TypeText(Text:=rsLanguage2.Fields("Label9").Value)

                .ActiveWindow.Selection.Font.Bold = Not True
                .Selection.TypeText(Text:=Chr(11) & rsRecipe.Fields("Instructions").Value)
                .ActiveWindow.Selection.TypeParagraph()


                .ActiveWindow.Selection.Font.Bold = True
                .Selection.TypeText(Text:=rsLanguage2.Fields("Frame4").Value)

                .ActiveWindow.Selection.Font.Bold = Not True
                .Selection.TypeText(Text:=Chr(11) & rsRecipe.Fields("Notes").Value)

            End With
            ' Only drops this reference; the Word window stays open for the user to save or close
            ' the document.
            mRecipe.m_wdApp = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Exports rsRecipe as a landscape Word table. The heading and a one-row table of column titles
    ''' are typed into the primary page header, so they repeat on every page, and the recipes go
    ''' into a second, borderless table in the body with one row per record.
    ''' </summary>
    Public Sub WriteAllWord()

        ' Created before On Error Resume Next, so a failure to start Word raises to
        ' btnPrint_Click's Catch; every error after the next line is skipped.
        mRecipe.m_wdApp = CreateObject("word.application")
        On Error Resume Next
        With mRecipe.m_wdApp
            Dim wdDocument As Word.Document
            wdDocument = .Documents.Add()
            .Application.Visible = True

            .ActiveWindow.ActivePane.View.Type = Microsoft.Office.Interop.Word.WdViewType.wdPrintView
            .ActiveDocument.PageSetup.Orientation = Microsoft.Office.Interop.Word.WdOrientation.wdOrientLandscape

            ' SeekView moves typing into the page header; it is switched back to the main document
            ' before the data table is added.
            .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekPrimaryHeader
            .Selection.TypeText(Text:=strHeading)
            .ActiveWindow.Selection.TypeParagraph()

            Range = wdDocument.Paragraphs.Add().Range
            ' One row and six columns, holding the titles Msg1 to Msg6.
            oTable1 = Range.Tables.Add(.Selection.Range, 1, 6)
            oTable1.Borders.OutsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle
            oTable1.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle


            oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("Msg1").Value
            oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("Msg2").Value
            oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("Msg3").Value
            oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("Msg4").Value
            oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("Msg5").Value
            oTable1.Cell(1, 6).Range.Text = rsLanguage.Fields("Msg6").Value
            .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekMainDocument
            ' Moving to the last row and back before reading RecordCount is the usual ADO way to
            ' make the count cover all rows; the table is then created with exactly that many
            ' rows, one per record.
            rsRecipe.MoveLast()
            rsRecipe.MoveFirst()
            Range = wdDocument.Paragraphs.Add().Range
            oTable2 = Range.Tables.Add(.Selection.Range, rsRecipe.RecordCount, 6)
            oTable2.Borders.OutsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleNone
            oTable2.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleNone
            rsRecipe.MoveFirst()
            intLine = 0
            ' The bar counts records: with 40 recipes Maximum is 40, and each pass of the loop
            ' adds 1, ending at 40.
            ProgressBar1.Maximum = rsRecipe.RecordCount
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            ' btnPrint is hidden while the export runs and shown again after the loop.
            btnPrint.Visible = False


            While rsRecipe.EOF = False
                ProgressBar1.Value += 1
                intLine = intLine + 1

                oTable2.Cell(intLine, 1).Range.Text = rsRecipe.Fields("RecipeCountry").Value & ""
                oTable2.Cell(intLine, 2).Range.Text = rsRecipe.Fields("RecipeLanguage").Value & ""
                oTable2.Cell(intLine, 3).Range.Text = rsRecipe.Fields("RecipeType").Value & ""
                oTable2.Cell(intLine, 4).Range.Text = rsRecipe.Fields("Name").Value & ""
                ' Here the picture mark tests for a database Null, not for an empty string as the
                ' list report and grid do.
                If Not IsDBNull(rsRecipe.Fields("Picture").Value) Then
                    strPicture = "X"
                Else
                    strPicture = " "
                End If
                oTable2.Cell(intLine, 5).Range.Text = strPicture
                ' The serves cell is left empty when the field is Null.
                If Not IsDBNull(rsRecipe.Fields("Serves").Value) Then
                    oTable2.Cell(intLine, 6).Range.Text = rsRecipe.Fields("Serves").Value
                End If
                rsRecipe.MoveNext()
            End While

        End With
        mRecipe.m_wdApp = Nothing
        ProgressBar1.Visible = False
        btnPrint.Visible = True

    End Sub
    ''' <summary>
    ''' Reads the first RecipePictures row for the current rsRecipe recipe, decodes its Picture
    ''' bytes into Picture1 and saves the displayed image as TempPicture.bmp in mRecipe.m_Path,
    ''' where the preview routines load it from. Returns False if the query, an empty result or the
    ''' decoding fails.
    ''' </summary>
    Private Function SelectPicture() As Boolean
        Dim byt() As Byte


        Dim bmp As System.Drawing.Bitmap
        Dim ms As IO.MemoryStream

        Try
            If rsRecipePictures.State Then
                rsRecipePictures.Close()
            End If
            strSql = "SELECT * FROM RecipePictures WHERE CLng(RecipeCounter) ="
            strSql = strSql & Chr(34) & CStr(CLng(rsRecipe.Fields("RecipeCounter").Value)) & Chr(34)

            rsRecipePictures.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipePictures.MoveFirst()
            byt = rsRecipePictures.Fields("Picture").Value

            ms = New IO.MemoryStream(byt)
            ' The image is copied into a new Bitmap because an image made by Image.FromStream
            ' needs its stream for its whole life; the copy no longer depends on ms.
            bmp = New Bitmap(Image.FromStream(ms))
            Picture1.Image = bmp
            mRecipe.StretchSourcePictureFromPicture(bmp, Me.Picture1)
            Picture1.Image.Save(IO.Path.Combine(mRecipe.m_Path, "TempPicture.bmp"))

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes the recipe chosen by txtRecipeID to an HTML file named after the trimmed recipe name
    ''' in the program's folder, then reports the path. Field text goes into the page as it is, with
    ''' each CR LF turned into &lt;br&gt;; Notes is written only when it is not Null.
    ''' </summary>
    Private Sub RecipePrintWithHTML()
        Dim strFile As String
        On Error Resume Next
        Dim strInput As String

        If SelectRecipe() Then


            strFile = My.Application.Info.DirectoryPath & "\" & Trim(rsRecipe.Fields("Name").Value) & ".html"
            ' Output mode creates the file or empties an existing one; the fixed file number 1 is
            ' released by FileClose below.
            FileOpen(1, strFile, OpenMode.Output)
            PrintLine(1, "<html>")
            PrintLine(1, "<head>")
            PrintLine(1, "<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">")
            PrintLine(1, "<title>" & "Recipe: " & Trim(rsRecipe.Fields("Name").Value) & "</title>")
            PrintLine(1, "</head>" & "<body bgcolor=#C0C0C0>")


            PrintLine(1, "<p align=Right>This Recipe is made by<b><font color=#FF0000> TheGoodLife_Net </font></b>")
            PrintLine(1, "<br><a href=http://www.recipe-publisher.example>http://www.recipe-publisher.example</a></p>")

            PrintLine(1, "<hr>")


            ' Appending "" to a field turns a Null into an empty string before Trim, so a missing
            ' value prints as nothing.
            PrintLine(1, "<br><b>" & rsLanguage2.Fields("Label4").Value & "</b>  " & Trim(rsRecipe.Fields("Name").Value & "") & " (" & rsRecipe.Fields("RecipeCountry").Value & "" & ")")
            PrintLine(1, "<br><b>" & rsLanguage2.Fields("Label5").Value & "</b>  " & Trim(rsRecipe.Fields("Author").Value & ""))
            PrintLine(1, "<br><b>" & rsLanguage2.Fields("Label2").Value & "</b>  " & rsRecipe.Fields("RecipeType").Value & "")
            PrintLine(1, "<br><b>" & rsLanguage2.Fields("Label7").Value & "</b>  " & rsRecipe.Fields("Serves").Value)

            strInput = Trim(rsRecipe.Fields("Ingredients").Value & "")
            strInput = Replace(strInput, vbCrLf, "<br>")
            PrintLine(1, "<br><br><i><b>" & rsLanguage2.Fields("Label6").Value & "</b></i><br>" & strInput)
            strInput = Trim(rsRecipe.Fields("Instructions").Value & "")
            strInput = Replace(strInput, vbCrLf, "<br>")

            PrintLine(1, "<br><br><i><b>" & rsLanguage2.Fields("Label9").Value & "</b></i><br>" & strInput)

            If Not IsDBNull(rsRecipe.Fields("Notes").Value) Then
                strInput = Trim(rsRecipe.Fields("Notes").Value)
                strInput = Replace(strInput, vbCrLf, "<br>")
                PrintLine(1, "<br><br><i><b>" & rsLanguage2.Fields("Frame4").Value & "</b></i><br>" & strInput)
            End If
            PrintLine(1, "</body></html>")

            FileClose(1)
            MsgBox("Printing complete, see " & strFile)

        End If

    End Sub
    ''' <summary>
    ''' Writes every recipe in rsRecipe, from the first, into one fixed-name HTML file in the
    ''' program's folder, each block laid out like RecipePrintWithHTML and followed by a rule. The
    ''' page title uses whichever recipe is current when the method starts, which after a Select
    ''' function is the first.
    ''' </summary>
    Private Sub PrintAllHTML()
        ' Errors are skipped line by line, so a field that fails to write leaves a gap but the
        ' file is still closed and the message shown.
        On Error Resume Next

        Dim strFile As String
        Dim strInput As String

        strFile = My.Application.Info.DirectoryPath & "\" & "TheGoodLife_Net_Recipes" & ".html"

        FileOpen(1, strFile, OpenMode.Output)
        PrintLine(1, "<html>")
        PrintLine(1, "<head>")
        PrintLine(1, "<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">")
        PrintLine(1, "<title>" & "Recipe: " & Trim(rsRecipe.Fields("Name").Value) & "</title>")
        PrintLine(1, "</head>" & "<body bgcolor=#C0C0C0>")


        PrintLine(1, "<p align=Right>These Recipes are made by<b><font color=#FF0000> TheGoodLife_Net </font></b>")
        PrintLine(1, "<br><a href=http://www.recipe-publisher.example>http://www.recipe-publisher.example</a></p>")

        PrintLine(1, "<hr>")
        rsRecipe.MoveFirst()

        While rsRecipe.EOF = False

            PrintLine(1, "<br><b>" & rsLanguage2.Fields("Label4").Value & "</b>  " & Trim(rsRecipe.Fields("Name").Value & "") & " (" & rsRecipe.Fields("RecipeCountry").Value & "" & ")")
            PrintLine(1, "<br><b>" & rsLanguage2.Fields("Label5").Value & "</b>  " & Trim(rsRecipe.Fields("Author").Value & ""))
            PrintLine(1, "<br><b>" & rsLanguage2.Fields("Label2").Value & "</b>  " & rsRecipe.Fields("RecipeType").Value & "")
            PrintLine(1, "<br><b>" & rsLanguage2.Fields("Label7").Value & "</b>  " & rsRecipe.Fields("Serves").Value)

            strInput = Trim(rsRecipe.Fields("Ingredients").Value & "")
            strInput = Replace(strInput, vbCrLf, "<br>")

            PrintLine(1, "<br><br><i><b>" & rsLanguage2.Fields("Label6").Value & "</b></i><br>" & strInput)
            strInput = Trim(rsRecipe.Fields("Instructions").Value & "")
            strInput = Replace(strInput, vbCrLf, "<br>")
            PrintLine(1, "<br><br><i><b>" & rsLanguage2.Fields("Label9").Value & "</b></i><br>" & strInput)
            If Not IsDBNull(rsRecipe.Fields("Notes").Value) Then
                strInput = Trim(rsRecipe.Fields("Notes").Value & "")
                strInput = Replace(strInput, vbCrLf, "<br>")

                PrintLine(1, "<br><br><i><b>" & rsLanguage2.Fields("Frame4").Value & "</b></i><br>" & strInput)
            End If
            PrintLine(1, "<hr><br>")

            rsRecipe.MoveNext()
        End While
        PrintLine(1, "</body></html>")

        FileClose(1)
        MsgBox("Printing complete, see " & strFile)

    End Sub
    ''' <summary>
    ''' Loads the single recipe whose RecipeCounter equals the number in txtRecipeID. Empty or
    ''' non-numeric text fails in CLng and an unknown number fails in MoveFirst; both return False.
    ''' </summary>
    Private Function SelectRecipe() As Boolean

        Try
            If rsRecipe.State Then
                rsRecipe.Close()
            End If
            strSql = "SELECT * FROM Recipe WHERE CLng(RecipeCounter) ="
            strSql = strSql & Chr(34) & CStr(CLng(txtRecipeID.Text)) & Chr(34)
            strSql = strSql & " ORDER BY Name"
            rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Draws one recipe: a shaded box with name, author and serves, then ingredients, a rule, and
    ''' instructions with notes. With CheckPicture checked it loads TempPicture.bmp, which
    ''' SelectPicture writes, and places it at x 550 beside the ingredients.
    ''' </summary>
    Private Sub RecipePrintWithPreview()
        Dim strData As String, lCurY As Long, lCurY2 As Long

        Try

            With cPrint
                .FontSize = 12
                .pBox(-1, -1, -1, 90, &HC0E0FF)

                .pPrint("")
                .FontBold = True
                .pPrint(rsLanguage2.Fields("Label4").Value, 30, True)
                .FontBold = False
                .pPrint(rsRecipe.Fields("Name").Value & " (" & rsRecipe.Fields("RecipeCountry").Value & ")", 200)

                .FontBold = True
                .pPrint(rsLanguage2.Fields("Label5").Value, 30, True)
                .FontBold = False
                .pPrint(rsRecipe.Fields("Author").Value, 200)
                .FontBold = True
                .pPrint(rsLanguage2.Fields("Label7").Value, 30, True)
                .FontBold = False
                .pPrint(rsRecipe.Fields("Serves").Value, 200)
                .pPrint("")
                .FontSize = 10
                .pPrint("")

                ' Remembers where the body starts so the ingredients print from the same height as
                ' the picture rather than below it.
                lCurY = CLng(.CurrentY)

                If CheckPicture.Checked Then
                    .pPrintPicture(Image.FromFile(IO.Path.Combine(mRecipe.m_Path, "TempPicture.bmp")), 550, .CurrentY, 220, 220)
                    ' lCurY2 is the picture's bottom edge; with CheckPicture off it stays 0, so
                    ' the check after the ingredients never moves the position.
                    lCurY2 = .CurrentY + 220
                End If

                .CurrentY = lCurY
                .pPrint("")
                .FontBold = True
                .pPrint(rsLanguage2.Fields("Label6").Value, 30, False)

                .FontBold = False
                .pPrint(Trim(rsRecipe.Fields("Ingredients").Value & ""), 30)
                .pPrint("")
                ' If the ingredients end above the picture's bottom, printing jumps below the
                ' picture so the rule does not cross it. Example: with lCurY2 = 520 and
                ' ingredients ending at 450, printing resumes at 520; ending at 600 it stays at
                ' 600.
                If .CurrentY < lCurY2 Then
                    .CurrentY = lCurY2
                End If
                .pLine(30, .PageWidth - 30)
                .pPrint("")
                .FontBold = True
                .pPrint(rsLanguage2.Fields("Label9").Value, 30, False)
                .FontBold = False

                ' Instructions, a blank line, the Frame4 label and the notes are joined into one
                ' text for pPrintM, which receives the limits 30 and PageWidth - 30.
                strData = rsRecipe.Fields("Instructions").Value & "" & vbCrLf & vbCrLf & rsLanguage2.Fields("Frame4").Value & vbCrLf & rsRecipe.Fields("Notes").Value & ""

                .pPrintM(strData, 30, .PageWidth - 30)


                ' Footer and pEndDoc are called unconditionally here, with no page-count check as
                ' in the list and full-recipe reports.
                .pFooter("")
                .pEndDoc()
            End With
        Catch
            Beep()
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Print recipe")
            Err.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Draws one full recipe per PrintPage event, starting at rsRecipe's current row: header box,
    ''' picture if SelectPicture finds one, ingredients, instructions and notes. Each call advances
    ''' rsRecipe, so the next event draws the next recipe.
    ''' </summary>
    Private Sub PrintAllWithPreview()

        Try

            With cPrint
                Do While rsRecipe.EOF = False
                    .FontSize = 12
                    .pBox(-1, -1, -1, 90, &HC0E0FF)
                    .pPrint("")
                    .FontBold = True
                    .pPrint(rsLanguage2.Fields("Label4").Value, 30, True)
                    .FontBold = False
                    .pPrint(rsRecipe.Fields("Name").Value & " (" & rsRecipe.Fields("RecipeCountry").Value & ")", 200)
                    .FontBold = True
                    .pPrint(rsLanguage2.Fields("Label5").Value, 30, True)
                    .FontBold = False
                    .pPrint(rsRecipe.Fields("Author").Value, 200)

                    .FontBold = True
                    .pPrint(rsLanguage2.Fields("Label7").Value, 30, True)
                    .FontBold = False
                    .pPrint(rsRecipe.Fields("Serves").Value, 200)

                    .pPrint("")
                    .FontSize = 10
                    .pDoubleLine()
                    .pPrint("")
                    ' SelectPicture reopens rsRecipePictures for this recipe; when it returns
                    ' False the page simply has no picture.
                    If SelectPicture() Then
                        curPicture = New System.Drawing.Bitmap(Picture1.Image)

                        ' The image is saved to TempPicture.bmp and reloaded from that file for
                        ' drawing.
                        curPicture.Save(IO.Path.Combine(mRecipe.m_Path, "TempPicture.bmp"))

                        .pPrintPicture(Image.FromFile(IO.Path.Combine(mRecipe.m_Path, "TempPicture.bmp")), 550, .CurrentY, 220, 220)
                        ' Moves down by the picture's height of 220 so the ingredients start below
                        ' it.
                        .CurrentY = .CurrentY + 220

                    End If


                    .FontBold = True
                    .pPrint(rsLanguage2.Fields("Label6").Value, 30, False)

                    .FontBold = False
                    .pPrint(rsRecipe.Fields("Ingredients").Value, 30, False)

                    .pLine(30, .PageWidth - 30)
                    .pPrint("")
                    .FontBold = True
                    .pPrint(rsLanguage2.Fields("Label9").Value, 30, False)

                    .FontBold = False
                    .pPrint(Format(rsRecipe.Fields("Instructions").Value, ""), 30, False)
                    .pPrint("")
                    .pLine(30, .PageWidth - 30)
                    .FontBold = True
                    .pPrint("")
                    .pPrint(rsLanguage2.Fields("Frame4").Value, 30, False)


                    .FontBold = False
                    ' Null notes are skipped; the Frame4 label above prints either way.
                    If Not IsDBNull(rsRecipe.Fields("Notes").Value) Then
                        .pPrint(rsRecipe.Fields("Notes").Value, 30, False)
                    End If


                    .pFooter("")

                    rsRecipe.MoveNext()
                    If Not rsRecipe.EOF Then .pNewPage()
                    ' Exit Do makes the body run at most once per call, so each call draws one
                    ' recipe followed by pNewPage while recipes are left.
                    Exit Do

                Loop

                ' When cPrint reports no more pages, the document gets its footer and is closed,
                ' and rsRecipe is rewound so a later rendering starts from the first recipe.
                If Not .HasMorePages Then
                    .pFooter("")
                    .pEndDoc()
                    rsRecipe.MoveFirst()
                End If


            End With
        Catch
            Beep()
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Print recipe")
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Keeps at most one output option checked: checking one clears the other three. Clearing them
    ''' fires their own handlers with Checked False, which do nothing, so there is no cascade; the
    ''' other three handlers follow the same rule.
    ''' </summary>
    Private Sub Option2_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2_0.CheckedChanged

        If Option2_0.Checked Then

            Option2_1.Checked = False
            Option2_2.Checked = False
            Option2_3.Checked = False


        End If
    End Sub
    Private Sub Option2_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2_1.CheckedChanged

        If Option2_1.Checked Then

            Option2_0.Checked = False
            Option2_2.Checked = False
            Option2_3.Checked = False


        End If
    End Sub
    Private Sub Option2_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2_2.CheckedChanged
        If Option2_2.Checked Then

            Option2_0.Checked = False
            Option2_1.Checked = False
            Option2_3.Checked = False

        End If
    End Sub
    Private Sub Option2_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2_3.CheckedChanged
        If Option2_3.Checked Then

            Option2_0.Checked = False
            Option2_1.Checked = False
            Option2_2.Checked = False


        End If
    End Sub
    ''' <summary>
    ''' Selects the matching entry in the parallel lstType list and copies its TypeCounter into
    ''' txtTypeNo, which SelectRecipeCountryType reads. Example: picking the third type name selects
    ''' lstType index 2, and a counter of 7 there puts "7" in txtTypeNo.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboType.SelectedIndexChanged
        lstType.SelectedIndex = cboType.SelectedIndex
        txtTypeNo.Text = CStr(CLng(lstType.SelectedItem))
    End Sub
    ''' <summary>
    ''' The Option1 checked handlers keep one selection checked among Option1_0 to Option1_7,
    ''' clearing the others; choosing the single recipe or the picture also disables the grid output
    ''' Option2_1.
    ''' </summary>
    Private Sub Option1_7_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_7.CheckedChanged
        If Option1_7.Checked Then
            Option2_1.Enabled = False
            Option1_0.Checked = False
            Option1_1.Checked = False
            Option1_2.Checked = False
            Option1_3.Checked = False
            Option1_4.Checked = False
            Option1_5.Checked = False
            Option1_6.Checked = False
        End If
    End Sub
    Private Sub Option1_6_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_6.CheckedChanged
        If Option1_6.Checked Then


            Option2_1.Enabled = False
            Option1_0.Checked = False
            Option1_1.Checked = False
            Option1_2.Checked = False
            Option1_3.Checked = False
            Option1_4.Checked = False
            Option1_5.Checked = False
            Option1_7.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Checking any list selection re-enables the grid output that Option1_6 and Option1_7 disable.
    ''' </summary>
    Private Sub Option1_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_0.CheckedChanged
        If Option1_0.Checked Then
            Option2_1.Enabled = True
            Option1_1.Checked = False
            Option1_2.Checked = False
            Option1_3.Checked = False
            Option1_4.Checked = False
            Option1_5.Checked = False
            Option1_6.Checked = False
            Option1_7.Checked = False
        End If
    End Sub
    Private Sub Option1_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_1.CheckedChanged
        If Option1_1.Checked Then
            Option2_1.Enabled = True
            Option1_0.Checked = False
            Option1_2.Checked = False
            Option1_3.Checked = False
            Option1_4.Checked = False
            Option1_5.Checked = False
            Option1_6.Checked = False
            Option1_7.Checked = False
        End If
    End Sub
    Private Sub Option1_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_2.CheckedChanged
        If Option1_2.Checked Then
            Option2_1.Enabled = True
            Option1_0.Checked = False
            Option1_1.Checked = False
            Option1_3.Checked = False
            Option1_4.Checked = False
            Option1_5.Checked = False
            Option1_6.Checked = False
            Option1_7.Checked = False
        End If
    End Sub
    Private Sub Option1_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_3.CheckedChanged
        If Option1_3.Checked Then
            Option2_1.Enabled = True
            Option1_0.Checked = False
            Option1_1.Checked = False
            Option1_2.Checked = False
            Option1_4.Checked = False
            Option1_5.Checked = False
            Option1_6.Checked = False
            Option1_7.Checked = False

        End If
    End Sub
    Private Sub Option1_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_4.CheckedChanged
        If Option1_4.Checked Then
            Option2_1.Enabled = True
            Option1_0.Checked = False
            Option1_1.Checked = False
            Option1_2.Checked = False
            Option1_3.Checked = False
            Option1_5.Checked = False
            Option1_6.Checked = False
            Option1_7.Checked = False
        End If
    End Sub
    Private Sub Option1_5_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1_5.CheckedChanged
        If Option1_5.Checked Then
            Option2_1.Enabled = True
            Option1_0.Checked = False
            Option1_1.Checked = False
            Option1_2.Checked = False
            Option1_3.Checked = False
            Option1_4.Checked = False
            Option1_6.Checked = False
            Option1_7.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Runs before the first page of each rendering, so cPrint starts a fresh document for the
    ''' preview and again for any print started from it.
    ''' </summary>
    Private Sub mPD_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles mPD.BeginPrint
        cPrint.pStartDoc()
    End Sub

    ''' <summary>
    ''' cPrint must receive this page's arguments before any routine draws, since the routines below
    ''' take no parameters and draw only through cPrint.
    ''' </summary>
    Private Sub mPD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles mPD.PrintPage


        cPrint.PrintPage = e
        ' Reports 1, 2, 4, 5 and 6 differ only in which rows rsRecipe holds and in strHeading, so
        ' they share PrintRecipe.
        Select Case iReportID
            Case 1
                PrintRecipe()
            Case 2
                PrintRecipe()
            Case 3
                PrintAllWithPreview()
            Case 4
                PrintRecipe()
            Case 5
                PrintRecipe()
            Case 6
                PrintRecipe()
            Case 7
                RecipePrintWithPreview()
            Case 8
                ' Report 8 draws the image currently in Picture1 with a single call.
                cPrint.pPrintPicture(Picture1.Image, -1, -1, 0, 0, True)
        End Select
    End Sub
End Class
