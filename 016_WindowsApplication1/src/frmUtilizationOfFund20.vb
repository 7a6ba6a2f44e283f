' Declares the controls of a Windows Forms window: tab pages, panels and group boxes; FarPoint
' spread grids, each paired with the SheetView that holds its cells; text boxes, combo boxes and
' masked date boxes; buttons, labels, one tooltip and a context menu with four item fields. Every
' control field is Friend WithEvents, so any code in the assembly can reach it, and methods that
' name it in a Handles clause stay attached when the field is given a new instance. The class
' inherits Form and carries the DesignerGenerated attribute, which marks it as kept by the Windows
' Forms designer. Besides the controls, it declares only two private values, a Double and a
' String, which start as 0 and Nothing. The imports let SQL types, OLE DB classes, Math members,
' FarPoint spread and cell types be named without qualification, and the two aliases ExcelApp and
' Excel both name the same Excel interop namespace.
Imports System.Data.SqlTypes
Imports FarPoint.Win
Imports System.Data.OleDb
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports ExcelApp = Microsoft.Office.Interop.Excel
Imports Excel = Microsoft.Office.Interop.Excel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUtilizationOfFund20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When this holds a System.ComponentModel.Container, disposing the container disposes every
    ''' component added to it, so components registered here end their lifetime together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    ''' <summary>
    ''' The four ToolStripMenuItem fields below are declared apart from the strip. A menu item
    ''' appears in it only after being added to its Items collection, and the strip opens only when
    ''' a control's ContextMenuStrip property points to it or it is shown explicitly.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A MaskedTextBox may still contain prompt or literal characters in Text when nothing has been
    ''' typed, depending on TextMaskFormat. Check MaskCompleted before turning its content into a
    ''' date, or a half-filled entry will fail to parse.
    ''' </summary>
    Friend WithEvents mskAuditDate As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' Label fields are numbered rather than named for their captions. The number gives neither the
    ''' label's text nor its place on the form, so find a label by its Text or location before
    ''' changing it.
    ''' </summary>
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents pnlOtherDetails As System.Windows.Forms.Panel
    ''' <summary>
    ''' An FpSpread is only the visible grid; its rows, columns and cell values live in the paired
    ''' _Sheet1 SheetView. Reads and writes therefore go through the sheet, for example
    ''' sprVC_Sheet1.Cells(0, 0).Value for the top-left cell, since spread row and column indexes
    ''' start at 0.
    ''' </summary>
    Friend WithEvents sprVC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprVC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents sprSchLA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchLA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents sprET As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprET_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents sprProjectDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprProjectDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 while nothing is chosen. Unless DropDownStyle is
    ''' DropDownList, Text can also hold typed text that matches no item, so code comparing Text
    ''' against item strings must allow for that.
    ''' </summary>
    Friend WithEvents cboAggregate As System.Windows.Forms.ComboBox
    Friend WithEvents cboCommercialUs215 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCharitable As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents pnlInvestment As System.Windows.Forms.Panel
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are four separate grids suffixed PointA through PointD, each with its own sheet. Their
    ''' declaration order runs D, C, B, A, and that order has no effect on layout or tab order.
    ''' </summary>
    Friend WithEvents sprSchK_PointD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchK_PointD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchK_PointC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchK_PointC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchK_PointB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchK_PointB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchK_PointA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchK_PointA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents sprPartD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPartD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents sprPartC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPartC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprPartB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPartB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents sprPartA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPartA_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' A single ToolTip serves many controls: each control gets its own text through SetToolTip on
    ''' this one instance. It does not need one ToolTip per control.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' TextBox.Text is always a String, so numeric work needs a conversion. Val turns a blank box
    ''' into 0, while CDbl on a blank box throws InvalidCastException. The choice decides whether an
    ''' untouched field counts as zero or stops the calculation.
    ''' </summary>
    Friend WithEvents txtCorpusFund As System.Windows.Forms.TextBox
    Friend WithEvents txtNonCorpusFund As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cboReturnFurnished As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents btnImportXML As System.Windows.Forms.Button
    Friend WithEvents sprOtherDetails1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOtherDetails1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents btnCopyPartC As System.Windows.Forms.Button
    Friend WithEvents Label216 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two percentage boxes are plain TextBoxes with no numeric constraint of their own, so a
    ''' value like 12.5 arrives as the text "12.5" and needs conversion before any arithmetic.
    ''' </summary>
    Friend WithEvents txtPercntNatOfTrade As System.Windows.Forms.TextBox
    Friend WithEvents Label623 As System.Windows.Forms.Label
    Friend WithEvents txtPercntAnyTrade As System.Windows.Forms.TextBox
    Friend WithEvents pnl115TD As System.Windows.Forms.Panel
    ''' <summary>
    ''' spr115TD and spr115TDDetails are two independent grids with separate sheets, so a row added
    ''' to one adds nothing to the other unless code copies it.
    ''' </summary>
    Friend WithEvents spr115TD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr115TD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents spr115TDDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr115TDDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblRegApprUnderITADtls As System.Windows.Forms.Label
    ''' <summary>
    ''' sprRegApprUnderITADtls and sprRegApprUnderOthITADtls are distinct grids, each headed by its
    ''' own label. The lbl field is declared before its grid in the first pair and after it in the
    ''' second.
    ''' </summary>
    Friend WithEvents sprRegApprUnderITADtls As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprRegApprUnderITADtls_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprRegApprUnderOthITADtls As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprRegApprUnderOthITADtls_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblRegApprUnderOthITADtls As System.Windows.Forms.Label
    Friend WithEvents cboSecExemptionClaimed As System.Windows.Forms.ComboBox
    Friend WithEvents Label710 As System.Windows.Forms.Label
    Friend WithEvents lblDSCUseManual As System.Windows.Forms.Label
    Friend WithEvents lblInstruction As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    ''' <summary>
    ''' Seven TabPage fields exist: TabPage1 to TabPage5 here, plus TabPage6 and TabPage7 further
    ''' down. A page shows in TabControl1 only after being added to its TabPages collection, and its
    ''' index there, not the number in its name, sets the order of the tabs.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblSave As System.Windows.Forms.Label
    Friend WithEvents Label394 As System.Windows.Forms.Label
    ''' <summary>
    ''' sprSchduleIE4 is declared before sprSchduleIE3. Field order does not set screen position, so
    ''' rely on each grid's Location and parent rather than on where it is declared.
    ''' </summary>
    Friend WithEvents sprSchduleIE4 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchduleIE4_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchduleIE3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchduleIE3_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label716 As System.Windows.Forms.Label
    Friend WithEvents cboIE2AnyIncomeTaxable As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The IE2-prefixed boxes are controls of their own. txtIE2TotRcptVoluntaryContr,
    ''' txtIE2AppIncTwrdsObjInstn and txtIE2AccmltnOfInc are not the same objects as the unprefixed
    ''' txtTotRcptVoluntaryContr, txtAppIncTwrdsObjInstn and txtAccmltnOfInc declared just after, so
    ''' typing into one leaves the other unchanged.
    ''' </summary>
    Friend WithEvents txtIE2IncomeFromOS As System.Windows.Forms.TextBox
    Friend WithEvents Label395 As System.Windows.Forms.Label
    Friend WithEvents txtIE2TotRcptVoluntaryContr As System.Windows.Forms.TextBox
    Friend WithEvents txtIE2AppIncTwrdsObjInstn As System.Windows.Forms.TextBox
    Friend WithEvents txtIE2AccmltnOfInc As System.Windows.Forms.TextBox
    Friend WithEvents txtIE2IncomeFromHP As System.Windows.Forms.TextBox
    Friend WithEvents txtIE2IncomeFromBP As System.Windows.Forms.TextBox
    Friend WithEvents txtIE2IncomeFromCG As System.Windows.Forms.TextBox
    Friend WithEvents txtTotRcptVoluntaryContr As System.Windows.Forms.TextBox
    Friend WithEvents txtAppIncTwrdsObjInstn As System.Windows.Forms.TextBox
    Friend WithEvents txtAccmltnOfInc As System.Windows.Forms.TextBox
    Friend WithEvents Label722 As System.Windows.Forms.Label
    Friend WithEvents Label721 As System.Windows.Forms.Label
    Friend WithEvents Label720 As System.Windows.Forms.Label
    Friend WithEvents Label719 As System.Windows.Forms.Label
    Friend WithEvents Label718 As System.Windows.Forms.Label
    Friend WithEvents Label714 As System.Windows.Forms.Label
    Friend WithEvents Label713 As System.Windows.Forms.Label
    Friend WithEvents Label712 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label672 As System.Windows.Forms.Label
    Friend WithEvents Label671 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label517 As System.Windows.Forms.Label
    Friend WithEvents Label512 As System.Windows.Forms.Label
    ''' <summary>
    ''' Hiding a Panel hides every control placed inside it, and disabling it disables them.
    ''' Toggling a panel's Visible property therefore shows or hides a whole group of inputs in one
    ''' step.
    ''' </summary>
    Friend WithEvents pnlUtilization As System.Windows.Forms.Panel
    Friend WithEvents pnlER As System.Windows.Forms.Panel
    ''' <summary>
    ''' sprER20 is not the same grid as sprERDetails inside grbER further down. They have separate
    ''' sheets, so data entered in one does not appear in the other.
    ''' </summary>
    Friend WithEvents sprER20 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprER20_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnERClose As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btnScheduleIE As System.Windows.Forms.Button
    Friend WithEvents pnlDetails As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnIclose As System.Windows.Forms.Button
    Friend WithEvents txtAmtDeemedSec113 As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtforApplication As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtChrDuringPrevYr As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtChrUptoBegOfPrevYr As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDepositedSec115 As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtAccumulated As System.Windows.Forms.TextBox
    ''' <summary>
    ''' sprAccumulated is a grid, while txtAmtAccumulated, txtAmtAccumulated112 and
    ''' txtAmtAccumulatedAmtTotal are three unrelated text boxes. None of them is bound to the grid
    ''' by anything in these declarations.
    ''' </summary>
    Friend WithEvents sprAccumulated As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAccumulated_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' A GroupBox draws a frame and caption around the controls placed in it. Hiding or disabling
    ''' the group box hides or disables each of those controls at once, as a panel does.
    ''' </summary>
    Friend WithEvents grbEC19 As System.Windows.Forms.GroupBox
    Friend WithEvents btnEC_OthInc As System.Windows.Forms.Button
    Friend WithEvents btnEC_CapitalExp As System.Windows.Forms.Button
    Friend WithEvents txtECTotOthInc As System.Windows.Forms.TextBox
    Friend WithEvents txtECBorrowedFund As System.Windows.Forms.TextBox
    Friend WithEvents txtECEarlierYrIncUpto15Per As System.Windows.Forms.TextBox
    Friend WithEvents txtECIncDeemdPrcdngYr As System.Windows.Forms.TextBox
    Friend WithEvents txtECIncDerFrmPrprty As System.Windows.Forms.TextBox
    Friend WithEvents txtECTotofOthCapExp As System.Windows.Forms.TextBox
    Friend WithEvents txtECOtherCapitalExp As System.Windows.Forms.TextBox
    Friend WithEvents txtECExetnus111A As System.Windows.Forms.TextBox
    Friend WithEvents txtECAcqtFixAsst As System.Windows.Forms.TextBox
    Friend WithEvents Label711 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label669 As System.Windows.Forms.Label
    Friend WithEvents Label670 As System.Windows.Forms.Label
    Friend WithEvents Label673 As System.Windows.Forms.Label
    Friend WithEvents Label674 As System.Windows.Forms.Label
    Friend WithEvents Label675 As System.Windows.Forms.Label
    Friend WithEvents Label543 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtSchECCapitalWork19 is declared outside the run of txtEC fields just above, so its name
    ''' alone does not show which container it sits in; check its Parent before moving grbEC19.
    ''' </summary>
    Friend WithEvents txtSchECCapitalWork19 As System.Windows.Forms.TextBox
    Friend WithEvents btnEC19Close As System.Windows.Forms.Button
    ''' <summary>
    ''' grbAI is a second group box. Its close button btnAIClose and the button btnSchAI are
    ''' separate controls, each with its own Click event.
    ''' </summary>
    Friend WithEvents grbAI As System.Windows.Forms.GroupBox
    Friend WithEvents lblAICapAsset As System.Windows.Forms.Label
    Friend WithEvents txtSchAINetConsdrnTrnsfrCapAsst As System.Windows.Forms.TextBox
    Friend WithEvents btnAIClose As System.Windows.Forms.Button
    Friend WithEvents txtSchAITot As System.Windows.Forms.TextBox
    Friend WithEvents btnSchAI As System.Windows.Forms.Button
    Friend WithEvents txtSchAIOtherInc As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIAgri As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIDivident As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIComm As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIRent As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIIncidental As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAIRec As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    ''' <summary>
    ''' mskDate9A is another masked date box. The prompt-character caution on mskAuditDate applies
    ''' here and to mskApprovalDate and the mskDate fields further down.
    ''' </summary>
    Friend WithEvents mskDate9A As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label640 As System.Windows.Forms.Label
    Friend WithEvents txtVolContribution As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtAmtDsllwblUs111RWS40AIA As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents txtVoluntryCorpus As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAI As System.Windows.Forms.Button
    Friend WithEvents btnSchI As System.Windows.Forms.Button
    Friend WithEvents btnEC As System.Windows.Forms.Button
    Friend WithEvents btnER As System.Windows.Forms.Button
    ''' <summary>
    ''' txtAmtExemption11D2017 and txtPreYrAggrIncome are ordinary TextBoxes. The digits in a name
    ''' are part of the identifier only and impose no format on what is typed.
    ''' </summary>
    Friend WithEvents txtAmtExemption11D2017 As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents txtPreYrAggrIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAddition As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtOtherIncomeExemptionUs11 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents mskApprovalDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtIncomeChargeableUs12 As System.Windows.Forms.TextBox
    Friend WithEvents txtApprovalNo As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeExemptionUs11 As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeChargeable113 As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtAccumulated112 As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeChargeable11B As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' cboYesno is a ComboBox like the others, so SelectedIndex is -1 until a choice is made, and
    ''' an unset box must be told apart from either listed answer.
    ''' </summary>
    Friend WithEvents cboYesno As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtAmtAppliedRepayment As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtAmtApplied111A As System.Windows.Forms.TextBox
    Friend WithEvents lblEC As System.Windows.Forms.Label
    ''' <summary>
    ''' sprIncUS10 is a grid with its own sheet. The text boxes that follow, including
    ''' txtUs10ExemptAmtTotal, are separate controls, and no declaration here ties their values to
    ''' the grid's cells.
    ''' </summary>
    Friend WithEvents sprIncUS10 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIncUS10_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtBusinessTrustIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtIncomeHeldUnderTrust As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeClaimed As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtAccumulatedAmtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtUs10ExemptAmtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtExemption11C As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDeemedToBeApplied As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtApplied As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblER As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' txt7Total is a TextBox like the other totals. Nothing in its type keeps it read-only or in
    ''' step with other fields unless its ReadOnly property is set.
    ''' </summary>
    Friend WithEvents txt7Total As System.Windows.Forms.TextBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    ''' <summary>
    ''' The next group mixes plain TextBoxes, MaskedTextBoxes for dates and yes/no style ComboBoxes.
    ''' Each needs the conversion rule that fits its type: parse Text, check MaskCompleted, or test
    ''' SelectedIndex against -1.
    ''' </summary>
    Friend WithEvents txt80GApprovalNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtReceivedFromOutSideIndia As System.Windows.Forms.TextBox
    Friend WithEvents txtRegistrationNo As System.Windows.Forms.TextBox
    Friend WithEvents mskDateOfFreshReg As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskDateOfChange As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskDateOfApproval As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboMarginalRateUs164 As System.Windows.Forms.ComboBox
    Friend WithEvents cboFirstReturnFlag As System.Windows.Forms.ComboBox
    Friend WithEvents cboFreshRegGrantedUs12AA As System.Windows.Forms.ComboBox
    Friend WithEvents txtPurposeOfReceivedAmt As System.Windows.Forms.TextBox
    Friend WithEvents mskDateOfRegistration As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboApprovalUs80G As System.Windows.Forms.ComboBox
    Friend WithEvents cboRegUnForeignContribution As System.Windows.Forms.ComboBox
    Friend WithEvents cboChangeInActivitiesDuringYr As System.Windows.Forms.ComboBox
    Friend WithEvents cboFreshRegSec12A As System.Windows.Forms.ComboBox
    Friend WithEvents txtTotAmtAppDrngYrCapAcc As System.Windows.Forms.TextBox
    Friend WithEvents Label381 As System.Windows.Forms.Label
    ''' <summary>
    ''' grbER holds its own grid sprERDetails and the button btnDescOk. Because it is a GroupBox,
    ''' hiding it also hides that grid.
    ''' </summary>
    Friend WithEvents grbER As System.Windows.Forms.GroupBox
    Friend WithEvents btnDescOk As System.Windows.Forms.Button
    Friend WithEvents sprERDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprERDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnSchIE As System.Windows.Forms.Button
    ''' <summary>
    ''' There are four ComboBoxes ending in Yes. Each keeps its own selection, so reading one tells
    ''' nothing about the other three.
    ''' </summary>
    Friend WithEvents cboIsReportSubmittedYes As System.Windows.Forms.ComboBox
    Friend WithEvents cboIsAuditedYes As System.Windows.Forms.ComboBox
    Friend WithEvents cboIsRecordExcessYes As System.Windows.Forms.ComboBox
    Friend WithEvents cboIsBooksMaintainedYes As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' btnCopyTrusteeDtls, like btnCopyPartC, is an ordinary Button. Anything it does comes from
    ''' handlers bound to its Click event through WithEvents.
    ''' </summary>
    Friend WithEvents btnCopyTrusteeDtls As System.Windows.Forms.Button
    ''' <summary>
    ''' A class-level Dim is Private. This Double starts at 0 for each form instance and keeps its
    ''' value between event handlers until it is reassigned, so a second pass through a calculation
    ''' sees what the first one left.
    ''' </summary>
    Dim dblTrustBP As Double
    ''' <summary>
    ''' This String starts as Nothing rather than as text. VB's = operator treats Nothing as equal
    ''' to "", but calling a member such as Length on it before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Dim strSchName As String
End Class
