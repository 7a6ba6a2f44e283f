namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label83 { get { return _Label83; } set { _Label83 = value; } }

        internal virtual System.Windows.Forms.TextBox txtdeemedEducation
        {
            get { return _txtdeemedEducation; }
            set
            {
                if (_txtdeemedEducation != null)
                    _txtdeemedEducation.TextChanged -= txtdeemedIncome_TextChanged;
                _txtdeemedEducation = value;
                if (_txtdeemedEducation != null)
                    _txtdeemedEducation.TextChanged += txtdeemedIncome_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label84 { get { return _Label84; } set { _Label84 = value; } }

        internal virtual System.Windows.Forms.TextBox txtDeemedSurcharge
        {
            get { return _txtDeemedSurcharge; }
            set
            {
                if (_txtDeemedSurcharge != null)
                    _txtDeemedSurcharge.TextChanged -= txtdeemedIncome_TextChanged;
                _txtDeemedSurcharge = value;
                if (_txtDeemedSurcharge != null)
                    _txtDeemedSurcharge.TextChanged += txtdeemedIncome_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtdeemedIncome
        {
            get { return _txtdeemedIncome; }
            set
            {
                if (_txtdeemedIncome != null)
                    _txtdeemedIncome.TextChanged -= txtdeemedIncome_TextChanged;
                _txtdeemedIncome = value;
                if (_txtdeemedIncome != null)
                    _txtdeemedIncome.TextChanged += txtdeemedIncome_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label254 { get { return _Label254; } set { _Label254 = value; } }
        internal virtual System.Windows.Forms.Label Label85 { get { return _Label85; } set { _Label85 = value; } }

        internal virtual System.Windows.Forms.TextBox txtTCSPaid
        {
            get { return _txtTCSPaid; }
            set
            {
                if (_txtTCSPaid != null)
                    _txtTCSPaid.TextChanged -= txtTCSPaid_TextChanged;
                _txtTCSPaid = value;
                if (_txtTCSPaid != null)
                    _txtTCSPaid.TextChanged += txtTCSPaid_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label162 { get { return _Label162; } set { _Label162 = value; } }

        internal virtual System.Windows.Forms.TextBox txtNormalRateTax
        {
            get { return _txtNormalRateTax; }
            set
            {
                if (_txtNormalRateTax != null)
                    _txtNormalRateTax.TextChanged -= txtNormalRateTax_TextChanged;
                _txtNormalRateTax = value;
                if (_txtNormalRateTax != null)
                    _txtNormalRateTax.TextChanged += txtNormalRateTax_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label86 { get { return _Label86; } set { _Label86 = value; } }

        internal virtual System.Windows.Forms.TextBox txtSurcharge
        {
            get { return _txtSurcharge; }
            set
            {
                if (_txtSurcharge != null)
                    _txtSurcharge.TextChanged -= txtSurcharge_TextChanged;
                _txtSurcharge = value;
                if (_txtSurcharge != null)
                    _txtSurcharge.TextChanged += txtSurcharge_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label87 { get { return _Label87; } set { _Label87 = value; } }
        internal virtual System.Windows.Forms.Label Label227 { get { return _Label227; } set { _Label227 = value; } }
        internal virtual System.Windows.Forms.Label Label88 { get { return _Label88; } set { _Label88 = value; } }
        internal virtual System.Windows.Forms.Label Label89 { get { return _Label89; } set { _Label89 = value; } }
        internal virtual System.Windows.Forms.Label Label90 { get { return _Label90; } set { _Label90 = value; } }

        internal virtual System.Windows.Forms.TextBox txtRefund
        {
            get { return _txtRefund; }
            set
            {
                if (_txtRefund != null)
                {
                    _txtRefund.TextChanged -= txtRefund_TextChanged;
                    _txtRefund.TextChanged -= txtNetTaxpay115TD_TextChanged;
                }
                _txtRefund = value;
                if (_txtRefund != null)
                {
                    _txtRefund.TextChanged += txtRefund_TextChanged;
                    _txtRefund.TextChanged += txtNetTaxpay115TD_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxPayable
        {
            get { return _txtTaxPayable; }
            set
            {
                if (_txtTaxPayable != null)
                    _txtTaxPayable.TextChanged -= txtTaxPayable_TextChanged;
                _txtTaxPayable = value;
                if (_txtTaxPayable != null)
                    _txtTaxPayable.TextChanged += txtTaxPayable_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalTaxesPaid
        {
            get { return _txtTotalTaxesPaid; }
            set
            {
                if (_txtTotalTaxesPaid != null)
                    _txtTotalTaxesPaid.TextChanged -= txtTotalTaxesPaid_TextChanged;
                _txtTotalTaxesPaid = value;
                if (_txtTotalTaxesPaid != null)
                    _txtTotalTaxesPaid.TextChanged += txtTotalTaxesPaid_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSATaxPaid
        {
            get { return _txtSATaxPaid; }
            set
            {
                if (_txtSATaxPaid != null)
                    _txtSATaxPaid.TextChanged -= txtSATaxPaid_TextChanged;
                _txtSATaxPaid = value;
                if (_txtSATaxPaid != null)
                    _txtSATaxPaid.TextChanged += txtSATaxPaid_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label92 { get { return _Label92; } set { _Label92 = value; } }

        internal virtual System.Windows.Forms.TextBox txtTDSPaid
        {
            get { return _txtTDSPaid; }
            set
            {
                if (_txtTDSPaid != null)
                    _txtTDSPaid.TextChanged -= txtTDSPaid_TextChanged;
                _txtTDSPaid = value;
                if (_txtTDSPaid != null)
                    _txtTDSPaid.TextChanged += txtTDSPaid_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label93 { get { return _Label93; } set { _Label93 = value; } }

        internal virtual System.Windows.Forms.TextBox txtAdvTaxPaid
        {
            get { return _txtAdvTaxPaid; }
            set
            {
                if (_txtAdvTaxPaid != null)
                    _txtAdvTaxPaid.TextChanged -= txtAdvTaxPaid_TextChanged;
                _txtAdvTaxPaid = value;
                if (_txtAdvTaxPaid != null)
                    _txtAdvTaxPaid.TextChanged += txtAdvTaxPaid_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label94 { get { return _Label94; } set { _Label94 = value; } }

        internal virtual System.Windows.Forms.TextBox txtAggregateLiability
        {
            get { return _txtAggregateLiability; }
            set
            {
                if (_txtAggregateLiability != null)
                    _txtAggregateLiability.TextChanged -= txtAggregateLiability_TextChanged;
                _txtAggregateLiability = value;
                if (_txtAggregateLiability != null)
                    _txtAggregateLiability.TextChanged += txtAggregateLiability_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalInterest
        {
            get { return _txtTotalInterest; }
            set
            {
                if (_txtTotalInterest != null)
                    _txtTotalInterest.TextChanged -= txtTotalInterest_TextChanged;
                _txtTotalInterest = value;
                if (_txtTotalInterest != null)
                    _txtTotalInterest.TextChanged += txtTotalInterest_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label95 { get { return _Label95; } set { _Label95 = value; } }

        internal virtual System.Windows.Forms.TextBox txtRelief90
        {
            get { return _txtRelief90; }
            set
            {
                if (_txtRelief90 != null)
                    _txtRelief90.TextChanged -= txtRelief90_TextChanged;
                _txtRelief90 = value;
                if (_txtRelief90 != null)
                    _txtRelief90.TextChanged += txtRelief90_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRelief91
        {
            get { return _txtRelief91; }
            set
            {
                if (_txtRelief91 != null)
                    _txtRelief91.TextChanged -= txtRelief90_TextChanged;
                _txtRelief91 = value;
                if (_txtRelief91 != null)
                    _txtRelief91.TextChanged += txtRelief90_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSplRateTax
        {
            get { return _txtSplRateTax; }
            set
            {
                if (_txtSplRateTax != null)
                    _txtSplRateTax.TextChanged -= txtSplRateTax_TextChanged;
                _txtSplRateTax = value;
                if (_txtSplRateTax != null)
                    _txtSplRateTax.TextChanged += txtSplRateTax_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label107 { get { return _Label107; } set { _Label107 = value; } }
        internal virtual System.Windows.Forms.Label Label106 { get { return _Label106; } set { _Label106 = value; } }

        internal virtual System.Windows.Forms.TextBox txtTaxPayableOnTotalIncome
        {
            get { return _txtTaxPayableOnTotalIncome; }
            set
            {
                if (_txtTaxPayableOnTotalIncome != null)
                    _txtTaxPayableOnTotalIncome.TextChanged -= txtTaxPayableOnTotalIncome_TextChanged;
                _txtTaxPayableOnTotalIncome = value;
                if (_txtTaxPayableOnTotalIncome != null)
                    _txtTaxPayableOnTotalIncome.TextChanged += txtTaxPayableOnTotalIncome_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label105 { get { return _Label105; } set { _Label105 = value; } }

        internal virtual System.Windows.Forms.TextBox txtEduCess
        {
            get { return _txtEduCess; }
            set
            {
                if (_txtEduCess != null)
                    _txtEduCess.TextChanged -= txtEduCess_TextChanged;
                _txtEduCess = value;
                if (_txtEduCess != null)
                    _txtEduCess.TextChanged += txtEduCess_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label104 { get { return _Label104; } set { _Label104 = value; } }

        internal virtual System.Windows.Forms.TextBox txtGrossTaxLiability
        {
            get { return _txtGrossTaxLiability; }
            set
            {
                if (_txtGrossTaxLiability != null)
                    _txtGrossTaxLiability.TextChanged -= txtGrossTaxLiability_TextChanged;
                _txtGrossTaxLiability = value;
                if (_txtGrossTaxLiability != null)
                    _txtGrossTaxLiability.TextChanged += txtGrossTaxLiability_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label103 { get { return _Label103; } set { _Label103 = value; } }

        internal virtual System.Windows.Forms.TextBox txtTotalRelief
        {
            get { return _txtTotalRelief; }
            set
            {
                if (_txtTotalRelief != null)
                    _txtTotalRelief.TextChanged -= txtTaxPayable115JD_TextChanged;
                _txtTotalRelief = value;
                if (_txtTotalRelief != null)
                    _txtTotalRelief.TextChanged += txtTaxPayable115JD_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label99 { get { return _Label99; } set { _Label99 = value; } }

        internal virtual System.Windows.Forms.TextBox txtNetTaxLiability
        {
            get { return _txtNetTaxLiability; }
            set
            {
                if (_txtNetTaxLiability != null)
                    _txtNetTaxLiability.TextChanged -= txtNetTaxLiability_TextChanged;
                _txtNetTaxLiability = value;
                if (_txtNetTaxLiability != null)
                    _txtNetTaxLiability.TextChanged += txtNetTaxLiability_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label98 { get { return _Label98; } set { _Label98 = value; } }
        internal virtual System.Windows.Forms.Label Label97 { get { return _Label97; } set { _Label97 = value; } }
        internal virtual System.Windows.Forms.Label Label141 { get { return _Label141; } set { _Label141 = value; } }
        internal virtual System.Windows.Forms.Label Label275 { get { return _Label275; } set { _Label275 = value; } }
        internal virtual System.Windows.Forms.Label Label276 { get { return _Label276; } set { _Label276 = value; } }
        internal virtual System.Windows.Forms.Label Label21 { get { return _Label21; } set { _Label21 = value; } }
        internal virtual System.Windows.Forms.MaskedTextBox mskFormDate { get { return _mskFormDate; } set { _mskFormDate = value; } }
        internal virtual System.Windows.Forms.Label Label62 { get { return _Label62; } set { _Label62 = value; } }
        internal virtual System.Windows.Forms.TextBox txtVerificationPAN { get { return _txtVerificationPAN; } set { _txtVerificationPAN = value; } }
        internal virtual System.Windows.Forms.TextBox txtFatherName { get { return _txtFatherName; } set { _txtFatherName = value; } }
        internal virtual System.Windows.Forms.TextBox txtFullName { get { return _txtFullName; } set { _txtFullName = value; } }
        internal virtual System.Windows.Forms.Label Label131 { get { return _Label131; } set { _Label131 = value; } }
        internal virtual System.Windows.Forms.Label Label122 { get { return _Label122; } set { _Label122 = value; } }
        internal virtual System.Windows.Forms.Label Label123 { get { return _Label123; } set { _Label123 = value; } }
        internal virtual System.Windows.Forms.Label Label129 { get { return _Label129; } set { _Label129 = value; } }
        internal virtual System.Windows.Forms.TabPage TabPage5 { get { return _TabPage5; } set { _TabPage5 = value; } }
    }
}
