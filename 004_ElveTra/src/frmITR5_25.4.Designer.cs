using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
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
                var textBox = _txtNormalRateTax;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtNormalRateTax = value;
                textBox = _txtNormalRateTax;

                if (textBox is not null)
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
                var textBox = _txtSurcharge;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSurcharge = value;
                textBox = _txtSurcharge;

                if (textBox is not null)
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
                var textBox = _txtSplRateTax;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSplRateTax = value;
                textBox = _txtSplRateTax;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtNormalRateTax_TextChanged;
                var textBox = _txtRebate;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtRebate = value;
                textBox = _txtRebate;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtTaxPayableOnTotalIncome_TextChanged;
                var textBox = _txtTaxPayableOnTotalIncome;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTaxPayableOnTotalIncome = value;
                textBox = _txtTaxPayableOnTotalIncome;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtTaxPayableOnTotalIncome_TextChanged;
                var textBox = _txtEduCess;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtEduCess = value;
                textBox = _txtEduCess;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtdeemedTax_TextChanged;
                var textBox = _txtGrossTaxLiability;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtGrossTaxLiability = value;
                textBox = _txtGrossTaxLiability;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label274
        {
            get
            {
                return _Label274;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label274 = value;
            }
        }

        internal virtual Label Label275
        {
            get
            {
                return _Label275;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label275 = value;
            }
        }

        internal virtual Label Label276
        {
            get
            {
                return _Label276;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label276 = value;
            }
        }

        internal virtual Label Label81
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

        internal virtual TextBox txtTCSPaid
        {
            get
            {
                return _txtTCSPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAdvTaxPaid_TextChanged;
                var textBox = _txtTCSPaid;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTCSPaid = value;
                textBox = _txtTCSPaid;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label162
        {
            get
            {
                return _Label162;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label162 = value;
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
                EventHandler value2 = txtRefund_TextChanged;
                EventHandler value3 = txtNetTaxpay115TD_TextChanged;
                var textBox = _txtRefund;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                }

                _txtRefund = value;
                textBox = _txtRefund;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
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
                EventHandler value2 = txtTaxPayable_TextChanged;
                var textBox = _txtTaxPayable;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTaxPayable = value;
                textBox = _txtTaxPayable;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtAggregateLiability_TextChanged;
                var textBox = _txtTotalTaxesPaid;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalTaxesPaid = value;
                textBox = _txtTotalTaxesPaid;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtAdvTaxPaid_TextChanged;
                var textBox = _txtSATaxPaid;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSATaxPaid = value;
                textBox = _txtSATaxPaid;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtAdvTaxPaid_TextChanged;
                var textBox = _txtTDSPaid;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTDSPaid = value;
                textBox = _txtTDSPaid;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtAdvTaxPaid_TextChanged;
                var textBox = _txtAdvTaxPaid;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtAdvTaxPaid = value;
                textBox = _txtAdvTaxPaid;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label82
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

        internal virtual Label Label83
        {
            get
            {
                return _Label83;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label83 = value;
            }
        }

        internal virtual Label Label84
        {
            get
            {
                return _Label84;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label84 = value;
            }
        }

        internal virtual Label Label85
        {
            get
            {
                return _Label85;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label85 = value;
            }
        }

        internal virtual Label Label86
        {
            get
            {
                return _Label86;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label86 = value;
            }
        }

        internal virtual Label Label87
        {
            get
            {
                return _Label87;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label87 = value;
            }
        }

        internal virtual Label Label97
        {
            get
            {
                return _Label97;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label97 = value;
            }
        }

        internal virtual Label Label99
        {
            get
            {
                return _Label99;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label99 = value;
            }
        }

        internal virtual Label Label104
        {
            get
            {
                return _Label104;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label104 = value;
            }
        }

        internal virtual Label Label106
        {
            get
            {
                return _Label106;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label106 = value;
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
                EventHandler value2 = txtAggregateLiability_TextChanged;
                var textBox = _txtAggregateLiability;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtAggregateLiability = value;
                textBox = _txtAggregateLiability;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtNetTaxLiability_TextChanged;
                var textBox = _txtTotalInterest;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalInterest = value;
                textBox = _txtTotalInterest;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtRelief90_TextChanged;
                var textBox = _txtRelief90;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtRelief90 = value;
                textBox = _txtRelief90;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtInt234A_TextChanged;
                var textBox = _txtInt234C;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtInt234C = value;
                textBox = _txtInt234C;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtRelief90_TextChanged;
                var textBox = _txtRelief91;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtRelief91 = value;
                textBox = _txtRelief91;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtInt234A_TextChanged;
                var textBox = _txtInt234B;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtInt234B = value;
                textBox = _txtInt234B;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtInt234A_TextChanged;
                var textBox = _txtInt234A;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtInt234A = value;
                textBox = _txtInt234A;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtTaxPayable115JD_TextChanged;
                var textBox = _txtTotalRelief;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalRelief = value;
                textBox = _txtTotalRelief;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label111
        {
            get
            {
                return _Label111;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label111 = value;
            }
        }

        internal virtual Label Label89
        {
            get
            {
                return _Label89;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label89 = value;
            }
        }

        internal virtual TextBox txtNetTaxLiability
        {
            get
            {
                return _txtNetTaxLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtNetTaxLiability_TextChanged;
                var textBox = _txtNetTaxLiability;

                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtNetTaxLiability = value;
                textBox = _txtNetTaxLiability;

                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label100
        {
            get
            {
                return _Label100;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label100 = value;
            }
        }

        internal virtual Label Label141
        {
            get
            {
                return _Label141;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label141 = value;
            }
        }

        internal virtual Label Label272
        {
            get
            {
                return _Label272;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label272 = value;
            }
        }

        internal virtual Label Label273
        {
            get
            {
                return _Label273;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label273 = value;
            }
        }

        internal virtual Label Label62
        {
            get
            {
                return _Label62;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label62 = value;
            }
        }

        internal virtual TextBox txtTRPAmount
        {
            get
            {
                return _txtTRPAmount;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTRPAmount = value;
            }
        }

        internal virtual Label Label63
        {
            get
            {
                return _Label63;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label63 = value;
            }
        }

        internal virtual Label Label135
        {
            get
            {
                return _Label135;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label135 = value;
            }
        }

        internal virtual TextBox txtTRPName
        {
            get
            {
                return _txtTRPName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTRPName = value;
            }
        }

        internal virtual TextBox txtTRPIDNo
        {
            get
            {
                return _txtTRPIDNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTRPIDNo = value;
            }
        }

        internal virtual Label Label134
        {
            get
            {
                return _Label134;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label134 = value;
            }
        }

        internal virtual Label Label133
        {
            get
            {
                return _Label133;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label133 = value;
            }
        }

        internal virtual Label Label64
        {
            get
            {
                return _Label64;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label64 = value;
            }
        }

        internal virtual Label Label102
        {
            get
            {
                return _Label102;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label102 = value;
            }
        }
    }
}
