using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        private IContainer components;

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

        private Label _Label522;

        private Label _Label523;

        private TextBox _txtITRUtotInconLastValidRet;

        private Label _Label524;

        private TextBox _txtITRUTotHead;

        private Label _Label525;

        private Label _Label526;

        private TextBox _txtITRUCG;

        private Label _Label527;

        private TextBox _txtITRUHP;

        private Label _Label528;

        private TextBox _txtITRUOS;

        private Label _Label529;

        private Label _Label530;

        private Label _Label531;

        private TextBox _txtITRUTotIncPartBTI;

        private TextBox _txtITRUBP;

        private Label _Label532;

        private Label _Label533;

        private TextBox _txtITRUAmtRefundable;

        private TextBox _txtITRUSal;

        private Label _Label534;

        private Label _Label535;

        private Label _Label536;

        private Label _Label537;

        private Label _Label538;

        private Label _Label539;

        private Label _Label540;

        private Label _Label541;

        private Label _Label542;

        private CheckBox _chkPDF;

        private Label _Label543;

        private MaskedTextBox _mskDate148;

        private TextBox _txtDINNo;

        private Label _Label544;

        private Label _Label545;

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

        private DataTable dtAssesseeInfo;

        private DataTable dtTaxDetails;

        private string dblDeduction;

        private string dblDeduction1;

        private string dblDeduction2;

        private string strVerDate;

        private string ITRDetailsTag;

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

        private DataTable dtSal_89A;

        private DataTable dtLTCG_DeemedInc;

        private DataTable dtLTCG_Land;

        private DataTable dtLTCG_LandDed;

        private DataTable dtLTCG_2a;

        private DataTable dtLTCG_Improve;

        private DataTable dtSTCG_DeemedCG;

        private DataTable dtSTCG_6FDed;

        private DataTable dtSTCG_LandDed;

        private DataTable dtSTCG_Land;

        private DataTable dtSTCG_2a;

        private DataTable dtPL_TR_OOR;

        private DataTable dtPL_TR_ODE;

        private DataTable dtPL_AOI;

        private DataTable dtPL_OthEx;

        private DataTable dtPL_BadD;

        private DataTable dtPL_OthBadD;

        private DataTable dtPL_44AE;

        private DataTable dtBP_Exempt;

        private DataTable dtBP_IncCredited;

        private DataTable dtESOP;

        private short intM;

        private DataTable dt1;

        private Microsoft.Office.Interop.Word.Document ITRDoc;

        private int j;

        private const int ROMAN_CAPITAL = 1;

        private const int ROMAN_SMALL = 2;

        private BackgroundWorker bwAck;

        private DataTable dtBusCode;

        private double dblDividendIncome115AD1I;

        private double dblDividendIncome115A1AA;

        private double dblDividendIncome115AC1B;

        private double dblDividendIncome115ACA1A;
    }
}
