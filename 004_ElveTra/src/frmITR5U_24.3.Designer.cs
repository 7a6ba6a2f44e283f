namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label52
		{
			get { return _Label52; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label52 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtDeemedTot115JC
		{
			get { return _txtDeemedTot115JC; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtDeemedTot115JC = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtDeduction10A
		{
			get { return _txtDeduction10A; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtDeduction10A_TextChanged;
				System.Windows.Forms.TextBox val = _txtDeduction10A;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtDeduction10A = value;
				val = _txtDeduction10A;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDeductionChapVIA
		{
			get { return _txtDeductionChapVIA; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtGrossTotalIncome_TextChanged;
				System.Windows.Forms.TextBox val = _txtDeductionChapVIA;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtDeductionChapVIA = value;
				val = _txtDeductionChapVIA;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDeductVIAII
		{
			get { return _txtDeductVIAII; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtDeductVIAI_TextChanged;
				System.Windows.Forms.TextBox val = _txtDeductVIAII;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtDeductVIAII = value;
				val = _txtDeductVIAII;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDeductVIAI
		{
			get { return _txtDeductVIAI; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtDeductVIAI_TextChanged;
				System.Windows.Forms.TextBox val = _txtDeductVIAI;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtDeductVIAI = value;
				val = _txtDeductVIAI;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label248
		{
			get { return _Label248; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label248 = value; }
		}

		internal virtual System.Windows.Forms.Label Label247
		{
			get { return _Label247; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label247 = value; }
		}

		internal virtual System.Windows.Forms.Label Label246
		{
			get { return _Label246; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label246 = value; }
		}

		internal virtual System.Windows.Forms.Label Label245
		{
			get { return _Label245; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label245 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtLossesOfCrYear
		{
			get { return _txtLossesOfCrYear; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtLossesOfCrYear = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtAggregateIncome
		{
			get { return _txtAggregateIncome; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtAggregateIncome = value; }
		}

		internal virtual System.Windows.Forms.Label Label34
		{
			get { return _Label34; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label34 = value; }
		}

		internal virtual System.Windows.Forms.Label Label59
		{
			get { return _Label59; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label59 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtAgriIncome
		{
			get { return _txtAgriIncome; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtBalanceTotalIncome_TextChanged;
				System.Windows.Forms.TextBox val = _txtAgriIncome;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtAgriIncome = value;
				val = _txtAgriIncome;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSchSITotalIncome
		{
			get { return _txtSchSITotalIncome; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtBalanceTotalIncome_TextChanged;
				System.Windows.Forms.TextBox val = _txtSchSITotalIncome;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtSchSITotalIncome = value;
				val = _txtSchSITotalIncome;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBalanceTotalIncome
		{
			get { return _txtBalanceTotalIncome; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtBalanceTotalIncome_TextChanged;
				System.Windows.Forms.TextBox val = _txtBalanceTotalIncome;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtBalanceTotalIncome = value;
				val = _txtBalanceTotalIncome;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSplIncome
		{
			get { return _txtSplIncome; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtSplIncome = value; }
		}

		internal virtual System.Windows.Forms.Label Label51
		{
			get { return _Label51; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label51 = value; }
		}

		internal virtual System.Windows.Forms.Label Label35
		{
			get { return _Label35; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label35 = value; }
		}

		internal virtual System.Windows.Forms.Label Label38
		{
			get { return _Label38; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label38 = value; }
		}

		internal virtual System.Windows.Forms.Label Label39
		{
			get { return _Label39; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label39 = value; }
		}

		internal virtual System.Windows.Forms.Label Label40
		{
			get { return _Label40; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label40 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtTotal
		{
			get { return _txtTotal; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtTotal_TextChanged;
				System.Windows.Forms.TextBox val = _txtTotal;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtTotal = value;
				val = _txtTotal;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
		{
			get { return _txtGrossTotalIncome; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtGrossTotalIncome_TextChanged;
				System.Windows.Forms.TextBox val = _txtGrossTotalIncome;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtGrossTotalIncome = value;
				val = _txtGrossTotalIncome;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBfLossesSetOff
		{
			get { return _txtBfLossesSetOff; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtBalanceAftSetOff_TextChanged;
				System.Windows.Forms.TextBox val = _txtBfLossesSetOff;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtBfLossesSetOff = value;
				val = _txtBfLossesSetOff;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBalanceAftSetOff
		{
			get { return _txtBalanceAftSetOff; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtBalanceAftSetOff_TextChanged;
				System.Windows.Forms.TextBox val = _txtBalanceAftSetOff;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtBalanceAftSetOff = value;
				val = _txtBalanceAftSetOff;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtLossesOfCurrentYear
		{
			get { return _txtLossesOfCurrentYear; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtTotal_TextChanged;
				System.Windows.Forms.TextBox val = _txtLossesOfCurrentYear;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtLossesOfCurrentYear = value;
				val = _txtLossesOfCurrentYear;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalOtherSourceIncome
		{
			get { return _txtTotalOtherSourceIncome; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtHPIncome_TextChanged;
				System.Windows.Forms.TextBox val = _txtTotalOtherSourceIncome;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtTotalOtherSourceIncome = value;
				val = _txtTotalOtherSourceIncome;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtRaceHorseIncome
		{
			get { return _txtRaceHorseIncome; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOtherIncome_TextChanged;
				System.Windows.Forms.TextBox val = _txtRaceHorseIncome;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtRaceHorseIncome = value;
				val = _txtRaceHorseIncome;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtIncSplRate
		{
			get { return _txtIncSplRate; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOtherIncome_TextChanged;
				System.Windows.Forms.TextBox val = _txtIncSplRate;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtIncSplRate = value;
				val = _txtIncSplRate;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label41
		{
			get { return _Label41; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label41 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtOtherIncome
		{
			get { return _txtOtherIncome; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOtherIncome_TextChanged;
				System.Windows.Forms.TextBox val = _txtOtherIncome;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtOtherIncome = value;
				val = _txtOtherIncome;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label42
		{
			get { return _Label42; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label42 = value; }
		}

		internal virtual System.Windows.Forms.Label Label43
		{
			get { return _Label43; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label43 = value; }
		}

		internal virtual System.Windows.Forms.Label Label53
		{
			get { return _Label53; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label53 = value; }
		}

		internal virtual System.Windows.Forms.Label Label54
		{
			get { return _Label54; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label54 = value; }
		}

		internal virtual System.Windows.Forms.Label Label55
		{
			get { return _Label55; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label55 = value; }
		}

		internal virtual System.Windows.Forms.Label Label56
		{
			get { return _Label56; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label56 = value; }
		}

		internal virtual System.Windows.Forms.Label Label57
		{
			get { return _Label57; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label57 = value; }
		}

		internal virtual System.Windows.Forms.Label Label58
		{
			get { return _Label58; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label58 = value; }
		}

		internal virtual System.Windows.Forms.Label Label60
		{
			get { return _Label60; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label60 = value; }
		}

		internal virtual System.Windows.Forms.Label Label61
		{
			get { return _Label61; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label61 = value; }
		}

		internal virtual System.Windows.Forms.TabPage TabPage3
		{
			get { return _TabPage3; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TabPage3 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtTaxPayable115JD
		{
			get { return _txtTaxPayable115JD; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtTaxPayable115JD_TextChanged;
				System.Windows.Forms.TextBox val = _txtTaxPayable115JD;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtTaxPayable115JD = value;
				val = _txtTaxPayable115JD;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label21
		{
			get { return _Label21; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label21 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtTaxPaid115JD
		{
			get { return _txtTaxPaid115JD; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtGrossTaxPayable_TextChanged;
				System.Windows.Forms.TextBox val = _txtTaxPaid115JD;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtTaxPaid115JD = value;
				val = _txtTaxPaid115JD;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label90
		{
			get { return _Label90; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label90 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtGrossTaxPayable
		{
			get { return _txtGrossTaxPayable; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtGrossTaxPayable_TextChanged;
				System.Windows.Forms.TextBox val = _txtGrossTaxPayable;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtGrossTaxPayable = value;
				val = _txtGrossTaxPayable;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label91
		{
			get { return _Label91; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label91 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtdeemedTax
		{
			get { return _txtdeemedTax; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtdeemedTax_TextChanged;
				System.Windows.Forms.TextBox val = _txtdeemedTax;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtdeemedTax = value;
				val = _txtdeemedTax;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label92
		{
			get { return _Label92; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label92 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtdeemedEducation
		{
			get { return _txtdeemedEducation; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtdeemedIncome_TextChanged;
				System.Windows.Forms.TextBox val = _txtdeemedEducation;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtdeemedEducation = value;
				val = _txtdeemedEducation;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label93
		{
			get { return _Label93; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label93 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtDeemedSurcharge
		{
			get { return _txtDeemedSurcharge; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtdeemedIncome_TextChanged;
				System.Windows.Forms.TextBox val = _txtDeemedSurcharge;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtDeemedSurcharge = value;
				val = _txtDeemedSurcharge;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtdeemedIncome
		{
			get { return _txtdeemedIncome; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtdeemedIncome_TextChanged;
				System.Windows.Forms.TextBox val = _txtdeemedIncome;
				if (val != null)
				{
					val.TextChanged -= obj;
				}

				_txtdeemedIncome = value;
				val = _txtdeemedIncome;
				if (val != null)
				{
					val.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label254
		{
			get { return _Label254; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label254 = value; }
		}

		internal virtual System.Windows.Forms.Label Label94
		{
			get { return _Label94; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label94 = value; }
		}
	}
}
