using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{

    public partial class frmITR7U_24 : Form
    {
        private TextBox _txtTotalHousePropIncome;
        private TextBox _txtCorpusFundDonationOther80G2b;
        private TextBox _txtVoluntaryContriFund;
        private TextBox _txtAnonymousAggregateInc;
        private TextBox _txtDonationRcvd;
        private TextBox _txtFCorpusFundDonationOther80G2b;
        private TextBox _txtFOtherThanCorpusFund;
        private TextBox _txtDonationChargable;
        private TextBox _txtTotalContriFund;
        private TextBox _txtForeignContriFund;
        private FpSpread _sprBusinessActivity;

        internal virtual Label Label34 { get; set; }

        internal virtual ComboBox cboAuditYesNo { get; set; }

        internal virtual Label Label208 { get; set; }

        internal virtual TextBox txtAccumulate8 { get; set; }

        internal virtual TextBox txtAccumulate7 { get; set; }

        internal virtual TextBox txtAccumulate6 { get; set; }

        internal virtual TextBox txtAccumulate5 { get; set; }

        internal virtual TextBox txtAccumulate2 { get; set; }

        internal virtual TextBox txtAccumulate9 { get; set; }

        internal virtual TextBox txtTotalInterestPayable { get; set; }

        internal virtual TextBox txtTotal30Perct { get; set; }

        internal virtual TextBox txtRentUnrealised { get; set; }

        internal virtual TextBox txtTotalBalance { get; set; }

        internal virtual TextBox txtTaxesPaidToLA { get; set; }

        internal virtual TextBox txtTotalHousePropIncome
        {
            get { return _txtTotalHousePropIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = txtTotalHousePropIncome_TextChanged;
                if (_txtTotalHousePropIncome != null)
                {
                    _txtTotalHousePropIncome.TextChanged -= textChanged;
                }
                _txtTotalHousePropIncome = value;
                if (_txtTotalHousePropIncome != null)
                {
                    _txtTotalHousePropIncome.TextChanged += textChanged;
                }
            }
        }

        internal virtual TextBox txtTotalBPlusC { get; set; }

        internal virtual TextBox txtTotalAnnualLetableValue { get; set; }

        internal virtual TextBox txtTotalHPIncome { get; set; }

        internal virtual Label Label538 { get; set; }

        internal virtual TabPage TabPage13 { get; set; }

        internal virtual Label Label567 { get; set; }

        internal virtual Label Label563 { get; set; }

        internal virtual TextBox txtCorpusFundDonationOther80G2b
        {
            get { return _txtCorpusFundDonationOther80G2b; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = txtCorpusFundDonationUS80G2b_TextChanged;
                if (_txtCorpusFundDonationOther80G2b != null)
                {
                    _txtCorpusFundDonationOther80G2b.TextChanged -= textChanged;
                }
                _txtCorpusFundDonationOther80G2b = value;
                if (_txtCorpusFundDonationOther80G2b != null)
                {
                    _txtCorpusFundDonationOther80G2b.TextChanged += textChanged;
                }
            }
        }

        internal virtual Label Label564 { get; set; }

        internal virtual TextBox txtVoluntaryContriFund
        {
            get { return _txtVoluntaryContriFund; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = txtVoluntaryContriFund_TextChanged;
                if (_txtVoluntaryContriFund != null)
                {
                    _txtVoluntaryContriFund.TextChanged -= textChanged;
                }
                _txtVoluntaryContriFund = value;
                if (_txtVoluntaryContriFund != null)
                {
                    _txtVoluntaryContriFund.TextChanged += textChanged;
                }
            }
        }

        internal virtual Label Label565 { get; set; }

        internal virtual Label Label566 { get; set; }

        internal virtual Label Label573 { get; set; }

        internal virtual TextBox txtAnonymousAggregateInc
        {
            get { return _txtAnonymousAggregateInc; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = txtAnonymousAggregateInc_TextChanged;
                if (_txtAnonymousAggregateInc != null)
                {
                    _txtAnonymousAggregateInc.TextChanged -= textChanged;
                }
                _txtAnonymousAggregateInc = value;
                if (_txtAnonymousAggregateInc != null)
                {
                    _txtAnonymousAggregateInc.TextChanged += textChanged;
                }
            }
        }

        internal virtual Label Label574 { get; set; }

        internal virtual TextBox txtDonationRcvd
        {
            get { return _txtDonationRcvd; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler anonymousChanged = txtAnonymousAggregateInc_TextChanged;
                EventHandler textChanged = txtDonationRcvd_TextChanged;
                if (_txtDonationRcvd != null)
                {
                    _txtDonationRcvd.TextChanged -= anonymousChanged;
                    _txtDonationRcvd.TextChanged -= textChanged;
                }
                _txtDonationRcvd = value;
                if (_txtDonationRcvd != null)
                {
                    _txtDonationRcvd.TextChanged += anonymousChanged;
                    _txtDonationRcvd.TextChanged += textChanged;
                }
            }
        }

        internal virtual Label Label575 { get; set; }

        internal virtual Label Label576 { get; set; }

        internal virtual Label Label572 { get; set; }

        internal virtual Label Label568 { get; set; }

        internal virtual TextBox txtFCorpusFundDonationOther80G2b
        {
            get { return _txtFCorpusFundDonationOther80G2b; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = txtFCorpusFundDonationOther80G2b_TextChanged;
                if (_txtFCorpusFundDonationOther80G2b != null)
                {
                    _txtFCorpusFundDonationOther80G2b.TextChanged -= textChanged;
                }
                _txtFCorpusFundDonationOther80G2b = value;
                if (_txtFCorpusFundDonationOther80G2b != null)
                {
                    _txtFCorpusFundDonationOther80G2b.TextChanged += textChanged;
                }
            }
        }

        internal virtual TextBox txtFOtherThanCorpusFund
        {
            get { return _txtFOtherThanCorpusFund; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = txtFOtherThanCorpusFund_TextChanged;
                if (_txtFOtherThanCorpusFund != null)
                {
                    _txtFOtherThanCorpusFund.TextChanged -= textChanged;
                }
                _txtFOtherThanCorpusFund = value;
                if (_txtFOtherThanCorpusFund != null)
                {
                    _txtFOtherThanCorpusFund.TextChanged += textChanged;
                }
            }
        }

        internal virtual Label Label570 { get; set; }

        internal virtual Label Label571 { get; set; }

        internal virtual TextBox txtDonationChargable
        {
            get { return _txtDonationChargable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler anonymousChanged = txtAnonymousAggregateInc_TextChanged;
                EventHandler textChanged = txtDonationChargable_TextChanged;
                if (_txtDonationChargable != null)
                {
                    _txtDonationChargable.TextChanged -= anonymousChanged;
                    _txtDonationChargable.TextChanged -= textChanged;
                }
                _txtDonationChargable = value;
                if (_txtDonationChargable != null)
                {
                    _txtDonationChargable.TextChanged += anonymousChanged;
                    _txtDonationChargable.TextChanged += textChanged;
                }
            }
        }

        internal virtual TextBox txtTotalContriFund
        {
            get { return _txtTotalContriFund; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = txtTotalContriFund_TextChanged;
                if (_txtTotalContriFund != null)
                {
                    _txtTotalContriFund.TextChanged -= textChanged;
                }
                _txtTotalContriFund = value;
                if (_txtTotalContriFund != null)
                {
                    _txtTotalContriFund.TextChanged += textChanged;
                }
            }
        }

        internal virtual TextBox txtForeignContriFund
        {
            get { return _txtForeignContriFund; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = txtVoluntaryContriFund_TextChanged;
                if (_txtForeignContriFund != null)
                {
                    _txtForeignContriFund.TextChanged -= textChanged;
                }
                _txtForeignContriFund = value;
                if (_txtForeignContriFund != null)
                {
                    _txtForeignContriFund.TextChanged += textChanged;
                }
            }
        }

        internal virtual Label Label578 { get; set; }

        internal virtual Label Label577 { get; set; }

        internal virtual Label Label580 { get; set; }

        internal virtual Label Label579 { get; set; }

        internal virtual ComboBox cboOA { get; set; }

        internal virtual FpSpread sprBusinessActivity
        {
            get { return _sprBusinessActivity; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EditorNotifyEventHandler comboCloseUp = sprBusinessActivity_ComboCloseUp;
                MouseEventHandler mouseDown = sprBusinessActivity_MouseDown;
                AdvanceEventHandler advance = sprBusinessActivity_Advance;
                if (_sprBusinessActivity != null)
                {
                    _sprBusinessActivity.ComboCloseUp -= comboCloseUp;
                    ((Control)_sprBusinessActivity).MouseDown -= mouseDown;
                    _sprBusinessActivity.Advance -= advance;
                }
                _sprBusinessActivity = value;
                if (_sprBusinessActivity != null)
                {
                    _sprBusinessActivity.ComboCloseUp += comboCloseUp;
                    ((Control)_sprBusinessActivity).MouseDown += mouseDown;
                    _sprBusinessActivity.Advance += advance;
                }
            }
        }

        internal virtual SheetView sprBusinessActivity_Sheet1 { get; set; }

        internal virtual Label Label584 { get; set; }

        internal virtual Label Label583 { get; set; }

        internal virtual Label Label582 { get; set; }

        internal virtual Label Label581 { get; set; }

        internal virtual Label Label589 { get; set; }

        internal virtual Label Label585 { get; set; }

        internal virtual Label Label586 { get; set; }

        internal virtual Label Label587 { get; set; }

        internal virtual Label Label588 { get; set; }

        internal virtual TextBox txtEffectOnProfitLoss { get; set; }

        internal virtual ComboBox cboStockValuation { get; set; }

        internal virtual ComboBox cboFinishedGoods { get; set; }

        internal virtual ComboBox cboRawMaterial { get; set; }

        internal virtual TextBox txtEffectOnProfit { get; set; }
    }
}
