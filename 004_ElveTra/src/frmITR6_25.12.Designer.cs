using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR6_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtTotalAmtOfShare {
			get { return _txtTotalAmtOfShare; }
			set { _txtTotalAmtOfShare = value; }
		}
		internal virtual System.Windows.Forms.Label Label467 {
			get { return _Label467; }
			set { _Label467 = value; }
		}
		internal virtual System.Windows.Forms.Label Label468 {
			get { return _Label468; }
			set { _Label468 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtNumberOfFirms {
			get { return _txtNumberOfFirms; }
			set { _txtNumberOfFirms = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSchIFPartenerDetail {
			get { return _sprSchIFPartenerDetail; }
			set {
				if (_sprSchIFPartenerDetail != null)
				{
					_sprSchIFPartenerDetail.MouseEnter -= sprSchIFPartenerDetail_MouseEnter;
					_sprSchIFPartenerDetail.Change -= sprSchIFPartenerDetail_Change;
					_sprSchIFPartenerDetail.Advance -= sprSchIFPartenerDetail_Advance;
					_sprSchIFPartenerDetail.MouseDown -= sprSchIFPartenerDetail_MouseDown;
				}
				_sprSchIFPartenerDetail = value;
				if (_sprSchIFPartenerDetail != null)
				{
					_sprSchIFPartenerDetail.MouseEnter += sprSchIFPartenerDetail_MouseEnter;
					_sprSchIFPartenerDetail.Change += sprSchIFPartenerDetail_Change;
					_sprSchIFPartenerDetail.Advance += sprSchIFPartenerDetail_Advance;
					_sprSchIFPartenerDetail.MouseDown += sprSchIFPartenerDetail_MouseDown;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchIFPartenerDetail_Sheet1 {
			get { return _sprSchIFPartenerDetail_Sheet1; }
			set { _sprSchIFPartenerDetail_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label469 {
			get { return _Label469; }
			set { _Label469 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtNetTaxPayable {
			get { return _txtNetTaxPayable; }
			set { _txtNetTaxPayable = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtTaxesPaid {
			get { return _txtTaxesPaid; }
			set { _txtTaxesPaid = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtTotalAdditionalTax {
			get { return _txtTotalAdditionalTax; }
			set { _txtTotalAdditionalTax = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtHealthEducationCess {
			get { return _txtHealthEducationCess; }
			set { _txtHealthEducationCess = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtSurcharge12Perc {
			get { return _txtSurcharge12Perc; }
			set { _txtSurcharge12Perc = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtAdditionalIncTax18PercAbove {
			get { return _txtAdditionalIncTax18PercAbove; }
			set { _txtAdditionalIncTax18PercAbove = value; }
		}
		internal virtual System.Windows.Forms.Label Label470 {
			get { return _Label470; }
			set { _Label470 = value; }
		}
		internal virtual System.Windows.Forms.Label Label471 {
			get { return _Label471; }
			set { _Label471 = value; }
		}
		internal virtual System.Windows.Forms.Label Label472 {
			get { return _Label472; }
			set { _Label472 = value; }
		}
		internal virtual System.Windows.Forms.Label Label473 {
			get { return _Label473; }
			set { _Label473 = value; }
		}
		internal virtual System.Windows.Forms.Label Label474 {
			get { return _Label474; }
			set { _Label474 = value; }
		}
		internal virtual System.Windows.Forms.Label Label475 {
			get { return _Label475; }
			set { _Label475 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtAmtPrimaryAdjUs92CE_2A {
			get { return _txtAmtPrimaryAdjUs92CE_2A; }
			set {
				if (_txtAmtPrimaryAdjUs92CE_2A != null)
				{
					_txtAmtPrimaryAdjUs92CE_2A.TextChanged -= txtAmtPrimaryAdjUs92CE_2A_TextChanged;
				}
				_txtAmtPrimaryAdjUs92CE_2A = value;
				if (_txtAmtPrimaryAdjUs92CE_2A != null)
				{
					_txtAmtPrimaryAdjUs92CE_2A.TextChanged += txtAmtPrimaryAdjUs92CE_2A_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label476 {
			get { return _Label476; }
			set { _Label476 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprTPSAPaymentDetails {
			get { return _sprTPSAPaymentDetails; }
			set {
				if (_sprTPSAPaymentDetails != null)
				{
					_sprTPSAPaymentDetails.EditChange -= sprTPSAPaymentDetails_EditChange;
					_sprTPSAPaymentDetails.Advance -= sprTPSAPaymentDetails_Advance;
					_sprTPSAPaymentDetails.MouseDown -= sprTPSAPaymentDetails_MouseDown;
				}
				_sprTPSAPaymentDetails = value;
				if (_sprTPSAPaymentDetails != null)
				{
					_sprTPSAPaymentDetails.EditChange += sprTPSAPaymentDetails_EditChange;
					_sprTPSAPaymentDetails.Advance += sprTPSAPaymentDetails_Advance;
					_sprTPSAPaymentDetails.MouseDown += sprTPSAPaymentDetails_MouseDown;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprTPSAPaymentDetails_Sheet1 {
			get { return _sprTPSAPaymentDetails_Sheet1; }
			set { _sprTPSAPaymentDetails_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Label lblDDTPayment {
			get { return _lblDDTPayment; }
			set { _lblDDTPayment = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtTotalCGTI {
			get { return _txtTotalCGTI; }
			set {
				if (_txtTotalCGTI != null)
				{
					_txtTotalCGTI.TextChanged -= txtTotalCGTI_TextChanged;
				}
				_txtTotalCGTI = value;
				if (_txtTotalCGTI != null)
				{
					_txtTotalCGTI.TextChanged += txtTotalCGTI_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label484 {
			get { return _Label484; }
			set { _Label484 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtVDACG {
			get { return _txtVDACG; }
			set {
				if (_txtVDACG != null)
				{
					_txtVDACG.TextChanged -= txtVDACG_TextChanged;
				}
				_txtVDACG = value;
				if (_txtVDACG != null)
				{
					_txtVDACG.TextChanged += txtVDACG_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label483 {
			get { return _Label483; }
			set { _Label483 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtCGC2 {
			get { return _txtCGC2; }
			set {
				if (_txtCGC2 != null)
				{
					_txtCGC2.TextChanged -= txtTotalCG_TextChanged;
				}
				_txtCGC2 = value;
				if (_txtCGC2 != null)
				{
					_txtCGC2.TextChanged += txtTotalCG_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label482 {
			get { return _Label482; }
			set { _Label482 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtCGC3 {
			get { return _txtCGC3; }
			set { _txtCGC3 = value; }
		}
		internal virtual System.Windows.Forms.Label Label477 {
			get { return _Label477; }
			set { _Label477 = value; }
		}
		internal virtual System.Windows.Forms.CheckBox CBCYLAEditFlag {
			get { return _CBCYLAEditFlag; }
			set { _CBCYLAEditFlag = value; }
		}
		internal virtual System.Windows.Forms.CheckBox CBBFLAEditFlag {
			get { return _CBBFLAEditFlag; }
			set { _CBBFLAEditFlag = value; }
		}
		internal virtual System.Windows.Forms.Label Label496 {
			get { return _Label496; }
			set { _Label496 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtVeriPlace {
			get { return _txtVeriPlace; }
			set { _txtVeriPlace = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtIntermediaryCity {
			get { return _txtIntermediaryCity; }
			set { _txtIntermediaryCity = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtIntemediaryName {
			get { return _txtIntemediaryName; }
			set { _txtIntemediaryName = value; }
		}
		internal virtual System.Windows.Forms.CheckBox chkERI {
			get { return _chkERI; }
			set { _chkERI = value; }
		}
		internal virtual System.Windows.Forms.Label Label462 {
			get { return _Label462; }
			set { _Label462 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtTotalAmountDeposited {
			get { return _txtTotalAmountDeposited; }
			set { _txtTotalAmountDeposited = value; }
		}
		internal virtual System.Windows.Forms.ComboBox cboITRDueDate {
			get { return _cboITRDueDate; }
			set { _cboITRDueDate = value; }
		}
		internal virtual System.Windows.Forms.Label Label510 {
			get { return _Label510; }
			set { _Label510 = value; }
		}
		internal virtual System.Windows.Forms.Label Label506 {
			get { return _Label506; }
			set { _Label506 = value; }
		}
		internal virtual System.Windows.Forms.Label Label507 {
			get { return _Label507; }
			set { _Label507 = value; }
		}
		internal virtual System.Windows.Forms.MaskedTextBox mskLEIDate {
			get { return _mskLEIDate; }
			set { _mskLEIDate = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtLEINumber {
			get { return _txtLEINumber; }
			set { _txtLEINumber = value; }
		}
		internal virtual System.Windows.Forms.Label Label508 {
			get { return _Label508; }
			set { _Label508 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtMSMERegNo {
			get { return _txtMSMERegNo; }
			set { _txtMSMERegNo = value; }
		}
		internal virtual System.Windows.Forms.Label Label504 {
			get { return _Label504; }
			set { _Label504 = value; }
		}
		internal virtual System.Windows.Forms.ComboBox cboWhetherMSME {
			get { return _cboWhetherMSME; }
			set { _cboWhetherMSME = value; }
		}
		internal virtual System.Windows.Forms.Label Label505 {
			get { return _Label505; }
			set { _Label505 = value; }
		}
		internal virtual System.Windows.Forms.CheckBox chk44BB {
			get { return _chk44BB; }
			set { _chk44BB = value; }
		}
		internal virtual System.Windows.Forms.CheckBox chk44ABOther {
			get { return _chk44ABOther; }
			set { _chk44ABOther = value; }
		}
		internal virtual System.Windows.Forms.CheckBox chk44ABsales {
			get { return _chk44ABsales; }
			set { _chk44ABsales = value; }
		}
		internal virtual System.Windows.Forms.Label Label511 {
			get { return _Label511; }
			set { _Label511 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtAuditReportUDIN {
			get { return _txtAuditReportUDIN; }
			set { _txtAuditReportUDIN = value; }
		}
		internal virtual System.Windows.Forms.Label Label514 {
			get { return _Label514; }
			set { _Label514 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtAuditReportAckNo {
			get { return _txtAuditReportAckNo; }
			set { _txtAuditReportAckNo = value; }
		}
		internal virtual System.Windows.Forms.Label Label512 {
			get { return _Label512; }
			set { _Label512 = value; }
		}
		internal virtual System.Windows.Forms.Label Label515 {
			get { return _Label515; }
			set { _Label515 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txt92EAckNo {
			get { return _txt92EAckNo; }
			set { _txt92EAckNo = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtOS562xii {
			get { return _txtOS562xii; }
			set {
				if (_txtOS562xii != null)
				{
					_txtOS562xii.TextChanged -= txtOS562xii_TextChanged;
				}
				_txtOS562xii = value;
				if (_txtOS562xii != null)
				{
					_txtOS562xii.TextChanged += txtOS562xii_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label516 {
			get { return _Label516; }
			set { _Label516 = value; }
		}
	}
}
