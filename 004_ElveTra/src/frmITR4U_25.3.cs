/*
 * Holds this form's controls in backing fields behind properties, so that assigning a control also
 * hooks its events to the form's handlers. Each setter that wires events first unsubscribes the
 * handlers from the control it is replacing, then stores the new control, then subscribes the
 * handlers to it. As a result, a replaced control no longer calls into this form. Several text
 * boxes share one handler per group, so a change in any member of a group runs the same routine.
 * Labels, sheets, total boxes, the capacity combo and the contact boxes are stored with no handler
 * attached. Every setter is marked Synchronized, so two threads cannot assign the same form's
 * controls at once.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR4U_25 : Form
    {
        /// <summary>
        /// Backing field for txtFinSundryCre. The attribute names the property that wraps it.
        /// Assign through the property rather than this field, or the TextChanged wiring is
        /// skipped.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFinSundryCre")]
        private TextBox _txtFinSundryCre;

        /// <summary>
        /// Backing field for txtFinLia. Its property wires it to the same handler as
        /// txtFinSundryCre and txtFinPartner.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFinLia")]
        private TextBox _txtFinLia;

        /// <summary>
        /// Backing field for txtFinTotCapi. Its property attaches no handler, so this field is
        /// storage only.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFinTotCapi")]
        private TextBox _txtFinTotCapi;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFinFixed")]
        private TextBox _txtFinFixed;

        /// <summary>
        /// Backing field for txtFinPartner, whose TextChanged handler the setters of
        /// txtFinSundryCre and txtFinLia also reuse.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFinPartner")]
        private TextBox _txtFinPartner;

        /// <summary>
        /// Label fields from Label157 down to Label92 are plain storage. Their properties only
        /// replace the reference and hook no events.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label157")]
        private Label _Label157;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label156")]
        private Label _Label156;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label155")]
        private Label _Label155;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label154")]
        private Label _Label154;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label153")]
        private Label _Label153;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label152")]
        private Label _Label152;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label151")]
        private Label _Label151;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label150")]
        private Label _Label150;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label92")]
        private Label _Label92;

        /// <summary>
        /// Backing field for txtFinInventory, one of the boxes its property wires to
        /// txtFinFixed_TextChanged along with txtFinFixed.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFinInventory")]
        private TextBox _txtFinInventory;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFinDebtors")]
        private TextBox _txtFinDebtors;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFinBankBalance")]
        private TextBox _txtFinBankBalance;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFinCash")]
        private TextBox _txtFinCash;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFinLoans")]
        private TextBox _txtFinLoans;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFinOtherAsset")]
        private TextBox _txtFinOtherAsset;

        /// <summary>
        /// Backing field for txtFinTotAsset. Like txtFinTotCapi, it gets no handler from its
        /// property.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFinTotAsset")]
        private TextBox _txtFinTotAsset;

        /// <summary>
        /// Backing field for txtGSTTot. It is stored without event wiring, unlike the sprGST grid
        /// it sits beside.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtGSTTot")]
        private TextBox _txtGSTTot;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label68")]
        private Label _Label68;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label67")]
        private Label _Label67;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label69")]
        private Label _Label69;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtExemptOth")]
        private TextBox _txtExemptOth;

        /// <summary>
        /// Backing field for the sprExemptIncome grid. Its property attaches five handlers, the
        /// most of any control in this class.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprExemptIncome")]
        private FpSpread _sprExemptIncome;

        /// <summary>
        /// Sheet of the exempt-income grid, held separately so code can reach cells without going
        /// through the FpSpread. No events are hooked on it here.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprExemptIncome_Sheet1")]
        private SheetView _sprExemptIncome_Sheet1;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label15")]
        private Label _Label15;

        /// <summary>
        /// Backing field for txtTDS26QC. It has no handler of its own, while its grid sprTDS26QC
        /// has four.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTDS26QC")]
        private TextBox _txtTDS26QC;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprTDS26QC")]
        private FpSpread _sprTDS26QC;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprTDS26QC_Sheet1")]
        private SheetView _sprTDS26QC_Sheet1;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label87")]
        private Label _Label87;

        /// <summary>
        /// txtMobCon and txtMobCon1 are held with no event wiring.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtMobCon")]
        private TextBox _txtMobCon;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtMobCon1")]
        private TextBox _txtMobCon1;

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnBussMaster")]
        private Button _btnBussMaster;

        /// <summary>
        /// Backing field for the sprGST grid. Its property hooks Change, Advance,
        /// AnnotationModeEnding and MouseDown.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprGST")]
        private FpSpread _sprGST;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprGST_Sheet1")]
        private SheetView _sprGST_Sheet1;

        /// <summary>
        /// Backing field for cboCapacity. Its property wires no selection handler, so choosing an
        /// item runs nothing through this class.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("cboCapacity")]
        private ComboBox _cboCapacity;

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnSaveToComputation")]
        private Button _btnSaveToComputation;

        /// <summary>
        /// Backing field for txtSalNet. Its property joins txtSal16iaDed, txtSal16iiDed and
        /// txtSal16iiiDed on one shared handler.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSalNet")]
        private TextBox _txtSalNet;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSal16iiDed")]
        private TextBox _txtSal16iiDed;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSal16iiiDed")]
        private TextBox _txtSal16iiiDed;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label29")]
        private Label _Label29;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label131")]
        private Label _Label131;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label132")]
        private Label _Label132;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label133")]
        private Label _Label133;

        /// <summary>
        /// txtSalLieu, txtSalAllow, txtSalPer and txtSal form a second salary group that shares
        /// txtSal_TextChanged.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSalLieu")]
        private TextBox _txtSalLieu;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSalAllow")]
        private TextBox _txtSalAllow;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSalPer")]
        private TextBox _txtSalPer;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSal16iaDed")]
        private TextBox _txtSal16iaDed;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSal")]
        private TextBox _txtSal;

        /// <summary>
        /// Property over _txtFinSundryCre. Reading returns the field as is, which is null until
        /// something assigns it. Assigning moves the txtFinPartner_TextChanged subscription from
        /// the old box to the new one.
        /// </summary>
        internal virtual TextBox txtFinSundryCre
        {
            get
            {
                return _txtFinSundryCre;
            }
            // Synchronized on an instance setter locks the form object for the whole call. The
            // unsubscribe, store and subscribe steps therefore cannot interleave with another
            // Synchronized setter on the same form.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on each call. The later -= still removes the earlier
                // subscription, because delegates to the same method on the same instance compare
                // equal.
                System.EventHandler value2 = new System.EventHandler(this.txtFinPartner_TextChanged);
                // The old box is null on the first assignment, so the guard skips the detach.
                // Without it, the -= would throw on a null reference.
                if (_txtFinSundryCre != null)
                {
                    // Detaching before the field is overwritten stops a box that has been swapped
                    // out from still running this form's handler when its text changes.
                    _txtFinSundryCre.TextChanged -= value2;
                }

                // The field is written between the detach and the attach. A null value therefore
                // clears the control and leaves no subscription behind.
                _txtFinSundryCre = value;
                // Example: assigning box B over box A removes the handler from A and adds it to B.
                // Assigning null then removes it from B and leaves the field null.
                if (_txtFinSundryCre != null)
                {
                    _txtFinSundryCre.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtFinLia. It uses the same replace-and-rewire pattern and handler as
        /// txtFinSundryCre, so edits here run txtFinPartner_TextChanged too.
        /// </summary>
        internal virtual TextBox txtFinLia
        {
            get
            {
                return _txtFinLia;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The handler is named after txtFinPartner but is shared by this box, so any
                // change to that method affects all three boxes in the group.
                System.EventHandler value2 = new System.EventHandler(this.txtFinPartner_TextChanged);
                if (_txtFinLia != null)
                {
                    _txtFinLia.TextChanged -= value2;
                }

                // Assigning the same box twice detaches then reattaches it, which leaves exactly
                // one subscription rather than two.
                _txtFinLia = value;
                if (_txtFinLia != null)
                {
                    _txtFinLia.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtFinTotCapi. The setter only stores the reference, so text written into
        /// this box raises nothing through this property.
        /// </summary>
        internal virtual TextBox txtFinTotCapi
        {
            get
            {
                return _txtFinTotCapi;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFinTotCapi = value;
            }
        }

        /// <summary>
        /// Property over _txtFinFixed. It heads the group of boxes sharing txtFinFixed_TextChanged:
        /// Inventory, Debtors, BankBalance, Cash, Loans and OtherAsset join it through their own
        /// setters.
        /// </summary>
        internal virtual TextBox txtFinFixed
        {
            get
            {
                return _txtFinFixed;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // One delegate serves both the detach from the old box and the attach to the new
                // one.
                System.EventHandler value2 = new System.EventHandler(this.txtFinFixed_TextChanged);
                if (_txtFinFixed != null)
                {
                    _txtFinFixed.TextChanged -= value2;
                }

                // The field changes only after the old box has lost its handler, so no event from
                // the outgoing box can reach the handler once it is replaced.
                _txtFinFixed = value;
                if (_txtFinFixed != null)
                {
                    _txtFinFixed.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtFinPartner. It is wired to its own handler, which txtFinSundryCre and
        /// txtFinLia reuse.
        /// </summary>
        internal virtual TextBox txtFinPartner
        {
            get
            {
                return _txtFinPartner;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Same shared handler as the two earlier boxes. A change in any of the three boxes
                // runs one routine.
                System.EventHandler value2 = new System.EventHandler(this.txtFinPartner_TextChanged);
                if (_txtFinPartner != null)
                {
                    _txtFinPartner.TextChanged -= value2;
                }

                _txtFinPartner = value;
                if (_txtFinPartner != null)
                {
                    // After this, text changes in the new box call txtFinPartner_TextChanged.
                    // Setting the property to null means no box in this slot calls it.
                    _txtFinPartner.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Label properties store and return a reference only. With no handler to move, replacing a
        /// label needs no detach step.
        /// </summary>
        internal virtual Label Label157
        {
            get
            {
                return _Label157;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label157 = value;
            }
        }

        /// <summary>
        /// Plain label wrapper. The Synchronized setter still takes the form lock, even with a
        /// single assignment.
        /// </summary>
        internal virtual Label Label156
        {
            get
            {
                return _Label156;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label156 = value;
            }
        }

        /// <summary>
        /// Plain label wrapper, with no event wiring and no checks. A null value is stored as is.
        /// </summary>
        internal virtual Label Label155
        {
            get
            {
                return _Label155;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }

        /// <summary>
        /// Plain label wrapper, stored without handlers.
        /// </summary>
        internal virtual Label Label154
        {
            get
            {
                return _Label154;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label154 = value;
            }
        }

        /// <summary>
        /// Plain label wrapper, stored without handlers.
        /// </summary>
        internal virtual Label Label153
        {
            get
            {
                return _Label153;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label153 = value;
            }
        }

        /// <summary>
        /// Plain label wrapper, stored without handlers.
        /// </summary>
        internal virtual Label Label152
        {
            get
            {
                return _Label152;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label152 = value;
            }
        }

        /// <summary>
        /// Plain label wrapper, stored without handlers.
        /// </summary>
        internal virtual Label Label151
        {
            get
            {
                return _Label151;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label151 = value;
            }
        }

        /// <summary>
        /// Plain label wrapper, stored without handlers.
        /// </summary>
        internal virtual Label Label150
        {
            get
            {
                return _Label150;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label150 = value;
            }
        }

        /// <summary>
        /// Plain label wrapper. It follows the same shape as the Label150–157 group above it.
        /// </summary>
        internal virtual Label Label92
        {
            get
            {
                return _Label92;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label92 = value;
            }
        }

        /// <summary>
        /// Property over _txtFinInventory, wired to txtFinFixed_TextChanged. Editing this box
        /// therefore runs the same routine as editing txtFinFixed.
        /// </summary>
        internal virtual TextBox txtFinInventory
        {
            get
            {
                return _txtFinInventory;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Reuses the txtFinFixed handler rather than one named for this box, so this box
                // has no separate reaction to its own changes.
                System.EventHandler value2 = new System.EventHandler(this.txtFinFixed_TextChanged);
                if (_txtFinInventory != null)
                {
                    _txtFinInventory.TextChanged -= value2;
                }

                _txtFinInventory = value;
                if (_txtFinInventory != null)
                {
                    _txtFinInventory.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtFinDebtors. It uses the same shared txtFinFixed_TextChanged wiring as
        /// Inventory and Cash.
        /// </summary>
        internal virtual TextBox txtFinDebtors
        {
            get
            {
                return _txtFinDebtors;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(this.txtFinFixed_TextChanged);
                // The null guard covers the first assignment, when no earlier box exists to
                // detach.
                if (_txtFinDebtors != null)
                {
                    _txtFinDebtors.TextChanged -= value2;
                }

                _txtFinDebtors = value;
                if (_txtFinDebtors != null)
                {
                    _txtFinDebtors.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtFinBankBalance, in the txtFinFixed_TextChanged group.
        /// </summary>
        internal virtual TextBox txtFinBankBalance
        {
            get
            {
                return _txtFinBankBalance;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(this.txtFinFixed_TextChanged);
                System.EventHandler value3 = new System.EventHandler(this.txtFinFixed_TextChanged);
                if (_txtFinBankBalance != null)
                {
                    _txtFinBankBalance.TextChanged -= value2;
                    _txtFinBankBalance.TextChanged -= value3;
                }

                _txtFinBankBalance = value;
                if (_txtFinBankBalance != null)
                {
                    _txtFinBankBalance.TextChanged += value2;
                    _txtFinBankBalance.TextChanged += value3;
                }
            }
        }

        /// <summary>
        /// Property over _txtFinCash, in the txtFinFixed_TextChanged group.
        /// </summary>
        internal virtual TextBox txtFinCash
        {
            get
            {
                return _txtFinCash;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(this.txtFinFixed_TextChanged);
                if (_txtFinCash != null)
                {
                    _txtFinCash.TextChanged -= value2;
                }

                // The field is set between detach and attach. Assigning null drops this box from
                // the group until another box is assigned.
                _txtFinCash = value;
                if (_txtFinCash != null)
                {
                    _txtFinCash.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtFinLoans. It is wired into the txtFinFixed_TextChanged group like Cash
        /// and Debtors.
        /// </summary>
        internal virtual TextBox txtFinLoans
        {
            get
            {
                return _txtFinLoans;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(this.txtFinFixed_TextChanged);
                if (_txtFinLoans != null)
                {
                    _txtFinLoans.TextChanged -= value2;
                }

                _txtFinLoans = value;
                if (_txtFinLoans != null)
                {
                    _txtFinLoans.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtFinOtherAsset, the last box in this file wired to
        /// txtFinFixed_TextChanged.
        /// </summary>
        internal virtual TextBox txtFinOtherAsset
        {
            get
            {
                return _txtFinOtherAsset;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(this.txtFinFixed_TextChanged);
                if (_txtFinOtherAsset != null)
                {
                    _txtFinOtherAsset.TextChanged -= value2;
                }

                _txtFinOtherAsset = value;
                if (_txtFinOtherAsset != null)
                {
                    _txtFinOtherAsset.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtFinTotAsset. It stores the reference only, so setting its text raises
        /// nothing through this property.
        /// </summary>
        internal virtual TextBox txtFinTotAsset
        {
            get
            {
                return _txtFinTotAsset;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFinTotAsset = value;
            }
        }

        /// <summary>
        /// Property over _txtGSTTot. It has no event wiring, so its value changes silently as far
        /// as this class is concerned.
        /// </summary>
        internal virtual TextBox txtGSTTot
        {
            get
            {
                return _txtGSTTot;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtGSTTot = value;
            }
        }

        /// <summary>
        /// Label68, Label67 and Label69 are plain references with no handlers.
        /// </summary>
        internal virtual Label Label68
        {
            get
            {
                return _Label68;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label68 = value;
            }
        }

        internal virtual Label Label67
        {
            get
            {
                return _Label67;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label67 = value;
            }
        }

        internal virtual Label Label69
        {
            get
            {
                return _Label69;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label69 = value;
            }
        }

        /// <summary>
        /// Property over _txtExemptOth. Unlike the sprExemptIncome grid below, this box gets no
        /// handler.
        /// </summary>
        internal virtual TextBox txtExemptOth
        {
            get
            {
                return _txtExemptOth;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtExemptOth = value;
            }
        }

        /// <summary>
        /// Property over _sprExemptIncome. It moves five subscriptions at once: Advance, Change,
        /// Enter, Leave and MouseDown.
        /// </summary>
        internal virtual FpSpread sprExemptIncome
        {
            get
            {
                return _sprExemptIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Each delegate is built once per call, so the same instances are used for both
                // the detach and the attach blocks below.
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprExemptIncome_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprExemptIncome_Change);
                System.EventHandler value4 = new System.EventHandler(this.sprExemptIncome_Enter);
                System.EventHandler value5 = new System.EventHandler(this.sprExemptIncome_Leave);
                System.Windows.Forms.MouseEventHandler value6 = new System.Windows.Forms.MouseEventHandler(this.sprExemptIncome_MouseDown);
                // All five handlers come off the outgoing grid together. Skipping any one would
                // leave the old grid calling into this form for that event.
                if (_sprExemptIncome != null)
                {
                    _sprExemptIncome.Advance -= value2;
                    _sprExemptIncome.Change -= value3;
                    _sprExemptIncome.Enter -= value4;
                    _sprExemptIncome.Leave -= value5;
                    _sprExemptIncome.MouseDown -= value6;
                }

                // The new grid is stored only after the old one is fully detached. Assigning null
                // leaves no grid and no subscriptions.
                _sprExemptIncome = value;
                if (_sprExemptIncome != null)
                {
                    // Enter and Leave are standard Control events, while Advance and Change come
                    // from the FarPoint Spread control. Each event gets exactly one handler here.
                    _sprExemptIncome.Advance += value2;
                    _sprExemptIncome.Change += value3;
                    _sprExemptIncome.Enter += value4;
                    _sprExemptIncome.Leave += value5;
                    _sprExemptIncome.MouseDown += value6;
                }
            }
        }

        /// <summary>
        /// Property over the exempt-income sheet. Replacing the sheet reference does not touch the
        /// grid's handlers, which stay on sprExemptIncome.
        /// </summary>
        internal virtual SheetView sprExemptIncome_Sheet1
        {
            get
            {
                return _sprExemptIncome_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprExemptIncome_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label wrapper, stored without handlers.
        /// </summary>
        internal virtual Label Label15
        {
            get
            {
                return _Label15;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label15 = value;
            }
        }

        /// <summary>
        /// Property over _txtTDS26QC. The setter stores only, so no change handler is attached to
        /// this box here.
        /// </summary>
        internal virtual TextBox txtTDS26QC
        {
            get
            {
                return _txtTDS26QC;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTDS26QC = value;
            }
        }

        /// <summary>
        /// Property over _sprTDS26QC. Besides Change, Advance and MouseDown, it is the only grid
        /// here that also hooks EditChange.
        /// </summary>
        internal virtual FpSpread sprTDS26QC
        {
            get
            {
                return _sprTDS26QC;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprTDS26QC_Change);
                System.Windows.Forms.MouseEventHandler value3 = new System.Windows.Forms.MouseEventHandler(this.sprTDS26QC_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value4 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprTDS26QC_Advance);
                // EditChange uses the EditorNotifyEventHandler delegate type, not
                // ChangeEventHandler, so it needs its own delegate.
                FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprTDS26QC_EditChange);
                // The guard skips detaching on the first assignment, when no earlier grid is held.
                if (_sprTDS26QC != null)
                {
                    _sprTDS26QC.Change -= value2;
                    _sprTDS26QC.MouseDown -= value3;
                    _sprTDS26QC.Advance -= value4;
                    // All four are removed before the swap, so a discarded grid stops reporting
                    // edits to this form.
                    _sprTDS26QC.EditChange -= value5;
                }

                // Field written between detach and attach, the same order every event-wiring
                // setter in this class uses.
                _sprTDS26QC = value;
                if (_sprTDS26QC != null)
                {
                    // Once attached, the four events on the new grid route to the sprTDS26QC_
                    // handlers.
                    _sprTDS26QC.Change += value2;
                    _sprTDS26QC.MouseDown += value3;
                    _sprTDS26QC.Advance += value4;
                    _sprTDS26QC.EditChange += value5;
                }
            }
        }

        /// <summary>
        /// Property over the TDS26QC sheet, stored without events.
        /// </summary>
        internal virtual SheetView sprTDS26QC_Sheet1
        {
            get
            {
                return _sprTDS26QC_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QC_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label wrapper, stored without handlers.
        /// </summary>
        internal virtual Label Label87
        {
            get
            {
                return _Label87;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label87 = value;
            }
        }

        /// <summary>
        /// Property over _txtMobCon. It is a plain reference with no handler.
        /// </summary>
        internal virtual TextBox txtMobCon
        {
            get
            {
                return _txtMobCon;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtMobCon = value;
            }
        }

        /// <summary>
        /// Property over _txtMobCon1. It is a plain reference with no handler.
        /// </summary>
        internal virtual TextBox txtMobCon1
        {
            get
            {
                return _txtMobCon1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtMobCon1 = value;
            }
        }

        /// <summary>
        /// Property over _btnBussMaster. Its Click follows the button when the property is
        /// reassigned.
        /// </summary>
        internal virtual Button btnBussMaster
        {
            get
            {
                return _btnBussMaster;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate to btnBussMaster_Click. Delegate equality lets the -= below
                // find the one added earlier.
                System.EventHandler value2 = new System.EventHandler(this.btnBussMaster_Click);
                if (_btnBussMaster != null)
                {
                    // Without this detach, a button swapped out but still on screen would keep
                    // running btnBussMaster_Click when clicked.
                    _btnBussMaster.Click -= value2;
                }

                _btnBussMaster = value;
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click += value2;
                }
            }
        }

        /// <summary>
        /// Property over _sprGST. It is the only control here that hooks AnnotationModeEnding,
        /// alongside Change, Advance and MouseDown.
        /// </summary>
        internal virtual FpSpread sprGST
        {
            get
            {
                return _sprGST;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprGST_Change);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprGST_Advance);
                // AnnotationModeEnding has its own delegate type in the Spread library, so it
                // cannot share a delegate with the others.
                FarPoint.Win.Spread.AnnotationModeEndingEventHandler value4 = new FarPoint.Win.Spread.AnnotationModeEndingEventHandler(this.sprGST_AnnotationModeEnding);
                System.Windows.Forms.MouseEventHandler value5 = new System.Windows.Forms.MouseEventHandler(this.sprGST_MouseDown);
                // All four come off the old grid before the new one is stored.
                if (_sprGST != null)
                {
                    _sprGST.Change -= value2;
                    _sprGST.Advance -= value3;
                    _sprGST.AnnotationModeEnding -= value4;
                    _sprGST.MouseDown -= value5;
                }

                // Assigning null leaves sprGST with no grid and no subscriptions until another
                // grid is assigned.
                _sprGST = value;
                if (_sprGST != null)
                {
                    // The new grid's four events now route to the sprGST_ handlers.
                    _sprGST.Change += value2;
                    _sprGST.Advance += value3;
                    _sprGST.AnnotationModeEnding += value4;
                    _sprGST.MouseDown += value5;
                }
            }
        }

        /// <summary>
        /// Property over the GST sheet. Events stay on the sprGST control, not on this sheet.
        /// </summary>
        internal virtual SheetView sprGST_Sheet1
        {
            get
            {
                return _sprGST_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprGST_Sheet1 = value;
            }
        }

        /// <summary>
        /// Property over _cboCapacity. It only stores the reference, so selection changes raise
        /// nothing through this property.
        /// </summary>
        internal virtual ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacity = value;
            }
        }

        /// <summary>
        /// Property over _btnSaveToComputation. Replacing the button moves its Click subscription
        /// to the new one.
        /// </summary>
        internal virtual Button btnSaveToComputation
        {
            get
            {
                return _btnSaveToComputation;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // One delegate instance serves both the removal from the old button and the
                // addition to the new one.
                System.EventHandler value2 = new System.EventHandler(this.btnSaveToComputation_Click);
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click -= value2;
                }

                // Stored after the old button is detached. A null value leaves no button wired to
                // btnSaveToComputation_Click.
                _btnSaveToComputation = value;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtSalNet. Its own edits run txtSalNet_TextChanged, the same handler as
        /// the three Ded boxes.
        /// </summary>
        internal virtual TextBox txtSalNet
        {
            get
            {
                return _txtSalNet;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // This delegate targets the handler shared by txtSal16iaDed, txtSal16iiDed and
                // txtSal16iiiDed, so all four boxes trigger one routine.
                System.EventHandler value2 = new System.EventHandler(this.txtSalNet_TextChanged);
                if (_txtSalNet != null)
                {
                    _txtSalNet.TextChanged -= value2;
                }

                _txtSalNet = value;
                if (_txtSalNet != null)
                {
                    _txtSalNet.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtSal16iiDed. It is wired to txtSalNet_TextChanged, not to a handler of
        /// its own.
        /// </summary>
        internal virtual TextBox txtSal16iiDed
        {
            get
            {
                return _txtSal16iiDed;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Editing this box runs the same routine as editing txtSalNet itself.
                System.EventHandler value2 = new System.EventHandler(this.txtSalNet_TextChanged);
                if (_txtSal16iiDed != null)
                {
                    _txtSal16iiDed.TextChanged -= value2;
                }

                _txtSal16iiDed = value;
                if (_txtSal16iiDed != null)
                {
                    _txtSal16iiDed.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtSal16iiiDed, in the txtSalNet_TextChanged group.
        /// </summary>
        internal virtual TextBox txtSal16iiiDed
        {
            get
            {
                return _txtSal16iiiDed;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(this.txtSalNet_TextChanged);
                if (_txtSal16iiiDed != null)
                {
                    _txtSal16iiiDed.TextChanged -= value2;
                }

                // Field swap between detach and attach. Reassigning the same box leaves a single
                // subscription.
                _txtSal16iiiDed = value;
                if (_txtSal16iiiDed != null)
                {
                    _txtSal16iiiDed.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Label29 and Label131 to Label133 are plain references with no handlers.
        /// </summary>
        internal virtual Label Label29
        {
            get
            {
                return _Label29;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label29 = value;
            }
        }

        internal virtual Label Label131
        {
            get
            {
                return _Label131;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label131 = value;
            }
        }

        internal virtual Label Label132
        {
            get
            {
                return _Label132;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label132 = value;
            }
        }

        internal virtual Label Label133
        {
            get
            {
                return _Label133;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label133 = value;
            }
        }

        /// <summary>
        /// Property over _txtSalLieu. It belongs to the txtSal_TextChanged group rather than the
        /// txtSalNet group.
        /// </summary>
        internal virtual TextBox txtSalLieu
        {
            get
            {
                return _txtSalLieu;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A change here runs the same handler as txtSal, txtSalAllow and txtSalPer.
                System.EventHandler value2 = new System.EventHandler(this.txtSal_TextChanged);
                if (_txtSalLieu != null)
                {
                    _txtSalLieu.TextChanged -= value2;
                }

                _txtSalLieu = value;
                if (_txtSalLieu != null)
                {
                    _txtSalLieu.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtSalAllow, wired to txtSal_TextChanged.
        /// </summary>
        internal virtual TextBox txtSalAllow
        {
            get
            {
                return _txtSalAllow;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(this.txtSal_TextChanged);
                if (_txtSalAllow != null)
                {
                    _txtSalAllow.TextChanged -= value2;
                }

                // Stored after the old box is detached. A null value removes this box from the
                // txtSal group.
                _txtSalAllow = value;
                if (_txtSalAllow != null)
                {
                    _txtSalAllow.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtSalPer, wired to txtSal_TextChanged.
        /// </summary>
        internal virtual TextBox txtSalPer
        {
            get
            {
                return _txtSalPer;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(this.txtSal_TextChanged);
                if (_txtSalPer != null)
                {
                    _txtSalPer.TextChanged -= value2;
                }

                _txtSalPer = value;
                if (_txtSalPer != null)
                {
                    _txtSalPer.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtSal16iaDed. Despite sitting among the txtSal boxes, its setter joins
        /// it to txtSalNet_TextChanged.
        /// </summary>
        internal virtual TextBox txtSal16iaDed
        {
            get
            {
                return _txtSal16iaDed;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // This is the txtSalNet handler, not txtSal, so changes here do not run
                // txtSal_TextChanged through this wiring.
                System.EventHandler value2 = new System.EventHandler(this.txtSalNet_TextChanged);
                if (_txtSal16iaDed != null)
                {
                    _txtSal16iaDed.TextChanged -= value2;
                }

                _txtSal16iaDed = value;
                if (_txtSal16iaDed != null)
                {
                    _txtSal16iaDed.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Property over _txtSal. It heads the txtSal_TextChanged group that txtSalLieu,
        /// txtSalAllow and txtSalPer join.
        /// </summary>
        internal virtual TextBox txtSal
        {
            get
            {
                return _txtSal;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The txtSal_TextChanged delegate, shared with txtSalLieu, txtSalAllow and
                // txtSalPer.
                System.EventHandler value2 = new System.EventHandler(this.txtSal_TextChanged);
                if (_txtSal != null)
                {
                    _txtSal.TextChanged -= value2;
                }

                // The field is written after detach and before attach, the same order the other
                // event-wiring setters use, so a replaced box stops calling the handler.
                _txtSal = value;
                if (_txtSal != null)
                {
                    _txtSal.TextChanged += value2;
                }
            }
        }
    }
}
