namespace ElveTra
{
    public partial class frmITR7_26
    {
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2STCGDTAA")]
        private System.Windows.Forms.TextBox _txtT2STCGDTAA;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2STCGApp")]
        private System.Windows.Forms.TextBox _txtT2STCGApp;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2STCG30Per")]
        private System.Windows.Forms.TextBox _txtT2STCG30Per;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label790")]
        private System.Windows.Forms.Label _Label790;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label791")]
        private System.Windows.Forms.Label _Label791;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label792")]
        private System.Windows.Forms.Label _Label792;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label794")]
        private System.Windows.Forms.Label _Label794;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtt2GrossIncome")]
        private System.Windows.Forms.TextBox _txtt2GrossIncome;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtt2TotIncNotPart7And11Abv")]
        private System.Windows.Forms.TextBox _txtt2TotIncNotPart7And11Abv;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label795")]
        private System.Windows.Forms.Label _Label795;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtt2IncChrgbleMaxMarginalRates")]
        private System.Windows.Forms.TextBox _txtt2IncChrgbleMaxMarginalRates;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label796")]
        private System.Windows.Forms.Label _Label796;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtt2AggregateIncome")]
        private System.Windows.Forms.TextBox _txtt2AggregateIncome;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtt2IncChargeableTaxSplRates")]
        private System.Windows.Forms.TextBox _txtt2IncChargeableTaxSplRates;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label798")]
        private System.Windows.Forms.Label _Label798;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtt2CurrentYearLoss")]
        private System.Windows.Forms.TextBox _txtt2CurrentYearLoss;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtt2GrossTotalIncome")]
        private System.Windows.Forms.TextBox _txtt2GrossTotalIncome;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label800")]
        private System.Windows.Forms.Label _Label800;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2OS")]
        private System.Windows.Forms.TextBox _txtT2OS;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label801")]
        private System.Windows.Forms.Label _Label801;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label802")]
        private System.Windows.Forms.Label _Label802;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label803")]
        private System.Windows.Forms.Label _Label803;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label804")]
        private System.Windows.Forms.Label _Label804;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label805")]
        private System.Windows.Forms.Label _Label805;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label806")]
        private System.Windows.Forms.Label _Label806;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label807")]
        private System.Windows.Forms.Label _Label807;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label808")]
        private System.Windows.Forms.Label _Label808;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2STCG")]
        private System.Windows.Forms.TextBox _txtT2STCG;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtBt2IncomeFromHP")]
        private System.Windows.Forms.TextBox _txtBt2IncomeFromHP;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2LTCG")]
        private System.Windows.Forms.TextBox _txtT2LTCG;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2CG")]
        private System.Windows.Forms.TextBox _txtT2CG;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtt2ProfBusGain")]
        private System.Windows.Forms.TextBox _txtt2ProfBusGain;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtt2VoluntaryContributions")]
        private System.Windows.Forms.TextBox _txtt2VoluntaryContributions;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label787")]
        private System.Windows.Forms.Label _Label787;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label786")]
        private System.Windows.Forms.Label _Label786;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label799")]
        private System.Windows.Forms.Label _Label799;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotBalanceAmount")]
        private System.Windows.Forms.TextBox _txtTotBalanceAmount;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotAmountNotAppliedCurrAY")]
        private System.Windows.Forms.TextBox _txtTotAmountNotAppliedCurrAY;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotAmountAppliedCurrAY")]
        private System.Windows.Forms.TextBox _txtTotAmountAppliedCurrAY;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotAmountToBeApplied")]
        private System.Windows.Forms.TextBox _txtTotAmountToBeApplied;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotAmountAppliedPY")]
        private System.Windows.Forms.TextBox _txtTotAmountAppliedPY;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotInvestment_11_5_Other")]
        private System.Windows.Forms.TextBox _txtTotInvestment_11_5_Other;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotAmtDepositedBack")]
        private System.Windows.Forms.TextBox _txtTotAmtDepositedBack;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotAppliedPY")]
        private System.Windows.Forms.TextBox _txtTotAppliedPY;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotReceivedCorpus")]
        private System.Windows.Forms.TextBox _txtTotReceivedCorpus;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotOpeningBlc")]
        private System.Windows.Forms.TextBox _txtTotOpeningBlc;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtA2TotClosingBlc")]
        private System.Windows.Forms.TextBox _txtA2TotClosingBlc;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtA2TotRepayment")]
        private System.Windows.Forms.TextBox _txtA2TotRepayment;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtA2TotAppliedPY")]
        private System.Windows.Forms.TextBox _txtA2TotAppliedPY;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtA2TotLoanBorrow")]
        private System.Windows.Forms.TextBox _txtA2TotLoanBorrow;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtA2TotOpeningBlc")]
        private System.Windows.Forms.TextBox _txtA2TotOpeningBlc;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAccumulate14")]
        private System.Windows.Forms.TextBox _txtAccumulate14;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAccumulate15")]
        private System.Windows.Forms.TextBox _txtAccumulate15;
        [System.Runtime.CompilerServices.AccessedThroughProperty("lblITR7")]
        private System.Windows.Forms.Label _lblITR7;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cbo22provisionFlag")]
        private System.Windows.Forms.ComboBox _cbo22provisionFlag;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label2")]
        private System.Windows.Forms.Label _Label2;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage25")]
        private System.Windows.Forms.TabPage _TabPage25;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label73")]
        private System.Windows.Forms.Label _Label73;
        internal virtual System.Windows.Forms.TextBox txtT2STCGDTAA
        {
            get
            {
                return _txtT2STCGDTAA;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtT2STCG30Per_TextChanged;
                if (_txtT2STCGDTAA != null)
                {
                    _txtT2STCGDTAA.TextChanged -= eventHandler;
                }
                _txtT2STCGDTAA = value;
                if (_txtT2STCGDTAA != null)
                {
                    _txtT2STCGDTAA.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtT2STCGApp
        {
            get
            {
                return _txtT2STCGApp;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtT2STCG30Per_TextChanged;
                if (_txtT2STCGApp != null)
                {
                    _txtT2STCGApp.TextChanged -= eventHandler;
                }
                _txtT2STCGApp = value;
                if (_txtT2STCGApp != null)
                {
                    _txtT2STCGApp.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtT2STCG30Per
        {
            get
            {
                return _txtT2STCG30Per;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtT2STCG30Per_TextChanged;
                System.EventHandler eventHandler2 = txtT2STCG30Per_TextChanged;
                if (_txtT2STCG30Per != null)
                {
                    _txtT2STCG30Per.TextChanged -= eventHandler;
                    _txtT2STCG30Per.TextChanged -= eventHandler2;
                }
                _txtT2STCG30Per = value;
                if (_txtT2STCG30Per != null)
                {
                    _txtT2STCG30Per.TextChanged += eventHandler;
                    _txtT2STCG30Per.TextChanged += eventHandler2;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label790
        {
            get
            {
                return _Label790;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label790 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label791
        {
            get
            {
                return _Label791;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label791 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label792
        {
            get
            {
                return _Label792;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label792 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label794
        {
            get
            {
                return _Label794;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label794 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtt2GrossIncome
        {
            get
            {
                return _txtt2GrossIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtt2GrossIncome_TextChanged;
                if (_txtt2GrossIncome != null)
                {
                    _txtt2GrossIncome.TextChanged -= eventHandler;
                }
                _txtt2GrossIncome = value;
                if (_txtt2GrossIncome != null)
                {
                    _txtt2GrossIncome.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtt2TotIncNotPart7And11Abv
        {
            get
            {
                return _txtt2TotIncNotPart7And11Abv;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtt2TotIncNotPart7And11Abv_TextChanged;
                System.EventHandler eventHandler2 = txtt2TotIncNotPart7And11Abv_TextChanged;
                if (_txtt2TotIncNotPart7And11Abv != null)
                {
                    _txtt2TotIncNotPart7And11Abv.TextChanged -= eventHandler;
                    _txtt2TotIncNotPart7And11Abv.TextChanged -= eventHandler2;
                }
                _txtt2TotIncNotPart7And11Abv = value;
                if (_txtt2TotIncNotPart7And11Abv != null)
                {
                    _txtt2TotIncNotPart7And11Abv.TextChanged += eventHandler;
                    _txtt2TotIncNotPart7And11Abv.TextChanged += eventHandler2;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label795
        {
            get
            {
                return _Label795;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label795 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtt2IncChrgbleMaxMarginalRates
        {
            get
            {
                return _txtt2IncChrgbleMaxMarginalRates;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtt2IncChrgbleMaxMarginalRates = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label796
        {
            get
            {
                return _Label796;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label796 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtt2AggregateIncome
        {
            get
            {
                return _txtt2AggregateIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtt2AggregateIncome = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtt2IncChargeableTaxSplRates
        {
            get
            {
                return _txtt2IncChargeableTaxSplRates;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtt2GrossTotalIncome_TextChanged;
                if (_txtt2IncChargeableTaxSplRates != null)
                {
                    _txtt2IncChargeableTaxSplRates.TextChanged -= eventHandler;
                }
                _txtt2IncChargeableTaxSplRates = value;
                if (_txtt2IncChargeableTaxSplRates != null)
                {
                    _txtt2IncChargeableTaxSplRates.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label798
        {
            get
            {
                return _Label798;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label798 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtt2CurrentYearLoss
        {
            get
            {
                return _txtt2CurrentYearLoss;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtt2GrossIncome_TextChanged;
                if (_txtt2CurrentYearLoss != null)
                {
                    _txtt2CurrentYearLoss.TextChanged -= eventHandler;
                }
                _txtt2CurrentYearLoss = value;
                if (_txtt2CurrentYearLoss != null)
                {
                    _txtt2CurrentYearLoss.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtt2GrossTotalIncome
        {
            get
            {
                return _txtt2GrossTotalIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtt2GrossTotalIncome_TextChanged;
                if (_txtt2GrossTotalIncome != null)
                {
                    _txtt2GrossTotalIncome.TextChanged -= eventHandler;
                }
                _txtt2GrossTotalIncome = value;
                if (_txtt2GrossTotalIncome != null)
                {
                    _txtt2GrossTotalIncome.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label800
        {
            get
            {
                return _Label800;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label800 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtT2OS
        {
            get
            {
                return _txtT2OS;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtBt2IncomeFromHP_TextChanged;
                if (_txtT2OS != null)
                {
                    _txtT2OS.TextChanged -= eventHandler;
                }
                _txtT2OS = value;
                if (_txtT2OS != null)
                {
                    _txtT2OS.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label801
        {
            get
            {
                return _Label801;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label801 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label802
        {
            get
            {
                return _Label802;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label802 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label803
        {
            get
            {
                return _Label803;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label803 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label804
        {
            get
            {
                return _Label804;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label804 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label805
        {
            get
            {
                return _Label805;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label805 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label806
        {
            get
            {
                return _Label806;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label806 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label807
        {
            get
            {
                return _Label807;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label807 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label808
        {
            get
            {
                return _Label808;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label808 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtT2STCG
        {
            get
            {
                return _txtT2STCG;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtT2STCG_TextChanged;
                if (_txtT2STCG != null)
                {
                    _txtT2STCG.TextChanged -= eventHandler;
                }
                _txtT2STCG = value;
                if (_txtT2STCG != null)
                {
                    _txtT2STCG.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtBt2IncomeFromHP
        {
            get
            {
                return _txtBt2IncomeFromHP;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtBt2IncomeFromHP_TextChanged;
                if (_txtBt2IncomeFromHP != null)
                {
                    _txtBt2IncomeFromHP.TextChanged -= eventHandler;
                }
                _txtBt2IncomeFromHP = value;
                if (_txtBt2IncomeFromHP != null)
                {
                    _txtBt2IncomeFromHP.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtT2LTCG
        {
            get
            {
                return _txtT2LTCG;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtT2STCG_TextChanged;
                if (_txtT2LTCG != null)
                {
                    _txtT2LTCG.TextChanged -= eventHandler;
                }
                _txtT2LTCG = value;
                if (_txtT2LTCG != null)
                {
                    _txtT2LTCG.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtT2CG
        {
            get
            {
                return _txtT2CG;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtPartB2CGe_TextChanged;
                if (_txtT2CG != null)
                {
                    _txtT2CG.TextChanged -= eventHandler;
                }
                _txtT2CG = value;
                if (_txtT2CG != null)
                {
                    _txtT2CG.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtt2ProfBusGain
        {
            get
            {
                return _txtt2ProfBusGain;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtBt2IncomeFromHP_TextChanged;
                if (_txtt2ProfBusGain != null)
                {
                    _txtt2ProfBusGain.TextChanged -= eventHandler;
                }
                _txtt2ProfBusGain = value;
                if (_txtt2ProfBusGain != null)
                {
                    _txtt2ProfBusGain.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtt2VoluntaryContributions
        {
            get
            {
                return _txtt2VoluntaryContributions;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtt2TotIncNotPart7And11Abv_TextChanged;
                if (_txtt2VoluntaryContributions != null)
                {
                    _txtt2VoluntaryContributions.TextChanged -= eventHandler;
                }
                _txtt2VoluntaryContributions = value;
                if (_txtt2VoluntaryContributions != null)
                {
                    _txtt2VoluntaryContributions.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label787
        {
            get
            {
                return _Label787;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label787 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label786
        {
            get
            {
                return _Label786;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label786 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label799
        {
            get
            {
                return _Label799;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label799 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotBalanceAmount
        {
            get
            {
                return _txtTotBalanceAmount;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotBalanceAmount = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotAmountNotAppliedCurrAY
        {
            get
            {
                return _txtTotAmountNotAppliedCurrAY;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtTotAmountNotAppliedCurrAY_TextChanged;
                if (_txtTotAmountNotAppliedCurrAY != null)
                {
                    _txtTotAmountNotAppliedCurrAY.TextChanged -= eventHandler;
                }
                _txtTotAmountNotAppliedCurrAY = value;
                if (_txtTotAmountNotAppliedCurrAY != null)
                {
                    _txtTotAmountNotAppliedCurrAY.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotAmountAppliedCurrAY
        {
            get
            {
                return _txtTotAmountAppliedCurrAY;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAmountAppliedCurrAY = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotAmountToBeApplied
        {
            get
            {
                return _txtTotAmountToBeApplied;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAmountToBeApplied = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotAmountAppliedPY
        {
            get
            {
                return _txtTotAmountAppliedPY;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAmountAppliedPY = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotInvestment_11_5_Other
        {
            get
            {
                return _txtTotInvestment_11_5_Other;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtTotInvestment_11_5_Other_TextChanged;
                if (_txtTotInvestment_11_5_Other != null)
                {
                    _txtTotInvestment_11_5_Other.TextChanged -= eventHandler;
                }
                _txtTotInvestment_11_5_Other = value;
                if (_txtTotInvestment_11_5_Other != null)
                {
                    _txtTotInvestment_11_5_Other.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotAmtDepositedBack
        {
            get
            {
                return _txtTotAmtDepositedBack;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAmtDepositedBack = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotAppliedPY
        {
            get
            {
                return _txtTotAppliedPY;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAppliedPY = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotReceivedCorpus
        {
            get
            {
                return _txtTotReceivedCorpus;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotReceivedCorpus = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotOpeningBlc
        {
            get
            {
                return _txtTotOpeningBlc;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotOpeningBlc = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtA2TotClosingBlc
        {
            get
            {
                return _txtA2TotClosingBlc;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtA2TotClosingBlc = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtA2TotRepayment
        {
            get
            {
                return _txtA2TotRepayment;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtA2TotRepayment = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtA2TotAppliedPY
        {
            get
            {
                return _txtA2TotAppliedPY;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtA2TotAppliedPY = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtA2TotLoanBorrow
        {
            get
            {
                return _txtA2TotLoanBorrow;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtA2TotLoanBorrow = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtA2TotOpeningBlc
        {
            get
            {
                return _txtA2TotOpeningBlc;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtA2TotOpeningBlc = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtAccumulate14
        {
            get
            {
                return _txtAccumulate14;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAccumulate14 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtAccumulate15
        {
            get
            {
                return _txtAccumulate15;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtAccumulate15_TextChanged;
                if (_txtAccumulate15 != null)
                {
                    _txtAccumulate15.TextChanged -= eventHandler;
                }
                _txtAccumulate15 = value;
                if (_txtAccumulate15 != null)
                {
                    _txtAccumulate15.TextChanged += eventHandler;
                }
            }
        }
        internal virtual System.Windows.Forms.Label lblITR7
        {
            get
            {
                return _lblITR7;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblITR7 = value;
            }
        }
        internal virtual System.Windows.Forms.ComboBox cbo22provisionFlag
        {
            get
            {
                return _cbo22provisionFlag;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cbo22provisionFlag = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label2
        {
            get
            {
                return _Label2;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }
        internal virtual System.Windows.Forms.TabPage TabPage25
        {
            get
            {
                return _TabPage25;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage25 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label73
        {
            get
            {
                return _Label73;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label73 = value;
            }
        }
    }
}
