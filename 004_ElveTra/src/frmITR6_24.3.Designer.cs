using System;
using System.Runtime.CompilerServices;
using System.Security;

using ElvaTec;

using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using Newtonsoft.Json;

using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

using BriteRex.API21;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        [AccessedThroughProperty("Label83")]
        private Label _Label83;

        [AccessedThroughProperty("txtdeemedEducation")]
        private TextBox _txtdeemedEducation;

        [AccessedThroughProperty("Label84")]
        private Label _Label84;

        [AccessedThroughProperty("txtDeemedSurcharge")]
        private TextBox _txtDeemedSurcharge;

        [AccessedThroughProperty("txtdeemedIncome")]
        private TextBox _txtdeemedIncome;

        [AccessedThroughProperty("Label254")]
        private Label _Label254;

        [AccessedThroughProperty("Label85")]
        private Label _Label85;

        [AccessedThroughProperty("txtTCSPaid")]
        private TextBox _txtTCSPaid;

        [AccessedThroughProperty("Label162")]
        private Label _Label162;

        [AccessedThroughProperty("txtNormalRateTax")]
        private TextBox _txtNormalRateTax;

        [AccessedThroughProperty("Label86")]
        private Label _Label86;

        [AccessedThroughProperty("txtSurcharge")]
        private TextBox _txtSurcharge;

        [AccessedThroughProperty("Label87")]
        private Label _Label87;

        [AccessedThroughProperty("Label227")]
        private Label _Label227;

        [AccessedThroughProperty("Label88")]
        private Label _Label88;

        [AccessedThroughProperty("Label89")]
        private Label _Label89;

        [AccessedThroughProperty("Label90")]
        private Label _Label90;

        [AccessedThroughProperty("txtRefund")]
        private TextBox _txtRefund;

        [AccessedThroughProperty("txtTaxPayable")]
        private TextBox _txtTaxPayable;

        [AccessedThroughProperty("txtTotalTaxesPaid")]
        private TextBox _txtTotalTaxesPaid;

        [AccessedThroughProperty("txtSATaxPaid")]
        private TextBox _txtSATaxPaid;

        [AccessedThroughProperty("Label92")]
        private Label _Label92;

        [AccessedThroughProperty("txtTDSPaid")]
        private TextBox _txtTDSPaid;

        [AccessedThroughProperty("Label93")]
        private Label _Label93;

        [AccessedThroughProperty("txtAdvTaxPaid")]
        private TextBox _txtAdvTaxPaid;

        [AccessedThroughProperty("Label94")]
        private Label _Label94;

        [AccessedThroughProperty("txtAggregateLiability")]
        private TextBox _txtAggregateLiability;

        [AccessedThroughProperty("txtTotalInterest")]
        private TextBox _txtTotalInterest;

        [AccessedThroughProperty("Label95")]
        private Label _Label95;

        [AccessedThroughProperty("txtRelief90")]
        private TextBox _txtRelief90;

        [AccessedThroughProperty("txtRelief91")]
        private TextBox _txtRelief91;

        [AccessedThroughProperty("txtSplRateTax")]
        private TextBox _txtSplRateTax;

        [AccessedThroughProperty("Label107")]
        private Label _Label107;

        [AccessedThroughProperty("Label106")]
        private Label _Label106;

        [AccessedThroughProperty("txtTaxPayableOnTotalIncome")]
        private TextBox _txtTaxPayableOnTotalIncome;

        [AccessedThroughProperty("Label105")]
        private Label _Label105;

        [AccessedThroughProperty("txtEduCess")]
        private TextBox _txtEduCess;

        [AccessedThroughProperty("Label104")]
        private Label _Label104;

        [AccessedThroughProperty("txtGrossTaxLiability")]
        private TextBox _txtGrossTaxLiability;

        [AccessedThroughProperty("Label103")]
        private Label _Label103;

        [AccessedThroughProperty("txtTotalRelief")]
        private TextBox _txtTotalRelief;

        [AccessedThroughProperty("Label99")]
        private Label _Label99;

        [AccessedThroughProperty("txtNetTaxLiability")]
        private TextBox _txtNetTaxLiability;

        [AccessedThroughProperty("Label98")]
        private Label _Label98;

        [AccessedThroughProperty("Label97")]
        private Label _Label97;

        [AccessedThroughProperty("Label141")]
        private Label _Label141;

        [AccessedThroughProperty("Label275")]
        private Label _Label275;

        [AccessedThroughProperty("Label276")]
        private Label _Label276;

        [AccessedThroughProperty("Label21")]
        private Label _Label21;

        [AccessedThroughProperty("mskFormDate")]
        private MaskedTextBox _mskFormDate;

        [AccessedThroughProperty("Label62")]
        private Label _Label62;

        [AccessedThroughProperty("txtVerificationPAN")]
        private TextBox _txtVerificationPAN;

        [AccessedThroughProperty("txtFatherName")]
        private TextBox _txtFatherName;

        [AccessedThroughProperty("txtFullName")]
        private TextBox _txtFullName;

        [AccessedThroughProperty("Label131")]
        private Label _Label131;

        [AccessedThroughProperty("Label122")]
        private Label _Label122;

        [AccessedThroughProperty("Label123")]
        private Label _Label123;

        [AccessedThroughProperty("Label129")]
        private Label _Label129;

        [AccessedThroughProperty("TabPage5")]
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
                EventHandler value2 = txtTCSPaid_TextChanged;
                TextBox textBox = _txtTCSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTCSPaid = value;
                textBox = _txtTCSPaid;
                if (textBox != null)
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
                EventHandler value2 = txtRefund_TextChanged;
                EventHandler value3 = txtNetTaxpay115TD_TextChanged;
                TextBox textBox = _txtRefund;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                }

                _txtRefund = value;
                textBox = _txtRefund;
                if (textBox != null)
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
                TextBox textBox = _txtTaxPayable;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTaxPayable = value;
                textBox = _txtTaxPayable;
                if (textBox != null)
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
                EventHandler value2 = txtTotalTaxesPaid_TextChanged;
                TextBox textBox = _txtTotalTaxesPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalTaxesPaid = value;
                textBox = _txtTotalTaxesPaid;
                if (textBox != null)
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
                EventHandler value2 = txtSATaxPaid_TextChanged;
                TextBox textBox = _txtSATaxPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSATaxPaid = value;
                textBox = _txtSATaxPaid;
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

        internal virtual TextBox txtTDSPaid
        {
            get
            {
                return _txtTDSPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTDSPaid_TextChanged;
                TextBox textBox = _txtTDSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTDSPaid = value;
                textBox = _txtTDSPaid;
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
                TextBox textBox = _txtAdvTaxPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtAdvTaxPaid = value;
                textBox = _txtAdvTaxPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtAggregateLiability_TextChanged;
                TextBox textBox = _txtAggregateLiability;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtAggregateLiability = value;
                textBox = _txtAggregateLiability;
                if (textBox != null)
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
                EventHandler value2 = txtTotalInterest_TextChanged;
                TextBox textBox = _txtTotalInterest;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalInterest = value;
                textBox = _txtTotalInterest;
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
                TextBox textBox = _txtRelief90;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtRelief90 = value;
                textBox = _txtRelief90;
                if (textBox != null)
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
                TextBox textBox = _txtRelief91;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtRelief91 = value;
                textBox = _txtRelief91;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtSplRateTax_TextChanged;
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
                EventHandler value2 = txtTaxPayableOnTotalIncome_TextChanged;
                TextBox textBox = _txtTaxPayableOnTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTaxPayableOnTotalIncome = value;
                textBox = _txtTaxPayableOnTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtEduCess_TextChanged;
                TextBox textBox = _txtEduCess;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtEduCess = value;
                textBox = _txtEduCess;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtGrossTaxLiability_TextChanged;
                TextBox textBox = _txtGrossTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtGrossTaxLiability = value;
                textBox = _txtGrossTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtTaxPayable115JD_TextChanged;
                TextBox textBox = _txtTotalRelief;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalRelief = value;
                textBox = _txtTotalRelief;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
                EventHandler value2 = txtNetTaxLiability_TextChanged;
                TextBox textBox = _txtNetTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtNetTaxLiability = value;
                textBox = _txtNetTaxLiability;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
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
