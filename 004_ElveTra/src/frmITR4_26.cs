#pragma warning disable IDE1006 // Naming Styles
namespace ElveTra
{
	public partial class frmITR4_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Backing store for cboITRDueDate; nothing in this part of the class sets it, so it stays
		/// null until the property setter runs.
		/// </summary>
		private System.Windows.Forms.ComboBox _cboITRDueDate;

		/// <summary>
		/// Internal and virtual, so code in the same assembly can replace the combo box and a
		/// derived form can override the accessors; this setter wires no events, so swapping the
		/// control carries no handlers across.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboITRDueDate
		{
			// DebuggerNonUserCode marks the accessor as non-user code, so the debugger steps over
			// this one-line return instead of stopping inside it.
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _cboITRDueDate;
			}
			// Synchronized locks on this form instance for the whole setter, so assignments to any
			// of these properties on the same form run one after another; the getter above reads
			// the field without that lock.
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// A plain store: the previous combo box reference is simply dropped, with no
				// handler cleanup needed because none was attached here.
				_cboITRDueDate = value;
			}
		}
		/// <summary>
		/// Backing field for Label466, a label whose setter only swaps the reference.
		/// </summary>
		private System.Windows.Forms.Label _Label466;

		internal virtual System.Windows.Forms.Label Label466
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label466;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label466 = value;
			}
		}
		/// <summary>
		/// Backing field for txtGTO44AD; unlike txtLTCG112A below, its setter attaches no
		/// TextChanged handler, so editing this box triggers nothing through this property.
		/// </summary>
		private System.Windows.Forms.TextBox _txtGTO44AD;

		internal virtual System.Windows.Forms.TextBox txtGTO44AD
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtGTO44AD;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtGTO44AD = value;
			}
		}
		/// <summary>
		/// Backing field for chkprintdate; the setter subscribes no CheckedChanged or Click
		/// handler, so the form has to read Checked itself when it needs the value.
		/// </summary>
		private System.Windows.Forms.CheckBox _chkprintdate;

		internal virtual System.Windows.Forms.CheckBox chkprintdate
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _chkprintdate;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chkprintdate = value;
			}
		}
		/// <summary>
		/// Backing field for ChkuploadITR; like the other check boxes here it is a plain reference
		/// with no event wiring.
		/// </summary>
		private System.Windows.Forms.CheckBox _ChkuploadITR;

		internal virtual System.Windows.Forms.CheckBox ChkuploadITR
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _ChkuploadITR;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_ChkuploadITR = value;
			}
		}
		/// <summary>
		/// Backing field for chkPDF; assigning a new check box does not copy the old one's Checked
		/// state, it only replaces the reference.
		/// </summary>
		private System.Windows.Forms.CheckBox _chkPDF;

		internal virtual System.Windows.Forms.CheckBox chkPDF
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _chkPDF;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chkPDF = value;
			}
		}
		/// <summary>
		/// Backing field for Label184, a plain label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label184;

		internal virtual System.Windows.Forms.Label Label184
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label184;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label184 = value;
			}
		}
		/// <summary>
		/// Backing field for txtLTCG112A, the only text box in this part whose setter moves event
		/// subscriptions.
		/// </summary>
		private System.Windows.Forms.TextBox _txtLTCG112A;

		internal virtual System.Windows.Forms.TextBox txtLTCG112A
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtLTCG112A;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The three delegates are created anew on each call; removing them below still
				// works because delegate removal matches on target object and method, not on the
				// delegate instance.
				System.EventHandler eventHandler = txtBusinessIncome_TextChanged;
				System.EventHandler eventHandler1 = txtTotalDeduction_TextChanged;
				System.EventHandler eventHandler2 = txtLTCG112A_TextChanged;
				// Unhook from the outgoing box first, so the replaced control stops calling into
				// this form, and so assigning the same box again does not leave each handler
				// subscribed twice.
				if (_txtLTCG112A != null)
				{
					_txtLTCG112A.TextChanged -= eventHandler;
					_txtLTCG112A.TextChanged -= eventHandler1;
					_txtLTCG112A.TextChanged -= eventHandler2;
				}
				// A null value is accepted: the old box is unhooked, the next block is skipped,
				// and no handler stays attached to any control.
				_txtLTCG112A = value;
				if (_txtLTCG112A != null)
				{
					// Handlers run in subscription order on each TextChanged:
					// txtBusinessIncome_TextChanged, then txtTotalDeduction_TextChanged, then
					// txtLTCG112A_TextChanged. Typing one character therefore runs all three once,
					// in that order, and reordering these three lines reorders the calls.
					_txtLTCG112A.TextChanged += eventHandler;
					_txtLTCG112A.TextChanged += eventHandler1;
					_txtLTCG112A.TextChanged += eventHandler2;
				}
			}
		}
		/// <summary>
		/// Backing field for txtCGCost; the setter attaches no handler, so changes here are not
		/// pushed anywhere by this property.
		/// </summary>
		private System.Windows.Forms.TextBox _txtCGCost;

		internal virtual System.Windows.Forms.TextBox txtCGCost
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtCGCost;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtCGCost = value;
			}
		}
		/// <summary>
		/// Backing field for txtCGSale, a plain text box reference like txtCGCost.
		/// </summary>
		private System.Windows.Forms.TextBox _txtCGSale;

		internal virtual System.Windows.Forms.TextBox txtCGSale
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtCGSale;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtCGSale = value;
			}
		}
		/// <summary>
		/// Backing field for Label190; the labels from here to Label193 all use the same store-only
		/// setter.
		/// </summary>
		private System.Windows.Forms.Label _Label190;

		internal virtual System.Windows.Forms.Label Label190
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label190;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label190 = value;
			}
		}
		private System.Windows.Forms.Label _Label191;

		internal virtual System.Windows.Forms.Label Label191
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label191;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label191 = value;
			}
		}
		private System.Windows.Forms.Label _Label192;

		internal virtual System.Windows.Forms.Label Label192
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label192;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label192 = value;
			}
		}
		private System.Windows.Forms.Label _Label193;

		internal virtual System.Windows.Forms.Label Label193
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label193;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label193 = value;
			}
		}
		/// <summary>
		/// Backing field for spr80DHealthIns1b, one of eight spreads in this part whose setter
		/// moves four event subscriptions.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _spr80DHealthIns1b;

		internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns1b
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80DHealthIns1b;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Builds delegates for the Advance, MouseDown, Change and EditChange handlers of
				// this spread; removal below matches them by method and target, so new instances
				// are fine.
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = spr80DHealthIns1b_Advance;
				System.Windows.Forms.MouseEventHandler mouseEventHandler = spr80DHealthIns1b_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = spr80DHealthIns1b_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = spr80DHealthIns1b_EditChange;
				// Copies the current field into a local so the unhook block acts on the spread
				// being replaced before the field is overwritten.
				FarPoint.Win.Spread.FpSpread withEventsField__spr80DHealthIns1b = _spr80DHealthIns1b;
				if (withEventsField__spr80DHealthIns1b != null)
				{
					// Detach all four events from the old spread; leaving any one attached would
					// let the discarded control keep calling the form's handler after the swap.
					withEventsField__spr80DHealthIns1b.Advance -= advanceEventHandler;
					withEventsField__spr80DHealthIns1b.MouseDown -= mouseEventHandler;
					withEventsField__spr80DHealthIns1b.Change -= changeEventHandler;
					withEventsField__spr80DHealthIns1b.EditChange -= editorNotifyEventHandler;
				}
				// Store the new spread, then point the local at it so the same variable drives the
				// hook-up block; with a null value only the unhooking happens.
				_spr80DHealthIns1b = value;
				withEventsField__spr80DHealthIns1b = _spr80DHealthIns1b;
				if (withEventsField__spr80DHealthIns1b != null)
				{
					// Attach all four events to the new spread. Assigning the same spread twice
					// runs remove then add each time, so each handler stays attached exactly once.
					withEventsField__spr80DHealthIns1b.Advance += advanceEventHandler;
					withEventsField__spr80DHealthIns1b.MouseDown += mouseEventHandler;
					withEventsField__spr80DHealthIns1b.Change += changeEventHandler;
					withEventsField__spr80DHealthIns1b.EditChange += editorNotifyEventHandler;
				}
			}
		}
		/// <summary>
		/// Sheet view paired with spr80DHealthIns1b by name only; nothing in this setter links it
		/// to the spread, and assigning one property does not update the other.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _spr80DHealthIns1b_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1b_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80DHealthIns1b_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_spr80DHealthIns1b_Sheet1 = value;
			}
		}
		/// <summary>
		/// Backing field for spr80DHealthIns2a, wired with the same four-event pattern as
		/// spr80DHealthIns1b.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _spr80DHealthIns2a;

		internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns2a
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80DHealthIns2a;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Keep the four removals and four additions in step: a handler added here without
				// a matching removal above would fire twice after the spread is reassigned.
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = spr80DHealthIns2a_Advance;
				System.Windows.Forms.MouseEventHandler mouseEventHandler = spr80DHealthIns2a_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = spr80DHealthIns2a_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = spr80DHealthIns2a_EditChange;
				// Local copy of the outgoing spread, read before the field changes so the old
				// instance can be unhooked.
				FarPoint.Win.Spread.FpSpread withEventsField__spr80DHealthIns2a = _spr80DHealthIns2a;
				if (withEventsField__spr80DHealthIns2a != null)
				{
					withEventsField__spr80DHealthIns2a.Advance -= advanceEventHandler;
					withEventsField__spr80DHealthIns2a.MouseDown -= mouseEventHandler;
					withEventsField__spr80DHealthIns2a.Change -= changeEventHandler;
					withEventsField__spr80DHealthIns2a.EditChange -= editorNotifyEventHandler;
				}
				_spr80DHealthIns2a = value;
				withEventsField__spr80DHealthIns2a = _spr80DHealthIns2a;
				// Only a non-null new spread gets handlers; setting null leaves the form with no
				// subscription to any spread in this slot.
				if (withEventsField__spr80DHealthIns2a != null)
				{
					withEventsField__spr80DHealthIns2a.Advance += advanceEventHandler;
					withEventsField__spr80DHealthIns2a.MouseDown += mouseEventHandler;
					withEventsField__spr80DHealthIns2a.Change += changeEventHandler;
					withEventsField__spr80DHealthIns2a.EditChange += editorNotifyEventHandler;
				}
			}
		}
		/// <summary>
		/// Sheet view for spr80DHealthIns2a; a plain reference with no event wiring.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _spr80DHealthIns2a_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2a_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80DHealthIns2a_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_spr80DHealthIns2a_Sheet1 = value;
			}
		}
		/// <summary>
		/// Backing field for spr80DHealthIns2b; its setter follows the same detach-then-attach
		/// order as the other spr80DHealthIns spreads.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _spr80DHealthIns2b;

		internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns2b
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80DHealthIns2b;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The four handlers named for this spread; each spread gets its own set, so events
				// from 2b never reach the 2a handlers through this wiring.
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = spr80DHealthIns2b_Advance;
				System.Windows.Forms.MouseEventHandler mouseEventHandler = spr80DHealthIns2b_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = spr80DHealthIns2b_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = spr80DHealthIns2b_EditChange;
				FarPoint.Win.Spread.FpSpread withEventsField__spr80DHealthIns2b = _spr80DHealthIns2b;
				// Unhook first, so a swapped-out spread that stays alive elsewhere stops raising
				// events into this form.
				if (withEventsField__spr80DHealthIns2b != null)
				{
					withEventsField__spr80DHealthIns2b.Advance -= advanceEventHandler;
					withEventsField__spr80DHealthIns2b.MouseDown -= mouseEventHandler;
					withEventsField__spr80DHealthIns2b.Change -= changeEventHandler;
					withEventsField__spr80DHealthIns2b.EditChange -= editorNotifyEventHandler;
				}
				_spr80DHealthIns2b = value;
				withEventsField__spr80DHealthIns2b = _spr80DHealthIns2b;
				if (withEventsField__spr80DHealthIns2b != null)
				{
					withEventsField__spr80DHealthIns2b.Advance += advanceEventHandler;
					withEventsField__spr80DHealthIns2b.MouseDown += mouseEventHandler;
					withEventsField__spr80DHealthIns2b.Change += changeEventHandler;
					withEventsField__spr80DHealthIns2b.EditChange += editorNotifyEventHandler;
				}
			}
		}
		/// <summary>
		/// Sheet view for spr80DHealthIns2b, stored without any check against the spread above.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _spr80DHealthIns2b_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2b_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80DHealthIns2b_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_spr80DHealthIns2b_Sheet1 = value;
			}
		}
		/// <summary>
		/// Backing field for spr80DHealthIns1a, the fourth spr80DHealthIns spread with Advance,
		/// MouseDown, Change and EditChange wired.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _spr80DHealthIns1a;

		internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns1a
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80DHealthIns1a;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = spr80DHealthIns1a_Advance;
				System.Windows.Forms.MouseEventHandler mouseEventHandler = spr80DHealthIns1a_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = spr80DHealthIns1a_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = spr80DHealthIns1a_EditChange;
				// The local copy is taken before assignment, so the removal targets the previous
				// spread rather than the new value.
				FarPoint.Win.Spread.FpSpread withEventsField__spr80DHealthIns1a = _spr80DHealthIns1a;
				if (withEventsField__spr80DHealthIns1a != null)
				{
					withEventsField__spr80DHealthIns1a.Advance -= advanceEventHandler;
					withEventsField__spr80DHealthIns1a.MouseDown -= mouseEventHandler;
					withEventsField__spr80DHealthIns1a.Change -= changeEventHandler;
					withEventsField__spr80DHealthIns1a.EditChange -= editorNotifyEventHandler;
				}
				_spr80DHealthIns1a = value;
				withEventsField__spr80DHealthIns1a = _spr80DHealthIns1a;
				if (withEventsField__spr80DHealthIns1a != null)
				{
					// Subscription order sets the order of invocation only within one event;
					// Advance, MouseDown, Change and EditChange are separate events, each with its
					// own single handler here.
					withEventsField__spr80DHealthIns1a.Advance += advanceEventHandler;
					withEventsField__spr80DHealthIns1a.MouseDown += mouseEventHandler;
					withEventsField__spr80DHealthIns1a.Change += changeEventHandler;
					withEventsField__spr80DHealthIns1a.EditChange += editorNotifyEventHandler;
				}
			}
		}
		/// <summary>
		/// Sheet view for spr80DHealthIns1a, held as a separate reference.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _spr80DHealthIns1a_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1a_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr80DHealthIns1a_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_spr80DHealthIns1a_Sheet1 = value;
			}
		}
		/// <summary>
		/// Backing field for TabPage9; the setter wires no Enter or selection events.
		/// </summary>
		private System.Windows.Forms.TabPage _TabPage9;

		internal virtual System.Windows.Forms.TabPage TabPage9
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _TabPage9;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage9 = value;
			}
		}
		/// <summary>
		/// Backing field for sprHRACalculation, which differs from the other spreads by having a
		/// single wired event.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprHRACalculation;

		internal virtual FarPoint.Win.Spread.FpSpread sprHRACalculation
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprHRACalculation;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Only Change is wired for this spread; there is no Advance, MouseDown or
				// EditChange handler, unlike the spr80DHealthIns and sprInt spreads.
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprHRACalculation_Change;
				// Tests the field directly instead of a local copy; this works the same way
				// because the field is not overwritten until after the removal.
				if (_sprHRACalculation != null)
				{
					_sprHRACalculation.Change -= changeEventHandler;
				}

				_sprHRACalculation = value;
				if (_sprHRACalculation != null)
				{
					// Attaching after the store means a null value leaves the form with no Change
					// subscription for this slot.
					_sprHRACalculation.Change += changeEventHandler;
				}
			}
		}
		/// <summary>
		/// Sheet view for sprHRACalculation; a plain reference.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprHRACalculation_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprHRACalculation_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprHRACalculation_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprHRACalculation_Sheet1 = value;
			}
		}
		/// <summary>
		/// Backing field for Label209; the labels from here down to Label203 use the store-only
		/// setter.
		/// </summary>
		private System.Windows.Forms.Label _Label209;

		internal virtual System.Windows.Forms.Label Label209
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label209;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label209 = value;
			}
		}
		/// <summary>
		/// Backing field for txtTot80EEB; the setter attaches nothing, so any value shown in it has
		/// to be written there by code elsewhere.
		/// </summary>
		private System.Windows.Forms.TextBox _txtTot80EEB;

		internal virtual System.Windows.Forms.TextBox txtTot80EEB
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTot80EEB;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80EEB = value;
			}
		}
		private System.Windows.Forms.Label _Label208;

		internal virtual System.Windows.Forms.Label Label208
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label208;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label208 = value;
			}
		}
		/// <summary>
		/// Backing field for txtTot80EE, a plain text box reference like the other txtTot fields.
		/// </summary>
		private System.Windows.Forms.TextBox _txtTot80EE;

		internal virtual System.Windows.Forms.TextBox txtTot80EE
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTot80EE;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80EE = value;
			}
		}
		private System.Windows.Forms.Label _Label207;

		internal virtual System.Windows.Forms.Label Label207
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label207;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label207 = value;
			}
		}
		/// <summary>
		/// Backing field for txtTot80E; no TextChanged wiring, so writing to it triggers nothing
		/// through this property.
		/// </summary>
		private System.Windows.Forms.TextBox _txtTot80E;

		internal virtual System.Windows.Forms.TextBox txtTot80E
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTot80E;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80E = value;
			}
		}
		private System.Windows.Forms.Label _Label206;

		internal virtual System.Windows.Forms.Label Label206
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label206;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label206 = value;
			}
		}
		private System.Windows.Forms.Label _Label205;

		internal virtual System.Windows.Forms.Label Label205
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label205;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label205 = value;
			}
		}
		private System.Windows.Forms.Label _Label204;

		internal virtual System.Windows.Forms.Label Label204
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label204;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label204 = value;
			}
		}
		private System.Windows.Forms.Label _Label203;

		internal virtual System.Windows.Forms.Label Label203
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label203;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label203 = value;
			}
		}
		/// <summary>
		/// Backing field for sprInt80EEA, the first of four sprInt spreads wired with Advance,
		/// MouseDown, Change and EditChange.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprInt80EEA;

		internal virtual FarPoint.Win.Spread.FpSpread sprInt80EEA
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprInt80EEA;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Delegates for this spread's own handlers; the same names are used in the removal
				// and the addition, which keeps each handler attached at most once.
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprInt80EEA_Advance;
				System.Windows.Forms.MouseEventHandler mouseEventHandler = sprInt80EEA_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprInt80EEA_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprInt80EEA_EditChange;
				// Snapshot of the outgoing spread, needed because the field is replaced before the
				// hook-up block runs.
				FarPoint.Win.Spread.FpSpread withEventsField__sprInt80EEA = _sprInt80EEA;
				if (withEventsField__sprInt80EEA != null)
				{
					withEventsField__sprInt80EEA.Advance -= advanceEventHandler;
					withEventsField__sprInt80EEA.MouseDown -= mouseEventHandler;
					withEventsField__sprInt80EEA.Change -= changeEventHandler;
					withEventsField__sprInt80EEA.EditChange -= editorNotifyEventHandler;
				}
				_sprInt80EEA = value;
				withEventsField__sprInt80EEA = _sprInt80EEA;
				if (withEventsField__sprInt80EEA != null)
				{
					// Attach all four events to the incoming spread, in the same order they were
					// removed above.
					withEventsField__sprInt80EEA.Advance += advanceEventHandler;
					withEventsField__sprInt80EEA.MouseDown += mouseEventHandler;
					withEventsField__sprInt80EEA.Change += changeEventHandler;
					withEventsField__sprInt80EEA.EditChange += editorNotifyEventHandler;
				}
			}
		}
		/// <summary>
		/// Sheet view for sprInt80EEA, stored without reference to the spread.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprInt80EEA_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprInt80EEA_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprInt80EEA_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprInt80EEA_Sheet1 = value;
			}
		}
		/// <summary>
		/// Backing field for sprInt80EE, wired with the same four events as sprInt80EEA.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprInt80EE;

		internal virtual FarPoint.Win.Spread.FpSpread sprInt80EE
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprInt80EE;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprInt80EE_Advance;
				System.Windows.Forms.MouseEventHandler mouseEventHandler = sprInt80EE_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprInt80EE_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprInt80EE_EditChange;
				// Local copy of the outgoing spread so the unhook acts on it before the field
				// changes.
				FarPoint.Win.Spread.FpSpread withEventsField__sprInt80EE = _sprInt80EE;
				if (withEventsField__sprInt80EE != null)
				{
					withEventsField__sprInt80EE.Advance -= advanceEventHandler;
					withEventsField__sprInt80EE.MouseDown -= mouseEventHandler;
					withEventsField__sprInt80EE.Change -= changeEventHandler;
					withEventsField__sprInt80EE.EditChange -= editorNotifyEventHandler;
				}
				_sprInt80EE = value;
				withEventsField__sprInt80EE = _sprInt80EE;
				if (withEventsField__sprInt80EE != null)
				{
					// Subscribe only when the new spread is non-null; null clears the slot with
					// nothing attached.
					withEventsField__sprInt80EE.Advance += advanceEventHandler;
					withEventsField__sprInt80EE.MouseDown += mouseEventHandler;
					withEventsField__sprInt80EE.Change += changeEventHandler;
					withEventsField__sprInt80EE.EditChange += editorNotifyEventHandler;
				}
			}
		}
		/// <summary>
		/// Sheet view for sprInt80EE, held separately from the spread control.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprInt80EE_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprInt80EE_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprInt80EE_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprInt80EE_Sheet1 = value;
			}
		}
		/// <summary>
		/// Backing field for sprInt80E, the third sprInt spread with the four-event pattern.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprInt80E;

		internal virtual FarPoint.Win.Spread.FpSpread sprInt80E
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprInt80E;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprInt80E_Advance;
				System.Windows.Forms.MouseEventHandler mouseEventHandler = sprInt80E_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprInt80E_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprInt80E_EditChange;
				// Capturing the old field here ensures its four handlers are removed even when the
				// new value is a different spread or null.
				FarPoint.Win.Spread.FpSpread withEventsField__sprInt80E = _sprInt80E;
				if (withEventsField__sprInt80E != null)
				{
					withEventsField__sprInt80E.Advance -= advanceEventHandler;
					withEventsField__sprInt80E.MouseDown -= mouseEventHandler;
					withEventsField__sprInt80E.Change -= changeEventHandler;
					withEventsField__sprInt80E.EditChange -= editorNotifyEventHandler;
				}
				_sprInt80E = value;
				withEventsField__sprInt80E = _sprInt80E;
				if (withEventsField__sprInt80E != null)
				{
					// Hook the handlers onto the new spread; reassigning the same one yields one
					// subscription per event, not two.
					withEventsField__sprInt80E.Advance += advanceEventHandler;
					withEventsField__sprInt80E.MouseDown += mouseEventHandler;
					withEventsField__sprInt80E.Change += changeEventHandler;
					withEventsField__sprInt80E.EditChange += editorNotifyEventHandler;
				}
			}
		}
		/// <summary>
		/// Sheet view for sprInt80E; a plain reference.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprInt80E_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprInt80E_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprInt80E_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprInt80E_Sheet1 = value;
			}
		}
		/// <summary>
		/// Backing field for txt80EEAStampValue; its setter wires no handler, so edits here raise
		/// nothing through this property.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80EEAStampValue;

		internal virtual System.Windows.Forms.TextBox txt80EEAStampValue
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txt80EEAStampValue;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80EEAStampValue = value;
			}
		}
		/// <summary>
		/// Backing field for lbl80EEA, a label with a store-only setter.
		/// </summary>
		private System.Windows.Forms.Label _lbl80EEA;

		internal virtual System.Windows.Forms.Label lbl80EEA
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _lbl80EEA;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_lbl80EEA = value;
			}
		}
		private System.Windows.Forms.Label _Label202;

		internal virtual System.Windows.Forms.Label Label202
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label202;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label202 = value;
			}
		}
		/// <summary>
		/// Backing field for txtTot80EEA, a plain text box reference like txtTot80EE and
		/// txtTot80EEB.
		/// </summary>
		private System.Windows.Forms.TextBox _txtTot80EEA;

		internal virtual System.Windows.Forms.TextBox txtTot80EEA
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTot80EEA;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80EEA = value;
			}
		}
		/// <summary>
		/// Backing field for sprInt80EEB, the last of the eight spreads with Advance, MouseDown,
		/// Change and EditChange wired.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprInt80EEB;

		internal virtual FarPoint.Win.Spread.FpSpread sprInt80EEB
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprInt80EEB;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprInt80EEB_Advance;
				System.Windows.Forms.MouseEventHandler mouseEventHandler = sprInt80EEB_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprInt80EEB_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprInt80EEB_EditChange;
				// Old-spread snapshot taken before the store, so the four removals target the
				// instance being replaced.
				FarPoint.Win.Spread.FpSpread withEventsField__sprInt80EEB = _sprInt80EEB;
				if (withEventsField__sprInt80EEB != null)
				{
					withEventsField__sprInt80EEB.Advance -= advanceEventHandler;
					withEventsField__sprInt80EEB.MouseDown -= mouseEventHandler;
					withEventsField__sprInt80EEB.Change -= changeEventHandler;
					withEventsField__sprInt80EEB.EditChange -= editorNotifyEventHandler;
				}
				_sprInt80EEB = value;
				withEventsField__sprInt80EEB = _sprInt80EEB;
				if (withEventsField__sprInt80EEB != null)
				{
					// Attach the four handlers to the new spread; keep these in step with the
					// removals above so no handler is ever doubled.
					withEventsField__sprInt80EEB.Advance += advanceEventHandler;
					withEventsField__sprInt80EEB.MouseDown += mouseEventHandler;
					withEventsField__sprInt80EEB.Change += changeEventHandler;
					withEventsField__sprInt80EEB.EditChange += editorNotifyEventHandler;
				}
			}
		}
		/// <summary>
		/// Sheet view for sprInt80EEB; nothing here ties it to the spread above.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprInt80EEB_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprInt80EEB_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprInt80EEB_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprInt80EEB_Sheet1 = value;
			}
		}
		/// <summary>
		/// Backing field for Label212, a plain label.
		/// </summary>
		private System.Windows.Forms.Label _Label212;

		internal virtual System.Windows.Forms.Label Label212
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label212;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label212 = value;
			}
		}
		/// <summary>
		/// Backing field for txtTot80C; like the other totals boxes its setter attaches no events.
		/// </summary>
		private System.Windows.Forms.TextBox _txtTot80C;

		internal virtual System.Windows.Forms.TextBox txtTot80C
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTot80C;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80C = value;
			}
		}
		/// <summary>
		/// Last control reference in this part; as with the other labels, its setter only swaps the
		/// reference.
		/// </summary>
		private System.Windows.Forms.Label _Label213;
		internal virtual System.Windows.Forms.Label Label213
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label213;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label213 = value;
			}
		}
	}
}
#pragma warning restore IDE1006 // Naming Styles
