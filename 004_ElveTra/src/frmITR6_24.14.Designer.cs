namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label161
        {
            get
            {
                return _Label161;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var TextChangedEventHandler = new System.EventHandler(txtWinningFromLotteries_TextChanged);
                var argsender = _txtIncChrgAtSpecialRate;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtIncChrgAtSpecialRate = value;
                argsender = _txtIncChrgAtSpecialRate;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtWinningFromLotteries
        {
            get
            {
                return _txtWinningFromLotteries;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var TextChangedEventHandler = new System.EventHandler(txtWinningFromLotteries_TextChanged);
                var argsender = _txtWinningFromLotteries;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtWinningFromLotteries = value;
                argsender = _txtWinningFromLotteries;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label393
        {
            get
            {
                return _Label393;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var TextChangedEventHandler = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                var argsender = _txtOtherGrossIncome;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtOtherGrossIncome = value;
                argsender = _txtOtherGrossIncome;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label400
        {
            get
            {
                return _Label400;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var TextChangedEventHandler = new System.EventHandler(txtWinningFromLotteries_TextChanged);
                var argsender = _txtOS_SI_PassIncome;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtOS_SI_PassIncome = value;
                argsender = _txtOS_SI_PassIncome;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSTotSI
        {
            get
            {
                return _txtOSTotSI;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var TextChangedEventHandler = new System.EventHandler(txtIncomeFrmOthSrc_TextChanged);
                var argsender = _txtOSTotSI;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtOSTotSI = value;
                argsender = _txtOSTotSI;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label403
        {
            get
            {
                return _Label403;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var TextChangedEventHandler = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                var argsender = _txtOSDed59;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtOSDed59 = value;
                argsender = _txtOSDed59;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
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
                var TextChangedEventHandler = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                var argsender = _txtOSDed58;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtOSDed58 = value;
                argsender = _txtOSDed58;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label404
        {
            get
            {
                return _Label404;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprOS2_Advance);
                var ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprOS2_Change);
                var ComboCloseUpEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprOS2_ComboCloseUp);
                var LeaveEventHandler = new System.EventHandler(sprOS2_Leave);
                var EnterEventHandler = new System.EventHandler(sprOS2_Enter);
                var argsender = _sprOS2;
                if (argsender is object)
                {
                    argsender.Advance -= AdvanceEventHandler;
                    argsender.Change -= ChangeEventHandler;
                    argsender.ComboCloseUp -= ComboCloseUpEventHandler;
                    ((System.Windows.Forms.Control)argsender).Leave -= LeaveEventHandler;
                    ((System.Windows.Forms.Control)argsender).Enter -= EnterEventHandler;
                }

                _sprOS2 = value;
                argsender = _sprOS2;
                if (argsender is object)
                {
                    argsender.Advance += AdvanceEventHandler;
                    argsender.Change += ChangeEventHandler;
                    argsender.ComboCloseUp += ComboCloseUpEventHandler;
                    ((System.Windows.Forms.Control)argsender).Leave += LeaveEventHandler;
                    ((System.Windows.Forms.Control)argsender).Enter += EnterEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1
        {
            get
            {
                return _sprOS2_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var TextChangedEventHandler = new System.EventHandler(txtDTAA_TextChanged);
                var argsender = _txtDTAA;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtDTAA = value;
                argsender = _txtDTAA;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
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
                var TextChangedEventHandler = new System.EventHandler(txtOtherIncomeOthSource_TextChanged);
                var argsender = _txtOtherIncomeOthSource;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtOtherIncomeOthSource = value;
                argsender = _txtOtherIncomeOthSource;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label422
        {
            get
            {
                return _Label422;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var TextChangedEventHandler = new System.EventHandler(txtIncomeFrmOthSrc_TextChanged);
                var argsender = _txtIncomeFrmOthSrc;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtIncomeFrmOthSrc = value;
                argsender = _txtIncomeFrmOthSrc;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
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
                var TextChangedEventHandler = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                var argsender = _txtTotalSec57;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtTotalSec57 = value;
                argsender = _txtTotalSec57;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDepreciationSec57
        {
            get
            {
                return _txtDepreciationSec57;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var TextChangedEventHandler = new System.EventHandler(txtExpensesSec57_TextChanged);
                var argsender = _txtDepreciationSec57;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtDepreciationSec57 = value;
                argsender = _txtDepreciationSec57;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtExpensesSec57
        {
            get
            {
                return _txtExpensesSec57;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var TextChangedEventHandler = new System.EventHandler(txtExpensesSec57_TextChanged);
                var argsender = _txtExpensesSec57;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtExpensesSec57 = value;
                argsender = _txtExpensesSec57;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label426
        {
            get
            {
                return _Label426;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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
                var TextChangedEventHandler = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                var argsender = _txtOSDed59RaceHor;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtOSDed59RaceHor = value;
                argsender = _txtOSDed59RaceHor;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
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
                var TextChangedEventHandler = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                var argsender = _txtOSDed58RaceHor;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtOSDed58RaceHor = value;
                argsender = _txtOSDed58RaceHor;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label431
        {
            get
            {
                return _Label431;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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
                var TextChangedEventHandler = new System.EventHandler(txtOtherIncomeOthSource_TextChanged);
                var argsender = _txtBalanceRaceHorseIncome;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtBalanceRaceHorseIncome = value;
                argsender = _txtBalanceRaceHorseIncome;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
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
                var TextChangedEventHandler = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                var argsender = _txtDeductionSec57RaceHorse;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtDeductionSec57RaceHorse = value;
                argsender = _txtDeductionSec57RaceHorse;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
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
                var TextChangedEventHandler = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                var argsender = _txtReceiptRaceHorse;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtReceiptRaceHorse = value;
                argsender = _txtReceiptRaceHorse;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label433
        {
            get
            {
                return _Label433;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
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

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var TextChangedEventHandler = new System.EventHandler(txtOthDonationA_TextChanged);
                var argsender = _txtOthDonationC;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtOthDonationC = value;
                argsender = _txtOthDonationC;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationC
        {
            get
            {
                return _txtCashDonationC;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var TextChangedEventHandler = new System.EventHandler(txtCashDonationA_TextChanged);
                var argsender = _txtCashDonationC;
                if (argsender is object)
                {
                    argsender.TextChanged -= TextChangedEventHandler;
                }

                _txtCashDonationC = value;
                argsender = _txtCashDonationC;
                if (argsender is object)
                {
                    argsender.TextChanged += TextChangedEventHandler;
                }
            }
        }
    }
}
