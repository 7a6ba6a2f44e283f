namespace ElveTra
{
    public partial class frmITR4_24 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.SheetView sprTaxPayment_Sheet1
        {
            get
            {
                return _sprTaxPayment_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTaxPayment_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label280
        {
            get
            {
                return _Label280;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label280 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label279
        {
            get
            {
                return _Label279;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label279 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label287
        {
            get
            {
                return _Label287;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label287 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label286
        {
            get
            {
                return _Label286;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label286 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label96
        {
            get
            {
                return _Label96;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label96 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label289
        {
            get
            {
                return _Label289;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label289 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label285
        {
            get
            {
                return _Label285;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label285 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label284
        {
            get
            {
                return _Label284;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label284 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label283
        {
            get
            {
                return _Label283;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label283 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label282
        {
            get
            {
                return _Label282;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label282 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label281
        {
            get
            {
                return _Label281;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label281 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblDITLogin
        {
            get
            {
                return _lblDITLogin;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(lblDITLogin_Click);
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click -= eventHandler;
                }

                _lblDITLogin = value;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label102
        {
            get
            {
                return _Label102;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label102 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label101
        {
            get
            {
                return _Label101;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label101 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label106
        {
            get
            {
                return _Label106;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label106 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label105
        {
            get
            {
                return _Label105;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label105 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label104
        {
            get
            {
                return _Label104;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label104 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtGTO6Per
        {
            get
            {
                return _txtGTO6Per;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtGTO6Per_TextChanged);
                if (_txtGTO6Per != null)
                {
                    _txtGTO6Per.TextChanged -= eventHandler;
                }

                _txtGTO6Per = value;
                if (_txtGTO6Per != null)
                {
                    _txtGTO6Per.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtGTO8Per
        {
            get
            {
                return _txtGTO8Per;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtGTO6Per_TextChanged);
                if (_txtGTO8Per != null)
                {
                    _txtGTO8Per.TextChanged -= eventHandler;
                }

                _txtGTO8Per = value;
                if (_txtGTO8Per != null)
                {
                    _txtGTO8Per.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotal44AD
        {
            get
            {
                return _txtTotal44AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtTotal44AE_TextChanged);
                var eventHandler1 = new System.EventHandler(txtTotal44AD_TextChanged);
                if (_txtTotal44AD != null)
                {
                    _txtTotal44AD.TextChanged -= eventHandler;
                    _txtTotal44AD.TextChanged -= eventHandler1;
                }

                _txtTotal44AD = value;
                if (_txtTotal44AD != null)
                {
                    _txtTotal44AD.TextChanged += eventHandler;
                    _txtTotal44AD.TextChanged += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtGTO44ADA
        {
            get
            {
                return _txtGTO44ADA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtGTO44ADA = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt44ADA
        {
            get
            {
                return _txt44ADA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtTotal44AE_TextChanged);
                var eventHandler1 = new System.EventHandler(txtTotal44AD_TextChanged);
                if (_txt44ADA != null)
                {
                    _txt44ADA.TextChanged -= eventHandler;
                    _txt44ADA.TextChanged -= eventHandler1;
                }

                _txt44ADA = value;
                if (_txt44ADA != null)
                {
                    _txt44ADA.TextChanged += eventHandler;
                    _txt44ADA.TextChanged += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label118
        {
            get
            {
                return _Label118;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label118 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label109
        {
            get
            {
                return _Label109;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label109 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label108
        {
            get
            {
                return _Label108;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label108 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label80
        {
            get
            {
                return _Label80;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label80 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label103
        {
            get
            {
                return _Label103;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label103 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalBP
        {
            get
            {
                return _txtTotalBP;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtTotalBP_TextChanged);
                if (_txtTotalBP != null)
                {
                    _txtTotalBP.TextChanged -= eventHandler;
                }

                _txtTotalBP = value;
                if (_txtTotalBP != null)
                {
                    _txtTotalBP.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtZipCode
        {
            get
            {
                return _txtZipCode;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtZipCode = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label128
        {
            get
            {
                return _Label128;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label128 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAadharId
        {
            get
            {
                return _txtAadharId;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAadharId = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label130
        {
            get
            {
                return _Label130;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label130 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage10
        {
            get
            {
                return _TabPage10;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage10 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label46
        {
            get
            {
                return _Label46;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label46 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPMuncipal
        {
            get
            {
                return _txtHPMuncipal;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHPRent_TextChanged);
                if (_txtHPMuncipal != null)
                {
                    _txtHPMuncipal.TextChanged -= eventHandler;
                }

                _txtHPMuncipal = value;
                if (_txtHPMuncipal != null)
                {
                    _txtHPMuncipal.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPAnnu
        {
            get
            {
                return _txtHPAnnu;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHPAnnu_TextChanged);
                if (_txtHPAnnu != null)
                {
                    _txtHPAnnu.TextChanged -= eventHandler;
                }

                _txtHPAnnu = value;
                if (_txtHPAnnu != null)
                {
                    _txtHPAnnu.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHP30
        {
            get
            {
                return _txtHP30;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHPAnnu_TextChanged);
                if (_txtHP30 != null)
                {
                    _txtHP30.TextChanged -= eventHandler;
                }

                _txtHP30 = value;
                if (_txtHP30 != null)
                {
                    _txtHP30.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHpInterest
        {
            get
            {
                return _txtHpInterest;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHPAnnu_TextChanged);
                if (_txtHpInterest != null)
                {
                    _txtHpInterest.TextChanged -= eventHandler;
                }

                _txtHpInterest = value;
                if (_txtHpInterest != null)
                {
                    _txtHpInterest.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label136
        {
            get
            {
                return _Label136;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label136 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label137
        {
            get
            {
                return _Label137;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label137 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label138
        {
            get
            {
                return _Label138;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label138 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label139
        {
            get
            {
                return _Label139;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label139 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label140
        {
            get
            {
                return _Label140;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label140 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPRent
        {
            get
            {
                return _txtHPRent;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHPRent_TextChanged);
                if (_txtHPRent != null)
                {
                    _txtHPRent.TextChanged -= eventHandler;
                }

                _txtHPRent = value;
                if (_txtHPRent != null)
                {
                    _txtHPRent.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label141
        {
            get
            {
                return _Label141;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label141 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label142
        {
            get
            {
                return _Label142;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label142 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInterest234F
        {
            get
            {
                return _txtInterest234F;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtInterest234A_TextChanged);
                if (_txtInterest234F != null)
                {
                    _txtInterest234F.TextChanged -= eventHandler;
                }

                _txtInterest234F = value;
                if (_txtInterest234F != null)
                {
                    _txtInterest234F.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label30
        {
            get
            {
                return _Label30;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label30 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotTxplsIntrst
        {
            get
            {
                return _txtTotTxplsIntrst;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtTotTxplsIntrst_TextChanged);
                if (_txtTotTxplsIntrst != null)
                {
                    _txtTotTxplsIntrst.TextChanged -= eventHandler;
                }

                _txtTotTxplsIntrst = value;
                if (_txtTotTxplsIntrst != null)
                {
                    _txtTotTxplsIntrst.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label45
        {
            get
            {
                return _Label45;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label45 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage11
        {
            get
            {
                return _TabPage11;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage11 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label148
        {
            get
            {
                return _Label148;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label148 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label146
        {
            get
            {
                return _Label146;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label146 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label145
        {
            get
            {
                return _Label145;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label145 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label144
        {
            get
            {
                return _Label144;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label144 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label143
        {
            get
            {
                return _Label143;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label143 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label123
        {
            get
            {
                return _Label123;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label123 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label112
        {
            get
            {
                return _Label112;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label112 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label111
        {
            get
            {
                return _Label111;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label111 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label147
        {
            get
            {
                return _Label147;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label147 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFinSecured
        {
            get
            {
                return _txtFinSecured;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtFinPartner_TextChanged);
                if (_txtFinSecured != null)
                {
                    _txtFinSecured.TextChanged -= eventHandler;
                }

                _txtFinSecured = value;
                if (_txtFinSecured != null)
                {
                    _txtFinSecured.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFinUnsecured
        {
            get
            {
                return _txtFinUnsecured;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtFinPartner_TextChanged);
                if (_txtFinUnsecured != null)
                {
                    _txtFinUnsecured.TextChanged -= eventHandler;
                }

                _txtFinUnsecured = value;
                if (_txtFinUnsecured != null)
                {
                    _txtFinUnsecured.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFinAdvance
        {
            get
            {
                return _txtFinAdvance;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtFinPartner_TextChanged);
                if (_txtFinAdvance != null)
                {
                    _txtFinAdvance.TextChanged -= eventHandler;
                }

                _txtFinAdvance = value;
                if (_txtFinAdvance != null)
                {
                    _txtFinAdvance.TextChanged += eventHandler;
                }
            }
        }
    }
}
