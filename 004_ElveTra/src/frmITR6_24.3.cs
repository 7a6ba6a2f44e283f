/*
 * Exposes the form's controls (text boxes, labels, FarPoint Spread grids with their sheets, and a
 * check box) as properties so that event subscriptions follow whichever control instance is
 * assigned. Each setter that wires events first unsubscribes the form's handlers from the control
 * it is replacing, stores the new one in its backing field, and then subscribes the handlers to
 * the new control. Setters with no events only store the value. Every setter carries
 * MethodImplOptions.Synchronized, while getters return the backing field directly. Several input
 * boxes share one TextChanged handler, and one grid's Leave event runs two handlers.
 */
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using MySql.Data.MySqlClient;
using ElveTra;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Edits in this box raise txtWinningFromLotteries_TextChanged. That handler's name does
        /// not match this control's name, so searching by the control name will not find where its
        /// edits are handled.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtWinningfromgame115BBJ
        {
            get{ return _txtWinningfromgame115BBJ; }
            // For an instance member, Synchronized makes the setter lock on the form object
            // itself. Two assignments therefore cannot interleave their detach and attach steps.
            // The getter takes no lock and can read the field while a set is in progress.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // On the first assignment the backing field is still null, and this guard skips
                // the detach so the unsubscribe is never attempted on a null control.
                if (_txtWinningfromgame115BBJ != null)
                {
                    // The old control must be detached before it is replaced. Without this step,
                    // assigning the same box twice would leave two subscriptions, and each
                    // keystroke would then run txtWinningFromLotteries_TextChanged twice.
                    _txtWinningfromgame115BBJ.TextChanged -= txtWinningFromLotteries_TextChanged;
                }
                _txtWinningfromgame115BBJ = value;
                // Assigning null leaves the form with no subscription at all, because the old
                // control was detached above and nothing is attached here.
                if (_txtWinningfromgame115BBJ != null)
                {
                    _txtWinningfromgame115BBJ.TextChanged += txtWinningFromLotteries_TextChanged;
                }
            }
        }
        /// <summary>
        /// Label properties only store the value and wire no events, so replacing a label never
        /// changes how the form reacts to input.
        /// </summary>
        internal virtual Label Label517
        {
            get{ return _Label517; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label517 = value;
            }
        }
        internal virtual Label Label521
        {
            get{ return _Label521; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label521 = value;
            }
        }
        /// <summary>
        /// This total box has no TextChanged subscription, so writing into it from code does not
        /// raise any of the form's handlers through this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtsch80LATotal
        {
            get{ return _txtsch80LATotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtsch80LATotal = value;
            }
        }
        internal virtual Label Label520
        {
            get{ return _Label520; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label520 = value;
            }
        }
        /// <summary>
        /// This grid is wired to four handlers: MouseDown, Advance, Enter and Change. It has no
        /// Leave subscription of its own, although sprsch80LA_Leave is attached to the IAC grid
        /// below.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprsch80LA
        {
            get{ return _sprsch80LA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprsch80LA != null)
                {
                    // The detach list must mirror the attach list below, one for one. If any event
                    // were left attached to a replaced grid, that grid would keep calling into
                    // this form after it was swapped out.
                    _sprsch80LA.MouseDown -= sprSch80LA_MouseDown;
                    _sprsch80LA.Advance -= sprsch80LA_Advance;
                    _sprsch80LA.Enter -= sprsch80LA_Enter;
                    _sprsch80LA.Change -= sprsch80LA_Change;
                }

                _sprsch80LA = value;
                if (_sprsch80LA != null)
                {
                    // MouseDown is routed to sprSch80LA_MouseDown, whose capitalisation differs
                    // from the other three handlers for this grid.
                    _sprsch80LA.MouseDown += sprSch80LA_MouseDown;
                    _sprsch80LA.Advance += sprsch80LA_Advance;
                    _sprsch80LA.Enter += sprsch80LA_Enter;
                    _sprsch80LA.Change += sprsch80LA_Change;
                }
            }
        }
        /// <summary>
        /// The sheet view is stored separately from its FpSpread, and assigning it wires no events.
        /// Reassigning the grid does not update this property, and reassigning this property does
        /// not update the grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprsch80LA_Sheet1
        {
            get{ return _sprsch80LA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprsch80LA_Sheet1 = value;
            }
        }
        internal virtual Label Label519
        {
            get{ return _Label519; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label519 = value;
            }
        }
        /// <summary>
        /// This grid has five subscriptions, and two of them are on Leave. Leaving it runs
        /// sprsch80LA_Leave as well as sprSch80IAC_Leave.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSch80IAC
        {
            get{ return _sprSch80IAC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSch80IAC != null)
                {
                    _sprSch80IAC.MouseDown -= sprSch80IAC_MouseDown;
                    _sprSch80IAC.Advance -= sprSch80IAC_Advance;
                    // Both Leave handlers are removed here. Removing only one would leave the
                    // replaced grid still raising the other handler.
                    _sprSch80IAC.Leave -= sprsch80LA_Leave;
                    _sprSch80IAC.Enter -= sprSch80IAC_Enter;
                    _sprSch80IAC.Leave -= sprSch80IAC_Leave;
                }

                _sprSch80IAC = value;
                if (_sprSch80IAC != null)
                {
                    _sprSch80IAC.MouseDown += sprSch80IAC_MouseDown;
                    _sprSch80IAC.Advance += sprSch80IAC_Advance;
                    // Multicast delegates run handlers in the order they were added. On Leave,
                    // sprsch80LA_Leave therefore runs before sprSch80IAC_Leave, and swapping these
                    // two attach lines reverses that order.
                    _sprSch80IAC.Leave += sprsch80LA_Leave;
                    _sprSch80IAC.Enter += sprSch80IAC_Enter;
                    _sprSch80IAC.Leave += sprSch80IAC_Leave;
                }
            }
        }
        /// <summary>
        /// Like the other sheet properties, this only stores the SheetView and does not touch the
        /// grid's events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSch80IAC_Sheet1
        {
            get{ return _sprSch80IAC_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch80IAC_Sheet1 = value;
            }
        }
        /// <summary>
        /// The four boxes txt80GGCOther, txt80GGCCash, txt80GGCeligibleamt and txt80GGCTotal are
        /// plain stores. Typing in them raises no form handler through these properties.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGCOther
        {
            get{ return _txt80GGCOther; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCOther = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txt80GGCCash
        {
            get{ return _txt80GGCCash; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCCash = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
        {
            get{ return _txt80GGCeligibleamt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCeligibleamt = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txt80GGCTotal
        {
            get{ return _txt80GGCTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCTotal = value;
            }
        }
        internal virtual Label Label518
        {
            get{ return _Label518; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label518 = value;
            }
        }
        /// <summary>
        /// This grid wires five handlers: MouseDown, Advance, Enter, Leave and Change. It is the
        /// only grid in this set with its own Change and Leave handlers together.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
        {
            get{ return _spr80GGC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GGC != null)
                {
                    _spr80GGC.MouseDown -= spr80GGC_MouseDown;
                    _spr80GGC.Advance -= spr80GGC_Advance;
                    _spr80GGC.Enter -= spr80GGC_Enter;
                    _spr80GGC.Leave -= spr80GGC_Leave;
                    // Change is detached last, matching its position in the attach block. Keep the
                    // two blocks in step when adding an event.
                    _spr80GGC.Change -= spr80GGC_Change;
                }

                _spr80GGC = value;
                if (_spr80GGC != null)
                {
                    _spr80GGC.MouseDown += spr80GGC_MouseDown;
                    _spr80GGC.Advance += spr80GGC_Advance;
                    _spr80GGC.Enter += spr80GGC_Enter;
                    _spr80GGC.Leave += spr80GGC_Leave;
                    _spr80GGC.Change += spr80GGC_Change;
                }
            }
        }
        /// <summary>
        /// This only stores the sheet. Code reading cells through it depends on it having been
        /// assigned to the sheet that belongs to spr80GGC.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
        {
            get{ return _spr80GGC_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GGC_Sheet1 = value;
            }
        }
        internal virtual Label Label478
        {
            get{ return _Label478; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label478 = value;
            }
        }
        /// <summary>
        /// This is a MaskedTextBox rather than a TextBox, and no TextChanged handler is attached.
        /// Edits here do not run txt115TD_1_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox txt115TD_9
        {
            get{ return _txt115TD_9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_9 = value;
            }
        }
        /// <summary>
        /// No handler is attached, so changes to txt115TD_12 do not run the shared
        /// txt115TD_1_TextChanged handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_12
        {
            get{ return _txt115TD_12; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_12 = value;
            }
        }
        /// <summary>
        /// This box joins the group whose edits all run txt115TD_1_TextChanged. One handler serves
        /// many boxes, so it runs once per change in any of them.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_11
        {
            get{ return _txt115TD_11; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The same detach, assign and attach sequence is written on one line per step. The
                // null guards matter for the same reasons as in the multi-line setters above.
                if (_txt115TD_11 != null) { _txt115TD_11.TextChanged -= txt115TD_1_TextChanged; }
                _txt115TD_11 = value;
                if (_txt115TD_11 != null) { _txt115TD_11.TextChanged += txt115TD_1_TextChanged; }
            }
        }
        /// <summary>
        /// Also routed to the shared txt115TD_1_TextChanged handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_10
        {
            get{ return _txt115TD_10; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txt115TD_10 != null) { _txt115TD_10.TextChanged -= txt115TD_1_TextChanged; }
                _txt115TD_10 = value;
                if (_txt115TD_10 != null) { _txt115TD_10.TextChanged += txt115TD_1_TextChanged; }
            }
        }
        internal virtual Label Label535
        {
            get{ return _Label535; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label535 = value;
            }
        }
        internal virtual Label Label536
        {
            get{ return _Label536; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label536 = value;
            }
        }
        internal virtual Label Label537
        {
            get{ return _Label537; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label537 = value;
            }
        }
        internal virtual Label Label538
        {
            get{ return _Label538; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label538 = value;
            }
        }
        /// <summary>
        /// Part of the shared-handler group. Replacing this box moves its single subscription to
        /// the new instance.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_8
        {
            get{ return _txt115TD_8; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txt115TD_8 != null) { _txt115TD_8.TextChanged -= txt115TD_1_TextChanged; }
                _txt115TD_8 = value;
                if (_txt115TD_8 != null) { _txt115TD_8.TextChanged += txt115TD_1_TextChanged; }
            }
        }
        /// <summary>
        /// Part of the shared-handler group, with the same one-line wiring pattern.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_7
        {
            get{ return _txt115TD_7; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txt115TD_7 != null) { _txt115TD_7.TextChanged -= txt115TD_1_TextChanged; }
                _txt115TD_7 = value;
                if (_txt115TD_7 != null) { _txt115TD_7.TextChanged += txt115TD_1_TextChanged; }
            }
        }
        /// <summary>
        /// txt115TD_6 is one of four txt115TD_ boxes here, along with _3, _9 and _12, that attach
        /// no handler. The other eleven (_1, _2, _4i to _4iv, _5, _7, _8, _10, _11) all run
        /// txt115TD_1_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_6
        {
            get{ return _txt115TD_6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_6 = value;
            }
        }
        /// <summary>
        /// Part of the shared-handler group.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_5
        {
            get{ return _txt115TD_5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txt115TD_5 != null) { _txt115TD_5.TextChanged -= txt115TD_1_TextChanged; }
                _txt115TD_5 = value;
                if (_txt115TD_5 != null) { _txt115TD_5.TextChanged += txt115TD_1_TextChanged; }
            }
        }
        /// <summary>
        /// These labels only store their value.
        /// </summary>
        internal virtual Label Label531
        {
            get{ return _Label531; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label531 = value;
            }
        }
        internal virtual Label Label532
        {
            get{ return _Label532; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label532 = value;
            }
        }
        internal virtual Label Label533
        {
            get{ return _Label533; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label533 = value;
            }
        }
        internal virtual Label Label534
        {
            get{ return _Label534; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label534 = value;
            }
        }
        internal virtual Label Label522
        {
            get{ return _Label522; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label522 = value;
            }
        }
        internal virtual Label Label523
        {
            get{ return _Label523; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label523 = value;
            }
        }
        /// <summary>
        /// The four _4 boxes (i to iv) each attach the shared handler separately. Typing one
        /// character in any of them triggers one call.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_4iv
        {
            get{ return _txt115TD_4iv; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txt115TD_4iv != null) { _txt115TD_4iv.TextChanged -= txt115TD_1_TextChanged; }
                _txt115TD_4iv = value;
                if (_txt115TD_4iv != null) { _txt115TD_4iv.TextChanged += txt115TD_1_TextChanged; }
            }
        }
        /// <summary>
        /// Part of the shared-handler group.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_4iii
        {
            get{ return _txt115TD_4iii; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txt115TD_4iii != null) { _txt115TD_4iii.TextChanged -= txt115TD_1_TextChanged; }
                _txt115TD_4iii = value;
                if (_txt115TD_4iii != null) { _txt115TD_4iii.TextChanged += txt115TD_1_TextChanged; }
            }
        }
        /// <summary>
        /// Part of the shared-handler group.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_4ii
        {
            get{ return _txt115TD_4ii; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txt115TD_4ii != null) { _txt115TD_4ii.TextChanged -= txt115TD_1_TextChanged; }
                _txt115TD_4ii = value;
                if (_txt115TD_4ii != null) { _txt115TD_4ii.TextChanged += txt115TD_1_TextChanged; }
            }
        }
        /// <summary>
        /// Part of the shared-handler group.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_4i
        {
            get{ return _txt115TD_4i; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txt115TD_4i != null) { _txt115TD_4i.TextChanged -= txt115TD_1_TextChanged; }
                _txt115TD_4i = value;
                if (_txt115TD_4i != null) { _txt115TD_4i.TextChanged += txt115TD_1_TextChanged; }
            }
        }
        /// <summary>
        /// No handler is attached, so txt115TD_3 can be written from code without re-entering
        /// txt115TD_1_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_3
        {
            get{ return _txt115TD_3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_3 = value;
            }
        }
        /// <summary>
        /// Part of the shared-handler group.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_2
        {
            get{ return _txt115TD_2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txt115TD_2 != null) { _txt115TD_2.TextChanged -= txt115TD_1_TextChanged; }
                _txt115TD_2 = value;
                if (_txt115TD_2 != null) { _txt115TD_2.TextChanged += txt115TD_1_TextChanged; }
            }
        }
        internal virtual Label Label524
        {
            get{ return _Label524; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label524 = value;
            }
        }
        internal virtual Label Label525
        {
            get{ return _Label525; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label525 = value;
            }
        }
        internal virtual Label Label526
        {
            get{ return _Label526; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label526 = value;
            }
        }
        internal virtual Label Label527
        {
            get{ return _Label527; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label527 = value;
            }
        }
        internal virtual Label Label528
        {
            get{ return _Label528; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label528 = value;
            }
        }
        internal virtual Label Label529
        {
            get{ return _Label529; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label529 = value;
            }
        }
        /// <summary>
        /// This is the box the shared handler is named after. It is wired exactly like the other
        /// members of the group, with no extra events.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_1
        {
            get{ return _txt115TD_1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txt115TD_1 != null) { _txt115TD_1.TextChanged -= txt115TD_1_TextChanged; }
                _txt115TD_1 = value;
                if (_txt115TD_1 != null) { _txt115TD_1.TextChanged += txt115TD_1_TextChanged; }
            }
        }
        internal virtual Label Label530
        {
            get{ return _Label530; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label530 = value;
            }
        }
        /// <summary>
        /// A plain store with no TextChanged subscription.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTaxPay115TD
        {
            get{ return _txtTaxPay115TD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxPay115TD = value;
            }
        }
        internal virtual Label Label548
        {
            get{ return _Label548; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label548 = value;
            }
        }
        /// <summary>
        /// Unlike its neighbours, this box raises its own handler, txtNetTaxpay115TD_TextChanged.
        /// Its unbraced if statements follow the same null-guarded detach-then-attach order.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtNetTaxpay115TD
        {
            get{ return _txtNetTaxpay115TD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtNetTaxpay115TD != null) _txtNetTaxpay115TD.TextChanged -= txtNetTaxpay115TD_TextChanged;
                _txtNetTaxpay115TD = value;
                if (_txtNetTaxpay115TD != null) _txtNetTaxpay115TD.TextChanged += txtNetTaxpay115TD_TextChanged;
            }
        }
        /// <summary>
        /// A plain store. Changes to the net refund box do not raise txtNetTaxpay115TD_TextChanged
        /// or any other handler through this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtNetRefund115TD
        {
            get{ return _txtNetRefund115TD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNetRefund115TD = value;
            }
        }
        internal virtual Label Label546
        {
            get{ return _Label546; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label546 = value;
            }
        }
        internal virtual Label Label545
        {
            get{ return _Label545; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label545 = value;
            }
        }
        /// <summary>
        /// The check box wires no CheckedChanged or Click handler here. Toggling it raises nothing
        /// in this form through this property, so its state is only seen when other code reads it.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chk44BBB
        {
            get{ return _chk44BBB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chk44BBB = value;
            }
        }
    }
}
