using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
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

        internal virtual TextBox txtReprAddress
        {
            get { return _txtReprAddress; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtReprAddress = value; }
        }

        internal virtual TextBox txtReprName
        {
            get { return _txtReprName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtReprName = value; }
        }

        internal virtual Label Label79
        {
            get { return _Label79; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label79 = value; }
        }

        internal virtual Label Label85
        {
            get { return _Label85; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label85 = value; }
        }

        internal virtual Label Label86
        {
            get { return _Label86; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label86 = value; }
        }

        internal virtual Label Label31
        {
            get { return _Label31; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label31 = value; }
        }

        internal virtual Label Label30
        {
            get { return _Label30; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label30 = value; }
        }

        internal virtual Label Label29
        {
            get { return _Label29; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label29 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOtherDetailB1
        {
            get { return _sprOtherDetailB1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprOtherDetailB1_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprOtherDetailB1_MouseDown);
                FarPoint.Win.Spread.FpSpread spread = _sprOtherDetailB1;
                if (spread != null)
                {
                    spread.Advance -= advanceHandler;
                    ((Control)spread).MouseDown -= mouseDownHandler;
                }
                _sprOtherDetailB1 = value;
                spread = _sprOtherDetailB1;
                if (spread != null)
                {
                    spread.Advance += advanceHandler;
                    ((Control)spread).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOtherDetailB1_Sheet1
        {
            get { return _sprOtherDetailB1_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOtherDetailB1_Sheet1 = value; }
        }

        internal virtual Label Label32
        {
            get { return _Label32; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label32 = value; }
        }

        internal virtual ComboBox cboAnnualReceipt
        {
            get { return _cboAnnualReceipt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboAnnualReceipt = value; }
        }

        internal virtual ComboBox cboCommercial
        {
            get { return _cboCommercial; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboCommercial = value; }
        }

        internal virtual ComboBox cboPublicUtility
        {
            get { return _cboPublicUtility; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboPublicUtility = value; }
        }

        internal virtual TabPage TabPage8
        {
            get { return _TabPage8; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage8 = value; }
        }

        internal virtual TextBox txtRefund
        {
            get { return _txtRefund; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtRefund_TextChanged);
                TextBox textBox = _txtRefund;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtRefund = value;
                textBox = _txtRefund;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtTaxPayable
        {
            get { return _txtTaxPayable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTaxPayable_TextChanged);
                TextBox textBox = _txtTaxPayable;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtTaxPayable = value;
                textBox = _txtTaxPayable;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtTotalTaxesPaid
        {
            get { return _txtTotalTaxesPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTotalTaxesPaid_TextChanged);
                TextBox textBox = _txtTotalTaxesPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtTotalTaxesPaid = value;
                textBox = _txtTotalTaxesPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label428
        {
            get { return _Label428; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label428 = value; }
        }

        internal virtual Label Label429
        {
            get { return _Label429; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label429 = value; }
        }

        internal virtual Label Label430
        {
            get { return _Label430; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label430 = value; }
        }

        internal virtual TextBox txtTCSPaid
        {
            get { return _txtTCSPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTCSPaid_TextChanged);
                TextBox textBox = _txtTCSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtTCSPaid = value;
                textBox = _txtTCSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label403
        {
            get { return _Label403; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label403 = value; }
        }

        internal virtual Label Label404
        {
            get { return _Label404; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label404 = value; }
        }

        internal virtual Label Label412
        {
            get { return _Label412; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label412 = value; }
        }

        internal virtual Label Label413
        {
            get { return _Label413; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label413 = value; }
        }

        internal virtual TextBox txtSATaxPaid
        {
            get { return _txtSATaxPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtSATaxPaid_TextChanged);
                TextBox textBox = _txtSATaxPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtSATaxPaid = value;
                textBox = _txtSATaxPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label415
        {
            get { return _Label415; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label415 = value; }
        }

        internal virtual TextBox txtTDSPaid
        {
            get { return _txtTDSPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTDSPaid_TextChanged);
                TextBox textBox = _txtTDSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtTDSPaid = value;
                textBox = _txtTDSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtAdvTaxPaid
        {
            get { return _txtAdvTaxPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAdvTaxPaid_TextChanged);
                TextBox textBox = _txtAdvTaxPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtAdvTaxPaid = value;
                textBox = _txtAdvTaxPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtAggregateLiability
        {
            get { return _txtAggregateLiability; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAggregateLiability_TextChanged);
                TextBox textBox = _txtAggregateLiability;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtAggregateLiability = value;
                textBox = _txtAggregateLiability;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtTotalInterest
        {
            get { return _txtTotalInterest; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTotalInterest_TextChanged);
                TextBox textBox = _txtTotalInterest;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtTotalInterest = value;
                textBox = _txtTotalInterest;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtRelief90
        {
            get { return _txtRelief90; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtRelief90_TextChanged);
                TextBox textBox = _txtRelief90;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtRelief90 = value;
                textBox = _txtRelief90;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtRelief91
        {
            get { return _txtRelief91; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtRelief91_TextChanged);
                TextBox textBox = _txtRelief91;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtRelief91 = value;
                textBox = _txtRelief91;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label416
        {
            get { return _Label416; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label416 = value; }
        }

        internal virtual Label Label417
        {
            get { return _Label417; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label417 = value; }
        }

        internal virtual TextBox txtTotalRelief
        {
            get { return _txtTotalRelief; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtGrossTaxLiability_TextChanged);
                TextBox textBox = _txtTotalRelief;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtTotalRelief = value;
                textBox = _txtTotalRelief;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label420
        {
            get { return _Label420; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label420 = value; }
        }

        internal virtual TextBox txtNetTaxLiability
        {
            get { return _txtNetTaxLiability; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtNetTaxLiability_TextChanged);
                TextBox textBox = _txtNetTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtNetTaxLiability = value;
                textBox = _txtNetTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label421
        {
            get { return _Label421; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label421 = value; }
        }

        internal virtual Label Label422
        {
            get { return _Label422; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label422 = value; }
        }

        internal virtual Label Label423
        {
            get { return _Label423; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label423 = value; }
        }

        internal virtual Label Label410
        {
            get { return _Label410; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label410 = value; }
        }

        internal virtual TextBox txtGrossTaxLiability
        {
            get { return _txtGrossTaxLiability; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtGrossTaxLiability_TextChanged);
                TextBox textBox = _txtGrossTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtGrossTaxLiability = value;
                textBox = _txtGrossTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label386
        {
            get { return _Label386; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label386 = value; }
        }

        internal virtual TextBox txtEduCess
        {
            get { return _txtEduCess; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtEduCess = value; }
        }

        internal virtual Label Label392
        {
            get { return _Label392; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label392 = value; }
        }

        internal virtual TextBox txtSurcharge
        {
            get { return _txtSurcharge; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler surchargeHandler = new EventHandler(txtSurcharge_TextChanged);
                EventHandler surcharge25Handler = new EventHandler(txtSurcharge25_TextChanged);
                TextBox textBox = _txtSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged -= surchargeHandler;
                    textBox.TextChanged -= surcharge25Handler;
                }
                _txtSurcharge = value;
                textBox = _txtSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged += surchargeHandler;
                    textBox.TextChanged += surcharge25Handler;
                }
            }
        }

        internal virtual Label Label393
        {
            get { return _Label393; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label393 = value; }
        }

        internal virtual TextBox txtNormalRateTax
        {
            get { return _txtNormalRateTax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtNormalRateTax_TextChanged);
                TextBox textBox = _txtNormalRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtNormalRateTax = value;
                textBox = _txtNormalRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label398
        {
            get { return _Label398; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label398 = value; }
        }

        internal virtual TextBox txtTaxOnMaxMarginalRate
        {
            get { return _txtTaxOnMaxMarginalRate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTaxOnMaxMarginalRate_TextChanged);
                TextBox textBox = _txtTaxOnMaxMarginalRate;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtTaxOnMaxMarginalRate = value;
                textBox = _txtTaxOnMaxMarginalRate;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label399
        {
            get { return _Label399; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label399 = value; }
        }

        internal virtual Label Label405
        {
            get { return _Label405; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label405 = value; }
        }

        internal virtual Label Label406
        {
            get { return _Label406; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label406 = value; }
        }

        internal virtual Label Label407
        {
            get { return _Label407; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label407 = value; }
        }

        internal virtual TextBox txtSplRateTax
        {
            get { return _txtSplRateTax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtSplRateTax_TextChanged);
                TextBox textBox = _txtSplRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtSplRateTax = value;
                textBox = _txtSplRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtTaxOnAnonymousDonations
        {
            get { return _txtTaxOnAnonymousDonations; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler donationsHandler = new EventHandler(txtTaxOnAnonymousDonations_TextChanged);
                EventHandler rebateHandler = new EventHandler(txtRebate_TextChanged);
                TextBox textBox = _txtTaxOnAnonymousDonations;
                if (textBox != null)
                {
                    textBox.TextChanged -= donationsHandler;
                    textBox.TextChanged -= rebateHandler;
                }
                _txtTaxOnAnonymousDonations = value;
                textBox = _txtTaxOnAnonymousDonations;
                if (textBox != null)
                {
                    textBox.TextChanged += donationsHandler;
                    textBox.TextChanged += rebateHandler;
                }
            }
        }

        internal virtual TextBox txtRebate
        {
            get { return _txtRebate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtRebate = value; }
        }
    }
}
