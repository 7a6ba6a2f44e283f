using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        internal virtual global::System.Windows.Forms.TextBox txtdeemedTax
        {
            get
            {
                return _txtdeemedTax;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtdeemedTax_TextChanged;
                var txtdeemedTax = _txtdeemedTax;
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

        internal virtual global::System.Windows.Forms.Label Label83
        {
            get
            {
                return _Label83;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label83 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtdeemedEducation
        {
            get
            {
                return _txtdeemedEducation;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtdeemedEducation_TextChanged;
                var txtdeemedEducation = _txtdeemedEducation;
                if (txtdeemedEducation != null)
                {
                    txtdeemedEducation.TextChanged -= value2;
                }

                _txtdeemedEducation = value;
                txtdeemedEducation = _txtdeemedEducation;
                if (txtdeemedEducation != null)
                {
                    txtdeemedEducation.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label84
        {
            get
            {
                return _Label84;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label84 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtDeemedSurcharge
        {
            get
            {
                return _txtDeemedSurcharge;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtDeemedSurcharge_TextChanged;
                var txtDeemedSurcharge = _txtDeemedSurcharge;
                if (txtDeemedSurcharge != null)
                {
                    txtDeemedSurcharge.TextChanged -= value2;
                }

                _txtDeemedSurcharge = value;
                txtDeemedSurcharge = _txtDeemedSurcharge;
                if (txtDeemedSurcharge != null)
                {
                    txtDeemedSurcharge.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtdeemedIncome
        {
            get
            {
                return _txtdeemedIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtdeemedIncome_TextChanged;
                var txtdeemedIncome = _txtdeemedIncome;
                if (txtdeemedIncome != null)
                {
                    txtdeemedIncome.TextChanged -= value2;
                }

                _txtdeemedIncome = value;
                txtdeemedIncome = _txtdeemedIncome;
                if (txtdeemedIncome != null)
                {
                    txtdeemedIncome.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label254
        {
            get
            {
                return _Label254;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label254 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label85
        {
            get
            {
                return _Label85;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label85 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTCSPaid
        {
            get
            {
                return _txtTCSPaid;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAdvTaxPaid_TextChanged;
                var txtTcsPaid = _txtTCSPaid;
                if (txtTcsPaid != null)
                {
                    txtTcsPaid.TextChanged -= value2;
                }

                _txtTCSPaid = value;
                txtTcsPaid = _txtTCSPaid;
                if (txtTcsPaid != null)
                {
                    txtTcsPaid.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label162
        {
            get
            {
                return _Label162;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label162 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtNormalRateTax
        {
            get
            {
                return _txtNormalRateTax;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtNormalRateTax_TextChanged;
                var txtNormalRateTax = _txtNormalRateTax;
                if (txtNormalRateTax != null)
                {
                    txtNormalRateTax.TextChanged -= value2;
                }

                _txtNormalRateTax = value;
                txtNormalRateTax = _txtNormalRateTax;
                if (txtNormalRateTax != null)
                {
                    txtNormalRateTax.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label86
        {
            get
            {
                return _Label86;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label86 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSurcharge
        {
            get
            {
                return _txtSurcharge;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSurcharge25per_TextChanged;
                var txtSurcharge = _txtSurcharge;
                if (txtSurcharge != null)
                {
                    txtSurcharge.TextChanged -= value2;
                }

                _txtSurcharge = value;
                txtSurcharge = _txtSurcharge;
                if (txtSurcharge != null)
                {
                    txtSurcharge.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label87
        {
            get
            {
                return _Label87;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label87 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label227
        {
            get
            {
                return _Label227;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label227 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label88
        {
            get
            {
                return _Label88;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label88 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTaxPybleOnRebate
        {
            get
            {
                return _txtTaxPybleOnRebate;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTaxPybleOnRebate_TextChanged;
                var txtTaxPybleOnRebate = _txtTaxPybleOnRebate;
                if (txtTaxPybleOnRebate != null)
                {
                    txtTaxPybleOnRebate.TextChanged -= value2;
                }

                _txtTaxPybleOnRebate = value;
                txtTaxPybleOnRebate = _txtTaxPybleOnRebate;
                if (txtTaxPybleOnRebate != null)
                {
                    txtTaxPybleOnRebate.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label89
        {
            get
            {
                return _Label89;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label89 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtRebate87A
        {
            get
            {
                return _txtRebate87A;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtRebate87A_TextChanged;
                var txtRebate87A = _txtRebate87A;
                if (txtRebate87A != null)
                {
                    txtRebate87A.TextChanged -= value2;
                }

                _txtRebate87A = value;
                txtRebate87A = _txtRebate87A;
                if (txtRebate87A != null)
                {
                    txtRebate87A.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label90
        {
            get
            {
                return _Label90;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label90 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtRefund
        {
            get
            {
                return _txtRefund;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtRefund_TextChanged;
                var txtRefund = _txtRefund;
                if (txtRefund != null)
                {
                    txtRefund.TextChanged -= value2;
                }

                _txtRefund = value;
                txtRefund = _txtRefund;
                if (txtRefund != null)
                {
                    txtRefund.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label226
        {
            get
            {
                return _Label226;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label226 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTaxPayable
        {
            get
            {
                return _txtTaxPayable;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTaxPayable_TextChanged;
                var txtTaxPayable = _txtTaxPayable;
                if (txtTaxPayable != null)
                {
                    txtTaxPayable.TextChanged -= value2;
                }

                _txtTaxPayable = value;
                txtTaxPayable = _txtTaxPayable;
                if (txtTaxPayable != null)
                {
                    txtTaxPayable.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label91
        {
            get
            {
                return _Label91;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label91 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalTaxesPaid
        {
            get
            {
                return _txtTotalTaxesPaid;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalTaxesPaid_TextChanged;
                var txtTotalTaxesPaid = _txtTotalTaxesPaid;
                if (txtTotalTaxesPaid != null)
                {
                    txtTotalTaxesPaid.TextChanged -= value2;
                }

                _txtTotalTaxesPaid = value;
                txtTotalTaxesPaid = _txtTotalTaxesPaid;
                if (txtTotalTaxesPaid != null)
                {
                    txtTotalTaxesPaid.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label225
        {
            get
            {
                return _Label225;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label225 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSATaxPaid
        {
            get
            {
                return _txtSATaxPaid;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAdvTaxPaid_TextChanged;
                var txtsatPaid = _txtSATaxPaid;
                if (txtsatPaid != null)
                {
                    txtsatPaid.TextChanged -= value2;
                }

                _txtSATaxPaid = value;
                txtsatPaid = _txtSATaxPaid;
                if (txtsatPaid != null)
                {
                    txtsatPaid.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label92
        {
            get
            {
                return _Label92;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label92 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTDSPaid
        {
            get
            {
                return _txtTDSPaid;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAdvTaxPaid_TextChanged;
                var txtTdsPaid = _txtTDSPaid;
                if (txtTdsPaid != null)
                {
                    txtTdsPaid.TextChanged -= value2;
                }

                _txtTDSPaid = value;
                txtTdsPaid = _txtTDSPaid;
                if (txtTdsPaid != null)
                {
                    txtTdsPaid.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label93
        {
            get
            {
                return _Label93;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label93 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAdvTaxPaid
        {
            get
            {
                return _txtAdvTaxPaid;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAdvTaxPaid_TextChanged;
                var txtAdvTaxPaid = _txtAdvTaxPaid;
                if (txtAdvTaxPaid != null)
                {
                    txtAdvTaxPaid.TextChanged -= value2;
                }

                _txtAdvTaxPaid = value;
                txtAdvTaxPaid = _txtAdvTaxPaid;
                if (txtAdvTaxPaid != null)
                {
                    txtAdvTaxPaid.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label94
        {
            get
            {
                return _Label94;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label94 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAggregateLiability
        {
            get
            {
                return _txtAggregateLiability;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAggregateLiability_TextChanged;
                var txtAggregateLiability = _txtAggregateLiability;
                if (txtAggregateLiability != null)
                {
                    txtAggregateLiability.TextChanged -= value2;
                }

                _txtAggregateLiability = value;
                txtAggregateLiability = _txtAggregateLiability;
                if (txtAggregateLiability != null)
                {
                    txtAggregateLiability.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalInterest
        {
            get
            {
                return _txtTotalInterest;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtNetTaxLiability_TextChanged;
                var txtTotalInterest = _txtTotalInterest;
                if (txtTotalInterest != null)
                {
                    txtTotalInterest.TextChanged -= value2;
                }

                _txtTotalInterest = value;
                txtTotalInterest = _txtTotalInterest;
                if (txtTotalInterest != null)
                {
                    txtTotalInterest.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label95
        {
            get
            {
                return _Label95;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label95 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtRelief89
        {
            get
            {
                return _txtRelief89;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtRelief89_TextChanged;
                var txtRelief89 = _txtRelief89;
                if (txtRelief89 != null)
                {
                    txtRelief89.TextChanged -= value2;
                }

                _txtRelief89 = value;
                txtRelief89 = _txtRelief89;
                if (txtRelief89 != null)
                {
                    txtRelief89.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtRelief90
        {
            get
            {
                return _txtRelief90;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtRelief89_TextChanged;
                var txtRelief90 = _txtRelief90;
                if (txtRelief90 != null)
                {
                    txtRelief90.TextChanged -= value2;
                }

                _txtRelief90 = value;
                txtRelief90 = _txtRelief90;
                if (txtRelief90 != null)
                {
                    txtRelief90.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtInt234C
        {
            get
            {
                return _txtInt234C;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtInt234A_TextChanged;
                var txtInt234C = _txtInt234C;
                if (txtInt234C != null)
                {
                    txtInt234C.TextChanged -= value2;
                }

                _txtInt234C = value;
                txtInt234C = _txtInt234C;
                if (txtInt234C != null)
                {
                    txtInt234C.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtRelief91
        {
            get
            {
                return _txtRelief91;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtRelief89_TextChanged;
                var txtRelief91 = _txtRelief91;
                if (txtRelief91 != null)
                {
                    txtRelief91.TextChanged -= value2;
                }

                _txtRelief91 = value;
                txtRelief91 = _txtRelief91;
                if (txtRelief91 != null)
                {
                    txtRelief91.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtInt234B
        {
            get
            {
                return _txtInt234B;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtInt234A_TextChanged;
                var txtInt234B = _txtInt234B;
                if (txtInt234B != null)
                {
                    txtInt234B.TextChanged -= value2;
                }

                _txtInt234B = value;
                txtInt234B = _txtInt234B;
                if (txtInt234B != null)
                {
                    txtInt234B.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSplRateTax
        {
            get
            {
                return _txtSplRateTax;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtNormalRateTax_TextChanged;
                var txtSplRateTax = _txtSplRateTax;
                if (txtSplRateTax != null)
                {
                    txtSplRateTax.TextChanged -= value2;
                }

                _txtSplRateTax = value;
                txtSplRateTax = _txtSplRateTax;
                if (txtSplRateTax != null)
                {
                    txtSplRateTax.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtInt234A
        {
            get
            {
                return _txtInt234A;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtInt234A_TextChanged;
                var txtInt234A = _txtInt234A;
                if (txtInt234A != null)
                {
                    txtInt234A.TextChanged -= value2;
                }

                _txtInt234A = value;
                txtInt234A = _txtInt234A;
                if (txtInt234A != null)
                {
                    txtInt234A.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label107
        {
            get
            {
                return _Label107;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label107 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtRebate
        {
            get
            {
                return _txtRebate;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtNormalRateTax_TextChanged;
                var txtRebate = _txtRebate;
                if (txtRebate != null)
                {
                    txtRebate.TextChanged -= value2;
                }

                _txtRebate = value;
                txtRebate = _txtRebate;
                if (txtRebate != null)
                {
                    txtRebate.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label106
        {
            get
            {
                return _Label106;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label106 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTaxPayableOnTotalIncome
        {
            get
            {
                return _txtTaxPayableOnTotalIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTaxPayableOnTotalIncome_TextChanged;
                var txtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
                if (txtTaxPayableOnTotalIncome != null)
                {
                    txtTaxPayableOnTotalIncome.TextChanged -= value2;
                }

                _txtTaxPayableOnTotalIncome = value;
                txtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
                if (txtTaxPayableOnTotalIncome != null)
                {
                    txtTaxPayableOnTotalIncome.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label105
        {
            get
            {
                return _Label105;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label105 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtEduCess
        {
            get
            {
                return _txtEduCess;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtEduCess_TextChanged;
                var txtEduCess = _txtEduCess;
                if (txtEduCess != null)
                {
                    txtEduCess.TextChanged -= value2;
                }

                _txtEduCess = value;
                txtEduCess = _txtEduCess;
                if (txtEduCess != null)
                {
                    txtEduCess.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label104
        {
            get
            {
                return _Label104;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label104 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtGrossTaxLiability
        {
            get
            {
                return _txtGrossTaxLiability;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossTaxLiability_TextChanged;
                var txtGrossTaxLiability = _txtGrossTaxLiability;
                if (txtGrossTaxLiability != null)
                {
                    txtGrossTaxLiability.TextChanged -= value2;
                }

                _txtGrossTaxLiability = value;
                txtGrossTaxLiability = _txtGrossTaxLiability;
                if (txtGrossTaxLiability != null)
                {
                    txtGrossTaxLiability.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label103
        {
            get
            {
                return _Label103;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label103 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalRelief
        {
            get
            {
                return _txtTotalRelief;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTaxPayable115JD_TextChanged;
                var txtTotalRelief = _txtTotalRelief;
                if (txtTotalRelief != null)
                {
                    txtTotalRelief.TextChanged -= value2;
                }

                _txtTotalRelief = value;
                txtTotalRelief = _txtTotalRelief;
                if (txtTotalRelief != null)
                {
                    txtTotalRelief.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label101
        {
            get
            {
                return _Label101;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label101 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label100
        {
            get
            {
                return _Label100;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label100 = value;
            }
        }
    }
}
