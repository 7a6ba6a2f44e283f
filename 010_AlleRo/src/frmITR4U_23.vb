' Declares the controls and form-level state for frmITR4U_23, a partial class that inherits
' Windows Forms' Form. Every control field is Friend and WithEvents. Methods elsewhere in the
' class can therefore bind to these controls' events with Handles clauses, and assigning a new
' control to a field moves those bindings to it. The controls are a tab control with separately
' declared tab pages, Previous and Next buttons, text, masked and combo inputs, and FarPoint
' spread grids, most of them declared beside a SheetView. The trailing plain fields hold flags,
' strings, numbers and DataTables that keep their default values until something assigns them.
Imports System.Data.OleDb
Imports Newtonsoft.Json.Linq
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Microsoft.Office.Interop
Imports BriteRex.API21

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmITR4U_23
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, not only from this
    ''' form. Other forms in the project can read or overwrite values here directly. Because each
    ''' field is WithEvents, the compiler makes it a property, so every read and write goes through
    ''' a generated accessor rather than touching a bare field.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A tab page shows in the order it was added to TabControl1.TabPages, not in the order of the
    ''' digit in its name. TabPage4 and TabPage8 to TabPage12 are declared further down, out of
    ''' sequence with the pages here.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 while nothing is chosen. Code that uses SelectedIndex
    ''' to index a list must allow for -1, and code that reads Text can see typed text that matches
    ''' no item unless DropDownStyle is DropDownList.
    ''' </summary>
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtMobileNo2 As System.Windows.Forms.TextBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents txtMobileNo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSTDCode As System.Windows.Forms.TextBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents txtAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' A MaskedTextBox keeps its literal mask characters in Text under the default TextMaskFormat,
    ''' so an unfilled date field still holds its separators. MaskCompleted tells whether every
    ''' required position has been filled, and a completed mask can still hold a date that does not
    ''' exist, such as day 31 of a 30-day month.
    ''' </summary>
    Friend WithEvents mskDOB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each name, city and address field here is a plain TextBox. Its Text has no length or format
    ''' rule of its own beyond MaxLength, so any limit the values must meet has to be checked by the
    ''' code that reads them.
    ''' </summary>
    Friend WithEvents txtIntermediaryCity As System.Windows.Forms.TextBox
    Friend WithEvents txtIntemediaryName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' With ThreeState left off, a CheckBox gives only Checked and Unchecked, and Checked is the
    ''' Boolean view of CheckState.
    ''' </summary>
    Friend WithEvents chkERI As System.Windows.Forms.CheckBox
    Friend WithEvents cboReturnCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cboReturnType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' This date field is a MaskedTextBox even though its name starts with txt. Check the declared
    ''' type, not the prefix, before calling Mask or MaskCompleted on a field.
    ''' </summary>
    Friend WithEvents txtRetDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtAcknowNo As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' Amount fields like this one are TextBoxes, so every number they show is text. Val returns 0
    ''' for blank or non-numeric text and stops at the first character it cannot read. CDbl, CDec
    ''' and Double.Parse throw on text they cannot convert, so the choice of conversion decides
    ''' whether bad input fails or quietly turns into 0.
    ''' </summary>
    Friend WithEvents txtGrossTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncom As System.Windows.Forms.TextBox
    Friend WithEvents txtHouseIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtTotalIncome As System.Windows.Forms.TextBox
    ''' <summary>
    ''' FpSpread is the grid control and the SheetView declared next to it is one of its sheets.
    ''' Cells are read and written through the SheetView, and row and column indices start at zero
    ''' and stay below RowCount and ColumnCount.
    ''' </summary>
    Friend WithEvents sprDeduction As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeduction_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalDeduction As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtBusinessIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' These interest and tax result boxes hold no formula. Any total or balance shown in them is
    ''' only as current as the last code that wrote to it, so changing an input does not update them
    ''' by itself.
    ''' </summary>
    Friend WithEvents txtInterest234C As System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234B As System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234A As System.Windows.Forms.TextBox
    Friend WithEvents txtTotIntrstPayable As System.Windows.Forms.TextBox
    Friend WithEvents txtBalanceTaxPayable As System.Windows.Forms.TextBox
    Friend WithEvents txtRelief89 As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPlusSCEduCess As System.Windows.Forms.TextBox
    Friend WithEvents txtEducationCess As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPayableIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtTaxPayable As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalTaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtSATaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtTDSPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtAdvTaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtRefund As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtTRPAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtNameOfTRP As System.Windows.Forms.TextBox
    Friend WithEvents txtTRPIDNo As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents mskFormDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtVerificationPAN As System.Windows.Forms.TextBox
    Friend WithEvents txtFormPlace As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtFatherName As System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Two grids are declared together here. Only the second has a SheetView field beside it.
    ''' </summary>
    Friend WithEvents spr44ADBuss As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNatureOfBusiness As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNatureOfBusiness_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents txtPIncFrmHVehicles As System.Windows.Forms.TextBox
    Friend WithEvents txtGTOother As System.Windows.Forms.TextBox
    Friend WithEvents txtGTOaccount As System.Windows.Forms.TextBox
    Friend WithEvents sprTDSOnSalary As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDSOnSalary_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotTaxDeductedFrmSal As System.Windows.Forms.TextBox
    Friend WithEvents sprTDSOnOthThanSal As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDSOnOthThanSal_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTCS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTCS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotAmtClaimed As System.Windows.Forms.TextBox
    Friend WithEvents txtTCSTotAmtClaimed As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Donations lettered A to D each have an entered-amount box, an eligible-amount box, their own
    ''' grid, and cash and other-mode boxes declared further down. The totals sit in
    ''' txtTotalDonat80G, txtTotEligibleDonat80G, txtTotalCashDonat80G and txtTotalOthDonat80G. A
    ''' total changes only when code rewrites it after a component changes.
    ''' </summary>
    Friend WithEvents txtTotEligibleDonat80G As System.Windows.Forms.TextBox
    Friend WithEvents txtELgAmtDonationD As System.Windows.Forms.TextBox
    Friend WithEvents txtELgAmtDonationC As System.Windows.Forms.TextBox
    Friend WithEvents txtELgAmtDonationB As System.Windows.Forms.TextBox
    Friend WithEvents txtELgAmtDonationA As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalDonat80G As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDonationD As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDonationC As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDonationB As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDonationA As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each of these four grids follows the same FpSpread and SheetView pairing. Rows added at run
    ''' time change the SheetView's RowCount, so a loop over rows should read RowCount at the time
    ''' it runs.
    ''' </summary>
    Friend WithEvents spr80GD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    ''' <summary>
    ''' One ToolTip component serves every control on the form. Text is attached to each control
    ''' with SetToolTip rather than stored on the control, and GetToolTip returns it.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cboHPType As System.Windows.Forms.ComboBox
    Friend WithEvents mskNoticeDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtTaxPayableAfterRebate As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents txtTCSPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    ''' <summary>
    ''' txtPAN is a MaskedTextBox, while mskReprPAN further down is a plain TextBox. The same Mask
    ''' members are not available on both fields.
    ''' </summary>
    Friend WithEvents txtPAN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents txt87A As System.Windows.Forms.TextBox
    Friend WithEvents spr44AE As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr44AE_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' A PictureBox raises Click like other controls but cannot take keyboard focus or respond to
    ''' Enter. Actions bound to these images can be triggered only by mouse, unless another control
    ''' or menu item raises the same action.
    ''' </summary>
    Friend WithEvents PicPrint As System.Windows.Forms.PictureBox
    Friend WithEvents PicFillFrmComputation As System.Windows.Forms.PictureBox
    Friend WithEvents PicValidateData As System.Windows.Forms.PictureBox
    Friend WithEvents PicUploadReturn As System.Windows.Forms.PictureBox
    Friend WithEvents PicImportJson As System.Windows.Forms.PictureBox
    Friend WithEvents PicGenerateJson As System.Windows.Forms.PictureBox
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    Friend WithEvents PicSave As System.Windows.Forms.PictureBox
    Friend WithEvents picValidateJson As System.Windows.Forms.PictureBox
    Friend WithEvents PicNonEReturnAckno As System.Windows.Forms.PictureBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Aadhaar number and Aadhaar ID boxes are separate plain TextBoxes. Whatever digit count
    ''' they must keep is not enforced by the control, because no mask is declared on them.
    ''' </summary>
    Friend WithEvents txtAadharNo As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents txtNoticeNo As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other grid pairs, this SheetView holds the cells, and cell values come back as
    ''' Object. A blank cell reads as Nothing, so converting it needs a check first.
    ''' </summary>
    Friend WithEvents sprSchBA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchBA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents sprValidation As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprValidation_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' A ContextMenuStrip appears only on controls whose ContextMenuStrip property refers to it.
    ''' Its four items each raise their own Click, and SourceControl tells a handler which control
    ''' opened the menu, for example which grid should get an inserted or deleted row.
    ''' </summary>
    Friend WithEvents mnuOption As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuInsertRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' mnuPreview and mnuPrint are separate objects from PicPreview and PicPrint. Each raises its
    ''' own event, so any shared action must be wired to every one of them.
    ''' </summary>
    Friend WithEvents mnuPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtDeduction As System.Windows.Forms.TextBox
    Friend WithEvents PicDSC As System.Windows.Forms.PictureBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents txtTotal44AE As System.Windows.Forms.TextBox
    Friend WithEvents txtSalaryInterestPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtTotAdvTxAmt As System.Windows.Forms.TextBox
    Friend WithEvents sprTaxPayment As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTaxPayment_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label280 As System.Windows.Forms.Label
    Friend WithEvents Label279 As System.Windows.Forms.Label
    Friend WithEvents Label287 As System.Windows.Forms.Label
    Friend WithEvents Label286 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label289 As System.Windows.Forms.Label
    Friend WithEvents Label285 As System.Windows.Forms.Label
    Friend WithEvents Label284 As System.Windows.Forms.Label
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents Label282 As System.Windows.Forms.Label
    Friend WithEvents Label281 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Label is declared WithEvents here, so it can raise Click or other mouse events like an
    ''' active control, even though it cannot take focus.
    ''' </summary>
    Friend WithEvents lblDITLogin As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    ''' <summary>
    ''' These business turnover and total boxes are TextBoxes like the other amounts. A percentage
    ''' figure placed in them is text, so it holds only the digits some code put there.
    ''' </summary>
    Friend WithEvents txtGTO6Per As System.Windows.Forms.TextBox
    Friend WithEvents txtGTO8Per As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal44AD As System.Windows.Forms.TextBox
    Friend WithEvents txtGTO44ADA As System.Windows.Forms.TextBox
    Friend WithEvents txt44ADA As System.Windows.Forms.TextBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents txtTotalBP As System.Windows.Forms.TextBox
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents txtAadharId As System.Windows.Forms.TextBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Label46 As System.Windows.Forms.Label
    ''' <summary>
    ''' The house-property inputs and their results are separate TextBoxes. A derived value in one
    ''' of them does not follow a change in another unless code recomputes it.
    ''' </summary>
    Friend WithEvents txtHPMuncipal As System.Windows.Forms.TextBox
    Friend WithEvents txtHPAnnu As System.Windows.Forms.TextBox
    Friend WithEvents txtHP30 As System.Windows.Forms.TextBox
    Friend WithEvents txtHpInterest As System.Windows.Forms.TextBox
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents txtHPRent As System.Windows.Forms.TextBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents txtInterest234F As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtTotTxplsIntrst As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    ''' <summary>
    ''' The liabilities and assets figures are each a separate TextBox. A total such as
    ''' txtFinTotCapi or txtFinTotAsset matches its parts only as of the last time code summed them.
    ''' </summary>
    Friend WithEvents txtFinSecured As System.Windows.Forms.TextBox
    Friend WithEvents txtFinUnsecured As System.Windows.Forms.TextBox
    Friend WithEvents txtFinAdvance As System.Windows.Forms.TextBox
    Friend WithEvents txtFinSundryCre As System.Windows.Forms.TextBox
    Friend WithEvents txtFinLia As System.Windows.Forms.TextBox
    Friend WithEvents txtFinTotCapi As System.Windows.Forms.TextBox
    Friend WithEvents txtFinFixed As System.Windows.Forms.TextBox
    Friend WithEvents txtFinPartner As System.Windows.Forms.TextBox
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents txtFinInventory As System.Windows.Forms.TextBox
    Friend WithEvents txtFinDebtors As System.Windows.Forms.TextBox
    Friend WithEvents txtFinBankBalance As System.Windows.Forms.TextBox
    Friend WithEvents txtFinCash As System.Windows.Forms.TextBox
    Friend WithEvents txtFinLoans As System.Windows.Forms.TextBox
    Friend WithEvents txtFinOtherAsset As System.Windows.Forms.TextBox
    Friend WithEvents txtFinTotAsset As System.Windows.Forms.TextBox
    Friend WithEvents txtGSTTot As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txtExemptOth As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This grid and the TextBox above it both hold exempt-income figures. A combined amount has to
    ''' read the grid's SheetView cells and the TextBox's Text separately.
    ''' </summary>
    Friend WithEvents sprExemptIncome As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprExemptIncome_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTDS26QC As System.Windows.Forms.TextBox
    Friend WithEvents sprTDS26QC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS26QC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents txtMobCon As System.Windows.Forms.TextBox
    Friend WithEvents txtMobCon1 As System.Windows.Forms.TextBox
    Friend WithEvents btnBussMaster As System.Windows.Forms.Button
    Friend WithEvents sprGST As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprGST_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboCapacity As System.Windows.Forms.ComboBox
    Friend WithEvents btnSaveToComputation As System.Windows.Forms.Button
    ''' <summary>
    ''' The salary boxes each hold one figure as text. A net or income result in txtSalNet or
    ''' txtSalIncome is whatever code last wrote there, not something the control calculates.
    ''' </summary>
    Friend WithEvents txtSalNet As System.Windows.Forms.TextBox
    Friend WithEvents txtSal16iiDed As System.Windows.Forms.TextBox
    Friend WithEvents txtSal16iiiDed As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents txtSalLieu As System.Windows.Forms.TextBox
    Friend WithEvents txtSalAllow As System.Windows.Forms.TextBox
    Friend WithEvents txtSalPer As System.Windows.Forms.TextBox
    Friend WithEvents txtSal16iaDed As System.Windows.Forms.TextBox
    Friend WithEvents txtSal As System.Windows.Forms.TextBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents txtSalIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents txtHPUnrealiseRent As System.Windows.Forms.TextBox
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents cboEmployerCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents txtDed57iia As System.Windows.Forms.TextBox
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents sprOS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSalAllowance As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSalAllowance_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtOthDonationA As System.Windows.Forms.TextBox
    Friend WithEvents txtCashDonationA As System.Windows.Forms.TextBox
    Friend WithEvents txtCashDonationB As System.Windows.Forms.TextBox
    Friend WithEvents txtOthDonationB As System.Windows.Forms.TextBox
    Friend WithEvents txtOthDonationC As System.Windows.Forms.TextBox
    Friend WithEvents txtCashDonationC As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalOthDonat80G As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalCashDonat80G As System.Windows.Forms.TextBox
    Friend WithEvents txtOthDonationD As System.Windows.Forms.TextBox
    Friend WithEvents txtCashDonationd As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite the msk prefix this field is a plain TextBox, so it has no Mask, MaskCompleted or
    ''' TextMaskFormat. Its Text is exactly what the user typed.
    ''' </summary>
    Friend WithEvents mskReprPAN As System.Windows.Forms.TextBox
    Friend WithEvents txtReprAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtReprName As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents cboRepCapacity As System.Windows.Forms.ComboBox
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents cboAsseseeRepFlg As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A LinkLabel raises LinkClicked when its link area is clicked. That event, not Click, carries
    ''' LinkLabelLinkClickedEventArgs with the clicked Link, and setting LinkVisited is left to the
    ''' handler.
    ''' </summary>
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each of these three combo boxes is declared beside a TextBox of a similar name. Any rule
    ''' linking the choice in the combo to the amount in the box has to live in code, because the
    ''' two controls do not know about each other.
    ''' </summary>
    Friend WithEvents cboElectric As System.Windows.Forms.ComboBox
    Friend WithEvents cboTravelExpenses As System.Windows.Forms.ComboBox
    Friend WithEvents cboDiposited1Crore As System.Windows.Forms.ComboBox
    Friend WithEvents txtElectric As System.Windows.Forms.TextBox
    Friend WithEvents txtTravelExpenses As System.Windows.Forms.TextBox
    Friend WithEvents txtDiposited1Crore As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents cboSevenProvo As System.Windows.Forms.ComboBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    ''' <summary>
    ''' The medical fields are all TextBoxes, and the two flag combo boxes beside them are
    ''' independent controls. txtEligibleAmountOfDedn changes only when code writes to it.
    ''' </summary>
    Friend WithEvents txtParentsSeniorCitizen As System.Windows.Forms.TextBox
    Friend WithEvents txtParents As System.Windows.Forms.TextBox
    Friend WithEvents txtSelfAndFamilySeniorCitizen As System.Windows.Forms.TextBox
    Friend WithEvents txtSelfAndFamily As System.Windows.Forms.TextBox
    Friend WithEvents cboParentsSeniorCitizenFlag As System.Windows.Forms.ComboBox
    Friend WithEvents cboSeniorCitizenFlag As System.Windows.Forms.ComboBox
    Friend WithEvents txtEligibleAmountOfDedn As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMedicalExpParentsSrCtzn As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpParentsSrCtzn As System.Windows.Forms.TextBox
    Friend WithEvents txtHlthInsPremParentsSrCtzn As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpParents As System.Windows.Forms.TextBox
    Friend WithEvents txtHlthInsPremParents As System.Windows.Forms.TextBox
    Friend WithEvents txtMedicalExpSlfFamSrCtzn As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpSlfFamSrCtzn As System.Windows.Forms.TextBox
    Friend WithEvents txtHlthInsPremSlfFamSrCtzn As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpSlfFam As System.Windows.Forms.TextBox
    Friend WithEvents txtHealthInsPremSlfFam As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtReprAadhar As System.Windows.Forms.TextBox
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents txtDeductionUs16 As System.Windows.Forms.TextBox
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents txtEmailAddressSec As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Form 10IE acknowledgement data appears in three sets: an unnumbered set, set 1 and set 2,
    ''' each a MaskedTextBox date with a TextBox number. Code that reads one set does not see the
    ''' others.
    ''' </summary>
    Friend WithEvents mskForm10IEDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtForm10IEAckNo As System.Windows.Forms.TextBox
    Friend WithEvents Label315 As System.Windows.Forms.Label
    Friend WithEvents sprOSAccruDtls As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOSAccruDtls_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label173 As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButtons with AutoCheck on exclude each other only among controls that share a parent.
    ''' The four here, and rdoNoteligible declared later, act as one group only if they all sit in
    ''' the same container. Switching between them raises CheckedChanged twice: once on the button
    ''' cleared and once on the button set.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoNotOpt As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOptNow As System.Windows.Forms.RadioButton
    Friend WithEvents rdoContOpt As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOptOut As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The combo box and the grid below it are separate controls. Whether the grid's rows apply
    ''' when the combo changes has to be decided by code reading both.
    ''' </summary>
    Friend WithEvents sprclauseiv7provisio139iType As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprclauseiv7provisio139iType_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboclauseiv7provisio139i As System.Windows.Forms.ComboBox
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents txtSalOthNotified89A As System.Windows.Forms.TextBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents sprSal89A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSal89A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtSalNotified89A As System.Windows.Forms.TextBox
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents txtIncreliefus89A As System.Windows.Forms.TextBox
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents txtIncreliefus89AOS As System.Windows.Forms.TextBox
    Friend WithEvents Label183 As System.Windows.Forms.Label
    ''' <summary>
    ''' The regime combo boxes are independent ComboBoxes. The private Boolean blnNewTaxRegime does
    ''' not follow their selection unless code assigns it.
    ''' </summary>
    Friend WithEvents cboNewTaxRegime As System.Windows.Forms.ComboBox
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents cboTaxnew2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents cboTaxnew1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtForm10IEAckNo2 As System.Windows.Forms.TextBox
    Friend WithEvents mskForm10IEDate2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtForm10IEAckNo1 As System.Windows.Forms.TextBox
    Friend WithEvents mskForm10IEDate1 As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' CboAY1 and CboAY2 start with no selection, with SelectedIndex -1, until an item is chosen or
    ''' code sets one.
    ''' </summary>
    Friend WithEvents CboAY2 As System.Windows.Forms.ComboBox
    Friend WithEvents CboAY1 As System.Windows.Forms.ComboBox
    Friend WithEvents rdoNoteligible As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The ITRU grids and boxes from here to the end of the control list form their own group of
    ''' inputs. Their values exist apart from the similarly named fields declared earlier, and
    ''' nothing copies between them automatically.
    ''' </summary>
    Friend WithEvents sprITRUReturn As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITRUReturn_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents mskITRUpan As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents cboITRUITRType As System.Windows.Forms.ComboBox
    Friend WithEvents cboITRUTaxReturn As System.Windows.Forms.ComboBox
    Friend WithEvents sprITRUReasons As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITRUReasons_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label189 As System.Windows.Forms.Label
    Friend WithEvents cboITRUAssyr As System.Windows.Forms.ComboBox
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents cboITRUField139 As System.Windows.Forms.ComboBox
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents txtITRUAssesseeName As System.Windows.Forms.TextBox
    Friend WithEvents Label193 As System.Windows.Forms.Label
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents cboITRUpdatingInc As System.Windows.Forms.ComboBox
    Friend WithEvents Label197 As System.Windows.Forms.Label
    Friend WithEvents cboITRUfill139 As System.Windows.Forms.ComboBox
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents txtITRUAdhaarId As System.Windows.Forms.TextBox
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents txtITRUAdhaarNo As System.Windows.Forms.TextBox
    Friend WithEvents mskITRUDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtITRUAck As System.Windows.Forms.TextBox
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents Label203 As System.Windows.Forms.Label
    Friend WithEvents Label204 As System.Windows.Forms.Label
    ''' <summary>
    ''' Every ITRU amount here is text in a TextBox. Comparing or subtracting two of them needs both
    ''' converted first, and the same blank and non-numeric rules apply as for the other amount
    ''' fields.
    ''' </summary>
    Friend WithEvents txtITRUTax140B As System.Windows.Forms.TextBox
    Friend WithEvents txtITRURegularSA As System.Windows.Forms.TextBox
    Friend WithEvents txtITRU234F As System.Windows.Forms.TextBox
    Friend WithEvents txtITRURefundIssue As System.Windows.Forms.TextBox
    Friend WithEvents txtITRURefundClaimed As System.Windows.Forms.TextBox
    Friend WithEvents txtITRUAmtPayableonLastValidRet As System.Windows.Forms.TextBox
    Friend WithEvents txtITRUAmtPayable As System.Windows.Forms.TextBox
    Friend WithEvents txtITRUTaxDue As System.Windows.Forms.TextBox
    Friend WithEvents txtITRUNetAmtPayable As System.Windows.Forms.TextBox
    Friend WithEvents txtITRUAddiTaxLia As System.Windows.Forms.TextBox
    Friend WithEvents txtITRUAggTaxLiaRefundNotIssue As System.Windows.Forms.TextBox
    Friend WithEvents txtITRUAggTaxLiaRefundIssue As System.Windows.Forms.TextBox
    Friend WithEvents Label205 As System.Windows.Forms.Label
    Friend WithEvents Label206 As System.Windows.Forms.Label
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents Label209 As System.Windows.Forms.Label
    Friend WithEvents Label210 As System.Windows.Forms.Label
    Friend WithEvents txtITRUtotInconLastValidRet As System.Windows.Forms.TextBox
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Friend WithEvents txtITRUTotHead As System.Windows.Forms.TextBox
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents txtITRUCG As System.Windows.Forms.TextBox
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents txtITRUHP As System.Windows.Forms.TextBox
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents txtITRUOS As System.Windows.Forms.TextBox
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents txtITRUTotIncPartBTI As System.Windows.Forms.TextBox
    Friend WithEvents txtITRUBP As System.Windows.Forms.TextBox
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents txtITRUAmtRefundable As System.Windows.Forms.TextBox
    Friend WithEvents txtITRUSal As System.Windows.Forms.TextBox
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents Label225 As System.Windows.Forms.Label
    Friend WithEvents Label226 As System.Windows.Forms.Label
    Friend WithEvents Label227 As System.Windows.Forms.Label
    Friend WithEvents Label228 As System.Windows.Forms.Label
    Friend WithEvents Label229 As System.Windows.Forms.Label
    Friend WithEvents txtITRU140B2 As System.Windows.Forms.TextBox
    Friend WithEvents Label230 As System.Windows.Forms.Label
    ''' <summary>
    ''' Two tax payment grids are declared for this group, each with its own SheetView. Rows in one
    ''' do not appear in the other.
    ''' </summary>
    Friend WithEvents sprITRUTxPayment2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITRUTxPayment2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtITRURelifamt As System.Windows.Forms.TextBox
    Friend WithEvents Label231 As System.Windows.Forms.Label
    Friend WithEvents Label232 As System.Windows.Forms.Label
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents sprITRUTxPayment As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITRUTxPayment_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label234 As System.Windows.Forms.Label
    Friend WithEvents txtITRU140B As System.Windows.Forms.TextBox
    Friend WithEvents cboITRU12 As System.Windows.Forms.ComboBox
    Friend WithEvents Label517 As System.Windows.Forms.Label
    ''' <summary>
    ''' This date field is masked but the number beside it is a plain TextBox. Only the date gets
    ''' position checking from the control.
    ''' </summary>
    Friend WithEvents mskDate148 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDINNo As System.Windows.Forms.TextBox
    Friend WithEvents Label518 As System.Windows.Forms.Label
    Friend WithEvents Label519 As System.Windows.Forms.Label

    ''' <summary>
    ''' The Boolean flags start False when the form is constructed. Any code that relies on one
    ''' being True must run only after something has set it.
    ''' </summary>
    Private blnSave As Boolean
    Private blnLoadFormITR As Boolean
    Private blnSaveReturn As Boolean
    Private blnNonAck As Boolean
    Private blnNewTaxRegime As Boolean
    ''' <summary>
    ''' Public fields, unlike properties, let any code holding the form overwrite them at any time
    ''' with no notification. The form sees only the last value written, and each starts as Nothing
    ''' until assigned.
    ''' </summary>
    Public filePath As String
    Public strAssessmentYear As String
    ''' <summary>
    ''' The four return-file path strings are independent public fields. Setting one leaves the
    ''' others unchanged.
    ''' </summary>
    Public streReturnFile As String
    Public streReturnFileRevised As String
    Public streReturnFileIntimation As String
    Public streReturnFileDefective As String

    ''' <summary>
    ''' VB string functions such as Len and Trim treat a Nothing string as empty. Instance calls
    ''' such as .Length or .Trim() on these unassigned fields throw NullReferenceException instead.
    ''' </summary>
    Private strAckNo As String
    Private strAckDate As String
    Private strefilingPwd As String
    Private strForm10IEDate As String
    Private str10IEAck As String
    ''' <summary>
    ''' BusinessID starts at 0, which is also what it reads before any assignment. Code cannot tell
    ''' a stored 0 from an unset value without another signal.
    ''' </summary>
    Private BusinessID As Integer
    ''' <summary>
    ''' Each DataTable field stays Nothing until assigned, so reading Rows or Columns before then
    ''' throws. After assignment Rows.Count can still be 0, and indexing Rows(0) then throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private dtAssesseeInfo As DataTable
    Private dtTaxDetails As DataTable
    ''' <summary>
    ''' Short holds -32768 to 32767. With VB's default integer overflow checking, an assignment or
    ''' arithmetic result outside that range raises OverflowException instead of wrapping.
    ''' </summary>
    Private intM As Short
    ''' <summary>
    ''' Like the other DataTable fields, this one is Nothing until assigned, and an assigned table
    ''' can still have zero rows.
    ''' </summary>
    Private dtBusCode As DataTable

End Class
