/*
 * Keeps the form's grids, their sheets, text boxes, labels, a panel and a button in private
 * fields, and exposes each one through a property whose setter runs while holding a lock on the
 * form instance. Where a control's events are handled on this form, the setter detaches the
 * handlers from the control being replaced and attaches them to the new one. This means the
 * handlers always follow whichever instance is currently assigned, and assigning null simply
 * leaves the old control unhooked. Controls must be assigned through these properties rather than
 * the fields, or their events never reach the handlers. Four text boxes share one TextChanged
 * handler.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Formatting = Newtonsoft.Json.Formatting;

namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {
        /// <summary>
        /// Backing field for the sprLTCG property. Assigning this field directly bypasses the
        /// setter, so the grid's Change and ButtonClicked handlers would not be attached or
        /// detached.
        /// </summary>
        private FpSpread _sprLTCG;

        /// <summary>
        /// Each grid field here is paired with a SheetView field. None of the sheet setters wire
        /// events, so swapping a sheet never affects which handlers run.
        /// </summary>
        private SheetView _sprLTCG_Sheet1;

        private FpSpread _sprCGSetOffLOsses;

        private SheetView _sprCGSetOffLOsses_Sheet1;

        /// <summary>
        /// Backing field for txtTotalCG. It is the only total text box here whose property hooks a
        /// TextChanged handler. The other total boxes below are plain stores.
        /// </summary>
        private TextBox _txtTotalCG;

        private Label _Label750;

        private Label _Label751;

        /// <summary>
        /// This grid's property, unlike the other grid properties, attaches no handlers. Edits to
        /// it raise no form-level event from this wiring.
        /// </summary>
        private FpSpread _sprBPSetOff;

        private SheetView _sprBPSetOff_Sheet1;

        private TextBox _txtAccumulate12;

        private TextBox _txtAccumulate11;

        private TextBox _txtAccumulate4;

        private TextBox _txtAccumulate10;

        private TextBox _txtAccumulate13;

        private TextBox _txtPurposeOfContribution;

        private Label _Label757;

        private TextBox _txtTotalLTCG;

        private Label _Label758;

        private Label _Label759;

        private TextBox _txtTotalDeduction54GA;

        private FpSpread _sprCGDeduction54GA;

        private SheetView _sprCGDeduction54GA_Sheet1;

        private Label _Label761;

        private TextBox _txtTotalDeduction54G;

        private FpSpread _sprCGDeduction54G;

        private SheetView _sprCGDeduction54G_Sheet1;

        private Label _Label762;

        private TextBox _txtTotalDeduction54EC;

        private FpSpread _sprCGDeduction54EC;

        private SheetView _sprCGDeduction54EC_Sheet1;

        private Label _Label764;

        private TextBox _txtTotalDeduction54D;

        private FpSpread _sprCGDeduction54D;

        private SheetView _sprCGDeduction54D_Sheet1;

        private Label _Label765;

        private Label _Label768;

        private TextBox _txtTotalDeductClaim;

        /// <summary>
        /// The panel, labels and most text boxes below have setters that only store the reference.
        /// Replacing them needs no unhooking.
        /// </summary>
        private Panel _pnlLTCG9;

        private TextBox _txtLTCGSpecialRateIndiaDTAA;

        private Label _Label769;

        private TextBox _txtLTCGNotChargeableTaxDTAA;

        private Label _Label770;

        private TextBox _txtTotalLTCGDTAA;

        private Label _Label771;

        private Button _btnLTCG9;

        private FpSpread _sprDeduct9;

        private SheetView _sprDeduct9_Sheet1;

        private TextBox _txtTISTCGDTAA;

        private TextBox _txtTISTCGApp;

        private TextBox _txtTISTCG30Per;

        private TextBox _txtTISTCG15Per;

        private Label _Label782;

        private Label _Label781;

        private Label _Label780;

        private Label _Label779;

        private TextBox _txtTILTCGDTAA;

        private Label _Label785;

        /// <summary>
        /// Wraps _sprLTCG. Reading it returns the current grid, or null before assignment. Writing
        /// it moves both the Change and ButtonClicked subscriptions from the old grid to the new
        /// one.
        /// </summary>
        internal virtual FpSpread sprLTCG
        {
            get
            {
                return this._sprLTCG;
            }
            // Synchronized on an instance setter locks the form object itself. Two threads
            // assigning different form properties therefore run one after another, while the
            // getters take no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate is built on every call. Removal still works because delegates
                // with the same target object and method compare equal, so the -= below matches
                // the instance added on the earlier assignment.
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprLTCG_Change);
                EditorNotifyEventHandler value2 = new EditorNotifyEventHandler(this.sprLTCG_ButtonClicked);
                // The current grid is captured before the field is overwritten. This keeps a
                // reference to detach from. Without it, the old grid would keep calling
                // sprLTCG_Change after being replaced.
                FpSpread fpSpread = this._sprLTCG;
                if (fpSpread != null)
                {
                    // Both handlers are removed before the field changes. Example: setting grid A
                    // and then grid B leaves A with no subscriptions and B with exactly one of
                    // each.
                    fpSpread.Change -= changeEventHandler;
                    fpSpread.ButtonClicked -= value2;
                }
                // The assignment sits between detach and attach. Assigning the same grid twice
                // therefore removes and re-adds each handler, so its count stays at one instead of
                // growing to two.
                this._sprLTCG = value;
                fpSpread = this._sprLTCG;
                // Skipped when null is assigned. This lets the property be cleared without an
                // exception, and the old grid has already been unhooked above.
                if (fpSpread != null)
                {
                    fpSpread.Change += changeEventHandler;
                    fpSpread.ButtonClicked += value2;
                }
            }
        }

        /// <summary>
        /// Plain store for the sheet shown in sprLTCG. It stays independent of the grid assignment,
        /// so the two must be kept consistent by whoever assigns them.
        /// </summary>
        internal virtual SheetView sprLTCG_Sheet1
        {
            get
            {
                return this._sprLTCG_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprLTCG_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same swap pattern as sprLTCG, but only the Change event is moved between grids.
        /// </summary>
        internal virtual FpSpread sprCGSetOffLOsses
        {
            get
            {
                return this._sprCGSetOffLOsses;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This delegate binds sprCGSetOffLOsses_Change to the form instance. Each
                // assignment detaches it from the previous grid before the field changes.
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprCGSetOffLOsses_Change);
                FpSpread fpSpread = this._sprCGSetOffLOsses;
                if (fpSpread != null)
                {
                    fpSpread.Change -= changeEventHandler;
                }
                this._sprCGSetOffLOsses = value;
                fpSpread = this._sprCGSetOffLOsses;
                if (fpSpread != null)
                {
                    fpSpread.Change += changeEventHandler;
                }
            }
        }

        internal virtual SheetView sprCGSetOffLOsses_Sheet1
        {
            get
            {
                return this._sprCGSetOffLOsses_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCGSetOffLOsses_Sheet1 = value;
            }
        }

        /// <summary>
        /// Moving TextChanged with the text box means that edits made to a replaced box no longer
        /// reach txtTotalCG_TextChanged.
        /// </summary>
        internal virtual TextBox txtTotalCG
        {
            get
            {
                return this._txtTotalCG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only the TextChanged event is wired. Other events of this box are not handled
                // through this property.
                EventHandler value2 = new EventHandler(this.txtTotalCG_TextChanged);
                TextBox txtTotalCG = this._txtTotalCG;
                if (txtTotalCG != null)
                {
                    txtTotalCG.TextChanged -= value2;
                }
                // The old box was already unhooked above. If null is assigned here, the field
                // becomes null and nothing is attached afterwards.
                this._txtTotalCG = value;
                txtTotalCG = this._txtTotalCG;
                if (txtTotalCG != null)
                {
                    txtTotalCG.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label750
        {
            get
            {
                return this._Label750;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label750 = value;
            }
        }

        internal virtual Label Label751
        {
            get
            {
                return this._Label751;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label751 = value;
            }
        }

        /// <summary>
        /// Stores the grid without touching events. Changing this reference has no effect on any
        /// handler.
        /// </summary>
        internal virtual FpSpread sprBPSetOff
        {
            get
            {
                return this._sprBPSetOff;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprBPSetOff = value;
            }
        }

        internal virtual SheetView sprBPSetOff_Sheet1
        {
            get
            {
                return this._sprBPSetOff_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprBPSetOff_Sheet1 = value;
            }
        }

        /// <summary>
        /// The txtAccumulate properties only hold references. Values typed into them trigger
        /// nothing through this wiring.
        /// </summary>
        internal virtual TextBox txtAccumulate12
        {
            get
            {
                return this._txtAccumulate12;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAccumulate12 = value;
            }
        }

        internal virtual TextBox txtAccumulate11
        {
            get
            {
                return this._txtAccumulate11;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAccumulate11 = value;
            }
        }

        internal virtual TextBox txtAccumulate4
        {
            get
            {
                return this._txtAccumulate4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAccumulate4 = value;
            }
        }

        internal virtual TextBox txtAccumulate10
        {
            get
            {
                return this._txtAccumulate10;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAccumulate10 = value;
            }
        }

        internal virtual TextBox txtAccumulate13
        {
            get
            {
                return this._txtAccumulate13;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAccumulate13 = value;
            }
        }

        /// <summary>
        /// Declared public while the other control properties are internal. Code outside the
        /// assembly can read or replace this text box, and the setter still takes the form lock.
        /// </summary>
        public virtual TextBox txtPurposeOfContribution
        {
            get
            {
                return this._txtPurposeOfContribution;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtPurposeOfContribution = value;
            }
        }

        internal virtual Label Label757
        {
            get
            {
                return this._Label757;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label757 = value;
            }
        }

        /// <summary>
        /// Plain store. No handler watches this total box through its property.
        /// </summary>
        internal virtual TextBox txtTotalLTCG
        {
            get
            {
                return this._txtTotalLTCG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalLTCG = value;
            }
        }

        internal virtual Label Label758
        {
            get
            {
                return this._Label758;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label758 = value;
            }
        }

        internal virtual Label Label759
        {
            get
            {
                return this._Label759;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label759 = value;
            }
        }

        /// <summary>
        /// Plain store for the total beside the sprCGDeduction54GA grid. Nothing in these setters
        /// links the two.
        /// </summary>
        internal virtual TextBox txtTotalDeduction54GA
        {
            get
            {
                return this._txtTotalDeduction54GA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalDeduction54GA = value;
            }
        }

        /// <summary>
        /// Moves two subscriptions, Change and Advance, between the old and new grid. Both are
        /// removed together and added together, so a grid never has only one of the pair attached
        /// by this setter.
        /// </summary>
        internal virtual FpSpread sprCGDeduction54GA
        {
            get
            {
                return this._sprCGDeduction54GA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprCGDeduction54GA_Change);
                // Advance is handled only on the four deduction grids, 54GA, 54G, 54EC and 54D.
                // The other grids here do not subscribe to it.
                AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprCGDeduction54GA_Advance);
                FpSpread fpSpread = this._sprCGDeduction54GA;
                if (fpSpread != null)
                {
                    fpSpread.Change -= changeEventHandler;
                    // Removing from the captured old grid keeps a replaced grid from calling
                    // sprCGDeduction54GA_Advance. A grid that is replaced by null is still
                    // unhooked here.
                    fpSpread.Advance -= value2;
                }
                this._sprCGDeduction54GA = value;
                fpSpread = this._sprCGDeduction54GA;
                if (fpSpread != null)
                {
                    // Attached only after the field holds the new grid. Any code reading
                    // sprCGDeduction54GA during these calls already sees the new instance.
                    fpSpread.Change += changeEventHandler;
                    fpSpread.Advance += value2;
                }
            }
        }

        internal virtual SheetView sprCGDeduction54GA_Sheet1
        {
            get
            {
                return this._sprCGDeduction54GA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCGDeduction54GA_Sheet1 = value;
            }
        }

        internal virtual Label Label761
        {
            get
            {
                return this._Label761;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label761 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54G
        {
            get
            {
                return this._txtTotalDeduction54G;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalDeduction54G = value;
            }
        }

        /// <summary>
        /// Same two-event swap as the 54GA grid, bound to sprCGDeduction54G_Change and
        /// sprCGDeduction54G_Advance.
        /// </summary>
        internal virtual FpSpread sprCGDeduction54G
        {
            get
            {
                return this._sprCGDeduction54G;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each deduction grid has its own pair of handler methods. Events from one grid
                // are never routed to another grid's handlers by this wiring.
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprCGDeduction54G_Change);
                AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprCGDeduction54G_Advance);
                FpSpread fpSpread = this._sprCGDeduction54G;
                if (fpSpread != null)
                {
                    fpSpread.Change -= changeEventHandler;
                    fpSpread.Advance -= value2;
                }
                this._sprCGDeduction54G = value;
                fpSpread = this._sprCGDeduction54G;
                if (fpSpread != null)
                {
                    fpSpread.Change += changeEventHandler;
                    fpSpread.Advance += value2;
                }
            }
        }

        internal virtual SheetView sprCGDeduction54G_Sheet1
        {
            get
            {
                return this._sprCGDeduction54G_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCGDeduction54G_Sheet1 = value;
            }
        }

        internal virtual Label Label762
        {
            get
            {
                return this._Label762;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label762 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54EC
        {
            get
            {
                return this._txtTotalDeduction54EC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalDeduction54EC = value;
            }
        }

        /// <summary>
        /// Same Change and Advance swap, bound to the 54EC handlers. The total box above it is a
        /// plain store.
        /// </summary>
        internal virtual FpSpread sprCGDeduction54EC
        {
            get
            {
                return this._sprCGDeduction54EC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The order is build both delegates, detach from the old grid, store the new one,
                // then attach. Reversing the store and the detach would unhook the new grid and
                // leave the old one attached.
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprCGDeduction54EC_Change);
                AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprCGDeduction54EC_Advance);
                FpSpread fpSpread = this._sprCGDeduction54EC;
                if (fpSpread != null)
                {
                    fpSpread.Change -= changeEventHandler;
                    fpSpread.Advance -= value2;
                }
                this._sprCGDeduction54EC = value;
                fpSpread = this._sprCGDeduction54EC;
                if (fpSpread != null)
                {
                    fpSpread.Change += changeEventHandler;
                    fpSpread.Advance += value2;
                }
            }
        }

        internal virtual SheetView sprCGDeduction54EC_Sheet1
        {
            get
            {
                return this._sprCGDeduction54EC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCGDeduction54EC_Sheet1 = value;
            }
        }

        internal virtual Label Label764
        {
            get
            {
                return this._Label764;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label764 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54D
        {
            get
            {
                return this._txtTotalDeduction54D;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalDeduction54D = value;
            }
        }

        /// <summary>
        /// Last of the four deduction grids with the same two-event pattern, bound to the 54D
        /// handlers.
        /// </summary>
        internal virtual FpSpread sprCGDeduction54D
        {
            get
            {
                return this._sprCGDeduction54D;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // As in the other grids, equal delegates allow the unsubscribe to succeed even
                // though these are new delegate objects.
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(this.sprCGDeduction54D_Change);
                AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprCGDeduction54D_Advance);
                FpSpread fpSpread = this._sprCGDeduction54D;
                if (fpSpread != null)
                {
                    fpSpread.Change -= changeEventHandler;
                    fpSpread.Advance -= value2;
                }
                this._sprCGDeduction54D = value;
                fpSpread = this._sprCGDeduction54D;
                if (fpSpread != null)
                {
                    fpSpread.Change += changeEventHandler;
                    fpSpread.Advance += value2;
                }
            }
        }

        internal virtual SheetView sprCGDeduction54D_Sheet1
        {
            get
            {
                return this._sprCGDeduction54D_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCGDeduction54D_Sheet1 = value;
            }
        }

        internal virtual Label Label765
        {
            get
            {
                return this._Label765;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label765 = value;
            }
        }

        internal virtual Label Label768
        {
            get
            {
                return this._Label768;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label768 = value;
            }
        }

        /// <summary>
        /// Plain store for the total deduction box. No handler is attached here.
        /// </summary>
        internal virtual TextBox txtTotalDeductClaim
        {
            get
            {
                return this._txtTotalDeductClaim;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalDeductClaim = value;
            }
        }

        /// <summary>
        /// Plain store for the panel. Swapping it does not move any controls into or out of it.
        /// </summary>
        internal virtual Panel pnlLTCG9
        {
            get
            {
                return this._pnlLTCG9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._pnlLTCG9 = value;
            }
        }

        internal virtual TextBox txtLTCGSpecialRateIndiaDTAA
        {
            get
            {
                return this._txtLTCGSpecialRateIndiaDTAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtLTCGSpecialRateIndiaDTAA = value;
            }
        }

        internal virtual Label Label769
        {
            get
            {
                return this._Label769;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label769 = value;
            }
        }

        internal virtual TextBox txtLTCGNotChargeableTaxDTAA
        {
            get
            {
                return this._txtLTCGNotChargeableTaxDTAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtLTCGNotChargeableTaxDTAA = value;
            }
        }

        internal virtual Label Label770
        {
            get
            {
                return this._Label770;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label770 = value;
            }
        }

        internal virtual TextBox txtTotalLTCGDTAA
        {
            get
            {
                return this._txtTotalLTCGDTAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalLTCGDTAA = value;
            }
        }

        internal virtual Label Label771
        {
            get
            {
                return this._Label771;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label771 = value;
            }
        }

        /// <summary>
        /// Moves the Click subscription for btnLTCG9_Click. If the button is replaced with null,
        /// clicks on the old button no longer reach the form.
        /// </summary>
        internal virtual Button btnLTCG9
        {
            get
            {
                return this._btnLTCG9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A single Click handler is wired. The old button is captured in the local before
                // the field is overwritten.
                EventHandler value2 = new EventHandler(this.btnLTCG9_Click);
                Button btnLTCG = this._btnLTCG9;
                if (btnLTCG != null)
                {
                    btnLTCG.Click -= value2;
                }
                this._btnLTCG9 = value;
                btnLTCG = this._btnLTCG9;
                if (btnLTCG != null)
                {
                    btnLTCG.Click += value2;
                }
            }
        }

        /// <summary>
        /// Handles only ComboCloseUp on this grid, not Change. Typing into its cells raises nothing
        /// through this wiring.
        /// </summary>
        internal virtual FpSpread sprDeduct9
        {
            get
            {
                return this._sprDeduct9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Bound to sprDeduct9_ComboCloseUp. It is removed from the old grid and added to
                // the new grid, using the same order as the other setters.
                EditorNotifyEventHandler value2 = new EditorNotifyEventHandler(this.sprDeduct9_ComboCloseUp);
                FpSpread sprDeduct = this._sprDeduct9;
                if (sprDeduct != null)
                {
                    sprDeduct.ComboCloseUp -= value2;
                }
                this._sprDeduct9 = value;
                sprDeduct = this._sprDeduct9;
                if (sprDeduct != null)
                {
                    sprDeduct.ComboCloseUp += value2;
                }
            }
        }

        internal virtual SheetView sprDeduct9_Sheet1
        {
            get
            {
                return this._sprDeduct9_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDeduct9_Sheet1 = value;
            }
        }

        /// <summary>
        /// Wires this box to txtTISTCG30Per_TextChanged, the same handler used by txtTISTCGApp,
        /// txtTISTCG30Per and txtTISTCG15Per. An edit in any of the four runs that one method.
        /// </summary>
        internal virtual TextBox txtTISTCGDTAA
        {
            get
            {
                return this._txtTISTCGDTAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Because the four boxes share one method, the handler cannot tell them apart from
                // the wiring. It would have to check the sender or read all four.
                EventHandler value2 = new EventHandler(this.txtTISTCG30Per_TextChanged);
                TextBox txtTISTCGDTAA = this._txtTISTCGDTAA;
                if (txtTISTCGDTAA != null)
                {
                    txtTISTCGDTAA.TextChanged -= value2;
                }
                this._txtTISTCGDTAA = value;
                txtTISTCGDTAA = this._txtTISTCGDTAA;
                if (txtTISTCGDTAA != null)
                {
                    txtTISTCGDTAA.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Same shared-handler wiring as txtTISTCGDTAA. Replacing this box unhooks only this box,
        /// and the other three keep their subscriptions.
        /// </summary>
        internal virtual TextBox txtTISTCGApp
        {
            get
            {
                return this._txtTISTCGApp;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate equals the one held by the other three boxes. However,
                // unsubscribing affects only the event of the box it is called on.
                EventHandler value2 = new EventHandler(this.txtTISTCG30Per_TextChanged);
                TextBox txtTISTCGApp = this._txtTISTCGApp;
                if (txtTISTCGApp != null)
                {
                    txtTISTCGApp.TextChanged -= value2;
                }
                this._txtTISTCGApp = value;
                txtTISTCGApp = this._txtTISTCGApp;
                if (txtTISTCGApp != null)
                {
                    txtTISTCGApp.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// This box is the one the shared handler is named after. It is wired exactly like the
        /// other three.
        /// </summary>
        internal virtual TextBox txtTISTCG30Per
        {
            get
            {
                return this._txtTISTCG30Per;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtTISTCG30Per_TextChanged);
                TextBox txtTISTCG30Per = this._txtTISTCG30Per;
                if (txtTISTCG30Per != null)
                {
                    txtTISTCG30Per.TextChanged -= value2;
                }
                this._txtTISTCG30Per = value;
                txtTISTCG30Per = this._txtTISTCG30Per;
                if (txtTISTCG30Per != null)
                {
                    txtTISTCG30Per.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The fourth box sharing txtTISTCG30Per_TextChanged. Setting all four raises the handler
        /// once per box when each one's text changes.
        /// </summary>
        internal virtual TextBox txtTISTCG15Per
        {
            get
            {
                return this._txtTISTCG15Per;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaching from the old box before storing the new one keeps a replaced box from
                // adding an extra call to the shared handler.
                EventHandler value2 = new EventHandler(this.txtTISTCG30Per_TextChanged);
                TextBox txtTISTCG15Per = this._txtTISTCG15Per;
                if (txtTISTCG15Per != null)
                {
                    txtTISTCG15Per.TextChanged -= value2;
                }
                this._txtTISTCG15Per = value;
                txtTISTCG15Per = this._txtTISTCG15Per;
                if (txtTISTCG15Per != null)
                {
                    txtTISTCG15Per.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label782
        {
            get
            {
                return this._Label782;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label782 = value;
            }
        }

        internal virtual Label Label781
        {
            get
            {
                return this._Label781;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label781 = value;
            }
        }

        internal virtual Label Label780
        {
            get
            {
                return this._Label780;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label780 = value;
            }
        }

        internal virtual Label Label779
        {
            get
            {
                return this._Label779;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label779 = value;
            }
        }

        /// <summary>
        /// Wires this box to txtTILTCG10Per_TextChanged, a different handler from the four boxes
        /// above. Only this box is shown attached to it.
        /// </summary>
        internal virtual TextBox txtTILTCGDTAA
        {
            get
            {
                return this._txtTILTCGDTAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // If no other box subscribes, replacing this one with null leaves the handler with
                // nothing that can raise it.
                EventHandler value2 = new EventHandler(this.txtTILTCG10Per_TextChanged);
                TextBox txtTILTCGDTAA = this._txtTILTCGDTAA;
                if (txtTILTCGDTAA != null)
                {
                    txtTILTCGDTAA.TextChanged -= value2;
                }
                this._txtTILTCGDTAA = value;
                // The new box is attached after the store, the same order as every other setter,
                // so reads of the property see the new box.
                txtTILTCGDTAA = this._txtTILTCGDTAA;
                if (txtTILTCGDTAA != null)
                {
                    txtTILTCGDTAA.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain store. This is the last label field, and its setter wires nothing.
        /// </summary>
        internal virtual Label Label785
        {
            get
            {
                return this._Label785;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label785 = value;
            }
        }
    }
}
