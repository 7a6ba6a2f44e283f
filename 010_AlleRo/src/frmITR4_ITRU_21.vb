' Declares the fields of a Windows Forms form: the controls it shows and a small set of private
' state. The controls are panels, a tab control with tab pages, text boxes, masked text boxes,
' combo boxes, a check box, a link label, picture boxes, a context menu, a tooltip and FarPoint
' Spread grids. Every control field is Friend WithEvents, so any method whose Handles clause names
' the field is wired to that control's events for as long as the field points at it. The remaining
' fields are flags, strings, data tables, a Word interop document and two integer constants.
' Fields start at their type defaults (False, Nothing, 0) until assigned.
Imports ElvaTec
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports OpenQA.Selenium.PhantomJS
Imports System.Security.Policy
Imports System.Security.Permissions
Imports OpenQA.Selenium.DevTools.V86.Page
Imports OpenQA.Selenium.Interactions
Imports Microsoft.Office.Interop.Word
Imports BriteRex.API21
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmITR4_ITRU_21
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Panel carries its children with it: setting Visible or Enabled to False on the panel also
    ''' hides or disables every control placed inside it.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Setting SelectedIndex or SelectedTab from code raises SelectedIndexChanged just as a user
    ''' click does, so a handler for that event runs for both kinds of tab change.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Tab page fields exist for TabPage1 through TabPage13 but are declared out of numeric order;
    ''' declaration order has no effect on tab order, which follows the order of the TabControl's
    ''' TabPages collection.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Control types are fully qualified throughout, so a same-named type in one of the imported
    ''' namespaces can never change which type a field gets.
    ''' </summary>
    Friend WithEvents txtAY As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Button's PerformClick raises the same Click event as a mouse click, so code can reuse a
    ''' click handler without calling it directly.
    ''' </summary>
    Friend WithEvents btnNext As System.Windows.Forms.Button
    ''' <summary>
    ''' WithEvents applies to this button as to every control here; assigning a new Button to the
    ''' field moves Handles-clause handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Label fields keep designer numbering, from Label1 up to Label315 with gaps; the number says
    ''' nothing about where a label sits or what text it shows.
    ''' </summary>
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' While no item is selected a ComboBox reports SelectedIndex -1 and SelectedItem Nothing, so
    ''' reads of a selection have to allow for that state.
    ''' </summary>
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtMobileNo2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' For a ComboBox with DropDownStyle DropDown, Text can hold typed text that matches no item,
    ''' while SelectedIndex stays -1.
    ''' </summary>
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
    ''' MaskedTextBox.Text follows TextMaskFormat, which defaults to IncludeLiterals: with a mask
    ''' 000-00 and the digits 12345 typed, Text is "123-45", and with ExcludePromptAndLiterals it is
    ''' "12345". MaskCompleted tells whether every required position is filled.
    ''' </summary>
    Friend WithEvents mskDOB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtIntermediaryCity As System.Windows.Forms.TextBox
    Friend WithEvents txtIntemediaryName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' CheckedChanged fires whenever Checked changes, including when code sets it, so a handler
    ''' also runs while values are loaded into the form.
    ''' </summary>
    Friend WithEvents chkERI As System.Windows.Forms.CheckBox
    Friend WithEvents cboReturnCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cboReturnType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Despite the txt prefix this field is a MaskedTextBox, so the Mask, MaskCompleted and
    ''' TextMaskFormat members apply to it and its Text follows the mask.
    ''' </summary>
    Friend WithEvents txtRetDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtAcknowNo As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text box values are strings, and the conversion chosen changes the result: Val("1,200")
    ''' stops at the comma and returns 1, CDbl("1,200") returns 1200 where the comma is the group
    ''' separator, and CDbl("") throws InvalidCastException while Val("") returns 0.
    ''' </summary>
    Friend WithEvents txtGrossTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncom As System.Windows.Forms.TextBox
    Friend WithEvents txtHouseIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtTotalIncome As System.Windows.Forms.TextBox
    ''' <summary>
    ''' An FpSpread grid; its companion SheetView field refers to one sheet of the grid, through
    ''' which rows and cells are read and written via RowCount and Cells(row, column).
    ''' </summary>
    Friend WithEvents sprDeduction As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Keeping the sheet in its own field lets code address the sheet directly instead of going
    ''' through the grid's Sheets collection each time.
    ''' </summary>
    Friend WithEvents sprDeduction_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalDeduction As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtBusinessIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' These interest boxes are separate TextBox objects; nothing in the declarations links one
    ''' value to another, so any total shown next to them has to be set by code.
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
    ''' Every other FpSpread field in this class has a matching _Sheet1 SheetView field, but this
    ''' grid does not, so its sheets are reached only through the grid's Sheets collection or
    ''' ActiveSheet.
    ''' </summary>
    Friend WithEvents spr44ADBuss As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Each grid event, such as cell change or click, reaches handlers through the WithEvents field
    ''' of the FpSpread, not through its SheetView field.
    ''' </summary>
    Friend WithEvents sprNatureOfBusiness As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNatureOfBusiness_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents txtPIncFrmHVehicles As System.Windows.Forms.TextBox
    Friend WithEvents txtGTOother As System.Windows.Forms.TextBox
    Friend WithEvents txtGTOaccount As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This grid and its sheet field are declared as a pair, like most of the grids on the form;
    ''' code holding the sheet field works on the same sheet object the grid shows.
    ''' </summary>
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
    ''' The donation inputs form four parallel sets lettered A to D: each letter has a grid (spr80GA
    ''' to spr80GD) plus amount, eligible amount, cash and other text boxes, and each of those four
    ''' columns has a total box.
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
    ''' One of the four lettered donation grids; its sheet field sits on the next line, in the same
    ''' pairing as every other grid on the form except spr44ADBuss.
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
    ''' A ToolTip component holds one text per control, assigned with SetToolTip and read with
    ''' GetToolTip; a single instance serves every control on the form.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cboHPType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Another MaskedTextBox; its Text depends on the mask and on TextMaskFormat in the same way as
    ''' the other masked fields.
    ''' </summary>
    Friend WithEvents mskNoticeDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtTaxPayableAfterRebate As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents txtTCSPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the txt prefix this field is a MaskedTextBox, so its Text follows the mask and
    ''' TextMaskFormat rather than being raw typed characters.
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
    ''' The PictureBox fields are WithEvents, so their Click events can be handled the same way as
    ''' button clicks; a PictureBox does not take focus, so it raises no click from the keyboard.
    ''' </summary>
    Friend WithEvents PicPrint As System.Windows.Forms.PictureBox
    Friend WithEvents PicFillFrmComputation As System.Windows.Forms.PictureBox
    Friend WithEvents PicValidateData As System.Windows.Forms.PictureBox
    Friend WithEvents PicUploadReturn As System.Windows.Forms.PictureBox
    Friend WithEvents PicImportJson As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Like the other picture boxes, this one can be given a Handles-clause handler through its
    ''' WithEvents field.
    ''' </summary>
    Friend WithEvents PicGenerateJson As System.Windows.Forms.PictureBox
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    Friend WithEvents PicSave As System.Windows.Forms.PictureBox
    Friend WithEvents picValidateJson As System.Windows.Forms.PictureBox
    Friend WithEvents PicNonEReturnAckno As System.Windows.Forms.PictureBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtAadharNo As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents txtNoticeNo As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents sprSchBA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchBA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' A grid with its own sheet field; like the others, its row and cell contents are reached
    ''' through that SheetView.
    ''' </summary>
    Friend WithEvents sprValidation As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprValidation_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' A ContextMenuStrip exposes SourceControl, which names the control that opened it, so one
    ''' menu attached to several grids can tell which grid the user right-clicked; its Opening event
    ''' can cancel the menu before it shows.
    ''' </summary>
    Friend WithEvents mnuOption As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Each ToolStripMenuItem raises Click through its WithEvents field; PerformClick raises the
    ''' same event from code.
    ''' </summary>
    Friend WithEvents mnuInsertRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These two items are declared in the same menu field group as the row items; their placement
    ''' inside a menu is set where the items are added to a strip's Items collection.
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
    ''' <summary>
    ''' A tax payment grid; rows added to its sheet increase RowCount, and cells past RowCount or
    ''' ColumnCount cannot be addressed.
    ''' </summary>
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
    ''' A Label still raises Click and other mouse events through its WithEvents field even though
    ''' it cannot take focus.
    ''' </summary>
    Friend WithEvents lblDITLogin As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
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
    ''' A grid with a paired sheet field; the text box declared just before it is a separate control
    ''' whose value is not tied to the grid by these declarations.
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
    ''' <summary>
    ''' A Button whose Click event reaches handlers through its WithEvents field, like btnNext and
    ''' btnPrev.
    ''' </summary>
    Friend WithEvents btnSaveToComputation As System.Windows.Forms.Button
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
    ''' <summary>
    ''' Visual Basic identifiers are case-insensitive, so code that writes txtCashDonationD refers
    ''' to this same field.
    ''' </summary>
    Friend WithEvents txtCashDonationd As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite the msk prefix this field is a plain TextBox, so it has no Mask or MaskCompleted and
    ''' any format checking of its text has to be done in code.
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
    ''' A LinkLabel raises LinkClicked when its link area is clicked; clicking by itself opens
    ''' nothing, and any action happens in a handler.
    ''' </summary>
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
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
    ''' The medical inputs split into a self-and-family group and a parents group, each with a
    ''' senior citizen flag combo and separate text boxes for premium, preventive check-up and
    ''' medical expense amounts.
    ''' </summary>
    Friend WithEvents txtParentsSeniorCitizen As System.Windows.Forms.TextBox
    Friend WithEvents txtParents As System.Windows.Forms.TextBox
    Friend WithEvents txtSelfAndFamilySeniorCitizen As System.Windows.Forms.TextBox
    Friend WithEvents txtSelfAndFamily As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This flag combo, like its self-and-family counterpart, reports SelectedIndex -1 until an
    ''' item is chosen.
    ''' </summary>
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
    ''' <summary>
    ''' This combo box and the blnNewTaxRegime field are separate storage; changing the selection
    ''' does not update the Boolean unless code copies it.
    ''' </summary>
    Friend WithEvents cboNewTaxRegime As System.Windows.Forms.ComboBox
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents txtEmailAddressSec As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The masked date box and the strForm10IEDate string are separate values; typing into the box
    ''' leaves the string unchanged until code assigns it, and the same holds for txtForm10IEAckNo
    ''' and str10IEAck.
    ''' </summary>
    Friend WithEvents mskForm10IEDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtForm10IEAckNo As System.Windows.Forms.TextBox
    Friend WithEvents Label315 As System.Windows.Forms.Label
    Friend WithEvents sprOSAccruDtls As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOSAccruDtls_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Another MaskedTextBox, so the same TextMaskFormat and MaskCompleted behaviour applies as for
    ''' txtPAN.
    ''' </summary>
    Friend WithEvents mskITRUpan As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents cboITRUITRType As System.Windows.Forms.ComboBox
    Friend WithEvents cboITRUTaxReturn As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A grid with its paired sheet field on the next line.
    ''' </summary>
    Friend WithEvents sprITRUReasons As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITRUReasons_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents cboITRUTaxcredit As System.Windows.Forms.ComboBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents cboITRUAssyr As System.Windows.Forms.ComboBox
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents cboITRUField139 As System.Windows.Forms.ComboBox
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents txtITRUAssesseeName As System.Windows.Forms.TextBox
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents cboITRUpdatingInc As System.Windows.Forms.ComboBox
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents cboITRUfill139 As System.Windows.Forms.ComboBox
    Friend WithEvents Label189 As System.Windows.Forms.Label
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents txtITRUAdhaarId As System.Windows.Forms.TextBox
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents txtITRUAdhaarNo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A MaskedTextBox; an unfinished entry leaves MaskCompleted False while Text still returns the
    ''' partly filled content.
    ''' </summary>
    Friend WithEvents mskITRUDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtITRUAck As System.Windows.Forms.TextBox
    Friend WithEvents Label193 As System.Windows.Forms.Label
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents Label195 As System.Windows.Forms.Label
    ''' <summary>
    ''' A block of separate TextBox fields; none of their values depend on one another through these
    ''' declarations, so derived figures shown among them are set by code.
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
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents Label197 As System.Windows.Forms.Label
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents txtITRUtotInconLastValidRet As System.Windows.Forms.TextBox
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents txtITRUTotHead As System.Windows.Forms.TextBox
    Friend WithEvents Label203 As System.Windows.Forms.Label
    Friend WithEvents Label204 As System.Windows.Forms.Label
    Friend WithEvents txtITRUCG As System.Windows.Forms.TextBox
    Friend WithEvents Label205 As System.Windows.Forms.Label
    Friend WithEvents txtITRUHP As System.Windows.Forms.TextBox
    Friend WithEvents Label206 As System.Windows.Forms.Label
    Friend WithEvents txtITRUOS As System.Windows.Forms.TextBox
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents Label209 As System.Windows.Forms.Label
    Friend WithEvents txtITRUTotIncPartBTI As System.Windows.Forms.TextBox
    Friend WithEvents txtITRUBP As System.Windows.Forms.TextBox
    Friend WithEvents Label210 As System.Windows.Forms.Label
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Friend WithEvents txtITRUAmtRefundable As System.Windows.Forms.TextBox
    Friend WithEvents txtITRUSal As System.Windows.Forms.TextBox
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' There are two payment grids on this part of the form, sprITRUTxPayment2 and
    ''' sprITRUTxPayment, each with its own sheet field; code must name the right pair, since edits
    ''' to one grid's sheet do not touch the other.
    ''' </summary>
    Friend WithEvents sprITRUTxPayment2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITRUTxPayment2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtITRU140B2 As System.Windows.Forms.TextBox
    Friend WithEvents txtITRURelifamt As System.Windows.Forms.TextBox
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents Label223 As System.Windows.Forms.Label
    ''' <summary>
    ''' Second of the two payment grids; its sheet field follows on the next line.
    ''' </summary>
    Friend WithEvents sprITRUTxPayment As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITRUTxPayment_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtITRU140B As System.Windows.Forms.TextBox
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents Label225 As System.Windows.Forms.Label
    ''' <summary>
    ''' A grid with its paired sheet field, declared last among the controls.
    ''' </summary>
    Friend WithEvents sprITRUReturn As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITRUReturn_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Boolean fields start as False, so every flag in this group reads False until code sets it.
    ''' </summary>
    Private blnSave As Boolean
    Private blnLoadFormITR As Boolean
    Private blnSaveReturn As Boolean
    Private blnNonAck As Boolean
    Private blnNewTaxRegime As Boolean
    ''' <summary>
    ''' Public, so code outside this class can read or set it; a String field is Nothing until
    ''' assigned, which String.IsNullOrEmpty treats the same as an empty string.
    ''' </summary>
    Public filePath As String
    ''' <summary>
    ''' Public like filePath, so a caller can assign it on the form instance before or after the
    ''' form is shown.
    ''' </summary>
    Public strAssessmentYear As String
    ''' <summary>
    ''' The four Public return-file strings are independent fields; setting one leaves the others
    ''' unchanged and each stays Nothing until assigned.
    ''' </summary>
    Public streReturnFile As String
    Public streReturnFileRevised As String
    Public streReturnFileIntimation As String
    Public streReturnFileDefective As String
    ''' <summary>
    ''' Private, so only code in this class can read or change it.
    ''' </summary>
    Private strefilingPwd As String
    ''' <summary>
    ''' A String copy kept apart from the mskForm10IEDate control; it does not track edits made in
    ''' that box.
    ''' </summary>
    Private strForm10IEDate As String
    Private str10IEAck As String
    ''' <summary>
    ''' An Integer field that holds 0 until code assigns it.
    ''' </summary>
    Private BusinessID As Integer

    ''' <summary>
    ''' DataTable fields are Nothing until a table is assigned, so reading Rows or Columns before
    ''' that throws NullReferenceException.
    ''' </summary>
    Private dtAssesseeInfo As DataTable
    Private dtTaxDetails As DataTable
    Private dt1 As DataTable
    ''' <summary>
    ''' A Short holds -32768 to 32767; with Visual Basic's default overflow checks, assigning 32767
    ''' + 1 throws OverflowException instead of wrapping.
    ''' </summary>
    Private intM As Short
    ''' <summary>
    ''' A Word interop Document is a COM object: it is Nothing until assigned, and a document opened
    ''' through Word stays open in the Word process until Close is called on it.
    ''' </summary>
    Private ITRDoc As Microsoft.Office.Interop.Word.Document

    ''' <summary>
    ''' Compile-time constants: the values 1 and 2 are substituted wherever the names are used, and
    ''' the two values differ, so code can tell them apart in comparisons.
    ''' </summary>
    Private Const ROMAN_CAPITAL As Integer = 1
    Private Const ROMAN_SMALL As Integer = 2
    ''' <summary>
    ''' Another DataTable field that stays Nothing until a table is assigned.
    ''' </summary>
    Private dtBusCode As DataTable

End Class
