using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {
        // Properties with backing fields
        internal virtual TextBox txtTILTCG20Per
        {
            get
            {
                return this._txtTILTCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtTILTCG10Per_TextChanged);
                TextBox txtTILTCG20PerTemp = this._txtTILTCG20Per;
                if (txtTILTCG20PerTemp != null)
                {
                    txtTILTCG20PerTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtTILTCG20Per = value;
                txtTILTCG20PerTemp = this._txtTILTCG20Per;
                if (txtTILTCG20PerTemp != null)
                {
                    txtTILTCG20PerTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label784
        {
            get
            {
                return this._Label784;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label784 = value;
            }
        }

        internal virtual TextBox txtTILTCG10Per
        {
            get
            {
                return this._txtTILTCG10Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtTILTCG10Per_TextChanged);
                TextBox txtTILTCG10PerTemp = this._txtTILTCG10Per;
                if (txtTILTCG10PerTemp != null)
                {
                    txtTILTCG10PerTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtTILTCG10Per = value;
                txtTILTCG10PerTemp = this._txtTILTCG10Per;
                if (txtTILTCG10PerTemp != null)
                {
                    txtTILTCG10PerTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label783
        {
            get
            {
                return this._Label783;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label783 = value;
            }
        }

        internal virtual Label Label810
        {
            get
            {
                return this._Label810;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label810 = value;
            }
        }

        internal virtual TextBox txtT2LTCGDTAA
        {
            get
            {
                return this._txtT2LTCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtT2LTCGDTAA_TextChanged);
                TextBox txtT2LTCGDTAATemp = this._txtT2LTCGDTAA;
                if (txtT2LTCGDTAATemp != null)
                {
                    txtT2LTCGDTAATemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtT2LTCGDTAA = value;
                txtT2LTCGDTAATemp = this._txtT2LTCGDTAA;
                if (txtT2LTCGDTAATemp != null)
                {
                    txtT2LTCGDTAATemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label382
        {
            get
            {
                return this._Label382;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label382 = value;
            }
        }

        internal virtual TextBox txtT2LTCG20Per
        {
            get
            {
                return this._txtT2LTCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtT2LTCGDTAA_TextChanged);
                TextBox txtT2LTCG20PerTemp = this._txtT2LTCG20Per;
                if (txtT2LTCG20PerTemp != null)
                {
                    txtT2LTCG20PerTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtT2LTCG20Per = value;
                txtT2LTCG20PerTemp = this._txtT2LTCG20Per;
                if (txtT2LTCG20PerTemp != null)
                {
                    txtT2LTCG20PerTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label788
        {
            get
            {
                return this._Label788;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label788 = value;
            }
        }

        internal virtual TextBox txtT2LTCG10Per
        {
            get
            {
                return this._txtT2LTCG10Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtT2LTCGDTAA_TextChanged);
                TextBox txtT2LTCG10PerTemp = this._txtT2LTCG10Per;
                if (txtT2LTCG10PerTemp != null)
                {
                    txtT2LTCG10PerTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtT2LTCG10Per = value;
                txtT2LTCG10PerTemp = this._txtT2LTCG10Per;
                if (txtT2LTCG10PerTemp != null)
                {
                    txtT2LTCG10PerTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label789
        {
            get
            {
                return this._Label789;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label789 = value;
            }
        }

        internal virtual TextBox txtT2STCGDTAA
        {
            get
            {
                return this._txtT2STCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtT2STCG30Per_TextChanged);
                TextBox txtT2STCGDTAATemp = this._txtT2STCGDTAA;
                if (txtT2STCGDTAATemp != null)
                {
                    txtT2STCGDTAATemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtT2STCGDTAA = value;
                txtT2STCGDTAATemp = this._txtT2STCGDTAA;
                if (txtT2STCGDTAATemp != null)
                {
                    txtT2STCGDTAATemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtT2STCGApp
        {
            get
            {
                return this._txtT2STCGApp;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtT2STCG30Per_TextChanged);
                TextBox txtT2STCGAppTemp = this._txtT2STCGApp;
                if (txtT2STCGAppTemp != null)
                {
                    txtT2STCGAppTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtT2STCGApp = value;
                txtT2STCGAppTemp = this._txtT2STCGApp;
                if (txtT2STCGAppTemp != null)
                {
                    txtT2STCGAppTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtT2STCG30Per
        {
            get
            {
                return this._txtT2STCG30Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtT2STCG30Per_TextChanged);
                EventHandler eventHandler = new EventHandler(this.txtT2STCG30Per_TextChanged);
                TextBox txtT2STCG30PerTemp = this._txtT2STCG30Per;
                if (txtT2STCG30PerTemp != null)
                {
                    txtT2STCG30PerTemp.TextChanged -= onTextChangedEventHandler;
                    txtT2STCG30PerTemp.TextChanged -= eventHandler;
                }
                this._txtT2STCG30Per = value;
                txtT2STCG30PerTemp = this._txtT2STCG30Per;
                if (txtT2STCG30PerTemp != null)
                {
                    txtT2STCG30PerTemp.TextChanged += onTextChangedEventHandler;
                    txtT2STCG30PerTemp.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtT2STCG15Per
        {
            get
            {
                return this._txtT2STCG15Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtT2STCG30Per_TextChanged);
                TextBox txtT2STCG15PerTemp = this._txtT2STCG15Per;
                if (txtT2STCG15PerTemp != null)
                {
                    txtT2STCG15PerTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtT2STCG15Per = value;
                txtT2STCG15PerTemp = this._txtT2STCG15Per;
                if (txtT2STCG15PerTemp != null)
                {
                    txtT2STCG15PerTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label790
        {
            get
            {
                return this._Label790;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label790 = value;
            }
        }

        internal virtual Label Label791
        {
            get
            {
                return this._Label791;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label791 = value;
            }
        }

        internal virtual Label Label792
        {
            get
            {
                return this._Label792;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label792 = value;
            }
        }

        internal virtual Label Label793
        {
            get
            {
                return this._Label793;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label793 = value;
            }
        }

        internal virtual Label Label794
        {
            get
            {
                return this._Label794;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label794 = value;
            }
        }

        internal virtual TextBox txtt2GrossIncome
        {
            get
            {
                return this._txtt2GrossIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtt2GrossIncome_TextChanged);
                TextBox txtt2GrossIncomeTemp = this._txtt2GrossIncome;
                if (txtt2GrossIncomeTemp != null)
                {
                    txtt2GrossIncomeTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtt2GrossIncome = value;
                txtt2GrossIncomeTemp = this._txtt2GrossIncome;
                if (txtt2GrossIncomeTemp != null)
                {
                    txtt2GrossIncomeTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtt2TotIncNotPart7And11Abv
        {
            get
            {
                return this._txtt2TotIncNotPart7And11Abv;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtt2TotIncNotPart7And11Abv_TextChanged);
                EventHandler eventHandler = new EventHandler(this.txtt2TotIncNotPart7And11Abv_TextChanged);
                TextBox txtt2TotIncNotPart7And11AbvTemp = this._txtt2TotIncNotPart7And11Abv;
                if (txtt2TotIncNotPart7And11AbvTemp != null)
                {
                    txtt2TotIncNotPart7And11AbvTemp.TextChanged -= onTextChangedEventHandler;
                    txtt2TotIncNotPart7And11AbvTemp.TextChanged -= eventHandler;
                }
                this._txtt2TotIncNotPart7And11Abv = value;
                txtt2TotIncNotPart7And11AbvTemp = this._txtt2TotIncNotPart7And11Abv;
                if (txtt2TotIncNotPart7And11AbvTemp != null)
                {
                    txtt2TotIncNotPart7And11AbvTemp.TextChanged += onTextChangedEventHandler;
                    txtt2TotIncNotPart7And11AbvTemp.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label795
        {
            get
            {
                return this._Label795;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label795 = value;
            }
        }

        internal virtual TextBox txtt2IncChrgbleMaxMarginalRates
        {
            get
            {
                return this._txtt2IncChrgbleMaxMarginalRates;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._txtt2IncChrgbleMaxMarginalRates = value;
            }
        }

        internal virtual Label Label796
        {
            get
            {
                return this._Label796;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label796 = value;
            }
        }

        internal virtual TextBox txtt2AggregateIncome
        {
            get
            {
                return this._txtt2AggregateIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._txtt2AggregateIncome = value;
            }
        }

        internal virtual TextBox txtt2IncChargeableTaxSplRates
        {
            get
            {
                return this._txtt2IncChargeableTaxSplRates;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtt2GrossTotalIncome_TextChanged);
                TextBox txtt2IncChargeableTaxSplRatesTemp = this._txtt2IncChargeableTaxSplRates;
                if (txtt2IncChargeableTaxSplRatesTemp != null)
                {
                    txtt2IncChargeableTaxSplRatesTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtt2IncChargeableTaxSplRates = value;
                txtt2IncChargeableTaxSplRatesTemp = this._txtt2IncChargeableTaxSplRates;
                if (txtt2IncChargeableTaxSplRatesTemp != null)
                {
                    txtt2IncChargeableTaxSplRatesTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label798
        {
            get
            {
                return this._Label798;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label798 = value;
            }
        }

        internal virtual TextBox txtt2CurrentYearLoss
        {
            get
            {
                return this._txtt2CurrentYearLoss;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtt2GrossIncome_TextChanged);
                TextBox txtt2CurrentYearLossTemp = this._txtt2CurrentYearLoss;
                if (txtt2CurrentYearLossTemp != null)
                {
                    txtt2CurrentYearLossTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtt2CurrentYearLoss = value;
                txtt2CurrentYearLossTemp = this._txtt2CurrentYearLoss;
                if (txtt2CurrentYearLossTemp != null)
                {
                    txtt2CurrentYearLossTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtt2GrossTotalIncome
        {
            get
            {
                return this._txtt2GrossTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtt2GrossTotalIncome_TextChanged);
                TextBox txtt2GrossTotalIncomeTemp = this._txtt2GrossTotalIncome;
                if (txtt2GrossTotalIncomeTemp != null)
                {
                    txtt2GrossTotalIncomeTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtt2GrossTotalIncome = value;
                txtt2GrossTotalIncomeTemp = this._txtt2GrossTotalIncome;
                if (txtt2GrossTotalIncomeTemp != null)
                {
                    txtt2GrossTotalIncomeTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label800
        {
            get
            {
                return this._Label800;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label800 = value;
            }
        }

        internal virtual TextBox txtT2OS
        {
            get
            {
                return this._txtT2OS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtBt2IncomeFromHP_TextChanged);
                TextBox txtT2OSTemp = this._txtT2OS;
                if (txtT2OSTemp != null)
                {
                    txtT2OSTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtT2OS = value;
                txtT2OSTemp = this._txtT2OS;
                if (txtT2OSTemp != null)
                {
                    txtT2OSTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label801
        {
            get
            {
                return this._Label801;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label801 = value;
            }
        }

        internal virtual Label Label802
        {
            get
            {
                return this._Label802;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label802 = value;
            }
        }

        internal virtual Label Label803
        {
            get
            {
                return this._Label803;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label803 = value;
            }
        }

        internal virtual Label Label804
        {
            get
            {
                return this._Label804;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label804 = value;
            }
        }

        internal virtual Label Label805
        {
            get
            {
                return this._Label805;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label805 = value;
            }
        }

        internal virtual Label Label806
        {
            get
            {
                return this._Label806;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label806 = value;
            }
        }

        internal virtual Label Label807
        {
            get
            {
                return this._Label807;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label807 = value;
            }
        }

        internal virtual Label Label808
        {
            get
            {
                return this._Label808;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label808 = value;
            }
        }

        internal virtual TextBox txtT2STCG
        {
            get
            {
                return this._txtT2STCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtT2STCG_TextChanged);
                TextBox txtT2STCGTemp = this._txtT2STCG;
                if (txtT2STCGTemp != null)
                {
                    txtT2STCGTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtT2STCG = value;
                txtT2STCGTemp = this._txtT2STCG;
                if (txtT2STCGTemp != null)
                {
                    txtT2STCGTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtBt2IncomeFromHP
        {
            get
            {
                return this._txtBt2IncomeFromHP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtBt2IncomeFromHP_TextChanged);
                TextBox txtBt2IncomeFromHPTemp = this._txtBt2IncomeFromHP;
                if (txtBt2IncomeFromHPTemp != null)
                {
                    txtBt2IncomeFromHPTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtBt2IncomeFromHP = value;
                txtBt2IncomeFromHPTemp = this._txtBt2IncomeFromHP;
                if (txtBt2IncomeFromHPTemp != null)
                {
                    txtBt2IncomeFromHPTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtT2LTCG
        {
            get
            {
                return this._txtT2LTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtT2STCG_TextChanged);
                TextBox txtT2LTCGTemp = this._txtT2LTCG;
                if (txtT2LTCGTemp != null)
                {
                    txtT2LTCGTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtT2LTCG = value;
                txtT2LTCGTemp = this._txtT2LTCG;
                if (txtT2LTCGTemp != null)
                {
                    txtT2LTCGTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtT2CG
        {
            get
            {
                return this._txtT2CG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtPartB2CGe_TextChanged);
                TextBox txtT2CGTemp = this._txtT2CG;
                if (txtT2CGTemp != null)
                {
                    txtT2CGTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtT2CG = value;
                txtT2CGTemp = this._txtT2CG;
                if (txtT2CGTemp != null)
                {
                    txtT2CGTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtt2ProfBusGain
        {
            get
            {
                return this._txtt2ProfBusGain;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtBt2IncomeFromHP_TextChanged);
                TextBox txtt2ProfBusGainTemp = this._txtt2ProfBusGain;
                if (txtt2ProfBusGainTemp != null)
                {
                    txtt2ProfBusGainTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtt2ProfBusGain = value;
                txtt2ProfBusGainTemp = this._txtt2ProfBusGain;
                if (txtt2ProfBusGainTemp != null)
                {
                    txtt2ProfBusGainTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtt2VoluntaryContributions
        {
            get
            {
                return this._txtt2VoluntaryContributions;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtt2TotIncNotPart7And11Abv_TextChanged);
                TextBox txtt2VoluntaryContributionsTemp = this._txtt2VoluntaryContributions;
                if (txtt2VoluntaryContributionsTemp != null)
                {
                    txtt2VoluntaryContributionsTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtt2VoluntaryContributions = value;
                txtt2VoluntaryContributionsTemp = this._txtt2VoluntaryContributions;
                if (txtt2VoluntaryContributionsTemp != null)
                {
                    txtt2VoluntaryContributionsTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label787
        {
            get
            {
                return this._Label787;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label787 = value;
            }
        }

        internal virtual Label Label786
        {
            get
            {
                return this._Label786;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label786 = value;
            }
        }

        internal virtual Label Label799
        {
            get
            {
                return this._Label799;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._Label799 = value;
            }
        }

        internal virtual TextBox txtTotBalanceAmount
        {
            get
            {
                return this._txtTotBalanceAmount;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._txtTotBalanceAmount = value;
            }
        }

        internal virtual TextBox txtTotAmountNotAppliedCurrAY
        {
            get
            {
                return this._txtTotAmountNotAppliedCurrAY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtTotAmountNotAppliedCurrAY_TextChanged);
                TextBox txtTotAmountNotAppliedCurrAYTemp = this._txtTotAmountNotAppliedCurrAY;
                if (txtTotAmountNotAppliedCurrAYTemp != null)
                {
                    txtTotAmountNotAppliedCurrAYTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtTotAmountNotAppliedCurrAY = value;
                txtTotAmountNotAppliedCurrAYTemp = this._txtTotAmountNotAppliedCurrAY;
                if (txtTotAmountNotAppliedCurrAYTemp != null)
                {
                    txtTotAmountNotAppliedCurrAYTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtTotAmountAppliedCurrAY
        {
            get
            {
                return this._txtTotAmountAppliedCurrAY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._txtTotAmountAppliedCurrAY = value;
            }
        }

        internal virtual TextBox txtTotAmountToBeApplied
        {
            get
            {
                return this._txtTotAmountToBeApplied;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._txtTotAmountToBeApplied = value;
            }
        }

        internal virtual TextBox txtTotAmountAppliedPY
        {
            get
            {
                return this._txtTotAmountAppliedPY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                this._txtTotAmountAppliedPY = value;
            }
        }

        internal virtual TextBox txtTotInvestment_11_5_Other
        {
            get
            {
                return this._txtTotInvestment_11_5_Other;
            }

            [MethodImpl(MethodImplOptions.Synchronized)] 
            set
            {
                EventHandler onTextChangedEventHandler = new EventHandler(this.txtTotInvestment_11_5_Other_TextChanged);
                TextBox txtTotInvestment_11_5_OtherTemp = this._txtTotInvestment_11_5_Other;
                if (txtTotInvestment_11_5_OtherTemp != null)
                {
                    txtTotInvestment_11_5_OtherTemp.TextChanged -= onTextChangedEventHandler;
                }
                this._txtTotInvestment_11_5_Other = value;
                txtTotInvestment_11_5_OtherTemp = this._txtTotInvestment_11_5_Other;
                if (txtTotInvestment_11_5_OtherTemp != null)
                {
                    txtTotInvestment_11_5_OtherTemp.TextChanged += onTextChangedEventHandler;
                }
            }
        }

        // Private backing fields
        private TextBox _txtTILTCG20Per;
        private Label _Label784;
        private TextBox _txtTILTCG10Per;
        private Label _Label783;
        private Label _Label810;
        private TextBox _txtT2LTCGDTAA;
        private Label _Label382;
        private TextBox _txtT2LTCG20Per;
        private Label _Label788;
        private TextBox _txtT2LTCG10Per;
        private Label _Label789;
        private TextBox _txtT2STCGDTAA;
        private TextBox _txtT2STCGApp;
        private TextBox _txtT2STCG30Per;
        private TextBox _txtT2STCG15Per;
        private Label _Label790;
        private Label _Label791;
        private Label _Label792;
        private Label _Label793;
        private Label _Label794;
        private TextBox _txtt2GrossIncome;
        private TextBox _txtt2TotIncNotPart7And11Abv;
        private Label _Label795;
        private TextBox _txtt2IncChrgbleMaxMarginalRates;
        private Label _Label796;
        private TextBox _txtt2AggregateIncome;
        private TextBox _txtt2IncChargeableTaxSplRates;
        private Label _Label798;
        private TextBox _txtt2CurrentYearLoss;
        private TextBox _txtt2GrossTotalIncome;
        private Label _Label800;
        private TextBox _txtT2OS;
        private Label _Label801;
        private Label _Label802;
        private Label _Label803;
        private Label _Label804;
        private Label _Label805;
        private Label _Label806;
        private Label _Label807;
        private Label _Label808;
        private TextBox _txtT2STCG;
        private TextBox _txtBt2IncomeFromHP;
        private TextBox _txtT2LTCG;
        private TextBox _txtT2CG;
        private TextBox _txtt2ProfBusGain;
        private TextBox _txtt2VoluntaryContributions;
        private Label _Label787;
        private Label _Label786;
        private Label _Label799;
        private TextBox _txtTotBalanceAmount;
        private TextBox _txtTotAmountNotAppliedCurrAY;
        private TextBox _txtTotAmountAppliedCurrAY;
        private TextBox _txtTotAmountToBeApplied;
        private TextBox _txtTotAmountAppliedPY;
        private TextBox _txtTotInvestment_11_5_Other;
    }
}
