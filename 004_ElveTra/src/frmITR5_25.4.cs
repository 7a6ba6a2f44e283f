/*
 * Exposes the form's labels, text boxes, check boxes and FarPoint spreadsheet grids as internal
 * virtual properties, each backed by a private field of the same name with a leading underscore.
 * Most properties only read and store that field. The grid properties and some text box properties
 * also manage event handlers. Their setter builds the handler delegates, detaches them from the
 * control it currently holds, stores the new control and then attaches the delegates to it, so
 * swapping or clearing a control moves the subscriptions rather than duplicating them. Every
 * setter is marked MethodImplOptions.Synchronized and so runs under a lock on the form instance,
 * while the getters take no lock.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Plain wrapper around _Label514: the setter only swaps the reference and subscribes to
        /// nothing, which is the pattern followed by every Label property in this class.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label514
        {
            get
            {
                return _Label514;
            }

            // For an instance member, MethodImplOptions.Synchronized makes the runtime hold a lock
            // on this form object for the whole setter, so two threads assigning controls on the
            // same form run one after the other; the getter above reads the field without taking
            // that lock.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label514 = value;
            }
        }

        /// <summary>
        /// Plain wrapper; the setter attaches no handler to this text box, so replacing it needs no
        /// cleanup of subscriptions.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAuditReportAckNo
        {
            get
            {
                return _txtAuditReportAckNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportAckNo = value;
            }
        }

        /// <summary>
        /// Plain label wrapper, same shape as Label514.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label512
        {
            get
            {
                return _Label512;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label512 = value;
            }
        }

        /// <summary>
        /// First of six check box properties here (chk44BB, chk44AE, chk44ADA, chk44AD,
        /// chk44ABOther, chk44ABsales), all plain wrappers whose setters attach no CheckedChanged
        /// or other handler.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chk44BB
        {
            get
            {
                return _chk44BB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44BB = value;
            }
        }

        /// <summary>
        /// Plain check box wrapper, no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chk44AE
        {
            get
            {
                return _chk44AE;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44AE = value;
            }
        }

        /// <summary>
        /// Plain check box wrapper, no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chk44ADA
        {
            get
            {
                return _chk44ADA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ADA = value;
            }
        }

        /// <summary>
        /// Plain check box wrapper, no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chk44AD
        {
            get
            {
                return _chk44AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44AD = value;
            }
        }

        /// <summary>
        /// Plain check box wrapper, no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chk44ABOther
        {
            get
            {
                return _chk44ABOther;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ABOther = value;
            }
        }

        /// <summary>
        /// Plain check box wrapper, no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chk44ABsales
        {
            get
            {
                return _chk44ABsales;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ABsales = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label513
        {
            get
            {
                return _Label513;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label513 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label511
        {
            get
            {
                return _Label511;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label511 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label515
        {
            get
            {
                return _Label515;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label515 = value;
            }
        }

        /// <summary>
        /// Plain text box wrapper; like txtAuditReportAckNo it gets no TextChanged handler from its
        /// setter.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt92EAckNo
        {
            get
            {
                return _txt92EAckNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt92EAckNo = value;
            }
        }

        /// <summary>
        /// Grid property whose setter keeps three handlers following the stored grid: Change to
        /// sprOSPTI_Change, Advance to sprOSPTI_Advance and MouseDown to sprOSPTI_MouseDown.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOSPTI
        {
            get
            {
                return _sprOSPTI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The delegates are created anew on every set, but -= still removes the earlier
                // subscription because delegate equality compares target object and method, not
                // instance identity: the delegate built now equals the one added on the previous
                // assignment.
                FarPoint.Win.Spread.ChangeEventHandler obj = new FarPoint.Win.Spread.ChangeEventHandler(sprOSPTI_Change);
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprOSPTI_Advance);
                MouseEventHandler obj2 = new MouseEventHandler(sprOSPTI_MouseDown);
                // Detach from the grid being replaced before overwriting the field; without this
                // the old grid would keep calling into the form, and assigning the same grid twice
                // would make each handler run twice per event.
                if (_sprOSPTI is not null)
                {
                    _sprOSPTI.Change -= obj;
                    _sprOSPTI.Advance -= obj1;
                    _sprOSPTI.MouseDown -= obj2;
                }
                // The field changes only between detach and attach, so at no point is a handler
                // attached to a grid the form no longer holds.
                _sprOSPTI = value;
                // Assigning null stops here with nothing attached, which leaves the form holding
                // no grid and no subscriptions.
                if (_sprOSPTI is not null)
                {
                    _sprOSPTI.Change += obj;
                    _sprOSPTI.Advance += obj1;
                    _sprOSPTI.MouseDown += obj2;
                }
            }
        }

        /// <summary>
        /// Holds the sheet view as its own field; setting sprOSPTI does not update it, so the two
        /// can point at unrelated objects if only one is assigned.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
        {
            get
            {
                return _sprOSPTI_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSPTI_Sheet1 = value;
            }
        }

        /// <summary>
        /// TextChanged on this box is routed to txtWinningFromLotteries_TextChanged, whose name
        /// does not match the property, so searching by the property name will not find the
        /// handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtWinningfromgame115BBJ
        {
            get
            {
                return _txtWinningfromgame115BBJ;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Same detach, store, attach sequence as the grids, for a single event; equal
                // delegates make the -= remove the handler added on the previous set.
                System.EventHandler obj = new System.EventHandler(txtWinningFromLotteries_TextChanged);
                if (_txtWinningfromgame115BBJ is not null)
                    _txtWinningfromgame115BBJ.TextChanged -= obj;
                _txtWinningfromgame115BBJ = value;
                if (_txtWinningfromgame115BBJ is not null)
                    _txtWinningfromgame115BBJ.TextChanged += obj;
            }
        }

        /// <summary>
        /// Text box whose setter wires TextChanged to txtOS562XII_TextChanged using the same
        /// move-the-handler sequence.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS562XII
        {
            get
            {
                return _txtOS562XII;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Delegate for the single subscription; it is removed from the old box and added
                // to the new one below.
                System.EventHandler obj = new System.EventHandler(txtOS562XII_TextChanged);
                if (_txtOS562XII is not null)
                    _txtOS562XII.TextChanged -= obj;
                _txtOS562XII = value;
                if (_txtOS562XII is not null)
                    _txtOS562XII.TextChanged += obj;
            }
        }

        /// <summary>
        /// Plain label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label516
        {
            get
            {
                return _Label516;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label516 = value;
            }
        }

        /// <summary>
        /// Plain label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label517
        {
            get
            {
                return _Label517;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label517 = value;
            }
        }

        /// <summary>
        /// Plain label wrapper.
        /// </summary>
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
        /// Grid property wiring four events (Enter, Change, Advance, MouseDown) to the new grid and
        /// removing them from the previous one.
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
                // The Enter, Change and Advance handlers are spelled sprsch80LA_..., while the
                // MouseDown handler below is sprSch80LA_MouseDown with a capital S; C# names are
                // case-sensitive, so renaming must keep each spelling matched to its method.
                System.EventHandler obj = new System.EventHandler(sprsch80LA_Enter);
                FarPoint.Win.Spread.ChangeEventHandler obj1 = new FarPoint.Win.Spread.ChangeEventHandler(sprsch80LA_Change);
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = new FarPoint.Win.Spread.AdvanceEventHandler(sprsch80LA_Advance);
                MouseEventHandler obj3 = new MouseEventHandler(sprSch80LA_MouseDown);
                // All four subscriptions are removed together so the previous grid is left with
                // none of this form's handlers.
                if (_sprsch80LA is not null)
                {
                    _sprsch80LA.Enter -= obj;
                    _sprsch80LA.Change -= obj1;
                    _sprsch80LA.Advance -= obj2;
                    _sprsch80LA.MouseDown -= obj3;
                }
                // Store the new grid only after the old one is fully unhooked.
                _sprsch80LA = value;
                // Null assignment skips the attach step and leaves the four events unsubscribed.
                if (_sprsch80LA is not null)
                {
                    _sprsch80LA.Enter += obj;
                    _sprsch80LA.Change += obj1;
                    _sprsch80LA.Advance += obj2;
                    _sprsch80LA.MouseDown += obj3;
                }
            }
        }

        /// <summary>
        /// Sheet view field for the 80LA grid, assigned separately from the grid itself.
        /// </summary>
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

        /// <summary>
        /// Plain label wrapper.
        /// </summary>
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
        /// Grid property wiring Leave twice, Enter, Advance and MouseDown; it gets no Change
        /// handler, unlike the other grids here.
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
                // Leave on this grid is handled first by sprsch80LA_Leave, the method named for
                // the 80LA grid.
                System.EventHandler obj = new System.EventHandler(sprsch80LA_Leave);
                System.EventHandler obj1 = new System.EventHandler(sprSch80IAC_Enter);
                // Second Leave handler; multicast delegates run in subscription order, so when
                // focus leaves this grid sprsch80LA_Leave runs before sprSch80IAC_Leave.
                System.EventHandler obj2 = new System.EventHandler(sprSch80IAC_Leave);
                FarPoint.Win.Spread.AdvanceEventHandler obj3 = new FarPoint.Win.Spread.AdvanceEventHandler(sprSch80IAC_Advance);
                MouseEventHandler obj4 = new MouseEventHandler(sprSch80IAC_MouseDown);
                // Each of the five delegates is removed individually; the two Leave removals each
                // take out only the delegate equal to its own method.
                if (_sprSch80IAC is not null)
                {
                    _sprSch80IAC.Leave -= obj;
                    _sprSch80IAC.Enter -= obj1;
                    // Removes the IAC-specific Leave handler; the LA one was removed two lines
                    // above.
                    _sprSch80IAC.Leave -= obj2;
                    _sprSch80IAC.Advance -= obj3;
                    _sprSch80IAC.MouseDown -= obj4;
                }
                // The new grid is stored once the previous grid has lost all five subscriptions.
                _sprSch80IAC = value;
                if (_sprSch80IAC is not null)
                {
                    // Attach order matters for Leave: this line must stay ahead of the IAC Leave
                    // subscription to keep the two handlers running in the same order.
                    _sprSch80IAC.Leave += obj;
                    _sprSch80IAC.Enter += obj1;
                    // Added after sprsch80LA_Leave, so it runs second on each Leave.
                    _sprSch80IAC.Leave += obj2;
                    _sprSch80IAC.Advance += obj3;
                    _sprSch80IAC.MouseDown += obj4;
                }
            }
        }

        /// <summary>
        /// Sheet view for the IAC grid, kept in its own field and not refreshed when sprSch80IAC
        /// changes.
        /// </summary>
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
        /// First of four 80GGC text boxes (Other, Cash, eligibleamt, Total), all plain wrappers
        /// whose setters attach no handlers.
        /// </summary>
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

        /// <summary>
        /// Plain text box wrapper, no event wiring.
        /// </summary>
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
        /// Plain text box wrapper, no event wiring.
        /// </summary>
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

        /// <summary>
        /// Plain text box wrapper, no event wiring.
        /// </summary>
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

        /// <summary>
        /// Plain label wrapper.
        /// </summary>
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
        /// Grid property wiring Enter, Leave, Change, Advance and MouseDown, the fullest handler
        /// set of any control in this class.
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
                // Five delegates, one per event; each is used for both the removal from the old
                // grid and the addition to the new one.
                System.EventHandler obj = new System.EventHandler(spr80GGC_Enter);
                System.EventHandler obj1 = new System.EventHandler(spr80GGC_Leave);
                FarPoint.Win.Spread.ChangeEventHandler obj2 = new FarPoint.Win.Spread.ChangeEventHandler(spr80GGC_Change);
                FarPoint.Win.Spread.AdvanceEventHandler obj3 = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GGC_Advance);
                MouseEventHandler obj4 = new MouseEventHandler(spr80GGC_MouseDown);
                // Removal covers all five events so none of the form's handlers stays on a grid
                // that has been replaced.
                if (_spr80GGC is not null)
                {
                    _spr80GGC.Enter -= obj;
                    _spr80GGC.Leave -= obj1;
                    _spr80GGC.Change -= obj2;
                    _spr80GGC.Advance -= obj3;
                    _spr80GGC.MouseDown -= obj4;
                }
                // Field is updated between detach and attach, keeping the stored grid and the
                // subscribed grid the same object.
                _spr80GGC = value;
                // A null value leaves the five events with no handler attached, because there is
                // no grid to attach them to.
                if (_spr80GGC is not null)
                {
                    _spr80GGC.Enter += obj;
                    _spr80GGC.Leave += obj1;
                    _spr80GGC.Change += obj2;
                    _spr80GGC.Advance += obj3;
                    _spr80GGC.MouseDown += obj4;
                }
            }
        }

        /// <summary>
        /// Sheet view for the 80GGC grid, kept independently of the grid property.
        /// </summary>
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

        /// <summary>
        /// Plain label wrapper.
        /// </summary>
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
        /// Plain text box wrapper; its setter adds no TextChanged handler.
        /// </summary>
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

        /// <summary>
        /// Label535 to Label538 and Label531 to Label534 below are all plain label wrappers with no
        /// event wiring.
        /// </summary>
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

        /// <summary>
        /// Plain label wrapper.
        /// </summary>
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

        /// <summary>
        /// Plain wrapper; unlike txt115TD_11, _10, _8, _7, _5, _4iv and _4iii, this box gets no
        /// TextChanged handler from its setter, and neither does txt115TD_6.
        /// </summary>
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
        /// One of seven text boxes that share txt115TD_1_TextChanged, so an edit in any of them
        /// reaches the same method, which receives the changed box as sender.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_11
        {
            get
            {
                return _txt115TD_11;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Because all seven boxes build equal delegates for the same method, the -= here
                // removes only the subscription on this property's own box.
                System.EventHandler obj = new System.EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_11 is not null)
                    _txt115TD_11.TextChanged -= obj;
                _txt115TD_11 = value;
                if (_txt115TD_11 is not null)
                    _txt115TD_11.TextChanged += obj;
            }
        }

        /// <summary>
        /// Shares txt115TD_1_TextChanged, moved from the old box to the new one on assignment.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_10
        {
            get
            {
                return _txt115TD_10;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = new System.EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_10 is not null)
                    _txt115TD_10.TextChanged -= obj;
                _txt115TD_10 = value;
                if (_txt115TD_10 is not null)
                    _txt115TD_10.TextChanged += obj;
            }
        }

        /// <summary>
        /// Shares txt115TD_1_TextChanged; the setter follows the same detach, store, attach
        /// sequence.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_8
        {
            get
            {
                return _txt115TD_8;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = new System.EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_8 is not null)
                    _txt115TD_8.TextChanged -= obj;
                _txt115TD_8 = value;
                if (_txt115TD_8 is not null)
                    _txt115TD_8.TextChanged += obj;
            }
        }

        /// <summary>
        /// Shares txt115TD_1_TextChanged through the same setter sequence.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_7
        {
            get
            {
                return _txt115TD_7;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = new System.EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_7 is not null)
                    _txt115TD_7.TextChanged -= obj;
                _txt115TD_7 = value;
                if (_txt115TD_7 is not null)
                    _txt115TD_7.TextChanged += obj;
            }
        }

        /// <summary>
        /// Plain wrapper with no TextChanged handler, one of two txt115TD boxes left unwired.
        /// </summary>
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
        /// Shares txt115TD_1_TextChanged through the same setter sequence.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_5
        {
            get
            {
                return _txt115TD_5;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = new System.EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_5 is not null)
                    _txt115TD_5.TextChanged -= obj;
                _txt115TD_5 = value;
                if (_txt115TD_5 is not null)
                    _txt115TD_5.TextChanged += obj;
            }
        }

        /// <summary>
        /// Grid property wiring Change, MouseDown and Advance; the subscription order differs from
        /// sprOSPTI, but each event keeps its own handler list, so order across different events
        /// has no effect.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr115TDPaymentDetails
        {
            get
            {
                return _spr115TDPaymentDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Delegates for the three events, built before the old grid is touched so removal
                // and addition use equal values.
                FarPoint.Win.Spread.ChangeEventHandler obj = new FarPoint.Win.Spread.ChangeEventHandler(spr115TDPaymentDetails_Change);
                MouseEventHandler obj1 = new MouseEventHandler(spr115TDPaymentDetails_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = new FarPoint.Win.Spread.AdvanceEventHandler(spr115TDPaymentDetails_Advance);
                // Unhooks all three handlers from the previous payment grid so it stops calling
                // into the form.
                if (_spr115TDPaymentDetails is not null)
                {
                    _spr115TDPaymentDetails.Change -= obj;
                    _spr115TDPaymentDetails.MouseDown -= obj1;
                    _spr115TDPaymentDetails.Advance -= obj2;
                }

                // The new grid is stored only after the old one is detached.
                _spr115TDPaymentDetails = value;
                // Skipped when null, leaving the form without a payment grid or its handlers.
                if (_spr115TDPaymentDetails is not null)
                {
                    _spr115TDPaymentDetails.Change += obj;
                    _spr115TDPaymentDetails.MouseDown += obj1;
                    _spr115TDPaymentDetails.Advance += obj2;
                }
            }
        }

        /// <summary>
        /// Sheet view for the payment grid, set on its own and not derived from
        /// spr115TDPaymentDetails.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr115TDPaymentDetails_Sheet1
        {
            get
            {
                return _spr115TDPaymentDetails_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr115TDPaymentDetails_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label wrapper.
        /// </summary>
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
        /// Shares txt115TD_1_TextChanged with the other wired txt115TD boxes; assigning null
        /// removes it from the current box and attaches nothing.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_4iv
        {
            get
            {
                return _txt115TD_4iv;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = new System.EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_4iv is not null)
                    _txt115TD_4iv.TextChanged -= obj;
                _txt115TD_4iv = value;
                if (_txt115TD_4iv is not null)
                    _txt115TD_4iv.TextChanged += obj;
            }
        }

        /// <summary>
        /// Shares txt115TD_1_TextChanged; same detach, store, attach sequence as txt115TD_4iv
        /// above.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115TD_4iii
        {
            get
            {
                return _txt115TD_4iii;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = new System.EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_4iii is not null)
                    _txt115TD_4iii.TextChanged -= obj;
                _txt115TD_4iii = value;
                if (_txt115TD_4iii is not null)
                    _txt115TD_4iii.TextChanged += obj;
            }
        }
    }
}
