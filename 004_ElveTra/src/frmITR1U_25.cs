/*
 * Declares the fields behind a Windows Forms window: panels, a tab control with its pages, text
 * boxes, masked text boxes, combo boxes, check boxes, buttons, picture boxes, a context menu, a
 * tool tip and many FarPoint spread grids, most of them declared next to a SheetView field, plus a
 * set of flags, strings, data tables, counters and a background worker. None of the fields has an
 * initializer, so each one starts at its language default until some code assigns it: null for
 * references, false for bools and zero for numbers. The public fields are the only members here
 * that code outside the class can set or read directly, while the private ones are shared by every
 * method of this partial class. The imports bring in Newtonsoft.Json's serializer and LINQ-to-JSON
 * types and the Visual Basic runtime helpers.
 */
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR1U_25 : Form
    {
        /// <summary>
        /// An IContainer can hold components so that disposing the container disposes all of them
        /// together. Until it is assigned, this field is null, so any disposal code that reaches it
        /// must check for null first.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// A Panel is a container, so hiding, moving or disabling it applies to every control
        /// placed inside it.
        /// </summary>
        private Panel _Panel1;
        private Panel _Panel2;
        /// <summary>
        /// A TabControl shows only its selected page at a time, and changing the selection raises
        /// SelectedIndexChanged. Controls on pages that are not selected still exist and keep their
        /// values.
        /// </summary>
        private TabControl _ITRTab;
        /// <summary>
        /// Twelve TabPage fields are declared in this class. A page is shown only once it has been
        /// added to a TabControl's TabPages collection.
        /// </summary>
        private TabPage _TabPage1;
        private TabPage _TabPage2;
        private TabPage _TabPage3;
        private TabPage _TabPage4;
        private TabPage _TabPage5;
        private TabPage _TabPage6;
        /// <summary>
        /// A MaskedTextBox restricts typing to its Mask. What Text returns depends on
        /// TextMaskFormat, which controls whether literal characters and prompt characters are
        /// included. MaskCompleted reports whether every required position has been filled, so
        /// reading Text alone does not prove the entry is whole.
        /// </summary>
        private MaskedTextBox _mskDOB;
        private Label _Label8;
        private TextBox _txtLastName;
        private TextBox _txtMiddleName;
        private TextBox _txtFirstName;
        private Label _Label6;
        private Label _Label5;
        private Label _Label13;
        private Label _Label12;
        private Label _Label11;
        private Label _Label10;
        private Label _Label9;
        private Label _Label17;
        private Label _Label15;
        private Label _Label14;
        /// <summary>
        /// When nothing is chosen in a ComboBox, SelectedIndex is -1 and SelectedItem is null. Code
        /// that indexes a list with SelectedIndex, or casts SelectedItem, has to handle that case
        /// before it reads a value.
        /// </summary>
        private ComboBox _cboState;
        private TextBox _txtAddress4;
        private TextBox _txtEmail;
        private TextBox _txtPIN;
        private TextBox _txtCity;
        private TextBox _txtAddress3;
        private TextBox _txtAddress1;
        private TextBox _txtMobileNo1;
        private Label _Label24;
        private Label _Label23;
        private MaskedTextBox _txtRetDate;
        private TextBox _txtAcknowNo;
        /// <summary>
        /// Checked starts as false. A CheckBox has a third, indeterminate state only when
        /// ThreeState is true, and in that state Checked still returns true, so code that needs to
        /// tell the states apart must read CheckState.
        /// </summary>
        private CheckBox _chkERI;
        private ComboBox _cboReturnCode;
        private Label _Label28;
        private TextBox _txtIntermediaryCity;
        private TextBox _txtIntemediaryName;
        private Label _Label35;
        private Label _Label34;
        private Label _Label33;
        private Label _Label32;
        private Label _Label31;
        private Label _Label29;
        private TextBox _txtTotalDeduction;
        private TextBox _txtGrossTotalIncome;
        private TextBox _txtOtherIncome;
        private TextBox _txtHouseIncome;
        private TextBox _txtSalIncome;
        /// <summary>
        /// An FpSpread control displays one or more sheets. Each SheetView field declared alongside
        /// holds a sheet whose rows, columns and cells are reached through that field instead of
        /// through the control.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprDeduction;
        private FarPoint.Win.Spread.SheetView _sprDeduction_Sheet1;
        private TextBox _txtTotalIncome;
        private Label _Label39;
        private Label _Label38;
        private Label _Label37;
        private Label _Label36;
        private Label _Label46;
        private Label _Label44;
        private Label _Label43;
        private Label _Label42;
        private TextBox _txtInterest234C;
        private TextBox _txtInterest234B;
        private TextBox _txtInterest234A;
        private TextBox _txtTotTxplsIntrst;
        private TextBox _txtTotIntrstPayable;
        private TextBox _txtBalanceTaxPayable;
        private TextBox _txtRelief89;
        private TextBox _txtTaxPlusSCEduCess;
        private TextBox _txtEducationCess;
        private TextBox _txtTaxPayableIncome;
        private FarPoint.Win.Spread.FpSpread _sprTDS16ggg;
        private TextBox _txtFatherName;
        private Label _Label68;
        private TextBox _txtFullName;
        private Label _Label67;
        private MaskedTextBox _mskFormDate;
        private TextBox _txtFormPlace;
        private Label _Label73;
        private Label _Label72;
        private Label _Label71;
        private Label _Label78;
        private Label _Label77;
        private Label _Label76;
        private TextBox _txtTRPAmount;
        private TextBox _txtNameOfTRP;
        private TextBox _txtTRPIDNo;
        /// <summary>
        /// A GroupBox draws a captioned border around its child controls. When it is disabled, all
        /// of its children are disabled with it.
        /// </summary>
        private GroupBox _GroupBox1;
        private Label _Label84;
        private Label _Label83;
        private Label _Label82;
        private Label _Label81;
        private Label _Label80;
        private FarPoint.Win.Spread.FpSpread _spr80GA;
        private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;
        private FarPoint.Win.Spread.FpSpread _spr80GD;
        private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;
        private FarPoint.Win.Spread.FpSpread _spr80GC;
        private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;
        private FarPoint.Win.Spread.FpSpread _spr80GB;
        private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;
        private TextBox _txtAmtDonationC;
        private TextBox _txtAmtDonationB;
        private TextBox _txtAmtDonationA;
        private TextBox _txtTotalDonat80G;
        private TextBox _txtAmtDonationD;
        private ComboBox _cboEmployerCategory;
        /// <summary>
        /// A ToolTip stores one text per control and shows it while the pointer rests on that
        /// control. Setting a control's text to null or an empty string removes its tip.
        /// </summary>
        private ToolTip _ToolTip1;
        private TextBox _txtAddress2;
        private Label _Label16;
        private Label _Label40;
        private Label _Label41;
        private TextBox _txtELgAmtDonationB;
        private TextBox _txtELgAmtDonationA;
        private TextBox _txtELgAmtDonationD;
        private TextBox _txtELgAmtDonationC;
        private TextBox _txtTotEligibleDonat80G;
        /// <summary>
        /// A ContextMenuStrip opens only when it is attached to a control's ContextMenuStrip
        /// property or shown explicitly. Each ToolStripMenuItem raises Click when it is chosen.
        /// </summary>
        private ContextMenuStrip _mnuOption;
        private ToolStripMenuItem _mnuInsertRow;
        private ToolStripMenuItem _mnuDeleteRow;
        private Label _Label2;
        private Label _Label3;
        private Label _Label48;
        private FarPoint.Win.Spread.FpSpread _sprTDS16AB;
        private FarPoint.Win.Spread.SheetView _sprTDS16AB_Sheet1;
        private TextBox _txtTaxPayable;
        private TextBox _txtTotalTaxPaid;
        private TextBox _txtSATaxPaid;
        private TextBox _txtTDSPaid;
        private TextBox _txtAdvTaxPaid;
        private Label _Label56;
        private Label _Label55;
        private Label _Label54;
        private Label _Label53;
        private Label _Label52;
        private TextBox _txtTotAmtClaimed;
        private TextBox _txtTotTaxDctdOthThanSal;
        private Label _Label49;
        private FarPoint.Win.Spread.FpSpread _sprTDS16A;
        private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;
        private TextBox _txtRefund;
        private Label _Label58;
        private TextBox _txtTotAdvTxAmt;
        private Label _Label50;
        private TextBox _txtTotTaxDeductedFrmSal;
        private MaskedTextBox _mskNoticeDate;
        private Label _Label86;
        private Label _Label89;
        private Label _Label88;
        private TextBox _txtTaxPayableAfterRebate;
        private TextBox _txt87A;
        private ComboBox _cboHPType;
        private Label _lblFillFrom;
        private MaskedTextBox _txtPAN;
        private Panel _Panel4;
        private TabPage _TabPage7;
        private MaskedTextBox _txtVerificationPAN;
        private Label _Label4;
        private Label _Label20;
        private Label _Label57;
        private Label _Label45;
        private Label _Label51;
        private Label _Label47;
        private Label _Label60;
        private Label _Label289;
        private Label _Label287;
        private Label _Label286;
        private Label _Label284;
        private Label _Label283;
        private Label _Label282;
        private Label _Label281;
        private Label _Label280;
        private Label _Label279;
        /// <summary>
        /// A PictureBox raises Click like any other control, so it can serve as an image button. It
        /// cannot take keyboard focus, though, so the action it triggers can be reached with the
        /// mouse but not with Tab and Enter.
        /// </summary>
        private PictureBox _picValidateJson;
        private PictureBox _PicFillFrmComputation;
        private PictureBox _PicNonEReturnAckno;
        private PictureBox _PicValidateData;
        private PictureBox _PicUploadReturn;
        private PictureBox _PicImportJson;
        private PictureBox _PicGenerateJson;
        private PictureBox _PicPreview;
        private PictureBox _PicSave;
        private FarPoint.Win.Spread.FpSpread _sprValidation;
        private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;
        private Label _Label125;
        private Label _lblAdhar;
        private TextBox _txtAadharNo;
        private FarPoint.Win.Spread.FpSpread _sprSchBA;
        private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;
        private Label _Label66;
        private TextBox _txtNoticeNumber;
        private ToolStripMenuItem _mnuPreview;
        private ToolStripMenuItem _mnuPrint;
        private Label _Label92;
        /// <summary>
        /// A Button raises Click both when it is pressed with the mouse and when it has focus and
        /// the user presses Enter or Space.
        /// </summary>
        private Button _btnNext;
        private Button _btnPrev;
        private TextBox _txtTCSPaid;
        private Label _Label94;
        private Label _lblDITLogin;
        private FarPoint.Win.Spread.FpSpread _sprExemptIncome;
        private FarPoint.Win.Spread.SheetView _sprExemptIncome_Sheet1;
        private FarPoint.Win.Spread.FpSpread _sprPreviewTDS;
        private FarPoint.Win.Spread.SheetView _sprPreviewTDS_Sheet1;
        private Label _Label98;
        private TextBox _txtAadharId;
        private TextBox _txtInterest234F;
        private Label _Label90;
        private TabPage _TabPage8;
        private Label _Label105;
        private Label _Label104;
        private Label _Label102;
        private Label _Label101;
        private Label _Label100;
        private Label _Label64;
        private Label _Label106;
        private TextBox _txtSalAllow;
        private TextBox _txtSalPer;
        private TextBox _txtSal16iaDed;
        private TextBox _txtHPRent;
        private TextBox _txtSal;
        private Label _Label112;
        private Label _Label111;
        private Label _Label110;
        private Label _Label109;
        private Label _Label108;
        private TextBox _txtHPMuncipal;
        private TextBox _txtHPAnnu;
        private TextBox _txtHP30;
        private TextBox _txtHpInterest;
        private Label _lblHeader;
        private Label _Label285;
        private PictureBox _PicPrint;
        private TextBox _txtSalLieu;
        private Label _Label69;
        private FarPoint.Win.Spread.FpSpread _sprTCS;
        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;
        private TextBox _txtTotalTCS;
        private Label _Label172;
        private TextBox _txtExemptOth;
        private Label _Label7;
        private Label _Label21;
        private Label _Label18;
        private FarPoint.Win.Spread.FpSpread _sprTDS26QC;
        private FarPoint.Win.Spread.SheetView _sprTDS26QC_Sheet1;
        private TextBox _txtTDS26QC;
        private Label _Label158;
        private Label _Label25;
        private Label _Label26;
        private Label _Label19;
        private ComboBox _cboCapacity;
        private Button _btnSaveToComputation;
        private Label _Label30;
        private Label _Label85;
        private Label _Label63;
        private TextBox _txtSal16iiDed;
        private TextBox _txtSal16iiiDed;
        private Label _Label95;
        private TextBox _txtSalNet;
        private Label _Label96;
        private TextBox _txtHPUnrealiseRent;
        private Label _Label97;
        private TextBox _txtDed57iia;
        private FarPoint.Win.Spread.FpSpread _sprSalAllowance;
        private FarPoint.Win.Spread.SheetView _sprSalAllowance_Sheet1;
        private FarPoint.Win.Spread.FpSpread _sprOS;
        private FarPoint.Win.Spread.SheetView _sprOS_Sheet1;
        private TextBox _txtOthDonationA;
        private TextBox _txtCashDonationA;
        private TextBox _txtCashDonationB;
        private TextBox _txtOthDonationB;
        private TextBox _txtOthDonationC;
        private TextBox _txtCashDonationC;
        private TextBox _txtTotalOthDonat80G;
        private TextBox _txtTotalCashDonat80G;
        private TextBox _txtOthDonationD;
        private TextBox _txtCashDonationd;
        private TabPage _TabPage9;
        private FarPoint.Win.Spread.FpSpread _spr80GGA;
        private FarPoint.Win.Spread.SheetView _spr80GGA_Sheet1;
        private Label _Label65;
        private TextBox _txt80GGAOthMode;
        private TextBox _txt80GGACash;
        private TextBox _txt80GGAEligibleDon;
        private TextBox _txt80GGADonation;
        private ComboBox _cboReturnType;
        private Label _Label22;
        /// <summary>
        /// A LinkLabel raises LinkClicked, not a navigation of its own. Whatever the link does has
        /// to be done in the handler for that event.
        /// </summary>
        private LinkLabel _LinkLabel1;
        private Label _Label75;
        private ComboBox _cboElectric;
        private ComboBox _cboTravelExpenses;
        private TextBox _txtElectric;
        private TextBox _txtTravelExpenses;
        private Label _Label103;
        private Label _Label27;
        private Label _Label91;
        private ComboBox _cboSevenProvo;
        private Label _Label87;
        private Label _Label70;
        private Label _Label113;
        private Label _Label114;
        private Label _Label107;
        private Label _Label79;
        private Label _Label74;
        private Label _Label115;
        private Label _Label116;
        private Label _Label117;
        private Label _Label118;
        private Label _Label119;
        private Label _Label120;
        private Label _Label121;
        private Label _Label122;
        private Label _Label123;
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
        private TextBox _txtEligibleAmountOfDedn;
        private ComboBox _cboParentsSeniorCitizenFlag;
        private ComboBox _cboSeniorCitizenFlag;
        private TextBox _txtSelfAndFamily;
        private TextBox _txtSelfAndFamilySeniorCitizen;
        private TextBox _txtParentsSeniorCitizen;
        private TextBox _txtParents;
        private TextBox _txtDeduction;
        private ComboBox _cboNewTaxRegime;
        private Label _Label62;
        private Label _Label315;
        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;
        private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;
        private FarPoint.Win.Spread.FpSpread _sprTxPayment;
        private FarPoint.Win.Spread.SheetView _sprTxPayment_Sheet1;
        private ComboBox _cboclauseiv7provisio139i;
        private Label _Label93;
        private FarPoint.Win.Spread.FpSpread _sprclauseiv7provisio139iType;
        private FarPoint.Win.Spread.SheetView _sprclauseiv7provisio139iType_Sheet1;
        private FarPoint.Win.Spread.FpSpread _sprSal89A;
        private FarPoint.Win.Spread.SheetView _sprSal89A_Sheet1;
        private TextBox _txtSalNotified89A;
        private Label _Label59;
        private TextBox _txtSalOthNotified89A;
        private Label _Label124;
        private TextBox _txtIncreliefus89A;
        private Label _Label126;
        private TextBox _txtIncreliefus89AOS;
        private Label _Label127;
        private Label _lblITR1;
        private ComboBox _cboNewregmOUT;
        private Label _Label1;
        private PictureBox _piclocknewregime;
        private Label _Label474;
        private FarPoint.Win.Spread.FpSpread _spr80DD;
        private FarPoint.Win.Spread.SheetView _spr80DD_Sheet1;
        private TextBox _txt80GGCOther;
        private TextBox _txt80GGCCash;
        private TextBox _txt80GGCeligibleamt;
        private TextBox _txt80GGCTotal;
        private Label _Label473;
        private FarPoint.Win.Spread.FpSpread _spr80GGC;
        private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;
        private Label _Label480;
        private FarPoint.Win.Spread.FpSpread _spr80U;
        private FarPoint.Win.Spread.SheetView _spr80U_Sheet1;
        private ComboBox _cboITRDueDate;
        private Label _Label466;
        private CheckBox _chkprintdate;
        private CheckBox _ChkuploadITR;
        private CheckBox _chkPDF;
        private Label _Label129;
        private TextBox _txtLTCG112A;
        private TextBox _txtCGCost;
        private TextBox _txtCGSale;
        private Label _Label61;
        private Label _Label99;
        private Label _Label128;
        private Label _Label193;
        private FarPoint.Win.Spread.FpSpread _sprHRACalculation;
        private FarPoint.Win.Spread.SheetView _sprHRACalculation_Sheet1;
        private Label _Label212;
        private Label _Label210;
        private TextBox _txttotHPInt;
        private Label _Label211;
        private FarPoint.Win.Spread.FpSpread _sprHPInterest;
        private FarPoint.Win.Spread.SheetView _sprHPInterest_Sheet1;
        private TabPage _TabPage10;
        private Label _Label208;
        private TextBox _txtTot80EE;
        private Label _Label207;
        private TextBox _txtTot80E;
        private Label _Label205;
        private Label _Label204;
        private FarPoint.Win.Spread.FpSpread _sprInt80EE;
        private FarPoint.Win.Spread.SheetView _sprInt80EE_Sheet1;
        private FarPoint.Win.Spread.FpSpread _sprInt80E;
        private FarPoint.Win.Spread.SheetView _sprInt80E_Sheet1;
        private Label _Label209;
        private TextBox _txtTot80EEB;
        private Label _Label206;
        private Label _Label203;
        private FarPoint.Win.Spread.FpSpread _sprInt80EEA;
        private FarPoint.Win.Spread.SheetView _sprInt80EEA_Sheet1;
        private TextBox _txt80EEAStampValue;
        private Label _lbl80EEA;
        private Label _Label202;
        private TextBox _txtTot80EEA;
        private FarPoint.Win.Spread.FpSpread _sprInt80EEB;
        private FarPoint.Win.Spread.SheetView _sprInt80EEB_Sheet1;
        private FarPoint.Win.Spread.FpSpread _spr80DHealthIns2a;
        private FarPoint.Win.Spread.SheetView _spr80DHealthIns2a_Sheet1;
        private FarPoint.Win.Spread.FpSpread _spr80DHealthIns1a;
        private FarPoint.Win.Spread.SheetView _spr80DHealthIns1a_Sheet1;
        private Label _Label130;
        private FarPoint.Win.Spread.FpSpread _spr80DHealthIns1b;
        private FarPoint.Win.Spread.SheetView _spr80DHealthIns1b_Sheet1;
        private FarPoint.Win.Spread.FpSpread _spr80DHealthIns2b;
        private FarPoint.Win.Spread.SheetView _spr80DHealthIns2b_Sheet1;
        private TextBox _txtTot80C;
        private Label _Label131;
        private FarPoint.Win.Spread.FpSpread _spr80CDetails;
        private FarPoint.Win.Spread.SheetView _spr80CDetails_Sheet1;
        private TextBox _txtGrossTotalIncomeinLTCG112a;
        private Label _Label132;
        private TabPage _TabPage11;
        private TabPage _TabPage12;
        private Label _Label133;
        private Label _Label134;
        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment2;
        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment2_Sheet1;
        private TextBox _txtITRU140B2;
        private TextBox _txtITRURelifamt;
        private Label _Label173;
        private Label _Label174;
        private Label _Label175;
        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment;
        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment_Sheet1;
        private TextBox _txtITRU140B;
        private Label _Label176;
        private Label _Label140;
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
        private Label _Label143;
        private Label _Label144;
        private Label _Label145;
        private Label _Label146;
        private TextBox _txtITRUtotInconLastValidRet;
        private Label _Label147;
        private TextBox _txtITRUTotHead;
        private Label _Label148;
        private Label _Label149;
        private TextBox _txtITRUCG;
        private Label _Label150;
        private TextBox _txtITRUHP;
        private Label _Label151;
        private TextBox _txtITRUOS;
        private Label _Label152;
        private Label _Label153;
        private Label _Label154;
        private TextBox _txtITRUTotIncPartBTI;
        private TextBox _txtITRUBP;
        private Label _Label135;
        private Label _Label156;
        private TextBox _txtITRUAmtRefundable;
        private TextBox _txtITRUSal;
        private Label _Label157;
        private Label _Label159;
        private Label _Label160;
        private Label _Label161;
        private Label _Label162;
        private Label _Label163;
        private Label _Label164;
        private Label _Label165;
        private Label _Label166;
        private Label _Label136;
        /// <summary>
        /// As with the other masked boxes, a partly filled entry still returns some Text. Checking
        /// MaskCompleted, or the length of the text with literals and prompts excluded, shows
        /// whether the full value was entered.
        /// </summary>
        private MaskedTextBox _mskITRUpan;
        private Label _Label137;
        private ComboBox _cboITRUITRType;
        private FarPoint.Win.Spread.FpSpread _sprITRUReturn;
        private FarPoint.Win.Spread.SheetView _sprITRUReturn_Sheet1;
        private ComboBox _cboITRUTaxReturn;
        private FarPoint.Win.Spread.FpSpread _sprITRUReasons;
        private FarPoint.Win.Spread.SheetView _sprITRUReasons_Sheet1;
        private ComboBox _cboITRUTaxcredit;
        private Label _Label138;
        private ComboBox _cboITRUAssyr;
        private Label _Label139;
        private Label _Label141;
        private ComboBox _cboITRUField139;
        private Label _Label142;
        private TextBox _txtITRUAssesseeName;
        private Label _Label155;
        private Label _Label168;
        private Label _Label169;
        private ComboBox _cboITRUpdatingInc;
        private Label _Label170;
        private ComboBox _cboITRUfill139;
        private Label _Label171;
        private Label _Label178;
        private TextBox _txtITRUAdhaarId;
        private Label _Label179;
        private Label _Label180;
        private TextBox _txtITRUAdhaarNo;
        private MaskedTextBox _mskITRUDate;
        private TextBox _txtITRUAck;
        private Label _Label181;
        private Label _Label182;
        private Label _Label177;
        private Label _Label167;
        private Label _Label183;
        
        /// <summary>
        /// These four public flags start as false. Any code that holds a reference to the form can
        /// set or read them at any time, including before the form is shown.
        /// </summary>
        public bool bln80EDetails;
        
        public bool bln80EEDetails;
        
        public bool bln80EEADetails;
        
        public bool bln80EEBDetails;
        
        /// <summary>
        /// These public strings are null until something assigns them. Code that reads them, for
        /// example to build a path or compare text, must cope with null as well as with an empty
        /// string.
        /// </summary>
        public string filePath;
        
        public string strAssessmentYear;
        
        public string streReturnFile;
        
        public string streReturnFileRevised;
        
        public string streReturnFileIntimation;
        
        public string streReturnFileDefective;
        
        /// <summary>
        /// Private flags shared by all of the class's methods, each one false until it is set.
        /// Because they are fields and not locals, a value set in one handler is still in place
        /// when another handler runs later.
        /// </summary>
        bool blnSaveReturn;
        
        bool blnLoadFormITR;
        
        bool blnNewTaxRegime;
        
        /// <summary>
        /// Private strings that start as null. Calling a method on one of them, such as Trim or
        /// Length, before it has been assigned throws NullReferenceException.
        /// </summary>
        string strITRtoolTip;
        
        string strResStatus;
        
        string strAckNo;
        
        string strAckDate;
        
        string strefilingPwd;
        
        string strVerDate;
        
        /// <summary>
        /// Both tables are null until they are assigned. Once assigned, an empty table has
        /// Rows.Count of 0, and reading Rows[0] on it throws IndexOutOfRangeException, so row
        /// counts must be checked before the first row is read.
        /// </summary>
        DataTable dtTaxDetails;
        
        DataTable dtAssesseeInfo;
        
        bool blnFormLoad;
        
        bool blnNonAck;
        
        bool blnDoNotRoundChallan;
        
        /// <summary>
        /// Starts as null. If it is passed as a pattern to Regex, a null value throws
        /// ArgumentNullException, while an empty string matches at every position.
        /// </summary>
        string textpattern;
        
        /// <summary>
        /// These counters are instance fields, not locals, so every method that loops with i or j
        /// shares the same variable. If such a loop calls another method that also uses i, the
        /// caller's counter is changed; for example, if the outer loop is at i = 3 and the called
        /// method leaves i at 10, the outer loop continues from 10.
        /// </summary>
        int i;
        
        int j;
        
        /// <summary>
        /// A BackgroundWorker runs DoWork on a thread-pool thread. ProgressChanged and
        /// RunWorkerCompleted are raised through the synchronization context that was current when
        /// RunWorkerAsync was called, which is the UI thread when the call is made from a form
        /// handler. Controls may be touched only from the UI thread, and calling RunWorkerAsync
        /// again while IsBusy is true throws InvalidOperationException.
        /// </summary>
        System.ComponentModel.BackgroundWorker bw;
        
        /// <summary>
        /// A further table reference, null until assigned. The same empty-table rule applies: check
        /// Rows.Count before indexing rows.
        /// </summary>
        DataTable dt1;
        
        /// <summary>
        /// A 16-bit counter with a range of -32768 to 32767. In the default unchecked context,
        /// intM++ at 32767 wraps to -32768; in a checked context the same step throws
        /// OverflowException. Arithmetic on a short produces an int, so assigning such a result
        /// back to intM needs an explicit cast.
        /// </summary>
        short intM;
    }
}
