/*
 * Wraps the form's controls in properties so that replacing a control also moves its event
 * subscriptions. Each setter with handlers detaches them from the control currently held, stores
 * the new control and then attaches the same handlers to it. Label, sheet and some text box
 * properties only store and return their field. Many text boxes share one TextChanged handler, so
 * an edit in any box of a group runs the same routine, such as the three donation columns or the
 * race horse deduction boxes. The spread properties pass mouse, focus, cell-advance, change and
 * combo close-up events to per-grid handlers.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Pure pass-through: a label carries no subscriptions here, so swapping it in or out wires
        /// nothing and the old label keeps whatever handlers other code gave it.
        /// </summary>
        internal virtual Label Label235
        {
            get { return _Label235; }
            set { _Label235 = value; }
        }

        internal virtual Label Label236
        {
            get { return _Label236; }
            set { _Label236 = value; }
        }

        internal virtual Label Label256
        {
            get { return _Label256; }
            set { _Label256 = value; }
        }

        internal virtual Label Label359
        {
            get { return _Label359; }
            set { _Label359 = value; }
        }

        internal virtual Label Label379
        {
            get { return _Label379; }
            set { _Label379 = value; }
        }

        /// <summary>
        /// Shares txtWinningFromLotteries_TextChanged with the txtWinningFromLotteries box below,
        /// so typing in either box runs that one handler.
        /// </summary>
        internal virtual TextBox txtIncChrgAtSpecialRate
        {
            get { return _txtIncChrgAtSpecialRate; }
            set
            {
                // The delegate is built once and used for both removal and addition. Removal still
                // finds the earlier subscription because two delegates for the same method on the
                // same form compare equal.
                EventHandler handler = txtWinningFromLotteries_TextChanged;
                // On the first assignment the field is still null, so there is nothing to detach.
                // Without this check, the first assignment would throw when it tried to
                // unsubscribe from a null control.
                if (_txtIncChrgAtSpecialRate != null)
                {
                    _txtIncChrgAtSpecialRate.TextChanged -= handler;
                }

                // Storing the new box before subscribing means the handler finds the new control
                // in the property once it fires. Setting null leaves the form with no subscription
                // to this box.
                _txtIncChrgAtSpecialRate = value;
                if (_txtIncChrgAtSpecialRate != null)
                {
                    _txtIncChrgAtSpecialRate.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Uses the same setter pattern and the same handler as txtIncChrgAtSpecialRate. Assigning
        /// the same instance twice runs -= and then += on it, so it still ends with exactly one
        /// subscription and one call per edit.
        /// </summary>
        internal virtual TextBox txtWinningFromLotteries
        {
            get { return _txtWinningFromLotteries; }
            set
            {
                EventHandler handler = txtWinningFromLotteries_TextChanged;
                if (_txtWinningFromLotteries != null)
                {
                    _txtWinningFromLotteries.TextChanged -= handler;
                }

                _txtWinningFromLotteries = value;
                if (_txtWinningFromLotteries != null)
                {
                    _txtWinningFromLotteries.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label380
        {
            get { return _Label380; }
            set { _Label380 = value; }
        }

        internal virtual Label Label381
        {
            get { return _Label381; }
            set { _Label381 = value; }
        }

        /// <summary>
        /// Six handlers are moved together. MouseDown, Enter and Leave are reached through the
        /// Control cast, while Advance, Change and ComboCloseUp are the spread's own events, each
        /// with its own delegate type.
        /// </summary>
        internal virtual FpSpread sprOS2
        {
            get { return _sprOS2; }
            set
            {
                MouseEventHandler mouseDownHandler = sprOS2_MouseDown;
                EventHandler enterHandler = sprOS2_Enter;
                EventHandler leaveHandler = sprOS2_Leave;
                AdvanceEventHandler advanceHandler = sprOS2_Advance;
                ChangeEventHandler changeHandler = sprOS2_Change;
                EditorNotifyEventHandler comboCloseUpHandler = sprOS2_ComboCloseUp;
                // All six are removed from the old grid before the field changes. If one were
                // skipped, the discarded grid would keep calling this form's handler for it.
                if (_sprOS2 != null)
                {
                    ((Control)_sprOS2).MouseDown -= mouseDownHandler;
                    ((Control)_sprOS2).Enter -= enterHandler;
                    ((Control)_sprOS2).Leave -= leaveHandler;
                    _sprOS2.Advance -= advanceHandler;
                    _sprOS2.Change -= changeHandler;
                    _sprOS2.ComboCloseUp -= comboCloseUpHandler;
                }

                // The new grid is stored first and then given all six handlers, in the same order
                // they were removed.
                _sprOS2 = value;
                if (_sprOS2 != null)
                {
                    ((Control)_sprOS2).MouseDown += mouseDownHandler;
                    ((Control)_sprOS2).Enter += enterHandler;
                    ((Control)_sprOS2).Leave += leaveHandler;
                    _sprOS2.Advance += advanceHandler;
                    _sprOS2.Change += changeHandler;
                    _sprOS2.ComboCloseUp += comboCloseUpHandler;
                }
            }
        }

        /// <summary>
        /// Replacing sprOS2 does not update this sheet reference; the two properties are set
        /// independently and can point at unrelated objects if only one is changed.
        /// </summary>
        internal virtual SheetView sprOS2_Sheet1
        {
            get { return _sprOS2_Sheet1; }
            set { _sprOS2_Sheet1 = value; }
        }

        /// <summary>
        /// Has no TextChanged handler, so edits to this box trigger no recalculation through this
        /// property.
        /// </summary>
        internal virtual TextBox txtDTAA
        {
            get { return _txtDTAA; }
            set { _txtDTAA = value; }
        }

        /// <summary>
        /// Plain label pass-through like the others.
        /// </summary>
        internal virtual Label Label382
        {
            get { return _Label382; }
            set { _Label382 = value; }
        }

        /// <summary>
        /// Only MouseDown is forwarded for this grid. Unlike sprOS2, focus, advance, change and
        /// combo events on it reach no handler set here.
        /// </summary>
        internal virtual FpSpread sprOSAccruDtls
        {
            get { return _sprOSAccruDtls; }
            set
            {
                MouseEventHandler handler = sprOSAccruDtls_MouseDown;
                if (_sprOSAccruDtls != null)
                {
                    ((Control)_sprOSAccruDtls).MouseDown -= handler;
                }

                _sprOSAccruDtls = value;
                if (_sprOSAccruDtls != null)
                {
                    ((Control)_sprOSAccruDtls).MouseDown += handler;
                }
            }
        }

        /// <summary>
        /// Held separately from sprOSAccruDtls, so it needs its own assignment when the grid is
        /// replaced.
        /// </summary>
        internal virtual SheetView sprOSAccruDtls_Sheet1
        {
            get { return _sprOSAccruDtls_Sheet1; }
            set { _sprOSAccruDtls_Sheet1 = value; }
        }

        internal virtual Label Label383
        {
            get { return _Label383; }
            set { _Label383 = value; }
        }

        /// <summary>
        /// One of four boxes, with txtOSDed58RaceHor, txtDeductionSec57RaceHorse and
        /// txtReceiptRaceHorse, that share txtReceiptRaceHorse_TextChanged. A change to any of them
        /// runs that one routine.
        /// </summary>
        internal virtual TextBox txtOSDed59RaceHor
        {
            get { return _txtOSDed59RaceHor; }
            set
            {
                EventHandler handler = txtReceiptRaceHorse_TextChanged;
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

        /// <summary>
        /// Same handler as txtOSDed59RaceHor. The old box is unsubscribed before the new one is
        /// stored, so only the box currently held raises the shared routine.
        /// </summary>
        internal virtual TextBox txtOSDed58RaceHor
        {
            get { return _txtOSDed58RaceHor; }
            set
            {
                EventHandler handler = txtReceiptRaceHorse_TextChanged;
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

        /// <summary>
        /// Plain label pass-through.
        /// </summary>
        internal virtual Label Label386
        {
            get { return _Label386; }
            set { _Label386 = value; }
        }

        internal virtual Label Label391
        {
            get { return _Label391; }
            set { _Label391 = value; }
        }

        /// <summary>
        /// With txtOSDed58 and txtTotalSec57, forms a group wired to
        /// txtOtherGrossIncome_TextChanged.
        /// </summary>
        internal virtual TextBox txtOSDed59
        {
            get { return _txtOSDed59; }
            set
            {
                EventHandler handler = txtOtherGrossIncome_TextChanged;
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

        /// <summary>
        /// Joins txtOSDed59 and txtTotalSec57 on txtOtherGrossIncome_TextChanged; replacing this
        /// box leaves the other two subscriptions untouched.
        /// </summary>
        internal virtual TextBox txtOSDed58
        {
            get { return _txtOSDed58; }
            set
            {
                EventHandler handler = txtOtherGrossIncome_TextChanged;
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

        /// <summary>
        /// Plain label pass-through.
        /// </summary>
        internal virtual Label Label392
        {
            get { return _Label392; }
            set { _Label392 = value; }
        }

        internal virtual Label Label395
        {
            get { return _Label395; }
            set { _Label395 = value; }
        }

        /// <summary>
        /// No handler is attached, so changing this box's text does not by itself run any of the
        /// TextChanged routines wired in this class.
        /// </summary>
        internal virtual TextBox txtOtherSourceIncome
        {
            get { return _txtOtherSourceIncome; }
            set { _txtOtherSourceIncome = value; }
        }

        /// <summary>
        /// Shares txtOtherIncomeOthSource_TextChanged with the txtOtherIncomeOthSource box, so an
        /// edit here and an edit there run the same handler.
        /// </summary>
        internal virtual TextBox txtBalanceRaceHorseIncome
        {
            get { return _txtBalanceRaceHorseIncome; }
            set
            {
                EventHandler handler = txtOtherIncomeOthSource_TextChanged;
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

        /// <summary>
        /// Third member of the group wired to txtReceiptRaceHorse_TextChanged, along with the two
        /// race horse boxes above.
        /// </summary>
        internal virtual TextBox txtDeductionSec57RaceHorse
        {
            get { return _txtDeductionSec57RaceHorse; }
            set
            {
                EventHandler handler = txtReceiptRaceHorse_TextChanged;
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

        /// <summary>
        /// Carries the handler that gives the race horse group its name. Each of the four boxes
        /// registers it separately, so each box has its own subscription.
        /// </summary>
        internal virtual TextBox txtReceiptRaceHorse
        {
            get { return _txtReceiptRaceHorse; }
            set
            {
                EventHandler handler = txtReceiptRaceHorse_TextChanged;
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

        /// <summary>
        /// Second box on txtOtherIncomeOthSource_TextChanged, next to txtBalanceRaceHorseIncome.
        /// </summary>
        internal virtual TextBox txtOtherIncomeOthSource
        {
            get { return _txtOtherIncomeOthSource; }
            set
            {
                EventHandler handler = txtOtherIncomeOthSource_TextChanged;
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

        /// <summary>
        /// Plain label pass-through; this run of labels holds no events.
        /// </summary>
        internal virtual Label Label396
        {
            get { return _Label396; }
            set { _Label396 = value; }
        }

        internal virtual Label Label402
        {
            get { return _Label402; }
            set { _Label402 = value; }
        }

        internal virtual Label Label403
        {
            get { return _Label403; }
            set { _Label403 = value; }
        }

        internal virtual Label Label404
        {
            get { return _Label404; }
            set { _Label404 = value; }
        }

        internal virtual Label Label405
        {
            get { return _Label405; }
            set { _Label405 = value; }
        }

        internal virtual Label Label406
        {
            get { return _Label406; }
            set { _Label406 = value; }
        }

        /// <summary>
        /// The only box shown wired to txtIncomeFrmOthSrc_TextChanged.
        /// </summary>
        internal virtual TextBox txtIncomeFrmOthSrc
        {
            get { return _txtIncomeFrmOthSrc; }
            set
            {
                EventHandler handler = txtIncomeFrmOthSrc_TextChanged;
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

        /// <summary>
        /// Although its name points to a total, it is wired like txtOSDed58 and txtOSDed59, so
        /// writing into it also runs txtOtherGrossIncome_TextChanged.
        /// </summary>
        internal virtual TextBox txtTotalSec57
        {
            get { return _txtTotalSec57; }
            set
            {
                EventHandler handler = txtOtherGrossIncome_TextChanged;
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

        /// <summary>
        /// Shares txtExpensesSec57_TextChanged with txtExpensesSec57, so either box runs that
        /// handler.
        /// </summary>
        internal virtual TextBox txtDepreciationSec57
        {
            get { return _txtDepreciationSec57; }
            set
            {
                EventHandler handler = txtExpensesSec57_TextChanged;
                if (_txtDepreciationSec57 != null)
                {
                    _txtDepreciationSec57.TextChanged -= handler;
                }

                _txtDepreciationSec57 = value;
                if (_txtDepreciationSec57 != null)
                {
                    _txtDepreciationSec57.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Second box on txtExpensesSec57_TextChanged. Its setter unsubscribes only this control,
        /// so the depreciation box keeps its own subscription.
        /// </summary>
        internal virtual TextBox txtExpensesSec57
        {
            get { return _txtExpensesSec57; }
            set
            {
                EventHandler handler = txtExpensesSec57_TextChanged;
                if (_txtExpensesSec57 != null)
                {
                    _txtExpensesSec57.TextChanged -= handler;
                }

                _txtExpensesSec57 = value;
                if (_txtExpensesSec57 != null)
                {
                    _txtExpensesSec57.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Plain label pass-through.
        /// </summary>
        internal virtual Label Label407
        {
            get { return _Label407; }
            set { _Label407 = value; }
        }

        internal virtual Label Label408
        {
            get { return _Label408; }
            set { _Label408 = value; }
        }

        internal virtual Label Label409
        {
            get { return _Label409; }
            set { _Label409 = value; }
        }

        internal virtual Label Label410
        {
            get { return _Label410; }
            set { _Label410 = value; }
        }

        /// <summary>
        /// Donation other-amount boxes for columns A, B and C all use txtOthDonationa_TextChanged,
        /// so an edit in any column runs the same handler.
        /// </summary>
        internal virtual TextBox txtOthDonationA
        {
            get { return _txtOthDonationA; }
            set
            {
                EventHandler handler = txtOthDonationa_TextChanged;
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged -= handler;
                }

                _txtOthDonationA = value;
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Cash donation boxes A and B share txtCashDonationA_TextChanged, so the handler name
        /// matches only the A column.
        /// </summary>
        internal virtual TextBox txtCashDonationA
        {
            get { return _txtCashDonationA; }
            set
            {
                EventHandler handler = txtCashDonationA_TextChanged;
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged -= handler;
                }

                _txtCashDonationA = value;
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Eligible-amount boxes A and B share txtELgAmtDonationa_TextChanged.
        /// </summary>
        internal virtual TextBox txtELgAmtDonationA
        {
            get { return _txtELgAmtDonationA; }
            set
            {
                EventHandler handler = txtELgAmtDonationa_TextChanged;
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged -= handler;
                }

                _txtELgAmtDonationA = value;
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Amount boxes A and B share txtAmtDonationa_TextChanged.
        /// </summary>
        internal virtual TextBox txtAmtDonationA
        {
            get { return _txtAmtDonationA; }
            set
            {
                EventHandler handler = txtAmtDonationa_TextChanged;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged -= handler;
                }

                _txtAmtDonationA = value;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Uses the A column's cash handler. For example, replacing this box detaches that handler
        /// from the old B box and attaches it to the new B box, and txtCashDonationA keeps its
        /// subscription.
        /// </summary>
        internal virtual TextBox txtCashDonationB
        {
            get { return _txtCashDonationB; }
            set
            {
                EventHandler handler = txtCashDonationA_TextChanged;
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged -= handler;
                }

                _txtCashDonationB = value;
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Second of three boxes on txtOthDonationa_TextChanged.
        /// </summary>
        internal virtual TextBox txtOthDonationB
        {
            get { return _txtOthDonationB; }
            set
            {
                EventHandler handler = txtOthDonationa_TextChanged;
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged -= handler;
                }

                _txtOthDonationB = value;
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// The B column's eligible amount uses the same handler as the A column.
        /// </summary>
        internal virtual TextBox txtELgAmtDonationB
        {
            get { return _txtELgAmtDonationB; }
            set
            {
                EventHandler handler = txtELgAmtDonationa_TextChanged;
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged -= handler;
                }

                _txtELgAmtDonationB = value;
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// The B column's amount uses the same handler as the A column.
        /// </summary>
        internal virtual TextBox txtAmtDonationB
        {
            get { return _txtAmtDonationB; }
            set
            {
                EventHandler handler = txtAmtDonationa_TextChanged;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged -= handler;
                }

                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Third box on txtOthDonationa_TextChanged. After columns A, B and C are assigned, that
        /// one handler holds three separate subscriptions, one per box.
        /// </summary>
        internal virtual TextBox txtOthDonationC
        {
            get { return _txtOthDonationC; }
            set
            {
                EventHandler handler = txtOthDonationa_TextChanged;
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged -= handler;
                }

                _txtOthDonationC = value;
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged += handler;
                }
            }
        }
    }
}
