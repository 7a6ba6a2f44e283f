#pragma warning disable 109
namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		#region  Windows Form Designer generated code 
		internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails
		{
            get { return _sprITRDetails; }
            set 
            {
                if (_sprITRDetails != null)
                {
                    _sprITRDetails.MouseDown -= new System.Windows.Forms.MouseEventHandler(sprITRDetails_MouseDown);
                    _sprITRDetails.Advance -= new FarPoint.Win.Spread.AdvanceEventHandler(sprITRDetails_Advance);
                    _sprITRDetails.Change -= new FarPoint.Win.Spread.ChangeEventHandler(sprITRDetails_Change);
                }
                _sprITRDetails = value;
                if (_sprITRDetails != null)
                {
                    _sprITRDetails.MouseDown += new System.Windows.Forms.MouseEventHandler(sprITRDetails_MouseDown);
                    _sprITRDetails.Advance += new FarPoint.Win.Spread.AdvanceEventHandler(sprITRDetails_Advance);
                    _sprITRDetails.Change += new FarPoint.Win.Spread.ChangeEventHandler(sprITRDetails_Change);
                    
                }
            }
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
		{
			get { return _sprITRDetails_Sheet1; }
			set { _sprITRDetails_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Button btnITRDetails
		{
			get { return _btnITRDetails; }
			set
			{
				if (_btnITRDetails != null)
				{
					_btnITRDetails.Click -= new System.EventHandler(btnITRDetails_Click);
					_btnITRDetails.MouseUp -= new System.Windows.Forms.MouseEventHandler(btnITRDetails_MouseUp);
				}
				_btnITRDetails = value;
				if (_btnITRDetails != null)
				{
					_btnITRDetails.Click += new System.EventHandler(btnITRDetails_Click);
					_btnITRDetails.MouseUp += new System.Windows.Forms.MouseEventHandler(btnITRDetails_MouseUp);
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtITRDetails
		{
			get { return _txtITRDetails; }
			set { _txtITRDetails = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtHPArrears
		{
			get { return _txtHPArrears; }
			set { _txtHPArrears = value; }
		}
		internal virtual System.Windows.Forms.Label Label328
		{
			get { return _Label328; }
			set { _Label328 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
		{
			get { return _sprOSAccruDtls; }
			set { _sprOSAccruDtls = value; }
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
		{
			get { return _sprOSAccruDtls_Sheet1; }
			set { _sprOSAccruDtls_Sheet1 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprGST
		{
            get { return _sprGST; }
            set 
            {
                if (_sprGST != null)
                {
                    _sprGST.MouseDown -= new System.Windows.Forms.MouseEventHandler(sprGST_MouseDown);
                    _sprGST.Advance -= new FarPoint.Win.Spread.AdvanceEventHandler(sprGST_Advance);
                    
                }
                _sprGST = value;
                if (_sprGST != null)
                {
                    _sprGST.MouseDown += new System.Windows.Forms.MouseEventHandler(sprGST_MouseDown);
                    _sprGST.Advance += new FarPoint.Win.Spread.AdvanceEventHandler(sprGST_Advance);
                    
                }
            }
		}
		internal virtual FarPoint.Win.Spread.SheetView sprGST_Sheet1
		{
			get { return _sprGST_Sheet1; }
			set { _sprGST_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label329
		{
			get { return _Label329; }
			set { _Label329 = value; }
		}
		internal virtual System.Windows.Forms.Label Label217
		{
			get { return _Label217; }
			set { _Label217 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtDeemedTot115JC
		{
			get { return _txtDeemedTot115JC; }
			set { _txtDeemedTot115JC = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprAuditReport
		{
            get { return _sprAuditReport; }
            set 
            {
                if (_sprAuditReport != null)
                {
                    _sprAuditReport.MouseDown -= new System.Windows.Forms.MouseEventHandler(sprAuditReport_MouseDown);
                }
                _sprAuditReport = value;
                if (_sprAuditReport != null)
                {
                    _sprAuditReport.MouseDown += new System.Windows.Forms.MouseEventHandler(sprAuditReport_MouseDown);
                }
            }
		}
		internal virtual FarPoint.Win.Spread.SheetView sprAuditReport_Sheet1
		{
			get { return _sprAuditReport_Sheet1; }
			set { _sprAuditReport_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label6
		{
			get { return _Label6; }
			set { _Label6 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtDeductionUs57iia
		{
			get { return _txtDeductionUs57iia; }
            set
            {
                if (_txtDeductionUs57iia != null)
                {
                    _txtDeductionUs57iia.TextChanged -= new System.EventHandler(txtExpensesSec57_TextChanged);
                }
                _txtDeductionUs57iia = value;
                if (_txtDeductionUs57iia != null)
                {
                    _txtDeductionUs57iia.TextChanged += new System.EventHandler(txtExpensesSec57_TextChanged);
                }
            }
		}
		internal virtual System.Windows.Forms.Label Label224
		{
			get { return _Label224; }
			set { _Label224 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage30
		{
			get { return _TabPage30; }
			set { _TabPage30 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage31
		{
			get { return _TabPage31; }
			set { _TabPage31 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
		{
            get { return _sprCG112A; }
            set 
            {
                if (_sprCG112A != null)
                {
                    _sprCG112A.Advance -= new FarPoint.Win.Spread.AdvanceEventHandler(sprCG112A_Advance);
                    _sprCG112A.Change -= new FarPoint.Win.Spread.ChangeEventHandler(sprCG112A_Change);
                    _sprCG112A.EditChange -= new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG112A_EditChange);
                    _sprCG112A.MouseDown -= new System.Windows.Forms.MouseEventHandler(sprCG112A_MouseDown);
                    _sprCG112A.ComboSelChange -= new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG112A_ComboSelChange);
                }
                _sprCG112A = value;
                if (_sprCG112A != null)
                {
                    _sprCG112A.Advance += new FarPoint.Win.Spread.AdvanceEventHandler(sprCG112A_Advance);
                    _sprCG112A.Change += new FarPoint.Win.Spread.ChangeEventHandler(sprCG112A_Change);
                    _sprCG112A.EditChange += new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG112A_EditChange);
                    _sprCG112A.MouseDown += new System.Windows.Forms.MouseEventHandler(sprCG112A_MouseDown);
                    _sprCG112A.ComboSelChange += new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG112A_ComboSelChange);
                }
            }
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
		{
			get { return _sprCG115AD_Sheet1; }
			set { _sprCG115AD_Sheet1 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD
		{
            get { return _sprCG115AD; }
            set 
            {
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change -= new FarPoint.Win.Spread.ChangeEventHandler(sprCG115AD_Change);
                    _sprCG115AD.EditChange -= new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG115AD_EditChange);
                    _sprCG115AD.Advance -= new FarPoint.Win.Spread.AdvanceEventHandler(sprCG115AD_Advance);
                    _sprCG115AD.MouseDown -= new System.Windows.Forms.MouseEventHandler(sprCG115AD_MouseDown);
                    _sprCG115AD.ComboSelChange -= new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG115AD_ComboSelChange);
                }
                _sprCG115AD = value;
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change += new FarPoint.Win.Spread.ChangeEventHandler(sprCG115AD_Change);
                    _sprCG115AD.EditChange += new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG115AD_EditChange);
                    _sprCG115AD.Advance += new FarPoint.Win.Spread.AdvanceEventHandler(sprCG115AD_Advance);
                    _sprCG115AD.MouseDown += new System.Windows.Forms.MouseEventHandler(sprCG115AD_MouseDown);
                    _sprCG115AD.ComboSelChange += new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG115AD_ComboSelChange);
                }
            }
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
		{
			get { return _sprCG112A_Sheet1; }
			set { _sprCG112A_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label408
		{
			get { return _Label408; }
			set { _Label408 = value; }
		}
		internal virtual System.Windows.Forms.Label Label409
		{
			get { return _Label409; }
			set { _Label409 = value; }
		}
		internal virtual System.Windows.Forms.ComboBox cboInterstAOPFlag
		{
			get { return _cboInterstAOPFlag; }
			set { _cboInterstAOPFlag = value; }
		}
		internal virtual System.Windows.Forms.Label Label257
		{
			get { return _Label257; }
			set { _Label257 = value; }
		}
		internal virtual System.Windows.Forms.Label Label288
		{
			get { return _Label288; }
			set { _Label288 = value; }
		}
		internal virtual System.Windows.Forms.Label Label300
		{
			get { return _Label300; }
			set { _Label300 = value; }
		}
		internal virtual System.Windows.Forms.Label Label382
		{
			get { return _Label382; }
			set { _Label382 = value; }
		}
		internal virtual System.Windows.Forms.Label Label381
		{
			get { return _Label381; }
			set { _Label381 = value; }
		}
		internal virtual System.Windows.Forms.Label Label380
		{
			get { return _Label380; }
			set { _Label380 = value; }
		}
		internal virtual System.Windows.Forms.ComboBox cboAgrOFAllPayMade
		{
			get { return _cboAgrOFAllPayMade; }
			set { _cboAgrOFAllPayMade = value; }
		}
		internal virtual System.Windows.Forms.ComboBox cboAgrOFAllAmtsRcvd
		{
			get { return _cboAgrOFAllAmtsRcvd; }
			set { _cboAgrOFAllAmtsRcvd = value; }
		}
		internal virtual System.Windows.Forms.ComboBox cboTotalSalesExcOneCr
		{
			get { return _cboTotalSalesExcOneCr; }
			set { _cboTotalSalesExcOneCr = value; }
		}
		internal virtual System.Windows.Forms.ComboBox cboIncDclrdUs
		{
			get { return _cboIncDclrdUs; }
			set
			{
				if (_cboIncDclrdUs != null)
				{
					_cboIncDclrdUs.SelectedIndexChanged -= new System.EventHandler(cboIncDclrdUs_SelectedIndexChanged);
				}
				_cboIncDclrdUs = value;
				if (_cboIncDclrdUs != null)
				{
					_cboIncDclrdUs.SelectedIndexChanged += new System.EventHandler(cboIncDclrdUs_SelectedIndexChanged);
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtAudFrmAadhaar
		{
			get { return _txtAudFrmAadhaar; }
			set { _txtAudFrmAadhaar = value; }
		}
		internal virtual System.Windows.Forms.Label Label383
		{
			get { return _Label383; }
			set { _Label383 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtParentsSeniorCitizen
		{
            get { return _txtParentsSeniorCitizen; }
            set 
            {
                if (_txtParentsSeniorCitizen != null)
                {
                    _txtParentsSeniorCitizen.TextChanged -= new System.EventHandler(txtSelfAndFamily_TextChanged);
                }
                _txtParentsSeniorCitizen = value;
                if (_txtParentsSeniorCitizen != null)
                {
                    _txtParentsSeniorCitizen.TextChanged += new System.EventHandler(txtSelfAndFamily_TextChanged);
                }
            }
		}
		internal virtual System.Windows.Forms.TextBox txtParents
		{
            get { return _txtParents; }
            set 
            {
                if (_txtParents != null)
                {
                    _txtParents.TextChanged -= new System.EventHandler(txtSelfAndFamily_TextChanged);
                }
                _txtParents = value;
                if (_txtParents != null)
                {
                    _txtParents.TextChanged += new System.EventHandler(txtSelfAndFamily_TextChanged);
                }
            }
		}
		internal virtual System.Windows.Forms.TextBox txtSelfAndFamilySeniorCitizen
		{
            get { return _txtSelfAndFamilySeniorCitizen; }
            set 
            {
                if (_txtSelfAndFamilySeniorCitizen != null)
                {
                    _txtSelfAndFamilySeniorCitizen.TextChanged -= new System.EventHandler(txtSelfAndFamily_TextChanged);
                }
                _txtSelfAndFamilySeniorCitizen = value;
                if (_txtSelfAndFamilySeniorCitizen != null)
                {
                    _txtSelfAndFamilySeniorCitizen.TextChanged += new System.EventHandler(txtSelfAndFamily_TextChanged);
                }
            }
		}
		internal virtual System.Windows.Forms.TextBox txtSelfAndFamily
		{
            get { return _txtSelfAndFamily; }
            set 
            {
                if (_txtSelfAndFamily != null)
                {
                    _txtSelfAndFamily.TextChanged -= new System.EventHandler(txtSelfAndFamily_TextChanged);
                }
                _txtSelfAndFamily = value;
                if (_txtSelfAndFamily != null)
                {
                    _txtSelfAndFamily.TextChanged += new System.EventHandler(txtSelfAndFamily_TextChanged);
                }
            }
		}
		internal virtual System.Windows.Forms.ComboBox cboParentsSeniorCitizenFlag
		{
            get { return _cboParentsSeniorCitizenFlag; }
            set 
            {
                if (_cboParentsSeniorCitizenFlag != null)
                {
                    _cboParentsSeniorCitizenFlag.SelectedIndexChanged -= new System.EventHandler(cboParentsSeniorCitizenFlag_SelectedIndexChanged);
                }
                _cboParentsSeniorCitizenFlag = value;
                if (_cboParentsSeniorCitizenFlag != null)
                {
                    _cboParentsSeniorCitizenFlag.SelectedIndexChanged += new System.EventHandler(cboParentsSeniorCitizenFlag_SelectedIndexChanged);
                }
            }
		}
		internal virtual System.Windows.Forms.ComboBox cboSeniorCitizenFlag
		{
            get { return _cboSeniorCitizenFlag; }
            set 
            {
                if (_cboSeniorCitizenFlag != null)
                {
                    _cboSeniorCitizenFlag.SelectedIndexChanged -= new System.EventHandler(cboSeniorCitizenFlag_SelectedIndexChanged);
                }
                _cboSeniorCitizenFlag = value;
                if (_cboSeniorCitizenFlag != null)
                {
                    _cboSeniorCitizenFlag.SelectedIndexChanged += new System.EventHandler(cboSeniorCitizenFlag_SelectedIndexChanged);
                }
            }
		}
		internal virtual System.Windows.Forms.TextBox txtEligibleAmountOfDedn
		{
			get { return _txtEligibleAmountOfDedn; }
			set { _txtEligibleAmountOfDedn = value; }
		}
		internal virtual System.Windows.Forms.Label Label180
		{
			get { return _Label180; }
			set { _Label180 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn
		{
            get { return _txtMedicalExpParentsSrCtzn; }
            set 
            {
                if (_txtMedicalExpParentsSrCtzn != null)
                {
                    _txtMedicalExpParentsSrCtzn.TextChanged -= new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                }
                _txtMedicalExpParentsSrCtzn = value;
                if (_txtMedicalExpParentsSrCtzn != null)
                {
                    _txtMedicalExpParentsSrCtzn.TextChanged += new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                }
            }
		}
		internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParentsSrCtzn
		{
            get { return _txtPrevHlthChckUpParentsSrCtzn; }
            set 
            {
                if (_txtPrevHlthChckUpParentsSrCtzn != null)
                {
                    _txtPrevHlthChckUpParentsSrCtzn.TextChanged -= new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                }
                _txtPrevHlthChckUpParentsSrCtzn = value;
                if (_txtPrevHlthChckUpParentsSrCtzn != null)
                {
                    _txtPrevHlthChckUpParentsSrCtzn.TextChanged += new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                }
            }
		}
		internal virtual System.Windows.Forms.TextBox txtHlthInsPremParentsSrCtzn
		{
            get { return _txtHlthInsPremParentsSrCtzn; }
            set 
            {
                if (_txtHlthInsPremParentsSrCtzn != null)
                {
                    _txtHlthInsPremParentsSrCtzn.TextChanged -= new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                }
                _txtHlthInsPremParentsSrCtzn = value;
                if (_txtHlthInsPremParentsSrCtzn != null)
                {
                    _txtHlthInsPremParentsSrCtzn.TextChanged += new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                }
            }
		}
		#endregion 
	}
	
}
