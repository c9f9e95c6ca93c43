' Designer half of a Windows Forms dialog that builds its controls through InitializeComponent in
' the constructor and releases its component container when disposed. It also declares the form's
' private state: Boolean flags, two integers, a SQL string, a print helper with a PrintDocument,
' and six ADODB recordsets.
Imports ADOX
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.ComponentModel
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInternetLinks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers for cPrint and mPD run before this body, so both objects exist before
    ''' InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Form dispose itself even if disposing the component container
        ' throws.
        Try
            ' components stays Nothing when no non-visual components were added, and it is
            ' disposed only on an explicit Dispose, not from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring each control WithEvents lets handler methods bind to its events with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ListGroup1 As System.Windows.Forms.ListBox
    Friend WithEvents listGroup0 As System.Windows.Forms.ListBox
    Friend WithEvents lstGroup_1 As System.Windows.Forms.ListBox
    Friend WithEvents lstType_1 As System.Windows.Forms.ListBox
    Friend WithEvents lstType1 As System.Windows.Forms.ListBox
    Friend WithEvents lstType0 As System.Windows.Forms.ListBox
    Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame8 As System.Windows.Forms.GroupBox
    Friend WithEvents chckWord As System.Windows.Forms.CheckBox
    Friend WithEvents chckDefault As System.Windows.Forms.CheckBox
    Friend WithEvents radPrintAll As System.Windows.Forms.RadioButton
    Friend WithEvents radPrintShown As System.Windows.Forms.RadioButton
    Friend WithEvents btnStartPrint As System.Windows.Forms.Button
    Friend WithEvents txtGroup1 As System.Windows.Forms.TextBox
    Friend WithEvents txtType1 As System.Windows.Forms.TextBox

    Private boolNewRecord As Boolean
    Private boolFirst As Boolean
    Private iOldForm As Integer
    Private iReport As Integer
    Private strSql As String
    Private boolGroupChanged As Boolean
    Private boolLinksChanged As Boolean
    Private boolTypeChanged As Boolean
    Private cPrint As New cPrintClass
    ''' <summary>
    ''' WithEvents lets handlers subscribe to this PrintDocument's events, such as PrintPage,
    ''' through Handles clauses.
    ''' </summary>
    Private WithEvents mPD As New PrintDocument
    Private rsLanguage As ADODB.Recordset
    Private rsCountry As ADODB.Recordset
    Private rsInternetLinks As ADODB.Recordset
    Private rsInternetType As ADODB.Recordset
    Private rsInternetGroup As ADODB.Recordset
    Private rsMyRec As ADODB.Recordset
End Class
