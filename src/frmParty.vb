' Sets the compile options and declares part of a Windows Forms form class. It declares the
' controls placed on the form, each as a Friend WithEvents field, and a block of private fields
' that hold a database connection, ADODB recordsets, image data and flags for the life of one form
' instance. Option Strict Off allows late binding and implicit narrowing conversions, which the
' ADODB and Office interop types rely on when used loosely. The class is Partial, so the compiler
' merges these members with every other Partial declaration of frmParty in the assembly, and any
' code in those declarations can reach them. No methods appear here, so nothing in this part fixes
' an order of calls.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.Office.Interop
Imports Microsoft
Imports Microsoft.Office
Imports System.Runtime.InteropServices
Imports System.IO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmParty
    Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Friend makes these fields reachable from any code in the same assembly. WithEvents means
	''' that assigning a new control to a field moves its Handles-clause handlers from the old
	''' instance to the new one, and assigning Nothing detaches them.
	''' </summary>
	Friend WithEvents txtAnswerBack As System.Windows.Forms.TextBox
	Friend WithEvents dpAnswerBack As System.Windows.Forms.DateTimePicker
	Friend WithEvents Label276 As System.Windows.Forms.Label
	Friend WithEvents txttAt As System.Windows.Forms.TextBox
	Friend WithEvents Label275 As System.Windows.Forms.Label
	Friend WithEvents txtThe As System.Windows.Forms.TextBox
	Friend WithEvents cmdPreviewPost As System.Windows.Forms.Button
	Friend WithEvents Label277 As System.Windows.Forms.Label
	Friend WithEvents Label284 As System.Windows.Forms.Label
	Friend WithEvents Label283 As System.Windows.Forms.Label
	Friend WithEvents Label282 As System.Windows.Forms.Label
	Friend WithEvents Label281 As System.Windows.Forms.Label
	Friend WithEvents Label280 As System.Windows.Forms.Label
	Friend WithEvents Label279 As System.Windows.Forms.Label
	Friend WithEvents Label278 As System.Windows.Forms.Label
	Friend WithEvents txtFontHead As System.Windows.Forms.TextBox
	''' <summary>
	''' A FontDialog is a component, not a visible control: it appears only when ShowDialog is
	''' called, and the chosen font is read back from its Font property after an OK result.
	''' </summary>
	Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
	Friend WithEvents txtFontRest As System.Windows.Forms.TextBox
	Friend WithEvents Label219 As System.Windows.Forms.Label
	Friend WithEvents txtParticipantCountry As System.Windows.Forms.TextBox
	Friend WithEvents Label286 As System.Windows.Forms.Label
	Friend WithEvents txtLocationCostSum As System.Windows.Forms.TextBox
	Friend WithEvents cmdDeleteLocation As System.Windows.Forms.Button
	Friend WithEvents cmdNewLocation As System.Windows.Forms.Button
	Friend WithEvents lstLocation_1 As System.Windows.Forms.ListBox
	Friend WithEvents lstLocation As System.Windows.Forms.ListBox
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents Label250 As System.Windows.Forms.Label
	Friend WithEvents chkCook As System.Windows.Forms.CheckBox
	Friend WithEvents Label249 As System.Windows.Forms.Label
	Friend WithEvents chkCatering As System.Windows.Forms.CheckBox
	''' <summary>
	''' A TabPage field is shown as a page only after it is added to a TabControl's TabPages
	''' collection. Declaring the pages here does not attach them.
	''' </summary>
	Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage21 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage22 As System.Windows.Forms.TabPage
	Friend WithEvents Frame8 As System.Windows.Forms.GroupBox
	Friend WithEvents Label49 As System.Windows.Forms.Label
	Friend WithEvents txtValueMiscellaneousChild As System.Windows.Forms.TextBox
	Friend WithEvents Label39 As System.Windows.Forms.Label
	Friend WithEvents txtMiscellaneous As System.Windows.Forms.TextBox
	Friend WithEvents Label37 As System.Windows.Forms.Label
	Friend WithEvents txtValueMiscellaneous As System.Windows.Forms.TextBox
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents txtSupplierMiscellaneous As System.Windows.Forms.TextBox
	Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
	Friend WithEvents Label48 As System.Windows.Forms.Label
	Friend WithEvents txtValuePlatesChild As System.Windows.Forms.TextBox
	Friend WithEvents Label38 As System.Windows.Forms.Label
	Friend WithEvents txtPlates As System.Windows.Forms.TextBox
	Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents txtValuePlates As System.Windows.Forms.TextBox
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents txtSupplierPlates As System.Windows.Forms.TextBox
	Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
	Friend WithEvents Label47 As System.Windows.Forms.Label
	Friend WithEvents txtValueCutleryChild As System.Windows.Forms.TextBox
	Friend WithEvents Label34 As System.Windows.Forms.Label
	Friend WithEvents txtValueCutlery As System.Windows.Forms.TextBox
	Friend WithEvents Label35 As System.Windows.Forms.Label
	Friend WithEvents txtCutlery As System.Windows.Forms.TextBox
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents txtSupplierCutlery As System.Windows.Forms.TextBox
	Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
	Friend WithEvents Label46 As System.Windows.Forms.Label
	Friend WithEvents txtValueBeverageChild As System.Windows.Forms.TextBox
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents txtBeverage As System.Windows.Forms.TextBox
	Friend WithEvents Label41 As System.Windows.Forms.Label
	Friend WithEvents txtValueBeverage As System.Windows.Forms.TextBox
	Friend WithEvents Label42 As System.Windows.Forms.Label
	Friend WithEvents txtSupplierBeverage As System.Windows.Forms.TextBox
	Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
	Friend WithEvents Label45 As System.Windows.Forms.Label
	Friend WithEvents txtValueFoodChild As System.Windows.Forms.TextBox
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents txtValueFood As System.Windows.Forms.TextBox
	Friend WithEvents txtDrinksSumCost As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
	Friend WithEvents ListDrinks2_1 As System.Windows.Forms.ListBox
	Friend WithEvents txtDrinksIngredients As System.Windows.Forms.TextBox
	Friend WithEvents Label240 As System.Windows.Forms.Label
	Friend WithEvents Label241 As System.Windows.Forms.Label
	Friend WithEvents ListDrinks2 As System.Windows.Forms.ListBox
	Friend WithEvents Label242 As System.Windows.Forms.Label
	Friend WithEvents cboDrinkType As System.Windows.Forms.ComboBox
	Friend WithEvents cmdDrinksInfo As System.Windows.Forms.Button
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents cmdDrinksDelete As System.Windows.Forms.Button
	Friend WithEvents cmdDrinksNew As System.Windows.Forms.Button
	Friend WithEvents cmdCalcDrinks As System.Windows.Forms.Button
	Friend WithEvents Label243 As System.Windows.Forms.Label
	Friend WithEvents txtDrinksNotes As System.Windows.Forms.TextBox
	Friend WithEvents Label244 As System.Windows.Forms.Label
	Friend WithEvents txtDrinksSumPrice As System.Windows.Forms.TextBox
	Friend WithEvents Label245 As System.Windows.Forms.Label
	Friend WithEvents txtDrinksPrice As System.Windows.Forms.TextBox
	Friend WithEvents Label246 As System.Windows.Forms.Label
	Friend WithEvents txtDrinksQuantity As System.Windows.Forms.TextBox
	Friend WithEvents Label247 As System.Windows.Forms.Label
	Friend WithEvents txtDrinksName As System.Windows.Forms.TextBox
	Friend WithEvents cmdCalcFood As System.Windows.Forms.Button
	Friend WithEvents Label285 As System.Windows.Forms.Label

    ''' <summary>
    ''' In a class, Dim at member level declares Private fields. They start at their defaults, False
    ''' for the Boolean and Nothing for every object reference, and keep their values between event
    ''' handlers on the same instance.
    ''' </summary>
    Dim boolFirst As Boolean
    ''' <summary>
    ''' A Bitmap holds unmanaged GDI+ resources. If this reference is replaced without disposing the
    ''' previous image, those resources stay allocated until finalization.
    ''' </summary>
    Dim curPicture As Bitmap
    Dim strSql As String
    Dim boolListShift As Boolean
    ''' <summary>
    ''' The array stays Nothing until assigned, so reading its Length before then throws a
    ''' NullReferenceException rather than returning zero.
    ''' </summary>
    Dim abBytes() As Byte
    ''' <summary>
    ''' A MemoryStream built over an existing byte array uses that array as its buffer instead of
    ''' copying it. A Bitmap created from a stream needs that stream to stay open for as long as the
    ''' bitmap is used.
    ''' </summary>
    Dim memStream As MemoryStream
    ''' <summary>
    ''' The connection must be open before any recordset that uses it is opened. Closing it also
    ''' closes the recordsets opened on it.
    ''' </summary>
    Dim ConRecipe As ADODB.Connection

    ''' <summary>
    ''' Each recordset keeps its own cursor, so moving one never moves another, and code that
    ''' relates two of them has to position each separately. A recordset with no rows reports both
    ''' BOF and EOF as True, so reading a field without checking EOF fails on empty results.
    ''' </summary>
    Dim rsPartyHeading As ADODB.Recordset
    Dim rsPartyToDo As ADODB.Recordset
    Dim rsPartyAttire As ADODB.Recordset
    Dim rsPartyCatering As ADODB.Recordset
    Dim rsPartyBakery As ADODB.Recordset
    Dim rsPartyEntertainment As ADODB.Recordset
    Dim rsPartyDecorations As ADODB.Recordset
    Dim rsPartyLocation As ADODB.Recordset
    Dim rsPartyAudioVisual As ADODB.Recordset
    Dim rsPartyLodging As ADODB.Recordset
    Dim rsPartySecurity As ADODB.Recordset
    Dim rsPartyTransport As ADODB.Recordset
    Dim rsPartyPhoto As ADODB.Recordset
    Dim rsPartyGifts As ADODB.Recordset
    Dim rsPartyPromotional As ADODB.Recordset
    Dim rsPartyCleaning As ADODB.Recordset
    Dim rsPartyExtra As ADODB.Recordset
    Dim rsPartyParticipants As ADODB.Recordset
    Dim rsPartyFood As ADODB.Recordset
    Dim rsPartyBeverage As ADODB.Recordset
    ''' <summary>
    ''' rsPartyDrinks and rsDrinks are separate objects with separate cursors. Filling one does not
    ''' change the rows or position of the other.
    ''' </summary>
    Dim rsPartyDrinks As ADODB.Recordset
    Dim rsPartyText As ADODB.Recordset
    Dim rsRecipe As ADODB.Recordset
    Dim rsRecipeTypeLanguage As ADODB.Recordset
    Dim rsWines As ADODB.Recordset
    Dim rsWineType As ADODB.Recordset
    Dim rsWineText As ADODB.Recordset
    Dim rsDrinks As ADODB.Recordset
    Dim rsDrinkGroup As ADODB.Recordset
    Dim rsMyRec As ADODB.Recordset
    Dim rsSupplier As ADODB.Recordset
    ''' <summary>
    ''' rsLanguage and rsLanguage2 can be open at the same time over the same connection, each with
    ''' its own position, so one can be scanned while the other stays on a chosen row.
    ''' </summary>
    Dim rsLanguage As ADODB.Recordset
    Dim rsLanguage2 As ADODB.Recordset

End Class
