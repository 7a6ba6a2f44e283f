/*
 * Holds the state of one Windows Forms window: well over a thousand private instance fields,
 * nearly all of them controls. The controls include panels, a tab control with its tab pages,
 * labels, text, masked-text and combo boxes, check boxes, buttons, picture boxes, a context menu
 * and FarPoint spread grids, most grids paired with a SheetView field for a sheet. A short run of
 * plain fields at the end holds flags, paths and text, an index pair, DataTables, a
 * BackgroundWorker, a Word document reference and double amounts that every method of the class
 * shares, one copy per open window. Each field starts at its type's default (null for controls,
 * strings, arrays and tables, false for bools, 0 for numbers) and keeps it until code assigns it,
 * so controls must be created and stored before any handler reads them. Controls may only be
 * touched on the UI thread, which matters once the BackgroundWorker runs.
 */
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6U_25 : Form
	{
		/// <summary>
		/// Disposing a System.ComponentModel.Container disposes each component that was added to
		/// it, such as a ToolTip or a ContextMenuStrip created with it; the field is null until
		/// assigned, so disposal code has to test it for null first.
		/// </summary>
		private IContainer components;

		/// <summary>
		/// A Panel passes its Visible and Enabled state down to its children: hiding or disabling
		/// it hides or disables every control placed on it, whatever each child's own setting says,
		/// while the children keep their values.
		/// </summary>
		private Panel _Panel1;

		private Panel _Panel2;

		/// <summary>
		/// The order of tabs on screen is the order of this control's TabPages collection; the
		/// numbers in the _TabPage field names say nothing about position. Setting SelectedIndex or
		/// SelectedTab from code raises SelectedIndexChanged just as a click does.
		/// </summary>
		private TabControl _TabControl1;

		/// <summary>
		/// TabPage.Visible does not hide a tab header, so a page is hidden by removing it from
		/// TabPages. The TabPage object and every control on it stay alive in this field, and the
		/// page can be inserted again with its entered values intact.
		/// </summary>
		private TabPage _TabPage1;

		private Label _Label204;

		/// <summary>
		/// SelectedIndex is -1 while nothing is chosen. With the default DropDown style the Text
		/// can hold typed text that matches no item, so reading SelectedItem and reading Text can
		/// give different answers.
		/// </summary>
		private ComboBox _cboCountry;

		private TextBox _txtEmail2;

		private Label _Label192;

		/// <summary>
		/// Despite the msk prefix this is a plain TextBox, not a MaskedTextBox. No mask restricts
		/// what is typed and only MaxLength, if set, limits the length, so any format rule for its
		/// value has to be checked by the code that reads Text.
		/// </summary>
		private TextBox _mskReprPAN;

		private TextBox _txtReprAddress;

		private Label _Label191;

		private TextBox _txtReprName;

		private Label _Label32;

		private Label _Label190;

		private Label _Label31;

		/// <summary>
		/// When a saved value is loaded back, FindStringExact returns -1 if no item's text matches
		/// exactly. That is the result to test before assigning SelectedIndex, because assigning an
		/// index outside -1 to Items.Count - 1 throws ArgumentOutOfRangeException.
		/// </summary>
		private ComboBox _cboReturnCode;

		private Label _Label30;

		private Label _Label166;

		private Label _Label28;

		private Label _Label1;

		private TextBox _txtAssesseeName;

		private Label _Label4;

		private TextBox _txtMobileNo2;

		private Label _Label5;

		/// <summary>
		/// A MaskedTextBox returns Text with the mask's literal characters included by default
		/// (TextMaskFormat.IncludeLiterals). MaskCompleted stays false while any required position
		/// is empty, so a half-typed value can still be read as text and has to be checked before
		/// it is parsed.
		/// </summary>
		private MaskedTextBox _mskDOB;

		private Label _Label7;

		private ComboBox _cboStatus;

		private ComboBox _cboResStatus;

		private Label _Label8;

		private Label _Label27;

		/// <summary>
		/// A TextBox keeps the case the user typed unless CharacterCasing is set, so comparisons of
		/// its Text with stored values need an explicit case rule; "abc" and "ABC" differ under
		/// ordinal comparison.
		/// </summary>
		private TextBox _txtPAN;

		/// <summary>
		/// A digit mask only limits which characters go in each position; it does not reject
		/// impossible calendar values such as a thirty-first day in a thirty-day month. A completed
		/// mask therefore does not mean a valid date, and parsing can still fail.
		/// </summary>
		private MaskedTextBox _mskRetDate;

		private Label _Label9;

		private Label _Label26;

		private TextBox _txtAddress1;

		private TextBox _txtReceiptNo;

		private Label _Label10;

		private Label _Label25;

		private TextBox _txtAddress2;

		private ComboBox _cboReturnType;

		private Label _Label11;

		private Label _Label24;

		private TextBox _txtAddress3;

		private TextBox _txtAddress4;

		private Label _Label12;

		private Label _Label22;

		private Label _Label13;

		private ComboBox _cboState;

		private TextBox _txtCity;

		private Label _Label14;

		private Label _Label15;

		private TextBox _txtPIN;

		private Label _Label17;

		private Label _Label18;

		private TextBox _txtEmail1;

		private Label _Label20;

		private TextBox _txtSTDCode;

		private TextBox _txtMobileNo1;

		private TextBox _txtPhoneNo;

		private Label _Label19;

		/// <summary>
		/// An FpSpread keeps its data in SheetView objects held in its Sheets collection. Cells are
		/// addressed by zero-based row and column, so Cells[0, 0] is the top-left cell. An empty
		/// cell's Value is null, so numeric reads must handle null before converting.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprBusinessActivity;

		/// <summary>
		/// This is a second reference to a sheet object. If code clears or replaces the spread's
		/// Sheets collection, the field keeps pointing at the old sheet, and values written through
		/// it no longer appear in the grid.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprBusinessActivity_Sheet1;

		private ComboBox _cboAccountant;

		private Label _Label223;

		private Label _Label205;

		private Label _Label206;

		/// <summary>
		/// Setting a sheet's RowCount higher appends empty rows. Setting it lower drops the
		/// trailing rows together with their data, so shrinking and then growing a sheet does not
		/// bring the old values back.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprAuditSec;

		private FarPoint.Win.Spread.SheetView _sprAuditSec_Sheet1;

		private Label _Label208;

		private ComboBox _cbo92E;

		private Label _Label216;

		private ComboBox _cboSec44AAYesNo;

		private Label _Label215;

		private TextBox _txtAuditorMembershipNo;

		private Label _Label207;

		private Label _Label214;

		private TextBox _txtAuditorNameProprietorshipFirm;

		private ComboBox _cboSec44ABabYesNo;

		private Label _Label213;

		private TextBox _mskAuditorPAN;

		private Label _Label210;

		private Label _Label212;

		private MaskedTextBox _mskDateofAuditReport1;

		private MaskedTextBox _mskFurnishingDate;

		private Label _Label211;

		private TabPage _TabPage24;

		private Label _Label224;

		/// <summary>
		/// A cell's Text is the formatted display string for its cell type, while Value is the
		/// stored object; for a numeric cell that shows "1,000.00", Value is the number 1000.
		/// Totals should be built from Value, not from parsed Text.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprBalanceSheet;

		private FarPoint.Win.Spread.SheetView _sprBalanceSheet_Sheet1;

		private TabPage _TabPage25;

		private FarPoint.Win.Spread.FpSpread _sprPLAccount;

		private FarPoint.Win.Spread.SheetView _sprPLAccount_Sheet1;

		private Label _Label229;

		private TabPage _TabPage26;

		private FarPoint.Win.Spread.FpSpread _sprOI;

		private FarPoint.Win.Spread.SheetView _sprOI_Sheet1;

		private Label _Label237;

		private TabPage _TabPage27;

		private Label _Label244;

		private FarPoint.Win.Spread.FpSpread _sprFinishedProduct;

		private FarPoint.Win.Spread.SheetView _sprFinishedProduct_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprRawmaterial;

		private FarPoint.Win.Spread.SheetView _sprRawmaterial_Sheet1;

		private Label _Label243;

		private Label _Label242;

		private Label _Label241;

		private FarPoint.Win.Spread.FpSpread _sprGoodsTraded;

		private FarPoint.Win.Spread.SheetView _sprGoodsTraded_Sheet1;

		private Label _Label239;

		private TabPage _TabPage2;

		private TextBox _txtBusinessIncome;

		private Label _Label178;

		private TextBox _txtPFFromSpecifiedBusiness;

		private TextBox _txtPFFromSpeculativeBusiness;

		private TextBox _txtPGFromBusiness;

		private TextBox _txtDeduction10A;

		private TextBox _txtDeductionChapVIA;

		private TextBox _txtDeductVIAII;

		private TextBox _txtDeductVIAI;

		private Label _Label251;

		private Label _Label250;

		private Label _Label249;

		private Label _Label248;

		private Label _Label247;

		private Label _Label246;

		private Label _Label245;

		private Label _Label142;

		/// <summary>
		/// Assigning Text from code raises TextChanged just as typing does. If TextChanged handlers
		/// on one total box write into another, setting a single value can run a chain of handlers,
		/// and during bulk loading every assignment fires its handler.
		/// </summary>
		private TextBox _txtTotal;

		private TextBox _txtDeemedncome115JB;

		private TextBox _txtLossesOfCrYear;

		private Label _Label61;

		private Label _Label59;

		private Label _Label34;

		private TextBox _txtSTGCAppRate;

		private Label _Label222;

		private Label _Label36;

		private Label _Label44;

		private Label _Label45;

		private Label _Label46;

		private Label _Label47;

		private Label _Label48;

		private Label _Label49;

		private TextBox _txtAgriIncome;

		private Label _Label50;

		private TextBox _txtSchSITotalIncome;

		private TextBox _txtHPIncome;

		private TextBox _txtBalanceTotalIncome;

		private TextBox _txtSTCG15Per;

		private TextBox _txtSTCG30Per;

		private TextBox _txtSplIncome;

		private TextBox _txtTotalSTCG;

		private TextBox _txtGrossTotalIncome;

		private TextBox _txtLTCG15Per;

		private TextBox _txtBfLossesSetOff;

		private TextBox _txtLTCG20Per;

		private TextBox _txtBalanceAftSetOff;

		private TextBox _txtLTCG;

		private TextBox _txtLossesOfCurrentYear;

		private TextBox _txtTotalOtherSourceIncome;

		private TextBox _txtRaceHorseIncome;

		private TextBox _txtCGIncome;

		private TextBox _txtIncSplRate;

		private Label _Label37;

		private TextBox _txtOtherIncome;

		private Label _Label38;

		private Label _Label39;

		private Label _Label40;

		private Label _Label60;

		private Label _Label41;

		private Label _Label42;

		private Label _Label58;

		private Label _Label43;

		private Label _Label57;

		private Label _Label51;

		private Label _Label56;

		private Label _Label52;

		private Label _Label55;

		private Label _Label53;

		private Label _Label54;

		private TabPage _TabPage3;

		private TextBox _txtTaxPayable115JD;

		private Label _Label80;

		private TextBox _txtTaxPaid115JD;

		private Label _Label81;

		private TextBox _txtGrossTaxPayable;

		private Label _Label82;

		private TextBox _txtdeemedTax;

		private TextBox _txTownedPropertyValue;

		private Label _Label65;

		/// <summary>
		/// PerformClick raises Click only when the button can be selected, that is, when it and its
		/// parents are visible and enabled. Calling it on a button that is hidden or disabled does
		/// nothing.
		/// </summary>
		private Button _cmdDetailsOfCoOwner;

		private Label _Label137;

		private Label _Label138;

		private Label _Label140;

		private TextBox _txtRentEarlierYear;

		private TextBox _txtHousePropIncome;

		private TextBox _txtTotalInterestPayable;

		private TextBox _txtTotalAnnualLetableValue;

		private TextBox _txtTotal30Perct;

		private TextBox _txtRentUnrealised;

		private TextBox _txtTotalBalance;

		private TextBox _txtTaxesPaidToLA;

		private TextBox _txtTotalHousePropIncome;

		private TextBox _txtTotalBPlusC;

		private TextBox _txtTotalHPIncome;

		private TabPage _TabPage8;

		private TextBox _txtNetTotalFromBP;

		private Label _Label270;

		private FarPoint.Win.Spread.FpSpread _sprBPSetOff;

		private FarPoint.Win.Spread.SheetView _sprBPSetOff_Sheet1;

		private Label _Label179;

		private FarPoint.Win.Spread.FpSpread _sprSchBP;

		private FarPoint.Win.Spread.SheetView _sprSchBP_Sheet1;

		private TabPage _TabPage20;

		private Label _Label168;

		private Label _Label167;

		private TabPage _TabPage17;

		private FarPoint.Win.Spread.FpSpread _sprDeduction35;

		private FarPoint.Win.Spread.SheetView _sprDeduction35_Sheet1;

		private Label _Label271;

		private Label _Label170;

		private Label _Label169;

		private TabPage _TabPage6;

		private TextBox _txtTotalCGSTCG;

		private Label _Label127;

		private FarPoint.Win.Spread.FpSpread _sprSTCG;

		private FarPoint.Win.Spread.SheetView _sprSTCG_Sheet1;

		private Label _Label66;

		private TabPage _TabPage15;

		private TextBox _txtTotalLTCG;

		private Label _Label126;

		private Label _Label77;

		private TabPage _TabPage16;

		private FarPoint.Win.Spread.FpSpread _sprSetOffCY;

		private FarPoint.Win.Spread.SheetView _sprSetOffCY_Sheet1;

		private Label _Label108;

		private TextBox _txtTotalCG;

		private Label _Label96;

		private Label _Label79;

		private TabPage _TabPage7;

		private TabPage _TabPage9;

		private Label _Label68;

		private TabPage _TabPage23;

		private TextBox _txtUD5;

		private TextBox _txtUD6;

		private TextBox _txtUD4;

		private TextBox _txtUD3;

		private TextBox _txtUD2;

		private TextBox _txtUD1;

		private TextBox _txtTotalSch10AA;

		private FarPoint.Win.Spread.FpSpread _sprSch10AA;

		private FarPoint.Win.Spread.SheetView _sprSch10AA_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprBfCfLosses;

		private FarPoint.Win.Spread.SheetView _sprBfCfLosses_Sheet1;

		private Label _Label267;

		private Label _Label173;

		private Label _Label265;

		private FarPoint.Win.Spread.FpSpread _sprSchUD;

		private FarPoint.Win.Spread.SheetView _sprSchUD_Sheet1;

		private TabPage _TabPage10;

		private Label _Label70;

		private FarPoint.Win.Spread.FpSpread _spr80GA;

		private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;

		private Label _Label181;

		private FarPoint.Win.Spread.FpSpread _spr80GD;

		private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;

		private FarPoint.Win.Spread.FpSpread _spr80GC;

		private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;

		private Label _Label185;

		private FarPoint.Win.Spread.FpSpread _spr80GB;

		private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;

		private Label _Label184;

		private Label _Label183;

		private Label _Label182;

		private TabPage _TabPage22;

		private Label _Label264;

		private FarPoint.Win.Spread.FpSpread _sprSch80IA;

		private FarPoint.Win.Spread.SheetView _sprSch80IA_Sheet1;

		private Label _Label263;

		private FarPoint.Win.Spread.FpSpread _sprSch80IB;

		private FarPoint.Win.Spread.SheetView _sprSch80IB_Sheet1;

		private FarPoint.Win.Spread.FpSpread _spr80ICIE;

		private FarPoint.Win.Spread.SheetView _spr80ICIE_Sheet1;

		private Label _Label202;

		private Label _Label176;

		private TabPage _TabPage21;

		private TabPage _TabPage11;

		private Label _Label73;

		private Label _Label72;

		private TabPage _TabPage12;

		private TextBox _txtSellerTDS;

		private Label _Label277;

		private FarPoint.Win.Spread.FpSpread _sprTCS;

		private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;

		/// <summary>
		/// A ReadOnly TextBox still raises TextChanged, and code can still write its Text; ReadOnly
		/// only blocks user edits. A box used to display a computed total can therefore trigger the
		/// same handlers as an editable one.
		/// </summary>
		private TextBox _txtTotalTCS;

		private Label _Label172;

		private Label _Label171;

		private TextBox _txtTotalAdvanceTax;

		private TextBox _txtTDS16A;

		private Label _Label196;

		private Label _Label76;

		private Label _Label74;

		private FarPoint.Win.Spread.FpSpread _sprAdvanceTax;

		private FarPoint.Win.Spread.SheetView _sprAdvanceTax_Sheet1;

		private Label _Label278;

		private TabPage _TabPage13;

		private ComboBox _cboTR;

		private Label _Label115;

		private Label _Label219;

		private TextBox _txtTotalTaxRefund;

		private Label _Label221;

		private Label _Label218;

		private TextBox _txtTxReliefUS90A;

		private TextBox _txtTotTaxOnFSI;

		private Label _Label114;

		private TextBox _txtTotIncDTANotAppl;

		private Label _Label3;

		private TextBox _txtTotIncDTAAppl;

		private FarPoint.Win.Spread.FpSpread _sprITR2SchdTR;

		private FarPoint.Win.Spread.SheetView _sprITR2SchdTR_Sheet1;

		private Label _Label200;

		private Label _Label198;

		private TabPage _TabPage18;

		private Label _Label113;

		private TabPage _TabPage14;

		private FarPoint.Win.Spread.FpSpread _sprValidation;

		private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;

		private Label _Label125;

		private Label _Label6;

		private TextBox _txtOldCompanyName;

		private Label _Label279;

		private ComboBox _cboCompanyType;

		private Label _Label29;

		/// <summary>
		/// One ToolTip instance serves any number of controls, each with its own text set through
		/// SetToolTip. A control's tip is removed by SetToolTip with null, or by disposing the
		/// ToolTip.
		/// </summary>
		private ToolTip _ToolTip1;

		private Label _Label33;

		private FarPoint.Win.Spread.FpSpread _sprHoldingStatus;

		private FarPoint.Win.Spread.SheetView _sprHoldingStatus_Sheet1;

		private ComboBox _cboHoldingStatus;

		private Label _Label209;

		private TabPage _TabPage29;

		private FarPoint.Win.Spread.FpSpread _sprBusiness;

		private FarPoint.Win.Spread.SheetView _sprBusiness_Sheet1;

		private Label _Label228;

		private FarPoint.Win.Spread.FpSpread _sprKeyPersons;

		private FarPoint.Win.Spread.SheetView _sprKeyPersons_Sheet1;

		private Label _Label230;

		private FarPoint.Win.Spread.FpSpread _sprShareHolder;

		private FarPoint.Win.Spread.SheetView _sprShareHolder_Sheet1;

		private Label _Label238;

		private FarPoint.Win.Spread.FpSpread _sprNatureOFCompany;

		private FarPoint.Win.Spread.SheetView _sprNatureOFCompany_Sheet1;

		private Label _Label240;

		private Panel _Panel97;

		private Button _Button92;

		/// <summary>
		/// Unlike most spreads here, _FpSpread92 has no SheetView field of its own, so code reaches
		/// its data through its Sheets collection, for example Sheets[0] for the first sheet; the
		/// same holds for _FpSpread98 to _FpSpread101.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _FpSpread92;

		private Button _Button97;

		private FarPoint.Win.Spread.FpSpread _FpSpread97;

		/// <summary>
		/// The field sits beside _FpSpread97, but the declaration does not tie it to any spread;
		/// only the assignment that stores the sheet decides which grid, if any, shows it.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _SheetView1;

		private Panel _Panel103;

		private Button _Button98;

		private FarPoint.Win.Spread.FpSpread _FpSpread98;

		private Panel _Panel104;

		private Button _Button99;

		private FarPoint.Win.Spread.FpSpread _FpSpread99;

		private Panel _Panel105;

		private Button _Button100;

		private FarPoint.Win.Spread.FpSpread _FpSpread100;

		private Panel _Panel106;

		private Button _Button101;

		private FarPoint.Win.Spread.FpSpread _FpSpread101;

		private Label _Label35;

		private TextBox _txtCIN;

		private Label _Label16;

		private FarPoint.Win.Spread.FpSpread _sprMAT15;

		/// <summary>
		/// Its name follows _sprMAT, yet it is declared next to _sprMAT15, and _sprMAT has no sheet
		/// field of its own. Trust the assignment, not the name, to learn which spread owns this
		/// sheet.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprMAT_Sheet1;

		private ComboBox _cboPLAcntPrepAsperAGM;

		private ComboBox _cboPLAcctFlg;

		private ComboBox _cboPLAcntPrepSchedVICompAct;

		private Label _Label64;

		private Label _Label71;

		private Label _Label133;

		private Label _Label199;

		private FarPoint.Win.Spread.FpSpread _sprMATC;

		private FarPoint.Win.Spread.SheetView _sprMATC_Sheet1;

		private TextBox _txtAmtOfTaxWithCred;

		private TextBox _txtTaxOthProvCurrAssYr;

		private TextBox _txtTaxUs115JBCurrAssYr;

		private Label _Label134;

		private Label _Label135;

		private Label _Label136;

		private Label _Label163;

		private Label _Label164;

		private TextBox _txtAmtMATLiabAllAssYrAvailSubseqYr;

		private TextBox _txtAmtTaxCredUs115JAA;

		private Label _Label165;

		private Label _Label197;

		private TabPage _TabPage4;

		private FarPoint.Win.Spread.FpSpread _sprBBS;

		private FarPoint.Win.Spread.SheetView _sprBBS_Sheet1;

		private Label _Label124;

		private Label _Label132;

		private TextBox _txtIncChargeableNormalRate;

		private Label _Label180;

		private FarPoint.Win.Spread.FpSpread _sprBBSDetail;

		private FarPoint.Win.Spread.SheetView _sprBBSDetail_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprSetoffBfLosses;

		private FarPoint.Win.Spread.SheetView _sprSetoffBfLosses_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprCurrYearSetoff;

		private FarPoint.Win.Spread.SheetView _sprCurrYearSetoff_Sheet1;

		private Label _Label69;

		/// <summary>
		/// Controls belong to the thread that created them. Setting this label's Text from a
		/// BackgroundWorker DoWork handler raises InvalidOperationException when cross-thread
		/// checks are on, as they are under the debugger, so updates from background work go
		/// through ReportProgress, RunWorkerCompleted or Invoke.
		/// </summary>
		private Label _lblFillFrom;

		/// <summary>
		/// A PictureBox raises Click like a button but cannot take focus and is skipped in tab
		/// order. Any action it starts can be reached only with the mouse unless the same action is
		/// offered some other way.
		/// </summary>
		private PictureBox _PicPrint;

		private PictureBox _PicFillFrmComputation;

		private PictureBox _PicValidateData;

		private PictureBox _PicUploadReturn;

		private PictureBox _PicImportJson;

		private PictureBox _PicPreview;

		private PictureBox _PicSave;

		private Button _btnNext;

		private Button _btnPrev;

		private TextBox _txtTotalDeduction;

		private FarPoint.Win.Spread.FpSpread _sprDeduction;

		private FarPoint.Win.Spread.SheetView _sprDeduction_Sheet1;

		private Label _Label217;

		private TextBox _txtSchdSITotal;

		private FarPoint.Win.Spread.FpSpread _sprIncChargebleIT3;

		private FarPoint.Win.Spread.SheetView _sprIncChargebleIT3_Sheet1;

		private TextBox _txtSITAXTotal;

		private Label _Label220;

		private Label _Label225;

		private Label _Label226;

		private Label _Label252;

		private FarPoint.Win.Spread.FpSpread _FpSpread1;

		private FarPoint.Win.Spread.SheetView _SheetView2;

		private Label _Label274;

		private TextBox _TextBox1;

		private Label _Label288;

		private TextBox _TextBox2;

		private TextBox _TextBox3;

		private TextBox _TextBox4;

		private TextBox _TextBox5;

		private TextBox _TextBox6;

		private TextBox _TextBox7;

		private Label _Label291;

		private Label _Label292;

		private Label _Label293;

		private Label _Label294;

		private Label _Label295;

		private Label _Label296;

		private Label _Label297;

		private Label _Label298;

		private TextBox _TextBox8;

		private FarPoint.Win.Spread.FpSpread _FpSpread2;

		private FarPoint.Win.Spread.SheetView _SheetView3;

		private TextBox _TextBox9;

		private Label _Label299;

		private Label _Label300;

		private Label _Label301;

		private Label _Label302;

		private FarPoint.Win.Spread.FpSpread _FpSpread3;

		private FarPoint.Win.Spread.SheetView _SheetView4;

		private Label _Label303;

		private TextBox _TextBox13;

		private Label _Label304;

		private TextBox _TextBox14;

		private TextBox _TextBox15;

		private TextBox _TextBox16;

		private TextBox _TextBox17;

		private TextBox _TextBox18;

		private TextBox _TextBox19;

		private Label _Label305;

		private Label _Label306;

		private Label _Label307;

		private Label _Label308;

		private Label _Label309;

		private Label _Label310;

		private Label _Label311;

		private Label _Label312;

		private TextBox _TextBox20;

		private TextBox _TextBox21;

		private FarPoint.Win.Spread.FpSpread _FpSpread4;

		private FarPoint.Win.Spread.SheetView _SheetView5;

		private PictureBox _PicNonEReturnAckno;

		private PictureBox _picValidateJson;

		private Label _Label290;

		private TextBox _txtSEBIRegNo;

		private Label _Label313;

		private ComboBox _cboFPI;

		private Label _Label314;

		private FarPoint.Win.Spread.FpSpread _sprSchBA;

		private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

		private Label _Label91;

		private Label _Label100;

		private Label _Label102;

		private Label _Label110;

		private Label _Label111;

		private Label _Label201;

		private Label _Label315;

		private Label _Label316;

		private TextBox _TextBox22;

		private Label _Label317;

		private TextBox _TextBox23;

		private Label _Label318;

		private Label _Label319;

		private Label _Label320;

		private TextBox _txtTaxPybleOnRebate;

		private Label _Label321;

		private TextBox _txtRebate87A;

		private Label _Label322;

		private TextBox _TextBox24;

		private Label _Label323;

		private TextBox _TextBox25;

		private Label _Label324;

		private TextBox _TextBox26;

		private Label _Label325;

		private TextBox _TextBox27;

		private Label _Label326;

		private TextBox _TextBox28;

		private Label _Label327;

		private TextBox _TextBox29;

		private Label _Label328;

		private TextBox _TextBox30;

		private TextBox _TextBox31;

		private Label _Label329;

		private Label _Label330;

		private Label _Label331;

		private TextBox _txtRelief89;

		private TextBox _TextBox32;

		private TextBox _TextBox33;

		private TextBox _TextBox34;

		private TextBox _TextBox35;

		private TextBox _TextBox36;

		private TextBox _TextBox37;

		private Label _Label332;

		private TextBox _txtRebate;

		private Label _Label333;

		private TextBox _TextBox38;

		private Label _Label334;

		private TextBox _TextBox39;

		private Label _Label335;

		private TextBox _TextBox40;

		private Label _Label336;

		private Label _Label337;

		private TextBox _TextBox41;

		private Label _Label338;

		private Label _Label339;

		private TextBox _TextBox42;

		private Label _Label340;

		private Label _Label341;

		private Label _Label342;

		private Label _Label343;

		private Label _Label344;

		private Label _Label345;

		private Label _Label346;

		private Label _Label347;

		/// <summary>
		/// Numbered names such as _ComboBox1, _TextBox1 to _TextBox54 or _Label1 up to _Label601
		/// carry no meaning. What each control shows is set by its properties, so find a control by
		/// the code that uses it, not by its number.
		/// </summary>
		private ComboBox _ComboBox1;

		private FarPoint.Win.Spread.FpSpread _FpSpread5;

		private FarPoint.Win.Spread.SheetView _SheetView6;

		private Label _Label348;

		private TextBox _TextBox43;

		private TextBox _TextBox44;

		private Label _Label351;

		private Label _Label352;

		private Label _Label353;

		private TextBox _TextBox45;

		private TextBox _TextBox46;

		private ComboBox _cboYNOutsideIndia;

		private ComboBox _ComboBox2;

		private Label _Label356;

		private FarPoint.Win.Spread.FpSpread _sprHouseProperty;

		private FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;

		/// <summary>
		/// Setting a GroupBox's Enabled to false disables all the controls inside it, and setting
		/// Visible to false hides them. Their values stay as they were and can still be read and
		/// written by code.
		/// </summary>
		private GroupBox _grbTenant;

		private FarPoint.Win.Spread.FpSpread _sprTenantDetails;

		private FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;

		private GroupBox _grpITR2CoOwnProperty;

		private FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;

		private FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;

		private Button _btnTenantDetails;

		private FarPoint.Win.Spread.FpSpread _sprCGSetOffLOsses;

		private FarPoint.Win.Spread.SheetView _sprCGSetOffLOsses_Sheet1;

		private TextBox _txtTotalDedcuctionAllowable;

		private Label _Label112;

		private FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;

		private FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAG;

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAG_Sheet1;

		private Label _Label116;

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;

		private FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;

		private Label _Label121;

		private Label _Label120;

		private Label _Label119;

		private Label _Label118;

		private Label _Label117;

		private Label _Label109;

		/// <summary>
		/// A ContextMenuStrip appears only when it is assigned to a control's ContextMenuStrip
		/// property or opened with Show. The ToolStripMenuItem fields after it act through their
		/// Click events once they are in its Items, and SourceControl tells which control opened
		/// the menu.
		/// </summary>
		private ContextMenuStrip _mnuOption;

		private ToolStripMenuItem _mnuInsertRow;

		private ToolStripMenuItem _mnuDeleteRow;

		private ToolStripMenuItem _mnuPreview;

		private ToolStripMenuItem _mnuPrint;

		/// <summary>
		/// Despite the txt prefix this is a ComboBox. Besides Text it has Items, SelectedIndex and
		/// SelectedItem, and a typed name that matches no item leaves SelectedIndex at -1.
		/// </summary>
		private ComboBox _txtAuditorName;

		/// <summary>
		/// CheckedChanged fires on any change of Checked, including one made by code. Setting the
		/// box while loading saved data therefore runs the same handler as a user's click.
		/// </summary>
		private CheckBox _chkAutoCalculatrDEM;

		private PictureBox _PicDSC;

		private Label _Label363;

		private FarPoint.Win.Spread.FpSpread _sprMAT;

		private Label _lblDITLogin;

		private Label _Label364;

		private FarPoint.Win.Spread.FpSpread _sprAuditReport;

		private FarPoint.Win.Spread.SheetView _sprAuditReport_Sheet1;

		private Label _Label177;

		private FarPoint.Win.Spread.FpSpread _sprSchICDS;

		private FarPoint.Win.Spread.SheetView _sprSchICDS_Sheet1;

		private Label _Label365;

		private TextBox _txtSchPTIIncome;

		private TextBox _txtSchPTITDS;

		private FarPoint.Win.Spread.FpSpread _sprPTI;

		private FarPoint.Win.Spread.SheetView _sprPTI_Sheet1;

		private Label _Label366;

		private Label _Label287;

		private Label _Label286;

		private Label _Label155;

		private Label _Label289;

		private Label _Label285;

		private Label _Label282;

		private Label _Label281;

		private Label _Label280;

		private Label _Label283;

		private Label _Label284;

		private Label _Label362;

		/// <summary>
		/// Despite the txt prefix this is a MaskedTextBox. What Text returns follows its
		/// TextMaskFormat rather than plain TextBox rules, and MaskCompleted reports whether every
		/// required position is filled.
		/// </summary>
		private MaskedTextBox _txtTaxReliefAY;

		private Label _Label369;

		private Label _Label368;

		private Label _Label367;

		private Label _Label370;

		private Label _Label371;

		private Label _Label372;

		private ComboBox _cboUnderLiquidation;

		private ComboBox _cboIsIfsc;

		private ComboBox _cboRegistratedLaw;

		private ComboBox _cbo90A1;

		private ComboBox _cboTurnOver;

		private ComboBox _cbo115BA;

		private Label _Label373;

		private TextBox _txtAuditFirmRegNo;

		private FarPoint.Win.Spread.FpSpread _sprOL;

		private FarPoint.Win.Spread.SheetView _sprOL_Sheet1;

		private Label _Label374;

		private TextBox _txtSur25;

		private Label _Label376;

		private TextBox _txtTotalSur;

		private MaskedTextBox _msk92E;

		private CheckBox _chk92E;

		private Label _Label381;

		private FarPoint.Win.Spread.FpSpread _sprBankForeign;

		private FarPoint.Win.Spread.SheetView _sprBankForeign_Sheet1;

		private TextBox _txtZipCode;

		private Label _Label382;

		private PictureBox _picFin;

		private Label _Label383;

		private ComboBox _cboIAS;

		private TextBox _txtCountryCodeMobileNo2;

		private TextBox _txtCountryCodeMobileNo1;

		private FarPoint.Win.Spread.FpSpread _sprOwnership;

		private FarPoint.Win.Spread.SheetView _sprOwnership_Sheet1;

		private Label _Label384;

		private Label _Label418;

		private TextBox _txtInt234F;

		private TextBox _txtInt234C;

		private TextBox _txtInt234B;

		private TextBox _txtInt234A;

		private Label _Label424;

		private Label _Label425;

		private Label _Label691;

		private FarPoint.Win.Spread.FpSpread _sprDPM;

		private FarPoint.Win.Spread.SheetView _sprDPM_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprDOA;

		private FarPoint.Win.Spread.SheetView _sprDOA_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprDCG;

		private FarPoint.Win.Spread.SheetView _sprDCG_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprDEP;

		private FarPoint.Win.Spread.SheetView _sprDEP_Sheet1;

		private TextBox _txtTotalSTCGDTAA;

		private Label _Label101;

		private TextBox _txtSTCGSpecialRateIndiaDTAA;

		private TextBox _txtSTCGNotChargeableToTaxDTAA;

		private Label _Label272;

		private Label _Label273;

		private Panel _Panel5;

		private Button _Button2;

		private FarPoint.Win.Spread.FpSpread _FpSpread6;

		private FarPoint.Win.Spread.SheetView _SheetView7;

		private Panel _Panel22;

		private Button _Button3;

		private FarPoint.Win.Spread.FpSpread _FpSpread7;

		private FarPoint.Win.Spread.SheetView _SheetView8;

		/// <summary>
		/// No spread named _sprSTCG3 is declared, so nothing in the name links this sheet to a
		/// grid; which FpSpread holds it is decided only where the field is assigned.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprSTCG3_Sheet1;

		private TextBox _TextBox48;

		private Label _Label354;

		private FarPoint.Win.Spread.FpSpread _FpSpread9;

		private FarPoint.Win.Spread.SheetView _SheetView9;

		private FarPoint.Win.Spread.FpSpread _sprSTCG4;

		private Panel _pnlstcg4;

		private TextBox _txtTotalDTA;

		private Label _Label379;

		private TextBox _txtTotalAmtTaxUsDTAAStcg;

		private TextBox _txtTotalAmtNotTaxUsDTAAStcg;

		private Label _Label385;

		private Label _Label386;

		private FarPoint.Win.Spread.SheetView _sprSTCG4_Sheet1;

		private Button _btnSTCG4;

		private Panel _pnlLTCG9;

		private FarPoint.Win.Spread.FpSpread _sprDeduct9;

		private FarPoint.Win.Spread.SheetView _sprDeduct9_Sheet1;

		private TextBox _txtTotalAmtTaxUsDTAALtcg;

		private Label _Label387;

		private TextBox _txtTotalAmtNotTaxUsDTAALtcg;

		private Label _Label388;

		private TextBox _TextBox54;

		private Button _btnLTCG9;

		private FarPoint.Win.Spread.FpSpread _sprLTCG;

		private FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;

		private Label _Label143;

		private TextBox _txtTotalDeduction54GA;

		private Label _Label78;

		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54GA;

		private FarPoint.Win.Spread.SheetView _sprCGDeduction54GA_Sheet1;

		private TextBox _txtTotalDeduction54G;

		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54G;

		private FarPoint.Win.Spread.SheetView _sprCGDeduction54G_Sheet1;

		private Label _Label390;

		private TextBox _txtTotalDeduction54EC;

		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;

		private FarPoint.Win.Spread.SheetView _sprCGDeduction54EC_Sheet1;

		private Label _Label396;

		private TextBox _txtTotalDeduction54D;

		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54D;

		private FarPoint.Win.Spread.SheetView _sprCGDeduction54D_Sheet1;

		private Label _Label398;

		private TextBox _txtTotalDeductClaim;

		private Label _Label391;

		private TextBox _txtSchICDSTotalNegative;

		private Label _Label266;

		private TextBox _txtSchICDSTotal;

		private FarPoint.Win.Spread.FpSpread _sprTDS16A;

		private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprTDS26QB;

		private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;

		private TabPage _TabPage19;

		private Label _Label268;

		private Label _Label405;

		private Label _Label408;

		private TextBox _txtRevenueReceipts;

		private Label _Label409;

		private TextBox _txtCapitalReceipts;

		private Label _Label407;

		private TextBox _txtRevenuePayments;

		private Label _Label406;

		private TextBox _txtCapitalPayments;

		private TextBox _txt115BBG;

		private Label _Label410;

		private Label _Label411;

		private TextBox _txtSTCGDTAARate;

		private Label _Label412;

		private TextBox _txtLTCGDTAARate;

		private TabPage _TabPage28;

		private TabPage _TabPage30;

		private Panel _pnlBS;

		private Label _Label420;

		private TextBox _txtTotalAssets;

		private FarPoint.Win.Spread.FpSpread _sprBSAsset;

		private FarPoint.Win.Spread.SheetView _sprBSAsset_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprBSLiability;

		private FarPoint.Win.Spread.SheetView _sprBSLiability_Sheet1;

		private Button _btnBussMaster;

		private Button _btnSavePL;

		private Button _btnSaveToComputation;

		private MaskedTextBox _mskNoticeDateUnderSec;

		private ComboBox _cboPEIndiaNo;

		private ComboBox _cboSec581AFlag;

		private Label _Label203;

		private Label _Label256;

		private ComboBox _cboStartUpDPIITFlag;

		private Label _Label255;

		private TextBox _txtRecgnNumAllottedByDPIIT;

		private ComboBox _cboInterMinisterialCertFlag;

		private Label _Label261;

		private Label _Label260;

		private Label _Label259;

		private Label _Label258;

		private TextBox _txtCertificationNumber;

		private ComboBox _cboForm2AccordPara5DPIITFlag;

		private MaskedTextBox _mskDateOfFilingForm2;

		private ComboBox _cboAsseseeRepFlg;

		private ComboBox _cboRepCapacity;

		private Label _Label262;

		private TabPage _TabPage31;

		private FarPoint.Win.Spread.FpSpread _sprTrading;

		private FarPoint.Win.Spread.SheetView _sprTrading_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprManuAc;

		private FarPoint.Win.Spread.SheetView _sprManuAc_Sheet1;

		private TextBox _txtHPArrears;

		private FarPoint.Win.Spread.FpSpread _sprSTCGLand;

		private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprLTCGLand;

		private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

		private TextBox _txtOSOthers;

		private Label _Label175;

		private FarPoint.Win.Spread.FpSpread _sprOSOther;

		private FarPoint.Win.Spread.SheetView _sprOSOther_Sheet1;

		private TextBox _txtanyotherpropinadeqcons562x;

		private TextBox _txtanyotherpropwithoutcons562x;

		private TextBox _txtimmovpropinadeqcons562x;

		private TextBox _txtimmovpropwithoutcons562x;

		private TextBox _txtOSaggrtvaluewithoutcons562x;

		private Label _Label144;

		private Label _Label145;

		private Label _Label146;

		private Label _Label147;

		private Label _Label148;

		private TextBox _txtTot562x;

		private Label _Label149;

		private TextBox _txtOSPassInc;

		private Label _Label150;

		private TextBox _txtOSotherinterest;

		private TextBox _txtOSTaxRefund;

		private TextBox _txtOSTermDeposit;

		private TextBox _txtOSbnksaving;

		private Label _Label151;

		private Label _Label152;

		private Label _Label153;

		private Label _Label358;

		private Label _Label154;

		private Label _Label156;

		private TextBox _txtDividendsIncome;

		private Label _Label157;

		private TextBox _txtInterestIncome;

		private TextBox _txtRentalIncome;

		private Label _Label158;

		private Label _Label159;

		private TextBox _txtOS69D;

		private TextBox _txtOS68;

		private TextBox _txtOS69;

		private TextBox _txtOS69A;

		private TextBox _txtOS69B;

		private TextBox _txtOS69C;

		private TextBox _txtOSTot115BBE;

		private FarPoint.Win.Spread.FpSpread _sprOSSI;

		private FarPoint.Win.Spread.SheetView _sprOSSI_Sheet1;

		private Label _Label161;

		private Label _Label232;

		private Label _Label233;

		private Label _Label234;

		private Label _Label235;

		private Label _Label236;

		private Label _Label349;

		private Label _Label392;

		private TextBox _txtIncChrgAtSpecialRate;

		private TextBox _txtWinningFromLotteries;

		private Label _Label393;

		private Label _Label395;

		private Label _Label397;

		private TextBox _txtOtherGrossIncome;

		private Label _Label400;

		private Label _Label401;

		private Label _Label402;

		private TextBox _txtOS_SI_PassIncome;

		private TextBox _txtOSTotSI;

		private Label _Label403;

		private TextBox _txtOSDed59;

		private TextBox _txtOSDed58;

		private Label _Label404;

		private Label _Label421;

		private FarPoint.Win.Spread.FpSpread _sprOS2;

		private FarPoint.Win.Spread.SheetView _sprOS2_Sheet1;

		private TextBox _txtDTAA;

		private TextBox _txtOtherIncomeOthSource;

		private Label _Label422;

		private Label _Label423;

		private TextBox _txtIncomeFrmOthSrc;

		private TextBox _txtTotalSec57;

		private TextBox _txtDepreciationSec57;

		private TextBox _txtExpensesSec57;

		private Label _Label426;

		private Label _Label427;

		private Label _Label428;

		private Label _Label429;

		private Label _Label430;

		private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;

		private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;

		private TextBox _txtOSDed59RaceHor;

		private TextBox _txtOSDed58RaceHor;

		private Label _Label431;

		private Label _Label432;

		private TextBox _txtOtherSourceIncome;

		private TextBox _txtBalanceRaceHorseIncome;

		private TextBox _txtDeductionSec57RaceHorse;

		private TextBox _txtReceiptRaceHorse;

		private Label _Label433;

		private Label _Label434;

		private Label _Label435;

		private Label _Label436;

		private TextBox _txtOthDonationC;

		private TextBox _txtCashDonationC;

		private TextBox _txtELgAmtDonationC;

		private TextBox _txtAmtDonationC;

		private TextBox _txtCashDonationB;

		private TextBox _txtOthDonationB;

		private TextBox _txtELgAmtDonationB;

		private TextBox _txtAmtDonationB;

		private TextBox _txtOthDonationA;

		private TextBox _txtCashDonationA;

		private TextBox _txtELgAmtDonationA;

		private TextBox _txtAmtDonationA;

		private TextBox _txtTotalOthDonat80G;

		private TextBox _txtTotalCashDonat80G;

		private TextBox _txtOthDonationD;

		private TextBox _txtCashDonationd;

		private TextBox _txtTotalElgDonation;

		private TextBox _txtELgAmtDonationD;

		private TextBox _txtTotalDonations;

		private TextBox _txtAmtDonationD;

		private FarPoint.Win.Spread.FpSpread _spr80RA;

		private FarPoint.Win.Spread.SheetView _spr80RA_Sheet1;

		private TextBox _txt80RAOthMode;

		private TextBox _txt80RACash;

		private TextBox _txt80RAEligibleDon;

		private TextBox _txt80RADonation;

		private Label _Label174;

		private TextBox _txt80GGAOthMode;

		private TextBox _txt80GGACash;

		private TextBox _txt80GGAEligibleDon;

		private TextBox _txt80GGADonation;

		private Label _Label269;

		private FarPoint.Win.Spread.FpSpread _spr80GGA;

		private FarPoint.Win.Spread.SheetView _spr80GGA_Sheet1;

		private Label _Label186;

		private Label _Label187;

		private TextBox _txtNetAgriIncRelateToRule7;

		private Label _Label188;

		private TextBox _txtExemptPass;

		private TextBox _txtExemptDTAA;

		private FarPoint.Win.Spread.FpSpread _sprEmtDTAA;

		private FarPoint.Win.Spread.SheetView _sprEmtDTAA_Sheet1;

		private Label _Label189;

		private FarPoint.Win.Spread.FpSpread _sprEIagri;

		private FarPoint.Win.Spread.SheetView _sprEIagri_Sheet1;

		private Label _Label193;

		private FarPoint.Win.Spread.FpSpread _sprOtherExemptDetails;

		private FarPoint.Win.Spread.SheetView _sprOtherExemptDetails_Sheet1;

		private TextBox _txtNetAgriIncome;

		private Label _Label194;

		private TextBox _txtUnabsorbedAgriIncome;

		private Label _Label359;

		private TextBox _txtExpenditureIncome;

		private Label _Label360;

		private Label _Label361;

		private Label _Label438;

		private TextBox _txtISchEITotal;

		private TextBox _txtOtherExemptIncome;

		private TextBox _txtGrossAgri;

		private TextBox _txtInterestExmptIncome;

		private Label _Label439;

		private GroupBox _grbITRDetails;

		private TextBox _txtSalRemrtnToPartnerFirm;

		private Label _lbl44AESal;

		private Button _btnITRDetails;

		private TextBox _txtITRDetails;

		private FarPoint.Win.Spread.FpSpread _sprITRDetails;

		private FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprSchITR2FA4;

		private FarPoint.Win.Spread.SheetView _sprSchITR2FA4_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprSchITR2FA3;

		private FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;

		private FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;

		private Label _Label440;

		private Label _Label441;

		private Label _Label442;

		private TabPage _TabPage32;

		private FarPoint.Win.Spread.FpSpread _sprIndPL;

		private FarPoint.Win.Spread.SheetView _sprIndPL_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprManu_Ac_Ind;

		private FarPoint.Win.Spread.SheetView _sprManu_Ac_Ind_Sheet1;

		private FarPoint.Win.Spread.FpSpread _spr_Trading_Ind;

		private FarPoint.Win.Spread.SheetView _spr_Trading_Ind_Sheet1;

		private Label _Label443;

		private FarPoint.Win.Spread.FpSpread _sprFrnCompImmediatePrntCompDtls;

		private FarPoint.Win.Spread.SheetView _sprFrnCompImmediatePrntCompDtls_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprFrnCompUltimatePrntCompDtls;

		private FarPoint.Win.Spread.SheetView _sprFrnCompUltimatePrntCompDtls_Sheet1;

		private Label _Label444;

		private GroupBox _grbBSDetail;

		private Button _btnSave;

		private TextBox _txtBSTotal;

		/// <summary>
		/// Closing a form shown with Show disposes it together with every control stored in these
		/// fields, while a form shown with ShowDialog is only hidden. FormClosing runs before
		/// either and can cancel the close.
		/// </summary>
		private Button _btnClose;

		private FarPoint.Win.Spread.FpSpread _sprIASDetails;

		private FarPoint.Win.Spread.SheetView _sprIASDetails_Sheet1;

		private Label _lblHD;

		private TabPage _TabPage33;

		private FarPoint.Win.Spread.FpSpread _sprCG112A;

		private FarPoint.Win.Spread.SheetView _sprCG112A_Sheet1;

		private TabPage _TabPage34;

		private Label _Label455;

		private FarPoint.Win.Spread.FpSpread _sprCG115AD;

		private FarPoint.Win.Spread.SheetView _sprCG115AD_Sheet1;

		private Label _Label466;

		private ComboBox _cboCapacity;

		private Label _Label350;

		/// <summary>
		/// Setting ValidatingType to DateTime makes the TypeValidationCompleted event report
		/// IsValidInput when focus leaves. Without it, the mask checks only the characters typed,
		/// not whether they form a real date.
		/// </summary>
		private MaskedTextBox _mskDateofBusCommencement;

		private Button _btnSH;

		private FarPoint.Win.Spread.FpSpread _sprGST;

		private FarPoint.Win.Spread.SheetView _sprGST_Sheet1;

		private TextBox _txtTotGST;

		private Label _Label23;

		private Label _Label130;

		private Label _Label139;

		private FarPoint.Win.Spread.FpSpread _sprSubsidaryStatus;

		private FarPoint.Win.Spread.SheetView _sprSubsidaryStatus_Sheet1;

		private ComboBox _cboAgrOFAllPayMade;

		private ComboBox _cboAgrOFAllAmtsRcvd;

		private ComboBox _cboTotalSalesExcOneCr;

		private ComboBox _cboIncDclrdUs;

		private Label _Label75;

		private Label _Label231;

		private Label _Label253;

		private Label _Label257;

		private TextBox _txtUD7;

		private ComboBox _cboBankFlag;

		private Label _Label394;

		private TextBox _txtFMV112A;

		private Label _Label399;

		private Label _Label355;

		private Label _Label357;

		private Label _Label380;

		private Label _Label389;

		private Label _Label413;

		private Label _Label414;

		private Label _Label445;

		private TextBox _txtBalance112A;

		private TextBox _txtCostAcqWithoutIndx112A;

		private TextBox _txtAcquisitionCost112A;

		private TextBox _txtLTCGBeforelowerB1B2112A;

		private TextBox _txtFairMktValueCapAst112A;

		private TextBox _txtExpExclCnctTransfer112A;

		private TextBox _txtDeductions112A;

		private TextBox _txtSaleValue112A;

		private Label _Label415;

		private Label _Label416;

		private Label _Label417;

		private Label _Label419;

		private Label _Label446;

		private Label _Label447;

		private Label _Label448;

		private Label _Label449;

		private Label _Label450;

		private TextBox _txtBalance115AD;

		private TextBox _txtCostAcqWithoutIndx115AD;

		private TextBox _txtAcquisitionCost115AD;

		private TextBox _txtLTCGBeforelowerB1B2115AD;

		private TextBox _txtFairMktValueCapAst115AD;

		private TextBox _txtFMV115AD;

		private TextBox _txtExpExclCnctTransfer115AD;

		private TextBox _txtDeductions115AD;

		private TextBox _txtSaleValue115AD;

		/// <summary>
		/// If ThreeState is turned on, Checked is true both for CheckState.Checked and for
		/// CheckState.Indeterminate. Code that must tell these states apart has to read CheckState.
		/// </summary>
		private CheckBox _chkAccountAuditFlag;

		private TextBox _txtAudFrmAadhaar;

		private Label _Label451;

		private Label _Label453;

		private TextBox _txtReprAadhar;

		private Label _Label501;

		private FarPoint.Win.Spread.FpSpread _sprOSPTI;

		private FarPoint.Win.Spread.SheetView _sprOSPTI_Sheet1;

		private CheckBox _chkOI;

		private TextBox _txtDividend22e;

		private Label _Label67;

		private TextBox _txtDividendOthThan22e;

		private Label _Label128;

		private Label _Label160;

		private FarPoint.Win.Spread.FpSpread _spr80M;

		private FarPoint.Win.Spread.SheetView _spr80M_Sheet1;

		private TextBox _txtAggrPaymentTrans;

		private TextBox _txtNumberOfUsers;

		private Label _Label377;

		private Label _Label378;

		private ComboBox _cboSEP;

		private Label _Label437;

		private Label _Label454;

		private Label _Label452;

		private TextBox _IntExp57;

		private TextBox _txtUsrIntExp57;

		private MaskedTextBox _MaskedTextBox2;

		private ComboBox _cboSection115BAnoAY;

		private Label _Label459;

		private Label _Label458;

		private Label _Label457;

		private MaskedTextBox _msk115BAFormFiledDate;

		private TextBox _txtReceiptNo115BA;

		private Label _Label375;

		private ComboBox _cboSection115CurrAY;

		private PictureBox _PicGenerateJson;

		private Label _Label456;

		private ComboBox _cboSectionCurrAY;

		private Label _Label460;

		private Label _Label461;

		private MaskedTextBox _mskSection115CurrAYDate;

		private TextBox _txtSection115CurrAYRecNo;

		private GroupBox _grb115BA;

		private TextBox _txtNoticeNo;

		private Label _Label463;

		private TabPage _TabPage35;

		private Label _Label2;

		private TextBox _txtTotalVDACG;

		private Label _Label195;

		private TextBox _txtTotalVDABP;

		private Label _Label464;

		private FarPoint.Win.Spread.FpSpread _sprVDA;

		private FarPoint.Win.Spread.SheetView _sprVDA_Sheet1;

		private Label _Label465;

		private TextBox _txtCapitalBalance;

		private TextBox _txtTotalAmtOfShare;

		private Label _Label467;

		private Label _Label468;

		private TextBox _txtNumberOfFirms;

		private FarPoint.Win.Spread.FpSpread _sprSchIFPartenerDetail;

		private FarPoint.Win.Spread.SheetView _sprSchIFPartenerDetail_Sheet1;

		private Label _Label469;

		private TextBox _txtNetTaxPayable;

		private TextBox _txtTaxesPaid;

		private TextBox _txtTotalAdditionalTax;

		private TextBox _txtHealthEducationCess;

		private TextBox _txtSurcharge12Perc;

		private TextBox _txtAdditionalIncTax18PercAbove;

		private Label _Label470;

		private Label _Label471;

		private Label _Label472;

		private Label _Label473;

		private Label _Label474;

		private Label _Label475;

		private TextBox _txtAmtPrimaryAdjUs92CE_2A;

		private Label _Label476;

		private FarPoint.Win.Spread.FpSpread _sprTPSAPaymentDetails;

		private FarPoint.Win.Spread.SheetView _sprTPSAPaymentDetails_Sheet1;

		private Label _lblDDTPayment;

		private TextBox _txtTotalCGTI;

		private Label _Label484;

		private TextBox _txtVDACG;

		private Label _Label483;

		private TextBox _txtCGC2;

		private Label _Label482;

		private TextBox _txtCGC3;

		private Label _Label477;

		private CheckBox _CBCYLAEditFlag;

		private CheckBox _CBBFLAEditFlag;

		private Label _Label496;

		private TextBox _txtVeriPlace;

		private TextBox _txtIntermediaryCity;

		private TextBox _txtIntemediaryName;

		private CheckBox _chkERI;

		private Label _Label462;

		private TextBox _txtTotalAmountDeposited;

		private ComboBox _cboITRDueDate;

		private Label _Label510;

		private Label _Label506;

		private Label _Label507;

		private MaskedTextBox _mskLEIDate;

		private TextBox _txtLEINumber;

		private Label _Label508;

		private TextBox _txtMSMERegNo;

		private Label _Label504;

		private ComboBox _cboWhetherMSME;

		private Label _Label505;

		private CheckBox _chk44BB;

		private CheckBox _chk44ABOther;

		private CheckBox _chk44ABsales;

		private Label _Label511;

		private TextBox _txtAuditReportUDIN;

		private Label _Label514;

		private TextBox _txtAuditReportAckNo;

		private Label _Label512;

		private Label _Label515;

		private TextBox _txt92EAckNo;

		private TextBox _txtOS562xii;

		private Label _Label516;

		private TextBox _txtWinningfromgame115BBJ;

		private Label _Label517;

		private Label _Label521;

		private TextBox _txtsch80LATotal;

		private Label _Label520;

		private FarPoint.Win.Spread.FpSpread _sprsch80LA;

		private FarPoint.Win.Spread.SheetView _sprsch80LA_Sheet1;

		private Label _Label519;

		private FarPoint.Win.Spread.FpSpread _sprSch80IAC;

		private FarPoint.Win.Spread.SheetView _sprSch80IAC_Sheet1;

		private TextBox _txt80GGCOther;

		private TextBox _txt80GGCCash;

		private TextBox _txt80GGCeligibleamt;

		private TextBox _txt80GGCTotal;

		private Label _Label518;

		private FarPoint.Win.Spread.FpSpread _spr80GGC;

		private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

		private Label _Label478;

		/// <summary>
		/// This is a MaskedTextBox among the TextBox fields _txt115TD_1 to _txt115TD_12.
		/// MaskedTextBox derives from TextBoxBase, not from TextBox, so a loop that casts each of
		/// these controls to TextBox throws InvalidCastException on this one.
		/// </summary>
		private MaskedTextBox _txt115TD_9;

		private TextBox _txt115TD_12;

		private TextBox _txt115TD_11;

		private TextBox _txt115TD_10;

		private Label _Label535;

		private Label _Label536;

		private Label _Label537;

		private Label _Label538;

		private TextBox _txt115TD_8;

		private TextBox _txt115TD_7;

		private TextBox _txt115TD_6;

		private TextBox _txt115TD_5;

		private Label _Label531;

		private Label _Label532;

		private Label _Label533;

		private Label _Label534;

		private Label _Label522;

		private Label _Label523;

		private TextBox _txt115TD_4iv;

		private TextBox _txt115TD_4iii;

		private TextBox _txt115TD_4ii;

		private TextBox _txt115TD_4i;

		private TextBox _txt115TD_3;

		private TextBox _txt115TD_2;

		private Label _Label524;

		private Label _Label525;

		private Label _Label526;

		private Label _Label527;

		private Label _Label528;

		private Label _Label529;

		private TextBox _txt115TD_1;

		private Label _Label530;

		private TextBox _txtTaxPay115TD;

		private Label _Label548;

		private TextBox _txtNetTaxpay115TD;

		private TextBox _txtNetRefund115TD;

		private Label _Label546;

		private Label _Label545;

		private CheckBox _chk44BBB;

		private Label _Label479;

		private Label _Label486;

		private TextBox _txtActRegsRequired;

		private Label _Label485;

		private Label _Label481;

		private Label _Label480;

		private TextBox _txtRegNo;

		private MaskedTextBox _mskDateOfReg;

		private CheckBox _chkprintdate;

		private CheckBox _ChkuploadITR;

		private FarPoint.Win.Spread.FpSpread _spr115TDPaymentDetails;

		private FarPoint.Win.Spread.SheetView _spr115TDPaymentDetails_Sheet1;

		private Label _Label487;

		private Label _Label490;

		private Label _Label489;

		private Label _Label488;

		private Label _Label63;

		private CheckBox _chkEditGCSetoff;

		private CheckBox _chkPDF;

		private Label _Label491;

		private TextBox _txttotHPInt;

		private Label _Label492;

		private FarPoint.Win.Spread.FpSpread _sprHPInterest;

		private FarPoint.Win.Spread.SheetView _sprHPInterest_Sheet1;

		private TextBox _txtTotalLTCGImmblPrprty;

		private TextBox _txtTotLTCGAF23July;

		private TextBox _txtTotLTCGBF23July;

		private Label _Label573;

		private Label _Label572;

		private Label _Label568;

		private Label _Label493;

		private Label _Label582;

		private TextBox _txtDividend22f;

		private TextBox _txtRawdiambusiness;

		private Label _Label494;

		private Label _Label495;

		private TextBox _txtSTCG20Per;

		private Label _Label497;

		private TextBox _txtLTCG125Per;

		private TextBox _txtTot112A;

		private TextBox _txtTot112AAft23July;

		private TextBox _txtTot112ABef23July;

		private Label _Label498;

		private Label _Label509;

		private Label _Label499;

		private TextBox _txtTot115AD;

		private TextBox _txtTot115ADAft23July;

		private TextBox _txtTot115ADBef23July;

		private Label _Label500;

		private Label _Label502;

		private Label _Label503;

		private CheckBox _Chkmanual;

		/// <summary>
		/// A LinkLabel raises LinkClicked when its link is clicked but does not mark the link as
		/// visited by itself. LinkVisited has to be set by code if the visited colour should show.
		/// </summary>
		private LinkLabel _LinkLabel1;

		private TabPage _TabPage36;

		private TabPage _TabPage37;

		private Label _Label554;

		private MaskedTextBox _mskITRUpan;

		private Label _Label555;

		private ComboBox _cboITRUITRType;

		private FarPoint.Win.Spread.FpSpread _sprITRUReturn;

		private FarPoint.Win.Spread.SheetView _sprITRUReturn_Sheet1;

		private ComboBox _cboITRUTaxReturn;

		private FarPoint.Win.Spread.FpSpread _sprITRUReasons;

		private FarPoint.Win.Spread.SheetView _sprITRUReasons_Sheet1;

		private ComboBox _cboITRUTaxcredit;

		private Label _Label556;

		private ComboBox _cboITRUAssyr;

		private Label _Label557;

		private Label _Label558;

		private ComboBox _cboITRUField139;

		private Label _Label559;

		private TextBox _txtITRUAssesseeName;

		private Label _Label560;

		private Label _Label561;

		private Label _Label562;

		private Label _Label563;

		private ComboBox _cboITRUpdatingInc;

		private Label _Label564;

		private ComboBox _cboITRUfill139;

		private Label _Label565;

		private Label _Label566;

		private TextBox _txtITRUAdhaarId;

		private Label _Label567;

		private Label _Label513;

		private TextBox _txtITRUAdhaarNo;

		private MaskedTextBox _mskITRUDate;

		private TextBox _txtITRUAck;

		private Label _Label570;

		private Label _Label571;

		private Label _Label539;

		private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment2;

		private FarPoint.Win.Spread.SheetView _sprITRUTxPayment2_Sheet1;

		private TextBox _txtITRU140B2;

		private TextBox _txtITRURelifamt;

		private Label _Label540;

		private Label _Label574;

		private Label _Label575;

		private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment;

		private FarPoint.Win.Spread.SheetView _sprITRUTxPayment_Sheet1;

		private TextBox _txtITRU140B;

		private Label _Label576;

		private Label _Label577;

		private TextBox _txtITRUTax140B;

		private TextBox _txtITRURegularSA;

		private TextBox _txtITRU234F;

		private TextBox _txtITRURefundIssue;

		private TextBox _txtITRURefundClaimed;

		private TextBox _txtITRUAmtPayableonLastValidRet;

		private TextBox _txtITRUAmtPayable;

		private TextBox _txtITRUTaxDue;

		private TextBox _txtITRUNetAmtPayable;

		private TextBox _txtITRUAddiTaxLia;

		private TextBox _txtITRUAggTaxLiaRefundNotIssue;

		private TextBox _txtITRUAggTaxLiaRefundIssue;

		private Label _Label579;

		private Label _Label580;

		private Label _Label581;

		private Label _Label541;

		private TextBox _txtITRUtotInconLastValidRet;

		private Label _Label583;

		private TextBox _txtITRUTotHead;

		private Label _Label584;

		private Label _Label585;

		private TextBox _txtITRUCG;

		private Label _Label586;

		private TextBox _txtITRUHP;

		private Label _Label587;

		private TextBox _txtITRUOS;

		private Label _Label588;

		private Label _Label589;

		private Label _Label590;

		private TextBox _txtITRUTotIncPartBTI;

		private TextBox _txtITRUBP;

		private Label _Label591;

		private Label _Label592;

		private TextBox _txtITRUAmtRefundable;

		private TextBox _txtITRUSal;

		private Label _Label593;

		private Label _Label594;

		private Label _Label595;

		private Label _Label596;

		private Label _Label597;

		private Label _Label598;

		private Label _Label599;

		private Label _Label600;

		private Label _Label601;

		private Label _Label549;

		private Label _Label542;

		private Label _Label543;

		/// <summary>
		/// Like every bool field below, it starts false when the form is constructed and changes
		/// only when code in this class assigns it. Its value lasts as long as this window.
		/// </summary>
		private bool blnLoadFormITR;

		/// <summary>
		/// Null until assigned. String.IsNullOrEmpty treats null and a zero-length path alike,
		/// whereas Path.Combine throws ArgumentNullException when given null, so the path should be
		/// checked before it is combined or opened.
		/// </summary>
		private string filePath;

		private string strAssessmentYear;

		/// <summary>
		/// The four streReturnFile strings are separate fields. Assigning one leaves the other
		/// three unchanged, so code that switches between them has to clear the ones it no longer
		/// uses.
		/// </summary>
		private string streReturnFile;

		private string streReturnFileRevised;

		private string streReturnFileIntimation;

		private string streReturnFileDefective;

		private bool blnSaveReturn;

		/// <summary>
		/// An int field starts at 0, which is also the first zero-based row or sheet index. With
		/// intIASSheet beside it, a pair left at 0,0 looks the same as a real first-row,
		/// first-sheet position unless code stores a marker such as -1 while nothing is selected.
		/// </summary>
		private int intIASRow;

		private int intIASSheet;

		private string strAckNo;

		/// <summary>
		/// Kept as text, the date has no type check. Parsing it later depends on the format and
		/// culture used, since the same digits can be read day-first or month-first.
		/// </summary>
		private string strAckDate;

		private string strAccountType;

		private string ITRDetailsTag;

		/// <summary>
		/// Null until assigned, and once assigned it has a fixed Length. Any index outside 0 to
		/// Length - 1 throws IndexOutOfRangeException; for example, if it is filled by String.Split
		/// on "a|b" with '|', Length is 2 and StrDetails[2] throws.
		/// </summary>
		private string[] StrDetails;

		/// <summary>
		/// A null table and an empty table are different cases: reading Rows on a null field throws
		/// NullReferenceException, while an empty table has Rows.Count 0, and Rows[0] on it throws
		/// IndexOutOfRangeException.
		/// </summary>
		private DataTable dtTaxDetails;

		private string strefilingPwd;

		private bool blnBPSetOff;

		private bool blnAutoCalculate;

		private bool blnNonAck;

		private bool blnDoNotRoundChallan;

		/// <summary>
		/// Holds a COM reference to a document inside a running Word process, which keeps running
		/// while references are held. Setting the field to null does not end it promptly; the
		/// document has to be closed and the application quit through their own methods.
		/// </summary>
		private Microsoft.Office.Interop.Word.Document ITRDoc;

		/// <summary>
		/// A private const is fixed when the code is built and cannot change at run time. With
		/// ROMAN_SMALL the two values, 1 and 2, differ, which is all a branch choosing between them
		/// needs.
		/// </summary>
		private const int ROMAN_CAPITAL = 1;

		private const int ROMAN_SMALL = 2;

		/// <summary>
		/// DoWork runs on a thread-pool thread. Calling RunWorkerAsync while IsBusy is true throws
		/// InvalidOperationException, and so does ReportProgress unless WorkerReportsProgress is
		/// true. An exception thrown inside DoWork is not raised to the caller but arrives in
		/// RunWorkerCompleted as e.Error.
		/// </summary>
		private BackgroundWorker bw;

		/// <summary>
		/// Assigning one DataTable to two fields shares a single table, so edits through either
		/// field show in both. Clear removes the rows and keeps the columns, while Reset removes
		/// both.
		/// </summary>
		private DataTable dtBS_OthReserve;

		private DataTable dtLTCG_2a;

		private DataTable dtLTCG_9dDed;

		private DataTable dtSTCG_2a;

		private DataTable dtLTCG_Improve;

		private DataTable dtLTCG_DeemedInc;

		private DataTable dtLTCG_Land;

		private DataTable dtLTCG_LandDed;

		private DataTable dtSTCG_DeemedCG;

		private DataTable dtSTCG_6FDed;

		private DataTable dtSTCG_LandDed;

		private DataTable dtSTCG_Land;

		/// <summary>
		/// Copy gives a new table with the same columns and rows, and Clone gives the same columns
		/// with no rows. Either one separates a working table from the one it came from, while
		/// plain assignment does not.
		/// </summary>
		private DataTable dtPL_TR_OOR;

		private DataTable dtPL_TR_ODE;

		private DataTable dtPL_AOI;

		private DataTable dtPL_OthEx;

		private DataTable dtPL_BadD;

		private DataTable dtPL_OthBadD;

		private DataTable dtPL_44AE;

		private DataTable dtBP_Exempt;

		private DataTable dtBP_IncCredited;

		/// <summary>
		/// Each of the seven dtPL_ suffixes above appears again with a dtPLIAS_ prefix, plus
		/// _ItemsNotRecls and _ItemsRecls, which have no dtPL_ counterpart. They are separate
		/// fields, so filling one set leaves the other untouched.
		/// </summary>
		private DataTable dtPLIAS_TR_OOR;

		private DataTable dtPLIAS_TR_ODE;

		private DataTable dtPLIAS_AOI;

		private DataTable dtPLIAS_OthEx;

		private DataTable dtPLIAS_BadD;

		private DataTable dtPLIAS_OthBadD;

		private DataTable dtPLIAS_44AE;

		private DataTable dtPLIAS_ItemsNotRecls;

		private DataTable dtPLIAS_ItemsRecls;

		private DataTable dt1;

		/// <summary>
		/// Arithmetic on short operands is done as int, so storing a result back needs a cast. In
		/// the default unchecked context it wraps silently: (short)(32767 + 1) is -32768.
		/// </summary>
		private short intM;

		/// <summary>
		/// Doubles are binary floating point, so many decimal amounts are not exact: 0.1 + 0.2
		/// gives 0.30000000000000004. Sums of amounts should be rounded before they are compared or
		/// shown.
		/// </summary>
		private double dblDTAAInc;

		/// <summary>
		/// Math.Round with one argument uses MidpointRounding.ToEven, so Math.Round(2.5) is 2 and
		/// Math.Round(3.5) is 4. Rounding halves away from zero requires passing
		/// MidpointRounding.AwayFromZero.
		/// </summary>
		private double dblDTAATax;

		/// <summary>
		/// These are fields, not locals, so a value left from one calculation is still there at the
		/// next. An amount that is added to rather than assigned must be reset to 0 before each new
		/// pass, or it grows with every recalculation.
		/// </summary>
		private double dblDividendIncome115AD1I;

		private double dblDividendIncome115A1AA;

		private double dblDividendIncome115AC1B;

		private double dblDividendIncome115ACA1A;

		/// <summary>
		/// Double division by zero throws nothing: 1.0 / 0 gives positive infinity and 0.0 / 0
		/// gives NaN, and NaN then spreads through every later sum. A zero divisor has to be tested
		/// before dividing.
		/// </summary>
		private double dblSTCGFMV11UAE2;

		private double dblSTCGFMV11UAE3;

		private double dblLTCGFMV11UAE2;

		private double dblLTCGFMV11UAE3;
	}
}
