using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        private TextBox _txtIncomeChargeableUs12;

        internal virtual TextBox txtIncomeChargeableUs12
        {
            get { return _txtIncomeChargeableUs12; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler3 = new EventHandler(txtIncomeChargeable11B_TextChanged);

                TextBox obj = _txtIncomeChargeableUs12;
                if (obj != null)
                {
                    obj.TextChanged -= handler3;
                }

                _txtIncomeChargeableUs12 = value;

                obj = _txtIncomeChargeableUs12;
                if (obj != null)
                {
                    obj.TextChanged += handler3;
                }
            }
        }

        private TextBox _txtIncomeExemptionUs11;

        internal virtual TextBox txtIncomeExemptionUs11
        {
            get { return _txtIncomeExemptionUs11; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler3 = new EventHandler(txtIncomeChargeable11B_TextChanged);

                TextBox obj = _txtIncomeExemptionUs11;
                if (obj != null)
                {
                    obj.TextChanged -= handler3;
                }

                _txtIncomeExemptionUs11 = value;

                obj = _txtIncomeExemptionUs11;
                if (obj != null)
                {
                    obj.TextChanged += handler3;
                }
            }
        }

        private TextBox _txtAmtAccumulated112;

        internal virtual TextBox txtAmtAccumulated112
        {
            get { return _txtAmtAccumulated112; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAmtDeemedToBeApplied_TextChanged);

                TextBox obj = _txtAmtAccumulated112;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtAmtAccumulated112 = value;

                obj = _txtAmtAccumulated112;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        private TextBox _txtIncomeChargeable11B;

        internal virtual TextBox txtIncomeChargeable11B
        {
            get { return _txtIncomeChargeable11B; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler4 = new EventHandler(txtIncomeChargeable11B_TextChanged);

                TextBox obj = _txtIncomeChargeable11B;
                if (obj != null)
                {
                    obj.TextChanged -= handler4;
                }

                _txtIncomeChargeable11B = value;

                obj = _txtIncomeChargeable11B;
                if (obj != null)
                {
                    obj.TextChanged += handler4;
                }
            }
        }

        private Label _Label360;

        internal virtual Label Label360
        {
            get { return _Label360; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label360 = value;
            }
        }

        private ComboBox _cboYesno;

        internal virtual ComboBox cboYesno
        {
            get { return _cboYesno; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboYesno = value;
            }
        }

        private Label _Label361;

        internal virtual Label Label361
        {
            get { return _Label361; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label361 = value;
            }
        }

        private Label _Label362;

        internal virtual Label Label362
        {
            get { return _Label362; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label362 = value;
            }
        }

        private TextBox _txtIncomeHeldUnderTrust;

        internal virtual TextBox txtIncomeHeldUnderTrust
        {
            get { return _txtIncomeHeldUnderTrust; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIncomeHeldUnderTrust = value;
            }
        }

        private TextBox _txtAmtAccumulatedAmtTotal;

        internal virtual TextBox txtAmtAccumulatedAmtTotal
        {
            get { return _txtAmtAccumulatedAmtTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAmtDeemedToBeApplied_TextChanged);

                TextBox obj = _txtAmtAccumulatedAmtTotal;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtAmtAccumulatedAmtTotal = value;

                obj = _txtAmtAccumulatedAmtTotal;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        private Label _Label363;

        internal virtual Label Label363
        {
            get { return _Label363; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label363 = value;
            }
        }

        private Label _Label353;

        internal virtual Label Label353
        {
            get { return _Label353; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label353 = value;
            }
        }

        private TextBox _txtAmtAppliedSpecifiedMode;

        internal virtual TextBox txtAmtAppliedSpecifiedMode
        {
            get { return _txtAmtAppliedSpecifiedMode; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler3 = new EventHandler(txtAmtDeemedToBeApplied_TextChanged);

                TextBox obj = _txtAmtAppliedSpecifiedMode;
                if (obj != null)
                {
                    obj.TextChanged -= handler3;
                }

                _txtAmtAppliedSpecifiedMode = value;

                obj = _txtAmtAppliedSpecifiedMode;
                if (obj != null)
                {
                    obj.TextChanged += handler3;
                }
            }
        }

        private Label _Label776;

        internal virtual Label Label776
        {
            get { return _Label776; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label776 = value;
            }
        }

        private TextBox _txtRepaymentOfLoan;

        internal virtual TextBox txtRepaymentOfLoan
        {
            get { return _txtRepaymentOfLoan; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler2 = new EventHandler(txtAmtDeemedToBeApplied_TextChanged);

                TextBox obj = _txtRepaymentOfLoan;
                if (obj != null)
                {
                    obj.TextChanged -= handler2;
                }

                _txtRepaymentOfLoan = value;

                obj = _txtRepaymentOfLoan;
                if (obj != null)
                {
                    obj.TextChanged += handler2;
                }
            }
        }

        private Label _Label354;

        internal virtual Label Label354
        {
            get { return _Label354; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label354 = value;
            }
        }

        private TextBox _txtCorpusNotExemption;

        internal virtual TextBox txtCorpusNotExemption
        {
            get { return _txtCorpusNotExemption; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtBusinessTrustIncome_TextChanged);

                TextBox obj = _txtCorpusNotExemption;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtCorpusNotExemption = value;

                obj = _txtCorpusNotExemption;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        private Label _Label774;

        internal virtual Label Label774
        {
            get { return _Label774; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label774 = value;
            }
        }

        private TextBox _txtCorpusDonationUS80G;

        internal virtual TextBox txtCorpusDonationUS80G
        {
            get { return _txtCorpusDonationUS80G; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler2 = new EventHandler(txtCorpusDonationUS80G_TextChanged_1);

                TextBox obj = _txtCorpusDonationUS80G;
                if (obj != null)
                {
                    obj.TextChanged -= handler2;
                }

                _txtCorpusDonationUS80G = value;

                obj = _txtCorpusDonationUS80G;
                if (obj != null)
                {
                    obj.TextChanged += handler2;
                }
            }
        }

        private TextBox _txtCorpusOtherThan80G;

        internal virtual TextBox txtCorpusOtherThan80G
        {
            get { return _txtCorpusOtherThan80G; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler2 = new EventHandler(txtCorpusDonationUS80G_TextChanged_1);

                TextBox obj = _txtCorpusOtherThan80G;
                if (obj != null)
                {
                    obj.TextChanged -= handler2;
                }

                _txtCorpusOtherThan80G = value;

                obj = _txtCorpusOtherThan80G;
                if (obj != null)
                {
                    obj.TextChanged += handler2;
                }
            }
        }

        private Label _Label773;

        internal virtual Label Label773
        {
            get { return _Label773; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label773 = value;
            }
        }

        private Label _Label772;

        internal virtual Label Label772
        {
            get { return _Label772; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label772 = value;
            }
        }

        private Label _Label343;

        internal virtual Label Label343
        {
            get { return _Label343; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label343 = value;
            }
        }

        private TextBox _txtVolContribution;

        internal virtual TextBox txtVolContribution
        {
            get { return _txtVolContribution; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler3 = new EventHandler(txtVolContribution_TextChanged);

                TextBox obj = _txtVolContribution;
                if (obj != null)
                {
                    obj.TextChanged -= handler3;
                }

                _txtVolContribution = value;

                obj = _txtVolContribution;
                if (obj != null)
                {
                    obj.TextChanged += handler3;
                }
            }
        }

        private Label _Label346;

        internal virtual Label Label346
        {
            get { return _Label346; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label346 = value;
            }
        }

        private TextBox _txtVoluntryCorpus;

        internal virtual TextBox txtVoluntryCorpus
        {
            get { return _txtVoluntryCorpus; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtVolContribution_TextChanged);

                TextBox obj = _txtVoluntryCorpus;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtVoluntryCorpus = value;

                obj = _txtVoluntryCorpus;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        private Label _Label347;

        internal virtual Label Label347
        {
            get { return _Label347; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label347 = value;
            }
        }

        private TextBox _txtPreYrAggrIncome;

        internal virtual TextBox txtPreYrAggrIncome
        {
            get { return _txtPreYrAggrIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtVolContribution_TextChanged);

                TextBox obj = _txtPreYrAggrIncome;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtPreYrAggrIncome = value;

                obj = _txtPreYrAggrIncome;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        private Label _Label348;

        internal virtual Label Label348
        {
            get { return _Label348; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label348 = value;
            }
        }

        private Label _Label349;

        internal virtual Label Label349
        {
            get { return _Label349; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label349 = value;
            }
        }

        private MaskedTextBox _mskApprovalDate;

        internal virtual MaskedTextBox mskApprovalDate
        {
            get { return _mskApprovalDate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskApprovalDate = value;
            }
        }

        private Label _Label351;

        internal virtual Label Label351
        {
            get { return _Label351; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label351 = value;
            }
        }

        private TextBox _txtApprovalNo;

        internal virtual TextBox txtApprovalNo
        {
            get { return _txtApprovalNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtApprovalNo = value;
            }
        }

        private TextBox _txtAmtExemption11C;

        internal virtual TextBox txtAmtExemption11C
        {
            get { return _txtAmtExemption11C; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtVolContribution_TextChanged);

                TextBox obj = _txtAmtExemption11C;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtAmtExemption11C = value;

                obj = _txtAmtExemption11C;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        private TextBox _txtAmtDeemedToBeApplied;

        internal virtual TextBox txtAmtDeemedToBeApplied
        {
            get { return _txtAmtDeemedToBeApplied; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAmtDeemedToBeApplied_TextChanged);

                TextBox obj = _txtAmtDeemedToBeApplied;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtAmtDeemedToBeApplied = value;

                obj = _txtAmtDeemedToBeApplied;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        private TextBox _txtAmtApplied;

        internal virtual TextBox txtAmtApplied
        {
            get { return _txtAmtApplied; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAmtDeemedToBeApplied_TextChanged);

                TextBox obj = _txtAmtApplied;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtAmtApplied = value;

                obj = _txtAmtApplied;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        private Label _Label352;

        internal virtual Label Label352
        {
            get { return _Label352; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label352 = value;
            }
        }

        private Label _lblER;

        internal virtual Label lblER
        {
            get { return _lblER; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblER = value;
            }
        }

        private Label _Label371;

        internal virtual Label Label371
        {
            get { return _Label371; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label371 = value;
            }
        }

        private TextBox _txtPartB2CGd;

        internal virtual TextBox txtPartB2CGd
        {
            get { return _txtPartB2CGd; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler3 = new EventHandler(txtCGC2_TextChanged);
                EventHandler handler4 = new EventHandler(txtPartB2CGe_TextChanged);

                TextBox obj = _txtPartB2CGd;
                if (obj != null)
                {
                    obj.TextChanged -= handler3;
                    obj.TextChanged -= handler4;
                }

                _txtPartB2CGd = value;

                obj = _txtPartB2CGd;
                if (obj != null)
                {
                    obj.TextChanged += handler3;
                    obj.TextChanged += handler4;
                }
            }
        }

        private Label _Label376;

        internal virtual Label Label376
        {
            get { return _Label376; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label376 = value;
            }
        }

        private TextBox _txtPartB2CGe;

        internal virtual TextBox txtPartB2CGe
        {
            get { return _txtPartB2CGe; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler3 = new EventHandler(txtBt2IncomeFromHP_TextChanged);
                EventHandler handler4 = new EventHandler(txtPartB2CGe_TextChanged);

                TextBox obj = _txtPartB2CGe;
                if (obj != null)
                {
                    obj.TextChanged -= handler3;
                    obj.TextChanged -= handler4;
                }

                _txtPartB2CGe = value;

                obj = _txtPartB2CGe;
                if (obj != null)
                {
                    obj.TextChanged += handler3;
                    obj.TextChanged += handler4;
                }
            }
        }

        private Label _Label389;

        internal virtual Label Label389
        {
            get { return _Label389; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label389 = value;
            }
        }

        private TabPage _TabPage28;

        internal virtual TabPage TabPage28
        {
            get { return _TabPage28; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage28 = value;
            }
        }

        private TextBox _txtPartB312;

        internal virtual TextBox txtPartB312
        {
            get { return _txtPartB312; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtPartB312_TextChanged);

                TextBox obj = _txtPartB312;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtPartB312 = value;

                obj = _txtPartB312;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        private Label _Label855;

        internal virtual Label Label855
        {
            get { return _Label855; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label855 = value;
            }
        }

        private TextBox _txtPartB313;

        internal virtual TextBox txtPartB313
        {
            get { return _txtPartB313; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPartB313 = value;
            }
        }

        private Label _Label852;

        internal virtual Label Label852
        {
            get { return _Label852; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label852 = value;
            }
        }

        private TextBox _txtPartB310;

        internal virtual TextBox txtPartB310
        {
            get { return _txtPartB310; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtPartB312_TextChanged);

                TextBox obj = _txtPartB310;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtPartB310 = value;

                obj = _txtPartB310;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        private Label _Label853;

        internal virtual Label Label853
        {
            get { return _Label853; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label853 = value;
            }
        }

        private TextBox _txtPartB311;

        internal virtual TextBox txtPartB311
        {
            get { return _txtPartB311; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtPartB312_TextChanged);

                TextBox obj = _txtPartB311;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtPartB311 = value;

                obj = _txtPartB311;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        private Label _Label854;

        internal virtual Label Label854
        {
            get { return _Label854; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label854 = value;
            }
        }

        private Label _Label851;

        internal virtual Label Label851
        {
            get { return _Label851; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label851 = value;
            }
        }

        private Label _Label834;

        internal virtual Label Label834
        {
            get { return _Label834; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label834 = value;
            }
        }

        private TextBox _txtPartB37iiid;

        internal virtual TextBox txtPartB37iiid
        {
            get { return _txtPartB37iiid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtCGC2_TextChanged);

                TextBox obj = _txtPartB37iiid;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtPartB37iiid = value;

                obj = _txtPartB37iiid;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        private Label _Label835;

        internal virtual Label Label835
        {
            get { return _Label835; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label835 = value;
            }
        }
    }
}
