namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
	{

        internal virtual System.Windows.Forms.Label Label9
        {
            get
            {
                return _Label9;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label9 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPAN
        {
            get
            {
                return _txtPAN;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPAN = value;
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
                _txtCity = value;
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

        internal virtual System.Windows.Forms.Label Label16
        {
            get
            {
                return _Label16;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label16 = value;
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

        internal virtual System.Windows.Forms.Label Label204
        {
            get
            {
                return _Label204;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label204 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label231
        {
            get
            {
                return _Label231;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label231 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox mskReprPAN
        {
            get
            {
                return _mskReprPAN;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskReprPAN = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReprAddress
        {
            get
            {
                return _txtReprAddress;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReprAddress = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReprName
        {
            get
            {
                return _txtReprName;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReprName = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label32
        {
            get
            {
                return _Label32;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label32 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label31
        {
            get
            {
                return _Label31;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label31 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label230
        {
            get
            {
                return _Label230;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label230 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label228
        {
            get
            {
                return _Label228;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label228 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label209
        {
            get
            {
                return _Label209;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label209 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblBS
        {
            get
            {
                return _lblBS;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblBS = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblpl
        {
            get
            {
                return _lblpl;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblpl = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBalanceSheet
        {
            get
            {
                return _sprBalanceSheet;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprBalanceSheet = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1
        {
            get
            {
                return _sprBalanceSheet_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprBalanceSheet_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBusinessIncome
        {
            get
            {
                return _txtBusinessIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtHPIncome_TextChanged;
                var withEventsField = _txtBusinessIncome;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtBusinessIncome = value;
                withEventsField = _txtBusinessIncome;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label178
        {
            get
            {
                return _Label178;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label178 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPFFromSpecifiedBusiness
        {
            get
            {
                return _txtPFFromSpecifiedBusiness;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtPGFromBusiness_TextChanged;
                var withEventsField = _txtPFFromSpecifiedBusiness;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtPFFromSpecifiedBusiness = value;
                withEventsField = _txtPFFromSpecifiedBusiness;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPFFromSpeculativeBusiness
        {
            get
            {
                return _txtPFFromSpeculativeBusiness;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtPGFromBusiness_TextChanged;
                var withEventsField = _txtPFFromSpeculativeBusiness;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtPFFromSpeculativeBusiness = value;
                withEventsField = _txtPFFromSpeculativeBusiness;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPGFromBusiness
        {
            get
            {
                return _txtPGFromBusiness;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtPGFromBusiness_TextChanged;
                var withEventsField = _txtPGFromBusiness;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtPGFromBusiness = value;
                withEventsField = _txtPGFromBusiness;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label251
        {
            get
            {
                return _Label251;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label251 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label250
        {
            get
            {
                return _Label250;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label250 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label249
        {
            get
            {
                return _Label249;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label249 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label142
        {
            get
            {
                return _Label142;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label142 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label36
        {
            get
            {
                return _Label36;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label36 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCGAppRate
        {
            get
            {
                return _txtSTCGAppRate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtSTCG15Per_TextChanged;
                var withEventsField = _txtSTCGAppRate;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtSTCGAppRate = value;
                withEventsField = _txtSTCGAppRate;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label222
        {
            get
            {
                return _Label222;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label222 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label37
        {
            get
            {
                return _Label37;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label37 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label44
        {
            get
            {
                return _Label44;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label44 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label45
        {
            get
            {
                return _Label45;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label45 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label46
        {
            get
            {
                return _Label46;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label46 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label47
        {
            get
            {
                return _Label47;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label47 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label48
        {
            get
            {
                return _Label48;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label48 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label49
        {
            get
            {
                return _Label49;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label49 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label50
        {
            get
            {
                return _Label50;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label50 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPIncome
        {
            get
            {
                return _txtHPIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtHPIncome_TextChanged;
                var withEventsField = _txtHPIncome;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtHPIncome = value;
                withEventsField = _txtHPIncome;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCG15Per
        {
            get
            {
                return _txtSTCG15Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtSTCG15Per_TextChanged;
                var withEventsField = _txtSTCG15Per;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtSTCG15Per = value;
                withEventsField = _txtSTCG15Per;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCG30Per
        {
            get
            {
                return _txtSTCG30Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtSTCG15Per_TextChanged;
                var withEventsField = _txtSTCG30Per;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtSTCG30Per = value;
                withEventsField = _txtSTCG30Per;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalSTCG
        {
            get
            {
                return _txtTotalSTCG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtTotalSTCG_TextChanged;
                var withEventsField = _txtTotalSTCG;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtTotalSTCG = value;
                withEventsField = _txtTotalSTCG;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG10Per
        {
            get
            {
                return _txtLTCG10Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtLTCG10Per_TextChanged;
                var withEventsField = _txtLTCG10Per;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtLTCG10Per = value;
                withEventsField = _txtLTCG10Per;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG20Per
        {
            get
            {
                return _txtLTCG20Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtLTCG10Per_TextChanged;
                var withEventsField = _txtLTCG20Per;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtLTCG20Per = value;
                withEventsField = _txtLTCG20Per;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG
        {
            get
            {
                return _txtLTCG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtTotalSTCG_TextChanged;
                var withEventsField = _txtLTCG;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtLTCG = value;
                withEventsField = _txtLTCG;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCGIncome
        {
            get
            {
                return _txtCGIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtHPIncome_TextChanged;
                var withEventsField = _txtCGIncome;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtCGIncome = value;
                withEventsField = _txtCGIncome;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }
    }
	
}
