' Declares the recipe form's controls and the form-level state shared by its methods: ADODB
' recordsets for recipes, pictures, recipe type languages, wines, languages and countries, plus a
' current bitmap, a SQL string and several flags. The constructor builds the controls, and Dispose
' releases the designer container before the base form.
Imports ADODB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRecipe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates the controls declared below, so no control field may be used
    ''' before this call returns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's Dispose run even if disposing the component container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call and only when the
            ' designer actually created one.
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
    ''' WithEvents lets event handlers with Handles clauses attach to these controls.
    ''' </summary>
    Friend WithEvents FrameFavourites As System.Windows.Forms.GroupBox
    Friend WithEvents cmdShowSelection As System.Windows.Forms.Button
    Friend WithEvents chkFavo3 As System.Windows.Forms.RadioButton
    Friend WithEvents chkFavo2 As System.Windows.Forms.RadioButton
    Friend WithEvents chkFavo1 As System.Windows.Forms.RadioButton
    Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSub As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCook As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPrep As System.Windows.Forms.TextBox
    Friend WithEvents txtDiff As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTypeID As System.Windows.Forms.TextBox
    Friend WithEvents txtFromFind As System.Windows.Forms.TextBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents btnExitFrame As System.Windows.Forms.Button
    Friend WithEvents cmdItemPicShowScreen As System.Windows.Forms.Button

    Const strPeriod As String = "." 'to generate next recipe no (as text expected)
    ''' <summary>
    ''' These recordsets are form-level fields, so all methods of the class share them, and each
    ''' holds Nothing until it is assigned.
    ''' </summary>
    Dim rsRecipe As Recordset
    Dim rsRecipePictures As Recordset
    Dim rsRecipeTypeLanguage As Recordset
    Dim rsRecipeWines As Recordset
    Dim rsLanguage As Recordset
    Dim rsMyRec As Recordset
    Dim rsCountry As Recordset
    Dim curPicture As Bitmap
    Dim strSql As String
    Dim boolDirty As Boolean
    Dim intNo As Integer
    Dim strPath As String
    Dim boolNewLanguage As Boolean  'to check if new language needs wine reference to be updated
    Private boolLoad As Boolean
    Dim IsPicture As Boolean
    Private boolNewRecord As Boolean
    Dim boolFirst As Boolean
End Class
