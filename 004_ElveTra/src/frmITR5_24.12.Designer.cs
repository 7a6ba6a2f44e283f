using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtOS69
		{
			get { return _txtOS69; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOS68_TextChanged;
				if (_txtOS69 != null)
					_txtOS69.TextChanged -= handler;
				_txtOS69 = value;
				if (_txtOS69 != null)
					_txtOS69.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69A
		{
			get { return _txtOS69A; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOS68_TextChanged;
				if (_txtOS69A != null)
					_txtOS69A.TextChanged -= handler;
				_txtOS69A = value;
				if (_txtOS69A != null)
					_txtOS69A.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69B
		{
			get { return _txtOS69B; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOS68_TextChanged;
				if (_txtOS69B != null)
					_txtOS69B.TextChanged -= handler;
				_txtOS69B = value;
				if (_txtOS69B != null)
					_txtOS69B.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69C
		{
			get { return _txtOS69C; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOS68_TextChanged;
				if (_txtOS69C != null)
					_txtOS69C.TextChanged -= handler;
				_txtOS69C = value;
				if (_txtOS69C != null)
					_txtOS69C.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSTot115BBE
		{
			get { return _txtOSTot115BBE; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtWinningFromLotteries_TextChanged;
				if (_txtOSTot115BBE != null)
					_txtOSTot115BBE.TextChanged -= handler;
				_txtOSTot115BBE = value;
				if (_txtOSTot115BBE != null)
					_txtOSTot115BBE.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label158
		{
			get { return _Label158; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label158 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
		{
			get { return _sprOSSI; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprOSSI_Change;
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprOSSI_Advance;
				MouseEventHandler mouseDownHandler = sprOSSI_MouseDown;
				if (_sprOSSI != null)
				{
					_sprOSSI.Change -= changeHandler;
					_sprOSSI.Advance -= advanceHandler;
					_sprOSSI.MouseDown -= mouseDownHandler;
				}
				_sprOSSI = value;
				if (_sprOSSI != null)
				{
					_sprOSSI.Change += changeHandler;
					_sprOSSI.Advance += advanceHandler;
					_sprOSSI.MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1
		{
			get { return _sprOSSI_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprOSSI_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.Label Label232
		{
			get { return _Label232; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label232 = value; }
		}

		internal virtual System.Windows.Forms.Label Label233
		{
			get { return _Label233; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label233 = value; }
		}

		internal virtual System.Windows.Forms.Label Label234
		{
			get { return _Label234; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label234 = value; }
		}

		internal virtual System.Windows.Forms.Label Label235
		{
			get { return _Label235; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label235 = value; }
		}

		internal virtual System.Windows.Forms.Label Label236
		{
			get { return _Label236; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label236 = value; }
		}

		internal virtual System.Windows.Forms.Label Label256
		{
			get { return _Label256; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label256 = value; }
		}

		internal virtual System.Windows.Forms.Label Label359
		{
			get { return _Label359; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label359 = value; }
		}

		internal virtual System.Windows.Forms.Label Label379
		{
			get { return _Label379; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label379 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtIncChrgAtSpecialRate
		{
			get { return _txtIncChrgAtSpecialRate; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtWinningFromLotteries_TextChanged;
				if (_txtIncChrgAtSpecialRate != null)
					_txtIncChrgAtSpecialRate.TextChanged -= handler;
				_txtIncChrgAtSpecialRate = value;
				if (_txtIncChrgAtSpecialRate != null)
					_txtIncChrgAtSpecialRate.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtWinningFromLotteries
		{
			get { return _txtWinningFromLotteries; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtWinningFromLotteries_TextChanged;
				if (_txtWinningFromLotteries != null)
					_txtWinningFromLotteries.TextChanged -= handler;
				_txtWinningFromLotteries = value;
				if (_txtWinningFromLotteries != null)
					_txtWinningFromLotteries.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label380
		{
			get { return _Label380; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label380 = value; }
		}

		internal virtual System.Windows.Forms.Label Label381
		{
			get { return _Label381; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label381 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOS2
		{
			get { return _sprOS2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler mouseDownHandler = sprOS2_MouseDown;
				EventHandler enterHandler = sprOS2_Enter;
				EventHandler leaveHandler = sprOS2_Leave;
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprOS2_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprOS2_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = sprOS2_ComboCloseUp;
				if (_sprOS2 != null)
				{
					_sprOS2.MouseDown -= mouseDownHandler;
					_sprOS2.Enter -= enterHandler;
					_sprOS2.Leave -= leaveHandler;
					_sprOS2.Advance -= advanceHandler;
					_sprOS2.Change -= changeHandler;
					_sprOS2.ComboCloseUp -= comboCloseUpHandler;
				}
				_sprOS2 = value;
				if (_sprOS2 != null)
				{
					_sprOS2.MouseDown += mouseDownHandler;
					_sprOS2.Enter += enterHandler;
					_sprOS2.Leave += leaveHandler;
					_sprOS2.Advance += advanceHandler;
					_sprOS2.Change += changeHandler;
					_sprOS2.ComboCloseUp += comboCloseUpHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1
		{
			get { return _sprOS2_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprOS2_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtDTAA
		{
			get { return _txtDTAA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtDTAA = value; }
		}

		internal virtual System.Windows.Forms.Label Label382
		{
			get { return _Label382; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label382 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
		{
			get { return _sprOSAccruDtls; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler mouseDownHandler = sprOSAccruDtls_MouseDown;
				if (_sprOSAccruDtls != null)
					_sprOSAccruDtls.MouseDown -= mouseDownHandler;
				_sprOSAccruDtls = value;
				if (_sprOSAccruDtls != null)
					_sprOSAccruDtls.MouseDown += mouseDownHandler;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
		{
			get { return _sprOSAccruDtls_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprOSAccruDtls_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.Label Label383
		{
			get { return _Label383; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label383 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtOSDed59RaceHor
		{
			get { return _txtOSDed59RaceHor; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtReceiptRaceHorse_TextChanged;
				if (_txtOSDed59RaceHor != null)
					_txtOSDed59RaceHor.TextChanged -= handler;
				_txtOSDed59RaceHor = value;
				if (_txtOSDed59RaceHor != null)
					_txtOSDed59RaceHor.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSDed58RaceHor
		{
			get { return _txtOSDed58RaceHor; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtReceiptRaceHorse_TextChanged;
				if (_txtOSDed58RaceHor != null)
					_txtOSDed58RaceHor.TextChanged -= handler;
				_txtOSDed58RaceHor = value;
				if (_txtOSDed58RaceHor != null)
					_txtOSDed58RaceHor.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label386
		{
			get { return _Label386; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label386 = value; }
		}

		internal virtual System.Windows.Forms.Label Label391
		{
			get { return _Label391; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label391 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtOSDed59
		{
			get { return _txtOSDed59; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOtherGrossIncome_TextChanged;
				if (_txtOSDed59 != null)
					_txtOSDed59.TextChanged -= handler;
				_txtOSDed59 = value;
				if (_txtOSDed59 != null)
					_txtOSDed59.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSDed58
		{
			get { return _txtOSDed58; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOtherGrossIncome_TextChanged;
				if (_txtOSDed58 != null)
					_txtOSDed58.TextChanged -= handler;
				_txtOSDed58 = value;
				if (_txtOSDed58 != null)
					_txtOSDed58.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label392
		{
			get { return _Label392; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label392 = value; }
		}

		internal virtual System.Windows.Forms.Label Label395
		{
			get { return _Label395; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label395 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtOtherSourceIncome
		{
			get { return _txtOtherSourceIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtOtherSourceIncome = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtBalanceRaceHorseIncome
		{
			get { return _txtBalanceRaceHorseIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOtherIncomeOthSource_TextChanged;
				if (_txtBalanceRaceHorseIncome != null)
					_txtBalanceRaceHorseIncome.TextChanged -= handler;
				_txtBalanceRaceHorseIncome = value;
				if (_txtBalanceRaceHorseIncome != null)
					_txtBalanceRaceHorseIncome.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDeductionSec57RaceHorse
		{
			get { return _txtDeductionSec57RaceHorse; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtReceiptRaceHorse_TextChanged;
				if (_txtDeductionSec57RaceHorse != null)
					_txtDeductionSec57RaceHorse.TextChanged -= handler;
				_txtDeductionSec57RaceHorse = value;
				if (_txtDeductionSec57RaceHorse != null)
					_txtDeductionSec57RaceHorse.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtReceiptRaceHorse
		{
			get { return _txtReceiptRaceHorse; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtReceiptRaceHorse_TextChanged;
				if (_txtReceiptRaceHorse != null)
					_txtReceiptRaceHorse.TextChanged -= handler;
				_txtReceiptRaceHorse = value;
				if (_txtReceiptRaceHorse != null)
					_txtReceiptRaceHorse.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOtherIncomeOthSource
		{
			get { return _txtOtherIncomeOthSource; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOtherIncomeOthSource_TextChanged;
				if (_txtOtherIncomeOthSource != null)
					_txtOtherIncomeOthSource.TextChanged -= handler;
				_txtOtherIncomeOthSource = value;
				if (_txtOtherIncomeOthSource != null)
					_txtOtherIncomeOthSource.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label396
		{
			get { return _Label396; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label396 = value; }
		}

		internal virtual System.Windows.Forms.Label Label402
		{
			get { return _Label402; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label402 = value; }
		}

		internal virtual System.Windows.Forms.Label Label403
		{
			get { return _Label403; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label403 = value; }
		}

		internal virtual System.Windows.Forms.Label Label404
		{
			get { return _Label404; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label404 = value; }
		}

		internal virtual System.Windows.Forms.Label Label405
		{
			get { return _Label405; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label405 = value; }
		}

		internal virtual System.Windows.Forms.Label Label406
		{
			get { return _Label406; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label406 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtIncomeFrmOthSrc
		{
			get { return _txtIncomeFrmOthSrc; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtIncomeFrmOthSrc_TextChanged;
				if (_txtIncomeFrmOthSrc != null)
					_txtIncomeFrmOthSrc.TextChanged -= handler;
				_txtIncomeFrmOthSrc = value;
				if (_txtIncomeFrmOthSrc != null)
					_txtIncomeFrmOthSrc.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalSec57
		{
			get { return _txtTotalSec57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOtherGrossIncome_TextChanged;
				if (_txtTotalSec57 != null)
					_txtTotalSec57.TextChanged -= handler;
				_txtTotalSec57 = value;
				if (_txtTotalSec57 != null)
					_txtTotalSec57.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDepreciationSec57
		{
			get { return _txtDepreciationSec57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtExpensesSec57_TextChanged;
				if (_txtDepreciationSec57 != null)
					_txtDepreciationSec57.TextChanged -= handler;
				_txtDepreciationSec57 = value;
				if (_txtDepreciationSec57 != null)
					_txtDepreciationSec57.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtExpensesSec57
		{
			get { return _txtExpensesSec57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtExpensesSec57_TextChanged;
				if (_txtExpensesSec57 != null)
					_txtExpensesSec57.TextChanged -= handler;
				_txtExpensesSec57 = value;
				if (_txtExpensesSec57 != null)
					_txtExpensesSec57.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label407
		{
			get { return _Label407; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label407 = value; }
		}

		internal virtual System.Windows.Forms.Label Label408
		{
			get { return _Label408; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label408 = value; }
		}

		internal virtual System.Windows.Forms.Label Label409
		{
			get { return _Label409; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label409 = value; }
		}
	}
}
