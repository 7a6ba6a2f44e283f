using System;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;
namespace ElveTra
{
	public partial class frmITR6U_24 : System.Windows.Forms.Form
	{
		internal virtual Label Label161
		{
			get
			{
				return _Label161;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label161 = value;
			}
		}

		internal virtual Label Label232
		{
			get
			{
				return _Label232;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label232 = value;
			}
		}

		internal virtual Label Label233
		{
			get
			{
				return _Label233;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label233 = value;
			}
		}

		internal virtual Label Label234
		{
			get
			{
				return _Label234;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label234 = value;
			}
		}

		internal virtual Label Label235
		{
			get
			{
				return _Label235;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label235 = value;
			}
		}

		internal virtual Label Label236
		{
			get
			{
				return _Label236;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label236 = value;
			}
		}

		internal virtual Label Label349
		{
			get
			{
				return _Label349;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label349 = value;
			}
		}

		internal virtual Label Label392
		{
			get
			{
				return _Label392;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label392 = value;
			}
		}

		internal virtual TextBox txtIncChrgAtSpecialRate
		{
			get
			{
				return _txtIncChrgAtSpecialRate;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtWinningFromLotteries_TextChanged;
				TextBox txtIncChrgAtSpecialRate = _txtIncChrgAtSpecialRate;
				if (txtIncChrgAtSpecialRate != null)
				{
					((TextBox)txtIncChrgAtSpecialRate).TextChanged -= value2;
				}
				_txtIncChrgAtSpecialRate = value;
				txtIncChrgAtSpecialRate = _txtIncChrgAtSpecialRate;
				if (txtIncChrgAtSpecialRate != null)
				{
					((TextBox)txtIncChrgAtSpecialRate).TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtWinningFromLotteries
		{
			get
			{
				return _txtWinningFromLotteries;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtWinningFromLotteries_TextChanged;
				TextBox txtWinningFromLotteries = _txtWinningFromLotteries;
				if (txtWinningFromLotteries != null)
				{
					((TextBox)txtWinningFromLotteries).TextChanged -= value2;
				}
				_txtWinningFromLotteries = value;
				txtWinningFromLotteries = _txtWinningFromLotteries;
				if (txtWinningFromLotteries != null)
				{
					((TextBox)txtWinningFromLotteries).TextChanged += value2;
				}
			}
		}

		internal virtual Label Label393
		{
			get
			{
				return _Label393;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label393 = value;
			}
		}

		internal virtual Label Label395
		{
			get
			{
				return _Label395;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label395 = value;
			}
		}

		internal virtual Label Label397
		{
			get
			{
				return _Label397;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label397 = value;
			}
		}

		internal virtual TextBox txtOtherGrossIncome
		{
			get
			{
				return _txtOtherGrossIncome;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOtherGrossIncome_TextChanged;
				TextBox txtOtherGrossIncome = _txtOtherGrossIncome;
				if (txtOtherGrossIncome != null)
				{
					((TextBox)txtOtherGrossIncome).TextChanged -= value2;
				}
				_txtOtherGrossIncome = value;
				txtOtherGrossIncome = _txtOtherGrossIncome;
				if (txtOtherGrossIncome != null)
				{
					((TextBox)txtOtherGrossIncome).TextChanged += value2;
				}
			}
		}

		internal virtual Label Label400
		{
			get
			{
				return _Label400;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label400 = value;
			}
		}

		internal virtual Label Label401
		{
			get
			{
				return _Label401;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label401 = value;
			}
		}

		internal virtual Label Label402
		{
			get
			{
				return _Label402;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label402 = value;
			}
		}

		internal virtual TextBox txtOS_SI_PassIncome
		{
			get
			{
				return _txtOS_SI_PassIncome;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtWinningFromLotteries_TextChanged;
				TextBox txtOS_SI_PassIncome = _txtOS_SI_PassIncome;
				if (txtOS_SI_PassIncome != null)
				{
					((TextBox)txtOS_SI_PassIncome).TextChanged -= value2;
				}
				_txtOS_SI_PassIncome = value;
				txtOS_SI_PassIncome = _txtOS_SI_PassIncome;
				if (txtOS_SI_PassIncome != null)
				{
					((TextBox)txtOS_SI_PassIncome).TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtOSTotSI
		{
			get
			{
				return _txtOSTotSI;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtIncomeFrmOthSrc_TextChanged;
				TextBox txtOSTotSI = _txtOSTotSI;
				if (txtOSTotSI != null)
				{
					((TextBox)txtOSTotSI).TextChanged -= value2;
				}
				_txtOSTotSI = value;
				txtOSTotSI = _txtOSTotSI;
				if (txtOSTotSI != null)
				{
					((TextBox)txtOSTotSI).TextChanged += value2;
				}
			}
		}

		internal virtual Label Label403
		{
			get
			{
				return _Label403;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label403 = value;
			}
		}

		internal virtual TextBox txtOSDed59
		{
			get
			{
				return _txtOSDed59;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOtherGrossIncome_TextChanged;
				TextBox txtOSDed = _txtOSDed59;
				if (txtOSDed != null)
				{
					((TextBox)txtOSDed).TextChanged -= value2;
				}
				_txtOSDed59 = value;
				txtOSDed = _txtOSDed59;
				if (txtOSDed != null)
				{
					((TextBox)txtOSDed).TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtOSDed58
		{
			get
			{
				return _txtOSDed58;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOtherGrossIncome_TextChanged;
				TextBox txtOSDed = _txtOSDed58;
				if (txtOSDed != null)
				{
					((TextBox)txtOSDed).TextChanged -= value2;
				}
				_txtOSDed58 = value;
				txtOSDed = _txtOSDed58;
				if (txtOSDed != null)
				{
					((TextBox)txtOSDed).TextChanged += value2;
				}
			}
		}

		internal virtual Label Label404
		{
			get
			{
				return _Label404;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label404 = value;
			}
		}

		internal virtual Label Label421
		{
			get
			{
				return _Label421;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label421 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOS2
		{
			get
			{
				return _sprOS2;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprOS2_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value3 = sprOS2_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler value4 = sprOS2_ComboCloseUp;
				EventHandler value5 = sprOS2_Leave;
				EventHandler value6 = sprOS2_Enter;
				FarPoint.Win.Spread.FpSpread sprOS = _sprOS2;
				if ((object)sprOS != null)
				{
					((FarPoint.Win.Spread.FpSpread)sprOS).Advance -= value2;
					((FarPoint.Win.Spread.FpSpread)sprOS).Change -= value3;
					((FarPoint.Win.Spread.FpSpread)sprOS).ComboCloseUp -= value4;
					((Control)sprOS).Leave -= value5;
					((Control)sprOS).Enter -= value6;
				}
				_sprOS2 = value;
				sprOS = _sprOS2;
				if ((object)sprOS != null)
				{
					((FarPoint.Win.Spread.FpSpread)sprOS).Advance += value2;
					((FarPoint.Win.Spread.FpSpread)sprOS).Change += value3;
					((FarPoint.Win.Spread.FpSpread)sprOS).ComboCloseUp += value4;
					((Control)sprOS).Leave += value5;
					((Control)sprOS).Enter += value6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1
		{
			get
			{
				return _sprOS2_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprOS2_Sheet1 = value;
			}
		}

		internal virtual TextBox txtDTAA
		{
			get
			{
				return _txtDTAA;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtDTAA_TextChanged;
				TextBox txtDTAA = _txtDTAA;
				if (txtDTAA != null)
				{
					((TextBox)txtDTAA).TextChanged -= value2;
				}
				_txtDTAA = value;
				txtDTAA = _txtDTAA;
				if (txtDTAA != null)
				{
					((TextBox)txtDTAA).TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtOtherIncomeOthSource
		{
			get
			{
				return _txtOtherIncomeOthSource;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOtherIncomeOthSource_TextChanged;
				TextBox txtOtherIncomeOthSource = _txtOtherIncomeOthSource;
				if (txtOtherIncomeOthSource != null)
				{
					((TextBox)txtOtherIncomeOthSource).TextChanged -= value2;
				}
				_txtOtherIncomeOthSource = value;
				txtOtherIncomeOthSource = _txtOtherIncomeOthSource;
				if (txtOtherIncomeOthSource != null)
				{
					((TextBox)txtOtherIncomeOthSource).TextChanged += value2;
				}
			}
		}

		internal virtual Label Label422
		{
			get
			{
				return _Label422;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label422 = value;
			}
		}

		internal virtual Label Label423
		{
			get
			{
				return _Label423;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label423 = value;
			}
		}

		internal virtual TextBox txtIncomeFrmOthSrc
		{
			get
			{
				return _txtIncomeFrmOthSrc;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtIncomeFrmOthSrc_TextChanged;
				TextBox txtIncomeFrmOthSrc = _txtIncomeFrmOthSrc;
				if (txtIncomeFrmOthSrc != null)
				{
					((TextBox)txtIncomeFrmOthSrc).TextChanged -= value2;
				}
				_txtIncomeFrmOthSrc = value;
				txtIncomeFrmOthSrc = _txtIncomeFrmOthSrc;
				if (txtIncomeFrmOthSrc != null)
				{
					((TextBox)txtIncomeFrmOthSrc).TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtTotalSec57
		{
			get
			{
				return _txtTotalSec57;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOtherGrossIncome_TextChanged;
				TextBox txtTotalSec = _txtTotalSec57;
				if (txtTotalSec != null)
				{
					((TextBox)txtTotalSec).TextChanged -= value2;
				}
				_txtTotalSec57 = value;
				txtTotalSec = _txtTotalSec57;
				if (txtTotalSec != null)
				{
					((TextBox)txtTotalSec).TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtDepreciationSec57
		{
			get
			{
				return _txtDepreciationSec57;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtExpensesSec57_TextChanged;
				TextBox txtDepreciationSec = _txtDepreciationSec57;
				if (txtDepreciationSec != null)
				{
					((TextBox)txtDepreciationSec).TextChanged -= value2;
				}
				_txtDepreciationSec57 = value;
				txtDepreciationSec = _txtDepreciationSec57;
				if (txtDepreciationSec != null)
				{
					((TextBox)txtDepreciationSec).TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtExpensesSec57
		{
			get
			{
				return _txtExpensesSec57;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtExpensesSec57_TextChanged;
				TextBox txtExpensesSec = _txtExpensesSec57;
				if (txtExpensesSec != null)
				{
					((TextBox)txtExpensesSec).TextChanged -= value2;
				}
				_txtExpensesSec57 = value;
				txtExpensesSec = _txtExpensesSec57;
				if (txtExpensesSec != null)
				{
					((TextBox)txtExpensesSec).TextChanged += value2;
				}
			}
		}

		internal virtual Label Label426
		{
			get
			{
				return _Label426;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label426 = value;
			}
		}

		internal virtual Label Label427
		{
			get
			{
				return _Label427;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label427 = value;
			}
		}

		internal virtual Label Label428
		{
			get
			{
				return _Label428;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label428 = value;
			}
		}

		internal virtual Label Label429
		{
			get
			{
				return _Label429;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label429 = value;
			}
		}

		internal virtual Label Label430
		{
			get
			{
				return _Label430;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label430 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
		{
			get
			{
				return _sprOSAccruDtls;
			}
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
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprOSAccruDtls_Sheet1 = value;
			}
		}

		internal virtual TextBox txtOSDed59RaceHor
		{
			get
			{
				return _txtOSDed59RaceHor;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtReceiptRaceHorse_TextChanged;
				TextBox txtOSDed59RaceHor = _txtOSDed59RaceHor;
				if (txtOSDed59RaceHor != null)
				{
					((TextBox)txtOSDed59RaceHor).TextChanged -= value2;
				}
				_txtOSDed59RaceHor = value;
				txtOSDed59RaceHor = _txtOSDed59RaceHor;
				if (txtOSDed59RaceHor != null)
				{
					((TextBox)txtOSDed59RaceHor).TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtOSDed58RaceHor
		{
			get
			{
				return _txtOSDed58RaceHor;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtReceiptRaceHorse_TextChanged;
				TextBox txtOSDed58RaceHor = _txtOSDed58RaceHor;
				if (txtOSDed58RaceHor != null)
				{
					((TextBox)txtOSDed58RaceHor).TextChanged -= value2;
				}
				_txtOSDed58RaceHor = value;
				txtOSDed58RaceHor = _txtOSDed58RaceHor;
				if (txtOSDed58RaceHor != null)
				{
					((TextBox)txtOSDed58RaceHor).TextChanged += value2;
				}
			}
		}

		internal virtual Label Label431
		{
			get
			{
				return _Label431;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label431 = value;
			}
		}

		internal virtual Label Label432
		{
			get
			{
				return _Label432;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label432 = value;
			}
		}

		internal virtual TextBox txtOtherSourceIncome
		{
			get
			{
				return _txtOtherSourceIncome;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtOtherSourceIncome = value;
			}
		}

		internal virtual TextBox txtBalanceRaceHorseIncome
		{
			get
			{
				return _txtBalanceRaceHorseIncome;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOtherIncomeOthSource_TextChanged;
				TextBox txtBalanceRaceHorseIncome = _txtBalanceRaceHorseIncome;
				if (txtBalanceRaceHorseIncome != null)
				{
					((TextBox)txtBalanceRaceHorseIncome).TextChanged -= value2;
				}
				_txtBalanceRaceHorseIncome = value;
				txtBalanceRaceHorseIncome = _txtBalanceRaceHorseIncome;
				if (txtBalanceRaceHorseIncome != null)
				{
					((TextBox)txtBalanceRaceHorseIncome).TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtDeductionSec57RaceHorse
		{
			get
			{
				return _txtDeductionSec57RaceHorse;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtReceiptRaceHorse_TextChanged;
				TextBox txtDeductionSec57RaceHorse = _txtDeductionSec57RaceHorse;
				if (txtDeductionSec57RaceHorse != null)
				{
					((TextBox)txtDeductionSec57RaceHorse).TextChanged -= value2;
				}
				_txtDeductionSec57RaceHorse = value;
				txtDeductionSec57RaceHorse = _txtDeductionSec57RaceHorse;
				if (txtDeductionSec57RaceHorse != null)
				{
					((TextBox)txtDeductionSec57RaceHorse).TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtReceiptRaceHorse
		{
			get
			{
				return _txtReceiptRaceHorse;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtReceiptRaceHorse_TextChanged;
				TextBox txtReceiptRaceHorse = _txtReceiptRaceHorse;
				if (txtReceiptRaceHorse != null)
				{
					((TextBox)txtReceiptRaceHorse).TextChanged -= value2;
				}
				_txtReceiptRaceHorse = value;
				txtReceiptRaceHorse = _txtReceiptRaceHorse;
				if (txtReceiptRaceHorse != null)
				{
					((TextBox)txtReceiptRaceHorse).TextChanged += value2;
				}
			}
		}

		internal virtual Label Label433
		{
			get
			{
				return _Label433;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label433 = value;
			}
		}

		internal virtual Label Label434
		{
			get
			{
				return _Label434;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label434 = value;
			}
		}

		internal virtual Label Label435
		{
			get
			{
				return _Label435;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label435 = value;
			}
		}

		internal virtual Label Label436
		{
			get
			{
				return _Label436;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label436 = value;
			}
		}

		internal virtual TextBox txtOthDonationC
		{
			get
			{
				return _txtOthDonationC;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOthDonationA_TextChanged;
				TextBox txtOthDonationC = _txtOthDonationC;
				if (txtOthDonationC != null)
				{
					((TextBox)txtOthDonationC).TextChanged -= value2;
				}
				_txtOthDonationC = value;
				txtOthDonationC = _txtOthDonationC;
				if (txtOthDonationC != null)
				{
					((TextBox)txtOthDonationC).TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtCashDonationC
		{
			get
			{
				return _txtCashDonationC;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtCashDonationA_TextChanged;
				TextBox txtCashDonationC = _txtCashDonationC;
				if (txtCashDonationC != null)
				{
					((TextBox)txtCashDonationC).TextChanged -= value2;
				}
				_txtCashDonationC = value;
				txtCashDonationC = _txtCashDonationC;
				if (txtCashDonationC != null)
				{
					((TextBox)txtCashDonationC).TextChanged += value2;
				}
			}
		}
	}
}
