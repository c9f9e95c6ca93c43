' Builds, stores and prints dated menus, each made of recipes sorted into four meal lists. Load
' opens every recordset and then calls Me_Activate, which fills the menu-date list and the
' category list; picking a date runs SelectThisMenu, then SelectMenuData, then ShowMenu, so each
' step reads the row the one before left current. Recipes come from a category pick into lstRecipe
' and are moved into a meal list with btnTransferRecipe, and cmdSavemenu writes the four lists
' back as Menus rows. Every visible list is paired with a hidden "_1" list holding the matching
' counter at the same index, and all code keeps the two indexes aligned. The print paths reload
' rsRecipe for each listed counter and send the text to a preview form or to Word.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmCreateMenu
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Date that new menus are stamped with in cmdNewMenu; Me_Activate, List1_Click,
	''' MonthView_DateChanged and List2_SelectedIndexChanged each overwrite it, so the last of these
	''' to run wins.
	''' </summary>
	Dim dateSelected As Date
	Dim I As Integer
	Dim strMenu As String
	''' <summary>
	''' Shared scratch buffer: every query function rebuilds it from scratch before opening its
	''' recordset, so its value only means something right after such a call.
	''' </summary>
	Dim strSql As String
	Dim boolFirst As Boolean
	''' <summary>
	''' The recordsets are all created and opened in frmCreateMenu_Load and closed in FormClosed.
	''' The query functions reopen them with SQL but pass no connection, relying on the one the
	''' recordset was first opened with in Load.
	''' </summary>
	Dim rsWine As ADODB.Recordset
	Dim rsRecipe As ADODB.Recordset
	Dim rsRecipeWines As ADODB.Recordset
	Dim rsWineText As ADODB.Recordset
	Dim rsMenuHead As ADODB.Recordset
	Dim rsMenus As ADODB.Recordset
	Dim rsRecipeTypeLanguage As ADODB.Recordset
	Dim rsCountry As ADODB.Recordset
	Dim rsMyRec As ADODB.Recordset
	Dim rsLanguage2 As ADODB.Recordset
	Dim rsLanguage As ADODB.Recordset

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	''' <summary>
	''' Reloads every menu header sorted by date; LoadList2 depends on this sort to drop repeated
	''' dates. MoveFirst raises on an empty result, so an empty table returns False.
	''' </summary>
	Private Function SelectAllMenus() As Boolean
		On Error GoTo ErrorHandler
		If rsMenuHead.State Then rsMenuHead.Close()
		strSql = "SELECT * FROM MenuHead ORDER BY MenuDate"
		rsMenuHead.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
		rsMenuHead.MoveFirst()
		SelectAllMenus = True
		Exit Function
ErrorHandler: 
		Err.Clear()
		SelectAllMenus = False
	End Function

	''' <summary>
	''' Filters rsMenuHead down to the one header whose counter sits at the selected index of
	''' List2_1; for counter 17 the SQL ends in CLng(MenuCounter) ="17". cmdDeleteMenu later deletes
	''' whichever row this leaves current.
	''' </summary>
	Private Function SelectThisMenu() As Boolean
		On Error GoTo ErrorHandler
		If rsMenuHead.State Then rsMenuHead.Close()
		strSql = "SELECT * FROM MenuHead WHERE CLng(MenuCounter) ="
		strSql = strSql & """" & CLng(List2_1.SelectedItem) & """"
		rsMenuHead.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
		rsMenuHead.MoveFirst()
		SelectThisMenu = True
		Exit Function
ErrorHandler: 
		Err.Clear()
		SelectThisMenu = False
	End Function

	''' <summary>
	''' Needs rsMenuHead on a valid row, as SelectThisMenu leaves it, and loads that menu's recipe
	''' lines into rsMenus for ShowMenu.
	''' </summary>
	Private Function SelectMenuData() As Boolean
		On Error GoTo ErrorHandler
		If rsMenus.State Then rsMenus.Close()
		strSql = "SELECT * FROM Menus WHERE CLng(MenuCounter) ="
		strSql = strSql & """" & CLng(rsMenuHead.Fields("MenuCounter").Value) & """"
		rsMenus.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
		rsMenus.MoveFirst()
		SelectMenuData = True
		Exit Function
ErrorHandler: 
		Err.Clear()
		SelectMenuData = False
	End Function

	''' <summary>
	''' Fills List2 with formatted dates and List2_1 with counters at the same indexes. A row is
	''' only added when its date differs from the previous row's, and because SelectAllMenus sorts
	''' by date, only the first header of each date shows: dates A, A, B with counters 5, 6, 7 give
	''' two entries holding counters 5 and 7.
	''' </summary>
	Private Sub LoadList2()
		' Starts at the default Date, so a header carrying exactly that date would also be
		' skipped.
		Dim dateD As Date
		List2.Items.Clear()
		List2_1.Items.Clear()
		With rsMenuHead
			.MoveFirst()
			Do While Not .EOF
				If CDate(.Fields("MenuDate").Value) <> dateD Then
					List2.Items.Add(Format(.Fields("MenuDate").Value, m_strDateFormat))
					List2_1.Items.Add(CLng(.Fields("MenuCounter").Value))
					dateD = CDate(.Fields("MenuDate").Value)
				End If
				.MoveNext()
			Loop 
		End With
	End Sub

	''' <summary>
	''' Positions the two language recordsets on the row for m_FileExt and applies the captions. The
	''' rows stay current afterwards: PrintMenu, WriteMenu and the caption updates in other handlers
	''' read fields straight from them. If no row matches, the cursor ends at EOF, and those reads
	''' then fail and are skipped under Resume Next.
	''' </summary>
	Private Sub ReadText()
		On Error Resume Next
		With rsLanguage2
			.MoveFirst()
			Do While Not .EOF
				' Only moves the cursor; the recipe-form texts are read later when a menu is
				' printed or written.
				If .Fields("Language").Value = m_FileExt Then Exit Do
				.MoveNext()
			Loop 
		End With
		With rsLanguage
			.MoveFirst()
			Do While Not .EOF
				If .Fields("Language").Value = m_FileExt Then
					Me.Text = .Fields("Form").Value & " - " & Format(Now, m_strDateFormat)
					Me.Frame1.Text = .Fields("Frame1").Value
					Me.Frame2.Text = .Fields("Frame2").Value
					Me.Frame3.Text = .Fields("Frame3").Value
					Me.Frame4.Text = .Fields("Frame4").Value
					Me.Frame5.Text = .Fields("Frame5").Value
					Me.Frame6.Text = .Fields("Frame6").Value
					Me.Frame8.Text = .Fields("Frame8").Value
					Me.Frame9.Text = .Fields("Frame9").Value
					Me.Frame10.Text = .Fields("Frame10").Value
					Me.Label2.Text = .Fields("Label2").Value
					Me.CheckBox1.Text = .Fields("CheckBox1").Value
					Me.CheckBox2.Text = .Fields("CheckBox2").Value
					Me.CheckBox3.Text = .Fields("CheckBox3").Value
					Me.CheckBox4.Text = .Fields("CheckBox4").Value
					Me.ToolTip1.SetToolTip(Me.lstRecipe, .Fields("lstRecipe(0)_ToolTip").Value & "")
					Me.cmdSavemenu.Text = .Fields("cmdSavemenu").Value
					Me.cmdNewMenu.Text = .Fields("cmdNewMenu").Value
					Me.cmdDeleteMenu.Text = .Fields("cmdDeleteMenu").Value
					Me.cmdStartPrint.Text = .Fields("cmdStartPrint").Value
					Me.cmdExit.Text = .Fields("cmdExit").Value
					Me.ToolTip1.SetToolTip(Me.btnTransferRecipe, .Fields("btnTransferRecipe").Value & "")
					Exit Do
				End If
				.MoveNext()
			Loop 
		End With
	End Sub

	''' <summary>
	''' Rebuilds the four meal lists from the rows rsMenus currently holds, routing each row by
	''' MenuType (0 breakfast, 1 lunch, 2 dinner, 3 snacks). Rows with any other type are ignored.
	''' </summary>
	Private Sub ShowMenu()
		'****************************************************************************
		'* Description: Shows Recipes on Menu
		'****************************************************************************
		On Error Resume Next
		lstBreakfast.Items.Clear()
		lstBreakfast_1.Items.Clear()
		lstLunch.Items.Clear()
		lstLunch_1.Items.Clear()
		lstDinner.Items.Clear()
		lstDinner_1.Items.Clear()
		lstSnacks.Items.Clear()
		lstSnacks_1.Items.Clear()
		With rsMenus
			.MoveFirst()
			Do While Not .EOF
				Select Case .Fields("MenuType").Value
					Case 0
						lstBreakfast.Items.Add(.Fields("MenuRecipe").Value)
						' The counter goes into the hidden list as text; FindRecipe and
						' cmdSavemenu convert it back to a number.
						lstBreakfast_1.Items.Add(CStr(CInt(.Fields("MenuRecipeCounter").Value)))
					Case 1
						lstLunch.Items.Add(.Fields("MenuRecipe").Value)
						lstLunch_1.Items.Add(CStr(CInt(.Fields("MenuRecipeCounter").Value)))
					Case 2
						lstDinner.Items.Add(.Fields("MenuRecipe").Value)
						lstDinner_1.Items.Add(CStr(CInt(.Fields("MenuRecipeCounter").Value)))
					Case 3
						lstSnacks.Items.Add(.Fields("MenuRecipe").Value)
						lstSnacks_1.Items.Add(CStr(CInt(.Fields("MenuRecipeCounter").Value)))
					Case Else
				End Select
				.MoveNext()
			Loop 
		End With
	End Sub

	''' <summary>
	''' Loads one recipe by counter into rsRecipe; RecNo is ByRef, but the function only reads it.
	''' </summary>
	Private Function SelectMenuRecipe(ByRef RecNo As Integer) As Boolean
		On Error GoTo ErrorHandler
		If rsRecipe.State Then rsRecipe.Close()
		strSql = "SELECT * FROM Recipe WHERE CLng(RecipeCounter) ="
		strSql = strSql & """" & RecNo & """"
		rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
		rsRecipe.MoveFirst()
		SelectMenuRecipe = True
		Exit Function
ErrorHandler: 
		Err.Clear()
		SelectMenuRecipe = False
	End Function

	''' <summary>
	''' Loads all recipes of the category selected in lstCatagory_1, sorted by name, for
	''' LoadlstRecipe.
	''' </summary>
	Private Function SelectRecipe() As Boolean
		On Error GoTo ErrorHandler
		If rsRecipe.State Then rsRecipe.Close()
		strSql = "SELECT * FROM Recipe WHERE CLng(RecipeTypeCounter) ="
		strSql = strSql & """" & CLng(lstCatagory_1.SelectedItem) & """"
		strSql = strSql & " ORDER BY Name"
		rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
		rsRecipe.MoveFirst()
		SelectRecipe = True
		Exit Function
ErrorHandler: 
		Err.Clear()
		SelectRecipe = False
	End Function

	''' <summary>
	''' Fills lstCatagory with type names and lstCatagory_1 with their counters at the same indexes,
	''' ordered by name. Returns False, leaving the lists as far as they got, if the query or any
	''' read fails.
	''' </summary>
	Function LoadRecipeType() As Boolean
		On Error GoTo ErrorHandler
		If rsRecipeTypeLanguage.State Then rsRecipeTypeLanguage.Close()
		strSql = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeName"
		rsRecipeTypeLanguage.Open(strSql, m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		rsRecipeTypeLanguage.MoveFirst()
		Me.lstCatagory.Items.Clear()
		Me.lstCatagory_1.Items.Clear()
		With rsRecipeTypeLanguage
			.MoveFirst()
			Do While Not .EOF
				lstCatagory.Items.Add(.Fields("TypeName").Value)
				lstCatagory_1.Items.Add(CLng(.Fields("TypeCounter").Value))
				.MoveNext()
			Loop 
		End With
		LoadRecipeType = True
		Exit Function
ErrorHandler: 
		Err.Clear()
		LoadRecipeType = False
	End Function

	''' <summary>
	''' Finds the wines for the recipe on rsMenus's current row.
	''' </summary>
	Private Function SelectRecipeWine() As Boolean
		On Error GoTo ErrorHandler
		If rsRecipeWines.State Then rsRecipeWines.Close()
		strSql = "SELECT * FROM RecipeWines WHERE CLng(RecipeCounter) ="
		strSql = strSql & """" & CStr(CInt(rsMenus.Fields("MenuRecipeCounter").Value)) & """"
		rsRecipeWines.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
		rsRecipeWines.MoveFirst()
		SelectRecipeWine = True
		Exit Function
ErrorHandler: 
		Err.Clear()
		SelectRecipeWine = False
	End Function

	''' <summary>
	''' Loads the Wine row for the counter on rsRecipeWines's current row, so SelectRecipeWine must
	''' have run first.
	''' </summary>
	Private Sub SelectWine()
		On Error GoTo ErrorHandler
		If rsWine.State Then rsWine.Close()
		strSql = "SELECT * FROM Wine WHERE CLng(WineCounter) ="
		strSql = strSql & """" & CStr(CInt(rsRecipeWines.Fields("WineCounter").Value)) & """"
		rsWine.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
		rsWine.MoveFirst()
ErrorHandler: 
		Err.Clear()
	End Sub

	''' <summary>
	''' Also filters by the language in m_FileExt, doubling any double quote inside it so it stays
	''' within the quoted literal: a"b becomes "a""b".
	''' </summary>
	Private Function SelectWineText() As Boolean
		On Error GoTo ErrorHandler
		If rsWineText.State Then rsWineText.Close()
		strSql = "SELECT * FROM WineText WHERE CLng(WineCounter) ="
		strSql = strSql & """" & CStr(CInt(rsRecipeWines.Fields("WineCounter").Value)) & """"
		strSql = strSql & " AND WineLanguage ="
		strSql = strSql & """" & Replace(m_FileExt, """", """""") & """"
		rsWineText.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
		rsWineText.MoveFirst()
		SelectWineText = True
		Exit Function
ErrorHandler: 
		Err.Clear()
		SelectWineText = False
	End Function

	Private Sub btnTransferRecipe_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnTransferRecipe.Click
		On Error Resume Next
		' Reloads rsRecipe with the recipe highlighted in lstRecipe, since printing moves it to
		' other recipes through FindRecipe.
		SelectlstRecipe()
		' The meal check boxes clear one another but can all be clear, and in that case the recipe
		' lands in the snacks list.
		If Me.chkBreakfast.Checked Then
			' This reads rsRecipe's current row, which SelectlstRecipe has just set.
			lstBreakfast.Items.Add((rsRecipe.Fields("Name").Value))
			lstBreakfast_1.Items.Add((rsRecipe.Fields("RecipeCounter").Value))
		Else
			If Me.chkLunch.Checked Then
				lstLunch.Items.Add((rsRecipe.Fields("Name").Value))
				lstLunch_1.Items.Add((rsRecipe.Fields("RecipeCounter").Value))
			Else
				If Me.chkDinner.Checked Then
					lstDinner.Items.Add((rsRecipe.Fields("Name").Value))
					lstDinner_1.Items.Add((rsRecipe.Fields("RecipeCounter").Value))
				Else
					lstSnacks.Items.Add((rsRecipe.Fields("Name").Value))
					lstSnacks_1.Items.Add((rsRecipe.Fields("RecipeCounter").Value))
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' ReadText must run first: setting List2.SelectedIndex raises List2_SelectedIndexChanged,
	''' which reads rsLanguage's current row for the caption. If List2 is empty, setting index 0
	''' raises an error that Resume Next skips.
	''' </summary>
	Private Sub Me_Activate()
		On Error Resume Next
		ReadText()
		If SelectAllMenus() Then
			LoadList2()
			List2.SelectedIndex = 0
		End If
		' Runs after the list selection, so it replaces the menu date the change handler just set
		' with the current moment.
		dateSelected = Now
		If LoadRecipeType() Then
			lstCatagory.SelectedIndex = 0
		End If
	End Sub

	''' <summary>
	''' Any failing Open jumps to the handler, which shows the error text and closes the form, so
	''' the rest of the form can assume every recordset was opened once.
	''' </summary>
	Private Sub frmCreateMenu_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error GoTo ErrorHandler
		rsRecipe = New ADODB.Recordset
		rsRecipe.Open("Recipe", m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		rsRecipeWines = New ADODB.Recordset
		rsRecipeWines.Open("RecipeWines", m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		rsWine = New ADODB.Recordset
		rsWine.Open("Wine", m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		rsWineText = New ADODB.Recordset
		rsWineText.Open("WineText", m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		rsCountry = New ADODB.Recordset
		rsCountry.Open("Country", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		rsRecipeTypeLanguage = New ADODB.Recordset
		rsRecipeTypeLanguage.Open("RecipeTypeLanguage", m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		rsMenuHead = New ADODB.Recordset
		rsMenuHead.Open("MenuHead", m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		rsMenus = New ADODB.Recordset
		rsMenus.Open("Menus", m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		rsMyRec = New ADODB.Recordset
		rsMyRec.Open("MyRec", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		rsLanguage = New ADODB.Recordset
		' The two language tables are named after forms: this form's own captions come from one,
		' and the recipe form's field labels, reused when printing, from the other.
		rsLanguage.Open("frmCreateMenu", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		rsLanguage2 = New ADODB.Recordset
		rsLanguage2.Open("frmRecipe", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		' Called last because it queries recordsets opened above.
		Me_Activate()
		Exit Sub
ErrorHandler: 
		MsgBox(Err.Description, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "")
		Err.Clear()
		Me.Close()
	End Sub

	Private Sub frmCreateMenu_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Resume Next lets every Close run even if an earlier one fails.
		On Error Resume Next
		rsRecipe.Close()
		rsWine.Close()
		rsRecipeWines.Close()
		rsWineText.Close()
		rsRecipeTypeLanguage.Close()
		rsCountry.Close()
		rsMenuHead.Close()
		rsMenus.Close()
		rsMyRec.Close()
		rsLanguage.Close()
		rsLanguage2.Close()
	End Sub

	Private Sub List1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.Click
		' Formatting the date as text and parsing it back drops the time of day.
		dateSelected = CDate(Format(rsMenus.Fields("MenuDate").Value, "dd.MM.yyyy"))
		Me.Text = rsLanguage.Fields("Form").Value & " - " & dateSelected
		Me.lblDate.Text = dateSelected
		ShowMenu()
	End Sub

	''' <summary>
	''' Takes the first day of the picked range. ShowMenu clears the lists again and refills them
	''' from whatever rsMenus last loaded; nothing here queries by the new date.
	''' </summary>
	Private Sub MonthView_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView.DateChanged
		On Error Resume Next
		dateSelected = MonthView.SelectionRange.Start
		Me.Text = rsLanguage.Fields("Form").Value & " - " & dateSelected
		Me.lblDate.Text = dateSelected
		lstBreakfast.Items.Clear()
		lstBreakfast_1.Items.Clear()
		lstLunch.Items.Clear()
		lstLunch_1.Items.Clear()
		lstDinner.Items.Clear()
		lstDinner_1.Items.Clear()
		lstSnacks.Items.Clear()
		lstSnacks_1.Items.Clear()
		ShowMenu()
	End Sub

	''' <summary>
	''' Appends the name and ingredients of rsRecipe's current row to the preview text.
	''' </summary>
	Private Sub PrintLineShopping()
		On Error Resume Next
		With frmPrintPreview
			.txtDocument.Text = .txtDocument.Text & rsRecipe.Fields("Name").Value & ":" & vbNewLine & vbNewLine
			.txtDocument.Text = .txtDocument.Text & rsRecipe.Fields("Ingredients").Value & "" & vbNewLine & vbNewLine
		End With
	End Sub

	''' <summary>
	''' The preview text is reset to the form caption and then grows by one block per recipe row, in
	''' the order breakfast, lunch, dinner, snacks, before the preview is shown.
	''' </summary>
	Private Sub PrintShoppingList()
		On Error Resume Next
		'*********************************************************************
		'*
		'* Add up all ingredients to form a shopping list
		'*
		'*********************************************************************
		frmPrintPreview.txtDocument.Text = Me.Text & vbNewLine & vbNewLine
		Dim X As Integer
		If Not lstBreakfast.Items.Count = -1 Then
			For X = 0 To lstBreakfast.Items.Count - 1
				' Selecting each visible item and copying its index to the hidden list makes
				' SelectedItem of the hidden list return that item's counter.
				lstBreakfast.SelectedIndex = X
				lstBreakfast_1.SelectedIndex = lstBreakfast.SelectedIndex
				' FindRecipe replaces rsRecipe's contents, so after printing rsRecipe no longer
				' holds the recipe picked in lstRecipe.
				If FindRecipe(lstBreakfast_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						PrintLineShopping()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		If Not Me.lstLunch.Items.Count = -1 Then
			For X = 0 To lstLunch.Items.Count - 1
				lstLunch.SelectedIndex = X
				lstLunch_1.SelectedIndex = lstLunch.SelectedIndex
				If FindRecipe(lstLunch_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						PrintLineShopping()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		If Not Me.lstDinner.Items.Count = -1 Then
			For X = 0 To lstDinner.Items.Count - 1
				lstDinner.SelectedIndex = X
				lstDinner_1.SelectedIndex = lstDinner.SelectedIndex
				If FindRecipe(lstDinner_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						PrintLineShopping()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		If Not Me.lstSnacks.Items.Count = -1 Then
			For X = 0 To lstSnacks.Items.Count - 1
				lstSnacks.SelectedIndex = X
				lstSnacks_1.SelectedIndex = lstSnacks.SelectedIndex
				If FindRecipe(lstSnacks_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						PrintLineShopping()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		frmPrintPreview.Show()
	End Sub

	''' <summary>
	''' Uses the same per-list walk as PrintShoppingList, but each recipe goes to a Word document
	''' that is left open and visible.
	''' </summary>
	Private Sub WriteShoppingList()
		On Error Resume Next
		'*********************************************************************
		'*
		'* Add up all ingredients to form a shopping list
		'*
		'*********************************************************************
		Dim X As Integer
		' Word is used whenever CheckBox3 is clear, as in WriteCompMenu, since each line goes
		' through WriteLineShopping and m_wdApp.
		If Me.CheckBox4.Checked Or Not Me.CheckBox3.Checked Then 'Write shopping list
			' Late-bound automation object; the Word document starts with the form caption in bold
			' followed by two empty paragraphs.
			m_wdApp = CreateObject("word.application")
			With m_wdApp
				.Application.Visible = True
				.Documents.Add()
				.ActiveWindow.Selection.Font.Bold = True
				.Selection.TypeText(Text:=Me.Text)
				.ActiveWindow.Selection.Font.Bold = False
				.ActiveWindow.Selection.TypeParagraph()
				.ActiveWindow.Selection.TypeParagraph()
			End With
		Else
			frmPrintPreview.txtDocument.Text = Me.Text & vbNewLine & vbNewLine
		End If
		If Not lstBreakfast.Items.Count = -1 Then
			For X = 0 To lstBreakfast.Items.Count - 1
				lstBreakfast.SelectedIndex = X
				lstBreakfast_1.SelectedIndex = lstBreakfast.SelectedIndex
				If FindRecipe(lstBreakfast_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						WriteLineShopping()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		If Not Me.lstLunch.Items.Count = -1 Then
			For X = 0 To lstLunch.Items.Count - 1
				lstLunch.SelectedIndex = X
				lstLunch_1.SelectedIndex = lstLunch.SelectedIndex
				If FindRecipe(lstLunch_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						WriteLineShopping()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		If Not Me.lstDinner.Items.Count = -1 Then
			For X = 0 To lstDinner.Items.Count - 1
				lstDinner.SelectedIndex = X
				lstDinner_1.SelectedIndex = lstDinner.SelectedIndex
				If FindRecipe(lstDinner_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						WriteLineShopping()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		If Not Me.lstSnacks.Items.Count = -1 Then
			For X = 0 To lstSnacks.Items.Count - 1
				lstSnacks.SelectedIndex = X
				lstSnacks_1.SelectedIndex = lstSnacks.SelectedIndex
				If FindRecipe(lstSnacks_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						WriteLineShopping()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		' Only drops this reference; the document stays open in Word for the user.
		m_wdApp = Nothing
	End Sub

	''' <summary>
	''' Types the recipe name in bold, then its ingredients, then two paragraph breaks, at the
	''' current Word selection.
	''' </summary>
	Private Sub WriteLineShopping()
		With m_wdApp
			.ActiveWindow.Selection.Font.Bold = True
			.Selection.TypeText(Text:=rsRecipe.Fields("Name").Value & ":")
			.ActiveWindow.Selection.Font.Bold = False
			.ActiveWindow.Selection.TypeParagraph()
			'**************************************************************************************
			' Ingredients
			'**************************************************************************************
			.Selection.TypeText(Text:=rsRecipe.Fields("Ingredients").Value)
			.ActiveWindow.Selection.TypeParagraph()
			.ActiveWindow.Selection.TypeParagraph()
		End With
	End Sub

	''' <summary>
	''' Reloads rsRecipe with the single recipe for lngID; the caller passes the counter text from a
	''' hidden list, which Option Strict Off converts to Long. Returns False when there is no match
	''' or the query fails.
	''' </summary>
	Private Function FindRecipe(ByVal lngID As Long) As Boolean
		On Error GoTo ErrorHandler
		If rsRecipe.State Then rsRecipe.Close()
		strSql = "SELECT * FROM Recipe WHERE CLng(RecipeCounter) ="
		strSql = strSql & """" & CStr(lngID) & """"
		rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		rsRecipe.MoveFirst()
		FindRecipe = True
		Exit Function
ErrorHandler: 
		Err.Clear()
		FindRecipe = False
	End Function

	''' <summary>
	''' Same walk as PrintShoppingList, but PrintMenu writes the full recipe. It has no error
	''' handler, so any failure raises out to cmdStartPrint.
	''' </summary>
	Private Sub PrintCompMenu()
		Dim X As Integer
		frmPrintPreview.txtDocument.Text = Me.Text & vbNewLine & vbNewLine
		If Not lstBreakfast.Items.Count = -1 Then
			For X = 0 To lstBreakfast.Items.Count - 1
				lstBreakfast.SelectedIndex = X
				lstBreakfast_1.SelectedIndex = lstBreakfast.SelectedIndex
				If FindRecipe(lstBreakfast_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						PrintMenu()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		If Not Me.lstLunch.Items.Count = -1 Then
			For X = 0 To lstLunch.Items.Count - 1
				lstLunch.SelectedIndex = X
				lstLunch_1.SelectedIndex = lstLunch.SelectedIndex
				If FindRecipe(lstLunch_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						PrintMenu()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		If Not Me.lstDinner.Items.Count = -1 Then
			For X = 0 To lstDinner.Items.Count - 1
				lstDinner.SelectedIndex = X
				lstDinner_1.SelectedIndex = lstDinner.SelectedIndex
				If FindRecipe(lstDinner_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						PrintMenu()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		If Not Me.lstSnacks.Items.Count = -1 Then
			For X = 0 To lstSnacks.Items.Count - 1
				lstSnacks.SelectedIndex = X
				lstSnacks_1.SelectedIndex = lstSnacks.SelectedIndex
				If FindRecipe(lstSnacks_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						PrintMenu()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		frmPrintPreview.Show()
	End Sub

	''' <summary>
	''' Writes the full recipes to a new Word document, in the same list order as PrintCompMenu.
	''' </summary>
	Private Sub WriteCompMenu()
		On Error Resume Next
		Dim X As Integer
		m_wdApp = CreateObject("word.application")
		With m_wdApp
			.Application.Visible = True
			.Documents.Add()
			.ActiveWindow.Selection.Font.Bold = True
			.Selection.TypeText(Text:=Me.Text)
			.ActiveWindow.Selection.Font.Bold = False
			.ActiveWindow.Selection.TypeParagraph()
			.ActiveWindow.Selection.TypeParagraph()
		End With
		If Not lstBreakfast.Items.Count = -1 Then
			For X = 0 To lstBreakfast.Items.Count - 1
				lstBreakfast.SelectedIndex = X
				lstBreakfast_1.SelectedIndex = lstBreakfast.SelectedIndex
				If FindRecipe(lstBreakfast_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						WriteMenu()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		If Not Me.lstLunch.Items.Count = -1 Then
			For X = 0 To lstLunch.Items.Count - 1
				lstLunch.SelectedIndex = X
				lstLunch_1.SelectedIndex = lstLunch.SelectedIndex
				If FindRecipe(lstLunch_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						WriteMenu()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		If Not Me.lstDinner.Items.Count = -1 Then
			For X = 0 To lstDinner.Items.Count - 1
				lstDinner.SelectedIndex = X
				lstDinner_1.SelectedIndex = lstDinner.SelectedIndex
				If FindRecipe(lstDinner_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						WriteMenu()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		If Not Me.lstSnacks.Items.Count = -1 Then
			For X = 0 To lstSnacks.Items.Count - 1
				lstSnacks.SelectedIndex = X
				lstSnacks_1.SelectedIndex = lstSnacks.SelectedIndex
				If FindRecipe(lstSnacks_1.SelectedItem) Then
					rsRecipe.MoveFirst()
					Do While Not rsRecipe.EOF
						WriteMenu()
						rsRecipe.MoveNext()
					Loop 
				End If
			Next 
		End If
		m_wdApp = Nothing
	End Sub

	''' <summary>
	''' Name is typed at size 14 bold and the body at size 10. Chr(11), which Word takes as a line
	''' break inside one paragraph, keeps each section's lines together. The headings are labels
	''' from the recipe form's language row that ReadText left current.
	''' </summary>
	Private Sub WriteMenu()
		On Error Resume Next
		With m_wdApp
			'**************************************************************************************
			' Recipe Name
			'**************************************************************************************
			.ActiveWindow.Selection.Font.Bold = True
			.ActiveWindow.Selection.Font.Size = 14
			.Selection.TypeText(Text:=rsRecipe.Fields("Name").Value)
			.ActiveWindow.Selection.Font.Bold = False
			.ActiveWindow.Selection.Font.Size = 10
			.Selection.TypeText(Text:=Chr(11) & rsLanguage2.Fields("Label5").Value & "   " & Trim(rsRecipe.Fields("Author").Value))
			.Selection.TypeText(Text:=Chr(11) & rsLanguage2.Fields("Label7").Value & "   " & rsRecipe.Fields("Serves").Value)
			.ActiveWindow.Selection.TypeParagraph()
			'**************************************************************************************
			' Ingredients
			'**************************************************************************************
			.ActiveWindow.Selection.Font.Bold = True
			.Selection.TypeText(Text:=rsLanguage2.Fields("Label6").Value)
			.ActiveWindow.Selection.Font.Bold = False
			' Line breaks in the stored ingredients become Chr(11) too, so the whole ingredient
			' list stays a single paragraph.
			Dim sT As String = Replace(rsRecipe.Fields("Ingredients").Value, vbNewLine, Chr(11))
			.Selection.TypeText(Text:=Chr(11) & sT)
			.ActiveWindow.Selection.TypeParagraph()
			'*************************************************************
			' Instructions
			'*************************************************************
			.ActiveWindow.Selection.Font.Bold = True
			.Selection.TypeText(Text:=rsLanguage2.Fields("Label9").Value)
			.ActiveWindow.Selection.Font.Bold = False
			.Selection.TypeText(Text:=Chr(11) & rsRecipe.Fields("Instructions").Value)
			.ActiveWindow.Selection.TypeParagraph()
			'*************************************************************
			'* Comments
			'*************************************************************
			.ActiveWindow.Selection.Font.Bold = True
			.Selection.TypeText(Text:=rsLanguage2.Fields("Frame4").Value)
			.ActiveWindow.Selection.Font.Bold = False
			.Selection.TypeText(Text:=Chr(11) & rsRecipe.Fields("Notes").Value)
			.Selection.TypeParagraph()
			.Selection.TypeText(Text:="________________________________________________________________")
			.Selection.TypeParagraph()
			.Selection.TypeParagraph()
		End With
	End Sub

	''' <summary>
	''' Appends one recipe block to the preview text, headed by the recipe form's labels, and ends
	''' it with a rule line.
	''' </summary>
	Private Sub PrintMenu()
		On Error Resume Next
		With frmPrintPreview
			.txtDocument.Text = .txtDocument.Text & rsLanguage2.Fields("Label4").Value & "  " & Trim(rsRecipe.Fields("Name").Value) & vbNewLine
			.txtDocument.Text = .txtDocument.Text & rsLanguage2.Fields("Label5").Value & "  " & Trim(rsRecipe.Fields("Author").Value) & "" & vbNewLine
			.txtDocument.Text = .txtDocument.Text & rsLanguage2.Fields("Label2").Value & "  " & rsRecipe.Fields("RecipeType").Value & "" & vbNewLine
			.txtDocument.Text = .txtDocument.Text & rsLanguage2.Fields("Label7").Value & "  " & rsRecipe.Fields("Serves").Value & vbNewLine & vbNewLine
			.txtDocument.Text = .txtDocument.Text & rsLanguage2.Fields("Label6").Value & vbNewLine & vbNewLine
			.txtDocument.Text = .txtDocument.Text & rsRecipe.Fields("Ingredients").Value & vbNewLine & vbNewLine
			.txtDocument.Text = .txtDocument.Text & rsLanguage2.Fields("Label9").Value & vbNewLine & vbNewLine
			.txtDocument.Text = .txtDocument.Text & rsRecipe.Fields("Instructions").Value & "" & vbNewLine & vbNewLine
			.txtDocument.Text = .txtDocument.Text & rsLanguage2.Fields("Frame4").Value & "" & vbNewLine & vbNewLine
			.txtDocument.Text = .txtDocument.Text & rsRecipe.Fields("Notes").Value & "" & vbNewLine
			.txtDocument.Text = .txtDocument.Text & "___________________________________________________________" & vbNewLine & vbNewLine
		End With
	End Sub

	''' <summary>
	''' Fills lstRecipe with names and lstRecipe_1 with counters from whatever rsRecipe holds,
	''' normally the output of SelectRecipe.
	''' </summary>
	Private Sub LoadlstRecipe()
		On Error Resume Next
		lstRecipe.Items.Clear()
		lstRecipe_1.Items.Clear()
		With rsRecipe
			.MoveFirst()
			Do While Not .EOF
				lstRecipe.Items.Add(.Fields("Name").Value)
				lstRecipe_1.Items.Add(CLng(.Fields("RecipeCounter").Value))
				.MoveNext()
			Loop 
		End With
	End Sub

	''' <summary>
	''' Keeps the hidden list on the same index and moves rsRecipe onto the clicked recipe, which
	''' the double-click and transfer handlers then read.
	''' </summary>
	Private Sub lstRecipe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lstRecipe.Click
		On Error Resume Next
		lstRecipe_1.SelectedIndex = lstRecipe.SelectedIndex
		SelectlstRecipe()
	End Sub

	Private Function SelectlstRecipe() As Boolean
		On Error GoTo ErrorHandler
		If rsRecipe.State Then rsRecipe.Close()
		strSql = "SELECT * FROM Recipe WHERE CLng(RecipeCounter) ="
		strSql = strSql & """" & CLng(Me.lstRecipe_1.SelectedItem) & """"
		rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
		rsRecipe.MoveFirst()
		SelectlstRecipe = True
		Exit Function
ErrorHandler: 
		Err.Clear()
		SelectlstRecipe = False
	End Function

	''' <summary>
	''' Shows the ingredients of rsRecipe's current row in Frame10, with the recipe name added to
	''' the frame caption; cmdExit hides the frame again.
	''' </summary>
	Private Sub lstRecipe_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstRecipe.MouseDoubleClick
		On Error Resume Next
		Me.Frame10.Text = rsLanguage.Fields("Frame10").Value & " " & rsRecipe.Fields("Name").Value
		Me.txtIngredients.Text = rsRecipe.Fields("Ingredients").Value & ""
		Me.Frame10.Visible = True
	End Sub

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Frame10.Visible = False
	End Sub

	''' <summary>
	''' Picking a category replaces the recipe list with that category's recipes; if the query
	''' fails, the old list stays.
	''' </summary>
	Private Sub lstCatagory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCatagory.Click
		On Error Resume Next
		lstCatagory_1.SelectedIndex = lstCatagory.SelectedIndex
		If SelectRecipe() Then
			LoadlstRecipe()
		End If
	End Sub

	''' <summary>
	''' Adds a MenuHead row for dateSelected and reads its counter after MoveLast, which takes the
	''' new row to be the last one. Selecting the new entry fires List2_SelectedIndexChanged for it.
	''' Unlike LoadList2, this adds an entry even when the date is already listed.
	''' </summary>
	Private Sub cmdNewMenu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewMenu.Click
		'*********************************************************
		'* Clear earlier menu
		'*********************************************************
		Me.lstBreakfast.Items.Clear()
		Me.lstBreakfast_1.Items.Clear()
		Me.lstLunch.Items.Clear()
		Me.lstLunch_1.Items.Clear()
		Me.lstDinner.Items.Clear()
		Me.lstDinner_1.Items.Clear()
		Me.lstSnacks.Items.Clear()
		Me.lstSnacks_1.Items.Clear()
		With rsMenuHead
			.AddNew()
			.Fields("MenuDate").Value = dateSelected
			.Update()
			.MoveLast()
			Me.List2.Items.Add(Format(dateSelected, m_strDateFormat))
			Me.List2_1.Items.Add(CLng(.Fields("MenuCounter").Value))
			Me.List2.SelectedIndex = Me.List2.Items.Count - 1
		End With
	End Sub

	''' <summary>
	''' Replaces the selected menu's lines: deletes the rsMenus rows that carry its counter, then
	''' adds one row per item in each meal list, with MenuType 0 to 3. Breakfast with 2 items and
	''' dinner with 1 gives three rows of types 0, 0 and 2.
	''' </summary>
	Private Sub cmdSavemenu_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSavemenu.Click
		On Error Resume Next
		Dim X As Integer
		'**********************************************************************************
		'* Delete earlier records
		'*****************************************************************************
		If rsMenus.State = ADODB.ObjectStateEnum.adStateClosed Then
			' When rsMenus is closed, it is opened on the whole table and nothing is deleted
			' before the new rows are added.
			rsMenus.Open("Menus", m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
		Else
			With rsMenus
				.MoveFirst()
				Do While Not .EOF
					If CLng(.Fields("MenuCounter").Value) = CLng(List2_1.SelectedItem) Then
						.Delete(ADODB.AffectEnum.adAffectCurrent)
					End If
					.MoveNext()
				Loop 
			End With
		End If
		With rsMenus
			If Not lstBreakfast.Items.Count = -1 Then
				For X = 0 To lstBreakfast.Items.Count - 1
					lstBreakfast.SelectedIndex = X
					lstBreakfast_1.SelectedIndex = lstBreakfast.SelectedIndex
					.AddNew()
					.Fields("MenuCounter").Value = CLng(List2_1.SelectedItem)
					.Fields("MenuType").Value = 0
					.Fields("MenuRecipeCounter").Value = CLng(lstBreakfast_1.SelectedItem)
					.Fields("MenuRecipe").Value = lstBreakfast.SelectedItem
					.Update()
				Next 
			End If
			If Not lstLunch.Items.Count = -1 Then
				For X = 0 To lstLunch.Items.Count - 1
					lstLunch.SelectedIndex = X
					lstLunch_1.SelectedIndex = lstLunch.SelectedIndex
					.AddNew()
					.Fields("MenuCounter").Value = CLng(List2_1.SelectedItem)
					.Fields("MenuType").Value = 1
					.Fields("MenuRecipeCounter").Value = CLng(lstLunch_1.SelectedItem)
					.Fields("MenuRecipe").Value = lstLunch.SelectedItem
					.Update()
				Next 
			End If
			If Not lstDinner.Items.Count = -1 Then
				For X = 0 To lstDinner.Items.Count - 1
					lstDinner.SelectedIndex = X
					lstDinner_1.SelectedIndex = lstDinner.SelectedIndex
					.AddNew()
					.Fields("MenuCounter").Value = CLng(List2_1.SelectedItem)
					.Fields("MenuType").Value = 2
					.Fields("MenuRecipeCounter").Value = lstDinner_1.SelectedItem
					.Fields("MenuRecipe").Value = lstDinner.SelectedItem
					.Update()
				Next 
			End If
			If Not lstSnacks.Items.Count = -1 Then
				For X = 0 To lstSnacks.Items.Count - 1
					lstSnacks.SelectedIndex = X
					lstSnacks_1.SelectedIndex = lstSnacks.SelectedIndex
					.AddNew()
					.Fields("MenuCounter").Value = CLng(List2_1.SelectedItem)
					.Fields("MenuType").Value = 3
					.Fields("MenuRecipeCounter").Value = lstSnacks_1.SelectedItem
					.Fields("MenuRecipe").Value = lstSnacks.SelectedItem
					.Update()
				Next 
			End If
		End With
		' Reloading the header list and selecting index 0 moves the selection to the earliest
		' date, not to the menu just saved.
		If SelectAllMenus() Then
			LoadList2()
			List2.SelectedIndex = 0
		End If
	End Sub

	''' <summary>
	''' The four meal check boxes act as one choice: checking one clears the others, while
	''' unchecking sets none.
	''' </summary>
	Private Sub chkBreakfast_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBreakfast.CheckedChanged
		If chkBreakfast.Checked Then
			chkLunch.Checked = False
			chkDinner.Checked = False
			chkSnacks.Checked = False
		End If
	End Sub

	Private Sub chkLunch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLunch.CheckedChanged
		If chkLunch.Checked Then
			chkBreakfast.Checked = False
			chkDinner.Checked = False
			chkSnacks.Checked = False
		End If
	End Sub

	Private Sub chkDinner_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDinner.CheckedChanged
		If chkDinner.Checked Then
			chkBreakfast.Checked = False
			chkLunch.Checked = False
			chkSnacks.Checked = False
		End If
	End Sub

	Private Sub chkSnacks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSnacks.CheckedChanged
		If chkSnacks.Checked Then
			chkBreakfast.Checked = False
			chkLunch.Checked = False
			chkDinner.Checked = False
		End If
	End Sub

	''' <summary>
	''' After a Yes, deletes every row rsMenus holds, which after List2_SelectedIndexChanged are the
	''' selected menu's lines. It then deletes the current MenuHead row, which SelectThisMenu left
	''' as that menu's header, and reloads the date list.
	''' </summary>
	Private Sub cmdDeleteMenu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteMenu.Click
		On Error Resume Next
		Dim style, response
		style = 292
		' Define message box style.
		Dim Msg As Object
		Dim Title As Object
		Title = "DELETE RECORD" ' Define message box title.
		Msg = "Do you really want to delete this Menu ?"
		' Define message.
		response = MsgBox(Msg, style, Title)
		' Display message box.
		If response = MsgBoxResult.Yes Then
			' User chose Yes.
			With rsMenus
				.MoveFirst()
				Do While Not .EOF
					.Delete(ADODB.AffectEnum.adAffectCurrent)
					.MoveNext()
				Loop 
			End With
			rsMenuHead.Delete(ADODB.AffectEnum.adAffectCurrent)
			If SelectAllMenus() Then
				LoadList2()
				List2.SelectedIndex = 0
			End If
		End If
	End Sub

	''' <summary>
	''' Frame7 holds the print options; cmdStartPrint hides it again.
	''' </summary>
	Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
		Me.Frame7.Visible = True
	End Sub

	''' <summary>
	''' Reads the date back from the displayed text, so m_strDateFormat has to produce text that
	''' CDate can parse. Each later step only runs when the one before found a row.
	''' </summary>
	Private Sub List2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List2.SelectedIndexChanged
		Me.List2_1.SelectedIndex = Me.List2.SelectedIndex
		dateSelected = CDate(Me.List2.SelectedItem)
		Me.Text = rsLanguage.Fields("Form").Value & " - " & dateSelected
		Me.lblDate.Text = dateSelected
		If SelectThisMenu() Then
			If SelectMenuData() Then
				ShowMenu()
			End If
		End If
	End Sub

	''' <summary>
	''' Tells the help form which form asked by putting this form's name in its Label1.
	''' </summary>
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		With frmHelp
			.Label1.Text = "frmCreateMenu"
			.Show()
		End With
	End Sub

	''' <summary>
	''' Removes the same index from both lists to keep each pair aligned; with nothing selected the
	''' index is -1, and the error from RemoveAt is skipped.
	''' </summary>
	Private Sub lstBreakfast_DoubleClick1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstBreakfast.DoubleClick
		On Error Resume Next
		Dim X As Integer = lstBreakfast.SelectedIndex
		lstBreakfast.Items.RemoveAt(X)
		lstBreakfast_1.Items.RemoveAt(X)
	End Sub

	Private Sub lstDinner_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstDinner.DoubleClick
		On Error Resume Next
		Dim X As Integer = lstDinner.SelectedIndex
		lstDinner.Items.RemoveAt(X)
		lstDinner_1.Items.RemoveAt(X)
	End Sub

	Private Sub lstLunch_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstLunch.DoubleClick
		On Error Resume Next
		Dim X As Integer = lstLunch.SelectedIndex
		lstLunch.Items.RemoveAt(X)
		lstLunch_1.Items.RemoveAt(X)
	End Sub

	Private Sub lstSnacks_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSnacks.DoubleClick
		On Error Resume Next
		Dim X As Integer = lstSnacks.SelectedIndex
		lstSnacks.Items.RemoveAt(X)
		lstSnacks_1.Items.RemoveAt(X)
	End Sub

	''' <summary>
	''' CheckBox1 picks the shopping list and CheckBox2 the full menu, while CheckBox3 sends the
	''' output to the preview form and leaving it clear sends it to Word. With neither 1 nor 2
	''' checked, nothing is produced and the panel still closes.
	''' </summary>
	Private Sub cmdStartPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStartPrint.Click
		If Me.CheckBox1.Checked Then
			If Me.CheckBox3.Checked Then
				PrintShoppingList()
			Else
				WriteShoppingList()
			End If
		Else
			If Me.CheckBox2.Checked Then
				If Me.CheckBox3.Checked Then
					PrintCompMenu()
				Else
					WriteCompMenu()
				End If
			End If
		End If
		Me.Frame7.Visible = False
	End Sub

	''' <summary>
	''' CheckBoxes 1 and 2, and likewise 3 and 4, clear each other when checked, but both of a pair
	''' can be clear.
	''' </summary>
	Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
		If Me.CheckBox1.Checked Then Me.CheckBox2.Checked = False
	End Sub

	Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
		If Me.CheckBox2.Checked Then Me.CheckBox1.Checked = False
	End Sub

	Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
		If Me.CheckBox3.Checked Then Me.CheckBox4.Checked = False
	End Sub

	Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
		If Me.CheckBox4.Checked Then Me.CheckBox3.Checked = False
	End Sub

	Private Sub lstCatagory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCatagory.SelectedIndexChanged

	End Sub
End Class
