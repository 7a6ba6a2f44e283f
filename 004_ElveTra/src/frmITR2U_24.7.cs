/*
 * Exposes the form's labels, text boxes, combo boxes, masked box, tab pages and FarPoint
 * spreadsheet controls as overridable internal properties over private backing fields. Plain
 * properties just read and write their field, while the others rewire event handlers in the
 * setter, so only the control instance currently assigned raises TextChanged, SelectedIndexChanged
 * or spreadsheet events into the form's handlers. Each wiring setter removes handlers from the
 * outgoing control before storing the new one, then adds them to the incoming one, skipping either
 * step when that side is null. Several text boxes share a handler named after a different field,
 * so edits in any of them run the same code.
 */
using System.Security.Cryptography;
using FarPoint.Win.Spread;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR2U_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label319 {
			get { return _Label319; }
			set { _Label319 = value; }
		}
		
		/// <summary>
		/// Backing field for txtIncreliefus89AOS; assigning it directly instead of through the
		/// property skips the TextChanged rewiring below.
		/// </summary>
		private System.Windows.Forms.TextBox _txtIncreliefus89AOS;
		/// <summary>
		/// Edits in this box run txtOtherGrossIncome_TextChanged, a handler named after a different
		/// field.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtIncreliefus89AOS {
			get { return _txtIncreliefus89AOS; }
			set {
				// Detach before the field is overwritten: once it is replaced, the old reference
				// is lost and that control would stay subscribed to this form.
				if (_txtIncreliefus89AOS != null) {
					_txtIncreliefus89AOS.TextChanged -= txtOtherGrossIncome_TextChanged;
                }
				_txtIncreliefus89AOS = value;
				// Re-assigning the same instance leaves exactly one subscription, because the
				// removal above undoes the earlier add; assigning null only detaches.
				if (_txtIncreliefus89AOS != null) {
					_txtIncreliefus89AOS.TextChanged += txtOtherGrossIncome_TextChanged;
                }
			}
		}
		
		internal virtual System.Windows.Forms.Label Label446 {
			get { return _Label446; }
			set { _Label446 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtTaxDeferredPayableCY {
			get { return _txtTaxDeferredPayableCY; }
			set { _txtTaxDeferredPayableCY = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label450 {
			get { return _Label450; }
			set { _Label450 = value; }
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage23 {
			get { return _TabPage23; }
			set { _TabPage23 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label451 {
			get { return _Label451; }
			set { _Label451 = value; }
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprESOP {
			get { return _sprESOP; }
			// ButtonClicked and Change move together; any event added to the attach list must also
			// go in the detach list, or the outgoing control keeps firing it and re-assigning the
			// same control subscribes it twice.
			set {
				if (_sprESOP != null) {
					this._sprESOP.ButtonClicked -= sprESOP_ButtonClicked;
					this._sprESOP.Change -= sprESOP_Change;
                }
				_sprESOP = value;
				if (_sprESOP != null) {
					this._sprESOP.ButtonClicked += sprESOP_ButtonClicked;
					this._sprESOP.Change += sprESOP_Change;
                }
			}
		}
		
		/// <summary>
		/// Plain property: setting a sheet here only stores the reference and neither attaches it
		/// to sprESOP nor wires any events.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprESOP_Sheet1 {
			get { return _sprESOP_Sheet1; }
			set { _sprESOP_Sheet1 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtTotalTaxAttributedAmt {
			get { return _txtTotalTaxAttributedAmt; }
			set { _txtTotalTaxAttributedAmt = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox TextBox1 {
			get { return _TextBox1; }
			set { _TextBox1 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label452 {
			get { return _Label452; }
			set { _Label452 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label455 {
			get { return _Label455; }
			set { _Label455 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label425 {
			get { return _Label425; }
			set { _Label425 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label422 {
			get { return _Label422; }
			set { _Label422 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label423 {
			get { return _Label423; }
			set { _Label423 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label424 {
			get { return _Label424; }
			set { _Label424 = value; }
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage24 {
			get { return _TabPage24; }
			set { _TabPage24 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label454 {
			get { return _Label454; }
			set { _Label454 = value; }
		}
		
		/// <summary>
		/// Wired to its own txtTotalVDA_TextChanged handler, unlike txttotVDA further down, whose
		/// name differs only in letter case.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalVDA {
			get { return _txtTotalVDA; }
			set {
				if (_txtTotalVDA != null) {
					_txtTotalVDA.TextChanged -= txtTotalVDA_TextChanged;
                }
				_txtTotalVDA = value;
				if (_txtTotalVDA != null) {
					_txtTotalVDA.TextChanged += txtTotalVDA_TextChanged;
                }
			}
		}
		
		internal virtual System.Windows.Forms.Label Label453 {
			get { return _Label453; }
			set { _Label453 = value; }
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprVDA {
			get { return _sprVDA; }
			// Advance, Change and MouseDown are removed and added as a matched set so the grid's
			// edit, cell-movement and mouse events follow whichever FpSpread is assigned.
			set {
				if (_sprVDA != null) {
					this._sprVDA.Advance -= sprVDA_Advance;
					this._sprVDA.Change -= sprVDA_Change;
					this._sprVDA.MouseDown -= sprVDA_MouseDown;
                }
				_sprVDA = value;
				if (_sprVDA != null) {
					this._sprVDA.Advance += sprVDA_Advance;
					this._sprVDA.Change += sprVDA_Change;
					this._sprVDA.MouseDown += sprVDA_MouseDown;
                }
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1 {
			get { return _sprVDA_Sheet1; }
			set { _sprVDA_Sheet1 = value; }
		}
		
		internal virtual System.Windows.Forms.Label lblITR2 {
			get { return _lblITR2; }
			set { _lblITR2 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label456 {
			get { return _Label456; }
			set { _Label456 = value; }
		}
		
		/// <summary>
		/// Not the same control as txtTotalVDA: this box differs from it only in letter case and
		/// routes its edits to txtTotalCG_TextChanged instead.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txttotVDA {
			get { return _txttotVDA; }
			set {
				if (_txttotVDA != null) {
					_txttotVDA.TextChanged -= txtTotalCG_TextChanged;
                }
				_txttotVDA = value;
				if (_txttotVDA != null) {
					_txttotVDA.TextChanged += txtTotalCG_TextChanged;
                }
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtCGC3 {
			get { return _txtCGC3; }
			set { _txtCGC3 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label457 {
			get { return _Label457; }
			set { _Label457 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label458 {
			get { return _Label458; }
			set { _Label458 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label459 {
			get { return _Label459; }
			set { _Label459 = value; }
		}
		
        /// <summary>
        /// Edits in this box run txtCGIncome_TextChanged rather than a handler bearing its own
        /// name.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtBTI3d
        {
            get { return _txtBTI3d; }
            set
            {
                if (_txtBTI3d != null)
                {
                    _txtBTI3d.TextChanged -= txtCGIncome_TextChanged;
                }
                _txtBTI3d = value;
                if (_txtBTI3d != null)
                {
                    _txtBTI3d.TextChanged += txtCGIncome_TextChanged;
                }
            }
        }
		
		internal virtual System.Windows.Forms.Label Label460 {
			get { return _Label460; }
			set { _Label460 = value; }
		}
		
		/// <summary>
		/// Edits in this box run txtSalIncome_TextChanged rather than a handler bearing its own
		/// name.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtBTI3e {
			get { return _txtBTI3e; }
			set {
				if (_txtBTI3e != null) {
					_txtBTI3e.TextChanged -= txtSalIncome_TextChanged;
                }
				_txtBTI3e = value;
				if (_txtBTI3e != null) {
					_txtBTI3e.TextChanged += txtSalIncome_TextChanged;
                }
			}
		}
		
		internal virtual System.Windows.Forms.Label Label461 {
			get { return _Label461; }
			set { _Label461 = value; }
		}
		
		/// <summary>
		/// Plain property with no event wiring, so events from this grid reach no handler through
		/// this property.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread FpSpread1 {
			get { return _FpSpread1; }
			set { _FpSpread1 = value; }
		}
		
		/// <summary>
		/// Plain property; setting it does not attach the sheet to sprTCS or to any other grid.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1 {
			get { return _sprTCS_Sheet1; }
			set { _sprTCS_Sheet1 = value; }
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprTCS {
			get { return _sprTCS; }
			// Six events are rewired here, listed in the same order in the detach and attach
			// blocks; keeping the two lists identical is what stops a replaced grid from still
			// raising Change, Advance, MouseDown, Enter, Leave or ComboCloseUp into the form.
			set {
				if (_sprTCS != null) {
					this._sprTCS.Change -= sprTCS_Change;
					this._sprTCS.Advance -= sprTCS_Advance;
					this._sprTCS.MouseDown -= sprTCS_MouseDown;
					this._sprTCS.Enter -= sprTCS_Enter;
					this._sprTCS.Leave -= sprTCS_Leave;
					this._sprTCS.ComboCloseUp -= sprTCS_ComboCloseUp;
                }
				_sprTCS = value;
				if (_sprTCS != null) {
					this._sprTCS.Change += sprTCS_Change;
					this._sprTCS.Advance += sprTCS_Advance;
					this._sprTCS.MouseDown += sprTCS_MouseDown;
					this._sprTCS.Enter += sprTCS_Enter;
					this._sprTCS.Leave += sprTCS_Leave;
					this._sprTCS.ComboCloseUp += sprTCS_ComboCloseUp;
                }
			}
		}
		
		/// <summary>
		/// Shares txtFamilyPension_TextChanged with txtSec562XIII and txtSec562XII, so a change in
		/// any of the three boxes runs the same handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtIncomeNotifiedPrYr89AOS {
			get { return _txtIncomeNotifiedPrYr89AOS; }
			set {
				if (_txtIncomeNotifiedPrYr89AOS != null) {
					_txtIncomeNotifiedPrYr89AOS.TextChanged -= txtFamilyPension_TextChanged;
                }
				_txtIncomeNotifiedPrYr89AOS = value;
				if (_txtIncomeNotifiedPrYr89AOS != null) {
					_txtIncomeNotifiedPrYr89AOS.TextChanged += txtFamilyPension_TextChanged;
                }
			}
		}
		
		internal virtual System.Windows.Forms.Label Label462 {
			get { return _Label462; }
			set { _Label462 = value; }
		}
		
		/// <summary>
		/// Plain property: unlike txt80CCHAmt, edits in this box trigger no TextChanged handler
		/// through this property.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80CCHAllowable {
			get { return _txt80CCHAllowable; }
			set { _txt80CCHAllowable = value; }
		}
		
		/// <summary>
		/// Edits in this box run txt80CAmt_TextChanged, a handler named after a different field.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80CCHAmt {
			get { return _txt80CCHAmt; }
			set {
				if (_txt80CCHAmt != null) {
					_txt80CCHAmt.TextChanged -= txt80CAmt_TextChanged;
                }
				_txt80CCHAmt = value;
				if (_txt80CCHAmt != null) {
					_txt80CCHAmt.TextChanged += txt80CAmt_TextChanged;
                }
			}
		}
		
		internal virtual System.Windows.Forms.Label Label463 {
			get { return _Label463; }
			set { _Label463 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label464 {
			get { return _Label464; }
			set { _Label464 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtsebiRegnNo {
			get { return _txtsebiRegnNo; }
			set { _txtsebiRegnNo = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label465 {
			get { return _Label465; }
			set { _Label465 = value; }
		}
		
		/// <summary>
		/// Plain property, so changing this combo's selection reaches no handler through this
		/// property, unlike cboOutNewTax.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboFiiFpiFlag {
			get { return _cboFiiFpiFlag; }
			set { _cboFiiFpiFlag = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label466 {
			get { return _Label466; }
			set { _Label466 = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtVerPlace {
			get { return _txtVerPlace; }
			set { _txtVerPlace = value; }
		}
		
		internal virtual System.Windows.Forms.ComboBox cboOutNewTax {
			get { return _cboOutNewTax; }
			// Only SelectedIndexChanged is moved; assigning null detaches the handler and leaves
			// the field null, so callers reading cboOutNewTax afterwards must allow for that.
			set {
				if (_cboOutNewTax != null) {
					_cboOutNewTax.SelectedIndexChanged -= cboOutNewTax_SelectedIndexChanged;
                }
				_cboOutNewTax = value;
				if (_cboOutNewTax != null) {
					_cboOutNewTax.SelectedIndexChanged += cboOutNewTax_SelectedIndexChanged;
                }
			}
		}
		
		internal virtual System.Windows.Forms.Label Label467 {
			get { return _Label467; }
			set { _Label467 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label470 {
			get { return _Label470; }
			set { _Label470 = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label469 {
			get { return _Label469; }
			set { _Label469 = value; }
		}
		
		/// <summary>
		/// Plain property with no event wiring; text typed into the masked box is not observed
		/// through this property.
		/// </summary>
		internal virtual System.Windows.Forms.MaskedTextBox mskLEIDate {
			get { return _mskLEIDate; }
			set { _mskLEIDate = value; }
		}
		
		internal virtual System.Windows.Forms.TextBox txtLEINumber {
			get { return _txtLEINumber; }
			set { _txtLEINumber = value; }
		}
		
		internal virtual System.Windows.Forms.Label Label468 {
			get { return _Label468; }
			set { _Label468 = value; }
		}
		
		/// <summary>
		/// Third box routed to txtFamilyPension_TextChanged, alongside txtIncomeNotifiedPrYr89AOS
		/// and txtSec562XII.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtSec562XIII {
			get { return _txtSec562XIII; }
			set {
				if (_txtSec562XIII != null) {
					_txtSec562XIII.TextChanged -= txtFamilyPension_TextChanged;
                }
				_txtSec562XIII = value;
				if (_txtSec562XIII != null) {
					_txtSec562XIII.TextChanged += txtFamilyPension_TextChanged;
                }
			}
		}
		
		internal virtual System.Windows.Forms.Label Label471 {
			get { return _Label471; }
			set { _Label471 = value; }
		}
		
		/// <summary>
		/// Same detach-then-attach order as the other wiring setters, again targeting the shared
		/// txtFamilyPension_TextChanged handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtSec562XII {
			get { return _txtSec562XII; }
			set {
				if (_txtSec562XII != null) {
					_txtSec562XII.TextChanged -= txtFamilyPension_TextChanged;
                }
				_txtSec562XII = value;
				if (_txtSec562XII != null) {
					_txtSec562XII.TextChanged += txtFamilyPension_TextChanged;
                }
			}
		}
	}
}
