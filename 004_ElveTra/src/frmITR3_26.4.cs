/*
 * Holds the form's control references behind properties, so that assigning a control also moves
 * its event subscriptions with it. Each setter that has handlers builds its delegates, removes
 * them from the control stored in the backing field, stores the new value, and then adds the same
 * delegates to the new control. Plain setters only store the value. Several text boxes share one
 * TextChanged routine and two boxes carry two routines each, so one edit can run more than one
 * method. Every setter is marked Synchronized, so assignments on one form instance run one at a
 * time, while the getters take no lock.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        /// <summary>
        /// Spread grid with six handlers that follow the control whenever this property is
        /// reassigned. Change, ComboCloseUp and Advance are spread events, and the other three are
        /// reached through Control.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
        {
            get
            {
                return _sprIncChargebleIT3;
            }

            // Synchronized on an instance member locks the form instance for the whole setter, so
            // two threads assigning this property cannot interleave the detach and attach steps.
            // The getter above does not take that lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegates are built before the swap so the same method pairs serve both
                // removal and addition. A new delegate with the same target and method compares
                // equal to the earlier one, which is what lets -= find the existing subscription.
                FarPoint.Win.Spread.ChangeEventHandler obj = sprIncChargebleIT3_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj1 = sprIncChargebleIT3_ComboCloseUp;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprIncChargebleIT3_Advance;
                MouseEventHandler obj3 = sprIncChargebleIT3_MouseDown;
                EventHandler obj4 = sprIncChargebleIT3_Enter;
                EventHandler obj5 = sprIncChargebleIT3_Leave;
                // Reads the grid being replaced. On the first assignment it is null and the whole
                // detach block is skipped.
                var obj6 = _sprIncChargebleIT3;
                if (obj6 != null)
                {
                    // Detaching before the field changes stops the outgoing grid from calling back
                    // into this form after it has been swapped out.
                    obj6.Change -= obj;
                    obj6.ComboCloseUp -= obj1;
                    // The casts that follow make the compiler bind MouseDown, Enter and Leave to
                    // the events declared on Control itself, not to any member of the same name on
                    // the grid type.
                    obj6.Advance -= obj2;
                    ((Control)obj6).MouseDown -= obj3;
                    ((Control)obj6).Enter -= obj4;
                    ((Control)obj6).Leave -= obj5;
                }

                // Example: assigning the grid that is already stored removes each handler and then
                // adds it back, so the grid ends with one subscription per event, not two.
                // Assigning null leaves the old grid detached and attaches nothing.
                _sprIncChargebleIT3 = value;
                obj6 = _sprIncChargebleIT3;
                // The field is re-read rather than using value, so the attach step targets exactly
                // what was stored.
                if (obj6 != null)
                {
                    // Each event gets one handler here, so the order of these lines does not
                    // change which handler runs or when.
                    obj6.Change += obj;
                    obj6.ComboCloseUp += obj1;
                    obj6.Advance += obj2;
                    ((Control)obj6).MouseDown += obj3;
                    ((Control)obj6).Enter += obj4;
                    ((Control)obj6).Leave += obj5;
                }
            }
        }

        /// <summary>
        /// Sheet paired with the grid above. Storing a different sheet re-hooks nothing, because
        /// every grid event is attached through the FpSpread property.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
        {
            get
            {
                return _sprIncChargebleIT3_Sheet1;
            }

            // Same instance lock as the other setters, even though this setter only stores a
            // reference.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprIncChargebleIT3_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain text box with no handlers. Editing it runs nothing through this property.
        /// </summary>
        internal virtual TextBox txtTaxReliefAY
        {
            get
            {
                return _txtTaxReliefAY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxReliefAY = value;
            }
        }

        /// <summary>
        /// This box is hooked to txtTotalTDS16_TextChanged, a routine named after another box, so
        /// edits here run that shared routine.
        /// </summary>
        internal virtual TextBox txtSellerTDS
        {
            get
            {
                return _txtSellerTDS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only one delegate is needed because a single TextChanged subscription is kept.
                EventHandler obj = txtTotalTDS16_TextChanged;
                var obj1 = _txtSellerTDS;
                if (obj1 != null)
                {
                    // Without this removal, reassigning the property would leave the old box still
                    // calling the shared routine.
                    obj1.TextChanged -= obj;
                }

                // The stored box is the one the rest of the form reads through the getter.
                _txtSellerTDS = value;
                obj1 = _txtSellerTDS;
                if (obj1 != null)
                {
                    // Adding after the store means the handler can only fire for the box now held
                    // in the field.
                    obj1.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Plain label reference. The setter stores it and wires nothing.
        /// </summary>
        internal virtual Label Label277
        {
            get
            {
                return _Label277;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label277 = value;
            }
        }

        /// <summary>
        /// Another plain label, handled like Label277.
        /// </summary>
        internal virtual Label Label278
        {
            get
            {
                return _Label278;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label278 = value;
            }
        }

        /// <summary>
        /// Second grid with the same six event kinds as sprIncChargebleIT3, listed in a different
        /// order. Each event has one handler, so the order has no effect.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            get
            {
                return _sprTDS26QB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Advance, MouseDown, Enter and Leave come first here; Change and ComboCloseUp
                // follow.
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprTDS26QB_Advance;
                MouseEventHandler obj1 = sprTDS26QB_MouseDown;
                EventHandler obj2 = sprTDS26QB_Enter;
                EventHandler obj3 = sprTDS26QB_Leave;
                FarPoint.Win.Spread.ChangeEventHandler obj4 = sprTDS26QB_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj5 = sprTDS26QB_ComboCloseUp;
                // Null on first assignment, in which case nothing is removed.
                var obj6 = _sprTDS26QB;
                if (obj6 != null)
                {
                    // Removal must mirror the attach block exactly, otherwise a stale subscription
                    // would survive a swap.
                    obj6.Advance -= obj;
                    ((Control)obj6).MouseDown -= obj1;
                    ((Control)obj6).Enter -= obj2;
                    ((Control)obj6).Leave -= obj3;
                    // The spread-specific events need no cast, unlike the Control events above.
                    obj6.Change -= obj4;
                    obj6.ComboCloseUp -= obj5;
                }

                // From here on, the getter returns the new grid even before its handlers are
                // attached. The setter's lock only blocks other setters, not readers.
                _sprTDS26QB = value;
                obj6 = _sprTDS26QB;
                if (obj6 != null)
                {
                    // Attach order matches the removal order above.
                    obj6.Advance += obj;
                    ((Control)obj6).MouseDown += obj1;
                    ((Control)obj6).Enter += obj2;
                    ((Control)obj6).Leave += obj3;
                    // Change and ComboCloseUp are re-added last.
                    obj6.Change += obj4;
                    obj6.ComboCloseUp += obj5;
                }
            }
        }

        /// <summary>
        /// Sheet for sprTDS26QB. Nothing is wired here.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            get
            {
                return _sprTDS26QB_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QB_Sheet1 = value;
            }
        }

        /// <summary>
        /// Picture box used as a clickable control, with a Click handler and a MouseEnter handler.
        /// </summary>
        internal virtual PictureBox picValidateXML
        {
            get
            {
                return _picValidateXML;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Two separate events, each with its own routine.
                EventHandler obj = picValidateXML_Click;
                EventHandler obj1 = picValidateXML_MouseEnter;
                // Old picture box, or null on first assignment.
                var obj2 = _picValidateXML;
                if (obj2 != null)
                {
                    obj2.Click -= obj;
                    obj2.MouseEnter -= obj1;
                }

                // Swap the reference between the detach and attach steps.
                _picValidateXML = value;
                obj2 = _picValidateXML;
                if (obj2 != null)
                {
                    // Both handlers are re-added so a replaced picture box keeps reacting to
                    // clicks and hovering.
                    obj2.Click += obj;
                    obj2.MouseEnter += obj1;
                }
            }
        }

        /// <summary>
        /// Tooltip component reference with no handlers.
        /// </summary>
        internal virtual ToolTip ToolTip1
        {
            get
            {
                return _ToolTip1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ToolTip1 = value;
            }
        }

        /// <summary>
        /// Unlike the other grids, this one listens only to Change, with no Advance, mouse or focus
        /// handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
        {
            get
            {
                return _sprCGSetOffLOsses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A single delegate covers the one subscription this grid keeps.
                FarPoint.Win.Spread.ChangeEventHandler obj = sprCGSetOffLOsses_Change;
                var obj1 = _sprCGSetOffLOsses;
                if (obj1 != null)
                {
                    // Removed from the old grid before the field is overwritten.
                    obj1.Change -= obj;
                }

                _sprCGSetOffLOsses = value;
                obj1 = _sprCGSetOffLOsses;
                if (obj1 != null)
                {
                    // Attached to whichever grid was just stored. A null value leaves nothing
                    // attached.
                    obj1.Change += obj;
                }
            }
        }

        /// <summary>
        /// Sheet for sprCGSetOffLOsses, stored without wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
        {
            get
            {
                return _sprCGSetOffLOsses_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGSetOffLOsses_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label.
        /// </summary>
        internal virtual Label Label255
        {
            get
            {
                return _Label255;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label255 = value;
            }
        }

        /// <summary>
        /// Unlike the other labels here, this one carries a Click handler, so it must go through
        /// the detach and attach steps.
        /// </summary>
        internal virtual Label Label258
        {
            get
            {
                return _Label258;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The Click routine is bound once and reused for both removal and addition.
                EventHandler obj = Label258_Click;
                var obj1 = _Label258;
                if (obj1 != null)
                {
                    // Keeps the old label from triggering Label258_Click after it is replaced.
                    obj1.Click -= obj;
                }

                _Label258 = value;
                obj1 = _Label258;
                if (obj1 != null)
                {
                    // Re-attach onto the stored label.
                    obj1.Click += obj;
                }
            }
        }

        /// <summary>
        /// Plain label.
        /// </summary>
        internal virtual Label Label259
        {
            get
            {
                return _Label259;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label259 = value;
            }
        }

        /// <summary>
        /// Plain label.
        /// </summary>
        internal virtual Label Label260
        {
            get
            {
                return _Label260;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label260 = value;
            }
        }

        /// <summary>
        /// Combo box with no selection handler wired here. Any reaction to its value has to come
        /// from code that reads it.
        /// </summary>
        internal virtual ComboBox cboYNOutsideIndia
        {
            get
            {
                return _cboYNOutsideIndia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboYNOutsideIndia = value;
            }
        }

        /// <summary>
        /// Plain label.
        /// </summary>
        internal virtual Label Label261
        {
            get
            {
                return _Label261;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label261 = value;
            }
        }

        /// <summary>
        /// Panel reference with no handlers.
        /// </summary>
        internal virtual Panel pnlSTCG4
        {
            get
            {
                return _pnlSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlSTCG4 = value;
            }
        }

        /// <summary>
        /// Grid with five handlers, including CellClick but no Enter or Leave handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4
        {
            get
            {
                return _sprSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegates for Advance, ComboCloseUp, MouseDown, Change and CellClick.
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprSTCG4_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj1 = sprSTCG4_ComboCloseUp;
                MouseEventHandler obj2 = sprSTCG4_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler obj3 = sprSTCG4_Change;
                // CellClick is subscribed on this grid only, among the grids in this file.
                FarPoint.Win.Spread.CellClickEventHandler obj4 = sprSTCG4_CellClick;
                var obj5 = _sprSTCG4;
                if (obj5 != null)
                {
                    obj5.Advance -= obj;
                    // ComboCloseUp removal. MouseDown on the next line goes through the Control
                    // cast.
                    obj5.ComboCloseUp -= obj1;
                    ((Control)obj5).MouseDown -= obj2;
                    obj5.Change -= obj3;
                    obj5.CellClick -= obj4;
                }

                // Stored between the two blocks so that both blocks operate on the intended
                // instance.
                _sprSTCG4 = value;
                obj5 = _sprSTCG4;
                if (obj5 != null)
                {
                    obj5.Advance += obj;
                    obj5.ComboCloseUp += obj1;
                    ((Control)obj5).MouseDown += obj2;
                    // Change and CellClick are re-added after the mouse handler.
                    obj5.Change += obj3;
                    obj5.CellClick += obj4;
                }
            }
        }

        /// <summary>
        /// Grid with the same four event kinds as sprSTCG4, without CellClick.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9
        {
            get
            {
                return _sprDeduct9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Four delegates, each bound to this form instance.
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprDeduct9_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj1 = sprDeduct9_ComboCloseUp;
                MouseEventHandler obj2 = sprDeduct9_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler obj3 = sprDeduct9_Change;
                // Old grid, possibly null.
                var obj4 = _sprDeduct9;
                if (obj4 != null)
                {
                    obj4.Advance -= obj;
                    obj4.ComboCloseUp -= obj1;
                    ((Control)obj4).MouseDown -= obj2;
                    obj4.Change -= obj3;
                }

                // New grid stored. A null value results in detach only.
                _sprDeduct9 = value;
                obj4 = _sprDeduct9;
                if (obj4 != null)
                {
                    // Re-attach in the same order as the removal.
                    obj4.Advance += obj;
                    obj4.ComboCloseUp += obj1;
                    ((Control)obj4).MouseDown += obj2;
                    obj4.Change += obj3;
                }
            }
        }

        /// <summary>
        /// Sheet for sprSTCG4, stored without wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1
        {
            get
            {
                return _sprSTCG4_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG4_Sheet1 = value;
            }
        }

        /// <summary>
        /// Button whose Click handler follows the control on reassignment.
        /// </summary>
        internal virtual Button btnSTCG4
        {
            get
            {
                return _btnSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // One Click delegate is used for both removal and addition.
                EventHandler obj = btnSTCG4_Click;
                var obj1 = _btnSTCG4;
                if (obj1 != null)
                {
                    obj1.Click -= obj;
                }

                _btnSTCG4 = value;
                obj1 = _btnSTCG4;
                if (obj1 != null)
                {
                    // Attach to the new button only when one was assigned.
                    obj1.Click += obj;
                }
            }
        }

        /// <summary>
        /// Panel reference with no handlers.
        /// </summary>
        internal virtual Panel pnlLTCG9
        {
            get
            {
                return _pnlLTCG9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG9 = value;
            }
        }

        /// <summary>
        /// Sheet for sprDeduct9, stored without wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1
        {
            get
            {
                return _sprDeduct9_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct9_Sheet1 = value;
            }
        }

        /// <summary>
        /// Button with a single Click handler.
        /// </summary>
        internal virtual Button btnLTCG9
        {
            get
            {
                return _btnLTCG9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegate bound to btnLTCG9_Click.
                EventHandler obj = btnLTCG9_Click;
                var obj1 = _btnLTCG9;
                if (obj1 != null)
                {
                    obj1.Click -= obj;
                }

                _btnLTCG9 = value;
                obj1 = _btnLTCG9;
                if (obj1 != null)
                {
                    // The button fires btnLTCG9_Click only after this line runs for it.
                    obj1.Click += obj;
                }
            }
        }

        /// <summary>
        /// Grid with all six handler kinds: Advance, Change, ComboCloseUp, MouseDown, Enter and
        /// Leave.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOS2
        {
            get
            {
                return _sprOS2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegates are created in the same order they are removed and added.
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprOS2_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj1 = sprOS2_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprOS2_ComboCloseUp;
                MouseEventHandler obj3 = sprOS2_MouseDown;
                EventHandler obj4 = sprOS2_Enter;
                EventHandler obj5 = sprOS2_Leave;
                // Previous grid, or null the first time.
                var obj6 = _sprOS2;
                if (obj6 != null)
                {
                    obj6.Advance -= obj;
                    obj6.Change -= obj1;
                    // Spread events are removed first; the Control events follow via casts.
                    obj6.ComboCloseUp -= obj2;
                    ((Control)obj6).MouseDown -= obj3;
                    ((Control)obj6).Enter -= obj4;
                    ((Control)obj6).Leave -= obj5;
                }

                // Store the replacement grid.
                _sprOS2 = value;
                obj6 = _sprOS2;
                if (obj6 != null)
                {
                    obj6.Advance += obj;
                    obj6.Change += obj1;
                    // Same six events re-attached to the stored grid.
                    obj6.ComboCloseUp += obj2;
                    ((Control)obj6).MouseDown += obj3;
                    ((Control)obj6).Enter += obj4;
                    ((Control)obj6).Leave += obj5;
                }
            }
        }

        /// <summary>
        /// Sheet for sprOS2, stored without wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1
        {
            get
            {
                return _sprOS2_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOS2_Sheet1 = value;
            }
        }

        /// <summary>
        /// Box with two TextChanged handlers, neither named after the box itself.
        /// </summary>
        internal virtual TextBox txtDTAA
        {
            get
            {
                return _txtDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both delegates target the same event. They run in subscription order, so
                // txtOtherGrossIncome_TextChanged runs before txtWinningFromLotteries_TextChanged
                // on each change.
                EventHandler obj = txtOtherGrossIncome_TextChanged;
                EventHandler obj1 = txtWinningFromLotteries_TextChanged;
                var obj2 = _txtDTAA;
                if (obj2 != null)
                {
                    // Both handlers must be removed. Dropping only one would leave the old box
                    // running the other.
                    obj2.TextChanged -= obj;
                    obj2.TextChanged -= obj1;
                }

                // Stores the new box.
                _txtDTAA = value;
                obj2 = _txtDTAA;
                if (obj2 != null)
                {
                    // Re-adding in this order keeps the same run order on the new box.
                    obj2.TextChanged += obj;
                    obj2.TextChanged += obj1;
                }
            }
        }

        /// <summary>
        /// The first of three boxes that all use txtNetAgriIncome_TextChanged.
        /// </summary>
        internal virtual TextBox txtNetAgriIncome
        {
            get
            {
                return _txtNetAgriIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Shared routine. Example: a change in this box, in txtUnabsorbedAgriIncome or in
                // txtExpenditureIncome each runs it once.
                EventHandler obj = txtNetAgriIncome_TextChanged;
                var obj1 = _txtNetAgriIncome;
                if (obj1 != null)
                {
                    // Removes only this box's subscription. The other two boxes keep theirs.
                    obj1.TextChanged -= obj;
                }

                _txtNetAgriIncome = value;
                obj1 = _txtNetAgriIncome;
                if (obj1 != null)
                {
                    obj1.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Plain label.
        /// </summary>
        internal virtual Label Label111
        {
            get
            {
                return _Label111;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label111 = value;
            }
        }

        /// <summary>
        /// Second box wired to the shared txtNetAgriIncome_TextChanged routine.
        /// </summary>
        internal virtual TextBox txtUnabsorbedAgriIncome
        {
            get
            {
                return _txtUnabsorbedAgriIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same method as for txtNetAgriIncome, bound to this form.
                EventHandler obj = txtNetAgriIncome_TextChanged;
                var obj1 = _txtUnabsorbedAgriIncome;
                if (obj1 != null)
                {
                    // Detach from the old box before replacing it.
                    obj1.TextChanged -= obj;
                }

                _txtUnabsorbedAgriIncome = value;
                obj1 = _txtUnabsorbedAgriIncome;
                if (obj1 != null)
                {
                    // Subscribes the shared routine to the new box.
                    obj1.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Plain label.
        /// </summary>
        internal virtual Label Label189
        {
            get
            {
                return _Label189;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label189 = value;
            }
        }

        /// <summary>
        /// Third box feeding the shared txtNetAgriIncome_TextChanged routine.
        /// </summary>
        internal virtual TextBox txtExpenditureIncome
        {
            get
            {
                return _txtExpenditureIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same shared delegate target as the two boxes above.
                EventHandler obj = txtNetAgriIncome_TextChanged;
                var obj1 = _txtExpenditureIncome;
                if (obj1 != null)
                {
                    obj1.TextChanged -= obj;
                }

                _txtExpenditureIncome = value;
                obj1 = _txtExpenditureIncome;
                if (obj1 != null)
                {
                    // After this line, an edit here runs the shared routine exactly once.
                    obj1.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Plain label.
        /// </summary>
        internal virtual Label Label201
        {
            get
            {
                return _Label201;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label201 = value;
            }
        }

        /// <summary>
        /// Box with two TextChanged handlers: txtOtherExemptIncome_TextChanged and its own
        /// txtGrossAgri_TextChanged.
        /// </summary>
        internal virtual TextBox txtGrossAgri
        {
            get
            {
                return _txtGrossAgri;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Subscribed first, so it runs before txtGrossAgri_TextChanged on each edit.
                EventHandler obj = txtOtherExemptIncome_TextChanged;
                EventHandler obj1 = txtGrossAgri_TextChanged;
                var obj2 = _txtGrossAgri;
                if (obj2 != null)
                {
                    // Both handlers are removed from the outgoing box.
                    obj2.TextChanged -= obj;
                    obj2.TextChanged -= obj1;
                }

                _txtGrossAgri = value;
                obj2 = _txtGrossAgri;
                if (obj2 != null)
                {
                    // Re-added in the same order, preserving the run order.
                    obj2.TextChanged += obj;
                    obj2.TextChanged += obj1;
                }
            }
        }

        /// <summary>
        /// Plain label.
        /// </summary>
        internal virtual Label Label290
        {
            get
            {
                return _Label290;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label290 = value;
            }
        }

        /// <summary>
        /// This setter only stores the value and wires no handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread s
        {
            get
            {
                return _s;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _s = value;
            }
        }

        /// <summary>
        /// Sheet reference stored without wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1
        {
            get
            {
                return _sprITR2SchFAG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAG_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label.
        /// </summary>
        internal virtual Label Label291
        {
            get
            {
                return _Label291;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label291 = value;
            }
        }

        /// <summary>
        /// Box whose TextChanged handler is named after the box itself.
        /// </summary>
        internal virtual TextBox txtTotalDeductionAllowable
        {
            get
            {
                return _txtTotalDeductionAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Single delegate for the one subscription.
                EventHandler obj = txtTotalDeductionAllowable_TextChanged;
                var obj1 = _txtTotalDeductionAllowable;
                if (obj1 != null)
                {
                    obj1.TextChanged -= obj;
                }

                _txtTotalDeductionAllowable = value;
                obj1 = _txtTotalDeductionAllowable;
                if (obj1 != null)
                {
                    // Attach to the newly stored box.
                    obj1.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Button with a Click handler that follows the control.
        /// </summary>
        internal virtual Button btnTenantDetails
        {
            get
            {
                return _btnTenantDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegate bound to btnTenantDetails_Click.
                EventHandler obj = btnTenantDetails_Click;
                var obj1 = _btnTenantDetails;
                if (obj1 != null)
                {
                    obj1.Click -= obj;
                }

                _btnTenantDetails = value;
                obj1 = _btnTenantDetails;
                if (obj1 != null)
                {
                    // Click wired onto the stored button.
                    obj1.Click += obj;
                }
            }
        }

        /// <summary>
        /// Group box reference with no handlers.
        /// </summary>
        internal virtual GroupBox grbTenant
        {
            get
            {
                return _grbTenant;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbTenant = value;
            }
        }

        /// <summary>
        /// Grid with only MouseDown and Advance handlers; no Change handler is wired for it here.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
        {
            get
            {
                return _sprTenantDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // MouseDown is reached through the Control cast below, and Advance is a spread
                // event.
                MouseEventHandler obj = sprTenantDetails_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprTenantDetails_Advance;
                // Old grid, or null on first assignment.
                var obj2 = _sprTenantDetails;
                if (obj2 != null)
                {
                    ((Control)obj2).MouseDown -= obj;
                    // Advance removed after MouseDown, matching the attach order.
                    obj2.Advance -= obj1;
                }

                // Store the replacement grid.
                _sprTenantDetails = value;
                obj2 = _sprTenantDetails;
                if (obj2 != null)
                {
                    ((Control)obj2).MouseDown += obj;
                    // Advance re-attached after MouseDown.
                    obj2.Advance += obj1;
                }
            }
        }
    }
}
