/*
 * Holds the constructor and control properties of a Windows Forms tax-return form, spread over
 * several partial files. The constructor subscribes the form's Load, FormClosing and KeyDown
 * handlers and sets up the shared state: two DataTables, three flags, a regex pattern string, a
 * BackgroundWorker and a counter. Only after that does it call InitializeComponent. Each control
 * is held in an underscore-prefixed backing field behind an internal virtual property. Setters for
 * controls with events detach the handlers from the control they replace and attach them to the
 * new one, so the handlers always follow the stored instance.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
public partial class frmITR1U_25 : System.Windows.Forms.Form
{
	/// <summary>
	/// The shared fields get their starting values before InitializeComponent runs. If a handler
	/// wired through the property setters fires while the designer code builds the controls, it
	/// sees these values rather than the type defaults.
	/// </summary>
	public frmITR1U_25()
	{
		// These subscriptions are on the form itself, so unlike the controls below they need no
		// re-wiring in a property setter. They are added once per form instance.
		Load += new System.EventHandler(ITR1_Load);
		FormClosing += new System.Windows.Forms.FormClosingEventHandler(frmITR1_FormClosing);
		KeyDown += new System.Windows.Forms.KeyEventHandler(frmITR1_KeyDown);
		// Both tables start empty with no columns here. Whatever fills or shapes them lives
		// outside this file, so code reading them must cope with a table that has no rows.
		dtTaxDetails = new System.Data.DataTable();
		dtAssesseeInfo = new System.Data.DataTable();
		// The three flags all start false. Code elsewhere in the class can test blnFormLoad to
		// tell whether loading has finished.
		blnFormLoad = false;
		blnNonAck = false;
		blnDoNotRoundChallan = false;
		// The pattern is anchored with ^ and $ and ends with *. A string matches only if every
		// character is in the bracketed set, and an empty string matches too. Keep the escaping
		// intact when editing: the backslashes are escaped once for C# and again for the regex
		// engine.
		textpattern = "^[ A-Za-z0-9!@#$%&*()_+;:',.<>=?/|\\\\\\\\[\\\\]\\\"`'\\t\\r\\n{}-]*$";
		// The worker is only created here; its DoWork and completion handlers are not attached in
		// this file.
		bw = new System.ComponentModel.BackgroundWorker();
		intM = 0;
		// The designer code assigns each control through the properties below. Those assignments
		// are what trigger the setters that attach the event handlers.
		InitializeComponent();
	}

	/// <summary>
	/// The setter routes TextChanged into txtELgAmtDonationA_TextChanged, the same handler the C
	/// box uses. Edits to either box therefore take one code path.
	/// </summary>
	internal virtual System.Windows.Forms.TextBox txtELgAmtDonationD
	{
		get { return _txtELgAmtDonationD; }
		// Synchronized locks the form instance for the whole setter. This keeps the unhook, store
		// and rehook sequence from interleaving with another thread's assignment to any
		// synchronized member of this form.
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// A fresh delegate can still remove the earlier subscription. Delegate equality
			// compares the target object and method, not the delegate instance.
			System.EventHandler handler = new System.EventHandler(txtELgAmtDonationA_TextChanged);
			System.Windows.Forms.TextBox textBox = _txtELgAmtDonationD;
			if (textBox != null)
			{
				// Unhooking the outgoing box stops it from firing the handler after it is
				// replaced. Without this, a discarded control could still change form state.
				textBox.TextChanged -= handler;
			}
			// If value is the same instance already stored, the handler is removed and then added
			// back, so it ends up subscribed exactly once. Assigning null leaves nothing
			// subscribed.
			_txtELgAmtDonationD = value;
			textBox = _txtELgAmtDonationD;
			if (textBox != null)
			{
				textBox.TextChanged += handler;
			}
		}
	}

	internal virtual System.Windows.Forms.TextBox txtELgAmtDonationC
	{
		get { return _txtELgAmtDonationC; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// This is the same pattern as the D box. The old C box is detached and the new one
			// attached to the shared donation handler.
			System.EventHandler handler = new System.EventHandler(txtELgAmtDonationA_TextChanged);
			System.Windows.Forms.TextBox textBox = _txtELgAmtDonationC;
			if (textBox != null)
			{
				textBox.TextChanged -= handler;
			}
			_txtELgAmtDonationC = value;
			textBox = _txtELgAmtDonationC;
			if (textBox != null)
			{
				textBox.TextChanged += handler;
			}
		}
	}

	/// <summary>
	/// This box has no handler, so the setter only stores the reference. Code elsewhere may still
	/// write to it.
	/// </summary>
	internal virtual System.Windows.Forms.TextBox txtTotEligibleDonat80G
	{
		get { return _txtTotEligibleDonat80G; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _txtTotEligibleDonat80G = value; }
	}

	/// <summary>
	/// The context menu is stored without event wiring. Its row items below carry their own Click
	/// subscriptions.
	/// </summary>
	internal virtual System.Windows.Forms.ContextMenuStrip mnuOption
	{
		get { return _mnuOption; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _mnuOption = value; }
	}

	internal virtual System.Windows.Forms.ToolStripMenuItem mnuInsertRow
	{
		get { return _mnuInsertRow; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Click is moved the same way as TextChanged above. Replacing the menu item keeps
			// mnuInsertRow_Click attached to exactly one item.
			System.EventHandler handler = new System.EventHandler(mnuInsertRow_Click);
			System.Windows.Forms.ToolStripMenuItem menuItem = _mnuInsertRow;
			if (menuItem != null)
			{
				menuItem.Click -= handler;
			}
			_mnuInsertRow = value;
			menuItem = _mnuInsertRow;
			if (menuItem != null)
			{
				menuItem.Click += handler;
			}
		}
	}

	internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
	{
		get { return _mnuDeleteRow; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// The delete item gets its own handler, so inserting and deleting rows go through
			// separate methods.
			System.EventHandler handler = new System.EventHandler(mnuDeleteRow_Click);
			System.Windows.Forms.ToolStripMenuItem menuItem = _mnuDeleteRow;
			if (menuItem != null)
			{
				menuItem.Click -= handler;
			}
			_mnuDeleteRow = value;
			menuItem = _mnuDeleteRow;
			if (menuItem != null)
			{
				menuItem.Click += handler;
			}
		}
	}

	internal virtual System.Windows.Forms.Label Label2
	{
		get { return _Label2; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label2 = value; }
	}

	internal virtual System.Windows.Forms.Label Label3
	{
		get { return _Label3; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label3 = value; }
	}

	internal virtual System.Windows.Forms.Label Label48
	{
		get { return _Label48; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label48 = value; }
	}

	/// <summary>
	/// This grid subscribes three events, Advance, Change and MouseDown. All three are moved
	/// together on each assignment, so they never end up split across two grid instances.
	/// </summary>
	internal virtual FarPoint.Win.Spread.FpSpread sprTDS16AB
	{
		get { return _sprTDS16AB; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS16AB_Advance1);
			FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS16AB_Change);
			System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprTDS16AB_MouseDown);
			FarPoint.Win.Spread.FpSpread spread = _sprTDS16AB;
			// MouseDown is reached through a cast to Control. The setter subscribes to the base
			// Windows Forms event rather than anything the grid type declares under that name.
			if (spread != null)
			{
				spread.Advance -= advanceHandler;
				spread.Change -= changeHandler;
				((System.Windows.Forms.Control)spread).MouseDown -= mouseDownHandler;
			}
			// The old grid is fully detached before the field changes. Reversing that order would
			// unhook the new grid and leave the old one still subscribed.
			_sprTDS16AB = value;
			spread = _sprTDS16AB;
			if (spread != null)
			{
				spread.Advance += advanceHandler;
				spread.Change += changeHandler;
				((System.Windows.Forms.Control)spread).MouseDown += mouseDownHandler;
			}
		}
	}

	/// <summary>
	/// The sheet view is a separate object from the grid. Its CellChanged handler is tied to
	/// whichever sheet instance is stored here, not to the grid.
	/// </summary>
	internal virtual FarPoint.Win.Spread.SheetView sprTDS16AB_Sheet1
	{
		get { return _sprTDS16AB_Sheet1; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// The handler is re-bound only when this property is assigned. A sheet swapped in
			// through some other path would not carry it.
			FarPoint.Win.Spread.SheetViewEventHandler cellChangedHandler = new FarPoint.Win.Spread.SheetViewEventHandler(sprTDS16AB_Sheet1_CellChanged1);
			FarPoint.Win.Spread.SheetView sheet = _sprTDS16AB_Sheet1;
			if (sheet != null)
			{
				sheet.CellChanged -= cellChangedHandler;
			}
			_sprTDS16AB_Sheet1 = value;
			sheet = _sprTDS16AB_Sheet1;
			if (sheet != null)
			{
				sheet.CellChanged += cellChangedHandler;
			}
		}
	}

	internal virtual System.Windows.Forms.TextBox txtTaxPayable
	{
		get { return _txtTaxPayable; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _txtTaxPayable = value; }
	}

	/// <summary>
	/// Each tax-paid box below wires its own TextChanged handler. A change to one amount runs only
	/// the method tied to that box.
	/// </summary>
	internal virtual System.Windows.Forms.TextBox txtTotalTaxPaid
	{
		get { return _txtTotalTaxPaid; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			System.EventHandler handler = new System.EventHandler(txtTotalTaxPaid_TextChanged_1);
			System.Windows.Forms.TextBox textBox = _txtTotalTaxPaid;
			if (textBox != null)
			{
				textBox.TextChanged -= handler;
			}
			_txtTotalTaxPaid = value;
			textBox = _txtTotalTaxPaid;
			if (textBox != null)
			{
				textBox.TextChanged += handler;
			}
		}
	}

	/// <summary>
	/// Same detach-then-attach sequence as the other text boxes, here for txtSATaxPaid_TextChanged.
	/// </summary>
	internal virtual System.Windows.Forms.TextBox txtSATaxPaid
	{
		get { return _txtSATaxPaid; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			System.EventHandler handler = new System.EventHandler(txtSATaxPaid_TextChanged);
			System.Windows.Forms.TextBox textBox = _txtSATaxPaid;
			if (textBox != null)
			{
				textBox.TextChanged -= handler;
			}
			_txtSATaxPaid = value;
			textBox = _txtSATaxPaid;
			if (textBox != null)
			{
				textBox.TextChanged += handler;
			}
		}
	}

	/// <summary>
	/// The TDS-paid box feeds txtTDSPaid_TextChanged through the same pattern.
	/// </summary>
	internal virtual System.Windows.Forms.TextBox txtTDSPaid
	{
		get { return _txtTDSPaid; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			System.EventHandler handler = new System.EventHandler(txtTDSPaid_TextChanged);
			System.Windows.Forms.TextBox textBox = _txtTDSPaid;
			if (textBox != null)
			{
				textBox.TextChanged -= handler;
			}
			_txtTDSPaid = value;
			textBox = _txtTDSPaid;
			if (textBox != null)
			{
				textBox.TextChanged += handler;
			}
		}
	}

	/// <summary>
	/// The advance-tax box is wired to txtAdvTaxPaid_TextChanged; the old instance is detached
	/// before the new one is stored.
	/// </summary>
	internal virtual System.Windows.Forms.TextBox txtAdvTaxPaid
	{
		get { return _txtAdvTaxPaid; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			System.EventHandler handler = new System.EventHandler(txtAdvTaxPaid_TextChanged);
			System.Windows.Forms.TextBox textBox = _txtAdvTaxPaid;
			if (textBox != null)
			{
				textBox.TextChanged -= handler;
			}
			_txtAdvTaxPaid = value;
			textBox = _txtAdvTaxPaid;
			if (textBox != null)
			{
				textBox.TextChanged += handler;
			}
		}
	}

	internal virtual System.Windows.Forms.Label Label56
	{
		get { return _Label56; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label56 = value; }
	}

	internal virtual System.Windows.Forms.Label Label55
	{
		get { return _Label55; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label55 = value; }
	}

	internal virtual System.Windows.Forms.Label Label54
	{
		get { return _Label54; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label54 = value; }
	}

	internal virtual System.Windows.Forms.Label Label53
	{
		get { return _Label53; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label53 = value; }
	}

	internal virtual System.Windows.Forms.Label Label52
	{
		get { return _Label52; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label52 = value; }
	}

	/// <summary>
	/// The totals and label properties from here on have no handlers, so assigning them never
	/// changes any subscription.
	/// </summary>
	internal virtual System.Windows.Forms.TextBox txtTotAmtClaimed
	{
		get { return _txtTotAmtClaimed; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _txtTotAmtClaimed = value; }
	}

	internal virtual System.Windows.Forms.TextBox txtTotTaxDctdOthThanSal
	{
		get { return _txtTotTaxDctdOthThanSal; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _txtTotTaxDctdOthThanSal = value; }
	}

	internal virtual System.Windows.Forms.Label Label49
	{
		get { return _Label49; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label49 = value; }
	}

	/// <summary>
	/// This grid adds CellClick to the three events wired on sprTDS16AB. The detach and attach
	/// blocks must list the same four handlers, or one would leak onto a replaced grid.
	/// </summary>
	internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
	{
		get { return _sprTDS16A; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS16A_Advance1);
			FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS16A_Change);
			System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprTDS16A_MouseDown);
			// CellClick is wired only on this grid, so clicking cells in sprTDS16AB runs no click
			// handler.
			FarPoint.Win.Spread.CellClickEventHandler cellClickHandler = new FarPoint.Win.Spread.CellClickEventHandler(sprTDS16A_CellClick);
			FarPoint.Win.Spread.FpSpread spread = _sprTDS16A;
			if (spread != null)
			{
				spread.Advance -= advanceHandler;
				spread.Change -= changeHandler;
				((System.Windows.Forms.Control)spread).MouseDown -= mouseDownHandler;
				spread.CellClick -= cellClickHandler;
			}
			_sprTDS16A = value;
			spread = _sprTDS16A;
			if (spread != null)
			{
				spread.Advance += advanceHandler;
				spread.Change += changeHandler;
				((System.Windows.Forms.Control)spread).MouseDown += mouseDownHandler;
				spread.CellClick += cellClickHandler;
			}
		}
	}

	/// <summary>
	/// Unlike the sprTDS16AB sheet, this sheet view has no CellChanged subscription. Its cell edits
	/// are seen only through the grid-level Change and Advance handlers.
	/// </summary>
	internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
	{
		get { return _sprTDS16A_Sheet1; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _sprTDS16A_Sheet1 = value; }
	}

	internal virtual System.Windows.Forms.TextBox txtRefund
	{
		get { return _txtRefund; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _txtRefund = value; }
	}

	internal virtual System.Windows.Forms.Label Label58
	{
		get { return _Label58; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label58 = value; }
	}

	internal virtual System.Windows.Forms.TextBox txtTotAdvTxAmt
	{
		get { return _txtTotAdvTxAmt; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _txtTotAdvTxAmt = value; }
	}

	internal virtual System.Windows.Forms.Label Label50
	{
		get { return _Label50; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label50 = value; }
	}

	internal virtual System.Windows.Forms.TextBox txtTotTaxDeductedFrmSal
	{
		get { return _txtTotTaxDeductedFrmSal; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _txtTotTaxDeductedFrmSal = value; }
	}

	/// <summary>
	/// This masked box is stored without handlers, so its input mask and any checks on it come from
	/// code elsewhere.
	/// </summary>
	internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate
	{
		get { return _mskNoticeDate; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _mskNoticeDate = value; }
	}

	internal virtual System.Windows.Forms.Label Label86
	{
		get { return _Label86; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label86 = value; }
	}

	internal virtual System.Windows.Forms.Label Label89
	{
		get { return _Label89; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label89 = value; }
	}

	internal virtual System.Windows.Forms.Label Label88
	{
		get { return _Label88; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label88 = value; }
	}

	/// <summary>
	/// Changes to the after-rebate amount run txtTaxPayableAfterRebate_TextChanged. The handler
	/// moves with the box when the property is reassigned.
	/// </summary>
	internal virtual System.Windows.Forms.TextBox txtTaxPayableAfterRebate
	{
		get { return _txtTaxPayableAfterRebate; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			System.EventHandler handler = new System.EventHandler(txtTaxPayableAfterRebate_TextChanged);
			System.Windows.Forms.TextBox textBox = _txtTaxPayableAfterRebate;
			if (textBox != null)
			{
				textBox.TextChanged -= handler;
			}
			_txtTaxPayableAfterRebate = value;
			textBox = _txtTaxPayableAfterRebate;
			if (textBox != null)
			{
				textBox.TextChanged += handler;
			}
		}
	}

	/// <summary>
	/// The txt87A box uses its own TextChanged handler through the same swap pattern.
	/// </summary>
	internal virtual System.Windows.Forms.TextBox txt87A
	{
		get { return _txt87A; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			System.EventHandler handler = new System.EventHandler(txt87A_TextChanged);
			System.Windows.Forms.TextBox textBox = _txt87A;
			if (textBox != null)
			{
				textBox.TextChanged -= handler;
			}
			_txt87A = value;
			textBox = _txt87A;
			if (textBox != null)
			{
				textBox.TextChanged += handler;
			}
		}
	}

	/// <summary>
	/// The combo box has no SelectedIndexChanged wiring here, so picking an item triggers nothing
	/// from this file.
	/// </summary>
	internal virtual System.Windows.Forms.ComboBox cboHPType
	{
		get { return _cboHPType; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _cboHPType = value; }
	}

	internal virtual System.Windows.Forms.Label lblFillFrom
	{
		get { return _lblFillFrom; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _lblFillFrom = value; }
	}

	/// <summary>
	/// Both PAN boxes are plain masked boxes with no event wiring in these setters.
	/// </summary>
	internal virtual System.Windows.Forms.MaskedTextBox txtPAN
	{
		get { return _txtPAN; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _txtPAN = value; }
	}

	internal virtual System.Windows.Forms.Panel Panel4
	{
		get { return _Panel4; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Panel4 = value; }
	}

	internal virtual System.Windows.Forms.TabPage TabPage7
	{
		get { return _TabPage7; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _TabPage7 = value; }
	}

	internal virtual System.Windows.Forms.MaskedTextBox txtVerificationPAN
	{
		get { return _txtVerificationPAN; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _txtVerificationPAN = value; }
	}

	internal virtual System.Windows.Forms.Label Label4
	{
		get { return _Label4; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label4 = value; }
	}

	internal virtual System.Windows.Forms.Label Label20
	{
		get { return _Label20; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label20 = value; }
	}

	internal virtual System.Windows.Forms.Label Label57
	{
		get { return _Label57; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label57 = value; }
	}

	internal virtual System.Windows.Forms.Label Label45
	{
		get { return _Label45; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label45 = value; }
	}

	internal virtual System.Windows.Forms.Label Label51
	{
		get { return _Label51; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label51 = value; }
	}

	internal virtual System.Windows.Forms.Label Label47
	{
		get { return _Label47; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label47 = value; }
	}

	internal virtual System.Windows.Forms.Label Label60
	{
		get { return _Label60; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label60 = value; }
	}

	/// <summary>
	/// The remaining labels are simple stores, and their setters are still synchronized like every
	/// other setter in this file.
	/// </summary>
	internal virtual System.Windows.Forms.Label Label289
	{
		get { return _Label289; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label289 = value; }
	}

	internal virtual System.Windows.Forms.Label Label287
	{
		get { return _Label287; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label287 = value; }
	}

	internal virtual System.Windows.Forms.Label Label286
	{
		get { return _Label286; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label286 = value; }
	}

	internal virtual System.Windows.Forms.Label Label284
	{
		get { return _Label284; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label284 = value; }
	}

	internal virtual System.Windows.Forms.Label Label283
	{
		get { return _Label283; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label283 = value; }
	}

	internal virtual System.Windows.Forms.Label Label282
	{
		get { return _Label282; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label282 = value; }
	}

	internal virtual System.Windows.Forms.Label Label281
	{
		get { return _Label281; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label281 = value; }
	}

	internal virtual System.Windows.Forms.Label Label280
	{
		get { return _Label280; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label280 = value; }
	}

	internal virtual System.Windows.Forms.Label Label279
	{
		get { return _Label279; }
		[MethodImpl(MethodImplOptions.Synchronized)]
		set { _Label279 = value; }
	}
}
}
