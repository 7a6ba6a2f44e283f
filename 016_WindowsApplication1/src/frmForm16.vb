' Declares the controls and class-level state of a designer-built Windows Forms form: text boxes,
' labels, a masked date box, a check box, picture boxes, a tooltip, three FarPoint Spread grids
' each paired with a sheet, and a Word interop document reference. Every control is declared
' WithEvents, so handler methods in the other parts of this partial class can attach to its events
' with Handles clauses. Option Strict Off lets the class compile late-bound calls and implicit
' narrowing conversions.
Option Strict Off
Option Explicit On

Imports MySql.Data.Types
Imports MySql.Data.MySqlClient
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports FarPoint.Win.Spread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmForm16
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls through a form
    ''' instance, not just this class.
    ''' </summary>
    Friend WithEvents txtTotalDepositedI As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Spread grid shows its cells through a SheetView, held in the field right after it, and
    ''' cell values are read and written through that sheet.
    ''' </summary>
    Friend WithEvents sprAnnexureI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAnnexureI_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' A mask limits which characters can be typed in each position, but it does not check that the
    ''' entry is a real calendar date, so any code reading it as a date must still validate it.
    ''' </summary>
    Friend WithEvents mskDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtPlace As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtCapacity As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtSonOrDaughterOf As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtPersonResponsibleName As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtTotalGrossSalary As System.Windows.Forms.TextBox
    Friend WithEvents txtSalaryC As System.Windows.Forms.TextBox
    Friend WithEvents txtSalaryB As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtSalaryA As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtTotalOtherIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents sprOtherIncome As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOtherIncome_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtIncomeChargeableToSalary As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal16Deduction As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents txtProfTax As System.Windows.Forms.TextBox
    Friend WithEvents txtEntertainmentAllowance As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtDeduction10 As System.Windows.Forms.TextBox
    Friend WithEvents sprSection10 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSection10_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtDeductible80CCE As System.Windows.Forms.TextBox
    Friend WithEvents txtGross80CCE As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPayableOrRefund As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalTaxDeducted As System.Windows.Forms.TextBox
    Friend WithEvents txtTDSPrevEmployer As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxDeductedCurrEmployer As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxAfterRelief As System.Windows.Forms.TextBox
    Friend WithEvents txtReportedTotsalary As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalSalCurrEmpr As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtGrossTotIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerName As System.Windows.Forms.TextBox
    Friend WithEvents chkPartBPreview As System.Windows.Forms.CheckBox
    Friend WithEvents picCrystal As System.Windows.Forms.PictureBox
    Friend WithEvents picPdf As System.Windows.Forms.PictureBox
    Friend WithEvents picWord As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Class-level Dim fields are private to the form and keep their values between event handlers;
    ''' these strings are Nothing until some code assigns them.
    ''' </summary>
    Dim strPreviousReceiptNo, strPrevCertNo As String
    ''' <summary>
    ''' These flags start as False when the form is created.
    ''' </summary>
    Dim blnAutoFillPartB, blnFormLoad, blnMarginChange As Boolean
    ''' <summary>
    ''' These totals start at zero and keep whatever value was last assigned to them between calls.
    ''' </summary>
    Dim dblTotalDeducted, dblTotalDeposited As Double
    Dim blnPdf As Boolean
    ''' <summary>
    ''' The Word document is a COM object reached through Office interop, so any call on it needs
    ''' Word installed on the machine running the form.
    ''' </summary>
    Dim ITRDoc As Microsoft.Office.Interop.Word.Document
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A ToolTip shows hover text only for controls that have been given text through it.
    ''' </summary>
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip

End Class
