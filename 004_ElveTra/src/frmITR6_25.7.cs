#pragma warning disable 0108, 0114, 1591, 0219
namespace ElveTra {
    using System;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System.Windows.Forms;
    using System.Runtime.CompilerServices;
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;
    using Microsoft.Office.Interop.Word;
    
    
    public partial class frmITR6_25 : System.Windows.Forms.Form {
        
        /// <summary>
        /// Plain pass-through with no event wiring, so assigning a different box here connects
        /// nothing and any reaction to its text must be subscribed somewhere else.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHPArrears {
            get {
                return this._txtHPArrears;
            }
            // On an instance member, MethodImplOptions.Synchronized makes the setter hold a lock
            // on this form object while it runs, so two setters of this form never run at once;
            // the getter takes no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._txtHPArrears = value;
            }
        }
        
        /// <summary>
        /// The setter moves three subscriptions (Advance, ButtonClicked, Change) from the old
        /// spread to the new one, so the sprSTCGLand_* handlers always follow whichever spread is
        /// stored.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand {
            get {
                return this._sprSTCGLand;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // New delegates are built on every set, yet the later -= still removes the earlier
                // subscription, because C# delegates compare equal when their target object and
                // method match.
                FarPoint.Win.Spread.AdvanceEventHandler l_AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSTCGLand_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler l_EditorNotifyEventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSTCGLand_ButtonClicked);
				FarPoint.Win.Spread.ChangeEventHandler l_ChangeEventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprSTCGLand_Change);
                // The old control is null on first assignment, so nothing is detached then;
                // assigning null detaches the old spread and attaches nothing, leaving no
                // sprSTCGLand events reaching this form.
                if ((this._sprSTCGLand != null)) {
                    this._sprSTCGLand.Advance -= l_AdvanceEventHandler1;
                    this._sprSTCGLand.ButtonClicked -= l_EditorNotifyEventHandler1;
                    this._sprSTCGLand.Change -= l_ChangeEventHandler1;
                }
                // The field is replaced only after detaching and before attaching; swapped steps
                // would detach from the new spread and leave the old one still raising events into
                // this form.
                this._sprSTCGLand = value;
                if ((this._sprSTCGLand != null)) {
                    this._sprSTCGLand.Advance += l_AdvanceEventHandler1;
                    this._sprSTCGLand.ButtonClicked += l_EditorNotifyEventHandler1;
                    this._sprSTCGLand.Change += l_ChangeEventHandler1;
                }
            }
        }
        
        /// <summary>
        /// Only stored; the handlers hang on the FpSpread, not on the sheet, so putting a different
        /// SheetView here changes no event wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1 {
            get {
                return this._sprSTCGLand_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprSTCGLand_Sheet1 = value;
            }
        }
        
        /// <summary>
        /// Same detach, store, attach sequence as sprSTCGLand, but bound to the sprLTCGLand_*
        /// methods, so the two spreads keep separate Advance, ButtonClicked and Change handling.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand {
            get {
                return this._sprLTCGLand;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler l_AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprLTCGLand_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler l_EditorNotifyEventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprLTCGLand_ButtonClicked);
				FarPoint.Win.Spread.ChangeEventHandler l_ChangeEventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprLTCGLand_Change);
                // Skipped when no spread was stored yet; after that each reassignment removes
                // exactly the three subscriptions added by the previous assignment.
                if ((this._sprLTCGLand != null)) {
                    this._sprLTCGLand.Advance -= l_AdvanceEventHandler1;
                    this._sprLTCGLand.ButtonClicked -= l_EditorNotifyEventHandler1;
                    this._sprLTCGLand.Change -= l_ChangeEventHandler1;
                }
                this._sprLTCGLand = value;
                // Subscribing only a non-null value means clearing the property to null is a valid
                // way to disconnect the long-term spread from its handlers.
                if ((this._sprLTCGLand != null)) {
                    this._sprLTCGLand.Advance += l_AdvanceEventHandler1;
                    this._sprLTCGLand.ButtonClicked += l_EditorNotifyEventHandler1;
                    this._sprLTCGLand.Change += l_ChangeEventHandler1;
                }
            }
        }
        
        /// <summary>
        /// Stores the sheet reference and nothing else; no subscriptions move with it.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1 {
            get {
                return this._sprLTCGLand_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprLTCGLand_Sheet1 = value;
            }
        }
        
        /// <summary>
        /// One of five boxes wired to txtDividendsIncome_TextChanged, with txtTot562x,
        /// txtDividendsIncome, txtInterestIncome and txtRentalIncome; the handler can tell them
        /// apart only through its sender argument.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSOthers {
            get {
                return this._txtOSOthers;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // The handler named after another box is used deliberately through this group;
                // editing any of the five boxes runs the same method once.
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtDividendsIncome_TextChanged);
				if ((this._txtOSOthers != null)) {
                    this._txtOSOthers.TextChanged -= l_TextChanged1;
                }
                this._txtOSOthers = value;
                if ((this._txtOSOthers != null)) {
                    this._txtOSOthers.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// Stored without events; setting it has no side effects beyond replacing the reference.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label175 {
            get {
                return this._Label175;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label175 = value;
            }
        }
        
        /// <summary>
        /// Carries the most subscriptions in this document: Advance, MouseDown, Enter, Leave and
        /// Change, each routed to the matching sprOSOther_* method.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOSOther {
            get {
                return this._sprOSOther;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // All five delegates are built before either branch runs, so the same instances
                // serve both the removal from the old spread and the addition to the new one.
                FarPoint.Win.Spread.AdvanceEventHandler l_AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprOSOther_Advance);
				System.Windows.Forms.MouseEventHandler l_MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprOSOther_MouseDown);
				System.EventHandler l_EventHandler1 = new System.EventHandler(this.sprOSOther_Enter);
				System.EventHandler l_EventHandler2 = new System.EventHandler(this.sprOSOther_Leave);
				FarPoint.Win.Spread.ChangeEventHandler l_ChangeEventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprOSOther_Change);
				// Casting to Control binds MouseDown, Enter and Leave to the events declared on
				// System.Windows.Forms.Control, not to any member of the same name on the spread
				// type.
				if ((this._sprOSOther != null)) {
                    this._sprOSOther.Advance -= l_AdvanceEventHandler1;
                    ((System.Windows.Forms.Control)this._sprOSOther).MouseDown -= l_MouseEventHandler1;
                    ((System.Windows.Forms.Control)this._sprOSOther).Enter -= l_EventHandler1;
                    ((System.Windows.Forms.Control)this._sprOSOther).Leave -= l_EventHandler2;
                    this._sprOSOther.Change -= l_ChangeEventHandler1;
                }
                // Between detaching and attaching, the field briefly holds the new spread with no
                // handlers on it; the setter lock keeps other synchronized setters of this form
                // out during that window.
                this._sprOSOther = value;
                if ((this._sprOSOther != null)) {
                    this._sprOSOther.Advance += l_AdvanceEventHandler1;
                    ((System.Windows.Forms.Control)this._sprOSOther).MouseDown += l_MouseEventHandler1;
                    ((System.Windows.Forms.Control)this._sprOSOther).Enter += l_EventHandler1;
                    ((System.Windows.Forms.Control)this._sprOSOther).Leave += l_EventHandler2;
                    // Change is attached last, after the focus and mouse events; the order of +=
                    // here only decides order within each separate event, not across events.
                    this._sprOSOther.Change += l_ChangeEventHandler1;
                }
            }
        }
        
        /// <summary>
        /// Plain storage of the sheet; sprOSOther's handlers stay tied to the FpSpread itself.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1 {
            get {
                return this._sprOSOther_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprOSOther_Sheet1 = value;
            }
        }
        
        /// <summary>
        /// Joins the group served by txtOSaggrtvaluewithoutcons562x_TextChanged, along with three
        /// other property boxes and the aggregate box itself, five boxes in all.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x {
            get {
                return this._txtanyotherpropinadeqcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // If the shared handler writes a changed value into any box of this group, that
                // write raises TextChanged again and re-enters the same handler.
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
				if ((this._txtanyotherpropinadeqcons562x != null)) {
                    this._txtanyotherpropinadeqcons562x.TextChanged -= l_TextChanged1;
                }
                this._txtanyotherpropinadeqcons562x = value;
                if ((this._txtanyotherpropinadeqcons562x != null)) {
                    this._txtanyotherpropinadeqcons562x.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// Same shared handler as the other boxes in this group; each text change here runs it
        /// once.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x {
            get {
                return this._txtanyotherpropwithoutcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
				if ((this._txtanyotherpropwithoutcons562x != null)) {
                    this._txtanyotherpropwithoutcons562x.TextChanged -= l_TextChanged1;
                }
                this._txtanyotherpropwithoutcons562x = value;
                if ((this._txtanyotherpropwithoutcons562x != null)) {
                    this._txtanyotherpropwithoutcons562x.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// Wired like its neighbours; replacing the box moves the one subscription from the old
        /// instance to the new one.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtimmovpropinadeqcons562x {
            get {
                return this._txtimmovpropinadeqcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
				if ((this._txtimmovpropinadeqcons562x != null)) {
                    this._txtimmovpropinadeqcons562x.TextChanged -= l_TextChanged1;
                }
                this._txtimmovpropinadeqcons562x = value;
                if ((this._txtimmovpropinadeqcons562x != null)) {
                    this._txtimmovpropinadeqcons562x.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// Two subscriptions of the same method are added here, so each text change in this box
        /// runs txtOSaggrtvaluewithoutcons562x_TextChanged twice in a row.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtimmovpropwithoutcons562x {
            get {
                return this._txtimmovpropwithoutcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
				// Both delegates compare equal, so each -= removes one matching entry from the
				// invocation list; the two removals balance the two additions on reassignment.
				System.EventHandler l_TextChanged2 = new System.EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
				if ((this._txtimmovpropwithoutcons562x != null)) {
                    this._txtimmovpropwithoutcons562x.TextChanged -= l_TextChanged1;
                    this._txtimmovpropwithoutcons562x.TextChanged -= l_TextChanged2;
                }
                this._txtimmovpropwithoutcons562x = value;
                if ((this._txtimmovpropwithoutcons562x != null)) {
                    this._txtimmovpropwithoutcons562x.TextChanged += l_TextChanged1;
                    this._txtimmovpropwithoutcons562x.TextChanged += l_TextChanged2;
                }
            }
        }
        
        /// <summary>
        /// The aggregate box is itself in the group it feeds, so any text written into it by the
        /// shared handler calls that handler again.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x {
            get {
                return this._txtOSaggrtvaluewithoutcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
				if ((this._txtOSaggrtvaluewithoutcons562x != null)) {
                    this._txtOSaggrtvaluewithoutcons562x.TextChanged -= l_TextChanged1;
                }
                this._txtOSaggrtvaluewithoutcons562x = value;
                if ((this._txtOSaggrtvaluewithoutcons562x != null)) {
                    this._txtOSaggrtvaluewithoutcons562x.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// Label144 through Label149 and the labels after them only store references and carry no
        /// events.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label144 {
            get {
                return this._Label144;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label144 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label145 {
            get {
                return this._Label145;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label145 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label146 {
            get {
                return this._Label146;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label146 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label147 {
            get {
                return this._Label147;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label147 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label148 {
            get {
                return this._Label148;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label148 = value;
            }
        }
        
        /// <summary>
        /// Though its name suggests a total, this box is subscribed to
        /// txtDividendsIncome_TextChanged, so editing it triggers the same handler as the dividend,
        /// interest, rental and other-income boxes.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTot562x {
            get {
                return this._txtTot562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtDividendsIncome_TextChanged);
				if ((this._txtTot562x != null)) {
                    this._txtTot562x.TextChanged -= l_TextChanged1;
                }
                this._txtTot562x = value;
                if ((this._txtTot562x != null)) {
                    this._txtTot562x.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// Stored only; changing it affects no calculation wiring.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label149 {
            get {
                return this._Label149;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label149 = value;
            }
        }
        
        /// <summary>
        /// First of five boxes feeding txtOSbnksaving_TextChanged, with txtOSotherinterest,
        /// txtOSTaxRefund, txtOSTermDeposit and txtOSbnksaving; a change in any of them runs that
        /// one method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSPassInc {
            get {
                return this._txtOSPassInc;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOSbnksaving_TextChanged);
				if ((this._txtOSPassInc != null)) {
                    this._txtOSPassInc.TextChanged -= l_TextChanged1;
                }
                this._txtOSPassInc = value;
                if ((this._txtOSPassInc != null)) {
                    this._txtOSPassInc.TextChanged += l_TextChanged1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label150 {
            get {
                return this._Label150;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label150 = value;
            }
        }
        
        /// <summary>
        /// Same shared handler; the subscription follows whichever TextBox instance is assigned.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSotherinterest {
            get {
                return this._txtOSotherinterest;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOSbnksaving_TextChanged);
				if ((this._txtOSotherinterest != null)) {
                    this._txtOSotherinterest.TextChanged -= l_TextChanged1;
                }
                this._txtOSotherinterest = value;
                if ((this._txtOSotherinterest != null)) {
                    this._txtOSotherinterest.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// Wired into the txtOSbnksaving_TextChanged group like the other four boxes, one
        /// subscription each.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSTaxRefund {
            get {
                return this._txtOSTaxRefund;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOSbnksaving_TextChanged);
				if ((this._txtOSTaxRefund != null)) {
                    this._txtOSTaxRefund.TextChanged -= l_TextChanged1;
                }
                this._txtOSTaxRefund = value;
                if ((this._txtOSTaxRefund != null)) {
                    this._txtOSTaxRefund.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// Reassigning detaches the handler from the previous box first, so the old box stops
        /// triggering recalculation.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSTermDeposit {
            get {
                return this._txtOSTermDeposit;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOSbnksaving_TextChanged);
				if ((this._txtOSTermDeposit != null)) {
                    this._txtOSTermDeposit.TextChanged -= l_TextChanged1;
                }
                this._txtOSTermDeposit = value;
                if ((this._txtOSTermDeposit != null)) {
                    this._txtOSTermDeposit.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// The box named by the shared handler is also one of its sources, so a write into it from
        /// that handler raises TextChanged once more.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSbnksaving {
            get {
                return this._txtOSbnksaving;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOSbnksaving_TextChanged);
				if ((this._txtOSbnksaving != null)) {
                    this._txtOSbnksaving.TextChanged -= l_TextChanged1;
                }
                this._txtOSbnksaving = value;
                if ((this._txtOSbnksaving != null)) {
                    this._txtOSbnksaving.TextChanged += l_TextChanged1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label151 {
            get {
                return this._Label151;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label151 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label152 {
            get {
                return this._Label152;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label152 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label153 {
            get {
                return this._Label153;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label153 = value;
            }
        }
        
        /// <summary>
        /// Label358 sits among the 150s in declaration order but is wired no differently: plain
        /// storage.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label358 {
            get {
                return this._Label358;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label358 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label154 {
            get {
                return this._Label154;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label154 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label156 {
            get {
                return this._Label156;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label156 = value;
            }
        }
        
        /// <summary>
        /// Source box named by txtDividendsIncome_TextChanged; one subscription, moved on
        /// reassignment like the others in its group.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDividendsIncome {
            get {
                return this._txtDividendsIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtDividendsIncome_TextChanged);
				if ((this._txtDividendsIncome != null)) {
                    this._txtDividendsIncome.TextChanged -= l_TextChanged1;
                }
                this._txtDividendsIncome = value;
                if ((this._txtDividendsIncome != null)) {
                    this._txtDividendsIncome.TextChanged += l_TextChanged1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label157 {
            get {
                return this._Label157;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label157 = value;
            }
        }
        
        /// <summary>
        /// Interest income joins the dividend group, so the handler runs once for every text change
        /// here.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtInterestIncome {
            get {
                return this._txtInterestIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtDividendsIncome_TextChanged);
				if ((this._txtInterestIncome != null)) {
                    this._txtInterestIncome.TextChanged -= l_TextChanged1;
                }
                this._txtInterestIncome = value;
                if ((this._txtInterestIncome != null)) {
                    this._txtInterestIncome.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// Rental income is the fifth member of the txtDividendsIncome_TextChanged group.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtRentalIncome {
            get {
                return this._txtRentalIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtDividendsIncome_TextChanged);
				if ((this._txtRentalIncome != null)) {
                    this._txtRentalIncome.TextChanged -= l_TextChanged1;
                }
                this._txtRentalIncome = value;
                if ((this._txtRentalIncome != null)) {
                    this._txtRentalIncome.TextChanged += l_TextChanged1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label158 {
            get {
                return this._Label158;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label158 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label159 {
            get {
                return this._Label159;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label159 = value;
            }
        }
        
        /// <summary>
        /// First of six boxes feeding txtOS68_TextChanged, with txtOS68, txtOS69, txtOS69A,
        /// txtOS69B and txtOS69C.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS69D {
            get {
                return this._txtOS69D;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOS68_TextChanged);
				if ((this._txtOS69D != null)) {
                    this._txtOS69D.TextChanged -= l_TextChanged1;
                }
                this._txtOS69D = value;
                if ((this._txtOS69D != null)) {
                    this._txtOS69D.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// txtOS68 gets the shared handler twice, so one edit here runs txtOS68_TextChanged twice,
        /// while each of the other five boxes runs it once.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS68 {
            get {
                return this._txtOS68;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOS68_TextChanged);
				System.EventHandler l_TextChanged2 = new System.EventHandler(this.txtOS68_TextChanged);
				// Two removals match the two additions; with only one, a reassigned old box would
				// keep one live subscription to this form.
				if ((this._txtOS68 != null)) {
                    this._txtOS68.TextChanged -= l_TextChanged1;
                    this._txtOS68.TextChanged -= l_TextChanged2;
                }
                this._txtOS68 = value;
                if ((this._txtOS68 != null)) {
                    this._txtOS68.TextChanged += l_TextChanged1;
                    this._txtOS68.TextChanged += l_TextChanged2;
                }
            }
        }
        
        /// <summary>
        /// Same handler as txtOS68 and the 69-series boxes; the subscription moves with the
        /// instance.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS69 {
            get {
                return this._txtOS69;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOS68_TextChanged);
				if ((this._txtOS69 != null)) {
                    this._txtOS69.TextChanged -= l_TextChanged1;
                }
                this._txtOS69 = value;
                if ((this._txtOS69 != null)) {
                    this._txtOS69.TextChanged += l_TextChanged1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.TextBox txtOS69A {
            get {
                return this._txtOS69A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOS68_TextChanged);
				if ((this._txtOS69A != null)) {
                    this._txtOS69A.TextChanged -= l_TextChanged1;
                }
                this._txtOS69A = value;
                if ((this._txtOS69A != null)) {
                    this._txtOS69A.TextChanged += l_TextChanged1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.TextBox txtOS69B {
            get {
                return this._txtOS69B;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOS68_TextChanged);
				if ((this._txtOS69B != null)) {
                    this._txtOS69B.TextChanged -= l_TextChanged1;
                }
                this._txtOS69B = value;
                if ((this._txtOS69B != null)) {
                    this._txtOS69B.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// Last of the 69-series boxes; wiring is identical to txtOS69A and txtOS69B.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS69C {
            get {
                return this._txtOS69C;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtOS68_TextChanged);
				if ((this._txtOS69C != null)) {
                    this._txtOS69C.TextChanged -= l_TextChanged1;
                }
                this._txtOS69C = value;
                if ((this._txtOS69C != null)) {
                    this._txtOS69C.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// The only box in this document bound to txtWinningFromLotteries_TextChanged; that
        /// handler's own source box is declared elsewhere in the class.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSTot115BBE {
            get {
                return this._txtOSTot115BBE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                System.EventHandler l_TextChanged1 = new System.EventHandler(this.txtWinningFromLotteries_TextChanged);
				if ((this._txtOSTot115BBE != null)) {
                    this._txtOSTot115BBE.TextChanged -= l_TextChanged1;
                }
                this._txtOSTot115BBE = value;
                if ((this._txtOSTot115BBE != null)) {
                    this._txtOSTot115BBE.TextChanged += l_TextChanged1;
                }
            }
        }
        
        /// <summary>
        /// Unlike the other spreads here, sprOSSI gets no Advance handler, only Change, Leave and
        /// Enter.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOSSI {
            get {
                return this._sprOSSI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.ChangeEventHandler l_ChangeEventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprOSSI_Change);
				System.EventHandler l_EventHandler1 = new System.EventHandler(this.sprOSSI_Leave);
				System.EventHandler l_EventHandler2 = new System.EventHandler(this.sprOSSI_Enter);
				// The removal runs only if a spread was already stored; as with sprOSOther, Leave
				// and Enter are reached through the Control cast.
				if ((this._sprOSSI != null)) {
                    this._sprOSSI.Change -= l_ChangeEventHandler1;
                    ((System.Windows.Forms.Control)this._sprOSSI).Leave -= l_EventHandler1;
                    ((System.Windows.Forms.Control)this._sprOSSI).Enter -= l_EventHandler2;
                }
                this._sprOSSI = value;
                if ((this._sprOSSI != null)) {
                    this._sprOSSI.Change += l_ChangeEventHandler1;
                    ((System.Windows.Forms.Control)this._sprOSSI).Leave += l_EventHandler1;
                    ((System.Windows.Forms.Control)this._sprOSSI).Enter += l_EventHandler2;
                }
            }
        }
        
        /// <summary>
        /// Stores the sheet only; replacing it leaves sprOSSI's Change and focus handlers
        /// untouched.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1 {
            get {
                return this._sprOSSI_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprOSSI_Sheet1 = value;
            }
        }
    }
}
