using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtTILTCG20Per;
        private System.Windows.Forms.Label _Label784;
        private System.Windows.Forms.TextBox _txtTILTCG10Per;
        private System.Windows.Forms.Label _Label783;
        private System.Windows.Forms.Label _Label810;
        private System.Windows.Forms.TextBox _txtT2LTCGDTAA;
        private System.Windows.Forms.Label _Label382;
        private System.Windows.Forms.TextBox _txtT2LTCG20Per;
        private System.Windows.Forms.Label _Label788;
        private System.Windows.Forms.TextBox _txtT2LTCG10Per;
        private System.Windows.Forms.Label _Label789;
        private System.Windows.Forms.TextBox _txtT2STCGDTAA;
        private System.Windows.Forms.TextBox _txtT2STCGApp;
        private System.Windows.Forms.TextBox _txtT2STCG30Per;
        private System.Windows.Forms.TextBox _txtT2STCG15Per;
        private System.Windows.Forms.Label _Label790;
        private System.Windows.Forms.Label _Label791;
        private System.Windows.Forms.Label _Label792;
        private System.Windows.Forms.Label _Label793;
        private System.Windows.Forms.Label _Label794;
        private System.Windows.Forms.TextBox _txtt2GrossIncome;
        private System.Windows.Forms.TextBox _txtt2TotIncNotPart7And11Abv;
        private System.Windows.Forms.Label _Label795;
        private System.Windows.Forms.TextBox _txtt2IncChrgbleMaxMarginalRates;
        private System.Windows.Forms.Label _Label796;
        private System.Windows.Forms.TextBox _txtt2AggregateIncome;
        private System.Windows.Forms.TextBox _txtt2IncChargeableTaxSplRates;
        private System.Windows.Forms.Label _Label798;
        private System.Windows.Forms.TextBox _txtt2CurrentYearLoss;
        private System.Windows.Forms.TextBox _txtt2GrossTotalIncome;
        private System.Windows.Forms.Label _Label800;
        private System.Windows.Forms.TextBox _txtT2OS;
        private System.Windows.Forms.Label _Label801;
        private System.Windows.Forms.Label _Label802;
        private System.Windows.Forms.Label _Label803;
        private System.Windows.Forms.Label _Label804;
        private System.Windows.Forms.Label _Label805;
        private System.Windows.Forms.Label _Label806;
        private System.Windows.Forms.Label _Label807;
        private System.Windows.Forms.Label _Label808;
        private System.Windows.Forms.TextBox _txtT2STCG;
        private System.Windows.Forms.TextBox _txtBt2IncomeFromHP;
        private System.Windows.Forms.TextBox _txtT2LTCG;
        private System.Windows.Forms.TextBox _txtT2CG;
        private System.Windows.Forms.TextBox _txtt2ProfBusGain;
        private System.Windows.Forms.TextBox _txtt2VoluntaryContributions;
        private System.Windows.Forms.Label _Label787;
        private System.Windows.Forms.Label _Label786;
        private System.Windows.Forms.Label _Label799;
        private System.Windows.Forms.TextBox _txtTotBalanceAmount;
        private System.Windows.Forms.TextBox _txtTotAmountNotAppliedCurrAY;
        private System.Windows.Forms.TextBox _txtTotAmountAppliedCurrAY;
        private System.Windows.Forms.TextBox _txtTotAmountToBeApplied;
        private System.Windows.Forms.TextBox _txtTotAmountAppliedPY;
        private System.Windows.Forms.TextBox _txtTotInvestment_11_5_Other;

        internal virtual System.Windows.Forms.TextBox txtTILTCG20Per
        {
            get
            {
                return _txtTILTCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTILTCG10Per_TextChanged);
                if (_txtTILTCG20Per != null)
                {
                    _txtTILTCG20Per.TextChanged -= eventHandler;
                }

                _txtTILTCG20Per = value;
                if (_txtTILTCG20Per != null)
                {
                    _txtTILTCG20Per.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label784
        {
            get
            {
                return _Label784;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTILTCG10Per_TextChanged);
                if (_txtTILTCG10Per != null)
                {
                    _txtTILTCG10Per.TextChanged -= eventHandler;
                }

                _txtTILTCG10Per = value;
                if (_txtTILTCG10Per != null)
                {
                    _txtTILTCG10Per.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label783
        {
            get
            {
                return _Label783;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtT2LTCGDTAA_TextChanged);
                if (_txtT2LTCGDTAA != null)
                {
                    _txtT2LTCGDTAA.TextChanged -= eventHandler;
                }

                _txtT2LTCGDTAA = value;
                if (_txtT2LTCGDTAA != null)
                {
                    _txtT2LTCGDTAA.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label382
        {
            get
            {
                return _Label382;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtT2LTCGDTAA_TextChanged);
                if (_txtT2LTCG20Per != null)
                {
                    _txtT2LTCG20Per.TextChanged -= eventHandler;
                }

                _txtT2LTCG20Per = value;
                if (_txtT2LTCG20Per != null)
                {
                    _txtT2LTCG20Per.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label788
        {
            get
            {
                return _Label788;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtT2LTCGDTAA_TextChanged);
                if (_txtT2LTCG10Per != null)
                {
                    _txtT2LTCG10Per.TextChanged -= eventHandler;
                }

                _txtT2LTCG10Per = value;
                if (_txtT2LTCG10Per != null)
                {
                    _txtT2LTCG10Per.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label789
        {
            get
            {
                return _Label789;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtT2STCG30Per_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtT2STCG30Per_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtT2STCG30Per_TextChanged);
                if (_txtT2STCG30Per != null)
                {
                    _txtT2STCG30Per.TextChanged -= eventHandler;
                    _txtT2STCG30Per.TextChanged -= new EventHandler(this.txtT2STCG30Per_TextChanged);
                }

                _txtT2STCG30Per = value;
                if (_txtT2STCG30Per != null)
                {
                    _txtT2STCG30Per.TextChanged += eventHandler;
                    _txtT2STCG30Per.TextChanged += new EventHandler(this.txtT2STCG30Per_TextChanged);
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtT2STCG15Per
        {
            get
            {
                return _txtT2STCG15Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtT2STCG30Per_TextChanged);
                if (_txtT2STCG15Per != null)
                {
                    _txtT2STCG15Per.TextChanged -= eventHandler;
                }

                _txtT2STCG15Per = value;
                if (_txtT2STCG15Per != null)
                {
                    _txtT2STCG15Per.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label790
        {
            get
            {
                return _Label790;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtt2GrossIncome_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtt2TotIncNotPart7And11Abv_TextChanged);
                if (_txtt2TotIncNotPart7And11Abv != null)
                {
                    _txtt2TotIncNotPart7And11Abv.TextChanged -= eventHandler;
                    _txtt2TotIncNotPart7And11Abv.TextChanged -= new EventHandler(this.txtt2TotIncNotPart7And11Abv_TextChanged);
                }

                _txtt2TotIncNotPart7And11Abv = value;
                if (_txtt2TotIncNotPart7And11Abv != null)
                {
                    _txtt2TotIncNotPart7And11Abv.TextChanged += eventHandler;
                    _txtt2TotIncNotPart7And11Abv.TextChanged += new EventHandler(this.txtt2TotIncNotPart7And11Abv_TextChanged);
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label795
        {
            get
            {
                return _Label795;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtt2GrossTotalIncome_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtt2GrossIncome_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtt2GrossTotalIncome_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtBt2IncomeFromHP_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtT2STCG_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtBt2IncomeFromHP_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtT2STCG_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtPartB2CGe_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtBt2IncomeFromHP_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtt2TotIncNotPart7And11Abv_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTotAmountNotAppliedCurrAY_TextChanged);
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.txtTotInvestment_11_5_Other_TextChanged);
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
    }
}
