namespace ElveTra
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {

        internal virtual System.Windows.Forms.Label Label161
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

        internal virtual System.Windows.Forms.Label Label232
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

        internal virtual System.Windows.Forms.Label Label233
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

        internal virtual System.Windows.Forms.Label Label234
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

        internal virtual System.Windows.Forms.Label Label235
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

        internal virtual System.Windows.Forms.Label Label236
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

        internal virtual System.Windows.Forms.Label Label349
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

        internal virtual System.Windows.Forms.Label Label392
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

        internal virtual System.Windows.Forms.TextBox txtIncChrgAtSpecialRate
        {
            get
            {
                return _txtIncChrgAtSpecialRate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtWinningFromLotteries_TextChanged);
                if (_txtIncChrgAtSpecialRate != null)
                {
                    _txtIncChrgAtSpecialRate.TextChanged -= evh;
                }

                _txtIncChrgAtSpecialRate = value;
                if (_txtIncChrgAtSpecialRate != null)
                {
                    _txtIncChrgAtSpecialRate.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtWinningFromLotteries
        {
            get
            {
                return _txtWinningFromLotteries;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtWinningFromLotteries_TextChanged);
                if (_txtWinningFromLotteries != null)
                {
                    _txtWinningFromLotteries.TextChanged -= evh;
                }

                _txtWinningFromLotteries = value;
                if (_txtWinningFromLotteries != null)
                {
                    _txtWinningFromLotteries.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label393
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

        internal virtual System.Windows.Forms.Label Label395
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

        internal virtual System.Windows.Forms.Label Label397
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

        internal virtual System.Windows.Forms.TextBox txtOtherGrossIncome
        {
            get
            {
                return _txtOtherGrossIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                if (_txtOtherGrossIncome != null)
                {
                    _txtOtherGrossIncome.TextChanged -= evh;
                }

                _txtOtherGrossIncome = value;
                if (_txtOtherGrossIncome != null)
                {
                    _txtOtherGrossIncome.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label400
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

        internal virtual System.Windows.Forms.Label Label401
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

        internal virtual System.Windows.Forms.Label Label402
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

        internal virtual System.Windows.Forms.TextBox txtOS_SI_PassIncome
        {
            get
            {
                return _txtOS_SI_PassIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtWinningFromLotteries_TextChanged);
                if (_txtOS_SI_PassIncome != null)
                {
                    _txtOS_SI_PassIncome.TextChanged -= evh;
                }

                _txtOS_SI_PassIncome = value;
                if (_txtOS_SI_PassIncome != null)
                {
                    _txtOS_SI_PassIncome.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSTotSI
        {
            get
            {
                return _txtOSTotSI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtIncomeFrmOthSrc_TextChanged);
                if (_txtOSTotSI != null)
                {
                    _txtOSTotSI.TextChanged -= evh;
                }

                _txtOSTotSI = value;
                if (_txtOSTotSI != null)
                {
                    _txtOSTotSI.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label403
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

        internal virtual System.Windows.Forms.TextBox txtOSDed59
        {
            get
            {
                return _txtOSDed59;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                if (_txtOSDed59 != null)
                {
                    _txtOSDed59.TextChanged -= evh;
                }

                _txtOSDed59 = value;
                if (_txtOSDed59 != null)
                {
                    _txtOSDed59.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSDed58
        {
            get
            {
                return _txtOSDed58;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                if (_txtOSDed58 != null)
                {
                    _txtOSDed58.TextChanged -= evh;
                }

                _txtOSDed58 = value;
                if (_txtOSDed58 != null)
                {
                    _txtOSDed58.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label404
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

        internal virtual System.Windows.Forms.Label Label421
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
                var advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprOS2_Advance);
                var change = new FarPoint.Win.Spread.ChangeEventHandler(sprOS2_Change);
                var comboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprOS2_ComboCloseUp);
                var leave = new System.EventHandler(sprOS2_Leave);
                var enter = new System.EventHandler(sprOS2_Enter);
                if (_sprOS2 != null)
                {
                    _sprOS2.Advance -= advance;
                    _sprOS2.Change -= change;
                    _sprOS2.ComboCloseUp -= comboCloseUp;
                    _sprOS2.Leave -= leave;
                    _sprOS2.Enter -= enter;
                }

                _sprOS2 = value;
                if (_sprOS2 != null)
                {
                    _sprOS2.Advance += advance;
                    _sprOS2.Change += change;
                    _sprOS2.ComboCloseUp += comboCloseUp;
                    _sprOS2.Leave += leave;
                    _sprOS2.Enter += enter;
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

        internal virtual System.Windows.Forms.TextBox txtDTAA
        {
            get
            {
                return _txtDTAA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtDTAA_TextChanged);
                if (_txtDTAA != null)
                {
                    _txtDTAA.TextChanged -= evh;
                }

                _txtDTAA = value;
                if (_txtDTAA != null)
                {
                    _txtDTAA.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOtherIncomeOthSource
        {
            get
            {
                return _txtOtherIncomeOthSource;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtOtherIncomeOthSource_TextChanged);
                if (_txtOtherIncomeOthSource != null)
                {
                    _txtOtherIncomeOthSource.TextChanged -= evh;
                }

                _txtOtherIncomeOthSource = value;
                if (_txtOtherIncomeOthSource != null)
                {
                    _txtOtherIncomeOthSource.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label422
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

        internal virtual System.Windows.Forms.Label Label423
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

        internal virtual System.Windows.Forms.TextBox txtIncomeFrmOthSrc
        {
            get
            {
                return _txtIncomeFrmOthSrc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtIncomeFrmOthSrc_TextChanged);
                if (_txtIncomeFrmOthSrc != null)
                {
                    _txtIncomeFrmOthSrc.TextChanged -= evh;
                }

                _txtIncomeFrmOthSrc = value;
                if (_txtIncomeFrmOthSrc != null)
                {
                    _txtIncomeFrmOthSrc.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalSec57
        {
            get
            {
                return _txtTotalSec57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                if (_txtTotalSec57 != null)
                {
                    _txtTotalSec57.TextChanged -= evh;
                }

                _txtTotalSec57 = value;
                if (_txtTotalSec57 != null)
                {
                    _txtTotalSec57.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDepreciationSec57
        {
            get
            {
                return _txtDepreciationSec57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtExpensesSec57_TextChanged);
                if (_txtDepreciationSec57 != null)
                {
                    _txtDepreciationSec57.TextChanged -= evh;
                }

                _txtDepreciationSec57 = value;
                if (_txtDepreciationSec57 != null)
                {
                    _txtDepreciationSec57.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtExpensesSec57
        {
            get
            {
                return _txtExpensesSec57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtExpensesSec57_TextChanged);
                if (_txtExpensesSec57 != null)
                {
                    _txtExpensesSec57.TextChanged -= evh;
                }

                _txtExpensesSec57 = value;
                if (_txtExpensesSec57 != null)
                {
                    _txtExpensesSec57.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label426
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

        internal virtual System.Windows.Forms.Label Label427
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

        internal virtual System.Windows.Forms.Label Label428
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

        internal virtual System.Windows.Forms.Label Label429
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

        internal virtual System.Windows.Forms.Label Label430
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

        internal virtual System.Windows.Forms.TextBox txtOSDed59RaceHor
        {
            get
            {
                return _txtOSDed59RaceHor;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                if (_txtOSDed59RaceHor != null)
                {
                    _txtOSDed59RaceHor.TextChanged -= evh;
                }

                _txtOSDed59RaceHor = value;
                if (_txtOSDed59RaceHor != null)
                {
                    _txtOSDed59RaceHor.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSDed58RaceHor
        {
            get
            {
                return _txtOSDed58RaceHor;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                if (_txtOSDed58RaceHor != null)
                {
                    _txtOSDed58RaceHor.TextChanged -= evh;
                }

                _txtOSDed58RaceHor = value;
                if (_txtOSDed58RaceHor != null)
                {
                    _txtOSDed58RaceHor.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label431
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

        internal virtual System.Windows.Forms.Label Label432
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

        internal virtual System.Windows.Forms.TextBox txtOtherSourceIncome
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

        internal virtual System.Windows.Forms.TextBox txtBalanceRaceHorseIncome
        {
            get
            {
                return _txtBalanceRaceHorseIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtOtherIncomeOthSource_TextChanged);
                if (_txtBalanceRaceHorseIncome != null)
                {
                    _txtBalanceRaceHorseIncome.TextChanged -= evh;
                }

                _txtBalanceRaceHorseIncome = value;
                if (_txtBalanceRaceHorseIncome != null)
                {
                    _txtBalanceRaceHorseIncome.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductionSec57RaceHorse
        {
            get
            {
                return _txtDeductionSec57RaceHorse;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                if (_txtDeductionSec57RaceHorse != null)
                {
                    _txtDeductionSec57RaceHorse.TextChanged -= evh;
                }

                _txtDeductionSec57RaceHorse = value;
                if (_txtDeductionSec57RaceHorse != null)
                {
                    _txtDeductionSec57RaceHorse.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReceiptRaceHorse
        {
            get
            {
                return _txtReceiptRaceHorse;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                if (_txtReceiptRaceHorse != null)
                {
                    _txtReceiptRaceHorse.TextChanged -= evh;
                }

                _txtReceiptRaceHorse = value;
                if (_txtReceiptRaceHorse != null)
                {
                    _txtReceiptRaceHorse.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label433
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

        internal virtual System.Windows.Forms.Label Label434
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

        internal virtual System.Windows.Forms.Label Label435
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

        internal virtual System.Windows.Forms.Label Label436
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

        internal virtual System.Windows.Forms.TextBox txtOthDonationC
        {
            get
            {
                return _txtOthDonationC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtOthDonationA_TextChanged);
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged -= evh;
                }

                _txtOthDonationC = value;
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged += evh;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationC
        {
            get
            {
                return _txtCashDonationC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var evh = new System.EventHandler(txtCashDonationA_TextChanged);
                if (_txtCashDonationC != null)
                {
                    _txtCashDonationC.TextChanged -= evh;
                }

                _txtCashDonationC = value;
                if (_txtCashDonationC != null)
                {
                    _txtCashDonationC.TextChanged += evh;
                }
            }
        }
    }
}
