using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7U_24 : Form
	{
		private TextBox _txtIncomeChargeableUs12;
		private TextBox _txtIncomeExemptionUs11;
		private TextBox _txtAmtAccumulated112;
		private TextBox _txtIncomeChargeable11B;
		private Label _Label360;
		private ComboBox _cboYesno;
		private Label _Label361;
		private Label _Label362;
		private TextBox _txtIncomeHeldUnderTrust;
		private TextBox _txtAmtAccumulatedAmtTotal;
		private Label _Label363;
		private Label _Label353;
		private TextBox _txtAmtAppliedSpecifiedMode;
		private Label _Label776;
		private TextBox _txtRepaymentOfLoan;
		private Label _Label354;
		private TextBox _txtCorpusNotExemption;
		private Label _Label774;
		private TextBox _txtCorpusDonationUS80G;
		private TextBox _txtCorpusOtherThan80G;
		private Label _Label773;
		private Label _Label772;
		private Label _Label343;
		private TextBox _txtVolContribution;
		private Label _Label346;
		private TextBox _txtVoluntryCorpus;
		private Label _Label347;
		private TextBox _txtPreYrAggrIncome;
		private Label _Label348;
		private Label _Label349;
		private MaskedTextBox _mskApprovalDate;
		private Label _Label351;
		private TextBox _txtApprovalNo;
		private TextBox _txtAmtExemption11C;
		private TextBox _txtAmtDeemedToBeApplied;
		private TextBox _txtAmtApplied;
		private Label _Label352;
		private Label _lblER;
		private Label _Label371;
		private TextBox _txtPartB2CGd;
		private Label _Label376;
		private TextBox _txtPartB2CGe;
		private Label _Label389;
		private TabPage _TabPage28;
		private TextBox _txtPartB312;
		private Label _Label855;
		private TextBox _txtPartB313;
		private Label _Label852;
		private TextBox _txtPartB310;
		private Label _Label853;
		private TextBox _txtPartB311;
		private Label _Label854;
		private Label _Label851;
		private Label _Label834;
		private TextBox _txtPartB37iiid;
		private Label _Label835;

		internal virtual TextBox txtIncomeChargeableUs12
		{
			get
			{
				return this._txtIncomeChargeableUs12;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtIncomeChargeable11B_TextChanged);
				if (this._txtIncomeChargeableUs12 != null)
				{
					this._txtIncomeChargeableUs12.TextChanged -= value2;
				}
				this._txtIncomeChargeableUs12 = value;
				if (this._txtIncomeChargeableUs12 != null)
				{
					this._txtIncomeChargeableUs12.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtIncomeExemptionUs11
		{
			get
			{
				return this._txtIncomeExemptionUs11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtIncomeChargeable11B_TextChanged);
				if (this._txtIncomeExemptionUs11 != null)
				{
					this._txtIncomeExemptionUs11.TextChanged -= value2;
				}
				this._txtIncomeExemptionUs11 = value;
				if (this._txtIncomeExemptionUs11 != null)
				{
					this._txtIncomeExemptionUs11.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtAmtAccumulated112
		{
			get
			{
				return this._txtAmtAccumulated112;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtAmtDeemedToBeApplied_TextChanged);
				if (this._txtAmtAccumulated112 != null)
				{
					this._txtAmtAccumulated112.TextChanged -= value2;
				}
				this._txtAmtAccumulated112 = value;
				if (this._txtAmtAccumulated112 != null)
				{
					this._txtAmtAccumulated112.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtIncomeChargeable11B
		{
			get
			{
				return this._txtIncomeChargeable11B;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtIncomeChargeable11B_TextChanged);
				if (this._txtIncomeChargeable11B != null)
				{
					this._txtIncomeChargeable11B.TextChanged -= value2;
				}
				this._txtIncomeChargeable11B = value;
				if (this._txtIncomeChargeable11B != null)
				{
					this._txtIncomeChargeable11B.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label360
		{
			get
			{
				return this._Label360;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label360 = value;
			}
		}

		internal virtual ComboBox cboYesno
		{
			get
			{
				return this._cboYesno;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._cboYesno = value;
			}
		}

		internal virtual Label Label361
		{
			get
			{
				return this._Label361;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label361 = value;
			}
		}

		internal virtual Label Label362
		{
			get
			{
				return this._Label362;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label362 = value;
			}
		}

		internal virtual TextBox txtIncomeHeldUnderTrust
		{
			get
			{
				return this._txtIncomeHeldUnderTrust;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtIncomeHeldUnderTrust = value;
			}
		}

		internal virtual TextBox txtAmtAccumulatedAmtTotal
		{
			get
			{
				return this._txtAmtAccumulatedAmtTotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtAmtDeemedToBeApplied_TextChanged);
				if (this._txtAmtAccumulatedAmtTotal != null)
				{
					this._txtAmtAccumulatedAmtTotal.TextChanged -= value2;
				}
				this._txtAmtAccumulatedAmtTotal = value;
				if (this._txtAmtAccumulatedAmtTotal != null)
				{
					this._txtAmtAccumulatedAmtTotal.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label363
		{
			get
			{
				return this._Label363;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label363 = value;
			}
		}

		internal virtual Label Label353
		{
			get
			{
				return this._Label353;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label353 = value;
			}
		}

		internal virtual TextBox txtAmtAppliedSpecifiedMode
		{
			get
			{
				return this._txtAmtAppliedSpecifiedMode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtAmtDeemedToBeApplied_TextChanged);
				if (this._txtAmtAppliedSpecifiedMode != null)
				{
					this._txtAmtAppliedSpecifiedMode.TextChanged -= value2;
				}
				this._txtAmtAppliedSpecifiedMode = value;
				if (this._txtAmtAppliedSpecifiedMode != null)
				{
					this._txtAmtAppliedSpecifiedMode.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label776
		{
			get
			{
				return this._Label776;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label776 = value;
			}
		}

		internal virtual TextBox txtRepaymentOfLoan
		{
			get
			{
				return this._txtRepaymentOfLoan;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtAmtDeemedToBeApplied_TextChanged);
				if (this._txtRepaymentOfLoan != null)
				{
					this._txtRepaymentOfLoan.TextChanged -= value2;
				}
				this._txtRepaymentOfLoan = value;
				if (this._txtRepaymentOfLoan != null)
				{
					this._txtRepaymentOfLoan.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label354
		{
			get
			{
				return this._Label354;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label354 = value;
			}
		}

		internal virtual TextBox txtCorpusNotExemption
		{
			get
			{
				return this._txtCorpusNotExemption;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtBusinessTrustIncome_TextChanged);
				if (this._txtCorpusNotExemption != null)
				{
					this._txtCorpusNotExemption.TextChanged -= value2;
				}
				this._txtCorpusNotExemption = value;
				if (this._txtCorpusNotExemption != null)
				{
					this._txtCorpusNotExemption.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label774
		{
			get
			{
				return this._Label774;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label774 = value;
			}
		}

		internal virtual TextBox txtCorpusDonationUS80G
		{
			get
			{
				return this._txtCorpusDonationUS80G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtCorpusDonationUS80G_TextChanged_1);
				if (this._txtCorpusDonationUS80G != null)
				{
					this._txtCorpusDonationUS80G.TextChanged -= value2;
				}
				this._txtCorpusDonationUS80G = value;
				if (this._txtCorpusDonationUS80G != null)
				{
					this._txtCorpusDonationUS80G.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtCorpusOtherThan80G
		{
			get
			{
				return this._txtCorpusOtherThan80G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtCorpusDonationUS80G_TextChanged_1);
				if (this._txtCorpusOtherThan80G != null)
				{
					this._txtCorpusOtherThan80G.TextChanged -= value2;
				}
				this._txtCorpusOtherThan80G = value;
				if (this._txtCorpusOtherThan80G != null)
				{
					this._txtCorpusOtherThan80G.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label773
		{
			get
			{
				return this._Label773;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label773 = value;
			}
		}

		internal virtual Label Label772
		{
			get
			{
				return this._Label772;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label772 = value;
			}
		}

		internal virtual Label Label343
		{
			get
			{
				return this._Label343;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label343 = value;
			}
		}

		internal virtual TextBox txtVolContribution
		{
			get
			{
				return this._txtVolContribution;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtVolContribution_TextChanged);
				if (this._txtVolContribution != null)
				{
					this._txtVolContribution.TextChanged -= value2;
				}
				this._txtVolContribution = value;
				if (this._txtVolContribution != null)
				{
					this._txtVolContribution.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label346
		{
			get
			{
				return this._Label346;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label346 = value;
			}
		}

		internal virtual TextBox txtVoluntryCorpus
		{
			get
			{
				return this._txtVoluntryCorpus;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtVolContribution_TextChanged);
				if (this._txtVoluntryCorpus != null)
				{
					this._txtVoluntryCorpus.TextChanged -= value2;
				}
				this._txtVoluntryCorpus = value;
				if (this._txtVoluntryCorpus != null)
				{
					this._txtVoluntryCorpus.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label347
		{
			get
			{
				return this._Label347;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label347 = value;
			}
		}

		internal virtual TextBox txtPreYrAggrIncome
		{
			get
			{
				return this._txtPreYrAggrIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtVolContribution_TextChanged);
				if (this._txtPreYrAggrIncome != null)
				{
					this._txtPreYrAggrIncome.TextChanged -= value2;
				}
				this._txtPreYrAggrIncome = value;
				if (this._txtPreYrAggrIncome != null)
				{
					this._txtPreYrAggrIncome.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label348
		{
			get
			{
				return this._Label348;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label348 = value;
			}
		}

		internal virtual Label Label349
		{
			get
			{
				return this._Label349;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label349 = value;
			}
		}

		internal virtual MaskedTextBox mskApprovalDate
		{
			get
			{
				return this._mskApprovalDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._mskApprovalDate = value;
			}
		}

		internal virtual Label Label351
		{
			get
			{
				return this._Label351;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label351 = value;
			}
		}

		internal virtual TextBox txtApprovalNo
		{
			get
			{
				return this._txtApprovalNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtApprovalNo = value;
			}
		}

		internal virtual TextBox txtAmtExemption11C
		{
			get
			{
				return this._txtAmtExemption11C;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtVolContribution_TextChanged);
				if (this._txtAmtExemption11C != null)
				{
					this._txtAmtExemption11C.TextChanged -= value2;
				}
				this._txtAmtExemption11C = value;
				if (this._txtAmtExemption11C != null)
				{
					this._txtAmtExemption11C.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtAmtDeemedToBeApplied
		{
			get
			{
				return this._txtAmtDeemedToBeApplied;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtAmtDeemedToBeApplied_TextChanged);
				if (this._txtAmtDeemedToBeApplied != null)
				{
					this._txtAmtDeemedToBeApplied.TextChanged -= value2;
				}
				this._txtAmtDeemedToBeApplied = value;
				if (this._txtAmtDeemedToBeApplied != null)
				{
					this._txtAmtDeemedToBeApplied.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtAmtApplied
		{
			get
			{
				return this._txtAmtApplied;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtAmtDeemedToBeApplied_TextChanged);
				if (this._txtAmtApplied != null)
				{
					this._txtAmtApplied.TextChanged -= value2;
				}
				this._txtAmtApplied = value;
				if (this._txtAmtApplied != null)
				{
					this._txtAmtApplied.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label352
		{
			get
			{
				return this._Label352;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label352 = value;
			}
		}

		internal virtual Label lblER
		{
			get
			{
				return this._lblER;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lblER = value;
			}
		}

		internal virtual Label Label371
		{
			get
			{
				return this._Label371;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label371 = value;
			}
		}

		internal virtual TextBox txtPartB2CGd
		{
			get
			{
				return this._txtPartB2CGd;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtCGC2_TextChanged);
				EventHandler value3 = new EventHandler(this.txtPartB2CGe_TextChanged);
				if (this._txtPartB2CGd != null)
				{
					this._txtPartB2CGd.TextChanged -= value2;
					this._txtPartB2CGd.TextChanged -= value3;
				}
				this._txtPartB2CGd = value;
				if (this._txtPartB2CGd != null)
				{
					this._txtPartB2CGd.TextChanged += value2;
					this._txtPartB2CGd.TextChanged += value3;
				}
			}
		}

		internal virtual Label Label376
		{
			get
			{
				return this._Label376;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label376 = value;
			}
		}

		internal virtual TextBox txtPartB2CGe
		{
			get
			{
				return this._txtPartB2CGe;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtBt2IncomeFromHP_TextChanged);
				EventHandler value3 = new EventHandler(this.txtPartB2CGe_TextChanged);
				if (this._txtPartB2CGe != null)
				{
					this._txtPartB2CGe.TextChanged -= value2;
					this._txtPartB2CGe.TextChanged -= value3;
				}
				this._txtPartB2CGe = value;
				if (this._txtPartB2CGe != null)
				{
					this._txtPartB2CGe.TextChanged += value2;
					this._txtPartB2CGe.TextChanged += value3;
				}
			}
		}

		internal virtual Label Label389
		{
			get
			{
				return this._Label389;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label389 = value;
			}
		}

		internal virtual TabPage TabPage28
		{
			get
			{
				return this._TabPage28;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TabPage28 = value;
			}
		}

		internal virtual TextBox txtPartB312
		{
			get
			{
				return this._txtPartB312;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtPartB312_TextChanged);
				if (this._txtPartB312 != null)
				{
					this._txtPartB312.TextChanged -= value2;
				}
				this._txtPartB312 = value;
				if (this._txtPartB312 != null)
				{
					this._txtPartB312.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label855
		{
			get
			{
				return this._Label855;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label855 = value;
			}
		}

		internal virtual TextBox txtPartB313
		{
			get
			{
				return this._txtPartB313;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtPartB313 = value;
			}
		}

		internal virtual Label Label852
		{
			get
			{
				return this._Label852;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label852 = value;
			}
		}

		internal virtual TextBox txtPartB310
		{
			get
			{
				return this._txtPartB310;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtPartB312_TextChanged);
				if (this._txtPartB310 != null)
				{
					this._txtPartB310.TextChanged -= value2;
				}
				this._txtPartB310 = value;
				if (this._txtPartB310 != null)
				{
					this._txtPartB310.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label853
		{
			get
			{
				return this._Label853;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label853 = value;
			}
		}

		internal virtual TextBox txtPartB311
		{
			get
			{
				return this._txtPartB311;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtPartB312_TextChanged);
				if (this._txtPartB311 != null)
				{
					this._txtPartB311.TextChanged -= value2;
				}
				this._txtPartB311 = value;
				if (this._txtPartB311 != null)
				{
					this._txtPartB311.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label854
		{
			get
			{
				return this._Label854;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label854 = value;
			}
		}

		internal virtual Label Label851
		{
			get
			{
				return this._Label851;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label851 = value;
			}
		}

		internal virtual Label Label834
		{
			get
			{
				return this._Label834;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label834 = value;
			}
		}

		internal virtual TextBox txtPartB37iiid
		{
			get
			{
				return this._txtPartB37iiid;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtCGC2_TextChanged);
				if (this._txtPartB37iiid != null)
				{
					this._txtPartB37iiid.TextChanged -= value2;
				}
				this._txtPartB37iiid = value;
				if (this._txtPartB37iiid != null)
				{
					this._txtPartB37iiid.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label835
		{
			get
			{
				return this._Label835;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label835 = value;
			}
		}
	}
}
