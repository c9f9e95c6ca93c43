' Declares the form's controls and the state it keeps for its lifetime: buttons, list boxes, text
' boxes, picture boxes, radio buttons in group boxes, a file dialog and a tooltip, plus ADODB
' recordsets, an image and byte buffer, and print objects. The constructor runs
' InitializeComponent to build the controls. Dispose releases the component container before
' handing off to the base form.
Option Strict Off
Option Explicit On

Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWineyards
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' WithEvents on each control lets event handlers in this class attach through Handles clauses,
	''' and reassigning a field rewires those handlers to the new control.
	''' </summary>
	Friend WithEvents btnMail1 As System.Windows.Forms.Button
	Friend WithEvents Label24 As System.Windows.Forms.Label
	Friend WithEvents txtYard20 As System.Windows.Forms.TextBox
	Friend WithEvents btnMail3 As System.Windows.Forms.Button
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
	Friend WithEvents txtPic1 As System.Windows.Forms.TextBox
	Friend WithEvents List2 As System.Windows.Forms.ListBox
	Friend WithEvents txtPic0 As System.Windows.Forms.TextBox
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents Picture2 As System.Windows.Forms.PictureBox
	Friend WithEvents Label34 As System.Windows.Forms.Label
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents List3_1 As System.Windows.Forms.ListBox
	Friend WithEvents List3 As System.Windows.Forms.ListBox
	Friend WithEvents btnHelp As System.Windows.Forms.Button
	Friend WithEvents Cmd1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents btnConnectMail As System.Windows.Forms.Button
	Friend WithEvents btnConnectInternet As System.Windows.Forms.Button
	Friend WithEvents lstRegion As System.Windows.Forms.ListBox
	Friend WithEvents List1_1 As System.Windows.Forms.ListBox
	Friend WithEvents List2_1 As System.Windows.Forms.ListBox
	Friend WithEvents txtRegionID As System.Windows.Forms.TextBox
	Friend WithEvents cboRegion1_1 As System.Windows.Forms.ListBox
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents btnCopyMap As System.Windows.Forms.Button
	Friend WithEvents btnPasteMap As System.Windows.Forms.Button
	Friend WithEvents btnNewMap As System.Windows.Forms.Button
	Friend WithEvents btnDelMap As System.Windows.Forms.Button
	Friend WithEvents btnCopy As System.Windows.Forms.Button
	Friend WithEvents btnPaste As System.Windows.Forms.Button
	Friend WithEvents btnOpen As System.Windows.Forms.Button
	Friend WithEvents btnDeletePic As System.Windows.Forms.Button
	Friend WithEvents btnNewPic As System.Windows.Forms.Button
	Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
	Friend WithEvents btnStartPrinting As System.Windows.Forms.Button
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents Option3 As System.Windows.Forms.RadioButton
	Friend WithEvents Option2 As System.Windows.Forms.RadioButton
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents Option1 As System.Windows.Forms.RadioButton
	Friend WithEvents Option0 As System.Windows.Forms.RadioButton
#End Region

	Dim boolFirst As Boolean
	'holds the enquiry screen flag for updates or insertions in table
	Dim boolNewRecord As Boolean
	'USE THIS LOCALLY
	Private strSql As String
	Private strHeading As String
	''' <summary>
	''' These three fields hold a bitmap, its raw bytes and a stream over them; they start empty, so
	''' code must assign them before reading them.
	''' </summary>
	Private curPicture As System.Drawing.Bitmap
	Private abBytes() As Byte
	Private memStream As MemoryStream

	''' <summary>
	''' This initializer runs when the form is constructed, before InitializeComponent, so the print
	''' helper exists before any control event can fire.
	''' </summary>
	Dim cPrint As New cPrintClass
	''' <summary>
	''' WithEvents lets this class handle the print document's events, such as PrintPage, through
	''' Handles clauses.
	''' </summary>
	Private WithEvents mPD As New System.Drawing.Printing.PrintDocument

	''' <summary>
	''' The recordsets are declared but not created here, so each stays Nothing until some code
	''' assigns it.
	''' </summary>
	Dim rsWines As ADODB.Recordset
	Dim rsMyRec As ADODB.Recordset
	Dim rsWineyards As ADODB.Recordset
	Dim rsWineyardPictures As ADODB.Recordset
	Dim rsWineRegion As ADODB.Recordset
	Dim rsCountry As ADODB.Recordset
	Dim rsLanguage As ADODB.Recordset

	Public Sub New()
		InitializeComponent()
	End Sub

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' The Finally block makes sure the base form is disposed even if disposing the components
		' throws.
		Try
			' Managed components are released only on an explicit Dispose call, not when disposing
			' is False.
			If disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

End Class
