using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_26 : Form
    {

        internal virtual TextBox txtSATaxPaid
        {
            get
            {
                return _txtSATaxPaid;
            }

            set
            {
                EventHandler handler = txtAdvTaxPaid_TextChanged;
                var withEventsField_txtSATaxPaid = _txtSATaxPaid;
                if (withEventsField_txtSATaxPaid != null)
                    withEventsField_txtSATaxPaid.TextChanged -= handler;
                _txtSATaxPaid = value;
                if (_txtSATaxPaid != null)
                    _txtSATaxPaid.TextChanged += handler;
            }
        }

        internal virtual TextBox txtTotalTaxesPaid
        {
            get
            {
                return _txtTotalTaxesPaid;
            }

            set
            {
                EventHandler handler = txtTotalTaxesPaid_TextChanged;
                var withEventsField_txtTotalTaxesPaid = _txtTotalTaxesPaid;
                if (withEventsField_txtTotalTaxesPaid != null)
                    withEventsField_txtTotalTaxesPaid.TextChanged -= handler;
                _txtTotalTaxesPaid = value;
                if (_txtTotalTaxesPaid != null)
                    _txtTotalTaxesPaid.TextChanged += handler;
            }
        }

        internal virtual TextBox txtTotalRelief
        {
            get
            {
                return _txtTotalRelief;
            }

            set
            {
                EventHandler handler = txtTotalRelief_TextChanged;
                EventHandler handler1 = txtTaxPayable115JD_TextChanged;
                var withEventsField_txtTotalRelief = _txtTotalRelief;
                if (withEventsField_txtTotalRelief != null)
                {
                    withEventsField_txtTotalRelief.TextChanged -= handler;
                    withEventsField_txtTotalRelief.TextChanged -= handler1;
                }
                _txtTotalRelief = value;
                if (_txtTotalRelief != null)
                {
                    _txtTotalRelief.TextChanged += handler;
                    _txtTotalRelief.TextChanged += handler1;
                }
            }
        }

        internal virtual TextBox txtNetTaxLiability
        {
            get
            {
                return _txtNetTaxLiability;
            }

            set
            {
                EventHandler handler = txtNetTaxLiability_TextChanged;
                var withEventsField_txtNetTaxLiability = _txtNetTaxLiability;
                if (withEventsField_txtNetTaxLiability != null)
                    withEventsField_txtNetTaxLiability.TextChanged -= handler;
                _txtNetTaxLiability = value;
                if (_txtNetTaxLiability != null)
                    _txtNetTaxLiability.TextChanged += handler;
            }
        }

        internal virtual TextBox txtTotalInterest
        {
            get
            {
                return _txtTotalInterest;
            }

            set
            {
                EventHandler handler = txtTotalInterest_TextChanged;
                var withEventsField_txtTotalInterest = _txtTotalInterest;
                if (withEventsField_txtTotalInterest != null)
                    withEventsField_txtTotalInterest.TextChanged -= handler;
                _txtTotalInterest = value;
                if (_txtTotalInterest != null)
                    _txtTotalInterest.TextChanged += handler;
            }
        }

        internal virtual TextBox txtAggregateLiability
        {
            get
            {
                return _txtAggregateLiability;
            }

            set
            {
                EventHandler handler = txtAggregateLiability_TextChanged;
                var withEventsField_txtAggregateLiability = _txtAggregateLiability;
                if (withEventsField_txtAggregateLiability != null)
                    withEventsField_txtAggregateLiability.TextChanged -= handler;
                _txtAggregateLiability = value;
                if (_txtAggregateLiability != null)
                    _txtAggregateLiability.TextChanged += handler;
            }
        }

        internal virtual TextBox txtAdvTaxPaid
        {
            get
            {
                return _txtAdvTaxPaid;
            }

            set
            {
                EventHandler handler = txtAdvTaxPaid_TextChanged;
                var withEventsField_txtAdvTaxPaid = _txtAdvTaxPaid;
                if (withEventsField_txtAdvTaxPaid != null)
                    withEventsField_txtAdvTaxPaid.TextChanged -= handler;
                _txtAdvTaxPaid = value;
                if (_txtAdvTaxPaid != null)
                    _txtAdvTaxPaid.TextChanged += handler;
            }
        }

        internal virtual TextBox txtTDSPaid
        {
            get
            {
                return _txtTDSPaid;
            }

            set
            {
                EventHandler handler = txtAdvTaxPaid_TextChanged;
                var withEventsField_txtTDSPaid = _txtTDSPaid;
                if (withEventsField_txtTDSPaid != null)
                    withEventsField_txtTDSPaid.TextChanged -= handler;
                _txtTDSPaid = value;
                if (_txtTDSPaid != null)
                    _txtTDSPaid.TextChanged += handler;
            }
        }

        internal virtual TextBox txtNormalRateTax
        {
            get
            {
                return _txtNormalRateTax;
            }

            set
            {
                EventHandler handler = txtNormalRateTax_TextChanged;
                var withEventsField_txtNormalRateTax = _txtNormalRateTax;
                if (withEventsField_txtNormalRateTax != null)
                    withEventsField_txtNormalRateTax.TextChanged -= handler;
                _txtNormalRateTax = value;
                if (_txtNormalRateTax != null)
                    _txtNormalRateTax.TextChanged += handler;
            }
        }

        internal virtual TextBox txtSplRateTax
        {
            get
            {
                return _txtSplRateTax;
            }

            set
            {
                EventHandler handler = txtNormalRateTax_TextChanged;
                var withEventsField_txtSplRateTax = _txtSplRateTax;
                if (withEventsField_txtSplRateTax != null)
                    withEventsField_txtSplRateTax.TextChanged -= handler;
                _txtSplRateTax = value;
                if (_txtSplRateTax != null)
                    _txtSplRateTax.TextChanged += handler;
            }
        }

        internal virtual TextBox txtRebate
        {
            get
            {
                return _txtRebate;
            }

            set
            {
                EventHandler handler = txtNormalRateTax_TextChanged;
                var withEventsField_txtRebate = _txtRebate;
                if (withEventsField_txtRebate != null)
                    withEventsField_txtRebate.TextChanged -= handler;
                _txtRebate = value;
                if (_txtRebate != null)
                    _txtRebate.TextChanged += handler;
            }
        }

        internal virtual TextBox txtTaxPayableOnTotalIncome
        {
            get
            {
                return _txtTaxPayableOnTotalIncome;
            }

            set
            {
                EventHandler handler = txtTaxPayableOnTotalIncome_TextChanged;
                var withEventsField_txtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
                if (withEventsField_txtTaxPayableOnTotalIncome != null)
                    withEventsField_txtTaxPayableOnTotalIncome.TextChanged -= handler;
                _txtTaxPayableOnTotalIncome = value;
                if (_txtTaxPayableOnTotalIncome != null)
                    _txtTaxPayableOnTotalIncome.TextChanged += handler;
            }
        }

        internal virtual TextBox txtEduCess
        {
            get
            {
                return _txtEduCess;
            }

            set
            {
                EventHandler handler = txtEduCess_TextChanged;
                var withEventsField_txtEduCess = _txtEduCess;
                if (withEventsField_txtEduCess != null)
                    withEventsField_txtEduCess.TextChanged -= handler;
                _txtEduCess = value;
                if (_txtEduCess != null)
                    _txtEduCess.TextChanged += handler;
            }
        }

        internal virtual TextBox txtGrossTaxLiability
        {
            get
            {
                return _txtGrossTaxLiability;
            }

            set
            {
                EventHandler handler = txtGrossTaxLiability_TextChanged;
                var withEventsField_txtGrossTaxLiability = _txtGrossTaxLiability;
                if (withEventsField_txtGrossTaxLiability != null)
                    withEventsField_txtGrossTaxLiability.TextChanged -= handler;
                _txtGrossTaxLiability = value;
                if (_txtGrossTaxLiability != null)
                    _txtGrossTaxLiability.TextChanged += handler;
            }
        }

        internal virtual TextBox txtRelief89
        {
            get
            {
                return _txtRelief89;
            }

            set
            {
                EventHandler handler = txtRelief89_TextChanged;
                var withEventsField_txtRelief89 = _txtRelief89;
                if (withEventsField_txtRelief89 != null)
                    withEventsField_txtRelief89.TextChanged -= handler;
                _txtRelief89 = value;
                if (_txtRelief89 != null)
                    _txtRelief89.TextChanged += handler;
            }
        }

        internal virtual TextBox txtRelief90
        {
            get
            {
                return _txtRelief90;
            }

            set
            {
                EventHandler handler = txtRelief89_TextChanged;
                var withEventsField_txtRelief90 = _txtRelief90;
                if (withEventsField_txtRelief90 != null)
                    withEventsField_txtRelief90.TextChanged -= handler;
                _txtRelief90 = value;
                if (_txtRelief90 != null)
                    _txtRelief90.TextChanged += handler;
            }
        }

        internal virtual TextBox txtRelief91
        {
            get
            {
                return _txtRelief91;
            }

            set
            {
                EventHandler handler = txtRelief89_TextChanged;
                var withEventsField_txtRelief91 = _txtRelief91;
                if (withEventsField_txtRelief91 != null)
                    withEventsField_txtRelief91.TextChanged -= handler;
                _txtRelief91 = value;
                if (_txtRelief91 != null)
                    _txtRelief91.TextChanged += handler;
            }
        }

        internal virtual TextBox txtInt234A
        {
            get
            {
                return _txtInt234A;
            }

            set
            {
                EventHandler handler = txtInt234A_TextChanged;
                var withEventsField_txtInt234A = _txtInt234A;
                if (withEventsField_txtInt234A != null)
                    withEventsField_txtInt234A.TextChanged -= handler;
                _txtInt234A = value;
                if (_txtInt234A != null)
                    _txtInt234A.TextChanged += handler;
            }
        }

        internal virtual TextBox txtInt234B
        {
            get
            {
                return _txtInt234B;
            }

            set
            {
                EventHandler handler = txtInt234A_TextChanged;
                var withEventsField_txtInt234B = _txtInt234B;
                if (withEventsField_txtInt234B != null)
                    withEventsField_txtInt234B.TextChanged -= handler;
                _txtInt234B = value;
                if (_txtInt234B != null)
                    _txtInt234B.TextChanged += handler;
            }
        }

        internal virtual TextBox txtInt234C
        {
            get
            {
                return _txtInt234C;
            }

            set
            {
                EventHandler handler = txtInt234A_TextChanged;
                var withEventsField_txtInt234C = _txtInt234C;
                if (withEventsField_txtInt234C != null)
                    withEventsField_txtInt234C.TextChanged -= handler;
                _txtInt234C = value;
                if (_txtInt234C != null)
                    _txtInt234C.TextChanged += handler;
            }
        }

        internal virtual TextBox txtSchSITotalIncome
        {
            get
            {
                return _txtSchSITotalIncome;
            }

            set
            {
                EventHandler handler = txtBalanceTotalIncome_TextChanged;
                var withEventsField_txtSchSITotalIncome = _txtSchSITotalIncome;
                if (withEventsField_txtSchSITotalIncome != null)
                    withEventsField_txtSchSITotalIncome.TextChanged -= handler;
                _txtSchSITotalIncome = value;
                if (_txtSchSITotalIncome != null)
                    _txtSchSITotalIncome.TextChanged += handler;
            }
        }

        internal virtual TextBox txtAgriIncome
        {
            get
            {
                return _txtAgriIncome;
            }

            set
            {
                EventHandler handler = txtBalanceTotalIncome_TextChanged;
                var withEventsField_txtAgriIncome = _txtAgriIncome;
                if (withEventsField_txtAgriIncome != null)
                    withEventsField_txtAgriIncome.TextChanged -= handler;
                _txtAgriIncome = value;
                if (_txtAgriIncome != null)
                    _txtAgriIncome.TextChanged += handler;
            }
        }

        internal virtual TextBox txtOtherIncome
        {
            get
            {
                return _txtOtherIncome;
            }

            set
            {
                EventHandler handler = txtOtherIncome_TextChanged;
                var withEventsField_txtOtherIncome = _txtOtherIncome;
                if (withEventsField_txtOtherIncome != null)
                    withEventsField_txtOtherIncome.TextChanged -= handler;
                _txtOtherIncome = value;
                if (_txtOtherIncome != null)
                    _txtOtherIncome.TextChanged += handler;
            }
        }

        internal virtual TextBox txtIncSplRate
        {
            get
            {
                return _txtIncSplRate;
            }

            set
            {
                EventHandler handler = txtIncSplRate_TextChanged;
                var withEventsField_txtIncSplRate = _txtIncSplRate;
                if (withEventsField_txtIncSplRate != null)
                    withEventsField_txtIncSplRate.TextChanged -= handler;
                _txtIncSplRate = value;
                if (_txtIncSplRate != null)
                    _txtIncSplRate.TextChanged += handler;
            }
        }

        internal virtual TextBox txtRaceHorseIncome
        {
            get
            {
                return _txtRaceHorseIncome;
            }

            set
            {
                EventHandler handler = txtOtherIncome_TextChanged;
                var withEventsField_txtRaceHorseIncome = _txtRaceHorseIncome;
                if (withEventsField_txtRaceHorseIncome != null)
                    withEventsField_txtRaceHorseIncome.TextChanged -= handler;
                _txtRaceHorseIncome = value;
                if (_txtRaceHorseIncome != null)
                    _txtRaceHorseIncome.TextChanged += handler;
            }
        }
    }
}
