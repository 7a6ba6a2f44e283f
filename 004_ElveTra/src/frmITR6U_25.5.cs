/*
 * Holds the form's designer-style control properties: each property wraps a private backing field
 * and, where handlers are involved, moves event subscriptions from the old control to the new one
 * whenever a control is assigned. The donation text boxes form four groups, A through D; every box
 * in a group feeds the same TextChanged handler, so one handler runs whichever row of its column
 * is edited. The total boxes and the section 80RA and 80GGA summary boxes have no handlers, so
 * code can write results into them without starting another recalculation. The spreadsheet
 * controls subscribe to edit, change, advance, focus and mouse events. The exempt-income and
 * agricultural-income controls feed shared handlers as well.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Belongs to the eligible-amount group with txtELgAmtDonationA, B and D, all routed to
        /// txtELgAmtDonationA_TextChanged. That handler cannot tell from the subscription alone
        /// which box fired, so it has to work from all four boxes or from the sender.
        /// </summary>
        internal virtual TextBox txtELgAmtDonationC
        {
            get { return _txtELgAmtDonationC; }
            // Synchronized locks on the form instance for the whole setter, so two threads
            // assigning controls cannot interleave detach and attach steps. The getter takes no
            // lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is detached from the outgoing control before the field is
                // overwritten. After the overwrite the old reference is gone, and the old box
                // would keep calling into this form. Assigning null just detaches and leaves no
                // subscription.
                if (_txtELgAmtDonationC != null)
                    _txtELgAmtDonationC.TextChanged -= txtELgAmtDonationA_TextChanged;
                // Assigning the same box again detaches it and then reattaches it, so it still
                // ends with exactly one subscription rather than two.
                _txtELgAmtDonationC = value;
                // The null check lets the field be cleared, for example during teardown, without
                // throwing.
                if (_txtELgAmtDonationC != null)
                    _txtELgAmtDonationC.TextChanged += txtELgAmtDonationA_TextChanged;
            }
        }

        /// <summary>
        /// One of the four boxes, A to D, that share txtAmtDonationA_TextChanged. Editing any of
        /// them reruns the same handler.
        /// </summary>
        internal virtual TextBox txtAmtDonationC
        {
            get { return _txtAmtDonationC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAmtDonationC != null)
                    _txtAmtDonationC.TextChanged -= txtAmtDonationA_TextChanged;
                _txtAmtDonationC = value;
                if (_txtAmtDonationC != null)
                    _txtAmtDonationC.TextChanged += txtAmtDonationA_TextChanged;
            }
        }

        /// <summary>
        /// Cash column, row B. txtCashDonationA, B and d all route to txtCashDonationA_TextChanged,
        /// so the column behaves as one recalculation unit.
        /// </summary>
        internal virtual TextBox txtCashDonationB
        {
            get { return _txtCashDonationB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtCashDonationB != null)
                    _txtCashDonationB.TextChanged -= txtCashDonationA_TextChanged;
                _txtCashDonationB = value;
                if (_txtCashDonationB != null)
                    _txtCashDonationB.TextChanged += txtCashDonationA_TextChanged;
            }
        }

        /// <summary>
        /// Other-mode column, row B. It shares txtOthDonationA_TextChanged with rows A and D.
        /// </summary>
        internal virtual TextBox txtOthDonationB
        {
            get { return _txtOthDonationB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOthDonationB != null)
                    _txtOthDonationB.TextChanged -= txtOthDonationA_TextChanged;
                _txtOthDonationB = value;
                if (_txtOthDonationB != null)
                    _txtOthDonationB.TextChanged += txtOthDonationA_TextChanged;
            }
        }

        /// <summary>
        /// Eligible-amount row B. Same detach, assign, attach order as the other grouped boxes,
        /// keeping one subscription per live control.
        /// </summary>
        internal virtual TextBox txtELgAmtDonationB
        {
            get { return _txtELgAmtDonationB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtELgAmtDonationB != null)
                    _txtELgAmtDonationB.TextChanged -= txtELgAmtDonationA_TextChanged;
                _txtELgAmtDonationB = value;
                if (_txtELgAmtDonationB != null)
                    _txtELgAmtDonationB.TextChanged += txtELgAmtDonationA_TextChanged;
            }
        }

        /// <summary>
        /// Amount row B. Its edits trigger the same handler as row A.
        /// </summary>
        internal virtual TextBox txtAmtDonationB
        {
            get { return _txtAmtDonationB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAmtDonationB != null)
                    _txtAmtDonationB.TextChanged -= txtAmtDonationA_TextChanged;
                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                    _txtAmtDonationB.TextChanged += txtAmtDonationA_TextChanged;
            }
        }

        /// <summary>
        /// Row A of the other-mode column. Its handler is also the one wired to rows B and D.
        /// </summary>
        internal virtual TextBox txtOthDonationA
        {
            get { return _txtOthDonationA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOthDonationA != null)
                    _txtOthDonationA.TextChanged -= txtOthDonationA_TextChanged;
                _txtOthDonationA = value;
                if (_txtOthDonationA != null)
                    _txtOthDonationA.TextChanged += txtOthDonationA_TextChanged;
            }
        }

        /// <summary>
        /// Row A of the cash column. Its handler also serves txtCashDonationB and txtCashDonationd.
        /// </summary>
        internal virtual TextBox txtCashDonationA
        {
            get { return _txtCashDonationA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtCashDonationA != null)
                    _txtCashDonationA.TextChanged -= txtCashDonationA_TextChanged;
                _txtCashDonationA = value;
                if (_txtCashDonationA != null)
                    _txtCashDonationA.TextChanged += txtCashDonationA_TextChanged;
            }
        }

        /// <summary>
        /// Row A of the eligible-amount column, the box the shared handler is named after, though
        /// B, C and D fire it equally.
        /// </summary>
        internal virtual TextBox txtELgAmtDonationA
        {
            get { return _txtELgAmtDonationA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtELgAmtDonationA != null)
                    _txtELgAmtDonationA.TextChanged -= txtELgAmtDonationA_TextChanged;
                _txtELgAmtDonationA = value;
                if (_txtELgAmtDonationA != null)
                    _txtELgAmtDonationA.TextChanged += txtELgAmtDonationA_TextChanged;
            }
        }

        /// <summary>
        /// Row A of the amount column. Rows B, C and D raise the same handler.
        /// </summary>
        internal virtual TextBox txtAmtDonationA
        {
            get { return _txtAmtDonationA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAmtDonationA != null)
                    _txtAmtDonationA.TextChanged -= txtAmtDonationA_TextChanged;
                _txtAmtDonationA = value;
                if (_txtAmtDonationA != null)
                    _txtAmtDonationA.TextChanged += txtAmtDonationA_TextChanged;
            }
        }

        /// <summary>
        /// Has no handler. Code can set its text, such as a computed total, without the setter
        /// wiring any recalculation back into the donation handlers.
        /// </summary>
        internal virtual TextBox txtTotalOthDonat80G
        {
            get { return _txtTotalOthDonat80G; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalOthDonat80G = value; }
        }

        /// <summary>
        /// Has no event wiring, so updating the cash total raises no handler from this class.
        /// </summary>
        internal virtual TextBox txtTotalCashDonat80G
        {
            get { return _txtTotalCashDonat80G; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalCashDonat80G = value; }
        }

        /// <summary>
        /// Row D of the other-mode column. It joins rows A and B on txtOthDonationA_TextChanged.
        /// </summary>
        internal virtual TextBox txtOthDonationD
        {
            get { return _txtOthDonationD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOthDonationD != null)
                    _txtOthDonationD.TextChanged -= txtOthDonationA_TextChanged;
                _txtOthDonationD = value;
                if (_txtOthDonationD != null)
                    _txtOthDonationD.TextChanged += txtOthDonationA_TextChanged;
            }
        }

        /// <summary>
        /// Row d of the cash column, lower-case as named. It is wired to
        /// txtCashDonationA_TextChanged exactly like rows A and B.
        /// </summary>
        internal virtual TextBox txtCashDonationd
        {
            get { return _txtCashDonationd; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtCashDonationd != null)
                    _txtCashDonationd.TextChanged -= txtCashDonationA_TextChanged;
                _txtCashDonationd = value;
                if (_txtCashDonationd != null)
                    _txtCashDonationd.TextChanged += txtCashDonationA_TextChanged;
            }
        }

        /// <summary>
        /// A plain property with no handler, so writing the eligible total does not feed back into
        /// the eligible-amount handler.
        /// </summary>
        internal virtual TextBox txtTotalElgDonation
        {
            get { return _txtTotalElgDonation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalElgDonation = value; }
        }

        /// <summary>
        /// Row D of the eligible-amount column. It is the fourth box feeding
        /// txtELgAmtDonationA_TextChanged.
        /// </summary>
        internal virtual TextBox txtELgAmtDonationD
        {
            get { return _txtELgAmtDonationD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtELgAmtDonationD != null)
                    _txtELgAmtDonationD.TextChanged -= txtELgAmtDonationA_TextChanged;
                _txtELgAmtDonationD = value;
                if (_txtELgAmtDonationD != null)
                    _txtELgAmtDonationD.TextChanged += txtELgAmtDonationA_TextChanged;
            }
        }

        /// <summary>
        /// Has no subscription, so it can receive a summed value without triggering further
        /// TextChanged processing here.
        /// </summary>
        internal virtual TextBox txtTotalDonations
        {
            get { return _txtTotalDonations; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalDonations = value; }
        }

        /// <summary>
        /// Row D of the amount column. It completes the group of four on
        /// txtAmtDonationA_TextChanged.
        /// </summary>
        internal virtual TextBox txtAmtDonationD
        {
            get { return _txtAmtDonationD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAmtDonationD != null)
                    _txtAmtDonationD.TextChanged -= txtAmtDonationA_TextChanged;
                _txtAmtDonationD = value;
                if (_txtAmtDonationD != null)
                    _txtAmtDonationD.TextChanged += txtAmtDonationA_TextChanged;
            }
        }

        /// <summary>
        /// Spreadsheet whose handlers cover cell editing (EditChange), committed changes (Change),
        /// moving past an edge (Advance), and focus and mouse activity. All six are moved together
        /// from the old grid to the new one.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80RA
        {
            get { return _spr80RA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All six subscriptions come off the outgoing grid before the field changes.
                // Leaving any of them attached would let the old grid keep raising spr80RA
                // handlers.
                if (_spr80RA != null)
                {
                    // The order among different events does not matter. What matters is that each
                    // -= pairs with one += below, so each event holds one subscription per
                    // assignment.
                    _spr80RA.EditChange -= spr80RA_EditChange;
                    _spr80RA.Advance -= spr80RA_Advance;
                    _spr80RA.Change -= spr80RA_Change;
                    ((Control)_spr80RA).Leave -= spr80RA_Leave;
                    ((Control)_spr80RA).Enter -= spr80RA_Enter;
                    ((Control)_spr80RA).MouseDown -= spr80RA_MouseDown;
                }
                // Between the detach and attach blocks, the field briefly holds the new grid with
                // no handlers. The lock taken by Synchronized keeps other setter calls from seeing
                // that gap.
                _spr80RA = value;
                if (_spr80RA != null)
                {
                    // The casts to Control further down pick the Leave, Enter and MouseDown events
                    // declared on Control. The three events here are the spreadsheet's own.
                    _spr80RA.EditChange += spr80RA_EditChange;
                    _spr80RA.Advance += spr80RA_Advance;
                    _spr80RA.Change += spr80RA_Change;
                    ((Control)_spr80RA).Leave += spr80RA_Leave;
                    ((Control)_spr80RA).Enter += spr80RA_Enter;
                    ((Control)_spr80RA).MouseDown += spr80RA_MouseDown;
                }
            }
        }

        /// <summary>
        /// The sheet view has no handlers. Events are raised on the FpSpread control, not on this
        /// sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80RA_Sheet1
        {
            get { return _spr80RA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr80RA_Sheet1 = value; }
        }

        /// <summary>
        /// The section 80RA text boxes have no event wiring, so filling them programmatically
        /// triggers nothing in this class.
        /// </summary>
        internal virtual TextBox txt80RAOthMode
        {
            get { return _txt80RAOthMode; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80RAOthMode = value; }
        }

        internal virtual TextBox txt80RACash
        {
            get { return _txt80RACash; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80RACash = value; }
        }

        internal virtual TextBox txt80RAEligibleDon
        {
            get { return _txt80RAEligibleDon; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80RAEligibleDon = value; }
        }

        internal virtual TextBox txt80RADonation
        {
            get { return _txt80RADonation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80RADonation = value; }
        }

        /// <summary>
        /// A plain label holder with no subscriptions.
        /// </summary>
        internal virtual Label Label174
        {
            get { return _Label174; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label174 = value; }
        }

        /// <summary>
        /// The section 80GGA boxes, like the 80RA ones, are plain properties without handlers.
        /// </summary>
        internal virtual TextBox txt80GGAOthMode
        {
            get { return _txt80GGAOthMode; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGAOthMode = value; }
        }

        internal virtual TextBox txt80GGACash
        {
            get { return _txt80GGACash; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGACash = value; }
        }

        internal virtual TextBox txt80GGAEligibleDon
        {
            get { return _txt80GGAEligibleDon; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGAEligibleDon = value; }
        }

        internal virtual TextBox txt80GGADonation
        {
            get { return _txt80GGADonation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGADonation = value; }
        }

        internal virtual Label Label269
        {
            get { return _Label269; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label269 = value; }
        }

        /// <summary>
        /// Wires the same six event kinds as spr80RA, in a different order. Subscription order
        /// across separate events has no effect, and each event gets one subscription per
        /// assignment.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GGA
        {
            get { return _spr80GGA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Removes every handler before the swap so the previous grid stops calling
                // spr80GGA handlers, and so reassigning the same grid does not double them.
                if (_spr80GGA != null)
                {
                    _spr80GGA.Advance -= spr80GGA_Advance;
                    _spr80GGA.Change -= spr80GGA_Change;
                    _spr80GGA.EditChange -= spr80GGA_EditChange;
                    ((Control)_spr80GGA).MouseDown -= spr80GGA_MouseDown;
                    ((Control)_spr80GGA).Enter -= spr80GGA_Enter;
                    ((Control)_spr80GGA).Leave -= spr80GGA_Leave;
                }
                _spr80GGA = value;
                if (_spr80GGA != null)
                {
                    _spr80GGA.Advance += spr80GGA_Advance;
                    _spr80GGA.Change += spr80GGA_Change;
                    _spr80GGA.EditChange += spr80GGA_EditChange;
                    ((Control)_spr80GGA).MouseDown += spr80GGA_MouseDown;
                    ((Control)_spr80GGA).Enter += spr80GGA_Enter;
                    ((Control)_spr80GGA).Leave += spr80GGA_Leave;
                }
            }
        }

        /// <summary>
        /// The sheet for spr80GGA. It is a plain property because its events are handled on the
        /// owning grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
        {
            get { return _spr80GGA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr80GGA_Sheet1 = value; }
        }

        internal virtual Label Label186
        {
            get { return _Label186; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label186 = value; }
        }

        internal virtual Label Label187
        {
            get { return _Label187; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label187 = value; }
        }

        /// <summary>
        /// Edits here are routed to txtGrossAgri_TextChanged, so whatever that handler recalculates
        /// also reruns when this box changes.
        /// </summary>
        internal virtual TextBox txtNetAgriIncRelateToRule7
        {
            get { return _txtNetAgriIncRelateToRule7; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtNetAgriIncRelateToRule7 != null)
                    _txtNetAgriIncRelateToRule7.TextChanged -= txtGrossAgri_TextChanged;
                _txtNetAgriIncRelateToRule7 = value;
                if (_txtNetAgriIncRelateToRule7 != null)
                    _txtNetAgriIncRelateToRule7.TextChanged += txtGrossAgri_TextChanged;
            }
        }

        internal virtual Label Label188
        {
            get { return _Label188; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label188 = value; }
        }

        /// <summary>
        /// Shares txtInterestExmptIncome_TextChanged with txtExemptDTAA, so a change in either box
        /// reruns the same exempt-income handler.
        /// </summary>
        internal virtual TextBox txtExemptPass
        {
            get { return _txtExemptPass; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtExemptPass != null)
                    _txtExemptPass.TextChanged -= txtInterestExmptIncome_TextChanged;
                _txtExemptPass = value;
                if (_txtExemptPass != null)
                    _txtExemptPass.TextChanged += txtInterestExmptIncome_TextChanged;
            }
        }

        /// <summary>
        /// Uses the same detach, assign, attach structure as the other boxes. The subscriptions
        /// made in the attach block are matched one for one by the removals in the detach block.
        /// </summary>
        internal virtual TextBox txtExemptDTAA
        {
            get { return _txtExemptDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtExemptDTAA != null)
                {
                    _txtExemptDTAA.TextChanged -= txtInterestExmptIncome_TextChanged;
                    _txtExemptDTAA.TextChanged -= txtInterestExmptIncome_TextChanged;
                }
                _txtExemptDTAA = value;
                if (_txtExemptDTAA != null)
                {
                    _txtExemptDTAA.TextChanged += txtInterestExmptIncome_TextChanged;
                    _txtExemptDTAA.TextChanged += txtInterestExmptIncome_TextChanged;
                }
            }
        }

        /// <summary>
        /// Its handlers cover committed cell changes, combo drop-down close-up, and focus and mouse
        /// activity. Unlike the donation grids it has no EditChange or Advance handler.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprEmtDTAA
        {
            get { return _sprEmtDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprEmtDTAA != null)
                {
                    _sprEmtDTAA.Change -= sprEmtDTAA_Change;
                    // ComboCloseUp fires when a combo cell's list closes. That is separate from
                    // Change, so both are detached and reattached as a pair.
                    _sprEmtDTAA.ComboCloseUp -= sprEmtDTAA_ComboCloseUp;
                    ((Control)_sprEmtDTAA).Leave -= sprEmtDTAA_Leave;
                    ((Control)_sprEmtDTAA).Enter -= sprEmtDTAA_Enter;
                    ((Control)_sprEmtDTAA).MouseDown -= sprEmtDTAA_MouseDown;
                }
                _sprEmtDTAA = value;
                if (_sprEmtDTAA != null)
                {
                    _sprEmtDTAA.Change += sprEmtDTAA_Change;
                    _sprEmtDTAA.ComboCloseUp += sprEmtDTAA_ComboCloseUp;
                    ((Control)_sprEmtDTAA).Leave += sprEmtDTAA_Leave;
                    ((Control)_sprEmtDTAA).Enter += sprEmtDTAA_Enter;
                    ((Control)_sprEmtDTAA).MouseDown += sprEmtDTAA_MouseDown;
                }
            }
        }

        /// <summary>
        /// Sheet holder with no events. The handlers for this grid are all on sprEmtDTAA itself.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
        {
            get { return _sprEmtDTAA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprEmtDTAA_Sheet1 = value; }
        }

        internal virtual Label Label189
        {
            get { return _Label189; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label189 = value; }
        }

        /// <summary>
        /// Only focus and mouse events are wired, so cell edits in this grid run no handler from
        /// this class.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprEIagri
        {
            get { return _sprEIagri; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The three Control events are removed through the Control cast before the field
                // changes, leaving nothing on a replaced grid.
                if (_sprEIagri != null)
                {
                    ((Control)_sprEIagri).Leave -= sprEIagri_Leave;
                    ((Control)_sprEIagri).Enter -= sprEIagri_Enter;
                    ((Control)_sprEIagri).MouseDown -= sprEIagri_MouseDown;
                }
                _sprEIagri = value;
                if (_sprEIagri != null)
                {
                    ((Control)_sprEIagri).Leave += sprEIagri_Leave;
                    ((Control)_sprEIagri).Enter += sprEIagri_Enter;
                    ((Control)_sprEIagri).MouseDown += sprEIagri_MouseDown;
                }
            }
        }

        /// <summary>
        /// Plain property for the sheet behind sprEIagri. It has no subscriptions.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
        {
            get { return _sprEIagri_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprEIagri_Sheet1 = value; }
        }

        internal virtual Label Label193
        {
            get { return _Label193; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label193 = value; }
        }

        /// <summary>
        /// Wires Advance and Change along with focus and mouse events, but not EditChange, so
        /// handlers run on committed changes rather than on each keystroke.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOtherExemptDetails
        {
            get { return _sprOtherExemptDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprOtherExemptDetails != null)
                {
                    // Both spreadsheet events come off the old grid before the Control-level ones.
                    // Each removal matches one addition in the attach block.
                    _sprOtherExemptDetails.Advance -= sprOtherExemptDetails_Advance;
                    _sprOtherExemptDetails.Change -= sprOtherExemptDetails_Change;
                    ((Control)_sprOtherExemptDetails).Leave -= sprOtherExemptDetails_Leave;
                    ((Control)_sprOtherExemptDetails).Enter -= sprOtherExemptDetails_Enter;
                    ((Control)_sprOtherExemptDetails).MouseDown -= sprOtherExemptDetails_MouseDown;
                }
                // The new grid replaces the old one only after the old one has been fully
                // detached. If value is null, no handlers remain on any grid.
                _sprOtherExemptDetails = value;
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Advance += sprOtherExemptDetails_Advance;
                    _sprOtherExemptDetails.Change += sprOtherExemptDetails_Change;
                    ((Control)_sprOtherExemptDetails).Leave += sprOtherExemptDetails_Leave;
                    ((Control)_sprOtherExemptDetails).Enter += sprOtherExemptDetails_Enter;
                    ((Control)_sprOtherExemptDetails).MouseDown += sprOtherExemptDetails_MouseDown;
                }
            }
        }
    }
}
