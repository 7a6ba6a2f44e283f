/*
 * Keeps the control references of the frmITR5_24 form: spreadsheet grids (FpSpread), their sheet
 * views, text boxes and labels, each in a private field behind an internal virtual property. Where
 * the form reacts to a control's events, the property setter removes the form's handlers from the
 * control it held before, stores the new control and adds the same handlers to it. This keeps each
 * handler attached to exactly one live instance. Sheet views and labels have plain setters with no
 * wiring, and nothing here ties a sheet view to the spread it is named after. Every setter is
 * synchronized, so assignments to these properties on one form are serialized.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Marks the backing field as reached through the sprDeduction35_Sheet1 property. Other
        /// code should assign the property, not the field, so that any setter logic runs.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDeduction35_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDeduction35_Sheet1;

        /// <summary>
        /// Plain sheet view reference with no event wiring. Storing a sheet here only keeps the
        /// reference and does not add the sheet to any spread's sheets.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1
        {
            get
            {
                return _sprDeduction35_Sheet1;
            }

            // A synchronized instance setter takes a lock on the form object for the duration of
            // the assignment. Setters of the other properties on the same form wait for it.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction35_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing field for the sprDCG spread. Writing it directly would skip the Change wiring
        /// done in the property setter.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDCG")]
        private FarPoint.Win.Spread.FpSpread _sprDCG;

        /// <summary>
        /// The form handles only the Change event of this spread, through sprDCG_Change.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDCG
        {
            get
            {
                return _sprDCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on every set. Removing it still works because delegates
                // compare equal when they share target and method, so it matches the one added
                // earlier.
                FarPoint.Win.Spread.ChangeEventHandler obj = sprDCG_Change;
                // On the first assignment the field is still null, so there is no earlier control
                // to detach from.
                if (_sprDCG is object)
                {
                    // Detaching first stops the replaced spread from calling sprDCG_Change after
                    // it is swapped out. If this step is skipped, both the old and new spreads
                    // would report changes.
                    _sprDCG.Change -= obj;
                }

                // Assigning null clears the reference, and the check below then attaches nothing.
                // The form stops hearing Change from any sprDCG.
                _sprDCG = value;
                if (_sprDCG is object)
                {
                    // Assigning the same spread again runs the remove and then the add, so the
                    // handler ends up attached once, not twice.
                    _sprDCG.Change += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDCG_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDCG_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDCG_Sheet1
        {
            get
            {
                return _sprDCG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDCG_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing field for the sprDEP spread. Its Change wiring lives only in the property
        /// setter.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDEP")]
        private FarPoint.Win.Spread.FpSpread _sprDEP;

        /// <summary>
        /// Same pattern as sprDCG: Change is routed to sprDEP_Change, and swapping the spread moves
        /// that single subscription to the new instance.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDEP
        {
            get
            {
                return _sprDEP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is equal to the one added on the previous set, which lets the
                // removal below find it.
                FarPoint.Win.Spread.ChangeEventHandler obj = sprDEP_Change;
                if (_sprDEP is object)
                {
                    // Removal happens only when a spread was stored before. A null field means
                    // nothing is subscribed yet.
                    _sprDEP.Change -= obj;
                }

                _sprDEP = value;
                if (_sprDEP is object)
                {
                    // After this line the new spread, and only it, raises sprDEP_Change.
                    _sprDEP.Change += obj;
                }
            }
        }

        /// <summary>
        /// Sheet view field with no events attached by this code.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDEP_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDEP_Sheet1;

        /// <summary>
        /// Plain getter and setter. Replacing the sheet view here does not change what sprDEP
        /// displays.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDEP_Sheet1
        {
            get
            {
                return _sprDEP_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDEP_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing field for the text box whose setter attaches two TextChanged handlers.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtNetAgriIncome")]
        private TextBox _txtNetAgriIncome;

        /// <summary>
        /// Each text change in this box runs two form methods, txtGrossAgri_TextChanged and
        /// txtNetAgriIncome_TextChanged, in the order they are added below.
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
                // Handler names are kept as they stand. This box's TextChanged feeds
                // txtGrossAgri_TextChanged as well as its own handler.
                System.EventHandler obj1 = txtGrossAgri_TextChanged;
                System.EventHandler obj2 = txtNetAgriIncome_TextChanged;
                if (_txtNetAgriIncome is object)
                {
                    // Both handlers must be removed from the old box. If either removal is left
                    // out, that handler keeps firing for a box no longer in use.
                    _txtNetAgriIncome.TextChanged -= obj1;
                    _txtNetAgriIncome.TextChanged -= obj2;
                }

                _txtNetAgriIncome = value;
                if (_txtNetAgriIncome is object)
                {
                    // Added first, so txtGrossAgri_TextChanged runs before
                    // txtNetAgriIncome_TextChanged on each change.
                    _txtNetAgriIncome.TextChanged += obj1;
                    _txtNetAgriIncome.TextChanged += obj2;
                }
            }
        }

        /// <summary>
        /// Label reference with no events; the setter only stores the value.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label103")]
        private Label _Label103;

        internal virtual Label Label103
        {
            get
            {
                return _Label103;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label103 = value;
            }
        }

        /// <summary>
        /// Backing field for a text box that shares its TextChanged handler with
        /// txtExpenditureIncome.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtUnabsorbedAgriIncome")]
        private TextBox _txtUnabsorbedAgriIncome;

        /// <summary>
        /// Edits here call txtExpenditureIncome_TextChanged, the same method wired to
        /// txtExpenditureIncome. That method receives the changed box as its sender.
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
                // The handler is bound by method name, so changing the handler name changes
                // behaviour for both text boxes.
                System.EventHandler obj = txtExpenditureIncome_TextChanged;
                if (_txtUnabsorbedAgriIncome is object)
                {
                    _txtUnabsorbedAgriIncome.TextChanged -= obj;
                }

                _txtUnabsorbedAgriIncome = value;
                if (_txtUnabsorbedAgriIncome is object)
                {
                    // With this line, a change in either this box or txtExpenditureIncome triggers
                    // the same handler.
                    _txtUnabsorbedAgriIncome.TextChanged += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label105")]
        private Label _Label105;

        internal virtual Label Label105
        {
            get
            {
                return _Label105;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label105 = value;
            }
        }

        /// <summary>
        /// Backing field for the text box whose TextChanged goes to
        /// txtExpenditureIncome_TextChanged.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtExpenditureIncome")]
        private TextBox _txtExpenditureIncome;

        /// <summary>
        /// Same handler as txtUnabsorbedAgriIncome. Swapping this box moves only this box's
        /// subscription and leaves the other box's subscription untouched.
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
                // Equal delegate on each set, so the removal below matches the earlier addition.
                System.EventHandler obj = txtExpenditureIncome_TextChanged;
                if (_txtExpenditureIncome is object)
                {
                    _txtExpenditureIncome.TextChanged -= obj;
                }

                _txtExpenditureIncome = value;
                if (_txtExpenditureIncome is object)
                {
                    _txtExpenditureIncome.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Label with a plain property and no events.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label122")]
        private Label _Label122;

        internal virtual Label Label122
        {
            get
            {
                return _Label122;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label122 = value;
            }
        }

        /// <summary>
        /// Label with a plain property and no events.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label290")]
        private Label _Label290;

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
        /// Backing field for the sprITR2SchFAG spread, which carries the form's largest set of
        /// handlers here.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAG")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAG;

        /// <summary>
        /// Seven handlers are wired: Advance, ComboCloseUp, KeyDown, KeyUp, MouseDown, Enter and
        /// Leave. Each is routed to a form method named after this spread.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG
        {
            get
            {
                return _sprITR2SchFAG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprITR2SchFAG_Advance;
                // Combo editor close-up in this spread goes to sprITR2SchFAG_ComboCloseUp.
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprITR2SchFAG_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler obj3 = sprITR2SchFAG_KeyDown;
                System.Windows.Forms.KeyEventHandler obj4 = sprITR2SchFAG_KeyUp;
                System.Windows.Forms.MouseEventHandler obj5 = sprITR2SchFAG_MouseDown;
                System.EventHandler obj6 = sprITR2SchFAG_Enter;
                System.EventHandler obj7 = sprITR2SchFAG_Leave;
                // All seven are removed from the old spread before replacement. Each removal
                // mirrors one addition below, and a missing pair would leave that event firing
                // from the discarded control.
                if (_sprITR2SchFAG is object)
                {
                    _sprITR2SchFAG.Advance -= obj1;
                    _sprITR2SchFAG.ComboCloseUp -= obj2;
                    _sprITR2SchFAG.KeyDown -= obj3;
                    _sprITR2SchFAG.KeyUp -= obj4;
                    _sprITR2SchFAG.MouseDown -= obj5;
                    _sprITR2SchFAG.Enter -= obj6;
                    _sprITR2SchFAG.Leave -= obj7;
                }

                _sprITR2SchFAG = value;
                // Null skips attaching, so clearing the property silences all seven events for
                // this grid.
                if (_sprITR2SchFAG is object)
                {
                    _sprITR2SchFAG.Advance += obj1;
                    _sprITR2SchFAG.ComboCloseUp += obj2;
                    _sprITR2SchFAG.KeyDown += obj3;
                    _sprITR2SchFAG.KeyUp += obj4;
                    _sprITR2SchFAG.MouseDown += obj5;
                    _sprITR2SchFAG.Enter += obj6;
                    _sprITR2SchFAG.Leave += obj7;
                }
            }
        }

        /// <summary>
        /// Sheet view field. Its property has no wiring and does not attach the sheet to
        /// sprITR2SchFAG.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAG_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchFAG_Sheet1;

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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label116")]
        private Label _Label116;

        internal virtual Label Label116
        {
            get
            {
                return _Label116;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label116 = value;
            }
        }

        /// <summary>
        /// Backing field for the sprITR2SchFAF spread.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAF")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;

        /// <summary>
        /// Wires the same seven events as sprITR2SchFAG, with handlers named for this spread, apart
        /// from the combo handler.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
        {
            get
            {
                return _sprITR2SchFAF;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprITR2SchFAF_Advance;
                // ComboCloseUp for this spread goes to sprSchITR2FAF_ComboCloseUp. That name is
                // used as it stands and must match the method exactly.
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprSchITR2FAF_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler obj3 = sprITR2SchFAF_KeyDown;
                System.Windows.Forms.KeyEventHandler obj4 = sprITR2SchFAF_KeyUp;
                System.Windows.Forms.MouseEventHandler obj5 = sprITR2SchFAF_MouseDown;
                System.EventHandler obj6 = sprITR2SchFAF_Enter;
                System.EventHandler obj7 = sprITR2SchFAF_Leave;
                // Detaches all seven handlers from the previously stored spread before the field
                // changes.
                if (_sprITR2SchFAF is object)
                {
                    _sprITR2SchFAF.Advance -= obj1;
                    _sprITR2SchFAF.ComboCloseUp -= obj2;
                    _sprITR2SchFAF.KeyDown -= obj3;
                    _sprITR2SchFAF.KeyUp -= obj4;
                    _sprITR2SchFAF.MouseDown -= obj5;
                    _sprITR2SchFAF.Enter -= obj6;
                    _sprITR2SchFAF.Leave -= obj7;
                }

                _sprITR2SchFAF = value;
                // Attaches the seven handlers to the new spread, so only the current instance
                // drives the form.
                if (_sprITR2SchFAF is object)
                {
                    _sprITR2SchFAF.Advance += obj1;
                    _sprITR2SchFAF.ComboCloseUp += obj2;
                    _sprITR2SchFAF.KeyDown += obj3;
                    _sprITR2SchFAF.KeyUp += obj4;
                    _sprITR2SchFAF.MouseDown += obj5;
                    _sprITR2SchFAF.Enter += obj6;
                    _sprITR2SchFAF.Leave += obj7;
                }
            }
        }

        /// <summary>
        /// Sheet view field; the setter below only stores the reference.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAF_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
        {
            get
            {
                return _sprITR2SchFAF_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAF_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing field for the sprITR2SchFAE spread, which has a smaller set of handlers.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAE")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;

        /// <summary>
        /// Only Advance, ComboCloseUp, Enter, Leave and MouseDown are wired, with no KeyDown or
        /// KeyUp. Key presses in this grid reach no form handler through this property.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE
        {
            get
            {
                return _sprITR2SchFAE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprITR2SchFAE_Advance;
                // Combo close-up goes to sprSchITR2FAE_ComboCloseUp.
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprSchITR2FAE_ComboCloseUp;
                System.EventHandler obj3 = sprITR2SchFAE_Enter;
                System.EventHandler obj4 = sprITR2SchFAE_Leave;
                System.Windows.Forms.MouseEventHandler obj5 = sprITR2SchFAE_MouseDown;
                // The five removals mirror the five additions below. Adding a key handler later
                // needs both a removal and an addition here.
                if (_sprITR2SchFAE is object)
                {
                    _sprITR2SchFAE.Advance -= obj1;
                    _sprITR2SchFAE.ComboCloseUp -= obj2;
                    _sprITR2SchFAE.Enter -= obj3;
                    _sprITR2SchFAE.Leave -= obj4;
                    _sprITR2SchFAE.MouseDown -= obj5;
                }

                _sprITR2SchFAE = value;
                if (_sprITR2SchFAE is object)
                {
                    _sprITR2SchFAE.Advance += obj1;
                    _sprITR2SchFAE.ComboCloseUp += obj2;
                    _sprITR2SchFAE.Enter += obj3;
                    _sprITR2SchFAE.Leave += obj4;
                    _sprITR2SchFAE.MouseDown += obj5;
                }
            }
        }

        /// <summary>
        /// Sheet view field with no event wiring.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAE_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
        {
            get
            {
                return _sprITR2SchFAE_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAE_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing field for the sprITR2SchFAD spread.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAD")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;

        /// <summary>
        /// The full seven-event set is wired, with combo close-up going to
        /// sprSchITR2FAD_ComboCloseUp.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD
        {
            get
            {
                return _sprITR2SchFAD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprITR2SchFAD_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprSchITR2FAD_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler obj3 = sprITR2SchFAD_KeyDown;
                System.Windows.Forms.KeyEventHandler obj4 = sprITR2SchFAD_KeyUp;
                System.Windows.Forms.MouseEventHandler obj5 = sprITR2SchFAD_MouseDown;
                System.EventHandler obj6 = sprITR2SchFAD_Enter;
                System.EventHandler obj7 = sprITR2SchFAD_Leave;
                // Removes every handler from the old spread so a replaced grid no longer reports
                // keys, clicks or focus changes.
                if (_sprITR2SchFAD is object)
                {
                    _sprITR2SchFAD.Advance -= obj1;
                    _sprITR2SchFAD.ComboCloseUp -= obj2;
                    _sprITR2SchFAD.KeyDown -= obj3;
                    _sprITR2SchFAD.KeyUp -= obj4;
                    _sprITR2SchFAD.MouseDown -= obj5;
                    _sprITR2SchFAD.Enter -= obj6;
                    _sprITR2SchFAD.Leave -= obj7;
                }

                _sprITR2SchFAD = value;
                // Attaches all seven to the new spread. A null value leaves none attached.
                if (_sprITR2SchFAD is object)
                {
                    _sprITR2SchFAD.Advance += obj1;
                    _sprITR2SchFAD.ComboCloseUp += obj2;
                    _sprITR2SchFAD.KeyDown += obj3;
                    _sprITR2SchFAD.KeyUp += obj4;
                    _sprITR2SchFAD.MouseDown += obj5;
                    _sprITR2SchFAD.Enter += obj6;
                    _sprITR2SchFAD.Leave += obj7;
                }
            }
        }

        /// <summary>
        /// Sheet view field; its setter only stores the reference.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAD_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1
        {
            get
            {
                return _sprITR2SchFAD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAD_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing field for the sprITR2SchFAC spread.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAC")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;

        /// <summary>
        /// The full seven-event set is wired, with combo close-up going to
        /// sprSchITR2FAC_ComboCloseUp.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
        {
            get
            {
                return _sprITR2SchFAC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprITR2SchFAC_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprSchITR2FAC_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler obj3 = sprITR2SchFAC_KeyDown;
                System.Windows.Forms.KeyEventHandler obj4 = sprITR2SchFAC_KeyUp;
                System.Windows.Forms.MouseEventHandler obj5 = sprITR2SchFAC_MouseDown;
                System.EventHandler obj6 = sprITR2SchFAC_Enter;
                System.EventHandler obj7 = sprITR2SchFAC_Leave;
                // Detaches all seven from the old instance first, so swapping grids never leaves
                // duplicate or orphaned subscriptions.
                if (_sprITR2SchFAC is object)
                {
                    _sprITR2SchFAC.Advance -= obj1;
                    _sprITR2SchFAC.ComboCloseUp -= obj2;
                    _sprITR2SchFAC.KeyDown -= obj3;
                    _sprITR2SchFAC.KeyUp -= obj4;
                    _sprITR2SchFAC.MouseDown -= obj5;
                    _sprITR2SchFAC.Enter -= obj6;
                    _sprITR2SchFAC.Leave -= obj7;
                }

                _sprITR2SchFAC = value;
                if (_sprITR2SchFAC is object)
                {
                    _sprITR2SchFAC.Advance += obj1;
                    _sprITR2SchFAC.ComboCloseUp += obj2;
                    _sprITR2SchFAC.KeyDown += obj3;
                    _sprITR2SchFAC.KeyUp += obj4;
                    _sprITR2SchFAC.MouseDown += obj5;
                    _sprITR2SchFAC.Enter += obj6;
                    _sprITR2SchFAC.Leave += obj7;
                }
            }
        }

        /// <summary>
        /// Sheet view field with a plain property.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
        {
            get
            {
                return _sprITR2SchFAC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing field for the sprITR2SchFAB spread.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAB")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;

        /// <summary>
        /// The full seven-event set is wired, with combo close-up going to
        /// sprSchITR2FAB_ComboCloseUp.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
        {
            get
            {
                return _sprITR2SchFAB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprITR2SchFAB_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprSchITR2FAB_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler obj3 = sprITR2SchFAB_KeyDown;
                System.Windows.Forms.KeyEventHandler obj4 = sprITR2SchFAB_KeyUp;
                System.Windows.Forms.MouseEventHandler obj5 = sprITR2SchFAB_MouseDown;
                System.EventHandler obj6 = sprITR2SchFAB_Enter;
                System.EventHandler obj7 = sprITR2SchFAB_Leave;
                // Old-instance detach, paired one to one with the additions below.
                if (_sprITR2SchFAB is object)
                {
                    _sprITR2SchFAB.Advance -= obj1;
                    _sprITR2SchFAB.ComboCloseUp -= obj2;
                    _sprITR2SchFAB.KeyDown -= obj3;
                    _sprITR2SchFAB.KeyUp -= obj4;
                    _sprITR2SchFAB.MouseDown -= obj5;
                    _sprITR2SchFAB.Enter -= obj6;
                    _sprITR2SchFAB.Leave -= obj7;
                }

                _sprITR2SchFAB = value;
                if (_sprITR2SchFAB is object)
                {
                    _sprITR2SchFAB.Advance += obj1;
                    _sprITR2SchFAB.ComboCloseUp += obj2;
                    _sprITR2SchFAB.KeyDown += obj3;
                    _sprITR2SchFAB.KeyUp += obj4;
                    _sprITR2SchFAB.MouseDown += obj5;
                    _sprITR2SchFAB.Enter += obj6;
                    _sprITR2SchFAB.Leave += obj7;
                }
            }
        }

        /// <summary>
        /// Sheet view field with no event wiring.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAB_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
        {
            get
            {
                return _sprITR2SchFAB_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAB_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing field for the sprSchITR2FAA spread. Its handlers all use the sprSchITR2FAA_
        /// prefix.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FAA")]
        private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;

        /// <summary>
        /// Wires the seven events, with Leave added before Enter. Subscription order across
        /// different events does not change when each fires.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
        {
            get
            {
                return _sprSchITR2FAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprSchITR2FAA_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprSchITR2FAA_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler obj3 = sprSchITR2FAA_KeyDown;
                System.Windows.Forms.KeyEventHandler obj4 = sprSchITR2FAA_KeyUp;
                System.Windows.Forms.MouseEventHandler obj5 = sprSchITR2FAA_MouseDown;
                System.EventHandler obj6 = sprSchITR2FAA_Leave;
                System.EventHandler obj7 = sprSchITR2FAA_Enter;
                // Removes all seven from the previously stored spread, Leave and Enter included.
                if (_sprSchITR2FAA is object)
                {
                    _sprSchITR2FAA.Advance -= obj1;
                    _sprSchITR2FAA.ComboCloseUp -= obj2;
                    _sprSchITR2FAA.KeyDown -= obj3;
                    _sprSchITR2FAA.KeyUp -= obj4;
                    _sprSchITR2FAA.MouseDown -= obj5;
                    _sprSchITR2FAA.Leave -= obj6;
                    _sprSchITR2FAA.Enter -= obj7;
                }

                _sprSchITR2FAA = value;
                // Attaches the seven to the new spread; a null value attaches nothing.
                if (_sprSchITR2FAA is object)
                {
                    _sprSchITR2FAA.Advance += obj1;
                    _sprSchITR2FAA.ComboCloseUp += obj2;
                    _sprSchITR2FAA.KeyDown += obj3;
                    _sprSchITR2FAA.KeyUp += obj4;
                    _sprSchITR2FAA.MouseDown += obj5;
                    _sprSchITR2FAA.Leave += obj6;
                    _sprSchITR2FAA.Enter += obj7;
                }
            }
        }

        /// <summary>
        /// Sheet view field; its setter only stores the reference.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FAA_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
        {
            get
            {
                return _sprSchITR2FAA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FAA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Label references Label121 through Label117 carry no events; each property just stores
        /// the control.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label121")]
        private Label _Label121;

        internal virtual Label Label121
        {
            get
            {
                return _Label121;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label121 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label120")]
        private Label _Label120;

        internal virtual Label Label120
        {
            get
            {
                return _Label120;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label120 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label119")]
        private Label _Label119;

        internal virtual Label Label119
        {
            get
            {
                return _Label119;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label119 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label118")]
        private Label _Label118;

        internal virtual Label Label118
        {
            get
            {
                return _Label118;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label118 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label117")]
        private Label _Label117;

        internal virtual Label Label117
        {
            get
            {
                return _Label117;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label117 = value;
            }
        }

        /// <summary>
        /// Label with a plain property and no events.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label123")]
        private Label _Label123;

        internal virtual Label Label123
        {
            get
            {
                return _Label123;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label123 = value;
            }
        }

        /// <summary>
        /// Backing field for the sprSetOffCY spread, which has a single handler.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSetOffCY")]
        private FarPoint.Win.Spread.FpSpread _sprSetOffCY;

        /// <summary>
        /// Only MouseDown is wired, to sprSetOffCY_MouseDown. Edits, key presses and focus changes
        /// in this grid reach no form handler through here.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
        {
            get
            {
                return _sprSetOffCY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler obj = sprSetOffCY_MouseDown;
                if (_sprSetOffCY is object)
                {
                    // Removes the click handler from the old grid so only the current one calls
                    // sprSetOffCY_MouseDown.
                    _sprSetOffCY.MouseDown -= obj;
                }

                _sprSetOffCY = value;
                if (_sprSetOffCY is object)
                {
                    _sprSetOffCY.MouseDown += obj;
                }
            }
        }

        /// <summary>
        /// Sheet view field. Like the other sheet properties, it has no wiring and no link to a
        /// spread.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSetOffCY_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSetOffCY_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
        {
            get
            {
                return _sprSetOffCY_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSetOffCY_Sheet1 = value;
            }
        }
    }
}
