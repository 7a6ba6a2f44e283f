/*
 * Exposes the form's grids, text boxes, labels and a check box as properties backed by private
 * fields declared elsewhere in the class. Plain controls get bare get/set pairs, but the setters
 * of input controls also move event subscriptions. Each such setter first detaches the form's
 * handlers from the control being replaced, then stores the new value, then attaches the same
 * handlers to it if it is not null. Handlers therefore follow whichever instance the property
 * currently holds. Assigning null leaves no subscription behind, and reassigning the same instance
 * still ends with one subscription per handler. Many tax-detail text boxes share one TextChanged
 * handler, so editing any of them runs the same code.
 */
using System.Data.OleDb;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using ElvaTec;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6U_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Its TextChanged is routed to txtWinningFromLotteries_TextChanged, a handler whose name
		/// does not match this property, so a search for a handler named after this box will not
		/// find it.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtWinningfromgame115BBJ
		{
			get { return _txtWinningfromgame115BBJ; }
			set
			{
				// Unsubscribing before the field is overwritten matters: once the field holds the
				// new value, the old instance can no longer be reached here, and its subscription
				// would keep calling into this form.
				if (_txtWinningfromgame115BBJ != null)
					_txtWinningfromgame115BBJ.TextChanged -= txtWinningFromLotteries_TextChanged;
				_txtWinningfromgame115BBJ = value;
				if (_txtWinningfromgame115BBJ != null)
					_txtWinningfromgame115BBJ.TextChanged += txtWinningFromLotteries_TextChanged;
			}
		}

		internal virtual System.Windows.Forms.Label Label517
		{
			get { return _Label517; }
			set { _Label517 = value; }
		}

		internal virtual System.Windows.Forms.Label Label521
		{
			get { return _Label521; }
			set { _Label521 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtsch80LATotal
		{
			get { return _txtsch80LATotal; }
			set { _txtsch80LATotal = value; }
		}

		internal virtual System.Windows.Forms.Label Label520
		{
			get { return _Label520; }
			set { _Label520 = value; }
		}

		/// <summary>
		/// Wires four handlers: mouse-down, Advance, Enter and Change. No Leave handler is attached
		/// to this grid here.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprsch80LA
		{
			get { return _sprsch80LA; }
			set
			{
				// The null check covers the first assignment, when the field has not yet held a
				// control and there is nothing to detach.
				if (_sprsch80LA != null)
				{
					((Control)_sprsch80LA).MouseDown -= sprSch80LA_MouseDown;
					// Advance and Change are subscribed on the FpSpread itself, while MouseDown
					// and Enter go through a cast to Control, which binds them to the base Control
					// events.
					_sprsch80LA.Advance -= sprsch80LA_Advance;
					((Control)_sprsch80LA).Enter -= sprsch80LA_Enter;
					_sprsch80LA.Change -= sprsch80LA_Change;
				}
				_sprsch80LA = value;
				if (_sprsch80LA != null)
				{
					((Control)_sprsch80LA).MouseDown += sprSch80LA_MouseDown;
					_sprsch80LA.Advance += sprsch80LA_Advance;
					((Control)_sprsch80LA).Enter += sprsch80LA_Enter;
					_sprsch80LA.Change += sprsch80LA_Change;
				}
			}
		}

		/// <summary>
		/// Plain field access with no wiring; the sheet's events, if any, are not connected by this
		/// setter.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprsch80LA_Sheet1
		{
			get { return _sprsch80LA_Sheet1; }
			set { _sprsch80LA_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.Label Label519
		{
			get { return _Label519; }
			set { _Label519 = value; }
		}

		/// <summary>
		/// Two Leave handlers are attached to this grid, sprsch80LA_Leave and sprSch80IAC_Leave.
		/// Both run when focus leaves it, in the order they were subscribed, and both are removed
		/// together when the control is replaced.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSch80IAC
		{
			get { return _sprSch80IAC; }
			set
			{
				if (_sprSch80IAC != null)
				{
					((Control)_sprSch80IAC).MouseDown -= sprSch80IAC_MouseDown;
					// Every handler added below has a matching removal here. Any handler added to
					// one list must be added to the other, or replacing the control would leave it
					// attached twice or not at all.
					_sprSch80IAC.Advance -= sprSch80IAC_Advance;
					((Control)_sprSch80IAC).Leave -= sprsch80LA_Leave;
					((Control)_sprSch80IAC).Enter -= sprSch80IAC_Enter;
					((Control)_sprSch80IAC).Leave -= sprSch80IAC_Leave;
				}
				_sprSch80IAC = value;
				if (_sprSch80IAC != null)
				{
					((Control)_sprSch80IAC).MouseDown += sprSch80IAC_MouseDown;
					_sprSch80IAC.Advance += sprSch80IAC_Advance;
					((Control)_sprSch80IAC).Leave += sprsch80LA_Leave;
					((Control)_sprSch80IAC).Enter += sprSch80IAC_Enter;
					((Control)_sprSch80IAC).Leave += sprSch80IAC_Leave;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSch80IAC_Sheet1
		{
			get { return _sprSch80IAC_Sheet1; }
			set { _sprSch80IAC_Sheet1 = value; }
		}

		/// <summary>
		/// These four 80GGC text boxes carry no event wiring in their setters. They are read or
		/// written by other code, not driven by their own change events.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80GGCOther
		{
			get { return _txt80GGCOther; }
			set { _txt80GGCOther = value; }
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCCash
		{
			get { return _txt80GGCCash; }
			set { _txt80GGCCash = value; }
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
		{
			get { return _txt80GGCeligibleamt; }
			set { _txt80GGCeligibleamt = value; }
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCTotal
		{
			get { return _txt80GGCTotal; }
			set { _txt80GGCTotal = value; }
		}

		internal virtual System.Windows.Forms.Label Label518
		{
			get { return _Label518; }
			set { _Label518 = value; }
		}

		/// <summary>
		/// Has the fullest set of the three grids: MouseDown, Advance, Enter, Leave and Change are
		/// all attached to the new instance and detached from the old one.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
		{
			get { return _spr80GGC; }
			set
			{
				if (_spr80GGC != null)
				{
					((Control)_spr80GGC).MouseDown -= spr80GGC_MouseDown;
					_spr80GGC.Advance -= spr80GGC_Advance;
					((Control)_spr80GGC).Enter -= spr80GGC_Enter;
					((Control)_spr80GGC).Leave -= spr80GGC_Leave;
					_spr80GGC.Change -= spr80GGC_Change;
				}
				_spr80GGC = value;
				if (_spr80GGC != null)
				{
					((Control)_spr80GGC).MouseDown += spr80GGC_MouseDown;
					_spr80GGC.Advance += spr80GGC_Advance;
					((Control)_spr80GGC).Enter += spr80GGC_Enter;
					((Control)_spr80GGC).Leave += spr80GGC_Leave;
					_spr80GGC.Change += spr80GGC_Change;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
		{
			get { return _spr80GGC_Sheet1; }
			set { _spr80GGC_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.Label Label478
		{
			get { return _Label478; }
			set { _Label478 = value; }
		}

		/// <summary>
		/// This box is a MaskedTextBox rather than a TextBox, and its setter attaches nothing,
		/// unlike most of its numbered neighbours.
		/// </summary>
		internal virtual System.Windows.Forms.MaskedTextBox txt115TD_9
		{
			get { return _txt115TD_9; }
			set { _txt115TD_9 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_12
		{
			get { return _txt115TD_12; }
			set { _txt115TD_12 = value; }
		}

		/// <summary>
		/// Shares txt115TD_1_TextChanged with the other wired txt115TD boxes, so the handler cannot
		/// tell which field changed except through its sender argument.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt115TD_11
		{
			get { return _txt115TD_11; }
			set
			{
				if (_txt115TD_11 != null)
					_txt115TD_11.TextChanged -= txt115TD_1_TextChanged;
				_txt115TD_11 = value;
				if (_txt115TD_11 != null)
					_txt115TD_11.TextChanged += txt115TD_1_TextChanged;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_10
		{
			get { return _txt115TD_10; }
			set
			{
				if (_txt115TD_10 != null)
					_txt115TD_10.TextChanged -= txt115TD_1_TextChanged;
				_txt115TD_10 = value;
				if (_txt115TD_10 != null)
					_txt115TD_10.TextChanged += txt115TD_1_TextChanged;
			}
		}

		internal virtual System.Windows.Forms.Label Label535
		{
			get { return _Label535; }
			set { _Label535 = value; }
		}

		internal virtual System.Windows.Forms.Label Label536
		{
			get { return _Label536; }
			set { _Label536 = value; }
		}

		internal virtual System.Windows.Forms.Label Label537
		{
			get { return _Label537; }
			set { _Label537 = value; }
		}

		internal virtual System.Windows.Forms.Label Label538
		{
			get { return _Label538; }
			set { _Label538 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_8
		{
			get { return _txt115TD_8; }
			set
			{
				if (_txt115TD_8 != null)
					_txt115TD_8.TextChanged -= txt115TD_1_TextChanged;
				_txt115TD_8 = value;
				if (_txt115TD_8 != null)
					_txt115TD_8.TextChanged += txt115TD_1_TextChanged;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_7
		{
			get { return _txt115TD_7; }
			set
			{
				if (_txt115TD_7 != null)
					_txt115TD_7.TextChanged -= txt115TD_1_TextChanged;
				_txt115TD_7 = value;
				if (_txt115TD_7 != null)
					_txt115TD_7.TextChanged += txt115TD_1_TextChanged;
			}
		}

		/// <summary>
		/// No TextChanged subscription here, so typing in this box does not run
		/// txt115TD_1_TextChanged through this property.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt115TD_6
		{
			get { return _txt115TD_6; }
			set { _txt115TD_6 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_5
		{
			get { return _txt115TD_5; }
			set
			{
				if (_txt115TD_5 != null)
					_txt115TD_5.TextChanged -= txt115TD_1_TextChanged;
				_txt115TD_5 = value;
				if (_txt115TD_5 != null)
					_txt115TD_5.TextChanged += txt115TD_1_TextChanged;
			}
		}

		internal virtual System.Windows.Forms.Label Label531
		{
			get { return _Label531; }
			set { _Label531 = value; }
		}

		internal virtual System.Windows.Forms.Label Label532
		{
			get { return _Label532; }
			set { _Label532 = value; }
		}

		internal virtual System.Windows.Forms.Label Label533
		{
			get { return _Label533; }
			set { _Label533 = value; }
		}

		internal virtual System.Windows.Forms.Label Label534
		{
			get { return _Label534; }
			set { _Label534 = value; }
		}

		internal virtual System.Windows.Forms.Label Label522
		{
			get { return _Label522; }
			set { _Label522 = value; }
		}

		internal virtual System.Windows.Forms.Label Label523
		{
			get { return _Label523; }
			set { _Label523 = value; }
		}

		/// <summary>
		/// The 4i to 4iv boxes all feed the same shared handler as the other numbered boxes.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt115TD_4iv
		{
			get { return _txt115TD_4iv; }
			set
			{
				if (_txt115TD_4iv != null)
					_txt115TD_4iv.TextChanged -= txt115TD_1_TextChanged;
				_txt115TD_4iv = value;
				if (_txt115TD_4iv != null)
					_txt115TD_4iv.TextChanged += txt115TD_1_TextChanged;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_4iii
		{
			get { return _txt115TD_4iii; }
			set
			{
				if (_txt115TD_4iii != null)
					_txt115TD_4iii.TextChanged -= txt115TD_1_TextChanged;
				_txt115TD_4iii = value;
				if (_txt115TD_4iii != null)
					_txt115TD_4iii.TextChanged += txt115TD_1_TextChanged;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_4ii
		{
			get { return _txt115TD_4ii; }
			set
			{
				if (_txt115TD_4ii != null)
					_txt115TD_4ii.TextChanged -= txt115TD_1_TextChanged;
				_txt115TD_4ii = value;
				if (_txt115TD_4ii != null)
					_txt115TD_4ii.TextChanged += txt115TD_1_TextChanged;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_4i
		{
			get { return _txt115TD_4i; }
			set
			{
				if (_txt115TD_4i != null)
					_txt115TD_4i.TextChanged -= txt115TD_1_TextChanged;
				_txt115TD_4i = value;
				if (_txt115TD_4i != null)
					_txt115TD_4i.TextChanged += txt115TD_1_TextChanged;
			}
		}

		/// <summary>
		/// Like boxes 6, 9 and 12, this one is left unwired, so the shared handler does not fire
		/// when this box is edited.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt115TD_3
		{
			get { return _txt115TD_3; }
			set { _txt115TD_3 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txt115TD_2
		{
			get { return _txt115TD_2; }
			set
			{
				if (_txt115TD_2 != null)
					_txt115TD_2.TextChanged -= txt115TD_1_TextChanged;
				_txt115TD_2 = value;
				if (_txt115TD_2 != null)
					_txt115TD_2.TextChanged += txt115TD_1_TextChanged;
			}
		}

		internal virtual System.Windows.Forms.Label Label524
		{
			get { return _Label524; }
			set { _Label524 = value; }
		}

		internal virtual System.Windows.Forms.Label Label525
		{
			get { return _Label525; }
			set { _Label525 = value; }
		}

		internal virtual System.Windows.Forms.Label Label526
		{
			get { return _Label526; }
			set { _Label526 = value; }
		}

		internal virtual System.Windows.Forms.Label Label527
		{
			get { return _Label527; }
			set { _Label527 = value; }
		}

		internal virtual System.Windows.Forms.Label Label528
		{
			get { return _Label528; }
			set { _Label528 = value; }
		}

		internal virtual System.Windows.Forms.Label Label529
		{
			get { return _Label529; }
			set { _Label529 = value; }
		}

		/// <summary>
		/// The handler this box is wired to is the one the other numbered boxes reuse. Renaming or
		/// removing it affects every wired txt115TD property above.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt115TD_1
		{
			get { return _txt115TD_1; }
			set
			{
				if (_txt115TD_1 != null)
					_txt115TD_1.TextChanged -= txt115TD_1_TextChanged;
				_txt115TD_1 = value;
				if (_txt115TD_1 != null)
					_txt115TD_1.TextChanged += txt115TD_1_TextChanged;
			}
		}

		internal virtual System.Windows.Forms.Label Label530
		{
			get { return _Label530; }
			set { _Label530 = value; }
		}

		/// <summary>
		/// Holds a value without any handler, so changes to it do not trigger code through this
		/// setter.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTaxPay115TD
		{
			get { return _txtTaxPay115TD; }
			set { _txtTaxPay115TD = value; }
		}

		internal virtual System.Windows.Forms.Label Label548
		{
			get { return _Label548; }
			set { _Label548 = value; }
		}

		/// <summary>
		/// Has its own handler, txtNetTaxpay115TD_TextChanged, separate from the shared txt115TD
		/// handler. Code that writes this box's Text from elsewhere will fire that handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtNetTaxpay115TD
		{
			get { return _txtNetTaxpay115TD; }
			set
			{
				if (_txtNetTaxpay115TD != null)
					_txtNetTaxpay115TD.TextChanged -= txtNetTaxpay115TD_TextChanged;
				_txtNetTaxpay115TD = value;
				if (_txtNetTaxpay115TD != null)
					_txtNetTaxpay115TD.TextChanged += txtNetTaxpay115TD_TextChanged;
			}
		}

		/// <summary>
		/// A plain accessor with no subscription; setting its text raises no handler connected
		/// here.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtNetRefund115TD
		{
			get { return _txtNetRefund115TD; }
			set { _txtNetRefund115TD = value; }
		}

		internal virtual System.Windows.Forms.Label Label546
		{
			get { return _Label546; }
			set { _Label546 = value; }
		}

		internal virtual System.Windows.Forms.Label Label545
		{
			get { return _Label545; }
			set { _Label545 = value; }
		}

		/// <summary>
		/// A bare accessor; no CheckedChanged or other handler is attached through this setter.
		/// </summary>
		internal virtual System.Windows.Forms.CheckBox chk44BBB
		{
			get { return _chk44BBB; }
			set { _chk44BBB = value; }
		}
	}
}
