/*
 * Holds part of a Windows Forms form: each control has a private field and an internal virtual
 * property that reads and writes it. The setters for the lottery-winnings box, the three FarPoint
 * spreadsheets, eleven of the txt115TD boxes and txtNetTaxpay115TD do more than store the value.
 * They detach the form's handlers from the control being replaced and attach them to the new one,
 * so an event subscription follows whichever control the property holds. The other setters only
 * store the value. Each setter takes the Synchronized lock on the form instance.
 */
using System;
using System.Net.NetworkInformation;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Backing field for the lottery-winnings text box. Only the property below should assign
        /// it, because writing the field directly would skip the TextChanged rewiring and leave the
        /// handler on the wrong control.
        /// </summary>
        System.Windows.Forms.TextBox _txtWinningfromgame115BBJ;

        /// <summary>
        /// The setter routes TextChanged to txtWinningFromLotteries_TextChanged. Editing this box
        /// therefore runs that handler, and the handler is moved along whenever a new TextBox is
        /// assigned here.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtWinningfromgame115BBJ
        {
            get
            {
                return _txtWinningfromgame115BBJ;
            }

            // MethodImplOptions.Synchronized on an instance accessor locks on the form object for
            // the whole setter. Two threads assigning properties of the same form run one after
            // the other. The getter carries no attribute and reads the field without that lock.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on every call. Detaching still works because two
                // delegates for the same method on the same target compare equal, so -= removes
                // the instance added on an earlier call.
                System.EventHandler obj = new System.EventHandler(txtWinningFromLotteries_TextChanged);
                // The old control is read before the field is overwritten. If the order were
                // swapped, the detach would run against the new control and the old one would keep
                // raising TextChanged into this form.
                var obj1 = _txtWinningfromgame115BBJ;
                // On the first assignment the field is still null, so nothing is detached.
                // Assigning null later detaches the handler and attaches nothing.
                if (obj1 != null) obj1.TextChanged -= obj;
                // Worked case: assigning the box that is already held detaches the one
                // subscription and then adds it back, leaving exactly one. The handler still runs
                // once per text change, not twice.
                _txtWinningfromgame115BBJ = value;
                obj1 = _txtWinningfromgame115BBJ;
                // The new control is checked for null before the handler is attached, so clearing
                // the property does not throw.
                if (obj1 != null) obj1.TextChanged += obj;
            }
        }


        /// <summary>
        /// Labels such as this one only store the reference. Swapping a label changes no event
        /// wiring on the form.
        /// </summary>
        System.Windows.Forms.Label _Label517;

        internal virtual System.Windows.Forms.Label Label517
        {
            get
            {
                return _Label517;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A plain store. The lock from the attribute is taken, but no subscriptions
                // change.
                _Label517 = value;
            }
        }


        System.Windows.Forms.Label _Label521;

        internal virtual System.Windows.Forms.Label Label521
        {
            get
            {
                return _Label521;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label521 = value;
            }
        }


        /// <summary>
        /// The setter for the schedule 80LA total box attaches no handler. Changing this box's text
        /// runs nothing through this property.
        /// </summary>
        System.Windows.Forms.TextBox _txtsch80LATotal;

        internal virtual System.Windows.Forms.TextBox txtsch80LATotal
        {
            get
            {
                return _txtsch80LATotal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtsch80LATotal = value;
            }
        }


        System.Windows.Forms.Label _Label520;

        internal virtual System.Windows.Forms.Label Label520
        {
            get
            {
                return _Label520;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label520 = value;
            }
        }


        /// <summary>
        /// Backing field for the 80LA spreadsheet. Four handlers are tied to whatever control it
        /// holds.
        /// </summary>
        FarPoint.Win.Spread.FpSpread _sprsch80LA;

        /// <summary>
        /// The setter moves four handlers together: MouseDown, Advance, Enter and Change. All four
        /// are removed from the old spreadsheet before any is added to the new one, so no event
        /// from either control can reach a half-wired state.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprsch80LA
        {
            get
            {
                return _sprsch80LA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The four delegates are created before the old control is touched. The same
                // instances are then used for both the removal and the addition.
                System.Windows.Forms.MouseEventHandler obj = sprSch80LA_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprsch80LA_Advance;
                System.EventHandler obj2 = sprsch80LA_Enter;
                FarPoint.Win.Spread.ChangeEventHandler obj3 = sprsch80LA_Change;
                var obj4 = _sprsch80LA;
                // Casting to object makes the null test a plain reference comparison, so no
                // equality operator defined on the control type is involved.
                if ((object)obj4 != null)
                {
                    ((System.Windows.Forms.Control)obj4).MouseDown -= obj;
                    obj4.Advance -= obj1;
                    ((System.Windows.Forms.Control)obj4).Enter -= obj2;
                    obj4.Change -= obj3;
                }

                // The field is replaced only after the old control's four handlers are gone. From
                // this line on, the getter returns the new spreadsheet.
                _sprsch80LA = value;
                obj4 = _sprsch80LA;
                // Setting null here leaves the form with no 80LA spreadsheet wired, and none of
                // the four handlers fire.
                if ((object)obj4 != null)
                {
                    ((System.Windows.Forms.Control)obj4).MouseDown += obj;
                    obj4.Advance += obj1;
                    ((System.Windows.Forms.Control)obj4).Enter += obj2;
                    obj4.Change += obj3;
                }
            }
        }


        /// <summary>
        /// The sheet view is a separate field from the spreadsheet. Assigning sprsch80LA does not
        /// update sprsch80LA_Sheet1, so the two must be set to matching objects by whatever code
        /// builds the form.
        /// </summary>
        FarPoint.Win.Spread.SheetView _sprsch80LA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprsch80LA_Sheet1
        {
            get
            {
                return _sprsch80LA_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprsch80LA_Sheet1 = value;
            }
        }


        System.Windows.Forms.Label _Label519;

        internal virtual System.Windows.Forms.Label Label519
        {
            get
            {
                return _Label519;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label519 = value;
            }
        }


        /// <summary>
        /// Backing field for the 80IAC spreadsheet. Five delegates are tied to it, two of them on
        /// Leave.
        /// </summary>
        FarPoint.Win.Spread.FpSpread _sprSch80IAC;

        /// <summary>
        /// The setter moves MouseDown, Advance, Enter and two Leave handlers. One Leave handler is
        /// sprsch80LA_Leave, so leaving this spreadsheet runs that method too. It receives this
        /// control as the sender.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSch80IAC
        {
            get
            {
                return _sprSch80IAC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler obj = sprSch80IAC_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprSch80IAC_Advance;
                // sprsch80LA_Leave is subscribed to this spreadsheet's Leave before
                // sprSch80IAC_Leave is. A multicast event runs its handlers in subscription order,
                // so on Leave it runs first and sprSch80IAC_Leave runs second.
                System.EventHandler obj2 = sprsch80LA_Leave;
                System.EventHandler obj3 = sprSch80IAC_Enter;
                // Both Leave delegates are removed and added as a pair. Removing one by name
                // leaves the other attached, because removal matches target and method.
                System.EventHandler obj4 = sprSch80IAC_Leave;
                var obj5 = _sprSch80IAC;
                if ((object)obj5 != null)
                {
                    ((System.Windows.Forms.Control)obj5).MouseDown -= obj;
                    obj5.Advance -= obj1;
                    ((System.Windows.Forms.Control)obj5).Leave -= obj2;
                    ((System.Windows.Forms.Control)obj5).Enter -= obj3;
                    ((System.Windows.Forms.Control)obj5).Leave -= obj4;
                }

                // The old spreadsheet has already lost all five handlers at this point. The new
                // one gains them in the same order they were listed.
                _sprSch80IAC = value;
                obj5 = _sprSch80IAC;
                // A null value skips the attach block, so clearing this property stops every 80IAC
                // handler.
                if ((object)obj5 != null)
                {
                    ((System.Windows.Forms.Control)obj5).MouseDown += obj;
                    obj5.Advance += obj1;
                    ((System.Windows.Forms.Control)obj5).Leave += obj2;
                    ((System.Windows.Forms.Control)obj5).Enter += obj3;
                    ((System.Windows.Forms.Control)obj5).Leave += obj4;
                }
            }
        }


        /// <summary>
        /// A separate sheet-view field. Setting it does not rewire anything or touch sprSch80IAC.
        /// </summary>
        FarPoint.Win.Spread.SheetView _sprSch80IAC_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSch80IAC_Sheet1
        {
            get
            {
                return _sprSch80IAC_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSch80IAC_Sheet1 = value;
            }
        }


        /// <summary>
        /// The four 80GGC text boxes store only their references. None of them has a TextChanged
        /// handler attached by its property.
        /// </summary>
        System.Windows.Forms.TextBox _txt80GGCOther;

        internal virtual System.Windows.Forms.TextBox txt80GGCOther
        {
            get
            {
                return _txt80GGCOther;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCOther = value;
            }
        }


        System.Windows.Forms.TextBox _txt80GGCCash;

        internal virtual System.Windows.Forms.TextBox txt80GGCCash
        {
            get
            {
                return _txt80GGCCash;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCCash = value;
            }
        }


        /// <summary>
        /// The eligible-amount box is a plain store, like the other 80GGC boxes. Any value it shows
        /// must be written by code outside this setter.
        /// </summary>
        System.Windows.Forms.TextBox _txt80GGCeligibleamt;

        internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
        {
            get
            {
                return _txt80GGCeligibleamt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCeligibleamt = value;
            }
        }


        System.Windows.Forms.TextBox _txt80GGCTotal;

        internal virtual System.Windows.Forms.TextBox txt80GGCTotal
        {
            get
            {
                return _txt80GGCTotal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCTotal = value;
            }
        }


        System.Windows.Forms.Label _Label518;

        internal virtual System.Windows.Forms.Label Label518
        {
            get
            {
                return _Label518;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label518 = value;
            }
        }


        /// <summary>
        /// Backing field for the 80GGC spreadsheet. Five handlers follow whatever control it holds.
        /// </summary>
        FarPoint.Win.Spread.FpSpread _spr80GGC;

        /// <summary>
        /// The setter moves MouseDown, Advance, Enter, Leave and Change together. Unlike the 80IAC
        /// spreadsheet, each event here gets one handler, and Change is wired as it is for 80LA.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
        {
            get
            {
                return _spr80GGC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The five delegates are built first. The same instances are used for both removal
                // and addition, and equality by target and method makes each removal match.
                System.Windows.Forms.MouseEventHandler obj = spr80GGC_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = spr80GGC_Advance;
                System.EventHandler obj2 = spr80GGC_Enter;
                System.EventHandler obj3 = spr80GGC_Leave;
                FarPoint.Win.Spread.ChangeEventHandler obj4 = spr80GGC_Change;
                var obj5 = _spr80GGC;
                if ((object)obj5 != null)
                {
                    ((System.Windows.Forms.Control)obj5).MouseDown -= obj;
                    obj5.Advance -= obj1;
                    ((System.Windows.Forms.Control)obj5).Enter -= obj2;
                    ((System.Windows.Forms.Control)obj5).Leave -= obj3;
                    obj5.Change -= obj4;
                }

                // The field changes only after the old spreadsheet is fully unhooked. A reader
                // between these steps still sees the old control, although the Synchronized lock
                // already serializes other setters on this form.
                _spr80GGC = value;
                obj5 = _spr80GGC;
                if ((object)obj5 != null)
                {
                    ((System.Windows.Forms.Control)obj5).MouseDown += obj;
                    obj5.Advance += obj1;
                    ((System.Windows.Forms.Control)obj5).Enter += obj2;
                    ((System.Windows.Forms.Control)obj5).Leave += obj3;
                    obj5.Change += obj4;
                }
            }
        }


        /// <summary>
        /// The 80GGC sheet view is stored independently of spr80GGC and carries no handlers.
        /// </summary>
        FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
        {
            get
            {
                return _spr80GGC_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80GGC_Sheet1 = value;
            }
        }


        System.Windows.Forms.Label _Label478;

        internal virtual System.Windows.Forms.Label Label478
        {
            get
            {
                return _Label478;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label478 = value;
            }
        }


        /// <summary>
        /// txt115TD_9 is a MaskedTextBox, unlike its TextBox siblings, and its setter attaches no
        /// handler. Edits to it do not reach txt115TD_1_TextChanged.
        /// </summary>
        System.Windows.Forms.MaskedTextBox _txt115TD_9;

        internal virtual System.Windows.Forms.MaskedTextBox txt115TD_9
        {
            get
            {
                return _txt115TD_9;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_9 = value;
            }
        }


        /// <summary>
        /// txt115TD_12 is stored without a handler, so its text changes run nothing through this
        /// property.
        /// </summary>
        System.Windows.Forms.TextBox _txt115TD_12;

        internal virtual System.Windows.Forms.TextBox txt115TD_12
        {
            get
            {
                return _txt115TD_12;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_12 = value;
            }
        }


        /// <summary>
        /// txt115TD_11 shares txt115TD_1_TextChanged with ten other txt115TD boxes. One handler
        /// reacts to changes in any of them and can tell them apart only by its sender argument.
        /// </summary>
        System.Windows.Forms.TextBox _txt115TD_11;

        internal virtual System.Windows.Forms.TextBox txt115TD_11
        {
            get
            {
                return _txt115TD_11;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The delegate points at the shared txt115TD_1_TextChanged method. Removing it
                // from the old box therefore leaves that handler on every other box untouched.
                System.EventHandler obj = txt115TD_1_TextChanged;
                var obj1 = _txt115TD_11;
                if (obj1 != null) obj1.TextChanged -= obj;
                _txt115TD_11 = value;
                obj1 = _txt115TD_11;
                if (obj1 != null) obj1.TextChanged += obj;
            }
        }


        System.Windows.Forms.TextBox _txt115TD_10;

        internal virtual System.Windows.Forms.TextBox txt115TD_10
        {
            get
            {
                return _txt115TD_10;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // txt115TD_10 is wired to the same shared handler, using the same
                // detach-then-attach order.
                System.EventHandler obj = txt115TD_1_TextChanged;
                var obj1 = _txt115TD_10;
                if (obj1 != null) obj1.TextChanged -= obj;
                _txt115TD_10 = value;
                obj1 = _txt115TD_10;
                if (obj1 != null) obj1.TextChanged += obj;
            }
        }


        System.Windows.Forms.Label _Label535;

        internal virtual System.Windows.Forms.Label Label535
        {
            get
            {
                return _Label535;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label535 = value;
            }
        }


        System.Windows.Forms.Label _Label536;

        internal virtual System.Windows.Forms.Label Label536
        {
            get
            {
                return _Label536;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label536 = value;
            }
        }


        System.Windows.Forms.Label _Label537;

        internal virtual System.Windows.Forms.Label Label537
        {
            get
            {
                return _Label537;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label537 = value;
            }
        }


        System.Windows.Forms.Label _Label538;

        internal virtual System.Windows.Forms.Label Label538
        {
            get
            {
                return _Label538;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label538 = value;
            }
        }


        /// <summary>
        /// txt115TD_8 joins the shared TextChanged handler. A change here runs the same code as a
        /// change in txt115TD_1.
        /// </summary>
        System.Windows.Forms.TextBox _txt115TD_8;

        internal virtual System.Windows.Forms.TextBox txt115TD_8
        {
            get
            {
                return _txt115TD_8;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txt115TD_1_TextChanged;
                var obj1 = _txt115TD_8;
                if (obj1 != null) obj1.TextChanged -= obj;
                _txt115TD_8 = value;
                obj1 = _txt115TD_8;
                if (obj1 != null) obj1.TextChanged += obj;
            }
        }


        /// <summary>
        /// txt115TD_7 is also routed to the shared handler.
        /// </summary>
        System.Windows.Forms.TextBox _txt115TD_7;

        internal virtual System.Windows.Forms.TextBox txt115TD_7
        {
            get
            {
                return _txt115TD_7;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txt115TD_1_TextChanged;
                var obj1 = _txt115TD_7;
                if (obj1 != null) obj1.TextChanged -= obj;
                _txt115TD_7 = value;
                obj1 = _txt115TD_7;
                if (obj1 != null) obj1.TextChanged += obj;
            }
        }


        /// <summary>
        /// txt115TD_6 is stored without a handler, so, like txt115TD_3, txt115TD_9 and txt115TD_12,
        /// it does not run the shared TextChanged code.
        /// </summary>
        System.Windows.Forms.TextBox _txt115TD_6;

        internal virtual System.Windows.Forms.TextBox txt115TD_6
        {
            get
            {
                return _txt115TD_6;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_6 = value;
            }
        }


        /// <summary>
        /// txt115TD_5 is wired to the shared handler.
        /// </summary>
        System.Windows.Forms.TextBox _txt115TD_5;

        internal virtual System.Windows.Forms.TextBox txt115TD_5
        {
            get
            {
                return _txt115TD_5;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txt115TD_1_TextChanged;
                var obj1 = _txt115TD_5;
                if (obj1 != null) obj1.TextChanged -= obj;
                _txt115TD_5 = value;
                obj1 = _txt115TD_5;
                if (obj1 != null) obj1.TextChanged += obj;
            }
        }


        /// <summary>
        /// Labels from here on are plain stores with no wiring.
        /// </summary>
        System.Windows.Forms.Label _Label531;

        internal virtual System.Windows.Forms.Label Label531
        {
            get
            {
                return _Label531;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label531 = value;
            }
        }


        System.Windows.Forms.Label _Label532;

        internal virtual System.Windows.Forms.Label Label532
        {
            get
            {
                return _Label532;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label532 = value;
            }
        }


        System.Windows.Forms.Label _Label533;

        internal virtual System.Windows.Forms.Label Label533
        {
            get
            {
                return _Label533;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label533 = value;
            }
        }


        System.Windows.Forms.Label _Label534;

        internal virtual System.Windows.Forms.Label Label534
        {
            get
            {
                return _Label534;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label534 = value;
            }
        }


        System.Windows.Forms.Label _Label522;

        internal virtual System.Windows.Forms.Label Label522
        {
            get
            {
                return _Label522;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label522 = value;
            }
        }


        System.Windows.Forms.Label _Label523;

        internal virtual System.Windows.Forms.Label Label523
        {
            get
            {
                return _Label523;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label523 = value;
            }
        }


        /// <summary>
        /// txt115TD_4iv and its siblings 4iii, 4ii and 4i all feed the shared handler. A change in
        /// any of the four sub-rows runs the same method.
        /// </summary>
        System.Windows.Forms.TextBox _txt115TD_4iv;

        internal virtual System.Windows.Forms.TextBox txt115TD_4iv
        {
            get
            {
                return _txt115TD_4iv;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // This is the same delegate pattern as the other shared boxes. Assigning the same
                // box again keeps a single subscription, not two.
                System.EventHandler obj = txt115TD_1_TextChanged;
                var obj1 = _txt115TD_4iv;
                if (obj1 != null) obj1.TextChanged -= obj;
                _txt115TD_4iv = value;
                obj1 = _txt115TD_4iv;
                if (obj1 != null) obj1.TextChanged += obj;
            }
        }


        System.Windows.Forms.TextBox _txt115TD_4iii;

        internal virtual System.Windows.Forms.TextBox txt115TD_4iii
        {
            get
            {
                return _txt115TD_4iii;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txt115TD_1_TextChanged;
                var obj1 = _txt115TD_4iii;
                if (obj1 != null) obj1.TextChanged -= obj;
                _txt115TD_4iii = value;
                obj1 = _txt115TD_4iii;
                if (obj1 != null) obj1.TextChanged += obj;
            }
        }


        System.Windows.Forms.TextBox _txt115TD_4ii;

        internal virtual System.Windows.Forms.TextBox txt115TD_4ii
        {
            get
            {
                return _txt115TD_4ii;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txt115TD_1_TextChanged;
                var obj1 = _txt115TD_4ii;
                if (obj1 != null) obj1.TextChanged -= obj;
                _txt115TD_4ii = value;
                obj1 = _txt115TD_4ii;
                if (obj1 != null) obj1.TextChanged += obj;
            }
        }


        System.Windows.Forms.TextBox _txt115TD_4i;

        internal virtual System.Windows.Forms.TextBox txt115TD_4i
        {
            get
            {
                return _txt115TD_4i;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txt115TD_1_TextChanged;
                var obj1 = _txt115TD_4i;
                if (obj1 != null) obj1.TextChanged -= obj;
                _txt115TD_4i = value;
                obj1 = _txt115TD_4i;
                if (obj1 != null) obj1.TextChanged += obj;
            }
        }


        /// <summary>
        /// txt115TD_3 has no TextChanged handler. Typing into it runs nothing through this
        /// property.
        /// </summary>
        System.Windows.Forms.TextBox _txt115TD_3;

        internal virtual System.Windows.Forms.TextBox txt115TD_3
        {
            get
            {
                return _txt115TD_3;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_3 = value;
            }
        }


        /// <summary>
        /// txt115TD_2 is wired to the shared handler.
        /// </summary>
        System.Windows.Forms.TextBox _txt115TD_2;

        internal virtual System.Windows.Forms.TextBox txt115TD_2
        {
            get
            {
                return _txt115TD_2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txt115TD_1_TextChanged;
                var obj1 = _txt115TD_2;
                if (obj1 != null) obj1.TextChanged -= obj;
                _txt115TD_2 = value;
                obj1 = _txt115TD_2;
                if (obj1 != null) obj1.TextChanged += obj;
            }
        }


        System.Windows.Forms.Label _Label524;

        internal virtual System.Windows.Forms.Label Label524
        {
            get
            {
                return _Label524;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label524 = value;
            }
        }


        System.Windows.Forms.Label _Label525;

        internal virtual System.Windows.Forms.Label Label525
        {
            get
            {
                return _Label525;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label525 = value;
            }
        }


        System.Windows.Forms.Label _Label526;

        internal virtual System.Windows.Forms.Label Label526
        {
            get
            {
                return _Label526;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label526 = value;
            }
        }


        System.Windows.Forms.Label _Label527;

        internal virtual System.Windows.Forms.Label Label527
        {
            get
            {
                return _Label527;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label527 = value;
            }
        }


        System.Windows.Forms.Label _Label528;

        internal virtual System.Windows.Forms.Label Label528
        {
            get
            {
                return _Label528;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label528 = value;
            }
        }


        System.Windows.Forms.Label _Label529;

        internal virtual System.Windows.Forms.Label Label529
        {
            get
            {
                return _Label529;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label529 = value;
            }
        }


        /// <summary>
        /// The first box of the group. Its handler is the one the other ten wired boxes also use.
        /// </summary>
        System.Windows.Forms.TextBox _txt115TD_1;

        internal virtual System.Windows.Forms.TextBox txt115TD_1
        {
            get
            {
                return _txt115TD_1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Worked case: if a new TextBox replaces txt115TD_1, the shared handler is
                // detached from the old box only. The other ten boxes keep their subscriptions,
                // and the new box gains one.
                System.EventHandler obj = txt115TD_1_TextChanged;
                var obj1 = _txt115TD_1;
                if (obj1 != null) obj1.TextChanged -= obj;
                _txt115TD_1 = value;
                obj1 = _txt115TD_1;
                if (obj1 != null) obj1.TextChanged += obj;
            }
        }


        System.Windows.Forms.Label _Label530;

        internal virtual System.Windows.Forms.Label Label530
        {
            get
            {
                return _Label530;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label530 = value;
            }
        }


        /// <summary>
        /// The tax-payable box stores only its reference. No handler is attached here.
        /// </summary>
        System.Windows.Forms.TextBox _txtTaxPay115TD;

        internal virtual System.Windows.Forms.TextBox txtTaxPay115TD
        {
            get
            {
                return _txtTaxPay115TD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxPay115TD = value;
            }
        }


        System.Windows.Forms.Label _Label548;

        internal virtual System.Windows.Forms.Label Label548
        {
            get
            {
                return _Label548;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label548 = value;
            }
        }


        /// <summary>
        /// The net tax payable box is the one box in this group with its own TextChanged handler,
        /// txtNetTaxpay115TD_TextChanged.
        /// </summary>
        System.Windows.Forms.TextBox _txtNetTaxpay115TD;

        internal virtual System.Windows.Forms.TextBox txtNetTaxpay115TD
        {
            get
            {
                return _txtNetTaxpay115TD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The handler follows the control through replacement. After the box is
                // reassigned, text written into the new box runs it, and the old box no longer
                // does.
                System.EventHandler obj = txtNetTaxpay115TD_TextChanged;
                var obj1 = _txtNetTaxpay115TD;
                if (obj1 != null) obj1.TextChanged -= obj;
                _txtNetTaxpay115TD = value;
                obj1 = _txtNetTaxpay115TD;
                if (obj1 != null) obj1.TextChanged += obj;
            }
        }


        /// <summary>
        /// The net refund box is a plain store. Changing its text runs no handler wired by this
        /// property.
        /// </summary>
        System.Windows.Forms.TextBox _txtNetRefund115TD;

        internal virtual System.Windows.Forms.TextBox txtNetRefund115TD
        {
            get
            {
                return _txtNetRefund115TD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNetRefund115TD = value;
            }
        }


        System.Windows.Forms.Label _Label546;

        internal virtual System.Windows.Forms.Label Label546
        {
            get
            {
                return _Label546;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label546 = value;
            }
        }


        System.Windows.Forms.Label _Label545;

        internal virtual System.Windows.Forms.Label Label545
        {
            get
            {
                return _Label545;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label545 = value;
            }
        }


        /// <summary>
        /// The 44BBB checkbox stores only its reference. No CheckedChanged or other handler is
        /// attached by this setter, so toggling it runs nothing from this code.
        /// </summary>
        System.Windows.Forms.CheckBox _chk44BBB;

        internal virtual System.Windows.Forms.CheckBox chk44BBB
        {
            get
            {
                return _chk44BBB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44BBB = value;
            }
        }
    }
    
}
