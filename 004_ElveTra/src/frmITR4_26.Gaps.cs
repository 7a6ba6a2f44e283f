/*
 * Declares the controls, wrapper properties and state flags of the frmITR4_26 form, plus two
 * picture-box click handlers. Most wrapper properties only store the assigned control in a private
 * backing field, inside a synchronized setter. The TabControl1 and txtOtherIncom setters also move
 * an event handler from the old control to the new one. Whichever control is assigned last is
 * therefore the one wired to TabControl1_DrawItem1 or txtBusinessIncome_TextChanged. The preview
 * handler runs WordPopulation inside a try block that hands any exception to ClsError. The
 * acknowledgement handler wraps AcknowledgementPreview in a wait cursor.
 */
using BriteRex;
using FarPoint.Win.Spread.CellType;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Net.Sockets;
using System.Net;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Data;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System;

// Members that the files of frmITR4_26 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR4_26
    {


		/// <summary>
		/// The tab control is reached through this virtual property, so it is the assignment, not
		/// the field, that decides which tab control has the DrawItem handler attached.
		/// </summary>
		internal virtual System.Windows.Forms.TabControl TabControl1
		{
			get
			{
				return _TabControl1;
			}
			// Synchronized locks on the form instance for the whole setter, so two threads
			// replacing the control cannot interleave the detach and attach steps.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The handler is taken into a local once and used for both -= and +=. Delegate
				// removal matches on target and method, so detaching from the old control works
				// even though that delegate was created in an earlier call.
				DrawItemEventHandler obj = TabControl1_DrawItem1;
				TabControl tabControl = _TabControl1;
				// On the first assignment the field is still null, so nothing is detached.
				// Assigning the same control again detaches and then re-attaches, which leaves
				// exactly one DrawItem subscription.
				if (tabControl != null)
				{
					tabControl.DrawItem -= obj;
				}
				// The field is replaced only after the old control is unhooked. Swapping first
				// would lose the reference needed to detach, and the old control would keep
				// drawing through this form's handler.
				_TabControl1 = value;
				tabControl = _TabControl1;
				// Assigning null leaves no control subscribed, because this second null check
				// skips the attach.
				if (tabControl != null)
				{
					tabControl.DrawItem += obj;
				}
			}
		}
        /// <summary>
        /// These label fields have no initializer, so each is null until code assigns it. No
        /// wrapper property in this list reads them, so assigning one runs no setter and wires no
        /// handler.
        /// </summary>
        private Label _Label113;

        private Label _Label114;

        private Label _Label116;

        private System.Windows.Forms.Label _Label117;

        private Label _Label120;

        private Label _Label121;

        private Label _Label122;

        private Label _Label130;

        private System.Windows.Forms.Label _Label131;

        private System.Windows.Forms.Label _Label132;

        private System.Windows.Forms.Label _Label133;

        private System.Windows.Forms.Label _Label134;

        private System.Windows.Forms.Label _Label135;

        private Label _Label136;

        private Label _Label137;

        private Label _Label138;

        private Label _Label139;

        private System.Windows.Forms.Label _Label149;

        private System.Windows.Forms.Label _Label15;

        private System.Windows.Forms.Label _Label150;

        private System.Windows.Forms.Label _Label151;

        private System.Windows.Forms.Label _Label161;

        private System.Windows.Forms.Label _Label162;

        private System.Windows.Forms.Label _Label164;

        private System.Windows.Forms.Label _Label165;

        private Label _Label185;

        private Label _Label200;

        private Label _Label201;

        private System.Windows.Forms.Label _Label21;

        private Label _Label210;

        private Label _Label214;

        private Label _Label215;

        private Label _Label216;

        private Label _Label217;

        private Label _Label218;

        private Label _Label219;

        private Label _Label220;

        private Label _Label221;

        private Label _Label222;

        private Label _Label224;

        private Label _Label225;

        private System.Windows.Forms.Label _Label27;

        private System.Windows.Forms.Label _Label29;

        private Label _Label33;

        private Label _Label35;

        private Label _Label36;

        private Label _Label37;

        private Label _Label38;

        private Label _Label39;

        private System.Windows.Forms.Label _Label4;

        private Label _Label40;

        private Label _Label41;

        private Label _Label42;

        private Label _Label43;

        private Label _Label44;

        private Label _Label48;

        private Label _Label489;

        private Label _Label51;

        private Label _Label52;

        private Label _Label53;

        private Label _Label54;

        private Label _Label55;

        private Label _Label56;

        private Label _Label58;

        private Label _Label59;

        private System.Windows.Forms.Label _Label62;

        private System.Windows.Forms.Label _Label63;

        private System.Windows.Forms.Label _Label64;

        private Label _Label65;

        private System.Windows.Forms.Label _Label66;

        private System.Windows.Forms.Label _Label67;

        private System.Windows.Forms.Label _Label68;

        private System.Windows.Forms.Label _Label69;

        private System.Windows.Forms.Label _Label7;

        private System.Windows.Forms.Label _Label70;

        private Label _Label71;

        private Label _Label72;

        private Label _Label73;

        private Label _Label75;

        private Label _Label76;

        private Label _Label77;

        private Label _Label78;

        private System.Windows.Forms.Label _Label82;

        private Label _Label84;

        private System.Windows.Forms.Label _Label87;

        private Label _Label88;

        private Label _Label90;

        private System.Windows.Forms.Label _Label92;

        private Label _Label94;

        private Label _Label99;

        private System.Windows.Forms.LinkLabel _LinkLabel1;

        private Panel _PnlTaxRegime;

        private TabPage _TabPage12;

        private ToolTip _ToolTip1;

        private System.Windows.Forms.Button _btnBussMaster;

        private System.Windows.Forms.Button _btnSaveToComputation;

        private Button _btnTenantDetails;

        private ComboBox _cbo3;

        private ComboBox _cboAY1;

        private ComboBox _cboAY2;

        private System.Windows.Forms.ComboBox _cboAsseseeRepFlg;

        private System.Windows.Forms.ComboBox _cboCapacity;

        private System.Windows.Forms.ComboBox _cboDiposited1Crore;

        private System.Windows.Forms.ComboBox _cboElectric;

        private System.Windows.Forms.ComboBox _cboEmployerCategory;

        private System.Windows.Forms.ComboBox _cboParentsSeniorCitizenFlag;

        private System.Windows.Forms.ComboBox _cboSeniorCitizenFlag;

        private System.Windows.Forms.ComboBox _cboSevenProvo;

        private ComboBox _cboState1;

        private System.Windows.Forms.ComboBox _cboTravelExpenses;

        private Button _cmdDetailsOfCoOwner;

        private Label _lbl10IEA_B;

        private Label _lbl10IEA_C;

        private System.Windows.Forms.Label _lblHeader;

        private MaskedTextBox _mskForm10IEADate3;

        private MaskedTextBox _mskFormDate;

        private MaskedTextBox _mskNoticeDate;

        /// <summary>
        /// Each FpSpread field here sits beside a SheetView field with the same stem and a _Sheet1
        /// suffix, for example _spr80GA and _spr80GA_Sheet1.
        /// </summary>
        private FpSpread _spr44ADBuss;

        private FpSpread _spr80CDetails;

        private SheetView _spr80CDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GA;

        private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GB;

        private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GC;

        private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GD;

        private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprExemptIncome;

        private FarPoint.Win.Spread.SheetView _sprExemptIncome_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprGST;

        private FarPoint.Win.Spread.SheetView _sprGST_Sheet1;

        private FpSpread _sprHPInterest;

        private SheetView _sprHPInterest_Sheet1;

        private FpSpread _sprNatureOfBusiness;

        private SheetView _sprNatureOfBusiness_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOS;

        private FarPoint.Win.Spread.SheetView _sprOS_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSalAllowance;

        private FarPoint.Win.Spread.SheetView _sprSalAllowance_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTCS;

        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTDS26QC;

        private FarPoint.Win.Spread.SheetView _sprTDS26QC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTDSOnOthThanSal;

        private FarPoint.Win.Spread.SheetView _sprTDSOnOthThanSal_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTDSOnSalary;

        private FarPoint.Win.Spread.SheetView _sprTDSOnSalary_Sheet1;

        private TextBox _txTownedPropertyValue;

        private TextBox _txtAdvTaxPaid;

        private TextBox _txtAmtDonationA;

        private TextBox _txtAmtDonationB;

        private TextBox _txtAmtDonationC;

        private TextBox _txtAmtDonationD;

        private TextBox _txtBalanceTaxPayable;

        private TextBox _txtBusinessIncome;

        /// <summary>
        /// The cash, other, total and eligible donation boxes come in A to D sets, alongside the
        /// four grid pairs _spr80GA to _spr80GD declared above.
        /// </summary>
        private System.Windows.Forms.TextBox _txtCashDonationA;

        private System.Windows.Forms.TextBox _txtCashDonationB;

        private System.Windows.Forms.TextBox _txtCashDonationC;

        private System.Windows.Forms.TextBox _txtCashDonationd;

        private TextBox _txtCity1;

        private System.Windows.Forms.TextBox _txtDed57iia;

        private System.Windows.Forms.TextBox _txtDiposited1Crore;

        private TextBox _txtELgAmtDonationA;

        private TextBox _txtELgAmtDonationB;

        private TextBox _txtELgAmtDonationC;

        private TextBox _txtELgAmtDonationD;

        private TextBox _txtEducationCess;

        private System.Windows.Forms.TextBox _txtElectric;

        private System.Windows.Forms.TextBox _txtEligibleAmountOfDedn;

        private System.Windows.Forms.TextBox _txtExemptOth;

        private TextBox _txtFatherName;

        private System.Windows.Forms.TextBox _txtFinBankBalance;

        private System.Windows.Forms.TextBox _txtFinCash;

        private System.Windows.Forms.TextBox _txtFinDebtors;

        private System.Windows.Forms.TextBox _txtFinInventory;

        private TextBox _txtFinInvest;

        private System.Windows.Forms.TextBox _txtFinLoans;

        private System.Windows.Forms.TextBox _txtFinOtherAsset;

        private System.Windows.Forms.TextBox _txtFinTotAsset;

        private TextBox _txtForm10IEAAckNo1;

        private TextBox _txtForm10IEAAckNo3;

        private TextBox _txtFormPlace;

        private TextBox _txtFullName;

        private System.Windows.Forms.TextBox _txtGSTTot;

        private TextBox _txtGTOaccount;

        private TextBox _txtGTOother;

        private TextBox _txtGrossTotIncomeIncLTCG112A;

        private TextBox _txtHPArrears;

        private System.Windows.Forms.TextBox _txtHlthInsPremParents;

        private System.Windows.Forms.TextBox _txtHlthInsPremParentsSrCtzn;

        private TextBox _txtHousePropIncome;

        private TextBox _txtInterest234A;

        private TextBox _txtInterest234B;

        private TextBox _txtInterest234C;

        private TextBox _txtInterest234I;

        private System.Windows.Forms.TextBox _txtMedicalExpParentsSrCtzn;

        private System.Windows.Forms.TextBox _txtMobCon;

        private System.Windows.Forms.TextBox _txtMobCon1;

        private TextBox _txtNameOfTRP;

        private System.Windows.Forms.TextBox _txtOthDonationA;

        private System.Windows.Forms.TextBox _txtOthDonationB;

        private System.Windows.Forms.TextBox _txtOthDonationC;

        private System.Windows.Forms.TextBox _txtOthDonationD;

        private TextBox _txtPIN1;

        private TextBox _txtPIncFrmHVehicles;

        private System.Windows.Forms.TextBox _txtParents;

        private System.Windows.Forms.TextBox _txtParentsSeniorCitizen;

        private System.Windows.Forms.TextBox _txtPrevHlthChckUpParents;

        private System.Windows.Forms.TextBox _txtPrevHlthChckUpParentsSrCtzn;

        private TextBox _txtRefund;

        private TextBox _txtRelief89;

        private TextBox _txtRentUnrealised;

        private TextBox _txtReprEmail;

        private TextBox _txtReprMobile;

        private System.Windows.Forms.TextBox _txtReprName;

        private TextBox _txtSATaxPaid;

        private System.Windows.Forms.TextBox _txtSal;

        private System.Windows.Forms.TextBox _txtSal16iaDed;

        private System.Windows.Forms.TextBox _txtSal16iiDed;

        private System.Windows.Forms.TextBox _txtSal16iiiDed;

        private System.Windows.Forms.TextBox _txtSalAllow;

        private System.Windows.Forms.TextBox _txtSalIncome;

        private System.Windows.Forms.TextBox _txtSalLieu;

        private System.Windows.Forms.TextBox _txtSalNet;

        private System.Windows.Forms.TextBox _txtSalPer;

        private TextBox _txtSecAddress1;

        private TextBox _txtSecAddress2;

        private TextBox _txtSecAddress3;

        private TextBox _txtSecAddress4;

        private System.Windows.Forms.TextBox _txtSelfAndFamily;

        private System.Windows.Forms.TextBox _txtSelfAndFamilySeniorCitizen;

        private TextBox _txtTCSPaid;

        private TextBox _txtTCSTotAmtClaimed;

        private System.Windows.Forms.TextBox _txtTDS26QC;

        private TextBox _txtTDSPaid;

        private TextBox _txtTRPAmount;

        private TextBox _txtTRPIDNo;

        private TextBox _txtTaxPayable;

        private TextBox _txtTaxPayableAfterRebate;

        private TextBox _txtTaxPayableIncome;

        private TextBox _txtTaxPlusSCEduCess;

        private TextBox _txtTaxesPaidToLA;

        private TextBox _txtTotAmtClaimed;

        private TextBox _txtTotEligibleDonat80G;

        private TextBox _txtTotIntrstPayable;

        private TextBox _txtTotTaxDeductedFrmSal;

        private TextBox _txtTotal30Perct;

        private TextBox _txtTotalAnnualLetableValue;

        private TextBox _txtTotalBPlusC;

        private TextBox _txtTotalBalance;

        private System.Windows.Forms.TextBox _txtTotalCashDonat80G;

        private TextBox _txtTotalDeduction;

        private TextBox _txtTotalDonat80G;

        private TextBox _txtTotalHPIncome;

        private TextBox _txtTotalHousePropIncome;

        private TextBox _txtTotalInterestPayable;

        private System.Windows.Forms.TextBox _txtTotalOthDonat80G;

        private TextBox _txtTotalTaxPaid;

        private System.Windows.Forms.TextBox _txtTravelExpenses;

        private TextBox _txtVerificationPAN;

        private TextBox _txttotHPInt;

		/// <summary>
		/// These four public flags start false explicitly. Because they are public, any code
		/// holding the form can change them.
		/// </summary>
		public bool bln80EDetails = false;
		public bool bln80EEADetails = false;
		public bool bln80EEBDetails = false;
		public bool bln80EEDetails = false;
		/// <summary>
		/// The private bool fields below have no initializer, so they start false by the language
		/// default.
		/// </summary>
		bool blnLoadFormITR;
		bool blnNewTaxRegime;
		bool blnNonAck;



		bool blnSave;
		bool blnSaveReturn;

		/// <summary>
		/// Like the other plain wrappers, this setter only stores the value. Replacing the combo
		/// moves no handler.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboCountry
		{
			get
			{
				return _cboCountry;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboCountry = value;
			}
		}
		/// <summary>
		/// This is an auto-property: the control lives in an implicit backing field, and assigning
		/// it runs no code.
		/// </summary>
		internal virtual ComboBox cboReturnCode { get; set; }

		internal virtual System.Windows.Forms.ComboBox cboReturnType
		{
			get
			{
				return _cboReturnType;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboReturnType = value;
			}
		}
		internal virtual ComboBox cboState { get; set; }

		internal virtual System.Windows.Forms.ComboBox cboStatus
		{
			get
			{
				return _cboStatus;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboStatus = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox chkERI
		{
			get
			{
				return _chkERI;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkERI = value;
			}
		}
        /// <summary>
        /// The three tables are created empty when the form is built, so reading Rows.Count before
        /// any load gives 0 rather than a null reference.
        /// </summary>
        DataTable dtAssesseeInfo = new DataTable();
        DataTable dtBusCode = new DataTable();
        DataTable dtTaxDetails = new DataTable();
		/// <summary>
		/// filePath starts as an empty string, while the string fields below that have no
		/// initializer start null. A comparison with "" therefore gives different results for the
		/// two kinds until they are assigned.
		/// </summary>
		public string filePath = "";
        /// <summary>
        /// intM is a short, so it holds values only from -32768 to 32767.
        /// </summary>
        short intM;

		internal virtual System.Windows.Forms.MaskedTextBox mskDOB
		{
			get
			{
				return _mskDOB;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskDOB = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprDeduction { get; set; }

		internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
		{
			get
			{
				return _sprDeduction_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduction_Sheet1 = value;
			}
		}
		string strAckDate;
		string strAckNo;
		/// <summary>
		/// The four public return-file strings start null and can be set from outside the form.
		/// </summary>
		public string streReturnFile;
		public string streReturnFileDefective;
		public string streReturnFileIntimation;
		public string streReturnFileRevised;
		string strefilingPwd;
		/// <summary>
		/// These are plain auto-properties. Assigning a text box here attaches no handler, unlike
		/// txtOtherIncom below.
		/// </summary>
		internal virtual TextBox txtAcknowNo { get; set; }
		internal virtual TextBox txtAddress1 { get; set; }
		internal virtual TextBox txtAddress2 { get; set; }
		internal virtual TextBox txtAddress3 { get; set; }
		internal virtual TextBox txtAddress4 { get; set; }
		internal virtual TextBox txtCity { get; set; }

		internal virtual System.Windows.Forms.TextBox txtEmail
		{
			get
			{
				return _txtEmail;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtEmail = value;
			}
		}
		internal virtual TextBox txtFirstName { get; set; }
		internal virtual TextBox txtGrossTotalIncome { get; set; }

		internal virtual System.Windows.Forms.TextBox txtIntermediaryCity
		{
			get
			{
				return _txtIntermediaryCity;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtIntermediaryCity = value;
			}
		}
		internal virtual TextBox txtLastName { get; set; }
		internal virtual TextBox txtMiddleName { get; set; }

		internal virtual System.Windows.Forms.TextBox txtMobileNo1
		{
			get
			{
				return _txtMobileNo1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtMobileNo1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtMobileNo2
		{
			get
			{
				return _txtMobileNo2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtMobileNo2 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOtherIncom
		{
			get
			{
				return _txtOtherIncom;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The handler moved by this setter is txtBusinessIncome_TextChanged, so each text
				// change in the assigned box calls that method.
				EventHandler obj = txtBusinessIncome_TextChanged;
				TextBox textBox = _txtOtherIncom;
				// The previous box is detached before the field changes, so it cannot keep firing
				// the handler after it is replaced.
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtOtherIncom = value;
				textBox = _txtOtherIncom;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}
		internal virtual TextBox txtPIN { get; set; }

		internal virtual System.Windows.Forms.TextBox txtPhoneNo
		{
			get
			{
				return _txtPhoneNo;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtPhoneNo = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox txtRetDate
		{
			get
			{
				return _txtRetDate;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtRetDate = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSTDCode
		{
			get
			{
				return _txtSTDCode;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSTDCode = value;
			}
		}
		internal virtual TextBox txtTotalIncome { get; set; }

        /// <summary>
        /// These private fields back the wrapper properties above. Code that writes a field
        /// directly skips the setter, so the DrawItem and TextChanged handlers would not be moved
        /// to the new control.
        /// </summary>
        private System.Windows.Forms.TabControl _TabControl1;

        private System.Windows.Forms.ComboBox _cboCountry;

        private System.Windows.Forms.ComboBox _cboReturnType;

        private System.Windows.Forms.ComboBox _cboStatus;

        private System.Windows.Forms.CheckBox _chkERI;

        private System.Windows.Forms.MaskedTextBox _mskDOB;

        private FarPoint.Win.Spread.SheetView _sprDeduction_Sheet1;

        private System.Windows.Forms.TextBox _txtEmail;

        private System.Windows.Forms.TextBox _txtIntermediaryCity;

        private System.Windows.Forms.TextBox _txtMobileNo1;

        private System.Windows.Forms.TextBox _txtMobileNo2;

        private System.Windows.Forms.TextBox _txtOtherIncom;

        private System.Windows.Forms.TextBox _txtPhoneNo;

        private System.Windows.Forms.MaskedTextBox _txtRetDate;

        private System.Windows.Forms.TextBox _txtSTDCode;



		// *************** END Intra Head Comp ***********************
		private void PicNonEReturnAckno_Click(object sender, System.EventArgs e)
		{
			// The wait cursor is shown while AcknowledgementPreview runs and is set back to the
			// default once it returns.
			this.Cursor = Cursors.WaitCursor;
			AcknowledgementPreview();
			this.Cursor = Cursors.Default;
		}
        /// <summary>
        /// Runs the Word preview. Any exception is caught in this handler, so a failed preview
        /// never reaches the caller of the click event.
        /// </summary>
        private void PicPreview_Click(object sender, global::System.EventArgs e)
        {
            // Clears the Visual Basic Err state first, so any error recorded below belongs to this
            // call.
            global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            try
            {
                // WordPopulation takes a params object array, so this call passes an empty array,
                // and its dynamic return value is discarded.
                this.WordPopulation();
                this.Cursor = global::System.Windows.Forms.Cursors.Default;
            }
            catch (global::System.Exception ex)
            {
                // SetProjectError copies the exception into the Err object before
                // ClsError.LogError is called. ClearProjectError afterwards resets it, so later
                // Err checks start clean.
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                // This tag, passed by reference, is the only argument the log call receives.
                string location = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref location);
                ClsError.ReportErrors();
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }
    }
}
