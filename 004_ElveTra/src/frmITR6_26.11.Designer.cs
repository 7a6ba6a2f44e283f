using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR6_26 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x
		{
			get
			{
				return _txtOSaggrtvaluewithoutcons562x;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOSaggrtvaluewithoutcons562x_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOSaggrtvaluewithoutcons562x;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOSaggrtvaluewithoutcons562x = value;
				textBox = _txtOSaggrtvaluewithoutcons562x;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label144
		{
			get
			{
				return _Label144;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label144 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label145
		{
			get
			{
				return _Label145;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label145 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label146
		{
			get
			{
				return _Label146;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label146 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label147
		{
			get
			{
				return _Label147;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label147 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label148
		{
			get
			{
				return _Label148;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label148 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot562x
		{
			get
			{
				return _txtTot562x;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtDividendsIncome_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtTot562x;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtTot562x = value;
				textBox = _txtTot562x;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label149
		{
			get
			{
				return _Label149;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label149 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSPassInc
		{
			get
			{
				return _txtOSPassInc;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOSbnksaving_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOSPassInc;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOSPassInc = value;
				textBox = _txtOSPassInc;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label150
		{
			get
			{
				return _Label150;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label150 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSotherinterest
		{
			get
			{
				return _txtOSotherinterest;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOSbnksaving_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOSotherinterest;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOSotherinterest = value;
				textBox = _txtOSotherinterest;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSTaxRefund
		{
			get
			{
				return _txtOSTaxRefund;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOSbnksaving_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOSTaxRefund;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOSTaxRefund = value;
				textBox = _txtOSTaxRefund;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSTermDeposit
		{
			get
			{
				return _txtOSTermDeposit;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOSbnksaving_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOSTermDeposit;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOSTermDeposit = value;
				textBox = _txtOSTermDeposit;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSbnksaving
		{
			get
			{
				return _txtOSbnksaving;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOSbnksaving_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOSbnksaving;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOSbnksaving = value;
				textBox = _txtOSbnksaving;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label151
		{
			get
			{
				return _Label151;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label151 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label152
		{
			get
			{
				return _Label152;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label152 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label153
		{
			get
			{
				return _Label153;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label153 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label358
		{
			get
			{
				return _Label358;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label358 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label154
		{
			get
			{
				return _Label154;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label154 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label156
		{
			get
			{
				return _Label156;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label156 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDividendsIncome
		{
			get
			{
				return _txtDividendsIncome;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtDividendsIncome_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtDividendsIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtDividendsIncome = value;
				textBox = _txtDividendsIncome;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label157
		{
			get
			{
				return _Label157;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label157 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtInterestIncome
		{
			get
			{
				return _txtInterestIncome;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtDividendsIncome_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtInterestIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtInterestIncome = value;
				textBox = _txtInterestIncome;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtRentalIncome
		{
			get
			{
				return _txtRentalIncome;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtDividendsIncome_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtRentalIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtRentalIncome = value;
				textBox = _txtRentalIncome;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label158
		{
			get
			{
				return _Label158;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label158 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label159
		{
			get
			{
				return _Label159;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label159 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69D
		{
			get
			{
				return _txtOS69D;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOS68_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOS69D;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOS69D = value;
				textBox = _txtOS69D;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS68
		{
			get
			{
				return _txtOS68;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOS68_TextChanged;
				global::System.EventHandler val2 = txtOS68_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOS68;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
					textBox.TextChanged -= val2;
				}
				_txtOS68 = value;
				textBox = _txtOS68;
				if (textBox != null)
				{
					textBox.TextChanged += val;
					textBox.TextChanged += val2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69
		{
			get
			{
				return _txtOS69;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOS68_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOS69;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOS69 = value;
				textBox = _txtOS69;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69A
		{
			get
			{
				return _txtOS69A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOS68_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOS69A;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOS69A = value;
				textBox = _txtOS69A;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69B
		{
			get
			{
				return _txtOS69B;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOS68_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOS69B;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOS69B = value;
				textBox = _txtOS69B;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69C
		{
			get
			{
				return _txtOS69C;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOS68_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOS69C;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOS69C = value;
				textBox = _txtOS69C;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSTot115BBE
		{
			get
			{
				return _txtOSTot115BBE;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtWinningFromLotteries_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOSTot115BBE;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOSTot115BBE = value;
				textBox = _txtOSTot115BBE;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
		{
			get
			{
				return _sprOSSI;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler val = sprOSSI_Change;
				global::System.EventHandler val2 = sprOSSI_Leave;
				global::System.EventHandler val3 = sprOSSI_Enter;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprOSSI;
				if (fpSpread != null)
				{
					fpSpread.Change -= val;
					((System.Windows.Forms.Control)fpSpread).Leave -= val2;
					((System.Windows.Forms.Control)fpSpread).Enter -= val3;
				}
				_sprOSSI = value;
				fpSpread = _sprOSSI;
				if (fpSpread != null)
				{
					fpSpread.Change += val;
					((System.Windows.Forms.Control)fpSpread).Leave += val2;
					((System.Windows.Forms.Control)fpSpread).Enter += val3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1
		{
			get
			{
				return _sprOSSI_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprOSSI_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label161
		{
			get
			{
				return _Label161;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label161 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label232
		{
			get
			{
				return _Label232;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label232 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label233
		{
			get
			{
				return _Label233;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label233 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label234
		{
			get
			{
				return _Label234;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label234 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label235
		{
			get
			{
				return _Label235;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label235 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label236
		{
			get
			{
				return _Label236;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label236 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label349
		{
			get
			{
				return _Label349;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label349 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label392
		{
			get
			{
				return _Label392;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label392 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtIncChrgAtSpecialRate
		{
			get
			{
				return _txtIncChrgAtSpecialRate;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtWinningFromLotteries_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtIncChrgAtSpecialRate;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtIncChrgAtSpecialRate = value;
				textBox = _txtIncChrgAtSpecialRate;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtWinningFromLotteries
		{
			get
			{
				return _txtWinningFromLotteries;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtWinningFromLotteries_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtWinningFromLotteries;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtWinningFromLotteries = value;
				textBox = _txtWinningFromLotteries;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label393
		{
			get
			{
				return _Label393;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label393 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label395
		{
			get
			{
				return _Label395;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label395 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label397
		{
			get
			{
				return _Label397;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label397 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOtherGrossIncome
		{
			get
			{
				return _txtOtherGrossIncome;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOtherGrossIncome_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOtherGrossIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOtherGrossIncome = value;
				textBox = _txtOtherGrossIncome;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label400
		{
			get
			{
				return _Label400;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label400 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label401
		{
			get
			{
				return _Label401;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label401 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label402
		{
			get
			{
				return _Label402;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label402 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS_SI_PassIncome
		{
			get
			{
				return _txtOS_SI_PassIncome;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtWinningFromLotteries_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOS_SI_PassIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOS_SI_PassIncome = value;
				textBox = _txtOS_SI_PassIncome;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSTotSI
		{
			get
			{
				return _txtOSTotSI;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtIncomeFrmOthSrc_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOSTotSI;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOSTotSI = value;
				textBox = _txtOSTotSI;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label403
		{
			get
			{
				return _Label403;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label403 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSDed59
		{
			get
			{
				return _txtOSDed59;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler val = txtOtherGrossIncome_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtOSDed59;
				if (textBox != null)
				{
					textBox.TextChanged -= val;
				}
				_txtOSDed59 = value;
				textBox = _txtOSDed59;
				if (textBox != null)
				{
					textBox.TextChanged += val;
				}
			}
		}
	}
}
