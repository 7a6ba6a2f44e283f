using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        [AccessedThroughProperty("txtIncomeChargeableUs12")]
        private TextBox _txtIncomeChargeableUs12;

        [AccessedThroughProperty("txtIncomeExemptionUs11")]
        private TextBox _txtIncomeExemptionUs11;

        [AccessedThroughProperty("txtAmtAccumulated112")]
        private TextBox _txtAmtAccumulated112;

        [AccessedThroughProperty("txtIncomeChargeable11B")]
        private TextBox _txtIncomeChargeable11B;

        [AccessedThroughProperty("Label360")]
        private Label _Label360;

        [AccessedThroughProperty("cboYesno")]
        private ComboBox _cboYesno;

        [AccessedThroughProperty("Label361")]
        private Label _Label361;

        [AccessedThroughProperty("Label362")]
        private Label _Label362;

        [AccessedThroughProperty("txtIncomeHeldUnderTrust")]
        private TextBox _txtIncomeHeldUnderTrust;

        [AccessedThroughProperty("txtAmtAccumulatedAmtTotal")]
        private TextBox _txtAmtAccumulatedAmtTotal;

        [AccessedThroughProperty("Label363")]
        private Label _Label363;

        [AccessedThroughProperty("Label353")]
        private Label _Label353;

        [AccessedThroughProperty("txtAmtAppliedSpecifiedMode")]
        private TextBox _txtAmtAppliedSpecifiedMode;

        [AccessedThroughProperty("Label776")]
        private Label _Label776;

        [AccessedThroughProperty("txtRepaymentOfLoan")]
        private TextBox _txtRepaymentOfLoan;

        [AccessedThroughProperty("Label354")]
        private Label _Label354;

        [AccessedThroughProperty("txtCorpusNotExemption")]
        private TextBox _txtCorpusNotExemption;

        [AccessedThroughProperty("Label774")]
        private Label _Label774;

        [AccessedThroughProperty("txtCorpusDonationUS80G")]
        private TextBox _txtCorpusDonationUS80G;

        [AccessedThroughProperty("txtCorpusOtherThan80G")]
        private TextBox _txtCorpusOtherThan80G;

        [AccessedThroughProperty("Label773")]
        private Label _Label773;

        [AccessedThroughProperty("Label772")]
        private Label _Label772;

        [AccessedThroughProperty("Label343")]
        private Label _Label343;

        [AccessedThroughProperty("txtVolContribution")]
        private TextBox _txtVolContribution;

        [AccessedThroughProperty("Label346")]
        private Label _Label346;

        [AccessedThroughProperty("txtVoluntryCorpus")]
        private TextBox _txtVoluntryCorpus;

        [AccessedThroughProperty("Label347")]
        private Label _Label347;

        [AccessedThroughProperty("txtPreYrAggrIncome")]
        private TextBox _txtPreYrAggrIncome;

        [AccessedThroughProperty("Label348")]
        private Label _Label348;

        [AccessedThroughProperty("Label349")]
        private Label _Label349;

        [AccessedThroughProperty("mskApprovalDate")]
        private MaskedTextBox _mskApprovalDate;

        [AccessedThroughProperty("Label351")]
        private Label _Label351;

        [AccessedThroughProperty("txtApprovalNo")]
        private TextBox _txtApprovalNo;

        [AccessedThroughProperty("txtAmtExemption11C")]
        private TextBox _txtAmtExemption11C;

        [AccessedThroughProperty("txtAmtDeemedToBeApplied")]
        private TextBox _txtAmtDeemedToBeApplied;

        [AccessedThroughProperty("txtAmtApplied")]
        private TextBox _txtAmtApplied;

        [AccessedThroughProperty("Label352")]
        private Label _Label352;

        [AccessedThroughProperty("lblER")]
        private Label _lblER;

        [AccessedThroughProperty("Label371")]
        private Label _Label371;

        [AccessedThroughProperty("txtPartB2CGd")]
        private TextBox _txtPartB2CGd;

        [AccessedThroughProperty("Label376")]
        private Label _Label376;

        [AccessedThroughProperty("txtPartB2CGe")]
        private TextBox _txtPartB2CGe;

        [AccessedThroughProperty("Label389")]
        private Label _Label389;

        [AccessedThroughProperty("TabPage28")]
        private TabPage _TabPage28;

        [AccessedThroughProperty("txtPartB312")]
        private TextBox _txtPartB312;

        [AccessedThroughProperty("Label855")]
        private Label _Label855;

        [AccessedThroughProperty("txtPartB313")]
        private TextBox _txtPartB313;

        [AccessedThroughProperty("Label852")]
        private Label _Label852;

        [AccessedThroughProperty("txtPartB310")]
        private TextBox _txtPartB310;

        [AccessedThroughProperty("Label853")]
        private Label _Label853;

        [AccessedThroughProperty("txtPartB311")]
        private TextBox _txtPartB311;

        [AccessedThroughProperty("Label854")]
        private Label _Label854;

        [AccessedThroughProperty("Label851")]
        private Label _Label851;

        [AccessedThroughProperty("Label834")]
        private Label _Label834;

        [AccessedThroughProperty("txtPartB37iiid")]
        private TextBox _txtPartB37iiid;

        [AccessedThroughProperty("Label835")]
        private Label _Label835;

        internal virtual TextBox txtIncomeChargeableUs12
        {
            get
            {
                return _txtIncomeChargeableUs12;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtIncomeChargeable11B_TextChanged;
                TextBox obj = _txtIncomeChargeableUs12;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtIncomeChargeableUs12 = value;
                obj = _txtIncomeChargeableUs12;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtIncomeExemptionUs11
        {
            get
            {
                return _txtIncomeExemptionUs11;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtIncomeChargeable11B_TextChanged;
                TextBox obj = _txtIncomeExemptionUs11;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtIncomeExemptionUs11 = value;
                obj = _txtIncomeExemptionUs11;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtAmtAccumulated112
        {
            get
            {
                return _txtAmtAccumulated112;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAmtDeemedToBeApplied_TextChanged;
                TextBox obj = _txtAmtAccumulated112;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtAmtAccumulated112 = value;
                obj = _txtAmtAccumulated112;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtIncomeChargeable11B
        {
            get
            {
                return _txtIncomeChargeable11B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtIncomeChargeable11B_TextChanged;
                TextBox obj = _txtIncomeChargeable11B;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtIncomeChargeable11B = value;
                obj = _txtIncomeChargeable11B;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label360
        {
            get
            {
                return _Label360;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label360 = value;
            }
        }

        internal virtual ComboBox cboYesno
        {
            get
            {
                return _cboYesno;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboYesno = value;
            }
        }

        internal virtual Label Label361
        {
            get
            {
                return _Label361;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label361 = value;
            }
        }

        internal virtual Label Label362
        {
            get
            {
                return _Label362;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label362 = value;
            }
        }

        internal virtual TextBox txtIncomeHeldUnderTrust
        {
            get
            {
                return _txtIncomeHeldUnderTrust;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIncomeHeldUnderTrust = value;
            }
        }

        internal virtual TextBox txtAmtAccumulatedAmtTotal
        {
            get
            {
                return _txtAmtAccumulatedAmtTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAmtDeemedToBeApplied_TextChanged;
                TextBox obj = _txtAmtAccumulatedAmtTotal;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtAmtAccumulatedAmtTotal = value;
                obj = _txtAmtAccumulatedAmtTotal;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label363
        {
            get
            {
                return _Label363;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label363 = value;
            }
        }

        internal virtual Label Label353
        {
            get
            {
                return _Label353;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label353 = value;
            }
        }

        internal virtual TextBox txtAmtAppliedSpecifiedMode
        {
            get
            {
                return _txtAmtAppliedSpecifiedMode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAmtDeemedToBeApplied_TextChanged;
                TextBox obj = _txtAmtAppliedSpecifiedMode;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtAmtAppliedSpecifiedMode = value;
                obj = _txtAmtAppliedSpecifiedMode;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label776
        {
            get
            {
                return _Label776;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label776 = value;
            }
        }

        internal virtual TextBox txtRepaymentOfLoan
        {
            get
            {
                return _txtRepaymentOfLoan;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAmtDeemedToBeApplied_TextChanged;
                TextBox obj = _txtRepaymentOfLoan;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtRepaymentOfLoan = value;
                obj = _txtRepaymentOfLoan;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label354
        {
            get
            {
                return _Label354;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label354 = value;
            }
        }

        internal virtual TextBox txtCorpusNotExemption
        {
            get
            {
                return _txtCorpusNotExemption;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtBusinessTrustIncome_TextChanged;
                TextBox obj = _txtCorpusNotExemption;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtCorpusNotExemption = value;
                obj = _txtCorpusNotExemption;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label774
        {
            get
            {
                return _Label774;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label774 = value;
            }
        }

        internal virtual TextBox txtCorpusDonationUS80G
        {
            get
            {
                return _txtCorpusDonationUS80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtCorpusDonationUS80G_TextChanged_1;
                TextBox obj = _txtCorpusDonationUS80G;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtCorpusDonationUS80G = value;
                obj = _txtCorpusDonationUS80G;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtCorpusOtherThan80G
        {
            get
            {
                return _txtCorpusOtherThan80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtCorpusDonationUS80G_TextChanged_1;
                TextBox obj = _txtCorpusOtherThan80G;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtCorpusOtherThan80G = value;
                obj = _txtCorpusOtherThan80G;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label773
        {
            get
            {
                return _Label773;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label773 = value;
            }
        }

        internal virtual Label Label772
        {
            get
            {
                return _Label772;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label772 = value;
            }
        }

        internal virtual Label Label343
        {
            get
            {
                return _Label343;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label343 = value;
            }
        }

        internal virtual TextBox txtVolContribution
        {
            get
            {
                return _txtVolContribution;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtVolContribution_TextChanged;
                TextBox obj = _txtVolContribution;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtVolContribution = value;
                obj = _txtVolContribution;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label346
        {
            get
            {
                return _Label346;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label346 = value;
            }
        }

        internal virtual TextBox txtVoluntryCorpus
        {
            get
            {
                return _txtVoluntryCorpus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtVolContribution_TextChanged;
                TextBox obj = _txtVoluntryCorpus;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtVoluntryCorpus = value;
                obj = _txtVoluntryCorpus;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label347
        {
            get
            {
                return _Label347;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label347 = value;
            }
        }

        internal virtual TextBox txtPreYrAggrIncome
        {
            get
            {
                return _txtPreYrAggrIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtVolContribution_TextChanged;
                TextBox obj = _txtPreYrAggrIncome;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtPreYrAggrIncome = value;
                obj = _txtPreYrAggrIncome;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label348
        {
            get
            {
                return _Label348;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label348 = value;
            }
        }

        internal virtual Label Label349
        {
            get
            {
                return _Label349;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label349 = value;
            }
        }

        internal virtual MaskedTextBox mskApprovalDate
        {
            get
            {
                return _mskApprovalDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskApprovalDate = value;
            }
        }

        internal virtual Label Label351
        {
            get
            {
                return _Label351;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label351 = value;
            }
        }

        internal virtual TextBox txtApprovalNo
        {
            get
            {
                return _txtApprovalNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtApprovalNo = value;
            }
        }

        internal virtual TextBox txtAmtExemption11C
        {
            get
            {
                return _txtAmtExemption11C;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtVolContribution_TextChanged;
                TextBox obj = _txtAmtExemption11C;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtAmtExemption11C = value;
                obj = _txtAmtExemption11C;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtAmtDeemedToBeApplied
        {
            get
            {
                return _txtAmtDeemedToBeApplied;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAmtDeemedToBeApplied_TextChanged;
                TextBox obj = _txtAmtDeemedToBeApplied;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtAmtDeemedToBeApplied = value;
                obj = _txtAmtDeemedToBeApplied;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtAmtApplied
        {
            get
            {
                return _txtAmtApplied;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAmtDeemedToBeApplied_TextChanged;
                TextBox obj = _txtAmtApplied;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtAmtApplied = value;
                obj = _txtAmtApplied;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label352
        {
            get
            {
                return _Label352;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label352 = value;
            }
        }

        internal virtual Label lblER
        {
            get
            {
                return _lblER;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblER = value;
            }
        }

        internal virtual Label Label371
        {
            get
            {
                return _Label371;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label371 = value;
            }
        }

        internal virtual TextBox txtPartB2CGd
        {
            get
            {
                return _txtPartB2CGd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtCGC2_TextChanged;
                EventHandler value3 = txtPartB2CGe_TextChanged;
                TextBox obj = _txtPartB2CGd;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                    obj.TextChanged -= value3;
                }

                _txtPartB2CGd = value;
                obj = _txtPartB2CGd;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                    obj.TextChanged += value3;
                }
            }
        }

        internal virtual Label Label376
        {
            get
            {
                return _Label376;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label376 = value;
            }
        }

        internal virtual TextBox txtPartB2CGe
        {
            get
            {
                return _txtPartB2CGe;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtBt2IncomeFromHP_TextChanged;
                EventHandler value3 = txtPartB2CGe_TextChanged;
                TextBox obj = _txtPartB2CGe;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                    obj.TextChanged -= value3;
                }

                _txtPartB2CGe = value;
                obj = _txtPartB2CGe;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                    obj.TextChanged += value3;
                }
            }
        }

        internal virtual Label Label389
        {
            get
            {
                return _Label389;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label389 = value;
            }
        }

        internal virtual TabPage TabPage28
        {
            get
            {
                return _TabPage28;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage28 = value;
            }
        }

        internal virtual TextBox txtPartB312
        {
            get
            {
                return _txtPartB312;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtPartB312_TextChanged;
                TextBox obj = _txtPartB312;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtPartB312 = value;
                obj = _txtPartB312;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label855
        {
            get
            {
                return _Label855;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label855 = value;
            }
        }

        internal virtual TextBox txtPartB313
        {
            get
            {
                return _txtPartB313;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPartB313 = value;
            }
        }

        internal virtual Label Label852
        {
            get
            {
                return _Label852;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label852 = value;
            }
        }

        internal virtual TextBox txtPartB310
        {
            get
            {
                return _txtPartB310;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtPartB312_TextChanged;
                TextBox obj = _txtPartB310;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtPartB310 = value;
                obj = _txtPartB310;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label853
        {
            get
            {
                return _Label853;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label853 = value;
            }
        }

        internal virtual TextBox txtPartB311
        {
            get
            {
                return _txtPartB311;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtPartB312_TextChanged;
                TextBox obj = _txtPartB311;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtPartB311 = value;
                obj = _txtPartB311;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label854
        {
            get
            {
                return _Label854;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label854 = value;
            }
        }

        internal virtual Label Label851
        {
            get
            {
                return _Label851;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label851 = value;
            }
        }

        internal virtual Label Label834
        {
            get
            {
                return _Label834;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label834 = value;
            }
        }

        internal virtual TextBox txtPartB37iiid
        {
            get
            {
                return _txtPartB37iiid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtCGC2_TextChanged;
                TextBox obj = _txtPartB37iiid;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtPartB37iiid = value;
                obj = _txtPartB37iiid;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label835
        {
            get
            {
                return _Label835;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label835 = value;
            }
        }
    }
}
