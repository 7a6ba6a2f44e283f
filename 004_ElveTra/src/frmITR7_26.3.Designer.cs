using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7_26 : global::System.Windows.Forms.Form
	{
		internal global::System.Windows.Forms.ComboBox cboAuditYesNo;
		internal global::System.Windows.Forms.Label Label208;
		internal global::System.Windows.Forms.TextBox txtAccumulate8;
		internal global::System.Windows.Forms.TextBox txtAccumulate7;
		internal global::System.Windows.Forms.TextBox txtAccumulate6;
		internal global::System.Windows.Forms.TextBox txtAccumulate5;
		internal global::System.Windows.Forms.TextBox txtAccumulate2;
		internal global::System.Windows.Forms.TextBox txtAccumulate9;
		internal global::System.Windows.Forms.TextBox txtTotalInterestPayable;
		internal global::System.Windows.Forms.TextBox txtTotal30Perct;
		internal global::System.Windows.Forms.TextBox txtRentUnrealised;
		internal global::System.Windows.Forms.TextBox txtTotalBalance;
		internal global::System.Windows.Forms.TextBox txtTaxesPaidToLA;
		private global::System.Windows.Forms.TextBox _txtTotalHousePropIncome;

		internal virtual global::System.Windows.Forms.TextBox txtTotalHousePropIncome
		{
			get
			{
				return _txtTotalHousePropIncome;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_txtTotalHousePropIncome != null)
				{
					_txtTotalHousePropIncome.TextChanged -= txtTotalHousePropIncome_TextChanged;
				}
				_txtTotalHousePropIncome = value;
				if (_txtTotalHousePropIncome != null)
				{
					_txtTotalHousePropIncome.TextChanged += txtTotalHousePropIncome_TextChanged;
				}
			}
		}

		internal global::System.Windows.Forms.TextBox txtTotalBPlusC;
		internal global::System.Windows.Forms.TextBox txtTotalAnnualLetableValue;
		internal global::System.Windows.Forms.TextBox txtTotalHPIncome;
		internal global::System.Windows.Forms.Label Label538;
		internal global::System.Windows.Forms.TabPage TabPage13;
		internal global::System.Windows.Forms.Label Label567;
		internal global::System.Windows.Forms.Label Label563;
		private global::System.Windows.Forms.TextBox _txtCorpusFundDonationOther80G2b;

		internal virtual global::System.Windows.Forms.TextBox txtCorpusFundDonationOther80G2b
		{
			get
			{
				return _txtCorpusFundDonationOther80G2b;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_txtCorpusFundDonationOther80G2b != null)
				{
					_txtCorpusFundDonationOther80G2b.TextChanged -= txtCorpusFundDonationUS80G2b_TextChanged;
				}
				_txtCorpusFundDonationOther80G2b = value;
				if (_txtCorpusFundDonationOther80G2b != null)
				{
					_txtCorpusFundDonationOther80G2b.TextChanged += txtCorpusFundDonationUS80G2b_TextChanged;
				}
			}
		}

		internal global::System.Windows.Forms.Label Label564;
		private global::System.Windows.Forms.TextBox _txtVoluntaryContriFund;

		internal virtual global::System.Windows.Forms.TextBox txtVoluntaryContriFund
		{
			get
			{
				return _txtVoluntaryContriFund;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_txtVoluntaryContriFund != null)
				{
					_txtVoluntaryContriFund.TextChanged -= txtVoluntaryContriFund_TextChanged;
				}
				_txtVoluntaryContriFund = value;
				if (_txtVoluntaryContriFund != null)
				{
					_txtVoluntaryContriFund.TextChanged += txtVoluntaryContriFund_TextChanged;
				}
			}
		}

		internal global::System.Windows.Forms.Label Label565;
		internal global::System.Windows.Forms.Label Label566;
		internal global::System.Windows.Forms.Label Label573;
		private global::System.Windows.Forms.TextBox _txtAnonymousAggregateInc;

		internal virtual global::System.Windows.Forms.TextBox txtAnonymousAggregateInc
		{
			get
			{
				return _txtAnonymousAggregateInc;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_txtAnonymousAggregateInc != null)
				{
					_txtAnonymousAggregateInc.TextChanged -= txtAnonymousAggregateInc_TextChanged;
				}
				_txtAnonymousAggregateInc = value;
				if (_txtAnonymousAggregateInc != null)
				{
					_txtAnonymousAggregateInc.TextChanged += txtAnonymousAggregateInc_TextChanged;
				}
			}
		}

		internal global::System.Windows.Forms.Label Label574;
		private global::System.Windows.Forms.TextBox _txtDonationRcvd;

		internal virtual global::System.Windows.Forms.TextBox txtDonationRcvd
		{
			get
			{
				return _txtDonationRcvd;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

		internal global::System.Windows.Forms.Label Label575;
		internal global::System.Windows.Forms.Label Label576;
		internal global::System.Windows.Forms.Label Label572;
		internal global::System.Windows.Forms.Label Label568;
		private global::System.Windows.Forms.TextBox _txtFCorpusFundDonationOther80G2b;

		internal virtual global::System.Windows.Forms.TextBox txtFCorpusFundDonationOther80G2b
		{
			get
			{
				return _txtFCorpusFundDonationOther80G2b;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_txtFCorpusFundDonationOther80G2b != null)
				{
					_txtFCorpusFundDonationOther80G2b.TextChanged -= txtFCorpusFundDonationOther80G2b_TextChanged;
				}
				_txtFCorpusFundDonationOther80G2b = value;
				if (_txtFCorpusFundDonationOther80G2b != null)
				{
					_txtFCorpusFundDonationOther80G2b.TextChanged += txtFCorpusFundDonationOther80G2b_TextChanged;
				}
			}
		}

		private global::System.Windows.Forms.TextBox _txtFOtherThanCorpusFund;

		internal virtual global::System.Windows.Forms.TextBox txtFOtherThanCorpusFund
		{
			get
			{
				return _txtFOtherThanCorpusFund;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_txtFOtherThanCorpusFund != null)
				{
					_txtFOtherThanCorpusFund.TextChanged -= txtFOtherThanCorpusFund_TextChanged;
				}
				_txtFOtherThanCorpusFund = value;
				if (_txtFOtherThanCorpusFund != null)
				{
					_txtFOtherThanCorpusFund.TextChanged += txtFOtherThanCorpusFund_TextChanged;
				}
			}
		}

		internal global::System.Windows.Forms.Label Label570;
		internal global::System.Windows.Forms.Label Label571;
		private global::System.Windows.Forms.TextBox _txtDonationChargable;

		internal virtual global::System.Windows.Forms.TextBox txtDonationChargable
		{
			get
			{
				return _txtDonationChargable;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

		private global::System.Windows.Forms.TextBox _txtTotalContriFund;

		internal virtual global::System.Windows.Forms.TextBox txtTotalContriFund
		{
			get
			{
				return _txtTotalContriFund;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_txtTotalContriFund != null)
				{
					_txtTotalContriFund.TextChanged -= txtTotalContriFund_TextChanged;
				}
				_txtTotalContriFund = value;
				if (_txtTotalContriFund != null)
				{
					_txtTotalContriFund.TextChanged += txtTotalContriFund_TextChanged;
				}
			}
		}

		private global::System.Windows.Forms.TextBox _txtForeignContriFund;

		internal virtual global::System.Windows.Forms.TextBox txtForeignContriFund
		{
			get
			{
				return _txtForeignContriFund;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_txtForeignContriFund != null)
				{
					_txtForeignContriFund.TextChanged -= txtVoluntaryContriFund_TextChanged;
				}
				_txtForeignContriFund = value;
				if (_txtForeignContriFund != null)
				{
					_txtForeignContriFund.TextChanged += txtVoluntaryContriFund_TextChanged;
				}
			}
		}

		internal global::System.Windows.Forms.Label Label578;
		internal global::System.Windows.Forms.Label Label577;
		internal global::System.Windows.Forms.Label Label580;
		internal global::System.Windows.Forms.Label Label579;
		internal global::System.Windows.Forms.ComboBox cboOA;
		private global::FarPoint.Win.Spread.FpSpread _sprBusinessActivity;

		internal virtual global::FarPoint.Win.Spread.FpSpread sprBusinessActivity
		{
			get
			{
				return _sprBusinessActivity;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_sprBusinessActivity != null)
				{
					_sprBusinessActivity.ComboCloseUp -= sprBusinessActivity_ComboCloseUp;
					((global::System.Windows.Forms.Control)_sprBusinessActivity).MouseDown -= sprBusinessActivity_MouseDown;
					_sprBusinessActivity.Advance -= sprBusinessActivity_Advance;
				}
				_sprBusinessActivity = value;
				if (_sprBusinessActivity != null)
				{
					_sprBusinessActivity.ComboCloseUp += sprBusinessActivity_ComboCloseUp;
					((global::System.Windows.Forms.Control)_sprBusinessActivity).MouseDown += sprBusinessActivity_MouseDown;
					_sprBusinessActivity.Advance += sprBusinessActivity_Advance;
				}
			}
		}

		internal global::FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1;
		internal global::System.Windows.Forms.Label Label584;
		internal global::System.Windows.Forms.Label Label583;
		internal global::System.Windows.Forms.Label Label582;
		internal global::System.Windows.Forms.Label Label581;
		internal global::System.Windows.Forms.Label Label589;
		internal global::System.Windows.Forms.Label Label585;
		internal global::System.Windows.Forms.Label Label586;
		internal global::System.Windows.Forms.Label Label587;
		internal global::System.Windows.Forms.Label Label588;
		internal global::System.Windows.Forms.TextBox txtEffectOnProfitLoss;
		internal global::System.Windows.Forms.ComboBox cboStockValuation;
		internal global::System.Windows.Forms.ComboBox cboFinishedGoods;
		internal global::System.Windows.Forms.ComboBox cboRawMaterial;
		internal global::System.Windows.Forms.TextBox txtEffectOnProfit;
		internal global::System.Windows.Forms.ComboBox cboChangeInAccounting;
	}
}
