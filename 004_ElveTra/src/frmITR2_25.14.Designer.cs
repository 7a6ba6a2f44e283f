namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label208
        {
            get
            {
                return _Label208;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label208 = value;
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
                FarPoint.Win.Spread.ChangeEventHandler Sprcg115ad_ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprCG115AD_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler Sprcg115ad_EditChangeEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG115AD_EditChange);
                FarPoint.Win.Spread.AdvanceEventHandler Sprcg115ad_AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprCG115AD_Advance);
                System.Windows.Forms.MouseEventHandler Sprcg115ad_MouseDownEventHandler = new System.Windows.Forms.MouseEventHandler(sprCG115AD_MouseDown);
                FarPoint.Win.Spread.EditorNotifyEventHandler Sprcg115ad_ComboSelChangeEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG115AD_ComboSelChange);
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change -= Sprcg115ad_ChangeEventHandler;
                    _sprCG115AD.EditChange -= Sprcg115ad_EditChangeEventHandler;
                    _sprCG115AD.Advance -= Sprcg115ad_AdvanceEventHandler;
                    ((System.Windows.Forms.Control)_sprCG115AD).MouseDown -= Sprcg115ad_MouseDownEventHandler;
                    _sprCG115AD.ComboSelChange -= Sprcg115ad_ComboSelChangeEventHandler;
                }

                _sprCG115AD = value;
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change += Sprcg115ad_ChangeEventHandler;
                    _sprCG115AD.EditChange += Sprcg115ad_EditChangeEventHandler;
                    _sprCG115AD.Advance += Sprcg115ad_AdvanceEventHandler;
                    ((System.Windows.Forms.Control)_sprCG115AD).MouseDown += Sprcg115ad_MouseDownEventHandler;
                    _sprCG115AD.ComboSelChange += Sprcg115ad_ComboSelChangeEventHandler;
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

        internal virtual System.Windows.Forms.Label Label398
        {
            get
            {
                return _Label398;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label398 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label399
        {
            get
            {
                return _Label399;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label399 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label401
        {
            get
            {
                return _Label401;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label401 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label402
        {
            get
            {
                return _Label402;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label402 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label403
        {
            get
            {
                return _Label403;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label403 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label404
        {
            get
            {
                return _Label404;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label404 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label405
        {
            get
            {
                return _Label405;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label405 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label407
        {
            get
            {
                return _Label407;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label407 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBalance115AD
        {
            get
            {
                return _txtBalance115AD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtBalance115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD
        {
            get
            {
                return _txtCostAcqWithoutIndx115AD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCostAcqWithoutIndx115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost115AD
        {
            get
            {
                return _txtAcquisitionCost115AD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAcquisitionCost115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD
        {
            get
            {
                return _txtLTCGBeforelowerB1B2115AD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGBeforelowerB1B2115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst115AD
        {
            get
            {
                return _txtFairMktValueCapAst115AD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFairMktValueCapAst115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFMV115AD
        {
            get
            {
                return _txtFMV115AD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFMV115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD
        {
            get
            {
                return _txtExpExclCnctTransfer115AD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtExpExclCnctTransfer115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductions115AD
        {
            get
            {
                return _txtDeductions115AD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductions115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSaleValue115AD
        {
            get
            {
                return _txtSaleValue115AD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue115AD = value;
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

        internal virtual System.Windows.Forms.ComboBox cboUnlisted
        {
            get
            {
                return _cboUnlisted;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboUnlisted = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboDirector
        {
            get
            {
                return _cboDirector;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboDirector = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboElectric
        {
            get
            {
                return _cboElectric;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboElectric = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboTravelExpenses
        {
            get
            {
                return _cboTravelExpenses;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboTravelExpenses = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboDiposited1Crore
        {
            get
            {
                return _cboDiposited1Crore;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboDiposited1Crore = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtElectric
        {
            get
            {
                return _txtElectric;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtElectric = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTravelExpenses
        {
            get
            {
                return _txtTravelExpenses;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTravelExpenses = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDiposited1Crore
        {
            get
            {
                return _txtDiposited1Crore;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDiposited1Crore = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label410
        {
            get
            {
                return _Label410;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label410 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label411
        {
            get
            {
                return _Label411;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label411 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label412
        {
            get
            {
                return _Label412;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label412 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label413
        {
            get
            {
                return _Label413;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label413 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSevenProvo
        {
            get
            {
                return _cboSevenProvo;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler CboSevenProvo_SelectedIndexChangedEventHandler = new System.EventHandler(cboSevenProvo_SelectedIndexChanged);
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged -= CboSevenProvo_SelectedIndexChangedEventHandler;
                }

                _cboSevenProvo = value;
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged += CboSevenProvo_SelectedIndexChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label414
        {
            get
            {
                return _Label414;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label414 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label415
        {
            get
            {
                return _Label415;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label415 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNoticeNumber
        {
            get
            {
                return _txtNoticeNumber;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNoticeNumber = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReprAadhar
        {
            get
            {
                return _txtReprAadhar;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReprAadhar = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label429
        {
            get
            {
                return _Label429;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label429 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboRep
        {
            get
            {
                return _cboRep;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboRep = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label322
        {
            get
            {
                return _Label322;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label322 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFMV112A
        {
            get
            {
                return _txtFMV112A;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFMV112A = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label397
        {
            get
            {
                return _Label397;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label397 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80EEBAllowable
        {
            get
            {
                return _txt80EEBAllowable;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80EEBAllowable = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80EEBAmt
        {
            get
            {
                return _txt80EEBAmt;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80EEBAmt = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label335
        {
            get
            {
                return _Label335;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label335 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80EEAAllowable
        {
            get
            {
                return _txt80EEAAllowable;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80EEAAllowable = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80EEAAmt
        {
            get
            {
                return _txt80EEAAmt;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80EEAAmt = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label334
        {
            get
            {
                return _Label334;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label334 = value;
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
                var withEventsField__txtParentsSeniorCitizen_TextChanged = value;
                if (_txtParentsSeniorCitizen != null)
                {
                    _txtParentsSeniorCitizen.TextChanged -= txtSelfAndFamily_TextChanged;
                }

                _txtParentsSeniorCitizen = withEventsField__txtParentsSeniorCitizen_TextChanged;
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
                var withEventsField__txtParents_TextChanged = value;
                if (_txtParents != null)
                {
                    _txtParents.TextChanged -= txtSelfAndFamily_TextChanged;
                }

                _txtParents = withEventsField__txtParents_TextChanged;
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
                var withEventsField__txtSelfAndFamilySeniorCitizen_TextChanged = value;
                if (_txtSelfAndFamilySeniorCitizen != null)
                {
                    _txtSelfAndFamilySeniorCitizen.TextChanged -= txtSelfAndFamily_TextChanged;
                }

                _txtSelfAndFamilySeniorCitizen = withEventsField__txtSelfAndFamilySeniorCitizen_TextChanged;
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
                var withEventsField__txtSelfAndFamily_TextChanged = value;
                if (_txtSelfAndFamily != null)
                {
                    _txtSelfAndFamily.TextChanged -= txtSelfAndFamily_TextChanged;
                }

                _txtSelfAndFamily = withEventsField__txtSelfAndFamily_TextChanged;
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
                var withEventsField__cboParentsSeniorCitizenFlag_SelectedIndexChanged = value;
                if (_cboParentsSeniorCitizenFlag != null)
                {
                    _cboParentsSeniorCitizenFlag.SelectedIndexChanged -= cboParentsSeniorCitizenFlag_SelectedIndexChanged;
                }

                _cboParentsSeniorCitizenFlag = withEventsField__cboParentsSeniorCitizenFlag_SelectedIndexChanged;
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
                var withEventsField__cboSeniorCitizenFlag_SelectedIndexChanged = value;
                if (_cboSeniorCitizenFlag != null)
                {
                    _cboSeniorCitizenFlag.SelectedIndexChanged -= cboSeniorCitizenFlag_SelectedIndexChanged;
                }

                _cboSeniorCitizenFlag = withEventsField__cboSeniorCitizenFlag_SelectedIndexChanged;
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
                var withEventsField__txtEligibleAmountOfDedn_TextChanged = value;
                if (_txtEligibleAmountOfDedn != null)
                {
                    _txtEligibleAmountOfDedn.TextChanged -= txtEligibleAmountOfDedn_TextChanged;
                }

                _txtEligibleAmountOfDedn = withEventsField__txtEligibleAmountOfDedn_TextChanged;
                if (_txtEligibleAmountOfDedn != null)
                {
                    _txtEligibleAmountOfDedn.TextChanged += txtEligibleAmountOfDedn_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label336
        {
            get
            {
                return _Label336;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label336 = value;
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
                var withEventsField__txtMedicalExpParentsSrCtzn_TextChanged = value;
                if (_txtMedicalExpParentsSrCtzn != null)
                {
                    _txtMedicalExpParentsSrCtzn.TextChanged -= txtHlthInsPremParentsSrCtzn_TextChanged;
                }

                _txtMedicalExpParentsSrCtzn = withEventsField__txtMedicalExpParentsSrCtzn_TextChanged;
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
                var withEventsField__txtPrevHlthChckUpParentsSrCtzn_TextChanged = value;
                if (_txtPrevHlthChckUpParentsSrCtzn != null)
                {
                    _txtPrevHlthChckUpParentsSrCtzn.TextChanged -= txtHlthInsPremParentsSrCtzn_TextChanged;
                }

                _txtPrevHlthChckUpParentsSrCtzn = withEventsField__txtPrevHlthChckUpParentsSrCtzn_TextChanged;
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
                var withEventsField__txtHlthInsPremParentsSrCtzn_TextChanged = value;
                if (_txtHlthInsPremParentsSrCtzn != null)
                {
                    _txtHlthInsPremParentsSrCtzn.TextChanged -= txtHlthInsPremParentsSrCtzn_TextChanged;
                }

                _txtHlthInsPremParentsSrCtzn = withEventsField__txtHlthInsPremParentsSrCtzn_TextChanged;
                if (_txtHlthInsPremParentsSrCtzn != null)
                {
                    _txtHlthInsPremParentsSrCtzn.TextChanged += txtHlthInsPremParentsSrCtzn_TextChanged;
                }
            }
        }
    }
}
