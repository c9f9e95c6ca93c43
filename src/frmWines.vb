' Designer-side half of the wine form. The constructor builds the controls through
' InitializeComponent, and Dispose releases the component container before handing off to the base
' form. The fields hold the controls, per-form flags such as new-record and dirty markers, the
' current picture and a set of ADODB recordsets. Every field is per-instance, so each open form
' keeps its own recordsets and flags.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWines
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws, so the
        ' form's own resources are still released.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), and the
            ' Nothing check covers a form that never created one.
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
    ''' WithEvents lets Handles clauses elsewhere in the class bind to these controls' events.
    ''' </summary>
    Friend WithEvents btnNewPic As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Cmd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents cmdWinery As System.Windows.Forms.Button
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents txtWineCounter As System.Windows.Forms.TextBox
    Friend WithEvents lstSupplier As System.Windows.Forms.ListBox
    Friend WithEvents List2_1 As System.Windows.Forms.ListBox
    Friend WithEvents btnPastePic As System.Windows.Forms.Button
    Friend WithEvents txtWineRegion As System.Windows.Forms.TextBox
    Friend WithEvents lstRegion_0 As System.Windows.Forms.ListBox
    Friend WithEvents lstRegion_1 As System.Windows.Forms.ListBox
    Friend WithEvents txtWineyardID As System.Windows.Forms.TextBox
    Friend WithEvents cmdWinePicShowScreen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Class-level Dim declares private instance fields with no initializers, so strings start as
    ''' Nothing and Booleans as False until other code sets them.
    ''' </summary>
    Dim sType As String
    Dim strSql As String
    Dim strFileName As String
    Dim boolNewRecord As Boolean
    Dim boolNewLanguage As Boolean
    Dim boolTextDirty As Boolean
    Dim boolWineDirty As Boolean
    Dim boolFirst As Boolean

    Dim curPicture As System.Drawing.Bitmap
    ''' <summary>
    ''' Each recordset starts as Nothing and must be created and opened before any field or move
    ''' call on it.
    ''' </summary>
    Dim rsWines As ADODB.Recordset
    Dim rsWineText As ADODB.Recordset
    Dim rsWineRegion As ADODB.Recordset
    Dim rsWineyards As ADODB.Recordset
    Dim rsCountry As ADODB.Recordset
    Dim rsWineBrand As ADODB.Recordset
    Dim rsWineType As ADODB.Recordset
    Dim rsWineSupplier As ADODB.Recordset
    Dim rsMyRec As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset
    Dim rsSupplier As ADODB.Recordset

End Class
