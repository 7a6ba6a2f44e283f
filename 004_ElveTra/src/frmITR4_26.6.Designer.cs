namespace ElveTra
{
    public partial class frmITR4_26 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.FpSpread sprOS
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprOS;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _sprOS;
                    if (withBlock != null)
                    {
                        withBlock.ComboCloseUp -= sprOS_ComboCloseUp;
                        withBlock.Advance -= sprOS_Advance;
                        withBlock.Change -= sprOS_Change;
                        withBlock.Enter -= sprOS_Enter;
                        withBlock.Leave -= sprOS_Leave;
                        withBlock.MouseDown -= sprOS_MouseDown;
                    }

                    _sprOS = value;
                    {
                        withBlock = _sprOS;
                        if (withBlock != null)
                        {
                            withBlock.ComboCloseUp += sprOS_ComboCloseUp;
                            withBlock.Advance += sprOS_Advance;
                            withBlock.Change += sprOS_Change;
                            withBlock.Enter += sprOS_Enter;
                            withBlock.Leave += sprOS_Leave;
                            withBlock.MouseDown += sprOS_MouseDown;
                        }
                    }
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOS_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprOS_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOS_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSalAllowance
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSalAllowance;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _sprSalAllowance;
                    if (withBlock != null)
                    {
                        withBlock.Change -= sprSalAllowance_Change;
                        withBlock.Enter -= sprSalAllowance_Enter;
                        withBlock.Leave -= sprSalAllowance_Leave;
                        withBlock.Advance -= sprSalAllowance_Advance;
                        withBlock.MouseDown -= sprSalAllowance_MouseDown;
                    }

                    _sprSalAllowance = value;
                    {
                        withBlock = _sprSalAllowance;
                        if (withBlock != null)
                        {
                            withBlock.Change += sprSalAllowance_Change;
                            withBlock.Enter += sprSalAllowance_Enter;
                            withBlock.Leave += sprSalAllowance_Leave;
                            withBlock.Advance += sprSalAllowance_Advance;
                            withBlock.MouseDown += sprSalAllowance_MouseDown;
                        }
                    }
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSalAllowance_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSalAllowance_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSalAllowance_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label27
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label27;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label27 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOthDonationA;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged -= txtOthDonationA_TextChanged;
                }

                _txtOthDonationA = value;
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged += txtOthDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCashDonationA;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged -= txtCashDonationA_TextChanged;
                }

                _txtCashDonationA = value;
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged += txtCashDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCashDonationB;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged -= txtCashDonationA_TextChanged;
                }

                _txtCashDonationB = value;
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged += txtCashDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOthDonationB;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged -= txtOthDonationA_TextChanged;
                }

                _txtOthDonationB = value;
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged += txtOthDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOthDonationC;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged -= txtOthDonationA_TextChanged;
                }

                _txtOthDonationC = value;
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged += txtOthDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCashDonationC;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtCashDonationC != null)
                {
                    _txtCashDonationC.TextChanged -= txtCashDonationA_TextChanged;
                }

                _txtCashDonationC = value;
                if (_txtCashDonationC != null)
                {
                    _txtCashDonationC.TextChanged += txtCashDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalOthDonat80G;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalOthDonat80G = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalCashDonat80G;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalCashDonat80G = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOthDonationD;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOthDonationD != null)
                {
                    _txtOthDonationD.TextChanged -= txtOthDonationA_TextChanged;
                }

                _txtOthDonationD = value;
                if (_txtOthDonationD != null)
                {
                    _txtOthDonationD.TextChanged += txtOthDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationd
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCashDonationd;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtCashDonationd != null)
                {
                    _txtCashDonationd.TextChanged -= txtCashDonationA_TextChanged;
                }

                _txtCashDonationd = value;
                if (_txtCashDonationd != null)
                {
                    _txtCashDonationd.TextChanged += txtCashDonationA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReprName
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtReprName;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReprName = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label21
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label21;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label21 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label117
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label117;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label117 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label135
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label135;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label135 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboAsseseeRepFlg
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboAsseseeRepFlg;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboAsseseeRepFlg = value;
            }
        }

        internal virtual System.Windows.Forms.LinkLabel LinkLabel1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _LinkLabel1;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_LinkLabel1 != null)
                {
                    _LinkLabel1.LinkClicked -= LinkLabel1_LinkClicked;
                }

                _LinkLabel1 = value;
                if (_LinkLabel1 != null)
                {
                    _LinkLabel1.LinkClicked += LinkLabel1_LinkClicked;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label4;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboElectric
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboElectric;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboElectric = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboTravelExpenses
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboTravelExpenses;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboTravelExpenses = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboDiposited1Crore
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboDiposited1Crore;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboDiposited1Crore = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtElectric
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtElectric;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtElectric = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTravelExpenses
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTravelExpenses;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTravelExpenses = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDiposited1Crore
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtDiposited1Crore;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDiposited1Crore = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label62
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label62;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label62 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label63
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label63;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label63 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label64
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label64;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label64 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label66
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label66;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSevenProvo
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboSevenProvo;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged -= cboSevenProvo_SelectedIndexChanged;
                }

                _cboSevenProvo = value;
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged += cboSevenProvo_SelectedIndexChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label70
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label70;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label82
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label82;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label82 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtParentsSeniorCitizen
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtParentsSeniorCitizen;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtParents;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSelfAndFamilySeniorCitizen;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSelfAndFamily;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboParentsSeniorCitizenFlag;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboSeniorCitizenFlag;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtEligibleAmountOfDedn;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtEligibleAmountOfDedn = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label7
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label7;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label7 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtMedicalExpParentsSrCtzn;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtPrevHlthChckUpParentsSrCtzn;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtHlthInsPremParentsSrCtzn;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtPrevHlthChckUpParents;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParents
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtHlthInsPremParents;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtHlthInsPremParents != null)
                {
                    _txtHlthInsPremParents.TextChanged -= txtHlthInsPremParents_TextChanged;
                }

                _txtHlthInsPremParents = value;
                if (_txtHlthInsPremParents != null)
                {
                    _txtHlthInsPremParents.TextChanged += txtHlthInsPremParents_TextChanged;
                }
            }
        }
    }
}
