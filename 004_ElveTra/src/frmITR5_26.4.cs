/*
 * Holds part of the frmITR5_26 form's control set: spread grids with their sheets, labels, text
 * boxes, a panel, buttons, a check box and a tab page. Each control sits in a private field behind
 * an internal virtual property. Every setter is marked Synchronized, so it holds a lock on the
 * form instance while it swaps the field. For controls whose events the form handles, the setter
 * unhooks the handlers from the outgoing control, stores the new one, then hooks the same handlers
 * onto it, so assigning the property is what connects a control to its handlers. Sheet, label,
 * panel, tab page and some text box properties only store the reference.
 */
using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using global::System.Text;

namespace ElveTra
{
	public partial class frmITR5_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Backing field for the grid; it stays null until something assigns the sprDeduct31
		/// property, and every read goes through that property.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprDeduct31;

		/// <summary>
		/// The setter only stores the reference, so no event of this grid reaches a form handler
		/// through this property.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprDeduct31
		{
			get
			{
				return _sprDeduct31;
			}
			// Synchronized on an instance member locks the form object itself, so this setter and
			// every other Synchronized setter on the same form run one at a time.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduct31 = value;
			}
		}

		/// <summary>
		/// The sheet is stored apart from its grid, and nothing here checks that it belongs to
		/// sprDeduct31; callers keep the two in step.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprDeduct31_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprDeduct31_Sheet1
		{
			get
			{
				return _sprDeduct31_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduct31_Sheet1 = value;
			}
		}

		private Label _Label374;

		internal virtual Label Label374
		{
			get
			{
				return _Label374;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label374 = value;
			}
		}

		private Label _Label375;

		internal virtual Label Label375
		{
			get
			{
				return _Label375;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label375 = value;
			}
		}

		/// <summary>
		/// Plain container reference with no event wiring; controls placed in the panel keep their
		/// own properties.
		/// </summary>
		private Panel _pnlLTCG9;

		internal virtual Panel pnlLTCG9
		{
			get
			{
				return _pnlLTCG9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_pnlLTCG9 = value;
			}
		}

		private Label _Label376;

		internal virtual Label Label376
		{
			get
			{
				return _Label376;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label376 = value;
			}
		}

		private TextBox _TextBox30;

		internal virtual TextBox TextBox30
		{
			get
			{
				return _TextBox30;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox30 = value;
			}
		}

		private Label _Label377;

		internal virtual Label Label377
		{
			get
			{
				return _Label377;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label377 = value;
			}
		}

		private TextBox _TextBox31;

		internal virtual TextBox TextBox31
		{
			get
			{
				return _TextBox31;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox31 = value;
			}
		}
		/// <summary>
		/// Backing field for the button whose Click is tied to btnLTCG9_Click by the property
		/// setter below.
		/// </summary>
		private Button _btnLTCG9;

		internal virtual Button btnLTCG9
		{
			get
			{
				return _btnLTCG9;
			}
			// Same lock as every other setter here, so the unhook, swap and hook steps below are
			// not interleaved with another synchronized assignment on this form.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A new delegate is built on each call, yet removal still finds the earlier
				// subscription because delegates compare equal when they point at the same method
				// on the same target.
				EventHandler value1 = btnLTCG9_Click;
				// The null test covers the first assignment, when no button has been stored yet;
				// reaching the Click event through a null field would throw
				// NullReferenceException.
				if (_btnLTCG9 != null)
				{
					// Unhooking the outgoing button means it can no longer call btnLTCG9_Click,
					// and its event no longer holds a reference back to this form.
					_btnLTCG9.Click -= value1;
				}
				// Assigning null just clears the field, and the next check then skips
				// subscription, so clearing the property fully detaches the button.
				_btnLTCG9 = value;
				// Example: assigning the same button twice removes the handler and adds it back,
				// leaving one subscription, so one click runs btnLTCG9_Click once.
				if (_btnLTCG9 != null)
				{
					_btnLTCG9.Click += value1;
				}
			}
		}

		private Label _Label352;

		internal virtual Label Label352
		{
			get
			{
				return _Label352;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label352 = value;
			}
		}

		/// <summary>
		/// Only stores the reference; text typed here raises no handler through this property.
		/// </summary>
		private TextBox _txtSchICDSTotalNegative;

		internal virtual TextBox txtSchICDSTotalNegative
		{
			get
			{
				return _txtSchICDSTotalNegative;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSchICDSTotalNegative = value;
			}
		}

		private Label _Label384;

		internal virtual Label Label384
		{
			get
			{
				return _Label384;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label384 = value;
			}
		}

		private TextBox _txtSchICDSTotal;

		internal virtual TextBox txtSchICDSTotal
		{
			get
			{
				return _txtSchICDSTotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSchICDSTotal = value;
			}
		}

		private Label _Label385;

		internal virtual Label Label385
		{
			get
			{
				return _Label385;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label385 = value;
			}
		}
		/// <summary>
		/// Backing field for a text box whose TextChanged is wired to txtInt234A_TextChanged, not a
		/// method named after this box.
		/// </summary>
		private TextBox _txtInt234F;

		internal virtual TextBox txtInt234F
		{
			get
			{
				return _txtInt234F;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Edits in this box run txtInt234A_TextChanged; inside it, the sender argument is
				// what identifies this box as the source.
				EventHandler value1 = txtInt234A_TextChanged;
				if (_txtInt234F != null)
				{
					_txtInt234F.TextChanged -= value1;
				}
				_txtInt234F = value;
				if (_txtInt234F != null)
				{
					_txtInt234F.TextChanged += value1;
				}
			}
		}

		private Label _Label143;

		internal virtual Label Label143
		{
			get
			{
				return _Label143;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label143 = value;
			}
		}
		/// <summary>
		/// This box, txtTotalDeduction54G and txtTotalDeduction54D all route TextChanged to
		/// txtTotalDeduction54B_TextChanged, so a change in any of them runs the same method.
		/// </summary>
		private TextBox _txtTotalDeduction54GA;

		internal virtual TextBox txtTotalDeduction54GA
		{
			get
			{
				return _txtTotalDeduction54GA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The handler is shared across boxes, so it has to read sender, or the boxes
				// themselves, to know which value changed.
				EventHandler value1 = txtTotalDeduction54B_TextChanged;
				if (_txtTotalDeduction54GA != null)
				{
					_txtTotalDeduction54GA.TextChanged -= value1;
				}
				_txtTotalDeduction54GA = value;
				if (_txtTotalDeduction54GA != null)
				{
					_txtTotalDeduction54GA.TextChanged += value1;
				}
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54GA;

		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54GA
		{
			get
			{
				return _sprCGDeduction54GA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Three handlers cover the grid's Change, MouseDown and Advance events; Advance
				// goes to sprCGDeduction54GAC_Advance.
				ChangeEventHandler value1 = sprCGDeduction54GA_Change;
				MouseEventHandler value2 = sprCGDeduction54GA_MouseDown;
				AdvanceEventHandler value3 = sprCGDeduction54GAC_Advance;
				// All three are removed from the outgoing grid before the swap; a handler left
				// attached there would keep firing from a grid no longer stored in this field.
				if (_sprCGDeduction54GA != null)
				{
					_sprCGDeduction54GA.Change -= value1;
					_sprCGDeduction54GA.MouseDown -= value2;
					_sprCGDeduction54GA.Advance -= value3;
				}
				// Null is accepted, and it leaves the field empty with no handlers attached.
				_sprCGDeduction54GA = value;
				if (_sprCGDeduction54GA != null)
				{
					_sprCGDeduction54GA.Change += value1;
					_sprCGDeduction54GA.MouseDown += value2;
					_sprCGDeduction54GA.Advance += value3;
				}
			}
		}

		/// <summary>
		/// The sheet is stored on its own with no events wired; handlers for this data attach to
		/// the grid, not to the sheet.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprCGDeduction54GA_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54GA_Sheet1
		{
			get
			{
				return _sprCGDeduction54GA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction54GA_Sheet1 = value;
			}
		}

		private Label _Label388;

		internal virtual Label Label388
		{
			get
			{
				return _Label388;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label388 = value;
			}
		}
		/// <summary>
		/// Third box sharing txtTotalDeduction54B_TextChanged, alongside txtTotalDeduction54GA and
		/// txtTotalDeduction54D.
		/// </summary>
		private TextBox _txtTotalDeduction54G;

		internal virtual TextBox txtTotalDeduction54G
		{
			get
			{
				return _txtTotalDeduction54G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value1 = txtTotalDeduction54B_TextChanged;
				if (_txtTotalDeduction54G != null)
				{
					_txtTotalDeduction54G.TextChanged -= value1;
				}
				_txtTotalDeduction54G = value;
				if (_txtTotalDeduction54G != null)
				{
					_txtTotalDeduction54G.TextChanged += value1;
				}
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54G;

		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54G
		{
			get
			{
				return _sprCGDeduction54G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same three-event pattern as sprCGDeduction54GA, with each event bound to a
				// method named after this grid.
				ChangeEventHandler value1 = sprCGDeduction54G_Change;
				MouseEventHandler value2 = sprCGDeduction54G_MouseDown;
				AdvanceEventHandler value3 = sprCGDeduction54G_Advance;
				if (_sprCGDeduction54G != null)
				{
					_sprCGDeduction54G.Change -= value1;
					_sprCGDeduction54G.MouseDown -= value2;
					_sprCGDeduction54G.Advance -= value3;
				}
				_sprCGDeduction54G = value;
				if (_sprCGDeduction54G != null)
				{
					_sprCGDeduction54G.Change += value1;
					_sprCGDeduction54G.MouseDown += value2;
					_sprCGDeduction54G.Advance += value3;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprCGDeduction54G_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54G_Sheet1
		{
			get
			{
				return _sprCGDeduction54G_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction54G_Sheet1 = value;
			}
		}
		private Label _Label390;

		internal virtual Label Label390
		{
			get
			{
				return _Label390;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label390 = value;
			}
		}
		/// <summary>
		/// Its TextChanged also goes to txtTotalDeduction54B_TextChanged, so a handler written for
		/// one box runs for every box in this group.
		/// </summary>
		private TextBox _txtTotalDeduction54D;

		internal virtual TextBox txtTotalDeduction54D
		{
			get
			{
				return _txtTotalDeduction54D;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value1 = txtTotalDeduction54B_TextChanged;
				if (_txtTotalDeduction54D != null)
				{
					_txtTotalDeduction54D.TextChanged -= value1;
				}
				_txtTotalDeduction54D = value;
				if (_txtTotalDeduction54D != null)
				{
					_txtTotalDeduction54D.TextChanged += value1;
				}
			}
		}

		private Label _Label397;

		internal virtual Label Label397
		{
			get
			{
				return _Label397;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label397 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54D;

		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54D
		{
			get
			{
				return _sprCGDeduction54D;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Change, MouseDown and Advance on this grid go to the sprCGDeduction54D methods;
				// they are removed and re-added as a set so that none is left behind.
				ChangeEventHandler value1 = sprCGDeduction54D_Change;
				MouseEventHandler value2 = sprCGDeduction54D_MouseDown;
				AdvanceEventHandler value3 = sprCGDeduction54D_Advance;
				if (_sprCGDeduction54D != null)
				{
					_sprCGDeduction54D.Change -= value1;
					_sprCGDeduction54D.MouseDown -= value2;
					_sprCGDeduction54D.Advance -= value3;
				}
				_sprCGDeduction54D = value;
				if (_sprCGDeduction54D != null)
				{
					_sprCGDeduction54D.Change += value1;
					_sprCGDeduction54D.MouseDown += value2;
					_sprCGDeduction54D.Advance += value3;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprCGDeduction54D_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54D_Sheet1
		{
			get
			{
				return _sprCGDeduction54D_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction54D_Sheet1 = value;
			}
		}

		private Label _Label398;

		internal virtual Label Label398
		{
			get
			{
				return _Label398;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label398 = value;
			}
		}
		/// <summary>
		/// Only stores the reference, so edits to this box trigger nothing through this property.
		/// </summary>
		private TextBox _txtTotalDeductClaim;

		internal virtual TextBox txtTotalDeductClaim
		{
			get
			{
				return _txtTotalDeductClaim;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalDeductClaim = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprDeduct9;

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9
		{
			get
			{
				return _sprDeduct9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Two handlers go on the same Advance event; a multicast delegate calls them in
				// subscription order, so sprDeduct9_Advance runs before sprDeduct9_Advance1 on
				// each Advance.
				AdvanceEventHandler value1 = sprDeduct9_Advance;
				AdvanceEventHandler value2 = sprDeduct9_Advance1;
				// ComboCloseUp is raised by the grid's combo cells; handling it here lets the form
				// react after a list selection closes.
				EditorNotifyEventHandler value3 = sprDeduct9_ComboCloseUp;
				ChangeEventHandler value4 = sprDeduct9_Change;
				MouseEventHandler value5 = sprDeduct9_MouseDown;
				if (_sprDeduct9 != null)
				{
					// Each of the five subscriptions is removed one by one; missing one would
					// leave that handler attached to the outgoing grid.
					_sprDeduct9.Advance -= value1;
					_sprDeduct9.Advance -= value2;
					_sprDeduct9.ComboCloseUp -= value3;
					_sprDeduct9.Change -= value4;
					_sprDeduct9.MouseDown -= value5;
				}
				_sprDeduct9 = value;
				if (_sprDeduct9 != null)
				{
					// The add order fixes the call order of the two Advance handlers; swapping
					// these two lines would change which one runs first.
					_sprDeduct9.Advance += value1;
					_sprDeduct9.Advance += value2;
					_sprDeduct9.ComboCloseUp += value3;
					_sprDeduct9.Change += value4;
					_sprDeduct9.MouseDown += value5;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprDeduct9_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1
		{
			get
			{
				return _sprDeduct9_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduct9_Sheet1 = value;
			}
		}
		private Button _btnSavePL;

		internal virtual Button btnSavePL
		{
			get
			{
				return _btnSavePL;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Clicking btnSavePL runs btnSavePL_Click once the button is assigned to this
				// property.
				EventHandler value1 = btnSavePL_Click;
				if (_btnSavePL != null)
				{
					_btnSavePL.Click -= value1;
				}
				_btnSavePL = value;
				if (_btnSavePL != null)
				{
					_btnSavePL.Click += value1;
				}
			}
		}
		private CheckBox _chkAutoCalculatrDEM;

		internal virtual CheckBox chkAutoCalculatrDEM
		{
			get
			{
				return _chkAutoCalculatrDEM;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// CheckedChanged is raised whenever Checked changes, whether the user clicks or
				// code sets it, so code that changes Checked also runs
				// chkAutoCalculatrDEM_CheckedChanged.
				EventHandler value1 = chkAutoCalculatrDEM_CheckedChanged;
				if (_chkAutoCalculatrDEM != null)
				{
					_chkAutoCalculatrDEM.CheckedChanged -= value1;
				}
				_chkAutoCalculatrDEM = value;
				if (_chkAutoCalculatrDEM != null)
				{
					_chkAutoCalculatrDEM.CheckedChanged += value1;
				}
			}
		}
		private Button _btnSaveToComputation;

		internal virtual Button btnSaveToComputation
		{
			get
			{
				return _btnSaveToComputation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Click is bound to btnSaveToComputation_Click only after the button is assigned
				// here.
				EventHandler value1 = btnSaveToComputation_Click;
				if (_btnSaveToComputation != null)
				{
					_btnSaveToComputation.Click -= value1;
				}
				_btnSaveToComputation = value;
				if (_btnSaveToComputation != null)
				{
					_btnSaveToComputation.Click += value1;
				}
			}
		}

		/// <summary>
		/// Tab page reference only; selecting the tab raises nothing through this property.
		/// </summary>
		private TabPage _TabPage28;

		internal virtual TabPage TabPage28
		{
			get
			{
				return _TabPage28;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage28 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprTrading;

		internal virtual FarPoint.Win.Spread.FpSpread sprTrading
		{
			get
			{
				return _sprTrading;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The trading grid handles Change and ButtonClicked; the other grid events have no
				// handler wired here.
				ChangeEventHandler value1 = sprTrading_Change;
				EditorNotifyEventHandler value2 = sprTrading_ButtonClicked;
				if (_sprTrading != null)
				{
					_sprTrading.Change -= value1;
					_sprTrading.ButtonClicked -= value2;
				}
				_sprTrading = value;
				if (_sprTrading != null)
				{
					_sprTrading.Change += value1;
					_sprTrading.ButtonClicked += value2;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprTrading_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprTrading_Sheet1
		{
			get
			{
				return _sprTrading_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprTrading_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprManuAc;

		internal virtual FarPoint.Win.Spread.FpSpread sprManuAc
		{
			get
			{
				return _sprManuAc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The grid's Change event goes to sprManu_Ac_Ind_Change, a handler name that does
				// not match the property name.
				ChangeEventHandler value1 = sprManu_Ac_Ind_Change;
				if (_sprManuAc != null)
				{
					_sprManuAc.Change -= value1;
				}
				_sprManuAc = value;
				if (_sprManuAc != null)
				{
					_sprManuAc.Change += value1;
				}
			}
		}

		/// <summary>
		/// Stored separately from sprManuAc and with no events of its own wired.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprManuAc_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprManuAc_Sheet1
		{
			get
			{
				return _sprManuAc_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprManuAc_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprUnlisted;

		internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted
		{
			get
			{
				return _sprUnlisted;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Enter and Leave are the control's focus events, so this grid's handlers also run
				// when focus moves into or out of the grid, not only on edits.
				AdvanceEventHandler value1 = sprUnlisted_Advance;
				EventHandler value2 = sprUnlisted_Enter;
				EventHandler value3 = sprUnlisted_Leave;
				MouseEventHandler value4 = sprUnlisted_MouseDown;
				// The four handlers are unhooked together, which keeps the old grid's focus and
				// mouse events from reaching this form after the swap.
				if (_sprUnlisted != null)
				{
					_sprUnlisted.Advance -= value1;
					_sprUnlisted.Enter -= value2;
					_sprUnlisted.Leave -= value3;
					_sprUnlisted.MouseDown -= value4;
				}
				_sprUnlisted = value;
				if (_sprUnlisted != null)
				{
					_sprUnlisted.Advance += value1;
					_sprUnlisted.Enter += value2;
					_sprUnlisted.Leave += value3;
					_sprUnlisted.MouseDown += value4;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprUnlisted_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1
		{
			get
			{
				return _sprUnlisted_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprUnlisted_Sheet1 = value;
			}
		}

		private Label _Label401;

		internal virtual Label Label401
		{
			get
			{
				return _Label401;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label401 = value;
			}
		}

		private Label _Label139;

		internal virtual Label Label139
		{
			get
			{
				return _Label139;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label139 = value;
			}
		}
		/// <summary>
		/// Only stores the reference; a change to this value raises no handler through this
		/// property.
		/// </summary>
		private TextBox _txtHPArrears;

		internal virtual TextBox txtHPArrears
		{
			get
			{
				return _txtHPArrears;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtHPArrears = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprSTCGLand;

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
		{
			get
			{
				return _sprSTCGLand;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// ButtonClicked, Change and Advance are each wired to a method named after this
				// grid.
				EditorNotifyEventHandler value1 = sprSTCGLand_ButtonClicked;
				ChangeEventHandler value2 = sprSTCGLand_Change;
				AdvanceEventHandler value3 = sprSTCGLand_Advance;
				if (_sprSTCGLand != null)
				{
					_sprSTCGLand.ButtonClicked -= value1;
					_sprSTCGLand.Change -= value2;
					_sprSTCGLand.Advance -= value3;
				}
				_sprSTCGLand = value;
				if (_sprSTCGLand != null)
				{
					_sprSTCGLand.ButtonClicked += value1;
					_sprSTCGLand.Change += value2;
					_sprSTCGLand.Advance += value3;
				}
			}
		}

		/// <summary>
		/// The sheet for sprSTCGLand, stored with no event wiring.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
		{
			get
			{
				return _sprSTCGLand_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCGLand_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprLTCGLand;

		internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
		{
			get
			{
				return _sprLTCGLand;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The same three events as sprSTCGLand but added in a different order; each is a
				// separate event, so the add order does not change when any handler runs.
				EditorNotifyEventHandler value1 = sprLTCGLand_ButtonClicked;
				AdvanceEventHandler value2 = sprLTCGLand_Advance;
				ChangeEventHandler value3 = sprLTCGLand_Change;
				if (_sprLTCGLand != null)
				{
					_sprLTCGLand.ButtonClicked -= value1;
					_sprLTCGLand.Advance -= value2;
					_sprLTCGLand.Change -= value3;
				}
				// Stored only after the old grid loses its handlers, so the old and new grids are
				// never both wired.
				_sprLTCGLand = value;
				if (_sprLTCGLand != null)
				{
					_sprLTCGLand.ButtonClicked += value1;
					_sprLTCGLand.Advance += value2;
					_sprLTCGLand.Change += value3;
				}
			}
		}
	}
}
