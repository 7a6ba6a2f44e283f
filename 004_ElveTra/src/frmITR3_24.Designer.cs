using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_24 : System.Windows.Forms.Form
	{

		private Panel _Panel1;
		private Panel _Panel2;
		private Label _lblFillFrom;
		private PictureBox _PicPrint;
		private PictureBox _PicFillFrmComputation;
		private PictureBox _PicNonEReturnAckno;
		private PictureBox _PicValidateData;
		private PictureBox _PicUploadReturn;
		private PictureBox _PicImportJson;
		private PictureBox _PicGenerateXML;
		private PictureBox _PicPreview;
		private PictureBox _PicSave;
		private Button _btnNext;
		private Button _btnPrev;
		private TabControl _TabControl1;
		private TabPage _TabPage2;
		private Label _Label142;
		private TextBox _txtTotal;
		private TextBox _txtLossesOfCrYear;
		private TextBox _txtAggregateIncome;
		private Label _Label34;
		private TextBox _txtSTCGAppRate;
		private Label _Label222;
		private TextBox _txtSalIncome;
		private Label _Label35;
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
		private TextBox _txtLTCG10Per;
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
		private Label _Label41;
		private Label _Label42;
		private Label _Label43;
		private Label _Label51;
		private Label _Label56;
		private Label _Label52;
		private Label _Label55;
		private Label _Label53;
		private Label _Label54;
		private TabPage _TabPage3;
		private Label _Label21;
		private TabPage _TabPage4;
		private TextBox _txtSalaryIncome;
		private Label _Label136;
		private Label _Label64;
		private TextBox _txtTRPAmount;
		private FarPoint.Win.Spread.FpSpread _sprSalary;
		private FarPoint.Win.Spread.SheetView _sprSalary_Sheet1;
		private Label _Label63;
		private Label _Label135;
		private MaskedTextBox _mskFormDate;
		private TextBox _txtTRPName;
		private Label _Label62;
		private TextBox _txtTRPIDNo;
		private Label _Label134;
		private Label _Label133;
		private TextBox _txtVerificationPAN;
		private TextBox _txtFatherName;
		private TextBox _txtFullName;
		private Label _Label131;
		private Label _Label122;
		private Label _Label123;
		private Label _Label129;
		private TabPage _TabPage5;
		private TextBox _txTownedPropertyValue;
		private Label _Label65;
		private Button _cmdDetailsOfCoOwner;
		private TextBox _txtHPPassInc;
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
		private TabPage _TabPage20;
		private TextBox _txtCapitalBalance;
		private TextBox _txtTotalAmtOfShare;
		private Label _Label164;
		private FarPoint.Win.Spread.FpSpread _sprSchIFPartenerDetail;
		private FarPoint.Win.Spread.SheetView _sprSchIFPartenerDetail_Sheet1;
		private TextBox _txtNumberOfFirms;
		private Label _Label165;
		private Label _Label163;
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
		private TextBox _txtDeductPAN;
		private TextBox _txtTotalDeductClaim;
		private Label _Label78;
		private TabPage _TabPage7;
		private TextBox _txtOtherSourceIncome;
		private TextBox _txtBalanceRaceHorseIncome;
		private Label _Label67;
		private TextBox _txtDeductionSec57RaceHorse;
		private TextBox _txtReceiptRaceHorse;
		private TextBox _txtOtherIncomeOthSource;
		private Label _Label161;
		private Label _Label160;
		private Label _Label144;
		private Label _Label159;
		private Label _Label158;
		private Label _Label157;
		private TextBox _txtDividendOthThan22e;
		private Label _Label156;
		private Label _Label145;
		private TextBox _txtInterestIncome;
		private TextBox _txtRentalIncome;
		private TextBox _txtIncomeFrmOthSrc;
		private TextBox _txtTotalSec57;
		private TextBox _txtDepreciationSec57;
		private TextBox _txtExpensesSec57;
		private Label _Label148;
		private Label _Label153;
		private Label _Label152;
		private Label _Label151;
		private Label _Label147;
		private Label _Label146;
		private FarPoint.Win.Spread.FpSpread _sprCurrYearSetoff;
		private FarPoint.Win.Spread.SheetView _sprCurrYearSetoff_Sheet1;
		private Label _Label68;
		private Label _Label69;
		private TabPage _TabPage9;
		private TextBox _txtTotalDeduction;
		private Label _Label176;
		private FarPoint.Win.Spread.FpSpread _sprBfCfLosses;
		private FarPoint.Win.Spread.SheetView _sprBfCfLosses_Sheet1;
		private Label _Label173;
		private TabPage _TabPage11;
		private TextBox _txtISchEITotal;
		private Label _Label73;
		private TextBox _txtOtherExemptIncome;
		private Label _Label72;
		private FarPoint.Win.Spread.FpSpread _sprMinorIncome;
		private FarPoint.Win.Spread.SheetView _sprMinorIncome_Sheet1;
		private Label _Label71;
		private TextBox _txtInterestExmptIncome;
		private Label _Label194;
		private Label _Label193;
		private Label _Label186;
		private TabPage _TabPage12;
		private TextBox _txtTotalTCS;
		private Label _Label172;
		private Label _Label171;
		private TextBox _txtTotalAdvanceTax;
		private Label _Label109;
		private TextBox _txtTDS16A;
		private Label _Label196;
		private Label _Label76;
		private TextBox _txtIncChargableSal;
		private FarPoint.Win.Spread.FpSpread _sprTDS16A;
		private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;
		private TextBox _txtTotalTDS16;
		private Label _Label75;
		private Label _Label195;
		private Label _Label74;
		private FarPoint.Win.Spread.FpSpread _sprTDS16;
		private FarPoint.Win.Spread.SheetView _sprTDS16_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprAdvanceTax;
		private FarPoint.Win.Spread.SheetView _sprAdvanceTax_Sheet1;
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
		private Label _Label116;
		private Label _Label113;
		private TabPage _TabPage19;
		private Label _Label132;
		private Label _Label128;
		private ComboBox _cboSch5A;
		private Label _Label124;
		private Label _Label220;
		private FarPoint.Win.Spread.FpSpread _sprITR2Sch5A;
		private FarPoint.Win.Spread.SheetView _sprITR2Sch5A_Sheet1;
		private TabPage _TabPage14;
		private Label _Label125;
		private TabPage _TabPage21;
		private Label _Label197;
		private FarPoint.Win.Spread.FpSpread _sprSCHAMT;
		private FarPoint.Win.Spread.SheetView _sprSCHAMT_Sheet1;
		private Label _Label199;
		private TabPage _TabPage22;
		private FarPoint.Win.Spread.FpSpread _spr80ICIE;
		private FarPoint.Win.Spread.SheetView _spr80ICIE_Sheet1;
		private Label _Label202;
		private Label _Label205;
		private ComboBox _cboSec44AAYesNo;
		private Label _Label206;
		private Label _Label208;
		private ComboBox _cboSec44ABabYesNo;
		private Label _Label207;
		private MaskedTextBox _mskFurnishingDate;
		private Label _Label210;
		private ComboBox _cboAccountant;
		private Label _Label215;
		private Label _Label214;
		private Label _Label213;
		private Label _Label212;
		private Label _Label211;
		private MaskedTextBox _mskDateofAuditReport1;
		private TextBox _mskAudFrmPAN;
		private TextBox _txtAuditorNameProprietorshipFirm;
		private TextBox _txtAuditorMembershipNo;
		private ComboBox _cboAuditSec;
		private Label _Label216;
		private FarPoint.Win.Spread.FpSpread _sprAuditSec;
		private FarPoint.Win.Spread.SheetView _sprAuditSec_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprBusinessActivity;
		private FarPoint.Win.Spread.SheetView _sprBusinessActivity_Sheet1;
		private Label _Label223;
		private TabPage _TabPage24;
		private FarPoint.Win.Spread.FpSpread _sprBalanceSheet;
		private FarPoint.Win.Spread.SheetView _sprBalanceSheet_Sheet1;
		private Label _lblBS;
		private TabPage _TabPage25;
		private Label _lblPL;
		private FarPoint.Win.Spread.SheetView _sprPLAccount_Sheet1;
		private TabPage _TabPage26;
		private Label _Label237;
		private FarPoint.Win.Spread.FpSpread _sprOI;
		private FarPoint.Win.Spread.SheetView _sprOI_Sheet1;
		private TabPage _TabPage27;
		private Label _Label239;
		private FarPoint.Win.Spread.FpSpread _sprGoodsTraded;
		private FarPoint.Win.Spread.SheetView _sprGoodsTraded_Sheet1;
		private Label _Label241;
		private Label _Label242;
		private FarPoint.Win.Spread.FpSpread _sprRawmaterial;
		private FarPoint.Win.Spread.SheetView _sprRawmaterial_Sheet1;
		private Label _Label243;
		private FarPoint.Win.Spread.FpSpread _sprFinishedProduct;
		private FarPoint.Win.Spread.SheetView _sprFinishedProduct_Sheet1;
		private Label _Label244;
		private Label _Label61;
		private Label _Label59;
		private Label _Label60;
		private Label _Label58;
		private Label _Label57;
		private Label _Label245;
		private Label _Label247;
		private Label _Label246;
		private Label _Label248;
		private TextBox _txtBPIncome;
		private Label _Label249;
		private Label _Label251;
		private Label _Label250;
		private FarPoint.Win.Spread.FpSpread _sprValidation;
		private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprSch80IB;
		private FarPoint.Win.Spread.SheetView _sprSch80IB_Sheet1;
		private TabPage _TabPage28;
		private Label _Label263;
		private Label _Label264;
		private TabPage _TabPage23;
		private Label _Label265;
		private FarPoint.Win.Spread.FpSpread _sprSchUD;
		private FarPoint.Win.Spread.SheetView _sprSchUD_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprSetoffBfLosses;
		private FarPoint.Win.Spread.SheetView _sprSetoffBfLosses_Sheet1;
		private TextBox _txtUD5;
		private TextBox _txtUD6;
		private TextBox _txtUD4;
		private TextBox _txtUD3;
		private TextBox _txtUD2;
		private TextBox _txtUD1;
		private Label _Label174;
		private FarPoint.Win.Spread.FpSpread _sprPLAccount;
		private TextBox _txtDeduction10A;
		private TextBox _txtDeductionChapVIA;
		private TextBox _txtDeductVIAII;
		private TextBox _txtDeductVIAI;
		private TextBox _txtBusinessIncome;
		private Label _Label178;
		private TextBox _txtPFFromSpecifiedBusiness;
		private TextBox _txtPFFromSpeculativeBusiness;
		private TextBox _txtPGFromBusiness;
		private TabPage _TabPage8;
		private FarPoint.Win.Spread.FpSpread _sprSchBP;
		private FarPoint.Win.Spread.SheetView _sprSchBP_Sheet1;
		private Label _Label179;
		private FarPoint.Win.Spread.FpSpread _sprBPSetOff;
		private FarPoint.Win.Spread.SheetView _sprBPSetOff_Sheet1;
		private TextBox _txtNetTotalFromBP;
		private Label _Label270;
		private FarPoint.Win.Spread.FpSpread _sprDPM;
		private FarPoint.Win.Spread.SheetView _sprDPM_Sheet1;
		private Label _Label167;
		private Label _Label168;
		private FarPoint.Win.Spread.FpSpread _sprDOA;
		private FarPoint.Win.Spread.SheetView _sprDOA_Sheet1;
		private TabPage _TabPage17;
		private Label _Label169;
		private FarPoint.Win.Spread.FpSpread _sprDEP;
		private FarPoint.Win.Spread.SheetView _sprDEP_Sheet1;
		private Label _Label170;
		private FarPoint.Win.Spread.FpSpread _sprDCG;
		private FarPoint.Win.Spread.SheetView _sprDCG_Sheet1;
		private Label _Label271;
		private FarPoint.Win.Spread.FpSpread _sprDeduction35;
		private FarPoint.Win.Spread.SheetView _sprDeduction35_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprLTCG;
		private FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;
		private TextBox _txtTaxPayable115JD;
		private Label _Label80;
		private TextBox _txtTaxPaid115JD;
		private Label _Label81;
		private TextBox _txtGrossTaxPayable;
		private Label _Label82;
		private TextBox _txtdeemedTax;
		private Label _Label83;
		private TextBox _txtdeemedEducation;
		private Label _Label84;
		private TextBox _txtDeemedSurcharge;
		private TextBox _txtdeemedIncome;
		private Label _Label254;
		private Label _Label85;
		private TextBox _txtTCSPaid;
		private Label _Label162;
		private TextBox _txtNormalRateTax;
		private Label _Label86;
		private TextBox _txtSurcharge;
		private Label _Label87;
		private Label _Label227;
		private Label _Label88;
		private TextBox _txtTaxPybleOnRebate;
		private Label _Label89;
		private TextBox _txtRebate87A;
		private Label _Label90;
		private TextBox _txtRefund;
		private Label _Label226;
		private TextBox _txtTaxPayable;
		private Label _Label91;
		private TextBox _txtTotalTaxesPaid;
		private Label _Label225;
		private TextBox _txtSATaxPaid;
		private Label _Label92;
		private TextBox _txtTDSPaid;
		private Label _Label93;
		private TextBox _txtAdvTaxPaid;
		private Label _Label94;
		private TextBox _txtAggregateLiability;
		private TextBox _txtTotalInterest;
		private Label _Label95;
		private TextBox _txtRelief89;
		private TextBox _txtRelief90;
		private TextBox _txtInt234C;
		private TextBox _txtRelief91;
		private TextBox _txtInt234B;
		private TextBox _txtSplRateTax;
		private TextBox _txtInt234A;
		private Label _Label107;
		private TextBox _txtRebate;
		private Label _Label106;
		private TextBox _txtTaxPayableOnTotalIncome;
		private Label _Label105;
		private TextBox _txtEduCess;
		private Label _Label104;
		private TextBox _txtGrossTaxLiability;
		private Label _Label103;
		private TextBox _txtTotalRelief;
		private Label _Label101;
		private Label _Label100;
		private Label _Label99;
		private TextBox _txtNetTaxLiability;
		private Label _Label98;
		private Label _Label97;
		private Label _Label141;
		private Label _Label272;
		private Label _Label273;
		private Label _Label274;
		private Label _Label275;
		private Label _Label276;
		private TextBox _txtSITAXTotal;
		private TextBox _txtSchdSITotal;
		private FarPoint.Win.Spread.FpSpread _sprIncChargebleIT3;
		private FarPoint.Win.Spread.SheetView _sprIncChargebleIT3_Sheet1;
		private TextBox _txtTaxReliefAY;
		private TextBox _txtSellerTDS;
		private Label _Label277;
		private Label _Label278;
		private FarPoint.Win.Spread.FpSpread _sprTDS26QB;
		private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;
		private PictureBox _picValidateXML;
		private ToolTip _ToolTip1;
		private FarPoint.Win.Spread.FpSpread _sprCGSetOffLOsses;
		private FarPoint.Win.Spread.SheetView _sprCGSetOffLOsses_Sheet1;
		private Label _Label255;
		private Label _Label258;
		private Label _Label259;
		private Label _Label260;
		private ComboBox _cboYNOutsideIndia;
		private Label _Label261;
		private Panel _pnlSTCG4;
		private FarPoint.Win.Spread.FpSpread _sprSTCG4;
		private FarPoint.Win.Spread.FpSpread _sprDeduct9;
		private FarPoint.Win.Spread.SheetView _sprSTCG4_Sheet1;
		private Button _btnSTCG4;
		private Panel _pnlLTCG9;
		private FarPoint.Win.Spread.SheetView _sprDeduct9_Sheet1;
		private Button _btnLTCG9;
		private FarPoint.Win.Spread.FpSpread _sprOS2;
		private FarPoint.Win.Spread.SheetView _sprOS2_Sheet1;
		private TextBox _txtDTAA;
		private TextBox _txtNetAgriIncome;
		private Label _Label111;
		private TextBox _txtUnabsorbedAgriIncome;
		private Label _Label189;
		private TextBox _txtExpenditureIncome;
		private Label _Label201;
		private TextBox _txtGrossAgri;
		private Label _Label290;
		private FarPoint.Win.Spread.FpSpread _s;
		private FarPoint.Win.Spread.SheetView _sprITR2SchFAG_Sheet1;
		private Label _Label291;
		private TextBox _txtTotalDeductionAllowable;
		private ComboBox _txtAuditorName;
		private Button _btnTenantDetails;
		private GroupBox _grbTenant;
		private FarPoint.Win.Spread.FpSpread _sprTenantDetails;
		private FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;
		private GroupBox _grpITR2CoOwnProperty;
		private FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;
		private FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAG;
		private FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;
		private FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;
		private ContextMenuStrip _mnuOption;
		private ToolStripMenuItem _mnuInsertRow;
		private ToolStripMenuItem _mnuDeleteRow;
		private ToolStripMenuItem _mnuPreview;
		private ToolStripMenuItem _mnuPrint;
		private FarPoint.Win.Spread.FpSpread _sprSchBA;
		private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprHouseProperty;
		private FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;
		private PictureBox _PicDSC;
		private Label _Label112;
		private FarPoint.Win.Spread.FpSpread _sprSchAMTC16;
		private FarPoint.Win.Spread.SheetView _sprSchAMTC16_Sheet1;
		private Label _Label32;
		private FarPoint.Win.Spread.FpSpread _sprSchICDS;
		private FarPoint.Win.Spread.SheetView _sprSchICDS_Sheet1;
		private Label _Label238;
		private TextBox _txtSchICDSTotal;
		private Label _Label253;
		private TextBox _txtSchPTIIncome;
		private TextBox _txtSchPTITDS;
		private FarPoint.Win.Spread.FpSpread _sprPTI;
		private FarPoint.Win.Spread.SheetView _sprPTI_Sheet1;
		private Label _Label292;
		private Label _Label287;
		private Label _Label286;
		private Label _Label30;
		private Label _Label289;
		private Label _Label282;
		private Label _Label281;
		private Label _Label280;
		private Label _Label279;
		private Label _Label284;
		private Label _Label283;
		private Label _lblDITLogin;
		private TextBox _txtBP115BBF;
		private Label _Label177;
		private Label _Label295;
		private Label _Label293;
		private TextBox _txtTotSurcharge;
		private TextBox _txtSurcharge25per;
		private TextBox _txtScheduleAL;
		private Label _Label298;
		private FarPoint.Win.Spread.FpSpread _sprImmovableAsset;
		private FarPoint.Win.Spread.SheetView _sprImmovableAsset_Sheet1;
		private Label _Label299;
		private FarPoint.Win.Spread.FpSpread _sprAOPDetails;
		private FarPoint.Win.Spread.SheetView _sprAOPDetails_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprSchAlMobable;
		private FarPoint.Win.Spread.SheetView _sprSchAlMobable_Sheet1;
		private TextBox _txtAuditFirmRegNo;
		private Label _Label301;
		private FarPoint.Win.Spread.FpSpread _sprBankForeign;
		private FarPoint.Win.Spread.SheetView _sprBankForeign_Sheet1;
		private Label _Label256;
		private MaskedTextBox _msk92E;
		private CheckBox _chk92E;
		private PictureBox _picFin;
		private TextBox _txtInt234F;
		private Label _Label305;
		private Label _Label110;
		private TextBox _txtOSDed59;
		private TextBox _txtOSDed58;
		private Label _Label307;
		private Label _Label308;
		private TextBox _txtOSDed59RaceHor;
		private TextBox _txtOSDed58RaceHor;
		private Label _Label309;
		private Label _Label310;
		private Label _Label311;
		private TextBox _txtSchICDSTotalNegative;
		private Button _btnBussMaster;
		private TextBox _txtSTCGDTAARate;
		private Label _Label312;
		private Label _Label313;
		private TextBox _txtLTCGDTAARate;
		private FarPoint.Win.Spread.FpSpread _sprOtherAllowanceDetails;
		private FarPoint.Win.Spread.SheetView _sprOtherAllowanceDetails_Sheet1;
		private TextBox _txtTotalSTCGDTAA;
		private Label _Label314;
		private TextBox _txtSTCGSpecialRateIndiaDTAA;
		private TextBox _txtSTCGNotChargeableToTaxDTAA;
		private Label _Label315;
		private Label _Label316;
		private TextBox _txtLTCGSpecialRateIndiaDTAA;
		private Label _Label317;
		private TextBox _txtLTCGNotChargeableTaxDTAA;
		private Label _Label318;
		private TextBox _txtTotalLTCGDTAA;
		private Label _Label319;
		private Label _Label320;
		private Label _Label143;
		private TextBox _txtTotalDeduction54;
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54;
		private FarPoint.Win.Spread.SheetView _sprCGDeduction54_Sheet1;
		private Label _Label322;
		private TextBox _txtTotalDeduction54B;
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54B;
		private FarPoint.Win.Spread.SheetView _sprCGDeduction54B_Sheet1;
		private Label _Label324;
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54D;
		private FarPoint.Win.Spread.SheetView _sprCGDeduction54D_Sheet1;
		private Label _Label326;
		private TextBox _txtTotalDeduction54D;
		private TextBox _txtTotalDeduction54EC;
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;
		private FarPoint.Win.Spread.SheetView _sprCGDeduction54EC_Sheet1;
		private Label _Label330;
		private TextBox _txtTotalDeduction54F;
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54F;
		private FarPoint.Win.Spread.SheetView _sprCGDeduction54F_Sheet1;
		private TextBox _txtTotalDeduction54G;
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54G;
		private FarPoint.Win.Spread.SheetView _sprCGDeduction54G_Sheet1;
		private Label _Label332;
		private Label _Label334;
		private TextBox _txtTotalDeduction54GA;
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54GA;
		private FarPoint.Win.Spread.SheetView _sprCGDeduction54GA_Sheet1;
		private TextBox _txtTotalDeduction115F;
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction115F;
		private Label _Label345;
		private TextBox _txtPartCDeductionAllowable;
		private TextBox _txtPartCDeduction;
		private Label _Label346;
		private TextBox _txtPartBDeductionAllowable;
		private TextBox _txtPartBDeduction;
		private Label _Label348;
		private TextBox _txtPartCAandDDeductionAllowable;
		private TextBox _txtPartCAandDDeduction;
		private Label _Label347;
		private Label _Label343;
		private Label _Label344;
		private FarPoint.Win.Spread.FpSpread _sprOtherExemptDetails;
		private FarPoint.Win.Spread.SheetView _sprOtherExemptDetails_Sheet1;
		private FarPoint.Win.Spread.SheetView _sprCGDeduction115F_Sheet1;
		private Label _Label336;
		private Label _Label338;
		private Label _Label339;
		private TextBox _txtTotalOtherAllowance;
		private Button _btnSavePL;
		private ComboBox _cboCapacity;
		private TextBox _txtOSotherinterest;
		private TextBox _txtOSTaxRefund;
		private TextBox _txtOSTermDeposit;
		private TextBox _txtOSbnksaving;
		private Label _Label355;
		private Label _Label356;
		private Label _Label357;
		private Label _Label358;
		private CheckBox _chkAutoCalculatrDEM;
		private TextBox _txtSITotInc;
		private Button _btnSaveToComputation;
		private GroupBox _grbSal172;
		private Button _btnSal172;
		private FarPoint.Win.Spread.FpSpread _sprSal172;
		private FarPoint.Win.Spread.SheetView _sprSal172_Sheet1;
		private GroupBox _grbSal173;
		private Button _btnSal173;
		private FarPoint.Win.Spread.FpSpread _sprSal173;
		private FarPoint.Win.Spread.SheetView _sprSal173_Sheet1;
		private GroupBox _grbSal171;
		private Button _btnSal171;
		private FarPoint.Win.Spread.FpSpread _sprsal171;
		private FarPoint.Win.Spread.SheetView _sprsal171_Sheet1;
		private TextBox _txtTotalGrossSalary;
		private Label _Label294;
		private Label _Label359;
		private TextBox _txtDeductionUS16;
		private TextBox _txtSal16ii;
		private TextBox _txtSal16iii;
		private TextBox _txtSal16ia;
		private Label _Label396;
		private Label _Label395;
		private Label _Label394;
		private Label _Label360;
		private Label _Label361;
		private TextBox _txtNetSalary;
		private Label _Label139;
		private Label _Label137;
		private TextBox _txtOSPassInc;
		private Label _Label140;
		private TextBox _txtTot562x;
		private Label _Label368;
		private TextBox _txtanyotherpropinadeqcons562x;
		private TextBox _txtanyotherpropwithoutcons562x;
		private TextBox _txtimmovpropinadeqcons562x;
		private TextBox _txtimmovpropwithoutcons562x;
		private TextBox _txtOSaggrtvaluewithoutcons562x;
		private Label _Label367;
		private Label _Label365;
		private Label _Label364;
		private Label _Label363;
		private Label _Label362;
		private TextBox _txtOSOthers;
		private Label _Label150;
		private TextBox _txtOtherGrossIncome;
		private Label _Label175;
		private FarPoint.Win.Spread.FpSpread _sprOSOther;
		private FarPoint.Win.Spread.SheetView _sprOSOther_Sheet1;
		private TextBox _txtOS_SI_PassIncome;
		private TextBox _txtOS69D;
		private TextBox _txtOSTotSI;
		private TextBox _txtOS68;
		private TextBox _txtOS69;
		private TextBox _txtOS69A;
		private TextBox _txtOS69B;
		private TextBox _txtOS69C;
		private TextBox _txtOSTot115BBE;
		private Label _Label138;
		private FarPoint.Win.Spread.FpSpread _sprOSSI;
		private FarPoint.Win.Spread.SheetView _sprOSSI_Sheet1;
		private Label _Label378;
		private Label _Label377;
		private Label _Label376;
		private TextBox _txtOSPFTax;
		private TextBox _txtOSPFIncome;
		private Label _Label375;
		private Label _Label374;
		private Label _Label373;
		private Label _Label372;
		private Label _Label371;
		private Label _Label370;
		private Label _Label369;
		private Label _Label366;
		private Label _Label234;
		private TextBox _txtIncChrgAtSpecialRate;
		private TextBox _txtWinningFromLotteries;
		private Label _Label233;
		private Label _Label232;
		private Label _Label149;
		private Label _Label154;
		private FarPoint.Win.Spread.FpSpread _spr80RA;
		private FarPoint.Win.Spread.SheetView _spr80RA_Sheet1;
		private TextBox _txt80RAOthMode;
		private TextBox _txt80RACash;
		private TextBox _txt80RAEligibleDon;
		private TextBox _txt8RADonation;
		private Label _Label235;
		private TextBox _txtExemptDTAA;
		private FarPoint.Win.Spread.FpSpread _sprEmtDTAA;
		private FarPoint.Win.Spread.SheetView _sprEmtDTAA_Sheet1;
		private Label _Label236;
		private FarPoint.Win.Spread.FpSpread _sprEIagri;
		private FarPoint.Win.Spread.SheetView _sprEIagri_Sheet1;
		private Label _Label188;
		private TextBox _txtExemptPass;
		private Label _Label296;
		private Label _Label349;
		private Label _Label306;
		private Label _Label297;
		private FarPoint.Win.Spread.FpSpread _sprSchITR2FA4;
		private FarPoint.Win.Spread.SheetView _sprSchITR2FA4_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprSchITR2FA3;
		private FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;
		private FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;
		private TabPage _TabPage29;
		private FarPoint.Win.Spread.FpSpread _sprManuAc;
		private FarPoint.Win.Spread.SheetView _sprManuAc_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprTrading;
		private FarPoint.Win.Spread.SheetView _sprTrading_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprSTCGLand;
		private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprLTCGLand;
		private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;
		private GroupBox _grbITRDetails;
		private FarPoint.Win.Spread.FpSpread _sprITRDetails;
		private FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;
		private Button _btnITRDetails;
		private TextBox _txtITRDetails;
		private TextBox _txtHPArrears;
		private Label _Label328;
		private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;
		private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprGST;
		private FarPoint.Win.Spread.SheetView _sprGST_Sheet1;
		private Label _Label329;
		private Label _Label217;
		private TextBox _txtDeemedTot115JC;
		private FarPoint.Win.Spread.FpSpread _sprAuditReport;
		private FarPoint.Win.Spread.SheetView _sprAuditReport_Sheet1;
		private Label _Label6;
		private TextBox _txtDeductionUs57iia;
		private Label _Label224;
		private TabPage _TabPage30;
		private TabPage _TabPage31;
		private FarPoint.Win.Spread.FpSpread _sprCG112A;
		private FarPoint.Win.Spread.SheetView _sprCG115AD_Sheet1;
		private FarPoint.Win.Spread.FpSpread _sprCG115AD;
		private FarPoint.Win.Spread.SheetView _sprCG112A_Sheet1;
		private Label _Label408;
		private Label _Label409;
		private ComboBox _cboInterstAOPFlag;
		private Label _Label257;
		private Label _Label288;
		private Label _Label300;
		private Label _Label382;
		private Label _Label381;
		private Label _Label380;
		private ComboBox _cboAgrOFAllPayMade;
		private ComboBox _cboAgrOFAllAmtsRcvd;
		private ComboBox _cboTotalSalesExcOneCr;
		private ComboBox _cboIncDclrdUs;
		private TextBox _txtAudFrmAadhaar;
		private Label _Label383;
		private TextBox _txtParentsSeniorCitizen;
		private TextBox _txtParents;
		private TextBox _txtSelfAndFamilySeniorCitizen;
		private TextBox _txtSelfAndFamily;
		private ComboBox _cboParentsSeniorCitizenFlag;
		private ComboBox _cboSeniorCitizenFlag;
		private TextBox _txtEligibleAmountOfDedn;
		private Label _Label180;
		private TextBox _txtMedicalExpParentsSrCtzn;
		private TextBox _txtPrevHlthChckUpParentsSrCtzn;
		private TextBox _txtHlthInsPremParentsSrCtzn;
		private TextBox _txtPrevHlthChckUpParents;
		private TextBox _txtHlthInsPremParents;
		private TextBox _txtMedicalExpSlfFamSrCtzn;
		private TextBox _txtPrevHlthChckUpSlfFamSrCtzn;
		private TextBox _txtHlthInsPremSlfFamSrCtzn;
		private TextBox _txtPrevHlthChckUpSlfFam;
		private TextBox _txtHealthInsPremSlfFam;
		private Label _Label262;
		private Label _Label430;
		private Label _Label431;
		private Label _Label432;
		private Label _Label433;
		private Label _Label434;
		private Label _Label435;
		private Label _Label436;
		private Label _Label437;
		private Label _Label438;
		private Label _Label439;
		private Label _Label440;
		private Label _Label441;
		private Label _Label442;
		private Label _Label443;
		private Label _Label444;
		private Label _Label445;
		private Label _Label231;
		private TextBox _txtFMV112A;
		private Label _Label266;
		private Label _Label268;
		private Label _Label321;
		private Label _Label323;
		private Label _Label325;
		private Label _Label327;
		private Label _Label331;
		private Label _Label333;
		private TextBox _txtBalance112A;
		private TextBox _txtCostAcqWithoutIndx112A;
		private TextBox _txtAcquisitionCost112A;
		private TextBox _txtLTCGBeforelowerB1B2112A;
		private TextBox _txtFairMktValueCapAst112A;
		private TextBox _txtExpExclCnctTransfer112A;
		private TextBox _txtDeductions112A;
		private TextBox _txtSaleValue112A;
		private Label _Label447;
		private ComboBox _cboBankFlag;
		private Label _Label285;
		private Label _Label397;
		private Label _Label398;
		private Label _Label399;
		private Label _Label401;
		private Label _Label402;
		private Label _Label403;
		private Label _Label404;
		private Label _Label405;
		private Label _Label407;
		private TextBox _txtBalance115AD;
		private TextBox _txtCostAcqWithoutIndx115AD;
		private TextBox _txtAcquisitionCost115AD;
		private TextBox _txtLTCGBeforelowerB1B2115AD;
		private TextBox _txtFairMktValueCapAst115AD;
		private TextBox _txtFMV115AD;
		private TextBox _txtExpExclCnctTransfer115AD;
		private TextBox _txtDeductions115AD;
		private TextBox _txtSaleValue115AD;
		private Label _Label385;
		private FarPoint.Win.Spread.FpSpread _sprTPSAPaymentDetails;
		private FarPoint.Win.Spread.SheetView _sprTPSAPaymentDetails_Sheet1;
		private Label _lblDDTPayment;
		private TextBox _txtNetTaxPayable;
		private TextBox _txtTaxesPaid;
		private TextBox _txtTotalAdditionalTax;
		private TextBox _txtHealthEducationCess;
		private TextBox _txtSurcharge12Perc;
		private TextBox _txtAdditionalIncTax18PercAbove;
		private Label _Label386;
		private Label _Label387;
		private Label _Label388;
		private Label _Label389;
		private Label _Label390;
		private Label _Label391;
		private TextBox _txtAmtPrimaryAdjUs92CE_2A;
		private Label _Label392;
		private ComboBox _cboOSPFAY;
		private ComboBox _cboScheduleAL;
		private Label _Label393;
		private TextBox _txtDividend22e;
		private Label _Label449;
		private TextBox _txtTaxDeferred17;
		private TextBox _txtTaxInc17;
		private Label _Label187;
		private Label _Label406;
		private TextBox _txtDividendsIncome;
		private TextBox _TotAdjustAccTax115BACAmt;
		private TextBox _txtIntExp57;
		private TextBox _txtUsrIntExp57;
		private Label _Label337;
		private Label _Label335;
		private Label _Label342;
		private TextBox _txtSurcharge25ofSIBeforeMarginal;
		private Label _Label340;
		private TextBox _txtSurchargeOnAboveCroreBeforeMarginal;
		private Label _Label341;
		private Label _Label384;
		private TextBox _txtAgriIncRule7and8;
		private Label _Label416;
		private CheckBox _chkOI;
		private Label _Label424;
		private TextBox _txtIncreliefus89A;
		private TextBox _txtIntrstSec10XIISecondProviso;
		private Label _Label425;
		private TextBox _txtIntrstSec10XIIFirstProviso;
		private Label _Label426;
		private TextBox _txtIntrstSec10XISecondProviso;
		private Label _Label427;
		private TextBox _txtIntrstSec10XIFirstProviso;
		private Label _Label428;
		private TextBox _txtFamilyPension;
		private Label _Label130;
		private TextBox _txtOSOthNotified89A;
		private Label _Label446;
		private TextBox _txtOSNotified89A;
		private FarPoint.Win.Spread.FpSpread _sprOS89A;
		private FarPoint.Win.Spread.SheetView _sprOS89A_Sheet1;
		private Label _Label450;
		private TextBox _txtIncreliefus89AOS;
		private Label _Label451;
		private TextBox _txtTaxDeferredPayableCY;
		private Label _Label454;
		private Label _Label455;
		private TextBox _txtSchedule80IA;
		private Label _Label456;
		private Label _Label417;
		private FarPoint.Win.Spread.FpSpread _sprESOP;
		private FarPoint.Win.Spread.SheetView _sprESOP_Sheet1;
		private TextBox _txtTotalTaxAttributedAmt;
		private Label _lblITR3;
		private TabPage _TabPage32;
		private Label _Label379;
		private TextBox _txtTotalVDACG;
		private Label _Label155;
		private TextBox _txtTotalVDABP;
		private Label _Label252;
		private FarPoint.Win.Spread.FpSpread _sprVDA;
		private FarPoint.Win.Spread.SheetView _sprVDA_Sheet1;
		private Label _Label400;
		private Label _Label457;
		private TextBox _txtCGC3;
		private Label _Label458;
		private TextBox _txtCGC2;
		private Label _Label459;
		private TextBox _txtBTI4d;
		private Label _Label461;
		private TextBox _txtBTI4e;
		private Label _Label460;
		private FarPoint.Win.Spread.FpSpread _sprTCS;
		private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;
		private TabPage _TabPage1;
		private MaskedTextBox _mskDOBC;
		private TextBox _txtAggrPaymentTrans;
		private TextBox _txtNumberOfUsers;
		private Label _Label423;
		private Label _Label422;
		private Label _Label421;
		private ComboBox _cboSEP;
		private Label _Label419;
		private FarPoint.Win.Spread.FpSpread _sprclauseiv7provisio139iType;
		private FarPoint.Win.Spread.SheetView _sprclauseiv7provisio139iType_Sheet1;
		private ComboBox _cboclauseiv7provisio139i;
		private Label _Label420;
		private MaskedTextBox _mskForm10IEADate;
		private TextBox _txtForm10IEAAckNo;
		private Label _Label448;
		private ComboBox _cboNewTaxRegime;
		private ComboBox _cboSubResident;
		private GroupBox _grbnonResident;
		private Label _Label352;
		private ComboBox _cboNonResJuri;
		private Label _Label353;
		private TextBox _txtNonResPeriod;
		private TextBox _txtNonResTIN;
		private Label _Label354;
		private Label _Label29;
		private Label _Label228;
		private TextBox _txtNonResTIN2;
		private Label _Label203;
		private ComboBox _cboRep;
		private TextBox _txtReprAadhar;
		private Label _Label429;
		private Label _Label415;
		private TextBox _txtNoticeNumber;
		private ComboBox _cboElectric;
		private ComboBox _cboTravelExpenses;
		private ComboBox _cboDiposited1Crore;
		private TextBox _txtElectric;
		private TextBox _txtTravelExpenses;
		private TextBox _txtDiposited1Crore;
		private Label _Label410;
		private Label _Label411;
		private Label _Label412;
		private Label _Label413;
		private ComboBox _cboSevenProvo;
		private Label _Label414;
		private ComboBox _cboUnlisted;
		private ComboBox _cboDirector;
		private ComboBox _cboForeignExchangeFlag;
		private Label _Label351;
		private ComboBox _cboBenefitUs115HFlg;
		private ComboBox _cboResStatus;
		private ComboBox _cboRepCapacity;
		private Label _Label350;
		private FarPoint.Win.Spread.FpSpread _sprUnlisted;
		private FarPoint.Win.Spread.SheetView _sprUnlisted_Sheet1;
		private Label _Label16;
		private FarPoint.Win.Spread.FpSpread _sprDirector;
		private FarPoint.Win.Spread.SheetView _sprDirector_Sheet1;
		private Label _Label23;
		private TextBox _txtCountryCodeMobileNo2;
		private TextBox _txtCountryCodeMobileNo1;
		private Label _Label304;
		private TextBox _txtZipCode;
		private Label _Label302;
		private TextBox _txtAadharId;
		private Label _Label303;
		private TextBox _txtAadharNo;
		private Label _Label229;
		private MaskedTextBox _mskNoticeDate;
		private Label _Label33;
		private ComboBox _cboPEIndiaYes;
		private TextBox _txtIntermediaryCity;
		private TextBox _txtIntemediaryName;
		private CheckBox _chkERI;
		private Label _Label204;
		private ComboBox _cboCountry;
		private TextBox _txtEmail2;
		private Label _Label192;
		private TextBox _mskReprPAN;
		private TextBox _txtReprAddress;
		private Label _Label191;
		private TextBox _txtReprName;
		private Label _Label240;
		private Label _Label190;
		private Label _Label31;
		private ComboBox _cboReturnCode;
		private Label _Label230;
		private Label _Label166;
		private Label _Label209;
		private Label _Label1;
		private TextBox _txtFirstName;
		private Label _Label4;
		private TextBox _txtMobileNo2;
		private Label _Label5;
		private MaskedTextBox _mskDOB;
		private TextBox _txtMiddleName;
		private TextBox _txtLastName;
		private Label _Label7;
		private ComboBox _cboStatus;
		private Label _Label8;
		private Label _Label27;
		private TextBox _txtPAN;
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
		private Label _Label462;
		private Label _Label464;
		private TextBox _txtsebiRegnNo;
		private Label _Label463;
		private ComboBox _cboFiiFpiFlag;
		private Label _Label467;
		private TextBox _txtIncomeNotifiedPrYr89AOS;
		private Label _Label469;
		private Label _Label453;
		private Label _Label418;
		private TextBox _txtVerificationCity;
		private Label _Label465;
		private Label _Label466;
		private ComboBox _cboITRDueDate;
		private ComboBox _cboOutNewTax;
		private Label _Label468;
		private Label _Label470;
		private Label _Label472;
		private Label _Label471;
		private TextBox _txtLEIno;
		private MaskedTextBox _mskLEIDate;
		private TextBox _txtAuditReportUDIN;
		private Label _Label474;
		private TextBox _txtAuditReportAckNo;
		private Label _Label473;
		private TextBox _txt92EAckno;
		private Label _Label475;
		private TextBox _txtLifeIsur56xiii;
		private Label _Label476;
		private TextBox _txtBussTrust56xii;
		private Label _Label477;
		private Label _Label480;
		private FarPoint.Win.Spread.FpSpread _spr80U;
		private FarPoint.Win.Spread.SheetView _spr80U_Sheet1;
		private Label _Label479;
		private FarPoint.Win.Spread.FpSpread _spr80DD;
		private FarPoint.Win.Spread.SheetView _spr80DD_Sheet1;
		private Label _Label481;
		private FarPoint.Win.Spread.FpSpread _sprDeduction;
		private FarPoint.Win.Spread.SheetView _sprDeduction_Sheet1;
		private ToolTip _ToolTip2;
		private Label _Label511;
		private CheckBox _chk44ABOther;
		private CheckBox _chk44ABsales;
		private Label _Label513;
		private CheckBox _chk44BB;
		private CheckBox _chk44AE;
		private CheckBox _chk44ADA;
		private CheckBox _chk44AD;
		private FarPoint.Win.Spread.FpSpread _sprOSPTI;
		private FarPoint.Win.Spread.SheetView _sprOSPTI_Sheet1;
		private TextBox _txtWinningonlinegame;
		private Label _Label482;
		private TabPage _TabPage10;
		private TextBox _txt80GGCTotal;
		private TextBox _txt80GGCCash;
		private TextBox _txt80GGCOther;
		private TextBox _txt80GGCeligibleamt;
		private FarPoint.Win.Spread.FpSpread _spr80GGC;
		private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;
		private Label _Label478;
		private TextBox _txt80GGADonation;
		private TextBox _txt80GGACash;
		private TextBox _txt80GGAOthMode;
		private TextBox _txt80GGAEligibleDon;
		private Label _Label452;
		private FarPoint.Win.Spread.FpSpread _spr80GGA;
		private FarPoint.Win.Spread.SheetView _spr80GGA_Sheet1;
		private TextBox _txtTotalOthDonat80G;
		private TextBox _txtTotalCashDonat80G;
		private TextBox _txtOthDonationD;
		private TextBox _txtCashDonationd;
		private TextBox _txtOthDonationC;
		private TextBox _txtCashDonationC;
		private TextBox _txtCashDonationB;
		private TextBox _txtOthDonationB;
		private TextBox _txtOthDonationA;
		private TextBox _txtCashDonationA;
		private TextBox _txtTotalElgDonation;
		private TextBox _txtELgAmtDonationD;
		private TextBox _txtELgAmtDonationA;
		private TextBox _txtELgAmtDonationC;
		private TextBox _txtTotalDonations;
		private TextBox _txtELgAmtDonationB;
		private TextBox _txtAmtDonationD;
		private TextBox _txtAmtDonationC;
		private TextBox _txtAmtDonationA;
		private TextBox _txtAmtDonationB;
		private Label _Label269;
		private FarPoint.Win.Spread.FpSpread _sprSch10AA;
		private FarPoint.Win.Spread.SheetView _sprSch10AA_Sheet1;
		private TextBox _txtTotalSch10AA;
		private Label _Label267;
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
		private PictureBox _piclocknewregime;
		private CheckBox _chkprintdate;
		private CheckBox _ChkuploadITR;
		private Label _Label28;
		private Label _Label2;
		private FarPoint.Win.Spread.FpSpread _FpSpread1;
		private FarPoint.Win.Spread.SheetView _SheetView1;
		private Label _Label483;
		private TextBox _txtESOPDpiit;
		private Label _Label485;
		private TextBox _txtESOPPan;
		private Label _Label484;
		private ComboBox _cboCYLAFlag;
		private Label _Label486;
		private ComboBox _cboAuditAct;
		private Label _Label102;
		private Label _Label491;
		private Label _Label490;
		private Label _Label489;
		private Label _Label488;
		private Label _Label487;
		private Label _Label492;
		private CheckBox _ChkMultipleIncomeFromFirm;
		private CheckBox _chkEditGCSetoff;
		private CheckBox _chkPDF;

		internal virtual Panel Panel1
		{
			get
			{
				return _Panel1;
			}
			set
			{
				_Panel1 = value;
			}
		}
		internal virtual Panel Panel2
		{
			get
			{
				return _Panel2;
			}
			set
			{
				_Panel2 = value;
			}
		}
		internal virtual Label lblFillFrom
		{
			get
			{
				return _lblFillFrom;
			}
			set
			{
				_lblFillFrom = value;
			}
		}
		internal virtual TabPage TabPage2
		{
			get
			{
				return _TabPage2;
			}
			set
			{
				_TabPage2 = value;
			}
		}
		internal virtual Label Label142
		{
			get
			{
				return _Label142;
			}
			set
			{
				_Label142 = value;
			}
		}
		internal virtual TextBox txtLossesOfCrYear
		{
			get
			{
				return _txtLossesOfCrYear;
			}
			set
			{
				_txtLossesOfCrYear = value;
			}
		}
		internal virtual TextBox txtAggregateIncome
		{
			get
			{
				return _txtAggregateIncome;
			}
			set
			{
				_txtAggregateIncome = value;
			}
		}
		internal virtual Label Label34
		{
			get
			{
				return _Label34;
			}
			set
			{
				_Label34 = value;
			}
		}
		internal virtual Label Label222
		{
			get
			{
				return _Label222;
			}
			set
			{
				_Label222 = value;
			}
		}
		internal virtual Label Label35
		{
			get
			{
				return _Label35;
			}
			set
			{
				_Label35 = value;
			}
		}
		internal virtual Label Label36
		{
			get
			{
				return _Label36;
			}
			set
			{
				_Label36 = value;
			}
		}
		internal virtual Label Label44
		{
			get
			{
				return _Label44;
			}
			set
			{
				_Label44 = value;
			}
		}
		internal virtual Label Label45
		{
			get
			{
				return _Label45;
			}
			set
			{
				_Label45 = value;
			}
		}
		internal virtual Label Label46
		{
			get
			{
				return _Label46;
			}
			set
			{
				_Label46 = value;
			}
		}
		internal virtual Label Label47
		{
			get
			{
				return _Label47;
			}
			set
			{
				_Label47 = value;
			}
		}
		internal virtual Label Label48
		{
			get
			{
				return _Label48;
			}
			set
			{
				_Label48 = value;
			}
		}
		internal virtual Label Label49
		{
			get
			{
				return _Label49;
			}
			set
			{
				_Label49 = value;
			}
		}
		internal virtual TextBox txtAgriIncome
		{
			get
			{
				return _txtAgriIncome;
			}
			set
			{
				_txtAgriIncome = value;
			}
		}
		internal virtual Label Label50
		{
			get
			{
				return _Label50;
			}
			set
			{
				_Label50 = value;
			}
		}
		internal virtual TextBox txtSTCG30Per
		{
			get
			{
				return _txtSTCG30Per;
			}
			set
			{
				_txtSTCG30Per = value;
			}
		}
		internal virtual Label Label37
		{
			get
			{
				return _Label37;
			}
			set
			{
				_Label37 = value;
			}
		}
		internal virtual Label Label38
		{
			get
			{
				return _Label38;
			}
			set
			{
				_Label38 = value;
			}
		}
		internal virtual Label Label39
		{
			get
			{
				return _Label39;
			}
			set
			{
				_Label39 = value;
			}
		}
		internal virtual Label Label40
		{
			get
			{
				return _Label40;
			}
			set
			{
				_Label40 = value;
			}
		}
		internal virtual Label Label41
		{
			get
			{
				return _Label41;
			}
			set
			{
				_Label41 = value;
			}
		}
		internal virtual Label Label42
		{
			get
			{
				return _Label42;
			}
			set
			{
				_Label42 = value;
			}
		}
		internal virtual Label Label43
		{
			get
			{
				return _Label43;
			}
			set
			{
				_Label43 = value;
			}
		}
		internal virtual Label Label51
		{
			get
			{
				return _Label51;
			}
			set
			{
				_Label51 = value;
			}
		}
		internal virtual Label Label56
		{
			get
			{
				return _Label56;
			}
			set
			{
				_Label56 = value;
			}
		}
		internal virtual Label Label52
		{
			get
			{
				return _Label52;
			}
			set
			{
				_Label52 = value;
			}
		}
		internal virtual Label Label55
		{
			get
			{
				return _Label55;
			}
			set
			{
				_Label55 = value;
			}
		}
		internal virtual Label Label53
		{
			get
			{
				return _Label53;
			}
			set
			{
				_Label53 = value;
			}
		}
		internal virtual Label Label54
		{
			get
			{
				return _Label54;
			}
			set
			{
				_Label54 = value;
			}
		}
		internal virtual TabPage TabPage3
		{
			get
			{
				return _TabPage3;
			}
			set
			{
				_TabPage3 = value;
			}
		}
		internal virtual Label Label21
		{
			get
			{
				return _Label21;
			}
			set
			{
				_Label21 = value;
			}
		}
		internal virtual TabPage TabPage4
		{
			get
			{
				return _TabPage4;
			}
			set
			{
				_TabPage4 = value;
			}
		}
		internal virtual Label Label136
		{
			get
			{
				return _Label136;
			}
			set
			{
				_Label136 = value;
			}
		}
		internal virtual Label Label64
		{
			get
			{
				return _Label64;
			}
			set
			{
				_Label64 = value;
			}
		}
		internal virtual TextBox txtTRPAmount
		{
			get
			{
				return _txtTRPAmount;
			}
			set
			{
				_txtTRPAmount = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSalary_Sheet1
		{
			get
			{
				return _sprSalary_Sheet1;
			}
			set
			{
				_sprSalary_Sheet1 = value;
			}
		}
		internal virtual Label Label63
		{
			get
			{
				return _Label63;
			}
			set
			{
				_Label63 = value;
			}
		}
		internal virtual Label Label135
		{
			get
			{
				return _Label135;
			}
			set
			{
				_Label135 = value;
			}
		}
		internal virtual MaskedTextBox mskFormDate
		{
			get
			{
				return _mskFormDate;
			}
			set
			{
				_mskFormDate = value;
			}
		}
		internal virtual TextBox txtTRPName
		{
			get
			{
				return _txtTRPName;
			}
			set
			{
				_txtTRPName = value;
			}
		}
		internal virtual Label Label62
		{
			get
			{
				return _Label62;
			}
			set
			{
				_Label62 = value;
			}
		}
		internal virtual TextBox txtTRPIDNo
		{
			get
			{
				return _txtTRPIDNo;
			}
			set
			{
				_txtTRPIDNo = value;
			}
		}
		internal virtual Label Label134
		{
			get
			{
				return _Label134;
			}
			set
			{
				_Label134 = value;
			}
		}
		internal virtual Label Label133
		{
			get
			{
				return _Label133;
			}
			set
			{
				_Label133 = value;
			}
		}
		internal virtual TextBox txtVerificationPAN
		{
			get
			{
				return _txtVerificationPAN;
			}
			set
			{
				_txtVerificationPAN = value;
			}
		}
		internal virtual TextBox txtFatherName
		{
			get
			{
				return _txtFatherName;
			}
			set
			{
				_txtFatherName = value;
			}
		}
		internal virtual TextBox txtFullName
		{
			get
			{
				return _txtFullName;
			}
			set
			{
				_txtFullName = value;
			}
		}
		internal virtual Label Label131
		{
			get
			{
				return _Label131;
			}
			set
			{
				_Label131 = value;
			}
		}
		internal virtual Label Label122
		{
			get
			{
				return _Label122;
			}
			set
			{
				_Label122 = value;
			}
		}
		internal virtual Label Label123
		{
			get
			{
				return _Label123;
			}
			set
			{
				_Label123 = value;
			}
		}
		internal virtual Label Label129
		{
			get
			{
				return _Label129;
			}
			set
			{
				_Label129 = value;
			}
		}
		internal virtual TabPage TabPage5
		{
			get
			{
				return _TabPage5;
			}
			set
			{
				_TabPage5 = value;
			}
		}
		internal virtual TextBox txTownedPropertyValue
		{
			get
			{
				return _txTownedPropertyValue;
			}
			set
			{
				_txTownedPropertyValue = value;
			}
		}
		internal virtual Label Label65
		{
			get
			{
				return _Label65;
			}
			set
			{
				_Label65 = value;
			}
		}
		internal virtual TextBox txtHPPassInc
		{
			get
			{
				return _txtHPPassInc;
			}
			set
			{
				_txtHPPassInc = value;
			}
		}
		internal virtual TextBox txtTotalInterestPayable
		{
			get
			{
				return _txtTotalInterestPayable;
			}
			set
			{
				_txtTotalInterestPayable = value;
			}
		}
		internal virtual TextBox txtTotalAnnualLetableValue
		{
			get
			{
				return _txtTotalAnnualLetableValue;
			}
			set
			{
				_txtTotalAnnualLetableValue = value;
			}
		}
		internal virtual TextBox txtTotal30Perct
		{
			get
			{
				return _txtTotal30Perct;
			}
			set
			{
				_txtTotal30Perct = value;
			}
		}
		internal virtual TextBox txtRentUnrealised
		{
			get
			{
				return _txtRentUnrealised;
			}
			set
			{
				_txtRentUnrealised = value;
			}
		}
		internal virtual TextBox txtTotalBalance
		{
			get
			{
				return _txtTotalBalance;
			}
			set
			{
				_txtTotalBalance = value;
			}
		}
		internal virtual TextBox txtTaxesPaidToLA
		{
			get
			{
				return _txtTaxesPaidToLA;
			}
			set
			{
				_txtTaxesPaidToLA = value;
			}
		}
		internal virtual TextBox txtTotalBPlusC
		{
			get
			{
				return _txtTotalBPlusC;
			}
			set
			{
				_txtTotalBPlusC = value;
			}
		}
		internal virtual TextBox txtTotalHPIncome
		{
			get
			{
				return _txtTotalHPIncome;
			}
			set
			{
				_txtTotalHPIncome = value;
			}
		}
		internal virtual TabPage TabPage20
		{
			get
			{
				return _TabPage20;
			}
			set
			{
				_TabPage20 = value;
			}
		}
		internal virtual TextBox txtCapitalBalance
		{
			get
			{
				return _txtCapitalBalance;
			}
			set
			{
				_txtCapitalBalance = value;
			}
		}
		internal virtual TextBox txtTotalAmtOfShare
		{
			get
			{
				return _txtTotalAmtOfShare;
			}
			set
			{
				_txtTotalAmtOfShare = value;
			}
		}
		internal virtual Label Label164
		{
			get
			{
				return _Label164;
			}
			set
			{
				_Label164 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchIFPartenerDetail_Sheet1
		{
			get
			{
				return _sprSchIFPartenerDetail_Sheet1;
			}
			set
			{
				_sprSchIFPartenerDetail_Sheet1 = value;
			}
		}
		internal virtual TextBox txtNumberOfFirms
		{
			get
			{
				return _txtNumberOfFirms;
			}
			set
			{
				_txtNumberOfFirms = value;
			}
		}
		internal virtual Label Label165
		{
			get
			{
				return _Label165;
			}
			set
			{
				_Label165 = value;
			}
		}
		internal virtual Label Label163
		{
			get
			{
				return _Label163;
			}
			set
			{
				_Label163 = value;
			}
		}
		internal virtual TabPage TabPage6
		{
			get
			{
				return _TabPage6;
			}
			set
			{
				_TabPage6 = value;
			}
		}
		internal virtual TextBox txtTotalCGSTCG
		{
			get
			{
				return _txtTotalCGSTCG;
			}
			set
			{
				_txtTotalCGSTCG = value;
			}
		}
		internal virtual Label Label127
		{
			get
			{
				return _Label127;
			}
			set
			{
				_Label127 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
		{
			get
			{
				return _sprSTCG;
			}
			set
			{
				_sprSTCG = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
		{
			get
			{
				return _sprSTCG_Sheet1;
			}
			set
			{
				_sprSTCG_Sheet1 = value;
			}
		}
		internal virtual Label Label66
		{
			get
			{
				return _Label66;
			}
			set
			{
				_Label66 = value;
			}
		}
		internal virtual TabPage TabPage15
		{
			get
			{
				return _TabPage15;
			}
			set
			{
				_TabPage15 = value;
			}
		}
		internal virtual TextBox txtTotalLTCG
		{
			get
			{
				return _txtTotalLTCG;
			}
			set
			{
				_txtTotalLTCG = value;
			}
		}
		internal virtual Label Label126
		{
			get
			{
				return _Label126;
			}
			set
			{
				_Label126 = value;
			}
		}
		internal virtual Label Label77
		{
			get
			{
				return _Label77;
			}
			set
			{
				_Label77 = value;
			}
		}
		internal virtual TabPage TabPage16
		{
			get
			{
				return _TabPage16;
			}
			set
			{
				_TabPage16 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
		{
			get
			{
				return _sprSetOffCY;
			}
			set
			{
				_sprSetOffCY = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
		{
			get
			{
				return _sprSetOffCY_Sheet1;
			}
			set
			{
				_sprSetOffCY_Sheet1 = value;
			}
		}
		internal virtual Label Label108
		{
			get
			{
				return _Label108;
			}
			set
			{
				_Label108 = value;
			}
		}
		internal virtual TextBox txtTotalCG
		{
			get
			{
				return _txtTotalCG;
			}
			set
			{
				_txtTotalCG = value;
			}
		}
		internal virtual Label Label96
		{
			get
			{
				return _Label96;
			}
			set
			{
				_Label96 = value;
			}
		}
		internal virtual Label Label79
		{
			get
			{
				return _Label79;
			}
			set
			{
				_Label79 = value;
			}
		}
		internal virtual TextBox txtDeductPAN
		{
			get
			{
				return _txtDeductPAN;
			}
			set
			{
				_txtDeductPAN = value;
			}
		}
		internal virtual TextBox txtTotalDeductClaim
		{
			get
			{
				return _txtTotalDeductClaim;
			}
			set
			{
				_txtTotalDeductClaim = value;
			}
		}
		internal virtual Label Label78
		{
			get
			{
				return _Label78;
			}
			set
			{
				_Label78 = value;
			}
		}
		internal virtual TabPage TabPage7
		{
			get
			{
				return _TabPage7;
			}
			set
			{
				_TabPage7 = value;
			}
		}
		internal virtual TextBox txtOtherSourceIncome
		{
			get
			{
				return _txtOtherSourceIncome;
			}
			set
			{
				_txtOtherSourceIncome = value;
			}
		}
		internal virtual TextBox txtBalanceRaceHorseIncome
		{
			get
			{
				return _txtBalanceRaceHorseIncome;
			}
			set
			{
				_txtBalanceRaceHorseIncome = value;
			}
		}
		internal virtual Label Label67
		{
			get
			{
				return _Label67;
			}
			set
			{
				_Label67 = value;
			}
		}
		internal virtual TextBox txtDeductionSec57RaceHorse
		{
			get
			{
				return _txtDeductionSec57RaceHorse;
			}
			set
			{
				_txtDeductionSec57RaceHorse = value;
			}
		}
		internal virtual TextBox txtReceiptRaceHorse
		{
			get
			{
				return _txtReceiptRaceHorse;
			}
			set
			{
				_txtReceiptRaceHorse = value;
			}
		}
		internal virtual TextBox txtOtherIncomeOthSource
		{
			get
			{
				return _txtOtherIncomeOthSource;
			}
			set
			{
				_txtOtherIncomeOthSource = value;
			}
		}
		internal virtual Label Label161
		{
			get
			{
				return _Label161;
			}
			set
			{
				_Label161 = value;
			}
		}
		internal virtual Label Label160
		{
			get
			{
				return _Label160;
			}
			set
			{
				_Label160 = value;
			}
		}
		internal virtual Label Label144
		{
			get
			{
				return _Label144;
			}
			set
			{
				_Label144 = value;
			}
		}
		internal virtual Label Label159
		{
			get
			{
				return _Label159;
			}
			set
			{
				_Label159 = value;
			}
		}
		internal virtual Label Label158
		{
			get
			{
				return _Label158;
			}
			set
			{
				_Label158 = value;
			}
		}
		internal virtual Label Label157
		{
			get
			{
				return _Label157;
			}
			set
			{
				_Label157 = value;
			}
		}
		internal virtual TextBox txtDividendOthThan22e
		{
			get
			{
				return _txtDividendOthThan22e;
			}
			set
			{
				_txtDividendOthThan22e = value;
			}
		}
		internal virtual Label Label156
		{
			get
			{
				return _Label156;
			}
			set
			{
				_Label156 = value;
			}
		}
		internal virtual Label Label145
		{
			get
			{
				return _Label145;
			}
			set
			{
				_Label145 = value;
			}
		}
		internal virtual TextBox txtInterestIncome
		{
			get
			{
				return _txtInterestIncome;
			}
			set
			{
				_txtInterestIncome = value;
			}
		}
		internal virtual TextBox txtRentalIncome
		{
			get
			{
				return _txtRentalIncome;
			}
			set
			{
				_txtRentalIncome = value;
			}
		}
		internal virtual TextBox txtIncomeFrmOthSrc
		{
			get
			{
				return _txtIncomeFrmOthSrc;
			}
			set
			{
				_txtIncomeFrmOthSrc = value;
			}
		}
		internal virtual TextBox txtTotalSec57
		{
			get
			{
				return _txtTotalSec57;
			}
			set
			{
				_txtTotalSec57 = value;
			}
		}
		internal virtual TextBox txtDepreciationSec57
		{
			get
			{
				return _txtDepreciationSec57;
			}
			set
			{
				_txtDepreciationSec57 = value;
			}
		}
		internal virtual TextBox txtExpensesSec57
		{
			get
			{
				return _txtExpensesSec57;
			}
			set
			{
				_txtExpensesSec57 = value;
			}
		}
		internal virtual Label Label148
		{
			get
			{
				return _Label148;
			}
			set
			{
				_Label148 = value;
			}
		}
		internal virtual Label Label153
		{
			get
			{
				return _Label153;
			}
			set
			{
				_Label153 = value;
			}
		}
		internal virtual Label Label152
		{
			get
			{
				return _Label152;
			}
			set
			{
				_Label152 = value;
			}
		}
		internal virtual Label Label151
		{
			get
			{
				return _Label151;
			}
			set
			{
				_Label151 = value;
			}
		}
		internal virtual Label Label147
		{
			get
			{
				return _Label147;
			}
			set
			{
				_Label147 = value;
			}
		}
		internal virtual Label Label146
		{
			get
			{
				return _Label146;
			}
			set
			{
				_Label146 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff
		{
			get
			{
				return _sprCurrYearSetoff;
			}
			set
			{
				_sprCurrYearSetoff = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1
		{
			get
			{
				return _sprCurrYearSetoff_Sheet1;
			}
			set
			{
				_sprCurrYearSetoff_Sheet1 = value;
			}
		}
		internal virtual Label Label68
		{
			get
			{
				return _Label68;
			}
			set
			{
				_Label68 = value;
			}
		}
		internal virtual Label Label69
		{
			get
			{
				return _Label69;
			}
			set
			{
				_Label69 = value;
			}
		}
		internal virtual TabPage TabPage9
		{
			get
			{
				return _TabPage9;
			}
			set
			{
				_TabPage9 = value;
			}
		}
		internal virtual TextBox txtTotalDeduction
		{
			get
			{
				return _txtTotalDeduction;
			}
			set
			{
				_txtTotalDeduction = value;
			}
		}
		internal virtual Label Label176
		{
			get
			{
				return _Label176;
			}
			set
			{
				_Label176 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprBfCfLosses
		{
			get
			{
				return _sprBfCfLosses;
			}
			set
			{
				_sprBfCfLosses = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet1
		{
			get
			{
				return _sprBfCfLosses_Sheet1;
			}
			set
			{
				_sprBfCfLosses_Sheet1 = value;
			}
		}
		internal virtual Label Label173
		{
			get
			{
				return _Label173;
			}
			set
			{
				_Label173 = value;
			}
		}
		internal virtual TabPage TabPage11
		{
			get
			{
				return _TabPage11;
			}
			set
			{
				_TabPage11 = value;
			}
		}
		internal virtual TextBox txtISchEITotal
		{
			get
			{
				return _txtISchEITotal;
			}
			set
			{
				_txtISchEITotal = value;
			}
		}
		internal virtual Label Label73
		{
			get
			{
				return _Label73;
			}
			set
			{
				_Label73 = value;
			}
		}
		internal virtual Label Label72
		{
			get
			{
				return _Label72;
			}
			set
			{
				_Label72 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprMinorIncome_Sheet1
		{
			get
			{
				return _sprMinorIncome_Sheet1;
			}
			set
			{
				_sprMinorIncome_Sheet1 = value;
			}
		}
		internal virtual Label Label71
		{
			get
			{
				return _Label71;
			}
			set
			{
				_Label71 = value;
			}
		}
		internal virtual Label Label194
		{
			get
			{
				return _Label194;
			}
			set
			{
				_Label194 = value;
			}
		}
		internal virtual Label Label193
		{
			get
			{
				return _Label193;
			}
			set
			{
				_Label193 = value;
			}
		}
		internal virtual Label Label186
		{
			get
			{
				return _Label186;
			}
			set
			{
				_Label186 = value;
			}
		}
		internal virtual TabPage TabPage12
		{
			get
			{
				return _TabPage12;
			}
			set
			{
				_TabPage12 = value;
			}
		}
		internal virtual Label Label172
		{
			get
			{
				return _Label172;
			}
			set
			{
				_Label172 = value;
			}
		}
		internal virtual Label Label171
		{
			get
			{
				return _Label171;
			}
			set
			{
				_Label171 = value;
			}
		}
		internal virtual TextBox txtTotalAdvanceTax
		{
			get
			{
				return _txtTotalAdvanceTax;
			}
			set
			{
				_txtTotalAdvanceTax = value;
			}
		}
		internal virtual Label Label109
		{
			get
			{
				return _Label109;
			}
			set
			{
				_Label109 = value;
			}
		}
		internal virtual Label Label196
		{
			get
			{
				return _Label196;
			}
			set
			{
				_Label196 = value;
			}
		}
		internal virtual Label Label76
		{
			get
			{
				return _Label76;
			}
			set
			{
				_Label76 = value;
			}
		}
		internal virtual TextBox txtIncChargableSal
		{
			get
			{
				return _txtIncChargableSal;
			}
			set
			{
				_txtIncChargableSal = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
		{
			get
			{
				return _sprTDS16A_Sheet1;
			}
			set
			{
				_sprTDS16A_Sheet1 = value;
			}
		}
		internal virtual Label Label75
		{
			get
			{
				return _Label75;
			}
			set
			{
				_Label75 = value;
			}
		}
		internal virtual Label Label195
		{
			get
			{
				return _Label195;
			}
			set
			{
				_Label195 = value;
			}
		}
		internal virtual Label Label74
		{
			get
			{
				return _Label74;
			}
			set
			{
				_Label74 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprTDS16_Sheet1
		{
			get
			{
				return _sprTDS16_Sheet1;
			}
			set
			{
				_sprTDS16_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
		{
			get
			{
				return _sprAdvanceTax_Sheet1;
			}
			set
			{
				_sprAdvanceTax_Sheet1 = value;
			}
		}
		internal virtual TabPage TabPage13
		{
			get
			{
				return _TabPage13;
			}
			set
			{
				_TabPage13 = value;
			}
		}
		internal virtual ComboBox cboTR
		{
			get
			{
				return _cboTR;
			}
			set
			{
				_cboTR = value;
			}
		}
		internal virtual Label Label115
		{
			get
			{
				return _Label115;
			}
			set
			{
				_Label115 = value;
			}
		}
		internal virtual Label Label219
		{
			get
			{
				return _Label219;
			}
			set
			{
				_Label219 = value;
			}
		}
		internal virtual TextBox txtTotalTaxRefund
		{
			get
			{
				return _txtTotalTaxRefund;
			}
			set
			{
				_txtTotalTaxRefund = value;
			}
		}
		internal virtual Label Label221
		{
			get
			{
				return _Label221;
			}
			set
			{
				_Label221 = value;
			}
		}
		internal virtual Label Label218
		{
			get
			{
				return _Label218;
			}
			set
			{
				_Label218 = value;
			}
		}
		internal virtual TextBox txtTxReliefUS90A
		{
			get
			{
				return _txtTxReliefUS90A;
			}
			set
			{
				_txtTxReliefUS90A = value;
			}
		}
		internal virtual TextBox txtTotTaxOnFSI
		{
			get
			{
				return _txtTotTaxOnFSI;
			}
			set
			{
				_txtTotTaxOnFSI = value;
			}
		}
		internal virtual Label Label114
		{
			get
			{
				return _Label114;
			}
			set
			{
				_Label114 = value;
			}
		}
		internal virtual Label Label3
		{
			get
			{
				return _Label3;
			}
			set
			{
				_Label3 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
		{
			get
			{
				return _sprITR2SchdTR_Sheet1;
			}
			set
			{
				_sprITR2SchdTR_Sheet1 = value;
			}
		}
		internal virtual Label Label200
		{
			get
			{
				return _Label200;
			}
			set
			{
				_Label200 = value;
			}
		}
		internal virtual Label Label198
		{
			get
			{
				return _Label198;
			}
			set
			{
				_Label198 = value;
			}
		}
		internal virtual TabPage TabPage18
		{
			get
			{
				return _TabPage18;
			}
			set
			{
				_TabPage18 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
		{
			get
			{
				return _sprITR2SchFAF_Sheet1;
			}
			set
			{
				_sprITR2SchFAF_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
		{
			get
			{
				return _sprITR2SchFAE_Sheet1;
			}
			set
			{
				_sprITR2SchFAE_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1
		{
			get
			{
				return _sprITR2SchFAD_Sheet1;
			}
			set
			{
				_sprITR2SchFAD_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
		{
			get
			{
				return _sprITR2SchFAC_Sheet1;
			}
			set
			{
				_sprITR2SchFAC_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
		{
			get
			{
				return _sprITR2SchFAB_Sheet1;
			}
			set
			{
				_sprITR2SchFAB_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
		{
			get
			{
				return _sprSchITR2FAA_Sheet1;
			}
			set
			{
				_sprSchITR2FAA_Sheet1 = value;
			}
		}
		internal virtual Label Label121
		{
			get
			{
				return _Label121;
			}
			set
			{
				_Label121 = value;
			}
		}
		internal virtual Label Label120
		{
			get
			{
				return _Label120;
			}
			set
			{
				_Label120 = value;
			}
		}
		internal virtual Label Label119
		{
			get
			{
				return _Label119;
			}
			set
			{
				_Label119 = value;
			}
		}
		internal virtual Label Label118
		{
			get
			{
				return _Label118;
			}
			set
			{
				_Label118 = value;
			}
		}
		internal virtual Label Label117
		{
			get
			{
				return _Label117;
			}
			set
			{
				_Label117 = value;
			}
		}
		internal virtual Label Label116
		{
			get
			{
				return _Label116;
			}
			set
			{
				_Label116 = value;
			}
		}
		internal virtual Label Label113
		{
			get
			{
				return _Label113;
			}
			set
			{
				_Label113 = value;
			}
		}
		internal virtual TabPage TabPage19
		{
			get
			{
				return _TabPage19;
			}
			set
			{
				_TabPage19 = value;
			}
		}
		internal virtual Label Label132
		{
			get
			{
				return _Label132;
			}
			set
			{
				_Label132 = value;
			}
		}
		internal virtual Label Label128
		{
			get
			{
				return _Label128;
			}
			set
			{
				_Label128 = value;
			}
		}
		internal virtual ComboBox cboSch5A
		{
			get
			{
				return _cboSch5A;
			}
			set
			{
				_cboSch5A = value;
			}
		}
		internal virtual Label Label124
		{
			get
			{
				return _Label124;
			}
			set
			{
				_Label124 = value;
			}
		}
		internal virtual Label Label220
		{
			get
			{
				return _Label220;
			}
			set
			{
				_Label220 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2Sch5A
		{
			get
			{
				return _sprITR2Sch5A;
			}
			set
			{
				_sprITR2Sch5A = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2Sch5A_Sheet1
		{
			get
			{
				return _sprITR2Sch5A_Sheet1;
			}
			set
			{
				_sprITR2Sch5A_Sheet1 = value;
			}
		}
		internal virtual TabPage TabPage14
		{
			get
			{
				return _TabPage14;
			}
			set
			{
				_TabPage14 = value;
			}
		}
		internal virtual Label Label125
		{
			get
			{
				return _Label125;
			}
			set
			{
				_Label125 = value;
			}
		}
		internal virtual TabPage TabPage21
		{
			get
			{
				return _TabPage21;
			}
			set
			{
				_TabPage21 = value;
			}
		}
		internal virtual Label Label197
		{
			get
			{
				return _Label197;
			}
			set
			{
				_Label197 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSCHAMT_Sheet1
		{
			get
			{
				return _sprSCHAMT_Sheet1;
			}
			set
			{
				_sprSCHAMT_Sheet1 = value;
			}
		}
		internal virtual Label Label199
		{
			get
			{
				return _Label199;
			}
			set
			{
				_Label199 = value;
			}
		}
		internal virtual TabPage TabPage22
		{
			get
			{
				return _TabPage22;
			}
			set
			{
				_TabPage22 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread spr80ICIE
		{
			get
			{
				return _spr80ICIE;
			}
			set
			{
				_spr80ICIE = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView spr80ICIE_Sheet1
		{
			get
			{
				return _spr80ICIE_Sheet1;
			}
			set
			{
				_spr80ICIE_Sheet1 = value;
			}
		}
		internal virtual Label Label202
		{
			get
			{
				return _Label202;
			}
			set
			{
				_Label202 = value;
			}
		}
		internal virtual Label Label205
		{
			get
			{
				return _Label205;
			}
			set
			{
				_Label205 = value;
			}
		}
		internal virtual ComboBox cboSec44AAYesNo
		{
			get
			{
				return _cboSec44AAYesNo;
			}
			set
			{
				_cboSec44AAYesNo = value;
			}
		}
		internal virtual Label Label206
		{
			get
			{
				return _Label206;
			}
			set
			{
				_Label206 = value;
			}
		}
		internal virtual Label Label208
		{
			get
			{
				return _Label208;
			}
			set
			{
				_Label208 = value;
			}
		}
		internal virtual Label Label207
		{
			get
			{
				return _Label207;
			}
			set
			{
				_Label207 = value;
			}
		}
		internal virtual MaskedTextBox mskFurnishingDate
		{
			get
			{
				return _mskFurnishingDate;
			}
			set
			{
				_mskFurnishingDate = value;
			}
		}
		internal virtual Label Label210
		{
			get
			{
				return _Label210;
			}
			set
			{
				_Label210 = value;
			}
		}
		internal virtual ComboBox cboAccountant
		{
			get
			{
				return _cboAccountant;
			}
			set
			{
				_cboAccountant = value;
			}
		}
		internal virtual Label Label215
		{
			get
			{
				return _Label215;
			}
			set
			{
				_Label215 = value;
			}
		}
		internal virtual Label Label214
		{
			get
			{
				return _Label214;
			}
			set
			{
				_Label214 = value;
			}
		}
		internal virtual Label Label213
		{
			get
			{
				return _Label213;
			}
			set
			{
				_Label213 = value;
			}
		}
		internal virtual Label Label212
		{
			get
			{
				return _Label212;
			}
			set
			{
				_Label212 = value;
			}
		}
		internal virtual Label Label211
		{
			get
			{
				return _Label211;
			}
			set
			{
				_Label211 = value;
			}
		}
		internal virtual MaskedTextBox mskDateofAuditReport1
		{
			get
			{
				return _mskDateofAuditReport1;
			}
			set
			{
				_mskDateofAuditReport1 = value;
			}
		}
		internal virtual TextBox mskAudFrmPAN
		{
			get
			{
				return _mskAudFrmPAN;
			}
			set
			{
				_mskAudFrmPAN = value;
			}
		}
		internal virtual TextBox txtAuditorNameProprietorshipFirm
		{
			get
			{
				return _txtAuditorNameProprietorshipFirm;
			}
			set
			{
				_txtAuditorNameProprietorshipFirm = value;
			}
		}
		internal virtual TextBox txtAuditorMembershipNo
		{
			get
			{
				return _txtAuditorMembershipNo;
			}
			set
			{
				_txtAuditorMembershipNo = value;
			}
		}
		internal virtual ComboBox cboAuditSec
		{
			get
			{
				return _cboAuditSec;
			}
			set
			{
				_cboAuditSec = value;
			}
		}
		internal virtual Label Label216
		{
			get
			{
				return _Label216;
			}
			set
			{
				_Label216 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprAuditSec_Sheet1
		{
			get
			{
				return _sprAuditSec_Sheet1;
			}
			set
			{
				_sprAuditSec_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1
		{
			get
			{
				return _sprBusinessActivity_Sheet1;
			}
			set
			{
				_sprBusinessActivity_Sheet1 = value;
			}
		}
		internal virtual Label Label223
		{
			get
			{
				return _Label223;
			}
			set
			{
				_Label223 = value;
			}
		}
		internal virtual TabPage TabPage24
		{
			get
			{
				return _TabPage24;
			}
			set
			{
				_TabPage24 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprBalanceSheet
		{
			get
			{
				return _sprBalanceSheet;
			}
			set
			{
				_sprBalanceSheet = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1
		{
			get
			{
				return _sprBalanceSheet_Sheet1;
			}
			set
			{
				_sprBalanceSheet_Sheet1 = value;
			}
		}
		internal virtual Label lblBS
		{
			get
			{
				return _lblBS;
			}
			set
			{
				_lblBS = value;
			}
		}
		internal virtual TabPage TabPage25
		{
			get
			{
				return _TabPage25;
			}
			set
			{
				_TabPage25 = value;
			}
		}
		internal virtual Label lblPL
		{
			get
			{
				return _lblPL;
			}
			set
			{
				_lblPL = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprPLAccount_Sheet1
		{
			get
			{
				return _sprPLAccount_Sheet1;
			}
			set
			{
				_sprPLAccount_Sheet1 = value;
			}
		}
		internal virtual TabPage TabPage26
		{
			get
			{
				return _TabPage26;
			}
			set
			{
				_TabPage26 = value;
			}
		}
		internal virtual Label Label237
		{
			get
			{
				return _Label237;
			}
			set
			{
				_Label237 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprOI
		{
			get
			{
				return _sprOI;
			}
			set
			{
				_sprOI = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOI_Sheet1
		{
			get
			{
				return _sprOI_Sheet1;
			}
			set
			{
				_sprOI_Sheet1 = value;
			}
		}
		internal virtual TabPage TabPage27
		{
			get
			{
				return _TabPage27;
			}
			set
			{
				_TabPage27 = value;
			}
		}
		internal virtual Label Label239
		{
			get
			{
				return _Label239;
			}
			set
			{
				_Label239 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprGoodsTraded_Sheet1
		{
			get
			{
				return _sprGoodsTraded_Sheet1;
			}
			set
			{
				_sprGoodsTraded_Sheet1 = value;
			}
		}
		internal virtual Label Label241
		{
			get
			{
				return _Label241;
			}
			set
			{
				_Label241 = value;
			}
		}
		internal virtual Label Label242
		{
			get
			{
				return _Label242;
			}
			set
			{
				_Label242 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprRawmaterial_Sheet1
		{
			get
			{
				return _sprRawmaterial_Sheet1;
			}
			set
			{
				_sprRawmaterial_Sheet1 = value;
			}
		}
		internal virtual Label Label243
		{
			get
			{
				return _Label243;
			}
			set
			{
				_Label243 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprFinishedProduct_Sheet1
		{
			get
			{
				return _sprFinishedProduct_Sheet1;
			}
			set
			{
				_sprFinishedProduct_Sheet1 = value;
			}
		}
		internal virtual Label Label244
		{
			get
			{
				return _Label244;
			}
			set
			{
				_Label244 = value;
			}
		}
		internal virtual Label Label61
		{
			get
			{
				return _Label61;
			}
			set
			{
				_Label61 = value;
			}
		}
		internal virtual Label Label59
		{
			get
			{
				return _Label59;
			}
			set
			{
				_Label59 = value;
			}
		}
		internal virtual Label Label60
		{
			get
			{
				return _Label60;
			}
			set
			{
				_Label60 = value;
			}
		}
		internal virtual Label Label58
		{
			get
			{
				return _Label58;
			}
			set
			{
				_Label58 = value;
			}
		}
		internal virtual Label Label57
		{
			get
			{
				return _Label57;
			}
			set
			{
				_Label57 = value;
			}
		}
		internal virtual Label Label245
		{
			get
			{
				return _Label245;
			}
			set
			{
				_Label245 = value;
			}
		}
		internal virtual Label Label247
		{
			get
			{
				return _Label247;
			}
			set
			{
				_Label247 = value;
			}
		}
		internal virtual Label Label246
		{
			get
			{
				return _Label246;
			}
			set
			{
				_Label246 = value;
			}
		}
		internal virtual Label Label248
		{
			get
			{
				return _Label248;
			}
			set
			{
				_Label248 = value;
			}
		}
		internal virtual TextBox txtBPIncome
		{
			get
			{
				return _txtBPIncome;
			}
			set
			{
				_txtBPIncome = value;
			}
		}
		internal virtual Label Label249
		{
			get
			{
				return _Label249;
			}
			set
			{
				_Label249 = value;
			}
		}
		internal virtual Label Label251
		{
			get
			{
				return _Label251;
			}
			set
			{
				_Label251 = value;
			}
		}
		internal virtual Label Label250
		{
			get
			{
				return _Label250;
			}
			set
			{
				_Label250 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
		{
			get
			{
				return _sprValidation_Sheet1;
			}
			set
			{
				_sprValidation_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSch80IB
		{
			get
			{
				return _sprSch80IB;
			}
			set
			{
				_sprSch80IB = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSch80IB_Sheet1
		{
			get
			{
				return _sprSch80IB_Sheet1;
			}
			set
			{
				_sprSch80IB_Sheet1 = value;
			}
		}
		internal virtual TabPage TabPage28
		{
			get
			{
				return _TabPage28;
			}
			set
			{
				_TabPage28 = value;
			}
		}
		internal virtual Label Label263
		{
			get
			{
				return _Label263;
			}
			set
			{
				_Label263 = value;
			}
		}
		internal virtual Label Label264
		{
			get
			{
				return _Label264;
			}
			set
			{
				_Label264 = value;
			}
		}
		internal virtual TabPage TabPage23
		{
			get
			{
				return _TabPage23;
			}
			set
			{
				_TabPage23 = value;
			}
		}
		internal virtual Label Label265
		{
			get
			{
				return _Label265;
			}
			set
			{
				_Label265 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchUD_Sheet1
		{
			get
			{
				return _sprSchUD_Sheet1;
			}
			set
			{
				_sprSchUD_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1
		{
			get
			{
				return _sprSetoffBfLosses_Sheet1;
			}
			set
			{
				_sprSetoffBfLosses_Sheet1 = value;
			}
		}
		internal virtual TextBox txtUD5
		{
			get
			{
				return _txtUD5;
			}
			set
			{
				_txtUD5 = value;
			}
		}
		internal virtual TextBox txtUD6
		{
			get
			{
				return _txtUD6;
			}
			set
			{
				_txtUD6 = value;
			}
		}
		internal virtual TextBox txtUD4
		{
			get
			{
				return _txtUD4;
			}
			set
			{
				_txtUD4 = value;
			}
		}
		internal virtual TextBox txtUD3
		{
			get
			{
				return _txtUD3;
			}
			set
			{
				_txtUD3 = value;
			}
		}
		internal virtual TextBox txtUD2
		{
			get
			{
				return _txtUD2;
			}
			set
			{
				_txtUD2 = value;
			}
		}
		internal virtual TextBox txtUD1
		{
			get
			{
				return _txtUD1;
			}
			set
			{
				_txtUD1 = value;
			}
		}
		internal virtual Label Label174
		{
			get
			{
				return _Label174;
			}
			set
			{
				_Label174 = value;
			}
		}
		internal virtual Label Label178
		{
			get
			{
				return _Label178;
			}
			set
			{
				_Label178 = value;
			}
		}
		internal virtual TabPage TabPage8
		{
			get
			{
				return _TabPage8;
			}
			set
			{
				_TabPage8 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
		{
			get
			{
				return _sprSchBP_Sheet1;
			}
			set
			{
				_sprSchBP_Sheet1 = value;
			}
		}
		internal virtual Label Label179
		{
			get
			{
				return _Label179;
			}
			set
			{
				_Label179 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
		{
			get
			{
				return _sprBPSetOff;
			}
			set
			{
				_sprBPSetOff = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
		{
			get
			{
				return _sprBPSetOff_Sheet1;
			}
			set
			{
				_sprBPSetOff_Sheet1 = value;
			}
		}
		internal virtual TextBox txtNetTotalFromBP
		{
			get
			{
				return _txtNetTotalFromBP;
			}
			set
			{
				_txtNetTotalFromBP = value;
			}
		}
		internal virtual Label Label270
		{
			get
			{
				return _Label270;
			}
			set
			{
				_Label270 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprDPM_Sheet1
		{
			get
			{
				return _sprDPM_Sheet1;
			}
			set
			{
				_sprDPM_Sheet1 = value;
			}
		}
		internal virtual Label Label167
		{
			get
			{
				return _Label167;
			}
			set
			{
				_Label167 = value;
			}
		}
		internal virtual Label Label168
		{
			get
			{
				return _Label168;
			}
			set
			{
				_Label168 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprDOA_Sheet1
		{
			get
			{
				return _sprDOA_Sheet1;
			}
			set
			{
				_sprDOA_Sheet1 = value;
			}
		}
		internal virtual TabPage TabPage17
		{
			get
			{
				return _TabPage17;
			}
			set
			{
				_TabPage17 = value;
			}
		}
		internal virtual Label Label169
		{
			get
			{
				return _Label169;
			}
			set
			{
				_Label169 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprDEP_Sheet1
		{
			get
			{
				return _sprDEP_Sheet1;
			}
			set
			{
				_sprDEP_Sheet1 = value;
			}
		}
		internal virtual Label Label170
		{
			get
			{
				return _Label170;
			}
			set
			{
				_Label170 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprDCG
		{
			get
			{
				return _sprDCG;
			}
			set
			{
				_sprDCG = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprDCG_Sheet1
		{
			get
			{
				return _sprDCG_Sheet1;
			}
			set
			{
				_sprDCG_Sheet1 = value;
			}
		}
		internal virtual Label Label271
		{
			get
			{
				return _Label271;
			}
			set
			{
				_Label271 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprDeduction35
		{
			get
			{
				return _sprDeduction35;
			}
			set
			{
				_sprDeduction35 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1
		{
			get
			{
				return _sprDeduction35_Sheet1;
			}
			set
			{
				_sprDeduction35_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
		{
			get
			{
				return _sprLTCG_Sheet1;
			}
			set
			{
				_sprLTCG_Sheet1 = value;
			}
		}
		internal virtual Label Label80
		{
			get
			{
				return _Label80;
			}
			set
			{
				_Label80 = value;
			}
		}
		internal virtual Label Label81
		{
			get
			{
				return _Label81;
			}
			set
			{
				_Label81 = value;
			}
		}
		internal virtual Label Label82
		{
			get
			{
				return _Label82;
			}
			set
			{
				_Label82 = value;
			}
		}
		internal virtual Label Label83
		{
			get
			{
				return _Label83;
			}
			set
			{
				_Label83 = value;
			}
		}
		internal virtual Label Label84
		{
			get
			{
				return _Label84;
			}
			set
			{
				_Label84 = value;
			}
		}
		internal virtual Label Label254
		{
			get
			{
				return _Label254;
			}
			set
			{
				_Label254 = value;
			}
		}
		internal virtual Label Label85
		{
			get
			{
				return _Label85;
			}
			set
			{
				_Label85 = value;
			}
		}
		internal virtual Label Label162
		{
			get
			{
				return _Label162;
			}
			set
			{
				_Label162 = value;
			}
		}
		internal virtual Label Label86
		{
			get
			{
				return _Label86;
			}
			set
			{
				_Label86 = value;
			}
		}
		internal virtual Label Label87
		{
			get
			{
				return _Label87;
			}
			set
			{
				_Label87 = value;
			}
		}
		internal virtual Label Label227
		{
			get
			{
				return _Label227;
			}
			set
			{
				_Label227 = value;
			}
		}
		internal virtual Label Label88
		{
			get
			{
				return _Label88;
			}
			set
			{
				_Label88 = value;
			}
		}
		internal virtual Label Label89
		{
			get
			{
				return _Label89;
			}
			set
			{
				_Label89 = value;
			}
		}
		internal virtual Label Label90
		{
			get
			{
				return _Label90;
			}
			set
			{
				_Label90 = value;
			}
		}
		internal virtual Label Label226
		{
			get
			{
				return _Label226;
			}
			set
			{
				_Label226 = value;
			}
		}
		internal virtual Label Label91
		{
			get
			{
				return _Label91;
			}
			set
			{
				_Label91 = value;
			}
		}
		internal virtual Label Label225
		{
			get
			{
				return _Label225;
			}
			set
			{
				_Label225 = value;
			}
		}
		internal virtual Label Label92
		{
			get
			{
				return _Label92;
			}
			set
			{
				_Label92 = value;
			}
		}
		internal virtual Label Label93
		{
			get
			{
				return _Label93;
			}
			set
			{
				_Label93 = value;
			}
		}
		internal virtual Label Label94
		{
			get
			{
				return _Label94;
			}
			set
			{
				_Label94 = value;
			}
		}
		internal virtual Label Label95
		{
			get
			{
				return _Label95;
			}
			set
			{
				_Label95 = value;
			}
		}
		internal virtual Label Label107
		{
			get
			{
				return _Label107;
			}
			set
			{
				_Label107 = value;
			}
		}
		internal virtual Label Label106
		{
			get
			{
				return _Label106;
			}
			set
			{
				_Label106 = value;
			}
		}
		internal virtual Label Label105
		{
			get
			{
				return _Label105;
			}
			set
			{
				_Label105 = value;
			}
		}
		internal virtual Label Label104
		{
			get
			{
				return _Label104;
			}
			set
			{
				_Label104 = value;
			}
		}
		internal virtual Label Label103
		{
			get
			{
				return _Label103;
			}
			set
			{
				_Label103 = value;
			}
		}
		internal virtual Label Label101
		{
			get
			{
				return _Label101;
			}
			set
			{
				_Label101 = value;
			}
		}
		internal virtual Label Label100
		{
			get
			{
				return _Label100;
			}
			set
			{
				_Label100 = value;
			}
		}
		internal virtual Label Label290
		{
			get
			{
				return _Label290;
			}
			set
			{
				_Label290 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread s
		{
			get
			{
				return _s;
			}
			set
			{
				_s = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1
		{
			get
			{
				return _sprITR2SchFAG_Sheet1;
			}
			set
			{
				_sprITR2SchFAG_Sheet1 = value;
			}
		}
		internal virtual Label Label291
		{
			get
			{
				return _Label291;
			}
			set
			{
				_Label291 = value;
			}
		}
		internal virtual GroupBox grbTenant
		{
			get
			{
				return _grbTenant;
			}
			set
			{
				_grbTenant = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
		{
			get
			{
				return _sprTenantDetails_Sheet1;
			}
			set
			{
				_sprTenantDetails_Sheet1 = value;
			}
		}
		internal virtual GroupBox grpITR2CoOwnProperty
		{
			get
			{
				return _grpITR2CoOwnProperty;
			}
			set
			{
				_grpITR2CoOwnProperty = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
		{
			get
			{
				return _sprITR2CoOwnerProp_Sheet1;
			}
			set
			{
				_sprITR2CoOwnerProp_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
		{
			get
			{
				return _sprITR2SchdFSI_Sheet1;
			}
			set
			{
				_sprITR2SchdFSI_Sheet1 = value;
			}
		}
		internal virtual ContextMenuStrip mnuOption
		{
			get
			{
				return _mnuOption;
			}
			set
			{
				_mnuOption = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
		{
			get
			{
				return _sprSchBA_Sheet1;
			}
			set
			{
				_sprSchBA_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
		{
			get
			{
				return _sprHouseProperty_Sheet1;
			}
			set
			{
				_sprHouseProperty_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC16_Sheet1
		{
			get
			{
				return _sprSchAMTC16_Sheet1;
			}
			set
			{
				_sprSchAMTC16_Sheet1 = value;
			}
		}
		internal virtual Label Label32
		{
			get
			{
				return _Label32;
			}
			set
			{
				_Label32 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchICDS_Sheet1
		{
			get
			{
				return _sprSchICDS_Sheet1;
			}
			set
			{
				_sprSchICDS_Sheet1 = value;
			}
		}
		internal virtual Label Label238
		{
			get
			{
				return _Label238;
			}
			set
			{
				_Label238 = value;
			}
		}
		internal virtual TextBox txtSchICDSTotal
		{
			get
			{
				return _txtSchICDSTotal;
			}
			set
			{
				_txtSchICDSTotal = value;
			}
		}
		internal virtual Label Label253
		{
			get
			{
				return _Label253;
			}
			set
			{
				_Label253 = value;
			}
		}
		internal virtual TextBox txtSchPTIIncome
		{
			get
			{
				return _txtSchPTIIncome;
			}
			set
			{
				_txtSchPTIIncome = value;
			}
		}
		internal virtual TextBox txtSchPTITDS
		{
			get
			{
				return _txtSchPTITDS;
			}
			set
			{
				_txtSchPTITDS = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprPTI_Sheet1
		{
			get
			{
				return _sprPTI_Sheet1;
			}
			set
			{
				_sprPTI_Sheet1 = value;
			}
		}
		internal virtual Label Label292
		{
			get
			{
				return _Label292;
			}
			set
			{
				_Label292 = value;
			}
		}
		internal virtual Label Label287
		{
			get
			{
				return _Label287;
			}
			set
			{
				_Label287 = value;
			}
		}
		internal virtual Label Label286
		{
			get
			{
				return _Label286;
			}
			set
			{
				_Label286 = value;
			}
		}
		internal virtual Label Label30
		{
			get
			{
				return _Label30;
			}
			set
			{
				_Label30 = value;
			}
		}
		internal virtual Label Label289
		{
			get
			{
				return _Label289;
			}
			set
			{
				_Label289 = value;
			}
		}
		internal virtual Label Label282
		{
			get
			{
				return _Label282;
			}
			set
			{
				_Label282 = value;
			}
		}
		internal virtual Label Label281
		{
			get
			{
				return _Label281;
			}
			set
			{
				_Label281 = value;
			}
		}
		internal virtual Label Label280
		{
			get
			{
				return _Label280;
			}
			set
			{
				_Label280 = value;
			}
		}
		internal virtual Label Label279
		{
			get
			{
				return _Label279;
			}
			set
			{
				_Label279 = value;
			}
		}
		internal virtual Label Label284
		{
			get
			{
				return _Label284;
			}
			set
			{
				_Label284 = value;
			}
		}
		internal virtual Label Label283
		{
			get
			{
				return _Label283;
			}
			set
			{
				_Label283 = value;
			}
		}
		internal virtual Label Label177
		{
			get
			{
				return _Label177;
			}
			set
			{
				_Label177 = value;
			}
		}
		internal virtual Label Label295
		{
			get
			{
				return _Label295;
			}
			set
			{
				_Label295 = value;
			}
		}
		internal virtual Label Label293
		{
			get
			{
				return _Label293;
			}
			set
			{
				_Label293 = value;
			}
		}
		internal virtual TextBox txtScheduleAL
		{
			get
			{
				return _txtScheduleAL;
			}
			set
			{
				_txtScheduleAL = value;
			}
		}
		internal virtual Label Label298
		{
			get
			{
				return _Label298;
			}
			set
			{
				_Label298 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprImmovableAsset_Sheet1
		{
			get
			{
				return _sprImmovableAsset_Sheet1;
			}
			set
			{
				_sprImmovableAsset_Sheet1 = value;
			}
		}
		internal virtual Label Label299
		{
			get
			{
				return _Label299;
			}
			set
			{
				_Label299 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprAOPDetails_Sheet1
		{
			get
			{
				return _sprAOPDetails_Sheet1;
			}
			set
			{
				_sprAOPDetails_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSchAlMobable
		{
			get
			{
				return _sprSchAlMobable;
			}
			set
			{
				_sprSchAlMobable = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchAlMobable_Sheet1
		{
			get
			{
				return _sprSchAlMobable_Sheet1;
			}
			set
			{
				_sprSchAlMobable_Sheet1 = value;
			}
		}
		internal virtual TextBox txtAuditFirmRegNo
		{
			get
			{
				return _txtAuditFirmRegNo;
			}
			set
			{
				_txtAuditFirmRegNo = value;
			}
		}
		internal virtual Label Label301
		{
			get
			{
				return _Label301;
			}
			set
			{
				_Label301 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
		{
			get
			{
				return _sprBankForeign_Sheet1;
			}
			set
			{
				_sprBankForeign_Sheet1 = value;
			}
		}
		internal virtual Label Label256
		{
			get
			{
				return _Label256;
			}
			set
			{
				_Label256 = value;
			}
		}
		internal virtual MaskedTextBox msk92E
		{
			get
			{
				return _msk92E;
			}
			set
			{
				_msk92E = value;
			}
		}
		internal virtual CheckBox chk92E
		{
			get
			{
				return _chk92E;
			}
			set
			{
				_chk92E = value;
			}
		}
		internal virtual Label Label305
		{
			get
			{
				return _Label305;
			}
			set
			{
				_Label305 = value;
			}
		}
		internal virtual Label Label110
		{
			get
			{
				return _Label110;
			}
			set
			{
				_Label110 = value;
			}
		}
		internal virtual Label Label307
		{
			get
			{
				return _Label307;
			}
			set
			{
				_Label307 = value;
			}
		}
		internal virtual Label Label308
		{
			get
			{
				return _Label308;
			}
			set
			{
				_Label308 = value;
			}
		}
		internal virtual Label Label309
		{
			get
			{
				return _Label309;
			}
			set
			{
				_Label309 = value;
			}
		}
		internal virtual Label Label310
		{
			get
			{
				return _Label310;
			}
			set
			{
				_Label310 = value;
			}
		}
		internal virtual Label Label311
		{
			get
			{
				return _Label311;
			}
			set
			{
				_Label311 = value;
			}
		}
		internal virtual TextBox txtSchICDSTotalNegative
		{
			get
			{
				return _txtSchICDSTotalNegative;
			}
			set
			{
				_txtSchICDSTotalNegative = value;
			}
		}
		internal virtual TextBox txtSTCGDTAARate
		{
			get
			{
				return _txtSTCGDTAARate;
			}
			set
			{
				_txtSTCGDTAARate = value;
			}
		}
		internal virtual Label Label312
		{
			get
			{
				return _Label312;
			}
			set
			{
				_Label312 = value;
			}
		}
		internal virtual Label Label313
		{
			get
			{
				return _Label313;
			}
			set
			{
				_Label313 = value;
			}
		}
		internal virtual TextBox txtLTCGDTAARate
		{
			get
			{
				return _txtLTCGDTAARate;
			}
			set
			{
				_txtLTCGDTAARate = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOtherAllowanceDetails_Sheet1
		{
			get
			{
				return _sprOtherAllowanceDetails_Sheet1;
			}
			set
			{
				_sprOtherAllowanceDetails_Sheet1 = value;
			}
		}
		internal virtual TextBox txtTotalSTCGDTAA
		{
			get
			{
				return _txtTotalSTCGDTAA;
			}
			set
			{
				_txtTotalSTCGDTAA = value;
			}
		}
		internal virtual Label Label314
		{
			get
			{
				return _Label314;
			}
			set
			{
				_Label314 = value;
			}
		}
		internal virtual TextBox txtSTCGNotChargeableToTaxDTAA
		{
			get
			{
				return _txtSTCGNotChargeableToTaxDTAA;
			}
			set
			{
				_txtSTCGNotChargeableToTaxDTAA = value;
			}
		}
		internal virtual Label Label315
		{
			get
			{
				return _Label315;
			}
			set
			{
				_Label315 = value;
			}
		}
		internal virtual Label Label316
		{
			get
			{
				return _Label316;
			}
			set
			{
				_Label316 = value;
			}
		}
		internal virtual Label Label317
		{
			get
			{
				return _Label317;
			}
			set
			{
				_Label317 = value;
			}
		}
		internal virtual TextBox txtLTCGNotChargeableTaxDTAA
		{
			get
			{
				return _txtLTCGNotChargeableTaxDTAA;
			}
			set
			{
				_txtLTCGNotChargeableTaxDTAA = value;
			}
		}
		internal virtual Label Label318
		{
			get
			{
				return _Label318;
			}
			set
			{
				_Label318 = value;
			}
		}
		internal virtual TextBox txtTotalLTCGDTAA
		{
			get
			{
				return _txtTotalLTCGDTAA;
			}
			set
			{
				_txtTotalLTCGDTAA = value;
			}
		}
		internal virtual Label Label319
		{
			get
			{
				return _Label319;
			}
			set
			{
				_Label319 = value;
			}
		}
		internal virtual Label Label320
		{
			get
			{
				return _Label320;
			}
			set
			{
				_Label320 = value;
			}
		}
		internal virtual Label Label143
		{
			get
			{
				return _Label143;
			}
			set
			{
				_Label143 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54_Sheet1
		{
			get
			{
				return _sprCGDeduction54_Sheet1;
			}
			set
			{
				_sprCGDeduction54_Sheet1 = value;
			}
		}
		internal virtual Label Label322
		{
			get
			{
				return _Label322;
			}
			set
			{
				_Label322 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54B_Sheet1
		{
			get
			{
				return _sprCGDeduction54B_Sheet1;
			}
			set
			{
				_sprCGDeduction54B_Sheet1 = value;
			}
		}
		internal virtual Label Label324
		{
			get
			{
				return _Label324;
			}
			set
			{
				_Label324 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54D_Sheet1
		{
			get
			{
				return _sprCGDeduction54D_Sheet1;
			}
			set
			{
				_sprCGDeduction54D_Sheet1 = value;
			}
		}
		internal virtual Label Label326
		{
			get
			{
				return _Label326;
			}
			set
			{
				_Label326 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1
		{
			get
			{
				return _sprCGDeduction54EC_Sheet1;
			}
			set
			{
				_sprCGDeduction54EC_Sheet1 = value;
			}
		}
		internal virtual Label Label330
		{
			get
			{
				return _Label330;
			}
			set
			{
				_Label330 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54F_Sheet1
		{
			get
			{
				return _sprCGDeduction54F_Sheet1;
			}
			set
			{
				_sprCGDeduction54F_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54G_Sheet1
		{
			get
			{
				return _sprCGDeduction54G_Sheet1;
			}
			set
			{
				_sprCGDeduction54G_Sheet1 = value;
			}
		}
		internal virtual Label Label332
		{
			get
			{
				return _Label332;
			}
			set
			{
				_Label332 = value;
			}
		}
		internal virtual Label Label334
		{
			get
			{
				return _Label334;
			}
			set
			{
				_Label334 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54GA_Sheet1
		{
			get
			{
				return _sprCGDeduction54GA_Sheet1;
			}
			set
			{
				_sprCGDeduction54GA_Sheet1 = value;
			}
		}
		internal virtual Label Label345
		{
			get
			{
				return _Label345;
			}
			set
			{
				_Label345 = value;
			}
		}
		internal virtual Label Label346
		{
			get
			{
				return _Label346;
			}
			set
			{
				_Label346 = value;
			}
		}
		internal virtual Label Label348
		{
			get
			{
				return _Label348;
			}
			set
			{
				_Label348 = value;
			}
		}
		internal virtual Label Label347
		{
			get
			{
				return _Label347;
			}
			set
			{
				_Label347 = value;
			}
		}
		internal virtual Label Label343
		{
			get
			{
				return _Label343;
			}
			set
			{
				_Label343 = value;
			}
		}
		internal virtual Label Label344
		{
			get
			{
				return _Label344;
			}
			set
			{
				_Label344 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1
		{
			get
			{
				return _sprOtherExemptDetails_Sheet1;
			}
			set
			{
				_sprOtherExemptDetails_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction115F_Sheet1
		{
			get
			{
				return _sprCGDeduction115F_Sheet1;
			}
			set
			{
				_sprCGDeduction115F_Sheet1 = value;
			}
		}
		internal virtual Label Label336
		{
			get
			{
				return _Label336;
			}
			set
			{
				_Label336 = value;
			}
		}
		internal virtual Label Label338
		{
			get
			{
				return _Label338;
			}
			set
			{
				_Label338 = value;
			}
		}
		internal virtual Label Label339
		{
			get
			{
				return _Label339;
			}
			set
			{
				_Label339 = value;
			}
		}
		internal virtual ComboBox cboCapacity
		{
			get
			{
				return _cboCapacity;
			}
			set
			{
				_cboCapacity = value;
			}
		}
		internal virtual Label Label355
		{
			get
			{
				return _Label355;
			}
			set
			{
				_Label355 = value;
			}
		}
		internal virtual Label Label356
		{
			get
			{
				return _Label356;
			}
			set
			{
				_Label356 = value;
			}
		}
		internal virtual Label Label357
		{
			get
			{
				return _Label357;
			}
			set
			{
				_Label357 = value;
			}
		}
		internal virtual Label Label358
		{
			get
			{
				return _Label358;
			}
			set
			{
				_Label358 = value;
			}
		}
		internal virtual GroupBox grbSal172
		{
			get
			{
				return _grbSal172;
			}
			set
			{
				_grbSal172 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSal172_Sheet1
		{
			get
			{
				return _sprSal172_Sheet1;
			}
			set
			{
				_sprSal172_Sheet1 = value;
			}
		}
		internal virtual GroupBox grbSal173
		{
			get
			{
				return _grbSal173;
			}
			set
			{
				_grbSal173 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSal173_Sheet1
		{
			get
			{
				return _sprSal173_Sheet1;
			}
			set
			{
				_sprSal173_Sheet1 = value;
			}
		}
		internal virtual GroupBox grbSal171
		{
			get
			{
				return _grbSal171;
			}
			set
			{
				_grbSal171 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprsal171_Sheet1
		{
			get
			{
				return _sprsal171_Sheet1;
			}
			set
			{
				_sprsal171_Sheet1 = value;
			}
		}
		internal virtual Label Label294
		{
			get
			{
				return _Label294;
			}
			set
			{
				_Label294 = value;
			}
		}
		internal virtual Label Label359
		{
			get
			{
				return _Label359;
			}
			set
			{
				_Label359 = value;
			}
		}
		internal virtual Label Label396
		{
			get
			{
				return _Label396;
			}
			set
			{
				_Label396 = value;
			}
		}
		internal virtual Label Label395
		{
			get
			{
				return _Label395;
			}
			set
			{
				_Label395 = value;
			}
		}
		internal virtual Label Label394
		{
			get
			{
				return _Label394;
			}
			set
			{
				_Label394 = value;
			}
		}
		internal virtual Label Label360
		{
			get
			{
				return _Label360;
			}
			set
			{
				_Label360 = value;
			}
		}
		internal virtual Label Label361
		{
			get
			{
				return _Label361;
			}
			set
			{
				_Label361 = value;
			}
		}
		internal virtual Label Label139
		{
			get
			{
				return _Label139;
			}
			set
			{
				_Label139 = value;
			}
		}
		internal virtual Label Label137
		{
			get
			{
				return _Label137;
			}
			set
			{
				_Label137 = value;
			}
		}
		internal virtual Label Label140
		{
			get
			{
				return _Label140;
			}
			set
			{
				_Label140 = value;
			}
		}
		internal virtual Label Label368
		{
			get
			{
				return _Label368;
			}
			set
			{
				_Label368 = value;
			}
		}
		internal virtual Label Label367
		{
			get
			{
				return _Label367;
			}
			set
			{
				_Label367 = value;
			}
		}
		internal virtual Label Label365
		{
			get
			{
				return _Label365;
			}
			set
			{
				_Label365 = value;
			}
		}
		internal virtual Label Label364
		{
			get
			{
				return _Label364;
			}
			set
			{
				_Label364 = value;
			}
		}
		internal virtual Label Label363
		{
			get
			{
				return _Label363;
			}
			set
			{
				_Label363 = value;
			}
		}
		internal virtual Label Label362
		{
			get
			{
				return _Label362;
			}
			set
			{
				_Label362 = value;
			}
		}
		internal virtual Label Label150
		{
			get
			{
				return _Label150;
			}
			set
			{
				_Label150 = value;
			}
		}
		internal virtual Label Label175
		{
			get
			{
				return _Label175;
			}
			set
			{
				_Label175 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1
		{
			get
			{
				return _sprOSOther_Sheet1;
			}
			set
			{
				_sprOSOther_Sheet1 = value;
			}
		}
		internal virtual Label Label138
		{
			get
			{
				return _Label138;
			}
			set
			{
				_Label138 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1
		{
			get
			{
				return _sprOSSI_Sheet1;
			}
			set
			{
				_sprOSSI_Sheet1 = value;
			}
		}
		internal virtual Label Label378
		{
			get
			{
				return _Label378;
			}
			set
			{
				_Label378 = value;
			}
		}
		internal virtual Label Label377
		{
			get
			{
				return _Label377;
			}
			set
			{
				_Label377 = value;
			}
		}
		internal virtual Label Label376
		{
			get
			{
				return _Label376;
			}
			set
			{
				_Label376 = value;
			}
		}
		internal virtual TextBox txtOSPFTax
		{
			get
			{
				return _txtOSPFTax;
			}
			set
			{
				_txtOSPFTax = value;
			}
		}
		internal virtual Label Label375
		{
			get
			{
				return _Label375;
			}
			set
			{
				_Label375 = value;
			}
		}
		internal virtual Label Label374
		{
			get
			{
				return _Label374;
			}
			set
			{
				_Label374 = value;
			}
		}
		internal virtual Label Label373
		{
			get
			{
				return _Label373;
			}
			set
			{
				_Label373 = value;
			}
		}
		internal virtual Label Label372
		{
			get
			{
				return _Label372;
			}
			set
			{
				_Label372 = value;
			}
		}
		internal virtual Label Label371
		{
			get
			{
				return _Label371;
			}
			set
			{
				_Label371 = value;
			}
		}
		internal virtual Label Label370
		{
			get
			{
				return _Label370;
			}
			set
			{
				_Label370 = value;
			}
		}
		internal virtual Label Label369
		{
			get
			{
				return _Label369;
			}
			set
			{
				_Label369 = value;
			}
		}
		internal virtual Label Label366
		{
			get
			{
				return _Label366;
			}
			set
			{
				_Label366 = value;
			}
		}
		internal virtual Label Label234
		{
			get
			{
				return _Label234;
			}
			set
			{
				_Label234 = value;
			}
		}
		internal virtual Label Label233
		{
			get
			{
				return _Label233;
			}
			set
			{
				_Label233 = value;
			}
		}
		internal virtual Label Label232
		{
			get
			{
				return _Label232;
			}
			set
			{
				_Label232 = value;
			}
		}
		internal virtual Label Label149
		{
			get
			{
				return _Label149;
			}
			set
			{
				_Label149 = value;
			}
		}
		internal virtual Label Label154
		{
			get
			{
				return _Label154;
			}
			set
			{
				_Label154 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView spr80RA_Sheet1
		{
			get
			{
				return _spr80RA_Sheet1;
			}
			set
			{
				_spr80RA_Sheet1 = value;
			}
		}
		internal virtual TextBox txt80RAOthMode
		{
			get
			{
				return _txt80RAOthMode;
			}
			set
			{
				_txt80RAOthMode = value;
			}
		}
		internal virtual TextBox txt80RACash
		{
			get
			{
				return _txt80RACash;
			}
			set
			{
				_txt80RACash = value;
			}
		}
		internal virtual TextBox txt80RAEligibleDon
		{
			get
			{
				return _txt80RAEligibleDon;
			}
			set
			{
				_txt80RAEligibleDon = value;
			}
		}
		internal virtual TextBox txt8RADonation
		{
			get
			{
				return _txt8RADonation;
			}
			set
			{
				_txt8RADonation = value;
			}
		}
		internal virtual Label Label235
		{
			get
			{
				return _Label235;
			}
			set
			{
				_Label235 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
		{
			get
			{
				return _sprEmtDTAA_Sheet1;
			}
			set
			{
				_sprEmtDTAA_Sheet1 = value;
			}
		}
		internal virtual Label Label236
		{
			get
			{
				return _Label236;
			}
			set
			{
				_Label236 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
		{
			get
			{
				return _sprEIagri_Sheet1;
			}
			set
			{
				_sprEIagri_Sheet1 = value;
			}
		}
		internal virtual Label Label188
		{
			get
			{
				return _Label188;
			}
			set
			{
				_Label188 = value;
			}
		}
		internal virtual Label Label296
		{
			get
			{
				return _Label296;
			}
			set
			{
				_Label296 = value;
			}
		}
		internal virtual Label Label349
		{
			get
			{
				return _Label349;
			}
			set
			{
				_Label349 = value;
			}
		}
		internal virtual Label Label306
		{
			get
			{
				return _Label306;
			}
			set
			{
				_Label306 = value;
			}
		}
		internal virtual Label Label297
		{
			get
			{
				return _Label297;
			}
			set
			{
				_Label297 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
		{
			get
			{
				return _sprSchITR2FA4_Sheet1;
			}
			set
			{
				_sprSchITR2FA4_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
		{
			get
			{
				return _sprSchITR2FA3_Sheet1;
			}
			set
			{
				_sprSchITR2FA3_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
		{
			get
			{
				return _sprSchITR2FA2_Sheet1;
			}
			set
			{
				_sprSchITR2FA2_Sheet1 = value;
			}
		}
		internal virtual TabPage TabPage29
		{
			get
			{
				return _TabPage29;
			}
			set
			{
				_TabPage29 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprManuAc_Sheet1
		{
			get
			{
				return _sprManuAc_Sheet1;
			}
			set
			{
				_sprManuAc_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprTrading_Sheet1
		{
			get
			{
				return _sprTrading_Sheet1;
			}
			set
			{
				_sprTrading_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
		{
			get
			{
				return _sprSTCGLand_Sheet1;
			}
			set
			{
				_sprSTCGLand_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
		{
			get
			{
				return _sprLTCGLand_Sheet1;
			}
			set
			{
				_sprLTCGLand_Sheet1 = value;
			}
		}
		internal virtual GroupBox grbITRDetails
		{
			get
			{
				return _grbITRDetails;
			}
			set
			{
				_grbITRDetails = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
		{
			get
			{
				return _sprITRDetails_Sheet1;
			}
			set
			{
				_sprITRDetails_Sheet1 = value;
			}
		}
		internal virtual TextBox txtITRDetails
		{
			get
			{
				return _txtITRDetails;
			}
			set
			{
				_txtITRDetails = value;
			}
		}
		internal virtual TextBox txtHPArrears
		{
			get
			{
				return _txtHPArrears;
			}
			set
			{
				_txtHPArrears = value;
			}
		}
		internal virtual Label Label328
		{
			get
			{
				return _Label328;
			}
			set
			{
				_Label328 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
		{
			get
			{
				return _sprOSAccruDtls;
			}
			set
			{
				_sprOSAccruDtls = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
		{
			get
			{
				return _sprOSAccruDtls_Sheet1;
			}
			set
			{
				_sprOSAccruDtls_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprGST_Sheet1
		{
			get
			{
				return _sprGST_Sheet1;
			}
			set
			{
				_sprGST_Sheet1 = value;
			}
		}
		internal virtual Label Label329
		{
			get
			{
				return _Label329;
			}
			set
			{
				_Label329 = value;
			}
		}
		internal virtual Label Label217
		{
			get
			{
				return _Label217;
			}
			set
			{
				_Label217 = value;
			}
		}
		internal virtual TextBox txtDeemedTot115JC
		{
			get
			{
				return _txtDeemedTot115JC;
			}
			set
			{
				_txtDeemedTot115JC = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprAuditReport_Sheet1
		{
			get
			{
				return _sprAuditReport_Sheet1;
			}
			set
			{
				_sprAuditReport_Sheet1 = value;
			}
		}
		internal virtual Label Label6
		{
			get
			{
				return _Label6;
			}
			set
			{
				_Label6 = value;
			}
		}
		internal virtual Label Label224
		{
			get
			{
				return _Label224;
			}
			set
			{
				_Label224 = value;
			}
		}
		internal virtual TabPage TabPage30
		{
			get
			{
				return _TabPage30;
			}
			set
			{
				_TabPage30 = value;
			}
		}
		internal virtual TabPage TabPage31
		{
			get
			{
				return _TabPage31;
			}
			set
			{
				_TabPage31 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
		{
			get
			{
				return _sprCG115AD_Sheet1;
			}
			set
			{
				_sprCG115AD_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
		{
			get
			{
				return _sprCG112A_Sheet1;
			}
			set
			{
				_sprCG112A_Sheet1 = value;
			}
		}
		internal virtual Label Label408
		{
			get
			{
				return _Label408;
			}
			set
			{
				_Label408 = value;
			}
		}
		internal virtual Label Label409
		{
			get
			{
				return _Label409;
			}
			set
			{
				_Label409 = value;
			}
		}
		internal virtual ComboBox cboInterstAOPFlag
		{
			get
			{
				return _cboInterstAOPFlag;
			}
			set
			{
				_cboInterstAOPFlag = value;
			}
		}
		internal virtual Label Label257
		{
			get
			{
				return _Label257;
			}
			set
			{
				_Label257 = value;
			}
		}
		internal virtual Label Label288
		{
			get
			{
				return _Label288;
			}
			set
			{
				_Label288 = value;
			}
		}
		internal virtual Label Label300
		{
			get
			{
				return _Label300;
			}
			set
			{
				_Label300 = value;
			}
		}
		internal virtual Label Label382
		{
			get
			{
				return _Label382;
			}
			set
			{
				_Label382 = value;
			}
		}
		internal virtual Label Label381
		{
			get
			{
				return _Label381;
			}
			set
			{
				_Label381 = value;
			}
		}
		internal virtual Label Label380
		{
			get
			{
				return _Label380;
			}
			set
			{
				_Label380 = value;
			}
		}
		internal virtual ComboBox cboAgrOFAllPayMade
		{
			get
			{
				return _cboAgrOFAllPayMade;
			}
			set
			{
				_cboAgrOFAllPayMade = value;
			}
		}
		internal virtual ComboBox cboAgrOFAllAmtsRcvd
		{
			get
			{
				return _cboAgrOFAllAmtsRcvd;
			}
			set
			{
				_cboAgrOFAllAmtsRcvd = value;
			}
		}
		internal virtual ComboBox cboTotalSalesExcOneCr
		{
			get
			{
				return _cboTotalSalesExcOneCr;
			}
			set
			{
				_cboTotalSalesExcOneCr = value;
			}
		}
		internal virtual TextBox txtAudFrmAadhaar
		{
			get
			{
				return _txtAudFrmAadhaar;
			}
			set
			{
				_txtAudFrmAadhaar = value;
			}
		}
		internal virtual Label Label383
		{
			get
			{
				return _Label383;
			}
			set
			{
				_Label383 = value;
			}
		}
		internal virtual TextBox txtEligibleAmountOfDedn
		{
			get
			{
				return _txtEligibleAmountOfDedn;
			}
			set
			{
				_txtEligibleAmountOfDedn = value;
			}
		}
		internal virtual Label Label180
		{
			get
			{
				return _Label180;
			}
			set
			{
				_Label180 = value;
			}
		}
		internal virtual Label Label262
		{
			get
			{
				return _Label262;
			}
			set
			{
				_Label262 = value;
			}
		}
		internal virtual Label Label430
		{
			get
			{
				return _Label430;
			}
			set
			{
				_Label430 = value;
			}
		}
		internal virtual Label Label431
		{
			get
			{
				return _Label431;
			}
			set
			{
				_Label431 = value;
			}
		}
		internal virtual Label Label432
		{
			get
			{
				return _Label432;
			}
			set
			{
				_Label432 = value;
			}
		}
		internal virtual Label Label433
		{
			get
			{
				return _Label433;
			}
			set
			{
				_Label433 = value;
			}
		}
		internal virtual Label Label434
		{
			get
			{
				return _Label434;
			}
			set
			{
				_Label434 = value;
			}
		}
		internal virtual Label Label435
		{
			get
			{
				return _Label435;
			}
			set
			{
				_Label435 = value;
			}
		}
		internal virtual Label Label436
		{
			get
			{
				return _Label436;
			}
			set
			{
				_Label436 = value;
			}
		}
		internal virtual Label Label437
		{
			get
			{
				return _Label437;
			}
			set
			{
				_Label437 = value;
			}
		}
		internal virtual Label Label438
		{
			get
			{
				return _Label438;
			}
			set
			{
				_Label438 = value;
			}
		}
		internal virtual Label Label439
		{
			get
			{
				return _Label439;
			}
			set
			{
				_Label439 = value;
			}
		}
		internal virtual Label Label440
		{
			get
			{
				return _Label440;
			}
			set
			{
				_Label440 = value;
			}
		}
		internal virtual Label Label441
		{
			get
			{
				return _Label441;
			}
			set
			{
				_Label441 = value;
			}
		}
		internal virtual Label Label442
		{
			get
			{
				return _Label442;
			}
			set
			{
				_Label442 = value;
			}
		}
		internal virtual Label Label443
		{
			get
			{
				return _Label443;
			}
			set
			{
				_Label443 = value;
			}
		}
		internal virtual Label Label444
		{
			get
			{
				return _Label444;
			}
			set
			{
				_Label444 = value;
			}
		}
		internal virtual Label Label445
		{
			get
			{
				return _Label445;
			}
			set
			{
				_Label445 = value;
			}
		}
		internal virtual Label Label231
		{
			get
			{
				return _Label231;
			}
			set
			{
				_Label231 = value;
			}
		}
		internal virtual TextBox txtFMV112A
		{
			get
			{
				return _txtFMV112A;
			}
			set
			{
				_txtFMV112A = value;
			}
		}
		internal virtual Label Label266
		{
			get
			{
				return _Label266;
			}
			set
			{
				_Label266 = value;
			}
		}
		internal virtual Label Label268
		{
			get
			{
				return _Label268;
			}
			set
			{
				_Label268 = value;
			}
		}
		internal virtual Label Label321
		{
			get
			{
				return _Label321;
			}
			set
			{
				_Label321 = value;
			}
		}
		internal virtual Label Label323
		{
			get
			{
				return _Label323;
			}
			set
			{
				_Label323 = value;
			}
		}
		internal virtual Label Label325
		{
			get
			{
				return _Label325;
			}
			set
			{
				_Label325 = value;
			}
		}
		internal virtual Label Label327
		{
			get
			{
				return _Label327;
			}
			set
			{
				_Label327 = value;
			}
		}
		internal virtual Label Label331
		{
			get
			{
				return _Label331;
			}
			set
			{
				_Label331 = value;
			}
		}
		internal virtual Label Label333
		{
			get
			{
				return _Label333;
			}
			set
			{
				_Label333 = value;
			}
		}
		internal virtual TextBox txtBalance112A
		{
			get
			{
				return _txtBalance112A;
			}
			set
			{
				_txtBalance112A = value;
			}
		}
		internal virtual TextBox txtCostAcqWithoutIndx112A
		{
			get
			{
				return _txtCostAcqWithoutIndx112A;
			}
			set
			{
				_txtCostAcqWithoutIndx112A = value;
			}
		}
		internal virtual TextBox txtAcquisitionCost112A
		{
			get
			{
				return _txtAcquisitionCost112A;
			}
			set
			{
				_txtAcquisitionCost112A = value;
			}
		}
		internal virtual TextBox txtLTCGBeforelowerB1B2112A
		{
			get
			{
				return _txtLTCGBeforelowerB1B2112A;
			}
			set
			{
				_txtLTCGBeforelowerB1B2112A = value;
			}
		}
		internal virtual TextBox txtFairMktValueCapAst112A
		{
			get
			{
				return _txtFairMktValueCapAst112A;
			}
			set
			{
				_txtFairMktValueCapAst112A = value;
			}
		}
		internal virtual TextBox txtExpExclCnctTransfer112A
		{
			get
			{
				return _txtExpExclCnctTransfer112A;
			}
			set
			{
				_txtExpExclCnctTransfer112A = value;
			}
		}
		internal virtual TextBox txtDeductions112A
		{
			get
			{
				return _txtDeductions112A;
			}
			set
			{
				_txtDeductions112A = value;
			}
		}
		internal virtual TextBox txtSaleValue112A
		{
			get
			{
				return _txtSaleValue112A;
			}
			set
			{
				_txtSaleValue112A = value;
			}
		}
		internal virtual Label Label447
		{
			get
			{
				return _Label447;
			}
			set
			{
				_Label447 = value;
			}
		}
		internal virtual ComboBox cboBankFlag
		{
			get
			{
				return _cboBankFlag;
			}
			set
			{
				_cboBankFlag = value;
			}
		}
		internal virtual Label Label285
		{
			get
			{
				return _Label285;
			}
			set
			{
				_Label285 = value;
			}
		}
		internal virtual Label Label397
		{
			get
			{
				return _Label397;
			}
			set
			{
				_Label397 = value;
			}
		}
		internal virtual Label Label398
		{
			get
			{
				return _Label398;
			}
			set
			{
				_Label398 = value;
			}
		}
		internal virtual Label Label399
		{
			get
			{
				return _Label399;
			}
			set
			{
				_Label399 = value;
			}
		}
		internal virtual Label Label401
		{
			get
			{
				return _Label401;
			}
			set
			{
				_Label401 = value;
			}
		}
		internal virtual Label Label402
		{
			get
			{
				return _Label402;
			}
			set
			{
				_Label402 = value;
			}
		}
		internal virtual Label Label403
		{
			get
			{
				return _Label403;
			}
			set
			{
				_Label403 = value;
			}
		}
		internal virtual Label Label404
		{
			get
			{
				return _Label404;
			}
			set
			{
				_Label404 = value;
			}
		}
		internal virtual Label Label405
		{
			get
			{
				return _Label405;
			}
			set
			{
				_Label405 = value;
			}
		}
		internal virtual Label Label407
		{
			get
			{
				return _Label407;
			}
			set
			{
				_Label407 = value;
			}
		}
		internal virtual TextBox txtBalance115AD
		{
			get
			{
				return _txtBalance115AD;
			}
			set
			{
				_txtBalance115AD = value;
			}
		}
		internal virtual TextBox txtCostAcqWithoutIndx115AD
		{
			get
			{
				return _txtCostAcqWithoutIndx115AD;
			}
			set
			{
				_txtCostAcqWithoutIndx115AD = value;
			}
		}
		internal virtual TextBox txtAcquisitionCost115AD
		{
			get
			{
				return _txtAcquisitionCost115AD;
			}
			set
			{
				_txtAcquisitionCost115AD = value;
			}
		}
		internal virtual TextBox txtLTCGBeforelowerB1B2115AD
		{
			get
			{
				return _txtLTCGBeforelowerB1B2115AD;
			}
			set
			{
				_txtLTCGBeforelowerB1B2115AD = value;
			}
		}
		internal virtual TextBox txtFairMktValueCapAst115AD
		{
			get
			{
				return _txtFairMktValueCapAst115AD;
			}
			set
			{
				_txtFairMktValueCapAst115AD = value;
			}
		}
		internal virtual TextBox txtFMV115AD
		{
			get
			{
				return _txtFMV115AD;
			}
			set
			{
				_txtFMV115AD = value;
			}
		}
		internal virtual TextBox txtExpExclCnctTransfer115AD
		{
			get
			{
				return _txtExpExclCnctTransfer115AD;
			}
			set
			{
				_txtExpExclCnctTransfer115AD = value;
			}
		}
		internal virtual TextBox txtDeductions115AD
		{
			get
			{
				return _txtDeductions115AD;
			}
			set
			{
				_txtDeductions115AD = value;
			}
		}
		internal virtual TextBox txtSaleValue115AD
		{
			get
			{
				return _txtSaleValue115AD;
			}
			set
			{
				_txtSaleValue115AD = value;
			}
		}
		internal virtual Label Label385
		{
			get
			{
				return _Label385;
			}
			set
			{
				_Label385 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprTPSAPaymentDetails_Sheet1
		{
			get
			{
				return _sprTPSAPaymentDetails_Sheet1;
			}
			set
			{
				_sprTPSAPaymentDetails_Sheet1 = value;
			}
		}
		internal virtual Label lblDDTPayment
		{
			get
			{
				return _lblDDTPayment;
			}
			set
			{
				_lblDDTPayment = value;
			}
		}
		internal virtual TextBox txtNetTaxPayable
		{
			get
			{
				return _txtNetTaxPayable;
			}
			set
			{
				_txtNetTaxPayable = value;
			}
		}
		internal virtual TextBox txtTaxesPaid
		{
			get
			{
				return _txtTaxesPaid;
			}
			set
			{
				_txtTaxesPaid = value;
			}
		}
		internal virtual Label Label386
		{
			get
			{
				return _Label386;
			}
			set
			{
				_Label386 = value;
			}
		}
		internal virtual Label Label387
		{
			get
			{
				return _Label387;
			}
			set
			{
				_Label387 = value;
			}
		}
		internal virtual Label Label388
		{
			get
			{
				return _Label388;
			}
			set
			{
				_Label388 = value;
			}
		}
		internal virtual Label Label389
		{
			get
			{
				return _Label389;
			}
			set
			{
				_Label389 = value;
			}
		}
		internal virtual Label Label390
		{
			get
			{
				return _Label390;
			}
			set
			{
				_Label390 = value;
			}
		}
		internal virtual Label Label391
		{
			get
			{
				return _Label391;
			}
			set
			{
				_Label391 = value;
			}
		}
		internal virtual Label Label392
		{
			get
			{
				return _Label392;
			}
			set
			{
				_Label392 = value;
			}
		}
		internal virtual ComboBox cboOSPFAY
		{
			get
			{
				return _cboOSPFAY;
			}
			set
			{
				_cboOSPFAY = value;
			}
		}
		internal virtual ComboBox cboScheduleAL
		{
			get
			{
				return _cboScheduleAL;
			}
			set
			{
				_cboScheduleAL = value;
			}
		}
		internal virtual Label Label393
		{
			get
			{
				return _Label393;
			}
			set
			{
				_Label393 = value;
			}
		}
		internal virtual Label Label449
		{
			get
			{
				return _Label449;
			}
			set
			{
				_Label449 = value;
			}
		}
		internal virtual TextBox txtTaxDeferred17
		{
			get
			{
				return _txtTaxDeferred17;
			}
			set
			{
				_txtTaxDeferred17 = value;
			}
		}
		internal virtual TextBox txtTaxInc17
		{
			get
			{
				return _txtTaxInc17;
			}
			set
			{
				_txtTaxInc17 = value;
			}
		}
		internal virtual Label Label187
		{
			get
			{
				return _Label187;
			}
			set
			{
				_Label187 = value;
			}
		}
		internal virtual Label Label406
		{
			get
			{
				return _Label406;
			}
			set
			{
				_Label406 = value;
			}
		}
		internal virtual TextBox TotAdjustAccTax115BACAmt
		{
			get
			{
				return _TotAdjustAccTax115BACAmt;
			}
			set
			{
				_TotAdjustAccTax115BACAmt = value;
			}
		}
		internal virtual TextBox txtUsrIntExp57
		{
			get
			{
				return _txtUsrIntExp57;
			}
			set
			{
				_txtUsrIntExp57 = value;
			}
		}
		internal virtual Label Label337
		{
			get
			{
				return _Label337;
			}
			set
			{
				_Label337 = value;
			}
		}
		internal virtual Label Label335
		{
			get
			{
				return _Label335;
			}
			set
			{
				_Label335 = value;
			}
		}
		internal virtual Label Label342
		{
			get
			{
				return _Label342;
			}
			set
			{
				_Label342 = value;
			}
		}
		internal virtual TextBox txtSurcharge25ofSIBeforeMarginal
		{
			get
			{
				return _txtSurcharge25ofSIBeforeMarginal;
			}
			set
			{
				_txtSurcharge25ofSIBeforeMarginal = value;
			}
		}
		internal virtual Label Label340
		{
			get
			{
				return _Label340;
			}
			set
			{
				_Label340 = value;
			}
		}
		internal virtual TextBox txtSurchargeOnAboveCroreBeforeMarginal
		{
			get
			{
				return _txtSurchargeOnAboveCroreBeforeMarginal;
			}
			set
			{
				_txtSurchargeOnAboveCroreBeforeMarginal = value;
			}
		}
		internal virtual Label Label341
		{
			get
			{
				return _Label341;
			}
			set
			{
				_Label341 = value;
			}
		}
		internal virtual TextBox txtAgriIncRule7and8
		{
			get
			{
				return _txtAgriIncRule7and8;
			}
			set
			{
				_txtAgriIncRule7and8 = value;
			}
		}
		internal virtual Label Label416
		{
			get
			{
				return _Label416;
			}
			set
			{
				_Label416 = value;
			}
		}
		internal virtual CheckBox chkOI
		{
			get
			{
				return _chkOI;
			}
			set
			{
				_chkOI = value;
			}
		}
		internal virtual Label Label424
		{
			get
			{
				return _Label424;
			}
			set
			{
				_Label424 = value;
			}
		}
		internal virtual TextBox txtIncreliefus89A
		{
			get
			{
				return _txtIncreliefus89A;
			}
			set
			{
				_txtIncreliefus89A = value;
			}
		}
		internal virtual Label Label425
		{
			get
			{
				return _Label425;
			}
			set
			{
				_Label425 = value;
			}
		}
		internal virtual Label Label426
		{
			get
			{
				return _Label426;
			}
			set
			{
				_Label426 = value;
			}
		}
		internal virtual Label Label427
		{
			get
			{
				return _Label427;
			}
			set
			{
				_Label427 = value;
			}
		}
		internal virtual Label Label428
		{
			get
			{
				return _Label428;
			}
			set
			{
				_Label428 = value;
			}
		}
		internal virtual Label Label130
		{
			get
			{
				return _Label130;
			}
			set
			{
				_Label130 = value;
			}
		}
		internal virtual Label Label446
		{
			get
			{
				return _Label446;
			}
			set
			{
				_Label446 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOS89A_Sheet1
		{
			get
			{
				return _sprOS89A_Sheet1;
			}
			set
			{
				_sprOS89A_Sheet1 = value;
			}
		}
		internal virtual Label Label450
		{
			get
			{
				return _Label450;
			}
			set
			{
				_Label450 = value;
			}
		}
		internal virtual Label Label451
		{
			get
			{
				return _Label451;
			}
			set
			{
				_Label451 = value;
			}
		}
		internal virtual TextBox txtTaxDeferredPayableCY
		{
			get
			{
				return _txtTaxDeferredPayableCY;
			}
			set
			{
				_txtTaxDeferredPayableCY = value;
			}
		}
		internal virtual Label Label454
		{
			get
			{
				return _Label454;
			}
			set
			{
				_Label454 = value;
			}
		}
		internal virtual Label Label455
		{
			get
			{
				return _Label455;
			}
			set
			{
				_Label455 = value;
			}
		}
		internal virtual TextBox txtSchedule80IA
		{
			get
			{
				return _txtSchedule80IA;
			}
			set
			{
				_txtSchedule80IA = value;
			}
		}
		internal virtual Label Label456
		{
			get
			{
				return _Label456;
			}
			set
			{
				_Label456 = value;
			}
		}
		internal virtual Label Label417
		{
			get
			{
				return _Label417;
			}
			set
			{
				_Label417 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprESOP_Sheet1
		{
			get
			{
				return _sprESOP_Sheet1;
			}
			set
			{
				_sprESOP_Sheet1 = value;
			}
		}
		internal virtual TextBox txtTotalTaxAttributedAmt
		{
			get
			{
				return _txtTotalTaxAttributedAmt;
			}
			set
			{
				_txtTotalTaxAttributedAmt = value;
			}
		}
		internal virtual Label lblITR3
		{
			get
			{
				return _lblITR3;
			}
			set
			{
				_lblITR3 = value;
			}
		}
		internal virtual TabPage TabPage32
		{
			get
			{
				return _TabPage32;
			}
			set
			{
				_TabPage32 = value;
			}
		}
		internal virtual Label Label379
		{
			get
			{
				return _Label379;
			}
			set
			{
				_Label379 = value;
			}
		}
		internal virtual Label Label155
		{
			get
			{
				return _Label155;
			}
			set
			{
				_Label155 = value;
			}
		}
		internal virtual TextBox txtTotalVDABP
		{
			get
			{
				return _txtTotalVDABP;
			}
			set
			{
				_txtTotalVDABP = value;
			}
		}
		internal virtual Label Label252
		{
			get
			{
				return _Label252;
			}
			set
			{
				_Label252 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1
		{
			get
			{
				return _sprVDA_Sheet1;
			}
			set
			{
				_sprVDA_Sheet1 = value;
			}
		}
		internal virtual Label Label400
		{
			get
			{
				return _Label400;
			}
			set
			{
				_Label400 = value;
			}
		}
		internal virtual Label Label457
		{
			get
			{
				return _Label457;
			}
			set
			{
				_Label457 = value;
			}
		}
		internal virtual TextBox txtCGC3
		{
			get
			{
				return _txtCGC3;
			}
			set
			{
				_txtCGC3 = value;
			}
		}
		internal virtual Label Label458
		{
			get
			{
				return _Label458;
			}
			set
			{
				_Label458 = value;
			}
		}
		internal virtual Label Label459
		{
			get
			{
				return _Label459;
			}
			set
			{
				_Label459 = value;
			}
		}
		internal virtual Label Label461
		{
			get
			{
				return _Label461;
			}
			set
			{
				_Label461 = value;
			}
		}
		internal virtual Label Label460
		{
			get
			{
				return _Label460;
			}
			set
			{
				_Label460 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
		{
			get
			{
				return _sprTCS_Sheet1;
			}
			set
			{
				_sprTCS_Sheet1 = value;
			}
		}
		internal virtual TabPage TabPage1
		{
			get
			{
				return _TabPage1;
			}
			set
			{
				_TabPage1 = value;
			}
		}
		internal virtual MaskedTextBox mskDOBC
		{
			get
			{
				return _mskDOBC;
			}
			set
			{
				_mskDOBC = value;
			}
		}
		internal virtual TextBox txtAggrPaymentTrans
		{
			get
			{
				return _txtAggrPaymentTrans;
			}
			set
			{
				_txtAggrPaymentTrans = value;
			}
		}
		internal virtual TextBox txtNumberOfUsers
		{
			get
			{
				return _txtNumberOfUsers;
			}
			set
			{
				_txtNumberOfUsers = value;
			}
		}
		internal virtual Label Label423
		{
			get
			{
				return _Label423;
			}
			set
			{
				_Label423 = value;
			}
		}
		internal virtual Label Label422
		{
			get
			{
				return _Label422;
			}
			set
			{
				_Label422 = value;
			}
		}
		internal virtual Label Label421
		{
			get
			{
				return _Label421;
			}
			set
			{
				_Label421 = value;
			}
		}
		internal virtual ComboBox cboSEP
		{
			get
			{
				return _cboSEP;
			}
			set
			{
				_cboSEP = value;
			}
		}
		internal virtual Label Label419
		{
			get
			{
				return _Label419;
			}
			set
			{
				_Label419 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1
		{
			get
			{
				return _sprclauseiv7provisio139iType_Sheet1;
			}
			set
			{
				_sprclauseiv7provisio139iType_Sheet1 = value;
			}
		}
		internal virtual ComboBox cboclauseiv7provisio139i
		{
			get
			{
				return _cboclauseiv7provisio139i;
			}
			set
			{
				_cboclauseiv7provisio139i = value;
			}
		}
		internal virtual Label Label420
		{
			get
			{
				return _Label420;
			}
			set
			{
				_Label420 = value;
			}
		}
		internal virtual MaskedTextBox mskForm10IEADate
		{
			get
			{
				return _mskForm10IEADate;
			}
			set
			{
				_mskForm10IEADate = value;
			}
		}
		internal virtual TextBox txtForm10IEAAckNo
		{
			get
			{
				return _txtForm10IEAAckNo;
			}
			set
			{
				_txtForm10IEAAckNo = value;
			}
		}
		internal virtual Label Label448
		{
			get
			{
				return _Label448;
			}
			set
			{
				_Label448 = value;
			}
		}
		internal virtual ComboBox cboNewTaxRegime
		{
			get
			{
				return _cboNewTaxRegime;
			}
			set
			{
				_cboNewTaxRegime = value;
			}
		}
		internal virtual ComboBox cboSubResident
		{
			get
			{
				return _cboSubResident;
			}
			set
			{
				_cboSubResident = value;
			}
		}
		internal virtual GroupBox grbnonResident
		{
			get
			{
				return _grbnonResident;
			}
			set
			{
				_grbnonResident = value;
			}
		}
		internal virtual Label Label352
		{
			get
			{
				return _Label352;
			}
			set
			{
				_Label352 = value;
			}
		}
		internal virtual ComboBox cboNonResJuri
		{
			get
			{
				return _cboNonResJuri;
			}
			set
			{
				_cboNonResJuri = value;
			}
		}
		internal virtual Label Label353
		{
			get
			{
				return _Label353;
			}
			set
			{
				_Label353 = value;
			}
		}
		internal virtual TextBox txtNonResPeriod
		{
			get
			{
				return _txtNonResPeriod;
			}
			set
			{
				_txtNonResPeriod = value;
			}
		}
		internal virtual TextBox txtNonResTIN
		{
			get
			{
				return _txtNonResTIN;
			}
			set
			{
				_txtNonResTIN = value;
			}
		}
		internal virtual Label Label354
		{
			get
			{
				return _Label354;
			}
			set
			{
				_Label354 = value;
			}
		}
		internal virtual Label Label29
		{
			get
			{
				return _Label29;
			}
			set
			{
				_Label29 = value;
			}
		}
		internal virtual Label Label228
		{
			get
			{
				return _Label228;
			}
			set
			{
				_Label228 = value;
			}
		}
		internal virtual TextBox txtNonResTIN2
		{
			get
			{
				return _txtNonResTIN2;
			}
			set
			{
				_txtNonResTIN2 = value;
			}
		}
		internal virtual Label Label203
		{
			get
			{
				return _Label203;
			}
			set
			{
				_Label203 = value;
			}
		}
		internal virtual ComboBox cboRep
		{
			get
			{
				return _cboRep;
			}
			set
			{
				_cboRep = value;
			}
		}
		internal virtual TextBox txtReprAadhar
		{
			get
			{
				return _txtReprAadhar;
			}
			set
			{
				_txtReprAadhar = value;
			}
		}
		internal virtual Label Label429
		{
			get
			{
				return _Label429;
			}
			set
			{
				_Label429 = value;
			}
		}
		internal virtual Label Label415
		{
			get
			{
				return _Label415;
			}
			set
			{
				_Label415 = value;
			}
		}
		internal virtual TextBox txtNoticeNumber
		{
			get
			{
				return _txtNoticeNumber;
			}
			set
			{
				_txtNoticeNumber = value;
			}
		}
		internal virtual ComboBox cboElectric
		{
			get
			{
				return _cboElectric;
			}
			set
			{
				_cboElectric = value;
			}
		}
		internal virtual ComboBox cboTravelExpenses
		{
			get
			{
				return _cboTravelExpenses;
			}
			set
			{
				_cboTravelExpenses = value;
			}
		}
		internal virtual ComboBox cboDiposited1Crore
		{
			get
			{
				return _cboDiposited1Crore;
			}
			set
			{
				_cboDiposited1Crore = value;
			}
		}
		internal virtual TextBox txtElectric
		{
			get
			{
				return _txtElectric;
			}
			set
			{
				_txtElectric = value;
			}
		}
		internal virtual TextBox txtTravelExpenses
		{
			get
			{
				return _txtTravelExpenses;
			}
			set
			{
				_txtTravelExpenses = value;
			}
		}
		internal virtual TextBox txtDiposited1Crore
		{
			get
			{
				return _txtDiposited1Crore;
			}
			set
			{
				_txtDiposited1Crore = value;
			}
		}
		internal virtual Label Label410
		{
			get
			{
				return _Label410;
			}
			set
			{
				_Label410 = value;
			}
		}
		internal virtual Label Label411
		{
			get
			{
				return _Label411;
			}
			set
			{
				_Label411 = value;
			}
		}
		internal virtual Label Label412
		{
			get
			{
				return _Label412;
			}
			set
			{
				_Label412 = value;
			}
		}
		internal virtual Label Label413
		{
			get
			{
				return _Label413;
			}
			set
			{
				_Label413 = value;
			}
		}
		internal virtual Label Label414
		{
			get
			{
				return _Label414;
			}
			set
			{
				_Label414 = value;
			}
		}
		internal virtual ComboBox cboUnlisted
		{
			get
			{
				return _cboUnlisted;
			}
			set
			{
				_cboUnlisted = value;
			}
		}
		internal virtual ComboBox cboDirector
		{
			get
			{
				return _cboDirector;
			}
			set
			{
				_cboDirector = value;
			}
		}
		internal virtual ComboBox cboForeignExchangeFlag
		{
			get
			{
				return _cboForeignExchangeFlag;
			}
			set
			{
				_cboForeignExchangeFlag = value;
			}
		}
		internal virtual Label Label351
		{
			get
			{
				return _Label351;
			}
			set
			{
				_Label351 = value;
			}
		}
		internal virtual ComboBox cboBenefitUs115HFlg
		{
			get
			{
				return _cboBenefitUs115HFlg;
			}
			set
			{
				_cboBenefitUs115HFlg = value;
			}
		}
		internal virtual ComboBox cboRepCapacity
		{
			get
			{
				return _cboRepCapacity;
			}
			set
			{
				_cboRepCapacity = value;
			}
		}
		internal virtual Label Label350
		{
			get
			{
				return _Label350;
			}
			set
			{
				_Label350 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1
		{
			get
			{
				return _sprUnlisted_Sheet1;
			}
			set
			{
				_sprUnlisted_Sheet1 = value;
			}
		}
		internal virtual Label Label16
		{
			get
			{
				return _Label16;
			}
			set
			{
				_Label16 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprDirector_Sheet1
		{
			get
			{
				return _sprDirector_Sheet1;
			}
			set
			{
				_sprDirector_Sheet1 = value;
			}
		}
		internal virtual Label Label23
		{
			get
			{
				return _Label23;
			}
			set
			{
				_Label23 = value;
			}
		}
		internal virtual TextBox txtCountryCodeMobileNo2
		{
			get
			{
				return _txtCountryCodeMobileNo2;
			}
			set
			{
				_txtCountryCodeMobileNo2 = value;
			}
		}
		internal virtual TextBox txtCountryCodeMobileNo1
		{
			get
			{
				return _txtCountryCodeMobileNo1;
			}
			set
			{
				_txtCountryCodeMobileNo1 = value;
			}
		}
		internal virtual Label Label304
		{
			get
			{
				return _Label304;
			}
			set
			{
				_Label304 = value;
			}
		}
		internal virtual TextBox txtZipCode
		{
			get
			{
				return _txtZipCode;
			}
			set
			{
				_txtZipCode = value;
			}
		}
		internal virtual Label Label302
		{
			get
			{
				return _Label302;
			}
			set
			{
				_Label302 = value;
			}
		}
		internal virtual TextBox txtAadharId
		{
			get
			{
				return _txtAadharId;
			}
			set
			{
				_txtAadharId = value;
			}
		}
		internal virtual Label Label303
		{
			get
			{
				return _Label303;
			}
			set
			{
				_Label303 = value;
			}
		}
		internal virtual TextBox txtAadharNo
		{
			get
			{
				return _txtAadharNo;
			}
			set
			{
				_txtAadharNo = value;
			}
		}
		internal virtual Label Label229
		{
			get
			{
				return _Label229;
			}
			set
			{
				_Label229 = value;
			}
		}
		internal virtual MaskedTextBox mskNoticeDate
		{
			get
			{
				return _mskNoticeDate;
			}
			set
			{
				_mskNoticeDate = value;
			}
		}
		internal virtual Label Label33
		{
			get
			{
				return _Label33;
			}
			set
			{
				_Label33 = value;
			}
		}
		internal virtual ComboBox cboPEIndiaYes
		{
			get
			{
				return _cboPEIndiaYes;
			}
			set
			{
				_cboPEIndiaYes = value;
			}
		}
		internal virtual TextBox txtIntermediaryCity
		{
			get
			{
				return _txtIntermediaryCity;
			}
			set
			{
				_txtIntermediaryCity = value;
			}
		}
		internal virtual TextBox txtIntemediaryName
		{
			get
			{
				return _txtIntemediaryName;
			}
			set
			{
				_txtIntemediaryName = value;
			}
		}
		internal virtual CheckBox chkERI
		{
			get
			{
				return _chkERI;
			}
			set
			{
				_chkERI = value;
			}
		}
		internal virtual Label Label204
		{
			get
			{
				return _Label204;
			}
			set
			{
				_Label204 = value;
			}
		}
		internal virtual ComboBox cboCountry
		{
			get
			{
				return _cboCountry;
			}
			set
			{
				_cboCountry = value;
			}
		}
		internal virtual TextBox txtEmail2
		{
			get
			{
				return _txtEmail2;
			}
			set
			{
				_txtEmail2 = value;
			}
		}
		internal virtual Label Label192
		{
			get
			{
				return _Label192;
			}
			set
			{
				_Label192 = value;
			}
		}
		internal virtual TextBox mskReprPAN
		{
			get
			{
				return _mskReprPAN;
			}
			set
			{
				_mskReprPAN = value;
			}
		}
		internal virtual TextBox txtReprAddress
		{
			get
			{
				return _txtReprAddress;
			}
			set
			{
				_txtReprAddress = value;
			}
		}
		internal virtual Label Label191
		{
			get
			{
				return _Label191;
			}
			set
			{
				_Label191 = value;
			}
		}
		internal virtual TextBox txtReprName
		{
			get
			{
				return _txtReprName;
			}
			set
			{
				_txtReprName = value;
			}
		}
		internal virtual Label Label240
		{
			get
			{
				return _Label240;
			}
			set
			{
				_Label240 = value;
			}
		}
		internal virtual Label Label190
		{
			get
			{
				return _Label190;
			}
			set
			{
				_Label190 = value;
			}
		}
		internal virtual Label Label31
		{
			get
			{
				return _Label31;
			}
			set
			{
				_Label31 = value;
			}
		}
		internal virtual Label Label230
		{
			get
			{
				return _Label230;
			}
			set
			{
				_Label230 = value;
			}
		}
		internal virtual Label Label166
		{
			get
			{
				return _Label166;
			}
			set
			{
				_Label166 = value;
			}
		}
		internal virtual Label Label209
		{
			get
			{
				return _Label209;
			}
			set
			{
				_Label209 = value;
			}
		}
		internal virtual Label Label1
		{
			get
			{
				return _Label1;
			}
			set
			{
				_Label1 = value;
			}
		}
		internal virtual TextBox txtFirstName
		{
			get
			{
				return _txtFirstName;
			}
			set
			{
				_txtFirstName = value;
			}
		}
		internal virtual Label Label4
		{
			get
			{
				return _Label4;
			}
			set
			{
				_Label4 = value;
			}
		}
		internal virtual TextBox txtMobileNo2
		{
			get
			{
				return _txtMobileNo2;
			}
			set
			{
				_txtMobileNo2 = value;
			}
		}
		internal virtual Label Label5
		{
			get
			{
				return _Label5;
			}
			set
			{
				_Label5 = value;
			}
		}
		internal virtual MaskedTextBox mskDOB
		{
			get
			{
				return _mskDOB;
			}
			set
			{
				_mskDOB = value;
			}
		}
		internal virtual TextBox txtMiddleName
		{
			get
			{
				return _txtMiddleName;
			}
			set
			{
				_txtMiddleName = value;
			}
		}
		internal virtual TextBox txtLastName
		{
			get
			{
				return _txtLastName;
			}
			set
			{
				_txtLastName = value;
			}
		}
		internal virtual Label Label7
		{
			get
			{
				return _Label7;
			}
			set
			{
				_Label7 = value;
			}
		}
		internal virtual ComboBox cboStatus
		{
			get
			{
				return _cboStatus;
			}
			set
			{
				_cboStatus = value;
			}
		}
		internal virtual Label Label8
		{
			get
			{
				return _Label8;
			}
			set
			{
				_Label8 = value;
			}
		}
		internal virtual Label Label27
		{
			get
			{
				return _Label27;
			}
			set
			{
				_Label27 = value;
			}
		}
		internal virtual TextBox txtPAN
		{
			get
			{
				return _txtPAN;
			}
			set
			{
				_txtPAN = value;
			}
		}
		internal virtual MaskedTextBox mskRetDate
		{
			get
			{
				return _mskRetDate;
			}
			set
			{
				_mskRetDate = value;
			}
		}
		internal virtual Label Label9
		{
			get
			{
				return _Label9;
			}
			set
			{
				_Label9 = value;
			}
		}
		internal virtual Label Label26
		{
			get
			{
				return _Label26;
			}
			set
			{
				_Label26 = value;
			}
		}
		internal virtual TextBox txtAddress1
		{
			get
			{
				return _txtAddress1;
			}
			set
			{
				_txtAddress1 = value;
			}
		}
		internal virtual TextBox txtReceiptNo
		{
			get
			{
				return _txtReceiptNo;
			}
			set
			{
				_txtReceiptNo = value;
			}
		}
		internal virtual Label Label10
		{
			get
			{
				return _Label10;
			}
			set
			{
				_Label10 = value;
			}
		}
		internal virtual Label Label25
		{
			get
			{
				return _Label25;
			}
			set
			{
				_Label25 = value;
			}
		}
		internal virtual TextBox txtAddress2
		{
			get
			{
				return _txtAddress2;
			}
			set
			{
				_txtAddress2 = value;
			}
		}
		internal virtual ComboBox cboReturnType
		{
			get
			{
				return _cboReturnType;
			}
			set
			{
				_cboReturnType = value;
			}
		}
		internal virtual Label Label11
		{
			get
			{
				return _Label11;
			}
			set
			{
				_Label11 = value;
			}
		}
		internal virtual Label Label24
		{
			get
			{
				return _Label24;
			}
			set
			{
				_Label24 = value;
			}
		}
		internal virtual TextBox txtAddress3
		{
			get
			{
				return _txtAddress3;
			}
			set
			{
				_txtAddress3 = value;
			}
		}
		internal virtual TextBox txtAddress4
		{
			get
			{
				return _txtAddress4;
			}
			set
			{
				_txtAddress4 = value;
			}
		}
		internal virtual Label Label12
		{
			get
			{
				return _Label12;
			}
			set
			{
				_Label12 = value;
			}
		}
		internal virtual Label Label22
		{
			get
			{
				return _Label22;
			}
			set
			{
				_Label22 = value;
			}
		}
		internal virtual Label Label13
		{
			get
			{
				return _Label13;
			}
			set
			{
				_Label13 = value;
			}
		}
		internal virtual ComboBox cboState
		{
			get
			{
				return _cboState;
			}
			set
			{
				_cboState = value;
			}
		}
		internal virtual Label Label14
		{
			get
			{
				return _Label14;
			}
			set
			{
				_Label14 = value;
			}
		}
		internal virtual Label Label15
		{
			get
			{
				return _Label15;
			}
			set
			{
				_Label15 = value;
			}
		}
		internal virtual TextBox txtPIN
		{
			get
			{
				return _txtPIN;
			}
			set
			{
				_txtPIN = value;
			}
		}
		internal virtual Label Label17
		{
			get
			{
				return _Label17;
			}
			set
			{
				_Label17 = value;
			}
		}
		internal virtual Label Label18
		{
			get
			{
				return _Label18;
			}
			set
			{
				_Label18 = value;
			}
		}
		internal virtual TextBox txtEmail1
		{
			get
			{
				return _txtEmail1;
			}
			set
			{
				_txtEmail1 = value;
			}
		}
		internal virtual Label Label20
		{
			get
			{
				return _Label20;
			}
			set
			{
				_Label20 = value;
			}
		}
		internal virtual TextBox txtSTDCode
		{
			get
			{
				return _txtSTDCode;
			}
			set
			{
				_txtSTDCode = value;
			}
		}
		internal virtual TextBox txtMobileNo1
		{
			get
			{
				return _txtMobileNo1;
			}
			set
			{
				_txtMobileNo1 = value;
			}
		}
		internal virtual TextBox txtPhoneNo
		{
			get
			{
				return _txtPhoneNo;
			}
			set
			{
				_txtPhoneNo = value;
			}
		}
		internal virtual Label Label19
		{
			get
			{
				return _Label19;
			}
			set
			{
				_Label19 = value;
			}
		}
		internal virtual Label Label462
		{
			get
			{
				return _Label462;
			}
			set
			{
				_Label462 = value;
			}
		}
		internal virtual Label Label464
		{
			get
			{
				return _Label464;
			}
			set
			{
				_Label464 = value;
			}
		}
		internal virtual TextBox txtsebiRegnNo
		{
			get
			{
				return _txtsebiRegnNo;
			}
			set
			{
				_txtsebiRegnNo = value;
			}
		}
		internal virtual Label Label463
		{
			get
			{
				return _Label463;
			}
			set
			{
				_Label463 = value;
			}
		}
		internal virtual ComboBox cboFiiFpiFlag
		{
			get
			{
				return _cboFiiFpiFlag;
			}
			set
			{
				_cboFiiFpiFlag = value;
			}
		}
		internal virtual Label Label467
		{
			get
			{
				return _Label467;
			}
			set
			{
				_Label467 = value;
			}
		}
		internal virtual Label Label469
		{
			get
			{
				return _Label469;
			}
			set
			{
				_Label469 = value;
			}
		}
		internal virtual Label Label453
		{
			get
			{
				return _Label453;
			}
			set
			{
				_Label453 = value;
			}
		}
		internal virtual Label Label418
		{
			get
			{
				return _Label418;
			}
			set
			{
				_Label418 = value;
			}
		}
		internal virtual TextBox txtVerificationCity
		{
			get
			{
				return _txtVerificationCity;
			}
			set
			{
				_txtVerificationCity = value;
			}
		}
		internal virtual Label Label465
		{
			get
			{
				return _Label465;
			}
			set
			{
				_Label465 = value;
			}
		}
		internal virtual Label Label466
		{
			get
			{
				return _Label466;
			}
			set
			{
				_Label466 = value;
			}
		}
		internal virtual ComboBox cboITRDueDate
		{
			get
			{
				return _cboITRDueDate;
			}
			set
			{
				_cboITRDueDate = value;
			}
		}
		internal virtual ComboBox cboOutNewTax
		{
			get
			{
				return _cboOutNewTax;
			}
			set
			{
				_cboOutNewTax = value;
			}
		}
		internal virtual Label Label468
		{
			get
			{
				return _Label468;
			}
			set
			{
				_Label468 = value;
			}
		}
		internal virtual Label Label470
		{
			get
			{
				return _Label470;
			}
			set
			{
				_Label470 = value;
			}
		}
		internal virtual Label Label472
		{
			get
			{
				return _Label472;
			}
			set
			{
				_Label472 = value;
			}
		}
		internal virtual Label Label471
		{
			get
			{
				return _Label471;
			}
			set
			{
				_Label471 = value;
			}
		}
		internal virtual TextBox txtLEIno
		{
			get
			{
				return _txtLEIno;
			}
			set
			{
				_txtLEIno = value;
			}
		}
		internal virtual MaskedTextBox mskLEIDate
		{
			get
			{
				return _mskLEIDate;
			}
			set
			{
				_mskLEIDate = value;
			}
		}
		internal virtual TextBox txtAuditReportUDIN
		{
			get
			{
				return _txtAuditReportUDIN;
			}
			set
			{
				_txtAuditReportUDIN = value;
			}
		}
		internal virtual Label Label474
		{
			get
			{
				return _Label474;
			}
			set
			{
				_Label474 = value;
			}
		}
		internal virtual TextBox txtAuditReportAckNo
		{
			get
			{
				return _txtAuditReportAckNo;
			}
			set
			{
				_txtAuditReportAckNo = value;
			}
		}
		internal virtual Label Label473
		{
			get
			{
				return _Label473;
			}
			set
			{
				_Label473 = value;
			}
		}
		internal virtual TextBox txt92EAckno
		{
			get
			{
				return _txt92EAckno;
			}
			set
			{
				_txt92EAckno = value;
			}
		}
		internal virtual Label Label475
		{
			get
			{
				return _Label475;
			}
			set
			{
				_Label475 = value;
			}
		}
		internal virtual Label Label476
		{
			get
			{
				return _Label476;
			}
			set
			{
				_Label476 = value;
			}
		}
		internal virtual Label Label477
		{
			get
			{
				return _Label477;
			}
			set
			{
				_Label477 = value;
			}
		}
		internal virtual Label Label480
		{
			get
			{
				return _Label480;
			}
			set
			{
				_Label480 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
		{
			get
			{
				return _spr80U_Sheet1;
			}
			set
			{
				_spr80U_Sheet1 = value;
			}
		}
		internal virtual Label Label479
		{
			get
			{
				return _Label479;
			}
			set
			{
				_Label479 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1
		{
			get
			{
				return _spr80DD_Sheet1;
			}
			set
			{
				_spr80DD_Sheet1 = value;
			}
		}
		internal virtual Label Label481
		{
			get
			{
				return _Label481;
			}
			set
			{
				_Label481 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
		{
			get
			{
				return _sprDeduction_Sheet1;
			}
			set
			{
				_sprDeduction_Sheet1 = value;
			}
		}
		internal virtual ToolTip ToolTip2
		{
			get
			{
				return _ToolTip2;
			}
			set
			{
				_ToolTip2 = value;
			}
		}
		internal virtual Label Label511
		{
			get
			{
				return _Label511;
			}
			set
			{
				_Label511 = value;
			}
		}
		internal virtual CheckBox chk44ABOther
		{
			get
			{
				return _chk44ABOther;
			}
			set
			{
				_chk44ABOther = value;
			}
		}
		internal virtual CheckBox chk44ABsales
		{
			get
			{
				return _chk44ABsales;
			}
			set
			{
				_chk44ABsales = value;
			}
		}
		internal virtual Label Label513
		{
			get
			{
				return _Label513;
			}
			set
			{
				_Label513 = value;
			}
		}
		internal virtual CheckBox chk44BB
		{
			get
			{
				return _chk44BB;
			}
			set
			{
				_chk44BB = value;
			}
		}
		internal virtual CheckBox chk44AE
		{
			get
			{
				return _chk44AE;
			}
			set
			{
				_chk44AE = value;
			}
		}
		internal virtual CheckBox chk44ADA
		{
			get
			{
				return _chk44ADA;
			}
			set
			{
				_chk44ADA = value;
			}
		}
		internal virtual CheckBox chk44AD
		{
			get
			{
				return _chk44AD;
			}
			set
			{
				_chk44AD = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
		{
			get
			{
				return _sprOSPTI_Sheet1;
			}
			set
			{
				_sprOSPTI_Sheet1 = value;
			}
		}
		internal virtual Label Label482
		{
			get
			{
				return _Label482;
			}
			set
			{
				_Label482 = value;
			}
		}
		internal virtual TabPage TabPage10
		{
			get
			{
				return _TabPage10;
			}
			set
			{
				_TabPage10 = value;
			}
		}
		internal virtual TextBox txt80GGCTotal
		{
			get
			{
				return _txt80GGCTotal;
			}
			set
			{
				_txt80GGCTotal = value;
			}
		}
		internal virtual TextBox txt80GGCCash
		{
			get
			{
				return _txt80GGCCash;
			}
			set
			{
				_txt80GGCCash = value;
			}
		}
		internal virtual TextBox txt80GGCOther
		{
			get
			{
				return _txt80GGCOther;
			}
			set
			{
				_txt80GGCOther = value;
			}
		}
		internal virtual TextBox txt80GGCeligibleamt
		{
			get
			{
				return _txt80GGCeligibleamt;
			}
			set
			{
				_txt80GGCeligibleamt = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
		{
			get
			{
				return _spr80GGC_Sheet1;
			}
			set
			{
				_spr80GGC_Sheet1 = value;
			}
		}
		internal virtual Label Label478
		{
			get
			{
				return _Label478;
			}
			set
			{
				_Label478 = value;
			}
		}
		internal virtual TextBox txt80GGADonation
		{
			get
			{
				return _txt80GGADonation;
			}
			set
			{
				_txt80GGADonation = value;
			}
		}
		internal virtual TextBox txt80GGACash
		{
			get
			{
				return _txt80GGACash;
			}
			set
			{
				_txt80GGACash = value;
			}
		}
		internal virtual TextBox txt80GGAOthMode
		{
			get
			{
				return _txt80GGAOthMode;
			}
			set
			{
				_txt80GGAOthMode = value;
			}
		}
		internal virtual TextBox txt80GGAEligibleDon
		{
			get
			{
				return _txt80GGAEligibleDon;
			}
			set
			{
				_txt80GGAEligibleDon = value;
			}
		}
		internal virtual Label Label452
		{
			get
			{
				return _Label452;
			}
			set
			{
				_Label452 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
		{
			get
			{
				return _spr80GGA_Sheet1;
			}
			set
			{
				_spr80GGA_Sheet1 = value;
			}
		}
		internal virtual TextBox txtTotalOthDonat80G
		{
			get
			{
				return _txtTotalOthDonat80G;
			}
			set
			{
				_txtTotalOthDonat80G = value;
			}
		}
		internal virtual TextBox txtTotalCashDonat80G
		{
			get
			{
				return _txtTotalCashDonat80G;
			}
			set
			{
				_txtTotalCashDonat80G = value;
			}
		}
		internal virtual TextBox txtTotalElgDonation
		{
			get
			{
				return _txtTotalElgDonation;
			}
			set
			{
				_txtTotalElgDonation = value;
			}
		}
		internal virtual TextBox txtTotalDonations
		{
			get
			{
				return _txtTotalDonations;
			}
			set
			{
				_txtTotalDonations = value;
			}
		}
		public string strFileName;
		public string strAssessmentYear;
		public string streReturnFile;
		public string streReturnFileRevised;
		public string streReturnFileIntimation;
		public string streReturnFileDefective;
		private bool blnSaveReturn;
		private bool blnLoadFormITR;
		private int BusinessID;
		private FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType mcbBusinessCode;
		private System.Data.DataTable dtAssesseeInfo;
		private System.Data.DataTable dtTaxDetails;
		private string dblDeduction;
		private string dblDeduction1;
		private string dblDeduction2;
		private string strVerDate;

		private string str10IEAck;
		private string strForm10IEDate;
		private string strAckNo;
		private string strAckDate;
		private string strefilingPwd;
		private bool blnBPSetOff;
		private bool blnAutoCalculate;
		private bool blnNonAck;

		private bool blnNewTaxRegime;
		private double dblDTAAInc;
		private double dblDTAATax;
		private System.Data.DataTable dtSal_89A;
		private System.Data.DataTable dtLTCG_2dDed;
		private System.Data.DataTable dtLTCG_10dDed;
		private System.Data.DataTable dtLTCG_DeemedInc;
		private System.Data.DataTable dtLTCG_Land;
		private System.Data.DataTable dtLTCG_LandDed;

		private System.Data.DataTable dtLTCG_2a;
		private System.Data.DataTable dtLTCG_Improve;
		private System.Data.DataTable dtSTCG_DeemedCG;
		private System.Data.DataTable dtSTCG_6FDed;
		private System.Data.DataTable dtSTCG_LandDed;
		private System.Data.DataTable dtSTCG_Land;

		private System.Data.DataTable dtSTCG_2a;
		private System.Data.DataTable dtPL_TR_OOR;
		private System.Data.DataTable dtPL_TR_ODE;
		private System.Data.DataTable dtPL_AOI;
		private System.Data.DataTable dtPL_OthEx;
		private System.Data.DataTable dtPL_BadD;
		private System.Data.DataTable dtPL_OthBadD;
		private System.Data.DataTable dtPL_44AE;
		private System.Data.DataTable dtBP_Exempt;
		private System.Data.DataTable dtBP_IncCredited;
		private System.Data.DataTable dtESOP;
		private short intM;

		private System.Data.DataTable dt1;
		private Microsoft.Office.Interop.Word.Document ITRDoc;
		private int j;
		private const int ROMAN_CAPITAL = 1;

		private const int ROMAN_SMALL = 2;
		private System.ComponentModel.BackgroundWorker bwAck;
		private System.Data.DataTable dtBusCode;
		private double dblDividendIncome115AD1I;
		private double dblDividendIncome115A1AA;
		private double dblDividendIncome115AC1B;
		private double dblDividendIncome115ACA1A;
	}
}
