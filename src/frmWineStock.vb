' Maintains a wine stock table through a Windows form backed by ADODB recordsets, and prints it
' either through a print preview or into Word documents. Load opens the recordsets on three
' connections and sets the captions from the language table, and the first Activated event then
' fills the combo boxes and lists and selects the first entry. List1, List1_1 and List2 are filled
' row by row in the same order, so one index picks a wine name, its LineCounter key and its stock
' number. Each change of selection first writes the shown fields back into the row that was loaded
' before. rsWineStock is reopened either over all rows (SelectAll) or over the selected row only
' (SelectWine), and deleting, adding and printing depend on which of the two it currently holds.
Option Explicit On

Imports Microsoft.Office.Interop
Imports ADODB
Imports System.Windows.Forms


Public Class frmWineStock

    ''' <summary>
    ''' Shared by every query builder below; each one builds the text and opens its recordset right
    ''' away, so no two of them overlap.
    ''' </summary>
    Dim strSql As String
    ''' <summary>
    ''' Set True only at the end of a successful Load and cleared by the first Activated event, so
    ''' the lists are filled once and not on every reactivation.
    ''' </summary>
    Private boolFirst As Boolean

    ''' <summary>
    ''' Layout helper for mPD; BeginPrint resets it, and each PrintPage event hands it that page's
    ''' event arguments before anything is drawn.
    ''' </summary>
    Private cPrint As New cPrintClass

    ''' <summary>
    ''' Used by both the print dialog and the preview dialog; its BeginPrint and PrintPage events
    ''' drive PrintShown and PrintAll.
    ''' </summary>
    Private WithEvents mPD As New Printing.PrintDocument

    ''' <summary>
    ''' Holds either all WineStock rows sorted by name or only the selected row, depending on
    ''' whether SelectAll or SelectWine ran last; its current row is what UpdateRecord writes,
    ''' Delete removes and the print routines read.
    ''' </summary>
    Private rsWineStock As ADODB.Recordset
    ''' <summary>
    ''' Wine catalogue: LoadWines reopens it over all wines, and SelectType narrows it to the wine
    ''' picked in cboWine.
    ''' </summary>
    Private rsWines As ADODB.Recordset
    ''' <summary>
    ''' Caption table for this form, with one row per language; ReadText leaves it on the row of the
    ''' current language, and the print routines read their captions from that row.
    ''' </summary>
    Private rsLanguage As ADODB.Recordset
    Private rsMyRec As ADODB.Recordset
    Private rsWineType As ADODB.Recordset
    Private rsCountry As ADODB.Recordset

    ''' <summary>
    ''' Fills cboType with the WineType of every row; on an empty table MoveFirst fails under On
    ''' Error Resume Next and the list stays empty.
    ''' </summary>
    Private Sub LoadType()
        On Error Resume Next

        cboType.Items.Clear()

        With rsWineType
            .MoveFirst()
            Do While Not .EOF
                cboType.Items.Add(.Fields("WineType").Value)
                .MoveNext()
            Loop
        End With

    End Sub

    ''' <summary>
    ''' Sets the form caption, labels, options and buttons from the rsLanguage row whose Language
    ''' column equals mRecipe.m_FileExt.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                ' On a match the loop exits without moving on, which leaves rsLanguage on that row
                ' for PrintShown, PrintHeading, WriteShown and WriteAll.
                If .Fields("Language").Value = mRecipe.m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Label3.Text = .Fields("Label3").Value
                    Label4.Text = .Fields("Label4").Value
                    Label5.Text = .Fields("Label5").Value
                    Label6.Text = .Fields("Label6").Value
                    Label7.Text = .Fields("Label7").Value
                    Label8.Text = .Fields("Label8").Value
                    Label9.Text = .Fields("Label9").Value
                    Label10.Text = .Fields("Label10").Value
                    Label11.Text = .Fields("Label11").Value

                    Frame2.Text = .Fields("Frame2").Value
                    RadioButton1.Text = .Fields("RadioButton1").Value
                    RadioButton2.Text = .Fields("RadioButton2").Value
                    CheckBox1.Text = .Fields("CheckBox1").Value
                    CheckBox2.Text = .Fields("CheckBox2").Value

                    btnNew.Text = .Fields("btnNew").Value
                    btnPrint.Text = .Fields("btnPrint").Value
                    btnDelete.Text = .Fields("btnDelete").Value
                    btnPrintStock.Text = .Fields("btnPrintStock").Value

                    .Update()

                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        
        ' Reached only when no row matches the current language; MakeNewRecordset is given the
        ' recordset, "English" and that value.
        MakeNewRecordset(rsLanguage, "English", mRecipe.m_FileExt)

    End Sub

    ''' <summary>
    ''' Reopens rsWines on the wine whose trimmed name equals the trimmed text of cboWine and
    ''' reports whether one exists; MoveFirst raises an error on an empty result, and the handler
    ''' turns that into False.
    ''' </summary>
    Private Function ControlWine() As Boolean

        On Error GoTo err_

        If rsWines.State <> 0 Then rsWines.Close()
        strSql = "SELECT * FROM Wine WHERE Trim(WineName) ="
        ' Doubling each quote keeps a name with quotes inside the literal: Big "Red" is sent as
        ' "Big ""Red""".
        strSql = strSql & Chr(34) & Replace(Trim(cboWine.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)

        rsWines.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rsWines.MoveFirst()

        ControlWine = True

        Exit Function
err_:
        ControlWine = False
        Err.Clear()

    End Function

    ''' <summary>
    ''' Adds a currency and its country in the same step, so cboCurrency and cboCountry keep
    ''' matching indexes; rows whose currency is empty or "N/A" are left out of both lists.
    ''' </summary>
    Private Sub LoadCurrency()
        On Error Resume Next

        cboCurrency.Items.Clear()
        cboCountry.Items.Clear()

        With rsCountry
            .MoveFirst()

            Do While Not .EOF
                If Not .Fields("Currency").Value = "" Then
                    If .Fields("Currency").Value <> "N/A" Then
                        cboCurrency.Items.Add(.Fields("Currency").Value)
                        cboCountry.Items.Add(.Fields("Country").Value)
                    End If
                End If
                .MoveNext()
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the three parallel lists from whatever rsWineStock currently holds, and leaves the
    ''' recordset at EOF afterwards.
    ''' </summary>
    Public Sub LoadList1()
        On Error Resume Next
        List1.Items.Clear()
        List1_1.Items.Clear()
        List2.Items.Clear()

        With rsWineStock
            .MoveFirst()

            ' On an empty recordset MoveFirst fails and is resumed, and this check then leaves all
            ' three lists empty.
            If .BOF Or .EOF Then Exit Sub

            Do While Not .EOF
                List1.Items.Add(.Fields("WineName").Value)
                ' List1_1 keeps each name's LineCounter key at the same index, and SelectWine
                ' reads the key from there.
                List1_1.Items.Add(CLng(.Fields("LineCounter").Value))

                List2.Items.Add(.Fields("StockNumber").Value)
                .MoveNext()
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Reopens rsWines over the whole catalogue in name order, putting names into cboWine and the
    ''' matching WineCounter into lstWine at the same index, which cboWine_SelectedIndexChanged
    ''' relies on.
    ''' </summary>
    Private Sub LoadWines()
        On Error Resume Next

        cboWine.Items.Clear()
        lstWine.Items.Clear()

        ' An open ADO recordset cannot be opened again with a new query, so it is closed first.
        If rsWines.State <> 0 Then rsWines.Close()
        strSql = "SELECT * FROM Wine ORDER BY WineName"

        rsWines.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        rsWines.MoveFirst()

        With rsWines
            .MoveFirst()
            Do While Not .EOF
                cboWine.Items.Add(.Fields("WineName").Value)
                lstWine.Items.Add(CLng(.Fields("WineCounter").Value))

                .MoveNext()

            Loop
        End With

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Msg, style, title, Response
        ' vbDefaultButton2 makes No the default answer, so pressing Enter keeps the record.
        style = vbYesNo + vbQuestion + vbDefaultButton2
        On Error Resume Next
        title = "DELETE RECORD"
        Msg = "Do you really want to delete this Record ?"

        Response = MsgBox(Msg, style, title)
        If Response = vbYes Then
            ' Removes the row rsWineStock is on, which after SelectWine is the entry shown in the
            ' form; the full set is then reopened and the lists rebuilt, and setting index 0 shows
            ' the first remaining entry through List1_SelectedIndexChanged.
            rsWineStock.Delete(AffectEnum.adAffectCurrent)
            SelectAll()
            LoadList1()
            List1.SelectedIndex = 0
        Else
            Exit Sub
        End If
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' Passes this form's name to the help form through its label before showing it.
        With frmHelp
            .Label1.Text = "frmWineStock"
            frmHelp.Show()
        End With
    End Sub

    Private Sub frmWineStock_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next

        ' Activated fires every time the form regains focus; the flag limits the loading below to
        ' the first time after a successful Load.
        If boolFirst = False Then Exit Sub

        LoadWines()
        LoadCurrency()
        LoadType()
        LoadList1()
        ' Setting the index raises List1_SelectedIndexChanged, which loads and shows the first
        ' entry.
        List1.SelectedIndex = 0

        boolFirst = False


    End Sub

    Private Sub frmWineStock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next

        ' Saves the shown entry before the recordsets close; On Error Resume Next lets the closing
        ' continue when one of them is already closed.
        UpdateRecord()

        rsWines.Close()
        rsWineStock.MoveFirst()
        rsWineStock.Close()
        rsCountry.Close()
        rsMyRec.Close()
        rsWineType.Close()
        rsLanguage.Close()

    End Sub

    ''' <summary>
    ''' Opens the tables on m_ConWine, m_ConMain and m_ConLanguage and then sets the captions. On
    ''' any failure it shows the message and closes the form, and because boolFirst then stays
    ''' False, Activated loads nothing.
    ''' </summary>
    Private Sub frmWineStock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsWines = New ADODB.Recordset
            rsWines.Open("Wine", m_ConWine, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsWineStock = New ADODB.Recordset
            rsWineStock.Open("WineStock", m_ConWine, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsWineType = New ADODB.Recordset
            rsWineType.Open("WineType", m_ConWine, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            '-----------------------------------------
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmWineStock", m_ConLanguage, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ReadText()

            boolFirst = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()

        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Keeps the stock numbers scrolled level with the names, because the two lists are
        ' separate controls filled in the same order.
        List2.TopIndex = List1.TopIndex

    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged

        ' The order matters: UpdateRecord writes the fields into the row still loaded from the
        ' previous selection, and only then does ClearFields blank them. In reverse order the
        ' empty name would make UpdateRecord skip the save.
        UpdateRecord()
        ClearFields()

        ' All three lists share indexes, so List1_1 now yields the LineCounter of the chosen name.
        List1_1.SelectedIndex = List1.SelectedIndex
        List2.SelectedIndex = List1.SelectedIndex

        If SelectWine() = True Then
            ShowStock()
        End If
    End Sub

    ''' <summary>
    ''' Reopens rsWineStock on the row whose LineCounter equals the key selected in List1_1; for
    ''' example, key 17 gives WHERE CLng(LineCounter) ="17". When no row comes back, MoveFirst
    ''' raises an error and the function returns False, so the caller keeps the cleared fields.
    ''' </summary>
    Private Function SelectWine() As Boolean

        On Error GoTo err_

        If rsWineStock.State <> 0 Then rsWineStock.Close()
        strSql = "SELECT * FROM WineStock WHERE CLng(LineCounter) ="
        strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)
        rsWineStock.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        rsWineStock.MoveFirst()
        SelectWine = True

        Exit Function
err_:
        SelectWine = False
        Err.Clear()
    End Function
    ''' <summary>
    ''' Concatenating with "" turns Null fields into empty text; the date, price and stock number
    ''' are assigned as they come.
    ''' </summary>
    Private Sub ShowStock()
        With rsWineStock
            cboWine.Text = .Fields("WineName").Value & ""
            cboType.Text = .Fields("WineType").Value & ""
            cboCountry.Text = .Fields("WineCountry").Value & ""
            dtDate.Value = .Fields("PurchaseDate").Value
            Text1.Text = .Fields("PurchaseWhere").Value & ""
            Text2.Text = .Fields("PurchasePrice").Value
            cboCurrency.Text = .Fields("PurchasePriceDim").Value & ""
            Text3.Text = .Fields("StockNumber").Value
            Text4.Text = .Fields("StockLocation").Value & ""
            Text5.Text = .Fields("Note").Value & ""

        End With
    End Sub

    ''' <summary>
    ''' Blanks every entry control; the empty cboWine text is what makes UpdateRecord skip saving
    ''' until an entry is shown again.
    ''' </summary>
    Private Sub ClearFields()
        cboWine.Text = ""
        cboType.Text = ""
        cboCountry.Text = ""
        dtDate.Text = ""
        Text1.Text = ""
        Text2.Text = 0
        cboCurrency.Text = ""
        Text3.Text = 0
        Text4.Text = ""
        Text5.Text = ""
    End Sub

    ''' <summary>
    ''' Copies every entry control into the current row of rsWineStock and saves it, but only when a
    ''' wine name is present. Under On Error Resume Next, a value that a field refuses, such as
    ''' non-numeric price text, is skipped and the remaining fields are still written.
    ''' </summary>
    Private Sub UpdateRecord()

        If Len(cboWine.Text) = 0 Then Exit Sub
        On Error Resume Next
        With rsWineStock
            .Fields("WineName").Value = cboWine.Text
            .Fields("WineType").Value = cboType.Text
            .Fields("WineCountry").Value = cboCountry.Text
            .Fields("PurchaseDate").Value = dtDate.Value
            .Fields("PurchaseWhere").Value = Text1.Text
            .Fields("PurchasePrice").Value = Text2.Text
            .Fields("PurchasePriceDim").Value = cboCurrency.Text
            .Fields("StockNumber").Value = Text3.Text
            .Fields("StockLocation").Value = Text4.Text
            .Fields("Note").Value = Text5.Text
            .Update()
        End With
    End Sub

    ''' <summary>
    ''' Adds a placeholder row named "???" with today's date as dd.MM.yyyy text and quantity 1, then
    ''' rebuilds the list from rsWineStock, where the new row comes last, and selects it.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        On Error Resume Next
        ' SelectAll reopens the full set, so the added row is listed with all entries and not only
        ' with the previously selected one.
        SelectAll()
        With rsWineStock
            .AddNew()
            .Fields("WineName").Value = "???"
            .Fields("PurchaseDate").Value = Format(Now, m_strDateFormat)
            .Fields("StockNumber").Value = 1
            .Update()
            .MoveLast()
            LoadList1()
        End With
        ' Shows the new row, so that UpdateRecord saves the values typed into it, and focuses the
        ' name for typing the real one.
        List1.SelectedIndex = List1.Items.Count - 1
        cboWine.Focus()
    End Sub

    Private Sub cboWine_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWine.SelectedIndexChanged

        ' lstWine holds each wine's WineCounter at the same index as its name in cboWine.
        lstWine.SelectedIndex = cboWine.SelectedIndex

        ' Fills type and country from the catalogue entry of the chosen wine; both can still be
        ' edited before UpdateRecord saves them.
        If SelectType() = True Then
            cboType.Text = rsWines.Fields("WineType").Value
            cboCountry.Text = rsWines.Fields("WineCountry").Value

        End If

    End Sub

    ''' <summary>
    ''' Narrows rsWines to the catalogue row whose WineCounter is selected in lstWine, and returns
    ''' False when no row comes back, because MoveFirst then raises an error.
    ''' </summary>
    Private Function SelectType() As Boolean
        On Error GoTo err_

        If rsWines.State <> 0 Then rsWines.Close()
        strSql = "SELECT * FROM Wine WHERE CLng(WineCounter) ="
        strSql = strSql & Chr(34) & CLng(lstWine.SelectedItem) & Chr(34)

        rsWines.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        rsWines.MoveFirst()
        SelectType = True

        Exit Function
err_:
        Err.Clear()
        SelectType = False

    End Function

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Frame2 holds the print options; btnPrintStock hides it again after printing.
        Frame2.Visible = True
    End Sub

    ''' <summary>
    ''' RadioButton1 prints the shown wine and RadioButton2 prints all wines. CheckBox1 chooses
    ''' printer preview, otherwise Word is used. SelectAll reopens rsWineStock over every row, and
    ''' SelectWine puts it back on the shown entry afterwards.
    ''' </summary>
    Private Sub btnPrintStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintStock.Click

        ' If neither option is checked, nothing is printed and the frame is only hidden.
        If RadioButton1.Checked = True Then
            If CheckBox1.Checked = True Then
                PrintWithPreview()
            Else
                WriteShown()
            End If
        ElseIf RadioButton2.Checked = True Then
            If CheckBox1.Checked = True Then
                SelectAll()
                PrintWithPreview()
            Else
                SelectAll()
                WriteAll()
            End If
            SelectWine()
        End If

        Frame2.Visible = False

    End Sub

    ''' <summary>
    ''' Lets the user choose a printer for mPD and then shows the pages in a maximised preview;
    ''' nothing happens when the dialog is cancelled.
    ''' </summary>
    Private Sub PrintWithPreview()

        Dim dlg As New PrintDialog()

        With dlg

            .Document = mPD
            .AllowPrintToFile = False
            .AllowSomePages = False
            .AllowSelection = False
            .AllowCurrentPage = False
            .ShowHelp = False
            .ShowNetwork = True

            If ( _
               .ShowDialog() = Windows.Forms.DialogResult.OK) Then

                ' A single entry is laid out in portrait, and the full table in landscape to fit
                ' its eight columns, whose x positions reach 900.
                If RadioButton1.Checked = True Then
                    mPD.DefaultPageSettings.Landscape = False
                Else
                    mPD.DefaultPageSettings.Landscape = True
                End If

                With New PrintPreviewDialog

                    .WindowState = FormWindowState.Maximized

                    .Document = mPD
                    mPD.PrintController = New Drawing.Printing.StandardPrintController ' the print dialog's controller would send the pages to the printer
                    .ShowDialog()

                End With

            End If

        End With

    End Sub

    Private Sub mPD_BeginPrint(ByVal sender As Object, _
           ByVal e As System.Drawing.Printing.PrintEventArgs) _
           Handles mPD.BeginPrint

        ' init   
        cPrint.pStartDoc()
        ' Starts from the first row: after SelectAll this is the first wine by name, and after
        ' SelectWine it is the only row, the shown entry.
        rsWineStock.MoveFirst()

    End Sub

    Private Sub mPD_PrintPage(ByVal sender As Object, _
            ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
            Handles mPD.PrintPage

        'set new event arguments
        cPrint.PrintPage = e


        ' The radio buttons are read again on every page, so the choice made in Frame2 decides the
        ' layout for the whole run.
        If RadioButton1.Checked Then
            PrintShown()
        ElseIf RadioButton2.Checked Then
            PrintAll()
        End If

    End Sub

    ''' <summary>
    ''' Draws the shown entry as caption and value pairs, with captions at x 30 and values at x 200,
    ''' taken from the current rsLanguage row and the current rsWineStock row. Each caption is
    ''' passed True as its last argument and each value False.
    ''' </summary>
    Private Sub PrintShown()

        With cPrint

            .FontSize = 12

            .pBox(-1, -1, -1, 90, 12640511, -1, True)
            .pPrint("", -1, False)

            .FontBold = True
            .pPrint(rsLanguage.Fields("Label3").Value, 30, True)
            .FontBold = False
            .pPrint(rsWineStock.Fields("WineName").Value, 200, False)

            .FontBold = True
            .pPrint(rsLanguage.Fields("Label4").Value, 30, True)
            .FontBold = False
            .pPrint(rsWineStock.Fields("WineType").Value & "", 200, False)

            .FontBold = True
            .pPrint(rsLanguage.Fields("Label5").Value, 30, True)
            .FontBold = False
            .pPrint(rsWineStock.Fields("WineCountry").Value & "", 200, False)
            .pPrint("", -1, False)


            .FontSize = 10

            .pDoubleLine(-1, -1, 1, True)
            .pPrint("", -1, False)

            .pPrint(rsLanguage.Fields("Label6").Value, 30, True)
            ' A missing or non-date purchase date prints an empty value, so the lines below keep
            ' their places.
            If IsDate(rsWineStock.Fields("PurchaseDate").Value) = True Then
                .pPrint(Format((rsWineStock.Fields("PurchaseDate").Value), m_strDateFormat), 200, False)
            Else
                .pPrint("", 200, False)
            End If

            .pPrint(rsLanguage.Fields("Label7").Value, 30, True)
            .pPrint(rsWineStock.Fields("PurchaseWhere").Value, 200, False)

            .pPrint(rsLanguage.Fields("Label8").Value, 30, True)
            .pPrint(rsWineStock.Fields("PurchasePrice").Value & " " & rsWineStock.Fields("PurchasePriceDim").Value, 200, False)

            .pPrint(rsLanguage.Fields("Label9").Value, 30, True)
            .pPrint(rsWineStock.Fields("StockNumber").Value, 200, False)

            .pPrint(rsLanguage.Fields("Label10").Value, 30, True)
            .pPrint(rsWineStock.Fields("StockLocation").Value & "", 200, False)

            .pPrint("", -1, False)
            .pPrint(rsLanguage.Fields("Label11").Value, 30, False)
            .pPrint(rsWineStock.Fields("Note").Value & "", 30, False)

            ' A full page gets its footer and a new page; otherwise the document gets its footer
            ' and ends once cPrint reports no more pages.
            If .pEndOfPage = True Then
                .pFooter("")
                .pNewPage()
            Else
                If .HasMorePages = False Then
                    .pFooter("")
                    .pEndDoc()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints one page of the table on each PrintPage event and goes on from the row where the
    ''' previous page stopped, since BeginPrint is the only place that moves rsWineStock back to the
    ''' start.
    ''' </summary>
    Private Sub PrintAll()


        With cPrint

            ' The column captions are repeated at the top of each page.
            PrintHeading()

            Do While Not rsWineStock.EOF
                .FontSize = 8

                .pPrint(rsWineStock.Fields("WineName").Value, 30, True)

                .pPrint(rsWineStock.Fields("WineType").Value & "", 200, True)

                .pPrint(rsWineStock.Fields("WineCountry").Value, 300, True)

                If IsDate(rsWineStock.Fields("PurchaseDate").Value) = True Then
                    .pPrint(Format((rsWineStock.Fields("PurchaseDate").Value), m_strDateFormat), 400, True)
                End If
                .pPrint(rsWineStock.Fields("PurchaseWhere").Value, 500, True)

                ' Price and currency are right-aligned to x 760, so they end before the stock
                ' number column at 800.
                .pRightJust(rsWineStock.Fields("PurchasePrice").Value & " " & rsWineStock.Fields("PurchasePriceDim").Value & "", 760, True)

                .pPrint(rsWineStock.Fields("StockNumber").Value, 800, True)
                .pPrint(rsWineStock.Fields("StockLocation").Value & "", 900, False)

                ' When the page is full, the row just printed is passed over and the loop is left,
                ' so the next PrintPage event resumes at the following row.
                If .pEndOfPage = True Then
                    .pFooter("")
                    .pNewPage()
                    rsWineStock.MoveNext()
                    Exit Do
                End If

                rsWineStock.MoveNext()
                
                

            Loop
            ' Reached both after a full page and at EOF; the footer and the end of the document
            ' follow only when cPrint reports no further pages.
            If .HasMorePages = False Then
                .pFooter("")
                .pEndDoc()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Prints the eight column captions from the current language row at the same x positions as
    ''' the cells in PrintAll, with the price caption at 700, then a double line.
    ''' </summary>
    Private Sub PrintHeading()
       

        With cPrint
            .pPrint(rsLanguage.Fields("Label3").Value, 30, True)
            .pPrint(rsLanguage.Fields("Label4").Value, 200, True)
            .pPrint(rsLanguage.Fields("Label5").Value, 300, True)
            .pPrint(rsLanguage.Fields("Label6").Value, 400, True)
            .pPrint(rsLanguage.Fields("Label7").Value, 500, True)
            .pPrint(rsLanguage.Fields("Label8").Value, 700, True)
            .pPrint(rsLanguage.Fields("Label9").Value, 800, True)
            .pPrint(rsLanguage.Fields("Label10").Value, 900, False)
            .pDoubleLine(-1, -1, 1, True)
            .pPrint("", -1, False)

        End With
    End Sub

    ''' <summary>
    ''' Starts a visible Word instance with a new document and types the shown entry as lines of
    ''' caption, tabs and value, covering the same fields PrintShown draws.
    ''' </summary>
    Private Sub WriteShown()

        m_wdApp = CreateObject("word.application")
        m_wdApp.Application.Visible = True
        m_wdApp.Documents.Add()

        m_wdApp.ActiveWindow.Selection.Font.Bold = True
        m_wdApp.ActiveWindow.Selection.Font.Size = 14
        m_wdApp.Selection.TypeText(Text:=rsLanguage.Fields("Label3").Value & Chr(9) & Chr(9) & rsWineStock.Fields("WineName").Value)

        m_wdApp.ActiveWindow.Selection.Font.Bold = False
        m_wdApp.ActiveWindow.Selection.TypeParagraph()
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        m_wdApp.ActiveWindow.Selection.Font.Size = 12
        m_wdApp.Selection.TypeText(Text:=rsLanguage.Fields("Label4").Value & Chr(9) & Chr(9) & rsWineStock.Fields("WineType").Value & "")
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        m_wdApp.Selection.TypeText(Text:=rsLanguage.Fields("Label5").Value & Chr(9) & Chr(9) & Chr(9) & rsWineStock.Fields("WineCountry").Value & "")
        m_wdApp.ActiveWindow.Selection.TypeParagraph()
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        ' Unlike PrintShown, this leaves the date line out entirely when the value is not a date.
        If IsDate(rsWineStock.Fields("PurchaseDate").Value) = True Then
            m_wdApp.Selection.TypeText(Text:=rsLanguage.Fields("Label6").Value & Chr(9) & Chr(9) & Format((rsWineStock.Fields("PurchaseDate").Value), m_strDateFormat))
            m_wdApp.ActiveWindow.Selection.TypeParagraph()
        End If

        m_wdApp.Selection.TypeText(Text:=rsLanguage.Fields("Label7").Value & Chr(9) & Chr(9) & rsWineStock.Fields("PurchaseWhere").Value)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        m_wdApp.Selection.TypeText(Text:=rsLanguage.Fields("Label8").Value & Chr(9) & Chr(9) & rsWineStock.Fields("PurchasePrice").Value & " " & rsWineStock.Fields("PurchasePriceDim").Value & "")
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        m_wdApp.Selection.TypeText(Text:=rsLanguage.Fields("Label9").Value & Chr(9) & Chr(9) & rsWineStock.Fields("StockNumber").Value)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        m_wdApp.Selection.TypeText(Text:=rsLanguage.Fields("Label10").Value & Chr(9) & Chr(9) & rsWineStock.Fields("StockLocation").Value & "")
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        m_wdApp.Selection.TypeText(Text:=rsLanguage.Fields("Label11").Value)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        m_wdApp.Selection.TypeText(Text:=rsWineStock.Fields("Note").Value & "")

        ' Releases only the reference; Word and the new document stay open for the user.
        m_wdApp = Nothing

    End Sub

    ''' <summary>
    ''' Reopens rsWineStock over every WineStock row sorted by name and moves to the first row;
    ''' there is no error handler here, so a failure reaches the caller.
    ''' </summary>
    Private Sub SelectAll()

        If rsWineStock.State <> 0 Then rsWineStock.Close()
        strSql = "SELECT * FROM WineStock ORDER BY WineName"

        rsWineStock.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        rsWineStock.MoveFirst()

    End Sub

    ''' <summary>
    ''' Builds a Word document with the column captions in a one-row table in the page header, a
    ''' centered line in the footer, and a body table of eight columns with one row per rsWineStock
    ''' record, starting from the row the recordset is on.
    ''' </summary>
    Private Sub WriteAll()

        Dim r As Integer

        m_wdApp = CreateObject("word.application")
        Dim doc As Word.Document = m_wdApp.Documents.Add()
        m_wdApp.Application.Visible = True

        ' The caption table is written in header view, so it appears on each page of the document.
        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader

        m_wdApp.ActiveWindow.Selection.Font.Bold = True
        m_wdApp.ActiveWindow.Selection.Font.Size = 8

        Dim tr As Word.Range = doc.Paragraphs.Add.Range
        Dim t As Word.Table = tr.Tables.Add(m_wdApp.Selection.Range, 1, 8)
        t.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle

        t.Cell(1, 1).Range.Text = rsLanguage.Fields("Label3").Value
        t.Cell(1, 2).Range.Text = rsLanguage.Fields("Label4").Value
        t.Cell(1, 3).Range.Text = rsLanguage.Fields("Label5").Value
        t.Cell(1, 4).Range.Text = rsLanguage.Fields("Label6").Value
        t.Cell(1, 5).Range.Text = rsLanguage.Fields("Label7").Value
        t.Cell(1, 6).Range.Text = rsLanguage.Fields("Label8").Value
        t.Cell(1, 7).Range.Text = rsLanguage.Fields("Label9").Value
        t.Cell(1, 8).Range.Text = rsLanguage.Fields("Label10").Value

        m_wdApp.ActiveWindow.Selection.Font.Bold = False

        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageFooter
        m_wdApp.ActiveWindow.Selection.Font.Size = 8
        m_wdApp.Selection.ParagraphFormat.Alignment = Word.WdHorizontalLineAlignment.wdHorizontalLineAlignCenter
        m_wdApp.Selection.TypeText(Text:="This page is printed by the GoodLife program - www.goodlife.example")

        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument

        m_wdApp.ActiveWindow.Selection.Font.Size = 8
        ' RecordCount sets the number of body rows, and r walks through them from 1 as the
        ' recordset advances.
        Dim Table1 As Word.Table = tr.Tables.Add(m_wdApp.Selection.Range, rsWineStock.RecordCount, 8)

        r = 1

        Do While Not rsWineStock.EOF

            Table1.Cell(r, 1).Range.Text = rsWineStock.Fields("WineName").Value
            Table1.Cell(r, 2).Range.Text = rsWineStock.Fields("WineType").Value
            Table1.Cell(r, 3).Range.Text = rsWineStock.Fields("WineCountry").Value

            ' A non-date purchase date leaves column 4 of that row empty.
            If IsDate(rsWineStock.Fields("PurchaseDate").Value) = True Then
                Table1.Cell(r, 4).Range.Text = Format((rsWineStock.Fields("PurchaseDate").Value), m_strDateFormat)
            End If

            Table1.Cell(r, 5).Range.Text = rsWineStock.Fields("PurchaseWhere").Value

            Table1.Cell(r, 6).Range.Text = rsWineStock.Fields("PurchasePrice").Value & " " & rsWineStock.Fields("PurchasePriceDim").Value & ""
            Table1.Cell(r, 7).Range.Text = rsWineStock.Fields("StockNumber").Value
            Table1.Cell(r, 8).Range.Text = rsWineStock.Fields("StockLocation").Value & ""

            r = r + 1
            rsWineStock.MoveNext()

        Loop

        m_wdApp = Nothing

    End Sub

    ''' <summary>
    ''' Keeps the two boxes opposite: checking CheckBox1 clears CheckBox2, and clearing CheckBox1
    ''' checks CheckBox2.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            CheckBox2.Checked = False
        Else
            CheckBox1.Checked = False
            CheckBox2.Checked = True
        End If
    End Sub
End Class
