namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR2U_25 : global::System.Windows.Forms.Form
    {
        internal virtual global::System.Windows.Forms.Label Label208
        {
            get
            {
                return _Label208;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label208 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprCG115AD
        {
            get
            {
                return _sprCG115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler Change = default;
                Change = sprCG115AD_Change;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler EditChange = default;
                EditChange = sprCG115AD_EditChange;
                global::FarPoint.Win.Spread.AdvanceEventHandler Advance = default;
                Advance = sprCG115AD_Advance;
                global::System.Windows.Forms.MouseEventHandler MouseDown = default;
                MouseDown = sprCG115AD_MouseDown;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler ComboSelChange = default;
                ComboSelChange = sprCG115AD_ComboSelChange;
                var tmp1292 = _sprCG115AD;
                if (tmp1292 is not null)
                {
                    tmp1292.Change -= Change;
                    tmp1292.EditChange -= EditChange;
                    tmp1292.Advance -= Advance;
                    ((global::System.Windows.Forms.Control)tmp1292).MouseDown -= MouseDown;
                    tmp1292.ComboSelChange -= ComboSelChange;
                }

                _sprCG115AD = value;
                tmp1292 = _sprCG115AD;
                if (tmp1292 is not null)
                {
                    tmp1292.Change += Change;
                    tmp1292.EditChange += EditChange;
                    tmp1292.Advance += Advance;
                    ((global::System.Windows.Forms.Control)tmp1292).MouseDown += MouseDown;
                    tmp1292.ComboSelChange += ComboSelChange;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
        {
            get
            {
                return _sprCG115AD_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCG115AD_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label398
        {
            get
            {
                return _Label398;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label398 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label399
        {
            get
            {
                return _Label399;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label399 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label401
        {
            get
            {
                return _Label401;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label401 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label402
        {
            get
            {
                return _Label402;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label402 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label403
        {
            get
            {
                return _Label403;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label403 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label404
        {
            get
            {
                return _Label404;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label404 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label405
        {
            get
            {
                return _Label405;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label405 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label407
        {
            get
            {
                return _Label407;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label407 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtBalance115AD
        {
            get
            {
                return _txtBalance115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtBalance115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD
        {
            get
            {
                return _txtCostAcqWithoutIndx115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCostAcqWithoutIndx115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAcquisitionCost115AD
        {
            get
            {
                return _txtAcquisitionCost115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAcquisitionCost115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD
        {
            get
            {
                return _txtLTCGBeforelowerB1B2115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGBeforelowerB1B2115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtFairMktValueCapAst115AD
        {
            get
            {
                return _txtFairMktValueCapAst115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFairMktValueCapAst115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtFMV115AD
        {
            get
            {
                return _txtFMV115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFMV115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD
        {
            get
            {
                return _txtExpExclCnctTransfer115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtExpExclCnctTransfer115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtDeductions115AD
        {
            get
            {
                return _txtDeductions115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductions115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSaleValue115AD
        {
            get
            {
                return _txtSaleValue115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue115AD = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label408
        {
            get
            {
                return _Label408;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label408 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label409
        {
            get
            {
                return _Label409;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label409 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboUnlisted
        {
            get
            {
                return _cboUnlisted;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboUnlisted = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboDirector
        {
            get
            {
                return _cboDirector;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboDirector = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboElectric
        {
            get
            {
                return _cboElectric;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboElectric = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboTravelExpenses
        {
            get
            {
                return _cboTravelExpenses;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboTravelExpenses = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboDiposited1Crore
        {
            get
            {
                return _cboDiposited1Crore;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboDiposited1Crore = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtElectric
        {
            get
            {
                return _txtElectric;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtElectric = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTravelExpenses
        {
            get
            {
                return _txtTravelExpenses;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTravelExpenses = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtDiposited1Crore
        {
            get
            {
                return _txtDiposited1Crore;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDiposited1Crore = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label410
        {
            get
            {
                return _Label410;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label410 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label411
        {
            get
            {
                return _Label411;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label411 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label412
        {
            get
            {
                return _Label412;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label412 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label413
        {
            get
            {
                return _Label413;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label413 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboSevenProvo
        {
            get
            {
                return _cboSevenProvo;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler SelectedIndexChanged = default;
                SelectedIndexChanged = cboSevenProvo_SelectedIndexChanged;
                var tmp1307 = _cboSevenProvo;
                if (tmp1307 is not null)
                {
                    tmp1307.SelectedIndexChanged -= SelectedIndexChanged;
                }

                _cboSevenProvo = value;
                tmp1307 = _cboSevenProvo;
                if (tmp1307 is not null)
                {
                    tmp1307.SelectedIndexChanged += SelectedIndexChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label414
        {
            get
            {
                return _Label414;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label414 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label415
        {
            get
            {
                return _Label415;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label415 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtNoticeNumber
        {
            get
            {
                return _txtNoticeNumber;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNoticeNumber = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtReprAadhar
        {
            get
            {
                return _txtReprAadhar;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReprAadhar = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label429
        {
            get
            {
                return _Label429;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label429 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboRep
        {
            get
            {
                return _cboRep;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboRep = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label322
        {
            get
            {
                return _Label322;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label322 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtFMV112A
        {
            get
            {
                return _txtFMV112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFMV112A = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label397
        {
            get
            {
                return _Label397;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label397 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80EEBAllowable
        {
            get
            {
                return _txt80EEBAllowable;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80EEBAllowable = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80EEBAmt
        {
            get
            {
                return _txt80EEBAmt;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80EEBAmt = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label335
        {
            get
            {
                return _Label335;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label335 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80EEAAllowable
        {
            get
            {
                return _txt80EEAAllowable;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80EEAAllowable = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80EEAAmt
        {
            get
            {
                return _txt80EEAAmt;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80EEAAmt = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label334
        {
            get
            {
                return _Label334;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label334 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtParentsSeniorCitizen
        {
            get
            {
                return _txtParentsSeniorCitizen;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler TextChanged = default;
                TextChanged = txtSelfAndFamily_TextChanged;
                var tmp1325 = _txtParentsSeniorCitizen;
                if (tmp1325 is not null)
                {
                    tmp1325.TextChanged -= TextChanged;
                }

                _txtParentsSeniorCitizen = value;
                tmp1325 = _txtParentsSeniorCitizen;
                if (tmp1325 is not null)
                {
                    tmp1325.TextChanged += TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtParents
        {
            get
            {
                return _txtParents;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler TextChanged = default;
                TextChanged = txtSelfAndFamily_TextChanged;
                var tmp1339 = _txtParents;
                if (tmp1339 is not null)
                {
                    tmp1339.TextChanged -= TextChanged;
                }

                _txtParents = value;
                tmp1339 = _txtParents;
                if (tmp1339 is not null)
                {
                    tmp1339.TextChanged += TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSelfAndFamilySeniorCitizen
        {
            get
            {
                return _txtSelfAndFamilySeniorCitizen;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler TextChanged = default;
                TextChanged = txtSelfAndFamily_TextChanged;
                var tmp1358 = _txtSelfAndFamilySeniorCitizen;
                if (tmp1358 is not null)
                {
                    tmp1358.TextChanged -= TextChanged;
                }

                _txtSelfAndFamilySeniorCitizen = value;
                tmp1358 = _txtSelfAndFamilySeniorCitizen;
                if (tmp1358 is not null)
                {
                    tmp1358.TextChanged += TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSelfAndFamily
        {
            get
            {
                return _txtSelfAndFamily;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler TextChanged = default;
                TextChanged = txtSelfAndFamily_TextChanged;
                var tmp1372 = _txtSelfAndFamily;
                if (tmp1372 is not null)
                {
                    tmp1372.TextChanged -= TextChanged;
                }

                _txtSelfAndFamily = value;
                tmp1372 = _txtSelfAndFamily;
                if (tmp1372 is not null)
                {
                    tmp1372.TextChanged += TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboParentsSeniorCitizenFlag
        {
            get
            {
                return _cboParentsSeniorCitizenFlag;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler SelectedIndexChanged = default;
                SelectedIndexChanged = cboParentsSeniorCitizenFlag_SelectedIndexChanged;
                var tmp1386 = _cboParentsSeniorCitizenFlag;
                if (tmp1386 is not null)
                {
                    tmp1386.SelectedIndexChanged -= SelectedIndexChanged;
                }

                _cboParentsSeniorCitizenFlag = value;
                tmp1386 = _cboParentsSeniorCitizenFlag;
                if (tmp1386 is not null)
                {
                    tmp1386.SelectedIndexChanged += SelectedIndexChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboSeniorCitizenFlag
        {
            get
            {
                return _cboSeniorCitizenFlag;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler SelectedIndexChanged = default;
                SelectedIndexChanged = cboSeniorCitizenFlag_SelectedIndexChanged;
                var tmp1405 = _cboSeniorCitizenFlag;
                if (tmp1405 is not null)
                {
                    tmp1405.SelectedIndexChanged -= SelectedIndexChanged;
                }

                _cboSeniorCitizenFlag = value;
                tmp1405 = _cboSeniorCitizenFlag;
                if (tmp1405 is not null)
                {
                    tmp1405.SelectedIndexChanged += SelectedIndexChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtEligibleAmountOfDedn
        {
            get
            {
                return _txtEligibleAmountOfDedn;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler TextChanged = default;
                TextChanged = txtEligibleAmountOfDedn_TextChanged;
                var tmp1422 = _txtEligibleAmountOfDedn;
                if (tmp1422 is not null)
                {
                    tmp1422.TextChanged -= TextChanged;
                }

                _txtEligibleAmountOfDedn = value;
                tmp1422 = _txtEligibleAmountOfDedn;
                if (tmp1422 is not null)
                {
                    tmp1422.TextChanged += TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label336
        {
            get
            {
                return _Label336;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label336 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn
        {
            get
            {
                return _txtMedicalExpParentsSrCtzn;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler TextChanged = default;
                TextChanged = txtHlthInsPremParentsSrCtzn_TextChanged;
                var tmp1440 = _txtMedicalExpParentsSrCtzn;
                if (tmp1440 is not null)
                {
                    tmp1440.TextChanged -= TextChanged;
                }

                _txtMedicalExpParentsSrCtzn = value;
                tmp1440 = _txtMedicalExpParentsSrCtzn;
                if (tmp1440 is not null)
                {
                    tmp1440.TextChanged += TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtPrevHlthChckUpParentsSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpParentsSrCtzn;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler TextChanged = default;
                TextChanged = txtHlthInsPremParentsSrCtzn_TextChanged;
                var tmp1448 = _txtPrevHlthChckUpParentsSrCtzn;
                if (tmp1448 is not null)
                {
                    tmp1448.TextChanged -= TextChanged;
                }

                _txtPrevHlthChckUpParentsSrCtzn = value;
                tmp1448 = _txtPrevHlthChckUpParentsSrCtzn;
                if (tmp1448 is not null)
                {
                    tmp1448.TextChanged += TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtHlthInsPremParentsSrCtzn
        {
            get
            {
                return _txtHlthInsPremParentsSrCtzn;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler TextChanged = default;
                TextChanged = txtHlthInsPremParentsSrCtzn_TextChanged;
                var tmp1456 = _txtHlthInsPremParentsSrCtzn;
                if (tmp1456 is not null)
                {
                    tmp1456.TextChanged -= TextChanged;
                }

                _txtHlthInsPremParentsSrCtzn = value;
                tmp1456 = _txtHlthInsPremParentsSrCtzn;
                if (tmp1456 is not null)
                {
                    tmp1456.TextChanged += TextChanged;
                }
            }
        }
    }
}
