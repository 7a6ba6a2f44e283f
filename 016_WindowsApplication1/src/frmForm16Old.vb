' Declares the controls and form-level state of a Windows Forms window, including numeric margin
' pickers, combo boxes, a Spread grid with its sheet and a row-deleting context menu. The Partial
' keyword lets other declarations of this class add its members.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports DITUtility.XMLProcess
Imports BriteRex.API21
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmForm16Old
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls.
    ''' </summary>
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnFillFrom As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents updwnTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents updwnLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkPartBPreview As System.Windows.Forms.CheckBox
    Friend WithEvents cboReceipt As System.Windows.Forms.ComboBox
    Friend WithEvents cboVerification As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnReceiptNo As System.Windows.Forms.Button
    Friend WithEvents sprReceiptDetail As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprReceiptDetail_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkFillfromDeducteeMaster As System.Windows.Forms.CheckBox
    Friend WithEvents grbDeductorMaster As System.Windows.Forms.GroupBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtStandDediction As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEmployerName As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Dim at class level makes these fields private to the form; strings start as Nothing,
    ''' Booleans as False and Doubles as zero until assigned.
    ''' </summary>
    Dim strPreviousReceiptNo As String
    Dim strPrevCertNo As String
    Dim blnAutoFillPartB As Boolean
    Dim blnFormLoad As Boolean
    Dim blnMarginChange As Boolean
    Dim dblTotalDeducted As Double
    Dim dblTotalDeposited As Double
    ''' <summary>
    ''' Being Public, ReportToView can be read or set from outside the form; it stays Nothing until
    ''' a ReportClass is assigned.
    ''' </summary>
    Public ReportToView As ReportClass
End Class
