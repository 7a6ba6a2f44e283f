/*
 * Declares this form's child controls as private fields, each exposed through an internal virtual
 * property. Labels, tab pages, text boxes, sheet views and some spreadsheet controls have plain
 * get/set properties. The other spreadsheet properties also move the form's event handlers
 * whenever a new control is assigned. Their setter detaches the handlers from the control held so
 * far, stores the new control in the backing field, then attaches the same handlers to it. As a
 * result, handlers follow whichever control the property currently holds, and assigning null
 * leaves no handlers attached.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        /// <summary>
        /// AccessedThroughProperty names the property that wraps this field, so tools using
        /// reflection can map the field to Label216. Like every Label property here, it only stores
        /// and returns the field and wires no events.
        /// </summary>
        [AccessedThroughProperty("Label216")]
        private Label _Label216;
        internal virtual Label Label216 { get => _Label216; set => _Label216 = value; }

        /// <summary>
        /// Backing field for the audit spreadsheet. Code should assign through sprAuditSec rather
        /// than this field, because only the property setter moves the Advance and MouseDown
        /// handlers.
        /// </summary>
        [AccessedThroughProperty("sprAuditSec")]
        private FpSpread _sprAuditSec;
        /// <summary>
        /// The getter returns the field directly. The setter swaps the control and rewires two
        /// events, Advance and MouseDown, to this form's sprAuditSec_Advance and
        /// sprAuditSec_MouseDown methods.
        /// </summary>
        internal virtual FpSpread sprAuditSec
        {
            get => _sprAuditSec;
            set
            {
                // Builds delegates for the form's handler methods once, so the detach and attach
                // steps below use the same delegates. Removal would still match a fresh delegate,
                // since delegates compare equal by method and target.
                AdvanceEventHandler advanceEventHandler = sprAuditSec_Advance;
                MouseEventHandler value2 = sprAuditSec_MouseDown;
                // This local shadows the property name inside the setter. Every later sprAuditSec
                // reference in this block means the local, which first holds the previous control
                // from the field.
                FpSpread sprAuditSec = _sprAuditSec;
                // On the first assignment, such as during form setup, the field is still null, so
                // there is nothing to detach and this block is skipped.
                if (sprAuditSec != null)
                {
                    // Detaching from the old control before replacing it stops that control from
                    // still calling this form's handlers. It also stops the old control from
                    // keeping a reference to the form through its event lists.
                    sprAuditSec.Advance -= advanceEventHandler;
                    sprAuditSec.MouseDown -= value2;
                }
                // The field is written before the attach step and then read back into the local,
                // so handlers go to the control now stored, not the old one.
                _sprAuditSec = value;
                sprAuditSec = _sprAuditSec;
                // If null was assigned, handlers were only removed above and nothing is attached,
                // leaving the property empty and unwired.
                if (sprAuditSec != null)
                {
                    // Re-assigning the same control first removes and then re-adds each handler.
                    // The handler therefore still runs once per event, not twice. For example,
                    // assigning control A and then control B leaves A with no handlers and B with
                    // one of each.
                    sprAuditSec.Advance += advanceEventHandler;
                    sprAuditSec.MouseDown += value2;
                }
            }
        }

        [AccessedThroughProperty("sprAuditSec_Sheet1")]
        private SheetView _sprAuditSec_Sheet1;
        /// <summary>
        /// Sheet view of the audit spreadsheet. It is a plain stored reference and attaches no
        /// events.
        /// </summary>
        internal virtual SheetView sprAuditSec_Sheet1 { get => _sprAuditSec_Sheet1; set => _sprAuditSec_Sheet1 = value; }

        [AccessedThroughProperty("sprBusinessActivity")]
        private FpSpread _sprBusinessActivity;
        /// <summary>
        /// Same swap-and-rewire setter as sprAuditSec, but for five events: Advance,
        /// SubEditorClosed, SubEditorOpening, MouseDown and ComboCloseUp. All five are removed from
        /// the old control and added to the new one, in the same order.
        /// </summary>
        internal virtual FpSpread sprBusinessActivity
        {
            get => _sprBusinessActivity;
            set
            {
                // One delegate per handled event. The delegate types differ by event, so each
                // event gets its own local.
                AdvanceEventHandler advanceEventHandler = sprBusinessActivity_Advance;
                SubEditorClosedEventHandler value2 = sprBusinessActivity_SubEditorClosed;
                SubEditorOpeningEventHandler value3 = sprBusinessActivity_SubEditorOpening;
                MouseEventHandler value4 = sprBusinessActivity_MouseDown;
                EditorNotifyEventHandler value5 = sprBusinessActivity_ComboCloseUp;
                // The local shadows the property name and starts as the previously stored control.
                // It is reassigned to the new one after the field is written.
                FpSpread sprBusinessActivity = _sprBusinessActivity;
                if (sprBusinessActivity != null)
                {
                    // All five handlers come off the old control together. If one were skipped,
                    // the old control could still raise it into this form after being replaced.
                    sprBusinessActivity.Advance -= advanceEventHandler;
                    sprBusinessActivity.SubEditorClosed -= value2;
                    sprBusinessActivity.SubEditorOpening -= value3;
                    sprBusinessActivity.MouseDown -= value4;
                    sprBusinessActivity.ComboCloseUp -= value5;
                }
                // Store first, then re-read, so the attach block works on the control just
                // assigned.
                _sprBusinessActivity = value;
                sprBusinessActivity = _sprBusinessActivity;
                // A null assignment skips this block, so setting the property to null unwires all
                // five events.
                if (sprBusinessActivity != null)
                {
                    sprBusinessActivity.Advance += advanceEventHandler;
                    sprBusinessActivity.SubEditorClosed += value2;
                    sprBusinessActivity.SubEditorOpening += value3;
                    sprBusinessActivity.MouseDown += value4;
                    sprBusinessActivity.ComboCloseUp += value5;
                }
            }
        }

        [AccessedThroughProperty("sprBusinessActivity_Sheet1")]
        private SheetView _sprBusinessActivity_Sheet1;
        internal virtual SheetView sprBusinessActivity_Sheet1 { get => _sprBusinessActivity_Sheet1; set => _sprBusinessActivity_Sheet1 = value; }

        [AccessedThroughProperty("Label223")]
        private Label _Label223;
        internal virtual Label Label223 { get => _Label223; set => _Label223 = value; }

        [AccessedThroughProperty("TabPage24")]
        private TabPage _TabPage24;
        internal virtual TabPage TabPage24 { get => _TabPage24; set => _TabPage24 = value; }

        [AccessedThroughProperty("sprBalanceSheet")]
        private FpSpread _sprBalanceSheet;
        /// <summary>
        /// Unlike the audit and business activity spreadsheets, this property wires no events.
        /// Assigning a new control here attaches no handlers from this setter.
        /// </summary>
        internal virtual FpSpread sprBalanceSheet { get => _sprBalanceSheet; set => _sprBalanceSheet = value; }

        [AccessedThroughProperty("sprBalanceSheet_Sheet1")]
        private SheetView _sprBalanceSheet_Sheet1;
        /// <summary>
        /// Plain reference to the balance sheet spreadsheet's sheet view.
        /// </summary>
        internal virtual SheetView sprBalanceSheet_Sheet1 { get => _sprBalanceSheet_Sheet1; set => _sprBalanceSheet_Sheet1 = value; }

        [AccessedThroughProperty("lblBS")]
        private Label _lblBS;
        internal virtual Label lblBS { get => _lblBS; set => _lblBS = value; }

        [AccessedThroughProperty("TabPage25")]
        private TabPage _TabPage25;
        internal virtual TabPage TabPage25 { get => _TabPage25; set => _TabPage25 = value; }

        [AccessedThroughProperty("lblPL")]
        private Label _lblPL;
        internal virtual Label lblPL { get => _lblPL; set => _lblPL = value; }

        [AccessedThroughProperty("sprPLAccount_Sheet1")]
        private SheetView _sprPLAccount_Sheet1;
        /// <summary>
        /// Plain stored sheet view reference with no event wiring.
        /// </summary>
        internal virtual SheetView sprPLAccount_Sheet1 { get => _sprPLAccount_Sheet1; set => _sprPLAccount_Sheet1 = value; }

        [AccessedThroughProperty("TabPage26")]
        private TabPage _TabPage26;
        internal virtual TabPage TabPage26 { get => _TabPage26; set => _TabPage26 = value; }

        [AccessedThroughProperty("Label237")]
        private Label _Label237;
        internal virtual Label Label237 { get => _Label237; set => _Label237 = value; }

        [AccessedThroughProperty("sprOI")]
        private FpSpread _sprOI;
        /// <summary>
        /// Plain spreadsheet property. Like sprBalanceSheet, its setter does not wire any handlers.
        /// </summary>
        internal virtual FpSpread sprOI { get => _sprOI; set => _sprOI = value; }

        [AccessedThroughProperty("sprOI_Sheet1")]
        private SheetView _sprOI_Sheet1;
        internal virtual SheetView sprOI_Sheet1 { get => _sprOI_Sheet1; set => _sprOI_Sheet1 = value; }

        [AccessedThroughProperty("TabPage27")]
        private TabPage _TabPage27;
        internal virtual TabPage TabPage27 { get => _TabPage27; set => _TabPage27 = value; }

        [AccessedThroughProperty("Label239")]
        private Label _Label239;
        internal virtual Label Label239 { get => _Label239; set => _Label239 = value; }

        [AccessedThroughProperty("sprGoodsTraded")]
        private FpSpread _sprGoodsTraded;
        /// <summary>
        /// Uses the same pattern as sprAuditSec: Advance and MouseDown are detached from the
        /// previous control and attached to the new one, with null meaning detach only.
        /// </summary>
        internal virtual FpSpread sprGoodsTraded
        {
            get => _sprGoodsTraded;
            set
            {
                AdvanceEventHandler advanceEventHandler = sprGoodsTraded_Advance;
                MouseEventHandler value2 = sprGoodsTraded_MouseDown;
                // The shadowing local holds the old control until the field is overwritten. It
                // then holds the new control for the attach step.
                FpSpread sprGoodsTraded = _sprGoodsTraded;
                if (sprGoodsTraded != null)
                {
                    sprGoodsTraded.Advance -= advanceEventHandler;
                    sprGoodsTraded.MouseDown -= value2;
                }
                // Writing the field between the detach and attach steps is what keeps the handlers
                // from being attached to both controls at once.
                _sprGoodsTraded = value;
                sprGoodsTraded = _sprGoodsTraded;
                if (sprGoodsTraded != null)
                {
                    sprGoodsTraded.Advance += advanceEventHandler;
                    sprGoodsTraded.MouseDown += value2;
                }
            }
        }

        [AccessedThroughProperty("sprGoodsTraded_Sheet1")]
        private SheetView _sprGoodsTraded_Sheet1;
        internal virtual SheetView sprGoodsTraded_Sheet1 { get => _sprGoodsTraded_Sheet1; set => _sprGoodsTraded_Sheet1 = value; }

        [AccessedThroughProperty("Label241")]
        private Label _Label241;
        internal virtual Label Label241 { get => _Label241; set => _Label241 = value; }

        [AccessedThroughProperty("Label242")]
        private Label _Label242;
        internal virtual Label Label242 { get => _Label242; set => _Label242 = value; }

        [AccessedThroughProperty("sprRawmaterial")]
        private FpSpread _sprRawmaterial;
        /// <summary>
        /// Same two-event rewiring as sprGoodsTraded, applied to the raw material spreadsheet's
        /// Advance and MouseDown events.
        /// </summary>
        internal virtual FpSpread sprRawmaterial
        {
            get => _sprRawmaterial;
            set
            {
                AdvanceEventHandler advanceEventHandler = sprRawmaterial_Advance;
                MouseEventHandler value2 = sprRawmaterial_MouseDown;
                FpSpread sprRawmaterial = _sprRawmaterial;
                // No previous control means nothing to detach. This is the case on the first
                // assignment.
                if (sprRawmaterial != null)
                {
                    sprRawmaterial.Advance -= advanceEventHandler;
                    sprRawmaterial.MouseDown -= value2;
                }
                _sprRawmaterial = value;
                sprRawmaterial = _sprRawmaterial;
                if (sprRawmaterial != null)
                {
                    sprRawmaterial.Advance += advanceEventHandler;
                    sprRawmaterial.MouseDown += value2;
                }
            }
        }

        [AccessedThroughProperty("sprRawmaterial_Sheet1")]
        private SheetView _sprRawmaterial_Sheet1;
        internal virtual SheetView sprRawmaterial_Sheet1 { get => _sprRawmaterial_Sheet1; set => _sprRawmaterial_Sheet1 = value; }

        [AccessedThroughProperty("Label243")]
        private Label _Label243;
        internal virtual Label Label243 { get => _Label243; set => _Label243 = value; }

        [AccessedThroughProperty("sprFinishedProduct")]
        private FpSpread _sprFinishedProduct;
        /// <summary>
        /// Same two-event rewiring, for the finished product spreadsheet.
        /// </summary>
        internal virtual FpSpread sprFinishedProduct
        {
            get => _sprFinishedProduct;
            set
            {
                AdvanceEventHandler advanceEventHandler = sprFinishedProduct_Advance;
                MouseEventHandler value2 = sprFinishedProduct_MouseDown;
                FpSpread sprFinishedProduct = _sprFinishedProduct;
                // Detach from the previous control so it no longer calls
                // sprFinishedProduct_Advance or sprFinishedProduct_MouseDown after it is replaced.
                if (sprFinishedProduct != null)
                {
                    sprFinishedProduct.Advance -= advanceEventHandler;
                    sprFinishedProduct.MouseDown -= value2;
                }
                _sprFinishedProduct = value;
                sprFinishedProduct = _sprFinishedProduct;
                // Attach only when a non-null control was assigned.
                if (sprFinishedProduct != null)
                {
                    sprFinishedProduct.Advance += advanceEventHandler;
                    sprFinishedProduct.MouseDown += value2;
                }
            }
        }

        [AccessedThroughProperty("sprFinishedProduct_Sheet1")]
        private SheetView _sprFinishedProduct_Sheet1;
        internal virtual SheetView sprFinishedProduct_Sheet1 { get => _sprFinishedProduct_Sheet1; set => _sprFinishedProduct_Sheet1 = value; }

        [AccessedThroughProperty("Label244")]
        private Label _Label244;
        internal virtual Label Label244 { get => _Label244; set => _Label244 = value; }

        [AccessedThroughProperty("Label61")]
        private Label _Label61;
        internal virtual Label Label61 { get => _Label61; set => _Label61 = value; }

        [AccessedThroughProperty("Label59")]
        private Label _Label59;
        internal virtual Label Label59 { get => _Label59; set => _Label59 = value; }

        [AccessedThroughProperty("Label60")]
        private Label _Label60;
        internal virtual Label Label60 { get => _Label60; set => _Label60 = value; }

        [AccessedThroughProperty("Label58")]
        private Label _Label58;
        internal virtual Label Label58 { get => _Label58; set => _Label58 = value; }

        [AccessedThroughProperty("Label57")]
        private Label _Label57;
        internal virtual Label Label57 { get => _Label57; set => _Label57 = value; }

        [AccessedThroughProperty("Label245")]
        private Label _Label245;
        internal virtual Label Label245 { get => _Label245; set => _Label245 = value; }

        [AccessedThroughProperty("Label247")]
        private Label _Label247;
        internal virtual Label Label247 { get => _Label247; set => _Label247 = value; }

        [AccessedThroughProperty("Label246")]
        private Label _Label246;
        internal virtual Label Label246 { get => _Label246; set => _Label246 = value; }

        [AccessedThroughProperty("Label248")]
        private Label _Label248;
        internal virtual Label Label248 { get => _Label248; set => _Label248 = value; }

        [AccessedThroughProperty("txtBPIncome")]
        private TextBox _txtBPIncome;
        /// <summary>
        /// Plain text box property. No TextChanged or other handler is wired through this setter.
        /// </summary>
        internal virtual TextBox txtBPIncome { get => _txtBPIncome; set => _txtBPIncome = value; }

        [AccessedThroughProperty("Label249")]
        private Label _Label249;
        internal virtual Label Label249 { get => _Label249; set => _Label249 = value; }

        [AccessedThroughProperty("Label251")]
        private Label _Label251;
        internal virtual Label Label251 { get => _Label251; set => _Label251 = value; }

        [AccessedThroughProperty("Label250")]
        private Label _Label250;
        internal virtual Label Label250 { get => _Label250; set => _Label250 = value; }

        [AccessedThroughProperty("sprValidation")]
        private FpSpread _sprValidation;
        /// <summary>
        /// Wires only CellClick, to sprValidation_CellClick. Other events of this spreadsheet are
        /// not hooked by this setter.
        /// </summary>
        internal virtual FpSpread sprValidation
        {
            get => _sprValidation;
            set
            {
                CellClickEventHandler value2 = sprValidation_CellClick;
                FpSpread sprValidation = _sprValidation;
                // Remove the click handler from the old control before the field changes.
                // Otherwise clicks on a replaced control would still reach this form.
                if (sprValidation != null)
                {
                    sprValidation.CellClick -= value2;
                }
                _sprValidation = value;
                sprValidation = _sprValidation;
                // Attach the click handler to the newly stored control unless null was assigned.
                if (sprValidation != null)
                {
                    sprValidation.CellClick += value2;
                }
            }
        }

        [AccessedThroughProperty("sprValidation_Sheet1")]
        private SheetView _sprValidation_Sheet1;
        internal virtual SheetView sprValidation_Sheet1 { get => _sprValidation_Sheet1; set => _sprValidation_Sheet1 = value; }

        [AccessedThroughProperty("sprSch80IB")]
        private FpSpread _sprSch80IB;
        /// <summary>
        /// Plain spreadsheet property with no event wiring in its setter.
        /// </summary>
        internal virtual FpSpread sprSch80IB { get => _sprSch80IB; set => _sprSch80IB = value; }

        [AccessedThroughProperty("sprSch80IB_Sheet1")]
        private SheetView _sprSch80IB_Sheet1;
        internal virtual SheetView sprSch80IB_Sheet1 { get => _sprSch80IB_Sheet1; set => _sprSch80IB_Sheet1 = value; }

        [AccessedThroughProperty("TabPage28")]
        private TabPage _TabPage28;
        internal virtual TabPage TabPage28 { get => _TabPage28; set => _TabPage28 = value; }

        [AccessedThroughProperty("Label263")]
        private Label _Label263;
        internal virtual Label Label263 { get => _Label263; set => _Label263 = value; }

        [AccessedThroughProperty("Label264")]
        private Label _Label264;
        internal virtual Label Label264 { get => _Label264; set => _Label264 = value; }

        [AccessedThroughProperty("TabPage23")]
        private TabPage _TabPage23;
        internal virtual TabPage TabPage23 { get => _TabPage23; set => _TabPage23 = value; }

        [AccessedThroughProperty("Label265")]
        private Label _Label265;
        internal virtual Label Label265 { get => _Label265; set => _Label265 = value; }

        [AccessedThroughProperty("sprSchUD")]
        private FpSpread _sprSchUD;
        /// <summary>
        /// Rewires three events, Change, Advance and MouseDown. Of the properties here, only this
        /// one and sprSetoffBfLosses hook the Change event.
        /// </summary>
        internal virtual FpSpread sprSchUD
        {
            get => _sprSchUD;
            set
            {
                // Delegates for the three handlers, built once so both the removal and the
                // addition refer to the same methods.
                ChangeEventHandler changeEventHandler = sprSchUD_Change;
                AdvanceEventHandler advanceEventHandler = sprSchUD_Advance;
                MouseEventHandler value2 = sprSchUD_MouseDown;
                FpSpread sprSchUD = _sprSchUD;
                // On replacement, all three handlers are removed from the old control. On the
                // first assignment the field is null and this is skipped.
                if (sprSchUD != null)
                {
                    sprSchUD.Change -= changeEventHandler;
                    sprSchUD.Advance -= advanceEventHandler;
                    sprSchUD.MouseDown -= value2;
                }
                // The field is updated before the attach step re-reads it, so the new control
                // receives the handlers.
                _sprSchUD = value;
                sprSchUD = _sprSchUD;
                if (sprSchUD != null)
                {
                    // Attach order matches the detach order above. Each event gets exactly one
                    // subscription per assignment.
                    sprSchUD.Change += changeEventHandler;
                    sprSchUD.Advance += advanceEventHandler;
                    sprSchUD.MouseDown += value2;
                }
            }
        }

        [AccessedThroughProperty("sprSchUD_Sheet1")]
        private SheetView _sprSchUD_Sheet1;
        internal virtual SheetView sprSchUD_Sheet1 { get => _sprSchUD_Sheet1; set => _sprSchUD_Sheet1 = value; }

        [AccessedThroughProperty("sprSetoffBfLosses")]
        private FpSpread _sprSetoffBfLosses;
        /// <summary>
        /// Wires only the Change event, to sprSetoffBfLosses_Change, using the same detach, store
        /// and attach steps as the other spreadsheets.
        /// </summary>
        internal virtual FpSpread sprSetoffBfLosses
        {
            get => _sprSetoffBfLosses;
            set
            {
                ChangeEventHandler value2 = sprSetoffBfLosses_Change;
                FpSpread sprSetoffBfLosses = _sprSetoffBfLosses;
                // Remove the change handler from the old control so edits there no longer reach
                // this form.
                if (sprSetoffBfLosses != null)
                {
                    sprSetoffBfLosses.Change -= value2;
                }
                _sprSetoffBfLosses = value;
                sprSetoffBfLosses = _sprSetoffBfLosses;
                // A null assignment leaves the change handler detached and nothing attached.
                if (sprSetoffBfLosses != null)
                {
                    sprSetoffBfLosses.Change += value2;
                }
            }
        }

        [AccessedThroughProperty("sprSetoffBfLosses_Sheet1")]
        private SheetView _sprSetoffBfLosses_Sheet1;
        internal virtual SheetView sprSetoffBfLosses_Sheet1 { get => _sprSetoffBfLosses_Sheet1; set => _sprSetoffBfLosses_Sheet1 = value; }

        /// <summary>
        /// The txtUD text box properties below are plain stored references with no handlers wired
        /// through their setters.
        /// </summary>
        [AccessedThroughProperty("txtUD5")]
        private TextBox _txtUD5;
        internal virtual TextBox txtUD5 { get => _txtUD5; set => _txtUD5 = value; }

        [AccessedThroughProperty("txtUD6")]
        private TextBox _txtUD6;
        internal virtual TextBox txtUD6 { get => _txtUD6; set => _txtUD6 = value; }

        [AccessedThroughProperty("txtUD4")]
        private TextBox _txtUD4;
        internal virtual TextBox txtUD4 { get => _txtUD4; set => _txtUD4 = value; }

        [AccessedThroughProperty("txtUD3")]
        private TextBox _txtUD3;
        internal virtual TextBox txtUD3 { get => _txtUD3; set => _txtUD3 = value; }

        [AccessedThroughProperty("txtUD2")]
        private TextBox _txtUD2;
        internal virtual TextBox txtUD2 { get => _txtUD2; set => _txtUD2 = value; }

        [AccessedThroughProperty("txtUD1")]
        private TextBox _txtUD1;
        internal virtual TextBox txtUD1 { get => _txtUD1; set => _txtUD1 = value; }
    }
}
