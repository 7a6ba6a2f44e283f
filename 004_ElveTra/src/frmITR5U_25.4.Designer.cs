using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        internal virtual Label Label52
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

        internal virtual TextBox txtDeemedTot115JC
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

        internal virtual TextBox txtDeduction10A
        {
            get
            {
                return _txtDeduction10A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeduction10A = value;
            }
        }

        internal virtual TextBox txtDeductionChapVIA
        {
            get
            {
                return _txtDeductionChapVIA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtGrossTotalIncome_TextChanged);
                var textBox = _txtDeductionChapVIA;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtDeductionChapVIA = value;
                textBox = _txtDeductionChapVIA;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtDeductVIAII
        {
            get
            {
                return _txtDeductVIAII;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtDeductVIAI_TextChanged);
                var textBox = _txtDeductVIAII;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtDeductVIAII = value;
                textBox = _txtDeductVIAII;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtDeductVIAI
        {
            get
            {
                return _txtDeductVIAI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtDeductVIAI_TextChanged);
                var textBox = _txtDeductVIAI;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtDeductVIAI = value;
                textBox = _txtDeductVIAI;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label248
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

        internal virtual Label Label247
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

        internal virtual Label Label246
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

        internal virtual Label Label245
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

        internal virtual TextBox txtLossesOfCrYear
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

        internal virtual TextBox txtAggregateIncome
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

        internal virtual Label Label34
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

        internal virtual Label Label59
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

        internal virtual TextBox txtAgriIncome
        {
            get
            {
                return _txtAgriIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtBalanceTotalIncome_TextChanged);
                var textBox = _txtAgriIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtAgriIncome = value;
                textBox = _txtAgriIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtSchSITotalIncome
        {
            get
            {
                return _txtSchSITotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtBalanceTotalIncome_TextChanged);
                var textBox = _txtSchSITotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtSchSITotalIncome = value;
                textBox = _txtSchSITotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtBalanceTotalIncome
        {
            get
            {
                return _txtBalanceTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtBalanceTotalIncome_TextChanged);
                var textBox = _txtBalanceTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtBalanceTotalIncome = value;
                textBox = _txtBalanceTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtSplIncome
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

        internal virtual Label Label51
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

        internal virtual Label Label35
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

        internal virtual Label Label38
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

        internal virtual Label Label39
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

        internal virtual Label Label40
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

        internal virtual TextBox txtTotal
        {
            get
            {
                return _txtTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtTotal_TextChanged);
                var textBox = _txtTotal;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtTotal = value;
                textBox = _txtTotal;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtGrossTotalIncome
        {
            get
            {
                return _txtGrossTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtGrossTotalIncome_TextChanged);
                var textBox = _txtGrossTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtGrossTotalIncome = value;
                textBox = _txtGrossTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtBfLossesSetOff
        {
            get
            {
                return _txtBfLossesSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtBalanceAftSetOff_TextChanged);
                var textBox = _txtBfLossesSetOff;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtBfLossesSetOff = value;
                textBox = _txtBfLossesSetOff;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtBalanceAftSetOff
        {
            get
            {
                return _txtBalanceAftSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtBalanceAftSetOff_TextChanged);
                var textBox = _txtBalanceAftSetOff;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtBalanceAftSetOff = value;
                textBox = _txtBalanceAftSetOff;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtLossesOfCurrentYear
        {
            get
            {
                return _txtLossesOfCurrentYear;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtTotal_TextChanged);
                var textBox = _txtLossesOfCurrentYear;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtLossesOfCurrentYear = value;
                textBox = _txtLossesOfCurrentYear;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtTotalOtherSourceIncome
        {
            get
            {
                return _txtTotalOtherSourceIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtHPIncome_TextChanged);
                var textBox = _txtTotalOtherSourceIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtTotalOtherSourceIncome = value;
                textBox = _txtTotalOtherSourceIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtRaceHorseIncome
        {
            get
            {
                return _txtRaceHorseIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtOtherIncome_TextChanged);
                var textBox = _txtRaceHorseIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtRaceHorseIncome = value;
                textBox = _txtRaceHorseIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtIncSplRate
        {
            get
            {
                return _txtIncSplRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtOtherIncome_TextChanged);
                var textBox = _txtIncSplRate;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtIncSplRate = value;
                textBox = _txtIncSplRate;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label41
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

        internal virtual TextBox txtOtherIncome
        {
            get
            {
                return _txtOtherIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtOtherIncome_TextChanged);
                var textBox = _txtOtherIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtOtherIncome = value;
                textBox = _txtOtherIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label42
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

        internal virtual Label Label43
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

        internal virtual Label Label53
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

        internal virtual Label Label54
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

        internal virtual Label Label55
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

        internal virtual Label Label56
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

        internal virtual Label Label57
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

        internal virtual Label Label58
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

        internal virtual Label Label60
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

        internal virtual Label Label61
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

        internal virtual TabPage TabPage3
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

        internal virtual TextBox txtTaxPayable115JD
        {
            get
            {
                return _txtTaxPayable115JD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtTaxPayable115JD_TextChanged);
                var textBox = _txtTaxPayable115JD;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtTaxPayable115JD = value;
                textBox = _txtTaxPayable115JD;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label21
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

        internal virtual TextBox txtTaxPaid115JD
        {
            get
            {
                return _txtTaxPaid115JD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtGrossTaxPayable_TextChanged);
                var textBox = _txtTaxPaid115JD;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtTaxPaid115JD = value;
                textBox = _txtTaxPaid115JD;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label90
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

        internal virtual TextBox txtGrossTaxPayable
        {
            get
            {
                return _txtGrossTaxPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtGrossTaxPayable_TextChanged);
                var textBox = _txtGrossTaxPayable;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtGrossTaxPayable = value;
                textBox = _txtGrossTaxPayable;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label91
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

        internal virtual TextBox txtdeemedTax
        {
            get
            {
                return _txtdeemedTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtdeemedTax_TextChanged);
                var textBox = _txtdeemedTax;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtdeemedTax = value;
                textBox = _txtdeemedTax;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label92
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

        internal virtual TextBox txtdeemedEducation
        {
            get
            {
                return _txtdeemedEducation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtdeemedIncome_TextChanged);
                var textBox = _txtdeemedEducation;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtdeemedEducation = value;
                textBox = _txtdeemedEducation;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label93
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

        internal virtual TextBox txtDeemedSurcharge
        {
            get
            {
                return _txtDeemedSurcharge;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtdeemedIncome_TextChanged);
                var textBox = _txtDeemedSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtDeemedSurcharge = value;
                textBox = _txtDeemedSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtdeemedIncome
        {
            get
            {
                return _txtdeemedIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtdeemedIncome_TextChanged);
                var textBox = _txtdeemedIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtdeemedIncome = value;
                textBox = _txtdeemedIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label254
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

        internal virtual Label Label94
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
