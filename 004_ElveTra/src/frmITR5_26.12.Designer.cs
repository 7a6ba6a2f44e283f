using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR5_26 : Form
	{
		internal virtual FarPoint.Win.Spread.FpSpread sprsch80LA
		{
			get
			{
				return _sprsch80LA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = sprsch80LA_Enter;
				MouseEventHandler value3 = sprSch80LA_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler value4 = sprsch80LA_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value5 = sprsch80LA_Change;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprsch80LA;
				if (fpSpread != null)
				{
					((Control)fpSpread).Enter -= value2;
					((Control)fpSpread).MouseDown -= value3;
					fpSpread.Advance -= value4;
					fpSpread.Change -= value5;
				}
				_sprsch80LA = value;
				fpSpread = _sprsch80LA;
				if (fpSpread != null)
				{
					((Control)fpSpread).Enter += value2;
					((Control)fpSpread).MouseDown += value3;
					fpSpread.Advance += value4;
					fpSpread.Change += value5;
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

		internal virtual Label Label519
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
				EventHandler value2 = sprsch80LA_Leave;
				EventHandler value3 = sprSch80IAC_Enter;
				EventHandler value4 = sprSch80IAC_Leave;
				MouseEventHandler value5 = sprSch80IAC_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler value6 = sprSch80IAC_Advance;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprSch80IAC;
				if (fpSpread != null)
				{
					((Control)fpSpread).Leave -= value2;
					((Control)fpSpread).Enter -= value3;
					((Control)fpSpread).Leave -= value4;
					((Control)fpSpread).MouseDown -= value5;
					fpSpread.Advance -= value6;
				}
				_sprSch80IAC = value;
				fpSpread = _sprSch80IAC;
				if (fpSpread != null)
				{
					((Control)fpSpread).Leave += value2;
					((Control)fpSpread).Enter += value3;
					((Control)fpSpread).Leave += value4;
					((Control)fpSpread).MouseDown += value5;
					fpSpread.Advance += value6;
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

		internal virtual TextBox txt80GGCOther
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

		internal virtual TextBox txt80GGCCash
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

		internal virtual TextBox txt80GGCeligibleamt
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

		internal virtual TextBox txt80GGCTotal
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

		internal virtual Label Label518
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
				EventHandler value2 = spr80GGC_Enter;
				EventHandler value3 = spr80GGC_Leave;
				MouseEventHandler value4 = spr80GGC_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler value5 = spr80GGC_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value6 = spr80GGC_Change;
				FarPoint.Win.Spread.FpSpread fpSpread = _spr80GGC;
				if (fpSpread != null)
				{
					((Control)fpSpread).Enter -= value2;
					((Control)fpSpread).Leave -= value3;
					((Control)fpSpread).MouseDown -= value4;
					fpSpread.Advance -= value5;
					fpSpread.Change -= value6;
				}
				_spr80GGC = value;
				fpSpread = _spr80GGC;
				if (fpSpread != null)
				{
					((Control)fpSpread).Enter += value2;
					((Control)fpSpread).Leave += value3;
					((Control)fpSpread).MouseDown += value4;
					fpSpread.Advance += value5;
					fpSpread.Change += value6;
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

		internal virtual Label Label521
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

		internal virtual TextBox txtsch80LATotal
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

		internal virtual TextBox txt115TD_12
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

		internal virtual TextBox txt115TD_11
		{
			get
			{
				return _txt115TD_11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt115TD_1_TextChanged;
				TextBox textBox = _txt115TD_11;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txt115TD_11 = value;
				textBox = _txt115TD_11;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt115TD_10
		{
			get
			{
				return _txt115TD_10;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt115TD_1_TextChanged;
				TextBox textBox = _txt115TD_10;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txt115TD_10 = value;
				textBox = _txt115TD_10;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label535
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

		internal virtual Label Label536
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

		internal virtual Label Label537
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

		internal virtual Label Label538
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

		internal virtual TextBox txt115TD_8
		{
			get
			{
				return _txt115TD_8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt115TD_1_TextChanged;
				TextBox textBox = _txt115TD_8;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txt115TD_8 = value;
				textBox = _txt115TD_8;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt115TD_7
		{
			get
			{
				return _txt115TD_7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt115TD_1_TextChanged;
				TextBox textBox = _txt115TD_7;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txt115TD_7 = value;
				textBox = _txt115TD_7;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt115TD_6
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

		internal virtual TextBox txt115TD_5
		{
			get
			{
				return _txt115TD_5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt115TD_1_TextChanged;
				TextBox textBox = _txt115TD_5;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txt115TD_5 = value;
				textBox = _txt115TD_5;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label531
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

		internal virtual Label Label532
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

		internal virtual Label Label533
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

		internal virtual Label Label534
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

		internal virtual Label Label522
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

		internal virtual FarPoint.Win.Spread.FpSpread spr115TDPaymentDetails
		{
			get
			{
				return _spr115TDPaymentDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = spr115TDPaymentDetails_Advance;
				MouseEventHandler value3 = spr115TDPaymentDetails_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler value4 = spr115TDPaymentDetails_Change;
				FarPoint.Win.Spread.FpSpread fpSpread = _spr115TDPaymentDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					((Control)fpSpread).MouseDown -= value3;
					fpSpread.Change -= value4;
				}
				_spr115TDPaymentDetails = value;
				fpSpread = _spr115TDPaymentDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					((Control)fpSpread).MouseDown += value3;
					fpSpread.Change += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr115TDPaymentDetails_Sheet1
		{
			get
			{
				return _spr115TDPaymentDetails_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr115TDPaymentDetails_Sheet1 = value;
			}
		}

		internal virtual Label Label523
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

		internal virtual TextBox txt115TD_4iv
		{
			get
			{
				return _txt115TD_4iv;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt115TD_1_TextChanged;
				TextBox textBox = _txt115TD_4iv;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txt115TD_4iv = value;
				textBox = _txt115TD_4iv;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt115TD_4iii
		{
			get
			{
				return _txt115TD_4iii;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt115TD_1_TextChanged;
				TextBox textBox = _txt115TD_4iii;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txt115TD_4iii = value;
				textBox = _txt115TD_4iii;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt115TD_4ii
		{
			get
			{
				return _txt115TD_4ii;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt115TD_1_TextChanged;
				TextBox textBox = _txt115TD_4ii;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txt115TD_4ii = value;
				textBox = _txt115TD_4ii;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt115TD_4i
		{
			get
			{
				return _txt115TD_4i;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt115TD_1_TextChanged;
				TextBox textBox = _txt115TD_4i;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txt115TD_4i = value;
				textBox = _txt115TD_4i;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt115TD_3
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

		internal virtual TextBox txt115TD_2
		{
			get
			{
				return _txt115TD_2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt115TD_1_TextChanged;
				TextBox textBox = _txt115TD_2;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txt115TD_2 = value;
				textBox = _txt115TD_2;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label524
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

		internal virtual Label Label525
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

		internal virtual Label Label526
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

		internal virtual Label Label527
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

		internal virtual Label Label528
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

		internal virtual Label Label529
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

		internal virtual TextBox txt115TD_1
		{
			get
			{
				return _txt115TD_1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt115TD_1_TextChanged;
				TextBox textBox = _txt115TD_1;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txt115TD_1 = value;
				textBox = _txt115TD_1;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label530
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

		internal virtual Label Label544
		{
			get
			{
				return _Label544;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label544 = value;
			}
		}

		internal virtual Label Label543
		{
			get
			{
				return _Label543;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label543 = value;
			}
		}

		internal virtual Label Label542
		{
			get
			{
				return _Label542;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label542 = value;
			}
		}

		internal virtual TextBox txtSur1015
		{
			get
			{
				return _txtSur1015;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSur1015 = value;
			}
		}

		internal virtual TextBox txtTaxPay115TD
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

		internal virtual Label Label548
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

		internal virtual TextBox txtNetTaxpay115TD
		{
			get
			{
				return _txtNetTaxpay115TD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtNetTaxpay115TD_TextChanged;
				TextBox textBox = _txtNetTaxpay115TD;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtNetTaxpay115TD = value;
				textBox = _txtNetTaxpay115TD;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtNetRefund115TD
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
	}
}
