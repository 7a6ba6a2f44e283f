namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTILTCG20Per")]
        private System.Windows.Forms.TextBox _txtTILTCG20Per;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label784")]
        private System.Windows.Forms.Label _Label784;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTILTCG10Per")]
        private System.Windows.Forms.TextBox _txtTILTCG10Per;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label783")]
        private System.Windows.Forms.Label _Label783;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label810")]
        private System.Windows.Forms.Label _Label810;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2LTCGDTAA")]
        private System.Windows.Forms.TextBox _txtT2LTCGDTAA;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label382")]
        private System.Windows.Forms.Label _Label382;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2LTCG20Per")]
        private System.Windows.Forms.TextBox _txtT2LTCG20Per;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label788")]
        private System.Windows.Forms.Label _Label788;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2LTCG10Per")]
        private System.Windows.Forms.TextBox _txtT2LTCG10Per;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label789")]
        private System.Windows.Forms.Label _Label789;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2STCGDTAA")]
        private System.Windows.Forms.TextBox _txtT2STCGDTAA;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2STCGApp")]
        private System.Windows.Forms.TextBox _txtT2STCGApp;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2STCG30Per")]
        private System.Windows.Forms.TextBox _txtT2STCG30Per;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtT2STCG15Per")]
        private System.Windows.Forms.TextBox _txtT2STCG15Per;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label790")]
        private System.Windows.Forms.Label _Label790;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label791")]
        private System.Windows.Forms.Label _Label791;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label792")]
        private System.Windows.Forms.Label _Label792;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label793")]
        private System.Windows.Forms.Label _Label793;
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

        internal virtual System.Windows.Forms.TextBox txtTILTCG20Per
        {
            get
            {
                return _txtTILTCG20Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtTILTCG10Per_TextChanged;
                if (_txtTILTCG20Per is object)
                {
                    _txtTILTCG20Per.TextChanged -= obj;
                }

                _txtTILTCG20Per = value;
                if (_txtTILTCG20Per is object)
                {
                    _txtTILTCG20Per.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label784
        {
            get
            {
                return _Label784;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label784 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTILTCG10Per
        {
            get
            {
                return _txtTILTCG10Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtTILTCG10Per_TextChanged;
                if (_txtTILTCG10Per is object)
                {
                    _txtTILTCG10Per.TextChanged -= obj;
                }

                _txtTILTCG10Per = value;
                if (_txtTILTCG10Per is object)
                {
                    _txtTILTCG10Per.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label783
        {
            get
            {
                return _Label783;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label783 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label810
        {
            get
            {
                return _Label810;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label810 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtT2LTCGDTAA
        {
            get
            {
                return _txtT2LTCGDTAA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtT2LTCGDTAA_TextChanged;
                if (_txtT2LTCGDTAA is object)
                {
                    _txtT2LTCGDTAA.TextChanged -= obj;
                }

                _txtT2LTCGDTAA = value;
                if (_txtT2LTCGDTAA is object)
                {
                    _txtT2LTCGDTAA.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label382
        {
            get
            {
                return _Label382;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label382 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtT2LTCG20Per
        {
            get
            {
                return _txtT2LTCG20Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtT2LTCGDTAA_TextChanged;
                if (_txtT2LTCG20Per is object)
                {
                    _txtT2LTCG20Per.TextChanged -= obj;
                }

                _txtT2LTCG20Per = value;
                if (_txtT2LTCG20Per is object)
                {
                    _txtT2LTCG20Per.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label788
        {
            get
            {
                return _Label788;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label788 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtT2LTCG10Per
        {
            get
            {
                return _txtT2LTCG10Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtT2LTCGDTAA_TextChanged;
                if (_txtT2LTCG10Per is object)
                {
                    _txtT2LTCG10Per.TextChanged -= obj;
                }

                _txtT2LTCG10Per = value;
                if (_txtT2LTCG10Per is object)
                {
                    _txtT2LTCG10Per.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label789
        {
            get
            {
                return _Label789;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label789 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtT2STCGDTAA
        {
            get
            {
                return _txtT2STCGDTAA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtT2STCG30Per_TextChanged;
                if (_txtT2STCGDTAA is object)
                {
                    _txtT2STCGDTAA.TextChanged -= obj;
                }

                _txtT2STCGDTAA = value;
                if (_txtT2STCGDTAA is object)
                {
                    _txtT2STCGDTAA.TextChanged += obj;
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
                System.EventHandler obj = txtT2STCG30Per_TextChanged;
                if (_txtT2STCGApp is object)
                {
                    _txtT2STCGApp.TextChanged -= obj;
                }

                _txtT2STCGApp = value;
                if (_txtT2STCGApp is object)
                {
                    _txtT2STCGApp.TextChanged += obj;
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
                System.EventHandler obj = txtT2STCG30Per_TextChanged;
                System.EventHandler antiClock = txtT2STCG30Per_TextChanged;
                if (_txtT2STCG30Per is object)
                {
                    _txtT2STCG30Per.TextChanged -= obj;
                    _txtT2STCG30Per.TextChanged -= antiClock;
                }

                _txtT2STCG30Per = value;
                if (_txtT2STCG30Per is object)
                {
                    _txtT2STCG30Per.TextChanged += obj;
                    _txtT2STCG30Per.TextChanged += antiClock;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtT2STCG15Per
        {
            get
            {
                return _txtT2STCG15Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtT2STCG30Per_TextChanged;
                if (_txtT2STCG15Per is object)
                {
                    _txtT2STCG15Per.TextChanged -= obj;
                }

                _txtT2STCG15Per = value;
                if (_txtT2STCG15Per is object)
                {
                    _txtT2STCG15Per.TextChanged += obj;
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

        internal virtual System.Windows.Forms.Label Label793
        {
            get
            {
                return _Label793;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label793 = value;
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
                System.EventHandler obj = txtt2GrossIncome_TextChanged;
                if (_txtt2GrossIncome is object)
                {
                    _txtt2GrossIncome.TextChanged -= obj;
                }

                _txtt2GrossIncome = value;
                if (_txtt2GrossIncome is object)
                {
                    _txtt2GrossIncome.TextChanged += obj;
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
                System.EventHandler obj = txtt2TotIncNotPart7And11Abv_TextChanged;
                System.EventHandler antiClock = txtt2TotIncNotPart7And11Abv_TextChanged;
                if (_txtt2TotIncNotPart7And11Abv is object)
                {
                    _txtt2TotIncNotPart7And11Abv.TextChanged -= obj;
                    _txtt2TotIncNotPart7And11Abv.TextChanged -= antiClock;
                }

                _txtt2TotIncNotPart7And11Abv = value;
                if (_txtt2TotIncNotPart7And11Abv is object)
                {
                    _txtt2TotIncNotPart7And11Abv.TextChanged += obj;
                    _txtt2TotIncNotPart7And11Abv.TextChanged += antiClock;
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
                System.EventHandler obj = txtt2GrossTotalIncome_TextChanged;
                if (_txtt2IncChargeableTaxSplRates is object)
                {
                    _txtt2IncChargeableTaxSplRates.TextChanged -= obj;
                }

                _txtt2IncChargeableTaxSplRates = value;
                if (_txtt2IncChargeableTaxSplRates is object)
                {
                    _txtt2IncChargeableTaxSplRates.TextChanged += obj;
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
                System.EventHandler obj = txtt2GrossIncome_TextChanged;
                if (_txtt2CurrentYearLoss is object)
                {
                    _txtt2CurrentYearLoss.TextChanged -= obj;
                }

                _txtt2CurrentYearLoss = value;
                if (_txtt2CurrentYearLoss is object)
                {
                    _txtt2CurrentYearLoss.TextChanged += obj;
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
                System.EventHandler obj = txtt2GrossTotalIncome_TextChanged;
                if (_txtt2GrossTotalIncome is object)
                {
                    _txtt2GrossTotalIncome.TextChanged -= obj;
                }

                _txtt2GrossTotalIncome = value;
                if (_txtt2GrossTotalIncome is object)
                {
                    _txtt2GrossTotalIncome.TextChanged += obj;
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
                System.EventHandler obj = txtBt2IncomeFromHP_TextChanged;
                if (_txtT2OS is object)
                {
                    _txtT2OS.TextChanged -= obj;
                }

                _txtT2OS = value;
                if (_txtT2OS is object)
                {
                    _txtT2OS.TextChanged += obj;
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
                System.EventHandler obj = txtT2STCG_TextChanged;
                if (_txtT2STCG is object)
                {
                    _txtT2STCG.TextChanged -= obj;
                }

                _txtT2STCG = value;
                if (_txtT2STCG is object)
                {
                    _txtT2STCG.TextChanged += obj;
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
                System.EventHandler obj = txtBt2IncomeFromHP_TextChanged;
                if (_txtBt2IncomeFromHP is object)
                {
                    _txtBt2IncomeFromHP.TextChanged -= obj;
                }

                _txtBt2IncomeFromHP = value;
                if (_txtBt2IncomeFromHP is object)
                {
                    _txtBt2IncomeFromHP.TextChanged += obj;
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
                System.EventHandler obj = txtT2STCG_TextChanged;
                if (_txtT2LTCG is object)
                {
                    _txtT2LTCG.TextChanged -= obj;
                }

                _txtT2LTCG = value;
                if (_txtT2LTCG is object)
                {
                    _txtT2LTCG.TextChanged += obj;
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
                System.EventHandler obj = txtPartB2CGe_TextChanged;
                if (_txtT2CG is object)
                {
                    _txtT2CG.TextChanged -= obj;
                }

                _txtT2CG = value;
                if (_txtT2CG is object)
                {
                    _txtT2CG.TextChanged += obj;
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
                System.EventHandler obj = txtBt2IncomeFromHP_TextChanged;
                if (_txtt2ProfBusGain is object)
                {
                    _txtt2ProfBusGain.TextChanged -= obj;
                }

                _txtt2ProfBusGain = value;
                if (_txtt2ProfBusGain is object)
                {
                    _txtt2ProfBusGain.TextChanged += obj;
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
                System.EventHandler obj = txtt2TotIncNotPart7And11Abv_TextChanged;
                if (_txtt2VoluntaryContributions is object)
                {
                    _txtt2VoluntaryContributions.TextChanged -= obj;
                }

                _txtt2VoluntaryContributions = value;
                if (_txtt2VoluntaryContributions is object)
                {
                    _txtt2VoluntaryContributions.TextChanged += obj;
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
                System.EventHandler obj = txtTotAmountNotAppliedCurrAY_TextChanged;
                if (_txtTotAmountNotAppliedCurrAY is object)
                {
                    _txtTotAmountNotAppliedCurrAY.TextChanged -= obj;
                }

                _txtTotAmountNotAppliedCurrAY = value;
                if (_txtTotAmountNotAppliedCurrAY is object)
                {
                    _txtTotAmountNotAppliedCurrAY.TextChanged += obj;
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
                System.EventHandler obj = txtTotInvestment_11_5_Other_TextChanged;
                if (_txtTotInvestment_11_5_Other is object)
                {
                    _txtTotInvestment_11_5_Other.TextChanged -= obj;
                }

                _txtTotInvestment_11_5_Other = value;
                if (_txtTotInvestment_11_5_Other is object)
                {
                    _txtTotInvestment_11_5_Other.TextChanged += obj;
                }
            }
        }
    }
}
