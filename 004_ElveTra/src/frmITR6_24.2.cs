/*
 * Exposes a set of the form's controls (text boxes, labels and FpSpread grids with their sheet
 * views) as properties over backing fields, and keeps each control's event handlers attached to
 * whichever instance is currently stored. Every setter that wires events follows the same order:
 * detach the handlers from the old control if there is one, store the new value, then attach the
 * same handlers to the new control if it is not null. Groups of text boxes feed one shared
 * TextChanged handler, so an edit in any box of a group reaches the same method. Setters are
 * marked Synchronized and so lock the form instance while they run, while getters read the field
 * without a lock. Labels and sheet views carry no handlers and are stored directly.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
    {
    public partial class frmITR6_24
    {

        /// <summary>
        /// Plain field access with no event wiring. The Synchronized attribute on the setter takes
        /// a lock on the form instance for the length of the assignment, as it does on every setter
        /// below.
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
        /// Grid whose Advance, ButtonClicked and Change events go to the three sprSTCGLand_
        /// handlers. The setter moves all three from the old grid to the new one, so only the grid
        /// now in the field raises them into the form.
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
                // New delegate objects are built on each call, yet they still remove the ones
                // added on an earlier call, because delegates to the same method on the same
                // target compare equal.
                AdvanceEventHandler advanceHandler = new AdvanceEventHandler(sprSTCGLand_Advance);
                EditorNotifyEventHandler buttonHandler = new EditorNotifyEventHandler(sprSTCGLand_ButtonClicked);
                ChangeEventHandler changeHandler = new ChangeEventHandler(sprSTCGLand_Change);
                // Reading the field into a local makes the null check and the three removals act
                // on one reference.
                FpSpread spread = _sprSTCGLand;
                // On the first assignment the field is null, so nothing is removed. Assigning the
                // same grid again removes one copy of each handler and then adds it back, so the
                // grid still ends with one subscription of each.
                if (spread != null)
                {
                    spread.Advance -= advanceHandler;
                    spread.ButtonClicked -= buttonHandler;
                    spread.Change -= changeHandler;
                }
                // Assigning null skips the attach block below, which leaves no grid in the field
                // and no handlers on the old one.
                _sprSTCGLand = value;
                spread = _sprSTCGLand;
                if (spread != null)
                {
                    spread.Advance += advanceHandler;
                    spread.ButtonClicked += buttonHandler;
                    spread.Change += changeHandler;
                }
            }
        }

        /// <summary>
        /// Stored with no event wiring. On this form, cell events are received through the FpSpread
        /// properties rather than through sheet views.
        /// </summary>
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
        /// Same wiring as sprSTCGLand but aimed at the sprLTCGLand_ handlers, so the two grids keep
        /// separate Advance, ButtonClicked and Change logic.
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
                AdvanceEventHandler advanceHandler = new AdvanceEventHandler(sprLTCGLand_Advance);
                EditorNotifyEventHandler buttonHandler = new EditorNotifyEventHandler(sprLTCGLand_ButtonClicked);
                ChangeEventHandler changeHandler = new ChangeEventHandler(sprLTCGLand_Change);
                // Removal runs against the grid stored before the field is overwritten. Doing it
                // after the assignment would lose that reference and leave the old grid still
                // calling into the form.
                FpSpread spread = _sprLTCGLand;
                if (spread != null)
                {
                    spread.Advance -= advanceHandler;
                    spread.ButtonClicked -= buttonHandler;
                    spread.Change -= changeHandler;
                }
                _sprLTCGLand = value;
                spread = _sprLTCGLand;
                if (spread != null)
                {
                    spread.Advance += advanceHandler;
                    spread.ButtonClicked += buttonHandler;
                    spread.Change += changeHandler;
                }
            }
        }

        /// <summary>
        /// Plain store with no handlers, like the other sheet views.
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
        /// Routes TextChanged to txtDividendsIncome_TextChanged. That handler is shared with
        /// txtTot562x, txtDividendsIncome, txtInterestIncome and txtRentalIncome, so an edit in any
        /// of these five boxes runs the one method.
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
                // Because five boxes share this handler, its sender argument is the only thing
                // that tells which box raised the event.
                EventHandler handler = new EventHandler(txtDividendsIncome_TextChanged);
                TextBox textBox = _txtOSOthers;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOSOthers = value;
                textBox = _txtOSOthers;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label with no events.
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
        /// Grid with the widest wiring in the group: Advance and Change from FpSpread, plus
        /// MouseDown, Enter and Leave, each routed to its own sprOSOther_ handler.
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
                // All five delegates are created before any subscription changes, so the removal
                // block and the attach block use the same set.
                AdvanceEventHandler advanceHandler = new AdvanceEventHandler(sprOSOther_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprOSOther_MouseDown);
                EventHandler enterHandler = new EventHandler(sprOSOther_Enter);
                EventHandler leaveHandler = new EventHandler(sprOSOther_Leave);
                ChangeEventHandler changeHandler = new ChangeEventHandler(sprOSOther_Change);
                FpSpread spread = _sprOSOther;
                if (spread != null)
                {
                    // The casts to Control bind MouseDown, Enter and Leave to the events declared
                    // on Control. Advance and Change are FpSpread events and need no cast.
                    spread.Advance -= advanceHandler;
                    ((Control)spread).MouseDown -= mouseDownHandler;
                    ((Control)spread).Enter -= enterHandler;
                    ((Control)spread).Leave -= leaveHandler;
                    spread.Change -= changeHandler;
                }
                // The new grid receives all five handlers only after the old one has lost them, so
                // the two grids are never subscribed at the same time.
                _sprOSOther = value;
                spread = _sprOSOther;
                if (spread != null)
                {
                    spread.Advance += advanceHandler;
                    ((Control)spread).MouseDown += mouseDownHandler;
                    ((Control)spread).Enter += enterHandler;
                    ((Control)spread).Leave += leaveHandler;
                    spread.Change += changeHandler;
                }
            }
        }

        /// <summary>
        /// Plain store with no handlers.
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
        /// One of five boxes (txtanyotherpropinadeqcons562x, txtanyotherpropwithoutcons562x,
        /// txtimmovpropinadeqcons562x, txtimmovpropwithoutcons562x and
        /// txtOSaggrtvaluewithoutcons562x) that all feed
        /// txtOSaggrtvaluewithoutcons562x_TextChanged, so a change to any of them triggers that
        /// handler.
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
                // A box replaced through this setter stops raising into the shared handler, while
                // the other boxes in the group stay subscribed.
                EventHandler handler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
                TextBox textBox = _txtanyotherpropinadeqcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtanyotherpropinadeqcons562x = value;
                textBox = _txtanyotherpropinadeqcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Same single-handler wiring as the box above, in the same shared group.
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
                EventHandler handler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
                TextBox textBox = _txtanyotherpropwithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtanyotherpropwithoutcons562x = value;
                textBox = _txtanyotherpropwithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Joins the same shared group, with one subscription per assigned box.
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
                EventHandler handler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
                TextBox textBox = _txtimmovpropinadeqcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtimmovpropinadeqcons562x = value;
                textBox = _txtimmovpropinadeqcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Unlike the other boxes in its group, this one subscribes the shared handler twice.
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
                // The two delegates are equal, and a multicast delegate keeps duplicates. As a
                // result, txtOSaggrtvaluewithoutcons562x_TextChanged runs twice for each
                // TextChanged on this box but once for each change in the other four. For example,
                // typing one character here makes two calls.
                EventHandler firstHandler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
                EventHandler secondHandler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
                TextBox textBox = _txtimmovpropwithoutcons562x;
                if (textBox != null)
                {
                    // Each -= removes one occurrence of an equal delegate. The two removals
                    // therefore take off both copies added earlier; with only one removal, one
                    // copy would stay on the old box.
                    textBox.TextChanged -= firstHandler;
                    textBox.TextChanged -= secondHandler;
                }
                _txtimmovpropwithoutcons562x = value;
                textBox = _txtimmovpropwithoutcons562x;
                if (textBox != null)
                {
                    // After this block the new box holds two copies, matching what the removal
                    // block above expects to find on the next assignment.
                    textBox.TextChanged += firstHandler;
                    textBox.TextChanged += secondHandler;
                }
            }
        }

        /// <summary>
        /// Subscribes to the handler that shares its name, so edits to this box also run
        /// txtOSaggrtvaluewithoutcons562x_TextChanged. If that handler sets this box's Text to a
        /// different value, that write raises TextChanged again and re-enters the handler.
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
                EventHandler handler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
                TextBox textBox = _txtOSaggrtvaluewithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOSaggrtvaluewithoutcons562x = value;
                textBox = _txtOSaggrtvaluewithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Labels 144 through 148 are stored directly with no events.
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
        /// Belongs to the txtDividendsIncome_TextChanged group rather than to the group that shares
        /// its 562x suffix, so edits here do not run txtOSaggrtvaluewithoutcons562x_TextChanged.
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
                EventHandler handler = new EventHandler(txtDividendsIncome_TextChanged);
                TextBox textBox = _txtTot562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtTot562x = value;
                textBox = _txtTot562x;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label with no events.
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
        /// One of five boxes (txtOSPassInc, txtOSotherinterest, txtOSTaxRefund, txtOSTermDeposit
        /// and txtOSbnksaving) on txtOSbnksaving_TextChanged.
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
                EventHandler handler = new EventHandler(txtOSbnksaving_TextChanged);
                TextBox textBox = _txtOSPassInc;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOSPassInc = value;
                textBox = _txtOSPassInc;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label with no events.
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
        /// Same single-handler wiring into the txtOSbnksaving_TextChanged group.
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
                EventHandler handler = new EventHandler(txtOSbnksaving_TextChanged);
                TextBox textBox = _txtOSotherinterest;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOSotherinterest = value;
                textBox = _txtOSotherinterest;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Also wired to txtOSbnksaving_TextChanged, with one subscription per assigned box.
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
                EventHandler handler = new EventHandler(txtOSbnksaving_TextChanged);
                TextBox textBox = _txtOSTaxRefund;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOSTaxRefund = value;
                textBox = _txtOSTaxRefund;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Also wired to txtOSbnksaving_TextChanged. A null assignment only detaches it.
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
                EventHandler handler = new EventHandler(txtOSbnksaving_TextChanged);
                TextBox textBox = _txtOSTermDeposit;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOSTermDeposit = value;
                textBox = _txtOSTermDeposit;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Subscribes to the handler that shares its name, so its own edits run the same method as
        /// the other four boxes in the group.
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
                EventHandler handler = new EventHandler(txtOSbnksaving_TextChanged);
                TextBox textBox = _txtOSbnksaving;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOSbnksaving = value;
                textBox = _txtOSbnksaving;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Labels 151 through 159 below are plain stores with no events.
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

        internal virtual Label Label358
        {
            get
            {
                return _Label358;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label358 = value;
            }
        }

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
        /// Subscribes to the handler that shares its name. That handler also receives TextChanged
        /// from txtOSOthers, txtTot562x, txtInterestIncome and txtRentalIncome.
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
                EventHandler handler = new EventHandler(txtDividendsIncome_TextChanged);
                TextBox textBox = _txtDividendsIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtDividendsIncome = value;
                textBox = _txtDividendsIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label with no events.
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
        /// Wired into the txtDividendsIncome_TextChanged group.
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
                EventHandler handler = new EventHandler(txtDividendsIncome_TextChanged);
                TextBox textBox = _txtInterestIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtInterestIncome = value;
                textBox = _txtInterestIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wired into the txtDividendsIncome_TextChanged group. Replacing the box moves the one
        /// subscription to the new instance.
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
                EventHandler handler = new EventHandler(txtDividendsIncome_TextChanged);
                TextBox textBox = _txtRentalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtRentalIncome = value;
                textBox = _txtRentalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Label with no events.
        /// </summary>
        internal virtual Label Label158
        {
            get
            {
                return _Label158;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label158 = value;
            }
        }

        internal virtual Label Label159
        {
            get
            {
                return _Label159;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label159 = value;
            }
        }

        /// <summary>
        /// One of six boxes (txtOS69D, txtOS68, txtOS69, txtOS69A, txtOS69B and txtOS69C) that all
        /// route TextChanged to txtOS68_TextChanged.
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
                EventHandler handler = new EventHandler(txtOS68_TextChanged);
                TextBox textBox = _txtOS69D;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOS69D = value;
                textBox = _txtOS69D;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Subscribes the handler that shares its name twice, as txtimmovpropwithoutcons562x does
        /// with its group handler.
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
                // Because the delegates are equal, txtOS68_TextChanged runs twice for every
                // TextChanged on txtOS68 and once for changes in the other five boxes. One
                // keystroke here gives two calls.
                EventHandler firstHandler = new EventHandler(txtOS68_TextChanged);
                EventHandler secondHandler = new EventHandler(txtOS68_TextChanged);
                TextBox textBox = _txtOS68;
                if (textBox != null)
                {
                    // Two removals are needed to take off both copies. A single -= would leave one
                    // copy on the old box.
                    textBox.TextChanged -= firstHandler;
                    textBox.TextChanged -= secondHandler;
                }
                _txtOS68 = value;
                textBox = _txtOS68;
                if (textBox != null)
                {
                    textBox.TextChanged += firstHandler;
                    textBox.TextChanged += secondHandler;
                }
            }
        }

        /// <summary>
        /// Single subscription to txtOS68_TextChanged.
        /// </summary>
        internal virtual TextBox txtOS69
        {
            get
            {
                return _txtOS69;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtOS68_TextChanged);
                TextBox textBox = _txtOS69;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOS69 = value;
                textBox = _txtOS69;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Single subscription to txtOS68_TextChanged.
        /// </summary>
        internal virtual TextBox txtOS69A
        {
            get
            {
                return _txtOS69A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtOS68_TextChanged);
                TextBox textBox = _txtOS69A;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOS69A = value;
                textBox = _txtOS69A;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Single subscription to txtOS68_TextChanged.
        /// </summary>
        internal virtual TextBox txtOS69B
        {
            get
            {
                return _txtOS69B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtOS68_TextChanged);
                TextBox textBox = _txtOS69B;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOS69B = value;
                textBox = _txtOS69B;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Single subscription to txtOS68_TextChanged. This is the last box of the six in that
        /// group.
        /// </summary>
        internal virtual TextBox txtOS69C
        {
            get
            {
                return _txtOS69C;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtOS68_TextChanged);
                TextBox textBox = _txtOS69C;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOS69C = value;
                textBox = _txtOS69C;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// The only box in this group wired to txtWinningFromLotteries_TextChanged. The handler's
        /// named box is not among these properties, so here it receives events from this box alone.
        /// </summary>
        internal virtual TextBox txtOSTot115BBE
        {
            get
            {
                return _txtOSTot115BBE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtWinningFromLotteries_TextChanged);
                TextBox textBox = _txtOSTot115BBE;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOSTot115BBE = value;
                textBox = _txtOSTot115BBE;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Grid wired for Change, Leave and Enter only. It has no Advance, ButtonClicked or
        /// MouseDown handler, unlike the other grids here.
        /// </summary>
        internal virtual FpSpread sprOSSI
        {
            get
            {
                return _sprOSSI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler changeHandler = new ChangeEventHandler(sprOSSI_Change);
                EventHandler leaveHandler = new EventHandler(sprOSSI_Leave);
                EventHandler enterHandler = new EventHandler(sprOSSI_Enter);
                FpSpread spread = _sprOSSI;
                if (spread != null)
                {
                    // Change is an FpSpread event. Leave and Enter are reached through the Control
                    // cast, just as on sprOSOther.
                    spread.Change -= changeHandler;
                    ((Control)spread).Leave -= leaveHandler;
                    ((Control)spread).Enter -= enterHandler;
                }
                // Same detach, store, attach order as the other grids, so a replaced grid stops
                // sending Change, Leave and Enter into the form.
                _sprOSSI = value;
                spread = _sprOSSI;
                if (spread != null)
                {
                    spread.Change += changeHandler;
                    ((Control)spread).Leave += leaveHandler;
                    ((Control)spread).Enter += enterHandler;
                }
            }
        }

        /// <summary>
        /// Plain store with no handlers. This is the last sheet view in the group.
        /// </summary>
        internal virtual SheetView sprOSSI_Sheet1
        {
            get
            {
                return _sprOSSI_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSSI_Sheet1 = value;
            }
        }
    }
}
