using System;

namespace ElveTra
{
	public partial class frmITR6_26 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txt115TD_10
		{
			get { return _txt115TD_10; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txt115TD_1_TextChanged;
				System.Windows.Forms.TextBox temp = _txt115TD_10;
				if ((temp != null))
				{
					temp.TextChanged -= eventHandler;
				}
				_txt115TD_10 = value;
				temp = _txt115TD_10;
				if ((temp != null))
				{
					temp.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label535
		{
			get { return _Label535; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = Label535_Click;
				System.Windows.Forms.Label temp = _Label535;
				if ((temp != null))
				{
					temp.Click -= eventHandler;
				}
				_Label535 = value;
				temp = _Label535;
				if ((temp != null))
				{
					temp.Click += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label536
		{
			get { return _Label536; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label536 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label537
		{
			get { return _Label537; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label537 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label538
		{
			get { return _Label538; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label538 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txt115TD_8
		{
			get { return _txt115TD_8; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txt115TD_1_TextChanged;
				System.Windows.Forms.TextBox temp = _txt115TD_8;
				if ((temp != null))
				{
					temp.TextChanged -= eventHandler;
				}
				_txt115TD_8 = value;
				temp = _txt115TD_8;
				if ((temp != null))
				{
					temp.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txt115TD_7
		{
			get { return _txt115TD_7; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txt115TD_1_TextChanged;
				System.Windows.Forms.TextBox temp = _txt115TD_7;
				if ((temp != null))
				{
					temp.TextChanged -= eventHandler;
				}
				_txt115TD_7 = value;
				temp = _txt115TD_7;
				if ((temp != null))
				{
					temp.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txt115TD_6
		{
			get { return _txt115TD_6; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt115TD_6 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txt115TD_5
		{
			get { return _txt115TD_5; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txt115TD_1_TextChanged;
				System.Windows.Forms.TextBox temp = _txt115TD_5;
				if ((temp != null))
				{
					temp.TextChanged -= eventHandler;
				}
				_txt115TD_5 = value;
				temp = _txt115TD_5;
				if ((temp != null))
				{
					temp.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label531
		{
			get { return _Label531; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label531 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label532
		{
			get { return _Label532; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label532 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label533
		{
			get { return _Label533; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label533 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label534
		{
			get { return _Label534; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label534 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label522
		{
			get { return _Label522; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label522 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label523
		{
			get { return _Label523; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = Label523_Click;
				System.Windows.Forms.Label temp = _Label523;
				if ((temp != null))
				{
					temp.Click -= eventHandler;
				}
				_Label523 = value;
				temp = _Label523;
				if ((temp != null))
				{
					temp.Click += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txt115TD_4iv
		{
			get { return _txt115TD_4iv; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txt115TD_1_TextChanged;
				System.Windows.Forms.TextBox temp = _txt115TD_4iv;
				if ((temp != null))
				{
					temp.TextChanged -= eventHandler;
				}
				_txt115TD_4iv = value;
				temp = _txt115TD_4iv;
				if ((temp != null))
				{
					temp.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txt115TD_4iii
		{
			get { return _txt115TD_4iii; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txt115TD_1_TextChanged;
				System.Windows.Forms.TextBox temp = _txt115TD_4iii;
				if ((temp != null))
				{
					temp.TextChanged -= eventHandler;
				}
				_txt115TD_4iii = value;
				temp = _txt115TD_4iii;
				if ((temp != null))
				{
					temp.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txt115TD_4ii
		{
			get { return _txt115TD_4ii; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txt115TD_1_TextChanged;
				System.Windows.Forms.TextBox temp = _txt115TD_4ii;
				if ((temp != null))
				{
					temp.TextChanged -= eventHandler;
				}
				_txt115TD_4ii = value;
				temp = _txt115TD_4ii;
				if ((temp != null))
				{
					temp.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txt115TD_4i
		{
			get { return _txt115TD_4i; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txt115TD_1_TextChanged;
				System.Windows.Forms.TextBox temp = _txt115TD_4i;
				if ((temp != null))
				{
					temp.TextChanged -= eventHandler;
				}
				_txt115TD_4i = value;
				temp = _txt115TD_4i;
				if ((temp != null))
				{
					temp.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txt115TD_3
		{
			get { return _txt115TD_3; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt115TD_3 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txt115TD_2
		{
			get { return _txt115TD_2; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txt115TD_1_TextChanged;
				System.Windows.Forms.TextBox temp = _txt115TD_2;
				if ((temp != null))
				{
					temp.TextChanged -= eventHandler;
				}
				_txt115TD_2 = value;
				temp = _txt115TD_2;
				if ((temp != null))
				{
					temp.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label524
		{
			get { return _Label524; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label524 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label525
		{
			get { return _Label525; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label525 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label526
		{
			get { return _Label526; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label526 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label527
		{
			get { return _Label527; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label527 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label528
		{
			get { return _Label528; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label528 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label529
		{
			get { return _Label529; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label529 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txt115TD_1
		{
			get { return _txt115TD_1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txt115TD_1_TextChanged;
				System.Windows.Forms.TextBox temp = _txt115TD_1;
				if ((temp != null))
				{
					temp.TextChanged -= eventHandler;
				}
				_txt115TD_1 = value;
				temp = _txt115TD_1;
				if ((temp != null))
				{
					temp.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label530
		{
			get { return _Label530; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label530 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTaxPay115TD
		{
			get { return _txtTaxPay115TD; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxPay115TD = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label548
		{
			get { return _Label548; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label548 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtNetTaxpay115TD
		{
			get { return _txtNetTaxpay115TD; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtNetTaxpay115TD_TextChanged;
				System.Windows.Forms.TextBox temp = _txtNetTaxpay115TD;
				if ((temp != null))
				{
					temp.TextChanged -= eventHandler;
				}
				_txtNetTaxpay115TD = value;
				temp = _txtNetTaxpay115TD;
				if ((temp != null))
				{
					temp.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtNetRefund115TD
		{
			get { return _txtNetRefund115TD; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtNetRefund115TD = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label546
		{
			get { return _Label546; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label546 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label545
		{
			get { return _Label545; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label545 = value;
			}
		}
		internal virtual System.Windows.Forms.CheckBox chk44BBB
		{
			get { return _chk44BBB; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chk44BBB = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label479
		{
			get { return _Label479; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label479 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label486
		{
			get { return _Label486; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label486 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtActRegsRequired
		{
			get { return _txtActRegsRequired; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtActRegsRequired = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label485
		{
			get { return _Label485; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label485 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label481
		{
			get { return _Label481; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label481 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label480
		{
			get { return _Label480; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label480 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtRegNo
		{
			get { return _txtRegNo; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtRegNo = value;
			}
		}
		internal virtual System.Windows.Forms.MaskedTextBox mskDateOfReg
		{
			get { return _mskDateOfReg; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskDateOfReg = value;
			}
		}
		internal virtual System.Windows.Forms.CheckBox chkprintdate
		{
			get { return _chkprintdate; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chkprintdate = value;
			}
		}
		internal virtual System.Windows.Forms.CheckBox ChkuploadITR
		{
			get { return _ChkuploadITR; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_ChkuploadITR = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread spr115TDPaymentDetails
		{
			get { return _spr115TDPaymentDetails; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.CellClickEventHandler eventHandler = spr115TDPaymentDetails_CellClick;
				FarPoint.Win.Spread.FpSpread temp = _spr115TDPaymentDetails;
				if ((temp != null))
				{
					temp.CellClick -= eventHandler;
				}
				_spr115TDPaymentDetails = value;
				temp = _spr115TDPaymentDetails;
				if ((temp != null))
				{
					temp.CellClick += eventHandler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView spr115TDPaymentDetails_Sheet1
		{
			get { return _spr115TDPaymentDetails_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_spr115TDPaymentDetails_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label487
		{
			get { return _Label487; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label487 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label490
		{
			get { return _Label490; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label490 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label489
		{
			get { return _Label489; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label489 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label488
		{
			get { return _Label488; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label488 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label63
		{
			get { return _Label63; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label63 = value;
			}
		}
		internal virtual System.Windows.Forms.CheckBox chkEditGCSetoff
		{
			get { return _chkEditGCSetoff; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chkEditGCSetoff = value;
			}
		}
		internal virtual System.Windows.Forms.CheckBox chkPDF
		{
			get { return _chkPDF; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chkPDF = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label491
		{
			get { return _Label491; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label491 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txttotHPInt
		{
			get { return _txttotHPInt; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txttotHPInt = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label492
		{
			get { return _Label492; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label492 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprHPInterest
		{
			get { return _sprHPInterest; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler eventHandler = sprHPInterest_Change;
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler1 = sprHPInterest_Advance;
				System.Windows.Forms.MouseEventHandler eventHandler2 = sprHPInterest_MouseDown;
				FarPoint.Win.Spread.FpSpread temp = _sprHPInterest;
				if ((temp != null))
				{
					temp.Change -= eventHandler;
					temp.Advance -= eventHandler1;
					temp.MouseDown -= eventHandler2;
				}
				_sprHPInterest = value;
				temp = _sprHPInterest;
				if ((temp != null))
				{
					temp.Change += eventHandler;
					temp.Advance += eventHandler1;
					temp.MouseDown += eventHandler2;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
		{
			get { return _sprHPInterest_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprHPInterest_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTotalLTCGImmblPrprty
		{
			get { return _txtTotalLTCGImmblPrprty; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalLTCGImmblPrprty = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label568
		{
			get { return _Label568; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label568 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label493
		{
			get { return _Label493; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label493 = value;
			}
		}
	}
}
