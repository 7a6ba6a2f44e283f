/*
 * Declares the form's per-control backing fields, its state flags, data tables and file-path
 * strings, and two click handlers. The fields belong to the partial class, so every file of
 * frmITR4U_25 reads and writes the same instances. One handler shows a wait cursor around the
 * acknowledgement preview. The other runs WordPopulation inside Visual Basic style error handling:
 * it clears the Err state first, and on an exception it records the exception, logs it and reports
 * it before clearing the state again. Neither handler passes an exception on to the click event's
 * caller except as the inline comment notes.
 */
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Drawing;
using System.Runtime.CompilerServices;
using System;
using FarPoint.Win.Spread;
using System.Data;
using System.Windows.Forms;

// Members that the files of frmITR4U_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR4U_25
    {

        /// <summary>
        /// The label fields are written partly as Label and partly as System.Windows.Forms.Label.
        /// With the System.Windows.Forms using in place both forms name the same control type, so a
        /// field can be moved or renamed without changing its declared type.
        /// </summary>
        private System.Windows.Forms.Label _Label100;

        private Label _Label101;

        private Label _Label102;

        private Label _Label103;

        private Label _Label104;

        private Label _Label105;

        private Label _Label106;

        private System.Windows.Forms.Label _Label107;

        private Label _Label108;

        private Label _Label109;

        private System.Windows.Forms.Label _Label110;

        private Label _Label111;

        private Label _Label112;

        private System.Windows.Forms.Label _Label115;

        private System.Windows.Forms.Label _Label117;

        private Label _Label118;

        private System.Windows.Forms.Label _Label119;

        private Label _Label123;

        private System.Windows.Forms.Label _Label124;

        private System.Windows.Forms.Label _Label125;

        private System.Windows.Forms.Label _Label126;

        private System.Windows.Forms.Label _Label127;

        private Label _Label128;

        private System.Windows.Forms.Label _Label129;

        private Label _Label130;

        private System.Windows.Forms.Label _Label134;

        private System.Windows.Forms.Label _Label135;

        private Label _Label136;

        private Label _Label137;

        private Label _Label138;

        private Label _Label139;

        private Label _Label140;

        private Label _Label141;

        private Label _Label142;

        private Label _Label143;

        private Label _Label144;

        private Label _Label145;

        private Label _Label146;

        private Label _Label147;

        private Label _Label148;

        private System.Windows.Forms.Label _Label149;

        private System.Windows.Forms.Label _Label158;

        private System.Windows.Forms.Label _Label159;

        private System.Windows.Forms.Label _Label160;

        private System.Windows.Forms.Label _Label161;

        private System.Windows.Forms.Label _Label162;

        private System.Windows.Forms.Label _Label163;

        private System.Windows.Forms.Label _Label164;

        private System.Windows.Forms.Label _Label165;

        private System.Windows.Forms.Label _Label166;

        private System.Windows.Forms.Label _Label167;

        private System.Windows.Forms.Label _Label168;

        private System.Windows.Forms.Label _Label169;

        private System.Windows.Forms.Label _Label170;

        private System.Windows.Forms.Label _Label171;

        private System.Windows.Forms.Label _Label172;

        private System.Windows.Forms.Label _Label175;

        private System.Windows.Forms.Label _Label176;

        private System.Windows.Forms.Label _Label177;

        private System.Windows.Forms.Label _Label178;

        private System.Windows.Forms.Label _Label179;

        private System.Windows.Forms.Label _Label180;

        private System.Windows.Forms.Label _Label181;

        private System.Windows.Forms.Label _Label182;

        private System.Windows.Forms.Label _Label185;

        /// <summary>
        /// The label numbers are not in sequence here, since the fields are sorted as text.
        /// _Label20 follows _Label185 and comes before _Label200, so a new field should be placed
        /// by the same string order to keep the list searchable.
        /// </summary>
        private System.Windows.Forms.Label _Label20;

        private System.Windows.Forms.Label _Label200;

        private System.Windows.Forms.Label _Label21;

        private Label _Label214;

        private Label _Label215;

        private System.Windows.Forms.Label _Label25;

        private System.Windows.Forms.Label _Label26;

        private System.Windows.Forms.Label _Label27;

        private Label _Label279;

        private Label _Label280;

        private Label _Label281;

        private Label _Label282;

        private Label _Label283;

        private Label _Label284;

        private Label _Label285;

        private Label _Label286;

        private Label _Label287;

        private Label _Label289;

        private Label _Label30;

        private System.Windows.Forms.Label _Label315;

        private System.Windows.Forms.Label _Label34;

        private System.Windows.Forms.Label _Label4;

        private Label _Label45;

        private Label _Label46;

        private System.Windows.Forms.Label _Label47;

        private System.Windows.Forms.Label _Label49;

        private System.Windows.Forms.Label _Label50;

        private Label _Label534;

        private Label _Label535;

        private Label _Label536;

        private Label _Label537;

        private Label _Label538;

        private Label _Label539;

        private Label _Label540;

        private Label _Label541;

        private Label _Label542;

        private Label _Label543;

        private Label _Label544;

        private Label _Label545;

        private Label _Label546;

        private Label _Label547;

        private Label _Label548;

        private Label _Label549;

        private Label _Label550;

        private Label _Label551;

        private Label _Label552;

        private System.Windows.Forms.Label _Label553;

        private System.Windows.Forms.Label _Label554;

        private System.Windows.Forms.Label _Label555;

        private System.Windows.Forms.Label _Label556;

        private System.Windows.Forms.Label _Label557;

        private Label _Label559;

        private Label _Label560;

        private Label _Label561;

        private Label _Label562;

        private Label _Label563;

        private System.Windows.Forms.Label _Label564;

        private System.Windows.Forms.Label _Label565;

        private System.Windows.Forms.Label _Label566;

        private System.Windows.Forms.Label _Label567;

        private System.Windows.Forms.Label _Label568;

        private System.Windows.Forms.Label _Label569;

        private System.Windows.Forms.Label _Label57;

        private System.Windows.Forms.Label _Label570;

        private System.Windows.Forms.Label _Label571;

        private System.Windows.Forms.Label _Label572;

        private System.Windows.Forms.Label _Label573;

        private System.Windows.Forms.Label _Label574;

        private System.Windows.Forms.Label _Label575;

        private System.Windows.Forms.Label _Label576;

        private System.Windows.Forms.Label _Label577;

        private System.Windows.Forms.Label _Label578;

        private System.Windows.Forms.Label _Label579;

        private System.Windows.Forms.Label _Label580;

        private System.Windows.Forms.Label _Label581;

        private System.Windows.Forms.Label _Label59;

        private System.Windows.Forms.Label _Label60;

        private System.Windows.Forms.Label _Label61;

        private System.Windows.Forms.Label _Label62;

        private System.Windows.Forms.Label _Label63;

        private System.Windows.Forms.Label _Label64;

        private System.Windows.Forms.Label _Label66;

        private System.Windows.Forms.Label _Label7;

        private System.Windows.Forms.Label _Label70;

        private System.Windows.Forms.Label _Label74;

        private System.Windows.Forms.Label _Label79;

        private Label _Label80;

        private System.Windows.Forms.Label _Label81;

        private System.Windows.Forms.Label _Label82;

        private System.Windows.Forms.Label _Label83;

        private System.Windows.Forms.Label _Label86;

        private System.Windows.Forms.Label _Label89;

        private System.Windows.Forms.Label _Label91;

        private System.Windows.Forms.Label _Label93;

        private System.Windows.Forms.Label _Label95;

        private Label _Label96;

        private System.Windows.Forms.Label _Label97;

        private System.Windows.Forms.Label _Label98;

        /// <summary>
        /// Holds a LinkLabel rather than a Label. Clicks on its link text raise LinkClicked as well
        /// as the ordinary Click event.
        /// </summary>
        private System.Windows.Forms.LinkLabel _LinkLabel1;

        /// <summary>
        /// These PictureBox fields hold images that act as action buttons. The two handlers at the
        /// end of this file are named after _PicNonEReturnAckno and _PicPreview, and they run the
        /// preview jobs when those images are clicked.
        /// </summary>
        private System.Windows.Forms.PictureBox _PicDSC;

        private System.Windows.Forms.PictureBox _PicFillFrmComputation;

        private System.Windows.Forms.PictureBox _PicGenerateJson;

        private System.Windows.Forms.PictureBox _PicImportJson;

        private System.Windows.Forms.PictureBox _PicNonEReturnAckno;

        private System.Windows.Forms.PictureBox _PicPreview;

        private System.Windows.Forms.PictureBox _PicPrint;

        private System.Windows.Forms.PictureBox _PicSave;

        private System.Windows.Forms.PictureBox _PicUploadReturn;

        private System.Windows.Forms.PictureBox _PicValidateData;

        /// <summary>
        /// The tab-page fields hold pages of the form's tab control. A page's controls are only
        /// laid out while that page is selected, but its fields can still be read at any time.
        /// </summary>
        private TabPage _TabPage10;

        private TabPage _TabPage11;

        private TabPage _TabPage12;

        private TabPage _TabPage13;

        private System.Windows.Forms.TabPage _TabPage4;

        private System.Windows.Forms.TabPage _TabPage8;

        /// <summary>
        /// The combo boxes hold the form's yes/no and category choices. Code that reads
        /// SelectedIndex gets -1 when nothing is chosen, so that case must be handled before the
        /// index is used as a position.
        /// </summary>
        private System.Windows.Forms.ComboBox _cboAsseseeRepFlg;

        private System.Windows.Forms.ComboBox _cboDiposited1Crore;

        private System.Windows.Forms.ComboBox _cboElectric;

        private System.Windows.Forms.ComboBox _cboEmployerCategory;

        private ComboBox _cboITRUAssyr;

        private ComboBox _cboITRUField139;

        private ComboBox _cboITRUITRType;

        private ComboBox _cboITRUTaxReturn;

        private ComboBox _cboITRUTaxcredit;

        private ComboBox _cboITRUfill139;

        private ComboBox _cboITRUpdatingInc;

        private System.Windows.Forms.ComboBox _cboParentsSeniorCitizenFlag;

        private System.Windows.Forms.ComboBox _cboRepCapacity;

        private System.Windows.Forms.ComboBox _cboSeniorCitizenFlag;

        private System.Windows.Forms.ComboBox _cboSevenProvo;

        private System.Windows.Forms.ComboBox _cboTravelExpenses;

        private System.Windows.Forms.ComboBox _cboclauseiv7provisio139i;

        private Label _lblDITLogin;

        private System.Windows.Forms.Label _lblHeader;

        /// <summary>
        /// The three ToolStripMenuItem fields and _mnuOption are separate fields. Which items the
        /// context menu actually contains depends on how its Items collection is filled, not on the
        /// order of these declarations.
        /// </summary>
        private System.Windows.Forms.ToolStripMenuItem _mnuDeleteRow;

        private System.Windows.Forms.ToolStripMenuItem _mnuInsertRow;

        private System.Windows.Forms.ContextMenuStrip _mnuOption;

        private System.Windows.Forms.ToolStripMenuItem _mnuPreview;

        private System.Windows.Forms.ToolStripMenuItem _mnuPrint;

        /// <summary>
        /// MaskedTextBox fields apply an input mask. Their Text property can include literal and
        /// prompt characters unless TextMaskFormat is changed, so code that compares these values
        /// should allow for that.
        /// </summary>
        private MaskedTextBox _mskITRUDate;

        private MaskedTextBox _mskITRUpan;

        /// <summary>
        /// _mskReprPAN is declared as a plain TextBox despite its prefix. No mask applies to it, so
        /// any length or format check on its text has to be done in code.
        /// </summary>
        private System.Windows.Forms.TextBox _mskReprPAN;

        private System.Windows.Forms.PictureBox _picValidateJson;

        /// <summary>
        /// Each FpSpread field is followed by a SheetView field whose name adds _Sheet1. Cell reads
        /// and writes go through the sheet, and the spread is the control that hosts it.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr44AE;

        private FarPoint.Win.Spread.SheetView _spr44AE_Sheet1;

        private FarPoint.Win.Spread.SheetView _spr80CDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRUReasons;

        private FarPoint.Win.Spread.SheetView _sprITRUReasons_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRUReturn;

        private FarPoint.Win.Spread.SheetView _sprITRUReturn_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment;

        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment2;

        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment2_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOS;

        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;

        private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprOS_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSal89A;

        private FarPoint.Win.Spread.SheetView _sprSal89A_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSalAllowance;

        private FarPoint.Win.Spread.SheetView _sprSalAllowance_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchBA;

        private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTaxPayment;

        /// <summary>
        /// Resolved through the FarPoint.Win.Spread using, so this SheetView is the same type as
        /// the fully qualified sheet fields around it.
        /// </summary>
        private SheetView _sprTaxPayment_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprValidation;

        private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprclauseiv7provisio139iType;

        private FarPoint.Win.Spread.SheetView _sprclauseiv7provisio139iType_Sheet1;

        /// <summary>
        /// The text boxes hold the amount, identity and contact inputs. Text is never null but can
        /// be empty, so numeric reads must handle blank input before converting.
        /// </summary>
        private TextBox _txt44ADA;

        private System.Windows.Forms.TextBox _txt87A;

        private TextBox _txtAadharId;

        private System.Windows.Forms.TextBox _txtAadharNo;

        private System.Windows.Forms.TextBox _txtCashDonationA;

        private System.Windows.Forms.TextBox _txtCashDonationB;

        private System.Windows.Forms.TextBox _txtCashDonationC;

        private System.Windows.Forms.TextBox _txtCashDonationd;

        private System.Windows.Forms.TextBox _txtDed57iia;

        private System.Windows.Forms.TextBox _txtDeduction;

        private System.Windows.Forms.TextBox _txtDeductionUs16;

        private System.Windows.Forms.TextBox _txtDiposited1Crore;

        private System.Windows.Forms.TextBox _txtElectric;

        private System.Windows.Forms.TextBox _txtEligibleAmountOfDedn;

        private System.Windows.Forms.TextBox _txtEmailAddressSec;

        private TextBox _txtFinAdvance;

        private TextBox _txtFinSecured;

        private TextBox _txtFinUnsecured;

        private TextBox _txtGTO44ADA;

        private TextBox _txtGTO6Per;

        private TextBox _txtGTO8Per;

        private TextBox _txtGrossTotIncomeIncLTCG112A;

        private TextBox _txtHP30;

        private TextBox _txtHPAnnu;

        private TextBox _txtHPMuncipal;

        private TextBox _txtHPRent;

        private System.Windows.Forms.TextBox _txtHPUnrealiseRent;

        private System.Windows.Forms.TextBox _txtHealthInsPremSlfFam;

        private System.Windows.Forms.TextBox _txtHlthInsPremParents;

        private System.Windows.Forms.TextBox _txtHlthInsPremParentsSrCtzn;

        private System.Windows.Forms.TextBox _txtHlthInsPremSlfFamSrCtzn;

        private TextBox _txtHpInterest;

        private System.Windows.Forms.TextBox _txtITRU140B;

        private System.Windows.Forms.TextBox _txtITRU140B2;

        private TextBox _txtITRU234F;

        private TextBox _txtITRUAck;

        private TextBox _txtITRUAddiTaxLia;

        private TextBox _txtITRUAdhaarId;

        private TextBox _txtITRUAdhaarNo;

        private TextBox _txtITRUAggTaxLiaRefundIssue;

        private TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private TextBox _txtITRUAmtPayable;

        private TextBox _txtITRUAmtPayableonLastValidRet;

        private System.Windows.Forms.TextBox _txtITRUAmtRefundable;

        private TextBox _txtITRUAssesseeName;

        private System.Windows.Forms.TextBox _txtITRUBP;

        private System.Windows.Forms.TextBox _txtITRUCG;

        private System.Windows.Forms.TextBox _txtITRUHP;

        private TextBox _txtITRUNetAmtPayable;

        private System.Windows.Forms.TextBox _txtITRUOS;

        private TextBox _txtITRURefundClaimed;

        private TextBox _txtITRURefundIssue;

        private TextBox _txtITRURegularSA;

        private System.Windows.Forms.TextBox _txtITRURelifamt;

        private System.Windows.Forms.TextBox _txtITRUSal;

        private TextBox _txtITRUTax140B;

        private TextBox _txtITRUTaxDue;

        private System.Windows.Forms.TextBox _txtITRUTotHead;

        private System.Windows.Forms.TextBox _txtITRUTotIncPartBTI;

        private TextBox _txtITRUtotInconLastValidRet;

        private System.Windows.Forms.TextBox _txtIncreliefus89A;

        private TextBox _txtInterest234F;

        private System.Windows.Forms.TextBox _txtMedicalExpParentsSrCtzn;

        private System.Windows.Forms.TextBox _txtMedicalExpSlfFamSrCtzn;

        private System.Windows.Forms.TextBox _txtNoticeNo;

        private System.Windows.Forms.TextBox _txtOthDonationA;

        private System.Windows.Forms.TextBox _txtOthDonationB;

        private System.Windows.Forms.TextBox _txtOthDonationC;

        private System.Windows.Forms.TextBox _txtOthDonationD;

        private System.Windows.Forms.TextBox _txtParents;

        private System.Windows.Forms.TextBox _txtParentsSeniorCitizen;

        private System.Windows.Forms.TextBox _txtPrevHlthChckUpParents;

        private System.Windows.Forms.TextBox _txtPrevHlthChckUpParentsSrCtzn;

        private System.Windows.Forms.TextBox _txtPrevHlthChckUpSlfFam;

        private System.Windows.Forms.TextBox _txtPrevHlthChckUpSlfFamSrCtzn;

        private System.Windows.Forms.TextBox _txtReprAadhar;

        private System.Windows.Forms.TextBox _txtReprAddress;

        private System.Windows.Forms.TextBox _txtReprName;

        private System.Windows.Forms.TextBox _txtSalIncome;

        private System.Windows.Forms.TextBox _txtSalNotified89A;

        private System.Windows.Forms.TextBox _txtSalOthNotified89A;

        private System.Windows.Forms.TextBox _txtSalaryInterestPaid;

        private System.Windows.Forms.TextBox _txtSelfAndFamily;

        private System.Windows.Forms.TextBox _txtSelfAndFamilySeniorCitizen;

        private System.Windows.Forms.TextBox _txtTotAdvTxAmt;

        private TextBox _txtTotTxplsIntrst;

        private TextBox _txtTotal44AD;

        private System.Windows.Forms.TextBox _txtTotal44AE;

        private TextBox _txtTotalBP;

        private System.Windows.Forms.TextBox _txtTotalCashDonat80G;

        private System.Windows.Forms.TextBox _txtTotalOthDonat80G;

        private System.Windows.Forms.TextBox _txtTravelExpenses;

        private TextBox _txtZipCode;

		/// <summary>
		/// These four flags are public so that code outside the form can set them. The explicit
		/// false matches the default a bool field gets anyway.
		/// </summary>
		public bool bln80EDetails = false;
		public bool bln80EEADetails = false;
		public bool bln80EEBDetails = false;
		public bool bln80EEDetails = false;
		/// <summary>
		/// These private flags start as false and change only when another file of the form sets
		/// them. Their current values are shared by every method of the form.
		/// </summary>
		bool blnLoadFormITR;
		bool blnNewTaxRegime;
		bool blnNonAck;



		bool blnSave;
		bool blnSaveReturn;
        /// <summary>
        /// The three tables are created when the form is constructed, with no columns and no rows.
        /// Code can call methods on them straight away without a null check, but it must add or
        /// load columns before reading any fields.
        /// </summary>
        DataTable dtAssesseeInfo = new DataTable();
        DataTable dtBusCode = new DataTable();
        DataTable dtTaxDetails = new DataTable();
		/// <summary>
		/// The path starts as a non-null string, so string methods can be called on it before any
		/// file is chosen.
		/// </summary>
		public string filePath = "";
        /// <summary>
        /// Defaults to 0 until assigned, and it is limited to the short range of -32768 to 32767.
        /// </summary>
        short intM;
		/// <summary>
		/// The acknowledgement strings, like every other string field here that has no initializer,
		/// stay null until some method assigns them. Reads have to allow for null.
		/// </summary>
		string strAckDate;
		string strAckNo;
		/// <summary>
		/// These four public strings are left uninitialized, so they are null until set. Callers
		/// outside the form that read them before a return file is produced get null rather than
		/// text.
		/// </summary>
		public string streReturnFile;
		public string streReturnFileDefective;
		public string streReturnFileIntimation;
		public string streReturnFileRevised;
		string strefilingPwd;


        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            // The cursor is restored only if the preview returns normally; an exception leaves the
            // wait cursor showing.
            this.Cursor = Cursors.WaitCursor;
            // AcknowledgementPreview is called directly on the UI thread. The wait cursor
            // therefore stays up for as long as the call takes, and it is reset on the next line
            // once the call returns.
            AcknowledgementPreview();
            this.Cursor = Cursors.Default;
        }
		private void PicPreview_Click(object sender, EventArgs e)
		{
			// Resets the Visual Basic Err state before the work begins, so that any error recorded
			// in the catch block belongs to this click and not to an earlier call.
			ProjectData.ClearProjectError();
			try
			{
				// Whatever WordPopulation returns is discarded. Success is judged only by whether
				// it throws.
				this.WordPopulation();
				// The cursor is reset only on this path. If an exception is thrown, the catch
				// block leaves the cursor as it was.
				this.Cursor = Cursors.Default;
			}
			catch (Exception ex)
			{
				// Records the exception in the Visual Basic Err object before the logging calls,
				// which receive only the function-name string and not the exception itself.
				ProjectData.SetProjectError(ex);
				// The string is held in a local variable because LogError takes it by ref, and a
				// literal cannot be passed by reference.
				string StrFunName = "frmITR3 - PicPreview_Click";
				// Logging comes before ReportErrors, so the entry is written first and the report
				// follows while the Err state still holds the exception.
				ClsError.LogError(ref StrFunName);
				ClsError.ReportErrors();
				// Clears the Err state after reporting, so that later code that checks Err does
				// not see this exception. The exception is not rethrown and the click handler ends
				// normally.
				ProjectData.ClearProjectError();
			}
		}
    }
}
