using Microsoft.VisualBasic;
using System;
using System.Diagnostics;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label669
        {
			get
            {
				return _Label669;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label669 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label668
        {
			get
            {
				return _Label668;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label668 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label543
        {
			get
            {
				return _Label543;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label543 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label381
        {
			get
            {
				return _Label381;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label381 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label380
        {
			get
            {
				return _Label380;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label380 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtIntermediaryCity
        {
			get
            {
				return _txtIntermediaryCity;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtIntermediaryCity = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtIntemediaryName
        {
			get
            {
				return _txtIntemediaryName;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtIntemediaryName = value;
			}
		}
		internal virtual System.Windows.Forms.CheckBox chkERI
        {
			get
            {
				return _chkERI;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chkERI = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtAggregateBTI17
        {
			get
            {
				return _txtAggregateBTI17;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtAggregateBTI17_TextChanged;
				if (_txtAggregateBTI17 != null)
				{
					_txtAggregateBTI17.TextChanged -= handler;
				}
				_txtAggregateBTI17 = value;
				if (_txtAggregateBTI17 != null)
				{
					_txtAggregateBTI17.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label748
        {
			get
            {
				return _Label748;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label748 = value;
			}
		}
		internal virtual System.Windows.Forms.PictureBox PicSave
        {
			get
            {
				return _PicSave;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = PicSave_Click_1;
				if (_PicSave != null)
				{
					_PicSave.Click -= handler;
				}
				_PicSave = value;
				if (_PicSave != null)
				{
					_PicSave.Click += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label860
        {
			get
            {
				return _Label860;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label860 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label861
        {
			get
            {
				return _Label861;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label861 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtLEIno
        {
			get
            {
				return _txtLEIno;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtLEIno = value;
			}
		}
		internal virtual System.Windows.Forms.MaskedTextBox mskLEIDate
        {
			get
            {
				return _mskLEIDate;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskLEIDate = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label862
        {
			get
            {
				return _Label862;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label862 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label863
        {
			get
            {
				return _Label863;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label863 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtIE4GrossAnnualReceipt
        {
			get
            {
				return _txtIE4GrossAnnualReceipt;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtIE4GrossAnnualReceipt = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label864
        {
			get
            {
				return _Label864;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label864 = value;
			}
		}
		internal virtual System.Windows.Forms.TabPage TabPage12
        {
			get
            {
				return _TabPage12;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage12 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtbussTrustPY56
        {
			get
            {
				return _txtbussTrustPY56;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtbussTrustPY56 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label865
        {
			get
            {
				return _Label865;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label865 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtIntExp57
        {
			get
            {
				return _txtIntExp57;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtExpensesSec57_TextChanged;
				if (_txtIntExp57 != null)
				{
					_txtIntExp57.TextChanged -= handler;
				}
				_txtIntExp57 = value;
				if (_txtIntExp57 != null)
				{
					_txtIntExp57.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtUsrIntExp57
        {
			get
            {
				return _txtUsrIntExp57;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtUsrIntExp57_TextChanged;
				if (_txtUsrIntExp57 != null)
				{
					_txtUsrIntExp57.TextChanged -= handler;
				}
				_txtUsrIntExp57 = value;
				if (_txtUsrIntExp57 != null)
				{
					_txtUsrIntExp57.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label650
        {
			get
            {
				return _Label650;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label650 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label660
        {
			get
            {
				return _Label660;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label660 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtDividend22e
        {
			get
            {
				return _txtDividend22e;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtDividendOthThan22e_TextChanged;
				if (_txtDividend22e != null)
				{
					_txtDividend22e.TextChanged -= handler;
				}
				_txtDividend22e = value;
				if (_txtDividend22e != null)
				{
					_txtDividend22e.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label613
        {
			get
            {
				return _Label613;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label613 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtDividendOthThan22e
        {
			get
            {
				return _txtDividendOthThan22e;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtDividendOthThan22e_TextChanged;
				if (_txtDividendOthThan22e != null)
				{
					_txtDividendOthThan22e.TextChanged -= handler;
				}
				_txtDividendOthThan22e = value;
				if (_txtDividendOthThan22e != null)
				{
					_txtDividendOthThan22e.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label649
        {
			get
            {
				return _Label649;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label649 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprOSPTI
        {
			get
            {
				return _sprOSPTI;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler handler = sprOSPTI_Change;
				System.Windows.Forms.MouseEventHandler mouseHandler = sprOSPTI_MouseDown;
				if (_sprOSPTI != null)
				{
					_sprOSPTI.Change -= handler;
					_sprOSPTI.MouseDown -= mouseHandler;
				}
				_sprOSPTI = value;
				if (_sprOSPTI != null)
				{
					_sprOSPTI.Change += handler;
					_sprOSPTI.MouseDown += mouseHandler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
        {
			get
            {
				return _sprOSPTI_Sheet1;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprOSPTI_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSIncDisallwnExmpUs10
        {
			get
            {
				return _txtOSIncDisallwnExmpUs10;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtDividendsIncome_TextChanged;
                if (_txtOSIncDisallwnExmpUs10 != null)
                {
                    _txtOSIncDisallwnExmpUs10.TextChanged -= handler;
                }
                _txtOSIncDisallwnExmpUs10 = value;
                if (_txtOSIncDisallwnExmpUs10 != null)
                {
                    _txtOSIncDisallwnExmpUs10.TextChanged += handler;
                }
            }
		}
		internal virtual System.Windows.Forms.Label Label603
        {
			get
            {
				return _Label603;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label603 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label702
        {
			get
            {
				return _Label702;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label702 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
			get
            {
				return _sprOSAccruDtls;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprOSAccruDtls = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
        {
			get
            {
				return _sprOSAccruDtls_Sheet1;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprOSAccruDtls_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label703
        {
			get
            {
				return _Label703;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label703 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSDed59RaceHor
        {
			get
            {
				return _txtOSDed59RaceHor;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtReceiptRaceHorse_TextChanged;
				if (_txtOSDed59RaceHor != null)
				{
					_txtOSDed59RaceHor.TextChanged -= handler;
				}
				_txtOSDed59RaceHor = value;
				if (_txtOSDed59RaceHor != null)
				{
					_txtOSDed59RaceHor.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSDed58RaceHor
        {
			get
            {
				return _txtOSDed58RaceHor;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtReceiptRaceHorse_TextChanged;
				if (_txtOSDed58RaceHor != null)
				{
					_txtOSDed58RaceHor.TextChanged -= handler;
				}
				_txtOSDed58RaceHor = value;
				if (_txtOSDed58RaceHor != null)
				{
					_txtOSDed58RaceHor.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label715
        {
			get
            {
				return _Label715;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label715 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label717
        {
			get
            {
				return _Label717;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label717 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSDed59
        {
			get
            {
				return _txtOSDed59;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtOtherGrossIncome_TextChanged;
				if (_txtOSDed59 != null)
				{
					_txtOSDed59.TextChanged -= handler;
				}
				_txtOSDed59 = value;
				if (_txtOSDed59 != null)
				{
					_txtOSDed59.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSDed58
        {
			get
            {
				return _txtOSDed58;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtOtherGrossIncome_TextChanged;
				if (_txtOSDed58 != null)
				{
					_txtOSDed58.TextChanged -= handler;
				}
				_txtOSDed58 = value;
				if (_txtOSDed58 != null)
				{
					_txtOSDed58.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label723
        {
			get
            {
				return _Label723;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label723 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label724
        {
			get
            {
				return _Label724;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label724 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOtherSourceIncome
        {
			get
            {
				return _txtOtherSourceIncome;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtOtherSourceIncome = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtBalanceRaceHorseIncome
        {
			get
            {
				return _txtBalanceRaceHorseIncome;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtOtherIncomeOthSource_TextChanged;
				if (_txtBalanceRaceHorseIncome != null)
				{
					_txtBalanceRaceHorseIncome.TextChanged -= handler;
				}
				_txtBalanceRaceHorseIncome = value;
				if (_txtBalanceRaceHorseIncome != null)
				{
					_txtBalanceRaceHorseIncome.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtDeductionSec57RaceHorse
        {
			get
            {
				return _txtDeductionSec57RaceHorse;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtReceiptRaceHorse_TextChanged;
				if (_txtDeductionSec57RaceHorse != null)
				{
					_txtDeductionSec57RaceHorse.TextChanged -= handler;
				}
				_txtDeductionSec57RaceHorse = value;
				if (_txtDeductionSec57RaceHorse != null)
				{
					_txtDeductionSec57RaceHorse.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtReceiptRaceHorse
        {
			get
            {
				return _txtReceiptRaceHorse;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtReceiptRaceHorse_TextChanged;
				if (_txtReceiptRaceHorse != null)
				{
					_txtReceiptRaceHorse.TextChanged -= handler;
				}
				_txtReceiptRaceHorse = value;
				if (_txtReceiptRaceHorse != null)
				{
					_txtReceiptRaceHorse.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOtherIncomeOthSource
        {
			get
            {
				return _txtOtherIncomeOthSource;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtOtherIncomeOthSource_TextChanged;
				if (_txtOtherIncomeOthSource != null)
				{
					_txtOtherIncomeOthSource.TextChanged -= handler;
				}
				_txtOtherIncomeOthSource = value;
				if (_txtOtherIncomeOthSource != null)
				{
					_txtOtherIncomeOthSource.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label725
        {
			get
            {
				return _Label725;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label725 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label726
        {
			get
            {
				return _Label726;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label726 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label727
        {
			get
            {
				return _Label727;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label727 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label728
        {
			get
            {
				return _Label728;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label728 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label729
        {
			get
            {
				return _Label729;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label729 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label730
        {
			get
            {
				return _Label730;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label730 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtIncomeFrmOthSrc
        {
			get
            {
				return _txtIncomeFrmOthSrc;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtIncomeFrmOthSrc_TextChanged;
				if (_txtIncomeFrmOthSrc != null)
				{
					_txtIncomeFrmOthSrc.TextChanged -= handler;
				}
				_txtIncomeFrmOthSrc = value;
				if (_txtIncomeFrmOthSrc != null)
				{
					_txtIncomeFrmOthSrc.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTotalSec57
        {
			get
            {
				return _txtTotalSec57;
            }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtOtherGrossIncome_TextChanged;
				if (_txtTotalSec57 != null)
				{
					_txtTotalSec57.TextChanged -= handler;
				}
				_txtTotalSec57 = value;
				if (_txtTotalSec57 != null)
				{
					_txtTotalSec57.TextChanged += handler;
				}
			}
		}
	}
}
