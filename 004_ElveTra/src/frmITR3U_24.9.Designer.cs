namespace ElveTra
{
    public partial class frmITR3U_24
    {
        internal virtual System.Windows.Forms.TextBox txtdeemedTax
        {
            get
            {
                return _txtdeemedTax;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtdeemedTax_TextChanged);
                var innerTxtdeemedTax = _txtdeemedTax;
                if ((innerTxtdeemedTax != null))
                {
                    innerTxtdeemedTax.TextChanged -= value1;
                }

                _txtdeemedTax = value;
                innerTxtdeemedTax = _txtdeemedTax;
                if ((innerTxtdeemedTax != null))
                {
                    innerTxtdeemedTax.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label83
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

        internal virtual System.Windows.Forms.TextBox txtdeemedEducation
        {
            get
            {
                return _txtdeemedEducation;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtdeemedEducation_TextChanged);
                var innerTxtDeemedEducation = _txtdeemedEducation;
                if ((innerTxtDeemedEducation != null))
                {
                    innerTxtDeemedEducation.TextChanged -= value1;
                }

                _txtdeemedEducation = value;
                innerTxtDeemedEducation = _txtdeemedEducation;
                if ((innerTxtDeemedEducation != null))
                {
                    innerTxtDeemedEducation.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label84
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

        internal virtual System.Windows.Forms.TextBox txtDeemedSurcharge
        {
            get
            {
                return _txtDeemedSurcharge;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtDeemedSurcharge_TextChanged);
                var innerTxtDeemedSurcharge = _txtDeemedSurcharge;
                if ((innerTxtDeemedSurcharge != null))
                {
                    innerTxtDeemedSurcharge.TextChanged -= value1;
                }

                _txtDeemedSurcharge = value;
                innerTxtDeemedSurcharge = _txtDeemedSurcharge;
                if ((innerTxtDeemedSurcharge != null))
                {
                    innerTxtDeemedSurcharge.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtdeemedIncome
        {
            get
            {
                return _txtdeemedIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtdeemedIncome_TextChanged);
                var innerTxtDeemedIncome = _txtdeemedIncome;
                if ((innerTxtDeemedIncome != null))
                {
                    innerTxtDeemedIncome.TextChanged -= value1;
                }

                _txtdeemedIncome = value;
                innerTxtDeemedIncome = _txtdeemedIncome;
                if ((innerTxtDeemedIncome != null))
                {
                    innerTxtDeemedIncome.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label254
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

        internal virtual System.Windows.Forms.Label Label85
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

        internal virtual System.Windows.Forms.TextBox txtTCSPaid
        {
            get
            {
                return _txtTCSPaid;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtAdvTaxPaid_TextChanged);
                var innerTxtTCSPaid = _txtTCSPaid;
                if ((innerTxtTCSPaid != null))
                {
                    innerTxtTCSPaid.TextChanged -= value1;
                }

                _txtTCSPaid = value;
                innerTxtTCSPaid = _txtTCSPaid;
                if ((innerTxtTCSPaid != null))
                {
                    innerTxtTCSPaid.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label162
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

        internal virtual System.Windows.Forms.TextBox txtNormalRateTax
        {
            get
            {
                return _txtNormalRateTax;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtNormalRateTax_TextChanged);
                var innerTxtNormalRateTax = _txtNormalRateTax;
                if ((innerTxtNormalRateTax != null))
                {
                    innerTxtNormalRateTax.TextChanged -= value1;
                }

                _txtNormalRateTax = value;
                innerTxtNormalRateTax = _txtNormalRateTax;
                if ((innerTxtNormalRateTax != null))
                {
                    innerTxtNormalRateTax.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label86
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

        internal virtual System.Windows.Forms.TextBox txtSurcharge
        {
            get
            {
                return _txtSurcharge;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtSurcharge25per_TextChanged);
                var innerTxtSurcharge = _txtSurcharge;
                if ((innerTxtSurcharge != null))
                {
                    innerTxtSurcharge.TextChanged -= value1;
                }

                _txtSurcharge = value;
                innerTxtSurcharge = _txtSurcharge;
                if ((innerTxtSurcharge != null))
                {
                    innerTxtSurcharge.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label87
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

        internal virtual System.Windows.Forms.Label Label227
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

        internal virtual System.Windows.Forms.Label Label88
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

        internal virtual System.Windows.Forms.TextBox txtTaxPybleOnRebate
        {
            get
            {
                return _txtTaxPybleOnRebate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtTaxPybleOnRebate_TextChanged);
                var innerTxtTaxPybleOnRebate = _txtTaxPybleOnRebate;
                if ((innerTxtTaxPybleOnRebate != null))
                {
                    innerTxtTaxPybleOnRebate.TextChanged -= value1;
                }

                _txtTaxPybleOnRebate = value;
                innerTxtTaxPybleOnRebate = _txtTaxPybleOnRebate;
                if ((innerTxtTaxPybleOnRebate != null))
                {
                    innerTxtTaxPybleOnRebate.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label89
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

        internal virtual System.Windows.Forms.TextBox txtRebate87A
        {
            get
            {
                return _txtRebate87A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtRebate87A_TextChanged);
                var innerTxtRebate87A = _txtRebate87A;
                if ((innerTxtRebate87A != null))
                {
                    innerTxtRebate87A.TextChanged -= value1;
                }

                _txtRebate87A = value;
                innerTxtRebate87A = _txtRebate87A;
                if ((innerTxtRebate87A != null))
                {
                    innerTxtRebate87A.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label90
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

        internal virtual System.Windows.Forms.TextBox txtRefund
        {
            get
            {
                return _txtRefund;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtRefund_TextChanged);
                var innerTxtRefund = _txtRefund;
                if ((innerTxtRefund != null))
                {
                    innerTxtRefund.TextChanged -= value1;
                }

                _txtRefund = value;
                innerTxtRefund = _txtRefund;
                if ((innerTxtRefund != null))
                {
                    innerTxtRefund.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label226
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

        internal virtual System.Windows.Forms.TextBox txtTaxPayable
        {
            get
            {
                return _txtTaxPayable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtTaxPayable_TextChanged);
                var innerTxtTaxPayable = _txtTaxPayable;
                if ((innerTxtTaxPayable != null))
                {
                    innerTxtTaxPayable.TextChanged -= value1;
                }

                _txtTaxPayable = value;
                innerTxtTaxPayable = _txtTaxPayable;
                if ((innerTxtTaxPayable != null))
                {
                    innerTxtTaxPayable.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label91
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

        internal virtual System.Windows.Forms.TextBox txtTotalTaxesPaid
        {
            get
            {
                return _txtTotalTaxesPaid;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtTotalTaxesPaid_TextChanged);
                var innerTxtTotalTaxesPaid = _txtTotalTaxesPaid;
                if ((innerTxtTotalTaxesPaid != null))
                {
                    innerTxtTotalTaxesPaid.TextChanged -= value1;
                }

                _txtTotalTaxesPaid = value;
                innerTxtTotalTaxesPaid = _txtTotalTaxesPaid;
                if ((innerTxtTotalTaxesPaid != null))
                {
                    innerTxtTotalTaxesPaid.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label225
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

        internal virtual System.Windows.Forms.TextBox txtSATaxPaid
        {
            get
            {
                return _txtSATaxPaid;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtAdvTaxPaid_TextChanged);
                var innerTxtSATaxPaid = _txtSATaxPaid;
                if ((innerTxtSATaxPaid != null))
                {
                    innerTxtSATaxPaid.TextChanged -= value1;
                }

                _txtSATaxPaid = value;
                innerTxtSATaxPaid = _txtSATaxPaid;
                if ((innerTxtSATaxPaid != null))
                {
                    innerTxtSATaxPaid.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label92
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

        internal virtual System.Windows.Forms.TextBox txtTDSPaid
        {
            get
            {
                return _txtTDSPaid;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtAdvTaxPaid_TextChanged);
                var innerTxtTDSPaid = _txtTDSPaid;
                if ((innerTxtTDSPaid != null))
                {
                    innerTxtTDSPaid.TextChanged -= value1;
                }

                _txtTDSPaid = value;
                innerTxtTDSPaid = _txtTDSPaid;
                if ((innerTxtTDSPaid != null))
                {
                    innerTxtTDSPaid.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label93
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

        internal virtual System.Windows.Forms.TextBox txtAdvTaxPaid
        {
            get
            {
                return _txtAdvTaxPaid;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtAdvTaxPaid_TextChanged);
                var innerTxtAdvTaxPaid = _txtAdvTaxPaid;
                if ((innerTxtAdvTaxPaid != null))
                {
                    innerTxtAdvTaxPaid.TextChanged -= value1;
                }

                _txtAdvTaxPaid = value;
                innerTxtAdvTaxPaid = _txtAdvTaxPaid;
                if ((innerTxtAdvTaxPaid != null))
                {
                    innerTxtAdvTaxPaid.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label94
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

        internal virtual System.Windows.Forms.TextBox txtAggregateLiability
        {
            get
            {
                return _txtAggregateLiability;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtAggregateLiability_TextChanged);
                var innerTxtAggregateLiability = _txtAggregateLiability;
                if ((innerTxtAggregateLiability != null))
                {
                    innerTxtAggregateLiability.TextChanged -= value1;
                }

                _txtAggregateLiability = value;
                innerTxtAggregateLiability = _txtAggregateLiability;
                if ((innerTxtAggregateLiability != null))
                {
                    innerTxtAggregateLiability.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalInterest
        {
            get
            {
                return _txtTotalInterest;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtNetTaxLiability_TextChanged);
                var innerTxtTotalInterest = _txtTotalInterest;
                if ((innerTxtTotalInterest != null))
                {
                    innerTxtTotalInterest.TextChanged -= value1;
                }

                _txtTotalInterest = value;
                innerTxtTotalInterest = _txtTotalInterest;
                if ((innerTxtTotalInterest != null))
                {
                    innerTxtTotalInterest.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label95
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

        internal virtual System.Windows.Forms.TextBox txtRelief89
        {
            get
            {
                return _txtRelief89;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtRelief89_TextChanged);
                var innerTxtRelief89 = _txtRelief89;
                if ((innerTxtRelief89 != null))
                {
                    innerTxtRelief89.TextChanged -= value1;
                }

                _txtRelief89 = value;
                innerTxtRelief89 = _txtRelief89;
                if ((innerTxtRelief89 != null))
                {
                    innerTxtRelief89.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRelief90
        {
            get
            {
                return _txtRelief90;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtRelief89_TextChanged);
                var innerTxtRelief90 = _txtRelief90;
                if ((innerTxtRelief90 != null))
                {
                    innerTxtRelief90.TextChanged -= value1;
                }

                _txtRelief90 = value;
                innerTxtRelief90 = _txtRelief90;
                if ((innerTxtRelief90 != null))
                {
                    innerTxtRelief90.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInt234C
        {
            get
            {
                return _txtInt234C;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtInt234A_TextChanged);
                var innerTxtInt234C = _txtInt234C;
                if ((innerTxtInt234C != null))
                {
                    innerTxtInt234C.TextChanged -= value1;
                }

                _txtInt234C = value;
                innerTxtInt234C = _txtInt234C;
                if ((innerTxtInt234C != null))
                {
                    innerTxtInt234C.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRelief91
        {
            get
            {
                return _txtRelief91;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtRelief89_TextChanged);
                var innerTxtRelief91 = _txtRelief91;
                if ((innerTxtRelief91 != null))
                {
                    innerTxtRelief91.TextChanged -= value1;
                }

                _txtRelief91 = value;
                innerTxtRelief91 = _txtRelief91;
                if ((innerTxtRelief91 != null))
                {
                    innerTxtRelief91.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInt234B
        {
            get
            {
                return _txtInt234B;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtInt234A_TextChanged);
                var innerTxtInt234B = _txtInt234B;
                if ((innerTxtInt234B != null))
                {
                    innerTxtInt234B.TextChanged -= value1;
                }

                _txtInt234B = value;
                innerTxtInt234B = _txtInt234B;
                if ((innerTxtInt234B != null))
                {
                    innerTxtInt234B.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSplRateTax
        {
            get
            {
                return _txtSplRateTax;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtNormalRateTax_TextChanged);
                var innerTxtSplRateTax = _txtSplRateTax;
                if ((innerTxtSplRateTax != null))
                {
                    innerTxtSplRateTax.TextChanged -= value1;
                }

                _txtSplRateTax = value;
                innerTxtSplRateTax = _txtSplRateTax;
                if ((innerTxtSplRateTax != null))
                {
                    innerTxtSplRateTax.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInt234A
        {
            get
            {
                return _txtInt234A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtInt234A_TextChanged);
                var innerTxtInt234A = _txtInt234A;
                if ((innerTxtInt234A != null))
                {
                    innerTxtInt234A.TextChanged -= value1;
                }

                _txtInt234A = value;
                innerTxtInt234A = _txtInt234A;
                if ((innerTxtInt234A != null))
                {
                    innerTxtInt234A.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label107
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

        internal virtual System.Windows.Forms.TextBox txtRebate
        {
            get
            {
                return _txtRebate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtNormalRateTax_TextChanged);
                var innerTxtRebate = _txtRebate;
                if ((innerTxtRebate != null))
                {
                    innerTxtRebate.TextChanged -= value1;
                }

                _txtRebate = value;
                innerTxtRebate = _txtRebate;
                if ((innerTxtRebate != null))
                {
                    innerTxtRebate.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label106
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

        internal virtual System.Windows.Forms.TextBox txtTaxPayableOnTotalIncome
        {
            get
            {
                return _txtTaxPayableOnTotalIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtTaxPayableOnTotalIncome_TextChanged);
                var innerTxtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
                if ((innerTxtTaxPayableOnTotalIncome != null))
                {
                    innerTxtTaxPayableOnTotalIncome.TextChanged -= value1;
                }

                _txtTaxPayableOnTotalIncome = value;
                innerTxtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
                if ((innerTxtTaxPayableOnTotalIncome != null))
                {
                    innerTxtTaxPayableOnTotalIncome.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label105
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

        internal virtual System.Windows.Forms.TextBox txtEduCess
        {
            get
            {
                return _txtEduCess;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtEduCess_TextChanged);
                var innerTxtEduCess = _txtEduCess;
                if ((innerTxtEduCess != null))
                {
                    innerTxtEduCess.TextChanged -= value1;
                }

                _txtEduCess = value;
                innerTxtEduCess = _txtEduCess;
                if ((innerTxtEduCess != null))
                {
                    innerTxtEduCess.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label104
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

        internal virtual System.Windows.Forms.TextBox txtGrossTaxLiability
        {
            get
            {
                return _txtGrossTaxLiability;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtGrossTaxLiability_TextChanged);
                var innerTxtGrossTaxLiability = _txtGrossTaxLiability;
                if ((innerTxtGrossTaxLiability != null))
                {
                    innerTxtGrossTaxLiability.TextChanged -= value1;
                }

                _txtGrossTaxLiability = value;
                innerTxtGrossTaxLiability = _txtGrossTaxLiability;
                if ((innerTxtGrossTaxLiability != null))
                {
                    innerTxtGrossTaxLiability.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label103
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

        internal virtual System.Windows.Forms.TextBox txtTotalRelief
        {
            get
            {
                return _txtTotalRelief;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(txtTaxPayable115JD_TextChanged);
                var innerTxtTotalRelief = _txtTotalRelief;
                if ((innerTxtTotalRelief != null))
                {
                    innerTxtTotalRelief.TextChanged -= value1;
                }

                _txtTotalRelief = value;
                innerTxtTotalRelief = _txtTotalRelief;
                if ((innerTxtTotalRelief != null))
                {
                    innerTxtTotalRelief.TextChanged += value1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label101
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

        internal virtual System.Windows.Forms.Label Label100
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
