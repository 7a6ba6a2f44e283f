using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR6U_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtWinningfromgame115BBJ
		{
			get
			{
				return _txtWinningfromgame115BBJ;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(txtWinningFromLotteries_TextChanged);
				if (_txtWinningfromgame115BBJ != null)
				{
					_txtWinningfromgame115BBJ.TextChanged -= eventHandler;
				}
				_txtWinningfromgame115BBJ = value;
				if (_txtWinningfromgame115BBJ != null)
				{
					_txtWinningfromgame115BBJ.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label517
		{
			get
			{
				return _Label517;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label517 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label521
		{
			get
			{
				return _Label521;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label521 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtsch80LATotal
		{
			get
			{
				return _txtsch80LATotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtsch80LATotal = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label520
		{
			get
			{
				return _Label520;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label520 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprsch80LA
		{
			get
			{
				return _sprsch80LA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = sprSch80LA_MouseDown;
				AdvanceEventHandler value3 = sprsch80LA_Advance;
				EventHandler value4 = sprsch80LA_Enter;
				ChangeEventHandler value5 = sprsch80LA_Change;
				if (_sprsch80LA != null)
				{
					_sprsch80LA.MouseDown -= value2;
					_sprsch80LA.Advance -= value3;
					_sprsch80LA.Enter -= value4;
					_sprsch80LA.Change -= value5;
				}
				_sprsch80LA = value;
				if (_sprsch80LA != null)
				{
					_sprsch80LA.MouseDown += value2;
					_sprsch80LA.Advance += value3;
					_sprsch80LA.Enter += value4;
					_sprsch80LA.Change += value5;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprsch80LA_Sheet1
		{
			get
			{
				return _sprsch80LA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprsch80LA_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label519
		{
			get
			{
				return _Label519;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label519 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSch80IAC
		{
			get
			{
				return _sprSch80IAC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = sprSch80IAC_MouseDown;
				AdvanceEventHandler value3 = sprSch80IAC_Advance;
				EventHandler value4 = sprsch80LA_Leave;
				EventHandler value5 = sprSch80IAC_Enter;
				EventHandler value6 = sprSch80IAC_Leave;
				if (_sprSch80IAC != null)
				{
					_sprSch80IAC.MouseDown -= value2;
					_sprSch80IAC.Advance -= value3;
					_sprSch80IAC.Leave -= value4;
					_sprSch80IAC.Enter -= value5;
					_sprSch80IAC.Leave -= value6;
				}
				_sprSch80IAC = value;
				if (_sprSch80IAC != null)
				{
					_sprSch80IAC.MouseDown += value2;
					_sprSch80IAC.Advance += value3;
					_sprSch80IAC.Leave += value4;
					_sprSch80IAC.Enter += value5;
					_sprSch80IAC.Leave += value6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSch80IAC_Sheet1
		{
			get
			{
				return _sprSch80IAC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch80IAC_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCOther
		{
			get
			{
				return _txt80GGCOther;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCOther = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCCash
		{
			get
			{
				return _txt80GGCCash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCCash = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
		{
			get
			{
				return _txt80GGCeligibleamt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCeligibleamt = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCTotal
		{
			get
			{
				return _txt80GGCTotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCTotal = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label518
		{
			get
			{
				return _Label518;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label518 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
		{
			get
			{
				return _spr80GGC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = spr80GGC_MouseDown;
				AdvanceEventHandler value3 = spr80GGC_Advance;
				EventHandler value4 = spr80GGC_Enter;
				EventHandler value5 = spr80GGC_Leave;
				ChangeEventHandler value6 = spr80GGC_Change;
				if (_spr80GGC != null)
				{
					_spr80GGC.MouseDown -= value2;
					_spr80GGC.Advance -= value3;
					_spr80GGC.Enter -= value4;
					_spr80GGC.Leave -= value5;
					_spr80GGC.Change -= value6;
				}
				_spr80GGC = value;
				if (_spr80GGC != null)
				{
					_spr80GGC.MouseDown += value2;
					_spr80GGC.Advance += value3;
					_spr80GGC.Enter += value4;
					_spr80GGC.Leave += value5;
					_spr80GGC.Change += value6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
		{
			get
			{
				return _spr80GGC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80GGC_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label478
		{
			get
			{
				return _Label478;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label478 = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox txt115TD_9
		{
			get
			{
				return _txt115TD_9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt115TD_9 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_12
		{
			get
			{
				return _txt115TD_12;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt115TD_12 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_11
		{
			get
			{
				return _txt115TD_11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(txt115TD_1_TextChanged);
				if (_txt115TD_11 != null)
				{
					_txt115TD_11.TextChanged -= eventHandler;
				}
				_txt115TD_11 = value;
				if (_txt115TD_11 != null)
				{
					_txt115TD_11.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_10
		{
			get
			{
				return _txt115TD_10;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(txt115TD_1_TextChanged);
				if (_txt115TD_10 != null)
				{
					_txt115TD_10.TextChanged -= eventHandler;
				}
				_txt115TD_10 = value;
				if (_txt115TD_10 != null)
				{
					_txt115TD_10.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label535
		{
			get
			{
				return _Label535;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label535 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label536
		{
			get
			{
				return _Label536;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label536 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label537
		{
			get
			{
				return _Label537;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label537 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label538
		{
			get
			{
				return _Label538;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label538 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_8
		{
			get
			{
				return _txt115TD_8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(txt115TD_1_TextChanged);
				if (_txt115TD_8 != null)
				{
					_txt115TD_8.TextChanged -= eventHandler;
				}
				_txt115TD_8 = value;
				if (_txt115TD_8 != null)
				{
					_txt115TD_8.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_7
		{
			get
			{
				return _txt115TD_7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(txt115TD_1_TextChanged);
				if (_txt115TD_7 != null)
				{
					_txt115TD_7.TextChanged -= eventHandler;
				}
				_txt115TD_7 = value;
				if (_txt115TD_7 != null)
				{
					_txt115TD_7.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_6
		{
			get
			{
				return _txt115TD_6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt115TD_6 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_5
		{
			get
			{
				return _txt115TD_5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(txt115TD_1_TextChanged);
				if (_txt115TD_5 != null)
				{
					_txt115TD_5.TextChanged -= eventHandler;
				}
				_txt115TD_5 = value;
				if (_txt115TD_5 != null)
				{
					_txt115TD_5.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label531
		{
			get
			{
				return _Label531;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label531 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label532
		{
			get
			{
				return _Label532;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label532 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label533
		{
			get
			{
				return _Label533;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label533 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label534
		{
			get
			{
				return _Label534;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label534 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label522
		{
			get
			{
				return _Label522;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label522 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label523
		{
			get
			{
				return _Label523;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label523 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_4iv
		{
			get
			{
				return _txt115TD_4iv;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(txt115TD_1_TextChanged);
				if (_txt115TD_4iv != null)
				{
					_txt115TD_4iv.TextChanged -= eventHandler;
				}
				_txt115TD_4iv = value;
				if (_txt115TD_4iv != null)
				{
					_txt115TD_4iv.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_4iii
		{
			get
			{
				return _txt115TD_4iii;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(txt115TD_1_TextChanged);
				if (_txt115TD_4iii != null)
				{
					_txt115TD_4iii.TextChanged -= eventHandler;
				}
				_txt115TD_4iii = value;
				if (_txt115TD_4iii != null)
				{
					_txt115TD_4iii.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_4ii
		{
			get
			{
				return _txt115TD_4ii;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(txt115TD_1_TextChanged);
				if (_txt115TD_4ii != null)
				{
					_txt115TD_4ii.TextChanged -= eventHandler;
				}
				_txt115TD_4ii = value;
				if (_txt115TD_4ii != null)
				{
					_txt115TD_4ii.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_4i
		{
			get
			{
				return _txt115TD_4i;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(txt115TD_1_TextChanged);
				if (_txt115TD_4i != null)
				{
					_txt115TD_4i.TextChanged -= eventHandler;
				}
				_txt115TD_4i = value;
				if (_txt115TD_4i != null)
				{
					_txt115TD_4i.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_3
		{
			get
			{
				return _txt115TD_3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt115TD_3 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_2
		{
			get
			{
				return _txt115TD_2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(txt115TD_1_TextChanged);
				if (_txt115TD_2 != null)
				{
					_txt115TD_2.TextChanged -= eventHandler;
				}
				_txt115TD_2 = value;
				if (_txt115TD_2 != null)
				{
					_txt115TD_2.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label524
		{
			get
			{
				return _Label524;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label524 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label525
		{
			get
			{
				return _Label525;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label525 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label526
		{
			get
			{
				return _Label526;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label526 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label527
		{
			get
			{
				return _Label527;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label527 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label528
		{
			get
			{
				return _Label528;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label528 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label529
		{
			get
			{
				return _Label529;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label529 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_1
		{
			get
			{
				return _txt115TD_1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(txt115TD_1_TextChanged);
				if (_txt115TD_1 != null)
				{
					_txt115TD_1.TextChanged -= eventHandler;
				}
				_txt115TD_1 = value;
				if (_txt115TD_1 != null)
				{
					_txt115TD_1.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label530
		{
			get
			{
				return _Label530;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label530 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTaxPay115TD
		{
			get
			{
				return _txtTaxPay115TD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxPay115TD = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label548
		{
			get
			{
				return _Label548;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label548 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtNetTaxpay115TD
		{
			get
			{
				return _txtNetTaxpay115TD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(txtNetTaxpay115TD_TextChanged);
				if (_txtNetTaxpay115TD != null)
				{
					_txtNetTaxpay115TD.TextChanged -= eventHandler;
				}
				_txtNetTaxpay115TD = value;
				if (_txtNetTaxpay115TD != null)
				{
					_txtNetTaxpay115TD.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtNetRefund115TD
		{
			get
			{
				return _txtNetRefund115TD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtNetRefund115TD = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label546
		{
			get
			{
				return _Label546;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label546 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label545
		{
			get
			{
				return _Label545;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label545 = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox chk44BBB
		{
			get
			{
				return _chk44BBB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chk44BBB = value;
			}
		}
	}
}
