namespace ElveTra
{
	public partial class frmITR7_25 : global::System.Windows.Forms.Form
	{
		internal virtual global::FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1 {
			get {
				return _sprSchITR2FA3_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_sprSchITR2FA3_Sheet1 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FA2 {
			get {
				return _sprSchITR2FA2;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.AdvanceEventHandler value1 = sprSchITR2FA2_Advance;
				global::FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprSchITR2FA2_ComboCloseUp;
				global::System.EventHandler value3 = sprSchITR2FA2_Enter;
				global::System.EventHandler value4 = sprSchITR2FA2_Leave;
				global::FarPoint.Win.Spread.FpSpread old_sprSchITR2FA2 = _sprSchITR2FA2;
				if (old_sprSchITR2FA2 != null)
				{
					old_sprSchITR2FA2.Advance -= value1;
					old_sprSchITR2FA2.ComboCloseUp -= value2;
					old_sprSchITR2FA2.Enter -= value3;
					old_sprSchITR2FA2.Leave -= value4;
				}
				_sprSchITR2FA2 = value;
				old_sprSchITR2FA2 = _sprSchITR2FA2;
				if (old_sprSchITR2FA2 != null)
				{
					old_sprSchITR2FA2.Advance += value1;
					old_sprSchITR2FA2.ComboCloseUp += value2;
					old_sprSchITR2FA2.Enter += value3;
					old_sprSchITR2FA2.Leave += value4;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1 {
			get {
				return _sprSchITR2FA2_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_sprSchITR2FA2_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label397 {
			get {
				return _Label397;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label397 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label400 {
			get {
				return _Label400;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label400 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label401 {
			get {
				return _Label401;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label401 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboIE2AnyIncomeTaxable {
			get {
				return _cboIE2AnyIncomeTaxable;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_cboIE2AnyIncomeTaxable = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSchAINetConsdrnTrnsfrCapAsst {
			get {
				return _txtSchAINetConsdrnTrnsfrCapAsst;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler value1 = txtSchAIOthers_TextChanged;
				global::System.Windows.Forms.TextBox old_txtSchAINetConsdrnTrnsfrCapAsst = _txtSchAINetConsdrnTrnsfrCapAsst;
				if (old_txtSchAINetConsdrnTrnsfrCapAsst != null)
				{
					old_txtSchAINetConsdrnTrnsfrCapAsst.TextChanged -= value1;
				}
				_txtSchAINetConsdrnTrnsfrCapAsst = value;
				old_txtSchAINetConsdrnTrnsfrCapAsst = _txtSchAINetConsdrnTrnsfrCapAsst;
				if (old_txtSchAINetConsdrnTrnsfrCapAsst != null)
				{
					old_txtSchAINetConsdrnTrnsfrCapAsst.TextChanged += value1;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label69 {
			get {
				return _Label69;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label69 = value;
			}
		}

		internal virtual global::System.Windows.Forms.GroupBox grbITRDetails {
			get {
				return _grbITRDetails;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_grbITRDetails = value;
			}
		}

		internal virtual global::System.Windows.Forms.Button btnITRDetails {
			get {
				return _btnITRDetails;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler value1 = btnITRDetails_Click;
				global::System.Windows.Forms.Button old_btnITRDetails = _btnITRDetails;
				if (old_btnITRDetails != null)
				{
					old_btnITRDetails.Click -= value1;
				}
				_btnITRDetails = value;
				old_btnITRDetails = _btnITRDetails;
				if (old_btnITRDetails != null)
				{
					old_btnITRDetails.Click += value1;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtITRDetails {
			get {
				return _txtITRDetails;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtITRDetails = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprITRDetails {
			get {
				return _sprITRDetails;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.ChangeEventHandler value1 = sprITRDetails_Change;
				global::System.Windows.Forms.MouseEventHandler value2 = sprITRDetails_MouseDown;
				global::FarPoint.Win.Spread.AdvanceEventHandler value3 = sprITRDetails_Advance;
				global::FarPoint.Win.Spread.FpSpread old_sprITRDetails = _sprITRDetails;
				if (old_sprITRDetails != null)
				{
					old_sprITRDetails.Change -= value1;
					old_sprITRDetails.MouseDown -= value2;
					old_sprITRDetails.Advance -= value3;
				}
				_sprITRDetails = value;
				old_sprITRDetails = _sprITRDetails;
				if (old_sprITRDetails != null)
				{
					old_sprITRDetails.Change += value1;
					old_sprITRDetails.MouseDown += value2;
					old_sprITRDetails.Advance += value3;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1 {
			get {
				return _sprITRDetails_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_sprITRDetails_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Button btnSchAI {
			get {
				return _btnSchAI;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler value1 = btnSchAI_Click;
				global::System.Windows.Forms.Button old_btnSchAI = _btnSchAI;
				if (old_btnSchAI != null)
				{
					old_btnSchAI.Click -= value1;
				}
				_btnSchAI = value;
				old_btnSchAI = _btnSchAI;
				if (old_btnSchAI != null)
				{
					old_btnSchAI.Click += value1;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label402 {
			get {
				return _Label402;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label402 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cbo92E {
			get {
				return _cbo92E;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_cbo92E = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSchKPartE3 {
			get {
				return _txtSchKPartE3;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtSchKPartE3 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label431 {
			get {
				return _Label431;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label431 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboCapacity {
			get {
				return _cboCapacity;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_cboCapacity = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label lblInstruction {
			get {
				return _lblInstruction;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler value1 = Label411_Click;
				global::System.Windows.Forms.Label old_lblInstruction = _lblInstruction;
				if (old_lblInstruction != null)
				{
					old_lblInstruction.Click -= value1;
				}
				_lblInstruction = value;
				old_lblInstruction = _lblInstruction;
				if (old_lblInstruction != null)
				{
					old_lblInstruction.Click += value1;
				}
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboBankFlag {
			get {
				return _cboBankFlag;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_cboBankFlag = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label33 {
			get {
				return _Label33;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label33 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtNetTaxPyblOn115TDInc {
			get {
				return _txtNetTaxPyblOn115TDInc;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtNetTaxPyblOn115TDInc = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label411 {
			get {
				return _Label411;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label411 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtFMVTotTrustInst {
			get {
				return _txtFMVTotTrustInst;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler value1 = txtFMVTotTrustInst_TextChanged;
				global::System.Windows.Forms.TextBox old_txtFMVTotTrustInst = _txtFMVTotTrustInst;
				if (old_txtFMVTotTrustInst != null)
				{
					old_txtFMVTotTrustInst.TextChanged -= value1;
				}
				_txtFMVTotTrustInst = value;
				old_txtFMVTotTrustInst = _txtFMVTotTrustInst;
				if (old_txtFMVTotTrustInst != null)
				{
					old_txtFMVTotTrustInst.TextChanged += value1;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label601 {
			get {
				return _Label601;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label601 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtFMVAsstTrnfsrdSec115TD2 {
			get {
				return _txtFMVAsstTrnfsrdSec115TD2;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtFMVAsstTrnfsrdSec115TD2 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label600 {
			get {
				return _Label600;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label600 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtLiabilityRespectofAsset4Above {
			get {
				return _txtLiabilityRespectofAsset4Above;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler value1 = txtNetValAsst_TextChanged;
				global::System.Windows.Forms.TextBox old_txtLiabilityRespectofAsset4Above = _txtLiabilityRespectofAsset4Above;
				if (old_txtLiabilityRespectofAsset4Above != null)
				{
					old_txtLiabilityRespectofAsset4Above.TextChanged -= value1;
				}
				_txtLiabilityRespectofAsset4Above = value;
				old_txtLiabilityRespectofAsset4Above = _txtLiabilityRespectofAsset4Above;
				if (old_txtLiabilityRespectofAsset4Above != null)
				{
					old_txtLiabilityRespectofAsset4Above.TextChanged += value1;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label599 {
			get {
				return _Label599;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label599 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtInterestPayable115TE {
			get {
				return _txtInterestPayable115TE;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtInterestPayable115TE = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label598 {
			get {
				return _Label598;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label598 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtAccretedIncomeSection115TD {
			get {
				return _txtAccretedIncomeSection115TD;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtAccretedIncomeSection115TD = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label597 {
			get {
				return _Label597;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label597 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label596 {
			get {
				return _Label596;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label596 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtAddIncIntstPayb {
			get {
				return _txtAddIncIntstPayb;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtAddIncIntstPayb = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label561 {
			get {
				return _Label561;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label561 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label560 {
			get {
				return _Label560;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label560 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtFMVAsstAcqPeriodFromDateCrtn {
			get {
				return _txtFMVAsstAcqPeriodFromDateCrtn;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtFMVAsstAcqPeriodFromDateCrtn = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label559 {
			get {
				return _Label559;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label559 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtFMVAsstAcqrdRfrdSec101 {
			get {
				return _txtFMVAsstAcqrdRfrdSec101;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler value1 = txtFMVAsstAcqrdRfrdSec101_TextChanged;
				global::System.Windows.Forms.TextBox old_txtFMVAsstAcqrdRfrdSec101 = _txtFMVAsstAcqrdRfrdSec101;
				if (old_txtFMVAsstAcqrdRfrdSec101 != null)
				{
					old_txtFMVAsstAcqrdRfrdSec101.TextChanged -= value1;
				}
				_txtFMVAsstAcqrdRfrdSec101 = value;
				old_txtFMVAsstAcqrdRfrdSec101 = _txtFMVAsstAcqrdRfrdSec101;
				if (old_txtFMVAsstAcqrdRfrdSec101 != null)
				{
					old_txtFMVAsstAcqrdRfrdSec101.TextChanged += value1;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label426 {
			get {
				return _Label426;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label426 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtLessTotLiaTrustInst {
			get {
				return _txtLessTotLiaTrustInst;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler value1 = txtFMVTotTrustInst_TextChanged;
				global::System.Windows.Forms.TextBox old_txtLessTotLiaTrustInst = _txtLessTotLiaTrustInst;
				if (old_txtLessTotLiaTrustInst != null)
				{
					old_txtLessTotLiaTrustInst.TextChanged -= value1;
				}
				_txtLessTotLiaTrustInst = value;
				old_txtLessTotLiaTrustInst = _txtLessTotLiaTrustInst;
				if (old_txtLessTotLiaTrustInst != null)
				{
					old_txtLessTotLiaTrustInst.TextChanged += value1;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label414 {
			get {
				return _Label414;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label414 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label737 {
			get {
				return _Label737;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label737 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label736 {
			get {
				return _Label736;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label736 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label735 {
			get {
				return _Label735;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label735 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label708 {
			get {
				return _Label708;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label708 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtNetPaybleRefble {
			get {
				return _txtNetPaybleRefble;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtNetPaybleRefble = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtTaxIntstPaid {
			get {
				return _txtTaxIntstPaid;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtTaxIntstPaid = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtAddIncPay115TDMarginalRate {
			get {
				return _txtAddIncPay115TDMarginalRate;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler value1 = txtAddIncPay115TDMarginalRate_TextChanged;
				global::System.Windows.Forms.TextBox old_txtAddIncPay115TDMarginalRate = _txtAddIncPay115TDMarginalRate;
				if (old_txtAddIncPay115TDMarginalRate != null)
				{
					old_txtAddIncPay115TDMarginalRate.TextChanged -= value1;
				}
				_txtAddIncPay115TDMarginalRate = value;
				old_txtAddIncPay115TDMarginalRate = _txtAddIncPay115TDMarginalRate;
				if (old_txtAddIncPay115TDMarginalRate != null)
				{
					old_txtAddIncPay115TDMarginalRate.TextChanged += value1;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtNetValAsst {
			get {
				return _txtNetValAsst;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler value1 = txtNetValAsst_TextChanged;
				global::System.Windows.Forms.TextBox old_txtNetValAsst = _txtNetValAsst;
				if (old_txtNetValAsst != null)
				{
					old_txtNetValAsst.TextChanged -= value1;
				}
				_txtNetValAsst = value;
				old_txtNetValAsst = _txtNetValAsst;
				if (old_txtNetValAsst != null)
				{
					old_txtNetValAsst.TextChanged += value1;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtFMVTotal {
			get {
				return _txtFMVTotal;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler value1 = txtNetValAsst_TextChanged;
				global::System.Windows.Forms.TextBox old_txtFMVTotal = _txtFMVTotal;
				if (old_txtFMVTotal != null)
				{
					old_txtFMVTotal.TextChanged -= value1;
				}
				_txtFMVTotal = value;
				old_txtFMVTotal = _txtFMVTotal;
				if (old_txtFMVTotal != null)
				{
					old_txtFMVTotal.TextChanged += value1;
				}
			}
		}

		internal virtual global::System.Windows.Forms.MaskedTextBox mskSpecifiedDateUs115TD {
			get {
				return _mskSpecifiedDateUs115TD;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_mskSpecifiedDateUs115TD = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label602 {
			get {
				return _Label602;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label602 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtPassThroughIncome {
			get {
				return _txtPassThroughIncome;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler value1 = txtSchAIOthers_TextChanged;
				global::System.Windows.Forms.TextBox old_txtPassThroughIncome = _txtPassThroughIncome;
				if (old_txtPassThroughIncome != null)
				{
					old_txtPassThroughIncome.TextChanged -= value1;
				}
				_txtPassThroughIncome = value;
				old_txtPassThroughIncome = _txtPassThroughIncome;
				if (old_txtPassThroughIncome != null)
				{
					old_txtPassThroughIncome.TextChanged += value1;
				}
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboFirstReturnFlag {
			get {
				return _cboFirstReturnFlag;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_cboFirstReturnFlag = value;
			}
		}

		internal virtual global::System.Windows.Forms.MaskedTextBox mskDateOfFreshReg {
			get {
				return _mskDateOfFreshReg;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_mskDateOfFreshReg = value;
			}
		}
	}
}
