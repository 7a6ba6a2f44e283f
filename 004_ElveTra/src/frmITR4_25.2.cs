/*
 * A partial form class that exposes its grid and text controls as properties whose setters manage
 * event subscriptions, so that whatever control instance is assigned becomes the one that drives
 * this form's handlers. Each setter that wires events first removes them from the control
 * currently held, stores the new value in the backing field, then adds the same handlers to the
 * new control if it is not null. The seven FpSpread grids feed cell navigation, edits and mouse
 * clicks into per-grid handlers, and the four 80G sheets also report CellChanged. Several text
 * boxes share a single TextChanged handler, so a change in any one of them runs the same code
 * path.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Data.SqlClient;

namespace ElveTra
{
public partial class frmITR4_25 : System.Windows.Forms.Form
{
	/// <summary>
	/// Assigning a grid here moves its Advance, Change, EditChange and MouseDown subscriptions, so
	/// the grid assigned last is the only one this property keeps hooked to the salary handlers.
	/// </summary>
	internal virtual FarPoint.Win.Spread.FpSpread sprTDSOnSalary {
		get { return _sprTDSOnSalary; }
		set {
			// Unsubscribing before the swap keeps a replaced grid from still calling into this
			// form. If the same instance is assigned again, the remove then add leaves exactly one
			// subscription rather than two.
			if (_sprTDSOnSalary != null) {
				_sprTDSOnSalary.Advance -= sprTDSOnSalary_Advance;
				_sprTDSOnSalary.Change -= sprTDSOnSalary_Change;
				_sprTDSOnSalary.EditChange -= sprTDSOnSalary_EditChange;
				_sprTDSOnSalary.MouseDown -= sprTDSOnSalary_MouseDown;
			}
			// The field is updated between the two blocks, so the second block subscribes the new
			// instance. Assigning null only detaches and leaves nothing wired.
			_sprTDSOnSalary = value;
			if (_sprTDSOnSalary != null) {
				_sprTDSOnSalary.Advance += sprTDSOnSalary_Advance;
				_sprTDSOnSalary.Change += sprTDSOnSalary_Change;
				_sprTDSOnSalary.EditChange += sprTDSOnSalary_EditChange;
				_sprTDSOnSalary.MouseDown += sprTDSOnSalary_MouseDown;
			}
		}
	}
	/// <summary>
	/// The sheet for the salary grid is stored without any event wiring; sheet-level CellChanged is
	/// hooked only for the 80G sheets below.
	/// </summary>
	internal virtual FarPoint.Win.Spread.SheetView sprTDSOnSalary_Sheet1 {
		get { return _sprTDSOnSalary_Sheet1; }
		set {
			_sprTDSOnSalary_Sheet1 = value;
		}
	}

	/// <summary>
	/// Plain control properties like this one have no handlers, so replacing the control just swaps
	/// the reference.
	/// </summary>
	internal virtual TextBox txtTotTaxDeductedFrmSal {
		get { return _txtTotTaxDeductedFrmSal; }
		set {
			_txtTotTaxDeductedFrmSal = value;
		}
	}
	/// <summary>
	/// Unlike the salary grid, this grid also forwards Enter and Leave, so its handlers run when
	/// focus moves into or out of the grid as a whole, not only on cell edits.
	/// </summary>
	internal virtual FarPoint.Win.Spread.FpSpread sprTDSOnOthThanSal {
		get { return _sprTDSOnOthThanSal; }
		set {
			if (_sprTDSOnOthThanSal != null) {
				_sprTDSOnOthThanSal.Change -= sprTDSOnOthThanSal_Change;
				_sprTDSOnOthThanSal.Advance -= sprTDSOnOthThanSal_Advance;
				_sprTDSOnOthThanSal.EditChange -= sprTDSOnOthThanSal_EditChange;
				_sprTDSOnOthThanSal.Enter -= sprTDSOnOthThanSal_Enter;
				_sprTDSOnOthThanSal.Leave -= sprTDSOnOthThanSal_Leave;
				_sprTDSOnOthThanSal.MouseDown -= sprTDSOnOthThanSal_MouseDown;
			}
			_sprTDSOnOthThanSal = value;
			if (_sprTDSOnOthThanSal != null) {
				_sprTDSOnOthThanSal.Change += sprTDSOnOthThanSal_Change;
				_sprTDSOnOthThanSal.Advance += sprTDSOnOthThanSal_Advance;
				_sprTDSOnOthThanSal.EditChange += sprTDSOnOthThanSal_EditChange;
				_sprTDSOnOthThanSal.Enter += sprTDSOnOthThanSal_Enter;
				_sprTDSOnOthThanSal.Leave += sprTDSOnOthThanSal_Leave;
				_sprTDSOnOthThanSal.MouseDown += sprTDSOnOthThanSal_MouseDown;
			}
		}
	}
	/// <summary>
	/// Stored without subscriptions, like the salary sheet.
	/// </summary>
	internal virtual FarPoint.Win.Spread.SheetView sprTDSOnOthThanSal_Sheet1 {
		get { return _sprTDSOnOthThanSal_Sheet1; }
		set {
			_sprTDSOnOthThanSal_Sheet1 = value;
		}
	}
	/// <summary>
	/// Wires the same six events as the non-salary grid, including Enter and Leave, to handlers
	/// specific to this grid.
	/// </summary>
	internal virtual FarPoint.Win.Spread.FpSpread sprTCS {
		get { return _sprTCS; }
		set {
			if (_sprTCS != null) {
				_sprTCS.Change -= sprTCS_Change;
				_sprTCS.Advance -= sprTCS_Advance;
				_sprTCS.EditChange -= sprTCS_EditChange;
				_sprTCS.MouseDown -= sprTCS_MouseDown;
				_sprTCS.Enter -= sprTCS_Enter;
				_sprTCS.Leave -= sprTCS_Leave;
			}
			_sprTCS = value;
			if (_sprTCS != null) {
				_sprTCS.Change += sprTCS_Change;
				_sprTCS.Advance += sprTCS_Advance;
				_sprTCS.EditChange += sprTCS_EditChange;
				_sprTCS.MouseDown += sprTCS_MouseDown;
				_sprTCS.Enter += sprTCS_Enter;
				_sprTCS.Leave += sprTCS_Leave;
			}
		}
	}
	internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1 {
		get { return _sprTCS_Sheet1; }
		set {
			_sprTCS_Sheet1 = value;
		}
	}

	/// <summary>
	/// Holds no event wiring, so writing to it does not fire any handler defined in this class.
	/// </summary>
	internal virtual TextBox txtTotAmtClaimed {
		get { return _txtTotAmtClaimed; }
		set {
			_txtTotAmtClaimed = value;
		}
	}

	internal virtual TextBox txtTCSTotAmtClaimed {
		get { return _txtTCSTotAmtClaimed; }
		set {
			_txtTCSTotAmtClaimed = value;
		}
	}

	internal virtual TextBox txtTotEligibleDonat80G {
		get { return _txtTotEligibleDonat80G; }
		set {
			_txtTotEligibleDonat80G = value;
		}
	}

	/// <summary>
	/// All four eligible-amount boxes, A through D, subscribe the same
	/// txtELgAmtDonationA_TextChanged handler, so one method reacts to a text change in any of
	/// them. Swapping one box moves only that box's subscription.
	/// </summary>
	internal virtual TextBox txtELgAmtDonationD {
		get { return _txtELgAmtDonationD; }
		set {
			if (_txtELgAmtDonationD != null) {
				_txtELgAmtDonationD.TextChanged -= txtELgAmtDonationA_TextChanged;
			}
			_txtELgAmtDonationD = value;
			if (_txtELgAmtDonationD != null) {
				_txtELgAmtDonationD.TextChanged += txtELgAmtDonationA_TextChanged;
			}
		}
	}

	internal virtual TextBox txtELgAmtDonationC {
		get { return _txtELgAmtDonationC; }
		set {
			if (_txtELgAmtDonationC != null) {
				_txtELgAmtDonationC.TextChanged -= txtELgAmtDonationA_TextChanged;
			}
			_txtELgAmtDonationC = value;
			if (_txtELgAmtDonationC != null) {
				_txtELgAmtDonationC.TextChanged += txtELgAmtDonationA_TextChanged;
			}
		}
	}

	internal virtual TextBox txtELgAmtDonationB {
		get { return _txtELgAmtDonationB; }
		set {
			if (_txtELgAmtDonationB != null) {
				_txtELgAmtDonationB.TextChanged -= txtELgAmtDonationA_TextChanged;
			}
			_txtELgAmtDonationB = value;
			if (_txtELgAmtDonationB != null) {
				_txtELgAmtDonationB.TextChanged += txtELgAmtDonationA_TextChanged;
			}
		}
	}

	/// <summary>
	/// Box A is wired the same way as B, C and D; the handler name follows this box but is shared
	/// by all four.
	/// </summary>
	internal virtual TextBox txtELgAmtDonationA {
		get { return _txtELgAmtDonationA; }
		set {
			if (_txtELgAmtDonationA != null) {
				_txtELgAmtDonationA.TextChanged -= txtELgAmtDonationA_TextChanged;
			}
			_txtELgAmtDonationA = value;
			if (_txtELgAmtDonationA != null) {
				_txtELgAmtDonationA.TextChanged += txtELgAmtDonationA_TextChanged;
			}
		}
	}

	internal virtual TextBox txtTotalDonat80G {
		get { return _txtTotalDonat80G; }
		set {
			_txtTotalDonat80G = value;
		}
	}

	/// <summary>
	/// The four donation-amount boxes D, C, B and A all route TextChanged to
	/// txtAmtDonationA_TextChanged, in the same way the eligible-amount boxes share one handler.
	/// </summary>
	internal virtual TextBox txtAmtDonationD {
		get { return _txtAmtDonationD; }
		set {
			if (_txtAmtDonationD != null) {
				_txtAmtDonationD.TextChanged -= txtAmtDonationA_TextChanged;
			}
			_txtAmtDonationD = value;
			if (_txtAmtDonationD != null) {
				_txtAmtDonationD.TextChanged += txtAmtDonationA_TextChanged;
			}
		}
	}

	internal virtual TextBox txtAmtDonationC {
		get { return _txtAmtDonationC; }
		set {
			if (_txtAmtDonationC != null) {
				_txtAmtDonationC.TextChanged -= txtAmtDonationA_TextChanged;
			}
			_txtAmtDonationC = value;
			if (_txtAmtDonationC != null) {
				_txtAmtDonationC.TextChanged += txtAmtDonationA_TextChanged;
			}
		}
	}

	internal virtual TextBox txtAmtDonationB {
		get { return _txtAmtDonationB; }
		set {
			if (_txtAmtDonationB != null) {
				_txtAmtDonationB.TextChanged -= txtAmtDonationA_TextChanged;
			}
			_txtAmtDonationB = value;
			if (_txtAmtDonationB != null) {
				_txtAmtDonationB.TextChanged += txtAmtDonationA_TextChanged;
			}
		}
	}

	internal virtual TextBox txtAmtDonationA {
		get { return _txtAmtDonationA; }
		set {
			if (_txtAmtDonationA != null) {
				_txtAmtDonationA.TextChanged -= txtAmtDonationA_TextChanged;
			}
			_txtAmtDonationA = value;
			if (_txtAmtDonationA != null) {
				_txtAmtDonationA.TextChanged += txtAmtDonationA_TextChanged;
			}
		}
	}
	/// <summary>
	/// Each of the four 80G grids, A to D, gets its own Advance, Change, EditChange and MouseDown
	/// handlers rather than a shared one.
	/// </summary>
	internal virtual FarPoint.Win.Spread.FpSpread spr80GD {
		get { return _spr80GD; }
		set {
			if (_spr80GD != null) {
				_spr80GD.Advance -= spr80GD_Advance;
				_spr80GD.Change -= spr80GD_Change;
				_spr80GD.EditChange -= spr80GD_EditChange;
				_spr80GD.MouseDown -= spr80GD_MouseDown;
			}
			_spr80GD = value;
			if (_spr80GD != null) {
				_spr80GD.Advance += spr80GD_Advance;
				_spr80GD.Change += spr80GD_Change;
				_spr80GD.EditChange += spr80GD_EditChange;
				_spr80GD.MouseDown += spr80GD_MouseDown;
			}
		}
	}
	/// <summary>
	/// Unlike the other grids' sheets, each 80G sheet subscribes CellChanged, so value changes are
	/// reported from the sheet model as well as from the grid control's own Change event.
	/// </summary>
	internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1 {
		get { return _spr80GD_Sheet1; }
		set {
			if (_spr80GD_Sheet1 != null) {
				_spr80GD_Sheet1.CellChanged -= spr80GD_Sheet1_CellChanged;
			}
			_spr80GD_Sheet1 = value;
			if (_spr80GD_Sheet1 != null) {
				_spr80GD_Sheet1.CellChanged += spr80GD_Sheet1_CellChanged;
			}
		}
	}
	internal virtual FarPoint.Win.Spread.FpSpread spr80GC {
		get { return _spr80GC; }
		set {
			if (_spr80GC != null) {
				_spr80GC.Advance -= spr80GC_Advance;
				_spr80GC.Change -= spr80GC_Change;
				_spr80GC.EditChange -= spr80GC_EditChange;
				_spr80GC.MouseDown -= spr80GC_MouseDown;
			}
			_spr80GC = value;
			if (_spr80GC != null) {
				_spr80GC.Advance += spr80GC_Advance;
				_spr80GC.Change += spr80GC_Change;
				_spr80GC.EditChange += spr80GC_EditChange;
				_spr80GC.MouseDown += spr80GC_MouseDown;
			}
		}
	}
	/// <summary>
	/// Same detach-then-attach sequence as the other 80G sheets, bound to the handler for grid C.
	/// </summary>
	internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1 {
		get { return _spr80GC_Sheet1; }
		set {
			if (_spr80GC_Sheet1 != null) {
				_spr80GC_Sheet1.CellChanged -= spr80GC_Sheet1_CellChanged;
			}
			_spr80GC_Sheet1 = value;
			if (_spr80GC_Sheet1 != null) {
				_spr80GC_Sheet1.CellChanged += spr80GC_Sheet1_CellChanged;
			}
		}
	}
	internal virtual FarPoint.Win.Spread.FpSpread spr80GB {
		get { return _spr80GB; }
		set {
			if (_spr80GB != null) {
				_spr80GB.Advance -= spr80GB_Advance;
				_spr80GB.Change -= spr80GB_Change;
				_spr80GB.EditChange -= spr80GB_EditChange;
				_spr80GB.MouseDown -= spr80GB_MouseDown;
			}
			_spr80GB = value;
			if (_spr80GB != null) {
				_spr80GB.Advance += spr80GB_Advance;
				_spr80GB.Change += spr80GB_Change;
				_spr80GB.EditChange += spr80GB_EditChange;
				_spr80GB.MouseDown += spr80GB_MouseDown;
			}
		}
	}
	/// <summary>
	/// Grid B's sheet, wired to its own CellChanged handler.
	/// </summary>
	internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1 {
		get { return _spr80GB_Sheet1; }
		set {
			if (_spr80GB_Sheet1 != null) {
				_spr80GB_Sheet1.CellChanged -= spr80GB_Sheet1_CellChanged;
			}
			_spr80GB_Sheet1 = value;
			if (_spr80GB_Sheet1 != null) {
				_spr80GB_Sheet1.CellChanged += spr80GB_Sheet1_CellChanged;
			}
		}
	}
	internal virtual FarPoint.Win.Spread.FpSpread spr80GA {
		get { return _spr80GA; }
		set {
			if (_spr80GA != null) {
				_spr80GA.Advance -= spr80GA_Advance;
				_spr80GA.Change -= spr80GA_Change;
				_spr80GA.EditChange -= spr80GA_EditChange;
				_spr80GA.MouseDown -= spr80GA_MouseDown;
			}
			_spr80GA = value;
			if (_spr80GA != null) {
				_spr80GA.Advance += spr80GA_Advance;
				_spr80GA.Change += spr80GA_Change;
				_spr80GA.EditChange += spr80GA_EditChange;
				_spr80GA.MouseDown += spr80GA_MouseDown;
			}
		}
	}
	/// <summary>
	/// Grid A's sheet, wired to its own CellChanged handler.
	/// </summary>
	internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1 {
		get { return _spr80GA_Sheet1; }
		set {
			if (_spr80GA_Sheet1 != null) {
				_spr80GA_Sheet1.CellChanged -= spr80GA_Sheet1_CellChanged;
			}
			_spr80GA_Sheet1 = value;
			if (_spr80GA_Sheet1 != null) {
				_spr80GA_Sheet1.CellChanged += spr80GA_Sheet1_CellChanged;
			}
		}
	}

	/// <summary>
	/// Labels, the tooltip, the combo box and the masked date box here hold no event subscriptions;
	/// their setters only replace the stored reference.
	/// </summary>
	internal virtual Label Label94 {
		get { return _Label94; }
		set {
			_Label94 = value;
		}
	}

	internal virtual Label Label113 {
		get { return _Label113; }
		set {
			_Label113 = value;
		}
	}

	internal virtual Label Label114 {
		get { return _Label114; }
		set {
			_Label114 = value;
		}
	}

	internal virtual Label Label116 {
		get { return _Label116; }
		set {
			_Label116 = value;
		}
	}

	internal virtual ToolTip ToolTip1 {
		get { return _ToolTip1; }
		set {
			_ToolTip1 = value;
		}
	}

	internal virtual ComboBox cboHPType {
		get { return _cboHPType; }
		set {
			_cboHPType = value;
		}
	}

	internal virtual MaskedTextBox mskNoticeDate {
		get { return _mskNoticeDate; }
		set {
			_mskNoticeDate = value;
		}
	}

	/// <summary>
	/// Subscribes TextChanged, so any text assignment to this box runs
	/// txtTaxPayableAfterRebate_TextChanged.
	/// </summary>
	internal virtual TextBox txtTaxPayableAfterRebate {
		get { return _txtTaxPayableAfterRebate; }
		set {
			if (_txtTaxPayableAfterRebate != null) {
				_txtTaxPayableAfterRebate.TextChanged -= txtTaxPayableAfterRebate_TextChanged;
			}
			_txtTaxPayableAfterRebate = value;
			if (_txtTaxPayableAfterRebate != null) {
				_txtTaxPayableAfterRebate.TextChanged += txtTaxPayableAfterRebate_TextChanged;
			}
		}
	}

	internal virtual Label Label120 {
		get { return _Label120; }
		set {
			_Label120 = value;
		}
	}

	internal virtual Label Label121 {
		get { return _Label121; }
		set {
			_Label121 = value;
		}
	}

	/// <summary>
	/// This box is hooked to txtAdvTaxPaid_TextChanged rather than to a handler named after itself,
	/// so editing it runs the advance-tax handler.
	/// </summary>
	internal virtual TextBox txtTCSPaid {
		get { return _txtTCSPaid; }
		set {
			if (_txtTCSPaid != null) {
				_txtTCSPaid.TextChanged -= txtAdvTaxPaid_TextChanged;
			}
			_txtTCSPaid = value;
			if (_txtTCSPaid != null) {
				_txtTCSPaid.TextChanged += txtAdvTaxPaid_TextChanged;
			}
		}
	}

	internal virtual Label Label122 {
		get { return _Label122; }
		set {
			_Label122 = value;
		}
	}
	/// <summary>
	/// A label with no events; replacing it only swaps the reference.
	/// </summary>
	internal virtual Label lblFillFrom {
		get { return _lblFillFrom; }
		set {
			_lblFillFrom = value;
		}
	}

	/// <summary>
	/// Only LostFocus is wired, so txtPAN_LostFocus runs when focus leaves the box, not on each
	/// keystroke.
	/// </summary>
	internal virtual MaskedTextBox txtPAN {
		get { return _txtPAN; }

		set {
			// The same detach-before-attach order as the other setters applies here, so assigning
			// the same masked box twice still leaves a single LostFocus subscription.
			if (_txtPAN != null)
				_txtPAN.LostFocus -= txtPAN_LostFocus;
			_txtPAN = value;
			if (_txtPAN != null)

				_txtPAN.LostFocus += txtPAN_LostFocus;
		}
	}
}
}
