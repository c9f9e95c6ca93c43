' Edits one row of the MyRec table through a tabbed form whose captions come from a per-language
' table. Load opens three recordsets (MyRec and Country on m_ConMain, the frmUser caption table on
' m_ConLanguage), applies captions with ReadText and arms boolFirst. The first Activated event
' fills the currency and language combos from Country, then copies the row into the controls and
' sets boolConnected. FormClosing writes the controls back with UpdateFields, and FormClosed then
' closes all three recordsets. Choosing a screen language sets the shared m_FileExt and re-reads
' captions here and in frmRecipe.
Imports System.IO
''' <summary>
''' Settings form for the main user record. The MyRec row is copied into the controls once, on first
''' activation, and written back when the form closes after that.
''' </summary>
Public Class frmUser

#Region "My Variables"
  ''' <summary>
  ''' Scratch query text shared by LoadCountry and LoadCurrency; each rebuilds it from scratch
  ''' before opening rsCountry.
  ''' </summary>
  Dim strSql As String
  ''' <summary>
  ''' Holds the last value added by a combo loader, so adjacent duplicates in the sorted results are
  ''' skipped. LoadCurrency resets it but LoadCountry does not, so LoadCountry's first comparison is
  ''' against the last currency LoadCurrency added.
  ''' </summary>
  Dim sLanguage As String

  ''' <summary>
  ''' Set True only at the end of a successful Load. Activated uses it to run setup once, and the
  ''' language combo handler ignores changes while it is True, so ConnectFields setting
  ''' cboLanguageScreen.Text does not trigger a language switch.
  ''' </summary>
  Dim boolFirst As Boolean
  ''' <summary>
  ''' True only after ConnectFields has filled the controls; FormClosing saves only then, so a form
  ''' closed from Load's error path never writes empty controls over the row.
  ''' </summary>
  Dim boolConnected As Boolean

  ''' <summary>
  ''' All three recordsets are created and opened in frmUser_Load and closed in frmUser_FormClosed.
  ''' </summary>
  Dim rsMyRec As ADODB.Recordset
  Dim rsCountry As ADODB.Recordset
  Dim rsLanguage As ADODB.Recordset
#End Region

#Region "Procedures/subs"
  ''' <summary>
  ''' Copies the current row of rsMyRec (the first row after opening) into the controls; appending
  ''' "" turns Null fields into empty text, and On Error Resume Next skips any field that fails and
  ''' carries on with the rest.
  ''' </summary>
  Private Sub ConnectFields()
    On Error Resume Next
    With rsMyRec
      Text0.Text = .Fields("FirstName").Value & ""
      Text1.Text = .Fields("LastName").Value & ""
      Text2.Text = .Fields("Adress1").Value & ""
      Text3.Text = .Fields("Adress2").Value & ""
      Text4.Text = .Fields("Zip").Value & ""
      Text5.Text = .Fields("Town").Value & ""
      Text19.Text = .Fields("County").Value & ""
      Text6.Text = .Fields("Country").Value & ""
      Text7.Text = .Fields("Telefon").Value & ""
      Text8.Text = .Fields("Fax").Value & ""
      cboLanguageScreen.Text = .Fields("LanguageScreen").Value & ""
      cboLanguagePrint.Text = .Fields("LanguagePrint").Value & ""
      cboCurrency.Text = .Fields("Currency").Value & ""
      If .Fields("UseWord").Value Then
        Check1.Checked = True
      Else
        Check1.Checked = False
      End If
      If .Fields("UseOutlook").Value Then
        Check5.Checked = True
      Else
        Check5.Checked = False
      End If

      Text11.Text = .Fields("DatabasePathCigars").Value & ""
      Text12.Text = .Fields("DatabasePathDrinks").Value & ""
      Text13.Text = .Fields("DatabasePath").Value & ""
      Text14.Text = .Fields("DatabaseRecipePic").Value & ""
      Text15.Text = .Fields("DatabasePathWine").Value & ""
      If .Fields("ShowWebInOwnBrowser").Value Then
        Check2.Checked = True
      Else
        Check2.Checked = False
      End If

      Text9.Text = .Fields("E-MailAdress").Value & ""
      Text10.Text = .Fields("SMTPserver").Value & ""
      If .Fields("SMPTLogON").Value Then
        Check4.Checked = True
      Else
        Check4.Checked = False
      End If
      Text16.Text = .Fields("UserName").Value & ""
      Text17.Text = .Fields("Password").Value & ""
      ' Unlike the lines above, Port has no & "" guard, so a Null there raises a conversion error
      ' that On Error Resume Next skips, leaving Text18 as it was.
      Text18.Text = .Fields("Port").Value


    End With
  End Sub
  ''' <summary>
  ''' Mirrors ConnectFields field for field, writing each control back into the same column, then
  ''' saves the row in one Update.
  ''' </summary>
  Private Sub UpdateFields()
    On Error Resume Next
    With rsMyRec
      .Fields("FirstName").Value = Text0.Text
      .Fields("LastName").Value = Text1.Text
      .Fields("Adress1").Value = Text2.Text
      .Fields("Adress2").Value = Text3.Text
      .Fields("Zip").Value = Text4.Text
      .Fields("Town").Value = Text5.Text
      .Fields("County").Value = Text19.Text
      .Fields("Country").Value = Text6.Text
      .Fields("Telefon").Value = Text7.Text
      .Fields("Fax").Value = Text8.Text
      .Fields("LanguageScreen").Value = cboLanguageScreen.Text
      .Fields("LanguagePrint").Value = cboLanguagePrint.Text
      .Fields("Currency").Value = cboCurrency.Text
      If Check1.Checked Then
        .Fields("UseWord").Value = True
      Else
        .Fields("UseWord").Value = False
      End If
      If Check5.Checked Then
        .Fields("UseOutlook").Value = True
      Else
        .Fields("UseOutlook").Value = False
      End If
      .Fields("DatabasePathCigars").Value = Text11.Text
      .Fields("DatabasePathDrinks").Value = Text12.Text
      .Fields("DatabasePath").Value = Text13.Text
      .Fields("DatabaseRecipePic").Value = Text14.Text
      .Fields("DatabasePathWine").Value = Text15.Text
      If Check2.Checked Then
        .Fields("ShowWebInOwnBrowser").Value = True
      Else
        .Fields("ShowWebInOwnBrowser").Value = False
      End If
      .Fields("E-MailAdress").Value = Text9.Text
      .Fields("SMTPserver").Value = Text10.Text
      If Check4.Checked Then
        .Fields("SMPTLogON").Value = True
      Else
        .Fields("SMPTLogON").Value = False
      End If
      .Fields("UserName").Value = Text16.Text
      .Fields("Password").Value = Text17.Text
      .Fields("Port").Value = Text18.Text
      ' Clears any error left by the assignments above, so the message below reports only a
      ' failure of Update itself.
      Err.Clear()

      ' Commits all edited fields of the current MyRec row at once; an error here is shown to the
      ' user rather than raised.
      .Update()
      If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Information, "")
    End With
  End Sub
  ''' <summary>
  ''' Finds the first caption row whose Language equals m_FileExt. For each column, an empty value
  ''' is seeded with the control's current text and a non-empty value replaces it. If no row
  ''' matches, nothing changes.
  ''' </summary>
  Private Sub ReadText()
    On Error Resume Next
    With rsLanguage
      ' Rewinds first because a previous call leaves the cursor on the matched row or at EOF; on
      ' an empty recordset the MoveFirst error is skipped and the loop ends at once because EOF is
      ' already true.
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
          If .Fields("Label2").Value = "" Then
            .Fields("Label2").Value = Label2.Text
          Else
            Label2.Text = .Fields("Label2").Value
          End If
          If .Fields("Label3").Value = "" Then
            .Fields("Label3").Value = Label3.Text
          Else
            Label3.Text = .Fields("Label3").Value
          End If
          If .Fields("Label4").Value = "" Then
            .Fields("Label4").Value = Label4.Text
          Else
            Label4.Text = .Fields("Label4").Value
          End If
          If .Fields("Label5").Value = "" Then
            .Fields("Label5").Value = Label5.Text
          Else
            Label5.Text = .Fields("Label5").Value
          End If
          If .Fields("Label6").Value = "" Then
            .Fields("Label6").Value = Label6.Text
          Else
            Label6.Text = .Fields("Label6").Value
          End If
          If .Fields("Label7").Value = "" Then
            .Fields("Label7").Value = Label7.Text
          Else
            Label7.Text = .Fields("Label7").Value
          End If
          If .Fields("Label8").Value = "" Then
            .Fields("Label8").Value = Label8.Text
          Else
            Label8.Text = .Fields("Label8").Value
          End If
          If .Fields("Label9").Value = "" Then
            .Fields("Label9").Value = Label9.Text
          Else
            Label9.Text = .Fields("Label9").Value
          End If
          If .Fields("Label10").Value = "" Then
            .Fields("Label10").Value = Label10.Text
          Else
            Label10.Text = .Fields("Label10").Value
          End If

          If .Fields("Label12").Value = "" Then
            .Fields("Label12").Value = Label12.Text
          Else
            Label12.Text = .Fields("Label12").Value
          End If
          If .Fields("Label13").Value = "" Then
            .Fields("Label13").Value = Label13.Text
          Else
            Label13.Text = .Fields("Label13").Value
          End If
          If .Fields("Label14").Value = "" Then
            .Fields("Label14").Value = Label14.Text
          Else
            Label14.Text = .Fields("Label14").Value
          End If
          If .Fields("Label15").Value = "" Then
            .Fields("Label15").Value = Label15.Text
          Else
            Label15.Text = .Fields("Label15").Value
          End If
          If .Fields("Label16").Value = "" Then
            .Fields("Label16").Value = Label16.Text
          Else
            Label16.Text = .Fields("Label16").Value
          End If
          If .Fields("Label17").Value = "" Then
            .Fields("Label17").Value = Label17.Text
          Else
            Label17.Text = .Fields("Label17").Value
          End If
          If .Fields("Label18").Value = "" Then
            .Fields("Label18").Value = Label18.Text
          Else
            Label18.Text = .Fields("Label18").Value
          End If
          If .Fields("Label19").Value = "" Then
            .Fields("Label19").Value = Label19.Text
          Else
            Label19.Text = .Fields("Label19").Value
          End If
          If .Fields("Label20").Value = "" Then
            .Fields("Label20").Value = Label20.Text
          Else
            Label20.Text = .Fields("Label20").Value
          End If
          If .Fields("Label21").Value = "" Then
            .Fields("Label21").Value = Label21.Text
          Else
            Label21.Text = .Fields("Label21").Value
          End If
          If .Fields("Label22").Value = "" Then
            .Fields("Label22").Value = Label22.Text
          Else
            Label22.Text = .Fields("Label22").Value
          End If
          If .Fields("Label23").Value = "" Then
            .Fields("Label23").Value = Label23.Text
          Else
            Label23.Text = .Fields("Label23").Value
          End If
          If .Fields("Label24").Value = "" Then
            .Fields("Label24").Value = Label24.Text
          Else
            Label24.Text = .Fields("Label24").Value
          End If
          If .Fields("Label25").Value = "" Then
            .Fields("Label25").Value = Label25.Text
          Else
            Label25.Text = .Fields("Label25").Value
          End If
          If .Fields("Label26").Value = "" Then
            .Fields("Label26").Value = Label26.Text
          Else
            Label26.Text = .Fields("Label26").Value
          End If


          If .Fields("lblWarning").Value = "" Then
            .Fields("lblWarning").Value = lblWarning.Text
          Else
            lblWarning.Text = .Fields("lblWarning").Value
          End If


          If .Fields("Tab1_1").Value = "" Then
            .Fields("Tab1_1").Value = TabPage1.Text
          Else
            TabPage1.Text = .Fields("Tab1_1").Value
          End If
          If .Fields("Tab1_2").Value = "" Then
            .Fields("Tab1_2").Value = TabPage2.Text
          Else
            TabPage2.Text = .Fields("Tab1_2").Value
          End If
          If .Fields("Tab1_3").Value = "" Then
            .Fields("Tab1_3").Value = TabPage3.Text
          Else
            TabPage3.Text = .Fields("Tab1_3").Value
          End If

          ' Saves any seeded captions so the row holds text for every column next time; Exit Do
          ' then stops at the first matching row even if later rows share the language.
          .Update()
          Exit Do
        End If
        .MoveNext()
      Loop
    End With
  End Sub
  ''' <summary>
  ''' Refills both language combos from Country rows sorted by CountryLanguage, reusing rsCountry
  ''' after closing whatever query it held.
  ''' </summary>
  Public Sub LoadCountry()
    On Error Resume Next
    cboLanguageScreen.Items.Clear()
    cboLanguagePrint.Items.Clear()
    If rsCountry.State <> ADODB.ObjectStateEnum.adStateClosed Then rsCountry.Close()
    strSql = "SELECT * FROM Country WHERE CountryLanguage <>"
    ' Chr(34) wraps N/A in double quotes, giving WHERE CountryLanguage <>"N/A" ORDER BY
    ' CountryLanguage.
    strSql = strSql & Chr(34) & "N/A" & Chr(34)
    strSql = (strSql & " ORDER BY CountryLanguage")
    ' No connection is passed here; the recordset reuses the connection it was given in
    ' frmUser_Load.
    rsCountry.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
    With rsCountry
      .MoveFirst()
      Do While Not .EOF
        ' Not binds only to the first comparison, so a row passes when its language is non-empty
        ' or equals N/A; N/A rows are already excluded by the query, so in effect only empty
        ' languages are skipped.
        If Not .Fields("CountryLanguage").Value = "" Or .Fields("CountryLanguage").Value = "N/A" Then

          ' Because the rows are sorted, equal languages sit together: rows English, English,
          ' French add English once and then French.
          If sLanguage <> .Fields("CountryLanguage").Value Then
            Me.cboLanguageScreen.Items.Add(.Fields("CountryLanguage").Value)
            Me.cboLanguagePrint.Items.Add(.Fields("CountryLanguage").Value)

            sLanguage = .Fields("CountryLanguage").Value
          End If
        End If
        .MoveNext()
      Loop
    End With
  End Sub
  ''' <summary>
  ''' Fills cboCurrency with distinct trimmed currency values from Country, using the same close,
  ''' query and skip-adjacent-duplicates pattern as LoadCountry.
  ''' </summary>
  Private Sub LoadCurrency()
    On Error Resume Next
    cboCurrency.Items.Clear()
    If rsCountry.State <> ADODB.ObjectStateEnum.adStateClosed Then rsCountry.Close()
    strSql = "SELECT * FROM Country WHERE Currency <>"
    strSql = strSql & Chr(34) & "N/A" & Chr(34)
    strSql = (strSql & " ORDER BY Currency")
    rsCountry.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
    sLanguage = ""
    With rsCountry
      .MoveFirst()
      Do While Not .EOF
        If Format(.Fields("Currency").Value, "") <> "N/A" Then

          ' Comparison is on the trimmed value, so adjacent rows such as EUR and EUR followed by a
          ' space collapse into one entry.
          If sLanguage <> Trim(.Fields("Currency").Value) Then
            Me.cboCurrency.Items.Add(Trim(.Fields("Currency").Value))
            sLanguage = Trim(.Fields("Currency").Value)
          End If
        End If
        .MoveNext()
      Loop

    End With
  End Sub
#End Region

#Region "Click"
  ''' <summary>
  ''' Puts the chosen .accdb path into Text11 (DatabasePathCigars); Cancel or an empty file name
  ''' leaves the box as it was, and the path is stored only when UpdateFields runs at close.
  ''' </summary>
  Private Sub btnSearch0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch0.Click
    With CMD1
      .Title = "Find Database Path"
      .Filter = "*.accdb|*.accdb"
      .FilterIndex = 1
      If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

      If Len(.FileName) = 0 Then
      Else
        Text11.Text = CMD1.FileName
      End If
    End With
  End Sub
  ''' <summary>
  ''' Same dialog as btnSearch0, but the chosen path goes to Text12, which UpdateFields saves as
  ''' DatabasePathDrinks.
  ''' </summary>
  Private Sub btnSearch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch1.Click
    With CMD1
      .Title = "Find Database Path"
      .Filter = "*.accdb|*.accdb"
      .FilterIndex = 1
      If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

      If Len(.FileName) = 0 Then
      Else
        Text12.Text = CMD1.FileName
      End If
    End With
  End Sub
  ''' <summary>
  ''' Same dialog again; the path goes to Text13, saved as DatabasePath.
  ''' </summary>
  Private Sub btnSearch2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch2.Click
    With CMD1
      .Title = "Find Database Path"
      .Filter = "*.accdb|*.accdb"
      .FilterIndex = 1
      If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

      If Len(.FileName) = 0 Then
      Else
        Text13.Text = CMD1.FileName
      End If
    End With
  End Sub
  ''' <summary>
  ''' Same .accdb dialog; the path goes to Text14, saved as DatabaseRecipePic.
  ''' </summary>
  Private Sub btnSearch3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch3.Click
    With CMD1
      .Title = "Find Database Path"
      .Filter = "*.accdb|*.accdb"
      .FilterIndex = 1
      If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

      If Len(.FileName) = 0 Then
      Else
        Text14.Text = CMD1.FileName
      End If
    End With
  End Sub
  ''' <summary>
  ''' Same dialog; the path goes to Text15, saved as DatabasePathWine.
  ''' </summary>
  Private Sub btnSearch4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch4.Click
    With CMD1
      .Title = "Find Database Path"
      .Filter = "*.accdb|*.accdb"
      .FilterIndex = 1
      If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

      If Len(.FileName) = 0 Then
      Else
        Text15.Text = CMD1.FileName
      End If
    End With
  End Sub
  Private Sub cboLanguageScreen_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguageScreen.SelectedIndexChanged
    ' Ignores changes made while setup is still running, including ConnectFields setting the saved
    ' language.
    If boolFirst Then Exit Sub
    Try
      Dim bo As Boolean
      bo = IsLanguagePresent(rsLanguage, Trim(cboLanguageScreen.Text))
      ' When the language has a row here, this form's captions are re-read as well; when it has
      ' none, only frmRecipe re-reads its captions.
      If Not bo Then
        ' m_FileExt is set before any ReadText call in either branch, because those calls match
        ' rows against it.
        m_FileExt = Trim(cboLanguageScreen.Text)
        frmRecipe.ReadText()
      Else
        m_FileExt = Trim(cboLanguageScreen.Text)
        ReadText()
        frmRecipe.ReadText()
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Information, "")
      Err.Clear()
    End Try

  End Sub
#End Region

#Region "Activation/(De)Loading"
  ''' <summary>
  ''' Activated fires each time the form regains focus, so boolFirst limits setup to the first
  ''' activation. If Load failed, boolFirst stays False and nothing here runs.
  ''' </summary>
  Private Sub frmUser_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
    On Error Resume Next
    If boolFirst Then
      ' Both loaders run before ConnectFields, so the combo lists are filled when it sets their
      ' text; LoadCountry runs last, so rsCountry ends up holding the language query.
      LoadCurrency()
      LoadCountry()
      ConnectFields()
      boolConnected = True
      boolFirst = False
    Else
      Exit Sub
    End If
  End Sub
  ''' <summary>
  ''' Runs after FormClosing has saved the row, so the recordsets close only after Update. Resume
  ''' Next lets the remaining closes run if one recordset is already closed or was never created.
  ''' </summary>
  Private Sub frmUser_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    On Error Resume Next
    rsMyRec.Close()

    rsCountry.Close()

    rsLanguage.Close()

  End Sub
  Private Sub frmUser_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' A close saves the form contents once ConnectFields has filled them, with no cancel path.
    If boolConnected Then UpdateFields()
  End Sub
  ''' <summary>
  ''' The three opens must all succeed before ReadText and before boolFirst is set. Any failure
  ''' shows the message and closes the form with boolFirst and boolConnected still False, so no
  ''' setup or save follows.
  ''' </summary>
  Private Sub frmUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      rsMyRec = New ADODB.Recordset

      rsMyRec.Open("MyRec", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

      rsCountry = New ADODB.Recordset

      ' Opens the whole Country table; LoadCurrency and LoadCountry later close and reopen it with
      ' their own queries on the same connection.
      rsCountry.Open("Country", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

      rsLanguage = New ADODB.Recordset

      rsLanguage.Open("frmUser", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
      ReadText()

      boolFirst = True

    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Information, "")
      Err.Clear()
      Me.Close()
    End Try

  End Sub
#End Region

  ''' <summary>
  ''' Passes this form's name to frmHelp through its Label1 before showing it; frmHelp is used
  ''' through its default instance, so repeated clicks reuse the same window.
  ''' </summary>
  Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
    With frmHelp
      .Label1.Text = "frmUser"
      .Show()
    End With
  End Sub
End Class
