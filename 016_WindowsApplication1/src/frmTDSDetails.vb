' Declares the controls of a Windows Forms window built around FarPoint Spread grids, a toolbar,
' text boxes, link labels and a file watcher, plus a few private state fields. The constructor
' runs InitializeComponent so the controls exist before the form is used. Dispose releases the
' shared component container before handing off to the base form. The controls are declared
' WithEvents so that event handlers in the class can bind to them through Handles clauses.
Imports WindowsApplication1.BasFinancials
Imports System.IO
Imports OpenQA.Selenium
Imports System.Net.WebRequestMethods
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop.Word

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Each Spread grid comes as a pair: the FpSpread control hosts the sheet, and the matching
    ''' SheetView holds the rows and cells that code reads and writes.
    ''' </summary>
    Friend WithEvents sprTDS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtClaimed As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTotalTDS As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TStButom As System.Windows.Forms.ToolStrip
    Friend WithEvents TsbFillDIT As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb26AS As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCarryfd As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtbftds As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboAY As System.Windows.Forms.ComboBox
    Friend WithEvents picExport As System.Windows.Forms.PictureBox
    Friend WithEvents sprExcel As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprExcel_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmsDelete As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInsertRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkSalTDS As System.Windows.Forms.CheckBox
    Friend WithEvents chkDeductorWise As System.Windows.Forms.CheckBox
    Friend WithEvents lnkExcel As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl26ASDate As System.Windows.Forms.Label
    ''' <summary>
    ''' A FileSystemWatcher raises events when files in its watched folder change; because it is
    ''' WithEvents, those events can reach handlers in this class.
    ''' </summary>
    Friend WithEvents fswTDS As System.IO.FileSystemWatcher
    Friend WithEvents grbOtherTDS As System.Windows.Forms.GroupBox
    Friend WithEvents sprOtherPerson As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOtherPerson_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtOthPerTDS As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnBroughtTds As System.Windows.Forms.Button
    Friend WithEvents mnuIncomehead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblIncomeHead As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPaidAmt As System.Windows.Forms.TextBox
    Friend WithEvents TsbChrome As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbMozila As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuExcel As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These are private state fields; until assigned, the Booleans read as False and the Strings
    ''' as Nothing.
    ''' </summary>
    Private blnFormChange As Boolean
    Private blnUnzip As Boolean
    Private Dd As String
    Private downloD As String

    ''' <summary>
    ''' InitializeComponent must run first, because any WithEvents control field read before it runs
    ''' is still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' components is Nothing when no container-owned components were created. When
            ' disposing is False, the call comes from the finalizer, where other managed objects
            ' may already be finalized and must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base Form disposal releases the window handle and the child controls, whatever
            ' happened above.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
