' Acts as the MDI main window of the program: on load it opens six Access databases through ADODB
' connections kept in shared variables, reads a settings row and a table of screen captions, then
' applies the caption language, a trial-period check and the optional mail feature. MDIRecipe_Load
' must run first because it fills rsMyRec and rsLanguage and then calls Me_Activate, which calls
' ReadText; both read those recordsets and the shared m_FileExt. The wine, cigar and recipe
' toolbar buttons swap the maximized child form in the MDI area, while most menu items open a
' separate form through its default instance. FormClosing closes the six shared connections opened
' during load.
Imports ADODB
Imports ADOX
Imports System.IO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Excel
Imports System.Globalization
Imports System.Data.OleDb

Public Class MDIRecipe
    Private m_ChildFormNumber As Integer
    Private boolFirst As Boolean
    ''' <summary>
    ''' Settings recordset on the MyRec table, opened in MDIRecipe_Load with a static cursor and
    ''' pessimistic lock. Its fields are read without moving, so the settings come from the row it
    ''' is positioned on after opening, and Me_Activate writes DateRegister back through it.
    ''' </summary>
    Private rsMyRec As ADODB.Recordset
    ''' <summary>
    ''' Caption table MDIRecipe from the language database. Rows are matched on their Language
    ''' column, and each other column is named like the control whose text it holds; with duplicate
    ''' languages the first matching row wins.
    ''' </summary>
    Private rsLanguage As ADODB.Recordset

#Region "ReadText()"
    ''' <summary>
    ''' Scans rsLanguage from the first row for the row whose Language equals m_FileExt and copies
    ''' its columns onto the form title, toolbar buttons and menu items. It exits as soon as it
    ''' finds the row, leaving the cursor there so Me_Activate can read the Form column again
    ''' afterwards.
    ''' </summary>
    Friend Sub ReadText()
        ' With errors resumed, a missing or null column only skips that one assignment and the
        ' rest are still applied. On an empty recordset MoveFirst fails silently, EOF is true, the
        ' loop is skipped and control falls through to the call at the end.
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    RecipeToolStripButton.Text = .Fields("RecipeToolStripButton").Value
                    WineToolStripButton.Text = .Fields("WineToolStripButton").Value
                    DrinksToolStripButton.Text = .Fields("DrinksToolStripButton").Value
                    CigarToolStripButton.Text = .Fields("CigarToolStripButton").Value
                    CalcToolStripButton.Text = .Fields("CalcToolStripButton").Value
                    ToolStripButton1.Text = .Fields("ToolStripButton1").Value
                    InternetToolStripButton.Text = .Fields("InternetToolStripButton").Value
                    HelpToolStripButton.Text = .Fields("HelpToolStripButton").Value

                    FileMenu.Text = .Fields("FileMenu").Value
                    NewToolStripMenuItem.Text = .Fields("NewToolStripMenuItem").Value
                    OpenToolStripMenuItem.Text = .Fields("OpenToolStripMenuItem").Value
                    SaveToolStripMenuItem.Text = .Fields("SaveToolStripMenuItem").Value
                    ToolStripMenuItem5.Text = .Fields("ToolStripMenuItem5").Value
                    ToolStripMenuItem6.Text = .Fields("ToolStripMenuItem6").Value
                    ToolStripMenuItem7.Text = .Fields("ToolStripMenuItem7").Value


                    RecipeMenu.Text = .Fields("RecipeMenu").Value
                    ImportToolStripMenuItem1.Text = .Fields("ImportToolStripMenuItem1").Value
                    ImpToolStripMenuItem1.Text = .Fields("ImpToolStripMenuItem1").Value
                    FileToolStripMenuItem1.Text = .Fields("FileToolStripMenuItem1").Value
                    MailToolStripMenuItem1.Text = .Fields("MailToolStripMenuItem1").Value
                    HTMLToolStripMenuItem1.Text = .Fields("HTMLToolStripMenuItem1").Value
                    EksToolStripMenuItem1.Text = .Fields("EksToolStripMenuItem1").Value
                    DatabaseToolStripMenuItem1.Text = .Fields("DatabaseToolStripMenuItem1").Value
                    TypeToolStripMenuItem1.Text = .Fields("TypeToolStripMenuItem1").Value
                    DimensionToolStripMenuItem1.Text = .Fields("DimensionToolStripMenuItem1").Value
                    StatisticToolStripMenuItem1.Text = .Fields("StatisticToolStripMenuItem1").Value
                    TransferToolStripMenuItem1.Text = .Fields("TransferToolStripMenuItem1").Value
                    MakeANewRecipeDatabaseToolStripMenuItem.Text = .Fields("MakeANewRecipeDatabaseToolStripMenuItem").Value
                    RecipeToolStripMenuItem1.Text = .Fields("RecipeToolStripMenuItem1").Value
                    FindToolStripMenuItem1.Text = .Fields("FindToolStripMenuItem1").Value
                    ChangeToolStripMenuItem1.Text = .Fields("ChangeToolStripMenuItem1").Value
                    ChefToolStripMenuItem1.Text = .Fields("ChefToolStripMenuItem1").Value
                    TipsToolStripMenuItem1.Text = .Fields("TipsToolStripMenuItem1").Value
                    MakeANewRecipeDatabaseToolStripMenuItem.Text = .Fields("MakeANewRecipeDatabaseToolStripMenuItem").Value
                    CookbookStripMenuItem1.Text = .Fields("CookbookStripMenuItem1").Value
                    WineMenu.Text = .Fields("WineMenu").Value
                    DatabaseToolStripMenuItem.Text = .Fields("DatabaseToolStripMenuItem").Value
                    WineRegionToolStripMenuItem.Text = .Fields("WineRegionToolStripMenuItem").Value
                    WineTypeToolStripMenuItem.Text = .Fields("WineTypeToolStripMenuItem").Value
                    WineBrandToolStripMenuItem.Text = .Fields("WineBrandToolStripMenuItem").Value

                    WineStockToolStripMenuItem.Text = .Fields("WineStockToolStripMenuItem").Value
                    WineSuppliersToolStripMenuItem.Text = .Fields("WineSuppliersToolStripMenuItem").Value
                    WineTipsToolStripMenuItem.Text = .Fields("WineTipsToolStripMenuItem").Value
                    WinegrapeGlossaryToolStripMenuItem.Text = .Fields("WinegrapeGlossaryToolStripMenuItem").Value
                    DrinksMenu.Text = .Fields("DrinksMenu").Value
                    FilesToolStripMenuItem.Text = .Fields("FilesToolStripMenuItem").Value
                    ImportToolStripMenuItem.Text = .Fields("ImportToolStripMenuItem").Value
                    ImportHTMLFileToolStripMenuItem.Text = .Fields("ImportHTMLFileToolStripMenuItem").Value
                    DrinkGroupToolStripMenuItem.Text = .Fields("DrinkGroupToolStripMenuItem").Value
                    DrinkTypeToolStripMenuItem.Text = .Fields("DrinkTypeToolStripMenuItem").Value
                    DrinkTipsToolStripMenuItem.Text = .Fields("DrinkTipsToolStripMenuItem").Value
                    CigarMenu.Text = .Fields("CigarMenu").Value
                    CigarTypesToolStripMenuItem.Text = .Fields("CigarTypesToolStripMenuItem").Value
                    CigarTypesToolStripMenuItem1.Text = .Fields("CigarTypesToolStripMenuItem1").Value
                    CigarBrandsToolStripMenuItem1.Text = .Fields("CigarBrandsToolStripMenuItem1").Value
                    CigarGroupsToolStripMenuItem1.Text = .Fields("CigarGroupsToolStripMenuItem1").Value
                    CigarManufacturToolStripMenuItem1.Text = .Fields("CigarManufacturToolStripMenuItem1").Value
                    CigarSuppliersToolStripMenuItem1.Text = .Fields("CigarSuppliersToolStripMenuItem1").Value
                    CigarRatiToolStripMenuItem.Text = .Fields("CigarRatiToolStripMenuItem").Value
                    CigarBrandsToolStripMenuItem.Text = .Fields("CigarBrandsToolStripMenuItem").Value
                    ' Leaving here keeps the recordset positioned on the matched row and skips the
                    ' fallback call below; with m_FileExt = "English" and an English row present,
                    ' the scan stops on that row.
                    Exit Sub
                End If
                .MoveNext()
            End While
        End With

        ' Reached only when no row matched m_FileExt or the table is empty; passes the recordset,
        ' English and the requested language to MakeNewRecordset.
        Call MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub
#End Region

#Region "Menu commands"

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Close all child forms of the parent.
        Dim ChildForm As Form
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

#End Region


    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Closes every open MDI child, then shows the frmWines default instance maximized inside this
    ''' window, so only the wine form remains in the MDI area. Errors are resumed, so a child that
    ''' fails to close does not stop the switch.
    ''' </summary>
    Private Sub WineToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WineToolStripButton.Click
        On Error Resume Next
        Dim ChildForm As Form
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next

        ' Uses the default instance rather than New, so repeated clicks go through the same form
        ' property instead of building separate wine forms.
        Dim frm As frmWines = frmWines
        frm.MdiParent = Me
        frm.WindowState = FormWindowState.Maximized
        frm.Show()


    End Sub

    ''' <summary>
    ''' Unlike the wine, cigar and recipe buttons, this one closes no children and creates a fresh
    ''' frmDrinks on each click, so each click adds another maximized drinks form next to any open
    ''' children.
    ''' </summary>
    Private Sub DrinksToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrinksToolStripButton.Click
        On Error Resume Next
        Dim frm As New frmDrinks
        frm.MdiParent = Me
        frm.WindowState = FormWindowState.Maximized
        frm.Show()

    End Sub

    ''' <summary>
    ''' Applies the stored language, culture formats and title, then chooses between the trial path
    ''' and the registered path from the settings row. It must run after MDIRecipe_Load has opened
    ''' rsMyRec and rsLanguage; errors are resumed, so a missing field only skips its own step.
    ''' </summary>
    Private Sub Me_Activate()
        On Error Resume Next
        ' Trimming matters because ReadText compares this value with = against the Language
        ' column; a padded value such as "English " would match no row.
        m_FileExt = Trim(rsMyRec.Fields("LanguageScreen").Value)
        Call ReadText()

        ' The date pattern has to be set before the DateRegister write below, which formats the
        ' current date with it; an en-US culture, for example, gives M/d/yyyy.
        m_strDateFormat = GetShortDateFormat()
        m_strTimeFormat = GetShortTimeFormat()
        Me.Text = rsLanguage.Fields("Form").Value & " -  Version: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision

        ' A null RegistrationKey means no registration is stored, so the trial path runs; any
        ' non-null value takes the registered path.
        If IsDBNull(rsMyRec.Fields("RegistrationKey").Value) = True Then
            If IsDate(rsMyRec.Fields("DateRegister").Value) = True Then
                Dim iDays As Integer = 0
                ' Whole days from DateRegister to now. Registering 10 days ago gives 10 and keeps
                ' the bars enabled; 21 days is still allowed; 22 days is over 21, so the toolbar
                ' and menu bar are disabled and m_TrialEnd is set.
                iDays = DateDiff(DateInterval.Day, CDate(rsMyRec.Fields("DateRegister").Value), Now())
                If iDays > 21 Then
                    m_TrialEnd = True
                    ToolStrip.Enabled = False
                    MenuStrip.Enabled = False
                    frmRegister.Show()
                Else
                    m_TrialEnd = False
                    ToolStrip.Enabled = True
                    MenuStrip.Enabled = True
                    ' frmRegister is shown on both trial branches; only the enabled state of the
                    ' bars and m_TrialEnd differ between them.
                    frmRegister.Show()
                End If
            Else
                ' First run without a valid DateRegister: the current date is stored in the short
                ' date pattern and saved with Update, relying on the pessimistic lock chosen when
                ' rsMyRec was opened. The next start then counts days from this value.
                rsMyRec.Fields("DateRegister").Value = Format(Now(), m_strDateFormat)
                rsMyRec.Update()
                frmRegister.Show()
            End If
        Else


            ' Registered path: shows the recipe form maximized as the first child and makes
            ' RecipeMenu visible; the trial path does not touch RecipeMenu.
            Dim frm As frmRecipe = frmRecipe
            frm.MdiParent = Me
            frm.WindowState = FormWindowState.Maximized
            frm.Show()
            RecipeMenu.Visible = True
        End If
        ' The Outlook flag can only disable the mail item; a true value leaves it as it was, and a
        ' null value makes CBool throw, which the resumed error handling skips.
        If Not CBool(rsMyRec.Fields("UseOutlook").Value) Then
            MailToolStripMenuItem1.Enabled = False
        End If

        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Runs as the main window closes. Each Close is independent because errors are resumed, so one
    ''' connection that is already closed or never opened does not keep the remaining ones open.
    ''' </summary>
    Private Sub MDIRecipe_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        '> Du må avslutte alle forbindelser til 
        '> databasen

        m_ConMain.Close()
        m_ConWine.Close()
        m_ConDrinks.Close()
        m_ConCigars.Close()
        m_ConParty.Close()

        m_ConLanguage.Close()
    End Sub

    ''' <summary>
    ''' Opens Main.accdb first, because its MyRec row supplies the PaswordDatabase value used in the
    ''' connection strings of the other five databases, then opens the caption table and calls
    ''' Me_Activate.
    ''' </summary>
    Private Sub MDIRecipe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Every database and the help and glossary files are looked up relative to this
            ' folder, so they have to sit beside the executable.
            m_Path = My.Application.Info.DirectoryPath

            m_ConMain = New ADODB.ConnectionClass
            m_strConnect = "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                                        "Data Source=" & m_Path & "\Main.accdb;" & _
                                         "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
            m_ConMain.ConnectionString = m_strConnect
            m_ConMain.Open()

            ' Opened before the other connections since their strings read this recordset's
            ' PaswordDatabase field; the static cursor with pessimistic locking lets Me_Activate
            ' write DateRegister back.
            rsMyRec = New ADODB.RecordsetClass
            rsMyRec.Open("MyRec", m_ConMain, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            ' Wine, Drinks, Cigars, Party and RecipeLang all use the same connection string shape,
            ' differing only in the file name. m_strConnect is overwritten each time, so after
            ' load it holds the RecipeLang string.
            m_ConWine = New ADODB.ConnectionClass
            m_strConnect = "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                                                    "Data Source=" & m_Path & "\Wine.accdb;" & _
                                                     "Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"

            m_ConWine.ConnectionString = m_strConnect
            m_ConWine.Open()

            m_ConDrinks = New ADODB.ConnectionClass
            m_strConnect = "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                                                    "Data Source=" & m_Path & "\Drinks.accdb;" & _
                                                     "Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"

            m_ConDrinks.ConnectionString = m_strConnect
            m_ConDrinks.Open()

            m_ConCigars = New ADODB.ConnectionClass
            m_strConnect = "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                                                    "Data Source=" & m_Path & "\Cigars.accdb;" & _
                                                     "Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"

            m_ConCigars.ConnectionString = m_strConnect
            m_ConCigars.Open()

            m_ConParty = New ADODB.ConnectionClass
            m_strConnect = "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                                                    "Data Source=" & m_Path & "\Party.accdb;" & _
                                                     "Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"

            m_ConParty.ConnectionString = m_strConnect
            m_ConParty.Open()

            m_ConLanguage = New ADODB.ConnectionClass
            m_strConnect = "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                                                    "Data Source=" & m_Path & "\RecipeLang.accdb;" & _
                                                     "Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"

            m_ConLanguage.ConnectionString = m_strConnect
            m_ConLanguage.Open()


            ' rsLanguage must be open before Me_Activate, since ReadText and the title line both
            ' read it.
            rsLanguage = New ADODB.RecordsetClass
            rsLanguage.Open("MDIRecipe", m_ConLanguage, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            ' Called directly here, so the language, title, trial check and mail setting are
            ' applied once per start, after all connections exist.
            Me_Activate()
        Catch ex As Exception
            ' Any failure while opening a database or recordset shows its message, and End then
            ' stops the whole program, so it does not continue with only some connections open.
            MsgBox(ex.Message, vbInformation)
            End
        End Try
    End Sub

    ''' <summary>
    ''' Menu items from here on mostly open their form through its default instance with Show and
    ''' set no MdiParent here, so those forms float outside the MDI area and a repeated click brings
    ''' back the same instance.
    ''' </summary>
    Private Sub TipsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipsToolStripMenuItem1.Click
        frmCookingTips.Show()
    End Sub

    Private Sub ChefToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChefToolStripMenuItem1.Click
        frmChef.Show()
    End Sub

    Private Sub TypeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypeToolStripMenuItem1.Click
        frmRecipeTypes.Show()
    End Sub

    Private Sub CookbookStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CookbookStripMenuItem1.Click
        frmCookbook.Show()
    End Sub

    ''' <summary>
    ''' Same pattern as the wine button but with a new frmCigars each time; since all children are
    ''' closed first, only one cigar form remains.
    ''' </summary>
    Private Sub CigarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CigarToolStripButton.Click
        On Error Resume Next
        Dim ChildForm As Form
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next
        Dim frm As New frmCigars

        frm.MdiParent = Me
        frm.WindowState = FormWindowState.Maximized
        frm.Show()

    End Sub

    ''' <summary>
    ''' Switches back to the recipe view, the same default frmRecipe instance that Me_Activate opens
    ''' for registered users.
    ''' </summary>
    Private Sub RecipeToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecipeToolStripButton.Click
        On Error Resume Next
        Dim ChildForm As Form
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next

        Dim frm As frmRecipe = frmRecipe
        frm.MdiParent = Me
        frm.WindowState = FormWindowState.Maximized
        frm.Show()



    End Sub

    ''' <summary>
    ''' Picks the help PDF by language: Norwegian, Danish or Swedish open TheGoodLife_Net_n.pdf, and
    ''' any other m_FileExt, English included, opens TheGoodLife_Net_e.pdf. Starting a Process with
    ''' a document name hands the file to the program the system associates with its type.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Using objShell As New Process
            Try
                If m_FileExt = "Norwegian" Or m_FileExt = "Danish" Or m_FileExt = "Swedish" Then
                    objShell.StartInfo.FileName = m_Path & "\TheGoodLife_Net_n.pdf"
                Else
                    objShell.StartInfo.FileName = m_Path & "\TheGoodLife_Net_e.pdf"
                End If

                objShell.Start()

            Catch
                Beep()
                MsgBox(Err.Description, vbInformation, "Show Help File")
                Err.Clear()
            End Try
        End Using
    End Sub

    Private Sub CalcToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcToolStripButton.Click
        frmConversionTable.Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmAbout.Show()
    End Sub

    ''' <summary>
    ''' Read from the current culture on each call, so a change of Windows regional settings shows
    ''' up the next time Me_Activate runs.
    ''' </summary>
    Public Function GetShortDateFormat() As String
        ' return the date formatstring 
        Return System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
    End Function

    ''' <summary>
    ''' An en-US culture gives h:mm tt; the result goes into the shared m_strTimeFormat, which this
    ''' form itself does not read.
    ''' </summary>
    Private Function GetShortTimeFormat() As String
        ' return the time formatstring 
        Return System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern
    End Function

    Private Sub InternetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InternetToolStripButton.Click
        frmInternetLinks.Show()

    End Sub

    ''' <summary>
    ''' Me_Activate disables this item when the UseOutlook setting is false, so frmInsertMail can
    ''' only be opened while the setting allows it.
    ''' </summary>
    Private Sub MailToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailToolStripMenuItem1.Click
        frmInsertMail.Show()
    End Sub

    Private Sub HTMLToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTMLToolStripMenuItem1.Click
        frmImportHTML.Show()
    End Sub

    Private Sub FileToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem1.Click
        frmImportRecipe.Show()
    End Sub

    Private Sub DimensionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DimensionToolStripMenuItem1.Click
        frmDimension.Show()
    End Sub

    Private Sub StatisticToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticToolStripMenuItem1.Click
        frmRecipeStatistic.Show()
    End Sub

    Private Sub FindToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindToolStripMenuItem1.Click
        frmHaveIngredients.Show()
    End Sub

    ''' <summary>
    ''' The New, Open and Save items open frmUser, frmCountry and frmScreenText respectively,
    ''' whatever captions the language table gives them.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        frmUser.Show()
    End Sub

    Private Sub MenuToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuToolStripMenuItem1.Click
        frmCreateMenu.Show()
    End Sub

    Private Sub WineyardsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WineyardsToolStripMenuItem.Click
        frmWineyards.Show()
    End Sub

    Private Sub WineRegionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WineRegionToolStripMenuItem.Click
        frmWineRegion.Show()
    End Sub

    Private Sub WineSuppliersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WineSuppliersToolStripMenuItem.Click
        frmWineSupplier.Show()
    End Sub

    Private Sub WineTipsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WineTipsToolStripMenuItem.Click
        frmWineTips.Show()
    End Sub

    Private Sub CigarBrandsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CigarBrandsToolStripMenuItem.Click
        ' The item named for cigar brands opens frmCigarTips; the brand form itself is reached
        ' through CigarBrandsToolStripMenuItem1 below.
        frmCigarTips.Show()
    End Sub

    Private Sub DrinkTipsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrinkTipsToolStripMenuItem.Click
        frmDrinksTips.Show()
    End Sub

    Private Sub DrinkTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrinkTypeToolStripMenuItem.Click
        frmDrinkType.Show()
    End Sub

    Private Sub DrinkGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrinkGroupToolStripMenuItem.Click
        frmDrinkGroup.Show()
    End Sub

    Private Sub ImportHTMLFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportHTMLFileToolStripMenuItem.Click
        frmImportHTMLDrinks.Show()
    End Sub

    Private Sub TransferDrinksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferDrinksToolStripMenuItem.Click
        frmTransferDrinks.Show()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        frmScreenText.Show()

    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        frmCountry.Show()
    End Sub

    Private Sub WineStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WineStockToolStripMenuItem.Click
        frmWineStock.Show()
    End Sub

    Private Sub WineTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WineTypeToolStripMenuItem.Click
        frmWineType.Show()
    End Sub

    Private Sub WineBrandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WineBrandToolStripMenuItem.Click
        frmWineBrand.Show()
    End Sub

    ''' <summary>
    ''' Opens the grape glossary page from the program folder with the system's handler for .htm
    ''' files; on failure only the error text is shown.
    ''' </summary>
    Private Sub WinegrapeGlossaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WinegrapeGlossaryToolStripMenuItem.Click
        Using objShell As New Process
            Try
                objShell.StartInfo.FileName = m_Path & "\GrapeGlossary.htm"
                objShell.Start()
            Catch
                MsgBox(Err.Description, , Nothing)
            End Try
        End Using

    End Sub

    Private Sub CigarRatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CigarRatiToolStripMenuItem.Click
        frmRatings.Show()
    End Sub

    Private Sub CigarTypesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CigarTypesToolStripMenuItem1.Click
        frmCigarType.Show()
    End Sub

    Private Sub CigarGroupsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CigarGroupsToolStripMenuItem1.Click
        frmCigarGroup.Show()
    End Sub

    Private Sub EksToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EksToolStripMenuItem1.Click
        frmExportRecipe.Show()
    End Sub

    Private Sub CigarManufacturToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CigarManufacturToolStripMenuItem1.Click
        frmCigarManufactur.Show()
    End Sub

    Private Sub CigarSuppliersToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CigarSuppliersToolStripMenuItem1.Click
        frmCigarSupplier.Show()
    End Sub

    Private Sub CigarBrandsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CigarBrandsToolStripMenuItem1.Click
        frmCigarBrand.Show()
    End Sub

    Private Sub ChangeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeToolStripMenuItem1.Click
        frmChangeRecipeType.Show()
    End Sub

    Private Sub TransferToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferToolStripMenuItem1.Click
        frmTransferRecipe.Show()
    End Sub

    ''' <summary>
    ''' The Import item of the drinks menu opens the mail import form for drinks, while
    ''' ImportHTMLFileToolStripMenuItem opens the HTML import.
    ''' </summary>
    Private Sub ImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportToolStripMenuItem.Click
        frmInsertMailDrinks.Show()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        frmUpdate.Show()
    End Sub

    Private Sub MakeANewRecipeDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MakeANewRecipeDatabaseToolStripMenuItem.Click
        frmRecipeDatabases.Show()
    End Sub

    ''' <summary>
    ''' ToolStripMenuItem5, 6 and 7 open frmAbout, frmWriteToMe and frmDownLoadFile; their captions
    ''' come from columns of the same names in ReadText.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        frmAbout.Show()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        frmWriteToMe.Show()
    End Sub

    Private Sub ImpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpToolStripMenuItem1.Click

    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        frmDownLoadFile.Show()
    End Sub

    ''' <summary>
    ''' ToolStripButton1 opens frmParty as a free window, unlike the wine, cigar and recipe buttons,
    ''' which replace the MDI child.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        frmParty.Show()
    End Sub
End Class
