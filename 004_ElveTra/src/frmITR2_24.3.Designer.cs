using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_24 : Form
    {
        [AccessedThroughProperty("txtLossesOfCurrentYear")]
        private TextBox _txtLossesOfCurrentYear;

        internal virtual TextBox txtLossesOfCurrentYear
        {
            get
            {
                return _txtLossesOfCurrentYear;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtTotal_TextChanged);
                if (_txtLossesOfCurrentYear != null)
                {
                    _txtLossesOfCurrentYear.TextChanged -= value2;
                }

                _txtLossesOfCurrentYear = value;
                if (_txtLossesOfCurrentYear != null)
                {
                    _txtLossesOfCurrentYear.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtTotalOtherSourceIncome")]
        private TextBox _txtTotalOtherSourceIncome;

        internal virtual TextBox txtTotalOtherSourceIncome
        {
            get
            {
                return _txtTotalOtherSourceIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtSalIncome_TextChanged);
                if (_txtTotalOtherSourceIncome != null)
                {
                    _txtTotalOtherSourceIncome.TextChanged -= value2;
                }

                _txtTotalOtherSourceIncome = value;
                if (_txtTotalOtherSourceIncome != null)
                {
                    _txtTotalOtherSourceIncome.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtRaceHorseIncome")]
        private TextBox _txtRaceHorseIncome;

        internal virtual TextBox txtRaceHorseIncome
        {
            get
            {
                return _txtRaceHorseIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtOtherIncome_TextChanged);
                if (_txtRaceHorseIncome != null)
                {
                    _txtRaceHorseIncome.TextChanged -= value2;
                }

                _txtRaceHorseIncome = value;
                if (_txtRaceHorseIncome != null)
                {
                    _txtRaceHorseIncome.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtIncSplRate")]
        private TextBox _txtIncSplRate;

        internal virtual TextBox txtIncSplRate
        {
            get
            {
                return _txtIncSplRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtIncSplRate_TextChanged);
                if (_txtIncSplRate != null)
                {
                    _txtIncSplRate.TextChanged -= value2;
                }

                _txtIncSplRate = value;
                if (_txtIncSplRate != null)
                {
                    _txtIncSplRate.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtOtherIncome")]
        private TextBox _txtOtherIncome;

        internal virtual TextBox txtOtherIncome
        {
            get
            {
                return _txtOtherIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtOtherIncome_TextChanged);
                if (_txtOtherIncome != null)
                {
                    _txtOtherIncome.TextChanged -= value2;
                }

                _txtOtherIncome = value;
                if (_txtOtherIncome != null)
                {
                    _txtOtherIncome.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtAggregateIncome")]
        private TextBox _txtAggregateIncome;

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

        [AccessedThroughProperty("txtAgriIncome")]
        private TextBox _txtAgriIncome;

        internal virtual TextBox txtAgriIncome
        {
            get
            {
                return _txtAgriIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtBalanceTotalIncome_TextChanged);
                if (_txtAgriIncome != null)
                {
                    _txtAgriIncome.TextChanged -= value2;
                }

                _txtAgriIncome = value;
                if (_txtAgriIncome != null)
                {
                    _txtAgriIncome.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtSchSITotalIncome")]
        private TextBox _txtSchSITotalIncome;

        internal virtual TextBox txtSchSITotalIncome
        {
            get
            {
                return _txtSchSITotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtBalanceTotalIncome_TextChanged);
                if (_txtSchSITotalIncome != null)
                {
                    _txtSchSITotalIncome.TextChanged -= value2;
                }

                _txtSchSITotalIncome = value;
                if (_txtSchSITotalIncome != null)
                {
                    _txtSchSITotalIncome.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("Label95")]
        private Label _Label95;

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

        [AccessedThroughProperty("Label94")]
        private Label _Label94;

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

        [AccessedThroughProperty("Label93")]
        private Label _Label93;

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

        [AccessedThroughProperty("Label92")]
        private Label _Label92;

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

        [AccessedThroughProperty("Label91")]
        private Label _Label91;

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

        [AccessedThroughProperty("Label90")]
        private Label _Label90;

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

        [AccessedThroughProperty("Label89")]
        private Label _Label89;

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

        [AccessedThroughProperty("Label88")]
        private Label _Label88;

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

        [AccessedThroughProperty("Label87")]
        private Label _Label87;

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

        [AccessedThroughProperty("Label86")]
        private Label _Label86;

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

        [AccessedThroughProperty("Label84")]
        private Label _Label84;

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

        [AccessedThroughProperty("Label83")]
        private Label _Label83;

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

        [AccessedThroughProperty("Label82")]
        private Label _Label82;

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

        [AccessedThroughProperty("Label81")]
        private Label _Label81;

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

        [AccessedThroughProperty("Label80")]
        private Label _Label80;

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

        [AccessedThroughProperty("Label107")]
        private Label _Label107;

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

        [AccessedThroughProperty("Label106")]
        private Label _Label106;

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

        [AccessedThroughProperty("Label105")]
        private Label _Label105;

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

        [AccessedThroughProperty("Label104")]
        private Label _Label104;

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

        [AccessedThroughProperty("Label103")]
        private Label _Label103;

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

        [AccessedThroughProperty("Label101")]
        private Label _Label101;

        internal virtual Label Label101
        {
            get
            {
                return _Label101;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label101 = value;
            }
        }

        [AccessedThroughProperty("Label100")]
        private Label _Label100;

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

        [AccessedThroughProperty("Label99")]
        private Label _Label99;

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

        [AccessedThroughProperty("Label98")]
        private Label _Label98;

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

        [AccessedThroughProperty("Label97")]
        private Label _Label97;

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

        [AccessedThroughProperty("txtInt234C")]
        private TextBox _txtInt234C;

        internal virtual TextBox txtInt234C
        {
            get
            {
                return _txtInt234C;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtInt234A_TextChanged);
                if (_txtInt234C != null)
                {
                    _txtInt234C.TextChanged -= value2;
                }

                _txtInt234C = value;
                if (_txtInt234C != null)
                {
                    _txtInt234C.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtInt234B")]
        private TextBox _txtInt234B;

        internal virtual TextBox txtInt234B
        {
            get
            {
                return _txtInt234B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtInt234A_TextChanged);
                if (_txtInt234B != null)
                {
                    _txtInt234B.TextChanged -= value2;
                }

                _txtInt234B = value;
                if (_txtInt234B != null)
                {
                    _txtInt234B.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtInt234A")]
        private TextBox _txtInt234A;

        internal virtual TextBox txtInt234A
        {
            get
            {
                return _txtInt234A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtInt234A_TextChanged);
                if (_txtInt234A != null)
                {
                    _txtInt234A.TextChanged -= value2;
                }

                _txtInt234A = value;
                if (_txtInt234A != null)
                {
                    _txtInt234A.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtRelief91")]
        private TextBox _txtRelief91;

        internal virtual TextBox txtRelief91
        {
            get
            {
                return _txtRelief91;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtRelief89_TextChanged);
                if (_txtRelief91 != null)
                {
                    _txtRelief91.TextChanged -= value2;
                }

                _txtRelief91 = value;
                if (_txtRelief91 != null)
                {
                    _txtRelief91.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtRelief90")]
        private TextBox _txtRelief90;

        internal virtual TextBox txtRelief90
        {
            get
            {
                return _txtRelief90;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtRelief89_TextChanged);
                if (_txtRelief90 != null)
                {
                    _txtRelief90.TextChanged -= value2;
                }

                _txtRelief90 = value;
                if (_txtRelief90 != null)
                {
                    _txtRelief90.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtRelief89")]
        private TextBox _txtRelief89;

        internal virtual TextBox txtRelief89
        {
            get
            {
                return _txtRelief89;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtRelief89_TextChanged);
                if (_txtRelief89 != null)
                {
                    _txtRelief89.TextChanged -= value2;
                }

                _txtRelief89 = value;
                if (_txtRelief89 != null)
                {
                    _txtRelief89.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("Label110")]
        private Label _Label110;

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

        [AccessedThroughProperty("txtGrossTaxLiability")]
        private TextBox _txtGrossTaxLiability;

        internal virtual TextBox txtGrossTaxLiability
        {
            get
            {
                return _txtGrossTaxLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtGrossTaxLiability_TextChanged);
                if (_txtGrossTaxLiability != null)
                {
                    _txtGrossTaxLiability.TextChanged -= value2;
                }

                _txtGrossTaxLiability = value;
                if (_txtGrossTaxLiability != null)
                {
                    _txtGrossTaxLiability.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtEduCess")]
        private TextBox _txtEduCess;

        internal virtual TextBox txtEduCess
        {
            get
            {
                return _txtEduCess;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtEduCess_TextChanged);
                if (_txtEduCess != null)
                {
                    _txtEduCess.TextChanged -= value2;
                }

                _txtEduCess = value;
                if (_txtEduCess != null)
                {
                    _txtEduCess.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtTaxPayableOnTotalIncome")]
        private TextBox _txtTaxPayableOnTotalIncome;

        internal virtual TextBox txtTaxPayableOnTotalIncome
        {
            get
            {
                return _txtTaxPayableOnTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtTaxPayableOnTotalIncome_TextChanged);
                if (_txtTaxPayableOnTotalIncome != null)
                {
                    _txtTaxPayableOnTotalIncome.TextChanged -= value2;
                }

                _txtTaxPayableOnTotalIncome = value;
                if (_txtTaxPayableOnTotalIncome != null)
                {
                    _txtTaxPayableOnTotalIncome.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtRebate")]
        private TextBox _txtRebate;

        internal virtual TextBox txtRebate
        {
            get
            {
                return _txtRebate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtNormalRateTax_TextChanged);
                if (_txtRebate != null)
                {
                    _txtRebate.TextChanged -= value2;
                }

                _txtRebate = value;
                if (_txtRebate != null)
                {
                    _txtRebate.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtSplRateTax")]
        private TextBox _txtSplRateTax;

        internal virtual TextBox txtSplRateTax
        {
            get
            {
                return _txtSplRateTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtNormalRateTax_TextChanged);
                if (_txtSplRateTax != null)
                {
                    _txtSplRateTax.TextChanged -= value2;
                }

                _txtSplRateTax = value;
                if (_txtSplRateTax != null)
                {
                    _txtSplRateTax.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtNormalRateTax")]
        private TextBox _txtNormalRateTax;

        internal virtual TextBox txtNormalRateTax
        {
            get
            {
                return _txtNormalRateTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtNormalRateTax_TextChanged);
                if (_txtNormalRateTax != null)
                {
                    _txtNormalRateTax.TextChanged -= value2;
                }

                _txtNormalRateTax = value;
                if (_txtNormalRateTax != null)
                {
                    _txtNormalRateTax.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtTDSPaid")]
        private TextBox _txtTDSPaid;

        internal virtual TextBox txtTDSPaid
        {
            get
            {
                return _txtTDSPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtAdvTaxPaid_TextChanged);
                if (_txtTDSPaid != null)
                {
                    _txtTDSPaid.TextChanged -= value2;
                }

                _txtTDSPaid = value;
                if (_txtTDSPaid != null)
                {
                    _txtTDSPaid.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtAdvTaxPaid")]
        private TextBox _txtAdvTaxPaid;

        internal virtual TextBox txtAdvTaxPaid
        {
            get
            {
                return _txtAdvTaxPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtAdvTaxPaid_TextChanged);
                if (_txtAdvTaxPaid != null)
                {
                    _txtAdvTaxPaid.TextChanged -= value2;
                }

                _txtAdvTaxPaid = value;
                if (_txtAdvTaxPaid != null)
                {
                    _txtAdvTaxPaid.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtAggregateLiability")]
        private TextBox _txtAggregateLiability;

        internal virtual TextBox txtAggregateLiability
        {
            get
            {
                return _txtAggregateLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtAggregateLiability_TextChanged);
                if (_txtAggregateLiability != null)
                {
                    _txtAggregateLiability.TextChanged -= value2;
                }

                _txtAggregateLiability = value;
                if (_txtAggregateLiability != null)
                {
                    _txtAggregateLiability.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtTotalInterest")]
        private TextBox _txtTotalInterest;

        internal virtual TextBox txtTotalInterest
        {
            get
            {
                return _txtTotalInterest;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtTotalInterest_TextChanged);
                if (_txtTotalInterest != null)
                {
                    _txtTotalInterest.TextChanged -= value2;
                }

                _txtTotalInterest = value;
                if (_txtTotalInterest != null)
                {
                    _txtTotalInterest.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtNetTaxLiability")]
        private TextBox _txtNetTaxLiability;

        internal virtual TextBox txtNetTaxLiability
        {
            get
            {
                return _txtNetTaxLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtNetTaxLiability_TextChanged);
                if (_txtNetTaxLiability != null)
                {
                    _txtNetTaxLiability.TextChanged -= value2;
                }

                _txtNetTaxLiability = value;
                if (_txtNetTaxLiability != null)
                {
                    _txtNetTaxLiability.TextChanged += value2;
                }
            }
        }

        [AccessedThroughProperty("txtTotalRelief")]
        private TextBox _txtTotalRelief;

        internal virtual TextBox txtTotalRelief
        {
            get
            {
                return _txtTotalRelief;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtTotalRelief_TextChanged);
                EventHandler value3 = new EventHandler(txtTaxPayable115JD_TextChanged);
                if (_txtTotalRelief != null)
                {
                    _txtTotalRelief.TextChanged -= value2;
                    _txtTotalRelief.TextChanged -= value3;
                }

                _txtTotalRelief = value;
                if (_txtTotalRelief != null)
                {
                    _txtTotalRelief.TextChanged += value2;
                    _txtTotalRelief.TextChanged += value3;
                }
            }
        }

        [AccessedThroughProperty("txtRefund")]
        private TextBox _txtRefund;

        internal virtual TextBox txtRefund
        {
            get
            {
                return _txtRefund;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRefund = value;
            }
        }

        [AccessedThroughProperty("txtTaxPayable")]
        private TextBox _txtTaxPayable;

        internal virtual TextBox txtTaxPayable
        {
            get
            {
                return _txtTaxPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxPayable = value;
            }
        }

        [AccessedThroughProperty("txtTotalTaxesPaid")]
        private TextBox _txtTotalTaxesPaid;

        internal virtual TextBox txtTotalTaxesPaid
        {
            get
            {
                return _txtTotalTaxesPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtTotalTaxesPaid_TextChanged);
                if (_txtTotalTaxesPaid != null)
                {
                    _txtTotalTaxesPaid.TextChanged -= value2;
                }

                _txtTotalTaxesPaid = value;
                if (_txtTotalTaxesPaid != null)
                {
                    _txtTotalTaxesPaid.TextChanged += value2;
                }
            }
        }
    }
}
