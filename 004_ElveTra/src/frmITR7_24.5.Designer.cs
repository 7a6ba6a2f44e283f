using System.Runtime.CompilerServices;

namespace ElveTra;

public partial class frmITR7_24 : global::System.Windows.Forms.Form
{
	internal virtual global::System.Windows.Forms.Label Label34
	{
		get => _Label34;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label34 = value;
	}

	internal virtual global::System.Windows.Forms.ComboBox cboAuditYesNo
	{
		get => _cboAuditYesNo;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _cboAuditYesNo = value;
	}

	internal virtual global::System.Windows.Forms.Label Label208
	{
		get => _Label208;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label208 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtAccumulate8
	{
		get => _txtAccumulate8;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtAccumulate8 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtAccumulate7
	{
		get => _txtAccumulate7;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtAccumulate7 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtAccumulate6
	{
		get => _txtAccumulate6;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtAccumulate6 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtAccumulate5
	{
		get => _txtAccumulate5;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtAccumulate5 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtAccumulate2
	{
		get => _txtAccumulate2;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtAccumulate2 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtAccumulate9
	{
		get => _txtAccumulate9;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtAccumulate9 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtTotalInterestPayable
	{
		get => _txtTotalInterestPayable;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtTotalInterestPayable = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtTotal30Perct
	{
		get => _txtTotal30Perct;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtTotal30Perct = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtRentUnrealised
	{
		get => _txtRentUnrealised;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtRentUnrealised = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtTotalBalance
	{
		get => _txtTotalBalance;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtTotalBalance = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtTaxesPaidToLA
	{
		get => _txtTaxesPaidToLA;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtTaxesPaidToLA = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtTotalHousePropIncome
	{
		get => _txtTotalHousePropIncome;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			if (_txtTotalHousePropIncome != null)
				_txtTotalHousePropIncome.TextChanged -= txtTotalHousePropIncome_TextChanged;
			_txtTotalHousePropIncome = value;
			if (_txtTotalHousePropIncome != null)
				_txtTotalHousePropIncome.TextChanged += txtTotalHousePropIncome_TextChanged;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtTotalBPlusC
	{
		get => _txtTotalBPlusC;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtTotalBPlusC = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtTotalAnnualLetableValue
	{
		get => _txtTotalAnnualLetableValue;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtTotalAnnualLetableValue = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtTotalHPIncome
	{
		get => _txtTotalHPIncome;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtTotalHPIncome = value;
	}

	internal virtual global::System.Windows.Forms.Label Label538
	{
		get => _Label538;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label538 = value;
	}

	internal virtual global::System.Windows.Forms.TabPage TabPage13
	{
		get => _TabPage13;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _TabPage13 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label567
	{
		get => _Label567;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label567 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label563
	{
		get => _Label563;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label563 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtCorpusFundDonationOther80G2b
	{
		get => _txtCorpusFundDonationOther80G2b;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			if (_txtCorpusFundDonationOther80G2b != null)
				_txtCorpusFundDonationOther80G2b.TextChanged -= txtCorpusFundDonationUS80G2b_TextChanged;
			_txtCorpusFundDonationOther80G2b = value;
			if (_txtCorpusFundDonationOther80G2b != null)
				_txtCorpusFundDonationOther80G2b.TextChanged += txtCorpusFundDonationUS80G2b_TextChanged;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label564
	{
		get => _Label564;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label564 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtVoluntaryContriFund
	{
		get => _txtVoluntaryContriFund;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			if (_txtVoluntaryContriFund != null)
				_txtVoluntaryContriFund.TextChanged -= txtVoluntaryContriFund_TextChanged;
			_txtVoluntaryContriFund = value;
			if (_txtVoluntaryContriFund != null)
				_txtVoluntaryContriFund.TextChanged += txtVoluntaryContriFund_TextChanged;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label565
	{
		get => _Label565;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label565 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label566
	{
		get => _Label566;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label566 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label573
	{
		get => _Label573;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label573 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtAnonymousAggregateInc
	{
		get => _txtAnonymousAggregateInc;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			if (_txtAnonymousAggregateInc != null)
				_txtAnonymousAggregateInc.TextChanged -= txtAnonymousAggregateInc_TextChanged;
			_txtAnonymousAggregateInc = value;
			if (_txtAnonymousAggregateInc != null)
				_txtAnonymousAggregateInc.TextChanged += txtAnonymousAggregateInc_TextChanged;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label574
	{
		get => _Label574;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label574 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtDonationRcvd
	{
		get => _txtDonationRcvd;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			if (_txtDonationRcvd != null)
			{
				_txtDonationRcvd.TextChanged -= txtAnonymousAggregateInc_TextChanged;
				_txtDonationRcvd.TextChanged -= txtDonationRcvd_TextChanged;
			}
			_txtDonationRcvd = value;
			if (_txtDonationRcvd != null)
			{
				_txtDonationRcvd.TextChanged += txtAnonymousAggregateInc_TextChanged;
				_txtDonationRcvd.TextChanged += txtDonationRcvd_TextChanged;
			}
		}
	}

	internal virtual global::System.Windows.Forms.Label Label575
	{
		get => _Label575;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label575 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label576
	{
		get => _Label576;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label576 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label572
	{
		get => _Label572;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label572 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label568
	{
		get => _Label568;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label568 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtFCorpusFundDonationOther80G2b
	{
		get => _txtFCorpusFundDonationOther80G2b;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			if (_txtFCorpusFundDonationOther80G2b != null)
				_txtFCorpusFundDonationOther80G2b.TextChanged -= txtFCorpusFundDonationOther80G2b_TextChanged;
			_txtFCorpusFundDonationOther80G2b = value;
			if (_txtFCorpusFundDonationOther80G2b != null)
				_txtFCorpusFundDonationOther80G2b.TextChanged += txtFCorpusFundDonationOther80G2b_TextChanged;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtFOtherThanCorpusFund
	{
		get => _txtFOtherThanCorpusFund;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			if (_txtFOtherThanCorpusFund != null)
				_txtFOtherThanCorpusFund.TextChanged -= txtFOtherThanCorpusFund_TextChanged;
			_txtFOtherThanCorpusFund = value;
			if (_txtFOtherThanCorpusFund != null)
				_txtFOtherThanCorpusFund.TextChanged += txtFOtherThanCorpusFund_TextChanged;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label570
	{
		get => _Label570;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label570 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label571
	{
		get => _Label571;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label571 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtDonationChargable
	{
		get => _txtDonationChargable;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			if (_txtDonationChargable != null)
			{
				_txtDonationChargable.TextChanged -= txtAnonymousAggregateInc_TextChanged;
				_txtDonationChargable.TextChanged -= txtDonationChargable_TextChanged;
			}
			_txtDonationChargable = value;
			if (_txtDonationChargable != null)
			{
				_txtDonationChargable.TextChanged += txtAnonymousAggregateInc_TextChanged;
				_txtDonationChargable.TextChanged += txtDonationChargable_TextChanged;
			}
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtTotalContriFund
	{
		get => _txtTotalContriFund;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			if (_txtTotalContriFund != null)
				_txtTotalContriFund.TextChanged -= txtTotalContriFund_TextChanged;
			_txtTotalContriFund = value;
			if (_txtTotalContriFund != null)
				_txtTotalContriFund.TextChanged += txtTotalContriFund_TextChanged;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtForeignContriFund
	{
		get => _txtForeignContriFund;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			if (_txtForeignContriFund != null)
				_txtForeignContriFund.TextChanged -= txtVoluntaryContriFund_TextChanged;
			_txtForeignContriFund = value;
			if (_txtForeignContriFund != null)
				_txtForeignContriFund.TextChanged += txtVoluntaryContriFund_TextChanged;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label578
	{
		get => _Label578;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label578 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label577
	{
		get => _Label577;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label577 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label580
	{
		get => _Label580;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label580 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label579
	{
		get => _Label579;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label579 = value;
	}

	internal virtual global::System.Windows.Forms.ComboBox cboOA
	{
		get => _cboOA;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _cboOA = value;
	}

	internal virtual global::FarPoint.Win.Spread.FpSpread sprBusinessActivity
	{
		get => _sprBusinessActivity;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			if ((object)_sprBusinessActivity != null)
			{
				_sprBusinessActivity.ComboCloseUp -= sprBusinessActivity_ComboCloseUp;
				((global::System.Windows.Forms.Control)_sprBusinessActivity).MouseDown -= sprBusinessActivity_MouseDown;
				_sprBusinessActivity.Advance -= sprBusinessActivity_Advance;
			}
			_sprBusinessActivity = value;
			if ((object)_sprBusinessActivity != null)
			{
				_sprBusinessActivity.ComboCloseUp += sprBusinessActivity_ComboCloseUp;
				((global::System.Windows.Forms.Control)_sprBusinessActivity).MouseDown += sprBusinessActivity_MouseDown;
				_sprBusinessActivity.Advance += sprBusinessActivity_Advance;
			}
		}
	}

	internal virtual global::FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1
	{
		get => _sprBusinessActivity_Sheet1;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _sprBusinessActivity_Sheet1 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label584
	{
		get => _Label584;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label584 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label583
	{
		get => _Label583;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label583 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label582
	{
		get => _Label582;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label582 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label581
	{
		get => _Label581;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label581 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label589
	{
		get => _Label589;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label589 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label585
	{
		get => _Label585;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label585 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label586
	{
		get => _Label586;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label586 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label587
	{
		get => _Label587;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label587 = value;
	}

	internal virtual global::System.Windows.Forms.Label Label588
	{
		get => _Label588;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _Label588 = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtEffectOnProfitLoss
	{
		get => _txtEffectOnProfitLoss;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtEffectOnProfitLoss = value;
	}

	internal virtual global::System.Windows.Forms.ComboBox cboStockValuation
	{
		get => _cboStockValuation;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _cboStockValuation = value;
	}

	internal virtual global::System.Windows.Forms.ComboBox cboFinishedGoods
	{
		get => _cboFinishedGoods;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _cboFinishedGoods = value;
	}

	internal virtual global::System.Windows.Forms.ComboBox cboRawMaterial
	{
		get => _cboRawMaterial;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _cboRawMaterial = value;
	}

	internal virtual global::System.Windows.Forms.TextBox txtEffectOnProfit
	{
		get => _txtEffectOnProfit;
		[MethodImpl(MethodImplOptions.Synchronized)]
		set => _txtEffectOnProfit = value;
	}
}
