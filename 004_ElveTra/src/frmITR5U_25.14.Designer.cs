using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        internal virtual TextBox txtOS68
        {
            get
            {
                return _txtOS68;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtOS68_TextChanged;
                EventHandler value3 = txtOS68_TextChanged;
                TextBox txtOS = _txtOS68;
                if (txtOS != null)
                {
                    txtOS.TextChanged -= value2;
                    txtOS.TextChanged -= value3;
                }

                _txtOS68 = value;
                txtOS = _txtOS68;
                if (txtOS != null)
                {
                    txtOS.TextChanged += value2;
                    txtOS.TextChanged += value3;
                }
            }
        }

        internal virtual TextBox txtOS69
        {
            get
            {
                return _txtOS69;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtOS68_TextChanged;
                TextBox txtOS = _txtOS69;
                if (txtOS != null)
                {
                    txtOS.TextChanged -= value2;
                }

                _txtOS69 = value;
                txtOS = _txtOS69;
                if (txtOS != null)
                {
                    txtOS.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOS69A
        {
            get
            {
                return _txtOS69A;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtOS68_TextChanged;
                TextBox txtOS = _txtOS69A;
                if (txtOS != null)
                {
                    txtOS.TextChanged -= value2;
                }

                _txtOS69A = value;
                txtOS = _txtOS69A;
                if (txtOS != null)
                {
                    txtOS.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOS69B
        {
            get
            {
                return _txtOS69B;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtOS68_TextChanged;
                TextBox txtOS = _txtOS69B;
                if (txtOS != null)
                {
                    txtOS.TextChanged -= value2;
                }

                _txtOS69B = value;
                txtOS = _txtOS69B;
                if (txtOS != null)
                {
                    txtOS.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOS69C
        {
            get
            {
                return _txtOS69C;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtOS68_TextChanged;
                TextBox txtOS = _txtOS69C;
                if (txtOS != null)
                {
                    txtOS.TextChanged -= value2;
                }

                _txtOS69C = value;
                txtOS = _txtOS69C;
                if (txtOS != null)
                {
                    txtOS.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOSTot115BBE
        {
            get
            {
                return _txtOSTot115BBE;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtWinningFromLotteries_TextChanged;
                TextBox txtOSTot115BBE = _txtOSTot115BBE;
                if (txtOSTot115BBE != null)
                {
                    txtOSTot115BBE.TextChanged -= value2;
                }

                _txtOSTot115BBE = value;
                txtOSTot115BBE = _txtOSTot115BBE;
                if (txtOSTot115BBE != null)
                {
                    txtOSTot115BBE.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label158
        {
            get
            {
                return _Label158;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label158 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
        {
            get
            {
                return _sprOSSI;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprOSSI_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value3 = sprOSSI_Advance;
                MouseEventHandler value4 = sprOSSI_MouseDown;
                FarPoint.Win.Spread.FpSpread sprOSSI = _sprOSSI;
                if (sprOSSI != null)
                {
                    sprOSSI.Change -= value2;
                    sprOSSI.Advance -= value3;
                    sprOSSI.MouseDown -= value4;
                }

                _sprOSSI = value;
                sprOSSI = _sprOSSI;
                if (sprOSSI != null)
                {
                    sprOSSI.Change += value2;
                    sprOSSI.Advance += value3;
                    sprOSSI.MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1
        {
            get
            {
                return _sprOSSI_Sheet1;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _sprOSSI_Sheet1 = value;
            }
        }

        internal virtual Label Label232
        {
            get
            {
                return _Label232;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label236 = value;
            }
        }

        internal virtual Label Label256
        {
            get
            {
                return _Label256;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label256 = value;
            }
        }

        internal virtual Label Label359
        {
            get
            {
                return _Label359;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label359 = value;
            }
        }

        internal virtual Label Label379
        {
            get
            {
                return _Label379;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label379 = value;
            }
        }

        internal virtual TextBox txtIncChrgAtSpecialRate
        {
            get
            {
                return _txtIncChrgAtSpecialRate;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtWinningFromLotteries_TextChanged;
                TextBox txtIncChrgAtSpecialRate = _txtIncChrgAtSpecialRate;
                if (txtIncChrgAtSpecialRate != null)
                {
                    txtIncChrgAtSpecialRate.TextChanged -= value2;
                }

                _txtIncChrgAtSpecialRate = value;
                txtIncChrgAtSpecialRate = _txtIncChrgAtSpecialRate;
                if (txtIncChrgAtSpecialRate != null)
                {
                    txtIncChrgAtSpecialRate.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtWinningFromLotteries
        {
            get
            {
                return _txtWinningFromLotteries;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtWinningFromLotteries_TextChanged;
                TextBox txtWinningFromLotteries = _txtWinningFromLotteries;
                if (txtWinningFromLotteries != null)
                {
                    txtWinningFromLotteries.TextChanged -= value2;
                }

                _txtWinningFromLotteries = value;
                txtWinningFromLotteries = _txtWinningFromLotteries;
                if (txtWinningFromLotteries != null)
                {
                    txtWinningFromLotteries.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label380
        {
            get
            {
                return _Label380;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label380 = value;
            }
        }

        internal virtual Label Label381
        {
            get
            {
                return _Label381;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label381 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOS2
        {
            get
            {
                return _sprOS2;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                MouseEventHandler value2 = sprOS2_MouseDown;
                EventHandler value3 = sprOS2_Enter;
                EventHandler value4 = sprOS2_Leave;
                FarPoint.Win.Spread.AdvanceEventHandler value5 = sprOS2_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value6 = sprOS2_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler value7 = sprOS2_ComboCloseUp;
                FarPoint.Win.Spread.FpSpread sprOS = _sprOS2;
                if (sprOS != null)
                {
                    sprOS.MouseDown -= value2;
                    sprOS.Enter -= value3;
                    sprOS.Leave -= value4;
                    sprOS.Advance -= value5;
                    sprOS.Change -= value6;
                    sprOS.ComboCloseUp -= value7;
                }

                _sprOS2 = value;
                sprOS = _sprOS2;
                if (sprOS != null)
                {
                    sprOS.MouseDown += value2;
                    sprOS.Enter += value3;
                    sprOS.Leave += value4;
                    sprOS.Advance += value5;
                    sprOS.Change += value6;
                    sprOS.ComboCloseUp += value7;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1
        {
            get
            {
                return _sprOS2_Sheet1;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _txtDTAA = value;
            }
        }

        internal virtual Label Label382
        {
            get
            {
                return _Label382;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label382 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
            get
            {
                return _sprOSAccruDtls;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                MouseEventHandler value2 = sprOSAccruDtls_MouseDown;
                FarPoint.Win.Spread.FpSpread sprOSAccruDtls = _sprOSAccruDtls;
                if (sprOSAccruDtls != null)
                {
                    sprOSAccruDtls.MouseDown -= value2;
                }

                _sprOSAccruDtls = value;
                sprOSAccruDtls = _sprOSAccruDtls;
                if (sprOSAccruDtls != null)
                {
                    sprOSAccruDtls.MouseDown += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
        {
            get
            {
                return _sprOSAccruDtls_Sheet1;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _sprOSAccruDtls_Sheet1 = value;
            }
        }

        internal virtual Label Label383
        {
            get
            {
                return _Label383;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label383 = value;
            }
        }

        internal virtual TextBox txtOSDed59RaceHor
        {
            get
            {
                return _txtOSDed59RaceHor;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtReceiptRaceHorse_TextChanged;
                TextBox txtOSDed59RaceHor = _txtOSDed59RaceHor;
                if (txtOSDed59RaceHor != null)
                {
                    txtOSDed59RaceHor.TextChanged -= value2;
                }

                _txtOSDed59RaceHor = value;
                txtOSDed59RaceHor = _txtOSDed59RaceHor;
                if (txtOSDed59RaceHor != null)
                {
                    txtOSDed59RaceHor.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOSDed58RaceHor
        {
            get
            {
                return _txtOSDed58RaceHor;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtReceiptRaceHorse_TextChanged;
                TextBox txtOSDed58RaceHor = _txtOSDed58RaceHor;
                if (txtOSDed58RaceHor != null)
                {
                    txtOSDed58RaceHor.TextChanged -= value2;
                }

                _txtOSDed58RaceHor = value;
                txtOSDed58RaceHor = _txtOSDed58RaceHor;
                if (txtOSDed58RaceHor != null)
                {
                    txtOSDed58RaceHor.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label386
        {
            get
            {
                return _Label386;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label386 = value;
            }
        }

        internal virtual Label Label391
        {
            get
            {
                return _Label391;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label391 = value;
            }
        }

        internal virtual TextBox txtOSDed59
        {
            get
            {
                return _txtOSDed59;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtOtherGrossIncome_TextChanged;
                TextBox txtOSDed = _txtOSDed59;
                if (txtOSDed != null)
                {
                    txtOSDed.TextChanged -= value2;
                }

                _txtOSDed59 = value;
                txtOSDed = _txtOSDed59;
                if (txtOSDed != null)
                {
                    txtOSDed.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOSDed58
        {
            get
            {
                return _txtOSDed58;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtOtherGrossIncome_TextChanged;
                TextBox txtOSDed = _txtOSDed58;
                if (txtOSDed != null)
                {
                    txtOSDed.TextChanged -= value2;
                }

                _txtOSDed58 = value;
                txtOSDed = _txtOSDed58;
                if (txtOSDed != null)
                {
                    txtOSDed.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label392
        {
            get
            {
                return _Label392;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label392 = value;
            }
        }

        internal virtual Label Label395
        {
            get
            {
                return _Label395;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label395 = value;
            }
        }

        internal virtual TextBox txtOtherSourceIncome
        {
            get
            {
                return _txtOtherSourceIncome;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtOtherIncomeOthSource_TextChanged;
                TextBox txtBalanceRaceHorseIncome = _txtBalanceRaceHorseIncome;
                if (txtBalanceRaceHorseIncome != null)
                {
                    txtBalanceRaceHorseIncome.TextChanged -= value2;
                }

                _txtBalanceRaceHorseIncome = value;
                txtBalanceRaceHorseIncome = _txtBalanceRaceHorseIncome;
                if (txtBalanceRaceHorseIncome != null)
                {
                    txtBalanceRaceHorseIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtDeductionSec57RaceHorse
        {
            get
            {
                return _txtDeductionSec57RaceHorse;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtReceiptRaceHorse_TextChanged;
                TextBox txtDeductionSec57RaceHorse = _txtDeductionSec57RaceHorse;
                if (txtDeductionSec57RaceHorse != null)
                {
                    txtDeductionSec57RaceHorse.TextChanged -= value2;
                }

                _txtDeductionSec57RaceHorse = value;
                txtDeductionSec57RaceHorse = _txtDeductionSec57RaceHorse;
                if (txtDeductionSec57RaceHorse != null)
                {
                    txtDeductionSec57RaceHorse.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtReceiptRaceHorse
        {
            get
            {
                return _txtReceiptRaceHorse;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtReceiptRaceHorse_TextChanged;
                TextBox txtReceiptRaceHorse = _txtReceiptRaceHorse;
                if (txtReceiptRaceHorse != null)
                {
                    txtReceiptRaceHorse.TextChanged -= value2;
                }

                _txtReceiptRaceHorse = value;
                txtReceiptRaceHorse = _txtReceiptRaceHorse;
                if (txtReceiptRaceHorse != null)
                {
                    txtReceiptRaceHorse.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOtherIncomeOthSource
        {
            get
            {
                return _txtOtherIncomeOthSource;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtOtherIncomeOthSource_TextChanged;
                TextBox txtOtherIncomeOthSource = _txtOtherIncomeOthSource;
                if (txtOtherIncomeOthSource != null)
                {
                    txtOtherIncomeOthSource.TextChanged -= value2;
                }

                _txtOtherIncomeOthSource = value;
                txtOtherIncomeOthSource = _txtOtherIncomeOthSource;
                if (txtOtherIncomeOthSource != null)
                {
                    txtOtherIncomeOthSource.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label396
        {
            get
            {
                return _Label396;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label396 = value;
            }
        }

        internal virtual Label Label402
        {
            get
            {
                return _Label402;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label402 = value;
            }
        }

        internal virtual Label Label403
        {
            get
            {
                return _Label403;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label403 = value;
            }
        }

        internal virtual Label Label404
        {
            get
            {
                return _Label404;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label404 = value;
            }
        }

        internal virtual Label Label405
        {
            get
            {
                return _Label405;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label405 = value;
            }
        }

        internal virtual Label Label406
        {
            get
            {
                return _Label406;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label406 = value;
            }
        }

        internal virtual TextBox txtIncomeFrmOthSrc
        {
            get
            {
                return _txtIncomeFrmOthSrc;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtIncomeFrmOthSrc_TextChanged;
                TextBox txtIncomeFrmOthSrc = _txtIncomeFrmOthSrc;
                if (txtIncomeFrmOthSrc != null)
                {
                    txtIncomeFrmOthSrc.TextChanged -= value2;
                }

                _txtIncomeFrmOthSrc = value;
                txtIncomeFrmOthSrc = _txtIncomeFrmOthSrc;
                if (txtIncomeFrmOthSrc != null)
                {
                    txtIncomeFrmOthSrc.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtTotalSec57
        {
            get
            {
                return _txtTotalSec57;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtOtherGrossIncome_TextChanged;
                TextBox txtTotalSec = _txtTotalSec57;
                if (txtTotalSec != null)
                {
                    txtTotalSec.TextChanged -= value2;
                }

                _txtTotalSec57 = value;
                txtTotalSec = _txtTotalSec57;
                if (txtTotalSec != null)
                {
                    txtTotalSec.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtDepreciationSec57
        {
            get
            {
                return _txtDepreciationSec57;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtExpensesSec57_TextChanged;
                TextBox txtDepreciationSec = _txtDepreciationSec57;
                if (txtDepreciationSec != null)
                {
                    txtDepreciationSec.TextChanged -= value2;
                }

                _txtDepreciationSec57 = value;
                txtDepreciationSec = _txtDepreciationSec57;
                if (txtDepreciationSec != null)
                {
                    txtDepreciationSec.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtExpensesSec57
        {
            get
            {
                return _txtExpensesSec57;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                EventHandler value2 = txtExpensesSec57_TextChanged;
                TextBox txtExpensesSec = _txtExpensesSec57;
                if (txtExpensesSec != null)
                {
                    txtExpensesSec.TextChanged -= value2;
                }

                _txtExpensesSec57 = value;
                txtExpensesSec = _txtExpensesSec57;
                if (txtExpensesSec != null)
                {
                    txtExpensesSec.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label407
        {
            get
            {
                return _Label407;
            }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                _Label407 = value;
            }
        }
    }
}
