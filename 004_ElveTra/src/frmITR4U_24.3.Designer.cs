using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4U_24 : Form
    {
        internal virtual FarPoint.Win.Spread.SheetView sprTaxPayment_Sheet1
        {
            get { return _sprTaxPayment_Sheet1; }
            set { _sprTaxPayment_Sheet1 = value; }
        }

        internal virtual Label Label280
        {
            get { return _Label280; }
            set { _Label280 = value; }
        }

        internal virtual Label Label279
        {
            get { return _Label279; }
            set { _Label279 = value; }
        }

        internal virtual Label Label287
        {
            get { return _Label287; }
            set { _Label287 = value; }
        }

        internal virtual Label Label286
        {
            get { return _Label286; }
            set { _Label286 = value; }
        }

        internal virtual Label Label96
        {
            get { return _Label96; }
            set { _Label96 = value; }
        }

        internal virtual Label Label289
        {
            get { return _Label289; }
            set { _Label289 = value; }
        }

        internal virtual Label Label285
        {
            get { return _Label285; }
            set { _Label285 = value; }
        }

        internal virtual Label Label284
        {
            get { return _Label284; }
            set { _Label284 = value; }
        }

        internal virtual Label Label283
        {
            get { return _Label283; }
            set { _Label283 = value; }
        }

        internal virtual Label Label282
        {
            get { return _Label282; }
            set { _Label282 = value; }
        }

        internal virtual Label Label281
        {
            get { return _Label281; }
            set { _Label281 = value; }
        }

        internal virtual Label lblDITLogin
        {
            get { return _lblDITLogin; }
            set
            {
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click -= lblDITLogin_Click;
                }
                _lblDITLogin = value;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click += lblDITLogin_Click;
                }
            }
        }

        internal virtual Label Label102
        {
            get { return _Label102; }
            set { _Label102 = value; }
        }

        internal virtual Label Label101
        {
            get { return _Label101; }
            set { _Label101 = value; }
        }

        internal virtual Label Label106
        {
            get { return _Label106; }
            set { _Label106 = value; }
        }

        internal virtual Label Label105
        {
            get { return _Label105; }
            set { _Label105 = value; }
        }

        internal virtual Label Label104
        {
            get { return _Label104; }
            set { _Label104 = value; }
        }

        internal virtual TextBox txtGTO6Per
        {
            get { return _txtGTO6Per; }
            set
            {
                if (_txtGTO6Per != null)
                {
                    _txtGTO6Per.TextChanged -= txtGTO6Per_TextChanged;
                }
                _txtGTO6Per = value;
                if (_txtGTO6Per != null)
                {
                    _txtGTO6Per.TextChanged += txtGTO6Per_TextChanged;
                }
            }
        }

        internal virtual TextBox txtGTO8Per
        {
            get { return _txtGTO8Per; }
            set
            {
                if (_txtGTO8Per != null)
                {
                    _txtGTO8Per.TextChanged -= txtGTO6Per_TextChanged;
                }
                _txtGTO8Per = value;
                if (_txtGTO8Per != null)
                {
                    _txtGTO8Per.TextChanged += txtGTO6Per_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTotal44AD
        {
            get { return _txtTotal44AD; }
            set
            {
                if (_txtTotal44AD != null)
                {
                    _txtTotal44AD.TextChanged -= txtTotal44AE_TextChanged;
                    _txtTotal44AD.TextChanged -= txtTotal44AD_TextChanged;
                }
                _txtTotal44AD = value;
                if (_txtTotal44AD != null)
                {
                    _txtTotal44AD.TextChanged += txtTotal44AE_TextChanged;
                    _txtTotal44AD.TextChanged += txtTotal44AD_TextChanged;
                }
            }
        }

        internal virtual TextBox txtGTO44ADA
        {
            get { return _txtGTO44ADA; }
            set { _txtGTO44ADA = value; }
        }

        internal virtual TextBox txt44ADA
        {
            get { return _txt44ADA; }
            set
            {
                if (_txt44ADA != null)
                {
                    _txt44ADA.TextChanged -= txtTotal44AE_TextChanged;
                    _txt44ADA.TextChanged -= txtTotal44AD_TextChanged;
                }
                _txt44ADA = value;
                if (_txt44ADA != null)
                {
                    _txt44ADA.TextChanged += txtTotal44AE_TextChanged;
                    _txt44ADA.TextChanged += txtTotal44AD_TextChanged;
                }
            }
        }

        internal virtual Label Label118
        {
            get { return _Label118; }
            set { _Label118 = value; }
        }

        internal virtual Label Label109
        {
            get { return _Label109; }
            set { _Label109 = value; }
        }

        internal virtual Label Label108
        {
            get { return _Label108; }
            set { _Label108 = value; }
        }

        internal virtual Label Label80
        {
            get { return _Label80; }
            set { _Label80 = value; }
        }

        internal virtual Label Label103
        {
            get { return _Label103; }
            set { _Label103 = value; }
        }

        internal virtual TextBox txtTotalBP
        {
            get { return _txtTotalBP; }
            set
            {
                if (_txtTotalBP != null)
                {
                    _txtTotalBP.TextChanged -= txtTotalBP_TextChanged;
                }
                _txtTotalBP = value;
                if (_txtTotalBP != null)
                {
                    _txtTotalBP.TextChanged += txtTotalBP_TextChanged;
                }
            }
        }

        internal virtual TextBox txtZipCode
        {
            get { return _txtZipCode; }
            set { _txtZipCode = value; }
        }

        internal virtual Label Label128
        {
            get { return _Label128; }
            set { _Label128 = value; }
        }

        internal virtual TextBox txtAadharId
        {
            get { return _txtAadharId; }
            set { _txtAadharId = value; }
        }

        internal virtual Label Label130
        {
            get { return _Label130; }
            set { _Label130 = value; }
        }

        internal virtual TabPage TabPage10
        {
            get { return _TabPage10; }
            set { _TabPage10 = value; }
        }

        internal virtual Label Label46
        {
            get { return _Label46; }
            set { _Label46 = value; }
        }

        internal virtual TextBox txtHPMuncipal
        {
            get { return _txtHPMuncipal; }
            set
            {
                if (_txtHPMuncipal != null)
                {
                    _txtHPMuncipal.TextChanged -= txtHPRent_TextChanged;
                }
                _txtHPMuncipal = value;
                if (_txtHPMuncipal != null)
                {
                    _txtHPMuncipal.TextChanged += txtHPRent_TextChanged;
                }
            }
        }

        internal virtual TextBox txtHPAnnu
        {
            get { return _txtHPAnnu; }
            set
            {
                if (_txtHPAnnu != null)
                {
                    _txtHPAnnu.TextChanged -= txtHPAnnu_TextChanged;
                }
                _txtHPAnnu = value;
                if (_txtHPAnnu != null)
                {
                    _txtHPAnnu.TextChanged += txtHPAnnu_TextChanged;
                }
            }
        }

        internal virtual TextBox txtHP30
        {
            get { return _txtHP30; }
            set
            {
                if (_txtHP30 != null)
                {
                    _txtHP30.TextChanged -= txtHPAnnu_TextChanged;
                }
                _txtHP30 = value;
                if (_txtHP30 != null)
                {
                    _txtHP30.TextChanged += txtHPAnnu_TextChanged;
                }
            }
        }

        internal virtual TextBox txtHpInterest
        {
            get { return _txtHpInterest; }
            set
            {
                if (_txtHpInterest != null)
                {
                    _txtHpInterest.TextChanged -= txtHPAnnu_TextChanged;
                }
                _txtHpInterest = value;
                if (_txtHpInterest != null)
                {
                    _txtHpInterest.TextChanged += txtHPAnnu_TextChanged;
                }
            }
        }

        internal virtual Label Label136
        {
            get { return _Label136; }
            set { _Label136 = value; }
        }

        internal virtual Label Label137
        {
            get { return _Label137; }
            set { _Label137 = value; }
        }

        internal virtual Label Label138
        {
            get { return _Label138; }
            set { _Label138 = value; }
        }

        internal virtual Label Label139
        {
            get { return _Label139; }
            set { _Label139 = value; }
        }

        internal virtual Label Label140
        {
            get { return _Label140; }
            set { _Label140 = value; }
        }

        internal virtual TextBox txtHPRent
        {
            get { return _txtHPRent; }
            set
            {
                if (_txtHPRent != null)
                {
                    _txtHPRent.TextChanged -= txtHPRent_TextChanged;
                }
                _txtHPRent = value;
                if (_txtHPRent != null)
                {
                    _txtHPRent.TextChanged += txtHPRent_TextChanged;
                }
            }
        }

        internal virtual Label Label141
        {
            get { return _Label141; }
            set { _Label141 = value; }
        }

        internal virtual Label Label142
        {
            get { return _Label142; }
            set { _Label142 = value; }
        }

        internal virtual TextBox txtInterest234F
        {
            get { return _txtInterest234F; }
            set
            {
                if (_txtInterest234F != null)
                {
                    _txtInterest234F.TextChanged -= txtInterest234A_TextChanged;
                }
                _txtInterest234F = value;
                if (_txtInterest234F != null)
                {
                    _txtInterest234F.TextChanged += txtInterest234A_TextChanged;
                }
            }
        }

        internal virtual Label Label30
        {
            get { return _Label30; }
            set { _Label30 = value; }
        }

        internal virtual TextBox txtTotTxplsIntrst
        {
            get { return _txtTotTxplsIntrst; }
            set
            {
                if (_txtTotTxplsIntrst != null)
                {
                    _txtTotTxplsIntrst.TextChanged -= txtTotTxplsIntrst_TextChanged;
                }
                _txtTotTxplsIntrst = value;
                if (_txtTotTxplsIntrst != null)
                {
                    _txtTotTxplsIntrst.TextChanged += txtTotTxplsIntrst_TextChanged;
                }
            }
        }

        internal virtual Label Label45
        {
            get { return _Label45; }
            set { _Label45 = value; }
        }

        internal virtual TabPage TabPage11
        {
            get { return _TabPage11; }
            set { _TabPage11 = value; }
        }

        internal virtual Label Label148
        {
            get { return _Label148; }
            set { _Label148 = value; }
        }

        internal virtual Label Label146
        {
            get { return _Label146; }
            set { _Label146 = value; }
        }

        internal virtual Label Label145
        {
            get { return _Label145; }
            set { _Label145 = value; }
        }

        internal virtual Label Label144
        {
            get { return _Label144; }
            set { _Label144 = value; }
        }

        internal virtual Label Label143
        {
            get { return _Label143; }
            set { _Label143 = value; }
        }

        internal virtual Label Label123
        {
            get { return _Label123; }
            set { _Label123 = value; }
        }

        internal virtual Label Label112
        {
            get { return _Label112; }
            set { _Label112 = value; }
        }

        internal virtual Label Label111
        {
            get { return _Label111; }
            set { _Label111 = value; }
        }

        internal virtual Label Label147
        {
            get { return _Label147; }
            set { _Label147 = value; }
        }

        internal virtual TextBox txtFinSecured
        {
            get { return _txtFinSecured; }
            set
            {
                if (_txtFinSecured != null)
                {
                    _txtFinSecured.TextChanged -= txtFinPartner_TextChanged;
                }
                _txtFinSecured = value;
                if (_txtFinSecured != null)
                {
                    _txtFinSecured.TextChanged += txtFinPartner_TextChanged;
                }
            }
        }

        internal virtual TextBox txtFinUnsecured
        {
            get { return _txtFinUnsecured; }
            set
            {
                if (_txtFinUnsecured != null)
                {
                    _txtFinUnsecured.TextChanged -= txtFinPartner_TextChanged;
                }
                _txtFinUnsecured = value;
                if (_txtFinUnsecured != null)
                {
                    _txtFinUnsecured.TextChanged += txtFinPartner_TextChanged;
                }
            }
        }

        internal virtual TextBox txtFinAdvance
        {
            get { return _txtFinAdvance; }
            set
            {
                if (_txtFinAdvance != null)
                {
                    _txtFinAdvance.TextChanged -= txtFinPartner_TextChanged;
                }
                _txtFinAdvance = value;
                if (_txtFinAdvance != null)
                {
                    _txtFinAdvance.TextChanged += txtFinPartner_TextChanged;
                }
            }
        }
    }
}
