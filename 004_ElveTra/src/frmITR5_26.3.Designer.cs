using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        [AccessedThroughProperty("Label246")]
        private Label _Label246;

        [AccessedThroughProperty("Label245")]
        private Label _Label245;

        [AccessedThroughProperty("txtLossesOfCrYear")]
        private TextBox _txtLossesOfCrYear;

        [AccessedThroughProperty("txtAggregateIncome")]
        private TextBox _txtAggregateIncome;

        [AccessedThroughProperty("Label34")]
        private Label _Label34;

        [AccessedThroughProperty("Label59")]
        private Label _Label59;

        [AccessedThroughProperty("txtAgriIncome")]
        private TextBox _txtAgriIncome;

        [AccessedThroughProperty("txtSchSITotalIncome")]
        private TextBox _txtSchSITotalIncome;

        [AccessedThroughProperty("txtBalanceTotalIncome")]
        private TextBox _txtBalanceTotalIncome;

        [AccessedThroughProperty("txtSplIncome")]
        private TextBox _txtSplIncome;

        [AccessedThroughProperty("Label51")]
        private Label _Label51;

        [AccessedThroughProperty("Label35")]
        private Label _Label35;

        [AccessedThroughProperty("Label38")]
        private Label _Label38;

        [AccessedThroughProperty("Label39")]
        private Label _Label39;

        [AccessedThroughProperty("Label40")]
        private Label _Label40;

        [AccessedThroughProperty("txtTotal")]
        private TextBox _txtTotal;

        [AccessedThroughProperty("txtGrossTotalIncome")]
        private TextBox _txtGrossTotalIncome;

        [AccessedThroughProperty("txtBfLossesSetOff")]
        private TextBox _txtBfLossesSetOff;

        [AccessedThroughProperty("txtBalanceAftSetOff")]
        private TextBox _txtBalanceAftSetOff;

        [AccessedThroughProperty("txtLossesOfCurrentYear")]
        private TextBox _txtLossesOfCurrentYear;

        [AccessedThroughProperty("txtTotalOtherSourceIncome")]
        private TextBox _txtTotalOtherSourceIncome;

        [AccessedThroughProperty("txtRaceHorseIncome")]
        private TextBox _txtRaceHorseIncome;

        [AccessedThroughProperty("txtIncSplRate")]
        private TextBox _txtIncSplRate;

        [AccessedThroughProperty("Label41")]
        private Label _Label41;

        [AccessedThroughProperty("txtOtherIncome")]
        private TextBox _txtOtherIncome;

        [AccessedThroughProperty("Label42")]
        private Label _Label42;

        [AccessedThroughProperty("Label43")]
        private Label _Label43;

        [AccessedThroughProperty("Label53")]
        private Label _Label53;

        [AccessedThroughProperty("Label54")]
        private Label _Label54;

        [AccessedThroughProperty("Label55")]
        private Label _Label55;

        [AccessedThroughProperty("Label56")]
        private Label _Label56;

        [AccessedThroughProperty("Label57")]
        private Label _Label57;

        [AccessedThroughProperty("Label58")]
        private Label _Label58;

        [AccessedThroughProperty("Label60")]
        private Label _Label60;

        [AccessedThroughProperty("Label61")]
        private Label _Label61;

        [AccessedThroughProperty("TabPage3")]
        private TabPage _TabPage3;

        [AccessedThroughProperty("txtTaxPayable115JD")]
        private TextBox _txtTaxPayable115JD;

        [AccessedThroughProperty("Label21")]
        private Label _Label21;

        [AccessedThroughProperty("txtTaxPaid115JD")]
        private TextBox _txtTaxPaid115JD;

        [AccessedThroughProperty("Label90")]
        private Label _Label90;

        [AccessedThroughProperty("txtGrossTaxPayable")]
        private TextBox _txtGrossTaxPayable;

        [AccessedThroughProperty("Label91")]
        private Label _Label91;

        [AccessedThroughProperty("txtdeemedTax")]
        private TextBox _txtdeemedTax;

        [AccessedThroughProperty("Label92")]
        private Label _Label92;

        [AccessedThroughProperty("txtdeemedEducation")]
        private TextBox _txtdeemedEducation;

        [AccessedThroughProperty("Label93")]
        private Label _Label93;

        [AccessedThroughProperty("txtDeemedSurcharge")]
        private TextBox _txtDeemedSurcharge;

        [AccessedThroughProperty("txtdeemedIncome")]
        private TextBox _txtdeemedIncome;

        [AccessedThroughProperty("Label254")]
        private Label _Label254;

        [AccessedThroughProperty("Label94")]
        private Label _Label94;

        [AccessedThroughProperty("txtNormalRateTax")]
        private TextBox _txtNormalRateTax;

        [AccessedThroughProperty("Label95")]
        private Label _Label95;

        [AccessedThroughProperty("txtSurcharge")]
        private TextBox _txtSurcharge;

        [AccessedThroughProperty("Label227")]
        private Label _Label227;

        [AccessedThroughProperty("Label107")]
        private Label _Label107;

        [AccessedThroughProperty("Label80")]
        private Label _Label80;

        [AccessedThroughProperty("Label110")]
        private Label _Label110;

        [AccessedThroughProperty("txtSplRateTax")]
        private TextBox _txtSplRateTax;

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
                EventHandler value2 = txtBalanceTotalIncome_TextChanged;
                TextBox textBox = _txtAgriIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtAgriIncome = value;
                textBox = _txtAgriIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtBalanceTotalIncome_TextChanged;
                TextBox textBox = _txtSchSITotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSchSITotalIncome = value;
                textBox = _txtSchSITotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtBalanceTotalIncome_TextChanged;
                TextBox textBox = _txtBalanceTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtBalanceTotalIncome = value;
                textBox = _txtBalanceTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtTotal_TextChanged;
                TextBox textBox = _txtTotal;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotal = value;
                textBox = _txtTotal;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtGrossTotalIncome_TextChanged;
                TextBox textBox = _txtGrossTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtGrossTotalIncome = value;
                textBox = _txtGrossTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtBalanceAftSetOff_TextChanged;
                TextBox textBox = _txtBfLossesSetOff;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtBfLossesSetOff = value;
                textBox = _txtBfLossesSetOff;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtBalanceAftSetOff_TextChanged;
                TextBox textBox = _txtBalanceAftSetOff;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtBalanceAftSetOff = value;
                textBox = _txtBalanceAftSetOff;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtTotal_TextChanged;
                TextBox textBox = _txtLossesOfCurrentYear;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtLossesOfCurrentYear = value;
                textBox = _txtLossesOfCurrentYear;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtHPIncome_TextChanged;
                TextBox textBox = _txtTotalOtherSourceIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalOtherSourceIncome = value;
                textBox = _txtTotalOtherSourceIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtOtherIncome_TextChanged;
                TextBox textBox = _txtRaceHorseIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtRaceHorseIncome = value;
                textBox = _txtRaceHorseIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtOtherIncome_TextChanged;
                TextBox textBox = _txtIncSplRate;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtIncSplRate = value;
                textBox = _txtIncSplRate;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtOtherIncome_TextChanged;
                TextBox textBox = _txtOtherIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOtherIncome = value;
                textBox = _txtOtherIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = TabPage3_Click;
                TabPage tabPage = _TabPage3;
                if (tabPage != null)
                {
                    tabPage.Click -= value2;
                }

                _TabPage3 = value;
                tabPage = _TabPage3;
                if (tabPage != null)
                {
                    tabPage.Click += value2;
                }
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
                EventHandler value2 = txtTaxPayable115JD_TextChanged;
                TextBox textBox = _txtTaxPayable115JD;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTaxPayable115JD = value;
                textBox = _txtTaxPayable115JD;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtGrossTaxPayable_TextChanged;
                TextBox textBox = _txtTaxPaid115JD;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTaxPaid115JD = value;
                textBox = _txtTaxPaid115JD;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtGrossTaxPayable_TextChanged;
                TextBox textBox = _txtGrossTaxPayable;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtGrossTaxPayable = value;
                textBox = _txtGrossTaxPayable;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtdeemedTax_TextChanged;
                TextBox textBox = _txtdeemedTax;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtdeemedTax = value;
                textBox = _txtdeemedTax;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtdeemedIncome_TextChanged;
                TextBox textBox = _txtdeemedEducation;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtdeemedEducation = value;
                textBox = _txtdeemedEducation;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtdeemedIncome_TextChanged;
                TextBox textBox = _txtDeemedSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtDeemedSurcharge = value;
                textBox = _txtDeemedSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtdeemedIncome_TextChanged;
                TextBox textBox = _txtdeemedIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtdeemedIncome = value;
                textBox = _txtdeemedIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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

        internal virtual TextBox txtNormalRateTax
        {
            get
            {
                return _txtNormalRateTax;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtNormalRateTax_TextChanged;
                TextBox textBox = _txtNormalRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtNormalRateTax = value;
                textBox = _txtNormalRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label95
        {
            get
            {
                return _Label95;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label95 = value;
            }
        }

        internal virtual TextBox txtSurcharge
        {
            get
            {
                return _txtSurcharge;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSurcharge_TextChanged;
                TextBox textBox = _txtSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSurcharge = value;
                textBox = _txtSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label227
        {
            get
            {
                return _Label227;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label227 = value;
            }
        }

        internal virtual Label Label107
        {
            get
            {
                return _Label107;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label107 = value;
            }
        }

        internal virtual Label Label80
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

        internal virtual Label Label110
        {
            get
            {
                return _Label110;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label110 = value;
            }
        }

        internal virtual TextBox txtSplRateTax
        {
            get
            {
                return _txtSplRateTax;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtNormalRateTax_TextChanged;
                TextBox textBox = _txtSplRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSplRateTax = value;
                textBox = _txtSplRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
    }
}
