using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {

        internal virtual TextBox txtdeemedTax
        {
            get
            {
                return _txtdeemedTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtdeemedTax != null)
                {
                    _txtdeemedTax.TextChanged -= txtdeemedTax_TextChanged;
                }

                _txtdeemedTax = value;
                if (_txtdeemedTax != null)
                {
                    _txtdeemedTax.TextChanged += txtdeemedTax_TextChanged;
                }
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
                if (_txtdeemedEducation != null)
                {
                    _txtdeemedEducation.TextChanged -= txtdeemedEducation_TextChanged;
                }

                _txtdeemedEducation = value;
                if (_txtdeemedEducation != null)
                {
                    _txtdeemedEducation.TextChanged += txtdeemedEducation_TextChanged;
                }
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
                if (_txtDeemedSurcharge != null)
                {
                    _txtDeemedSurcharge.TextChanged -= txtDeemedSurcharge_TextChanged;
                }

                _txtDeemedSurcharge = value;
                if (_txtDeemedSurcharge != null)
                {
                    _txtDeemedSurcharge.TextChanged += txtDeemedSurcharge_TextChanged;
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
                if (_txtdeemedIncome != null)
                {
                    _txtdeemedIncome.TextChanged -= txtdeemedIncome_TextChanged;
                }

                _txtdeemedIncome = value;
                if (_txtdeemedIncome != null)
                {
                    _txtdeemedIncome.TextChanged += txtdeemedIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTCSPaid
        {
            get
            {
                return _txtTCSPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged -= txtAdvTaxPaid_TextChanged;
                }

                _txtTCSPaid = value;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged += txtAdvTaxPaid_TextChanged;
                }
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
                if (_txtNormalRateTax != null)
                {
                    _txtNormalRateTax.TextChanged -= txtNormalRateTax_TextChanged;
                }

                _txtNormalRateTax = value;
                if (_txtNormalRateTax != null)
                {
                    _txtNormalRateTax.TextChanged += txtNormalRateTax_TextChanged;
                }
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
                if (_txtSurcharge != null)
                {
                    _txtSurcharge.TextChanged -= txtSurcharge25per_TextChanged;
                }

                _txtSurcharge = value;
                if (_txtSurcharge != null)
                {
                    _txtSurcharge.TextChanged += txtSurcharge25per_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTaxPybleOnRebate
        {
            get
            {
                return _txtTaxPybleOnRebate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTaxPybleOnRebate != null)
                {
                    _txtTaxPybleOnRebate.TextChanged -= txtTaxPybleOnRebate_TextChanged;
                }

                _txtTaxPybleOnRebate = value;
                if (_txtTaxPybleOnRebate != null)
                {
                    _txtTaxPybleOnRebate.TextChanged += txtTaxPybleOnRebate_TextChanged;
                }
            }
        }

        internal virtual TextBox txtRebate87A
        {
            get
            {
                return _txtRebate87A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRebate87A != null)
                {
                    _txtRebate87A.TextChanged -= txtRebate87A_TextChanged;
                }

                _txtRebate87A = value;
                if (_txtRebate87A != null)
                {
                    _txtRebate87A.TextChanged += txtRebate87A_TextChanged;
                }
            }
        }

        internal virtual TextBox txtRefund
        {
            get
            {
                return _txtRefund;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRefund != null)
                {
                    _txtRefund.TextChanged -= txtRefund_TextChanged;
                }

                _txtRefund = value;
                if (_txtRefund != null)
                {
                    _txtRefund.TextChanged += txtRefund_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTaxPayable
        {
            get
            {
                return _txtTaxPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTaxPayable != null)
                {
                    _txtTaxPayable.TextChanged -= txtTaxPayable_TextChanged;
                }

                _txtTaxPayable = value;
                if (_txtTaxPayable != null)
                {
                    _txtTaxPayable.TextChanged += txtTaxPayable_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTotalTaxesPaid
        {
            get
            {
                return _txtTotalTaxesPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalTaxesPaid != null)
                {
                    _txtTotalTaxesPaid.TextChanged -= txtTotalTaxesPaid_TextChanged;
                }

                _txtTotalTaxesPaid = value;
                if (_txtTotalTaxesPaid != null)
                {
                    _txtTotalTaxesPaid.TextChanged += txtTotalTaxesPaid_TextChanged;
                }
            }
        }

        internal virtual TextBox txtSATaxPaid
        {
            get
            {
                return _txtSATaxPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSATaxPaid != null)
                {
                    _txtSATaxPaid.TextChanged -= txtAdvTaxPaid_TextChanged;
                }

                _txtSATaxPaid = value;
                if (_txtSATaxPaid != null)
                {
                    _txtSATaxPaid.TextChanged += txtAdvTaxPaid_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTDSPaid
        {
            get
            {
                return _txtTDSPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTDSPaid != null)
                {
                    _txtTDSPaid.TextChanged -= txtAdvTaxPaid_TextChanged;
                }

                _txtTDSPaid = value;
                if (_txtTDSPaid != null)
                {
                    _txtTDSPaid.TextChanged += txtAdvTaxPaid_TextChanged;
                }
            }
        }

        internal virtual TextBox txtAdvTaxPaid
        {
            get
            {
                return _txtAdvTaxPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAdvTaxPaid != null)
                {
                    _txtAdvTaxPaid.TextChanged -= txtAdvTaxPaid_TextChanged;
                }

                _txtAdvTaxPaid = value;
                if (_txtAdvTaxPaid != null)
                {
                    _txtAdvTaxPaid.TextChanged += txtAdvTaxPaid_TextChanged;
                }
            }
        }

        internal virtual TextBox txtAggregateLiability
        {
            get
            {
                return _txtAggregateLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAggregateLiability != null)
                {
                    _txtAggregateLiability.TextChanged -= txtAggregateLiability_TextChanged;
                }

                _txtAggregateLiability = value;
                if (_txtAggregateLiability != null)
                {
                    _txtAggregateLiability.TextChanged += txtAggregateLiability_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTotalInterest
        {
            get
            {
                return _txtTotalInterest;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalInterest != null)
                {
                    _txtTotalInterest.TextChanged -= txtNetTaxLiability_TextChanged;
                }

                _txtTotalInterest = value;
                if (_txtTotalInterest != null)
                {
                    _txtTotalInterest.TextChanged += txtNetTaxLiability_TextChanged;
                }
            }
        }

        internal virtual TextBox txtRelief89
        {
            get
            {
                return _txtRelief89;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRelief89 != null)
                {
                    _txtRelief89.TextChanged -= txtRelief89_TextChanged;
                }

                _txtRelief89 = value;
                if (_txtRelief89 != null)
                {
                    _txtRelief89.TextChanged += txtRelief89_TextChanged;
                }
            }
        }

        internal virtual TextBox txtRelief90
        {
            get
            {
                return _txtRelief90;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRelief90 != null)
                {
                    _txtRelief90.TextChanged -= txtRelief89_TextChanged;
                }

                _txtRelief90 = value;
                if (_txtRelief90 != null)
                {
                    _txtRelief90.TextChanged += txtRelief89_TextChanged;
                }
            }
        }

        internal virtual TextBox txtInt234C
        {
            get
            {
                return _txtInt234C;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtInt234C != null)
                {
                    _txtInt234C.TextChanged -= txtInt234A_TextChanged;
                }

                _txtInt234C = value;
                if (_txtInt234C != null)
                {
                    _txtInt234C.TextChanged += txtInt234A_TextChanged;
                }
            }
        }

        internal virtual TextBox txtRelief91
        {
            get
            {
                return _txtRelief91;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRelief91 != null)
                {
                    _txtRelief91.TextChanged -= txtRelief89_TextChanged;
                }

                _txtRelief91 = value;
                if (_txtRelief91 != null)
                {
                    _txtRelief91.TextChanged += txtRelief89_TextChanged;
                }
            }
        }

        internal virtual TextBox txtInt234B
        {
            get
            {
                return _txtInt234B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtInt234B != null)
                {
                    _txtInt234B.TextChanged -= txtInt234A_TextChanged;
                }

                _txtInt234B = value;
                if (_txtInt234B != null)
                {
                    _txtInt234B.TextChanged += txtInt234A_TextChanged;
                }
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
                if (_txtSplRateTax != null)
                {
                    _txtSplRateTax.TextChanged -= txtNormalRateTax_TextChanged;
                }

                _txtSplRateTax = value;
                if (_txtSplRateTax != null)
                {
                    _txtSplRateTax.TextChanged += txtNormalRateTax_TextChanged;
                }
            }
        }

        internal virtual TextBox txtInt234A
        {
            get
            {
                return _txtInt234A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtInt234A != null)
                {
                    _txtInt234A.TextChanged -= txtInt234A_TextChanged;
                }

                _txtInt234A = value;
                if (_txtInt234A != null)
                {
                    _txtInt234A.TextChanged += txtInt234A_TextChanged;
                }
            }
        }

        internal virtual TextBox txtRebate
        {
            get
            {
                return _txtRebate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRebate != null)
                {
                    _txtRebate.TextChanged -= txtNormalRateTax_TextChanged;
                }

                _txtRebate = value;
                if (_txtRebate != null)
                {
                    _txtRebate.TextChanged += txtNormalRateTax_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTaxPayableOnTotalIncome
        {
            get
            {
                return _txtTaxPayableOnTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTaxPayableOnTotalIncome != null)
                {
                    _txtTaxPayableOnTotalIncome.TextChanged -= txtTaxPayableOnTotalIncome_TextChanged;
                }

                _txtTaxPayableOnTotalIncome = value;
                if (_txtTaxPayableOnTotalIncome != null)
                {
                    _txtTaxPayableOnTotalIncome.TextChanged += txtTaxPayableOnTotalIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtEduCess
        {
            get
            {
                return _txtEduCess;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtEduCess != null)
                {
                    _txtEduCess.TextChanged -= txtEduCess_TextChanged;
                }

                _txtEduCess = value;
                if (_txtEduCess != null)
                {
                    _txtEduCess.TextChanged += txtEduCess_TextChanged;
                }
            }
        }

        internal virtual TextBox txtGrossTaxLiability
        {
            get
            {
                return _txtGrossTaxLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtGrossTaxLiability != null)
                {
                    _txtGrossTaxLiability.TextChanged -= txtGrossTaxLiability_TextChanged;
                }

                _txtGrossTaxLiability = value;
                if (_txtGrossTaxLiability != null)
                {
                    _txtGrossTaxLiability.TextChanged += txtGrossTaxLiability_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTotalRelief
        {
            get
            {
                return _txtTotalRelief;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalRelief != null)
                {
                    _txtTotalRelief.TextChanged -= txtTaxPayable115JD_TextChanged;
                }

                _txtTotalRelief = value;
                if (_txtTotalRelief != null)
                {
                    _txtTotalRelief.TextChanged += txtTaxPayable115JD_TextChanged;
                }
            }
        }
    }
}
