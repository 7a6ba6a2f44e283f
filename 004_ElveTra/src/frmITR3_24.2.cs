/*
 * Six spreadsheet-control properties of the form, each pairing a backing field with event wiring.
 * Every setter detaches its handlers from the control currently held, stores the new value, then
 * attaches the same handlers to it, so a control only raises events into the form while it is the
 * one assigned. Assigning null just unhooks the old control. The setters are synchronized on the
 * form instance, so two assignments cannot interleave their detach and attach steps.
 */
namespace ElveTra {
public partial class frmITR3_24 {
	
	internal virtual FarPoint.Win.Spread.FpSpread sprAuditSec {
		get { return _sprAuditSec; }
		// Synchronized on an instance member locks on the form object itself for the whole setter.
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set {
			// Delegates are built fresh on each call, but removal matches by target and method, so
			// these new instances still detach the handlers added by an earlier assignment.
			FarPoint.Win.Spread.AdvanceEventHandler obj = this.sprAuditSec_Advance;
			System.Windows.Forms.MouseEventHandler event2 = this.sprAuditSec_MouseDown;
			// On the first assignment the field is null, so there is nothing to detach, and this
			// guard avoids dereferencing it.
			if (_sprAuditSec != null) {
				_sprAuditSec.Advance -= obj;
				this._sprAuditSec.MouseDown -= event2;
			}
			// Reassigning the same control removes and then re-adds each handler, so it stays
			// subscribed once rather than twice.
			_sprAuditSec = value;
			if (_sprAuditSec != null) {
				_sprAuditSec.Advance += obj;
				this._sprAuditSec.MouseDown += event2;
			}
		}
	}
	
	internal virtual FarPoint.Win.Spread.FpSpread sprBusinessActivity {
		get { return _sprBusinessActivity; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set {
			// This control carries five handlers, including the sub-editor opening and closing
			// pair and combo close-up. Any handler added here must also be removed in the block
			// below, or it would stay attached to a replaced control.
			FarPoint.Win.Spread.AdvanceEventHandler obj = this.sprBusinessActivity_Advance;
			FarPoint.Win.Spread.SubEditorClosedEventHandler obj2 = this.sprBusinessActivity_SubEditorClosed;
			FarPoint.Win.Spread.SubEditorOpeningEventHandler obj3 = this.sprBusinessActivity_SubEditorOpening;
			System.Windows.Forms.MouseEventHandler event4 = this.sprBusinessActivity_MouseDown;
			FarPoint.Win.Spread.EditorNotifyEventHandler event5 = this.sprBusinessActivity_ComboCloseUp;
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
	
	internal virtual FarPoint.Win.Spread.FpSpread sprGoodsTraded {
		get { return _sprGoodsTraded; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set {
			FarPoint.Win.Spread.AdvanceEventHandler obj = this.sprGoodsTraded_Advance;
			System.Windows.Forms.MouseEventHandler event2 = this.sprGoodsTraded_MouseDown;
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
	
	internal virtual FarPoint.Win.Spread.FpSpread sprRawmaterial {
		get { return _sprRawmaterial; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set {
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
	
	internal virtual FarPoint.Win.Spread.FpSpread sprFinishedProduct {
		get { return _sprFinishedProduct; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set {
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
	
	internal virtual FarPoint.Win.Spread.FpSpread sprValidation {
		get { return _sprValidation; }
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set {
			// The validation grid reacts only to cell clicks and has no Advance or MouseDown
			// handler.
			FarPoint.Win.Spread.CellClickEventHandler obj = this.sprValidation_CellClick;
			if (_sprValidation != null) {
				_sprValidation.CellClick -= obj;
			}
			_sprValidation = value;
			if (_sprValidation != null) {
				_sprValidation.CellClick += obj;
			}
		}
	}
}
}
