' Declares the state of a Windows Forms form class: designer-generated controls and many
' per-instance fields holding Double amounts, Boolean flags and strings. The DesignerGenerated
' attribute marks the class for the Visual Studio designer, and Partial allows the same class to
' be declared in more than one place. No method runs here, so every field starts at its type
' default: 0 for Double and Int16, False for Boolean, and Nothing for String and object
' references. Public fields can be read and written by any code holding the form instance, while
' Private ones are reachable only from inside the class.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Windows.Forms
Imports System.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing until assigned; as an IContainer it can own components so that disposing the
    ''' container disposes them together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle these controls' events through Handles clauses,
    ''' and Friend scope exposes them to the whole assembly; each stays Nothing until a control is
    ''' created and assigned.
    ''' </summary>
    Friend WithEvents picEmail As PictureBox
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents lnkAgri As LinkLabel
    Friend WithEvents Label22 As Label
    Friend WithEvents lblSec139 As LinkLabel
    Friend WithEvents picNewRegime As PictureBox
    Friend WithEvents picWapro As PictureBox
    Friend WithEvents btnPt7 As Button
    Friend WithEvents btnITRU As Button
    Friend WithEvents btnBeforeSAFillFromChallan As Button
    Friend WithEvents LinkLabel2 As LinkLabel

    ''' <summary>
    ''' Reference stays Nothing until a table is assigned, so reading its rows before then throws
    ''' NullReferenceException.
    ''' </summary>
    Private dtIncomeAfterSetoff As DataTable
    ''' <summary>
    ''' Double fields from here on start at 0.0 and, being fields, keep their values between calls
    ''' on the same form instance, so any total that must start fresh has to be reset explicitly.
    ''' </summary>
    Private dblSalaryIncomeAftCurrSetoff As Double
    Private dblNetHPIncomeAftSetoff As Double
    Private dblBussIncomeAftSetoff As Double
    Private dblSpeculationProfitAftSetoff As Double
    Private dblSpecifiedProfitAftSetoff As Double
    Private dblTotSI As Double
    Private dblSTCGIncomeAftSetoff As Double
    Private dblSTCGIncomeAftSetoff111A As Double
    Private dblSTCGIncomeAftSetoff30 As Double
    Private dblSTCGIncomeAftSetoffOther As Double
    Private dblTotalOthIncomeAftSetoff As Double
    Private dblRaceHorsesProfitAftSetoff As Double
    Private dblOthSrcAftIntHeadSetOff As Double
    Private dblLTCG10AfterSetoff As Double
    Private dblLTCG20AfterSetoff As Double
    Private dblOthTotalNRIIncome As Double
    Private dblDeduction As Double
    Private dblIncome As Double
    Private dblLTCGAftSetoff As Double
    Private dblTaxOnTotalIncome As Double
    Private dblLTCGTax As Double
    Private dblTaxAftRebate As Double
    Private dblCasualIncome As Double
    Private dblTotalOthPerIncome As Double
    Private dblAgri As Double
    Private dblGrossTotalIncome As Double
    Private dblAMTBookProfit As Double
    Private dblAMTDeduction10A As Double
    Private dblLTG10Tax As Double
    Private dblLTG20Tax As Double
    Private dblReturnedIncome As Double
    Private dblSC As Double
    Private dblIncomeBefDed As Double
    Private dblExemptIncome As Double
    Private dblAMTDeductionChapVI As Double
    Private dblAMT As Double
    Private dblRegularTax As Double
    Private dblSTCG15PerTax As Double
    Private dblSTCG15PerIncome As Double
    Private dbl115BBCIncome As Double
    Private dbl115BBCTax As Double
    Private dblBookProfit As Double
    Private dblAMTSC As Double
    Private dblNRIIncome As Double
    Private dblMaxMarginalTax As Double
    Private dblTaxOnReturnedIncome As Double
    Private dblTaxAfterRebate As Double
    Private dblRebate87A As Double
    Private dblDeductionAmountUsed As Double
    Private dblRegSurcharge As Double
    ''' <summary>
    ''' Boolean flags start False and persist for the lifetime of the form instance.
    ''' </summary>
    Private blnBack As Boolean
    Private blnCrtl As Boolean
    Private blnBPIncome As Boolean
    Private bln89ReliefShow As Boolean
    Private blnFormLoad As Boolean
    ''' <summary>
    ''' Public, so code outside the form can set this flag on the instance.
    ''' </summary>
    Public blnAOPSlabRate As Boolean
    ''' <summary>
    ''' Int16 holds whole numbers from -32768 to 32767 only; assigning a larger value raises
    ''' OverflowException.
    ''' </summary>
    Private ContextMenu As Int16
    ''' <summary>
    ''' Left Nothing until assigned; being Public, callers may replace the instance, and the form
    ''' then works with the replacement.
    ''' </summary>
    Public SpecialRateTaxDetails As clsSpecialRateTaxDetails
    ''' <summary>
    ''' Public Doubles from here stay readable and writable by callers for as long as they hold the
    ''' form instance.
    ''' </summary>
    Public dblRegularIncome As Double
    Public dblReliefForCompensation As Double
    Public dbl44ADIncomeForInterest As Double

    Public dblMaxMarginalIncome As Double
    Public dblRerularTax As Double
    Public dblAgriTax As Double
    Public dbl115BBDIncome As Double
    Public dbl115BBDAIncome As Double
    Public dbl115EAIncome As Double
    Public dbl115BBEIncome As Double
    Public dbl115BBGIncome As Double
    Public dbl115BBFIncome As Double
    Public dbl115A1bA As Double
    Public dblLTCG112AInc As Double
    Public dblLTCG112A_STCG111AInc As Double
    Public dblLTCG112A_STCG111ATax As Double

    Public dblDiv2021 As Double
    Public dblNewRegimeIncome As Double
    Public dblNewRegimTax As Double
    Public dblincDTAA As Double
    Public dblincDTAATax As Double
    Public dblDividendIncomeNonRes As Double

    Public dblVDA As Double

    Private dblSalaryBefStdDed As Double
    Private dblArrears As Double
    Private dblGrossSalaryExcludingArrears As Double
    Private dblEnter As Double
    Private dblPT As Double
    Private dblSalaryExcludingArrears As Double
    Private dblSalStdDeduction As Double
    Private dblIncomeExcludingArrears As Double
    Private dblTaxExcludingArrears As Double
    Private dblRebate87AExculdingArrears As Double
    Private dblTaxExcludingArrearsAftRebate As Double
    Private dblSCExcludingArrearsAftRebate As Double
    Private dblTaxExcludingArrearsAftSC As Double
    Private dblCessExcludingArrears As Double
    Private dblTaxPlusCessExcludingArrears As Double
    Private dblDiffInTaxForRelief As Double
    Private dblReliefForArrears As Double
    Private dblDiffArrears As Double
    Private dblSalaryIncome As Double
    Private dblLTCG10AftSetoff As Double
    Private dblLTCG20AftSetoff As Double
    Private dbl90Relief As Double
    Private dbl91Relief As Double
    Private dblOthIncExpenses As Double
    Private blnTaxDetailsItemChanged As Boolean
    ''' <summary>
    ''' Public String fields start as Nothing, not as an empty string, so calling a string method on
    ''' one before assignment throws NullReferenceException.
    ''' </summary>
    Public strSCRateArrears As String
    Public strITRtoolTip As String
    Public strMATAMT As String
    Public str115BA As String
    Public blnTurnOver As Boolean
    Public blnMemSharesDetermined As Boolean
    Public blnMemIncomeExceeds As Boolean
    Public bnlMATCreditNotAllowable As Boolean
    Private bln92E As Boolean
    Private blnITR1NotApplicable As Boolean
    Public blnAuditedReturn As Boolean

End Class
