using System;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtLossesOfCrYear
        {
            get
            {
                return _txtLossesOfCrYear;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLossesOfCrYear = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label61
        {
            get
            {
                return _Label61;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label61 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label59
        {
            get
            {
                return _Label59;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label59 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label34
        {
            get
            {
                return _Label34;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label34 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTGCAppRate
        {
            get
            {
                return _txtSTGCAppRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSTGCAppRate_TextChanged;
                System.Windows.Forms.TextBox txtSTGCAppRate = _txtSTGCAppRate;
                if (txtSTGCAppRate != null)
                {
                    txtSTGCAppRate.TextChanged -= value2;
                }
                _txtSTGCAppRate = value;
                txtSTGCAppRate = _txtSTGCAppRate;
                if (txtSTGCAppRate != null)
                {
                    txtSTGCAppRate.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label222
        {
            get
            {
                return _Label222;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label222 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label36
        {
            get
            {
                return _Label36;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label36 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label44
        {
            get
            {
                return _Label44;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label44 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label45
        {
            get
            {
                return _Label45;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label45 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label46
        {
            get
            {
                return _Label46;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label46 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label47
        {
            get
            {
                return _Label47;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label47 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label48
        {
            get
            {
                return _Label48;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label48 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label49
        {
            get
            {
                return _Label49;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label49 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAgriIncome
        {
            get
            {
                return _txtAgriIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAgriIncome = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label50
        {
            get
            {
                return _Label50;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label50 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSchSITotalIncome
        {
            get
            {
                return _txtSchSITotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSchSITotalIncome_TextChanged;
                System.Windows.Forms.TextBox txtSchSITotalIncome = _txtSchSITotalIncome;
                if (txtSchSITotalIncome != null)
                {
                    txtSchSITotalIncome.TextChanged -= value2;
                }
                _txtSchSITotalIncome = value;
                txtSchSITotalIncome = _txtSchSITotalIncome;
                if (txtSchSITotalIncome != null)
                {
                    txtSchSITotalIncome.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPIncome
        {
            get
            {
                return _txtHPIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtHPIncome_TextChanged;
                System.Windows.Forms.TextBox txtHPIncome = _txtHPIncome;
                if (txtHPIncome != null)
                {
                    txtHPIncome.TextChanged -= value2;
                }
                _txtHPIncome = value;
                txtHPIncome = _txtHPIncome;
                if (txtHPIncome != null)
                {
                    txtHPIncome.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBalanceTotalIncome
        {
            get
            {
                return _txtBalanceTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtBalanceTotalIncome_TextChanged;
                System.Windows.Forms.TextBox txtBalanceTotalIncome = _txtBalanceTotalIncome;
                if (txtBalanceTotalIncome != null)
                {
                    txtBalanceTotalIncome.TextChanged -= value2;
                }
                _txtBalanceTotalIncome = value;
                txtBalanceTotalIncome = _txtBalanceTotalIncome;
                if (txtBalanceTotalIncome != null)
                {
                    txtBalanceTotalIncome.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCG15Per
        {
            get
            {
                return _txtSTCG15Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSTGCAppRate_TextChanged;
                System.Windows.Forms.TextBox txtSTCG15Per = _txtSTCG15Per;
                if (txtSTCG15Per != null)
                {
                    txtSTCG15Per.TextChanged -= value2;
                }
                _txtSTCG15Per = value;
                txtSTCG15Per = _txtSTCG15Per;
                if (txtSTCG15Per != null)
                {
                    txtSTCG15Per.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCG30Per
        {
            get
            {
                return _txtSTCG30Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSTGCAppRate_TextChanged;
                System.Windows.Forms.TextBox txtSTCG30Per = _txtSTCG30Per;
                if (txtSTCG30Per != null)
                {
                    txtSTCG30Per.TextChanged -= value2;
                }
                _txtSTCG30Per = value;
                txtSTCG30Per = _txtSTCG30Per;
                if (txtSTCG30Per != null)
                {
                    txtSTCG30Per.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSplIncome
        {
            get
            {
                return _txtSplIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSplIncome = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalSTCG
        {
            get
            {
                return _txtTotalSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalSTCG_TextChanged;
                System.Windows.Forms.TextBox txtTotalSTCG = _txtTotalSTCG;
                if (txtTotalSTCG != null)
                {
                    txtTotalSTCG.TextChanged -= value2;
                }
                _txtTotalSTCG = value;
                txtTotalSTCG = _txtTotalSTCG;
                if (txtTotalSTCG != null)
                {
                    txtTotalSTCG.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
        {
            get
            {
                return _txtGrossTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossTotalIncome_TextChanged;
                System.Windows.Forms.TextBox txtGrossTotalIncome = _txtGrossTotalIncome;
                if (txtGrossTotalIncome != null)
                {
                    txtGrossTotalIncome.TextChanged -= value2;
                }
                _txtGrossTotalIncome = value;
                txtGrossTotalIncome = _txtGrossTotalIncome;
                if (txtGrossTotalIncome != null)
                {
                    txtGrossTotalIncome.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG15Per
        {
            get
            {
                return _txtLTCG15Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtLTCG15Per_TextChanged;
                System.Windows.Forms.TextBox txtLTCG15Per = _txtLTCG15Per;
                if (txtLTCG15Per != null)
                {
                    txtLTCG15Per.TextChanged -= value2;
                }
                _txtLTCG15Per = value;
                txtLTCG15Per = _txtLTCG15Per;
                if (txtLTCG15Per != null)
                {
                    txtLTCG15Per.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBfLossesSetOff
        {
            get
            {
                return _txtBfLossesSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtBfLossesSetOff_TextChanged;
                System.Windows.Forms.TextBox txtBfLossesSetOff = _txtBfLossesSetOff;
                if (txtBfLossesSetOff != null)
                {
                    txtBfLossesSetOff.TextChanged -= value2;
                }
                _txtBfLossesSetOff = value;
                txtBfLossesSetOff = _txtBfLossesSetOff;
                if (txtBfLossesSetOff != null)
                {
                    txtBfLossesSetOff.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG20Per
        {
            get
            {
                return _txtLTCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtLTCG15Per_TextChanged;
                System.Windows.Forms.TextBox txtLTCG20Per = _txtLTCG20Per;
                if (txtLTCG20Per != null)
                {
                    txtLTCG20Per.TextChanged -= value2;
                }
                _txtLTCG20Per = value;
                txtLTCG20Per = _txtLTCG20Per;
                if (txtLTCG20Per != null)
                {
                    txtLTCG20Per.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBalanceAftSetOff
        {
            get
            {
                return _txtBalanceAftSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtBalanceAftSetOff_TextChanged;
                System.Windows.Forms.TextBox txtBalanceAftSetOff = _txtBalanceAftSetOff;
                if (txtBalanceAftSetOff != null)
                {
                    txtBalanceAftSetOff.TextChanged -= value2;
                }
                _txtBalanceAftSetOff = value;
                txtBalanceAftSetOff = _txtBalanceAftSetOff;
                if (txtBalanceAftSetOff != null)
                {
                    txtBalanceAftSetOff.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG
        {
            get
            {
                return _txtLTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalSTCG_TextChanged;
                System.Windows.Forms.TextBox txtLTCG = _txtLTCG;
                if (txtLTCG != null)
                {
                    txtLTCG.TextChanged -= value2;
                }
                _txtLTCG = value;
                txtLTCG = _txtLTCG;
                if (txtLTCG != null)
                {
                    txtLTCG.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLossesOfCurrentYear
        {
            get
            {
                return _txtLossesOfCurrentYear;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtLossesOfCurrentYear_TextChanged;
                System.Windows.Forms.TextBox txtLossesOfCurrentYear = _txtLossesOfCurrentYear;
                if (txtLossesOfCurrentYear != null)
                {
                    txtLossesOfCurrentYear.TextChanged -= value2;
                }
                _txtLossesOfCurrentYear = value;
                txtLossesOfCurrentYear = _txtLossesOfCurrentYear;
                if (txtLossesOfCurrentYear != null)
                {
                    txtLossesOfCurrentYear.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalOtherSourceIncome
        {
            get
            {
                return _txtTotalOtherSourceIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalOtherSourceIncome_TextChanged;
                System.Windows.Forms.TextBox txtTotalOtherSourceIncome = _txtTotalOtherSourceIncome;
                if (txtTotalOtherSourceIncome != null)
                {
                    txtTotalOtherSourceIncome.TextChanged -= value2;
                }
                _txtTotalOtherSourceIncome = value;
                txtTotalOtherSourceIncome = _txtTotalOtherSourceIncome;
                if (txtTotalOtherSourceIncome != null)
                {
                    txtTotalOtherSourceIncome.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRaceHorseIncome
        {
            get
            {
                return _txtRaceHorseIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtRaceHorseIncome_TextChanged;
                System.Windows.Forms.TextBox txtRaceHorseIncome = _txtRaceHorseIncome;
                if (txtRaceHorseIncome != null)
                {
                    txtRaceHorseIncome.TextChanged -= value2;
                }
                _txtRaceHorseIncome = value;
                txtRaceHorseIncome = _txtRaceHorseIncome;
                if (txtRaceHorseIncome != null)
                {
                    txtRaceHorseIncome.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCGIncome
        {
            get
            {
                return _txtCGIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtVDACG_TextChanged;
                System.Windows.Forms.TextBox txtCGIncome = _txtCGIncome;
                if (txtCGIncome != null)
                {
                    txtCGIncome.TextChanged -= value2;
                }
                _txtCGIncome = value;
                txtCGIncome = _txtCGIncome;
                if (txtCGIncome != null)
                {
                    txtCGIncome.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIncSplRate
        {
            get
            {
                return _txtIncSplRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtIncSplRate_TextChanged;
                System.Windows.Forms.TextBox txtIncSplRate = _txtIncSplRate;
                if (txtIncSplRate != null)
                {
                    txtIncSplRate.TextChanged -= value2;
                }
                _txtIncSplRate = value;
                txtIncSplRate = _txtIncSplRate;
                if (txtIncSplRate != null)
                {
                    txtIncSplRate.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label37
        {
            get
            {
                return _Label37;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label37 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOtherIncome
        {
            get
            {
                return _txtOtherIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOtherIncome_TextChanged;
                System.Windows.Forms.TextBox txtOtherIncome = _txtOtherIncome;
                if (txtOtherIncome != null)
                {
                    txtOtherIncome.TextChanged -= value2;
                }
                _txtOtherIncome = value;
                txtOtherIncome = _txtOtherIncome;
                if (txtOtherIncome != null)
                {
                    txtOtherIncome.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label38
        {
            get
            {
                return _Label38;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label38 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label39
        {
            get
            {
                return _Label39;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label39 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label40
        {
            get
            {
                return _Label40;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label40 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label60
        {
            get
            {
                return _Label60;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label60 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label41
        {
            get
            {
                return _Label41;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label41 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label42
        {
            get
            {
                return _Label42;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label42 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label58
        {
            get
            {
                return _Label58;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label58 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label43
        {
            get
            {
                return _Label43;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label43 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label57
        {
            get
            {
                return _Label57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label57 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label51
        {
            get
            {
                return _Label51;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label51 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label56
        {
            get
            {
                return _Label56;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label56 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label52
        {
            get
            {
                return _Label52;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label52 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label55
        {
            get
            {
                return _Label55;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label55 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label53
        {
            get
            {
                return _Label53;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label53 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label54
        {
            get
            {
                return _Label54;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label54 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage3
        {
            get
            {
                return _TabPage3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage3 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxPayable115JD
        {
            get
            {
                return _txtTaxPayable115JD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTaxPayable115JD_TextChanged;
                System.Windows.Forms.TextBox txtTaxPayable115JD = _txtTaxPayable115JD;
                if (txtTaxPayable115JD != null)
                {
                    txtTaxPayable115JD.TextChanged -= value2;
                }
                _txtTaxPayable115JD = value;
                txtTaxPayable115JD = _txtTaxPayable115JD;
                if (txtTaxPayable115JD != null)
                {
                    txtTaxPayable115JD.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label80
        {
            get
            {
                return _Label80;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label80 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxPaid115JD
        {
            get
            {
                return _txtTaxPaid115JD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTaxPaid115JD_TextChanged;
                System.Windows.Forms.TextBox txtTaxPaid115JD = _txtTaxPaid115JD;
                if (txtTaxPaid115JD != null)
                {
                    txtTaxPaid115JD.TextChanged -= value2;
                }
                _txtTaxPaid115JD = value;
                txtTaxPaid115JD = _txtTaxPaid115JD;
                if (txtTaxPaid115JD != null)
                {
                    txtTaxPaid115JD.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label81
        {
            get
            {
                return _Label81;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label81 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtGrossTaxPayable
        {
            get
            {
                return _txtGrossTaxPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossTaxPayable_TextChanged;
                System.Windows.Forms.TextBox txtGrossTaxPayable = _txtGrossTaxPayable;
                if (txtGrossTaxPayable != null)
                {
                    txtGrossTaxPayable.TextChanged -= value2;
                }
                _txtGrossTaxPayable = value;
                txtGrossTaxPayable = _txtGrossTaxPayable;
                if (txtGrossTaxPayable != null)
                {
                    txtGrossTaxPayable.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label82
        {
            get
            {
                return _Label82;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label82 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtdeemedTax
        {
            get
            {
                return _txtdeemedTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtdeemedTax_TextChanged;
                System.Windows.Forms.TextBox txtdeemedTax = _txtdeemedTax;
                if (txtdeemedTax != null)
                {
                    txtdeemedTax.TextChanged -= value2;
                }
                _txtdeemedTax = value;
                txtdeemedTax = _txtdeemedTax;
                if (txtdeemedTax != null)
                {
                    txtdeemedTax.TextChanged += value2;
                }
            }
        }
    }
}
