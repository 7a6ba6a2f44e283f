using System;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using System.Linq;
using MySql.Data.MySqlClient;
using ElveTra.GalreRenUtility;
using InstaFromPDF;
using FarPoint.Win.Spread;

namespace ElveTra
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public partial class frmITR1_24 : Form
    {
        private IContainer components;
        private Panel Panel1;
        private Panel Panel2;
        private TabControl ITRTab;
        private TabPage TabPage1;
        private TabPage TabPage2;
        private TabPage TabPage3;
        private TabPage TabPage4;
        private TabPage TabPage5;
        private TabPage TabPage6;
        private MaskedTextBox mskDOB;
        private Label Label8;
        private TextBox txtLastName;
        private TextBox txtMiddleName;
        private TextBox txtFirstName;
        private Label Label6;
        private Label Label5;
        private Label Label13;
        private Label Label12;
        private Label Label11;
        private Label Label10;
        private Label Label9;
        private Label Label17;
        private Label Label15;
        private Label Label14;
        private ComboBox cboState;
        private TextBox txtAddress4;
        private TextBox txtEmail;
        private TextBox txtPIN;
        private TextBox txtCity;
        private TextBox txtAddress3;
        private TextBox txtAddress1;
        private TextBox txtMobileNo1;
        private Label Label24;
        private Label Label23;
        private MaskedTextBox txtRetDate;
        private TextBox txtAcknowNo;
        private CheckBox chkERI;
        private ComboBox cboReturnCode;
        private Label Label28;
        private TextBox txtIntermediaryCity;
        private TextBox txtIntemediaryName;
        private Label Label35;
        private Label Label34;
        private Label Label33;
        private Label Label32;
        private Label Label31;
        private Label Label29;
        private TextBox txtTotalDeduction;
        private TextBox txtGrossTotalIncome;
        private TextBox txtOtherIncome;
        private TextBox txtHouseIncome;
        private TextBox txtSalIncome;
        private FpSpread sprDeduction;
        private SheetView sprDeduction_Sheet1;
        private TextBox txtTotalIncome;
        private Label Label39;
        private Label Label38;
        private Label Label37;
        private Label Label36;
        private Label Label46;
        private Label Label44;
        private Label Label43;
        private Label Label42;
        private TextBox txtInterest234C;
        private TextBox txtInterest234B;
        private TextBox txtInterest234A;
        private TextBox txtTotTxplsIntrst;
        private TextBox txtTotIntrstPayable;
        private TextBox txtBalanceTaxPayable;
        private TextBox txtRelief89;
        private TextBox txtTaxPlusSCEduCess;
        private TextBox txtEducationCess;
        private TextBox txtTaxPayableIncome;
        private FpSpread sprTDS16ggg;
        private TextBox txtFatherName;
        private Label Label68;
        private TextBox txtFullName;
        private Label Label67;
        private MaskedTextBox mskFormDate;
        private TextBox txtFormPlace;
        private Label Label73;
        private Label Label72;
        private Label Label71;
        private Label Label78;
        private Label Label77;
        private Label Label76;
        private TextBox txtTRPAmount;
        private TextBox txtNameOfTRP;
        private TextBox txtTRPIDNo;
        private GroupBox GroupBox1;
        private Label Label84;
        private Label Label83;
        private Label Label82;
        private Label Label81;
        private Label Label80;
        private FpSpread spr80GA;
        private SheetView spr80GA_Sheet1;
        private FpSpread spr80GD;
        private SheetView spr80GD_Sheet1;
        private FpSpread spr80GC;
        private SheetView spr80GC_Sheet1;
        private FpSpread spr80GB;
        private SheetView spr80GB_Sheet1;
        private TextBox txtAmtDonationC;
        private TextBox txtAmtDonationB;
        private TextBox txtAmtDonationA;
        private TextBox txtTotalDonat80G;
        private TextBox txtAmtDonationD;
        private ComboBox cboEmployerCategory;
        private ToolTip ToolTip1;
        private TextBox txtAddress2;
        private Label Label16;
        private Label Label40;
        private Label Label41;
        private TextBox txtELgAmtDonationB;
        private TextBox txtELgAmtDonationA;
        private TextBox txtELgAmtDonationD;
        private TextBox txtELgAmtDonationC;
        private TextBox txtTotEligibleDonat80G;
        private ContextMenuStrip mnuOption;
        private ToolStripMenuItem mnuInsertRow;
        private ToolStripMenuItem mnuDeleteRow;
        private Label Label2;
        private Label Label3;
        private Label Label48;
        private FpSpread sprTDS16AB;
        private SheetView sprTDS16AB_Sheet1;
        private TextBox txtTaxPayable;
        private TextBox txtTotalTaxPaid;
        private TextBox txtSATaxPaid;
        private TextBox txtTDSPaid;
        private TextBox txtAdvTaxPaid;
        private Label Label56;
        private Label Label55;
        private Label Label54;
        private Label Label53;
        private Label Label52;
        private TextBox txtTotAmtClaimed;
        private TextBox txtTotTaxDctdOthThanSal;
        private Label Label49;
        private FpSpread sprTDS16A;
        private SheetView sprTDS16A_Sheet1;
        private TextBox txtRefund;
        private Label Label58;
        private TextBox txtTotAdvTxAmt;
        private Label Label50;
        private TextBox txtTotTaxDeductedFrmSal;
        private MaskedTextBox mskNoticeDate;
        private Label Label86;
        private Label Label89;
        private Label Label88;
        private TextBox txtTaxPayableAfterRebate;
        private TextBox txt87A;
        private ComboBox cboHPType;
        private Label lblFillFrom;
        private MaskedTextBox txtPAN;
        private Panel Panel4;
        private TabPage TabPage7;
        private MaskedTextBox txtVerificationPAN;
        private Label Label4;
        private Label Label20;
        private Label Label57;
        private Label Label45;
        private Label Label51;
        private Label Label47;
        private Label Label60;
        private Label Label289;
        private Label Label287;
        private Label Label286;
        private Label Label284;
        private Label Label283;
        private Label Label282;
        private Label Label281;
        private Label Label280;
        private Label Label279;
        private PictureBox picValidateJson;
        private PictureBox PicFillFrmComputation;
        private PictureBox PicNonEReturnAckno;
        private PictureBox PicValidateData;
        private PictureBox PicUploadReturn;
        private PictureBox PicImportJson;
        private PictureBox PicGenerateJson;
        private PictureBox PicPreview;
        private PictureBox PicSave;
        private FpSpread sprValidation;
        private SheetView sprValidation_Sheet1;
        private Label Label125;
        private Label lblAdhar;
        private TextBox txtAadharNo;
        private FpSpread sprSchBA;
        private SheetView sprSchBA_Sheet1;
        private Label Label66;
        private TextBox txtNoticeNumber;
        private ToolStripMenuItem mnuPreview;
        private ToolStripMenuItem mnuPrint;
        private Label Label92;
        private Button btnNext;
        private Button btnPrev;
        private TextBox txtTCSPaid;
        private Label Label94;
        private Label lblDITLogin;
        private FpSpread sprExemptIncome;
        private SheetView sprExemptIncome_Sheet1;
        private FpSpread sprPreviewTDS;
        private SheetView sprPreviewTDS_Sheet1;
        private Label Label98;
        private TextBox txtAadharId;
        private TextBox txtInterest234F;
        private Label Label90;
        private TabPage TabPage8;
        private Label Label105;
        private Label Label104;
        private Label Label102;
        private Label Label101;
        private Label Label100;
        private Label Label64;
        private Label Label106;
        private TextBox txtSalAllow;
        private TextBox txtSalPer;
        private TextBox txtSal16iaDed;
        private TextBox txtHPRent;
        private TextBox txtSal;
        private Label Label112;
        private Label Label111;
        private Label Label110;
        private Label Label109;
        private Label Label108;
        private TextBox txtHPMuncipal;
        private TextBox txtHPAnnu;
        private TextBox txtHP30;
        private TextBox txtHpInterest;
        private Label lblHeader;
        private Label Label285;
        private PictureBox PicPrint;
        private TextBox txtSalLieu;
        private Label Label69;
        private FpSpread sprTCS;
        private SheetView sprTCS_Sheet1;
        private TextBox txtTotalTCS;
        private Label Label172;
        private TextBox txtExemptOth;
        private Label Label7;
        private Label Label21;
        private Label Label18;
        private FpSpread sprTDS26QC;
        private SheetView sprTDS26QC_Sheet1;
        private TextBox txtTDS26QC;
        private Label Label158;
        private Label Label25;
        private Label Label26;
        private Label Label19;
        private ComboBox cboCapacity;
        private Button btnSaveToComputation;
        private Label Label30;
        private Label Label85;
        private Label Label63;
        private TextBox txtSal16iiDed;
        private TextBox txtSal16iiiDed;
        private Label Label95;
        private TextBox txtSalNet;
        private Label Label96;
        private TextBox txtHPUnrealiseRent;
        private Label Label97;
        private TextBox txtDed57iia;
        private FpSpread sprSalAllowance;
        private SheetView sprSalAllowance_Sheet1;
        private FpSpread sprOS;
        private SheetView sprOS_Sheet1;
        private TextBox txtOthDonationA;
        private TextBox txtCashDonationA;
        private TextBox txtCashDonationB;
        private TextBox txtOthDonationB;
        private TextBox txtOthDonationC;
        private TextBox txtCashDonationC;
        private TextBox txtTotalOthDonat80G;
        private TextBox txtTotalCashDonat80G;
        private TextBox txtOthDonationD;
        private TextBox txtCashDonationd;
        private TabPage TabPage9;
        private FpSpread spr80GGA;
        private SheetView spr80GGA_Sheet1;
        private Label Label65;
        private TextBox txt80GGAOthMode;
        private TextBox txt80GGACash;
        private TextBox txt80GGAEligibleDon;
        private TextBox txt80GGADonation;
        private ComboBox cboReturnType;
        private Label Label22;
        private LinkLabel LinkLabel1;
        private Label Label75;
        private ComboBox cboElectric;
        private ComboBox cboTravelExpenses;
        private TextBox txtElectric;
        private TextBox txtTravelExpenses;
        private Label Label103;
        private Label Label27;
        private Label Label91;
        private ComboBox cboSevenProvo;
        private Label Label87;
        private Label Label70;
        private Label Label113;
        private Label Label114;
        private Label Label107;
        private Label Label79;
        private Label Label74;
        private Label Label115;
        private Label Label116;
        private Label Label117;
        private Label Label118;
        private Label Label119;
        private Label Label120;
        private Label Label121;
        private Label Label122;
        private Label Label123;
        private TextBox txtMedicalExpParentsSrCtzn;
        private TextBox txtPrevHlthChckUpParentsSrCtzn;
        private TextBox txtHlthInsPremParentsSrCtzn;
        private TextBox txtPrevHlthChckUpParents;
        private TextBox txtHlthInsPremParents;
        private TextBox txtMedicalExpSlfFamSrCtzn;
        private TextBox txtPrevHlthChckUpSlfFamSrCtzn;
        private TextBox txtHlthInsPremSlfFamSrCtzn;
        private TextBox txtPrevHlthChckUpSlfFam;
        private TextBox txtHealthInsPremSlfFam;
        private TextBox txtEligibleAmountOfDedn;
        private ComboBox cboParentsSeniorCitizenFlag;
        private ComboBox cboSeniorCitizenFlag;
        private TextBox txtSelfAndFamily;
        private TextBox txtSelfAndFamilySeniorCitizen;
        private TextBox txtParentsSeniorCitizen;
        private TextBox txtParents;
        private TextBox txtDeduction;
        private ComboBox cboNewTaxRegime;
        private Label Label62;
        private Label Label315;
        private FpSpread sprOSAccruDtls;
        private SheetView sprOSAccruDtls_Sheet1;
        private FpSpread sprTxPayment;
        private SheetView sprTxPayment_Sheet1;
        private ComboBox cboclauseiv7provisio139i;
        private Label Label93;
        private FpSpread sprclauseiv7provisio139iType;
        private SheetView sprclauseiv7provisio139iType_Sheet1;
        private FpSpread sprSal89A;
        private SheetView sprSal89A_Sheet1;
        private TextBox txtSalNotified89A;
        private Label Label59;
        private TextBox txtSalOthNotified89A;
        private Label Label124;
        private TextBox txtIncreliefus89A;
        private Label Label126;
        private TextBox txtIncreliefus89AOS;
        private Label Label127;
        private Label lblITR1;
        private ComboBox cboNewregmOUT;
        private Label Label1;
        private PictureBox piclocknewregime;
        private Label Label474;
        private FpSpread spr80DD;
        private SheetView spr80DD_Sheet1;
        private TextBox txt80GGCOther;
        private TextBox txt80GGCCash;
        private TextBox txt80GGCeligibleamt;
        private TextBox txt80GGCTotal;
        private Label Label473;
        private FpSpread spr80GGC;
        private SheetView spr80GGC_Sheet1;
        private Label Label480;
        private FpSpread spr80U;
        private SheetView spr80U_Sheet1;
        private ComboBox cboITRDueDate;
        private Label Label466;
        private CheckBox chkprintdate;
        private CheckBox ChkuploadITR;
        private CheckBox chkPDF;

        public string filePath;
        public string strAssessmentYear;
        public string streReturnFile;
        public string streReturnFileRevised;
        public string streReturnFileIntimation;
        public string streReturnFileDefective;
        private bool blnSaveReturn;
        private bool blnLoadFormITR;
        private bool blnNewTaxRegime;
        private string strITRtoolTip;
        private string strResStatus;
        private string strAckNo;
        private string strAckDate;
        private string strefilingPwd;
        private string strVerDate;
        private DataTable dtTaxDetails;
        private DataTable dtAssesseeInfo;
        private bool blnFormLoad;
        private bool blnNonAck;
        private string textpattern;
        private int i;
        private int j;
        private BackgroundWorker bw;
        private System.Data.DataTable dt1;
        private short intM;

        /// <summary>
        /// Builds the designer controls first, then creates empty tables so later code never meets
        /// a null dtTaxDetails, dtAssesseeInfo or dt1. InitializeControls is kept separate, so
        /// strAssessmentYear can be set before it runs.
        /// </summary>
        public frmITR1_24()
        {
            InitializeComponent();
            dtTaxDetails = new DataTable();
            dtAssesseeInfo = new DataTable();
            dt1 = new System.Data.DataTable();

        }

        /// <summary>
        /// Prepares the form for one assessment year. strAssessmentYear must already be set,
        /// because the caption and the settings lookup depend on it. blnFormLoad stays true for the
        /// whole setup, so handlers that check it can tell setup changes from user edits.
        /// </summary>
        private void InitializeControls()
        {
            blnFormLoad = true;
            // The caption shows the return description for the chosen assessment year, so the
            // preparer can see which year's rules apply.
            this.Text = "BriteRexR - FORM ITR 1 RETURN [" + DataUpload.GetITRDescription(strAssessmentYear) + "]";
            // The settings form is created only to load stored ITR settings from the database. It
            // is never shown here.
            frmSettingsITR frmSettingsITRObj = new frmSettingsITR();
            frmSettingsITRObj.GetSettingsInDb();

            // The two columns are added only when the table has none, so running this setup again
            // does not throw on duplicate column names. Columns already present are left as they
            // are.
            if (this.dtTaxDetails == null || this.dtTaxDetails.Columns.Count <= 0)
            {
                // Stored as a double, so the grand total tax keeps fractional amounts.
                this.dtTaxDetails.Columns.Add("fldgrandTotalTax", typeof(System.Double));
                this.dtTaxDetails.Columns.Add("fldAuditReport", typeof(System.String));
            }

            // dt1 is replaced by the database result. The empty table made in the constructor
            // holds only until this point.
            dt1 = ConnectDB.Execute_DataTable("select ueriFlag from uid80ggc");

            // Whether the "save to computation" button is available depends on one feature row
            // keyed to this form's table name.
            DataTable dt = ConnectDB.Execute_DataTable("select feature_available from features where form_tablename = 'ITRFORM1'");

            // A result with no columns is treated as the feature being absent, so the button is
            // hidden and no row is read.
            if (dt.Columns.Count == 0)
            {
                btnSaveToComputation.Visible = false;
            }
            else
            {
                // With columns but no rows, the button stays hidden. This check comes first, so
                // the Rows[0] access below never runs on an empty result.
                if (dt.Rows.Count == 0)
                {
                    btnSaveToComputation.Visible = false;
                }
                else if (dt.Rows[0][0].ToString().ToLower() == "n")
                {
                    btnSaveToComputation.Visible = false;
                }
                else
                {
                    btnSaveToComputation.Visible = true;
                }
            }

            // Runs while blnFormLoad is still true, so controls filled here are seen as setup
            // work, not as user edits.
            InitializeFormControls();

            // Both branches set the same 1350 by 755 size, so the window state does not change the
            // result.
            if (this.WindowState != FormWindowState.Maximized)
            {
                this.Width = (1350);
                this.Height = (755);
            }
            else
            {
                this.Width = (1350);
                this.Height = (755);
            }

            // Cleared only after all setup is done. From here on, control events are treated as
            // user changes.
            blnFormLoad = false;

            // Runs after blnFormLoad is cleared, so the save check treats the form as fully
            // loaded.
            ValidationSave();


        }
    }
}
