/*
 * Exposes the controls of one part of this tax-return form (capital-gains spreads, deduction
 * grids, total boxes, labels, a panel and a button) through properties that stand in front of
 * private backing fields. Most setters simply store the control, but those for controls that raise
 * events first unhook the form's handlers from the old control and then hook them onto the new
 * one. Because of this, whoever builds the form must assign each control through its property, not
 * its field, or no handler will be attached. Every setter is marked Synchronized, so each
 * assignment runs under a lock on the form instance, while the getters read the field without
 * locking.
 */
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Backing fields for the properties below. Writing one of these directly skips the detach
        /// and attach steps in the matching setter, so a control stored that way raises events that
        /// no handler on this form receives.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprLTCG;
        private FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;
        private FarPoint.Win.Spread.FpSpread _sprCGSetOffLOsses;
        private FarPoint.Win.Spread.SheetView _sprCGSetOffLOsses_Sheet1;
        private System.Windows.Forms.TextBox _txtTotalCG;
        private System.Windows.Forms.Label _Label750;
        private System.Windows.Forms.Label _Label751;
        private FarPoint.Win.Spread.FpSpread _sprBPSetOff;
        private FarPoint.Win.Spread.SheetView _sprBPSetOff_Sheet1;
        private System.Windows.Forms.TextBox _txtAccumulate12;
        private System.Windows.Forms.TextBox _txtAccumulate11;
        private System.Windows.Forms.TextBox _txtAccumulate4;
        private System.Windows.Forms.TextBox _txtAccumulate10;
        private System.Windows.Forms.TextBox _txtAccumulate13;
        private System.Windows.Forms.TextBox _txtPurposeOfContribution;
        private System.Windows.Forms.Label _Label757;
        private System.Windows.Forms.TextBox _txtTotalLTCG;
        private System.Windows.Forms.Label _Label758;
        private System.Windows.Forms.Label _Label759;
        private System.Windows.Forms.TextBox _txtTotalDeduction54GA;
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54GA;
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54GA_Sheet1;
        private System.Windows.Forms.Label _Label761;
        private System.Windows.Forms.TextBox _txtTotalDeduction54G;
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54G;
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54G_Sheet1;
        private System.Windows.Forms.Label _Label762;
        private System.Windows.Forms.TextBox _txtTotalDeduction54EC;
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54EC_Sheet1;
        private System.Windows.Forms.Label _Label764;
        private System.Windows.Forms.TextBox _txtTotalDeduction54D;
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54D;
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54D_Sheet1;
        private System.Windows.Forms.Label _Label765;
        private System.Windows.Forms.Label _Label768;
        private System.Windows.Forms.TextBox _txtTotalDeductClaim;
        private System.Windows.Forms.Panel _pnlLTCG9;
        private System.Windows.Forms.TextBox _txtLTCGSpecialRateIndiaDTAA;
        private System.Windows.Forms.Label _Label769;
        private System.Windows.Forms.TextBox _txtLTCGNotChargeableTaxDTAA;
        private System.Windows.Forms.Label _Label770;
        private System.Windows.Forms.TextBox _txtTotalLTCGDTAA;
        private System.Windows.Forms.Label _Label771;
        private System.Windows.Forms.Button _btnLTCG9;
        private FarPoint.Win.Spread.FpSpread _sprDeduct9;
        private FarPoint.Win.Spread.SheetView _sprDeduct9_Sheet1;
        private System.Windows.Forms.TextBox _txtTISTCGDTAA;
        private System.Windows.Forms.TextBox _txtTISTCGApp;
        private System.Windows.Forms.TextBox _txtTISTCG30Per;
        private System.Windows.Forms.TextBox _txtTISTCG15Per;
        private System.Windows.Forms.Label _Label782;
        private System.Windows.Forms.Label _Label781;
        private System.Windows.Forms.Label _Label780;
        private System.Windows.Forms.Label _Label779;
        private System.Windows.Forms.TextBox _txtTILTCGDTAA;
        private System.Windows.Forms.Label _Label785;

        /// <summary>
        /// Wraps the long-term capital gains spread and ties two of its events, Change and
        /// ButtonClicked, to sprLTCG_Change and sprLTCG_ButtonClicked.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
        {
            get { return _sprLTCG; }
            // With MethodImplOptions.Synchronized on an instance member, the runtime takes a lock
            // on the form object for the whole setter. Two threads assigning at once therefore
            // cannot interleave the unhook, store and hook steps. The getter above carries no such
            // attribute and does not take the lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Unhooking comes before the field is overwritten, while the old control can still
                // be reached. If the same spread is assigned twice, it is unhooked and hooked
                // again, so it ends with exactly one subscription per handler rather than two.
                // Assigning null only unhooks.
                if (_sprLTCG != null)
                {
                    _sprLTCG.Change -= sprLTCG_Change;
                    _sprLTCG.ButtonClicked -= sprLTCG_ButtonClicked;
                }
                // From this point the field points at the new spread, which may be null. The null
                // check below keeps `+=` from being applied to a missing control.
                _sprLTCG = value;
                if (_sprLTCG != null)
                {
                    // Both handlers are attached only after the field is set. Any Change or
                    // ButtonClicked raised by this spread from now on reaches the form. Events
                    // raised before this assignment went to no handler.
                    _sprLTCG.Change += sprLTCG_Change;
                    _sprLTCG.ButtonClicked += sprLTCG_ButtonClicked;
                }
            }
        }

        /// <summary>
        /// Holds the sheet that belongs to sprLTCG. No event wiring is done here; the setter stores
        /// the reference under the same instance lock as the others.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
        {
            get { return _sprLTCG_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprLTCG_Sheet1 = value; }
        }

        /// <summary>
        /// Wraps the spread for capital-gain set-off of losses and ties only its Change event to
        /// sprCGSetOffLOsses_Change, using the same unhook-store-hook order as sprLTCG.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
        {
            get { return _sprCGSetOffLOsses; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprCGSetOffLOsses != null)
                {
                    // The old spread loses its handler before being replaced. Without this line, a
                    // discarded spread would keep calling sprCGSetOffLOsses_Change, and the form
                    // would stay reachable through that spread.
                    _sprCGSetOffLOsses.Change -= sprCGSetOffLOsses_Change;
                }
                _sprCGSetOffLOsses = value;
                if (_sprCGSetOffLOsses != null)
                {
                    _sprCGSetOffLOsses.Change += sprCGSetOffLOsses_Change;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprCGSetOffLOsses; a plain store with no events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
        {
            get { return _sprCGSetOffLOsses_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprCGSetOffLOsses_Sheet1 = value; }
        }

        /// <summary>
        /// The total capital gains box is the only plain TextBox in this group that is wired here
        /// before the TIS boxes below. Its TextChanged event goes to txtTotalCG_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalCG
        {
            get { return _txtTotalCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalCG != null)
                {
                    _txtTotalCG.TextChanged -= txtTotalCG_TextChanged;
                }
                _txtTotalCG = value;
                if (_txtTotalCG != null)
                {
                    // The handler is attached only after assignment, so text placed in this box
                    // before it is stored through the property does not raise
                    // txtTotalCG_TextChanged here.
                    _txtTotalCG.TextChanged += txtTotalCG_TextChanged;
                }
            }
        }

        /// <summary>
        /// Labels carry no event wiring. Their setters only store the reference under the instance
        /// lock.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label750
        {
            get { return _Label750; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label750 = value; }
        }

        internal virtual System.Windows.Forms.Label Label751
        {
            get { return _Label751; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label751 = value; }
        }

        /// <summary>
        /// Unlike the other FpSpread properties in this class, this setter attaches no handler.
        /// Edits in this spread raise no event that this property routes to the form.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
        {
            get { return _sprBPSetOff; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBPSetOff = value; }
        }

        /// <summary>
        /// Sheet reference for sprBPSetOff; a plain store.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
        {
            get { return _sprBPSetOff_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBPSetOff_Sheet1 = value; }
        }

        /// <summary>
        /// The txtAccumulate boxes are plain stores with no TextChanged wiring, so editing them
        /// triggers nothing through these properties.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAccumulate12
        {
            get { return _txtAccumulate12; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAccumulate12 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate11
        {
            get { return _txtAccumulate11; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAccumulate11 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate4
        {
            get { return _txtAccumulate4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAccumulate4 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate10
        {
            get { return _txtAccumulate10; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAccumulate10 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate13
        {
            get { return _txtAccumulate13; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAccumulate13 = value; }
        }

        /// <summary>
        /// This is the only property in this class declared public rather than internal, so it can
        /// be reached from outside the assembly. Its setter is still a plain store.
        /// </summary>
        public virtual System.Windows.Forms.TextBox txtPurposeOfContribution
        {
            get { return _txtPurposeOfContribution; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtPurposeOfContribution = value; }
        }

        internal virtual System.Windows.Forms.Label Label757
        {
            get { return _Label757; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label757 = value; }
        }

        /// <summary>
        /// Total long-term capital gains box; a plain store with no event hooked here.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalLTCG
        {
            get { return _txtTotalLTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalLTCG = value; }
        }

        internal virtual System.Windows.Forms.Label Label758
        {
            get { return _Label758; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label758 = value; }
        }

        internal virtual System.Windows.Forms.Label Label759
        {
            get { return _Label759; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label759 = value; }
        }

        /// <summary>
        /// The 54GA total box gets no handler of its own. Only the spread below,
        /// sprCGDeduction54GA, is wired to events.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54GA
        {
            get { return _txtTotalDeduction54GA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalDeduction54GA = value; }
        }

        /// <summary>
        /// Wraps the 54GA deduction spread and ties two events, Change and Advance, to
        /// sprCGDeduction54GA_Change and sprCGDeduction54GA_Advance.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54GA
        {
            get { return _sprCGDeduction54GA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprCGDeduction54GA != null)
                {
                    // Both handlers are removed from the old spread before either is added to the
                    // new one. A spread that is swapped out never keeps one handler while losing
                    // the other.
                    _sprCGDeduction54GA.Change -= sprCGDeduction54GA_Change;
                    _sprCGDeduction54GA.Advance -= sprCGDeduction54GA_Advance;
                }
                _sprCGDeduction54GA = value;
                if (_sprCGDeduction54GA != null)
                {
                    _sprCGDeduction54GA.Change += sprCGDeduction54GA_Change;
                    _sprCGDeduction54GA.Advance += sprCGDeduction54GA_Advance;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprCGDeduction54GA; no events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54GA_Sheet1
        {
            get { return _sprCGDeduction54GA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprCGDeduction54GA_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label761
        {
            get { return _Label761; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label761 = value; }
        }

        /// <summary>
        /// The 54G total box is stored with no handler, just like the 54GA total above.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54G
        {
            get { return _txtTotalDeduction54G; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalDeduction54G = value; }
        }

        /// <summary>
        /// The 54G spread follows the same two-event pattern as 54GA. Its Change and Advance events
        /// go to their own 54G-named handlers, so the two grids never share a handler.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54G
        {
            get { return _sprCGDeduction54G; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprCGDeduction54G != null)
                {
                    _sprCGDeduction54G.Change -= sprCGDeduction54G_Change;
                    _sprCGDeduction54G.Advance -= sprCGDeduction54G_Advance;
                }
                // The store sits between the two blocks. Moving it above the unhook block would
                // leave the old spread subscribed, and the form would no longer hold a reference
                // to it.
                _sprCGDeduction54G = value;
                if (_sprCGDeduction54G != null)
                {
                    _sprCGDeduction54G.Change += sprCGDeduction54G_Change;
                    _sprCGDeduction54G.Advance += sprCGDeduction54G_Advance;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprCGDeduction54G; a plain store.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54G_Sheet1
        {
            get { return _sprCGDeduction54G_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprCGDeduction54G_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label762
        {
            get { return _Label762; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label762 = value; }
        }

        /// <summary>
        /// The 54EC total box is a plain store with no handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54EC
        {
            get { return _txtTotalDeduction54EC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalDeduction54EC = value; }
        }

        /// <summary>
        /// The 54EC spread is wired to sprCGDeduction54EC_Change and sprCGDeduction54EC_Advance.
        /// Each of the four deduction spreads (54GA, 54G, 54EC, 54D) has its own pair of handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
        {
            get { return _sprCGDeduction54EC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprCGDeduction54EC != null)
                {
                    _sprCGDeduction54EC.Change -= sprCGDeduction54EC_Change;
                    _sprCGDeduction54EC.Advance -= sprCGDeduction54EC_Advance;
                }
                _sprCGDeduction54EC = value;
                if (_sprCGDeduction54EC != null)
                {
                    _sprCGDeduction54EC.Change += sprCGDeduction54EC_Change;
                    _sprCGDeduction54EC.Advance += sprCGDeduction54EC_Advance;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprCGDeduction54EC.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1
        {
            get { return _sprCGDeduction54EC_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprCGDeduction54EC_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label764
        {
            get { return _Label764; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label764 = value; }
        }

        /// <summary>
        /// The 54D total box is a plain store with no handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54D
        {
            get { return _txtTotalDeduction54D; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalDeduction54D = value; }
        }

        /// <summary>
        /// The 54D spread is the last of the four deduction grids and is wired the same way: Change
        /// to sprCGDeduction54D_Change and Advance to sprCGDeduction54D_Advance.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54D
        {
            get { return _sprCGDeduction54D; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprCGDeduction54D != null)
                {
                    _sprCGDeduction54D.Change -= sprCGDeduction54D_Change;
                    _sprCGDeduction54D.Advance -= sprCGDeduction54D_Advance;
                }
                _sprCGDeduction54D = value;
                // As in the other setters, assigning null leaves the field empty and attaches
                // nothing. A later non-null assignment still hooks both handlers, because the
                // unhook block is skipped while the field is null.
                if (_sprCGDeduction54D != null)
                {
                    _sprCGDeduction54D.Change += sprCGDeduction54D_Change;
                    _sprCGDeduction54D.Advance += sprCGDeduction54D_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54D_Sheet1
        {
            get { return _sprCGDeduction54D_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprCGDeduction54D_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label765
        {
            get { return _Label765; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label765 = value; }
        }

        /// <summary>
        /// Label768 and the total deduction claim box below are plain stores.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label768
        {
            get { return _Label768; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label768 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeductClaim
        {
            get { return _txtTotalDeductClaim; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalDeductClaim = value; }
        }

        /// <summary>
        /// The panel holds no events here; only its reference is kept under the instance lock.
        /// </summary>
        internal virtual System.Windows.Forms.Panel pnlLTCG9
        {
            get { return _pnlLTCG9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _pnlLTCG9 = value; }
        }

        /// <summary>
        /// The three DTAA boxes that follow (special rate, not chargeable, total) are plain stores.
        /// Changes to their text raise no handler through these properties.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtLTCGSpecialRateIndiaDTAA
        {
            get { return _txtLTCGSpecialRateIndiaDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtLTCGSpecialRateIndiaDTAA = value; }
        }

        internal virtual System.Windows.Forms.Label Label769
        {
            get { return _Label769; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label769 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCGNotChargeableTaxDTAA
        {
            get { return _txtLTCGNotChargeableTaxDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtLTCGNotChargeableTaxDTAA = value; }
        }

        internal virtual System.Windows.Forms.Label Label770
        {
            get { return _Label770; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label770 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalLTCGDTAA
        {
            get { return _txtTotalLTCGDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalLTCGDTAA = value; }
        }

        internal virtual System.Windows.Forms.Label Label771
        {
            get { return _Label771; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label771 = value; }
        }

        /// <summary>
        /// The button's Click event goes to btnLTCG9_Click. This is the only Button property in
        /// this class, and the only one that hooks Click.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnLTCG9
        {
            get { return _btnLTCG9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnLTCG9 != null)
                {
                    // Unhooking Click from the old button keeps one press from running
                    // btnLTCG9_Click through a button that has already been replaced.
                    _btnLTCG9.Click -= btnLTCG9_Click;
                }
                _btnLTCG9 = value;
                if (_btnLTCG9 != null)
                {
                    _btnLTCG9.Click += btnLTCG9_Click;
                }
            }
        }

        /// <summary>
        /// This spread is wired only to ComboCloseUp, which goes to sprDeduct9_ComboCloseUp. Its
        /// Change and Advance events get no handler here, unlike the deduction spreads above.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9
        {
            get { return _sprDeduct9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprDeduct9 != null)
                {
                    _sprDeduct9.ComboCloseUp -= sprDeduct9_ComboCloseUp;
                }
                _sprDeduct9 = value;
                if (_sprDeduct9 != null)
                {
                    _sprDeduct9.ComboCloseUp += sprDeduct9_ComboCloseUp;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprDeduct9; a plain store.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1
        {
            get { return _sprDeduct9_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprDeduct9_Sheet1 = value; }
        }

        /// <summary>
        /// This box does not get a handler named after itself. Its TextChanged goes to
        /// txtTISTCG30Per_TextChanged, the same method used by txtTISTCGApp, txtTISTCG30Per and
        /// txtTISTCG15Per. Typing in any of those four boxes runs that one method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTISTCGDTAA
        {
            get { return _txtTISTCGDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTISTCGDTAA != null)
                {
                    // The shared handler is detached from just this box. The other three boxes
                    // keep their own subscriptions, because each one is unhooked only in its own
                    // setter.
                    _txtTISTCGDTAA.TextChanged -= txtTISTCG30Per_TextChanged;
                }
                _txtTISTCGDTAA = value;
                if (_txtTISTCGDTAA != null)
                {
                    _txtTISTCGDTAA.TextChanged += txtTISTCG30Per_TextChanged;
                }
            }
        }

        /// <summary>
        /// The second of the four boxes sharing txtTISTCG30Per_TextChanged. Renaming or replacing
        /// that handler means changing all four setters together, or some of the boxes stop
        /// triggering it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTISTCGApp
        {
            get { return _txtTISTCGApp; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTISTCGApp != null)
                {
                    _txtTISTCGApp.TextChanged -= txtTISTCG30Per_TextChanged;
                }
                _txtTISTCGApp = value;
                if (_txtTISTCGApp != null)
                {
                    _txtTISTCGApp.TextChanged += txtTISTCG30Per_TextChanged;
                }
            }
        }

        /// <summary>
        /// The box whose name matches the shared handler. Its wiring is the same as that of its
        /// three siblings, so nothing here marks it as the primary source of the event.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTISTCG30Per
        {
            get { return _txtTISTCG30Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTISTCG30Per != null)
                {
                    _txtTISTCG30Per.TextChanged -= txtTISTCG30Per_TextChanged;
                }
                _txtTISTCG30Per = value;
                if (_txtTISTCG30Per != null)
                {
                    _txtTISTCG30Per.TextChanged += txtTISTCG30Per_TextChanged;
                }
            }
        }

        /// <summary>
        /// The fourth box on txtTISTCG30Per_TextChanged. If it is assigned the same instance as
        /// another of the four, that instance gets two subscriptions, one from each setter, and the
        /// handler runs twice per change.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTISTCG15Per
        {
            get { return _txtTISTCG15Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTISTCG15Per != null)
                {
                    _txtTISTCG15Per.TextChanged -= txtTISTCG30Per_TextChanged;
                }
                _txtTISTCG15Per = value;
                if (_txtTISTCG15Per != null)
                {
                    _txtTISTCG15Per.TextChanged += txtTISTCG30Per_TextChanged;
                }
            }
        }

        /// <summary>
        /// Labels 782 down to 779 sit beside the four TIS short-term boxes. They are plain stores
        /// with no events.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label782
        {
            get { return _Label782; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label782 = value; }
        }

        internal virtual System.Windows.Forms.Label Label781
        {
            get { return _Label781; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label781 = value; }
        }

        internal virtual System.Windows.Forms.Label Label780
        {
            get { return _Label780; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label780 = value; }
        }

        internal virtual System.Windows.Forms.Label Label779
        {
            get { return _Label779; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label779 = value; }
        }

        /// <summary>
        /// Its TextChanged goes to txtTILTCG10Per_TextChanged, a handler whose name matches no
        /// other property in this class. This is the only TextBox here wired to that method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTILTCGDTAA
        {
            get { return _txtTILTCGDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTILTCGDTAA != null)
                {
                    // Unhooking before the store means that swapping this box leaves
                    // txtTILTCG10Per_TextChanged subscribed to exactly one box, the new one.
                    _txtTILTCGDTAA.TextChanged -= txtTILTCG10Per_TextChanged;
                }
                _txtTILTCGDTAA = value;
                if (_txtTILTCGDTAA != null)
                {
                    _txtTILTCGDTAA.TextChanged += txtTILTCG10Per_TextChanged;
                }
            }
        }

        /// <summary>
        /// The last label; a plain store under the instance lock like the others.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label785
        {
            get { return _Label785; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label785 = value; }
        }
    }
}
