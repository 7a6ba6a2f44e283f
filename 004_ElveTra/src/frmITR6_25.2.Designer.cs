using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        private Label _Label83;

        private TextBox _txtdeemedEducation;

        private Label _Label84;

        private TextBox _txtDeemedSurcharge;

        private TextBox _txtdeemedIncome;

        private Label _Label254;

        private Label _Label85;

        private TextBox _txtTCSPaid;

        private Label _Label162;

        private TextBox _txtNormalRateTax;

        private Label _Label86;

        private TextBox _txtSurcharge;

        private Label _Label87;

        private Label _Label227;

        private Label _Label88;

        private Label _Label89;

        private Label _Label90;

        private TextBox _txtRefund;

        private TextBox _txtTaxPayable;

        private TextBox _txtTotalTaxesPaid;

        private TextBox _txtSATaxPaid;

        private Label _Label92;

        private TextBox _txtTDSPaid;

        private Label _Label93;

        private TextBox _txtAdvTaxPaid;

        private Label _Label94;

        private TextBox _txtAggregateLiability;

        private TextBox _txtTotalInterest;

        private Label _Label95;

        private TextBox _txtRelief90;

        private TextBox _txtRelief91;

        private TextBox _txtSplRateTax;

        private Label _Label107;

        private Label _Label106;

        private TextBox _txtTaxPayableOnTotalIncome;

        private Label _Label105;

        private TextBox _txtEduCess;

        private Label _Label104;

        private TextBox _txtGrossTaxLiability;

        private Label _Label103;

        private TextBox _txtTotalRelief;

        private Label _Label99;

        private TextBox _txtNetTaxLiability;

        private Label _Label98;

        private Label _Label97;

        private Label _Label141;

        private Label _Label275;

        private Label _Label276;

        private Label _Label21;

        private MaskedTextBox _mskFormDate;

        private Label _Label62;

        private TextBox _txtVerificationPAN;

        private TextBox _txtFatherName;

        private TextBox _txtFullName;

        private Label _Label131;

        private Label _Label122;

        private Label _Label123;

        private Label _Label129;

        private TabPage _TabPage5;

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

        internal virtual TextBox txtdeemedEducation
        {
            get
            {
                return _txtdeemedEducation;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtdeemedIncome_TextChanged;
                TextBox textBox = _txtdeemedEducation;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtdeemedEducation = value;
                textBox = _txtdeemedEducation;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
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

        internal virtual TextBox txtDeemedSurcharge
        {
            get
            {
                return _txtDeemedSurcharge;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtdeemedIncome_TextChanged;
                TextBox textBox = _txtDeemedSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtDeemedSurcharge = value;
                textBox = _txtDeemedSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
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
                EventHandler handler = txtdeemedIncome_TextChanged;
                TextBox textBox = _txtdeemedIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtdeemedIncome = value;
                textBox = _txtdeemedIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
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

        internal virtual TextBox txtTCSPaid
        {
            get
            {
                return _txtTCSPaid;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTCSPaid_TextChanged;
                TextBox textBox = _txtTCSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtTCSPaid = value;
                textBox = _txtTCSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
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

        internal virtual TextBox txtNormalRateTax
        {
            get
            {
                return _txtNormalRateTax;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtNormalRateTax_TextChanged;
                TextBox textBox = _txtNormalRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtNormalRateTax = value;
                textBox = _txtNormalRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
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

        internal virtual TextBox txtSurcharge
        {
            get
            {
                return _txtSurcharge;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtSurcharge_TextChanged;
                TextBox textBox = _txtSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtSurcharge = value;
                textBox = _txtSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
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

        internal virtual Label Label88
        {
            get
            {
                return _Label88;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _Label88 = value;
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

        internal virtual TextBox txtRefund
        {
            get
            {
                return _txtRefund;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtRefund_TextChanged;
                EventHandler handler2 = txtNetTaxpay115TD_TextChanged;
                TextBox textBox = _txtRefund;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                    textBox.TextChanged -= handler2;
                }
                 _txtRefund = value;
                textBox = _txtRefund;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                    textBox.TextChanged += handler2;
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
                EventHandler handler = txtTaxPayable_TextChanged;
                TextBox textBox = _txtTaxPayable;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtTaxPayable = value;
                textBox = _txtTaxPayable;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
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
                EventHandler handler = txtTotalTaxesPaid_TextChanged;
                TextBox textBox = _txtTotalTaxesPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtTotalTaxesPaid = value;
                textBox = _txtTotalTaxesPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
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
                EventHandler handler = txtSATaxPaid_TextChanged;
                TextBox textBox = _txtSATaxPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtSATaxPaid = value;
                textBox = _txtSATaxPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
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

        internal virtual TextBox txtTDSPaid
        {
            get
            {
                return _txtTDSPaid;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTDSPaid_TextChanged;
                TextBox textBox = _txtTDSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtTDSPaid = value;
                textBox = _txtTDSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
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

        internal virtual TextBox txtAdvTaxPaid
        {
            get
            {
                return _txtAdvTaxPaid;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAdvTaxPaid_TextChanged;
                TextBox textBox = _txtAdvTaxPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtAdvTaxPaid = value;
                textBox = _txtAdvTaxPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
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

        internal virtual TextBox txtAggregateLiability
        {
            get
            {
                return _txtAggregateLiability;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAggregateLiability_TextChanged;
                TextBox textBox = _txtAggregateLiability;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtAggregateLiability = value;
                textBox = _txtAggregateLiability;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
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
                EventHandler handler = txtTotalInterest_TextChanged;
                TextBox textBox = _txtTotalInterest;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtTotalInterest = value;
                textBox = _txtTotalInterest;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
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

        internal virtual TextBox txtRelief90
        {
            get
            {
                return _txtRelief90;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtRelief90_TextChanged;
                TextBox textBox = _txtRelief90;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtRelief90 = value;
                textBox = _txtRelief90;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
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
                EventHandler handler = txtRelief90_TextChanged;
                TextBox textBox = _txtRelief91;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtRelief91 = value;
                textBox = _txtRelief91;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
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
                EventHandler handler = txtSplRateTax_TextChanged;
                TextBox textBox = _txtSplRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtSplRateTax = value;
                textBox = _txtSplRateTax;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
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

        internal virtual TextBox txtTaxPayableOnTotalIncome
        {
            get
            {
                return _txtTaxPayableOnTotalIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTaxPayableOnTotalIncome_TextChanged;
                TextBox textBox = _txtTaxPayableOnTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtTaxPayableOnTotalIncome = value;
                textBox = _txtTaxPayableOnTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label105
        {
            get
            {
                return _Label105;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _Label105 = value;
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
                EventHandler handler = txtEduCess_TextChanged;
                TextBox textBox = _txtEduCess;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtEduCess = value;
                textBox = _txtEduCess;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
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

        internal virtual TextBox txtGrossTaxLiability
        {
            get
            {
                return _txtGrossTaxLiability;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtGrossTaxLiability_TextChanged;
                TextBox textBox = _txtGrossTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtGrossTaxLiability = value;
                textBox = _txtGrossTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label103
        {
            get
            {
                return _Label103;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _Label103 = value;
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
                EventHandler handler = txtTaxPayable115JD_TextChanged;
                TextBox textBox = _txtTotalRelief;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtTotalRelief = value;
                textBox = _txtTotalRelief;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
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

        internal virtual TextBox txtNetTaxLiability
        {
            get
            {
                return _txtNetTaxLiability;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtNetTaxLiability_TextChanged;
                TextBox textBox = _txtNetTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtNetTaxLiability = value;
                textBox = _txtNetTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label98
        {
            get
            {
                return _Label98;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _Label98 = value;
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

        internal virtual MaskedTextBox mskFormDate
        {
            get
            {
                return _mskFormDate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _mskFormDate = value;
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

        internal virtual TextBox txtVerificationPAN
        {
            get
            {
                return _txtVerificationPAN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _txtVerificationPAN = value;
            }
        }

        internal virtual TextBox txtFatherName
        {
            get
            {
                return _txtFatherName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _txtFatherName = value;
            }
        }

        internal virtual TextBox txtFullName
        {
            get
            {
                return _txtFullName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _txtFullName = value;
            }
        }

        internal virtual Label Label131
        {
            get
            {
                return _Label131;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _Label131 = value;
            }
        }

        internal virtual Label Label122
        {
            get
            {
                return _Label122;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _Label122 = value;
            }
        }

        internal virtual Label Label123
        {
            get
            {
                return _Label123;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _Label123 = value;
            }
        }

        internal virtual Label Label129
        {
            get
            {
                return _Label129;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _Label129 = value;
            }
        }

        internal virtual TabPage TabPage5
        {
            get
            {
                return _TabPage5;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _TabPage5 = value;
            }
        }
    }
}
