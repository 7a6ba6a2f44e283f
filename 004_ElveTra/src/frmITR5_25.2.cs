/*
 * Exposes the form's text boxes, labels and FpSpread grids through properties whose setters move
 * event subscriptions along with the control reference, so the stored control is the one that
 * raises the form's handlers. Each setter that wires events builds its handler delegates,
 * unsubscribes them from the control held in the backing field, stores the new value, then
 * subscribes the same delegates to it. A null on either side skips that half. Several text boxes
 * share one TextChanged handler, grouping them into sets whose edits all reach the same method.
 * Setters are synchronized on the form instance, while getters read the field without locking.
 */
namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// First of four text boxes (txtOS69, txtOS69A, txtOS69B, txtOS69C) that all send
        /// TextChanged to txtOS68_TextChanged, so an edit in any of them lands in that one method.
        /// Being internal virtual, a derived form in the same assembly may override the property,
        /// and would then have to keep this detach and attach sequence itself.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS69
        {
            get
            {
                // The getter takes no lock, so it can read the field while another thread is
                // inside the synchronized setter.
                return _txtOS69;
            }

            // Synchronized makes the runtime lock the form instance for the whole setter body, so
            // two assignments cannot interleave their detach and attach steps; the getter is not
            // covered by this.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate is built on each call, yet the removal below still matches the
                // one added on an earlier call, because delegate equality compares the target
                // object and method rather than the delegate instance.
                System.EventHandler handler = txtOS68_TextChanged;
                // The old control is read before the field is overwritten. Without this detach, a
                // replaced text box would keep calling the handler after the property no longer
                // exposes it.
                var tmp = _txtOS69;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                // Worked case: assigning the box that is already stored first removes its one
                // subscription and then adds it back, leaving exactly one. Repeated assignment
                // therefore never doubles the handler calls.
                _txtOS69 = value;
                tmp = _txtOS69;
                // Assigning null stops here with the old control detached and nothing attached, so
                // the property can be cleared without an exception.
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Second member of the txtOS69 group. Its setter follows the same detach, store, attach
        /// order and is wired to txtOS68_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS69A
        {
            get
            {
                return _txtOS69A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Unsubscribing here affects only this box. The other three boxes in the group
                // stay subscribed to the shared handler.
                System.EventHandler handler = txtOS68_TextChanged;
                // Worked case: assign box A, then box B. On the first call tmp is null, so nothing
                // is removed; the field becomes A and A gains the handler. On the second call A
                // loses the handler, the field becomes B and B gains it, so afterwards only B
                // raises it.
                var tmp = _txtOS69A;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtOS69A = value;
                tmp = _txtOS69A;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Third member of the txtOS69 group, wired the same way as the first two.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS69B
        {
            get
            {
                return _txtOS69B;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtOS68_TextChanged;
                var tmp = _txtOS69B;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtOS69B = value;
                tmp = _txtOS69B;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Last member of the txtOS69 group. A fifth box joining this group would need a setter
        /// like this one with the same handler, so that it is detached on replacement as well as
        /// attached.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS69C
        {
            get
            {
                return _txtOS69C;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtOS68_TextChanged;
                var tmp = _txtOS69C;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtOS69C = value;
                tmp = _txtOS69C;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Belongs to a set of three boxes, with txtIncChrgAtSpecialRate and
        /// txtWinningFromLotteries, whose TextChanged events all go to
        /// txtWinningFromLotteries_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSTot115BBE
        {
            get
            {
                return _txtOSTot115BBE;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The handler is named after another control, so renaming it or changing its
                // signature affects this box as well as txtWinningFromLotteries.
                System.EventHandler handler = txtWinningFromLotteries_TextChanged;
                var tmp = _txtOSTot115BBE;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtOSTot115BBE = value;
                tmp = _txtOSTot115BBE;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label properties only store the reference. No events are wired, so swapping a label
        /// needs no detach step, and the lock only serializes the assignment.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label158
        {
            get
            {
                return _Label158;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label158 = value;
            }
        }

        /// <summary>
        /// Grid whose setter moves three subscriptions together: the FpSpread Change and Advance
        /// events, plus MouseDown from the Control base.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
        {
            get
            {
                return _sprOSSI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // All three delegates are built before either block runs, so the removals and the
                // additions use the same pairs of target and method.
                FarPoint.Win.Spread.ChangeEventHandler handler = sprOSSI_Change;
                FarPoint.Win.Spread.AdvanceEventHandler handler1 = sprOSSI_Advance;
                System.Windows.Forms.MouseEventHandler handler2 = sprOSSI_MouseDown;
                FarPoint.Win.Spread.FpSpread tmp = _sprOSSI;
                // `is object` is a null test here. A null old grid skips all three removals, which
                // is the path taken on the first assignment.
                if (tmp is object)
                {
                    // The removal set must match the addition set below. Any event left attached
                    // on the old grid would keep reaching the form after the grid is replaced.
                    tmp.Change -= handler;
                    tmp.Advance -= handler1;
                    ((System.Windows.Forms.Control)tmp).MouseDown -= handler2;
                }

                // Storing must happen between the two blocks. Storing first would make tmp the new
                // grid for both blocks, leaving the old grid subscribed.
                _sprOSSI = value;
                tmp = _sprOSSI;
                if (tmp is object)
                {
                    // MouseDown is subscribed through a cast to Control, which reaches the mouse
                    // event FpSpread inherits, next to the two events FpSpread declares itself.
                    tmp.Change += handler;
                    tmp.Advance += handler1;
                    ((System.Windows.Forms.Control)tmp).MouseDown += handler2;
                }
            }
        }

        /// <summary>
        /// Sheet properties only keep the reference. The grid's events are subscribed on sprOSSI
        /// itself, so replacing the sheet leaves those subscriptions in place.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1
        {
            get
            {
                return _sprOSSI_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSSI_Sheet1 = value;
            }
        }

        /// <summary>
        /// Store-only label, like Label158.
        /// </summary>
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

        internal virtual System.Windows.Forms.Label Label256
        {
            get
            {
                return _Label256;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label256 = value;
            }
        }

        /// <summary>
        /// Labels from here on follow the same pattern: the setter assigns the field under the
        /// instance lock and wires nothing.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label359
        {
            get
            {
                return _Label359;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label359 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label379
        {
            get
            {
                return _Label379;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label379 = value;
            }
        }

        /// <summary>
        /// Second box of the txtWinningFromLotteries_TextChanged set, with the same detach, store,
        /// attach steps.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIncChrgAtSpecialRate
        {
            get
            {
                return _txtIncChrgAtSpecialRate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtWinningFromLotteries_TextChanged;
                var tmp = _txtIncChrgAtSpecialRate;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtIncChrgAtSpecialRate = value;
                tmp = _txtIncChrgAtSpecialRate;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// The box that the shared handler is named after. Its setter matches the other two in the
        /// set, so all three are detached and attached identically.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtWinningFromLotteries
        {
            get
            {
                return _txtWinningFromLotteries;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtWinningFromLotteries_TextChanged;
                var tmp = _txtWinningFromLotteries;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtWinningFromLotteries = value;
                tmp = _txtWinningFromLotteries;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label380
        {
            get
            {
                return _Label380;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label380 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label381
        {
            get
            {
                return _Label381;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label381 = value;
            }
        }

        /// <summary>
        /// The most heavily wired grid: six events, three from the Control base (MouseDown, Enter,
        /// Leave) and three from FpSpread (Advance, Change, ComboCloseUp).
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOS2
        {
            get
            {
                return _sprOS2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler handler = sprOS2_MouseDown;
                System.EventHandler handler1 = sprOS2_Enter;
                System.EventHandler handler2 = sprOS2_Leave;
                FarPoint.Win.Spread.AdvanceEventHandler handler3 = sprOS2_Advance;
                FarPoint.Win.Spread.ChangeEventHandler handler4 = sprOS2_Change;
                // ComboCloseUp takes an EditorNotifyEventHandler, unlike Change and Advance, so
                // sprOS2_ComboCloseUp must accept that event-args type for this assignment to
                // compile.
                FarPoint.Win.Spread.EditorNotifyEventHandler handler5 = sprOS2_ComboCloseUp;
                FarPoint.Win.Spread.FpSpread tmp = _sprOS2;
                // The six removals run only when a grid is already stored. The first assignment
                // goes straight to the attach block.
                if (tmp is object)
                {
                    ((System.Windows.Forms.Control)tmp).MouseDown -= handler;
                    ((System.Windows.Forms.Control)tmp).Enter -= handler1;
                    ((System.Windows.Forms.Control)tmp).Leave -= handler2;
                    // Advance, Change and ComboCloseUp are FpSpread members and need no cast,
                    // unlike the three Control events just above.
                    tmp.Advance -= handler3;
                    tmp.Change -= handler4;
                    tmp.ComboCloseUp -= handler5;
                }

                // As with sprOSSI, the field is written between the two blocks. Moving this line
                // above the removals would unsubscribe from the new grid and leave the old one
                // wired.
                _sprOS2 = value;
                tmp = _sprOS2;
                // Each addition mirrors a removal above, so after any assignment every one of the
                // six events has exactly one subscription on the stored grid and none on the
                // previous one.
                if (tmp is object)
                {
                    ((System.Windows.Forms.Control)tmp).MouseDown += handler;
                    ((System.Windows.Forms.Control)tmp).Enter += handler1;
                    ((System.Windows.Forms.Control)tmp).Leave += handler2;
                    tmp.Advance += handler3;
                    tmp.Change += handler4;
                    tmp.ComboCloseUp += handler5;
                }
            }
        }

        /// <summary>
        /// Holds the sheet for sprOS2. Replacing it here does not touch the six grid subscriptions.
        /// </summary>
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

        /// <summary>
        /// Unlike the surrounding boxes, this one wires no TextChanged handler, so assigning it
        /// only stores the reference.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDTAA
        {
            get
            {
                return _txtDTAA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDTAA = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label382
        {
            get
            {
                return _Label382;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label382 = value;
            }
        }

        /// <summary>
        /// Grid with only MouseDown wired, through the Control cast. No Change or Advance handler
        /// is subscribed for it.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
            get
            {
                return _sprOSAccruDtls;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler handler = sprOSAccruDtls_MouseDown;
                FarPoint.Win.Spread.FpSpread tmp = _sprOSAccruDtls;
                if (tmp is object)
                {
                    ((System.Windows.Forms.Control)tmp).MouseDown -= handler;
                }

                // The same store-between-blocks order keeps the single MouseDown subscription
                // moving from the old grid to the new one.
                _sprOSAccruDtls = value;
                tmp = _sprOSAccruDtls;
                if (tmp is object)
                {
                    ((System.Windows.Forms.Control)tmp).MouseDown += handler;
                }
            }
        }

        /// <summary>
        /// Sheet for sprOSAccruDtls; it is stored with no wiring.
        /// </summary>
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

        internal virtual System.Windows.Forms.Label Label383
        {
            get
            {
                return _Label383;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label383 = value;
            }
        }

        /// <summary>
        /// First of four boxes (with txtOSDed58RaceHor, txtDeductionSec57RaceHorse and
        /// txtReceiptRaceHorse) whose TextChanged goes to txtReceiptRaceHorse_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSDed59RaceHor
        {
            get
            {
                return _txtOSDed59RaceHor;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Changing this handler name here without also changing it in the other three
                // setters would split the set, with the boxes reporting to different methods.
                System.EventHandler handler = txtReceiptRaceHorse_TextChanged;
                var tmp = _txtOSDed59RaceHor;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtOSDed59RaceHor = value;
                tmp = _txtOSDed59RaceHor;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wired identically to txtOSDed59RaceHor, with the same handler and the same order of
        /// steps.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSDed58RaceHor
        {
            get
            {
                return _txtOSDed58RaceHor;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtReceiptRaceHorse_TextChanged;
                var tmp = _txtOSDed58RaceHor;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtOSDed58RaceHor = value;
                tmp = _txtOSDed58RaceHor;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label386
        {
            get
            {
                return _Label386;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label386 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label391
        {
            get
            {
                return _Label391;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label391 = value;
            }
        }

        /// <summary>
        /// Starts a set of three boxes (with txtOSDed58 and txtTotalSec57) that feed
        /// txtOtherGrossIncome_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSDed59
        {
            get
            {
                return _txtOSDed59;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtOtherGrossIncome_TextChanged;
                var tmp = _txtOSDed59;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtOSDed59 = value;
                tmp = _txtOSDed59;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Second box feeding txtOtherGrossIncome_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSDed58
        {
            get
            {
                return _txtOSDed58;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtOtherGrossIncome_TextChanged;
                var tmp = _txtOSDed58;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtOSDed58 = value;
                tmp = _txtOSDed58;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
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

        /// <summary>
        /// A text box with no event wiring; its setter stores the reference only.
        /// </summary>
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

        /// <summary>
        /// Shares txtOtherIncomeOthSource_TextChanged with txtOtherIncomeOthSource, so a change in
        /// either box reaches that one method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtBalanceRaceHorseIncome
        {
            get
            {
                return _txtBalanceRaceHorseIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtOtherIncomeOthSource_TextChanged;
                var tmp = _txtBalanceRaceHorseIncome;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtBalanceRaceHorseIncome = value;
                tmp = _txtBalanceRaceHorseIncome;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Third member of the txtReceiptRaceHorse_TextChanged set. It is declared apart from the
        /// first two but wired the same way.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDeductionSec57RaceHorse
        {
            get
            {
                return _txtDeductionSec57RaceHorse;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtReceiptRaceHorse_TextChanged;
                var tmp = _txtDeductionSec57RaceHorse;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtDeductionSec57RaceHorse = value;
                tmp = _txtDeductionSec57RaceHorse;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Fourth box of that set, and the one its handler is named after.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtReceiptRaceHorse
        {
            get
            {
                return _txtReceiptRaceHorse;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtReceiptRaceHorse_TextChanged;
                var tmp = _txtReceiptRaceHorse;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtReceiptRaceHorse = value;
                tmp = _txtReceiptRaceHorse;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Second box on txtOtherIncomeOthSource_TextChanged, paired with
        /// txtBalanceRaceHorseIncome.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOtherIncomeOthSource
        {
            get
            {
                return _txtOtherIncomeOthSource;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtOtherIncomeOthSource_TextChanged;
                var tmp = _txtOtherIncomeOthSource;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtOtherIncomeOthSource = value;
                tmp = _txtOtherIncomeOthSource;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label396
        {
            get
            {
                return _Label396;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label396 = value;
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

        internal virtual System.Windows.Forms.Label Label405
        {
            get
            {
                return _Label405;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label405 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label406
        {
            get
            {
                return _Label406;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label406 = value;
            }
        }

        /// <summary>
        /// No other setter here attaches txtIncomeFrmOthSrc_TextChanged, so this box is that
        /// handler's only source in this part of the form.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtIncomeFrmOthSrc
        {
            get
            {
                return _txtIncomeFrmOthSrc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtIncomeFrmOthSrc_TextChanged;
                var tmp = _txtIncomeFrmOthSrc;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtIncomeFrmOthSrc = value;
                tmp = _txtIncomeFrmOthSrc;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Last of the three txtOtherGrossIncome_TextChanged boxes.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalSec57
        {
            get
            {
                return _txtTotalSec57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtOtherGrossIncome_TextChanged;
                var tmp = _txtTotalSec57;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtTotalSec57 = value;
                tmp = _txtTotalSec57;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Pairs with txtExpensesSec57: both subscribe txtExpensesSec57_TextChanged, so an edit in
        /// either box reaches the same method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDepreciationSec57
        {
            get
            {
                return _txtDepreciationSec57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtExpensesSec57_TextChanged;
                var tmp = _txtDepreciationSec57;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtDepreciationSec57 = value;
                tmp = _txtDepreciationSec57;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Second box on txtExpensesSec57_TextChanged, wired with the same detach, store, attach
        /// steps.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtExpensesSec57
        {
            get
            {
                return _txtExpensesSec57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtExpensesSec57_TextChanged;
                var tmp = _txtExpensesSec57;
                if (tmp != null)
                {
                    tmp.TextChanged -= handler;
                }

                _txtExpensesSec57 = value;
                tmp = _txtExpensesSec57;
                if (tmp != null)
                {
                    tmp.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// The remaining labels keep the store-only pattern; adding events to one would need the
        /// full detach and attach setter used by the text boxes.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label407
        {
            get
            {
                return _Label407;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label407 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label408
        {
            get
            {
                return _Label408;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label408 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label409
        {
            get
            {
                return _Label409;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label409 = value;
            }
        }
    }
}
