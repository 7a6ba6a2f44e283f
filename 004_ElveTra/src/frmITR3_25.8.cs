/*
 * Exposes the form's labels, text boxes, masked text box, combo boxes and FarPoint spreadsheet
 * controls as internal virtual properties over private backing fields. Most properties just read
 * and write their field. For the text boxes and spreadsheets that have handlers, the setter first
 * detaches the form's handlers from the control the field held, then stores the new control and
 * attaches the handlers to it when it is not null. That way the event wiring always follows
 * whichever instance is assigned. Some text boxes share one TextChanged handler, so edits in any
 * of them run the same method.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Label setters like this one only swap the stored reference; they do not add the label
		/// to, or remove it from, any Controls collection, and attach no events.
		/// </summary>
		internal virtual Label Label499
		{
			get { return _Label499; }
			set { _Label499 = value; }
		}

		internal virtual TextBox txtForm10IEAAckNo1
		{
			get { return _txtForm10IEAAckNo1; }
			set { _txtForm10IEAAckNo1 = value; }
		}

		/// <summary>
		/// No handler is wired here, so edits in this masked box raise nothing through this
		/// property; any reading of its value happens elsewhere in the form.
		/// </summary>
		internal virtual MaskedTextBox mskForm10IEADate1
		{
			get { return _mskForm10IEADate1; }
			set { _mskForm10IEADate1 = value; }
		}

		internal virtual Label Label500
		{
			get { return _Label500; }
			set { _Label500 = value; }
		}

		internal virtual ComboBox cbo1
		{
			get { return _cbo1; }
			set { _cbo1 = value; }
		}

		internal virtual Label Label501
		{
			get { return _Label501; }
			set { _Label501 = value; }
		}

		internal virtual Label Label502
		{
			get { return _Label502; }
			set { _Label502 = value; }
		}

		internal virtual Label Label503
		{
			get { return _Label503; }
			set { _Label503 = value; }
		}

		internal virtual Label Label504
		{
			get { return _Label504; }
			set { _Label504 = value; }
		}

		internal virtual ComboBox cboOutNewTax1
		{
			get { return _cboOutNewTax1; }
			set { _cboOutNewTax1 = value; }
		}

		internal virtual Label Label465
		{
			get { return _Label465; }
			set { _Label465 = value; }
		}

		internal virtual Label Label467
		{
			get { return _Label467; }
			set { _Label467 = value; }
		}

		/// <summary>
		/// Plain setter with no TextChanged wiring, unlike the two boxes that follow.
		/// </summary>
		internal virtual TextBox txtTotalExcessTax
		{
			get { return _txtTotalExcessTax; }
			set { _txtTotalExcessTax = value; }
		}

		/// <summary>
		/// This box subscribes the handler named for the before-23-July box, so a text change in
		/// either of these two boxes runs that same method.
		/// </summary>
		internal virtual TextBox txtTotalAfter23July
		{
			get { return _txtTotalAfter23July; }
			set
			{
				// A fresh delegate is built on each call, yet the -= below still removes the one
				// added earlier, because delegates compare equal when their target and method
				// match.
				EventHandler textChanged = new EventHandler(txtTotalBefore23July_TextChanged);
				// The null check covers a field that has not yet held a control; unsubscribing
				// from null would throw.
				if (_txtTotalAfter23July != null)
				{
					// Detaching before the field is overwritten keeps the replaced box from still
					// firing the handler after it is no longer the form's control.
					_txtTotalAfter23July.TextChanged -= textChanged;
				}
				_txtTotalAfter23July = value;
				if (_txtTotalAfter23July != null)
				{
					// Assigning null leaves the field null with nothing attached, which acts as a
					// clean detach.
					_txtTotalAfter23July.TextChanged += textChanged;
				}
			}
		}

		/// <summary>
		/// Same wiring as the after-23-July box: remove from the old control, store, then add to
		/// the new one.
		/// </summary>
		internal virtual TextBox txtTotalBefore23July
		{
			get { return _txtTotalBefore23July; }
			set
			{
				EventHandler textChanged = new EventHandler(txtTotalBefore23July_TextChanged);
				if (_txtTotalBefore23July != null)
				{
					_txtTotalBefore23July.TextChanged -= textChanged;
				}
				_txtTotalBefore23July = value;
				if (_txtTotalBefore23July != null)
				{
					_txtTotalBefore23July.TextChanged += textChanged;
				}
			}
		}

		internal virtual Label Label507
		{
			get { return _Label507; }
			set { _Label507 = value; }
		}

		internal virtual Label Label506
		{
			get { return _Label506; }
			set { _Label506 = value; }
		}

		internal virtual Label Label505
		{
			get { return _Label505; }
			set { _Label505 = value; }
		}

		internal virtual Label Label468
		{
			get { return _Label468; }
			set { _Label468 = value; }
		}

		/// <summary>
		/// This property and the two related ones after it have plain setters, so changes in these
		/// boxes trigger no handler from here.
		/// </summary>
		internal virtual TextBox txtTot112A
		{
			get { return _txtTot112A; }
			set { _txtTot112A = value; }
		}

		internal virtual TextBox txtTot112AAft23July
		{
			get { return _txtTot112AAft23July; }
			set { _txtTot112AAft23July = value; }
		}

		internal virtual TextBox txtTot112ABef23July
		{
			get { return _txtTot112ABef23July; }
			set { _txtTot112ABef23July = value; }
		}

		internal virtual Label Label510
		{
			get { return _Label510; }
			set { _Label510 = value; }
		}

		internal virtual Label Label509
		{
			get { return _Label509; }
			set { _Label509 = value; }
		}

		internal virtual Label Label508
		{
			get { return _Label508; }
			set { _Label508 = value; }
		}

		/// <summary>
		/// Like the three boxes above, this group of three stores its controls without event
		/// wiring.
		/// </summary>
		internal virtual TextBox txtTot115AD
		{
			get { return _txtTot115AD; }
			set { _txtTot115AD = value; }
		}

		internal virtual TextBox txtTot115ADAft23July
		{
			get { return _txtTot115ADAft23July; }
			set { _txtTot115ADAft23July = value; }
		}

		internal virtual TextBox txtTot115ADBef23July
		{
			get { return _txtTot115ADBef23July; }
			set { _txtTot115ADBef23July = value; }
		}

		internal virtual Label Label512
		{
			get { return _Label512; }
			set { _Label512 = value; }
		}

		internal virtual Label Label514
		{
			get { return _Label514; }
			set { _Label514 = value; }
		}

		internal virtual Label Label515
		{
			get { return _Label515; }
			set { _Label515 = value; }
		}

		/// <summary>
		/// This box is wired to the handler named for the other-than-22e dividend box, so its edits
		/// run that method.
		/// </summary>
		internal virtual TextBox txtDividend22f
		{
			get { return _txtDividend22f; }
			set
			{
				EventHandler textChanged = new EventHandler(txtDividendOthThan22e_TextChanged);
				if (_txtDividend22f != null)
				{
					_txtDividend22f.TextChanged -= textChanged;
				}
				_txtDividend22f = value;
				if (_txtDividend22f != null)
				{
					_txtDividend22f.TextChanged += textChanged;
				}
			}
		}

		internal virtual Label Label516
		{
			get { return _Label516; }
			set { _Label516 = value; }
		}

		internal virtual Label Label518
		{
			get { return _Label518; }
			set { _Label518 = value; }
		}

		/// <summary>
		/// This box is wired to the handler named for the 15 percent long-term box, so its edits
		/// run that method.
		/// </summary>
		internal virtual TextBox txtLTCG125Per
		{
			get { return _txtLTCG125Per; }
			set
			{
				EventHandler textChanged = new EventHandler(txtLTCG15Per_TextChanged);
				if (_txtLTCG125Per != null)
				{
					_txtLTCG125Per.TextChanged -= textChanged;
				}
				_txtLTCG125Per = value;
				if (_txtLTCG125Per != null)
				{
					_txtLTCG125Per.TextChanged += textChanged;
				}
			}
		}

		internal virtual Label Label517
		{
			get { return _Label517; }
			set { _Label517 = value; }
		}

		/// <summary>
		/// This box is wired to the handler named for the 15 percent short-term box, so its edits
		/// run that method.
		/// </summary>
		internal virtual TextBox txtSTCG20Per
		{
			get { return _txtSTCG20Per; }
			set
			{
				EventHandler textChanged = new EventHandler(txtSTCG15Per_TextChanged);
				if (_txtSTCG20Per != null)
				{
					_txtSTCG20Per.TextChanged -= textChanged;
				}
				_txtSTCG20Per = value;
				if (_txtSTCG20Per != null)
				{
					_txtSTCG20Per.TextChanged += textChanged;
				}
			}
		}

		/// <summary>
		/// Only the spreadsheet's Change event is wired for this control; Advance and MouseDown
		/// stay unhandled here.
		/// </summary>
		internal virtual FpSpread sprHRACalculation
		{
			get { return _sprHRACalculation; }
			set
			{
				// ChangeEventHandler is the FarPoint delegate type for the spread's Change event.
				ChangeEventHandler change = new ChangeEventHandler(sprHRACalculation_Change);
				if (_sprHRACalculation != null)
				{
					_sprHRACalculation.Change -= change;
				}
				_sprHRACalculation = value;
				if (_sprHRACalculation != null)
				{
					_sprHRACalculation.Change += change;
				}
			}
		}

		/// <summary>
		/// The sheet is stored separately from its spread; this setter does not link the sheet to
		/// any spread.
		/// </summary>
		internal virtual SheetView sprHRACalculation_Sheet1
		{
			get { return _sprHRACalculation_Sheet1; }
			set { _sprHRACalculation_Sheet1 = value; }
		}

		internal virtual Label Label519
		{
			get { return _Label519; }
			set { _Label519 = value; }
		}

		internal virtual Label Label520
		{
			get { return _Label520; }
			set { _Label520 = value; }
		}

		internal virtual TextBox txttotHPInt
		{
			get { return _txttotHPInt; }
			set { _txttotHPInt = value; }
		}

		internal virtual Label Label521
		{
			get { return _Label521; }
			set { _Label521 = value; }
		}

		/// <summary>
		/// This spread gets three handlers (Change, Advance and MouseDown), and all three move
		/// together when the control is replaced.
		/// </summary>
		internal virtual FpSpread sprHPInterest
		{
			get { return _sprHPInterest; }
			set
			{
				ChangeEventHandler change = new ChangeEventHandler(sprHPInterest_Change);
				AdvanceEventHandler advance = new AdvanceEventHandler(sprHPInterest_Advance);
				MouseEventHandler mouseDown = new MouseEventHandler(sprHPInterest_MouseDown);
				if (_sprHPInterest != null)
				{
					// All three handlers come off the old spread before the swap, MouseDown
					// through a cast to Control so the subscription targets the WinForms
					// Control.MouseDown event.
					_sprHPInterest.Change -= change;
					_sprHPInterest.Advance -= advance;
					((Control)_sprHPInterest).MouseDown -= mouseDown;
				}
				_sprHPInterest = value;
				if (_sprHPInterest != null)
				{
					// The new spread receives the same three handlers in the same set, so a swap
					// never leaves it partly wired.
					_sprHPInterest.Change += change;
					_sprHPInterest.Advance += advance;
					((Control)_sprHPInterest).MouseDown += mouseDown;
				}
			}
		}

		/// <summary>
		/// Plain holder for the interest spread's sheet with no event wiring.
		/// </summary>
		internal virtual SheetView sprHPInterest_Sheet1
		{
			get { return _sprHPInterest_Sheet1; }
			set { _sprHPInterest_Sheet1 = value; }
		}

		/// <summary>
		/// This and the next three health-insurance spreads share one pattern, each with its own
		/// Advance, MouseDown and Change handlers.
		/// </summary>
		internal virtual FpSpread spr80DHealthIns2a
		{
			get { return _spr80DHealthIns2a; }
			set
			{
				// The order in which the three delegates are built and added has no effect, since
				// each goes to a different event.
				AdvanceEventHandler advance = new AdvanceEventHandler(spr80DHealthIns2a_Advance);
				MouseEventHandler mouseDown = new MouseEventHandler(spr80DHealthIns2a_MouseDown);
				ChangeEventHandler change = new ChangeEventHandler(spr80DHealthIns2a_Change);
				if (_spr80DHealthIns2a != null)
				{
					_spr80DHealthIns2a.Advance -= advance;
					((Control)_spr80DHealthIns2a).MouseDown -= mouseDown;
					_spr80DHealthIns2a.Change -= change;
				}
				_spr80DHealthIns2a = value;
				if (_spr80DHealthIns2a != null)
				{
					_spr80DHealthIns2a.Advance += advance;
					((Control)_spr80DHealthIns2a).MouseDown += mouseDown;
					_spr80DHealthIns2a.Change += change;
				}
			}
		}

		internal virtual SheetView spr80DHealthIns2a_Sheet1
		{
			get { return _spr80DHealthIns2a_Sheet1; }
			set { _spr80DHealthIns2a_Sheet1 = value; }
		}

		/// <summary>
		/// Same three-event wiring as the 2a spread, bound to the 1a handlers.
		/// </summary>
		internal virtual FpSpread spr80DHealthIns1a
		{
			get { return _spr80DHealthIns1a; }
			set
			{
				AdvanceEventHandler advance = new AdvanceEventHandler(spr80DHealthIns1a_Advance);
				MouseEventHandler mouseDown = new MouseEventHandler(spr80DHealthIns1a_MouseDown);
				ChangeEventHandler change = new ChangeEventHandler(spr80DHealthIns1a_Change);
				if (_spr80DHealthIns1a != null)
				{
					_spr80DHealthIns1a.Advance -= advance;
					((Control)_spr80DHealthIns1a).MouseDown -= mouseDown;
					_spr80DHealthIns1a.Change -= change;
				}
				_spr80DHealthIns1a = value;
				if (_spr80DHealthIns1a != null)
				{
					_spr80DHealthIns1a.Advance += advance;
					((Control)_spr80DHealthIns1a).MouseDown += mouseDown;
					_spr80DHealthIns1a.Change += change;
				}
			}
		}

		internal virtual SheetView spr80DHealthIns1a_Sheet1
		{
			get { return _spr80DHealthIns1a_Sheet1; }
			set { _spr80DHealthIns1a_Sheet1 = value; }
		}

		/// <summary>
		/// Same three-event wiring, bound to the 1b handlers.
		/// </summary>
		internal virtual FpSpread spr80DHealthIns1b
		{
			get { return _spr80DHealthIns1b; }
			set
			{
				AdvanceEventHandler advance = new AdvanceEventHandler(spr80DHealthIns1b_Advance);
				MouseEventHandler mouseDown = new MouseEventHandler(spr80DHealthIns1b_MouseDown);
				ChangeEventHandler change = new ChangeEventHandler(spr80DHealthIns1b_Change);
				if (_spr80DHealthIns1b != null)
				{
					_spr80DHealthIns1b.Advance -= advance;
					((Control)_spr80DHealthIns1b).MouseDown -= mouseDown;
					_spr80DHealthIns1b.Change -= change;
				}
				_spr80DHealthIns1b = value;
				if (_spr80DHealthIns1b != null)
				{
					_spr80DHealthIns1b.Advance += advance;
					((Control)_spr80DHealthIns1b).MouseDown += mouseDown;
					_spr80DHealthIns1b.Change += change;
				}
			}
		}

		internal virtual SheetView spr80DHealthIns1b_Sheet1
		{
			get { return _spr80DHealthIns1b_Sheet1; }
			set { _spr80DHealthIns1b_Sheet1 = value; }
		}

		/// <summary>
		/// Same three-event wiring, bound to the 2b handlers.
		/// </summary>
		internal virtual FpSpread spr80DHealthIns2b
		{
			get { return _spr80DHealthIns2b; }
			set
			{
				AdvanceEventHandler advance = new AdvanceEventHandler(spr80DHealthIns2b_Advance);
				MouseEventHandler mouseDown = new MouseEventHandler(spr80DHealthIns2b_MouseDown);
				ChangeEventHandler change = new ChangeEventHandler(spr80DHealthIns2b_Change);
				if (_spr80DHealthIns2b != null)
				{
					_spr80DHealthIns2b.Advance -= advance;
					((Control)_spr80DHealthIns2b).MouseDown -= mouseDown;
					_spr80DHealthIns2b.Change -= change;
				}
				_spr80DHealthIns2b = value;
				if (_spr80DHealthIns2b != null)
				{
					_spr80DHealthIns2b.Advance += advance;
					((Control)_spr80DHealthIns2b).MouseDown += mouseDown;
					_spr80DHealthIns2b.Change += change;
				}
			}
		}

		/// <summary>
		/// Sheet holder for the 2b spread, stored without any wiring.
		/// </summary>
		internal virtual SheetView spr80DHealthIns2b_Sheet1
		{
			get { return _spr80DHealthIns2b_Sheet1; }
			set { _spr80DHealthIns2b_Sheet1 = value; }
		}

		internal virtual Label Label522
		{
			get { return _Label522; }
			set { _Label522 = value; }
		}

		/// <summary>
		/// Plain total box with no handler; its text changes raise nothing through this property.
		/// </summary>
		internal virtual TextBox txtTot80EE
		{
			get { return _txtTot80EE; }
			set { _txtTot80EE = value; }
		}

		internal virtual Label Label523
		{
			get { return _Label523; }
			set { _Label523 = value; }
		}

		/// <summary>
		/// Plain total box like the one above.
		/// </summary>
		internal virtual TextBox txtTot80E
		{
			get { return _txtTot80E; }
			set { _txtTot80E = value; }
		}

		internal virtual Label Label524
		{
			get { return _Label524; }
			set { _Label524 = value; }
		}

		/// <summary>
		/// Last label property; like the others it only stores the reference.
		/// </summary>
		internal virtual Label Label525
		{
			get { return _Label525; }
			set { _Label525 = value; }
		}
	}
}
