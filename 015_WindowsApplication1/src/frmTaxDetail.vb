' Declares the controls and the calculation state of a Windows Forms tax detail form. None of it
' has methods of its own, so every value here is set and read by other parts of this partial class
' or by other code. Controls are declared WithEvents, so handlers bound with Handles clauses
' follow a control even when its field is reassigned. Numeric fields are Double and start at zero,
' Boolean flags start False, and String and DataTable fields are Nothing until assigned. Public
' fields let other forms read and overwrite results directly, without going through any method.
Imports QueryStringEncryption.QueryStringModule
Imports BriteRex.ServicesConsumer
Imports System.Threading.Thread
Imports System.Web
Imports WindowsApplication1.ConstantValues

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as the IContainer interface, so any container implementation can be assigned. It stays
    ''' Nothing until some other part of the class sets it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes these control fields reachable from any code in the same assembly, not only
    ''' from this form.
    ''' </summary>
    Friend WithEvents txtTaxCredit As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxCredit As System.Windows.Forms.Label
    Friend WithEvents lblITR As System.Windows.Forms.Label
    Friend WithEvents btnPt6 As System.Windows.Forms.Button
    Friend WithEvents btnAOPBOI As System.Windows.Forms.Button
    Friend WithEvents btnPt5 As System.Windows.Forms.Button
    Friend WithEvents btnPt4 As System.Windows.Forms.Button
    Friend WithEvents btnPt3 As System.Windows.Forms.Button
    Friend WithEvents btnPt2 As System.Windows.Forms.Button
    Friend WithEvents btnPt1 As System.Windows.Forms.Button
    Friend WithEvents btnForm10E As System.Windows.Forms.Button
    Friend WithEvents btnForm16 As System.Windows.Forms.Button
    Friend WithEvents btnChallan281 As System.Windows.Forms.Button
    Friend WithEvents btnChallan280 As System.Windows.Forms.Button
    Friend WithEvents btnReturnOfIncome As System.Windows.Forms.Button
    Friend WithEvents cboReturn As System.Windows.Forms.ComboBox
    Friend WithEvents picEmail As System.Windows.Forms.PictureBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents lblvalidationerror As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents lnkTaxrate As System.Windows.Forms.LinkLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents picSurcharge As System.Windows.Forms.PictureBox
    Friend WithEvents picLogin As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PicPYTaxDetail As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents chk234I As System.Windows.Forms.CheckBox
    Friend WithEvents txt234IUser As System.Windows.Forms.TextBox
    Friend WithEvents txt234I As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ChkBasicLimit As System.Windows.Forms.CheckBox

#Region "Private Variable"
#Region "Income"
    ''' <summary>
    ''' Holds Nothing until a DataTable is assigned, so code that reads its rows or columns must run
    ''' after that assignment.
    ''' </summary>
    Private dtIncomeAfterSetoff As DataTable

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
    ''' <summary>
    ''' In Visual Basic one As clause covers every name in the list, so all three fields are Double
    ''' and each starts at zero.
    ''' </summary>
    Private dblLTG10Tax, dblLTG125Tax, dblLTG20Tax As Double
    Private dblReturnedIncome As Double
    Private dblSC As Double

    Private dblIncomeBefDed As Double
    Private dblExemptIncome As Double
    ''' <summary>
    ''' The shared As clause makes both names Double, so dblAMT starts at zero like
    ''' dblAMTDeductionChapVI.
    ''' </summary>
    Private dblAMTDeductionChapVI, dblAMT As Double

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
    Private dblDeductionAmountUsed As Double
    Private dblRegSurcharge As Double

    Private blnBack As Boolean
    Private blnCrtl As Boolean
    Private blnBPIncome As Boolean
    ''' <summary>
    ''' All three names take the single Boolean type and start False, so blnFormLoad reads False
    ''' until code sets it.
    ''' </summary>
    Private bln89ReliefShow, blnFormLoad, blnITR1NotApplicable As Boolean
    Private bln92E As Boolean

    ''' <summary>
    ''' Public so that code outside this form can set or read the flag. It starts False.
    ''' </summary>
    Public blnAOPSlabRate As Boolean

    ''' <summary>
    ''' Public and starting at zero, so a reader that runs before any assignment sees no rebate.
    ''' </summary>
    Public dblRebate87A As Double
#End Region
    ''' <summary>
    ''' Within this class the name ContextMenu resolves to this Short field, not to any inherited
    ''' member of the same name. Code that means the inherited member must qualify it through
    ''' MyBase.
    ''' </summary>
    Private ContextMenu As Short
    ''' <summary>
    ''' The special-rate incomes and taxes of the last computation, read by the surcharge routines.
    ''' </summary>
    Public SpecialRateTaxDetails As New clsSpecialRateTaxDetails
    Public dblRegularIncome As Double
    Public dblReliefForCompensation As Double
    Public dbl44ADIncomeForInterest As Double
    Public dblMaxMarginalIncome As Double
    ''' <summary>
    ''' This field is separate from the private dblRegularTax declared above. Assigning one leaves
    ''' the other unchanged, so each name must be used as it stands.
    ''' </summary>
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
    Public dblDivDTAA As Double
    Public dblDivDTAATax As Double
    Public dblNewRegimeIncome As Double
    Public dblNewRegimTax As Double
    Public dblincDTAA As Double
    Public dblincDTAATax As Double
    Public dblDividendIncomeNonRes As Double
    Public dblDividendIncomeNonResTax As Double
    ''' <summary>
    ''' Each income field here and its matching Tax field are independent plain Doubles. Neither
    ''' changes when the other is assigned, so code that updates one must update its pair itself.
    ''' </summary>
    Public dblVDA As Double
    Public dblVDATax As Double
    Public dblNewRegimeSurcharge As Double
    Public dblTaxOldNew As Double
    Public dbl87ARebateNew As Double
#End Region

#Region "Variable covered after Arrears's SC value changed"
    Private dblSalaryBefStdDed As Double

    ''' <summary>
    ''' These fields start at zero. A read that happens before the assigning code runs sees zero
    ''' rather than an error.
    ''' </summary>
    Private dblArrears As Double
    Private dblGrossSalaryExcludingArrears As Double
    Private dblEnter As Double
    Private dblPT As Double
    Private dblSalaryExcludingArrears As Double
    Private dblSalStdDeduction As Double
    Private dblIncomeExcludingArrears As Double
    ''' <summary>
    ''' Each Excluding field in this region has a matching Including field declared near the end of
    ''' the class. The two sets are separate Doubles, so a difference between them is only as
    ''' current as the last time both were assigned.
    ''' </summary>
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
#End Region

#Region "Income"
    Private dblSalaryIncome As Double
    Private dblLTCG10AftSetoff As Double
    Private dblLTCG20AftSetoff As Double
    Private dbl90Relief As Double
    Private dbl91Relief As Double

    Private dblOthIncExpenses As Double
#End Region
    Private blnTaxDetailsItemChanged As Boolean
    ''' <summary>
    ''' Public String fields start as Nothing, so string members called on them before assignment
    ''' throw a NullReferenceException.
    ''' </summary>
    Public strSCRateArrears As String
    Public strITRtoolTip As String
    Public strMATAMT As String
    Public str115BA As String
    ''' <summary>
    ''' These public flags all start False. Other code can set them in any order, because nothing
    ''' here ties one to another.
    ''' </summary>
    Public blnTurnOver As Boolean
    Public blnMemSharesDetermined As Boolean
    Public blnMemIncomeExceeds As Boolean
    Public bnlMATCreditNotAllowable As Boolean
    Public blnAuditedReturn As Boolean

    ''' <summary>
    ''' Each dividend income field is paired with the Tax field of the same suffix below it. As
    ''' plain fields, a Tax value is not recomputed when its income value changes.
    ''' </summary>
    Public dblDividendIncome115A1AA As Double
    Public dblDividendIncome115AD1I As Double
    Public dblDividendIncome115AC1B As Double
    Public dblDividendIncome115ACA1A As Double
    Public dblDividendIncome115A1AATax As Double
    Public dblDividendIncome115AD1ITax As Double
    Public dblDividendIncome115AC1BTax As Double
    Public dblDividendIncome115ACA1ATax As Double
    ' New Tax regime: 2023-24
    Private dblNewRegimeRegularIncome As Double
    ''' <summary>
    ''' Like the rest of this class, this field is private, so only code in the parts of
    ''' frmTaxDetail can assign it.
    ''' </summary>
    Private dblNewRegimRegularIncomeTax As Double
    Private dblSTCG20IncomeAftSetoff111A As Double
    Private dblLTCG125AfterSetoff As Double
    Private dblSTCG20PerTax As Double
    Private dblSTCG20PerIncome As Double
    Private dblLTCG112A10AftSetoff As Double
    Private dblLTCG112A125AftSetoff As Double
    Private dblLTCGNormal10AftSetoff As Double
    Private dblLTCGNormal125AftSetoff As Double
    Private dblTDSCarriedFWD As Double
    ' Interest Income
    Public dblInterestIncome115A1A2 As Double
    ''' <summary>
    ''' The interest fields follow the same pattern of an income field and a Tax field with a
    ''' matching suffix, kept in step only by the code that assigns them.
    ''' </summary>
    Public dblInterestIncome115A1A2A As Double
    Public dblInterestIncome194LC As Double
    Public dblInterestIncome194LD As Double
    Public dblInterestIncome115A1A2Tax As Double
    Public dblInterestIncome115A1A2ATax As Double
    Public dblInterestIncome194LCTax As Double
    Public dblInterestIncome194LDTax As Double
    ''' <summary>
    ''' This is the Including counterpart to the Excluding set declared earlier. A value and its
    ''' counterpart are assigned independently and start at zero.
    ''' </summary>
    Private dblIncomeIncludingArrears As Double
    Private dblTaxIncludingArrears As Double
    Private dblRebate87AInculdingArrears As Double
    Private dblTaxIncludingArrearsAftRebate As Double
    Private dblSCIncludingArrearsAftRebate As Double
    Private dblTaxIncludingArrearsAftSC As Double
    Private dblCessIncludingArrears As Double
    Private dblTaxPlusCessIncludingArrears As Double
    ''' <summary>
    ''' Private and Nothing until assigned, so only code in this class can set it, and a read before
    ''' that yields Nothing.
    ''' </summary>
    Private StrReliefExclCG As String
End Class
