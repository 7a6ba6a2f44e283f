' Declares the controls of a Windows Forms form (menu items, labels, buttons, picture boxes, check
' boxes, a link label and a FarPoint spread grid) along with public and private fields that hold
' its working state. Each control is declared WithEvents, so Handles clauses in the class can bind
' its events. The Imports bring SQL Server client and Word interop types into scope for the whole
' partial class.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these fields through Handles clauses, and they
    ''' rebind automatically if the field is reassigned.
    ''' </summary>
    Friend WithEvents mnuExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHtml As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents mnuInsertRowAbove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MultiplePreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' FpSpread is the FarPoint spreadsheet grid control; it holds one or more sheets.
    ''' </summary>
    Friend WithEvents sprPLComp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents btnExpand As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnIAS As System.Windows.Forms.Button
    Friend WithEvents btnTally As System.Windows.Forms.Button
    Friend WithEvents picUpdateBussName As System.Windows.Forms.PictureBox
    Friend WithEvents picAddBussName As System.Windows.Forms.PictureBox
    Friend WithEvents picUpdateBussNameBS As System.Windows.Forms.PictureBox
    Friend WithEvents picAddBussNameBS As System.Windows.Forms.PictureBox
    Friend WithEvents chkDepAutoPopulate As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDepAssetMaster As System.Windows.Forms.LinkLabel
    Friend WithEvents ExportToWordOnlyDataRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteSelectedRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToPDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToWordIfAmountGreaterThanZeroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToWordIncludePreviousYearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnRefreshCal As System.Windows.Forms.Button
    Friend WithEvents chkeditdep As System.Windows.Forms.CheckBox
    Friend WithEvents lbldepnote As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ViewPreviousYearBalanceSheetDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Preview2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChkRoundoff As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These public fields can be read and written by any code holding the form instance, and
    ''' nothing in the form's declarations validates them.
    ''' </summary>
    Public DBPath As String
    Public StrSql As String
    Public strArgumentFY As String
    Public strBusinessName As String
    Public StrMergeSpread As String
    ''' <summary>
    ''' Declared as Long, so it holds a 64-bit value; it defaults to 0.
    ''' </summary>
    Public lnAssesseeNo As Long
    ''' <summary>
    ''' Both rows start as Nothing until assigned, so reading them before assignment raises a
    ''' NullReferenceException.
    ''' </summary>
    Dim dr As DataRow
    Dim dr1 As DataRow
    Public intAccountID As Integer
    ''' <summary>
    ''' Declared as Integer rather than Boolean, so these fields hold numeric values; both default
    ''' to 0.
    ''' </summary>
    Public blnMergePreview As Integer
    Public blnFormload As Integer
    Public col As Integer
    ''' <summary>
    ''' A SheetView is one sheet of a FarPoint spread; this field is Nothing until assigned.
    ''' </summary>
    Private sprFont As FarPoint.Win.Spread.SheetView

End Class
