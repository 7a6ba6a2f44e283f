namespace ElveTra
{
    public partial class frmITR4_24 : System.Windows.Forms.Form
    {

        internal virtual System.Windows.Forms.Label Label134
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label134;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label134 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label149
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label149;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label149 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label161
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label161;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label161 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSalIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _txtSalIncome;
                    if (withBlock is not null)
                    {
                        withBlock.TextChanged -= txtBusinessIncome_TextChanged;
                    }

                    _txtSalIncome = value;
                    if (_txtSalIncome is not null)
                    {
                        _txtSalIncome.TextChanged += txtBusinessIncome_TextChanged;
                    }
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label162
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label162;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label162 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPUnrealiseRent
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtHPUnrealiseRent;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _txtHPUnrealiseRent;
                    if (withBlock is not null)
                    {
                        withBlock.TextChanged -= txtHPAnnu_TextChanged;
                    }

                    _txtHPUnrealiseRent = value;
                    if (_txtHPUnrealiseRent is not null)
                    {
                        _txtHPUnrealiseRent.TextChanged += txtHPAnnu_TextChanged;
                    }
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label163
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label163;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label163 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboEmployerCategory
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboEmployerCategory;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboEmployerCategory = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label164
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label164;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label164 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDed57iia
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtDed57iia;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _txtDed57iia;
                    if (withBlock is not null)
                    {
                        withBlock.TextChanged -= txtDed57iia_TextChanged;
                    }

                    _txtDed57iia = value;
                    if (_txtDed57iia is not null)
                    {
                        _txtDed57iia.TextChanged += txtDed57iia_TextChanged;
                    }
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label165
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label165;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label165 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblHeader
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblHeader;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblHeader = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOS
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprOS;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _sprOS;
                    if (withBlock is not null)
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
                        if (withBlock is not null)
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _sprSalAllowance;
                    if (withBlock is not null)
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
                        if (withBlock is not null)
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _txtOthDonationA;
                    if (withBlock is not null)
                    {
                        withBlock.TextChanged -= txtOthDonationA_TextChanged;
                    }

                    _txtOthDonationA = value;
                    if (_txtOthDonationA is not null)
                    {
                        _txtOthDonationA.TextChanged += txtOthDonationA_TextChanged;
                    }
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _txtCashDonationA;
                    if (withBlock is not null)
                    {
                        withBlock.TextChanged -= txtCashDonationA_TextChanged;
                    }

                    _txtCashDonationA = value;
                    if (_txtCashDonationA is not null)
                    {
                        _txtCashDonationA.TextChanged += txtCashDonationA_TextChanged;
                    }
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _txtCashDonationB;
                    if (withBlock is not null)
                    {
                        withBlock.TextChanged -= txtCashDonationA_TextChanged;
                    }

                    _txtCashDonationB = value;
                    if (_txtCashDonationB is not null)
                    {
                        _txtCashDonationB.TextChanged += txtCashDonationA_TextChanged;
                    }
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _txtOthDonationB;
                    if (withBlock is not null)
                    {
                        withBlock.TextChanged -= txtOthDonationA_TextChanged;
                    }

                    _txtOthDonationB = value;
                    if (_txtOthDonationB is not null)
                    {
                        _txtOthDonationB.TextChanged += txtOthDonationA_TextChanged;
                    }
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _txtOthDonationC;
                    if (withBlock is not null)
                    {
                        withBlock.TextChanged -= txtOthDonationA_TextChanged;
                    }

                    _txtOthDonationC = value;
                    if (_txtOthDonationC is not null)
                    {
                        _txtOthDonationC.TextChanged += txtOthDonationA_TextChanged;
                    }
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _txtCashDonationC;
                    if (withBlock is not null)
                    {
                        withBlock.TextChanged -= txtCashDonationA_TextChanged;
                    }

                    _txtCashDonationC = value;
                    if (_txtCashDonationC is not null)
                    {
                        _txtCashDonationC.TextChanged += txtCashDonationA_TextChanged;
                    }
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _txtOthDonationD;
                    if (withBlock is not null)
                    {
                        withBlock.TextChanged -= txtOthDonationA_TextChanged;
                    }

                    _txtOthDonationD = value;
                    if (_txtOthDonationD is not null)
                    {
                        _txtOthDonationD.TextChanged += txtOthDonationA_TextChanged;
                    }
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _txtCashDonationd;
                    if (withBlock is not null)
                    {
                        withBlock.TextChanged -= txtCashDonationA_TextChanged;
                    }

                    _txtCashDonationd = value;
                    if (_txtCashDonationd is not null)
                    {
                        _txtCashDonationd.TextChanged += txtCashDonationA_TextChanged;
                    }
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox mskReprPAN
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mskReprPAN;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskReprPAN = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReprAddress
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtReprAddress;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReprAddress = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReprName
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtReprName;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label21 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label25
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label25;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label25 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label26
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label26;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label26 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label117
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label117;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label135 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboRepCapacity
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboRepCapacity;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboRepCapacity = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label166
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label166;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label166 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboAsseseeRepFlg
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboAsseseeRepFlg;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _LinkLabel1;
                    if (withBlock is not null)
                    {
                        withBlock.LinkClicked -= LinkLabel1_LinkClicked;
                    }

                    _LinkLabel1 = value;
                    {
                        withBlock = _LinkLabel1;
                        if (withBlock is not null)
                        {
                            withBlock.LinkClicked += LinkLabel1_LinkClicked;
                        }
                    }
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label59
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label59;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label59 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboElectric
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboElectric;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _cboSevenProvo;
                    if (withBlock is not null)
                    {
                        withBlock.SelectedIndexChanged -= cboSevenProvo_SelectedIndexChanged;
                    }

                    _cboSevenProvo = value;
                    if (_cboSevenProvo is not null)
                    {
                        _cboSevenProvo.SelectedIndexChanged += cboSevenProvo_SelectedIndexChanged;
                    }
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _txtParentsSeniorCitizen;
                    if (withBlock is not null)
                    {
                        withBlock.TextChanged -= txtSelfAndFamily_TextChanged;
                    }

                    _txtParentsSeniorCitizen = value;
                    if (_txtParentsSeniorCitizen is not null)
                    {
                        _txtParentsSeniorCitizen.TextChanged += txtSelfAndFamily_TextChanged;
                    }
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                {
                    var withBlock = _txtParents;
                    if (withBlock is not null)
                    {
                        withBlock.TextChanged -= txtSelfAndFamily_TextChanged;
                    }

                    _txtParents = value;
                    if (_txtParents is not null)
                    {
                        _txtParents.TextChanged += txtSelfAndFamily_TextChanged;
                    }
                }
            }
        }
    }
}
