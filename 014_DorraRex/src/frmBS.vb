' Declares the main part of a Windows form that holds liability, asset and P&L "To"/"By" data in
' separate in-memory tables. It also tracks per-table fixed-item counts and display flags.
' Designer-created controls and the component container are released when the form is disposed.
' The constructor builds the controls.
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if disposing the components throws.
        Try
            ' Components are released only on explicit disposal (disposing True), and the
            ' container may be Nothing.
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
    ''' WithEvents lets Handles clauses bind to these controls' events, and reassigning a field
    ''' moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents chkGroup As CheckBox
    Friend WithEvents mnuBoldRow As ToolStripMenuItem
    Friend WithEvents txtDiff As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents btnConvert As Button
    Friend WithEvents pnlGroup As Panel
    Friend WithEvents btnEditGroup As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents cboGroupList As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cboAssignGroup As ComboBox
    Friend WithEvents txtItemName As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents btnSaveGroup As Button
    Friend WithEvents btnPreview As Button
    Friend WithEvents lblRight As Label
    Friend WithEvents lblLeft As Label
    Friend WithEvents rdoLiability As RadioButton
    Friend WithEvents rdoAssets As RadioButton
    Friend WithEvents Label6 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents chkToBy As CheckBox
    Friend WithEvents btnCopyPrevious As Button

    ''' <summary>
    ''' The tables are created along with the form, so they are never Nothing before first use.
    ''' </summary>
    Dim dtLiability As New DataTable
    Dim dtAsset As New DataTable
    Dim intLiabilityFixIntemCount As Integer
    Dim intAssetFixIntemCount As Integer
    Dim blnPlShow As Boolean
    Dim blnLiability As Boolean
    Dim blnPlTo As Boolean
    Dim dtPlTo As New DataTable
    Dim dtPlBy As New DataTable
    Dim intPLToFixIntemCount As Integer
    Dim intPLByFixIntemCount As Integer

    ''' <summary>
    ''' InitializeComponent must run first, because until then every control field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
