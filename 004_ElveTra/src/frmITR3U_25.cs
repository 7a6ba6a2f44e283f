/*
 * Holds the controls of one entry form as private fields, each exposed through an internal virtual
 * property, and ties user events on some of them to the form's handler methods. For several text
 * boxes, one button and two spreadsheet grids, the setter detaches the handler from the control
 * currently stored, stores the new control, then attaches the handler to it. Event wiring
 * therefore follows whichever control is assigned, and replacing a control moves the subscription
 * with it. Labels, tab pages, sheet views and the remaining text boxes are stored references with
 * no wiring. Some controls share one handler, so a change in any of them runs the same routine.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;


using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR3U_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Backing store for txtRaceHorseIncome. Assign it only through the property, so the
		/// TextChanged subscription stays in step with the stored control.
		/// </summary>
		private System.Windows.Forms.TextBox _txtRaceHorseIncome;

		/// <summary>
		/// Shares txtOtherIncome_TextChanged with txtIncSplRate and txtOtherIncome, so editing any
		/// of the three boxes runs the same handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtRaceHorseIncome {
			get {
				return _txtRaceHorseIncome;
			}
			set {
				// A new delegate is built on each set. Removal still finds the earlier
				// subscription because delegates with the same target and method compare equal.
				EventHandler eventHandler = txtOtherIncome_TextChanged;
				// Detach from the old control before the field is overwritten. Once replaced, the
				// old box could no longer be reached to unsubscribe and would keep calling into
				// this form.
				if (_txtRaceHorseIncome != null) {
					_txtRaceHorseIncome.TextChanged -= eventHandler;
				}
				_txtRaceHorseIncome = value;
				// Both null checks matter. The first assignment, with the field still null, only
				// attaches, and assigning null only detaches. Reassigning the same box removes
				// then re-adds, leaving one subscription rather than two.
				if (_txtRaceHorseIncome != null) {
					_txtRaceHorseIncome.TextChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtCGIncome;

		/// <summary>
		/// Text changes in this box run txtBTI4d_TextChanged, not the handler shared by the other
		/// income boxes above and below.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtCGIncome {
			get {
				return _txtCGIncome;
			}
			set {
				EventHandler eventHandler = txtBTI4d_TextChanged;
				// The same detach, store, attach order as txtRaceHorseIncome, so swapping the box
				// never leaves txtBTI4d_TextChanged on two controls at once.
				if (_txtCGIncome != null) {
					_txtCGIncome.TextChanged -= eventHandler;
				}
				_txtCGIncome = value;
				if (_txtCGIncome != null) {
					_txtCGIncome.TextChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtIncSplRate;

		/// <summary>
		/// The third subscriber of txtOtherIncome_TextChanged. The handler runs once per text
		/// change in whichever box raised it.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtIncSplRate {
			get {
				return _txtIncSplRate;
			}
			set {
				EventHandler eventHandler = txtOtherIncome_TextChanged;
				if (_txtIncSplRate != null) {
					_txtIncSplRate.TextChanged -= eventHandler;
				}
				_txtIncSplRate = value;
				if (_txtIncSplRate != null) {
					_txtIncSplRate.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// The label properties only store a reference. Assigning one wires no events, so replacing
		/// a label needs no cleanup.
		/// </summary>
		private System.Windows.Forms.Label _Label37;

		internal virtual System.Windows.Forms.Label Label37 {
			get {
				return _Label37;
			}
			set {
				_Label37 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtOtherIncome;

		/// <summary>
		/// Named after the shared handler txtOtherIncome_TextChanged, which txtRaceHorseIncome and
		/// txtIncSplRate also subscribe. A handler that reads its sender argument receives
		/// whichever of the three boxes changed.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtOtherIncome {
			get {
				return _txtOtherIncome;
			}
			set {
				EventHandler eventHandler = txtOtherIncome_TextChanged;
				if (_txtOtherIncome != null) {
					_txtOtherIncome.TextChanged -= eventHandler;
				}
				_txtOtherIncome = value;
				if (_txtOtherIncome != null) {
					// Attaching after the field is stored means the handler can already read
					// txtOtherIncome if the new box raises TextChanged.
					_txtOtherIncome.TextChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _Label38;

		internal virtual System.Windows.Forms.Label Label38 {
			get {
				return _Label38;
			}
			set {
				_Label38 = value;
			}
		}

		private System.Windows.Forms.Label _Label39;

		internal virtual System.Windows.Forms.Label Label39 {
			get {
				return _Label39;
			}
			set {
				_Label39 = value;
			}
		}

		private System.Windows.Forms.Label _Label40;

		internal virtual System.Windows.Forms.Label Label40 {
			get {
				return _Label40;
			}
			set {
				_Label40 = value;
			}
		}

		private System.Windows.Forms.Label _Label41;

		internal virtual System.Windows.Forms.Label Label41 {
			get {
				return _Label41;
			}
			set {
				_Label41 = value;
			}
		}

		private System.Windows.Forms.Label _Label42;

		internal virtual System.Windows.Forms.Label Label42 {
			get {
				return _Label42;
			}
			set {
				_Label42 = value;
			}
		}

		private System.Windows.Forms.Label _Label43;

		internal virtual System.Windows.Forms.Label Label43 {
			get {
				return _Label43;
			}
			set {
				_Label43 = value;
			}
		}

		private System.Windows.Forms.Label _Label51;

		internal virtual System.Windows.Forms.Label Label51 {
			get {
				return _Label51;
			}
			set {
				_Label51 = value;
			}
		}

		private System.Windows.Forms.Label _Label56;

		internal virtual System.Windows.Forms.Label Label56 {
			get {
				return _Label56;
			}
			set {
				_Label56 = value;
			}
		}

		private System.Windows.Forms.Label _Label52;

		internal virtual System.Windows.Forms.Label Label52 {
			get {
				return _Label52;
			}
			set {
				_Label52 = value;
			}
		}

		private System.Windows.Forms.Label _Label55;

		internal virtual System.Windows.Forms.Label Label55 {
			get {
				return _Label55;
			}
			set {
				_Label55 = value;
			}
		}

		private System.Windows.Forms.Label _Label53;

		internal virtual System.Windows.Forms.Label Label53 {
			get {
				return _Label53;
			}
			set {
				_Label53 = value;
			}
		}

		private System.Windows.Forms.Label _Label54;

		internal virtual System.Windows.Forms.Label Label54 {
			get {
				return _Label54;
			}
			set {
				_Label54 = value;
			}
		}

		/// <summary>
		/// Tab page references are stored only. Which page is shown or selected is not decided by
		/// this property.
		/// </summary>
		private System.Windows.Forms.TabPage _TabPage3;

		internal virtual System.Windows.Forms.TabPage TabPage3 {
			get {
				return _TabPage3;
			}
			set {
				_TabPage3 = value;
			}
		}

		private System.Windows.Forms.Label _Label21;

		internal virtual System.Windows.Forms.Label Label21 {
			get {
				return _Label21;
			}
			set {
				_Label21 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage4;

		internal virtual System.Windows.Forms.TabPage TabPage4 {
			get {
				return _TabPage4;
			}
			set {
				_TabPage4 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtSalaryIncome;

		/// <summary>
		/// The only control in this file wired to txtSalaryIncome_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtSalaryIncome {
			get {
				return _txtSalaryIncome;
			}
			set {
				EventHandler eventHandler = txtSalaryIncome_TextChanged;
				if (_txtSalaryIncome != null) {
					_txtSalaryIncome.TextChanged -= eventHandler;
				}
				_txtSalaryIncome = value;
				if (_txtSalaryIncome != null) {
					_txtSalaryIncome.TextChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _Label136;

		internal virtual System.Windows.Forms.Label Label136 {
			get {
				return _Label136;
			}
			set {
				_Label136 = value;
			}
		}

		private System.Windows.Forms.Label _Label64;

		internal virtual System.Windows.Forms.Label Label64 {
			get {
				return _Label64;
			}
			set {
				_Label64 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTRPAmount;

		/// <summary>
		/// Stored without event wiring, so text changes in this box run no handler attached by this
		/// setter.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTRPAmount {
			get {
				return _txtTRPAmount;
			}
			set {
				_txtTRPAmount = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprSalary;

		/// <summary>
		/// The salary grid's setter manages four subscriptions as one unit: Advance, ButtonClicked,
		/// Change and MouseDown.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSalary {
			get {
				return _sprSalary;
			}
			set {
				// All four delegates are created before any removal, so the same set is detached
				// from the old grid and attached to the new one.
				AdvanceEventHandler advanceEventHandler = sprSalary_Advance;
				EditorNotifyEventHandler editorNotifyEventHandler = sprSalary_ButtonClicked;
				ChangeEventHandler changeEventHandler = sprSalary_Change;
				MouseEventHandler mouseEventHandler = sprSalary_MouseDown;
				// Unsubscribe all four from the old grid first. Leaving out any one would let that
				// event on a replaced grid keep firing into this form.
				if (_sprSalary != null) {
					_sprSalary.Advance -= advanceEventHandler;
					_sprSalary.ButtonClicked -= editorNotifyEventHandler;
					_sprSalary.Change -= changeEventHandler;
					_sprSalary.MouseDown -= mouseEventHandler;
				}
				_sprSalary = value;
				// Attach in one step, so a newly assigned grid gets every handler together.
				// Assigning null leaves the form holding no grid and no subscriptions.
				if (_sprSalary != null) {
					_sprSalary.Advance += advanceEventHandler;
					_sprSalary.ButtonClicked += editorNotifyEventHandler;
					_sprSalary.Change += changeEventHandler;
					_sprSalary.MouseDown += mouseEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprSalary_Sheet1;

		/// <summary>
		/// The salary grid's sheet view is kept in its own field. Assigning it attaches nothing, so
		/// the grid's events arrive only through the subscriptions made by sprSalary.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprSalary_Sheet1 {
			get {
				return _sprSalary_Sheet1;
			}
			set {
				_sprSalary_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _Label63;

		internal virtual System.Windows.Forms.Label Label63 {
			get {
				return _Label63;
			}
			set {
				_Label63 = value;
			}
		}

		private System.Windows.Forms.Label _Label135;

		internal virtual System.Windows.Forms.Label Label135 {
			get {
				return _Label135;
			}
			set {
				_Label135 = value;
			}
		}

		private System.Windows.Forms.MaskedTextBox _mskFormDate;

		/// <summary>
		/// The masked date box is stored without handlers. This setter applies no mask, validation
		/// or parsing.
		/// </summary>
		internal virtual System.Windows.Forms.MaskedTextBox mskFormDate {
			get {
				return _mskFormDate;
			}
			set {
				_mskFormDate = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTRPName;

		internal virtual System.Windows.Forms.TextBox txtTRPName {
			get {
				return _txtTRPName;
			}
			set {
				_txtTRPName = value;
			}
		}

		private System.Windows.Forms.Label _Label62;

		internal virtual System.Windows.Forms.Label Label62 {
			get {
				return _Label62;
			}
			set {
				_Label62 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTRPIDNo;

		internal virtual System.Windows.Forms.TextBox txtTRPIDNo {
			get {
				return _txtTRPIDNo;
			}
			set {
				_txtTRPIDNo = value;
			}
		}

		private System.Windows.Forms.Label _Label134;

		internal virtual System.Windows.Forms.Label Label134 {
			get {
				return _Label134;
			}
			set {
				_Label134 = value;
			}
		}

		private System.Windows.Forms.Label _Label133;

		internal virtual System.Windows.Forms.Label Label133 {
			get {
				return _Label133;
			}
			set {
				_Label133 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtVerificationPAN;

		/// <summary>
		/// This text box and the name boxes beside it are plain references with no wiring.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtVerificationPAN {
			get {
				return _txtVerificationPAN;
			}
			set {
				_txtVerificationPAN = value;
			}
		}

		private System.Windows.Forms.TextBox _txtFatherName;

		internal virtual System.Windows.Forms.TextBox txtFatherName {
			get {
				return _txtFatherName;
			}
			set {
				_txtFatherName = value;
			}
		}

		private System.Windows.Forms.TextBox _txtFullName;

		internal virtual System.Windows.Forms.TextBox txtFullName {
			get {
				return _txtFullName;
			}
			set {
				_txtFullName = value;
			}
		}

		private System.Windows.Forms.Label _Label131;

		internal virtual System.Windows.Forms.Label Label131 {
			get {
				return _Label131;
			}
			set {
				_Label131 = value;
			}
		}

		private System.Windows.Forms.Label _Label122;

		internal virtual System.Windows.Forms.Label Label122 {
			get {
				return _Label122;
			}
			set {
				_Label122 = value;
			}
		}

		private System.Windows.Forms.Label _Label123;

		internal virtual System.Windows.Forms.Label Label123 {
			get {
				return _Label123;
			}
			set {
				_Label123 = value;
			}
		}

		private System.Windows.Forms.Label _Label129;

		internal virtual System.Windows.Forms.Label Label129 {
			get {
				return _Label129;
			}
			set {
				_Label129 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage5;

		internal virtual System.Windows.Forms.TabPage TabPage5 {
			get {
				return _TabPage5;
			}
			set {
				_TabPage5 = value;
			}
		}

		private System.Windows.Forms.TextBox _txTownedPropertyValue;

		/// <summary>
		/// The name starts with txT, with a capital T. References must match that exact spelling
		/// because C# names are case-sensitive.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txTownedPropertyValue {
			get {
				return _txTownedPropertyValue;
			}
			set {
				_txTownedPropertyValue = value;
			}
		}

		private System.Windows.Forms.Label _Label65;

		internal virtual System.Windows.Forms.Label Label65 {
			get {
				return _Label65;
			}
			set {
				_Label65 = value;
			}
		}

		private System.Windows.Forms.Button _cmdDetailsOfCoOwner;

		/// <summary>
		/// The button's Click runs cmdDetailsOfCoOwner_Click. It uses the same detach, store,
		/// attach order as the text boxes, but on Click instead of TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.Button cmdDetailsOfCoOwner {
			get {
				return _cmdDetailsOfCoOwner;
			}
			set {
				EventHandler eventHandler = cmdDetailsOfCoOwner_Click;
				if (_cmdDetailsOfCoOwner != null) {
					_cmdDetailsOfCoOwner.Click -= eventHandler;
				}
				_cmdDetailsOfCoOwner = value;
				if (_cmdDetailsOfCoOwner != null) {
					_cmdDetailsOfCoOwner.Click += eventHandler;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtHPPassInc;

		internal virtual System.Windows.Forms.TextBox txtHPPassInc {
			get {
				return _txtHPPassInc;
			}
			set {
				_txtHPPassInc = value;
			}
		}

		private System.Windows.Forms.TextBox _txtHousePropIncome;

		/// <summary>
		/// Wired to txtHousePropIncome_TextChanged, a handler separate from the one on
		/// txtTotalHousePropIncome.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtHousePropIncome {
			get {
				return _txtHousePropIncome;
			}
			set {
				EventHandler eventHandler = txtHousePropIncome_TextChanged;
				if (_txtHousePropIncome != null) {
					_txtHousePropIncome.TextChanged -= eventHandler;
				}
				_txtHousePropIncome = value;
				if (_txtHousePropIncome != null) {
					_txtHousePropIncome.TextChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtTotalInterestPayable;

		/// <summary>
		/// This box and the totals and balance boxes that follow, up to txtTotalHPIncome, have no
		/// handler wired by their setters. Code that writes to them raises TextChanged without
		/// running any handler from this file.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalInterestPayable {
			get {
				return _txtTotalInterestPayable;
			}
			set {
				_txtTotalInterestPayable = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTotalAnnualLetableValue;

		internal virtual System.Windows.Forms.TextBox txtTotalAnnualLetableValue {
			get {
				return _txtTotalAnnualLetableValue;
			}
			set {
				_txtTotalAnnualLetableValue = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTotal30Perct;

		internal virtual System.Windows.Forms.TextBox txtTotal30Perct {
			get {
				return _txtTotal30Perct;
			}
			set {
				_txtTotal30Perct = value;
			}
		}

		private System.Windows.Forms.TextBox _txtRentUnrealised;

		internal virtual System.Windows.Forms.TextBox txtRentUnrealised {
			get {
				return _txtRentUnrealised;
			}
			set {
				_txtRentUnrealised = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTotalBalance;

		internal virtual System.Windows.Forms.TextBox txtTotalBalance {
			get {
				return _txtTotalBalance;
			}
			set {
				_txtTotalBalance = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTaxesPaidToLA;

		internal virtual System.Windows.Forms.TextBox txtTaxesPaidToLA {
			get {
				return _txtTaxesPaidToLA;
			}
			set {
				_txtTaxesPaidToLA = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTotalHousePropIncome;

		/// <summary>
		/// Wired to txtTotalHousePropIncome_TextChanged. The neighbouring txtTotalBPlusC and
		/// txtTotalHPIncome are not, so only edits here run that handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalHousePropIncome {
			get {
				return _txtTotalHousePropIncome;
			}
			set {
				EventHandler eventHandler = txtTotalHousePropIncome_TextChanged;
				if (_txtTotalHousePropIncome != null) {
					_txtTotalHousePropIncome.TextChanged -= eventHandler;
				}
				_txtTotalHousePropIncome = value;
				if (_txtTotalHousePropIncome != null) {
					_txtTotalHousePropIncome.TextChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtTotalBPlusC;

		internal virtual System.Windows.Forms.TextBox txtTotalBPlusC {
			get {
				return _txtTotalBPlusC;
			}
			set {
				_txtTotalBPlusC = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTotalHPIncome;

		internal virtual System.Windows.Forms.TextBox txtTotalHPIncome {
			get {
				return _txtTotalHPIncome;
			}
			set {
				_txtTotalHPIncome = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage20;

		internal virtual System.Windows.Forms.TabPage TabPage20 {
			get {
				return _TabPage20;
			}
			set {
				_TabPage20 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtCapitalBalance;

		/// <summary>
		/// Capital balance and share-total boxes are stored references only.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtCapitalBalance {
			get {
				return _txtCapitalBalance;
			}
			set {
				_txtCapitalBalance = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTotalAmtOfShare;

		internal virtual System.Windows.Forms.TextBox txtTotalAmtOfShare {
			get {
				return _txtTotalAmtOfShare;
			}
			set {
				_txtTotalAmtOfShare = value;
			}
		}

		private System.Windows.Forms.Label _Label164;

		internal virtual System.Windows.Forms.Label Label164 {
			get {
				return _Label164;
			}
			set {
				_Label164 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprSchIFPartenerDetail;

		/// <summary>
		/// The partner-detail grid wires three events: Change, Advance and MouseDown. Unlike
		/// sprSalary it has no ButtonClicked subscription, so clicks on button cells here reach no
		/// handler through this setter.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSchIFPartenerDetail {
			get {
				return _sprSchIFPartenerDetail;
			}
			set {
				// The delegates are listed in a different order than for sprSalary. This has no
				// effect, because each event keeps its own subscription list.
				ChangeEventHandler changeEventHandler = sprSchIFPartenerDetail_Change;
				AdvanceEventHandler advanceEventHandler = sprSchIFPartenerDetail_Advance;
				MouseEventHandler mouseEventHandler = sprSchIFPartenerDetail_MouseDown;
				// Same rule as sprSalary: the old grid is released from all three events before
				// the field changes. Assigning the same grid again leaves one subscription per
				// event.
				if (_sprSchIFPartenerDetail != null) {
					_sprSchIFPartenerDetail.Change -= changeEventHandler;
					_sprSchIFPartenerDetail.Advance -= advanceEventHandler;
					_sprSchIFPartenerDetail.MouseDown -= mouseEventHandler;
				}
				_sprSchIFPartenerDetail = value;
				if (_sprSchIFPartenerDetail != null) {
					_sprSchIFPartenerDetail.Change += changeEventHandler;
					_sprSchIFPartenerDetail.Advance += advanceEventHandler;
					_sprSchIFPartenerDetail.MouseDown += mouseEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprSchIFPartenerDetail_Sheet1;

		/// <summary>
		/// Sheet view for the partner grid, stored without wiring. Events for that grid come only
		/// through sprSchIFPartenerDetail.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprSchIFPartenerDetail_Sheet1 {
			get {
				return _sprSchIFPartenerDetail_Sheet1;
			}
			set {
				_sprSchIFPartenerDetail_Sheet1 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtNumberOfFirms;

		/// <summary>
		/// A plain reference. Nothing in this setter ties the firm count to the rows of the partner
		/// grid.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtNumberOfFirms {
			get {
				return _txtNumberOfFirms;
			}
			set {
				_txtNumberOfFirms = value;
			}
		}

		private System.Windows.Forms.Label _Label165;

		internal virtual System.Windows.Forms.Label Label165 {
			get {
				return _Label165;
			}
			set {
				_Label165 = value;
			}
		}
	}
}
