namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label26")]
        private System.Windows.Forms.Label _Label26;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAddress1")]
        private System.Windows.Forms.TextBox _txtAddress1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtReceiptNo")]
        private System.Windows.Forms.TextBox _txtReceiptNo;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label10")]
        private System.Windows.Forms.Label _Label10;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label25")]
        private System.Windows.Forms.Label _Label25;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAddress2")]
        private System.Windows.Forms.TextBox _txtAddress2;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cboReturnType")]
        private System.Windows.Forms.ComboBox _cboReturnType;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label11")]
        private System.Windows.Forms.Label _Label11;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label24")]
        private System.Windows.Forms.Label _Label24;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAddress3")]
        private System.Windows.Forms.TextBox _txtAddress3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAddress4")]
        private System.Windows.Forms.TextBox _txtAddress4;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label12")]
        private System.Windows.Forms.Label _Label12;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label22")]
        private System.Windows.Forms.Label _Label22;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label13")]
        private System.Windows.Forms.Label _Label13;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cboState")]
        private System.Windows.Forms.ComboBox _cboState;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtCity")]
        private System.Windows.Forms.TextBox _txtCity;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label14")]
        private System.Windows.Forms.Label _Label14;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label15")]
        private System.Windows.Forms.Label _Label15;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPIN")]
        private System.Windows.Forms.TextBox _txtPIN;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label17")]
        private System.Windows.Forms.Label _Label17;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label18")]
        private System.Windows.Forms.Label _Label18;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtEmail1")]
        private System.Windows.Forms.TextBox _txtEmail1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label20")]
        private System.Windows.Forms.Label _Label20;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSTDCode")]
        private System.Windows.Forms.TextBox _txtSTDCode;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtMobileNo1")]
        private System.Windows.Forms.TextBox _txtMobileNo1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPhoneNo")]
        private System.Windows.Forms.TextBox _txtPhoneNo;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label19")]
        private System.Windows.Forms.Label _Label19;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label34")]
        private System.Windows.Forms.Label _Label34;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotal")]
        private System.Windows.Forms.TextBox _txtTotal;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtLossesOfCrYear")]
        private System.Windows.Forms.TextBox _txtLossesOfCrYear;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label53")]
        private System.Windows.Forms.Label _Label53;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label21")]
        private System.Windows.Forms.Label _Label21;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label62")]
        private System.Windows.Forms.Label _Label62;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label63")]
        private System.Windows.Forms.Label _Label63;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label65")]
        private System.Windows.Forms.Label _Label65;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label66")]
        private System.Windows.Forms.Label _Label66;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label67")]
        private System.Windows.Forms.Label _Label67;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label68")]
        private System.Windows.Forms.Label _Label68;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label69")]
        private System.Windows.Forms.Label _Label69;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage17")]
        private System.Windows.Forms.TabPage _TabPage17;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label70")]
        private System.Windows.Forms.Label _Label70;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label71")]
        private System.Windows.Forms.Label _Label71;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label72")]
        private System.Windows.Forms.Label _Label72;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label73")]
        private System.Windows.Forms.Label _Label73;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label75")]
        private System.Windows.Forms.Label _Label75;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label74")]
        private System.Windows.Forms.Label _Label74;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label76")]
        private System.Windows.Forms.Label _Label76;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage18")]
        private System.Windows.Forms.TabPage _TabPage18;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage19")]
        private System.Windows.Forms.TabPage _TabPage19;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label3")]
        private System.Windows.Forms.Label _Label3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label77")]
        private System.Windows.Forms.Label _Label77;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalDeductClaim")]
        private System.Windows.Forms.TextBox _txtTotalDeductClaim;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label78")]
        private System.Windows.Forms.Label _Label78;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalCG")]
        private System.Windows.Forms.TextBox _txtTotalCG;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label96")]
        private System.Windows.Forms.Label _Label96;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label79")]
        private System.Windows.Forms.Label _Label79;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label108")]
        private System.Windows.Forms.Label _Label108;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalAdvanceTax")]
        private System.Windows.Forms.TextBox _txtTotalAdvanceTax;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label109")]
        private System.Windows.Forms.Label _Label109;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label113")]
        private System.Windows.Forms.Label _Label113;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label114")]
        private System.Windows.Forms.Label _Label114;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label115")]
        private System.Windows.Forms.Label _Label115;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cboTR")]
        private System.Windows.Forms.ComboBox _cboTR;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label121")]
        private System.Windows.Forms.Label _Label121;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label120")]
        private System.Windows.Forms.Label _Label120;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label119")]
        private System.Windows.Forms.Label _Label119;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label118")]
        private System.Windows.Forms.Label _Label118;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label117")]
        private System.Windows.Forms.Label _Label117;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label116")]
        private System.Windows.Forms.Label _Label116;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label124")]
        private System.Windows.Forms.Label _Label124;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label125")]
        private System.Windows.Forms.Label _Label125;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalLTCG")]
        private System.Windows.Forms.TextBox _txtTotalLTCG;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label126")]
        private System.Windows.Forms.Label _Label126;

        internal virtual System.Windows.Forms.Label Label26
        {
            get
            {
                return _Label26;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label26 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress1
        {
            get
            {
                return _txtAddress1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReceiptNo
        {
            get
            {
                return _txtReceiptNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReceiptNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label10
        {
            get
            {
                return _Label10;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label10 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label25
        {
            get
            {
                return _Label25;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label25 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress2
        {
            get
            {
                return _txtAddress2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress2 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboReturnType
        {
            get
            {
                return _cboReturnType;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(cboReturnType_SelectedIndexChanged_1);
                if (_cboReturnType != null)
                {
                    _cboReturnType.SelectedIndexChanged -= eventHandler;
                }

                _cboReturnType = value;
                if (_cboReturnType != null)
                {
                    _cboReturnType.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label11
        {
            get
            {
                return _Label11;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label11 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label24
        {
            get
            {
                return _Label24;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label24 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress3
        {
            get
            {
                return _txtAddress3;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress3 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress4
        {
            get
            {
                return _txtAddress4;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress4 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label12
        {
            get
            {
                return _Label12;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label12 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label22
        {
            get
            {
                return _Label22;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label22 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label13
        {
            get
            {
                return _Label13;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label13 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboState
        {
            get
            {
                return _cboState;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboState = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCity
        {
            get
            {
                return _txtCity;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtVerPlace_TextChanged);
                if (_txtCity != null)
                {
                    _txtCity.TextChanged -= eventHandler;
                }

                _txtCity = value;
                if (_txtCity != null)
                {
                    _txtCity.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label14
        {
            get
            {
                return _Label14;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label14 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label15
        {
            get
            {
                return _Label15;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label15 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPIN
        {
            get
            {
                return _txtPIN;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPIN = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label17
        {
            get
            {
                return _Label17;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label17 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label18
        {
            get
            {
                return _Label18;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label18 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtEmail1
        {
            get
            {
                return _txtEmail1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtEmail1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label20
        {
            get
            {
                return _Label20;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label20 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTDCode
        {
            get
            {
                return _txtSTDCode;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSTDCode = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtMobileNo1
        {
            get
            {
                return _txtMobileNo1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtMobileNo1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPhoneNo
        {
            get
            {
                return _txtPhoneNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPhoneNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label19
        {
            get
            {
                return _Label19;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label19 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label34
        {
            get
            {
                return _Label34;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label34 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotal
        {
            get
            {
                return _txtTotal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtTotal_TextChanged);
                if (_txtTotal != null)
                {
                    _txtTotal.TextChanged -= eventHandler;
                }

                _txtTotal = value;
                if (_txtTotal != null)
                {
                    _txtTotal.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLossesOfCrYear
        {
            get
            {
                return _txtLossesOfCrYear;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLossesOfCrYear = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label53
        {
            get
            {
                return _Label53;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label53 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label21
        {
            get
            {
                return _Label21;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label21 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label62
        {
            get
            {
                return _Label62;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label62 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label63
        {
            get
            {
                return _Label63;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label63 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label65
        {
            get
            {
                return _Label65;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label65 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label66
        {
            get
            {
                return _Label66;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label67
        {
            get
            {
                return _Label67;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label67 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label68
        {
            get
            {
                return _Label68;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label68 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label69
        {
            get
            {
                return _Label69;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label69 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage17
        {
            get
            {
                return _TabPage17;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage17 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label70
        {
            get
            {
                return _Label70;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label71
        {
            get
            {
                return _Label71;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label71 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label72
        {
            get
            {
                return _Label72;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label72 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label73
        {
            get
            {
                return _Label73;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label73 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label75
        {
            get
            {
                return _Label75;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label75 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label74
        {
            get
            {
                return _Label74;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label74 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label76
        {
            get
            {
                return _Label76;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label76 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage18
        {
            get
            {
                return _TabPage18;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage18 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage19
        {
            get
            {
                return _TabPage19;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage19 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label3
        {
            get
            {
                return _Label3;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label77
        {
            get
            {
                return _Label77;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label77 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeductClaim
        {
            get
            {
                return _txtTotalDeductClaim;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeductClaim = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label78
        {
            get
            {
                return _Label78;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label78 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalCG
        {
            get
            {
                return _txtTotalCG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtTotalCG_TextChanged);
                if (_txtTotalCG != null)
                {
                    _txtTotalCG.TextChanged -= eventHandler;
                }

                _txtTotalCG = value;
                if (_txtTotalCG != null)
                {
                    _txtTotalCG.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label96
        {
            get
            {
                return _Label96;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label96 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label79
        {
            get
            {
                return _Label79;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label79 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label108
        {
            get
            {
                return _Label108;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label108 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalAdvanceTax
        {
            get
            {
                return _txtTotalAdvanceTax;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAdvanceTax = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label109
        {
            get
            {
                return _Label109;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label109 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label113
        {
            get
            {
                return _Label113;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label113 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label114
        {
            get
            {
                return _Label114;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label114 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label115
        {
            get
            {
                return _Label115;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label115 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboTR
        {
            get
            {
                return _cboTR;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboTR = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label121
        {
            get
            {
                return _Label121;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label121 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label120
        {
            get
            {
                return _Label120;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label120 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label119
        {
            get
            {
                return _Label119;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label119 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label118
        {
            get
            {
                return _Label118;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label118 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label117
        {
            get
            {
                return _Label117;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label117 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label116
        {
            get
            {
                return _Label116;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label116 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label124
        {
            get
            {
                return _Label124;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label124 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label125
        {
            get
            {
                return _Label125;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label125 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalLTCG
        {
            get
            {
                return _txtTotalLTCG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtTotalLTCG_TextChanged);
                if (_txtTotalLTCG != null)
                {
                    _txtTotalLTCG.TextChanged -= eventHandler;
                }

                _txtTotalLTCG = value;
                if (_txtTotalLTCG != null)
                {
                    _txtTotalLTCG.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label126
        {
            get
            {
                return _Label126;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label126 = value;
            }
        }
    }
}
