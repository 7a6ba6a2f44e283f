/*
 * Declares the state of a Windows Forms window built from panels, a tab control with several tab
 * pages, and many labels, text boxes, masked text boxes, combo boxes, check boxes, picture boxes,
 * buttons and FarPoint Spread grids. Every grid but one is declared next to a SheetView field for
 * its sheet. Beyond the controls, the class keeps public path and assessment-year strings that
 * callers can set or read directly, plus private flags, strings, DataTables, two integer counters,
 * a short and a BackgroundWorker. All fields start at their default values (null for references,
 * false for flags, zero for numbers), so code must assign them before relying on them.
 */
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR1U_24 : Form
    {
        /// <summary>
        /// An IContainer groups IComponent instances so that disposing the container disposes each
        /// of them; the field is null until assigned, so any disposal code that touches it has to
        /// tolerate null.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Panels are plain containers: child controls move, hide and disable with their panel, and
        /// setting a Panel's Enabled to false disables every control inside it.
        /// </summary>
        private Panel _Panel1;
        private Panel _Panel2;
        /// <summary>
        /// A TabControl shows one TabPage at a time, and SelectedIndex counts pages by their
        /// position in the TabPages collection. That position follows the order the pages were
        /// added, not the digit in a field's name, so code that switches pages by index must match
        /// that order.
        /// </summary>
        private TabControl _ITRTab;
        private TabPage _TabPage1;
        private TabPage _TabPage2;
        private TabPage _TabPage3;
        private TabPage _TabPage4;
        private TabPage _TabPage5;
        private TabPage _TabPage6;
        /// <summary>
        /// A MaskedTextBox's Text may or may not include the mask's literal characters, depending
        /// on TextMaskFormat, and MaskCompleted stays false until every required position is
        /// filled. Code reading a date from Text should therefore check both before parsing it.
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
        /// A ComboBox reports SelectedIndex as -1 and SelectedItem as null when nothing is chosen,
        /// so reads must handle that case before using the selection.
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
        /// CheckBox.Checked is a plain bool, but with ThreeState enabled CheckState can also be
        /// Indeterminate, which Checked reports as true.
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
        /// <summary>
        /// Amounts in these text boxes exist only as Text strings. Any arithmetic on them has to
        /// parse first, and an empty or non-numeric entry fails a strict parse, so totals built
        /// from them depend on how each reader handles that failure.
        /// </summary>
        private TextBox _txtTotalDeduction;
        private TextBox _txtGrossTotalIncome;
        private TextBox _txtOtherIncome;
        private TextBox _txtHouseIncome;
        private TextBox _txtSalIncome;
        /// <summary>
        /// A FarPoint FpSpread holds its sheets in a Sheets collection, and the SheetView field
        /// beside it refers to one of those sheets. Cell values read through it come back as
        /// object, with null for an empty cell, so they need a null check and a conversion before
        /// use.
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
        /// <summary>
        /// Unlike the other grids in this class, this one has no SheetView field of its own, so its
        /// cells can only be reached through its Sheets collection.
        /// </summary>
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
        private GroupBox _GroupBox1;
        private Label _Label84;
        private Label _Label83;
        private Label _Label82;
        private Label _Label81;
        private Label _Label80;
        /// <summary>
        /// These four grids each have their own SheetView field, so rows added or removed in one
        /// sheet do not change the others.
        /// </summary>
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
        /// A ToolTip is a single component that stores text per control through SetToolTip. Setting
        /// a control's text again replaces the earlier text rather than adding to it.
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
        /// A ContextMenuStrip opens on right-click only over controls whose ContextMenuStrip
        /// property points to it. A ToolStripMenuItem does nothing on its own until a Click handler
        /// is attached to it.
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
        /// <summary>
        /// The PAN and verification PAN fields are also masked text boxes, so the same
        /// TextMaskFormat and MaskCompleted rules apply when reading them.
        /// </summary>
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
        /// A PictureBox cannot take keyboard focus, so a Click on one comes only from the mouse or
        /// from code, never from Enter or the space bar as it can with a Button.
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
        /// A Button raises Click from the mouse, from Enter or space while it has focus, or from
        /// PerformClick.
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
        private TextBox _txtParents;
        private TextBox _txtDeduction;
        /// <summary>
        /// With the DropDown style, a ComboBox's Text can hold typed text that matches no item
        /// while SelectedIndex stays -1. Code should read the selection, not Text, when only listed
        /// values are valid.
        /// </summary>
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
        private TabPage _TabPage10;
        private Label _Label99;
        private MaskedTextBox _mskITRUpan;
        private Label _Label128;
        private ComboBox _cboITRUITRType;
        private FarPoint.Win.Spread.FpSpread _sprITRUReturn;
        private FarPoint.Win.Spread.SheetView _sprITRUReturn_Sheet1;
        private ComboBox _cboITRUTaxReturn;
        private FarPoint.Win.Spread.FpSpread _sprITRUReasons;
        private FarPoint.Win.Spread.SheetView _sprITRUReasons_Sheet1;
        private ComboBox _cboITRUTaxcredit;
        private Label _Label130;
        private ComboBox _cboITRUAssyr;
        private Label _Label131;
        private Label _Label132;
        private ComboBox _cboITRUField139;
        private Label _Label133;
        private TextBox _txtITRUAssesseeName;
        private Label _Label134;
        private Label _Label135;
        private Label _Label136;
        private Label _Label137;
        private ComboBox _cboITRUpdatingInc;
        private Label _Label138;
        private ComboBox _cboITRUfill139;
        private Label _Label139;
        private Label _Label167;
        private TextBox _txtITRUAdhaarId;
        private Label _Label168;
        private Label _Label169;
        private TextBox _txtITRUAdhaarNo;
        private MaskedTextBox _mskITRUDate;
        private TextBox _txtITRUAck;
        private Label _Label170;
        private Label _Label171;
        private TabPage _TabPage11;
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
        private Label _Label177;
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
        private Label _Label61;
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
        private Label _Label205;
        private Label _Label206;
        private CheckBox _chkPDF;
        private Label _Label142;
        private MaskedTextBox _mskDate148;
        private TextBox _txtDINNo;
        private Label _Label129;
        private Label _Label141;

        /// <summary>
        /// These public fields can be written by any caller without checks and are null until set,
        /// so code that reads them has to cope with null if nothing assigned them first.
        /// </summary>
        public string filePath;
        public string strAssessmentYear;
        public string streReturnFile;
        public string streReturnFileRevised;
        public string streReturnFileIntimation;
        public string streReturnFileDefective;
        /// <summary>
        /// The flags start false and are shared by every method of the form, so one method setting
        /// a flag changes what any later method reading it sees.
        /// </summary>
        private bool blnSaveReturn;
        private bool blnLoadFormITR;
        private bool blnNewTaxRegime;
        /// <summary>
        /// These strings start null, not empty. Calling a member such as Length or Trim on one
        /// before it is assigned throws NullReferenceException, while string concatenation treats
        /// null as empty.
        /// </summary>
        private string strITRtoolTip;
        private string strResStatus;
        private string strAckNo;
        private string strAckDate;
        private string strefilingPwd;
        private string strVerDate;
        /// <summary>
        /// DataTables start null, so reading Rows before a table is assigned throws. An assigned
        /// table may still have zero rows, so indexing Rows[0] needs a count check first.
        /// </summary>
        private DataTable dtTaxDetails;
        private DataTable dtAssesseeInfo;
        private bool blnFormLoad;
        private bool blnNonAck;
        private string textpattern;
        /// <summary>
        /// i and j are fields, not locals, so their values survive between calls and are shared by
        /// every method. If a method looping on i calls another method that also assigns i, the
        /// outer loop sees the changed value.
        /// </summary>
        private int i;
        private int j;
        /// <summary>
        /// A BackgroundWorker runs its DoWork handler on a thread-pool thread, where these controls
        /// must not be touched directly. ProgressChanged and RunWorkerCompleted are raised through
        /// the synchronization context captured when RunWorkerAsync is called. Calling
        /// RunWorkerAsync while IsBusy is true throws InvalidOperationException, and ReportProgress
        /// throws unless WorkerReportsProgress is true.
        /// </summary>
        private BackgroundWorker bw;
        /// <summary>
        /// Because dt1 is a field, a table assigned to it stays referenced, and in memory, for as
        /// long as the form instance lives, unless it is replaced or set to null.
        /// </summary>
        private DataTable dt1;
        /// <summary>
        /// intM is a short, so it holds -32768 to 32767. Arithmetic on it is done as int, and
        /// storing a result back needs an explicit cast, which wraps silently in an unchecked
        /// context; for example, 32767 + 1 cast to short gives -32768.
        /// </summary>
        private short intM;
    }
}
