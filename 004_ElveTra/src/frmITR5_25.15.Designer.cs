namespace ElveTra
{
	public partial class frmITR5_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label479 {
			get { return _Label479; }
			set { _Label479 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label478 {
			get { return _Label478; }
			set { _Label478 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label477 {
			get { return _Label477; }
			set { _Label477 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label476 {
			get { return _Label476; }
			set { _Label476 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label475 {
			get { return _Label475; }
			set { _Label475 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtDeductClaimSec35AD {
			get { return _txtDeductClaimSec35AD; }
			set {
				if (_txtDeductClaimSec35AD != null) {
					_txtDeductClaimSec35AD.TextChanged -= txtDeductClaimSec6A_TextChanged;
				}
				_txtDeductClaimSec35AD = value;
				if (_txtDeductClaimSec35AD != null) {
					_txtDeductClaimSec35AD.TextChanged += txtDeductClaimSec6A_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label481 {
			get { return _Label481; }
			set { _Label481 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtAdjustedUnderSec115JC {
			get { return _txtAdjustedUnderSec115JC; }
			set {
				if (_txtAdjustedUnderSec115JC != null) {
					_txtAdjustedUnderSec115JC.TextChanged -= txtAdjustedUnderSec115JC_TextChanged;
				}
				_txtAdjustedUnderSec115JC = value;
				if (_txtAdjustedUnderSec115JC != null) {
					_txtAdjustedUnderSec115JC.TextChanged += txtAdjustedUnderSec115JC_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtTaxPayableUnderSec115JC {
			get { return _txtTaxPayableUnderSec115JC; }
			set { _txtTaxPayableUnderSec115JC = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtDeductClaimSec6A {
			get { return _txtDeductClaimSec6A; }
			set {
				if (_txtDeductClaimSec6A != null) {
					_txtDeductClaimSec6A.TextChanged -= txtDeductClaimSec6A_TextChanged;
				}
				_txtDeductClaimSec6A = value;
				if (_txtDeductClaimSec6A != null) {
					_txtDeductClaimSec6A.TextChanged += txtDeductClaimSec6A_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtDeductClaimSec10AA {
			get { return _txtDeductClaimSec10AA; }
			set {
				if (_txtDeductClaimSec10AA != null) {
					_txtDeductClaimSec10AA.TextChanged -= txtDeductClaimSec6A_TextChanged;
				}
				_txtDeductClaimSec10AA = value;
				if (_txtDeductClaimSec10AA != null) {
					_txtDeductClaimSec10AA.TextChanged += txtDeductClaimSec6A_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtAMTTotal {
			get { return _txtAMTTotal; }
			set {
				if (_txtAMTTotal != null) {
					_txtAMTTotal.TextChanged -= txtTotalIncItem13_TextChanged;
				}
				_txtAMTTotal = value;
				if (_txtAMTTotal != null) {
					_txtAMTTotal.TextChanged += txtTotalIncItem13_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label350 {
			get { return _Label350; }
			set { _Label350 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label285 {
			get { return _Label285; }
			set { _Label285 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label7 {
			get { return _Label7; }
			set { _Label7 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtReprAadhar {
			get { return _txtReprAadhar; }
			set { _txtReprAadhar = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label501 {
			get { return _Label501; }
			set { _Label501 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtAudFrmAadhaar {
			get { return _txtAudFrmAadhaar; }
			set { _txtAudFrmAadhaar = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label159 {
			get { return _Label159; }
			set { _Label159 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtAdjustAccTax115BADAmt {
			get { return _txtAdjustAccTax115BADAmt; }
			set { _txtAdjustAccTax115BADAmt = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label132 {
			get { return _Label132; }
			set { _Label132 = value; }
		}
		
		internal virtual System.Windows.Forms.ComboBox cboNewTaxRegime {
			get { return _cboNewTaxRegime; }
			set { _cboNewTaxRegime = value; }
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage22 {
			get { return _TabPage22; }
			set { _TabPage22 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtTotSchedule80_IC {
			get { return _txtTotSchedule80_IC; }
			set { _txtTotSchedule80_IC = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtTotDeductInNorthEast {
			get { return _txtTotDeductInNorthEast; }
			set {
				if (_txtTotDeductInNorthEast != null) {
					_txtTotDeductInNorthEast.TextChanged -= txtINDSTRL_SIKKIM_TextChanged;
				}
				_txtTotDeductInNorthEast = value;
				if (_txtTotDeductInNorthEast != null) {
					_txtTotDeductInNorthEast.TextChanged += txtINDSTRL_SIKKIM_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label473 {
			get { return _Label473; }
			set { _Label473 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtINDSRTL_TRIPURA {
			get { return _txtINDSRTL_TRIPURA; }
			set {
				if (_txtINDSRTL_TRIPURA != null) {
					_txtINDSRTL_TRIPURA.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
				}
				_txtINDSRTL_TRIPURA = value;
				if (_txtINDSRTL_TRIPURA != null) {
					_txtINDSRTL_TRIPURA.TextChanged += txtINDSRTL_ASSAM_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label472 {
			get { return _Label472; }
			set { _Label472 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label471 {
			get { return _Label471; }
			set { _Label471 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtINDSRTL_MEGHALAYA {
			get { return _txtINDSRTL_MEGHALAYA; }
			set {
				if (_txtINDSRTL_MEGHALAYA != null) {
					_txtINDSRTL_MEGHALAYA.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
				}
				_txtINDSRTL_MEGHALAYA = value;
				if (_txtINDSRTL_MEGHALAYA != null) {
					_txtINDSRTL_MEGHALAYA.TextChanged += txtINDSRTL_ASSAM_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label470 {
			get { return _Label470; }
			set { _Label470 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtINDSRTL_MIZORAM {
			get { return _txtINDSRTL_MIZORAM; }
			set {
				if (_txtINDSRTL_MIZORAM != null) {
					_txtINDSRTL_MIZORAM.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
				}
				_txtINDSRTL_MIZORAM = value;
				if (_txtINDSRTL_MIZORAM != null) {
					_txtINDSRTL_MIZORAM.TextChanged += txtINDSRTL_ASSAM_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label469 {
			get { return _Label469; }
			set { _Label469 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtINDSRTL_MANIPUR {
			get { return _txtINDSRTL_MANIPUR; }
			set {
				if (_txtINDSRTL_MANIPUR != null) {
					_txtINDSRTL_MANIPUR.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
				}
				_txtINDSRTL_MANIPUR = value;
				if (_txtINDSRTL_MANIPUR != null) {
					_txtINDSRTL_MANIPUR.TextChanged += txtINDSRTL_ASSAM_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label468 {
			get { return _Label468; }
			set { _Label468 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtINDSRTL_ARUNPRADESH {
			get { return _txtINDSRTL_ARUNPRADESH; }
			set {
				if (_txtINDSRTL_ARUNPRADESH != null) {
					_txtINDSRTL_ARUNPRADESH.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
				}
				_txtINDSRTL_ARUNPRADESH = value;
				if (_txtINDSRTL_ARUNPRADESH != null) {
					_txtINDSRTL_ARUNPRADESH.TextChanged += txtINDSRTL_ASSAM_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label467 {
			get { return _Label467; }
			set { _Label467 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtINDSRTL_ASSAM {
			get { return _txtINDSRTL_ASSAM; }
			set {
				if (_txtINDSRTL_ASSAM != null) {
					_txtINDSRTL_ASSAM.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
				}
				_txtINDSRTL_ASSAM = value;
				if (_txtINDSRTL_ASSAM != null) {
					_txtINDSRTL_ASSAM.TextChanged += txtINDSRTL_ASSAM_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label466 {
			get { return _Label466; }
			set { _Label466 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label465 {
			get { return _Label465; }
			set { _Label465 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtINDSRTL_UTTARANCHAL {
			get { return _txtINDSRTL_UTTARANCHAL; }
			set {
				if (_txtINDSRTL_UTTARANCHAL != null) {
					_txtINDSRTL_UTTARANCHAL.TextChanged -= txtINDSTRL_SIKKIM_TextChanged;
				}
				_txtINDSRTL_UTTARANCHAL = value;
				if (_txtINDSRTL_UTTARANCHAL != null) {
					_txtINDSRTL_UTTARANCHAL.TextChanged += txtINDSTRL_SIKKIM_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label464 {
			get { return _Label464; }
			set { _Label464 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtINDSRTL_HP {
			get { return _txtINDSRTL_HP; }
			set {
				if (_txtINDSRTL_HP != null) {
					_txtINDSRTL_HP.TextChanged -= txtINDSTRL_SIKKIM_TextChanged;
				}
				_txtINDSRTL_HP = value;
				if (_txtINDSRTL_HP != null) {
					_txtINDSRTL_HP.TextChanged += txtINDSTRL_SIKKIM_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label463 {
			get { return _Label463; }
			set { _Label463 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtINDSTRL_SIKKIM {
			get { return _txtINDSTRL_SIKKIM; }
			set {
				if (_txtINDSTRL_SIKKIM != null) {
					_txtINDSTRL_SIKKIM.TextChanged -= txtINDSTRL_SIKKIM_TextChanged;
				}
				_txtINDSTRL_SIKKIM = value;
				if (_txtINDSTRL_SIKKIM != null) {
					_txtINDSTRL_SIKKIM.TextChanged += txtINDSTRL_SIKKIM_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label462 {
			get { return _Label462; }
			set { _Label462 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtINDSRTL_NAGALND {
			get { return _txtINDSRTL_NAGALND; }
			set {
				if (_txtINDSRTL_NAGALND != null) {
					_txtINDSRTL_NAGALND.TextChanged -= txtINDSRTL_ASSAM_TextChanged;
				}
				_txtINDSRTL_NAGALND = value;
				if (_txtINDSRTL_NAGALND != null) {
					_txtINDSRTL_NAGALND.TextChanged += txtINDSRTL_ASSAM_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label460 {
			get { return _Label460; }
			set { _Label460 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtFRIUTS_VEGTBLE {
			get { return _txtFRIUTS_VEGTBLE; }
			set {
				if (_txtFRIUTS_VEGTBLE != null) {
					_txtFRIUTS_VEGTBLE.TextChanged -= txtINDSRTL_JK_TextChanged;
				}
				_txtFRIUTS_VEGTBLE = value;
				if (_txtFRIUTS_VEGTBLE != null) {
					_txtFRIUTS_VEGTBLE.TextChanged += txtINDSRTL_JK_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label461 {
			get { return _Label461; }
			set { _Label461 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtSTOR_TRANS {
			get { return _txtSTOR_TRANS; }
			set {
				if (_txtSTOR_TRANS != null) {
					_txtSTOR_TRANS.TextChanged -= txtINDSRTL_JK_TextChanged;
				}
				_txtSTOR_TRANS = value;
				if (_txtSTOR_TRANS != null) {
					_txtSTOR_TRANS.TextChanged += txtINDSRTL_JK_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label457 {
			get { return _Label457; }
			set { _Label457 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtINDSRTL_JK {
			get { return _txtINDSRTL_JK; }
			set {
				if (_txtINDSRTL_JK != null) {
					_txtINDSRTL_JK.TextChanged -= txtINDSRTL_JK_TextChanged;
				}
				_txtINDSRTL_JK = value;
				if (_txtINDSRTL_JK != null) {
					_txtINDSRTL_JK.TextChanged += txtINDSRTL_JK_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtCOMM_PROD {
			get { return _txtCOMM_PROD; }
			set {
				if (_txtCOMM_PROD != null) {
					_txtCOMM_PROD.TextChanged -= txtINDSRTL_JK_TextChanged;
				}
				_txtCOMM_PROD = value;
				if (_txtCOMM_PROD != null) {
					_txtCOMM_PROD.TextChanged += txtINDSRTL_JK_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label453 {
			get { return _Label453; }
			set { _Label453 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtHOUSING_PROJECT {
			get { return _txtHOUSING_PROJECT; }
			set {
				if (_txtHOUSING_PROJECT != null) {
					_txtHOUSING_PROJECT.TextChanged -= txtINDSRTL_JK_TextChanged;
				}
				_txtHOUSING_PROJECT = value;
				if (_txtHOUSING_PROJECT != null) {
					_txtHOUSING_PROJECT.TextChanged += txtINDSRTL_JK_TextChanged;
				}
			}
		}
	}
	
}
