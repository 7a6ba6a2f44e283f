namespace ElveTra
{
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR7_24 : Form
    {
        internal virtual TextBox txtReprAddress
        {
            get
            {
                return _txtReprAddress;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReprAddress = value;
            }
        }

        internal virtual TextBox txtReprName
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

        internal virtual Label Label79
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

        internal virtual Label Label85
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

        internal virtual Label Label86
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

        internal virtual Label Label31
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

        internal virtual Label Label30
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

        internal virtual Label Label29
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

        internal virtual FarPoint.Win.Spread.FpSpread sprOtherDetailB1
        {
            get
            {
                return _sprOtherDetailB1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprOtherDetailB1 != null)
                {
                    _sprOtherDetailB1.Advance -= sprOtherDetailB1_Advance;
                    _sprOtherDetailB1.MouseDown -= sprOtherDetailB1_MouseDown;
                }

                _sprOtherDetailB1 = value;
                if (_sprOtherDetailB1 != null)
                {
                    _sprOtherDetailB1.Advance += sprOtherDetailB1_Advance;
                    _sprOtherDetailB1.MouseDown += sprOtherDetailB1_MouseDown;
                }
            }
        }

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

        internal virtual Label Label32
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

        internal virtual ComboBox cboAnnualReceipt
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

        internal virtual ComboBox cboCommercial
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

        internal virtual ComboBox cboPublicUtility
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

        internal virtual TabPage TabPage8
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

        internal virtual TextBox txtRefund
        {
            get
            {
                return _txtRefund;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRefund != null)
                {
                    _txtRefund.TextChanged -= txtRefund_TextChanged;
                }

                _txtRefund = value;
                if (_txtRefund != null)
                {
                    _txtRefund.TextChanged += txtRefund_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTaxPayable
        {
            get
            {
                return _txtTaxPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTaxPayable != null)
                {
                    _txtTaxPayable.TextChanged -= txtTaxPayable_TextChanged;
                }

                _txtTaxPayable = value;
                if (_txtTaxPayable != null)
                {
                    _txtTaxPayable.TextChanged += txtTaxPayable_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTotalTaxesPaid
        {
            get
            {
                return _txtTotalTaxesPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalTaxesPaid != null)
                {
                    _txtTotalTaxesPaid.TextChanged -= txtTotalTaxesPaid_TextChanged;
                }

                _txtTotalTaxesPaid = value;
                if (_txtTotalTaxesPaid != null)
                {
                    _txtTotalTaxesPaid.TextChanged += txtTotalTaxesPaid_TextChanged;
                }
            }
        }

        internal virtual Label Label428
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

        internal virtual Label Label429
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

        internal virtual Label Label430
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

        internal virtual TextBox txtTCSPaid
        {
            get
            {
                return _txtTCSPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged -= txtTCSPaid_TextChanged;
                }

                _txtTCSPaid = value;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged += txtTCSPaid_TextChanged;
                }
            }
        }

        internal virtual Label Label403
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

        internal virtual Label Label404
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

        internal virtual Label Label412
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

        internal virtual Label Label413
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

        internal virtual TextBox txtSATaxPaid
        {
            get
            {
                return _txtSATaxPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSATaxPaid != null)
                {
                    _txtSATaxPaid.TextChanged -= txtSATaxPaid_TextChanged;
                }

                _txtSATaxPaid = value;
                if (_txtSATaxPaid != null)
                {
                    _txtSATaxPaid.TextChanged += txtSATaxPaid_TextChanged;
                }
            }
        }

        internal virtual Label Label415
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

        internal virtual TextBox txtTDSPaid
        {
            get
            {
                return _txtTDSPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTDSPaid != null)
                {
                    _txtTDSPaid.TextChanged -= txtTDSPaid_TextChanged;
                }

                _txtTDSPaid = value;
                if (_txtTDSPaid != null)
                {
                    _txtTDSPaid.TextChanged += txtTDSPaid_TextChanged;
                }
            }
        }

        internal virtual TextBox txtAdvTaxPaid
        {
            get
            {
                return _txtAdvTaxPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAdvTaxPaid != null)
                {
                    _txtAdvTaxPaid.TextChanged -= txtAdvTaxPaid_TextChanged;
                }

                _txtAdvTaxPaid = value;
                if (_txtAdvTaxPaid != null)
                {
                    _txtAdvTaxPaid.TextChanged += txtAdvTaxPaid_TextChanged;
                }
            }
        }

        internal virtual TextBox txtAggregateLiability
        {
            get
            {
                return _txtAggregateLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAggregateLiability != null)
                {
                    _txtAggregateLiability.TextChanged -= txtAggregateLiability_TextChanged;
                }

                _txtAggregateLiability = value;
                if (_txtAggregateLiability != null)
                {
                    _txtAggregateLiability.TextChanged += txtAggregateLiability_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTotalInterest
        {
            get
            {
                return _txtTotalInterest;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalInterest != null)
                {
                    _txtTotalInterest.TextChanged -= txtTotalInterest_TextChanged;
                }

                _txtTotalInterest = value;
                if (_txtTotalInterest != null)
                {
                    _txtTotalInterest.TextChanged += txtTotalInterest_TextChanged;
                }
            }
        }

        internal virtual TextBox txtRelief90
        {
            get
            {
                return _txtRelief90;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRelief90 != null)
                {
                    _txtRelief90.TextChanged -= txtRelief90_TextChanged;
                }

                _txtRelief90 = value;
                if (_txtRelief90 != null)
                {
                    _txtRelief90.TextChanged += txtRelief90_TextChanged;
                }
            }
        }

        internal virtual TextBox txtRelief91
        {
            get
            {
                return _txtRelief91;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRelief91 != null)
                {
                    _txtRelief91.TextChanged -= txtRelief91_TextChanged;
                }

                _txtRelief91 = value;
                if (_txtRelief91 != null)
                {
                    _txtRelief91.TextChanged += txtRelief91_TextChanged;
                }
            }
        }

        internal virtual Label Label416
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

        internal virtual Label Label417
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

        internal virtual TextBox txtTotalRelief
        {
            get
            {
                return _txtTotalRelief;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalRelief != null)
                {
                    _txtTotalRelief.TextChanged -= txtGrossTaxLiability_TextChanged;
                }

                _txtTotalRelief = value;
                if (_txtTotalRelief != null)
                {
                    _txtTotalRelief.TextChanged += txtGrossTaxLiability_TextChanged;
                }
            }
        }

        internal virtual Label Label420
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

        internal virtual TextBox txtNetTaxLiability
        {
            get
            {
                return _txtNetTaxLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtNetTaxLiability != null)
                {
                    _txtNetTaxLiability.TextChanged -= txtNetTaxLiability_TextChanged;
                }

                _txtNetTaxLiability = value;
                if (_txtNetTaxLiability != null)
                {
                    _txtNetTaxLiability.TextChanged += txtNetTaxLiability_TextChanged;
                }
            }
        }

        internal virtual Label Label421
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

        internal virtual Label Label422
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

        internal virtual Label Label423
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

        internal virtual Label Label410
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

        internal virtual TextBox txtGrossTaxLiability
        {
            get
            {
                return _txtGrossTaxLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtGrossTaxLiability != null)
                {
                    _txtGrossTaxLiability.TextChanged -= txtGrossTaxLiability_TextChanged;
                }

                _txtGrossTaxLiability = value;
                if (_txtGrossTaxLiability != null)
                {
                    _txtGrossTaxLiability.TextChanged += txtGrossTaxLiability_TextChanged;
                }
            }
        }

        internal virtual Label Label386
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

        internal virtual TextBox txtEduCess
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

        internal virtual Label Label392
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

        internal virtual TextBox txtSurcharge
        {
            get
            {
                return _txtSurcharge;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSurcharge != null)
                {
                    _txtSurcharge.TextChanged -= txtSurcharge_TextChanged;
                    _txtSurcharge.TextChanged -= txtSurcharge25_TextChanged;
                }

                _txtSurcharge = value;
                if (_txtSurcharge != null)
                {
                    _txtSurcharge.TextChanged += txtSurcharge_TextChanged;
                    _txtSurcharge.TextChanged += txtSurcharge25_TextChanged;
                }
            }
        }

        internal virtual Label Label393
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

        internal virtual TextBox txtNormalRateTax
        {
            get
            {
                return _txtNormalRateTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtNormalRateTax != null)
                {
                    _txtNormalRateTax.TextChanged -= txtNormalRateTax_TextChanged;
                }

                _txtNormalRateTax = value;
                if (_txtNormalRateTax != null)
                {
                    _txtNormalRateTax.TextChanged += txtNormalRateTax_TextChanged;
                }
            }
        }

        internal virtual Label Label398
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

        internal virtual TextBox txtTaxOnMaxMarginalRate
        {
            get
            {
                return _txtTaxOnMaxMarginalRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTaxOnMaxMarginalRate != null)
                {
                    _txtTaxOnMaxMarginalRate.TextChanged -= txtTaxOnMaxMarginalRate_TextChanged;
                }

                _txtTaxOnMaxMarginalRate = value;
                if (_txtTaxOnMaxMarginalRate != null)
                {
                    _txtTaxOnMaxMarginalRate.TextChanged += txtTaxOnMaxMarginalRate_TextChanged;
                }
            }
        }

        internal virtual Label Label399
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

        internal virtual Label Label405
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

        internal virtual Label Label406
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

        internal virtual Label Label407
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

        internal virtual TextBox txtSplRateTax
        {
            get
            {
                return _txtSplRateTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSplRateTax != null)
                {
                    _txtSplRateTax.TextChanged -= txtSplRateTax_TextChanged;
                }

                _txtSplRateTax = value;
                if (_txtSplRateTax != null)
                {
                    _txtSplRateTax.TextChanged += txtSplRateTax_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTaxOnAnonymousDonations
        {
            get
            {
                return _txtTaxOnAnonymousDonations;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTaxOnAnonymousDonations != null)
                {
                    _txtTaxOnAnonymousDonations.TextChanged -= txtTaxOnAnonymousDonations_TextChanged;
                    _txtTaxOnAnonymousDonations.TextChanged -= txtRebate_TextChanged;
                }

                _txtTaxOnAnonymousDonations = value;
                if (_txtTaxOnAnonymousDonations != null)
                {
                    _txtTaxOnAnonymousDonations.TextChanged += txtTaxOnAnonymousDonations_TextChanged;
                    _txtTaxOnAnonymousDonations.TextChanged += txtRebate_TextChanged;
                }
            }
        }

        internal virtual TextBox txtRebate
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
