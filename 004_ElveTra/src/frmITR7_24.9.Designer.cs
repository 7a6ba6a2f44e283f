namespace ElveTra
{
    public partial class frmITR7_24 : global::System.Windows.Forms.Form
    {
        #region TabControl

        internal virtual global::System.Windows.Forms.TextBox txtIncomeChargeableUs12
        {
            get
            {
                return _txtIncomeChargeableUs12;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtIncomeChargeable11B_TextChanged;
                var textBox = _txtIncomeChargeableUs12;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtIncomeChargeableUs12 = value;
                textBox = _txtIncomeChargeableUs12;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtIncomeExemptionUs11
        {
            get
            {
                return _txtIncomeExemptionUs11;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtIncomeChargeable11B_TextChanged;
                var textBox = _txtIncomeExemptionUs11;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtIncomeExemptionUs11 = value;
                textBox = _txtIncomeExemptionUs11;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtAccumulated112
        {
            get
            {
                return _txtAmtAccumulated112;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtAmtDeemedToBeApplied_TextChanged;
                var textBox = _txtAmtAccumulated112;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtAmtAccumulated112 = value;
                textBox = _txtAmtAccumulated112;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtIncomeChargeable11B
        {
            get
            {
                return _txtIncomeChargeable11B;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtIncomeChargeable11B_TextChanged;
                var textBox = _txtIncomeChargeable11B;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtIncomeChargeable11B = value;
                textBox = _txtIncomeChargeable11B;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label360 {
            get => _Label360; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label360 = value;
        }

        internal virtual global::System.Windows.Forms.ComboBox cboYesno {
            get => _cboYesno; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _cboYesno = value;
        }

        internal virtual global::System.Windows.Forms.Label Label361 {
            get => _Label361; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label361 = value;
        }

        internal virtual global::System.Windows.Forms.Label Label362 {
            get => _Label362; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label362 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtIncomeHeldUnderTrust
        {
            get => _txtIncomeHeldUnderTrust; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtIncomeHeldUnderTrust = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtAccumulatedAmtTotal
        {
            get
            {
                return _txtAmtAccumulatedAmtTotal;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtAmtDeemedToBeApplied_TextChanged;
                var textBox = _txtAmtAccumulatedAmtTotal;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtAmtAccumulatedAmtTotal = value;
                textBox = _txtAmtAccumulatedAmtTotal;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label363 {
            get => _Label363; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label363 = value;
        }

        internal virtual global::System.Windows.Forms.Label Label353 {
            get => _Label353; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label353 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtAppliedSpecifiedMode
        {
            get
            {
                return _txtAmtAppliedSpecifiedMode;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtAmtDeemedToBeApplied_TextChanged;
                var textBox = _txtAmtAppliedSpecifiedMode;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtAmtAppliedSpecifiedMode = value;
                textBox = _txtAmtAppliedSpecifiedMode;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label776 {
            get => _Label776; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label776 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtRepaymentOfLoan
        {
            get
            {
                return _txtRepaymentOfLoan;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtAmtDeemedToBeApplied_TextChanged;
                var textBox = _txtRepaymentOfLoan;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtRepaymentOfLoan = value;
                textBox = _txtRepaymentOfLoan;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label354 {
            get => _Label354; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label354 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtCorpusNotExemption
        {
            get
            {
                return _txtCorpusNotExemption;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtBusinessTrustIncome_TextChanged;
                var textBox = _txtCorpusNotExemption;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtCorpusNotExemption = value;
                textBox = _txtCorpusNotExemption;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label774 {
            get => _Label774; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label774 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtCorpusDonationUS80G
        {
            get
            {
                return _txtCorpusDonationUS80G;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtCorpusDonationUS80G_TextChanged_1;
                var textBox = _txtCorpusDonationUS80G;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtCorpusDonationUS80G = value;
                textBox = _txtCorpusDonationUS80G;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCorpusOtherThan80G
        {
            get
            {
                return _txtCorpusOtherThan80G;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtCorpusDonationUS80G_TextChanged_1;
                var textBox = _txtCorpusOtherThan80G;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtCorpusOtherThan80G = value;
                textBox = _txtCorpusOtherThan80G;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label773 {
            get => _Label773; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label773 = value;
        }

        internal virtual global::System.Windows.Forms.Label Label772 {
            get => _Label772; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label772 = value;
        }

        internal virtual global::System.Windows.Forms.Label Label343 {
            get => _Label343; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label343 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtVolContribution
        {
            get
            {
                return _txtVolContribution;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtVolContribution_TextChanged;
                var textBox = _txtVolContribution;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtVolContribution = value;
                textBox = _txtVolContribution;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label346 {
            get => _Label346; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label346 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtVoluntryCorpus
        {
            get
            {
                return _txtVoluntryCorpus;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtVolContribution_TextChanged;
                var textBox = _txtVoluntryCorpus;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtVoluntryCorpus = value;
                textBox = _txtVoluntryCorpus;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label347 {
            get => _Label347; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label347 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtPreYrAggrIncome
        {
            get
            {
                return _txtPreYrAggrIncome;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtVolContribution_TextChanged;
                var textBox = _txtPreYrAggrIncome;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtPreYrAggrIncome = value;
                textBox = _txtPreYrAggrIncome;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label348 {
            get => _Label348; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label348 = value;
        }

        internal virtual global::System.Windows.Forms.Label Label349 {
            get => _Label349; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label349 = value;
        }

        internal virtual global::System.Windows.Forms.MaskedTextBox mskApprovalDate
        {
            get => _mskApprovalDate; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _mskApprovalDate = value;
        }

        internal virtual global::System.Windows.Forms.Label Label351 {
            get => _Label351; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label351 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtApprovalNo
        {
            get => _txtApprovalNo; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtApprovalNo = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtExemption11C
        {
            get
            {
                return _txtAmtExemption11C;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtVolContribution_TextChanged;
                var textBox = _txtAmtExemption11C;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtAmtExemption11C = value;
                textBox = _txtAmtExemption11C;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtDeemedToBeApplied
        {
            get
            {
                return _txtAmtDeemedToBeApplied;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtAmtDeemedToBeApplied_TextChanged;
                var textBox = _txtAmtDeemedToBeApplied;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtAmtDeemedToBeApplied = value;
                textBox = _txtAmtDeemedToBeApplied;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtApplied
        {
            get
            {
                return _txtAmtApplied;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtAmtDeemedToBeApplied_TextChanged;
                var textBox = _txtAmtApplied;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtAmtApplied = value;
                textBox = _txtAmtApplied;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label352 {
            get => _Label352; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label352 = value;
        }

        internal virtual global::System.Windows.Forms.Label lblER {
            get => _lblER; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _lblER = value;
        }

        internal virtual global::System.Windows.Forms.Label Label371 {
            get => _Label371; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label371 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtPartB2CGd
        {
            get
            {
                return _txtPartB2CGd;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtCGC2_TextChanged;
                global::System.EventHandler EventHandler1 = txtPartB2CGe_TextChanged;
                var textBox = _txtPartB2CGd;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                    textBox.TextChanged -= EventHandler1;
                }

                _txtPartB2CGd = value;
                textBox = _txtPartB2CGd;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                    textBox.TextChanged += EventHandler1;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label376 {
            get => _Label376; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label376 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtPartB2CGe
        {
            get
            {
                return _txtPartB2CGe;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtBt2IncomeFromHP_TextChanged;
                global::System.EventHandler EventHandler1 = txtPartB2CGe_TextChanged;
                var textBox = _txtPartB2CGe;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                    textBox.TextChanged -= EventHandler1;
                }

                _txtPartB2CGe = value;
                textBox = _txtPartB2CGe;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                    textBox.TextChanged += EventHandler1;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label389 {
            get => _Label389; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label389 = value;
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage28
        {
            get => _TabPage28; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _TabPage28 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtPartB312
        {
            get
            {
                return _txtPartB312;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtPartB312_TextChanged;
                var textBox = _txtPartB312;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtPartB312 = value;
                textBox = _txtPartB312;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label855 {
            get => _Label855; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label855 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtPartB313
        {
            get => _txtPartB313; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _txtPartB313 = value;
        }

        internal virtual global::System.Windows.Forms.Label Label852 {
            get => _Label852; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label852 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtPartB310
        {
            get
            {
                return _txtPartB310;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtPartB312_TextChanged;
                var textBox = _txtPartB310;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtPartB310 = value;
                textBox = _txtPartB310;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label853 {
            get => _Label853; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label853 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtPartB311
        {
            get
            {
                return _txtPartB311;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtPartB312_TextChanged;
                var textBox = _txtPartB311;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtPartB311 = value;
                textBox = _txtPartB311;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label854 {
            get => _Label854; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label854 = value;
        }

        internal virtual global::System.Windows.Forms.Label Label851 {
            get => _Label851; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label851 = value;
        }

        internal virtual global::System.Windows.Forms.Label Label834 {
            get => _Label834; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label834 = value;
        }

        internal virtual global::System.Windows.Forms.TextBox txtPartB37iiid
        {
            get
            {
                return _txtPartB37iiid;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler EventHandler = txtCGC2_TextChanged;
                var textBox = _txtPartB37iiid;
                if (textBox is not null)
                {
                    textBox.TextChanged -= EventHandler;
                }

                _txtPartB37iiid = value;
                textBox = _txtPartB37iiid;
                if (textBox is not null)
                {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label835
        {
            get => _Label835; [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set => _Label835 = value;
        }
        #endregion

    }
}
