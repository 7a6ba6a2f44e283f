using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
public partial class frmITR5_24 : System.Windows.Forms.Form
{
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

    internal virtual System.Windows.Forms.TextBox txtDeemedTot115JC
    {
        get
        {
            return _txtDeemedTot115JC;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtDeemedTot115JC = value;
        }
    }

    internal virtual System.Windows.Forms.TextBox txtDeduction10A
    {
        get
        {
            return _txtDeduction10A;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler eventHandler = this.txtDeduction10A_TextChanged;
            if (_txtDeduction10A != null)
            {
                _txtDeduction10A.TextChanged -= eventHandler;
            }

            _txtDeduction10A = value;
            if (_txtDeduction10A != null)
            {
                _txtDeduction10A.TextChanged += eventHandler;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtDeductionChapVIA
    {
        get
        {
            return _txtDeductionChapVIA;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler eventHandler = this.txtGrossTotalIncome_TextChanged;
            if (_txtDeductionChapVIA != null)
            {
                _txtDeductionChapVIA.TextChanged -= eventHandler;
            }

            _txtDeductionChapVIA = value;
            if (_txtDeductionChapVIA != null)
            {
                _txtDeductionChapVIA.TextChanged += eventHandler;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtDeductVIAII
    {
        get
        {
            return _txtDeductVIAII;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler eventHandler = this.txtDeductVIAI_TextChanged;
            if (_txtDeductVIAII != null)
            {
                _txtDeductVIAII.TextChanged -= eventHandler;
            }

            _txtDeductVIAII = value;
            if (_txtDeductVIAII != null)
            {
                _txtDeductVIAII.TextChanged += eventHandler;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtDeductVIAI
    {
        get
        {
            return _txtDeductVIAI;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler eventHandler = this.txtDeductVIAI_TextChanged;
            if (_txtDeductVIAI != null)
            {
                _txtDeductVIAI.TextChanged -= eventHandler;
            }

            _txtDeductVIAI = value;
            if (_txtDeductVIAI != null)
            {
                _txtDeductVIAI.TextChanged += eventHandler;
            }
        }
    }

    internal virtual System.Windows.Forms.Label Label248
    {
        get
        {
            return _Label248;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label248 = value;
        }
    }

    internal virtual System.Windows.Forms.Label Label247
    {
        get
        {
            return _Label247;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label247 = value;
        }
    }

    internal virtual System.Windows.Forms.Label Label246
    {
        get
        {
            return _Label246;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label246 = value;
        }
    }

    internal virtual System.Windows.Forms.Label Label245
    {
        get
        {
            return _Label245;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label245 = value;
        }
    }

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

    internal virtual System.Windows.Forms.TextBox txtAggregateIncome
    {
        get
        {
            return _txtAggregateIncome;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtAggregateIncome = value;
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

    internal virtual System.Windows.Forms.TextBox txtAgriIncome
    {
        get
        {
            return _txtAgriIncome;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler eventHandler = this.txtBalanceTotalIncome_TextChanged;
            if (_txtAgriIncome != null)
            {
                _txtAgriIncome.TextChanged -= eventHandler;
            }

            _txtAgriIncome = value;
            if (_txtAgriIncome != null)
            {
                _txtAgriIncome.TextChanged += eventHandler;
            }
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
            System.EventHandler eventHandler = this.txtBalanceTotalIncome_TextChanged;
            if (_txtSchSITotalIncome != null)
            {
                _txtSchSITotalIncome.TextChanged -= eventHandler;
            }

            _txtSchSITotalIncome = value;
            if (_txtSchSITotalIncome != null)
            {
                _txtSchSITotalIncome.TextChanged += eventHandler;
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
            System.EventHandler eventHandler = this.txtBalanceTotalIncome_TextChanged;
            if (_txtBalanceTotalIncome != null)
            {
                _txtBalanceTotalIncome.TextChanged -= eventHandler;
            }

            _txtBalanceTotalIncome = value;
            if (_txtBalanceTotalIncome != null)
            {
                _txtBalanceTotalIncome.TextChanged += eventHandler;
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

    internal virtual System.Windows.Forms.Label Label35
    {
        get
        {
            return _Label35;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label35 = value;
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

    internal virtual System.Windows.Forms.TextBox txtTotal
    {
        get
        {
            return _txtTotal;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler eventHandler = this.txtTotal_TextChanged;
            if (_txtTotal != null)
            {
                _txtTotal.TextChanged -= eventHandler;
            }

            _txtTotal = value;
            if (_txtTotal != null)
            {
                _txtTotal.TextChanged += eventHandler;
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
            System.EventHandler eventHandler = this.txtGrossTotalIncome_TextChanged;
            if (_txtGrossTotalIncome != null)
            {
                _txtGrossTotalIncome.TextChanged -= eventHandler;
            }

            _txtGrossTotalIncome = value;
            if (_txtGrossTotalIncome != null)
            {
                _txtGrossTotalIncome.TextChanged += eventHandler;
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
            System.EventHandler eventHandler = this.txtBalanceAftSetOff_TextChanged;
            if (_txtBfLossesSetOff != null)
            {
                _txtBfLossesSetOff.TextChanged -= eventHandler;
            }

            _txtBfLossesSetOff = value;
            if (_txtBfLossesSetOff != null)
            {
                _txtBfLossesSetOff.TextChanged += eventHandler;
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
            System.EventHandler eventHandler = this.txtBalanceAftSetOff_TextChanged;
            if (_txtBalanceAftSetOff != null)
            {
                _txtBalanceAftSetOff.TextChanged -= eventHandler;
            }

            _txtBalanceAftSetOff = value;
            if (_txtBalanceAftSetOff != null)
            {
                _txtBalanceAftSetOff.TextChanged += eventHandler;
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
            System.EventHandler eventHandler = this.txtTotal_TextChanged;
            if (_txtLossesOfCurrentYear != null)
            {
                _txtLossesOfCurrentYear.TextChanged -= eventHandler;
            }

            _txtLossesOfCurrentYear = value;
            if (_txtLossesOfCurrentYear != null)
            {
                _txtLossesOfCurrentYear.TextChanged += eventHandler;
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
            System.EventHandler eventHandler = this.txtHPIncome_TextChanged;
            if (_txtTotalOtherSourceIncome != null)
            {
                _txtTotalOtherSourceIncome.TextChanged -= eventHandler;
            }

            _txtTotalOtherSourceIncome = value;
            if (_txtTotalOtherSourceIncome != null)
            {
                _txtTotalOtherSourceIncome.TextChanged += eventHandler;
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
            System.EventHandler eventHandler = this.txtOtherIncome_TextChanged;
            if (_txtRaceHorseIncome != null)
            {
                _txtRaceHorseIncome.TextChanged -= eventHandler;
            }

            _txtRaceHorseIncome = value;
            if (_txtRaceHorseIncome != null)
            {
                _txtRaceHorseIncome.TextChanged += eventHandler;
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
            System.EventHandler eventHandler = this.txtOtherIncome_TextChanged;
            if (_txtIncSplRate != null)
            {
                _txtIncSplRate.TextChanged -= eventHandler;
            }

            _txtIncSplRate = value;
            if (_txtIncSplRate != null)
            {
                _txtIncSplRate.TextChanged += eventHandler;
            }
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

    internal virtual System.Windows.Forms.TextBox txtOtherIncome
    {
        get
        {
            return _txtOtherIncome;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler eventHandler = this.txtOtherIncome_TextChanged;
            if (_txtOtherIncome != null)
            {
                _txtOtherIncome.TextChanged -= eventHandler;
            }

            _txtOtherIncome = value;
            if (_txtOtherIncome != null)
            {
                _txtOtherIncome.TextChanged += eventHandler;
            }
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
            System.EventHandler eventHandler = this.txtTaxPayable115JD_TextChanged;
            if (_txtTaxPayable115JD != null)
            {
                _txtTaxPayable115JD.TextChanged -= eventHandler;
            }

            _txtTaxPayable115JD = value;
            if (_txtTaxPayable115JD != null)
            {
                _txtTaxPayable115JD.TextChanged += eventHandler;
            }
        }
    }

    internal virtual System.Windows.Forms.Label Label21
    {
        get
        {
            return _Label21;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label21 = value;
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
            System.EventHandler eventHandler = this.txtGrossTaxPayable_TextChanged;
            if (_txtTaxPaid115JD != null)
            {
                _txtTaxPaid115JD.TextChanged -= eventHandler;
            }

            _txtTaxPaid115JD = value;
            if (_txtTaxPaid115JD != null)
            {
                _txtTaxPaid115JD.TextChanged += eventHandler;
            }
        }
    }

    internal virtual System.Windows.Forms.Label Label90
    {
        get
        {
            return _Label90;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label90 = value;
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
            System.EventHandler eventHandler = this.txtGrossTaxPayable_TextChanged;
            if (_txtGrossTaxPayable != null)
            {
                _txtGrossTaxPayable.TextChanged -= eventHandler;
            }

            _txtGrossTaxPayable = value;
            if (_txtGrossTaxPayable != null)
            {
                _txtGrossTaxPayable.TextChanged += eventHandler;
            }
        }
    }

    internal virtual System.Windows.Forms.Label Label91
    {
        get
        {
            return _Label91;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label91 = value;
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
            System.EventHandler eventHandler = this.txtdeemedTax_TextChanged;
            if (_txtdeemedTax != null)
            {
                _txtdeemedTax.TextChanged -= eventHandler;
            }

            _txtdeemedTax = value;
            if (_txtdeemedTax != null)
            {
                _txtdeemedTax.TextChanged += eventHandler;
            }
        }
    }

    internal virtual System.Windows.Forms.Label Label92
    {
        get
        {
            return _Label92;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label92 = value;
        }
    }

    internal virtual System.Windows.Forms.TextBox txtdeemedEducation
    {
        get
        {
            return _txtdeemedEducation;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler eventHandler = this.txtdeemedIncome_TextChanged;
            if (_txtdeemedEducation != null)
            {
                _txtdeemedEducation.TextChanged -= eventHandler;
            }

            _txtdeemedEducation = value;
            if (_txtdeemedEducation != null)
            {
                _txtdeemedEducation.TextChanged += eventHandler;
            }
        }
    }

    internal virtual System.Windows.Forms.Label Label93
    {
        get
        {
            return _Label93;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label93 = value;
        }
    }

    internal virtual System.Windows.Forms.TextBox txtDeemedSurcharge
    {
        get
        {
            return _txtDeemedSurcharge;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler eventHandler = this.txtdeemedIncome_TextChanged;
            if (_txtDeemedSurcharge != null)
            {
                _txtDeemedSurcharge.TextChanged -= eventHandler;
            }

            _txtDeemedSurcharge = value;
            if (_txtDeemedSurcharge != null)
            {
                _txtDeemedSurcharge.TextChanged += eventHandler;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtdeemedIncome
    {
        get
        {
            return _txtdeemedIncome;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler eventHandler = this.txtdeemedIncome_TextChanged;
            if (_txtdeemedIncome != null)
            {
                _txtdeemedIncome.TextChanged -= eventHandler;
            }

            _txtdeemedIncome = value;
            if (_txtdeemedIncome != null)
            {
                _txtdeemedIncome.TextChanged += eventHandler;
            }
        }
    }

    internal virtual System.Windows.Forms.Label Label254
    {
        get
        {
            return _Label254;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label254 = value;
        }
    }

    internal virtual System.Windows.Forms.Label Label94
    {
        get
        {
            return _Label94;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label94 = value;
        }
    }
}
}
