using System;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label _Label34;
        private System.Windows.Forms.ComboBox _cboAuditYesNo;
        private System.Windows.Forms.Label _Label208;
        private System.Windows.Forms.TextBox _txtAccumulate8;
        private System.Windows.Forms.TextBox _txtAccumulate7;
        private System.Windows.Forms.TextBox _txtAccumulate6;
        private System.Windows.Forms.TextBox _txtAccumulate5;
        private System.Windows.Forms.TextBox _txtAccumulate2;
        private System.Windows.Forms.TextBox _txtAccumulate9;
        private System.Windows.Forms.TextBox _txtTotalInterestPayable;
        private System.Windows.Forms.TextBox _txtTotal30Perct;
        private System.Windows.Forms.TextBox _txtRentUnrealised;
        private System.Windows.Forms.TextBox _txtTotalBalance;
        private System.Windows.Forms.TextBox _txtTaxesPaidToLA;
        private System.Windows.Forms.TextBox _txtTotalHousePropIncome;
        private System.Windows.Forms.TextBox _txtTotalBPlusC;
        private System.Windows.Forms.TextBox _txtTotalAnnualLetableValue;
        private System.Windows.Forms.TextBox _txtTotalHPIncome;
        private System.Windows.Forms.Label _Label538;
        private System.Windows.Forms.TabPage _TabPage13;
        private System.Windows.Forms.Label _Label567;
        private System.Windows.Forms.Label _Label563;
        private System.Windows.Forms.TextBox _txtCorpusFundDonationOther80G2b;
        private System.Windows.Forms.Label _Label564;
        private System.Windows.Forms.TextBox _txtVoluntaryContriFund;
        private System.Windows.Forms.Label _Label565;
        private System.Windows.Forms.Label _Label566;
        private System.Windows.Forms.Label _Label573;
        private System.Windows.Forms.TextBox _txtAnonymousAggregateInc;
        private System.Windows.Forms.Label _Label574;
        private System.Windows.Forms.TextBox _txtDonationRcvd;
        private System.Windows.Forms.Label _Label575;
        private System.Windows.Forms.Label _Label576;
        private System.Windows.Forms.Label _Label572;
        private System.Windows.Forms.Label _Label568;
        private System.Windows.Forms.TextBox _txtFCorpusFundDonationOther80G2b;
        private System.Windows.Forms.TextBox _txtFOtherThanCorpusFund;
        private System.Windows.Forms.Label _Label570;
        private System.Windows.Forms.Label _Label571;
        private System.Windows.Forms.TextBox _txtDonationChargable;
        private System.Windows.Forms.TextBox _txtTotalContriFund;
        private System.Windows.Forms.TextBox _txtForeignContriFund;
        private System.Windows.Forms.Label _Label578;
        private System.Windows.Forms.Label _Label577;
        private System.Windows.Forms.Label _Label580;
        private System.Windows.Forms.Label _Label579;
        private System.Windows.Forms.ComboBox _cboOA;
        private FarPoint.Win.Spread.FpSpread _sprBusinessActivity;
        private FarPoint.Win.Spread.SheetView _sprBusinessActivity_Sheet1;
        private System.Windows.Forms.Label _Label584;
        private System.Windows.Forms.Label _Label583;
        private System.Windows.Forms.Label _Label582;
        private System.Windows.Forms.Label _Label581;
        private System.Windows.Forms.Label _Label589;
        private System.Windows.Forms.Label _Label585;
        private System.Windows.Forms.Label _Label586;
        private System.Windows.Forms.Label _Label587;
        private System.Windows.Forms.Label _Label588;
        private System.Windows.Forms.TextBox _txtEffectOnProfitLoss;
        private System.Windows.Forms.ComboBox _cboStockValuation;
        private System.Windows.Forms.ComboBox _cboFinishedGoods;
        private System.Windows.Forms.ComboBox _cboRawMaterial;
        private System.Windows.Forms.TextBox _txtEffectOnProfit;

        internal virtual System.Windows.Forms.Label Label34
        {
            get
            {
                return _Label34;
            }

            set
            {
                _Label34 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboAuditYesNo
        {
            get
            {
                return _cboAuditYesNo;
            }

            set
            {
                _cboAuditYesNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label208
        {
            get
            {
                return _Label208;
            }

            set
            {
                _Label208 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate8
        {
            get
            {
                return _txtAccumulate8;
            }

            set
            {
                _txtAccumulate8 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate7
        {
            get
            {
                return _txtAccumulate7;
            }

            set
            {
                _txtAccumulate7 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate6
        {
            get
            {
                return _txtAccumulate6;
            }

            set
            {
                _txtAccumulate6 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate5
        {
            get
            {
                return _txtAccumulate5;
            }

            set
            {
                _txtAccumulate5 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate2
        {
            get
            {
                return _txtAccumulate2;
            }

            set
            {
                _txtAccumulate2 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate9
        {
            get
            {
                return _txtAccumulate9;
            }

            set
            {
                _txtAccumulate9 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalInterestPayable
        {
            get
            {
                return _txtTotalInterestPayable;
            }

            set
            {
                _txtTotalInterestPayable = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotal30Perct
        {
            get
            {
                return _txtTotal30Perct;
            }

            set
            {
                _txtTotal30Perct = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRentUnrealised
        {
            get
            {
                return _txtRentUnrealised;
            }

            set
            {
                _txtRentUnrealised = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalBalance
        {
            get
            {
                return _txtTotalBalance;
            }

            set
            {
                _txtTotalBalance = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxesPaidToLA
        {
            get
            {
                return _txtTaxesPaidToLA;
            }

            set
            {
                _txtTaxesPaidToLA = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalHousePropIncome
        {
            get
            {
                return _txtTotalHousePropIncome;
            }

            set
            {
                EventHandler eventHandler = txtTotalHousePropIncome_TextChanged;
                if (_txtTotalHousePropIncome != null)
                {
                    _txtTotalHousePropIncome.TextChanged -= eventHandler;
                }

                _txtTotalHousePropIncome = value;
                if (_txtTotalHousePropIncome != null)
                {
                    _txtTotalHousePropIncome.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalBPlusC
        {
            get
            {
                return _txtTotalBPlusC;
            }

            set
            {
                _txtTotalBPlusC = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalAnnualLetableValue
        {
            get
            {
                return _txtTotalAnnualLetableValue;
            }

            set
            {
                _txtTotalAnnualLetableValue = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalHPIncome
        {
            get
            {
                return _txtTotalHPIncome;
            }

            set
            {
                _txtTotalHPIncome = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label538
        {
            get
            {
                return _Label538;
            }

            set
            {
                _Label538 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage13
        {
            get
            {
                return _TabPage13;
            }

            set
            {
                _TabPage13 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label567
        {
            get
            {
                return _Label567;
            }

            set
            {
                _Label567 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label563
        {
            get
            {
                return _Label563;
            }

            set
            {
                _Label563 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCorpusFundDonationOther80G2b
        {
            get
            {
                return _txtCorpusFundDonationOther80G2b;
            }

            set
            {
                EventHandler eventHandler = txtCorpusFundDonationUS80G2b_TextChanged;
                if (_txtCorpusFundDonationOther80G2b != null)
                {
                    _txtCorpusFundDonationOther80G2b.TextChanged -= eventHandler;
                }

                _txtCorpusFundDonationOther80G2b = value;
                if (_txtCorpusFundDonationOther80G2b != null)
                {
                    _txtCorpusFundDonationOther80G2b.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label564
        {
            get
            {
                return _Label564;
            }

            set
            {
                _Label564 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtVoluntaryContriFund
        {
            get
            {
                return _txtVoluntaryContriFund;
            }

            set
            {
                EventHandler eventHandler = txtVoluntaryContriFund_TextChanged;
                if (_txtVoluntaryContriFund != null)
                {
                    _txtVoluntaryContriFund.TextChanged -= eventHandler;
                }

                _txtVoluntaryContriFund = value;
                if (_txtVoluntaryContriFund != null)
                {
                    _txtVoluntaryContriFund.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label565
        {
            get
            {
                return _Label565;
            }

            set
            {
                _Label565 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label566
        {
            get
            {
                return _Label566;
            }

            set
            {
                _Label566 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label573
        {
            get
            {
                return _Label573;
            }

            set
            {
                _Label573 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAnonymousAggregateInc
        {
            get
            {
                return _txtAnonymousAggregateInc;
            }

            set
            {
                EventHandler eventHandler = txtAnonymousAggregateInc_TextChanged;
                if (_txtAnonymousAggregateInc != null)
                {
                    _txtAnonymousAggregateInc.TextChanged -= eventHandler;
                }

                _txtAnonymousAggregateInc = value;
                if (_txtAnonymousAggregateInc != null)
                {
                    _txtAnonymousAggregateInc.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label574
        {
            get
            {
                return _Label574;
            }

            set
            {
                _Label574 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDonationRcvd
        {
            get
            {
                return _txtDonationRcvd;
            }

            set
            {
                EventHandler eventHandler = txtAnonymousAggregateInc_TextChanged;
                EventHandler eventHandler1 = txtDonationRcvd_TextChanged;
                if (_txtDonationRcvd != null)
                {
                    _txtDonationRcvd.TextChanged -= eventHandler;
                    _txtDonationRcvd.TextChanged -= eventHandler1;
                }

                _txtDonationRcvd = value;
                if (_txtDonationRcvd != null)
                {
                    _txtDonationRcvd.TextChanged += eventHandler;
                    _txtDonationRcvd.TextChanged += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label575
        {
            get
            {
                return _Label575;
            }

            set
            {
                _Label575 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label576
        {
            get
            {
                return _Label576;
            }

            set
            {
                _Label576 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label572
        {
            get
            {
                return _Label572;
            }

            set
            {
                _Label572 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label568
        {
            get
            {
                return _Label568;
            }

            set
            {
                _Label568 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFCorpusFundDonationOther80G2b
        {
            get
            {
                return _txtFCorpusFundDonationOther80G2b;
            }

            set
            {
                EventHandler eventHandler = txtFCorpusFundDonationOther80G2b_TextChanged;
                if (_txtFCorpusFundDonationOther80G2b != null)
                {
                    _txtFCorpusFundDonationOther80G2b.TextChanged -= eventHandler;
                }

                _txtFCorpusFundDonationOther80G2b = value;
                if (_txtFCorpusFundDonationOther80G2b != null)
                {
                    _txtFCorpusFundDonationOther80G2b.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFOtherThanCorpusFund
        {
            get
            {
                return _txtFOtherThanCorpusFund;
            }

            set
            {
                EventHandler eventHandler = txtFOtherThanCorpusFund_TextChanged;
                if (_txtFOtherThanCorpusFund != null)
                {
                    _txtFOtherThanCorpusFund.TextChanged -= eventHandler;
                }

                _txtFOtherThanCorpusFund = value;
                if (_txtFOtherThanCorpusFund != null)
                {
                    _txtFOtherThanCorpusFund.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label570
        {
            get
            {
                return _Label570;
            }

            set
            {
                _Label570 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label571
        {
            get
            {
                return _Label571;
            }

            set
            {
                _Label571 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDonationChargable
        {
            get
            {
                return _txtDonationChargable;
            }

            set
            {
                EventHandler eventHandler = txtAnonymousAggregateInc_TextChanged;
                EventHandler eventHandler1 = txtDonationChargable_TextChanged;
                if (_txtDonationChargable != null)
                {
                    _txtDonationChargable.TextChanged -= eventHandler;
                    _txtDonationChargable.TextChanged -= eventHandler1;
                }

                _txtDonationChargable = value;
                if (_txtDonationChargable != null)
                {
                    _txtDonationChargable.TextChanged += eventHandler;
                    _txtDonationChargable.TextChanged += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalContriFund
        {
            get
            {
                return _txtTotalContriFund;
            }

            set
            {
                EventHandler eventHandler = txtTotalContriFund_TextChanged;
                if (_txtTotalContriFund != null)
                {
                    _txtTotalContriFund.TextChanged -= eventHandler;
                }

                _txtTotalContriFund = value;
                if (_txtTotalContriFund != null)
                {
                    _txtTotalContriFund.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtForeignContriFund
        {
            get
            {
                return _txtForeignContriFund;
            }

            set
            {
                EventHandler eventHandler = txtVoluntaryContriFund_TextChanged;
                if (_txtForeignContriFund != null)
                {
                    _txtForeignContriFund.TextChanged -= eventHandler;
                }

                _txtForeignContriFund = value;
                if (_txtForeignContriFund != null)
                {
                    _txtForeignContriFund.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label578
        {
            get
            {
                return _Label578;
            }

            set
            {
                _Label578 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label577
        {
            get
            {
                return _Label577;
            }

            set
            {
                _Label577 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label580
        {
            get
            {
                return _Label580;
            }

            set
            {
                _Label580 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label579
        {
            get
            {
                return _Label579;
            }

            set
            {
                _Label579 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboOA
        {
            get
            {
                return _cboOA;
            }

            set
            {
                _cboOA = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBusinessActivity
        {
            get
            {
                return _sprBusinessActivity;
            }

            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = sprBusinessActivity_ComboCloseUp;
                System.Windows.Forms.MouseEventHandler eventHandler1 = sprBusinessActivity_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler2 = sprBusinessActivity_Advance;
                if (_sprBusinessActivity != null)
                {
                    _sprBusinessActivity.ComboCloseUp -= eventHandler;
                    _sprBusinessActivity.MouseDown -= eventHandler1;
                    _sprBusinessActivity.Advance -= eventHandler2;
                }

                _sprBusinessActivity = value;
                if (_sprBusinessActivity != null)
                {
                    _sprBusinessActivity.ComboCloseUp += eventHandler;
                    _sprBusinessActivity.MouseDown += eventHandler1;
                    _sprBusinessActivity.Advance += eventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1
        {
            get
            {
                return _sprBusinessActivity_Sheet1;
            }

            set
            {
                _sprBusinessActivity_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label584
        {
            get
            {
                return _Label584;
            }

            set
            {
                _Label584 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label583
        {
            get
            {
                return _Label583;
            }

            set
            {
                _Label583 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label582
        {
            get
            {
                return _Label582;
            }

            set
            {
                _Label582 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label581
        {
            get
            {
                return _Label581;
            }

            set
            {
                _Label581 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label589
        {
            get
            {
                return _Label589;
            }

            set
            {
                _Label589 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label585
        {
            get
            {
                return _Label585;
            }

            set
            {
                _Label585 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label586
        {
            get
            {
                return _Label586;
            }

            set
            {
                _Label586 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label587
        {
            get
            {
                return _Label587;
            }

            set
            {
                _Label587 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label588
        {
            get
            {
                return _Label588;
            }

            set
            {
                _Label588 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtEffectOnProfitLoss
        {
            get
            {
                return _txtEffectOnProfitLoss;
            }

            set
            {
                _txtEffectOnProfitLoss = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboStockValuation
        {
            get
            {
                return _cboStockValuation;
            }

            set
            {
                _cboStockValuation = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboFinishedGoods
        {
            get
            {
                return _cboFinishedGoods;
            }

            set
            {
                _cboFinishedGoods = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboRawMaterial
        {
            get
            {
                return _cboRawMaterial;
            }

            set
            {
                _cboRawMaterial = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtEffectOnProfit
        {
            get
            {
                return _txtEffectOnProfit;
            }

            set
            {
                _txtEffectOnProfit = value;
            }
        }
    }
}
