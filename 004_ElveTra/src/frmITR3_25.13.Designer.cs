namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.SheetView sprTPSAPaymentDetails_Sheet1
        {
            get
            {
                return _sprTPSAPaymentDetails_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTPSAPaymentDetails_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblDDTPayment
        {
            get
            {
                return _lblDDTPayment;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblDDTPayment = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNetTaxPayable
        {
            get
            {
                return _txtNetTaxPayable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNetTaxPayable = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxesPaid
        {
            get
            {
                return _txtTaxesPaid;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaid = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalAdditionalTax
        {
            get
            {
                return _txtTotalAdditionalTax;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;

                if (_txtTotalAdditionalTax != null)
                {
                    _txtTotalAdditionalTax.TextChanged -= obj;
                }

                _txtTotalAdditionalTax = value;

                if (_txtTotalAdditionalTax != null)
                {
                    _txtTotalAdditionalTax.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHealthEducationCess
        {
            get
            {
                return _txtHealthEducationCess;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;

                if (_txtHealthEducationCess != null)
                {
                    _txtHealthEducationCess.TextChanged -= obj;
                }

                _txtHealthEducationCess = value;

                if (_txtHealthEducationCess != null)
                {
                    _txtHealthEducationCess.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSurcharge12Perc
        {
            get
            {
                return _txtSurcharge12Perc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;

                if (_txtSurcharge12Perc != null)
                {
                    _txtSurcharge12Perc.TextChanged -= obj;
                }

                _txtSurcharge12Perc = value;

                if (_txtSurcharge12Perc != null)
                {
                    _txtSurcharge12Perc.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAdditionalIncTax18PercAbove
        {
            get
            {
                return _txtAdditionalIncTax18PercAbove;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;

                if (_txtAdditionalIncTax18PercAbove != null)
                {
                    _txtAdditionalIncTax18PercAbove.TextChanged -= obj;
                }

                _txtAdditionalIncTax18PercAbove = value;

                if (_txtAdditionalIncTax18PercAbove != null)
                {
                    _txtAdditionalIncTax18PercAbove.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label386
        {
            get
            {
                return _Label386;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label386 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label387
        {
            get
            {
                return _Label387;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label387 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label388
        {
            get
            {
                return _Label388;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label388 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label389
        {
            get
            {
                return _Label389;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label389 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label390
        {
            get
            {
                return _Label390;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label390 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label391
        {
            get
            {
                return _Label391;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label391 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAmtPrimaryAdjUs92CE_2A
        {
            get
            {
                return _txtAmtPrimaryAdjUs92CE_2A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;

                if (_txtAmtPrimaryAdjUs92CE_2A != null)
                {
                    _txtAmtPrimaryAdjUs92CE_2A.TextChanged -= obj;
                }

                _txtAmtPrimaryAdjUs92CE_2A = value;

                if (_txtAmtPrimaryAdjUs92CE_2A != null)
                {
                    _txtAmtPrimaryAdjUs92CE_2A.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label392
        {
            get
            {
                return _Label392;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label392 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboOSPFAY
        {
            get
            {
                return _cboOSPFAY;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOSPFAY = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboScheduleAL
        {
            get
            {
                return _cboScheduleAL;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboScheduleAL = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label393
        {
            get
            {
                return _Label393;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label393 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDividend22e
        {
            get
            {
                return _txtDividend22e;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtDividendOthThan22e_TextChanged;

                if (_txtDividend22e != null)
                {
                    _txtDividend22e.TextChanged -= obj;
                }

                _txtDividend22e = value;

                if (_txtDividend22e != null)
                {
                    _txtDividend22e.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label449
        {
            get
            {
                return _Label449;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label449 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxDeferred17
        {
            get
            {
                return _txtTaxDeferred17;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxDeferred17 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxInc17
        {
            get
            {
                return _txtTaxInc17;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxInc17 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label187
        {
            get
            {
                return _Label187;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label187 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label406
        {
            get
            {
                return _Label406;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label406 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDividendsIncome
        {
            get
            {
                return _txtDividendsIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtDividendsIncome_TextChanged;

                if (_txtDividendsIncome != null)
                {
                    _txtDividendsIncome.TextChanged -= obj;
                }

                _txtDividendsIncome = value;

                if (_txtDividendsIncome != null)
                {
                    _txtDividendsIncome.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox TotAdjustAccTax115BACAmt
        {
            get
            {
                return _TotAdjustAccTax115BACAmt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TotAdjustAccTax115BACAmt = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIntExp57
        {
            get
            {
                return _txtIntExp57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtExpensesSec57_TextChanged;

                if (_txtIntExp57 != null)
                {
                    _txtIntExp57.TextChanged -= obj;
                }

                _txtIntExp57 = value;

                if (_txtIntExp57 != null)
                {
                    _txtIntExp57.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtUsrIntExp57
        {
            get
            {
                return _txtUsrIntExp57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUsrIntExp57 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label337
        {
            get
            {
                return _Label337;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label337 = value;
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

        internal virtual System.Windows.Forms.Label Label342
        {
            get
            {
                return _Label342;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label342 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSurcharge25ofSIBeforeMarginal
        {
            get
            {
                return _txtSurcharge25ofSIBeforeMarginal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSurcharge25ofSIBeforeMarginal = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label340
        {
            get
            {
                return _Label340;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label340 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSurchargeOnAboveCroreBeforeMarginal
        {
            get
            {
                return _txtSurchargeOnAboveCroreBeforeMarginal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSurchargeOnAboveCroreBeforeMarginal = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label341
        {
            get
            {
                return _Label341;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label341 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label384
        {
            get
            {
                return _Label384;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = Label384_Click;

                if (_Label384 != null)
                {
                    _Label384.Click -= obj;
                }

                _Label384 = value;

                if (_Label384 != null)
                {
                    _Label384.Click += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAgriIncRule7and8
        {
            get
            {
                return _txtAgriIncRule7and8;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAgriIncRule7and8 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label416
        {
            get
            {
                return _Label416;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label416 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkOI
        {
            get
            {
                return _chkOI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chkOI = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label424
        {
            get
            {
                return _Label424;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label424 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIncreliefus89A
        {
            get
            {
                return _txtIncreliefus89A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtIncreliefus89A = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIISecondProviso
        {
            get
            {
                return _txtIntrstSec10XIISecondProviso;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtOSbnksaving_TextChanged;

                if (_txtIntrstSec10XIISecondProviso != null)
                {
                    _txtIntrstSec10XIISecondProviso.TextChanged -= obj;
                }

                _txtIntrstSec10XIISecondProviso = value;

                if (_txtIntrstSec10XIISecondProviso != null)
                {
                    _txtIntrstSec10XIISecondProviso.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label425
        {
            get
            {
                return _Label425;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label425 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIIFirstProviso
        {
            get
            {
                return _txtIntrstSec10XIIFirstProviso;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtOSbnksaving_TextChanged;

                if (_txtIntrstSec10XIIFirstProviso != null)
                {
                    _txtIntrstSec10XIIFirstProviso.TextChanged -= obj;
                }

                _txtIntrstSec10XIIFirstProviso = value;

                if (_txtIntrstSec10XIIFirstProviso != null)
                {
                    _txtIntrstSec10XIIFirstProviso.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label426
        {
            get
            {
                return _Label426;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label426 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XISecondProviso
        {
            get
            {
                return _txtIntrstSec10XISecondProviso;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtOSbnksaving_TextChanged;

                if (_txtIntrstSec10XISecondProviso != null)
                {
                    _txtIntrstSec10XISecondProviso.TextChanged -= obj;
                }

                _txtIntrstSec10XISecondProviso = value;

                if (_txtIntrstSec10XISecondProviso != null)
                {
                    _txtIntrstSec10XISecondProviso.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label427
        {
            get
            {
                return _Label427;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label427 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIFirstProviso
        {
            get
            {
                return _txtIntrstSec10XIFirstProviso;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtOSbnksaving_TextChanged;

                if (_txtIntrstSec10XIFirstProviso != null)
                {
                    _txtIntrstSec10XIFirstProviso.TextChanged -= obj;
                }

                _txtIntrstSec10XIFirstProviso = value;

                if (_txtIntrstSec10XIFirstProviso != null)
                {
                    _txtIntrstSec10XIFirstProviso.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label428
        {
            get
            {
                return _Label428;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label428 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFamilyPension
        {
            get
            {
                return _txtFamilyPension;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtFamilyPension_TextChanged;

                if (_txtFamilyPension != null)
                {
                    _txtFamilyPension.TextChanged -= obj;
                }

                _txtFamilyPension = value;

                if (_txtFamilyPension != null)
                {
                    _txtFamilyPension.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label130
        {
            get
            {
                return _Label130;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label130 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSOthNotified89A
        {
            get
            {
                return _txtOSOthNotified89A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtFamilyPension_TextChanged;

                if (_txtOSOthNotified89A != null)
                {
                    _txtOSOthNotified89A.TextChanged -= obj;
                }

                _txtOSOthNotified89A = value;

                if (_txtOSOthNotified89A != null)
                {
                    _txtOSOthNotified89A.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label446
        {
            get
            {
                return _Label446;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label446 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSNotified89A
        {
            get
            {
                return _txtOSNotified89A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtFamilyPension_TextChanged;

                if (_txtOSNotified89A != null)
                {
                    _txtOSNotified89A.TextChanged -= obj;
                }

                _txtOSNotified89A = value;

                if (_txtOSNotified89A != null)
                {
                    _txtOSNotified89A.TextChanged += obj;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOS89A
        {
            get
            {
                return _sprOS89A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprOS89A_Change;

                if (_sprOS89A != null)
                {
                    _sprOS89A.Change -= obj;
                }

                _sprOS89A = value;

                if (_sprOS89A != null)
                {
                    _sprOS89A.Change += obj;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOS89A_Sheet1
        {
            get
            {
                return _sprOS89A_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOS89A_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label450
        {
            get
            {
                return _Label450;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label450 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIncreliefus89AOS
        {
            get
            {
                return _txtIncreliefus89AOS;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtOtherGrossIncome_TextChanged;
                if (_txtIncreliefus89AOS != null)
                {
                    _txtIncreliefus89AOS.TextChanged -= obj;
                }
                _txtIncreliefus89AOS = value;
                if (_txtIncreliefus89AOS != null)
                {
                    _txtIncreliefus89AOS.TextChanged += obj;
                }
            }
        }
    }
}
