namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails
        {
            get
            {
                return _sprITRDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITRDetails != null)
                {
                    _sprITRDetails.MouseDown -= sprITRDetails_MouseDown;
                    _sprITRDetails.Advance -= sprITRDetails_Advance;
                    _sprITRDetails.Change -= sprITRDetails_Change;
                }

                _sprITRDetails = value;
                if (_sprITRDetails != null)
                {
                    _sprITRDetails.MouseDown += sprITRDetails_MouseDown;
                    _sprITRDetails.Advance += sprITRDetails_Advance;
                    _sprITRDetails.Change += sprITRDetails_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
        {
            get
            {
                return _sprITRDetails_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITRDetails_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnITRDetails
        {
            get
            {
                return _btnITRDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_btnITRDetails != null)
                {
                    _btnITRDetails.Click -= btnITRDetails_Click;
                }

                _btnITRDetails = value;
                if (_btnITRDetails != null)
                {
                    _btnITRDetails.Click += btnITRDetails_Click;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRDetails
        {
            get
            {
                return _txtITRDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRDetails = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPArrears
        {
            get
            {
                return _txtHPArrears;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtHPArrears = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label328
        {
            get
            {
                return _Label328;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label328 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
            get
            {
                return _sprOSAccruDtls;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
        {
            get
            {
                return _sprOSAccruDtls_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprGST
        {
            get
            {
                return _sprGST;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprGST != null)
                {
                    _sprGST.MouseDown -= sprGST_MouseDown;
                    _sprGST.Advance -= sprGST_Advance;
                }

                _sprGST = value;
                if (_sprGST != null)
                {
                    _sprGST.MouseDown += sprGST_MouseDown;
                    _sprGST.Advance += sprGST_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprGST_Sheet1
        {
            get
            {
                return _sprGST_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprGST_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label329
        {
            get
            {
                return _Label329;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label329 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label217
        {
            get
            {
                return _Label217;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label217 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeemedTot115JC
        {
            get
            {
                return _txtDeemedTot115JC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDeemedTot115JC = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprAuditReport
        {
            get
            {
                return _sprAuditReport;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprAuditReport != null)
                {
                    _sprAuditReport.MouseDown -= sprAuditReport_MouseDown;
                }

                _sprAuditReport = value;
                if (_sprAuditReport != null)
                {
                    _sprAuditReport.MouseDown += sprAuditReport_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprAuditReport_Sheet1
        {
            get
            {
                return _sprAuditReport_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprAuditReport_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label6
        {
            get
            {
                return _Label6;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductionUs57iia
        {
            get
            {
                return _txtDeductionUs57iia;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtDeductionUs57iia != null)
                {
                    _txtDeductionUs57iia.TextChanged -= txtExpensesSec57_TextChanged;
                }

                _txtDeductionUs57iia = value;
                if (_txtDeductionUs57iia != null)
                {
                    _txtDeductionUs57iia.TextChanged += txtExpensesSec57_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label224
        {
            get
            {
                return _Label224;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label224 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage30
        {
            get
            {
                return _TabPage30;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage30 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage31
        {
            get
            {
                return _TabPage31;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage31 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
        {
            get
            {
                return _sprCG112A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprCG112A != null)
                {
                    _sprCG112A.Advance -= sprCG112A_Advance;
                    _sprCG112A.Change -= sprCG112A_Change;
                    _sprCG112A.EditChange -= sprCG112A_EditChange;
                    _sprCG112A.MouseDown -= sprCG112A_MouseDown;
                    _sprCG112A.ComboSelChange -= sprCG112A_ComboSelChange;
                }

                _sprCG112A = value;
                if (_sprCG112A != null)
                {
                    _sprCG112A.Advance += sprCG112A_Advance;
                    _sprCG112A.Change += sprCG112A_Change;
                    _sprCG112A.EditChange += sprCG112A_EditChange;
                    _sprCG112A.MouseDown += sprCG112A_MouseDown;
                    _sprCG112A.ComboSelChange += sprCG112A_ComboSelChange;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
        {
            get
            {
                return _sprCG115AD_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCG115AD_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD
        {
            get
            {
                return _sprCG115AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change -= sprCG115AD_Change;
                    _sprCG115AD.EditChange -= sprCG115AD_EditChange;
                    _sprCG115AD.Advance -= sprCG115AD_Advance;
                    _sprCG115AD.MouseDown -= sprCG115AD_MouseDown;
                    _sprCG115AD.ComboSelChange -= sprCG115AD_ComboSelChange;
                }

                _sprCG115AD = value;
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change += sprCG115AD_Change;
                    _sprCG115AD.EditChange += sprCG115AD_EditChange;
                    _sprCG115AD.Advance += sprCG115AD_Advance;
                    _sprCG115AD.MouseDown += sprCG115AD_MouseDown;
                    _sprCG115AD.ComboSelChange += sprCG115AD_ComboSelChange;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
        {
            get
            {
                return _sprCG112A_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCG112A_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label408
        {
            get
            {
                return _Label408;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label408 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label409
        {
            get
            {
                return _Label409;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label409 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboInterstAOPFlag
        {
            get
            {
                return _cboInterstAOPFlag;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboInterstAOPFlag = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label257
        {
            get
            {
                return _Label257;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label257 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label288
        {
            get
            {
                return _Label288;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label288 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label300
        {
            get
            {
                return _Label300;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label300 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label382
        {
            get
            {
                return _Label382;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label382 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label381
        {
            get
            {
                return _Label381;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label381 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label380
        {
            get
            {
                return _Label380;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label380 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboAgrOFAllPayMade
        {
            get
            {
                return _cboAgrOFAllPayMade;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboAgrOFAllPayMade = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboAgrOFAllAmtsRcvd
        {
            get
            {
                return _cboAgrOFAllAmtsRcvd;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboAgrOFAllAmtsRcvd = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboTotalSalesExcOneCr
        {
            get
            {
                return _cboTotalSalesExcOneCr;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboTotalSalesExcOneCr = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboIncDclrdUs
        {
            get
            {
                return _cboIncDclrdUs;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_cboIncDclrdUs != null)
                {
                    _cboIncDclrdUs.SelectedIndexChanged -= cboIncDclrdUs_SelectedIndexChanged;
                }

                _cboIncDclrdUs = value;
                if (_cboIncDclrdUs != null)
                {
                    _cboIncDclrdUs.SelectedIndexChanged += cboIncDclrdUs_SelectedIndexChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAudFrmAadhaar
        {
            get
            {
                return _txtAudFrmAadhaar;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAudFrmAadhaar = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label383
        {
            get
            {
                return _Label383;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label383 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtParentsSeniorCitizen
        {
            get
            {
                return _txtParentsSeniorCitizen;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtParentsSeniorCitizen != null)
                {
                    _txtParentsSeniorCitizen.TextChanged -= txtSelfAndFamily_TextChanged;
                }

                _txtParentsSeniorCitizen = value;
                if (_txtParentsSeniorCitizen != null)
                {
                    _txtParentsSeniorCitizen.TextChanged += txtSelfAndFamily_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtParents
        {
            get
            {
                return _txtParents;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtParents != null)
                {
                    _txtParents.TextChanged -= txtSelfAndFamily_TextChanged;
                }

                _txtParents = value;
                if (_txtParents != null)
                {
                    _txtParents.TextChanged += txtSelfAndFamily_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSelfAndFamilySeniorCitizen
        {
            get
            {
                return _txtSelfAndFamilySeniorCitizen;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSelfAndFamilySeniorCitizen != null)
                {
                    _txtSelfAndFamilySeniorCitizen.TextChanged -= txtSelfAndFamily_TextChanged;
                }

                _txtSelfAndFamilySeniorCitizen = value;
                if (_txtSelfAndFamilySeniorCitizen != null)
                {
                    _txtSelfAndFamilySeniorCitizen.TextChanged += txtSelfAndFamily_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSelfAndFamily
        {
            get
            {
                return _txtSelfAndFamily;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSelfAndFamily != null)
                {
                    _txtSelfAndFamily.TextChanged -= txtSelfAndFamily_TextChanged;
                }

                _txtSelfAndFamily = value;
                if (_txtSelfAndFamily != null)
                {
                    _txtSelfAndFamily.TextChanged += txtSelfAndFamily_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboParentsSeniorCitizenFlag
        {
            get
            {
                return _cboParentsSeniorCitizenFlag;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_cboParentsSeniorCitizenFlag != null)
                {
                    _cboParentsSeniorCitizenFlag.SelectedIndexChanged -= cboParentsSeniorCitizenFlag_SelectedIndexChanged;
                }

                _cboParentsSeniorCitizenFlag = value;
                if (_cboParentsSeniorCitizenFlag != null)
                {
                    _cboParentsSeniorCitizenFlag.SelectedIndexChanged += cboParentsSeniorCitizenFlag_SelectedIndexChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSeniorCitizenFlag
        {
            get
            {
                return _cboSeniorCitizenFlag;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_cboSeniorCitizenFlag != null)
                {
                    _cboSeniorCitizenFlag.SelectedIndexChanged -= cboSeniorCitizenFlag_SelectedIndexChanged;
                }

                _cboSeniorCitizenFlag = value;
                if (_cboSeniorCitizenFlag != null)
                {
                    _cboSeniorCitizenFlag.SelectedIndexChanged += cboSeniorCitizenFlag_SelectedIndexChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtEligibleAmountOfDedn
        {
            get
            {
                return _txtEligibleAmountOfDedn;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtEligibleAmountOfDedn = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label180
        {
            get
            {
                return _Label180;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label180 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn
        {
            get
            {
                return _txtMedicalExpParentsSrCtzn;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtMedicalExpParentsSrCtzn != null)
                {
                    _txtMedicalExpParentsSrCtzn.TextChanged -= txtHlthInsPremParentsSrCtzn_TextChanged;
                }

                _txtMedicalExpParentsSrCtzn = value;
                if (_txtMedicalExpParentsSrCtzn != null)
                {
                    _txtMedicalExpParentsSrCtzn.TextChanged += txtHlthInsPremParentsSrCtzn_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParentsSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpParentsSrCtzn;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtPrevHlthChckUpParentsSrCtzn != null)
                {
                    _txtPrevHlthChckUpParentsSrCtzn.TextChanged -= txtHlthInsPremParentsSrCtzn_TextChanged;
                }

                _txtPrevHlthChckUpParentsSrCtzn = value;
                if (_txtPrevHlthChckUpParentsSrCtzn != null)
                {
                    _txtPrevHlthChckUpParentsSrCtzn.TextChanged += txtHlthInsPremParentsSrCtzn_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParentsSrCtzn
        {
            get
            {
                return _txtHlthInsPremParentsSrCtzn;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtHlthInsPremParentsSrCtzn != null)
                {
                    _txtHlthInsPremParentsSrCtzn.TextChanged -= txtHlthInsPremParentsSrCtzn_TextChanged;
                }

                _txtHlthInsPremParentsSrCtzn = value;
                if (_txtHlthInsPremParentsSrCtzn != null)
                {
                    _txtHlthInsPremParentsSrCtzn.TextChanged += txtHlthInsPremParentsSrCtzn_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParents
        {
            get
            {
                return _txtPrevHlthChckUpParents;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtPrevHlthChckUpParents != null)
                {
                    _txtPrevHlthChckUpParents.TextChanged -= txtHlthInsPremParents_TextChanged;
                }

                _txtPrevHlthChckUpParents = value;
                if (_txtPrevHlthChckUpParents != null)
                {
                    _txtPrevHlthChckUpParents.TextChanged += txtHlthInsPremParents_TextChanged;
                }
            }
        }
    }
}
