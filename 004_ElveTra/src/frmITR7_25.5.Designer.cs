using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_25 : global::System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label34 { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboAuditYesNo { get; set; }

        internal virtual System.Windows.Forms.Label Label208 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAccumulate8 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAccumulate7 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAccumulate6 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAccumulate5 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAccumulate2 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAccumulate9 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalInterestPayable { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotal30Perct { get; set; }

        internal virtual System.Windows.Forms.TextBox txtRentUnrealised { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalBalance { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTaxesPaidToLA { get; set; }

        private System.Windows.Forms.TextBox _txtTotalHousePropIncome;
        internal virtual System.Windows.Forms.TextBox txtTotalHousePropIncome
        {
            get
            {
                return _txtTotalHousePropIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new EventHandler(txtTotalHousePropIncome_TextChanged);
                var textBox = _txtTotalHousePropIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtTotalHousePropIncome = value;
                textBox = _txtTotalHousePropIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalBPlusC { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalAnnualLetableValue { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalHPIncome { get; set; }

        internal virtual System.Windows.Forms.Label Label538 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage13 { get; set; }

        internal virtual System.Windows.Forms.Label Label567 { get; set; }

        internal virtual System.Windows.Forms.Label Label563 { get; set; }

        private System.Windows.Forms.TextBox _txtCorpusFundDonationOther80G2b;
        internal virtual System.Windows.Forms.TextBox txtCorpusFundDonationOther80G2b
        {
            get
            {
                return _txtCorpusFundDonationOther80G2b;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new EventHandler(txtCorpusFundDonationUS80G2b_TextChanged);
                var textBox = _txtCorpusFundDonationOther80G2b;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtCorpusFundDonationOther80G2b = value;
                textBox = _txtCorpusFundDonationOther80G2b;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label564 { get; set; }

        private System.Windows.Forms.TextBox _txtVoluntaryContriFund;
        internal virtual System.Windows.Forms.TextBox txtVoluntaryContriFund
        {
            get
            {
                return _txtVoluntaryContriFund;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new EventHandler(txtVoluntaryContriFund_TextChanged);
                var textBox = _txtVoluntaryContriFund;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtVoluntaryContriFund = value;
                textBox = _txtVoluntaryContriFund;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label565 { get; set; }

        internal virtual System.Windows.Forms.Label Label566 { get; set; }

        internal virtual System.Windows.Forms.Label Label573 { get; set; }

        private System.Windows.Forms.TextBox _txtAnonymousAggregateInc;
        internal virtual System.Windows.Forms.TextBox txtAnonymousAggregateInc
        {
            get
            {
                return _txtAnonymousAggregateInc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new EventHandler(txtAnonymousAggregateInc_TextChanged);
                var textBox = _txtAnonymousAggregateInc;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtAnonymousAggregateInc = value;
                textBox = _txtAnonymousAggregateInc;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label574 { get; set; }

        private System.Windows.Forms.TextBox _txtDonationRcvd;
        internal virtual System.Windows.Forms.TextBox txtDonationRcvd
        {
            get
            {
                return _txtDonationRcvd;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new EventHandler(txtAnonymousAggregateInc_TextChanged);
                var eventHandler1 = new EventHandler(txtDonationRcvd_TextChanged);
                var textBox = _txtDonationRcvd;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                    textBox.TextChanged -= eventHandler1;
                }

                _txtDonationRcvd = value;
                textBox = _txtDonationRcvd;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                    textBox.TextChanged += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label575 { get; set; }

        internal virtual System.Windows.Forms.Label Label576 { get; set; }

        internal virtual System.Windows.Forms.Label Label572 { get; set; }

        internal virtual System.Windows.Forms.Label Label568 { get; set; }

        private System.Windows.Forms.TextBox _txtFCorpusFundDonationOther80G2b;
        internal virtual System.Windows.Forms.TextBox txtFCorpusFundDonationOther80G2b
        {
            get
            {
                return _txtFCorpusFundDonationOther80G2b;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new EventHandler(txtFCorpusFundDonationOther80G2b_TextChanged);
                var textBox = _txtFCorpusFundDonationOther80G2b;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtFCorpusFundDonationOther80G2b = value;
                textBox = _txtFCorpusFundDonationOther80G2b;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtFOtherThanCorpusFund;
        internal virtual System.Windows.Forms.TextBox txtFOtherThanCorpusFund
        {
            get
            {
                return _txtFOtherThanCorpusFund;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new EventHandler(txtFOtherThanCorpusFund_TextChanged);
                var textBox = _txtFOtherThanCorpusFund;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtFOtherThanCorpusFund = value;
                textBox = _txtFOtherThanCorpusFund;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label570 { get; set; }

        internal virtual System.Windows.Forms.Label Label571 { get; set; }

        private System.Windows.Forms.TextBox _txtDonationChargable;
        internal virtual System.Windows.Forms.TextBox txtDonationChargable
        {
            get
            {
                return _txtDonationChargable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new EventHandler(txtAnonymousAggregateInc_TextChanged);
                var eventHandler1 = new EventHandler(txtDonationChargable_TextChanged);
                var textBox = _txtDonationChargable;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                    textBox.TextChanged -= eventHandler1;
                }

                _txtDonationChargable = value;
                textBox = _txtDonationChargable;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                    textBox.TextChanged += eventHandler1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtTotalContriFund;
        internal virtual System.Windows.Forms.TextBox txtTotalContriFund
        {
            get
            {
                return _txtTotalContriFund;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new EventHandler(txtTotalContriFund_TextChanged);
                var textBox = _txtTotalContriFund;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtTotalContriFund = value;
                textBox = _txtTotalContriFund;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtForeignContriFund;
        internal virtual System.Windows.Forms.TextBox txtForeignContriFund
        {
            get
            {
                return _txtForeignContriFund;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new EventHandler(txtVoluntaryContriFund_TextChanged);
                var textBox = _txtForeignContriFund;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtForeignContriFund = value;
                textBox = _txtForeignContriFund;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label578 { get; set; }

        internal virtual System.Windows.Forms.Label Label577 { get; set; }

        internal virtual System.Windows.Forms.Label Label580 { get; set; }

        internal virtual System.Windows.Forms.Label Label579 { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboOA { get; set; }

        private FarPoint.Win.Spread.FpSpread _sprBusinessActivity;
        internal virtual FarPoint.Win.Spread.FpSpread sprBusinessActivity
        {
            get
            {
                return _sprBusinessActivity;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var editorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprBusinessActivity_ComboCloseUp);
                var mouseEventHandler = new MouseEventHandler(sprBusinessActivity_MouseDown);
                var advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprBusinessActivity_Advance);
                var fpSpread = _sprBusinessActivity;
                if (fpSpread is object)
                {
                    fpSpread.ComboCloseUp -= editorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown -= mouseEventHandler;
                    fpSpread.Advance -= advanceEventHandler;
                }

                _sprBusinessActivity = value;
                fpSpread = _sprBusinessActivity;
                if (fpSpread is object)
                {
                    fpSpread.ComboCloseUp += editorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown += mouseEventHandler;
                    fpSpread.Advance += advanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label584 { get; set; }

        internal virtual System.Windows.Forms.Label Label583 { get; set; }

        internal virtual System.Windows.Forms.Label Label582 { get; set; }

        internal virtual System.Windows.Forms.Label Label581 { get; set; }

        internal virtual System.Windows.Forms.Label Label589 { get; set; }

        internal virtual System.Windows.Forms.Label Label585 { get; set; }

        internal virtual System.Windows.Forms.Label Label586 { get; set; }

        internal virtual System.Windows.Forms.Label Label587 { get; set; }

        internal virtual System.Windows.Forms.Label Label588 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtEffectOnProfitLoss { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboStockValuation { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboFinishedGoods { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboRawMaterial { get; set; }

        internal virtual System.Windows.Forms.TextBox txtEffectOnProfit { get; set; }
    }
}
