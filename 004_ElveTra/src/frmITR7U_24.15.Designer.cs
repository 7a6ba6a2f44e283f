namespace ElveTra
{
	public partial class frmITR7U_24 : global::System.Windows.Forms.Form
	{
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTot562x")]
		private global::System.Windows.Forms.TextBox _txtTot562x;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label549")]
		private global::System.Windows.Forms.Label _Label549;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtOSPassInc")]
		private global::System.Windows.Forms.TextBox _txtOSPassInc;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label550")]
		private global::System.Windows.Forms.Label _Label550;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtOSotherinterest")]
		private global::System.Windows.Forms.TextBox _txtOSotherinterest;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtOSTaxRefund")]
		private global::System.Windows.Forms.TextBox _txtOSTaxRefund;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtOSTermDeposit")]
		private global::System.Windows.Forms.TextBox _txtOSTermDeposit;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtOSbnksaving")]
		private global::System.Windows.Forms.TextBox _txtOSbnksaving;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label551")]
		private global::System.Windows.Forms.Label _Label551;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label552")]
		private global::System.Windows.Forms.Label _Label552;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtDividendsIncome")]
		private global::System.Windows.Forms.TextBox _txtDividendsIncome;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label553")]
		private global::System.Windows.Forms.Label _Label553;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtInterestIncome")]
		private global::System.Windows.Forms.TextBox _txtInterestIncome;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtRentalIncome")]
		private global::System.Windows.Forms.TextBox _txtRentalIncome;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label554")]
		private global::System.Windows.Forms.Label _Label554;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label555")]
		private global::System.Windows.Forms.Label _Label555;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label562")]
		private global::System.Windows.Forms.Label _Label562;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtDonationOther")]
		private global::System.Windows.Forms.TextBox _txtDonationOther;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtWinningOnline115BBJ")]
		private global::System.Windows.Forms.TextBox _txtWinningOnline115BBJ;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label866")]
		private global::System.Windows.Forms.Label _Label866;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("mskfrm10Date")]
		private global::System.Windows.Forms.MaskedTextBox _mskfrm10Date;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label868")]
		private global::System.Windows.Forms.Label _Label868;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtExmpnotallowIT")]
		private global::System.Windows.Forms.TextBox _txtExmpnotallowIT;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label870")]
		private global::System.Windows.Forms.Label _Label870;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label869")]
		private global::System.Windows.Forms.Label _Label869;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtIncTaxAct")]
		private global::System.Windows.Forms.TextBox _txtIncTaxAct;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label871")]
		private global::System.Windows.Forms.Label _Label871;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("cbofrm10")]
		private global::System.Windows.Forms.ComboBox _cbofrm10;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("chkprintdate")]
		private global::System.Windows.Forms.CheckBox _chkprintdate;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("ChkuploadITR")]
		private global::System.Windows.Forms.CheckBox _ChkuploadITR;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSetOffCY")]
		private global::FarPoint.Win.Spread.FpSpread _sprSetOffCY;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSetOffCY_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprSetOffCY_Sheet1;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label511")]
		private global::System.Windows.Forms.Label _Label511;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtschA_A1AaDifference")]
		private global::System.Windows.Forms.TextBox _txtschA_A1AaDifference;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("TabPage23")]
		private global::System.Windows.Forms.TabPage _TabPage23;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("TabPage30")]
		private global::System.Windows.Forms.TabPage _TabPage30;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label738")]
		private global::System.Windows.Forms.Label _Label738;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label867")]
		private global::System.Windows.Forms.Label _Label867;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITRUTxPayment2")]
		private global::FarPoint.Win.Spread.FpSpread _sprITRUTxPayment2;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITRUTxPayment2_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprITRUTxPayment2_Sheet1;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtITRU140B2")]
		private global::System.Windows.Forms.TextBox _txtITRU140B2;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtITRURelifamt")]
		private global::System.Windows.Forms.TextBox _txtITRURelifamt;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label872")]
		private global::System.Windows.Forms.Label _Label872;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label873")]
		private global::System.Windows.Forms.Label _Label873;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label874")]
		private global::System.Windows.Forms.Label _Label874;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITRUTxPayment")]
		private global::FarPoint.Win.Spread.FpSpread _sprITRUTxPayment;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITRUTxPayment_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprITRUTxPayment_Sheet1;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtITRU140B")]
		private global::System.Windows.Forms.TextBox _txtITRU140B;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label875")]
		private global::System.Windows.Forms.Label _Label875;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label876")]
		private global::System.Windows.Forms.Label _Label876;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label877")]
		private global::System.Windows.Forms.Label _Label877;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtITRUTax140B")]
		private global::System.Windows.Forms.TextBox _txtITRUTax140B;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtITRURegularSA")]
		private global::System.Windows.Forms.TextBox _txtITRURegularSA;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtITRU234F")]
		private global::System.Windows.Forms.TextBox _txtITRU234F;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtITRURefundIssue")]
		private global::System.Windows.Forms.TextBox _txtITRURefundIssue;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtITRURefundClaimed")]
		private global::System.Windows.Forms.TextBox _txtITRURefundClaimed;

		internal virtual global::System.Windows.Forms.TextBox txtTot562x
		{
			get
			{
				return _txtTot562x;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtDividendsIncome_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtTot562x = _txtTot562x;
				if (withEventsField__txtTot562x != null)
				{
					withEventsField__txtTot562x.TextChanged -= value_TextChanged;
				}

				_txtTot562x = value;
				withEventsField__txtTot562x = _txtTot562x;
				if (withEventsField__txtTot562x != null)
				{
					withEventsField__txtTot562x.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label549
		{
			get
			{
				return _Label549;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label549 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOSPassInc
		{
			get
			{
				return _txtOSPassInc;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtOSbnksaving_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtOSPassInc = _txtOSPassInc;
				if (withEventsField__txtOSPassInc != null)
				{
					withEventsField__txtOSPassInc.TextChanged -= value_TextChanged;
				}

				_txtOSPassInc = value;
				withEventsField__txtOSPassInc = _txtOSPassInc;
				if (withEventsField__txtOSPassInc != null)
				{
					withEventsField__txtOSPassInc.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label550
		{
			get
			{
				return _Label550;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label550 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOSotherinterest
		{
			get
			{
				return _txtOSotherinterest;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtOSbnksaving_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtOSotherinterest = _txtOSotherinterest;
				if (withEventsField__txtOSotherinterest != null)
				{
					withEventsField__txtOSotherinterest.TextChanged -= value_TextChanged;
				}

				_txtOSotherinterest = value;
				withEventsField__txtOSotherinterest = _txtOSotherinterest;
				if (withEventsField__txtOSotherinterest != null)
				{
					withEventsField__txtOSotherinterest.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOSTaxRefund
		{
			get
			{
				return _txtOSTaxRefund;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtOSbnksaving_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtOSTaxRefund = _txtOSTaxRefund;
				if (withEventsField__txtOSTaxRefund != null)
				{
					withEventsField__txtOSTaxRefund.TextChanged -= value_TextChanged;
				}

				_txtOSTaxRefund = value;
				withEventsField__txtOSTaxRefund = _txtOSTaxRefund;
				if (withEventsField__txtOSTaxRefund != null)
				{
					withEventsField__txtOSTaxRefund.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOSTermDeposit
		{
			get
			{
				return _txtOSTermDeposit;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtOSbnksaving_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtOSTermDeposit = _txtOSTermDeposit;
				if (withEventsField__txtOSTermDeposit != null)
				{
					withEventsField__txtOSTermDeposit.TextChanged -= value_TextChanged;
				}

				_txtOSTermDeposit = value;
				withEventsField__txtOSTermDeposit = _txtOSTermDeposit;
				if (withEventsField__txtOSTermDeposit != null)
				{
					withEventsField__txtOSTermDeposit.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOSbnksaving
		{
			get
			{
				return _txtOSbnksaving;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtOSbnksaving_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtOSbnksaving = _txtOSbnksaving;
				if (withEventsField__txtOSbnksaving != null)
				{
					withEventsField__txtOSbnksaving.TextChanged -= value_TextChanged;
				}

				_txtOSbnksaving = value;
				withEventsField__txtOSbnksaving = _txtOSbnksaving;
				if (withEventsField__txtOSbnksaving != null)
				{
					withEventsField__txtOSbnksaving.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label551
		{
			get
			{
				return _Label551;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label551 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label552
		{
			get
			{
				return _Label552;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label552 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtDividendsIncome
		{
			get
			{
				return _txtDividendsIncome;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtDividendsIncome_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtDividendsIncome = _txtDividendsIncome;
				if (withEventsField__txtDividendsIncome != null)
				{
					withEventsField__txtDividendsIncome.TextChanged -= value_TextChanged;
				}

				_txtDividendsIncome = value;
				withEventsField__txtDividendsIncome = _txtDividendsIncome;
				if (withEventsField__txtDividendsIncome != null)
				{
					withEventsField__txtDividendsIncome.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label553
		{
			get
			{
				return _Label553;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label553 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtInterestIncome
		{
			get
			{
				return _txtInterestIncome;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtDividendsIncome_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtInterestIncome = _txtInterestIncome;
				if (withEventsField__txtInterestIncome != null)
				{
					withEventsField__txtInterestIncome.TextChanged -= value_TextChanged;
				}

				_txtInterestIncome = value;
				withEventsField__txtInterestIncome = _txtInterestIncome;
				if (withEventsField__txtInterestIncome != null)
				{
					withEventsField__txtInterestIncome.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtRentalIncome
		{
			get
			{
				return _txtRentalIncome;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtDividendsIncome_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtRentalIncome = _txtRentalIncome;
				if (withEventsField__txtRentalIncome != null)
				{
					withEventsField__txtRentalIncome.TextChanged -= value_TextChanged;
				}

				_txtRentalIncome = value;
				withEventsField__txtRentalIncome = _txtRentalIncome;
				if (withEventsField__txtRentalIncome != null)
				{
					withEventsField__txtRentalIncome.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label554
		{
			get
			{
				return _Label554;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label554 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label555
		{
			get
			{
				return _Label555;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label555 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label562
		{
			get
			{
				return _Label562;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label562 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtDonationOther
		{
			get
			{
				return _txtDonationOther;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtTotalContriFund_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtDonationOther = _txtDonationOther;
				if (withEventsField__txtDonationOther != null)
				{
					withEventsField__txtDonationOther.TextChanged -= value_TextChanged;
				}

				_txtDonationOther = value;
				withEventsField__txtDonationOther = _txtDonationOther;
				if (withEventsField__txtDonationOther != null)
				{
					withEventsField__txtDonationOther.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtWinningOnline115BBJ
		{
			get
			{
				return _txtWinningOnline115BBJ;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtWinningOnline115BBJ = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label866
		{
			get
			{
				return _Label866;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label866 = value;
			}
		}

		internal virtual global::System.Windows.Forms.MaskedTextBox mskfrm10Date
		{
			get
			{
				return _mskfrm10Date;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskfrm10Date = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label868
		{
			get
			{
				return _Label868;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label868 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtExmpnotallowIT
		{
			get
			{
				return _txtExmpnotallowIT;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtIncomeChargeable11B_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtExmpnotallowIT = _txtExmpnotallowIT;
				if (withEventsField__txtExmpnotallowIT != null)
				{
					withEventsField__txtExmpnotallowIT.TextChanged -= value_TextChanged;
				}

				_txtExmpnotallowIT = value;
				withEventsField__txtExmpnotallowIT = _txtExmpnotallowIT;
				if (withEventsField__txtExmpnotallowIT != null)
				{
					withEventsField__txtExmpnotallowIT.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label870
		{
			get
			{
				return _Label870;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label870 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label869
		{
			get
			{
				return _Label869;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label869 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtIncTaxAct
		{
			get
			{
				return _txtIncTaxAct;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtPartB34v_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtIncTaxAct = _txtIncTaxAct;
				if (withEventsField__txtIncTaxAct != null)
				{
					withEventsField__txtIncTaxAct.TextChanged -= value_TextChanged;
				}

				_txtIncTaxAct = value;
				withEventsField__txtIncTaxAct = _txtIncTaxAct;
				if (withEventsField__txtIncTaxAct != null)
				{
					withEventsField__txtIncTaxAct.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label871
		{
			get
			{
				return _Label871;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label871 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cbofrm10
		{
			get
			{
				return _cbofrm10;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cbofrm10 = value;
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chkprintdate
		{
			get
			{
				return _chkprintdate;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chkprintdate = value;
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox ChkuploadITR
		{
			get
			{
				return _ChkuploadITR;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_ChkuploadITR = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSetOffCY
		{
			get
			{
				return _sprSetOffCY;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSetOffCY = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
		{
			get
			{
				return _sprSetOffCY_Sheet1;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSetOffCY_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label511
		{
			get
			{
				return _Label511;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label511 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtschA_A1AaDifference
		{
			get
			{
				return _txtschA_A1AaDifference;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtVolContribution_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtschA_A1AaDifference = _txtschA_A1AaDifference;
				if (withEventsField__txtschA_A1AaDifference != null)
				{
					withEventsField__txtschA_A1AaDifference.TextChanged -= value_TextChanged;
				}

				_txtschA_A1AaDifference = value;
				withEventsField__txtschA_A1AaDifference = _txtschA_A1AaDifference;
				if (withEventsField__txtschA_A1AaDifference != null)
				{
					withEventsField__txtschA_A1AaDifference.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TabPage TabPage23
		{
			get
			{
				return _TabPage23;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage23 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TabPage TabPage30
		{
			get
			{
				return _TabPage30;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage30 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label738
		{
			get
			{
				return _Label738;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label738 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label867
		{
			get
			{
				return _Label867;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label867 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprITRUTxPayment2
		{
			get
			{
				return _sprITRUTxPayment2;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprITRUTxPayment2_Advance;
				global::FarPoint.Win.Spread.ChangeEventHandler value_Change = sprITRUTxPayment2_Change;
				global::System.Windows.Forms.MouseEventHandler value_MouseDown = sprITRUTxPayment2_MouseDown;
				global::FarPoint.Win.Spread.FpSpread withEventsField__sprITRUTxPayment2 = _sprITRUTxPayment2;
				if (withEventsField__sprITRUTxPayment2 != null)
				{
					withEventsField__sprITRUTxPayment2.Advance -= value_Advance;
					withEventsField__sprITRUTxPayment2.Change -= value_Change;
					withEventsField__sprITRUTxPayment2.MouseDown -= value_MouseDown;
				}

				_sprITRUTxPayment2 = value;
				withEventsField__sprITRUTxPayment2 = _sprITRUTxPayment2;
				if (withEventsField__sprITRUTxPayment2 != null)
				{
					withEventsField__sprITRUTxPayment2.Advance += value_Advance;
					withEventsField__sprITRUTxPayment2.Change += value_Change;
					withEventsField__sprITRUTxPayment2.MouseDown += value_MouseDown;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITRUTxPayment2_Sheet1
		{
			get
			{
				return _sprITRUTxPayment2_Sheet1;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITRUTxPayment2_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtITRU140B2
		{
			get
			{
				return _txtITRU140B2;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtITRU140B2 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtITRURelifamt
		{
			get
			{
				return _txtITRURelifamt;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtITRURelifamt = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label872
		{
			get
			{
				return _Label872;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label872 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label873
		{
			get
			{
				return _Label873;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label873 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label874
		{
			get
			{
				return _Label874;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label874 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprITRUTxPayment
		{
			get
			{
				return _sprITRUTxPayment;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprITRUTxPayment_Advance;
				global::FarPoint.Win.Spread.ChangeEventHandler value_Change = sprITRUTxPayment_Change;
				global::System.Windows.Forms.MouseEventHandler value_MouseDown = sprITRUTxPayment_MouseDown;
				global::FarPoint.Win.Spread.FpSpread withEventsField__sprITRUTxPayment = _sprITRUTxPayment;
				if (withEventsField__sprITRUTxPayment != null)
				{
					withEventsField__sprITRUTxPayment.Advance -= value_Advance;
					withEventsField__sprITRUTxPayment.Change -= value_Change;
					withEventsField__sprITRUTxPayment.MouseDown -= value_MouseDown;
				}

				_sprITRUTxPayment = value;
				withEventsField__sprITRUTxPayment = _sprITRUTxPayment;
				if (withEventsField__sprITRUTxPayment != null)
				{
					withEventsField__sprITRUTxPayment.Advance += value_Advance;
					withEventsField__sprITRUTxPayment.Change += value_Change;
					withEventsField__sprITRUTxPayment.MouseDown += value_MouseDown;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITRUTxPayment_Sheet1
		{
			get
			{
				return _sprITRUTxPayment_Sheet1;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITRUTxPayment_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtITRU140B
		{
			get
			{
				return _txtITRU140B;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtITRU140B_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtITRU140B = _txtITRU140B;
				if (withEventsField__txtITRU140B != null)
				{
					withEventsField__txtITRU140B.TextChanged -= value_TextChanged;
				}

				_txtITRU140B = value;
				withEventsField__txtITRU140B = _txtITRU140B;
				if (withEventsField__txtITRU140B != null)
				{
					withEventsField__txtITRU140B.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label875
		{
			get
			{
				return _Label875;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label875 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label876
		{
			get
			{
				return _Label876;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label876 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label877
		{
			get
			{
				return _Label877;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label877 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtITRUTax140B
		{
			get
			{
				return _txtITRUTax140B;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtITRUTax140B_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtITRUTax140B = _txtITRUTax140B;
				if (withEventsField__txtITRUTax140B != null)
				{
					withEventsField__txtITRUTax140B.TextChanged -= value_TextChanged;
				}

				_txtITRUTax140B = value;
				withEventsField__txtITRUTax140B = _txtITRUTax140B;
				if (withEventsField__txtITRUTax140B != null)
				{
					withEventsField__txtITRUTax140B.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtITRURegularSA
		{
			get
			{
				return _txtITRURegularSA;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtITRUAmtPayable_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtITRURegularSA = _txtITRURegularSA;
				if (withEventsField__txtITRURegularSA != null)
				{
					withEventsField__txtITRURegularSA.TextChanged -= value_TextChanged;
				}

				_txtITRURegularSA = value;
				withEventsField__txtITRURegularSA = _txtITRURegularSA;
				if (withEventsField__txtITRURegularSA != null)
				{
					withEventsField__txtITRURegularSA.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtITRU234F
		{
			get
			{
				return _txtITRU234F;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtAggTaxLiaRefundNotIssue_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtITRU234F = _txtITRU234F;
				if (withEventsField__txtITRU234F != null)
				{
					withEventsField__txtITRU234F.TextChanged -= value_TextChanged;
				}

				_txtITRU234F = value;
				withEventsField__txtITRU234F = _txtITRU234F;
				if (withEventsField__txtITRU234F != null)
				{
					withEventsField__txtITRU234F.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtITRURefundIssue
		{
			get
			{
				return _txtITRURefundIssue;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtITRUAmtPayable_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtITRURefundIssue = _txtITRURefundIssue;
				if (withEventsField__txtITRURefundIssue != null)
				{
					withEventsField__txtITRURefundIssue.TextChanged -= value_TextChanged;
				}

				_txtITRURefundIssue = value;
				withEventsField__txtITRURefundIssue = _txtITRURefundIssue;
				if (withEventsField__txtITRURefundIssue != null)
				{
					withEventsField__txtITRURefundIssue.TextChanged += value_TextChanged;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtITRURefundClaimed
		{
			get
			{
				return _txtITRURefundClaimed;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtITRUAmtPayable_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtITRURefundClaimed = _txtITRURefundClaimed;
				if (withEventsField__txtITRURefundClaimed != null)
				{
					withEventsField__txtITRURefundClaimed.TextChanged -= value_TextChanged;
				}

				_txtITRURefundClaimed = value;
				withEventsField__txtITRURefundClaimed = _txtITRURefundClaimed;
				if (withEventsField__txtITRURefundClaimed != null)
				{
					withEventsField__txtITRURefundClaimed.TextChanged += value_TextChanged;
				}
			}
		}
	}
}
