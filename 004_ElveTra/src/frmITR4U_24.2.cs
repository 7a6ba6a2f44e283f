/*
 * Holds the form's controls for financial-statement, exempt-income, TDS, GST and salary entry.
 * Each property wraps a private field, and its setter moves event subscriptions from the old
 * control to the new one, so the form's handlers follow whatever control is assigned. Related text
 * boxes share one TextChanged handler: txtFinPartner_TextChanged, txtFinFixed_TextChanged,
 * txtSal_TextChanged or txtSalNet_TextChanged. Spreads and buttons are wired the same way to their
 * own handlers. Labels, total boxes, sheet views and the capacity combo box have plain setters
 * that subscribe nothing.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR4U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Together with txtFinLia and txtFinPartner, this box routes its TextChanged event to
        /// txtFinPartner_TextChanged, so an edit in any of the three reaches that one handler. The
        /// setter first detaches the handler from the control being replaced and then attaches it
        /// to the new one. This keeps exactly one subscription on whichever box the property
        /// currently holds.
        /// </summary>
        internal virtual TextBox txtFinSundryCre
        {
            get { return this._txtFinSundryCre; }
            // Synchronized locks on the form instance for the whole setter, so two threads cannot
            // interleave the detach-assign-attach steps. The getter takes no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is kept in a local so the same target and method are named in both
                // the removal and the addition below; -= only removes a delegate that matches the
                // one added.
                EventHandler textChanged = this.txtFinPartner_TextChanged;
                // The null check lets this run on the first assignment, when no control has been
                // stored yet.
                if (this._txtFinSundryCre != null)
                {
                    // Detaching before the field is overwritten stops the outgoing box from
                    // calling back into this form. Without it, assigning the same box again would
                    // add a second subscription, and the handler would then run twice for each
                    // edit.
                    this._txtFinSundryCre.TextChanged -= textChanged;
                }
                // Null may be stored. The field is then empty and nothing is subscribed until a
                // control is assigned again.
                this._txtFinSundryCre = value;
                if (this._txtFinSundryCre != null)
                {
                    // Subscribing only after the field holds the new box means the handler can
                    // already read the current control through the property by the time it first
                    // fires.
                    this._txtFinSundryCre.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// This box is wired to txtFinPartner_TextChanged, like txtFinSundryCre and txtFinPartner.
        /// A change to how that handler reads its inputs affects all three boxes.
        /// </summary>
        internal virtual TextBox txtFinLia
        {
            get { return this._txtFinLia; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtFinPartner_TextChanged;
                if (this._txtFinLia != null)
                {
                    this._txtFinLia.TextChanged -= textChanged;
                }
                this._txtFinLia = value;
                if (this._txtFinLia != null)
                {
                    this._txtFinLia.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// No handler is wired here. Typing into this box raises nothing that this property
        /// connects, so it only stores the control reference.
        /// </summary>
        internal virtual TextBox txtFinTotCapi
        {
            get { return this._txtFinTotCapi; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._txtFinTotCapi = value; }
        }

        /// <summary>
        /// This box is one of seven that send TextChanged to txtFinFixed_TextChanged; the others
        /// are inventory, debtors, bank balance, cash, loans and other assets. txtFinTotAsset is
        /// not among them.
        /// </summary>
        internal virtual TextBox txtFinFixed
        {
            get { return this._txtFinFixed; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler comes from the same method as for the six sibling boxes, so removing
                // it here has no effect on their subscriptions.
                EventHandler textChanged = this.txtFinFixed_TextChanged;
                if (this._txtFinFixed != null)
                {
                    this._txtFinFixed.TextChanged -= textChanged;
                }
                this._txtFinFixed = value;
                if (this._txtFinFixed != null)
                {
                    this._txtFinFixed.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// This box shares txtFinPartner_TextChanged with txtFinSundryCre and txtFinLia. The setter
        /// follows the same detach, assign, attach order.
        /// </summary>
        internal virtual TextBox txtFinPartner
        {
            get { return this._txtFinPartner; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtFinPartner_TextChanged;
                if (this._txtFinPartner != null)
                {
                    this._txtFinPartner.TextChanged -= textChanged;
                }
                this._txtFinPartner = value;
                if (this._txtFinPartner != null)
                {
                    this._txtFinPartner.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// Like the other Label properties, this one has a plain setter that stores the reference
        /// and wires no events.
        /// </summary>
        internal virtual Label Label157
        {
            get { return this._Label157; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label157 = value; }
        }

        internal virtual Label Label156
        {
            get { return this._Label156; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label156 = value; }
        }

        internal virtual Label Label155
        {
            get { return this._Label155; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label155 = value; }
        }

        internal virtual Label Label154
        {
            get { return this._Label154; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label154 = value; }
        }

        internal virtual Label Label153
        {
            get { return this._Label153; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label153 = value; }
        }

        internal virtual Label Label152
        {
            get { return this._Label152; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label152 = value; }
        }

        internal virtual Label Label151
        {
            get { return this._Label151; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label151 = value; }
        }

        internal virtual Label Label150
        {
            get { return this._Label150; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label150 = value; }
        }

        internal virtual Label Label92
        {
            get { return this._Label92; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label92 = value; }
        }

        /// <summary>
        /// This box is part of the txtFinFixed_TextChanged group. Replacing the control moves the
        /// subscription and does not add a second one.
        /// </summary>
        internal virtual TextBox txtFinInventory
        {
            get { return this._txtFinInventory; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtFinFixed_TextChanged;
                if (this._txtFinInventory != null)
                {
                    this._txtFinInventory.TextChanged -= textChanged;
                }
                this._txtFinInventory = value;
                if (this._txtFinInventory != null)
                {
                    this._txtFinInventory.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// This box also feeds txtFinFixed_TextChanged. The handler is detached from the old
        /// control before the new one is stored.
        /// </summary>
        internal virtual TextBox txtFinDebtors
        {
            get { return this._txtFinDebtors; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtFinFixed_TextChanged;
                if (this._txtFinDebtors != null)
                {
                    this._txtFinDebtors.TextChanged -= textChanged;
                }
                this._txtFinDebtors = value;
                if (this._txtFinDebtors != null)
                {
                    this._txtFinDebtors.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// This box is part of the txtFinFixed_TextChanged group, but its setter works through two
        /// locals.
        /// </summary>
        internal virtual TextBox txtFinBankBalance
        {
            get { return this._txtFinBankBalance; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtFinFixed_TextChanged;
                // Both locals name txtFinFixed_TextChanged. Each += below adds a separate
                // subscription, and each -= removes one matching subscription.
                EventHandler textChangedAgain = this.txtFinFixed_TextChanged;
                if (this._txtFinBankBalance != null)
                {
                    // Removing twice pairs with the two additions further down, so replacing the
                    // control leaves no subscription on the outgoing box.
                    this._txtFinBankBalance.TextChanged -= textChanged;
                    this._txtFinBankBalance.TextChanged -= textChangedAgain;
                }
                this._txtFinBankBalance = value;
                if (this._txtFinBankBalance != null)
                {
                    // After these two lines, the new box's TextChanged list holds
                    // txtFinFixed_TextChanged twice.
                    this._txtFinBankBalance.TextChanged += textChanged;
                    this._txtFinBankBalance.TextChanged += textChangedAgain;
                }
            }
        }

        /// <summary>
        /// This box feeds txtFinFixed_TextChanged. Assigning null detaches the old box and leaves
        /// nothing subscribed.
        /// </summary>
        internal virtual TextBox txtFinCash
        {
            get { return this._txtFinCash; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtFinFixed_TextChanged;
                if (this._txtFinCash != null)
                {
                    this._txtFinCash.TextChanged -= textChanged;
                }
                this._txtFinCash = value;
                if (this._txtFinCash != null)
                {
                    this._txtFinCash.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// This box is part of the txtFinFixed_TextChanged group. It uses the same detach, assign,
        /// attach sequence as its siblings.
        /// </summary>
        internal virtual TextBox txtFinLoans
        {
            get { return this._txtFinLoans; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtFinFixed_TextChanged;
                if (this._txtFinLoans != null)
                {
                    this._txtFinLoans.TextChanged -= textChanged;
                }
                this._txtFinLoans = value;
                if (this._txtFinLoans != null)
                {
                    this._txtFinLoans.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// This is the seventh box wired to txtFinFixed_TextChanged.
        /// </summary>
        internal virtual TextBox txtFinOtherAsset
        {
            get { return this._txtFinOtherAsset; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtFinFixed_TextChanged;
                if (this._txtFinOtherAsset != null)
                {
                    this._txtFinOtherAsset.TextChanged -= textChanged;
                }
                this._txtFinOtherAsset = value;
                if (this._txtFinOtherAsset != null)
                {
                    this._txtFinOtherAsset.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// No TextChanged handler is wired here. Edits to this box do not trigger
        /// txtFinFixed_TextChanged, unlike the seven boxes above.
        /// </summary>
        internal virtual TextBox txtFinTotAsset
        {
            get { return this._txtFinTotAsset; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._txtFinTotAsset = value; }
        }

        /// <summary>
        /// This property has a plain setter and subscribes no events.
        /// </summary>
        internal virtual TextBox txtGSTTot
        {
            get { return this._txtGSTTot; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._txtGSTTot = value; }
        }

        internal virtual Label Label68
        {
            get { return this._Label68; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label68 = value; }
        }

        internal virtual Label Label67
        {
            get { return this._Label67; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label67 = value; }
        }

        internal virtual Label Label69
        {
            get { return this._Label69; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label69 = value; }
        }

        /// <summary>
        /// No handler is wired. The box is only stored.
        /// </summary>
        internal virtual TextBox txtExemptOth
        {
            get { return this._txtExemptOth; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._txtExemptOth = value; }
        }

        /// <summary>
        /// The setter wires five events of this spread to form handlers: Advance and Change from
        /// the spread itself, and Enter, Leave and MouseDown from its Control base. All five are
        /// moved together when the spread is replaced.
        /// </summary>
        internal virtual FpSpread sprExemptIncome
        {
            get { return this._sprExemptIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All five delegates are built before any change is made, so the removal and
                // addition blocks use the same set.
                AdvanceEventHandler advance = this.sprExemptIncome_Advance;
                ChangeEventHandler change = this.sprExemptIncome_Change;
                EventHandler enter = this.sprExemptIncome_Enter;
                EventHandler leave = this.sprExemptIncome_Leave;
                MouseEventHandler mouseDown = this.sprExemptIncome_MouseDown;
                // Every handler is detached from the outgoing spread before the field changes.
                // Otherwise, the old instance would keep calling these handlers.
                if (this._sprExemptIncome != null)
                {
                    this._sprExemptIncome.Advance -= advance;
                    this._sprExemptIncome.Change -= change;
                    ((Control)this._sprExemptIncome).Enter -= enter;
                    ((Control)this._sprExemptIncome).Leave -= leave;
                    ((Control)this._sprExemptIncome).MouseDown -= mouseDown;
                }
                this._sprExemptIncome = value;
                // Attachment happens only for a non-null spread. Assigning null clears all five
                // subscriptions and adds none.
                if (this._sprExemptIncome != null)
                {
                    this._sprExemptIncome.Advance += advance;
                    this._sprExemptIncome.Change += change;
                    ((Control)this._sprExemptIncome).Enter += enter;
                    ((Control)this._sprExemptIncome).Leave += leave;
                    ((Control)this._sprExemptIncome).MouseDown += mouseDown;
                }
            }
        }

        /// <summary>
        /// The sheet view is stored without any event wiring. Its events, if any, are not connected
        /// by this property.
        /// </summary>
        internal virtual SheetView sprExemptIncome_Sheet1
        {
            get { return this._sprExemptIncome_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._sprExemptIncome_Sheet1 = value; }
        }

        internal virtual Label Label15
        {
            get { return this._Label15; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label15 = value; }
        }

        internal virtual TextBox txtTDS26QC
        {
            get { return this._txtTDS26QC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._txtTDS26QC = value; }
        }

        /// <summary>
        /// Four events are wired here: Change, Advance and EditChange from the spread, and
        /// MouseDown through the Control base. Replacing the spread moves all four.
        /// </summary>
        internal virtual FpSpread sprTDS26QC
        {
            get { return this._sprTDS26QC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler change = this.sprTDS26QC_Change;
                MouseEventHandler mouseDown = this.sprTDS26QC_MouseDown;
                AdvanceEventHandler advance = this.sprTDS26QC_Advance;
                // EditChange uses the EditorNotifyEventHandler delegate type. The handler method's
                // signature must match it, not the plain EventHandler.
                EditorNotifyEventHandler editChange = this.sprTDS26QC_EditChange;
                // The old spread is unhooked from all four events before the field is overwritten.
                if (this._sprTDS26QC != null)
                {
                    this._sprTDS26QC.Change -= change;
                    ((Control)this._sprTDS26QC).MouseDown -= mouseDown;
                    this._sprTDS26QC.Advance -= advance;
                    this._sprTDS26QC.EditChange -= editChange;
                }
                // Once this line runs, the getter returns the new spread, even though its handlers
                // are attached only in the block below.
                this._sprTDS26QC = value;
                if (this._sprTDS26QC != null)
                {
                    // The additions run in the same order as the removals, one for each delegate
                    // built above.
                    this._sprTDS26QC.Change += change;
                    ((Control)this._sprTDS26QC).MouseDown += mouseDown;
                    this._sprTDS26QC.Advance += advance;
                    this._sprTDS26QC.EditChange += editChange;
                }
            }
        }

        /// <summary>
        /// The sheet view has a plain setter and no events.
        /// </summary>
        internal virtual SheetView sprTDS26QC_Sheet1
        {
            get { return this._sprTDS26QC_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._sprTDS26QC_Sheet1 = value; }
        }

        internal virtual Label Label87
        {
            get { return this._Label87; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label87 = value; }
        }

        /// <summary>
        /// Neither mobile text box wires a handler. Both only store the control reference.
        /// </summary>
        internal virtual TextBox txtMobCon
        {
            get { return this._txtMobCon; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._txtMobCon = value; }
        }

        internal virtual TextBox txtMobCon1
        {
            get { return this._txtMobCon1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._txtMobCon1 = value; }
        }

        /// <summary>
        /// Click is routed to btnBussMaster_Click. The setter moves the subscription so that only
        /// the current button triggers it.
        /// </summary>
        internal virtual Button btnBussMaster
        {
            get { return this._btnBussMaster; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler click = this.btnBussMaster_Click;
                if (this._btnBussMaster != null)
                {
                    // Detaching first prevents a replaced button from still triggering
                    // btnBussMaster_Click.
                    this._btnBussMaster.Click -= click;
                }
                this._btnBussMaster = value;
                if (this._btnBussMaster != null)
                {
                    this._btnBussMaster.Click += click;
                }
            }
        }

        /// <summary>
        /// Four handlers are wired here: Change, Advance and AnnotationModeEnding from the spread,
        /// and MouseDown through the Control base.
        /// </summary>
        internal virtual FpSpread sprGST
        {
            get { return this._sprGST; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler change = this.sprGST_Change;
                AdvanceEventHandler advance = this.sprGST_Advance;
                // AnnotationModeEnding has its own delegate type, so sprGST_AnnotationModeEnding
                // must match that signature.
                AnnotationModeEndingEventHandler annotationModeEnding = this.sprGST_AnnotationModeEnding;
                MouseEventHandler mouseDown = this.sprGST_MouseDown;
                // All four are detached from the outgoing spread before the field changes.
                if (this._sprGST != null)
                {
                    this._sprGST.Change -= change;
                    this._sprGST.Advance -= advance;
                    this._sprGST.AnnotationModeEnding -= annotationModeEnding;
                    ((Control)this._sprGST).MouseDown -= mouseDown;
                }
                // The new spread is stored before subscribing, so the handlers see it through
                // sprGST when they fire.
                this._sprGST = value;
                if (this._sprGST != null)
                {
                    // Attachment mirrors the removal block one for one.
                    this._sprGST.Change += change;
                    this._sprGST.Advance += advance;
                    this._sprGST.AnnotationModeEnding += annotationModeEnding;
                    ((Control)this._sprGST).MouseDown += mouseDown;
                }
            }
        }

        internal virtual SheetView sprGST_Sheet1
        {
            get { return this._sprGST_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._sprGST_Sheet1 = value; }
        }

        /// <summary>
        /// No events are wired here. Changing the selection triggers nothing through this property.
        /// </summary>
        internal virtual ComboBox cboCapacity
        {
            get { return this._cboCapacity; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._cboCapacity = value; }
        }

        /// <summary>
        /// Click is routed to btnSaveToComputation_Click, using the same detach-before-assign order
        /// as the other buttons.
        /// </summary>
        internal virtual Button btnSaveToComputation
        {
            get { return this._btnSaveToComputation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler click = this.btnSaveToComputation_Click;
                if (this._btnSaveToComputation != null)
                {
                    // Without this removal, reassigning the same button would subscribe the
                    // handler twice, and one click would run it twice.
                    this._btnSaveToComputation.Click -= click;
                }
                this._btnSaveToComputation = value;
                if (this._btnSaveToComputation != null)
                {
                    this._btnSaveToComputation.Click += click;
                }
            }
        }

        /// <summary>
        /// This box and the three deduction boxes, txtSal16iaDed, txtSal16iiDed and txtSal16iiiDed,
        /// all send TextChanged to txtSalNet_TextChanged. Because this box's own event is wired
        /// too, any text set into it by code also raises that handler.
        /// </summary>
        internal virtual TextBox txtSalNet
        {
            get { return this._txtSalNet; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtSalNet_TextChanged;
                if (this._txtSalNet != null)
                {
                    this._txtSalNet.TextChanged -= textChanged;
                }
                this._txtSalNet = value;
                if (this._txtSalNet != null)
                {
                    this._txtSalNet.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// This box is part of the txtSalNet_TextChanged group of four.
        /// </summary>
        internal virtual TextBox txtSal16iiDed
        {
            get { return this._txtSal16iiDed; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtSalNet_TextChanged;
                if (this._txtSal16iiDed != null)
                {
                    this._txtSal16iiDed.TextChanged -= textChanged;
                }
                this._txtSal16iiDed = value;
                if (this._txtSal16iiDed != null)
                {
                    this._txtSal16iiDed.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// This box is part of the txtSalNet_TextChanged group. It uses the same subscription
        /// moving as its siblings.
        /// </summary>
        internal virtual TextBox txtSal16iiiDed
        {
            get { return this._txtSal16iiiDed; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtSalNet_TextChanged;
                if (this._txtSal16iiiDed != null)
                {
                    this._txtSal16iiiDed.TextChanged -= textChanged;
                }
                this._txtSal16iiiDed = value;
                if (this._txtSal16iiiDed != null)
                {
                    this._txtSal16iiiDed.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// The Label properties in this block store references only and wire no events.
        /// </summary>
        internal virtual Label Label29
        {
            get { return this._Label29; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label29 = value; }
        }

        internal virtual Label Label131
        {
            get { return this._Label131; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label131 = value; }
        }

        internal virtual Label Label132
        {
            get { return this._Label132; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label132 = value; }
        }

        internal virtual Label Label133
        {
            get { return this._Label133; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Label133 = value; }
        }

        /// <summary>
        /// This box, txtSalAllow, txtSalPer and txtSal all route TextChanged to txtSal_TextChanged.
        /// That handler is separate from txtSalNet_TextChanged.
        /// </summary>
        internal virtual TextBox txtSalLieu
        {
            get { return this._txtSalLieu; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtSal_TextChanged;
                if (this._txtSalLieu != null)
                {
                    this._txtSalLieu.TextChanged -= textChanged;
                }
                this._txtSalLieu = value;
                if (this._txtSalLieu != null)
                {
                    this._txtSalLieu.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// This box is part of the txtSal_TextChanged group of four.
        /// </summary>
        internal virtual TextBox txtSalAllow
        {
            get { return this._txtSalAllow; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtSal_TextChanged;
                if (this._txtSalAllow != null)
                {
                    this._txtSalAllow.TextChanged -= textChanged;
                }
                this._txtSalAllow = value;
                if (this._txtSalAllow != null)
                {
                    this._txtSalAllow.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// This box is part of the txtSal_TextChanged group. The old box is detached before the new
        /// one is attached.
        /// </summary>
        internal virtual TextBox txtSalPer
        {
            get { return this._txtSalPer; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtSal_TextChanged;
                if (this._txtSalPer != null)
                {
                    this._txtSalPer.TextChanged -= textChanged;
                }
                this._txtSalPer = value;
                if (this._txtSalPer != null)
                {
                    this._txtSalPer.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// This deduction box feeds txtSalNet_TextChanged, not txtSal_TextChanged, unlike the
        /// salary boxes around it.
        /// </summary>
        internal virtual TextBox txtSal16iaDed
        {
            get { return this._txtSal16iaDed; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtSalNet_TextChanged;
                if (this._txtSal16iaDed != null)
                {
                    this._txtSal16iaDed.TextChanged -= textChanged;
                }
                this._txtSal16iaDed = value;
                if (this._txtSal16iaDed != null)
                {
                    this._txtSal16iaDed.TextChanged += textChanged;
                }
            }
        }

        /// <summary>
        /// This is the fourth box routed to txtSal_TextChanged. Assigning null leaves it
        /// unsubscribed until a box is set again.
        /// </summary>
        internal virtual TextBox txtSal
        {
            get { return this._txtSal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChanged = this.txtSal_TextChanged;
                if (this._txtSal != null)
                {
                    this._txtSal.TextChanged -= textChanged;
                }
                this._txtSal = value;
                if (this._txtSal != null)
                {
                    this._txtSal.TextChanged += textChanged;
                }
            }
        }
    }
}
