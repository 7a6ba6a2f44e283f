namespace ElveTra
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR7U_24 : Form
    {
#pragma warning disable 1591
        [AccessedThroughProperty("txtReprAddress")]
        private TextBox _txtReprAddress;

        [AccessedThroughProperty("txtReprName")]
        private TextBox _txtReprName;

        [AccessedThroughProperty("Label79")]
        private Label _Label79;

        [AccessedThroughProperty("Label85")]
        private Label _Label85;

        [AccessedThroughProperty("Label86")]
        private Label _Label86;

        [AccessedThroughProperty("Label31")]
        private Label _Label31;

        [AccessedThroughProperty("Label30")]
        private Label _Label30;

        [AccessedThroughProperty("Label29")]
        private Label _Label29;

        [AccessedThroughProperty("sprOtherDetailB1")]
        private FarPoint.Win.Spread.FpSpread _sprOtherDetailB1;

        [AccessedThroughProperty("sprOtherDetailB1_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprOtherDetailB1_Sheet1;

        [AccessedThroughProperty("Label32")]
        private Label _Label32;

        [AccessedThroughProperty("cboAnnualReceipt")]
        private ComboBox _cboAnnualReceipt;

        [AccessedThroughProperty("cboCommercial")]
        private ComboBox _cboCommercial;

        [AccessedThroughProperty("cboPublicUtility")]
        private ComboBox _cboPublicUtility;

        [AccessedThroughProperty("TabPage8")]
        private TabPage _TabPage8;

        [AccessedThroughProperty("txtRefund")]
        private TextBox _txtRefund;

        [AccessedThroughProperty("txtTaxPayable")]
        private TextBox _txtTaxPayable;

        [AccessedThroughProperty("txtTotalTaxesPaid")]
        private TextBox _txtTotalTaxesPaid;

        [AccessedThroughProperty("Label428")]
        private Label _Label428;

        [AccessedThroughProperty("Label429")]
        private Label _Label429;

        [AccessedThroughProperty("Label430")]
        private Label _Label430;

        [AccessedThroughProperty("txtTCSPaid")]
        private TextBox _txtTCSPaid;

        [AccessedThroughProperty("Label403")]
        private Label _Label403;

        [AccessedThroughProperty("Label404")]
        private Label _Label404;

        [AccessedThroughProperty("Label412")]
        private Label _Label412;

        [AccessedThroughProperty("Label413")]
        private Label _Label413;

        [AccessedThroughProperty("txtSATaxPaid")]
        private TextBox _txtSATaxPaid;

        [AccessedThroughProperty("Label415")]
        private Label _Label415;

        [AccessedThroughProperty("txtTDSPaid")]
        private TextBox _txtTDSPaid;

        [AccessedThroughProperty("txtAdvTaxPaid")]
        private TextBox _txtAdvTaxPaid;

        [AccessedThroughProperty("txtAggregateLiability")]
        private TextBox _txtAggregateLiability;

        [AccessedThroughProperty("txtTotalInterest")]
        private TextBox _txtTotalInterest;

        [AccessedThroughProperty("txtRelief90")]
        private TextBox _txtRelief90;

        [AccessedThroughProperty("txtRelief91")]
        private TextBox _txtRelief91;

        [AccessedThroughProperty("Label416")]
        private Label _Label416;

        [AccessedThroughProperty("Label417")]
        private Label _Label417;

        [AccessedThroughProperty("txtTotalRelief")]
        private TextBox _txtTotalRelief;

        [AccessedThroughProperty("Label420")]
        private Label _Label420;

        [AccessedThroughProperty("txtNetTaxLiability")]
        private TextBox _txtNetTaxLiability;

        [AccessedThroughProperty("Label421")]
        private Label _Label421;

        [AccessedThroughProperty("Label422")]
        private Label _Label422;

        [AccessedThroughProperty("Label423")]
        private Label _Label423;

        [AccessedThroughProperty("Label410")]
        private Label _Label410;

        [AccessedThroughProperty("txtGrossTaxLiability")]
        private TextBox _txtGrossTaxLiability;

        [AccessedThroughProperty("Label386")]
        private Label _Label386;

        [AccessedThroughProperty("txtEduCess")]
        private TextBox _txtEduCess;

        [AccessedThroughProperty("Label392")]
        private Label _Label392;

        [AccessedThroughProperty("txtSurcharge")]
        private TextBox _txtSurcharge;

        [AccessedThroughProperty("Label393")]
        private Label _Label393;

        [AccessedThroughProperty("txtNormalRateTax")]
        private TextBox _txtNormalRateTax;

        [AccessedThroughProperty("Label398")]
        private Label _Label398;

        [AccessedThroughProperty("txtTaxOnMaxMarginalRate")]
        private TextBox _txtTaxOnMaxMarginalRate;

        [AccessedThroughProperty("Label399")]
        private Label _Label399;

        [AccessedThroughProperty("Label405")]
        private Label _Label405;

        [AccessedThroughProperty("Label406")]
        private Label _Label406;

        [AccessedThroughProperty("Label407")]
        private Label _Label407;

        [AccessedThroughProperty("txtSplRateTax")]
        private TextBox _txtSplRateTax;

        [AccessedThroughProperty("txtTaxOnAnonymousDonations")]
        private TextBox _txtTaxOnAnonymousDonations;

        [AccessedThroughProperty("txtRebate")]
        private TextBox _txtRebate;
#pragma warning restore 1591

        internal virtual TextBox txtReprAddress
        {
            get
            {
                return this._txtReprAddress;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtReprAddress = value;
            }
        }

        internal virtual TextBox txtReprName
        {
            get
            {
                return this._txtReprName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtReprName = value;
            }
        }

        internal virtual Label Label79
        {
            get
            {
                return this._Label79;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label79 = value;
            }
        }

        internal virtual Label Label85
        {
            get
            {
                return this._Label85;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label85 = value;
            }
        }

        internal virtual Label Label86
        {
            get
            {
                return this._Label86;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label86 = value;
            }
        }

        internal virtual Label Label31
        {
            get
            {
                return this._Label31;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label31 = value;
            }
        }

        internal virtual Label Label30
        {
            get
            {
                return this._Label30;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label30 = value;
            }
        }

        internal virtual Label Label29
        {
            get
            {
                return this._Label29;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label29 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOtherDetailB1
        {
            get
            {
                return this._sprOtherDetailB1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler handler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprOtherDetailB1_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(this.sprOtherDetailB1_MouseDown);
                if ((object)this._sprOtherDetailB1 != null)
                {
                    this._sprOtherDetailB1.Advance -= handler;
                    ((Control)this._sprOtherDetailB1).MouseDown -= handler2;
                }
                this._sprOtherDetailB1 = value;
                if ((object)this._sprOtherDetailB1 != null)
                {
                    this._sprOtherDetailB1.Advance += handler;
                    ((Control)this._sprOtherDetailB1).MouseDown += handler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOtherDetailB1_Sheet1
        {
            get
            {
                return this._sprOtherDetailB1_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprOtherDetailB1_Sheet1 = value;
            }
        }

        internal virtual Label Label32
        {
            get
            {
                return this._Label32;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label32 = value;
            }
        }

        internal virtual ComboBox cboAnnualReceipt
        {
            get
            {
                return this._cboAnnualReceipt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboAnnualReceipt = value;
            }
        }

        internal virtual ComboBox cboCommercial
        {
            get
            {
                return this._cboCommercial;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboCommercial = value;
            }
        }

        internal virtual ComboBox cboPublicUtility
        {
            get
            {
                return this._cboPublicUtility;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboPublicUtility = value;
            }
        }

        internal virtual TabPage TabPage8
        {
            get
            {
                return this._TabPage8;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage8 = value;
            }
        }

        internal virtual TextBox txtRefund
        {
            get
            {
                return this._txtRefund;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtRefund_TextChanged);
                if (this._txtRefund != null)
                {
                    this._txtRefund.TextChanged -= handler;
                }
                this._txtRefund = value;
                if (this._txtRefund != null)
                {
                    this._txtRefund.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtTaxPayable
        {
            get
            {
                return this._txtTaxPayable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTaxPayable_TextChanged);
                if (this._txtTaxPayable != null)
                {
                    this._txtTaxPayable.TextChanged -= handler;
                }
                this._txtTaxPayable = value;
                if (this._txtTaxPayable != null)
                {
                    this._txtTaxPayable.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtTotalTaxesPaid
        {
            get
            {
                return this._txtTotalTaxesPaid;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTotalTaxesPaid_TextChanged);
                if (this._txtTotalTaxesPaid != null)
                {
                    this._txtTotalTaxesPaid.TextChanged -= handler;
                }
                this._txtTotalTaxesPaid = value;
                if (this._txtTotalTaxesPaid != null)
                {
                    this._txtTotalTaxesPaid.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label428
        {
            get
            {
                return this._Label428;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label428 = value;
            }
        }

        internal virtual Label Label429
        {
            get
            {
                return this._Label429;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label429 = value;
            }
        }

        internal virtual Label Label430
        {
            get
            {
                return this._Label430;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label430 = value;
            }
        }

        internal virtual TextBox txtTCSPaid
        {
            get
            {
                return this._txtTCSPaid;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTCSPaid_TextChanged);
                if (this._txtTCSPaid != null)
                {
                    this._txtTCSPaid.TextChanged -= handler;
                }
                this._txtTCSPaid = value;
                if (this._txtTCSPaid != null)
                {
                    this._txtTCSPaid.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label403
        {
            get
            {
                return this._Label403;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label403 = value;
            }
        }

        internal virtual Label Label404
        {
            get
            {
                return this._Label404;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label404 = value;
            }
        }

        internal virtual Label Label412
        {
            get
            {
                return this._Label412;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label412 = value;
            }
        }

        internal virtual Label Label413
        {
            get
            {
                return this._Label413;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label413 = value;
            }
        }

        internal virtual TextBox txtSATaxPaid
        {
            get
            {
                return this._txtSATaxPaid;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtSATaxPaid_TextChanged);
                if (this._txtSATaxPaid != null)
                {
                    this._txtSATaxPaid.TextChanged -= handler;
                }
                this._txtSATaxPaid = value;
                if (this._txtSATaxPaid != null)
                {
                    this._txtSATaxPaid.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label415
        {
            get
            {
                return this._Label415;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label415 = value;
            }
        }

        internal virtual TextBox txtTDSPaid
        {
            get
            {
                return this._txtTDSPaid;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTDSPaid_TextChanged);
                if (this._txtTDSPaid != null)
                {
                    this._txtTDSPaid.TextChanged -= handler;
                }
                this._txtTDSPaid = value;
                if (this._txtTDSPaid != null)
                {
                    this._txtTDSPaid.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtAdvTaxPaid
        {
            get
            {
                return this._txtAdvTaxPaid;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtAdvTaxPaid_TextChanged);
                if (this._txtAdvTaxPaid != null)
                {
                    this._txtAdvTaxPaid.TextChanged -= handler;
                }
                this._txtAdvTaxPaid = value;
                if (this._txtAdvTaxPaid != null)
                {
                    this._txtAdvTaxPaid.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtAggregateLiability
        {
            get
            {
                return this._txtAggregateLiability;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtAggregateLiability_TextChanged);
                if (this._txtAggregateLiability != null)
                {
                    this._txtAggregateLiability.TextChanged -= handler;
                }
                this._txtAggregateLiability = value;
                if (this._txtAggregateLiability != null)
                {
                    this._txtAggregateLiability.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtTotalInterest
        {
            get
            {
                return this._txtTotalInterest;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTotalInterest_TextChanged);
                if (this._txtTotalInterest != null)
                {
                    this._txtTotalInterest.TextChanged -= handler;
                }
                this._txtTotalInterest = value;
                if (this._txtTotalInterest != null)
                {
                    this._txtTotalInterest.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtRelief90
        {
            get
            {
                return this._txtRelief90;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtRelief90_TextChanged);
                if (this._txtRelief90 != null)
                {
                    this._txtRelief90.TextChanged -= handler;
                }
                this._txtRelief90 = value;
                if (this._txtRelief90 != null)
                {
                    this._txtRelief90.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtRelief91
        {
            get
            {
                return this._txtRelief91;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtRelief91_TextChanged);
                if (this._txtRelief91 != null)
                {
                    this._txtRelief91.TextChanged -= handler;
                }
                this._txtRelief91 = value;
                if (this._txtRelief91 != null)
                {
                    this._txtRelief91.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label416
        {
            get
            {
                return this._Label416;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label416 = value;
            }
        }

        internal virtual Label Label417
        {
            get
            {
                return this._Label417;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label417 = value;
            }
        }

        internal virtual TextBox txtTotalRelief
        {
            get
            {
                return this._txtTotalRelief;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtGrossTaxLiability_TextChanged);
                if (this._txtTotalRelief != null)
                {
                    this._txtTotalRelief.TextChanged -= handler;
                }
                this._txtTotalRelief = value;
                if (this._txtTotalRelief != null)
                {
                    this._txtTotalRelief.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label420
        {
            get
            {
                return this._Label420;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label420 = value;
            }
        }

        internal virtual TextBox txtNetTaxLiability
        {
            get
            {
                return this._txtNetTaxLiability;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtNetTaxLiability_TextChanged);
                if (this._txtNetTaxLiability != null)
                {
                    this._txtNetTaxLiability.TextChanged -= handler;
                }
                this._txtNetTaxLiability = value;
                if (this._txtNetTaxLiability != null)
                {
                    this._txtNetTaxLiability.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label421
        {
            get
            {
                return this._Label421;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label421 = value;
            }
        }

        internal virtual Label Label422
        {
            get
            {
                return this._Label422;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label422 = value;
            }
        }

        internal virtual Label Label423
        {
            get
            {
                return this._Label423;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label423 = value;
            }
        }

        internal virtual Label Label410
        {
            get
            {
                return this._Label410;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label410 = value;
            }
        }

        internal virtual TextBox txtGrossTaxLiability
        {
            get
            {
                return this._txtGrossTaxLiability;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtGrossTaxLiability_TextChanged);
                if (this._txtGrossTaxLiability != null)
                {
                    this._txtGrossTaxLiability.TextChanged -= handler;
                }
                this._txtGrossTaxLiability = value;
                if (this._txtGrossTaxLiability != null)
                {
                    this._txtGrossTaxLiability.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label386
        {
            get
            {
                return this._Label386;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label386 = value;
            }
        }

        internal virtual TextBox txtEduCess
        {
            get
            {
                return this._txtEduCess;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtEduCess = value;
            }
        }

        internal virtual Label Label392
        {
            get
            {
                return this._Label392;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label392 = value;
            }
        }

        internal virtual TextBox txtSurcharge
        {
            get
            {
                return this._txtSurcharge;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtSurcharge_TextChanged);
                EventHandler handler2 = new EventHandler(this.txtSurcharge25_TextChanged);
                if (this._txtSurcharge != null)
                {
                    this._txtSurcharge.TextChanged -= handler;
                    this._txtSurcharge.TextChanged -= handler2;
                }
                this._txtSurcharge = value;
                if (this._txtSurcharge != null)
                {
                    this._txtSurcharge.TextChanged += handler;
                    this._txtSurcharge.TextChanged += handler2;
                }
            }
        }

        internal virtual Label Label393
        {
            get
            {
                return this._Label393;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label393 = value;
            }
        }

        internal virtual TextBox txtNormalRateTax
        {
            get
            {
                return this._txtNormalRateTax;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtNormalRateTax_TextChanged);
                if (this._txtNormalRateTax != null)
                {
                    this._txtNormalRateTax.TextChanged -= handler;
                }
                this._txtNormalRateTax = value;
                if (this._txtNormalRateTax != null)
                {
                    this._txtNormalRateTax.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label398
        {
            get
            {
                return this._Label398;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label398 = value;
            }
        }

        internal virtual TextBox txtTaxOnMaxMarginalRate
        {
            get
            {
                return this._txtTaxOnMaxMarginalRate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTaxOnMaxMarginalRate_TextChanged);
                if (this._txtTaxOnMaxMarginalRate != null)
                {
                    this._txtTaxOnMaxMarginalRate.TextChanged -= handler;
                }
                this._txtTaxOnMaxMarginalRate = value;
                if (this._txtTaxOnMaxMarginalRate != null)
                {
                    this._txtTaxOnMaxMarginalRate.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label399
        {
            get
            {
                return this._Label399;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label399 = value;
            }
        }

        internal virtual Label Label405
        {
            get
            {
                return this._Label405;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label405 = value;
            }
        }

        internal virtual Label Label406
        {
            get
            {
                return this._Label406;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label406 = value;
            }
        }

        internal virtual Label Label407
        {
            get
            {
                return this._Label407;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label407 = value;
            }
        }

        internal virtual TextBox txtSplRateTax
        {
            get
            {
                return this._txtSplRateTax;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtSplRateTax_TextChanged);
                if (this._txtSplRateTax != null)
                {
                    this._txtSplRateTax.TextChanged -= handler;
                }
                this._txtSplRateTax = value;
                if (this._txtSplRateTax != null)
                {
                    this._txtSplRateTax.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtTaxOnAnonymousDonations
        {
            get
            {
                return this._txtTaxOnAnonymousDonations;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtTaxOnAnonymousDonations_TextChanged);
                EventHandler handler2 = new EventHandler(this.txtRebate_TextChanged);
                if (this._txtTaxOnAnonymousDonations != null)
                {
                    this._txtTaxOnAnonymousDonations.TextChanged -= handler;
                    this._txtTaxOnAnonymousDonations.TextChanged -= handler2;
                }
                this._txtTaxOnAnonymousDonations = value;
                if (this._txtTaxOnAnonymousDonations != null)
                {
                    this._txtTaxOnAnonymousDonations.TextChanged += handler;
                    this._txtTaxOnAnonymousDonations.TextChanged += handler2;
                }
            }
        }

        internal virtual TextBox txtRebate
        {
            get
            {
                return this._txtRebate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtRebate = value;
            }
        }
    }
}
