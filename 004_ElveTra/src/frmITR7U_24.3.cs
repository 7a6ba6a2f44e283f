/*
 * Holds a batch of this form's controls: combo boxes, a masked text box, text boxes, labels, tab
 * pages, a panel, a button, and FarPoint spreadsheets with their sheet views. Each control is kept
 * in a private field and exposed through an internal virtual property. Most setters only store the
 * reference. The setters for every spreadsheet, four of the text boxes and the button also move
 * the form's event handlers from the control being replaced to the incoming one, so a control
 * raises events into this form only while it sits in its property. Every setter is Synchronized,
 * so assignments on one form instance run one at a time, while getters take no lock.
 */
namespace ElveTra
{
	public partial class frmITR7U_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// No initializer is given, so this field is null until the property is assigned, and the
		/// getter returns null before then.
		/// </summary>
		private System.Windows.Forms.ComboBox _cboFreshRegGrantedUs12AA;

		/// <summary>
		/// Internal lets code in the same assembly read or swap the control, and virtual lets a
		/// derived form override either accessor.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboFreshRegGrantedUs12AA
		{
			// DebuggerNonUserCode makes the debugger step over this accessor instead of stopping
			// inside it, which applies to every getter and setter in this class.
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _cboFreshRegGrantedUs12AA;
			}
			// Synchronized takes a lock on this form instance for the length of the setter. Two
			// threads assigning controls on the same form therefore run one after the other, but a
			// getter can still run in the middle of a set because it takes no lock.
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Plain store: no handlers are attached here, so swapping in a different combo box
				// wires nothing on the new instance.
				_cboFreshRegGrantedUs12AA = value;
			}
		}
		/// <summary>
		/// Backing field for the second combo box; like the first, its setter only stores the
		/// reference.
		/// </summary>
		private System.Windows.Forms.ComboBox _cboFreshRegSec12A;

		internal virtual System.Windows.Forms.ComboBox cboFreshRegSec12A
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _cboFreshRegSec12A;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboFreshRegSec12A = value;
			}
		}
		/// <summary>
		/// Backing field for the masked box. Nothing in this file sets a mask or reads its text;
		/// the property only carries the control reference.
		/// </summary>
		private System.Windows.Forms.MaskedTextBox _mskDateOfChange;

		internal virtual System.Windows.Forms.MaskedTextBox mskDateOfChange
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _mskDateOfChange;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskDateOfChange = value;
			}
		}
		/// <summary>
		/// Backing field for the third combo box, which is also stored without any event wiring.
		/// </summary>
		private System.Windows.Forms.ComboBox _cboChangeInActivitiesDuringYr;

		internal virtual System.Windows.Forms.ComboBox cboChangeInActivitiesDuringYr
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _cboChangeInActivitiesDuringYr;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboChangeInActivitiesDuringYr = value;
			}
		}
		/// <summary>
		/// The numerically named labels here and below hold display references only, and none of
		/// their setters attaches a handler.
		/// </summary>
		private System.Windows.Forms.Label _Label707;

		internal virtual System.Windows.Forms.Label Label707
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label707;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label707 = value;
			}
		}
		private System.Windows.Forms.Label _Label706;

		internal virtual System.Windows.Forms.Label Label706
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label706;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label706 = value;
			}
		}
		private System.Windows.Forms.Label _Label705;

		internal virtual System.Windows.Forms.Label Label705
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label705;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label705 = value;
			}
		}
		private System.Windows.Forms.Label _Label704;

		internal virtual System.Windows.Forms.Label Label704
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label704;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label704 = value;
			}
		}
		private System.Windows.Forms.Label _Label690;

		internal virtual System.Windows.Forms.Label Label690
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label690;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label690 = value;
			}
		}
		private System.Windows.Forms.Label _Label681;

		internal virtual System.Windows.Forms.Label Label681
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label681;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label681 = value;
			}
		}
		/// <summary>
		/// Backing field for a plain text box; its setter subscribes to nothing, so edits in it
		/// raise no handler from this file.
		/// </summary>
		private System.Windows.Forms.TextBox _txtUniqueNumNoticeUs;

		internal virtual System.Windows.Forms.TextBox txtUniqueNumNoticeUs
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtUniqueNumNoticeUs;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtUniqueNumNoticeUs = value;
			}
		}
		/// <summary>
		/// Another display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label739;

		internal virtual System.Windows.Forms.Label Label739
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label739;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label739 = value;
			}
		}
		/// <summary>
		/// Backing field for the spreadsheet whose setter keeps Change, Advance and MouseDown
		/// routed to this form's sprSchjA2 handlers.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprSchjA2;

		internal virtual FarPoint.Win.Spread.FpSpread sprSchjA2
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprSchjA2;
			}
            // The setter detaches the handlers from the old spreadsheet, stores the new one, and
            // then attaches the handlers to it; this order ensures that only the current control
            // is wired.
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The current value is copied before the field is overwritten, so the removals
				// below act on the spreadsheet being replaced rather than on the incoming value.
				var withEventsField_sprSchjA2 = _sprSchjA2;
				// This check covers the first assignment, when the field is still null and nothing
				// has been subscribed yet.
				if (withEventsField_sprSchjA2 != null)
				{
					// Detaching first means that assigning the same spreadsheet twice leaves each
					// handler subscribed once rather than twice. The removal drops the earlier
					// subscription and the additions below put a single one back.
					withEventsField_sprSchjA2.Change -= sprSchjA2_Change;
					withEventsField_sprSchjA2.Advance -= sprSchjA2_Advance;
					((System.Windows.Forms.Control)withEventsField_sprSchjA2).MouseDown -= sprSchjA2_MouseDown;
				}
				// From here on, the old spreadsheet no longer calls into this form for any of the
				// three events, even if it stays alive elsewhere.
				_sprSchjA2 = value;
				withEventsField_sprSchjA2 = _sprSchjA2;
				// Assigning null ends the setter at this point, which leaves the form with no
				// spreadsheet and no subscriptions for this property.
				if (withEventsField_sprSchjA2 != null)
				{
					withEventsField_sprSchjA2.Change += sprSchjA2_Change;
					// Advance and then MouseDown, on the next line, are added the same way.
					// MouseDown is reached through the Control type, so the standard Windows Forms
					// mouse event is the one that is hooked.
					withEventsField_sprSchjA2.Advance += sprSchjA2_Advance;
					((System.Windows.Forms.Control)withEventsField_sprSchjA2).MouseDown += sprSchjA2_MouseDown;
				}
			}
		}
		/// <summary>
		/// Text box whose setter wires nothing, so its contents change only when code writes to it
		/// directly.
		/// </summary>
		private System.Windows.Forms.TextBox _txtSchJBTot;

		internal virtual System.Windows.Forms.TextBox txtSchJBTot
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtSchJBTot;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtSchJBTot = value;
			}
		}
		/// <summary>
		/// Backing field for the spreadsheet that routes four events to this form: Change, Advance,
		/// ComboCloseUp and MouseDown.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprschJB;

		internal virtual FarPoint.Win.Spread.FpSpread sprschJB
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprschJB;
			}
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The old control is captured before reassignment so that all four handlers are
				// removed from it and not from the new value.
				var withEventsField_sprschJB = _sprschJB;
				if (withEventsField_sprschJB != null)
				{
					withEventsField_sprschJB.Change -= sprschJB_Change;
					withEventsField_sprschJB.Advance -= sprschJB_Advance;
					// ComboCloseUp is unhooked alongside the other events; leaving any one of them
					// attached would keep the replaced spreadsheet calling into this form.
					withEventsField_sprschJB.ComboCloseUp -= sprschJB_ComboCloseUp;
					((System.Windows.Forms.Control)withEventsField_sprschJB).MouseDown -= sprschJB_MouseDown;
				}
				_sprschJB = value;
				withEventsField_sprschJB = _sprschJB;
				// A null value skips the additions, so clearing the property detaches all four
				// handlers and attaches none.
				if (withEventsField_sprschJB != null)
				{
					withEventsField_sprschJB.Change += sprschJB_Change;
					withEventsField_sprschJB.Advance += sprschJB_Advance;
					// The additions mirror the removals one for one, which keeps a repeated
					// assignment of the same control at exactly one subscription per event.
					withEventsField_sprschJB.ComboCloseUp += sprschJB_ComboCloseUp;
					((System.Windows.Forms.Control)withEventsField_sprschJB).MouseDown += sprschJB_MouseDown;
				}
			}
		}
		/// <summary>
		/// The sheet view is stored independently of sprschJB. Its reference agrees with the
		/// spreadsheet's own sheet only if both properties are assigned consistently.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprschJB_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprschJB_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprschJB_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprschJB_Sheet1 = value;
			}
		}
		/// <summary>
		/// Display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label756;

		internal virtual System.Windows.Forms.Label Label756
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label756;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label756 = value;
			}
		}
		/// <summary>
		/// Sheet view for sprSchjA2, set separately from the spreadsheet, with no event wiring of
		/// its own.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprSchjA2_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprSchjA2_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprSchjA2_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchjA2_Sheet1 = value;
			}
		}
		/// <summary>
		/// Plain text box reference with no subscriptions.
		/// </summary>
		private System.Windows.Forms.TextBox _txtoutofdeemed;

		internal virtual System.Windows.Forms.TextBox txtoutofdeemed
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtoutofdeemed;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtoutofdeemed = value;
			}
		}
		/// <summary>
		/// Plain text box reference with no subscriptions; the name is kept as it stands.
		/// </summary>
		private System.Windows.Forms.TextBox _txtAmtEalierAY;

		internal virtual System.Windows.Forms.TextBox txtAmtEalierAY
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtAmtEalierAY;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtAmtEalierAY = value;
			}
		}
		/// <summary>
		/// Display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label740;

		internal virtual System.Windows.Forms.Label Label740
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label740;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label740 = value;
			}
		}
		/// <summary>
		/// Tab page reference. Storing it does not add it to any tab control; it only records which
		/// page the form holds.
		/// </summary>
		private System.Windows.Forms.TabPage _TabPage16;

		internal virtual System.Windows.Forms.TabPage TabPage16
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _TabPage16;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage16 = value;
			}
		}
		/// <summary>
		/// Backing field for the spreadsheet whose only event routed to this form is ButtonClicked.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprBalanceSheet;

		internal virtual FarPoint.Win.Spread.FpSpread sprBalanceSheet
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprBalanceSheet;
			}
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The previous spreadsheet is captured first so that its ButtonClicked
				// subscription is removed before the field changes.
				var withEventsField_sprBalanceSheet = _sprBalanceSheet;
				if (withEventsField_sprBalanceSheet != null)
				{
					withEventsField_sprBalanceSheet.ButtonClicked -= sprBalanceSheet_ButtonClicked;
				}
				_sprBalanceSheet = value;
				withEventsField_sprBalanceSheet = _sprBalanceSheet;
				// A null value leaves the field cleared with no subscription, and any other value
				// gets exactly one ButtonClicked handler.
				if (withEventsField_sprBalanceSheet != null)
				{
					withEventsField_sprBalanceSheet.ButtonClicked += sprBalanceSheet_ButtonClicked;
				}
			}
		}
		/// <summary>
		/// Sheet view for sprBalanceSheet, kept as a separate reference.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprBalanceSheet_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprBalanceSheet_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprBalanceSheet_Sheet1 = value;
			}
		}
		/// <summary>
		/// Display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _lblBS;

		internal virtual System.Windows.Forms.Label lblBS
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _lblBS;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_lblBS = value;
			}
		}
		/// <summary>
		/// Backing field for a text box whose TextChanged event is routed to
		/// txtCorpusFundDonationUS80G2b_TextChanged.
		/// </summary>
		private System.Windows.Forms.TextBox _txtCorpusFundDonationUS80G2b;

		internal virtual System.Windows.Forms.TextBox txtCorpusFundDonationUS80G2b
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtCorpusFundDonationUS80G2b;
			}
            // This setter builds its handler delegate up front and tests the field itself rather
            // than a local copy. That has the same effect, because the removal happens before the
            // field is overwritten.
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// A new EventHandler is created on each call, yet the removal below still finds
				// the earlier subscription. Delegates compare equal when they point at the same
				// method on the same target.
				System.EventHandler eventHandler = txtCorpusFundDonationUS80G2b_TextChanged;
				// Null on the first assignment, so nothing is removed; after that, this is the box
				// being replaced.
				if (_txtCorpusFundDonationUS80G2b != null)
				{
					_txtCorpusFundDonationUS80G2b.TextChanged -= eventHandler;
				}
				_txtCorpusFundDonationUS80G2b = value;
				if (_txtCorpusFundDonationUS80G2b != null)
				{
					// The handler goes onto the new box only, so the replaced box stops raising
					// TextChanged into this form.
					_txtCorpusFundDonationUS80G2b.TextChanged += eventHandler;
				}
			}
		}
		/// <summary>
		/// Display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label742;

		internal virtual System.Windows.Forms.Label Label742
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label742;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label742 = value;
			}
		}
		/// <summary>
		/// Display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label741;

		internal virtual System.Windows.Forms.Label Label741
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label741;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label741 = value;
			}
		}
		/// <summary>
		/// Backing field for a text box that raises two handlers on each TextChanged.
		/// </summary>
		private System.Windows.Forms.TextBox _txtCorpusFundDonation;

		internal virtual System.Windows.Forms.TextBox txtCorpusFundDonation
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtCorpusFundDonation;
			}
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Both delegates are built before any change so that the same pair is removed from
				// the old box and added to the new one.
				System.EventHandler eventHandler = txtCorpusFundDonation_TextChanged;
				System.EventHandler eventHandler1 = txtTotalContriFund_TextChanged;
				if (_txtCorpusFundDonation != null)
				{
					_txtCorpusFundDonation.TextChanged -= eventHandler;
					// Both handlers must be removed; dropping either removal would leave the
					// replaced box still invoking that handler.
					_txtCorpusFundDonation.TextChanged -= eventHandler1;
				}
				_txtCorpusFundDonation = value;
				if (_txtCorpusFundDonation != null)
				{
					// Handlers run in the order they were added, so
					// txtCorpusFundDonation_TextChanged runs before txtTotalContriFund_TextChanged
					// on every edit. Swapping these two lines swaps that order.
					_txtCorpusFundDonation.TextChanged += eventHandler;
					_txtCorpusFundDonation.TextChanged += eventHandler1;
				}
			}
		}
		/// <summary>
		/// Backing field for a text box that also feeds two TextChanged handlers.
		/// </summary>
		private System.Windows.Forms.TextBox _txtFCorpusFundDonation;

		internal virtual System.Windows.Forms.TextBox txtFCorpusFundDonation
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtFCorpusFundDonation;
			}
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The second handler is the same txtTotalContriFund_TextChanged used by
				// txtCorpusFundDonation, so an edit in either box runs it.
				System.EventHandler eventHandler = txtFOtherThanCorpusFund_TextChanged;
				System.EventHandler eventHandler1 = txtTotalContriFund_TextChanged;
				if (_txtFCorpusFundDonation != null)
				{
					_txtFCorpusFundDonation.TextChanged -= eventHandler;
					// The removal is paired with the addition below, which keeps a reassignment of
					// the same box from doubling either handler.
					_txtFCorpusFundDonation.TextChanged -= eventHandler1;
				}
				_txtFCorpusFundDonation = value;
				if (_txtFCorpusFundDonation != null)
				{
					_txtFCorpusFundDonation.TextChanged += eventHandler;
					// Added after txtFOtherThanCorpusFund_TextChanged, so it runs second on each
					// change to this box.
					_txtFCorpusFundDonation.TextChanged += eventHandler1;
				}
			}
		}
		/// <summary>
		/// Display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label744;

		internal virtual System.Windows.Forms.Label Label744
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label744;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label744 = value;
			}
		}
		/// <summary>
		/// Backing field for a text box whose TextChanged event is routed to
		/// txtFCorpusFundDonationOther80G2b_TextChanged.
		/// </summary>
		private System.Windows.Forms.TextBox _txtFCorpusFundDonationUS80G2b;

		internal virtual System.Windows.Forms.TextBox txtFCorpusFundDonationUS80G2b
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtFCorpusFundDonationUS80G2b;
			}
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Only one handler is involved here, created fresh and matched by method and
				// target on removal.
				System.EventHandler eventHandler = txtFCorpusFundDonationOther80G2b_TextChanged;
				if (_txtFCorpusFundDonationUS80G2b != null)
				{
					_txtFCorpusFundDonationUS80G2b.TextChanged -= eventHandler;
				}
				_txtFCorpusFundDonationUS80G2b = value;
				if (_txtFCorpusFundDonationUS80G2b != null)
				{
					// After this line, the newly assigned box is the only one in this property
					// that calls the handler.
					_txtFCorpusFundDonationUS80G2b.TextChanged += eventHandler;
				}
			}
		}
		/// <summary>
		/// Display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label569;

		internal virtual System.Windows.Forms.Label Label569
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label569;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label569 = value;
			}
		}
		/// <summary>
		/// Display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label743;

		internal virtual System.Windows.Forms.Label Label743
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label743;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label743 = value;
			}
		}
		/// <summary>
		/// Tab page reference stored without any wiring.
		/// </summary>
		private System.Windows.Forms.TabPage _TabPage21;

		internal virtual System.Windows.Forms.TabPage TabPage21
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _TabPage21;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage21 = value;
			}
		}
		/// <summary>
		/// Tab page reference stored without any wiring.
		/// </summary>
		private System.Windows.Forms.TabPage _TabPage26;

		internal virtual System.Windows.Forms.TabPage TabPage26
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _TabPage26;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage26 = value;
			}
		}
		/// <summary>
		/// Plain text box with no subscriptions; anything shown in it must be written by code
		/// elsewhere in the form.
		/// </summary>
		private System.Windows.Forms.TextBox _txtTotalCGSTCG;

		internal virtual System.Windows.Forms.TextBox txtTotalCGSTCG
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTotalCGSTCG;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalCGSTCG = value;
			}
		}
		/// <summary>
		/// Display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label754;

		internal virtual System.Windows.Forms.Label Label754
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label754;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label754 = value;
			}
		}
		/// <summary>
		/// Backing field for the spreadsheet routing ButtonClicked and Change to this form's
		/// sprSTCGLand handlers.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprSTCGLand;

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprSTCGLand;
			}
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The replaced spreadsheet is read first so that both of its subscriptions are
				// dropped before the new value is stored.
				var withEventsField_sprSTCGLand = _sprSTCGLand;
				if (withEventsField_sprSTCGLand != null)
				{
					withEventsField_sprSTCGLand.ButtonClicked -= sprSTCGLand_ButtonClicked;
					withEventsField_sprSTCGLand.Change -= sprSTCGLand_Change;
				}
				_sprSTCGLand = value;
				withEventsField_sprSTCGLand = _sprSTCGLand;
				// A null value leaves no handlers attached; a non-null value gets one subscription
				// to each of the two events.
				if (withEventsField_sprSTCGLand != null)
				{
					withEventsField_sprSTCGLand.ButtonClicked += sprSTCGLand_ButtonClicked;
					withEventsField_sprSTCGLand.Change += sprSTCGLand_Change;
				}
			}
		}
		/// <summary>
		/// Sheet view for sprSTCGLand, kept as its own reference.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprSTCGLand_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCGLand_Sheet1 = value;
			}
		}
		/// <summary>
		/// Display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label632;

		internal virtual System.Windows.Forms.Label Label632
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label632;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label632 = value;
			}
		}
		/// <summary>
		/// Panel reference. Its setter wires nothing, and storing it does not move any controls
		/// into it.
		/// </summary>
		private System.Windows.Forms.Panel _pnlSTCG4;

		internal virtual System.Windows.Forms.Panel pnlSTCG4
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _pnlSTCG4;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_pnlSTCG4 = value;
			}
		}
		/// <summary>
		/// Plain text box reference with no subscriptions.
		/// </summary>
		private System.Windows.Forms.TextBox _txtTotalSTCGDTAA;

		internal virtual System.Windows.Forms.TextBox txtTotalSTCGDTAA
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTotalSTCGDTAA;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalSTCGDTAA = value;
			}
		}
		/// <summary>
		/// Display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label752;

		internal virtual System.Windows.Forms.Label Label752
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label752;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label752 = value;
			}
		}
		/// <summary>
		/// Plain text box reference with no subscriptions.
		/// </summary>
		private System.Windows.Forms.TextBox _txtSTCGSpecialRateIndiaDTAA;

		internal virtual System.Windows.Forms.TextBox txtSTCGSpecialRateIndiaDTAA
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtSTCGSpecialRateIndiaDTAA;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtSTCGSpecialRateIndiaDTAA = value;
			}
		}
		/// <summary>
		/// Plain text box reference with no subscriptions.
		/// </summary>
		private System.Windows.Forms.TextBox _txtSTCGNotChargeableToTaxDTAA;

		internal virtual System.Windows.Forms.TextBox txtSTCGNotChargeableToTaxDTAA
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtSTCGNotChargeableToTaxDTAA;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtSTCGNotChargeableToTaxDTAA = value;
			}
		}
		/// <summary>
		/// Display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label753;

		internal virtual System.Windows.Forms.Label Label753
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label753;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label753 = value;
			}
		}
		/// <summary>
		/// Display-only label reference.
		/// </summary>
		private System.Windows.Forms.Label _Label755;

		internal virtual System.Windows.Forms.Label Label755
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label755;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label755 = value;
			}
		}
		/// <summary>
		/// Backing field for the spreadsheet whose only hooked event is ComboCloseUp.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprSTCG4;

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprSTCG4;
			}
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The old spreadsheet is taken first so that its ComboCloseUp subscription is
				// removed rather than one on the incoming control.
				var withEventsField_sprSTCG4 = _sprSTCG4;
				if (withEventsField_sprSTCG4 != null)
				{
					withEventsField_sprSTCG4.ComboCloseUp -= sprSTCG4_ComboCloseUp;
				}
				_sprSTCG4 = value;
				withEventsField_sprSTCG4 = _sprSTCG4;
				if (withEventsField_sprSTCG4 != null)
				{
					// One subscription per assignment; assigning the same control again first
					// removes and then re-adds it, so the count stays at one.
					withEventsField_sprSTCG4.ComboCloseUp += sprSTCG4_ComboCloseUp;
				}
			}
		}
		/// <summary>
		/// Sheet view for sprSTCG4, stored separately.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprSTCG4_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprSTCG4_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCG4_Sheet1 = value;
			}
		}
		/// <summary>
		/// Backing field for the only button in this batch; its Click event goes to btnSTCG4_Click.
		/// </summary>
		private System.Windows.Forms.Button _btnSTCG4;

		internal virtual System.Windows.Forms.Button btnSTCG4
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _btnSTCG4;
			}
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The delegate is created before the field changes so that the same method can be
				// unhooked from the old button and hooked to the new one.
				System.EventHandler eventHandler = btnSTCG4_Click;
				if (_btnSTCG4 != null)
				{
					_btnSTCG4.Click -= eventHandler;
				}
				_btnSTCG4 = value;
				if (_btnSTCG4 != null)
				{
					// Only the button currently held here raises btnSTCG4_Click, and a button that
					// has been replaced stops doing so.
					_btnSTCG4.Click += eventHandler;
				}
			}
		}
		/// <summary>
		/// Backing field for the spreadsheet that routes ButtonClicked and Change to its sprSTCG
		/// handlers.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprSTCG;

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprSTCG;
			}
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The outgoing control is captured before the store, as in the other spreadsheet
				// setters.
				var withEventsField_sprSTCG = _sprSTCG;
				if (withEventsField_sprSTCG != null)
				{
					withEventsField_sprSTCG.ButtonClicked -= sprSTCG_ButtonClicked;
					withEventsField_sprSTCG.Change -= sprSTCG_Change;
				}
				_sprSTCG = value;
				withEventsField_sprSTCG = _sprSTCG;
				if (withEventsField_sprSTCG != null)
				{
					withEventsField_sprSTCG.ButtonClicked += sprSTCG_ButtonClicked;
					// The two additions match the two removals above, keeping exactly one
					// subscription per event on the current control.
					withEventsField_sprSTCG.Change += sprSTCG_Change;
				}
			}
		}
		/// <summary>
		/// Sheet view for sprSTCG, stored separately.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprSTCG_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprSTCG_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCG_Sheet1 = value;
			}
		}
		/// <summary>
		/// Backing field for the spreadsheet that routes Change and ButtonClicked to its
		/// sprLTCGLand handlers.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprLTCGLand;

		internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprLTCGLand;
			}
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField_sprLTCGLand = _sprLTCGLand;
				if (withEventsField_sprLTCGLand != null)
				{
					// Change is unhooked before ButtonClicked here, the reverse of sprSTCGLand.
					// This has no effect because the two subscriptions are on different events.
					withEventsField_sprLTCGLand.Change -= sprLTCGLand_Change;
					withEventsField_sprLTCGLand.ButtonClicked -= sprLTCGLand_ButtonClicked;
				}
				_sprLTCGLand = value;
				withEventsField_sprLTCGLand = _sprLTCGLand;
				// Clearing the property with null leaves both events unhooked; any other value
				// gets one handler on each.
				if (withEventsField_sprLTCGLand != null)
				{
					withEventsField_sprLTCGLand.Change += sprLTCGLand_Change;
					withEventsField_sprLTCGLand.ButtonClicked += sprLTCGLand_ButtonClicked;
				}
			}
		}
		/// <summary>
		/// Sheet view for sprLTCGLand, stored without wiring.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprLTCGLand_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprLTCGLand_Sheet1 = value;
			}
		}
		/// <summary>
		/// Display-only label reference, the last control reference in this batch.
		/// </summary>
		private System.Windows.Forms.Label _Label749;

		internal virtual System.Windows.Forms.Label Label749
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label749;
			}
			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label749 = value;
			}
		}
	}
}
