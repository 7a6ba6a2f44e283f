/*
 * Declares a set of the form's controls (spread grids with their sheets, text boxes, labels, a
 * combo box, two masked text boxes and a tooltip), each kept in a private field behind an internal
 * virtual property. Where a control raises events the form handles, the property setter detaches
 * the form's handlers from the control being replaced, stores the new one, then attaches the
 * handlers to it, so only the control the property currently holds reaches the form's handlers.
 * Several boxes share a handler: the four txtELgAmtDonation boxes all run
 * txtELgAmtDonationA_TextChanged, and the four txtAmtDonation boxes all run
 * txtAmtDonationA_TextChanged. Each setter is marked Synchronized and each getter just returns its
 * field. Controls must be assigned through these properties rather than the fields, or no handlers
 * get wired.
 */
using ElveTra;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    [DesignerGenerated()]
    public partial class frmITR4U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Backing field for the salary grid; writing it directly would skip the event wiring done
        /// by the property setter, leaving the grid's events unhandled by the form.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprTDSOnSalary;

        /// <summary>
        /// Grid whose Advance, Change, EditChange and MouseDown events are routed to the
        /// sprTDSOnSalary_ handlers for as long as it is the assigned instance.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDSOnSalary
        {
            // The getter takes no lock, unlike the setter, so reads are not blocked while another
            // thread is inside a setter on this form.
            get
            {
                return _sprTDSOnSalary;
            }

            // MethodImplOptions.Synchronized makes an instance setter lock on the form object
            // itself, so this setter and every other Synchronized setter on the same form run one
            // at a time.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate is built on every call; removal still works because delegates
                // compare equal when they point at the same method on the same target, so this one
                // unhooks the delegate added by an earlier assignment.
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprTDSOnSalary_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprTDSOnSalary_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = sprTDSOnSalary_EditChange;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprTDSOnSalary_MouseDown;
                // On the first assignment the field is still null, so there is nothing to unhook
                // and this block is skipped.
                if (_sprTDSOnSalary != null)
                {
                    // Unhooking before the swap keeps a replaced grid from continuing to call the
                    // form's handlers after it is no longer the one the property returns.
                    _sprTDSOnSalary.Advance -= AdvanceEventHandler;
                    _sprTDSOnSalary.Change -= ChangeEventHandler;
                    _sprTDSOnSalary.EditChange -= EditorNotifyEventHandler;
                    ((Control)_sprTDSOnSalary).MouseDown -= MouseEventHandler;
                }

                // Assigning the same grid twice ends with one subscription per event, not two: the
                // first set adds one handler each, the second removes it (leaving zero) and adds
                // it back (leaving one).
                _sprTDSOnSalary = value;
                // When null is assigned, the old grid has already been unhooked and nothing new is
                // hooked, so the form's sprTDSOnSalary_ handlers receive no events until a grid is
                // set again.
                if (_sprTDSOnSalary != null)
                {
                    // Each += adds one delegate per event; the order across different events does
                    // not matter since they are separate invocation lists.
                    _sprTDSOnSalary.Advance += AdvanceEventHandler;
                    _sprTDSOnSalary.Change += ChangeEventHandler;
                    _sprTDSOnSalary.EditChange += EditorNotifyEventHandler;
                    ((Control)_sprTDSOnSalary).MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet of the salary grid; stored only, with no handlers attached at this level.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprTDSOnSalary_Sheet1;

        /// <summary>
        /// Unlike the spr80G sheets, this setter attaches no CellChanged handler, so edits here
        /// reach form code only through the grid-level events wired on sprTDSOnSalary.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTDSOnSalary_Sheet1
        {
            get
            {
                return _sprTDSOnSalary_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDSOnSalary_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain text box with no events wired in its setter; changing its text runs no handler
        /// assigned in this class.
        /// </summary>
        private TextBox _txtTotTaxDeductedFrmSal;

        internal virtual TextBox txtTotTaxDeductedFrmSal
        {
            get
            {
                return _txtTotTaxDeductedFrmSal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotTaxDeductedFrmSal = value;
            }
        }

        /// <summary>
        /// Second grid; besides the four events the salary grid uses, it also routes Enter and
        /// Leave to the form.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprTDSOnOthThanSal;

        internal virtual FarPoint.Win.Spread.FpSpread sprTDSOnOthThanSal
        {
            get
            {
                return _sprTDSOnOthThanSal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Six delegates are prepared up front so the same set can be removed from the old
                // grid and added to the new one.
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprTDSOnOthThanSal_Change;
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprTDSOnOthThanSal_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = sprTDSOnOthThanSal_EditChange;
                // Enter and Leave come from Control and use the plain System.EventHandler
                // signature, unlike the grid-specific Change, Advance and EditChange delegates.
                System.EventHandler EventHandler = sprTDSOnOthThanSal_Enter;
                System.EventHandler EventHandler1 = sprTDSOnOthThanSal_Leave;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprTDSOnOthThanSal_MouseDown;
                // Null check guards the first assignment, when no previous grid exists to unhook.
                if (_sprTDSOnOthThanSal != null)
                {
                    _sprTDSOnOthThanSal.Change -= ChangeEventHandler;
                    _sprTDSOnOthThanSal.Advance -= AdvanceEventHandler;
                    _sprTDSOnOthThanSal.EditChange -= EditorNotifyEventHandler;
                    ((Control)_sprTDSOnOthThanSal).Enter -= EventHandler;
                    ((Control)_sprTDSOnOthThanSal).Leave -= EventHandler1;
                    ((Control)_sprTDSOnOthThanSal).MouseDown -= MouseEventHandler;
                }

                // Swap happens only after every old subscription is removed, so at no point do two
                // grids feed the same handlers through this property.
                _sprTDSOnOthThanSal = value;
                // A null value leaves all six handlers detached until a grid is assigned again.
                if (_sprTDSOnOthThanSal != null)
                {
                    _sprTDSOnOthThanSal.Change += ChangeEventHandler;
                    _sprTDSOnOthThanSal.Advance += AdvanceEventHandler;
                    _sprTDSOnOthThanSal.EditChange += EditorNotifyEventHandler;
                    ((Control)_sprTDSOnOthThanSal).Enter += EventHandler;
                    ((Control)_sprTDSOnOthThanSal).Leave += EventHandler1;
                    ((Control)_sprTDSOnOthThanSal).MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet of the second grid; no events wired.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprTDSOnOthThanSal_Sheet1;

        /// <summary>
        /// Setter only stores the sheet; changes made through it are seen only via the grid-level
        /// events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTDSOnOthThanSal_Sheet1
        {
            get
            {
                return _sprTDSOnOthThanSal_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDSOnOthThanSal_Sheet1 = value;
            }
        }

        /// <summary>
        /// Third grid; it routes the same six events as sprTDSOnOthThanSal, though wired in a
        /// different order.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprTCS;

        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return _sprTCS;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Handlers are bound to the sprTCS_ methods, so this grid's events are kept apart
                // from the other grids' handlers.
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprTCS_Change;
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprTCS_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = sprTCS_EditChange;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprTCS_MouseDown;
                // Enter and Leave delegates for this grid, subscribed through the Control base
                // type below.
                EventHandler EventHandler = sprTCS_Enter;
                EventHandler EventHandler1 = sprTCS_Leave;
                // Skipped on the first assignment, when no previous grid is held.
                if (_sprTCS != null)
                {
                    _sprTCS.Change -= ChangeEventHandler;
                    _sprTCS.Advance -= AdvanceEventHandler;
                    _sprTCS.EditChange -= EditorNotifyEventHandler;
                    ((Control)_sprTCS).MouseDown -= MouseEventHandler;
                    ((Control)_sprTCS).Enter -= EventHandler;
                    ((Control)_sprTCS).Leave -= EventHandler1;
                }

                // Replacement happens between detach and attach, so handlers move from the old
                // instance to the new one with none left on the old.
                _sprTCS = value;
                if (_sprTCS != null)
                {
                    _sprTCS.Change += ChangeEventHandler;
                    _sprTCS.Advance += AdvanceEventHandler;
                    _sprTCS.EditChange += EditorNotifyEventHandler;
                    ((Control)_sprTCS).MouseDown += MouseEventHandler;
                    ((Control)_sprTCS).Enter += EventHandler;
                    ((Control)_sprTCS).Leave += EventHandler1;
                }
            }
        }

        /// <summary>
        /// Sheet of the third grid; stored without event wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;

        /// <summary>
        /// Setter assigns the field only; no CellChanged subscription is made for this sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }

        /// <summary>
        /// Text box with no handlers wired; its content is not watched by code in this class.
        /// </summary>
        private TextBox _txtTotAmtClaimed;

        internal virtual TextBox txtTotAmtClaimed
        {
            get
            {
                return _txtTotAmtClaimed;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAmtClaimed = value;
            }
        }

        /// <summary>
        /// Text box set without events; edits to it trigger nothing wired here.
        /// </summary>
        private TextBox _txtTCSTotAmtClaimed;

        internal virtual TextBox txtTCSTotAmtClaimed
        {
            get
            {
                return _txtTCSTotAmtClaimed;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTCSTotAmtClaimed = value;
            }
        }

        /// <summary>
        /// Plain text box; the property stores it without attaching any handler.
        /// </summary>
        private TextBox _txtTotEligibleDonat80G;

        internal virtual TextBox txtTotEligibleDonat80G
        {
            get
            {
                return _txtTotEligibleDonat80G;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotEligibleDonat80G = value;
            }
        }

        /// <summary>
        /// One of four boxes whose TextChanged events all go to the same handler.
        /// </summary>
        private TextBox _txtELgAmtDonationD;

        internal virtual TextBox txtELgAmtDonationD
        {
            get
            {
                return _txtELgAmtDonationD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // This D box is hooked to txtELgAmtDonationA_TextChanged, so a text change in any
                // of the A, B, C or D boxes runs that single method.
                EventHandler EventHandler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationD != null)
                {
                    _txtELgAmtDonationD.TextChanged -= EventHandler;
                }

                // Swapping D moves the shared handler from the old box to the new one; the A, B
                // and C boxes keep their own subscriptions untouched.
                _txtELgAmtDonationD = value;
                if (_txtELgAmtDonationD != null)
                {
                    _txtELgAmtDonationD.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// C box of the shared-handler group.
        /// </summary>
        private TextBox _txtELgAmtDonationC;

        internal virtual TextBox txtELgAmtDonationC
        {
            get
            {
                return _txtELgAmtDonationC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Same shared handler as D, B and A; edits here run
                // txtELgAmtDonationA_TextChanged.
                EventHandler EventHandler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationC != null)
                {
                    _txtELgAmtDonationC.TextChanged -= EventHandler;
                }

                _txtELgAmtDonationC = value;
                if (_txtELgAmtDonationC != null)
                {
                    _txtELgAmtDonationC.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// B box of the shared-handler group.
        /// </summary>
        private TextBox _txtELgAmtDonationB;

        internal virtual TextBox txtELgAmtDonationB
        {
            get
            {
                return _txtELgAmtDonationB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Shares txtELgAmtDonationA_TextChanged with the other three boxes.
                EventHandler EventHandler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged -= EventHandler;
                }

                _txtELgAmtDonationB = value;
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// A box, whose handler name is also used by the B, C and D boxes.
        /// </summary>
        private TextBox _txtELgAmtDonationA;

        internal virtual TextBox txtELgAmtDonationA
        {
            get
            {
                return _txtELgAmtDonationA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // With all four boxes assigned, the one method is subscribed four times in total,
                // once per box, and runs once for each box whose text changes.
                EventHandler EventHandler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged -= EventHandler;
                }

                _txtELgAmtDonationA = value;
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Text box with no handlers; its setter only stores it.
        /// </summary>
        private TextBox _txtTotalDonat80G;

        internal virtual TextBox txtTotalDonat80G
        {
            get
            {
                return _txtTotalDonat80G;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDonat80G = value;
            }
        }

        /// <summary>
        /// D box in a second group of four sharing one TextChanged handler.
        /// </summary>
        private TextBox _txtAmtDonationD;

        internal virtual TextBox txtAmtDonationD
        {
            get
            {
                return _txtAmtDonationD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Bound to txtAmtDonationA_TextChanged, which the A, B and C boxes also use, so
                // any of the four changing runs that one method.
                EventHandler EventHandler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged -= EventHandler;
                }

                // Replacing this box affects only its own subscription; the other three boxes stay
                // hooked.
                _txtAmtDonationD = value;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// C box of the txtAmtDonation group.
        /// </summary>
        private TextBox _txtAmtDonationC;

        internal virtual TextBox txtAmtDonationC
        {
            get
            {
                return _txtAmtDonationC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Same shared handler as the other txtAmtDonation boxes.
                EventHandler EventHandler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged -= EventHandler;
                }

                _txtAmtDonationC = value;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// B box of the txtAmtDonation group.
        /// </summary>
        private TextBox _txtAmtDonationB;

        internal virtual TextBox txtAmtDonationB
        {
            get
            {
                return _txtAmtDonationB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Uses txtAmtDonationA_TextChanged, like A, C and D.
                EventHandler EventHandler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged -= EventHandler;
                }

                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// A box of the txtAmtDonation group.
        /// </summary>
        private TextBox _txtAmtDonationA;

        internal virtual TextBox txtAmtDonationA
        {
            get
            {
                return _txtAmtDonationA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Same method as the B, C and D setters bind, so one handler serves all four
                // boxes.
                EventHandler EventHandler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged -= EventHandler;
                }

                _txtAmtDonationA = value;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// One of four spr80G grids, each wired to its own Advance, Change, EditChange and
        /// MouseDown handlers.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr80GD;

        internal virtual FarPoint.Win.Spread.FpSpread spr80GD
        {
            get
            {
                return _spr80GD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Handlers named for spr80GD, so events from this grid stay separate from those of
                // spr80GA to spr80GC.
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = spr80GD_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = spr80GD_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = spr80GD_EditChange;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = spr80GD_MouseDown;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance -= AdvanceEventHandler;
                    _spr80GD.Change -= ChangeEventHandler;
                    _spr80GD.EditChange -= EditorNotifyEventHandler;
                    ((Control)_spr80GD).MouseDown -= MouseEventHandler;
                }

                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance += AdvanceEventHandler;
                    _spr80GD.Change += ChangeEventHandler;
                    _spr80GD.EditChange += EditorNotifyEventHandler;
                    ((Control)_spr80GD).MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet of spr80GD; unlike the TDS and TCS sheets, it has its own event wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
        {
            get
            {
                return _spr80GD_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // CellChanged is raised by the sheet itself, so cell changes here run
                // spr80GD_Sheet1_CellChanged in addition to whatever the grid-level Change event
                // does.
                FarPoint.Win.Spread.SheetViewEventHandler SheetViewEventHandler = spr80GD_Sheet1_CellChanged;
                if (_spr80GD_Sheet1 != null)
                {
                    _spr80GD_Sheet1.CellChanged -= SheetViewEventHandler;
                }

                // Assigning a new sheet moves the CellChanged subscription from the old sheet to
                // the new one; assigning null leaves none.
                _spr80GD_Sheet1 = value;
                if (_spr80GD_Sheet1 != null)
                {
                    _spr80GD_Sheet1.CellChanged += SheetViewEventHandler;
                }
            }
        }

        /// <summary>
        /// Second of the four spr80G grids, wired the same way with its own spr80GC_ handlers.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr80GC;

        internal virtual FarPoint.Win.Spread.FpSpread spr80GC
        {
            get
            {
                return _spr80GC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Delegates for the spr80GC grid's four events.
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = spr80GC_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = spr80GC_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = spr80GC_EditChange;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = spr80GC_MouseDown;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance -= AdvanceEventHandler;
                    _spr80GC.Change -= ChangeEventHandler;
                    _spr80GC.EditChange -= EditorNotifyEventHandler;
                    ((Control)_spr80GC).MouseDown -= MouseEventHandler;
                }

                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance += AdvanceEventHandler;
                    _spr80GC.Change += ChangeEventHandler;
                    _spr80GC.EditChange += EditorNotifyEventHandler;
                    ((Control)_spr80GC).MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet of spr80GC, with CellChanged wired like the other spr80G sheets.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
        {
            get
            {
                return _spr80GC_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // CellChanged on this sheet runs spr80GC_Sheet1_CellChanged.
                FarPoint.Win.Spread.SheetViewEventHandler SheetViewEventHandler = spr80GC_Sheet1_CellChanged;
                if (_spr80GC_Sheet1 != null)
                {
                    _spr80GC_Sheet1.CellChanged -= SheetViewEventHandler;
                }

                _spr80GC_Sheet1 = value;
                if (_spr80GC_Sheet1 != null)
                {
                    _spr80GC_Sheet1.CellChanged += SheetViewEventHandler;
                }
            }
        }

        /// <summary>
        /// Third spr80G grid, wired to its own spr80GB_ handlers.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr80GB;

        internal virtual FarPoint.Win.Spread.FpSpread spr80GB
        {
            get
            {
                return _spr80GB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Delegates for the spr80GB grid's four events.
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = spr80GB_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = spr80GB_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = spr80GB_EditChange;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = spr80GB_MouseDown;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance -= AdvanceEventHandler;
                    _spr80GB.Change -= ChangeEventHandler;
                    _spr80GB.EditChange -= EditorNotifyEventHandler;
                    ((Control)_spr80GB).MouseDown -= MouseEventHandler;
                }

                _spr80GB = value;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance += AdvanceEventHandler;
                    _spr80GB.Change += ChangeEventHandler;
                    _spr80GB.EditChange += EditorNotifyEventHandler;
                    ((Control)_spr80GB).MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet of spr80GB with CellChanged wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
        {
            get
            {
                return _spr80GB_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Cell changes on this sheet run spr80GB_Sheet1_CellChanged.
                FarPoint.Win.Spread.SheetViewEventHandler SheetViewEventHandler = spr80GB_Sheet1_CellChanged;
                if (_spr80GB_Sheet1 != null)
                {
                    _spr80GB_Sheet1.CellChanged -= SheetViewEventHandler;
                }

                _spr80GB_Sheet1 = value;
                if (_spr80GB_Sheet1 != null)
                {
                    _spr80GB_Sheet1.CellChanged += SheetViewEventHandler;
                }
            }
        }

        /// <summary>
        /// Fourth spr80G grid, wired to its own spr80GA_ handlers.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr80GA;

        internal virtual FarPoint.Win.Spread.FpSpread spr80GA
        {
            get
            {
                return _spr80GA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Delegates for the spr80GA grid's four events.
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = spr80GA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = spr80GA_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = spr80GA_EditChange;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = spr80GA_MouseDown;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance -= AdvanceEventHandler;
                    _spr80GA.Change -= ChangeEventHandler;
                    _spr80GA.EditChange -= EditorNotifyEventHandler;
                    ((Control)_spr80GA).MouseDown -= MouseEventHandler;
                }

                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance += AdvanceEventHandler;
                    _spr80GA.Change += ChangeEventHandler;
                    _spr80GA.EditChange += EditorNotifyEventHandler;
                    ((Control)_spr80GA).MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet of spr80GA, the last of the four sheets with a CellChanged handler.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
        {
            get
            {
                return _spr80GA_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Cell changes on this sheet run spr80GA_Sheet1_CellChanged.
                FarPoint.Win.Spread.SheetViewEventHandler SheetViewEventHandler = spr80GA_Sheet1_CellChanged;
                if (_spr80GA_Sheet1 != null)
                {
                    _spr80GA_Sheet1.CellChanged -= SheetViewEventHandler;
                }

                _spr80GA_Sheet1 = value;
                if (_spr80GA_Sheet1 != null)
                {
                    _spr80GA_Sheet1.CellChanged += SheetViewEventHandler;
                }
            }
        }

        /// <summary>
        /// Label stored without events.
        /// </summary>
        private Label _Label94;

        internal virtual Label Label94
        {
            get
            {
                return _Label94;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label94 = value;
            }
        }

        /// <summary>
        /// Label stored without events.
        /// </summary>
        private Label _Label113;

        internal virtual Label Label113
        {
            get
            {
                return _Label113;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label113 = value;
            }
        }

        /// <summary>
        /// Label stored without events.
        /// </summary>
        private Label _Label114;

        internal virtual Label Label114
        {
            get
            {
                return _Label114;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label114 = value;
            }
        }

        /// <summary>
        /// Label stored without events.
        /// </summary>
        private Label _Label116;

        internal virtual Label Label116
        {
            get
            {
                return _Label116;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label116 = value;
            }
        }

        /// <summary>
        /// Tooltip component for the form; its setter only stores it.
        /// </summary>
        private ToolTip _ToolTip1;

        internal virtual ToolTip ToolTip1
        {
            get
            {
                return _ToolTip1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ToolTip1 = value;
            }
        }

        /// <summary>
        /// Combo box with no SelectedIndexChanged or other handler wired here, so a selection
        /// change runs nothing from this class.
        /// </summary>
        private ComboBox _cboHPType;

        internal virtual ComboBox cboHPType
        {
            get
            {
                return _cboHPType;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboHPType = value;
            }
        }

        /// <summary>
        /// Masked text box stored without event wiring; no handler here checks its input.
        /// </summary>
        private System.Windows.Forms.MaskedTextBox _mskNoticeDate;

        internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate
        {
            get
            {
                return _mskNoticeDate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskNoticeDate = value;
            }
        }

        /// <summary>
        /// Text box whose TextChanged event is routed to the form.
        /// </summary>
        private TextBox _txtTaxPayableAfterRebate;

        internal virtual TextBox txtTaxPayableAfterRebate
        {
            get
            {
                return _txtTaxPayableAfterRebate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Each text change in this box runs txtTaxPayableAfterRebate_TextChanged,
                // including changes made by code that sets Text.
                EventHandler EventHandler = txtTaxPayableAfterRebate_TextChanged;
                if (_txtTaxPayableAfterRebate != null)
                {
                    _txtTaxPayableAfterRebate.TextChanged -= EventHandler;
                }

                _txtTaxPayableAfterRebate = value;
                if (_txtTaxPayableAfterRebate != null)
                {
                    _txtTaxPayableAfterRebate.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Label stored without events.
        /// </summary>
        private Label _Label120;

        internal virtual Label Label120
        {
            get
            {
                return _Label120;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label120 = value;
            }
        }

        /// <summary>
        /// Label stored without events.
        /// </summary>
        private Label _Label121;

        internal virtual Label Label121
        {
            get
            {
                return _Label121;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label121 = value;
            }
        }

        /// <summary>
        /// Text box whose TextChanged event is routed to a handler shared by name with
        /// txtAdvTaxPaid.
        /// </summary>
        private TextBox _txtTCSPaid;

        internal virtual TextBox txtTCSPaid
        {
            get
            {
                return _txtTCSPaid;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // This box is bound to txtAdvTaxPaid_TextChanged, so a text change here runs that
                // method rather than one of its own.
                EventHandler EventHandler = txtAdvTaxPaid_TextChanged;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged -= EventHandler;
                }

                _txtTCSPaid = value;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Label stored without events.
        /// </summary>
        private Label _Label122;

        internal virtual Label Label122
        {
            get
            {
                return _Label122;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label122 = value;
            }
        }

        /// <summary>
        /// Label stored without events.
        /// </summary>
        private Label _lblFillFrom;

        internal virtual Label lblFillFrom
        {
            get
            {
                return _lblFillFrom;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblFillFrom = value;
            }
        }

        /// <summary>
        /// Masked text box whose LostFocus event is routed to the form.
        /// </summary>
        private System.Windows.Forms.MaskedTextBox _txtPAN;

        internal virtual System.Windows.Forms.MaskedTextBox txtPAN
        {
            get
            {
                return _txtPAN;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // LostFocus fires when the box loses focus rather than on each keystroke, so
                // txtPAN_LostFocus runs once per exit from the box.
                EventHandler EventHandler = txtPAN_LostFocus;
                if (_txtPAN != null)
                {
                    _txtPAN.LostFocus -= EventHandler;
                }

                // Replacing the box moves the LostFocus subscription to the new instance;
                // assigning null leaves it unsubscribed.
                _txtPAN = value;
                if (_txtPAN != null)
                {
                    _txtPAN.LostFocus += EventHandler;
                }
            }
        }
    }
}
