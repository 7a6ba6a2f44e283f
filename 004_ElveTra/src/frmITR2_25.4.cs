/*
 * Exposes the form's controls through properties, each backed by a private field, so the rest of
 * the form reads and replaces controls in one way. Most setters only store the reference. The
 * setters for several text boxes, one combo box and two spreadsheet controls also move the form's
 * event handlers from the outgoing control to the incoming one, so the handlers follow whichever
 * control is currently assigned. Several boxes share one handler; txtFamilyPension_TextChanged
 * alone is fed by three. Every setter is marked Synchronized and locks on the form instance, while
 * the getters read their field without a lock.
 */
namespace ElveTra {
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR2_25 : Form {
        /// <summary>
        /// Plain accessor. Setting it only stores the reference and attaches no handler here, so
        /// text edits in this box start no recalculation through this property.
        /// </summary>
        internal virtual TextBox txtIntExp57 {
            get {
                return this._txtIntExp57;
            }

            // MethodImplOptions.Synchronized makes the setter hold a lock on this form instance
            // for its whole body, so two threads cannot interleave a control swap. The getter
            // above takes no lock and may read the field while a swap is in progress.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._txtIntExp57 = value;
            }
        }

        internal virtual Label Label428 {
            get {
                return this._Label428;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label428 = value;
            }
        }

        internal virtual TextBox txtUsrIntExp57 {
            get {
                return this._txtUsrIntExp57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._txtUsrIntExp57 = value;
            }
        }

        internal virtual Label Label400 {
            get {
                return this._Label400;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label400 = value;
            }
        }

        /// <summary>
        /// Edits in this box run txtOtherGrossIncome_TextChanged, not a handler of its own. The
        /// handler works out which box raised the event only through its sender argument.
        /// </summary>
        internal virtual TextBox txtIncreliefus89AOS {
            get {
                return this._txtIncreliefus89AOS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // A new delegate is built on every call. The removal below still finds the one
                // attached on an earlier call, because delegates with the same target object and
                // method compare equal.
                EventHandler handler = new EventHandler(this.txtOtherGrossIncome_TextChanged);
                TextBox textBox = this._txtIncreliefus89AOS;
                // On the first assignment the old field is null, so there is nothing to detach.
                // Skipping the detach on later swaps would leave the replaced box still calling
                // the handler whenever its text changed.
                if (textBox != null) {
                    textBox.TextChanged -= handler;
                }
                // The field is re-read after the store, so the attach below acts on what was
                // actually stored. Assigning null leaves no box wired. Assigning the same box
                // again detaches and then reattaches it, so the handler stays attached exactly
                // once.
                this._txtIncreliefus89AOS = value;
                textBox = this._txtIncreliefus89AOS;
                if (textBox != null) {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label446 {
            get {
                return this._Label446;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label446 = value;
            }
        }

        internal virtual TextBox txtTaxDeferredPayableCY {
            get {
                return this._txtTaxDeferredPayableCY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._txtTaxDeferredPayableCY = value;
            }
        }

        internal virtual Label Label450 {
            get {
                return this._Label450;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label450 = value;
            }
        }

        internal virtual TabPage TabPage23 {
            get {
                return this._TabPage23;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._TabPage23 = value;
            }
        }

        internal virtual Label Label451 {
            get {
                return this._Label451;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label451 = value;
            }
        }

        /// <summary>
        /// Spreadsheet control with two event wirings: ButtonClicked goes to sprESOP_ButtonClicked
        /// and Change goes to sprESOP_Change. Both move together with the control on every
        /// assignment.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprESOP {
            get {
                return this._sprESOP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // ButtonClicked uses the spreadsheet's EditorNotifyEventHandler signature rather
                // than EventHandler, so its handler receives the spreadsheet's own notify event
                // arguments.
                FarPoint.Win.Spread.EditorNotifyEventHandler handler = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprESOP_ButtonClicked);
                FarPoint.Win.Spread.ChangeEventHandler handler2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprESOP_Change);
                FarPoint.Win.Spread.FpSpread spread = this._sprESOP;
                if (spread != null) {
                    // Both events are detached from the outgoing control before the field changes.
                    // If only one were removed, the old control would keep raising the other into
                    // this form.
                    spread.ButtonClicked -= handler;
                    spread.Change -= handler2;
                }
                this._sprESOP = value;
                spread = this._sprESOP;
                // The two events are independent, so their attach order does not matter. A null
                // value attaches nothing.
                if (spread != null) {
                    spread.ButtonClicked += handler;
                    spread.Change += handler2;
                }
            }
        }

        /// <summary>
        /// The sheet is held in its own field. Assigning sprESOP does not update this property and
        /// assigning this property does not touch sprESOP, so the two must be kept consistent by
        /// whoever sets them.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprESOP_Sheet1 {
            get {
                return this._sprESOP_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprESOP_Sheet1 = value;
            }
        }

        internal virtual TextBox txtTotalTaxAttributedAmt {
            get {
                return this._txtTotalTaxAttributedAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._txtTotalTaxAttributedAmt = value;
            }
        }

        internal virtual TextBox TextBox1 {
            get {
                return this._TextBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._TextBox1 = value;
            }
        }

        internal virtual Label Label452 {
            get {
                return this._Label452;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label452 = value;
            }
        }

        internal virtual Label Label455 {
            get {
                return this._Label455;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label455 = value;
            }
        }

        internal virtual Label Label425 {
            get {
                return this._Label425;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label425 = value;
            }
        }

        internal virtual Label Label422 {
            get {
                return this._Label422;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label422 = value;
            }
        }

        internal virtual Label Label423 {
            get {
                return this._Label423;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label423 = value;
            }
        }

        internal virtual Label Label424 {
            get {
                return this._Label424;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label424 = value;
            }
        }

        internal virtual TabPage TabPage24 {
            get {
                return this._TabPage24;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._TabPage24 = value;
            }
        }

        internal virtual Label Label454 {
            get {
                return this._Label454;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label454 = value;
            }
        }

        /// <summary>
        /// Edits in this box run txtTotalVDA_TextChanged. The similarly named txttotVDA below is
        /// wired to a different handler.
        /// </summary>
        internal virtual TextBox txtTotalVDA {
            get {
                return this._txtTotalVDA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = new EventHandler(this.txtTotalVDA_TextChanged);
                TextBox textBox = this._txtTotalVDA;
                if (textBox != null) {
                    textBox.TextChanged -= handler;
                }
                this._txtTotalVDA = value;
                textBox = this._txtTotalVDA;
                if (textBox != null) {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label453 {
            get {
                return this._Label453;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label453 = value;
            }
        }

        /// <summary>
        /// Spreadsheet control with three wirings: Advance to sprVDA_Advance, Change to
        /// sprVDA_Change, and MouseDown to sprVDA_MouseDown. All three move together on each
        /// assignment.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprVDA {
            get {
                return this._sprVDA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // Advance and Change use the spreadsheet's own delegate types. MouseDown uses the
                // standard MouseEventHandler and is hooked through the Control base event.
                FarPoint.Win.Spread.AdvanceEventHandler handler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprVDA_Advance);
                FarPoint.Win.Spread.ChangeEventHandler handler2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprVDA_Change);
                MouseEventHandler handler3 = new MouseEventHandler(this.sprVDA_MouseDown);
                FarPoint.Win.Spread.FpSpread spread = this._sprVDA;
                if (spread != null) {
                    // The three events are removed from the old control before the swap. Leaving
                    // any one attached would let the replaced control keep calling into this form.
                    spread.Advance -= handler;
                    spread.Change -= handler2;
                    ((Control)spread).MouseDown -= handler3;
                }
                this._sprVDA = value;
                spread = this._sprVDA;
                // The three events are attached only when the stored control is non-null,
                // mirroring the removals above.
                if (spread != null) {
                    spread.Advance += handler;
                    spread.Change += handler2;
                    ((Control)spread).MouseDown += handler3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1 {
            get {
                return this._sprVDA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprVDA_Sheet1 = value;
            }
        }

        internal virtual Label lblITR2 {
            get {
                return this._lblITR2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._lblITR2 = value;
            }
        }

        internal virtual Label Label456 {
            get {
                return this._Label456;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label456 = value;
            }
        }

        /// <summary>
        /// Edits in this box run txtTotalCG_TextChanged, not txtTotalVDA_TextChanged. Changing
        /// either box's wiring alters which recalculation its edits start.
        /// </summary>
        internal virtual TextBox txttotVDA {
            get {
                return this._txttotVDA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = new EventHandler(this.txtTotalCG_TextChanged);
                TextBox textBox = this._txttotVDA;
                if (textBox != null) {
                    textBox.TextChanged -= handler;
                }
                this._txttotVDA = value;
                textBox = this._txttotVDA;
                if (textBox != null) {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtCGC3 {
            get {
                return this._txtCGC3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._txtCGC3 = value;
            }
        }

        internal virtual Label Label457 {
            get {
                return this._Label457;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label457 = value;
            }
        }

        internal virtual Label Label458 {
            get {
                return this._Label458;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label458 = value;
            }
        }

        internal virtual Label Label459 {
            get {
                return this._Label459;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label459 = value;
            }
        }

        /// <summary>
        /// Edits in this box run txtCGIncome_TextChanged. The handler does not receive the box by
        /// name, only as its sender.
        /// </summary>
        internal virtual TextBox txtBTI3d {
            get {
                return this._txtBTI3d;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = new EventHandler(this.txtCGIncome_TextChanged);
                TextBox textBox = this._txtBTI3d;
                if (textBox != null) {
                    textBox.TextChanged -= handler;
                }
                this._txtBTI3d = value;
                textBox = this._txtBTI3d;
                if (textBox != null) {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label460 {
            get {
                return this._Label460;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label460 = value;
            }
        }

        /// <summary>
        /// Edits in this box run txtSalIncome_TextChanged, so typing here follows the same path as
        /// that handler's other sources.
        /// </summary>
        internal virtual TextBox txtBTI3e {
            get {
                return this._txtBTI3e;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = new EventHandler(this.txtSalIncome_TextChanged);
                TextBox textBox = this._txtBTI3e;
                if (textBox != null) {
                    textBox.TextChanged -= handler;
                }
                this._txtBTI3e = value;
                textBox = this._txtBTI3e;
                if (textBox != null) {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label461 {
            get {
                return this._Label461;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label461 = value;
            }
        }

        /// <summary>
        /// Unlike the other spreadsheet properties, this setter wires no events, so the control
        /// raises nothing into this form through this property.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread1 {
            get {
                return this._FpSpread1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._FpSpread1 = value;
            }
        }

        /// <summary>
        /// Holds the TCS sheet in its own field, separate from sprTCS. Replacing sprTCS leaves this
        /// reference unchanged.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1 {
            get {
                return this._sprTCS_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sprTCS_Sheet1 = value;
            }
        }

        /// <summary>
        /// The most heavily wired control here, with six events. Change, Advance, MouseDown, Enter,
        /// Leave and ComboCloseUp each go to the sprTCS_ handler of the same suffix.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTCS {
            get {
                return this._sprTCS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.ChangeEventHandler handler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprTCS_Change);
                FarPoint.Win.Spread.AdvanceEventHandler handler2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprTCS_Advance);
                MouseEventHandler handler3 = new MouseEventHandler(this.sprTCS_MouseDown);
                // The delegate variable names are out of order: handler5 carries Enter and
                // handler4 carries Leave. Keep that pairing when editing the detach and attach
                // blocks.
                EventHandler handler5 = new EventHandler(this.sprTCS_Enter);
                EventHandler handler4 = new EventHandler(this.sprTCS_Leave);
                // ComboCloseUp fires when a combo cell's dropdown closes. It uses
                // EditorNotifyEventHandler, the same delegate type as sprESOP's ButtonClicked.
                FarPoint.Win.Spread.EditorNotifyEventHandler handler6 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprTCS_ComboCloseUp);
                FarPoint.Win.Spread.FpSpread spread = this._sprTCS;
                // All six events are detached from the outgoing control. A missed removal would
                // keep that control calling this form's handler after the swap.
                if (spread != null) {
                    spread.Change -= handler;
                    spread.Advance -= handler2;
                    ((Control)spread).MouseDown -= handler3;
                    ((Control)spread).Enter -= handler5;
                    ((Control)spread).Leave -= handler4;
                    // ComboCloseUp is removed last. Within each block the order of removal does
                    // not matter, because the events are independent.
                    spread.ComboCloseUp -= handler6;
                }
                this._sprTCS = value;
                spread = this._sprTCS;
                // The six attachments mirror the six removals one for one. A handler added to one
                // block must be added to the other, or swaps will leak or drop it.
                if (spread != null) {
                    spread.Change += handler;
                    spread.Advance += handler2;
                    ((Control)spread).MouseDown += handler3;
                    ((Control)spread).Enter += handler5;
                    ((Control)spread).Leave += handler4;
                    spread.ComboCloseUp += handler6;
                }
            }
        }

        /// <summary>
        /// This is one of three boxes, with txtSec562XIII and txtSec562XII, that share
        /// txtFamilyPension_TextChanged. A change in any of the three runs the same handler, which
        /// can tell them apart only by its sender.
        /// </summary>
        internal virtual TextBox txtIncomeNotifiedPrYr89AOS {
            get {
                return this._txtIncomeNotifiedPrYr89AOS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // Because the delegate targets the same method for all three boxes, detaching here
                // removes it only from this box's own TextChanged list. The other two boxes are
                // left wired.
                EventHandler handler = new EventHandler(this.txtFamilyPension_TextChanged);
                TextBox textBox = this._txtIncomeNotifiedPrYr89AOS;
                if (textBox != null) {
                    textBox.TextChanged -= handler;
                }
                this._txtIncomeNotifiedPrYr89AOS = value;
                textBox = this._txtIncomeNotifiedPrYr89AOS;
                if (textBox != null) {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label462 {
            get {
                return this._Label462;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label462 = value;
            }
        }

        /// <summary>
        /// Plain accessor for the allowable amount box. Its text changes attach no handler here,
        /// unlike txt80CCHAmt just below.
        /// </summary>
        internal virtual TextBox txt80CCHAllowable {
            get {
                return this._txt80CCHAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._txt80CCHAllowable = value;
            }
        }

        /// <summary>
        /// Edits in this box run txt80CAmt_TextChanged, so typing here starts that handler's
        /// recalculation.
        /// </summary>
        internal virtual TextBox txt80CCHAmt {
            get {
                return this._txt80CCHAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // The handler is created before the old box is read so that the same delegate
                // value serves both the removal and the later attach.
                EventHandler handler = new EventHandler(this.txt80CAmt_TextChanged);
                TextBox textBox = this._txt80CCHAmt;
                if (textBox != null) {
                    textBox.TextChanged -= handler;
                }
                this._txt80CCHAmt = value;
                textBox = this._txt80CCHAmt;
                if (textBox != null) {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label463 {
            get {
                return this._Label463;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label463 = value;
            }
        }

        internal virtual Label Label464 {
            get {
                return this._Label464;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label464 = value;
            }
        }

        internal virtual TextBox txtsebiRegnNo {
            get {
                return this._txtsebiRegnNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._txtsebiRegnNo = value;
            }
        }

        internal virtual Label Label465 {
            get {
                return this._Label465;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label465 = value;
            }
        }

        /// <summary>
        /// Plain accessor. No SelectedIndexChanged handler is attached, so changing the selection
        /// here starts nothing in this form through this property.
        /// </summary>
        internal virtual ComboBox cboFiiFpiFlag {
            get {
                return this._cboFiiFpiFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._cboFiiFpiFlag = value;
            }
        }

        internal virtual Label Label466 {
            get {
                return this._Label466;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label466 = value;
            }
        }

        internal virtual TextBox txtVerPlace {
            get {
                return this._txtVerPlace;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._txtVerPlace = value;
            }
        }

        /// <summary>
        /// SelectedIndexChanged goes to cboOutNewTax_SelectedIndexChanged. In WinForms that event
        /// also fires when code sets SelectedIndex or SelectedItem, not only when the user picks an
        /// item.
        /// </summary>
        internal virtual ComboBox cboOutNewTax {
            get {
                return this._cboOutNewTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = new EventHandler(this.cboOutNewTax_SelectedIndexChanged);
                ComboBox box = this._cboOutNewTax;
                if (box != null) {
                    // The handler is removed from the old combo first, so a replaced combo stops
                    // driving the form's logic.
                    box.SelectedIndexChanged -= handler;
                }
                this._cboOutNewTax = value;
                box = this._cboOutNewTax;
                // The event is attached to the new combo only when it is non-null. Assigning null
                // leaves no combo wired.
                if (box != null) {
                    box.SelectedIndexChanged += handler;
                }
            }
        }

        internal virtual Label Label467 {
            get {
                return this._Label467;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label467 = value;
            }
        }

        internal virtual Label Label470 {
            get {
                return this._Label470;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label470 = value;
            }
        }

        internal virtual Label Label469 {
            get {
                return this._Label469;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label469 = value;
            }
        }

        /// <summary>
        /// Plain accessor for the masked date input. It attaches no handler, so mask completion or
        /// edits start no logic through this property.
        /// </summary>
        internal virtual MaskedTextBox mskLEIDate {
            get {
                return this._mskLEIDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._mskLEIDate = value;
            }
        }

        internal virtual TextBox txtLEINumber {
            get {
                return this._txtLEINumber;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._txtLEINumber = value;
            }
        }

        internal virtual Label Label468 {
            get {
                return this._Label468;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label468 = value;
            }
        }

        /// <summary>
        /// This box shares txtFamilyPension_TextChanged with txtIncomeNotifiedPrYr89AOS and
        /// txtSec562XII, so edits here run the same handler.
        /// </summary>
        internal virtual TextBox txtSec562XIII {
            get {
                return this._txtSec562XIII;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // A separate delegate instance is built here, but it equals the ones built in the
                // sibling setters, since target and method match. Each box's removal therefore
                // still affects only that box.
                EventHandler handler = new EventHandler(this.txtFamilyPension_TextChanged);
                TextBox textBox = this._txtSec562XIII;
                if (textBox != null) {
                    textBox.TextChanged -= handler;
                }
                this._txtSec562XIII = value;
                textBox = this._txtSec562XIII;
                if (textBox != null) {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label471 {
            get {
                return this._Label471;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Label471 = value;
            }
        }

        /// <summary>
        /// This is the third box feeding txtFamilyPension_TextChanged. Replacing it detaches the
        /// handler from this box only and leaves the other two boxes attached.
        /// </summary>
        internal virtual TextBox txtSec562XII {
            get {
                return this._txtSec562XII;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = new EventHandler(this.txtFamilyPension_TextChanged);
                TextBox textBox = this._txtSec562XII;
                if (textBox != null) {
                    textBox.TextChanged -= handler;
                }
                // The store happens between detach and attach, so the handler is never attached to
                // both the old and the new box at once.
                this._txtSec562XII = value;
                textBox = this._txtSec562XII;
                if (textBox != null) {
                    textBox.TextChanged += handler;
                }
            }
        }
    }
}
