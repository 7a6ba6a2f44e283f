using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label52
		{
			get
			{
				return _Label52;
			}
			set
			{
				_Label52 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDeemedTot115JC
		{
			get
			{
				return _txtDeemedTot115JC;
			}
			set
			{
				_txtDeemedTot115JC = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDeduction10A
		{
			get
			{
				return _txtDeduction10A;
			}
			set
			{
				_txtDeduction10A = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDeductionChapVIA
		{
			get
			{
				return _txtDeductionChapVIA;
			}
			set
			{
				if (_txtDeductionChapVIA != null)
				{
					_txtDeductionChapVIA.TextChanged -= txtGrossTotalIncome_TextChanged;
				}
				_txtDeductionChapVIA = value;
				if (_txtDeductionChapVIA != null)
				{
					_txtDeductionChapVIA.TextChanged += txtGrossTotalIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDeductVIAII
		{
			get
			{
				return _txtDeductVIAII;
			}
			set
			{
				if (_txtDeductVIAII != null)
				{
					_txtDeductVIAII.TextChanged -= txtDeductVIAI_TextChanged;
				}
				_txtDeductVIAII = value;
				if (_txtDeductVIAII != null)
				{
					_txtDeductVIAII.TextChanged += txtDeductVIAI_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDeductVIAI
		{
			get
			{
				return _txtDeductVIAI;
			}
			set
			{
				if (_txtDeductVIAI != null)
				{
					_txtDeductVIAI.TextChanged -= txtDeductVIAI_TextChanged;
				}
				_txtDeductVIAI = value;
				if (_txtDeductVIAI != null)
				{
					_txtDeductVIAI.TextChanged += txtDeductVIAI_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label248
		{
			get
			{
				return _Label248;
			}
			set
			{
				_Label248 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label247
		{
			get
			{
				return _Label247;
			}
			set
			{
				_Label247 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label246
		{
			get
			{
				return _Label246;
			}
			set
			{
				_Label246 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label245
		{
			get
			{
				return _Label245;
			}
			set
			{
				_Label245 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtLossesOfCrYear
		{
			get
			{
				return _txtLossesOfCrYear;
			}
			set
			{
				_txtLossesOfCrYear = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAggregateIncome
		{
			get
			{
				return _txtAggregateIncome;
			}
			set
			{
				_txtAggregateIncome = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label34
		{
			get
			{
				return _Label34;
			}
			set
			{
				_Label34 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label59
		{
			get
			{
				return _Label59;
			}
			set
			{
				_Label59 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAgriIncome
		{
			get
			{
				return _txtAgriIncome;
			}
			set
			{
				if (_txtAgriIncome != null)
				{
					_txtAgriIncome.TextChanged -= txtBalanceTotalIncome_TextChanged;
				}
				_txtAgriIncome = value;
				if (_txtAgriIncome != null)
				{
					_txtAgriIncome.TextChanged += txtBalanceTotalIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSchSITotalIncome
		{
			get
			{
				return _txtSchSITotalIncome;
			}
			set
			{
				if (_txtSchSITotalIncome != null)
				{
					_txtSchSITotalIncome.TextChanged -= txtBalanceTotalIncome_TextChanged;
				}
				_txtSchSITotalIncome = value;
				if (_txtSchSITotalIncome != null)
				{
					_txtSchSITotalIncome.TextChanged += txtBalanceTotalIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBalanceTotalIncome
		{
			get
			{
				return _txtBalanceTotalIncome;
			}
			set
			{
				if (_txtBalanceTotalIncome != null)
				{
					_txtBalanceTotalIncome.TextChanged -= txtBalanceTotalIncome_TextChanged;
				}
				_txtBalanceTotalIncome = value;
				if (_txtBalanceTotalIncome != null)
				{
					_txtBalanceTotalIncome.TextChanged += txtBalanceTotalIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSplIncome
		{
			get
			{
				return _txtSplIncome;
			}
			set
			{
				_txtSplIncome = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label51
		{
			get
			{
				return _Label51;
			}
			set
			{
				_Label51 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label35
		{
			get
			{
				return _Label35;
			}
			set
			{
				_Label35 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label38
		{
			get
			{
				return _Label38;
			}
			set
			{
				_Label38 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label39
		{
			get
			{
				return _Label39;
			}
			set
			{
				_Label39 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label40
		{
			get
			{
				return _Label40;
			}
			set
			{
				_Label40 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotal
		{
			get
			{
				return _txtTotal;
			}
			set
			{
				if (_txtTotal != null)
				{
					_txtTotal.TextChanged -= txtTotal_TextChanged;
				}
				_txtTotal = value;
				if (_txtTotal != null)
				{
					_txtTotal.TextChanged += txtTotal_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
		{
			get
			{
				return _txtGrossTotalIncome;
			}
			set
			{
				if (_txtGrossTotalIncome != null)
				{
					_txtGrossTotalIncome.TextChanged -= txtGrossTotalIncome_TextChanged;
				}
				_txtGrossTotalIncome = value;
				if (_txtGrossTotalIncome != null)
				{
					_txtGrossTotalIncome.TextChanged += txtGrossTotalIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBfLossesSetOff
		{
			get
			{
				return _txtBfLossesSetOff;
			}
			set
			{
				if (_txtBfLossesSetOff != null)
				{
					_txtBfLossesSetOff.TextChanged -= txtBalanceAftSetOff_TextChanged;
				}
				_txtBfLossesSetOff = value;
				if (_txtBfLossesSetOff != null)
				{
					_txtBfLossesSetOff.TextChanged += txtBalanceAftSetOff_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBalanceAftSetOff
		{
			get
			{
				return _txtBalanceAftSetOff;
			}
			set
			{
				if (_txtBalanceAftSetOff != null)
				{
					_txtBalanceAftSetOff.TextChanged -= txtBalanceAftSetOff_TextChanged;
				}
				_txtBalanceAftSetOff = value;
				if (_txtBalanceAftSetOff != null)
				{
					_txtBalanceAftSetOff.TextChanged += txtBalanceAftSetOff_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtLossesOfCurrentYear
		{
			get
			{
				return _txtLossesOfCurrentYear;
			}
			set
			{
				if (_txtLossesOfCurrentYear != null)
				{
					_txtLossesOfCurrentYear.TextChanged -= txtTotal_TextChanged;
				}
				_txtLossesOfCurrentYear = value;
				if (_txtLossesOfCurrentYear != null)
				{
					_txtLossesOfCurrentYear.TextChanged += txtTotal_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalOtherSourceIncome
		{
			get
			{
				return _txtTotalOtherSourceIncome;
			}
			set
			{
				if (_txtTotalOtherSourceIncome != null)
				{
					_txtTotalOtherSourceIncome.TextChanged -= txtHPIncome_TextChanged;
				}
				_txtTotalOtherSourceIncome = value;
				if (_txtTotalOtherSourceIncome != null)
				{
					_txtTotalOtherSourceIncome.TextChanged += txtHPIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtRaceHorseIncome
		{
			get
			{
				return _txtRaceHorseIncome;
			}
			set
			{
				if (_txtRaceHorseIncome != null)
				{
					_txtRaceHorseIncome.TextChanged -= txtOtherIncome_TextChanged;
				}
				_txtRaceHorseIncome = value;
				if (_txtRaceHorseIncome != null)
				{
					_txtRaceHorseIncome.TextChanged += txtOtherIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtIncSplRate
		{
			get
			{
				return _txtIncSplRate;
			}
			set
			{
				if (_txtIncSplRate != null)
				{
					_txtIncSplRate.TextChanged -= txtOtherIncome_TextChanged;
				}
				_txtIncSplRate = value;
				if (_txtIncSplRate != null)
				{
					_txtIncSplRate.TextChanged += txtOtherIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label41
		{
			get
			{
				return _Label41;
			}
			set
			{
				_Label41 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOtherIncome
		{
			get
			{
				return _txtOtherIncome;
			}
			set
			{
				if (_txtOtherIncome != null)
				{
					_txtOtherIncome.TextChanged -= txtOtherIncome_TextChanged;
				}
				_txtOtherIncome = value;
				if (_txtOtherIncome != null)
				{
					_txtOtherIncome.TextChanged += txtOtherIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label42
		{
			get
			{
				return _Label42;
			}
			set
			{
				_Label42 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label43
		{
			get
			{
				return _Label43;
			}
			set
			{
				_Label43 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label53
		{
			get
			{
				return _Label53;
			}
			set
			{
				_Label53 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label54
		{
			get
			{
				return _Label54;
			}
			set
			{
				_Label54 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label55
		{
			get
			{
				return _Label55;
			}
			set
			{
				_Label55 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label56
		{
			get
			{
				return _Label56;
			}
			set
			{
				_Label56 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label57
		{
			get
			{
				return _Label57;
			}
			set
			{
				_Label57 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label58
		{
			get
			{
				return _Label58;
			}
			set
			{
				_Label58 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label60
		{
			get
			{
				return _Label60;
			}
			set
			{
				_Label60 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label61
		{
			get
			{
				return _Label61;
			}
			set
			{
				_Label61 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage3
		{
			get
			{
				return _TabPage3;
			}
			set
			{
				_TabPage3 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTaxPayable115JD
		{
			get
			{
				return _txtTaxPayable115JD;
			}
			set
			{
				if (_txtTaxPayable115JD != null)
				{
					_txtTaxPayable115JD.TextChanged -= txtTaxPayable115JD_TextChanged;
				}
				_txtTaxPayable115JD = value;
				if (_txtTaxPayable115JD != null)
				{
					_txtTaxPayable115JD.TextChanged += txtTaxPayable115JD_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label21
		{
			get
			{
				return _Label21;
			}
			set
			{
				_Label21 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTaxPaid115JD
		{
			get
			{
				return _txtTaxPaid115JD;
			}
			set
			{
				if (_txtTaxPaid115JD != null)
				{
					_txtTaxPaid115JD.TextChanged -= txtGrossTaxPayable_TextChanged;
				}
				_txtTaxPaid115JD = value;
				if (_txtTaxPaid115JD != null)
				{
					_txtTaxPaid115JD.TextChanged += txtGrossTaxPayable_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label90
		{
			get
			{
				return _Label90;
			}
			set
			{
				_Label90 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtGrossTaxPayable
		{
			get
			{
				return _txtGrossTaxPayable;
			}
			set
			{
				if (_txtGrossTaxPayable != null)
				{
					_txtGrossTaxPayable.TextChanged -= txtGrossTaxPayable_TextChanged;
				}
				_txtGrossTaxPayable = value;
				if (_txtGrossTaxPayable != null)
				{
					_txtGrossTaxPayable.TextChanged += txtGrossTaxPayable_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label91
		{
			get
			{
				return _Label91;
			}
			set
			{
				_Label91 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtdeemedTax
		{
			get
			{
				return _txtdeemedTax;
			}
			set
			{
				if (_txtdeemedTax != null)
				{
					_txtdeemedTax.TextChanged -= txtdeemedTax_TextChanged;
				}
				_txtdeemedTax = value;
				if (_txtdeemedTax != null)
				{
					_txtdeemedTax.TextChanged += txtdeemedTax_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label92
		{
			get
			{
				return _Label92;
			}
			set
			{
				_Label92 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtdeemedEducation
		{
			get
			{
				return _txtdeemedEducation;
			}
			set
			{
				if (_txtdeemedEducation != null)
				{
					_txtdeemedEducation.TextChanged -= txtdeemedIncome_TextChanged;
				}
				_txtdeemedEducation = value;
				if (_txtdeemedEducation != null)
				{
					_txtdeemedEducation.TextChanged += txtdeemedIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label93
		{
			get
			{
				return _Label93;
			}
			set
			{
				_Label93 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDeemedSurcharge
		{
			get
			{
				return _txtDeemedSurcharge;
			}
			set
			{
				if (_txtDeemedSurcharge != null)
				{
					_txtDeemedSurcharge.TextChanged -= txtdeemedIncome_TextChanged;
				}
				_txtDeemedSurcharge = value;
				if (_txtDeemedSurcharge != null)
				{
					_txtDeemedSurcharge.TextChanged += txtdeemedIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtdeemedIncome
		{
			get
			{
				return _txtdeemedIncome;
			}
			set
			{
				if (_txtdeemedIncome != null)
				{
					_txtdeemedIncome.TextChanged -= txtdeemedIncome_TextChanged;
				}
				_txtdeemedIncome = value;
				if (_txtdeemedIncome != null)
				{
					_txtdeemedIncome.TextChanged += txtdeemedIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label254
		{
			get
			{
				return _Label254;
			}
			set
			{
				_Label254 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label94
		{
			get
			{
				return _Label94;
			}
			set
			{
				_Label94 = value;
			}
		}
	}
}
