using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtReprName;

        internal virtual System.Windows.Forms.TextBox txtReprName
        {
            get
            {
                return _txtReprName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReprName = value;
            }
        }
        private System.Windows.Forms.Label _Label79;

        internal virtual System.Windows.Forms.Label Label79
        {
            get
            {
                return _Label79;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label79 = value;
            }
        }
        private System.Windows.Forms.Label _Label85;

        internal virtual System.Windows.Forms.Label Label85
        {
            get
            {
                return _Label85;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label85 = value;
            }
        }
        private System.Windows.Forms.Label _Label86;

        internal virtual System.Windows.Forms.Label Label86
        {
            get
            {
                return _Label86;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label86 = value;
            }
        }
        private System.Windows.Forms.Label _Label31;

        internal virtual System.Windows.Forms.Label Label31
        {
            get
            {
                return _Label31;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label31 = value;
            }
        }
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
        private System.Windows.Forms.Label _Label29;

        internal virtual System.Windows.Forms.Label Label29
        {
            get
            {
                return _Label29;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label29 = value;
            }
        }
        private FarPoint.Win.Spread.FpSpread _sprOtherDetailB1;

        internal virtual FarPoint.Win.Spread.FpSpread sprOtherDetailB1
        {
            get
            {
                return _sprOtherDetailB1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler alocAdvanceEventHandler = sprOtherDetailB1_Advance;
                MouseEventHandler alocMouseEventHandler = sprOtherDetailB1_MouseDown;
                if (_sprOtherDetailB1 != null)
                {
                    _sprOtherDetailB1.Advance -= alocAdvanceEventHandler;
                    _sprOtherDetailB1.MouseDown -= alocMouseEventHandler;
                }

                _sprOtherDetailB1 = value;
                if (_sprOtherDetailB1 != null)
                {
                    _sprOtherDetailB1.Advance += alocAdvanceEventHandler;
                    _sprOtherDetailB1.MouseDown += alocMouseEventHandler;
                }
            }
        }
        private FarPoint.Win.Spread.SheetView _sprOtherDetailB1_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOtherDetailB1_Sheet1
        {
            get
            {
                return _sprOtherDetailB1_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOtherDetailB1_Sheet1 = value;
            }
        }
        private System.Windows.Forms.Label _Label32;

        internal virtual System.Windows.Forms.Label Label32
        {
            get
            {
                return _Label32;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label32 = value;
            }
        }
        private System.Windows.Forms.ComboBox _cboAnnualReceipt;

        internal virtual System.Windows.Forms.ComboBox cboAnnualReceipt
        {
            get
            {
                return _cboAnnualReceipt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAnnualReceipt = value;
            }
        }
        private System.Windows.Forms.ComboBox _cboCommercial;

        internal virtual System.Windows.Forms.ComboBox cboCommercial
        {
            get
            {
                return _cboCommercial;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboCommercial = value;
            }
        }
        private System.Windows.Forms.ComboBox _cboPublicUtility;

        internal virtual System.Windows.Forms.ComboBox cboPublicUtility
        {
            get
            {
                return _cboPublicUtility;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboPublicUtility = value;
            }
        }
        private System.Windows.Forms.TabPage _TabPage8;

        internal virtual System.Windows.Forms.TabPage TabPage8
        {
            get
            {
                return _TabPage8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage8 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtRefund;

        internal virtual System.Windows.Forms.TextBox txtRefund
        {
            get
            {
                return _txtRefund;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtRefund_TextChanged;
                if (_txtRefund != null)
                {
                    _txtRefund.TextChanged -= alocEventHandler;
                }

                _txtRefund = value;
                if (_txtRefund != null)
                {
                    _txtRefund.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtTaxPayable;

        internal virtual System.Windows.Forms.TextBox txtTaxPayable
        {
            get
            {
                return _txtTaxPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtTaxPayable_TextChanged;
                if (_txtTaxPayable != null)
                {
                    _txtTaxPayable.TextChanged -= alocEventHandler;
                }

                _txtTaxPayable = value;
                if (_txtTaxPayable != null)
                {
                    _txtTaxPayable.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtTotalTaxesPaid;

        internal virtual System.Windows.Forms.TextBox txtTotalTaxesPaid
        {
            get
            {
                return _txtTotalTaxesPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtTotalTaxesPaid_TextChanged;
                if (_txtTotalTaxesPaid != null)
                {
                    _txtTotalTaxesPaid.TextChanged -= alocEventHandler;
                }

                _txtTotalTaxesPaid = value;
                if (_txtTotalTaxesPaid != null)
                {
                    _txtTotalTaxesPaid.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.Label _Label428;

        internal virtual System.Windows.Forms.Label Label428
        {
            get
            {
                return _Label428;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label428 = value;
            }
        }
        private System.Windows.Forms.Label _Label429;

        internal virtual System.Windows.Forms.Label Label429
        {
            get
            {
                return _Label429;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label429 = value;
            }
        }
        private System.Windows.Forms.Label _Label430;

        internal virtual System.Windows.Forms.Label Label430
        {
            get
            {
                return _Label430;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label430 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtTCSPaid;

        internal virtual System.Windows.Forms.TextBox txtTCSPaid
        {
            get
            {
                return _txtTCSPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtTCSPaid_TextChanged;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged -= alocEventHandler;
                }

                _txtTCSPaid = value;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.Label _Label403;

        internal virtual System.Windows.Forms.Label Label403
        {
            get
            {
                return _Label403;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label403 = value;
            }
        }
        private System.Windows.Forms.Label _Label404;

        internal virtual System.Windows.Forms.Label Label404
        {
            get
            {
                return _Label404;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label404 = value;
            }
        }
        private System.Windows.Forms.Label _Label412;

        internal virtual System.Windows.Forms.Label Label412
        {
            get
            {
                return _Label412;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label412 = value;
            }
        }
        private System.Windows.Forms.Label _Label413;

        internal virtual System.Windows.Forms.Label Label413
        {
            get
            {
                return _Label413;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label413 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtSATaxPaid;

        internal virtual System.Windows.Forms.TextBox txtSATaxPaid
        {
            get
            {
                return _txtSATaxPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtSATaxPaid_TextChanged;
                if (_txtSATaxPaid != null)
                {
                    _txtSATaxPaid.TextChanged -= alocEventHandler;
                }

                _txtSATaxPaid = value;
                if (_txtSATaxPaid != null)
                {
                    _txtSATaxPaid.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.Label _Label415;

        internal virtual System.Windows.Forms.Label Label415
        {
            get
            {
                return _Label415;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label415 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtTDSPaid;

        internal virtual System.Windows.Forms.TextBox txtTDSPaid
        {
            get
            {
                return _txtTDSPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtTDSPaid_TextChanged;
                if (_txtTDSPaid != null)
                {
                    _txtTDSPaid.TextChanged -= alocEventHandler;
                }

                _txtTDSPaid = value;
                if (_txtTDSPaid != null)
                {
                    _txtTDSPaid.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtAdvTaxPaid;

        internal virtual System.Windows.Forms.TextBox txtAdvTaxPaid
        {
            get
            {
                return _txtAdvTaxPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtAdvTaxPaid_TextChanged;
                if (_txtAdvTaxPaid != null)
                {
                    _txtAdvTaxPaid.TextChanged -= alocEventHandler;
                }

                _txtAdvTaxPaid = value;
                if (_txtAdvTaxPaid != null)
                {
                    _txtAdvTaxPaid.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtAggregateLiability;

        internal virtual System.Windows.Forms.TextBox txtAggregateLiability
        {
            get
            {
                return _txtAggregateLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtAggregateLiability_TextChanged;
                if (_txtAggregateLiability != null)
                {
                    _txtAggregateLiability.TextChanged -= alocEventHandler;
                }

                _txtAggregateLiability = value;
                if (_txtAggregateLiability != null)
                {
                    _txtAggregateLiability.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtTotalInterest;

        internal virtual System.Windows.Forms.TextBox txtTotalInterest
        {
            get
            {
                return _txtTotalInterest;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtTotalInterest_TextChanged;
                if (_txtTotalInterest != null)
                {
                    _txtTotalInterest.TextChanged -= alocEventHandler;
                }

                _txtTotalInterest = value;
                if (_txtTotalInterest != null)
                {
                    _txtTotalInterest.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtRelief90;

        internal virtual System.Windows.Forms.TextBox txtRelief90
        {
            get
            {
                return _txtRelief90;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtRelief90_TextChanged;
                if (_txtRelief90 != null)
                {
                    _txtRelief90.TextChanged -= alocEventHandler;
                }

                _txtRelief90 = value;
                if (_txtRelief90 != null)
                {
                    _txtRelief90.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtRelief91;

        internal virtual System.Windows.Forms.TextBox txtRelief91
        {
            get
            {
                return _txtRelief91;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtRelief91_TextChanged;
                if (_txtRelief91 != null)
                {
                    _txtRelief91.TextChanged -= alocEventHandler;
                }

                _txtRelief91 = value;
                if (_txtRelief91 != null)
                {
                    _txtRelief91.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.Label _Label416;

        internal virtual System.Windows.Forms.Label Label416
        {
            get
            {
                return _Label416;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label416 = value;
            }
        }
        private System.Windows.Forms.Label _Label417;

        internal virtual System.Windows.Forms.Label Label417
        {
            get
            {
                return _Label417;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label417 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtTotalRelief;

        internal virtual System.Windows.Forms.TextBox txtTotalRelief
        {
            get
            {
                return _txtTotalRelief;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtGrossTaxLiability_TextChanged;
                if (_txtTotalRelief != null)
                {
                    _txtTotalRelief.TextChanged -= alocEventHandler;
                }

                _txtTotalRelief = value;
                if (_txtTotalRelief != null)
                {
                    _txtTotalRelief.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.Label _Label420;

        internal virtual System.Windows.Forms.Label Label420
        {
            get
            {
                return _Label420;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label420 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtNetTaxLiability;

        internal virtual System.Windows.Forms.TextBox txtNetTaxLiability
        {
            get
            {
                return _txtNetTaxLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtNetTaxLiability_TextChanged;
                if (_txtNetTaxLiability != null)
                {
                    _txtNetTaxLiability.TextChanged -= alocEventHandler;
                }

                _txtNetTaxLiability = value;
                if (_txtNetTaxLiability != null)
                {
                    _txtNetTaxLiability.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.Label _Label421;

        internal virtual System.Windows.Forms.Label Label421
        {
            get
            {
                return _Label421;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label421 = value;
            }
        }
        private System.Windows.Forms.Label _Label422;

        internal virtual System.Windows.Forms.Label Label422
        {
            get
            {
                return _Label422;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label422 = value;
            }
        }
        private System.Windows.Forms.Label _Label423;

        internal virtual System.Windows.Forms.Label Label423
        {
            get
            {
                return _Label423;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label423 = value;
            }
        }
        private System.Windows.Forms.Label _Label410;

        internal virtual System.Windows.Forms.Label Label410
        {
            get
            {
                return _Label410;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label410 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtGrossTaxLiability;

        internal virtual System.Windows.Forms.TextBox txtGrossTaxLiability
        {
            get
            {
                return _txtGrossTaxLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtGrossTaxLiability_TextChanged;
                if (_txtGrossTaxLiability != null)
                {
                    _txtGrossTaxLiability.TextChanged -= alocEventHandler;
                }

                _txtGrossTaxLiability = value;
                if (_txtGrossTaxLiability != null)
                {
                    _txtGrossTaxLiability.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.Label _Label386;

        internal virtual System.Windows.Forms.Label Label386
        {
            get
            {
                return _Label386;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label386 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtEduCess;

        internal virtual System.Windows.Forms.TextBox txtEduCess
        {
            get
            {
                return _txtEduCess;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtEduCess = value;
            }
        }
        private System.Windows.Forms.Label _Label392;

        internal virtual System.Windows.Forms.Label Label392
        {
            get
            {
                return _Label392;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label392 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtSurcharge;

        internal virtual System.Windows.Forms.TextBox txtSurcharge
        {
            get
            {
                return _txtSurcharge;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtSurcharge_TextChanged;
                EventHandler alocEventHandler1 = txtSurcharge25_TextChanged;
                if (_txtSurcharge != null)
                {
                    _txtSurcharge.TextChanged -= alocEventHandler;
                    _txtSurcharge.TextChanged -= alocEventHandler1;
                }

                _txtSurcharge = value;
                if (_txtSurcharge != null)
                {
                    _txtSurcharge.TextChanged += alocEventHandler;
                    _txtSurcharge.TextChanged += alocEventHandler1;
                }
            }
        }
        private System.Windows.Forms.Label _Label393;

        internal virtual System.Windows.Forms.Label Label393
        {
            get
            {
                return _Label393;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label393 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtNormalRateTax;

        internal virtual System.Windows.Forms.TextBox txtNormalRateTax
        {
            get
            {
                return _txtNormalRateTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtNormalRateTax_TextChanged;
                if (_txtNormalRateTax != null)
                {
                    _txtNormalRateTax.TextChanged -= alocEventHandler;
                }

                _txtNormalRateTax = value;
                if (_txtNormalRateTax != null)
                {
                    _txtNormalRateTax.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.Label _Label398;

        internal virtual System.Windows.Forms.Label Label398
        {
            get
            {
                return _Label398;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label398 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtTaxOnMaxMarginalRate;

        internal virtual System.Windows.Forms.TextBox txtTaxOnMaxMarginalRate
        {
            get
            {
                return _txtTaxOnMaxMarginalRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtTaxOnMaxMarginalRate_TextChanged;
                if (_txtTaxOnMaxMarginalRate != null)
                {
                    _txtTaxOnMaxMarginalRate.TextChanged -= alocEventHandler;
                }

                _txtTaxOnMaxMarginalRate = value;
                if (_txtTaxOnMaxMarginalRate != null)
                {
                    _txtTaxOnMaxMarginalRate.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.Label _Label399;

        internal virtual System.Windows.Forms.Label Label399
        {
            get
            {
                return _Label399;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label399 = value;
            }
        }
        private System.Windows.Forms.Label _Label405;

        internal virtual System.Windows.Forms.Label Label405
        {
            get
            {
                return _Label405;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label405 = value;
            }
        }
        private System.Windows.Forms.Label _Label406;

        internal virtual System.Windows.Forms.Label Label406
        {
            get
            {
                return _Label406;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label406 = value;
            }
        }
        private System.Windows.Forms.Label _Label407;

        internal virtual System.Windows.Forms.Label Label407
        {
            get
            {
                return _Label407;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label407 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtSplRateTax;

        internal virtual System.Windows.Forms.TextBox txtSplRateTax
        {
            get
            {
                return _txtSplRateTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtSplRateTax_TextChanged;
                if (_txtSplRateTax != null)
                {
                    _txtSplRateTax.TextChanged -= alocEventHandler;
                }

                _txtSplRateTax = value;
                if (_txtSplRateTax != null)
                {
                    _txtSplRateTax.TextChanged += alocEventHandler;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtTaxOnAnonymousDonations;

        internal virtual System.Windows.Forms.TextBox txtTaxOnAnonymousDonations
        {
            get
            {
                return _txtTaxOnAnonymousDonations;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler alocEventHandler = txtTaxOnAnonymousDonations_TextChanged;
                EventHandler alocEventHandler1 = txtRebate_TextChanged;
                if (_txtTaxOnAnonymousDonations != null)
                {
                    _txtTaxOnAnonymousDonations.TextChanged -= alocEventHandler;
                    _txtTaxOnAnonymousDonations.TextChanged -= alocEventHandler1;
                }

                _txtTaxOnAnonymousDonations = value;
                if (_txtTaxOnAnonymousDonations != null)
                {
                    _txtTaxOnAnonymousDonations.TextChanged += alocEventHandler;
                    _txtTaxOnAnonymousDonations.TextChanged += alocEventHandler1;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtRebate;

        internal virtual System.Windows.Forms.TextBox txtRebate
        {
            get
            {
                return _txtRebate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRebate = value;
            }
        }
    }
}
