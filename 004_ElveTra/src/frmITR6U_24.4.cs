/*
 * Holds part of a Windows Forms form's child controls: FarPoint Spread grids, sheet views, panels,
 * buttons, labels and text boxes. Each control sits in a private field and is reached through an
 * internal virtual property of the same name. Getters return the field as is, and every setter
 * carries MethodImplOptions.Synchronized, which on an instance member locks the form object for
 * the whole assignment. Setters for controls whose events the form handles first unhook its
 * handlers from the previous control, then store the new one, then hook the same handlers onto it
 * if it is not null. Four deduction total text boxes share one TextChanged handler.
 */
using FarPoint.Win.Spread;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// AccessedThroughProperty records that this field is meant to be read and written through
        /// the SheetView7 property below. Every member in this part of the class follows the same
        /// pattern: a private underscore field paired with an internal virtual property.
        /// </summary>
        [AccessedThroughProperty("SheetView7")]
        private FarPoint.Win.Spread.SheetView _SheetView7;

        /// <summary>
        /// Being internal, the property is reachable from anywhere in the assembly, including the
        /// other parts of this partial class; being virtual, a derived form could override it.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView SheetView7
        {
            get
            {
                return _SheetView7;
            }

            // The setter takes the instance lock on this form, but the getter has no attribute, so
            // a read never waits for a write in progress.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A plain store with nothing hooked to it, so null or the same sheet view again is
                // kept exactly as given.
                _SheetView7 = value;
            }
        }

        /// <summary>
        /// Panel reference with no event wiring; assigning null simply clears the field.
        /// </summary>
        [AccessedThroughProperty("Panel22")]
        private System.Windows.Forms.Panel _Panel22;

        internal virtual System.Windows.Forms.Panel Panel22
        {
            get
            {
                return _Panel22;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel22 = value;
            }
        }

        /// <summary>
        /// The setter attaches no Click handler to this button, so nothing in this part of the
        /// class reacts to it being pressed.
        /// </summary>
        [AccessedThroughProperty("Button3")]
        private System.Windows.Forms.Button _Button3;

        internal virtual System.Windows.Forms.Button Button3
        {
            get
            {
                return _Button3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Button3 = value;
            }
        }

        /// <summary>
        /// Unlike sprSTCG4, sprDeduct9 and sprLTCG, this grid's setter subscribes to no events.
        /// </summary>
        [AccessedThroughProperty("FpSpread7")]
        private FarPoint.Win.Spread.FpSpread _FpSpread7;

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread7
        {
            get
            {
                return _FpSpread7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread7 = value;
            }
        }

        /// <summary>
        /// Sheet view stored as given; nothing ties it here to any particular grid.
        /// </summary>
        [AccessedThroughProperty("SheetView8")]
        private FarPoint.Win.Spread.SheetView _SheetView8;

        internal virtual FarPoint.Win.Spread.SheetView SheetView8
        {
            get
            {
                return _SheetView8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView8 = value;
            }
        }

        [AccessedThroughProperty("sprSTCG3_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSTCG3_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSTCG3_Sheet1
        {
            get
            {
                return _sprSTCG3_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG3_Sheet1 = value;
            }
        }

        /// <summary>
        /// The setter attaches no TextChanged handler to this text box.
        /// </summary>
        [AccessedThroughProperty("TextBox48")]
        private System.Windows.Forms.TextBox _TextBox48;

        internal virtual System.Windows.Forms.TextBox TextBox48
        {
            get
            {
                return _TextBox48;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox48 = value;
            }
        }

        [AccessedThroughProperty("Label354")]
        private System.Windows.Forms.Label _Label354;

        internal virtual System.Windows.Forms.Label Label354
        {
            get
            {
                return _Label354;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label354 = value;
            }
        }

        /// <summary>
        /// Another grid with a bare setter: replacing it moves no event subscriptions.
        /// </summary>
        [AccessedThroughProperty("FpSpread9")]
        private FarPoint.Win.Spread.FpSpread _FpSpread9;

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread9
        {
            get
            {
                return _FpSpread9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread9 = value;
            }
        }

        [AccessedThroughProperty("SheetView9")]
        private FarPoint.Win.Spread.SheetView _SheetView9;

        internal virtual FarPoint.Win.Spread.SheetView SheetView9
        {
            get
            {
                return _SheetView9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView9 = value;
            }
        }

        /// <summary>
        /// Of all the controls in this part of the class, this grid is wired to the most events:
        /// Advance, Change, ComboCloseUp and MouseDown.
        /// </summary>
        [AccessedThroughProperty("sprSTCG4")]
        private FarPoint.Win.Spread.FpSpread _sprSTCG4;

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4
        {
            get
            {
                return _sprSTCG4;
            }

            // Holding the form's lock across the unhook, store and rehook steps keeps two
            // concurrent assignments from interleaving and leaving a grid half wired.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The four delegates are built once, before anything changes, so the same method
                // references are used both to remove from the old grid and to add to the new one.
                // Removal with -= matches delegates by target and method, so these fresh delegates
                // still detach the earlier subscriptions.
                AdvanceEventHandler __sprSTCG4_Advance = sprSTCG4_Advance;
                ChangeEventHandler __sprSTCG4_Change = sprSTCG4_Change;
                EditorNotifyEventHandler __sprSTCG4_ComboCloseUp = sprSTCG4_ComboCloseUp;
                MouseEventHandler __sprSTCG4_MouseDown = sprSTCG4_MouseDown;
                // On the first assignment the field is still null, so there is nothing to unhook
                // and this block is skipped.
                if (_sprSTCG4 != null)
                {
                    // Unhooking before the field is overwritten means a replaced grid stops
                    // calling sprSTCG4_Advance, sprSTCG4_Change and the other two handlers.
                    // Without this step the old grid would keep firing into this form.
                    _sprSTCG4.Advance -= __sprSTCG4_Advance;
                    _sprSTCG4.Change -= __sprSTCG4_Change;
                    // The MouseDown removal that follows goes through a cast to
                    // System.Windows.Forms.Control, so it targets the MouseDown event declared on
                    // that base type.
                    _sprSTCG4.ComboCloseUp -= __sprSTCG4_ComboCloseUp;
                    ((System.Windows.Forms.Control)_sprSTCG4).MouseDown -= __sprSTCG4_MouseDown;
                }

                // The field changes between the unhook and rehook blocks, so at no point inside
                // the lock are handlers attached to both grids.
                _sprSTCG4 = value;
                // Assigning null leaves no grid and no subscriptions. Assigning the same grid
                // again removes and then re-adds each handler, so it ends up subscribed exactly
                // once rather than twice.
                if (_sprSTCG4 != null)
                {
                    // Example: replacing grid A with grid B detaches the four handlers from A
                    // above and attaches them to B here. After that, an edit in A no longer
                    // reaches sprSTCG4_Change, while an edit in B does.
                    _sprSTCG4.Advance += __sprSTCG4_Advance;
                    _sprSTCG4.Change += __sprSTCG4_Change;
                    _sprSTCG4.ComboCloseUp += __sprSTCG4_ComboCloseUp;
                    ((System.Windows.Forms.Control)_sprSTCG4).MouseDown += __sprSTCG4_MouseDown;
                }
            }
        }

        /// <summary>
        /// Panel stored as given, with no events hooked by this setter.
        /// </summary>
        [AccessedThroughProperty("pnlstcg4")]
        private System.Windows.Forms.Panel _pnlstcg4;

        internal virtual System.Windows.Forms.Panel pnlstcg4
        {
            get
            {
                return _pnlstcg4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlstcg4 = value;
            }
        }

        /// <summary>
        /// The setter attaches no handler to this total box, unlike the four per-section deduction
        /// totals further down.
        /// </summary>
        [AccessedThroughProperty("txtTotalDTA")]
        private System.Windows.Forms.TextBox _txtTotalDTA;

        internal virtual System.Windows.Forms.TextBox txtTotalDTA
        {
            get
            {
                return _txtTotalDTA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDTA = value;
            }
        }

        [AccessedThroughProperty("Label379")]
        private System.Windows.Forms.Label _Label379;

        internal virtual System.Windows.Forms.Label Label379
        {
            get
            {
                return _Label379;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label379 = value;
            }
        }

        /// <summary>
        /// Like the other total boxes without wiring, this one raises nothing into this form
        /// through its setter.
        /// </summary>
        [AccessedThroughProperty("txtTotalAmtTaxUsDTAAStcg")]
        private System.Windows.Forms.TextBox _txtTotalAmtTaxUsDTAAStcg;

        internal virtual System.Windows.Forms.TextBox txtTotalAmtTaxUsDTAAStcg
        {
            get
            {
                return _txtTotalAmtTaxUsDTAAStcg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtTaxUsDTAAStcg = value;
            }
        }

        [AccessedThroughProperty("txtTotalAmtNotTaxUsDTAAStcg")]
        private System.Windows.Forms.TextBox _txtTotalAmtNotTaxUsDTAAStcg;

        internal virtual System.Windows.Forms.TextBox txtTotalAmtNotTaxUsDTAAStcg
        {
            get
            {
                return _txtTotalAmtNotTaxUsDTAAStcg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtNotTaxUsDTAAStcg = value;
            }
        }

        [AccessedThroughProperty("Label385")]
        private System.Windows.Forms.Label _Label385;

        internal virtual System.Windows.Forms.Label Label385
        {
            get
            {
                return _Label385;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label385 = value;
            }
        }

        [AccessedThroughProperty("Label386")]
        private System.Windows.Forms.Label _Label386;

        internal virtual System.Windows.Forms.Label Label386
        {
            get
            {
                return _Label386;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label386 = value;
            }
        }

        /// <summary>
        /// Plain sheet view field; its setter neither reads nor changes any grid.
        /// </summary>
        [AccessedThroughProperty("sprSTCG4_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSTCG4_Sheet1;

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
        /// Only Click is wired for this button.
        /// </summary>
        [AccessedThroughProperty("btnSTCG4")]
        private System.Windows.Forms.Button _btnSTCG4;

        internal virtual System.Windows.Forms.Button btnSTCG4
        {
            get
            {
                return _btnSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Building the delegate once lets the same reference serve both the removal from
                // the old button and the addition to the new one.
                EventHandler __btnSTCG4_Click = btnSTCG4_Click;
                if (_btnSTCG4 != null)
                {
                    // Skipped while the field is still null, as on the first assignment.
                    _btnSTCG4.Click -= __btnSTCG4_Click;
                }

                _btnSTCG4 = value;
                if (_btnSTCG4 != null)
                {
                    // After a swap, only the new button raises btnSTCG4_Click. Reassigning the
                    // same button leaves one subscription, not two.
                    _btnSTCG4.Click += __btnSTCG4_Click;
                }
            }
        }

        [AccessedThroughProperty("pnlLTCG9")]
        private System.Windows.Forms.Panel _pnlLTCG9;

        internal virtual System.Windows.Forms.Panel pnlLTCG9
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
        /// This grid is wired to Change, MouseDown and ComboCloseUp, but not to Advance as sprSTCG4
        /// is.
        /// </summary>
        [AccessedThroughProperty("sprDeduct9")]
        private FarPoint.Win.Spread.FpSpread _sprDeduct9;

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9
        {
            get
            {
                return _sprDeduct9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All three delegates are created before either block runs, so removal and
                // addition use matching method references.
                ChangeEventHandler __sprDeduct9_Change = sprDeduct9_Change;
                MouseEventHandler __sprDeduct9_MouseDown = sprDeduct9_MouseDown;
                EditorNotifyEventHandler __sprDeduct9_ComboCloseUp = sprDeduct9_ComboCloseUp;
                if (_sprDeduct9 != null)
                {
                    // Detaching before the store keeps a replaced grid from calling
                    // sprDeduct9_Change, sprDeduct9_MouseDown or sprDeduct9_ComboCloseUp.
                    _sprDeduct9.Change -= __sprDeduct9_Change;
                    ((System.Windows.Forms.Control)_sprDeduct9).MouseDown -= __sprDeduct9_MouseDown;
                    _sprDeduct9.ComboCloseUp -= __sprDeduct9_ComboCloseUp;
                }

                // Stored between the two blocks, following the same unhook, store, rehook order as
                // the other wired grids.
                _sprDeduct9 = value;
                // A null value ends with the field cleared and all three handlers detached from
                // the previous grid.
                if (_sprDeduct9 != null)
                {
                    // The MouseDown subscription that follows uses the Control base-type event
                    // through the cast, just as sprSTCG4 does.
                    _sprDeduct9.Change += __sprDeduct9_Change;
                    ((System.Windows.Forms.Control)_sprDeduct9).MouseDown += __sprDeduct9_MouseDown;
                    _sprDeduct9.ComboCloseUp += __sprDeduct9_ComboCloseUp;
                }
            }
        }

        [AccessedThroughProperty("sprDeduct9_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDeduct9_Sheet1;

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
        /// Text box with no handler attached by its setter.
        /// </summary>
        [AccessedThroughProperty("txtTotalAmtTaxUsDTAALtcg")]
        private System.Windows.Forms.TextBox _txtTotalAmtTaxUsDTAALtcg;

        internal virtual System.Windows.Forms.TextBox txtTotalAmtTaxUsDTAALtcg
        {
            get
            {
                return _txtTotalAmtTaxUsDTAALtcg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtTaxUsDTAALtcg = value;
            }
        }

        [AccessedThroughProperty("Label387")]
        private System.Windows.Forms.Label _Label387;

        internal virtual System.Windows.Forms.Label Label387
        {
            get
            {
                return _Label387;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label387 = value;
            }
        }

        [AccessedThroughProperty("txtTotalAmtNotTaxUsDTAALtcg")]
        private System.Windows.Forms.TextBox _txtTotalAmtNotTaxUsDTAALtcg;

        internal virtual System.Windows.Forms.TextBox txtTotalAmtNotTaxUsDTAALtcg
        {
            get
            {
                return _txtTotalAmtNotTaxUsDTAALtcg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtNotTaxUsDTAALtcg = value;
            }
        }

        [AccessedThroughProperty("Label388")]
        private System.Windows.Forms.Label _Label388;

        internal virtual System.Windows.Forms.Label Label388
        {
            get
            {
                return _Label388;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label388 = value;
            }
        }

        /// <summary>
        /// Plain text box reference; the setter only stores it.
        /// </summary>
        [AccessedThroughProperty("TextBox54")]
        private System.Windows.Forms.TextBox _TextBox54;

        internal virtual System.Windows.Forms.TextBox TextBox54
        {
            get
            {
                return _TextBox54;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox54 = value;
            }
        }

        /// <summary>
        /// Only Click is wired here, following the same pattern as btnSTCG4.
        /// </summary>
        [AccessedThroughProperty("btnLTCG9")]
        private System.Windows.Forms.Button _btnLTCG9;

        internal virtual System.Windows.Forms.Button btnLTCG9
        {
            get
            {
                return _btnLTCG9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // One delegate serves both the removal from the old button and the addition to the
                // new one.
                EventHandler __btnLTCG9_Click = btnLTCG9_Click;
                if (_btnLTCG9 != null)
                {
                    _btnLTCG9.Click -= __btnLTCG9_Click;
                }

                // A null value leaves the field empty, and the previous button no longer raises
                // btnLTCG9_Click.
                _btnLTCG9 = value;
                if (_btnLTCG9 != null)
                {
                    _btnLTCG9.Click += __btnLTCG9_Click;
                }
            }
        }

        /// <summary>
        /// This grid handles Change and ButtonClicked and, unlike the others, none of the mouse,
        /// Advance or ComboCloseUp events.
        /// </summary>
        [AccessedThroughProperty("sprLTCG")]
        private FarPoint.Win.Spread.FpSpread _sprLTCG;

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
        {
            get
            {
                return _sprLTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // ButtonClicked uses EditorNotifyEventHandler, the same delegate type as
                // ComboCloseUp on sprSTCG4 and sprDeduct9, so sprLTCG_ButtonClicked receives
                // editor notification arguments.
                ChangeEventHandler __sprLTCG_Change = sprLTCG_Change;
                EditorNotifyEventHandler __sprLTCG_ButtonClicked = sprLTCG_ButtonClicked;
                if (_sprLTCG != null)
                {
                    // Both handlers are removed from the outgoing grid before the field is
                    // replaced.
                    _sprLTCG.Change -= __sprLTCG_Change;
                    _sprLTCG.ButtonClicked -= __sprLTCG_ButtonClicked;
                }

                _sprLTCG = value;
                if (_sprLTCG != null)
                {
                    // Re-adding after the store means that assigning the same grid twice still
                    // leaves exactly one Change and one ButtonClicked subscription.
                    _sprLTCG.Change += __sprLTCG_Change;
                    _sprLTCG.ButtonClicked += __sprLTCG_ButtonClicked;
                }
            }
        }

        [AccessedThroughProperty("sprLTCG_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
        {
            get
            {
                return _sprLTCG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCG_Sheet1 = value;
            }
        }

        [AccessedThroughProperty("Label143")]
        private System.Windows.Forms.Label _Label143;

        internal virtual System.Windows.Forms.Label Label143
        {
            get
            {
                return _Label143;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label143 = value;
            }
        }

        /// <summary>
        /// One of four deduction total boxes, with 54GA, 54G, 54EC and 54D, whose setters all bind
        /// the same TextChanged method.
        /// </summary>
        [AccessedThroughProperty("txtTotalDeduction54GA")]
        private System.Windows.Forms.TextBox _txtTotalDeduction54GA;

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54GA
        {
            get
            {
                return _txtTotalDeduction54GA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The local is named for this box, but it binds txtTotalDeduction54B_TextChanged,
                // the method also given to txtTotalDeduction54G, txtTotalDeduction54EC and
                // txtTotalDeduction54D. A text change in any of the four therefore runs the same
                // method.
                EventHandler __txtTotalDeduction54GA_TextChanged = txtTotalDeduction54B_TextChanged;
                if (_txtTotalDeduction54GA != null)
                {
                    // Removing before the store keeps a replaced box from invoking the shared
                    // handler.
                    _txtTotalDeduction54GA.TextChanged -= __txtTotalDeduction54GA_TextChanged;
                }

                _txtTotalDeduction54GA = value;
                if (_txtTotalDeduction54GA != null)
                {
                    // When this box's text changes, the shared handler is called with this box as
                    // the sender.
                    _txtTotalDeduction54GA.TextChanged += __txtTotalDeduction54GA_TextChanged;
                }
            }
        }

        [AccessedThroughProperty("Label78")]
        private System.Windows.Forms.Label _Label78;

        internal virtual System.Windows.Forms.Label Label78
        {
            get
            {
                return _Label78;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label78 = value;
            }
        }

        /// <summary>
        /// Only Change and Advance are hooked on this grid. The same pair of events is wired on the
        /// 54G, 54EC and 54D grids, each with its own two methods.
        /// </summary>
        [AccessedThroughProperty("sprCGDeduction54GA")]
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54GA;

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54GA
        {
            get
            {
                return _sprCGDeduction54GA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both delegates are built first, so the removal and addition in this setter refer
                // to the same methods.
                ChangeEventHandler __sprCGDeduction54GA_Change = sprCGDeduction54GA_Change;
                AdvanceEventHandler __sprCGDeduction54GA_Advance = sprCGDeduction54GA_Advance;
                if (_sprCGDeduction54GA != null)
                {
                    _sprCGDeduction54GA.Change -= __sprCGDeduction54GA_Change;
                    _sprCGDeduction54GA.Advance -= __sprCGDeduction54GA_Advance;
                }

                // Stored after the old grid is detached and before the new one is attached, so
                // only one grid is ever wired at a time.
                _sprCGDeduction54GA = value;
                if (_sprCGDeduction54GA != null)
                {
                    // A null value skips this block and leaves no Change or Advance subscription.
                    _sprCGDeduction54GA.Change += __sprCGDeduction54GA_Change;
                    _sprCGDeduction54GA.Advance += __sprCGDeduction54GA_Advance;
                }
            }
        }

        [AccessedThroughProperty("sprCGDeduction54GA_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54GA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54GA_Sheet1
        {
            get
            {
                return _sprCGDeduction54GA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54GA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Feeds the same shared TextChanged method as the 54GA box.
        /// </summary>
        [AccessedThroughProperty("txtTotalDeduction54G")]
        private System.Windows.Forms.TextBox _txtTotalDeduction54G;

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54G
        {
            get
            {
                return _txtTotalDeduction54G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The binding to txtTotalDeduction54B_TextChanged is the same as in the 54GA
                // setter; only the control differs.
                EventHandler __txtTotalDeduction54G_TextChanged = txtTotalDeduction54B_TextChanged;
                if (_txtTotalDeduction54G != null)
                {
                    _txtTotalDeduction54G.TextChanged -= __txtTotalDeduction54G_TextChanged;
                }

                // A null value detaches the shared handler from the previous box and attaches it
                // to nothing.
                _txtTotalDeduction54G = value;
                if (_txtTotalDeduction54G != null)
                {
                    _txtTotalDeduction54G.TextChanged += __txtTotalDeduction54G_TextChanged;
                }
            }
        }

        /// <summary>
        /// Wired to its own pair of methods, sprCGDeduction54G_Change and
        /// sprCGDeduction54G_Advance.
        /// </summary>
        [AccessedThroughProperty("sprCGDeduction54G")]
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54G;

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54G
        {
            get
            {
                return _sprCGDeduction54G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler __sprCGDeduction54G_Change = sprCGDeduction54G_Change;
                AdvanceEventHandler __sprCGDeduction54G_Advance = sprCGDeduction54G_Advance;
                if (_sprCGDeduction54G != null)
                {
                    // Detaches both handlers from the outgoing grid so it stops driving this form.
                    _sprCGDeduction54G.Change -= __sprCGDeduction54G_Change;
                    _sprCGDeduction54G.Advance -= __sprCGDeduction54G_Advance;
                }

                _sprCGDeduction54G = value;
                if (_sprCGDeduction54G != null)
                {
                    // Reassigning the same grid ends with exactly one subscription to each event.
                    _sprCGDeduction54G.Change += __sprCGDeduction54G_Change;
                    _sprCGDeduction54G.Advance += __sprCGDeduction54G_Advance;
                }
            }
        }

        [AccessedThroughProperty("sprCGDeduction54G_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54G_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54G_Sheet1
        {
            get
            {
                return _sprCGDeduction54G_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54G_Sheet1 = value;
            }
        }

        [AccessedThroughProperty("Label390")]
        private System.Windows.Forms.Label _Label390;

        internal virtual System.Windows.Forms.Label Label390
        {
            get
            {
                return _Label390;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label390 = value;
            }
        }

        /// <summary>
        /// Third box bound to the shared TextChanged method.
        /// </summary>
        [AccessedThroughProperty("txtTotalDeduction54EC")]
        private System.Windows.Forms.TextBox _txtTotalDeduction54EC;

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54EC
        {
            get
            {
                return _txtTotalDeduction54EC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The shared handler again; changing text in this box runs the same method as
                // changing it in the 54GA, 54G or 54D boxes.
                EventHandler __txtTotalDeduction54EC_TextChanged = txtTotalDeduction54B_TextChanged;
                if (_txtTotalDeduction54EC != null)
                {
                    _txtTotalDeduction54EC.TextChanged -= __txtTotalDeduction54EC_TextChanged;
                }

                _txtTotalDeduction54EC = value;
                if (_txtTotalDeduction54EC != null)
                {
                    _txtTotalDeduction54EC.TextChanged += __txtTotalDeduction54EC_TextChanged;
                }
            }
        }

        /// <summary>
        /// Same two-event wiring as the 54GA and 54G grids, with methods named for 54EC.
        /// </summary>
        [AccessedThroughProperty("sprCGDeduction54EC")]
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
        {
            get
            {
                return _sprCGDeduction54EC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler __sprCGDeduction54EC_Change = sprCGDeduction54EC_Change;
                AdvanceEventHandler __sprCGDeduction54EC_Advance = sprCGDeduction54EC_Advance;
                if (_sprCGDeduction54EC != null)
                {
                    // Unhook step; it is skipped on the first assignment while the field is null.
                    _sprCGDeduction54EC.Change -= __sprCGDeduction54EC_Change;
                    _sprCGDeduction54EC.Advance -= __sprCGDeduction54EC_Advance;
                }

                _sprCGDeduction54EC = value;
                if (_sprCGDeduction54EC != null)
                {
                    // Attaches only when a non-null grid was assigned.
                    _sprCGDeduction54EC.Change += __sprCGDeduction54EC_Change;
                    _sprCGDeduction54EC.Advance += __sprCGDeduction54EC_Advance;
                }
            }
        }

        [AccessedThroughProperty("sprCGDeduction54EC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54EC_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1
        {
            get
            {
                return _sprCGDeduction54EC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54EC_Sheet1 = value;
            }
        }

        [AccessedThroughProperty("Label396")]
        private System.Windows.Forms.Label _Label396;

        internal virtual System.Windows.Forms.Label Label396
        {
            get
            {
                return _Label396;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label396 = value;
            }
        }

        /// <summary>
        /// Fourth and last box in this part of the class bound to the shared TextChanged method.
        /// </summary>
        [AccessedThroughProperty("txtTotalDeduction54D")]
        private System.Windows.Forms.TextBox _txtTotalDeduction54D;

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54D
        {
            get
            {
                return _txtTotalDeduction54D;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Uses the same method reference as the 54GA, 54G and 54EC setters, so one method
                // receives changes from all four boxes.
                EventHandler __txtTotalDeduction54D_TextChanged = txtTotalDeduction54B_TextChanged;
                if (_txtTotalDeduction54D != null)
                {
                    _txtTotalDeduction54D.TextChanged -= __txtTotalDeduction54D_TextChanged;
                }

                _txtTotalDeduction54D = value;
                if (_txtTotalDeduction54D != null)
                {
                    // After a swap, only the new box notifies the shared handler.
                    _txtTotalDeduction54D.TextChanged += __txtTotalDeduction54D_TextChanged;
                }
            }
        }

        /// <summary>
        /// Wired to Change and Advance, completing the four deduction grids that share this
        /// pattern.
        /// </summary>
        [AccessedThroughProperty("sprCGDeduction54D")]
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54D;

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54D
        {
            get
            {
                return _sprCGDeduction54D;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler __sprCGDeduction54D_Change = sprCGDeduction54D_Change;
                AdvanceEventHandler __sprCGDeduction54D_Advance = sprCGDeduction54D_Advance;
                if (_sprCGDeduction54D != null)
                {
                    // Removing both handlers from the old grid keeps a replaced grid from raising
                    // sprCGDeduction54D_Change or sprCGDeduction54D_Advance.
                    _sprCGDeduction54D.Change -= __sprCGDeduction54D_Change;
                    _sprCGDeduction54D.Advance -= __sprCGDeduction54D_Advance;
                }

                _sprCGDeduction54D = value;
                if (_sprCGDeduction54D != null)
                {
                    // Subscriptions are re-added only after the store, so within the lock the new
                    // grid is wired exactly once.
                    _sprCGDeduction54D.Change += __sprCGDeduction54D_Change;
                    _sprCGDeduction54D.Advance += __sprCGDeduction54D_Advance;
                }
            }
        }

        [AccessedThroughProperty("sprCGDeduction54D_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54D_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54D_Sheet1
        {
            get
            {
                return _sprCGDeduction54D_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54D_Sheet1 = value;
            }
        }

        [AccessedThroughProperty("Label398")]
        private System.Windows.Forms.Label _Label398;

        internal virtual System.Windows.Forms.Label Label398
        {
            get
            {
                return _Label398;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label398 = value;
            }
        }

        /// <summary>
        /// Unlike the four per-section deduction boxes above, this setter attaches no handler.
        /// </summary>
        [AccessedThroughProperty("txtTotalDeductClaim")]
        private System.Windows.Forms.TextBox _txtTotalDeductClaim;

        internal virtual System.Windows.Forms.TextBox txtTotalDeductClaim
        {
            get
            {
                return _txtTotalDeductClaim;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeductClaim = value;
            }
        }

        [AccessedThroughProperty("Label391")]
        private System.Windows.Forms.Label _Label391;

        internal virtual System.Windows.Forms.Label Label391
        {
            get
            {
                return _Label391;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label391 = value;
            }
        }

        /// <summary>
        /// Stored as given; the setter hooks nothing to this text box.
        /// </summary>
        [AccessedThroughProperty("txtSchICDSTotalNegative")]
        private System.Windows.Forms.TextBox _txtSchICDSTotalNegative;

        internal virtual System.Windows.Forms.TextBox txtSchICDSTotalNegative
        {
            get
            {
                return _txtSchICDSTotalNegative;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotalNegative = value;
            }
        }

        [AccessedThroughProperty("Label266")]
        private System.Windows.Forms.Label _Label266;

        internal virtual System.Windows.Forms.Label Label266
        {
            get
            {
                return _Label266;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label266 = value;
            }
        }

        /// <summary>
        /// Last control in this part of the class; a plain store with no event wiring.
        /// </summary>
        [AccessedThroughProperty("txtSchICDSTotal")]
        private System.Windows.Forms.TextBox _txtSchICDSTotal;

        internal virtual System.Windows.Forms.TextBox txtSchICDSTotal
        {
            get
            {
                return _txtSchICDSTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotal = value;
            }
        }

    }
}
