/*
 * Exposes the form's labels, text boxes, combo boxes, two spread grids with their sheets, and a
 * link label through properties that wrap private backing fields. For the controls whose changes
 * the form reacts to, the setter moves the form's handlers from the control currently stored to
 * the new one: detach from the old, replace the field, attach to the new. Several inputs share a
 * handler named for another box, so one handler method serves a group of fields. Every setter
 * locks the form instance while it runs, and the debugger steps over every getter and setter. The
 * remaining properties only store the control and attach nothing.
 */
using System;
using System.Diagnostics;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Store-only property: the getter returns the backing field and the setter replaces it
        /// with no event wiring, so swapping the label has no side effects.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label134
        {
            // Marks the accessor as non-user code, so the debugger steps over it instead of
            // stopping inside it.
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label134;
            }

            // Synchronized on an instance setter takes a lock on the form object, so two
            // assignments cannot interleave. The getter takes no lock, so a read during an
            // assignment sees either the old control or the new one.
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label134 = value;
            }
        }

        /// <summary>
        /// Store-only, like Label134; assigning null simply clears the field.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label149
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label149;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label149 = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper; no handlers move with the control.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label161
        {
            [System.Diagnostics.DebuggerNonUserCode()]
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

        /// <summary>
        /// The setter subscribes txtSalIncome.TextChanged to txtBusinessIncome_TextChanged, so
        /// editing this box runs the same handler as the box that method is named for. The handler
        /// must rely on sender or on reading both boxes if it needs to tell them apart.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSalIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSalIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on each call. Removing it with -= still works, because
                // delegates compare equal when they point to the same target and method.
                var eventHandler = new System.EventHandler(txtBusinessIncome_TextChanged);
                // Takes the currently stored control. On the first assignment during form setup
                // this is null, so there is nothing to detach.
                var txtSalIncome1 = _txtSalIncome;
                if ((txtSalIncome1 != null))
                {
                    // Detaching before replacing stops the old box from calling into the form
                    // after it is swapped out. It also keeps the count at one when the same box is
                    // assigned again: the second assignment detaches (count 0) and then
                    // re-attaches (count 1), where skipping the detach would leave 2.
                    txtSalIncome1.TextChanged -= eventHandler;
                }

                // Stores first and then re-reads the field, so the subscription goes onto exactly
                // the control now held.
                _txtSalIncome = value;
                txtSalIncome1 = _txtSalIncome;
                // A null value leaves the old box detached and attaches nothing, which is how the
                // form drops a control cleanly.
                if ((txtSalIncome1 != null))
                {
                    txtSalIncome1.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label162
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label162;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label162 = value;
            }
        }

        /// <summary>
        /// txtHPUnrealiseRent.TextChanged is routed to txtHPAnnu_TextChanged, so edits here run the
        /// handler named for another box. The detach-replace-attach order is the same as in
        /// txtSalIncome.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHPUnrealiseRent
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtHPUnrealiseRent;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate for the same method, so the -= below matches the one added on
                // the previous assignment.
                var eventHandler = new System.EventHandler(txtHPAnnu_TextChanged);
                var txtHPUnrealiseRent1 = _txtHPUnrealiseRent;
                if ((txtHPUnrealiseRent1 != null))
                {
                    // Unhooks the outgoing box before the field changes. Otherwise, if the box
                    // were not reassigned, it would still fire the handler.
                    txtHPUnrealiseRent1.TextChanged -= eventHandler;
                }

                _txtHPUnrealiseRent = value;
                txtHPUnrealiseRent1 = _txtHPUnrealiseRent;
                if ((txtHPUnrealiseRent1 != null))
                {
                    // Hooks the incoming box; reached only when the new value is non-null.
                    txtHPUnrealiseRent1.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label163
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label163;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label163 = value;
            }
        }

        /// <summary>
        /// The setter stores the combo box and attaches no SelectedIndexChanged handler, so
        /// choosing an item here triggers nothing wired by this property.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboEmployerCategory
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboEmployerCategory;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboEmployerCategory = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label164
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label164;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label164 = value;
            }
        }

        /// <summary>
        /// Wired to its own handler, txtDed57iia_TextChanged, unlike the boxes above that borrow
        /// another box's handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDed57iia
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtDed57iia;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is rebuilt per call, and equality by target and method lets it
                // cancel the earlier subscription.
                var eventHandler = new System.EventHandler(txtDed57iia_TextChanged);
                var txtDed57iia1 = _txtDed57iia;
                if ((txtDed57iia1 != null))
                {
                    // Runs only when a box was already stored; the first assignment skips it.
                    txtDed57iia1.TextChanged -= eventHandler;
                }

                _txtDed57iia = value;
                txtDed57iia1 = _txtDed57iia;
                if ((txtDed57iia1 != null))
                {
                    // After this line the new box raises txtDed57iia_TextChanged once per text
                    // change.
                    txtDed57iia1.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label165
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label165;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label165 = value;
            }
        }

        /// <summary>
        /// Store-only; changing the header label wires nothing.
        /// </summary>
        internal virtual System.Windows.Forms.Label lblHeader
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblHeader;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblHeader = value;
            }
        }

        /// <summary>
        /// Grid wrapper with six subscriptions (ComboCloseUp, Advance, Change, Enter, Leave,
        /// MouseDown), each moved together from the old grid to the new one.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOS
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprOS;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // All six delegates are created before either branch, so the same instances serve
                // both the detach and the attach in this call.
                var ComboCloseUpEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprOS_ComboCloseUp);
                var AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprOS_Advance);
                var ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprOS_Change);
                var EnterEventHandler = new System.EventHandler(sprOS_Enter);
                var LeaveEventHandler = new System.EventHandler(sprOS_Leave);
                var MouseDownEventHandler = new System.Windows.Forms.MouseEventHandler(sprOS_MouseDown);
                // Current grid, or null on first assignment, when the detach block is skipped.
                var sprOS1 = _sprOS;
                if ((sprOS1 != null))
                {
                    // The spread-specific events are removed directly. Enter, Leave and MouseDown
                    // are removed through a cast to Control, which binds them to the Control-level
                    // event definitions, matching how they are attached below.
                    sprOS1.ComboCloseUp -= ComboCloseUpEventHandler;
                    sprOS1.Advance -= AdvanceEventHandler;
                    sprOS1.Change -= ChangeEventHandler;
                    ((System.Windows.Forms.Control)sprOS1).Enter -= EnterEventHandler;
                    ((System.Windows.Forms.Control)sprOS1).Leave -= LeaveEventHandler;
                    ((System.Windows.Forms.Control)sprOS1).MouseDown -= MouseDownEventHandler;
                }

                // Assigning null detaches all six handlers and attaches none, leaving the grid
                // silent toward the form.
                _sprOS = value;
                sprOS1 = _sprOS;
                if ((sprOS1 != null))
                {
                    // Re-attaches in the same set and through the same casts as the detach, so
                    // repeated assignment of one grid never stacks handlers.
                    sprOS1.ComboCloseUp += ComboCloseUpEventHandler;
                    sprOS1.Advance += AdvanceEventHandler;
                    sprOS1.Change += ChangeEventHandler;
                    ((System.Windows.Forms.Control)sprOS1).Enter += EnterEventHandler;
                    ((System.Windows.Forms.Control)sprOS1).Leave += LeaveEventHandler;
                    ((System.Windows.Forms.Control)sprOS1).MouseDown += MouseDownEventHandler;
                }
            }
        }

        /// <summary>
        /// The sheet view is stored with no wiring. Grid events are attached to sprOS itself, so
        /// replacing this sheet reference does not move any handler.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOS_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprOS_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOS_Sheet1 = value;
            }
        }

        /// <summary>
        /// Second grid wrapper with five subscriptions: Change, Enter, Leave, Advance and
        /// MouseDown. Unlike sprOS, it does not hook ComboCloseUp.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSalAllowance
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSalAllowance;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The delegates are prepared once per call so detach and attach use identical
                // handler pairs.
                var ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSalAllowance_Change);
                var EnterEventHandler = new System.EventHandler(sprSalAllowance_Enter);
                var LeaveEventHandler = new System.EventHandler(sprSalAllowance_Leave);
                // Named with a 1 suffix, but it is the only Advance delegate in this setter; it
                // pairs with the -= and += below.
                var AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprSalAllowance_Advance);
                var MouseDownEventHandler = new System.Windows.Forms.MouseEventHandler(sprSalAllowance_MouseDown);
                var sprSalAllowance1 = _sprSalAllowance;
                if ((sprSalAllowance1 != null))
                {
                    // Removal order does not matter; each event is unhooked independently. Enter,
                    // Leave and MouseDown go through the Control cast.
                    sprSalAllowance1.Change -= ChangeEventHandler;
                    ((System.Windows.Forms.Control)sprSalAllowance1).Enter -= EnterEventHandler;
                    ((System.Windows.Forms.Control)sprSalAllowance1).Leave -= LeaveEventHandler;
                    // Advance is unhooked on the spread type, not through the cast.
                    sprSalAllowance1.Advance -= AdvanceEventHandler1;
                    ((System.Windows.Forms.Control)sprSalAllowance1).MouseDown -= MouseDownEventHandler;
                }

                // From here the field holds the new grid, or null, which ends with no
                // subscriptions.
                _sprSalAllowance = value;
                sprSalAllowance1 = _sprSalAllowance;
                if ((sprSalAllowance1 != null))
                {
                    // Attach mirrors the detach block event for event, so the five subscriptions
                    // stay balanced across reassignments.
                    sprSalAllowance1.Change += ChangeEventHandler;
                    ((System.Windows.Forms.Control)sprSalAllowance1).Enter += EnterEventHandler;
                    ((System.Windows.Forms.Control)sprSalAllowance1).Leave += LeaveEventHandler;
                    // Advance re-attached on the spread type, as in the detach block.
                    sprSalAllowance1.Advance += AdvanceEventHandler1;
                    ((System.Windows.Forms.Control)sprSalAllowance1).MouseDown += MouseDownEventHandler;
                }
            }
        }

        /// <summary>
        /// Store-only sheet view for sprSalAllowance; its events stay on the grid, not the sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSalAllowance_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSalAllowance_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSalAllowance_Sheet1 = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label27
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label27;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label27 = value;
            }
        }

        /// <summary>
        /// txtOthDonationA is the first of four boxes (A, B, C, D) that all raise
        /// txtOthDonationA_TextChanged, so one handler reacts to edits in any of them.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOthDonationA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOthDonationA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The delegate targets the shared handler; the same method is used by the B, C and
                // D setters.
                var eventHandler = new System.EventHandler(txtOthDonationA_TextChanged);
                var txtOthDonationA1 = _txtOthDonationA;
                if ((txtOthDonationA1 != null))
                {
                    // Detaching here does not disturb the B, C or D subscriptions, because each
                    // lives on a different TextBox.
                    txtOthDonationA1.TextChanged -= eventHandler;
                }

                _txtOthDonationA = value;
                txtOthDonationA1 = _txtOthDonationA;
                if ((txtOthDonationA1 != null))
                {
                    // Once attached, any text change in this box runs the shared handler.
                    txtOthDonationA1.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// txtCashDonationA heads a group of four boxes (A, B, C, d) wired to
        /// txtCashDonationA_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCashDonationA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCashDonationA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The same handler method serves every box in this group.
                var eventHandler = new System.EventHandler(txtCashDonationA_TextChanged);
                var txtCashDonationA1 = _txtCashDonationA;
                if ((txtCashDonationA1 != null))
                {
                    // Unhooks only this box's subscription; the other boxes in the group keep
                    // theirs.
                    txtCashDonationA1.TextChanged -= eventHandler;
                }

                _txtCashDonationA = value;
                txtCashDonationA1 = _txtCashDonationA;
                if ((txtCashDonationA1 != null))
                {
                    // Attached only for a non-null value.
                    txtCashDonationA1.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Routed to txtCashDonationA_TextChanged, not a B-specific handler, so editing B runs the
        /// A handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCashDonationB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCashDonationB;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Points at the A handler; the -= in the next block removes only B's own
                // subscription.
                var eventHandler = new System.EventHandler(txtCashDonationA_TextChanged);
                var txtCashDonationB1 = _txtCashDonationB;
                if ((txtCashDonationB1 != null))
                {
                    txtCashDonationB1.TextChanged -= eventHandler;
                }

                // Replacing B does not change A's wiring; each box subscribes separately.
                _txtCashDonationB = value;
                txtCashDonationB1 = _txtCashDonationB;
                if ((txtCashDonationB1 != null))
                {
                    // The new B box now triggers the shared A handler.
                    txtCashDonationB1.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Routed to txtOthDonationA_TextChanged, shared with A, C and D.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOthDonationB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOthDonationB;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Delegate for the shared A handler, rebuilt per call as elsewhere.
                var eventHandler = new System.EventHandler(txtOthDonationA_TextChanged);
                var txtOthDonationB1 = _txtOthDonationB;
                if ((txtOthDonationB1 != null))
                {
                    txtOthDonationB1.TextChanged -= eventHandler;
                }

                // Swap then re-read, the same pattern as the other wired boxes.
                _txtOthDonationB = value;
                txtOthDonationB1 = _txtOthDonationB;
                if ((txtOthDonationB1 != null))
                {
                    txtOthDonationB1.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Third member of the group sharing txtOthDonationA_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOthDonationC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOthDonationC;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Same shared handler; equality by target and method lets -= cancel the earlier
                // +=.
                var eventHandler = new System.EventHandler(txtOthDonationA_TextChanged);
                var txtOthDonationC1 = _txtOthDonationC;
                if ((txtOthDonationC1 != null))
                {
                    txtOthDonationC1.TextChanged -= eventHandler;
                }

                _txtOthDonationC = value;
                txtOthDonationC1 = _txtOthDonationC;
                if ((txtOthDonationC1 != null))
                {
                    // C is hooked for as long as it stays in the field.
                    txtOthDonationC1.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Third member of the group sharing txtCashDonationA_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCashDonationC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCashDonationC;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Uses the shared A handler, like B and d.
                var eventHandler = new System.EventHandler(txtCashDonationA_TextChanged);
                var txtCashDonationC1 = _txtCashDonationC;
                if ((txtCashDonationC1 != null))
                {
                    txtCashDonationC1.TextChanged -= eventHandler;
                }

                _txtCashDonationC = value;
                txtCashDonationC1 = _txtCashDonationC;
                if ((txtCashDonationC1 != null))
                {
                    // Attach on the non-null new box.
                    txtCashDonationC1.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Store-only. This setter hooks no TextChanged, so writing a total into this box fires
        /// nothing wired here.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalOthDonat80G;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalOthDonat80G = value;
            }
        }

        /// <summary>
        /// Store-only, like txtTotalOthDonat80G; no handler moves with it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalCashDonat80G;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalCashDonat80G = value;
            }
        }

        /// <summary>
        /// Fourth member of the txtOthDonationA_TextChanged group.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOthDonationD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOthDonationD;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Shared handler delegate, identical in target and method to the A, B and C ones.
                var eventHandler = new System.EventHandler(txtOthDonationA_TextChanged);
                var txtOthDonationD1 = _txtOthDonationD;
                if ((txtOthDonationD1 != null))
                {
                    txtOthDonationD1.TextChanged -= eventHandler;
                }

                _txtOthDonationD = value;
                txtOthDonationD1 = _txtOthDonationD;
                if ((txtOthDonationD1 != null))
                {
                    // After this, edits to D run the same method as edits to A, B and C.
                    txtOthDonationD1.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Fourth member of the txtCashDonationA_TextChanged group; the name ends in a lowercase d
        /// and is used as it stands.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCashDonationd
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCashDonationd;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The shared A handler again.
                var eventHandler = new System.EventHandler(txtCashDonationA_TextChanged);
                var txtCashDonationd1 = _txtCashDonationd;
                if ((txtCashDonationd1 != null))
                {
                    txtCashDonationd1.TextChanged -= eventHandler;
                }

                _txtCashDonationd = value;
                txtCashDonationd1 = _txtCashDonationd;
                if ((txtCashDonationd1 != null))
                {
                    // Hooked like the other members of its group.
                    txtCashDonationd1.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Declared as a plain TextBox and stored with no wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox mskReprPAN
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mskReprPAN;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskReprPAN = value;
            }
        }

        /// <summary>
        /// Store-only text box wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtReprAddress
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtReprAddress;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReprAddress = value;
            }
        }

        /// <summary>
        /// Store-only text box wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtReprName
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtReprName;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReprName = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label21
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label21;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label21 = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label25
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label25;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label25 = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label26
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label26;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label26 = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label117
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label117;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label117 = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label135
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label135;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label135 = value;
            }
        }

        /// <summary>
        /// The combo box is stored with no SelectedIndexChanged hook, unlike cboSevenProvo.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboRepCapacity
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboRepCapacity;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboRepCapacity = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label166
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label166;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label166 = value;
            }
        }

        /// <summary>
        /// Store-only combo wrapper; selecting an item triggers nothing wired by this property.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboAsseseeRepFlg
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboAsseseeRepFlg;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboAsseseeRepFlg = value;
            }
        }

        /// <summary>
        /// Same detach-replace-attach contract as the other wired properties, written in a shorter
        /// form.
        /// </summary>
        internal virtual System.Windows.Forms.LinkLabel LinkLabel1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _LinkLabel1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A method group conversion creates the delegate; it compares equal to the one
                // attached earlier, so -= removes it.
                System.Windows.Forms.LinkLabelLinkClickedEventHandler LinkLabel1_LinkClickedEventHandler = LinkLabel1_LinkClicked;
                // Reads the field directly instead of through a local copy. Inside the locked
                // setter the effect is the same.
                if (_LinkLabel1 != null)
                {
                    _LinkLabel1.LinkClicked -= LinkLabel1_LinkClickedEventHandler;
                }

                // A null value leaves the previous link unhooked and nothing hooked.
                _LinkLabel1 = value;
                if (_LinkLabel1 != null)
                {
                    // LinkClicked on the new link label now runs LinkLabel1_LinkClicked.
                    _LinkLabel1.LinkClicked += LinkLabel1_LinkClickedEventHandler;
                }
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label4;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label59
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label59;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label59 = value;
            }
        }

        /// <summary>
        /// Store-only combo wrapper; no selection handler is attached here.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboElectric
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboElectric;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboElectric = value;
            }
        }

        /// <summary>
        /// Store-only combo wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboTravelExpenses
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboTravelExpenses;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboTravelExpenses = value;
            }
        }

        /// <summary>
        /// Store-only combo wrapper; the name is used as it stands.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboDiposited1Crore
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboDiposited1Crore;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboDiposited1Crore = value;
            }
        }

        /// <summary>
        /// Store-only text box; its TextChanged is not hooked by this setter.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtElectric
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtElectric;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtElectric = value;
            }
        }

        /// <summary>
        /// Store-only text box wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTravelExpenses
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTravelExpenses;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTravelExpenses = value;
            }
        }

        /// <summary>
        /// Store-only text box wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDiposited1Crore
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtDiposited1Crore;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDiposited1Crore = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label62
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label62;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label62 = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label63
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label63;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label63 = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label64
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label64;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label64 = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label66
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label66;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }

        /// <summary>
        /// The only combo box here whose setter wires an event: SelectedIndexChanged runs
        /// cboSevenProvo_SelectedIndexChanged.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboSevenProvo
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboSevenProvo;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // SelectedIndexChanged uses the plain EventHandler signature, so the same delegate
                // type as the text boxes applies.
                var eventHandler = new System.EventHandler(cboSevenProvo_SelectedIndexChanged);
                var cboSevenProvo1 = _cboSevenProvo;
                if ((cboSevenProvo1 != null))
                {
                    // Unhooks the outgoing combo so a replaced control cannot keep raising the
                    // handler.
                    cboSevenProvo1.SelectedIndexChanged -= eventHandler;
                }

                _cboSevenProvo = value;
                cboSevenProvo1 = _cboSevenProvo;
                if ((cboSevenProvo1 != null))
                {
                    // Attached only when a non-null combo was assigned.
                    cboSevenProvo1.SelectedIndexChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label70
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label70;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        /// <summary>
        /// Store-only label wrapper.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label82
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label82;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label82 = value;
            }
        }

        /// <summary>
        /// Routed to txtSelfAndFamily_TextChanged, so edits here run the handler named for another
        /// box.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtParentsSeniorCitizen
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtParentsSeniorCitizen;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The delegate for the handler shared with txtParents.
                var eventHandler = new System.EventHandler(txtSelfAndFamily_TextChanged);
                var txtParentsSeniorCitizen1 = _txtParentsSeniorCitizen;
                if ((txtParentsSeniorCitizen1 != null))
                {
                    // Removes only this box's subscription; txtParents keeps its own.
                    txtParentsSeniorCitizen1.TextChanged -= eventHandler;
                }

                _txtParentsSeniorCitizen = value;
                txtParentsSeniorCitizen1 = _txtParentsSeniorCitizen;
                if ((txtParentsSeniorCitizen1 != null))
                {
                    // Hooked once per assignment thanks to the preceding detach.
                    txtParentsSeniorCitizen1.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Also routed to txtSelfAndFamily_TextChanged, the last of the boxes that share it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtParents
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtParents;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Same shared handler as txtParentsSeniorCitizen, rebuilt per call.
                var eventHandler = new System.EventHandler(txtSelfAndFamily_TextChanged);
                var txtParents1 = _txtParents;
                if ((txtParents1 != null))
                {
                    // Runs only when a box is already stored.
                    txtParents1.TextChanged -= eventHandler;
                }

                _txtParents = value;
                txtParents1 = _txtParents;
                if ((txtParents1 != null))
                {
                    // After assignment, edits to this box and to txtParentsSeniorCitizen both
                    // reach the same handler method.
                    txtParents1.TextChanged += eventHandler;
                }
            }
        }
    }
}
