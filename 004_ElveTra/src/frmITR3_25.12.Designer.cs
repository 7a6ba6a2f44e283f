namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParents {
			get { return _txtPrevHlthChckUpParents; }
			set {
				if (_txtPrevHlthChckUpParents != null) {
					_txtPrevHlthChckUpParents.TextChanged -= txtHlthInsPremParents_TextChanged;
				}
				_txtPrevHlthChckUpParents = value;
				if (_txtPrevHlthChckUpParents != null) {
					_txtPrevHlthChckUpParents.TextChanged += txtHlthInsPremParents_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtHlthInsPremParents {
			get { return _txtHlthInsPremParents; }
			set {
				if (_txtHlthInsPremParents != null) {
					_txtHlthInsPremParents.TextChanged -= txtHlthInsPremParents_TextChanged;
				}
				_txtHlthInsPremParents = value;
				if (_txtHlthInsPremParents != null) {
					_txtHlthInsPremParents.TextChanged += txtHlthInsPremParents_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtMedicalExpSlfFamSrCtzn {
			get { return _txtMedicalExpSlfFamSrCtzn; }
			set {
				if (_txtMedicalExpSlfFamSrCtzn != null) {
					_txtMedicalExpSlfFamSrCtzn.TextChanged -= txtHlthInsPremSlfFamSrCtzn_TextChanged;
				}
				_txtMedicalExpSlfFamSrCtzn = value;
				if (_txtMedicalExpSlfFamSrCtzn != null) {
					_txtMedicalExpSlfFamSrCtzn.TextChanged += txtHlthInsPremSlfFamSrCtzn_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn {
			get { return _txtPrevHlthChckUpSlfFamSrCtzn; }
			set {
				if (_txtPrevHlthChckUpSlfFamSrCtzn != null) {
					_txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= txtHlthInsPremSlfFamSrCtzn_TextChanged;
				}
				_txtPrevHlthChckUpSlfFamSrCtzn = value;
				if (_txtPrevHlthChckUpSlfFamSrCtzn != null) {
					_txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += txtHlthInsPremSlfFamSrCtzn_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn {
			get { return _txtHlthInsPremSlfFamSrCtzn; }
			set {
				if (_txtHlthInsPremSlfFamSrCtzn != null) {
					_txtHlthInsPremSlfFamSrCtzn.TextChanged -= txtHlthInsPremSlfFamSrCtzn_TextChanged;
				}
				_txtHlthInsPremSlfFamSrCtzn = value;
				if (_txtHlthInsPremSlfFamSrCtzn != null) {
					_txtHlthInsPremSlfFamSrCtzn.TextChanged += txtHlthInsPremSlfFamSrCtzn_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam {
			get { return _txtPrevHlthChckUpSlfFam; }
			set {
				if (_txtPrevHlthChckUpSlfFam != null) {
					_txtPrevHlthChckUpSlfFam.TextChanged -= txtHealthInsPremSlfFam_TextChanged;
				}
				_txtPrevHlthChckUpSlfFam = value;
				if (_txtPrevHlthChckUpSlfFam != null) {
					_txtPrevHlthChckUpSlfFam.TextChanged += txtHealthInsPremSlfFam_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtHealthInsPremSlfFam {
			get { return _txtHealthInsPremSlfFam; }
			set {
				if (_txtHealthInsPremSlfFam != null) {
					_txtHealthInsPremSlfFam.TextChanged -= txtHealthInsPremSlfFam_TextChanged;
				}
				_txtHealthInsPremSlfFam = value;
				if (_txtHealthInsPremSlfFam != null) {
					_txtHealthInsPremSlfFam.TextChanged += txtHealthInsPremSlfFam_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label262 {
			get { return _Label262; }
			set { _Label262 = value; }
		}

		internal virtual System.Windows.Forms.Label Label430 {
			get { return _Label430; }
			set { _Label430 = value; }
		}

		internal virtual System.Windows.Forms.Label Label431 {
			get { return _Label431; }
			set { _Label431 = value; }
		}

		internal virtual System.Windows.Forms.Label Label432 {
			get { return _Label432; }
			set { _Label432 = value; }
		}

		internal virtual System.Windows.Forms.Label Label433 {
			get { return _Label433; }
			set { _Label433 = value; }
		}

		internal virtual System.Windows.Forms.Label Label434 {
			get { return _Label434; }
			set { _Label434 = value; }
		}

		internal virtual System.Windows.Forms.Label Label435 {
			get { return _Label435; }
			set { _Label435 = value; }
		}

		internal virtual System.Windows.Forms.Label Label436 {
			get { return _Label436; }
			set { _Label436 = value; }
		}

		internal virtual System.Windows.Forms.Label Label437 {
			get { return _Label437; }
			set { _Label437 = value; }
		}

		internal virtual System.Windows.Forms.Label Label438 {
			get { return _Label438; }
			set { _Label438 = value; }
		}

		internal virtual System.Windows.Forms.Label Label439 {
			get { return _Label439; }
			set { _Label439 = value; }
		}

		internal virtual System.Windows.Forms.Label Label440 {
			get { return _Label440; }
			set { _Label440 = value; }
		}

		internal virtual System.Windows.Forms.Label Label441 {
			get { return _Label441; }
			set { _Label441 = value; }
		}

		internal virtual System.Windows.Forms.Label Label442 {
			get { return _Label442; }
			set { _Label442 = value; }
		}

		internal virtual System.Windows.Forms.Label Label443 {
			get { return _Label443; }
			set { _Label443 = value; }
		}

		internal virtual System.Windows.Forms.Label Label444 {
			get { return _Label444; }
			set { _Label444 = value; }
		}

		internal virtual System.Windows.Forms.Label Label445 {
			get { return _Label445; }
			set { _Label445 = value; }
		}

		internal virtual System.Windows.Forms.Label Label231 {
			get { return _Label231; }
			set { _Label231 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtFMV112A {
			get { return _txtFMV112A; }
			set { _txtFMV112A = value; }
		}

		internal virtual System.Windows.Forms.Label Label266 {
			get { return _Label266; }
			set { _Label266 = value; }
		}

		internal virtual System.Windows.Forms.Label Label268 {
			get { return _Label268; }
			set { _Label268 = value; }
		}

		internal virtual System.Windows.Forms.Label Label321 {
			get { return _Label321; }
			set { _Label321 = value; }
		}

		internal virtual System.Windows.Forms.Label Label323 {
			get { return _Label323; }
			set { _Label323 = value; }
		}

		internal virtual System.Windows.Forms.Label Label325 {
			get { return _Label325; }
			set { _Label325 = value; }
		}

		internal virtual System.Windows.Forms.Label Label327 {
			get { return _Label327; }
			set { _Label327 = value; }
		}

		internal virtual System.Windows.Forms.Label Label331 {
			get { return _Label331; }
			set { _Label331 = value; }
		}

		internal virtual System.Windows.Forms.Label Label333 {
			get { return _Label333; }
			set { _Label333 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtBalance112A {
			get { return _txtBalance112A; }
			set { _txtBalance112A = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A {
			get { return _txtCostAcqWithoutIndx112A; }
			set { _txtCostAcqWithoutIndx112A = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtAcquisitionCost112A {
			get { return _txtAcquisitionCost112A; }
			set { _txtAcquisitionCost112A = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2112A {
			get { return _txtLTCGBeforelowerB1B2112A; }
			set { _txtLTCGBeforelowerB1B2112A = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst112A {
			get { return _txtFairMktValueCapAst112A; }
			set { _txtFairMktValueCapAst112A = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer112A {
			get { return _txtExpExclCnctTransfer112A; }
			set { _txtExpExclCnctTransfer112A = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtDeductions112A {
			get { return _txtDeductions112A; }
			set { _txtDeductions112A = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtSaleValue112A {
			get { return _txtSaleValue112A; }
			set { _txtSaleValue112A = value; }
		}

		internal virtual System.Windows.Forms.Label Label447 {
			get { return _Label447; }
			set { _Label447 = value; }
		}

		internal virtual System.Windows.Forms.ComboBox cboBankFlag {
			get { return _cboBankFlag; }
			set { _cboBankFlag = value; }
		}

		internal virtual System.Windows.Forms.Label Label285 {
			get { return _Label285; }
			set { _Label285 = value; }
		}

		internal virtual System.Windows.Forms.Label Label397 {
			get { return _Label397; }
			set { _Label397 = value; }
		}

		internal virtual System.Windows.Forms.Label Label398 {
			get { return _Label398; }
			set { _Label398 = value; }
		}

		internal virtual System.Windows.Forms.Label Label399 {
			get { return _Label399; }
			set { _Label399 = value; }
		}

		internal virtual System.Windows.Forms.Label Label401 {
			get { return _Label401; }
			set { _Label401 = value; }
		}

		internal virtual System.Windows.Forms.Label Label402 {
			get { return _Label402; }
			set { _Label402 = value; }
		}

		internal virtual System.Windows.Forms.Label Label403 {
			get { return _Label403; }
			set { _Label403 = value; }
		}

		internal virtual System.Windows.Forms.Label Label404 {
			get { return _Label404; }
			set { _Label404 = value; }
		}

		internal virtual System.Windows.Forms.Label Label405 {
			get { return _Label405; }
			set { _Label405 = value; }
		}

		internal virtual System.Windows.Forms.Label Label407 {
			get { return _Label407; }
			set { _Label407 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtBalance115AD {
			get { return _txtBalance115AD; }
			set { _txtBalance115AD = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD {
			get { return _txtCostAcqWithoutIndx115AD; }
			set { _txtCostAcqWithoutIndx115AD = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtAcquisitionCost115AD {
			get { return _txtAcquisitionCost115AD; }
			set { _txtAcquisitionCost115AD = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD {
			get { return _txtLTCGBeforelowerB1B2115AD; }
			set { _txtLTCGBeforelowerB1B2115AD = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst115AD {
			get { return _txtFairMktValueCapAst115AD; }
			set { _txtFairMktValueCapAst115AD = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtFMV115AD {
			get { return _txtFMV115AD; }
			set { _txtFMV115AD = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD {
			get { return _txtExpExclCnctTransfer115AD; }
			set { _txtExpExclCnctTransfer115AD = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtDeductions115AD {
			get { return _txtDeductions115AD; }
			set { _txtDeductions115AD = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtSaleValue115AD {
			get { return _txtSaleValue115AD; }
			set { _txtSaleValue115AD = value; }
		}

		internal virtual System.Windows.Forms.Label Label385 {
			get { return _Label385; }
			set { _Label385 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTPSAPaymentDetails {
			get { return _sprTPSAPaymentDetails; }
			set {
				if (_sprTPSAPaymentDetails != null) {
					_sprTPSAPaymentDetails.EditChange -= sprTPSAPaymentDetails_EditChange;
					_sprTPSAPaymentDetails.Advance -= sprTPSAPaymentDetails_Advance;
					_sprTPSAPaymentDetails.MouseDown -= sprTPSAPaymentDetails_MouseDown;
				}
				_sprTPSAPaymentDetails = value;
				if (_sprTPSAPaymentDetails != null) {
					_sprTPSAPaymentDetails.EditChange += sprTPSAPaymentDetails_EditChange;
					_sprTPSAPaymentDetails.Advance += sprTPSAPaymentDetails_Advance;
					_sprTPSAPaymentDetails.MouseDown += sprTPSAPaymentDetails_MouseDown;
				}
			}
		}
	}
}
