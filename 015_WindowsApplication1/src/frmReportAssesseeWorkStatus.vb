' Declares the controls of a report form that shows assessee work status in Spread grids,
' alongside an assessment-year combo box, from/to date masks, and buttons for summary, preview,
' print, export and close. The constructor builds the controls through InitializeComponent, and
' Dispose releases the shared components container.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReportAssesseeWorkStatus
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so handlers can attach to it with Handles clauses, and
    ''' Friend so other code in the same assembly can reach it.
    ''' </summary>
    Friend WithEvents btnSummary As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboAY As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each Spread grid field is paired with a SheetView field.
    ''' </summary>
    Friend WithEvents sprAssesseeWorkStatus As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAssesseeWorkStatus_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSummaryReport As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSummaryReport_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnlStatus As System.Windows.Forms.Panel
    Friend WithEvents lblReport As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSummClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveReturnInfo As System.Windows.Forms.Button
    Friend WithEvents lblDateFrom As System.Windows.Forms.Label
    Friend WithEvents mskTo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskFrom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDateTo As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlWorkStatus As System.Windows.Forms.Panel
    Friend WithEvents sprWorkStatus As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprWorkStatus_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnlAssesseeWorkStatus As System.Windows.Forms.Panel
    Friend WithEvents chkAuditedReturn As System.Windows.Forms.CheckBox
    Friend WithEvents PicPanSearch As PictureBox
    Friend WithEvents txtChnSearch As TextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents HideColumnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DisplayAllHiddenColToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents lblMsg As Label

    Private blnChrome As Boolean

    ''' <summary>
    ''' InitializeComponent must run first, because until it does every control field is Nothing and
    ''' any access to one throws.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is disposed only when disposing is True, which means an explicit Dispose
            ' call rather than finalization; the field can be Nothing if no component was added to
            ' it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base Form still releases its handle and child controls even
            ' if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
