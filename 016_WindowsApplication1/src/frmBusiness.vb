' Declares the fields of a Windows Forms class for a business-income screen: FarPoint Spread
' grids, each paired with its SheetView, plus group boxes, text boxes, combo boxes, check boxes,
' labels and a bottom tool strip, all as WithEvents controls, along with private fields holding
' strings, amounts, flags and counters. WithEvents lets methods of this class bind to these
' controls' events with Handles clauses. Option Strict Off permits late binding and implicit
' narrowing conversions between the Double, Integer, Boolean and String fields below, while Option
' Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Container that can own non-visual components, so that disposing it also disposes whatever
    ''' was added to it; it stays Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Dim at class level makes a Private field, and without WithEvents no Handles clause can bind
    ''' to this button's events.
    ''' </summary>
    Dim btn As Button

    ''' <summary>
    ''' Friend WithEvents makes each control reachable from code anywhere in the same assembly, and
    ''' reassigning the field moves Handles-based event bindings to the new instance.
    ''' </summary>
    Friend WithEvents grbBusinessMain As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each FpSpread is paired with a SheetView field named with a _Sheet1 suffix; the SheetView
    ''' holds the rows, columns and cell types of a sheet shown by that spread control.
    ''' </summary>
    Friend WithEvents sprBusiness As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBusiness_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprBusinessSummry As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBusinessSummry_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grbBusinessSummry As System.Windows.Forms.GroupBox
    Friend WithEvents btnOtherInfo As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grbFirmSalInt As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These string fields start as Nothing, so code that reads them before assignment gets Nothing
    ''' rather than an empty string unless it converts.
    ''' </summary>
    Private strDate As String
    Private OtherInfo As String
    Private OtherNature As String
    Private AuditSection As String
    Private BussDeatails As String
    Private NameofBusiness As String
    Private NatureOfBusiness As String
    Private BookOfAccount As String
    ''' <summary>
    ''' These Double amounts start at 0, so a sum or difference computed before they are assigned
    ''' treats them as zero.
    ''' </summary>
    Private dblAddAmt As Double
    Private dblLessAmt As Double
    Private NetProfitLoss As Double
    Private BookProfit As Double
    Private dblMultiBusinessFirmIncome As Double
    ''' <summary>
    ''' Typed Double despite its prefix, so under Option Strict Off an assigned True is stored as -1
    ''' and False as 0, and any nonzero value reads back as True when tested as a Boolean.
    ''' </summary>
    Private blnRecalculate As Double
    ''' <summary>
    ''' All these Boolean flags start False when the form object is created.
    ''' </summary>
    Private blnCommanAddLess As Boolean
    Private blnNext As Boolean
    Private blnBack As Boolean
    Private blnCntrl As Boolean
    Private blnLoadFromSave As Boolean
    Private blnOtherSpecify As Boolean
    ''' <summary>
    ''' Int32 and Integer name the same 32-bit type, so these counters and IDs are interchangeable
    ''' and start at 0.
    ''' </summary>
    Private BussSrNo As Int32
    Private intPartnerID As Integer
    ''' <summary>
    ''' Typed Int32 despite its prefix, so a Boolean assigned to it becomes -1 for True and 0 for
    ''' False, and tests against True succeed for any nonzero value.
    ''' </summary>
    Private bln44AESaved As Int32
    Private intBookChk As Integer
    ''' <summary>
    ''' A ToolTip shows hover text for controls once texts are set on it with SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grbPartnerDetails As System.Windows.Forms.GroupBox
    Friend WithEvents sprPartnersDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPartnersDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnFullScreen As System.Windows.Forms.Button
    Friend WithEvents chkAutoCalcPartnerDetail As System.Windows.Forms.CheckBox
    Friend WithEvents grbKeyPerson As System.Windows.Forms.GroupBox
    Friend WithEvents sprCompanyManagementDetail As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCompanyManagementDetail_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grbShareHolders As System.Windows.Forms.GroupBox
    Friend WithEvents sprBeneficialOwnersDetail As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBeneficialOwnersDetail_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grbDDT As System.Windows.Forms.GroupBox
    Friend WithEvents sprDividendDistributionTax As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDividendDistributionTax_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprDividendTax As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDividendTax_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtIncomeTrust As System.Windows.Forms.TextBox
    Friend WithEvents lblTrust As System.Windows.Forms.Label
    Friend WithEvents btnCommonAddLess As System.Windows.Forms.Button
    Friend WithEvents txtSpeculationProfit As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtBussIncome As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnFinancialDesktop As System.Windows.Forms.Button
    ''' <summary>
    ''' The tool strip holds the six navigation buttons declared after it, each raising its own
    ''' Click event.
    ''' </summary>
    Friend WithEvents TStButom As System.Windows.Forms.ToolStrip
    Friend WithEvents TsbComputation As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbTDS As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbHome As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMAT As System.Windows.Forms.Button
    Friend WithEvents sprFirmSalInt As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprFirmSalInt_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' A context menu with four items; it appears only when attached to a control's
    ''' ContextMenuStrip property or shown explicitly.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSpecifiedProfit As System.Windows.Forms.TextBox
    Friend WithEvents txtCapitalBalance As System.Windows.Forms.TextBox
    Friend WithEvents txtInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtSalaryAllowable As System.Windows.Forms.TextBox
    Friend WithEvents txtSalaryRatio As System.Windows.Forms.TextBox
    Friend WithEvents txtProfit As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtProfitRatio As System.Windows.Forms.TextBox
    Friend WithEvents btnCustomize As System.Windows.Forms.Button
    Friend WithEvents sprSetoff As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSetoff_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Picture boxes here raise Click like buttons, so they can act as image-based navigation or
    ''' lookup triggers.
    ''' </summary>
    Friend WithEvents picNext As System.Windows.Forms.PictureBox
    Friend WithEvents grbCrtl As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnSalary As System.Windows.Forms.Button
    Friend WithEvents btnHP As System.Windows.Forms.Button
    Friend WithEvents btnBusiness As System.Windows.Forms.Button
    Friend WithEvents btnCG As System.Windows.Forms.Button
    Friend WithEvents btnTaxDetails As System.Windows.Forms.Button
    Friend WithEvents btnDeduction As System.Windows.Forms.Button
    Friend WithEvents btnOS As System.Windows.Forms.Button
    Friend WithEvents btnClosePartner As System.Windows.Forms.Button
    Friend WithEvents btnSavePartner As System.Windows.Forms.Button
    Friend WithEvents btnSettOff As System.Windows.Forms.Button
    Friend WithEvents FormChangedComponent1 As FormChangedComponent
    Friend WithEvents picPreviousData As System.Windows.Forms.PictureBox
    Friend WithEvents btnCreateTable As System.Windows.Forms.Button
    ''' <summary>
    ''' The combo box's SelectedIndex is -1 when nothing is chosen, so code that reads the selection
    ''' must handle that case.
    ''' </summary>
    Friend WithEvents cboCreateTable As System.Windows.Forms.ComboBox
    Friend WithEvents btnDeletePartner As System.Windows.Forms.Button
    Friend WithEvents chkFirmMultiBuss As System.Windows.Forms.CheckBox
    Friend WithEvents txtSalaryPaid As System.Windows.Forms.TextBox
    Friend WithEvents lbl115BA As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds an integer location value for a button and starts at 0 until assigned.
    ''' </summary>
    Private intBtnLocation As Int32
    Friend WithEvents lblPartnerMsg As System.Windows.Forms.Label
    Friend WithEvents btnBussMaster As System.Windows.Forms.Button
    ''' <summary>
    ''' ArrayList fields start as Nothing and must be created with New before Add or Contains is
    ''' called; their elements are untyped Objects, so comparisons depend on the runtime types
    ''' stored.
    ''' </summary>
    Private lstProfessionList As ArrayList
    Private lstNoDeemedSec As ArrayList
    Friend WithEvents picFin As System.Windows.Forms.PictureBox
    Friend WithEvents lblTurnOver As System.Windows.Forms.Label
    Friend WithEvents lbl115dtls As System.Windows.Forms.LinkLabel
    Friend WithEvents grb115BA As System.Windows.Forms.GroupBox
    Friend WithEvents chk115BAB As System.Windows.Forms.CheckBox
    Friend WithEvents chk115BA As System.Windows.Forms.CheckBox
    Friend WithEvents chkTotalTurnOver As System.Windows.Forms.CheckBox
    Friend WithEvents chk115BAA As System.Windows.Forms.CheckBox
    Friend WithEvents grbDecl As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These four combo boxes answer declaration questions, and with Option Strict Off their Text
    ''' or SelectedItem can be compared to strings without explicit conversion.
    ''' </summary>
    Friend WithEvents cboAgregateExp As System.Windows.Forms.ComboBox
    Friend WithEvents cboAgregateReceive As System.Windows.Forms.ComboBox
    Friend WithEvents cboExceed1Crore As System.Windows.Forms.ComboBox
    Friend WithEvents cboDeemedSecApp As System.Windows.Forms.ComboBox
    Friend WithEvents Label382 As System.Windows.Forms.Label
    Friend WithEvents Label381 As System.Windows.Forms.Label
    Friend WithEvents Label380 As System.Windows.Forms.Label
    Friend WithEvents Label300 As System.Windows.Forms.Label
    Friend WithEvents btnSh As System.Windows.Forms.Button
    Friend WithEvents btnGST As System.Windows.Forms.Button
    Friend WithEvents lblTurnOverPreYr As System.Windows.Forms.Label
    ''' <summary>
    ''' Text boxes hold strings, so any amount typed into them must be converted before arithmetic;
    ''' under Option Strict Off that conversion happens implicitly and throws on text that is not
    ''' numeric.
    ''' </summary>
    Friend WithEvents txtNewTaxRegime As System.Windows.Forms.TextBox
    Friend WithEvents lblNewTaxRegime As System.Windows.Forms.Label
    Friend WithEvents cbo115BA As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label461 As Label
    ''' <summary>
    ''' The masked text box's Text includes the mask's literal characters by default, so a date read
    ''' from it carries its separators.
    ''' </summary>
    Friend WithEvents mskSection115CurrAYDate As MaskedTextBox
    Friend WithEvents txtSection115CurrAYRecNo As TextBox
    Friend WithEvents Label5 As Label
    ''' <summary>
    ''' The combo box and link label complete the group of controls declared with short type names,
    ''' which behave the same as the fully qualified Windows Forms declarations above.
    ''' </summary>
    Friend WithEvents cboSection115BAnoAY As ComboBox
    Friend WithEvents LinkLabel2 As LinkLabel
End Class
