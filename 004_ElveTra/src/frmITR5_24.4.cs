/*
 * Exposes the form's grid, label and text box controls as properties, and keeps each control's
 * event handlers attached to whichever instance its backing field currently holds. A setter that
 * wires events works in three steps. It first detaches its handlers from the control already in
 * the field, then stores the new value, then attaches the same handlers to that value. Replacing a
 * control therefore moves the wiring instead of adding to it, and assigning null leaves nothing
 * attached. Several text boxes share one TextChanged handler, so an edit in any of them runs the
 * same method; SheetView and Label properties only store and return their field.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        /// <summary>
        /// Plain accessor for a sheet. The getter returns the backing field without locking, and
        /// the setter only stores the value and wires no events, so nothing is attached to a sheet
        /// assigned here.
        /// </summary>
        internal virtual SheetView sprManuAc_Sheet1
        {
            get
            {
                return _sprManuAc_Sheet1;
            }
            // Synchronized makes the setter lock on the form instance while it runs. Only setters
            // carry the attribute, so two assignments on different threads are serialized, but a
            // getter call does not wait for a setter in progress.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprManuAc_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid whose setter moves four handlers between instances: its own Advance event plus the
        /// Enter, Leave and MouseDown events it inherits as a Control.
        /// </summary>
        internal virtual FpSpread sprUnlisted
        {
            get
            {
                return _sprUnlisted;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each delegate is built once and used for both the removal and the addition
                // below. Removal also matches a handler added by an earlier setter call, because
                // delegates compare equal when they refer to the same method on the same target.
                AdvanceEventHandler advanceEventHandler = sprUnlisted_Advance;
                EventHandler value2 = sprUnlisted_Enter;
                EventHandler value3 = sprUnlisted_Leave;
                MouseEventHandler value4 = sprUnlisted_MouseDown;
                // Reads the current field before it is overwritten, so the handlers can be taken
                // off the control that is being replaced.
                FpSpread fpSpread = _sprUnlisted;
                // On the first assignment the field is still null, so there is nothing to detach
                // and this block is skipped.
                if (fpSpread != null)
                {
                    // Advance is used directly on FpSpread; Enter, Leave and MouseDown are reached
                    // through a cast to Control, which subscribes to the event as declared on the
                    // Control type.
                    fpSpread.Advance -= advanceEventHandler;
                    ((Control)fpSpread).Enter -= value2;
                    ((Control)fpSpread).Leave -= value3;
                    ((Control)fpSpread).MouseDown -= value4;
                }

                // Stores the new value and then re-reads the field, so the handlers go onto
                // exactly the instance that the getter now returns.
                _sprUnlisted = value;
                fpSpread = _sprUnlisted;
                // Assigning null skips this block. The old grid stays detached and no grid has
                // these handlers.
                if (fpSpread != null)
                {
                    fpSpread.Advance += advanceEventHandler;
                    ((Control)fpSpread).Enter += value2;
                    ((Control)fpSpread).Leave += value3;
                    ((Control)fpSpread).MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// Plain sheet accessor; the setter wires nothing, unlike the setter of the grid
        /// sprUnlisted.
        /// </summary>
        internal virtual SheetView sprUnlisted_Sheet1
        {
            get
            {
                return _sprUnlisted_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprUnlisted_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label accessor: store and return, no events.
        /// </summary>
        internal virtual Label Label401
        {
            get
            {
                return _Label401;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label401 = value;
            }
        }

        /// <summary>
        /// Plain label accessor with no event wiring.
        /// </summary>
        internal virtual Label Label139
        {
            get
            {
                return _Label139;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label139 = value;
            }
        }

        /// <summary>
        /// Unlike most text boxes in this file, this setter attaches no TextChanged handler, so
        /// assigning a box here only stores it.
        /// </summary>
        internal virtual TextBox txtHPArrears
        {
            get
            {
                return _txtHPArrears;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtHPArrears = value;
            }
        }

        /// <summary>
        /// Grid wired to ButtonClicked, Change and Advance, all used directly on FpSpread, so no
        /// cast to Control is needed.
        /// </summary>
        internal virtual FpSpread sprSTCGLand
        {
            get
            {
                return _sprSTCGLand;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // ButtonClicked takes an EditorNotifyEventHandler and Change a ChangeEventHandler,
                // so each handler method must match its delegate's signature for these assignments
                // to compile.
                EditorNotifyEventHandler editorNotifyEventHandler = sprSTCGLand_ButtonClicked;
                ChangeEventHandler changeEventHandler = sprSTCGLand_Change;
                AdvanceEventHandler advanceEventHandler = sprSTCGLand_Advance;
                // Captures the outgoing grid so all three handlers can be removed from it before
                // the field changes.
                FpSpread fpSpread = _sprSTCGLand;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked -= editorNotifyEventHandler;
                    fpSpread.Change -= changeEventHandler;
                    fpSpread.Advance -= advanceEventHandler;
                }

                // Example: replacing grid A with grid B removes the three handlers from A, stores
                // B, then adds them to B; afterwards a button click on A no longer reaches
                // sprSTCGLand_ButtonClicked, but a click on B does.
                _sprSTCGLand = value;
                fpSpread = _sprSTCGLand;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked += editorNotifyEventHandler;
                    fpSpread.Change += changeEventHandler;
                    fpSpread.Advance += advanceEventHandler;
                }
            }
        }

        internal virtual SheetView sprSTCGLand_Sheet1
        {
            get
            {
                return _sprSTCGLand_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCGLand_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same three events as sprSTCGLand, attached in a different order. Each event gets only
        /// one handler here, so the order across different events does not change which handler
        /// runs for a given event.
        /// </summary>
        internal virtual FpSpread sprLTCGLand
        {
            get
            {
                return _sprLTCGLand;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegates are created before the old grid is read, so the same instances serve
                // both the removal from the old grid and the addition to the new one.
                EditorNotifyEventHandler editorNotifyEventHandler = sprLTCGLand_ButtonClicked;
                AdvanceEventHandler advanceEventHandler = sprLTCGLand_Advance;
                ChangeEventHandler changeEventHandler = sprLTCGLand_Change;
                FpSpread fpSpread = _sprLTCGLand;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked -= editorNotifyEventHandler;
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.Change -= changeEventHandler;
                }

                // Once this assignment runs, the getter returns the new grid even though its
                // handlers are added only in the next block; the Synchronized lock keeps a second
                // setter from running in between.
                _sprLTCGLand = value;
                fpSpread = _sprLTCGLand;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked += editorNotifyEventHandler;
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.Change += changeEventHandler;
                }
            }
        }

        /// <summary>
        /// Plain sheet accessor with no events.
        /// </summary>
        internal virtual SheetView sprLTCGLand_Sheet1
        {
            get
            {
                return _sprLTCGLand_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCGLand_Sheet1 = value;
            }
        }

        /// <summary>
        /// Shares txtDividendsIncome_TextChanged with txtTot562x, txtDividendsIncome,
        /// txtInterestIncome and txtRentalIncome, so an edit in any of these five boxes runs that
        /// one method.
        /// </summary>
        internal virtual TextBox txtOSOthers
        {
            get
            {
                return _txtOSOthers;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is named after txtDividendsIncome, not this box; the method is
                // chosen by the delegate, not by the property's name.
                EventHandler value2 = txtDividendsIncome_TextChanged;
                TextBox textBox = _txtOSOthers;
                if (textBox != null)
                {
                    // Removing a handler that is not subscribed does nothing and throws nothing,
                    // so this line is harmless even if the old box never had it.
                    textBox.TextChanged -= value2;
                }

                // Example: setting a new box C while box D is stored takes the handler off D,
                // stores C, then adds it to C, so typing in D afterwards no longer runs the
                // handler.
                _txtOSOthers = value;
                textBox = _txtOSOthers;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label150
        {
            get
            {
                return _Label150;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label150 = value;
            }
        }

        /// <summary>
        /// Wired to its own txtOtherGrossIncome_TextChanged, which no other setter in this file
        /// uses.
        /// </summary>
        internal virtual TextBox txtOtherGrossIncome
        {
            get
            {
                return _txtOtherGrossIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is built once for both the removal and the addition, so the two
                // operations refer to the same method and target.
                EventHandler value2 = txtOtherGrossIncome_TextChanged;
                TextBox textBox = _txtOtherGrossIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOtherGrossIncome = value;
                textBox = _txtOtherGrossIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label175
        {
            get
            {
                return _Label175;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label175 = value;
            }
        }

        /// <summary>
        /// Grid wired to Change, Advance and MouseDown. Only MouseDown goes through the Control
        /// cast, because the other two are FpSpread events.
        /// </summary>
        internal virtual FpSpread sprOSOther
        {
            get
            {
                return _sprOSOther;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Change uses a ChangeEventHandler, Advance an AdvanceEventHandler and MouseDown
                // the standard MouseEventHandler.
                ChangeEventHandler changeEventHandler = sprOSOther_Change;
                AdvanceEventHandler advanceEventHandler = sprOSOther_Advance;
                MouseEventHandler mouseEventHandler = sprOSOther_MouseDown;
                // Captures the outgoing grid before the field is replaced so its three handlers
                // can be detached.
                FpSpread fpSpread = _sprOSOther;
                if (fpSpread != null)
                {
                    fpSpread.Change -= changeEventHandler;
                    fpSpread.Advance -= advanceEventHandler;
                    ((Control)fpSpread).MouseDown -= mouseEventHandler;
                }

                _sprOSOther = value;
                fpSpread = _sprOSOther;
                if (fpSpread != null)
                {
                    fpSpread.Change += changeEventHandler;
                    fpSpread.Advance += advanceEventHandler;
                    ((Control)fpSpread).MouseDown += mouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Plain sheet accessor; events belong to the grid sprOSOther, not to this sheet.
        /// </summary>
        internal virtual SheetView sprOSOther_Sheet1
        {
            get
            {
                return _sprOSOther_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSOther_Sheet1 = value;
            }
        }

        /// <summary>
        /// First of five boxes wired to txtOSaggrtvaluewithoutcons562x_TextChanged: this one,
        /// txtanyotherpropwithoutcons562x, txtimmovpropinadeqcons562x, txtimmovpropwithoutcons562x
        /// and txtOSaggrtvaluewithoutcons562x itself.
        /// </summary>
        internal virtual TextBox txtanyotherpropinadeqcons562x
        {
            get
            {
                return _txtanyotherpropinadeqcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is the one named after txtOSaggrtvaluewithoutcons562x, shared across
                // the 562x boxes rather than one per box.
                EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                TextBox textBox = _txtanyotherpropinadeqcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtanyotherpropinadeqcons562x = value;
                textBox = _txtanyotherpropinadeqcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Same shared handler as the other 562x boxes; the wiring pattern is identical apart from
        /// the field.
        /// </summary>
        internal virtual TextBox txtanyotherpropwithoutcons562x
        {
            get
            {
                return _txtanyotherpropwithoutcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Reuses the shared handler method, so its identity here matches the delegate used
                // by the sibling boxes.
                EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                TextBox textBox = _txtanyotherpropwithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtanyotherpropwithoutcons562x = value;
                textBox = _txtanyotherpropwithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Another box on the shared 562x handler.
        /// </summary>
        internal virtual TextBox txtimmovpropinadeqcons562x
        {
            get
            {
                return _txtimmovpropinadeqcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same shared handler method, detached from the old box and attached to the new
                // one.
                EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                TextBox textBox = _txtimmovpropinadeqcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtimmovpropinadeqcons562x = value;
                textBox = _txtimmovpropinadeqcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Also wired to the shared 562x handler through the same detach, store and attach
        /// sequence.
        /// </summary>
        internal virtual TextBox txtimmovpropwithoutcons562x
        {
            get
            {
                return _txtimmovpropwithoutcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                EventHandler value3 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                TextBox textBox = _txtimmovpropwithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                }

                _txtimmovpropwithoutcons562x = value;
                textBox = _txtimmovpropwithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
                }
            }
        }

        /// <summary>
        /// The box whose name the shared handler carries is itself subscribed to that handler, so
        /// an edit here and an edit in any of the four boxes above reach the same method.
        /// </summary>
        internal virtual TextBox txtOSaggrtvaluewithoutcons562x
        {
            get
            {
                return _txtOSaggrtvaluewithoutcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate targets this box's own TextChanged handler.
                EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                TextBox textBox = _txtOSaggrtvaluewithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOSaggrtvaluewithoutcons562x = value;
                textBox = _txtOSaggrtvaluewithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label67
        {
            get
            {
                return _Label67;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label67 = value;
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label101
        {
            get
            {
                return _Label101;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label101 = value;
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label138
        {
            get
            {
                return _Label138;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label138 = value;
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label144
        {
            get
            {
                return _Label144;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label144 = value;
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label145
        {
            get
            {
                return _Label145;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label145 = value;
            }
        }

        /// <summary>
        /// Despite sharing the 562x suffix with the boxes above, this box is wired to
        /// txtDividendsIncome_TextChanged, not to the 562x handler.
        /// </summary>
        internal virtual TextBox txtTot562x
        {
            get
            {
                return _txtTot562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is built from the dividends handler, so this box joins the group
                // around txtDividendsIncome.
                EventHandler value2 = txtDividendsIncome_TextChanged;
                TextBox textBox = _txtTot562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTot562x = value;
                textBox = _txtTot562x;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label146
        {
            get
            {
                return _Label146;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label146 = value;
            }
        }

        /// <summary>
        /// One of five boxes sharing txtOSbnksaving_TextChanged: txtOSPassInc, txtOSotherinterest,
        /// txtOSTaxRefund, txtOSTermDeposit and txtOSbnksaving.
        /// </summary>
        internal virtual TextBox txtOSPassInc
        {
            get
            {
                return _txtOSPassInc;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is named after txtOSbnksaving; which box raised the event is
                // available to it only through the sender argument.
                EventHandler value2 = txtOSbnksaving_TextChanged;
                TextBox textBox = _txtOSPassInc;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOSPassInc = value;
                textBox = _txtOSPassInc;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label147
        {
            get
            {
                return _Label147;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label147 = value;
            }
        }

        /// <summary>
        /// Member of the txtOSbnksaving_TextChanged group.
        /// </summary>
        internal virtual TextBox txtOSotherinterest
        {
            get
            {
                return _txtOSotherinterest;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same shared delegate as the rest of that group.
                EventHandler value2 = txtOSbnksaving_TextChanged;
                TextBox textBox = _txtOSotherinterest;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOSotherinterest = value;
                textBox = _txtOSotherinterest;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Member of the txtOSbnksaving_TextChanged group.
        /// </summary>
        internal virtual TextBox txtOSTaxRefund
        {
            get
            {
                return _txtOSTaxRefund;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same shared delegate as the rest of that group.
                EventHandler value2 = txtOSbnksaving_TextChanged;
                TextBox textBox = _txtOSTaxRefund;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOSTaxRefund = value;
                textBox = _txtOSTaxRefund;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Member of the txtOSbnksaving_TextChanged group.
        /// </summary>
        internal virtual TextBox txtOSTermDeposit
        {
            get
            {
                return _txtOSTermDeposit;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same shared delegate as the rest of that group.
                EventHandler value2 = txtOSbnksaving_TextChanged;
                TextBox textBox = _txtOSTermDeposit;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOSTermDeposit = value;
                textBox = _txtOSTermDeposit;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The box whose name the shared handler carries; it uses the same detach, store and attach
        /// sequence as the other four.
        /// </summary>
        internal virtual TextBox txtOSbnksaving
        {
            get
            {
                return _txtOSbnksaving;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is built from this box's own TextChanged handler.
                EventHandler value2 = txtOSbnksaving_TextChanged;
                TextBox textBox = _txtOSbnksaving;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOSbnksaving = value;
                textBox = _txtOSbnksaving;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label148
        {
            get
            {
                return _Label148;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label148 = value;
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label149
        {
            get
            {
                return _Label149;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label149 = value;
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label151
        {
            get
            {
                return _Label151;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label151 = value;
            }
        }

        /// <summary>
        /// The box whose name the shared dividends handler carries; txtOSOthers, txtTot562x,
        /// txtInterestIncome and txtRentalIncome also feed that handler.
        /// </summary>
        internal virtual TextBox txtDividendsIncome
        {
            get
            {
                return _txtDividendsIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Built once and reused for removal and addition, so both operations refer to the
                // same method.
                EventHandler value2 = txtDividendsIncome_TextChanged;
                TextBox textBox = _txtDividendsIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtDividendsIncome = value;
                textBox = _txtDividendsIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label152
        {
            get
            {
                return _Label152;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label152 = value;
            }
        }

        /// <summary>
        /// Member of the txtDividendsIncome_TextChanged group.
        /// </summary>
        internal virtual TextBox txtInterestIncome
        {
            get
            {
                return _txtInterestIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same shared dividends delegate as its sibling boxes.
                EventHandler value2 = txtDividendsIncome_TextChanged;
                TextBox textBox = _txtInterestIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtInterestIncome = value;
                textBox = _txtInterestIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Member of the txtDividendsIncome_TextChanged group.
        /// </summary>
        internal virtual TextBox txtRentalIncome
        {
            get
            {
                return _txtRentalIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same shared dividends delegate as its sibling boxes.
                EventHandler value2 = txtDividendsIncome_TextChanged;
                TextBox textBox = _txtRentalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtRentalIncome = value;
                textBox = _txtRentalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label153
        {
            get
            {
                return _Label153;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label153 = value;
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label154
        {
            get
            {
                return _Label154;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label154 = value;
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label156
        {
            get
            {
                return _Label156;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label156 = value;
            }
        }

        /// <summary>
        /// Plain label accessor.
        /// </summary>
        internal virtual Label Label157
        {
            get
            {
                return _Label157;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label157 = value;
            }
        }

        /// <summary>
        /// Wired to txtWinningFromLotteries_TextChanged, a handler named after a different box; no
        /// other setter in this file uses it.
        /// </summary>
        internal virtual TextBox txtOS_SI_PassIncome
        {
            get
            {
                return _txtOS_SI_PassIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate refers to that lotteries handler, so edits here run it.
                EventHandler value2 = txtWinningFromLotteries_TextChanged;
                TextBox textBox = _txtOS_SI_PassIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOS_SI_PassIncome = value;
                textBox = _txtOS_SI_PassIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Shares txtOS68_TextChanged with txtOS68, so an edit in either box runs the same method.
        /// </summary>
        internal virtual TextBox txtOS69D
        {
            get
            {
                return _txtOS69D;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is named after txtOS68, not this box.
                EventHandler value2 = txtOS68_TextChanged;
                TextBox textBox = _txtOS69D;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOS69D = value;
                textBox = _txtOS69D;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Wired to txtIncomeFrmOthSrc_TextChanged, a handler named after a different box; no other
        /// setter in this file uses it.
        /// </summary>
        internal virtual TextBox txtOSTotSI
        {
            get
            {
                return _txtOSTotSI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate refers to that handler; detaching from the old box before storing
                // the new one keeps edits in a replaced box from still reaching it.
                EventHandler value2 = txtIncomeFrmOthSrc_TextChanged;
                TextBox textBox = _txtOSTotSI;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOSTotSI = value;
                textBox = _txtOSTotSI;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The box whose name the handler shared with txtOS69D carries.
        /// </summary>
        internal virtual TextBox txtOS68
        {
            get
            {
                return _txtOS68;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOS68_TextChanged;
                EventHandler value3 = txtOS68_TextChanged;
                TextBox textBox = _txtOS68;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                }

                // Stores the new box between the detach and attach blocks, following the same
                // order as every wired setter in this file.
                _txtOS68 = value;
                textBox = _txtOS68;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
                }
            }
        }
    }
}
