using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR6_25
    {
        internal virtual System.Windows.Forms.Label Label161
        {
            get { return _Label161; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label161 = value; }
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

        internal virtual System.Windows.Forms.Label Label349
        {
            get { return _Label349; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label349 = value; }
        }

        internal virtual System.Windows.Forms.Label Label392
        {
            get { return _Label392; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label392 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtIncChrgAtSpecialRate
        {
            get { return _txtIncChrgAtSpecialRate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtWinningFromLotteries_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtIncChrgAtSpecialRate;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtIncChrgAtSpecialRate = value;
                textBox = _txtIncChrgAtSpecialRate;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtWinningFromLotteries
        {
            get { return _txtWinningFromLotteries; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtWinningFromLotteries_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtWinningFromLotteries;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtWinningFromLotteries = value;
                textBox = _txtWinningFromLotteries;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label393
        {
            get { return _Label393; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label393 = value; }
        }

        internal virtual System.Windows.Forms.Label Label395
        {
            get { return _Label395; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label395 = value; }
        }

        internal virtual System.Windows.Forms.Label Label397
        {
            get { return _Label397; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label397 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtOtherGrossIncome
        {
            get { return _txtOtherGrossIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtOtherGrossIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOtherGrossIncome = value;
                textBox = _txtOtherGrossIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label400
        {
            get { return _Label400; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label400 = value; }
        }

        internal virtual System.Windows.Forms.Label Label401
        {
            get { return _Label401; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label401 = value; }
        }

        internal virtual System.Windows.Forms.Label Label402
        {
            get { return _Label402; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label402 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtOS_SI_PassIncome
        {
            get { return _txtOS_SI_PassIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtWinningFromLotteries_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtOS_SI_PassIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOS_SI_PassIncome = value;
                textBox = _txtOS_SI_PassIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSTotSI
        {
            get { return _txtOSTotSI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtIncomeFrmOthSrc_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtOSTotSI;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOSTotSI = value;
                textBox = _txtOSTotSI;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label403
        {
            get { return _Label403; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label403 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtOSDed59
        {
            get { return _txtOSDed59; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtOSDed59;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOSDed59 = value;
                textBox = _txtOSDed59;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSDed58
        {
            get { return _txtOSDed58; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtOSDed58;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOSDed58 = value;
                textBox = _txtOSDed58;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label404
        {
            get { return _Label404; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label404 = value; }
        }

        internal virtual System.Windows.Forms.Label Label421
        {
            get { return _Label421; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label421 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOS2
        {
            get { return _sprOS2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprOS2_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprOS2_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprOS2_ComboCloseUp);
                System.EventHandler leaveHandler = new System.EventHandler(sprOS2_Leave);
                System.EventHandler enterHandler = new System.EventHandler(sprOS2_Enter);
                FarPoint.Win.Spread.FpSpread spread = _sprOS2;
                if (spread != null)
                {
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    spread.ComboCloseUp -= comboCloseUpHandler;
                    spread.Leave -= leaveHandler;
                    spread.Enter -= enterHandler;
                }
                _sprOS2 = value;
                spread = _sprOS2;
                if (spread != null)
                {
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    spread.ComboCloseUp += comboCloseUpHandler;
                    spread.Leave += leaveHandler;
                    spread.Enter += enterHandler;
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
            set
            {
                System.EventHandler handler = new System.EventHandler(txtDTAA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtDTAA = value;
                textBox = _txtDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOtherIncomeOthSource
        {
            get { return _txtOtherIncomeOthSource; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtOtherIncomeOthSource_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtOtherIncomeOthSource;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOtherIncomeOthSource = value;
                textBox = _txtOtherIncomeOthSource;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label422
        {
            get { return _Label422; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label422 = value; }
        }

        internal virtual System.Windows.Forms.Label Label423
        {
            get { return _Label423; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label423 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtIncomeFrmOthSrc
        {
            get { return _txtIncomeFrmOthSrc; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtIncomeFrmOthSrc_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtIncomeFrmOthSrc;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtIncomeFrmOthSrc = value;
                textBox = _txtIncomeFrmOthSrc;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalSec57
        {
            get { return _txtTotalSec57; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtTotalSec57;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtTotalSec57 = value;
                textBox = _txtTotalSec57;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDepreciationSec57
        {
            get { return _txtDepreciationSec57; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtExpensesSec57_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtDepreciationSec57;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtDepreciationSec57 = value;
                textBox = _txtDepreciationSec57;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtExpensesSec57
        {
            get { return _txtExpensesSec57; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtExpensesSec57_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtExpensesSec57;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtExpensesSec57 = value;
                textBox = _txtExpensesSec57;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label426
        {
            get { return _Label426; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label426 = value; }
        }

        internal virtual System.Windows.Forms.Label Label427
        {
            get { return _Label427; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label427 = value; }
        }

        internal virtual System.Windows.Forms.Label Label428
        {
            get { return _Label428; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label428 = value; }
        }

        internal virtual System.Windows.Forms.Label Label429
        {
            get { return _Label429; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label429 = value; }
        }

        internal virtual System.Windows.Forms.Label Label430
        {
            get { return _Label430; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label430 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
            get { return _sprOSAccruDtls; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOSAccruDtls = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
        {
            get { return _sprOSAccruDtls_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOSAccruDtls_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtOSDed59RaceHor
        {
            get { return _txtOSDed59RaceHor; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtOSDed59RaceHor;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOSDed59RaceHor = value;
                textBox = _txtOSDed59RaceHor;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSDed58RaceHor
        {
            get { return _txtOSDed58RaceHor; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtOSDed58RaceHor;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOSDed58RaceHor = value;
                textBox = _txtOSDed58RaceHor;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label431
        {
            get { return _Label431; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label431 = value; }
        }

        internal virtual System.Windows.Forms.Label Label432
        {
            get { return _Label432; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label432 = value; }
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
                System.EventHandler handler = new System.EventHandler(txtOtherIncomeOthSource_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtBalanceRaceHorseIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtBalanceRaceHorseIncome = value;
                textBox = _txtBalanceRaceHorseIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductionSec57RaceHorse
        {
            get { return _txtDeductionSec57RaceHorse; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtDeductionSec57RaceHorse;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtDeductionSec57RaceHorse = value;
                textBox = _txtDeductionSec57RaceHorse;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReceiptRaceHorse
        {
            get { return _txtReceiptRaceHorse; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtReceiptRaceHorse;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtReceiptRaceHorse = value;
                textBox = _txtReceiptRaceHorse;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label433
        {
            get { return _Label433; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label433 = value; }
        }

        internal virtual System.Windows.Forms.Label Label434
        {
            get { return _Label434; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label434 = value; }
        }

        internal virtual System.Windows.Forms.Label Label435
        {
            get { return _Label435; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label435 = value; }
        }

        internal virtual System.Windows.Forms.Label Label436
        {
            get { return _Label436; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label436 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationC
        {
            get { return _txtOthDonationC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtOthDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtOthDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOthDonationC = value;
                textBox = _txtOthDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationC
        {
            get { return _txtCashDonationC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtCashDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtCashDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtCashDonationC = value;
                textBox = _txtCashDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }
    }
}
