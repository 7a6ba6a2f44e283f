using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4_26 : System.Windows.Forms.Form
    {
        [field: AccessedThroughProperty("sprTaxPayment")]
        private FarPoint.Win.Spread.FpSpread _sprTaxPayment;

        internal virtual FarPoint.Win.Spread.FpSpread sprTaxPayment
        {
            get
            {
                return _sprTaxPayment;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTaxPayment_Change);
                var EditChangeEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTaxPayment_EditChange);
                var AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTaxPayment_Advance);
                var MouseDownEventHandler = new System.Windows.Forms.MouseEventHandler(sprTaxPayment_MouseDown);
                if (_sprTaxPayment is not null)
                {
                    _sprTaxPayment.Change -= ChangeEventHandler;
                    _sprTaxPayment.EditChange -= EditChangeEventHandler;
                    _sprTaxPayment.Advance -= AdvanceEventHandler;
                    _sprTaxPayment.MouseDown -= MouseDownEventHandler;
                }

                _sprTaxPayment = value;
                if (_sprTaxPayment is not null)
                {
                    _sprTaxPayment.Change += ChangeEventHandler;
                    _sprTaxPayment.EditChange += EditChangeEventHandler;
                    _sprTaxPayment.Advance += AdvanceEventHandler;
                    _sprTaxPayment.MouseDown += MouseDownEventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("sprTaxPayment_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprTaxPayment_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTaxPayment_Sheet1
        {
            get
            {
                return _sprTaxPayment_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTaxPayment_Sheet1 = value;
            }
        }

        [field: AccessedThroughProperty("Label280")]
        private System.Windows.Forms.Label _Label280;

        internal virtual System.Windows.Forms.Label Label280
        {
            get
            {
                return _Label280;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label280 = value;
            }
        }

        [field: AccessedThroughProperty("Label279")]
        private System.Windows.Forms.Label _Label279;

        internal virtual System.Windows.Forms.Label Label279
        {
            get
            {
                return _Label279;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label279 = value;
            }
        }

        [field: AccessedThroughProperty("Label287")]
        private System.Windows.Forms.Label _Label287;

        internal virtual System.Windows.Forms.Label Label287
        {
            get
            {
                return _Label287;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label287 = value;
            }
        }

        [field: AccessedThroughProperty("Label286")]
        private System.Windows.Forms.Label _Label286;

        internal virtual System.Windows.Forms.Label Label286
        {
            get
            {
                return _Label286;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label286 = value;
            }
        }

        [field: AccessedThroughProperty("Label96")]
        private System.Windows.Forms.Label _Label96;

        internal virtual System.Windows.Forms.Label Label96
        {
            get
            {
                return _Label96;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label96 = value;
            }
        }

        [field: AccessedThroughProperty("Label289")]
        private System.Windows.Forms.Label _Label289;

        internal virtual System.Windows.Forms.Label Label289
        {
            get
            {
                return _Label289;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label289 = value;
            }
        }

        [field: AccessedThroughProperty("Label285")]
        private System.Windows.Forms.Label _Label285;

        internal virtual System.Windows.Forms.Label Label285
        {
            get
            {
                return _Label285;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label285 = value;
            }
        }

        [field: AccessedThroughProperty("Label284")]
        private System.Windows.Forms.Label _Label284;

        internal virtual System.Windows.Forms.Label Label284
        {
            get
            {
                return _Label284;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label284 = value;
            }
        }

        [field: AccessedThroughProperty("Label283")]
        private System.Windows.Forms.Label _Label283;

        internal virtual System.Windows.Forms.Label Label283
        {
            get
            {
                return _Label283;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label283 = value;
            }
        }

        [field: AccessedThroughProperty("Label282")]
        private System.Windows.Forms.Label _Label282;

        internal virtual System.Windows.Forms.Label Label282
        {
            get
            {
                return _Label282;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label282 = value;
            }
        }

        [field: AccessedThroughProperty("Label281")]
        private System.Windows.Forms.Label _Label281;

        internal virtual System.Windows.Forms.Label Label281
        {
            get
            {
                return _Label281;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label281 = value;
            }
        }

        [field: AccessedThroughProperty("lblDITLogin")]
        private System.Windows.Forms.Label _lblDITLogin;

        internal virtual System.Windows.Forms.Label lblDITLogin
        {
            get
            {
                return _lblDITLogin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(lblDITLogin_Click);
                if (_lblDITLogin is not null)
                {
                    _lblDITLogin.Click -= EventHandler;
                }

                _lblDITLogin = value;
                if (_lblDITLogin is not null)
                {
                    _lblDITLogin.Click += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("Label102")]
        private System.Windows.Forms.Label _Label102;

        internal virtual System.Windows.Forms.Label Label102
        {
            get
            {
                return _Label102;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label102 = value;
            }
        }

        [field: AccessedThroughProperty("Label101")]
        private System.Windows.Forms.Label _Label101;

        internal virtual System.Windows.Forms.Label Label101
        {
            get
            {
                return _Label101;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label101 = value;
            }
        }

        [field: AccessedThroughProperty("Label106")]
        private System.Windows.Forms.Label _Label106;

        internal virtual System.Windows.Forms.Label Label106
        {
            get
            {
                return _Label106;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label106 = value;
            }
        }

        [field: AccessedThroughProperty("Label105")]
        private System.Windows.Forms.Label _Label105;

        internal virtual System.Windows.Forms.Label Label105
        {
            get
            {
                return _Label105;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label105 = value;
            }
        }

        [field: AccessedThroughProperty("Label104")]
        private System.Windows.Forms.Label _Label104;

        internal virtual System.Windows.Forms.Label Label104
        {
            get
            {
                return _Label104;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label104 = value;
            }
        }

        [field: AccessedThroughProperty("txtGTO6Per")]
        private System.Windows.Forms.TextBox _txtGTO6Per;

        internal virtual System.Windows.Forms.TextBox txtGTO6Per
        {
            get
            {
                return _txtGTO6Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtGTO6Per_TextChanged);
                if (_txtGTO6Per is not null)
                {
                    _txtGTO6Per.TextChanged -= EventHandler;
                }

                _txtGTO6Per = value;
                if (_txtGTO6Per is not null)
                {
                    _txtGTO6Per.TextChanged += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("txtGTO8Per")]
        private System.Windows.Forms.TextBox _txtGTO8Per;

        internal virtual System.Windows.Forms.TextBox txtGTO8Per
        {
            get
            {
                return _txtGTO8Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtGTO6Per_TextChanged);
                if (_txtGTO8Per is not null)
                {
                    _txtGTO8Per.TextChanged -= EventHandler;
                }

                _txtGTO8Per = value;
                if (_txtGTO8Per is not null)
                {
                    _txtGTO8Per.TextChanged += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("txtTotal44AD")]
        private System.Windows.Forms.TextBox _txtTotal44AD;

        internal virtual System.Windows.Forms.TextBox txtTotal44AD
        {
            get
            {
                return _txtTotal44AD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtTotal44AE_TextChanged);
                var EventHandler1 = new System.EventHandler(txtTotal44AD_TextChanged);
                if (_txtTotal44AD is not null)
                {
                    _txtTotal44AD.TextChanged -= EventHandler;
                    _txtTotal44AD.TextChanged -= EventHandler1;
                }

                _txtTotal44AD = value;
                if (_txtTotal44AD is not null)
                {
                    _txtTotal44AD.TextChanged += EventHandler;
                    _txtTotal44AD.TextChanged += EventHandler1;
                }
            }
        }

        [field: AccessedThroughProperty("txtGTO44ADA")]
        private System.Windows.Forms.TextBox _txtGTO44ADA;

        internal virtual System.Windows.Forms.TextBox txtGTO44ADA
        {
            get
            {
                return _txtGTO44ADA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtGTO44ADA_TextChanged);
                if (_txtGTO44ADA is not null)
                {
                    _txtGTO44ADA.TextChanged -= EventHandler;
                }

                _txtGTO44ADA = value;
                if (_txtGTO44ADA is not null)
                {
                    _txtGTO44ADA.TextChanged += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("txt44ADA")]
        private System.Windows.Forms.TextBox _txt44ADA;

        internal virtual System.Windows.Forms.TextBox txt44ADA
        {
            get
            {
                return _txt44ADA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtTotal44AE_TextChanged);
                var EventHandler1 = new System.EventHandler(txtTotal44AD_TextChanged);
                if (_txt44ADA is not null)
                {
                    _txt44ADA.TextChanged -= EventHandler;
                    _txt44ADA.TextChanged -= EventHandler1;
                }

                _txt44ADA = value;
                if (_txt44ADA is not null)
                {
                    _txt44ADA.TextChanged += EventHandler;
                    _txt44ADA.TextChanged += EventHandler1;
                }
            }
        }

        [field: AccessedThroughProperty("Label118")]
        private System.Windows.Forms.Label _Label118;

        internal virtual System.Windows.Forms.Label Label118
        {
            get
            {
                return _Label118;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label118 = value;
            }
        }

        [field: AccessedThroughProperty("Label109")]
        private System.Windows.Forms.Label _Label109;

        internal virtual System.Windows.Forms.Label Label109
        {
            get
            {
                return _Label109;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label109 = value;
            }
        }

        [field: AccessedThroughProperty("Label108")]
        private System.Windows.Forms.Label _Label108;

        internal virtual System.Windows.Forms.Label Label108
        {
            get
            {
                return _Label108;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label108 = value;
            }
        }

        [field: AccessedThroughProperty("Label80")]
        private System.Windows.Forms.Label _Label80;

        internal virtual System.Windows.Forms.Label Label80
        {
            get
            {
                return _Label80;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label80 = value;
            }
        }

        [field: AccessedThroughProperty("Label103")]
        private System.Windows.Forms.Label _Label103;

        internal virtual System.Windows.Forms.Label Label103
        {
            get
            {
                return _Label103;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label103 = value;
            }
        }

        [field: AccessedThroughProperty("txtTotalBP")]
        private System.Windows.Forms.TextBox _txtTotalBP;

        internal virtual System.Windows.Forms.TextBox txtTotalBP
        {
            get
            {
                return _txtTotalBP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtTotalBP_TextChanged);
                if (_txtTotalBP is not null)
                {
                    _txtTotalBP.TextChanged -= EventHandler;
                }

                _txtTotalBP = value;
                if (_txtTotalBP is not null)
                {
                    _txtTotalBP.TextChanged += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("txtZipCode")]
        private System.Windows.Forms.TextBox _txtZipCode;

        internal virtual System.Windows.Forms.TextBox txtZipCode
        {
            get
            {
                return _txtZipCode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtZipCode = value;
            }
        }

        [field: AccessedThroughProperty("Label128")]
        private System.Windows.Forms.Label _Label128;

        internal virtual System.Windows.Forms.Label Label128
        {
            get
            {
                return _Label128;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label128 = value;
            }
        }

        [field: AccessedThroughProperty("TabPage10")]
        private System.Windows.Forms.TabPage _TabPage10;

        internal virtual System.Windows.Forms.TabPage TabPage10
        {
            get
            {
                return _TabPage10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage10 = value;
            }
        }

        [field: AccessedThroughProperty("Label46")]
        private System.Windows.Forms.Label _Label46;

        internal virtual System.Windows.Forms.Label Label46
        {
            get
            {
                return _Label46;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label46 = value;
            }
        }

        [field: AccessedThroughProperty("txtInterest234F")]
        private System.Windows.Forms.TextBox _txtInterest234F;

        internal virtual System.Windows.Forms.TextBox txtInterest234F
        {
            get
            {
                return _txtInterest234F;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtInterest234A_TextChanged);
                if (_txtInterest234F is not null)
                {
                    _txtInterest234F.TextChanged -= EventHandler;
                }

                _txtInterest234F = value;
                if (_txtInterest234F is not null)
                {
                    _txtInterest234F.TextChanged += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("Label30")]
        private System.Windows.Forms.Label _Label30;

        internal virtual System.Windows.Forms.Label Label30
        {
            get
            {
                return _Label30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label30 = value;
            }
        }

        [field: AccessedThroughProperty("txtTotTxplsIntrst")]
        private System.Windows.Forms.TextBox _txtTotTxplsIntrst;

        internal virtual System.Windows.Forms.TextBox txtTotTxplsIntrst
        {
            get
            {
                return _txtTotTxplsIntrst;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtTotTxplsIntrst_TextChanged);
                if (_txtTotTxplsIntrst is not null)
                {
                    _txtTotTxplsIntrst.TextChanged -= EventHandler;
                }

                _txtTotTxplsIntrst = value;
                if (_txtTotTxplsIntrst is not null)
                {
                    _txtTotTxplsIntrst.TextChanged += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("Label45")]
        private System.Windows.Forms.Label _Label45;

        internal virtual System.Windows.Forms.Label Label45
        {
            get
            {
                return _Label45;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label45 = value;
            }
        }

        [field: AccessedThroughProperty("TabPage11")]
        private System.Windows.Forms.TabPage _TabPage11;

        internal virtual System.Windows.Forms.TabPage TabPage11
        {
            get
            {
                return _TabPage11;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage11 = value;
            }
        }

        [field: AccessedThroughProperty("Label148")]
        private System.Windows.Forms.Label _Label148;

        internal virtual System.Windows.Forms.Label Label148
        {
            get
            {
                return _Label148;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label148 = value;
            }
        }

        [field: AccessedThroughProperty("Label146")]
        private System.Windows.Forms.Label _Label146;

        internal virtual System.Windows.Forms.Label Label146
        {
            get
            {
                return _Label146;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label146 = value;
            }
        }

        [field: AccessedThroughProperty("Label145")]
        private System.Windows.Forms.Label _Label145;

        internal virtual System.Windows.Forms.Label Label145
        {
            get
            {
                return _Label145;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label145 = value;
            }
        }

        [field: AccessedThroughProperty("Label144")]
        private System.Windows.Forms.Label _Label144;

        internal virtual System.Windows.Forms.Label Label144
        {
            get
            {
                return _Label144;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label144 = value;
            }
        }

        [field: AccessedThroughProperty("Label143")]
        private System.Windows.Forms.Label _Label143;

        internal virtual System.Windows.Forms.Label Label143
        {
            get
            {
                return _Label143;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label143 = value;
            }
        }

        [field: AccessedThroughProperty("Label123")]
        private System.Windows.Forms.Label _Label123;

        internal virtual System.Windows.Forms.Label Label123
        {
            get
            {
                return _Label123;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label123 = value;
            }
        }

        [field: AccessedThroughProperty("Label112")]
        private System.Windows.Forms.Label _Label112;

        internal virtual System.Windows.Forms.Label Label112
        {
            get
            {
                return _Label112;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label112 = value;
            }
        }

        [field: AccessedThroughProperty("Label111")]
        private System.Windows.Forms.Label _Label111;

        internal virtual System.Windows.Forms.Label Label111
        {
            get
            {
                return _Label111;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label111 = value;
            }
        }

        [field: AccessedThroughProperty("Label147")]
        private System.Windows.Forms.Label _Label147;

        internal virtual System.Windows.Forms.Label Label147
        {
            get
            {
                return _Label147;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label147 = value;
            }
        }

        [field: AccessedThroughProperty("txtFinSecured")]
        private System.Windows.Forms.TextBox _txtFinSecured;

        internal virtual System.Windows.Forms.TextBox txtFinSecured
        {
            get
            {
                return _txtFinSecured;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtFinPartner_TextChanged);
                if (_txtFinSecured is not null)
                {
                    _txtFinSecured.TextChanged -= EventHandler;
                }

                _txtFinSecured = value;
                if (_txtFinSecured is not null)
                {
                    _txtFinSecured.TextChanged += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("txtFinUnsecured")]
        private System.Windows.Forms.TextBox _txtFinUnsecured;

        internal virtual System.Windows.Forms.TextBox txtFinUnsecured
        {
            get
            {
                return _txtFinUnsecured;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtFinPartner_TextChanged);
                if (_txtFinUnsecured is not null)
                {
                    _txtFinUnsecured.TextChanged -= EventHandler;
                }

                _txtFinUnsecured = value;
                if (_txtFinUnsecured is not null)
                {
                    _txtFinUnsecured.TextChanged += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("txtFinAdvance")]
        private System.Windows.Forms.TextBox _txtFinAdvance;

        internal virtual System.Windows.Forms.TextBox txtFinAdvance
        {
            get
            {
                return _txtFinAdvance;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtFinPartner_TextChanged);
                if (_txtFinAdvance is not null)
                {
                    _txtFinAdvance.TextChanged -= EventHandler;
                }

                _txtFinAdvance = value;
                if (_txtFinAdvance is not null)
                {
                    _txtFinAdvance.TextChanged += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("txtFinSundryCre")]
        private System.Windows.Forms.TextBox _txtFinSundryCre;

        internal virtual System.Windows.Forms.TextBox txtFinSundryCre
        {
            get
            {
                return _txtFinSundryCre;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtFinPartner_TextChanged);
                if (_txtFinSundryCre is not null)
                {
                    _txtFinSundryCre.TextChanged -= EventHandler;
                }

                _txtFinSundryCre = value;
                if (_txtFinSundryCre is not null)
                {
                    _txtFinSundryCre.TextChanged += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("txtFinLia")]
        private System.Windows.Forms.TextBox _txtFinLia;

        internal virtual System.Windows.Forms.TextBox txtFinLia
        {
            get
            {
                return _txtFinLia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtFinPartner_TextChanged);
                if (_txtFinLia is not null)
                {
                    _txtFinLia.TextChanged -= EventHandler;
                }

                _txtFinLia = value;
                if (_txtFinLia is not null)
                {
                    _txtFinLia.TextChanged += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("txtFinTotCapi")]
        private System.Windows.Forms.TextBox _txtFinTotCapi;

        internal virtual System.Windows.Forms.TextBox txtFinTotCapi
        {
            get
            {
                return _txtFinTotCapi;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFinTotCapi = value;
            }
        }

        [field: AccessedThroughProperty("txtFinFixed")]
        private System.Windows.Forms.TextBox _txtFinFixed;

        internal virtual System.Windows.Forms.TextBox txtFinFixed
        {
            get
            {
                return _txtFinFixed;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtFinFixed_TextChanged);
                if (_txtFinFixed is not null)
                {
                    _txtFinFixed.TextChanged -= EventHandler;
                }

                _txtFinFixed = value;
                if (_txtFinFixed is not null)
                {
                    _txtFinFixed.TextChanged += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("txtFinPartner")]
        private System.Windows.Forms.TextBox _txtFinPartner;

        internal virtual System.Windows.Forms.TextBox txtFinPartner
        {
            get
            {
                return _txtFinPartner;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(txtFinPartner_TextChanged);
                if (_txtFinPartner is not null)
                {
                    _txtFinPartner.TextChanged -= EventHandler;
                }

                _txtFinPartner = value;
                if (_txtFinPartner is not null)
                {
                    _txtFinPartner.TextChanged += EventHandler;
                }
            }
        }

        [field: AccessedThroughProperty("Label157")]
        private System.Windows.Forms.Label _Label157;

        internal virtual System.Windows.Forms.Label Label157
        {
            get
            {
                return _Label157;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label157 = value;
            }
        }

        [field: AccessedThroughProperty("Label156")]
        private System.Windows.Forms.Label _Label156;

        internal virtual System.Windows.Forms.Label Label156
        {
            get
            {
                return _Label156;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label156 = value;
            }
        }

        [field: AccessedThroughProperty("Label155")]
        private System.Windows.Forms.Label _Label155;

        internal virtual System.Windows.Forms.Label Label155
        {
            get
            {
                return _Label155;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }

        [field: AccessedThroughProperty("Label154")]
        private System.Windows.Forms.Label _Label154;

        internal virtual System.Windows.Forms.Label Label154
        {
            get
            {
                return _Label154;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label154 = value;
            }
        }

        [field: AccessedThroughProperty("Label153")]
        private System.Windows.Forms.Label _Label153;

        internal virtual System.Windows.Forms.Label Label153
        {
            get
            {
                return _Label153;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label153 = value;
            }
        }

        [field: AccessedThroughProperty("Label152")]
        private System.Windows.Forms.Label _Label152;

        internal virtual System.Windows.Forms.Label Label152
        {
            get
            {
                return _Label152;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label152 = value;
            }
        }
    }
}
