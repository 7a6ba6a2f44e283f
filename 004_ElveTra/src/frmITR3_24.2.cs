namespace ElveTra {
public partial class frmITR3_24 {
	private System.Windows.Forms.ComboBox _cboAccountant;
	
	internal virtual System.Windows.Forms.ComboBox cboAccountant {
		get { return _cboAccountant; }
		// Synchronized makes the setter lock on the form instance, so concurrent assignments to
		// any synchronized control property of this form run one at a time; the getter takes no
		// lock.
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _cboAccountant = value; }
	}
	
	private System.Windows.Forms.Label _Label215;
	
	internal virtual System.Windows.Forms.Label Label215 {
		get { return _Label215; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label215 = value; }
	}
	
	private System.Windows.Forms.Label _Label214;
	
	internal virtual System.Windows.Forms.Label Label214 {
		get { return _Label214; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label214 = value; }
	}
	
	private System.Windows.Forms.Label _Label213;
	
	internal virtual System.Windows.Forms.Label Label213 {
		get { return _Label213; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label213 = value; }
	}
	
	private System.Windows.Forms.Label _Label212;
	
	internal virtual System.Windows.Forms.Label Label212 {
		get { return _Label212; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label212 = value; }
	}
	
	private System.Windows.Forms.Label _Label211;
	
	internal virtual System.Windows.Forms.Label Label211 {
		get { return _Label211; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label211 = value; }
	}
	
	/// <summary>
	/// A MaskedTextBox, so its Text can include mask placeholder characters when the date is only
	/// partly entered.
	/// </summary>
	private System.Windows.Forms.MaskedTextBox _mskDateofAuditReport1;
	
	internal virtual System.Windows.Forms.MaskedTextBox mskDateofAuditReport1 {
		get { return _mskDateofAuditReport1; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _mskDateofAuditReport1 = value; }
	}
	
	/// <summary>
	/// Despite the msk prefix this is a plain TextBox, so no input mask applies and its text
	/// arrives as typed.
	/// </summary>
	private System.Windows.Forms.TextBox _mskAudFrmPAN;
	
	internal virtual System.Windows.Forms.TextBox mskAudFrmPAN {
		get { return _mskAudFrmPAN; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _mskAudFrmPAN = value; }
	}
	
	private System.Windows.Forms.TextBox _txtAuditorNameProprietorshipFirm;
	
	internal virtual System.Windows.Forms.TextBox txtAuditorNameProprietorshipFirm {
		get { return _txtAuditorNameProprietorshipFirm; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _txtAuditorNameProprietorshipFirm = value; }
	}
	
	private System.Windows.Forms.TextBox _txtAuditorMembershipNo;
	
	internal virtual System.Windows.Forms.TextBox txtAuditorMembershipNo {
		get { return _txtAuditorMembershipNo; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _txtAuditorMembershipNo = value; }
	}
	
	private System.Windows.Forms.ComboBox _cboAuditSec;
	
	internal virtual System.Windows.Forms.ComboBox cboAuditSec {
		get { return _cboAuditSec; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _cboAuditSec = value; }
	}
	
	private System.Windows.Forms.Label _Label216;
	
	internal virtual System.Windows.Forms.Label Label216 {
		get { return _Label216; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label216 = value; }
	}
	
	private FarPoint.Win.Spread.FpSpread _sprAuditSec;
	
	internal virtual FarPoint.Win.Spread.FpSpread sprAuditSec {
		get { return _sprAuditSec; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set {
			// Handlers go into locals first so the same delegate instances are removed from the
			// old grid and added to the new one; without this, swapping or clearing the grid would
			// leave the form wired to a control it no longer holds.
			FarPoint.Win.Spread.AdvanceEventHandler obj = this.sprAuditSec_Advance;
			System.Windows.Forms.MouseEventHandler event2 = this.sprAuditSec_MouseDown;
			// An old grid exists only when the property is being reassigned, and its handlers are
			// taken off before the field changes so a replaced grid can no longer raise Advance or
			// MouseDown into this form.
			if (_sprAuditSec != null) {
				_sprAuditSec.Advance -= obj;
				this._sprAuditSec.MouseDown -= event2;
			}
			_sprAuditSec = value;
			// Assigning null detaches the grid and subscribes nothing, so after clearing, the form
			// receives no Advance or MouseDown events from any audit-section grid.
			if (_sprAuditSec != null) {
				_sprAuditSec.Advance += obj;
				this._sprAuditSec.MouseDown += event2;
			}
		}
	}
	
	/// <summary>
	/// The sheet is held apart from its grid, and assigning a new grid through sprAuditSec leaves
	/// this field unchanged; the two have to be reassigned together for them to match.
	/// </summary>
	private FarPoint.Win.Spread.SheetView _sprAuditSec_Sheet1;
	
	internal virtual FarPoint.Win.Spread.SheetView sprAuditSec_Sheet1 {
		get { return _sprAuditSec_Sheet1; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _sprAuditSec_Sheet1 = value; }
	}
	
	private FarPoint.Win.Spread.FpSpread _sprBusinessActivity;
	
	internal virtual FarPoint.Win.Spread.FpSpread sprBusinessActivity {
		get { return _sprBusinessActivity; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set {
			// This grid subscribes to five events, and each one appears once in the detach block
			// and once in the attach block; an event added to only one block would be subscribed
			// twice after a reassignment, or left hanging on the old grid.
			FarPoint.Win.Spread.AdvanceEventHandler obj = this.sprBusinessActivity_Advance;
			FarPoint.Win.Spread.SubEditorClosedEventHandler obj2 = this.sprBusinessActivity_SubEditorClosed;
			FarPoint.Win.Spread.SubEditorOpeningEventHandler obj3 = this.sprBusinessActivity_SubEditorOpening;
			System.Windows.Forms.MouseEventHandler event4 = this.sprBusinessActivity_MouseDown;
			// ComboCloseUp is wired together with SubEditorOpening and SubEditorClosed, so editor
			// and combo handling on this grid depend on all three being present on the same
			// control instance.
			FarPoint.Win.Spread.EditorNotifyEventHandler event5 = this.sprBusinessActivity_ComboCloseUp;
			// Unsubscribing before the new value is stored is what keeps repeated assignments from
			// stacking handlers, because each += on the same event adds another invocation.
			if (_sprBusinessActivity != null) {
				_sprBusinessActivity.Advance -= obj;
				this._sprBusinessActivity.SubEditorClosed -= obj2;
				this._sprBusinessActivity.SubEditorOpening -= obj3;
				this._sprBusinessActivity.MouseDown -= event4;
				this._sprBusinessActivity.ComboCloseUp -= event5;
			}
			_sprBusinessActivity = value;
			if (_sprBusinessActivity != null) {
				_sprBusinessActivity.Advance += obj;
				this._sprBusinessActivity.SubEditorClosed += obj2;
				this._sprBusinessActivity.SubEditorOpening += obj3;
				this._sprBusinessActivity.MouseDown += event4;
				this._sprBusinessActivity.ComboCloseUp += event5;
			}
		}
	}
	
	/// <summary>
	/// As with the other sheet fields, this is not updated by the sprBusinessActivity setter and
	/// has to be kept in step with it separately.
	/// </summary>
	private FarPoint.Win.Spread.SheetView _sprBusinessActivity_Sheet1;
	
	internal virtual FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1 {
		get { return _sprBusinessActivity_Sheet1; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _sprBusinessActivity_Sheet1 = value; }
	}
	
	private System.Windows.Forms.Label _Label223;
	
	internal virtual System.Windows.Forms.Label Label223 {
		get { return _Label223; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label223 = value; }
	}
	
	private System.Windows.Forms.TabPage _TabPage24;
	
	internal virtual System.Windows.Forms.TabPage TabPage24 {
		get { return _TabPage24; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _TabPage24 = value; }
	}
	
	private FarPoint.Win.Spread.FpSpread _sprBalanceSheet;
	
	/// <summary>
	/// Unlike the audit, activity, goods and product grids, this property wires no events, so
	/// assigning a different balance-sheet grid carries no handlers across.
	/// </summary>
	internal virtual FarPoint.Win.Spread.FpSpread sprBalanceSheet {
		get { return _sprBalanceSheet; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _sprBalanceSheet = value; }
	}
	
	private FarPoint.Win.Spread.SheetView _sprBalanceSheet_Sheet1;
	
	internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1 {
		get { return _sprBalanceSheet_Sheet1; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _sprBalanceSheet_Sheet1 = value; }
	}
	
	private System.Windows.Forms.Label _lblBS;
	
	internal virtual System.Windows.Forms.Label lblBS {
		get { return _lblBS; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _lblBS = value; }
	}
	
	private System.Windows.Forms.TabPage _TabPage25;
	
	internal virtual System.Windows.Forms.TabPage TabPage25 {
		get { return _TabPage25; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _TabPage25 = value; }
	}
	
	private System.Windows.Forms.Label _lblPL;
	
	internal virtual System.Windows.Forms.Label lblPL {
		get { return _lblPL; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _lblPL = value; }
	}
	
	/// <summary>
	/// This sheet is exposed with no matching grid property in this part of the class, so code that
	/// reaches it does so only through this field.
	/// </summary>
	private FarPoint.Win.Spread.SheetView _sprPLAccount_Sheet1;
	
	internal virtual FarPoint.Win.Spread.SheetView sprPLAccount_Sheet1 {
		get { return _sprPLAccount_Sheet1; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _sprPLAccount_Sheet1 = value; }
	}
	
	private System.Windows.Forms.TabPage _TabPage26;
	
	internal virtual System.Windows.Forms.TabPage TabPage26 {
		get { return _TabPage26; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _TabPage26 = value; }
	}
	
	private System.Windows.Forms.Label _Label237;
	
	internal virtual System.Windows.Forms.Label Label237 {
		get { return _Label237; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label237 = value; }
	}
	
	private FarPoint.Win.Spread.FpSpread _sprOI;
	
	/// <summary>
	/// No events are subscribed here, so replacing this grid needs no unsubscription step.
	/// </summary>
	internal virtual FarPoint.Win.Spread.FpSpread sprOI {
		get { return _sprOI; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _sprOI = value; }
	}
	
	private FarPoint.Win.Spread.SheetView _sprOI_Sheet1;
	
	internal virtual FarPoint.Win.Spread.SheetView sprOI_Sheet1 {
		get { return _sprOI_Sheet1; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _sprOI_Sheet1 = value; }
	}
	
	private System.Windows.Forms.TabPage _TabPage27;
	
	internal virtual System.Windows.Forms.TabPage TabPage27 {
		get { return _TabPage27; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _TabPage27 = value; }
	}
	
	private System.Windows.Forms.Label _Label239;
	
	internal virtual System.Windows.Forms.Label Label239 {
		get { return _Label239; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label239 = value; }
	}
	
	private FarPoint.Win.Spread.FpSpread _sprGoodsTraded;
	
	internal virtual FarPoint.Win.Spread.FpSpread sprGoodsTraded {
		get { return _sprGoodsTraded; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set {
			// The same detach-then-attach pattern as the audit-section grid: the delegates are
			// captured once so the instances removed and added match exactly.
			FarPoint.Win.Spread.AdvanceEventHandler obj = this.sprGoodsTraded_Advance;
			System.Windows.Forms.MouseEventHandler event2 = this.sprGoodsTraded_MouseDown;
			// Skipped on the first assignment, when the field is still null, so there is nothing
			// to detach.
			if (_sprGoodsTraded != null) {
				_sprGoodsTraded.Advance -= obj;
				this._sprGoodsTraded.MouseDown -= event2;
			}
			_sprGoodsTraded = value;
			if (_sprGoodsTraded != null) {
				_sprGoodsTraded.Advance += obj;
				this._sprGoodsTraded.MouseDown += event2;
			}
		}
	}
	
	private FarPoint.Win.Spread.SheetView _sprGoodsTraded_Sheet1;
	
	internal virtual FarPoint.Win.Spread.SheetView sprGoodsTraded_Sheet1 {
		get { return _sprGoodsTraded_Sheet1; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _sprGoodsTraded_Sheet1 = value; }
	}
	
	private System.Windows.Forms.Label _Label241;
	
	internal virtual System.Windows.Forms.Label Label241 {
		get { return _Label241; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label241 = value; }
	}
	
	private System.Windows.Forms.Label _Label242;
	
	internal virtual System.Windows.Forms.Label Label242 {
		get { return _Label242; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label242 = value; }
	}
	
	private FarPoint.Win.Spread.FpSpread _sprRawmaterial;
	
	internal virtual FarPoint.Win.Spread.FpSpread sprRawmaterial {
		get { return _sprRawmaterial; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set {
			// Advance and MouseDown are moved from any previous raw-material grid to the new one;
			// a null assignment only detaches.
			FarPoint.Win.Spread.AdvanceEventHandler obj = this.sprRawmaterial_Advance;
			System.Windows.Forms.MouseEventHandler event2 = this.sprRawmaterial_MouseDown;
			if (_sprRawmaterial != null) {
				_sprRawmaterial.Advance -= obj;
				this._sprRawmaterial.MouseDown -= event2;
			}
			_sprRawmaterial = value;
			if (_sprRawmaterial != null) {
				_sprRawmaterial.Advance += obj;
				this._sprRawmaterial.MouseDown += event2;
			}
		}
	}
	
	private FarPoint.Win.Spread.SheetView _sprRawmaterial_Sheet1;
	
	internal virtual FarPoint.Win.Spread.SheetView sprRawmaterial_Sheet1 {
		get { return _sprRawmaterial_Sheet1; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _sprRawmaterial_Sheet1 = value; }
	}
	
	private System.Windows.Forms.Label _Label243;
	
	internal virtual System.Windows.Forms.Label Label243 {
		get { return _Label243; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label243 = value; }
	}
	
	private FarPoint.Win.Spread.FpSpread _sprFinishedProduct;
	
	internal virtual FarPoint.Win.Spread.FpSpread sprFinishedProduct {
		get { return _sprFinishedProduct; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set {
			// Advance and MouseDown are moved from any previous finished-product grid to the new
			// one; a null assignment only detaches.
			FarPoint.Win.Spread.AdvanceEventHandler obj = this.sprFinishedProduct_Advance;
			System.Windows.Forms.MouseEventHandler event2 = this.sprFinishedProduct_MouseDown;
			if (_sprFinishedProduct != null) {
				_sprFinishedProduct.Advance -= obj;
				this._sprFinishedProduct.MouseDown -= event2;
			}
			_sprFinishedProduct = value;
			if (_sprFinishedProduct != null) {
				_sprFinishedProduct.Advance += obj;
				this._sprFinishedProduct.MouseDown += event2;
			}
		}
	}
	
	private FarPoint.Win.Spread.SheetView _sprFinishedProduct_Sheet1;
	
	internal virtual FarPoint.Win.Spread.SheetView sprFinishedProduct_Sheet1 {
		get { return _sprFinishedProduct_Sheet1; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _sprFinishedProduct_Sheet1 = value; }
	}
	
	private System.Windows.Forms.Label _Label244;
	
	internal virtual System.Windows.Forms.Label Label244 {
		get { return _Label244; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label244 = value; }
	}
	
	private System.Windows.Forms.Label _Label61;
	
	internal virtual System.Windows.Forms.Label Label61 {
		get { return _Label61; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label61 = value; }
	}
	
	private System.Windows.Forms.Label _Label59;
	
	internal virtual System.Windows.Forms.Label Label59 {
		get { return _Label59; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label59 = value; }
	}
	
	private System.Windows.Forms.Label _Label60;
	
	internal virtual System.Windows.Forms.Label Label60 {
		get { return _Label60; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label60 = value; }
	}
	
	private System.Windows.Forms.Label _Label58;
	
	internal virtual System.Windows.Forms.Label Label58 {
		get { return _Label58; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label58 = value; }
	}
	
	private System.Windows.Forms.Label _Label57;
	
	internal virtual System.Windows.Forms.Label Label57 {
		get { return _Label57; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label57 = value; }
	}
	
	private System.Windows.Forms.Label _Label245;
	
	internal virtual System.Windows.Forms.Label Label245 {
		get { return _Label245; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label245 = value; }
	}
	
	private System.Windows.Forms.Label _Label247;
	
	internal virtual System.Windows.Forms.Label Label247 {
		get { return _Label247; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label247 = value; }
	}
	
	private System.Windows.Forms.Label _Label246;
	
	internal virtual System.Windows.Forms.Label Label246 {
		get { return _Label246; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label246 = value; }
	}
	
	private System.Windows.Forms.Label _Label248;
	
	internal virtual System.Windows.Forms.Label Label248 {
		get { return _Label248; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label248 = value; }
	}
	
	private System.Windows.Forms.TextBox _txtBPIncome;
	
	internal virtual System.Windows.Forms.TextBox txtBPIncome {
		get { return _txtBPIncome; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _txtBPIncome = value; }
	}
	
	private System.Windows.Forms.Label _Label249;
	
	internal virtual System.Windows.Forms.Label Label249 {
		get { return _Label249; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label249 = value; }
	}
	
	private System.Windows.Forms.Label _Label251;
	
	internal virtual System.Windows.Forms.Label Label251 {
		get { return _Label251; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label251 = value; }
	}
	
	private System.Windows.Forms.Label _Label250;
	
	internal virtual System.Windows.Forms.Label Label250 {
		get { return _Label250; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label250 = value; }
	}
	
	private FarPoint.Win.Spread.FpSpread _sprValidation;
	
	internal virtual FarPoint.Win.Spread.FpSpread sprValidation {
		get { return _sprValidation; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set {
			// CellClick is the only event wired on the validation grid, so selecting an entry in
			// it reaches the form solely through sprValidation_CellClick; if this grid is replaced
			// without going through the setter, clicks stop being handled.
			FarPoint.Win.Spread.CellClickEventHandler obj = this.sprValidation_CellClick;
			// The handler is removed from the outgoing grid so a discarded validation grid cannot
			// keep invoking the form's click handler.
			if (_sprValidation != null) {
				_sprValidation.CellClick -= obj;
			}
			_sprValidation = value;
			if (_sprValidation != null) {
				_sprValidation.CellClick += obj;
			}
		}
	}
	
	/// <summary>
	/// The validation sheet is set independently of sprValidation; code that reads rows from here
	/// assumes it belongs to the grid currently raising CellClick.
	/// </summary>
	private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;
	
	internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1 {
		get { return _sprValidation_Sheet1; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _sprValidation_Sheet1 = value; }
	}
	
	private FarPoint.Win.Spread.FpSpread _sprSch80IB;
	
	/// <summary>
	/// This grid has no event wiring in its setter, so nothing is attached or detached when it is
	/// assigned.
	/// </summary>
	internal virtual FarPoint.Win.Spread.FpSpread sprSch80IB {
		get { return _sprSch80IB; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _sprSch80IB = value; }
	}
	
	private FarPoint.Win.Spread.SheetView _sprSch80IB_Sheet1;
	
	internal virtual FarPoint.Win.Spread.SheetView sprSch80IB_Sheet1 {
		get { return _sprSch80IB_Sheet1; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _sprSch80IB_Sheet1 = value; }
	}
	
	private System.Windows.Forms.TabPage _TabPage28;
	
	internal virtual System.Windows.Forms.TabPage TabPage28 {
		get { return _TabPage28; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _TabPage28 = value; }
	}
	
	private System.Windows.Forms.Label _Label263;
	
	internal virtual System.Windows.Forms.Label Label263 {
		get { return _Label263; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label263 = value; }
	}
	
	private System.Windows.Forms.Label _Label264;
	
	internal virtual System.Windows.Forms.Label Label264 {
		get { return _Label264; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label264 = value; }
	}
	
	private System.Windows.Forms.TabPage _TabPage23;
	
	internal virtual System.Windows.Forms.TabPage TabPage23 {
		get { return _TabPage23; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _TabPage23 = value; }
	}
	
	private System.Windows.Forms.Label _Label265;
	
	internal virtual System.Windows.Forms.Label Label265 {
		get { return _Label265; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set { _Label265 = value; }
	}
}
}
