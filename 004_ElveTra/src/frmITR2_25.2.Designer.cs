namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {

        // Properties with Event-AddHandlers
        internal virtual System.Windows.Forms.TextBox txtLossesOfCurrentYear
        {
            get { return _txtLossesOfCurrentYear; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var handler = new System.EventHandler(this.txtTotal_TextChanged);
                System.Windows.Forms.TextBox temp = _txtLossesOfCurrentYear;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtLossesOfCurrentYear = value;
                temp = _txtLossesOfCurrentYear;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalOtherSourceIncome
        {
            get { return _txtTotalOtherSourceIncome; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtSalIncome_TextChanged);
                System.Windows.Forms.TextBox temp = _txtTotalOtherSourceIncome;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtTotalOtherSourceIncome = value;
                temp = _txtTotalOtherSourceIncome;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRaceHorseIncome
        {
            get { return _txtRaceHorseIncome; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtOtherIncome_TextChanged);
                System.Windows.Forms.TextBox temp = _txtRaceHorseIncome;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtRaceHorseIncome = value;
                temp = _txtRaceHorseIncome;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIncSplRate
        {
            get { return _txtIncSplRate; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtIncSplRate_TextChanged);
                System.Windows.Forms.TextBox temp = _txtIncSplRate;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtIncSplRate = value;
                temp = _txtIncSplRate;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOtherIncome
        {
            get { return _txtOtherIncome; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtOtherIncome_TextChanged);
                System.Windows.Forms.TextBox temp = _txtOtherIncome;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtOtherIncome = value;
                temp = _txtOtherIncome;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAggregateIncome
        {
            get { return _txtAggregateIncome; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _txtAggregateIncome = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAgriIncome
        {
            get { return _txtAgriIncome; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtBalanceTotalIncome_TextChanged);
                System.Windows.Forms.TextBox temp = _txtAgriIncome;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtAgriIncome = value;
                temp = _txtAgriIncome;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSchSITotalIncome
        {
            get { return _txtSchSITotalIncome; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtBalanceTotalIncome_TextChanged);
                System.Windows.Forms.TextBox temp = _txtSchSITotalIncome;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtSchSITotalIncome = value;
                temp = _txtSchSITotalIncome;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.Label Label95
        {
            get { return _Label95; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label95 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label94
        {
            get { return _Label94; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label94 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label93
        {
            get { return _Label93; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label93 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label92
        {
            get { return _Label92; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label92 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label91
        {
            get { return _Label91; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label91 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label90
        {
            get { return _Label90; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label90 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label89
        {
            get { return _Label89; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label89 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label88
        {
            get { return _Label88; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label88 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label87
        {
            get { return _Label87; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label87 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label86
        {
            get { return _Label86; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label86 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label84
        {
            get { return _Label84; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label84 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label83
        {
            get { return _Label83; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label83 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label82
        {
            get { return _Label82; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label82 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label81
        {
            get { return _Label81; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label81 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label80
        {
            get { return _Label80; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label80 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label107
        {
            get { return _Label107; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label107 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label106
        {
            get { return _Label106; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label106 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label105
        {
            get { return _Label105; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label105 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label104
        {
            get { return _Label104; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label104 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label103
        {
            get { return _Label103; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label103 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label101
        {
            get { return _Label101; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label101 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label100
        {
            get { return _Label100; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label100 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label99
        {
            get { return _Label99; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label99 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label98
        {
            get { return _Label98; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label98 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label97
        {
            get { return _Label97; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label97 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInt234C
        {
            get { return _txtInt234C; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtInt234A_TextChanged);
                System.Windows.Forms.TextBox temp = _txtInt234C;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtInt234C = value;
                temp = _txtInt234C;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInt234B
        {
            get { return _txtInt234B; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtInt234A_TextChanged);
                System.Windows.Forms.TextBox temp = _txtInt234B;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtInt234B = value;
                temp = _txtInt234B;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInt234A
        {
            get { return _txtInt234A; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtInt234A_TextChanged);
                System.Windows.Forms.TextBox temp = _txtInt234A;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtInt234A = value;
                temp = _txtInt234A;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRelief91
        {
            get { return _txtRelief91; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtRelief89_TextChanged);
                System.Windows.Forms.TextBox temp = _txtRelief91;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtRelief91 = value;
                temp = _txtRelief91;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRelief90
        {
            get { return _txtRelief90; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtRelief89_TextChanged);
                System.Windows.Forms.TextBox temp = _txtRelief90;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtRelief90 = value;
                temp = _txtRelief90;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRelief89
        {
            get { return _txtRelief89; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtRelief89_TextChanged);
                System.Windows.Forms.TextBox temp = _txtRelief89;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtRelief89 = value;
                temp = _txtRelief89;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.Label Label110
        {
            get { return _Label110; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _Label110 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtGrossTaxLiability
        {
            get { return _txtGrossTaxLiability; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtGrossTaxLiability_TextChanged);
                System.Windows.Forms.TextBox temp = _txtGrossTaxLiability;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtGrossTaxLiability = value;
                temp = _txtGrossTaxLiability;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtEduCess
        {
            get { return _txtEduCess; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtEduCess_TextChanged);
                System.Windows.Forms.TextBox temp = _txtEduCess;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtEduCess = value;
                temp = _txtEduCess;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxPayableOnTotalIncome
        {
            get { return _txtTaxPayableOnTotalIncome; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtTaxPayableOnTotalIncome_TextChanged);
                System.Windows.Forms.TextBox temp = _txtTaxPayableOnTotalIncome;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtTaxPayableOnTotalIncome = value;
                temp = _txtTaxPayableOnTotalIncome;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRebate
        {
            get { return _txtRebate; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtNormalRateTax_TextChanged);
                System.Windows.Forms.TextBox temp = _txtRebate;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtRebate = value;
                temp = _txtRebate;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSplRateTax
        {
            get { return _txtSplRateTax; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtNormalRateTax_TextChanged);
                System.Windows.Forms.TextBox temp = _txtSplRateTax;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtSplRateTax = value;
                temp = _txtSplRateTax;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNormalRateTax
        {
            get { return _txtNormalRateTax; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtNormalRateTax_TextChanged);
                System.Windows.Forms.TextBox temp = _txtNormalRateTax;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtNormalRateTax = value;
                temp = _txtNormalRateTax;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTDSPaid
        {
            get { return _txtTDSPaid; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtAdvTaxPaid_TextChanged);
                System.Windows.Forms.TextBox temp = _txtTDSPaid;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtTDSPaid = value;
                temp = _txtTDSPaid;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAdvTaxPaid
        {
            get { return _txtAdvTaxPaid; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtAdvTaxPaid_TextChanged);
                System.Windows.Forms.TextBox temp = _txtAdvTaxPaid;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtAdvTaxPaid = value;
                temp = _txtAdvTaxPaid;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAggregateLiability
        {
            get { return _txtAggregateLiability; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtAggregateLiability_TextChanged);
                System.Windows.Forms.TextBox temp = _txtAggregateLiability;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtAggregateLiability = value;
                temp = _txtAggregateLiability;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalInterest
        {
            get { return _txtTotalInterest; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtTotalInterest_TextChanged);
                System.Windows.Forms.TextBox temp = _txtTotalInterest;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtTotalInterest = value;
                temp = _txtTotalInterest;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNetTaxLiability
        {
            get { return _txtNetTaxLiability; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtNetTaxLiability_TextChanged);
                System.Windows.Forms.TextBox temp = _txtNetTaxLiability;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtNetTaxLiability = value;
                temp = _txtNetTaxLiability;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalRelief
        {
            get { return _txtTotalRelief; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtTotalRelief_TextChanged);
                var handler2 = new System.EventHandler(this.txtTaxPayable115JD_TextChanged);
                System.Windows.Forms.TextBox temp = _txtTotalRelief;
                if (temp != null)
                {
                    temp.TextChanged -= handler;
                    temp.TextChanged -= handler2;
                }
                _txtTotalRelief = value;
                temp = _txtTotalRelief;
                if (temp != null)
                {
                    temp.TextChanged += handler;
                    temp.TextChanged += handler2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRefund
        {
            get { return _txtRefund; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _txtRefund = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxPayable
        {
            get { return _txtTaxPayable; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                _txtTaxPayable = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalTaxesPaid
        {
            get { return _txtTotalTaxesPaid; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            
            set
            {
                var handler = new System.EventHandler(this.txtTotalTaxesPaid_TextChanged);
                System.Windows.Forms.TextBox temp = _txtTotalTaxesPaid;
                if (temp != null)
                    temp.TextChanged -= handler;
                _txtTotalTaxesPaid = value;
                temp = _txtTotalTaxesPaid;
                if (temp != null)
                    temp.TextChanged += handler;
            }
        }
    }
}
