/*
 * Wraps each of the form's controls in a property whose backing field holds the current instance.
 * Where a control has event handlers, the setter unhooks them from the instance being replaced and
 * hooks them onto the new one, so events keep reaching the form whichever instance the field
 * holds. Many text boxes share a handler: the lettered boxes of each donation column all feed one
 * handler per column, while the total boxes have none. Each grid property subscribes several
 * editing, navigation, focus and mouse events from one setter. Setters are marked Synchronized, so
 * assignments on one form instance run one at a time.
 */
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6U_24 : Form
	{
		/// <summary>
		/// The C box of the eligible-amount column reports text edits to the same handler as boxes
		/// A, B and D. An edit in any of the four therefore reaches one routine for that column.
		/// </summary>
		internal virtual TextBox txtELgAmtDonationC
		{
			get
			{
				return _txtELgAmtDonationC;
			}
			// Synchronized on an instance member locks on the form object itself, so this setter
			// cannot interleave with any other Synchronized setter of the same form.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The delegate is created once and used for both removal and addition. Delegates
				// compare equal by target and method, so the removal below matches the
				// subscription made when an earlier box was assigned.
				EventHandler value2 = txtELgAmtDonationA_TextChanged;
				TextBox txtELgAmtDonationC = _txtELgAmtDonationC;
				// On the first assignment no box has been stored yet, the field is null, and there
				// is nothing to unhook.
				if (txtELgAmtDonationC != null)
				{
					txtELgAmtDonationC.TextChanged -= value2;
				}
				// Unhooking before the field is overwritten keeps the replaced box from still
				// calling the handler. Reassigning the same box removes and then re-adds, leaving
				// exactly one subscription. Assigning null empties the field and attaches the
				// handler nowhere.
				_txtELgAmtDonationC = value;
				txtELgAmtDonationC = _txtELgAmtDonationC;
				// Reads the field back rather than using value directly, so the handler attaches
				// to whatever the field now holds.
				if (txtELgAmtDonationC != null)
				{
					txtELgAmtDonationC.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Amount-column box C shares txtAmtDonationA_TextChanged with boxes A, B and D.
		/// </summary>
		internal virtual TextBox txtAmtDonationC
		{
			get
			{
				return _txtAmtDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAmtDonationA_TextChanged;
				TextBox txtAmtDonationC = _txtAmtDonationC;
				if (txtAmtDonationC != null)
				{
					txtAmtDonationC.TextChanged -= value2;
				}
				_txtAmtDonationC = value;
				txtAmtDonationC = _txtAmtDonationC;
				if (txtAmtDonationC != null)
				{
					txtAmtDonationC.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Cash-column box B routes its edits to txtCashDonationA_TextChanged, together with boxes
		/// A and d.
		/// </summary>
		internal virtual TextBox txtCashDonationB
		{
			get
			{
				return _txtCashDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtCashDonationA_TextChanged;
				TextBox txtCashDonationB = _txtCashDonationB;
				if (txtCashDonationB != null)
				{
					txtCashDonationB.TextChanged -= value2;
				}
				_txtCashDonationB = value;
				txtCashDonationB = _txtCashDonationB;
				if (txtCashDonationB != null)
				{
					txtCashDonationB.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Other-mode box B shares txtOthDonationA_TextChanged with boxes A and D.
		/// </summary>
		internal virtual TextBox txtOthDonationB
		{
			get
			{
				return _txtOthDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOthDonationA_TextChanged;
				TextBox txtOthDonationB = _txtOthDonationB;
				if (txtOthDonationB != null)
				{
					txtOthDonationB.TextChanged -= value2;
				}
				_txtOthDonationB = value;
				txtOthDonationB = _txtOthDonationB;
				if (txtOthDonationB != null)
				{
					txtOthDonationB.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Same detach-then-attach pattern as box C. Both report to the eligible-amount handler.
		/// </summary>
		internal virtual TextBox txtELgAmtDonationB
		{
			get
			{
				return _txtELgAmtDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtELgAmtDonationA_TextChanged;
				TextBox txtELgAmtDonationB = _txtELgAmtDonationB;
				if (txtELgAmtDonationB != null)
				{
					txtELgAmtDonationB.TextChanged -= value2;
				}
				_txtELgAmtDonationB = value;
				txtELgAmtDonationB = _txtELgAmtDonationB;
				if (txtELgAmtDonationB != null)
				{
					txtELgAmtDonationB.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Box B of the amount column, feeding the same handler as the other amount boxes.
		/// </summary>
		internal virtual TextBox txtAmtDonationB
		{
			get
			{
				return _txtAmtDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAmtDonationA_TextChanged;
				TextBox txtAmtDonationB = _txtAmtDonationB;
				if (txtAmtDonationB != null)
				{
					txtAmtDonationB.TextChanged -= value2;
				}
				_txtAmtDonationB = value;
				txtAmtDonationB = _txtAmtDonationB;
				if (txtAmtDonationB != null)
				{
					txtAmtDonationB.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Box A is wired to the handler named after it, and the B and D boxes reuse that same
		/// handler.
		/// </summary>
		internal virtual TextBox txtOthDonationA
		{
			get
			{
				return _txtOthDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOthDonationA_TextChanged;
				TextBox txtOthDonationA = _txtOthDonationA;
				if (txtOthDonationA != null)
				{
					txtOthDonationA.TextChanged -= value2;
				}
				_txtOthDonationA = value;
				txtOthDonationA = _txtOthDonationA;
				if (txtOthDonationA != null)
				{
					txtOthDonationA.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Cash box A, whose handler is shared by cash boxes B and d.
		/// </summary>
		internal virtual TextBox txtCashDonationA
		{
			get
			{
				return _txtCashDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtCashDonationA_TextChanged;
				TextBox txtCashDonationA = _txtCashDonationA;
				if (txtCashDonationA != null)
				{
					txtCashDonationA.TextChanged -= value2;
				}
				_txtCashDonationA = value;
				txtCashDonationA = _txtCashDonationA;
				if (txtCashDonationA != null)
				{
					txtCashDonationA.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Eligible-amount box A. Its handler also serves boxes B, C and D, so a change to that
		/// handler affects the whole column.
		/// </summary>
		internal virtual TextBox txtELgAmtDonationA
		{
			get
			{
				return _txtELgAmtDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtELgAmtDonationA_TextChanged;
				TextBox txtELgAmtDonationA = _txtELgAmtDonationA;
				if (txtELgAmtDonationA != null)
				{
					txtELgAmtDonationA.TextChanged -= value2;
				}
				_txtELgAmtDonationA = value;
				txtELgAmtDonationA = _txtELgAmtDonationA;
				if (txtELgAmtDonationA != null)
				{
					txtELgAmtDonationA.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Amount box A, carrying the handler reused by amount boxes B, C and D.
		/// </summary>
		internal virtual TextBox txtAmtDonationA
		{
			get
			{
				return _txtAmtDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAmtDonationA_TextChanged;
				TextBox txtAmtDonationA = _txtAmtDonationA;
				if (txtAmtDonationA != null)
				{
					txtAmtDonationA.TextChanged -= value2;
				}
				_txtAmtDonationA = value;
				txtAmtDonationA = _txtAmtDonationA;
				if (txtAmtDonationA != null)
				{
					txtAmtDonationA.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// No handler is wired here, so this setter only swaps the stored reference. Typing into
		/// the total triggers nothing through this property.
		/// </summary>
		internal virtual TextBox txtTotalOthDonat80G
		{
			get
			{
				return _txtTotalOthDonat80G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalOthDonat80G = value;
			}
		}

		/// <summary>
		/// Plain store like the other totals, with no TextChanged subscription.
		/// </summary>
		internal virtual TextBox txtTotalCashDonat80G
		{
			get
			{
				return _txtTotalCashDonat80G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalCashDonat80G = value;
			}
		}

		/// <summary>
		/// Other-mode box D joins A and B on txtOthDonationA_TextChanged.
		/// </summary>
		internal virtual TextBox txtOthDonationD
		{
			get
			{
				return _txtOthDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOthDonationA_TextChanged;
				TextBox txtOthDonationD = _txtOthDonationD;
				if (txtOthDonationD != null)
				{
					txtOthDonationD.TextChanged -= value2;
				}
				_txtOthDonationD = value;
				txtOthDonationD = _txtOthDonationD;
				if (txtOthDonationD != null)
				{
					txtOthDonationD.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Joins cash boxes A and B on txtCashDonationA_TextChanged.
		/// </summary>
		internal virtual TextBox txtCashDonationd
		{
			get
			{
				return _txtCashDonationd;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtCashDonationA_TextChanged;
				TextBox txtCashDonationd = _txtCashDonationd;
				if (txtCashDonationd != null)
				{
					txtCashDonationd.TextChanged -= value2;
				}
				_txtCashDonationd = value;
				txtCashDonationd = _txtCashDonationd;
				if (txtCashDonationd != null)
				{
					txtCashDonationd.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Another total held as a plain reference, with no event wiring.
		/// </summary>
		internal virtual TextBox txtTotalElgDonation
		{
			get
			{
				return _txtTotalElgDonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalElgDonation = value;
			}
		}

		/// <summary>
		/// Eligible-amount box D completes the set of four boxes sharing one handler.
		/// </summary>
		internal virtual TextBox txtELgAmtDonationD
		{
			get
			{
				return _txtELgAmtDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtELgAmtDonationA_TextChanged;
				TextBox txtELgAmtDonationD = _txtELgAmtDonationD;
				if (txtELgAmtDonationD != null)
				{
					txtELgAmtDonationD.TextChanged -= value2;
				}
				_txtELgAmtDonationD = value;
				txtELgAmtDonationD = _txtELgAmtDonationD;
				if (txtELgAmtDonationD != null)
				{
					txtELgAmtDonationD.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Plain store with no subscription, matching the other total boxes.
		/// </summary>
		internal virtual TextBox txtTotalDonations
		{
			get
			{
				return _txtTotalDonations;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalDonations = value;
			}
		}

		/// <summary>
		/// Amount box D, the fourth box wired to txtAmtDonationA_TextChanged.
		/// </summary>
		internal virtual TextBox txtAmtDonationD
		{
			get
			{
				return _txtAmtDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAmtDonationA_TextChanged;
				TextBox txtAmtDonationD = _txtAmtDonationD;
				if (txtAmtDonationD != null)
				{
					txtAmtDonationD.TextChanged -= value2;
				}
				_txtAmtDonationD = value;
				txtAmtDonationD = _txtAmtDonationD;
				if (txtAmtDonationD != null)
				{
					txtAmtDonationD.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Wires six handlers. Three are grid events (EditChange, Advance, Change) and three are
		/// Leave, Enter and MouseDown. The casts bind the last three to the events declared on
		/// Control.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr80RA
		{
			get
			{
				return _spr80RA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// All six delegates are built before the swap, so the same instances serve both
				// removal from the old grid and addition to the new one.
				FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = spr80RA_EditChange;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = spr80RA_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value2 = spr80RA_Change;
				EventHandler value3 = spr80RA_Leave;
				EventHandler value4 = spr80RA_Enter;
				MouseEventHandler value5 = spr80RA_MouseDown;
				// A null field means no earlier grid exists and every removal is skipped.
				FarPoint.Win.Spread.FpSpread fpSpread = _spr80RA;
				if (fpSpread != null)
				{
					fpSpread.EditChange -= eventHandler;
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.Change -= value2;
					((Control)fpSpread).Leave -= value3;
					((Control)fpSpread).Enter -= value4;
					((Control)fpSpread).MouseDown -= value5;
				}
				// Replacing the grid without this removal would leave the old grid able to raise
				// all six handlers on the form.
				_spr80RA = value;
				fpSpread = _spr80RA;
				if (fpSpread != null)
				{
					fpSpread.EditChange += eventHandler;
					fpSpread.Advance += advanceEventHandler;
					fpSpread.Change += value2;
					((Control)fpSpread).Leave += value3;
					((Control)fpSpread).Enter += value4;
					((Control)fpSpread).MouseDown += value5;
				}
			}
		}

		/// <summary>
		/// The sheet view is stored without subscriptions. Grid events reach the form only through
		/// spr80RA itself.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80RA_Sheet1
		{
			get
			{
				return _spr80RA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80RA_Sheet1 = value;
			}
		}

		/// <summary>
		/// The 80RA text boxes and label are plain reference stores with no event wiring.
		/// </summary>
		internal virtual TextBox txt80RAOthMode
		{
			get
			{
				return _txt80RAOthMode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80RAOthMode = value;
			}
		}

		internal virtual TextBox txt80RACash
		{
			get
			{
				return _txt80RACash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80RACash = value;
			}
		}

		internal virtual TextBox txt80RAEligibleDon
		{
			get
			{
				return _txt80RAEligibleDon;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80RAEligibleDon = value;
			}
		}

		internal virtual TextBox txt80RADonation
		{
			get
			{
				return _txt80RADonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80RADonation = value;
			}
		}

		internal virtual Label Label174
		{
			get
			{
				return _Label174;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label174 = value;
			}
		}

		/// <summary>
		/// The 80GGA text boxes likewise only hold a reference, and their setters attach nothing.
		/// </summary>
		internal virtual TextBox txt80GGAOthMode
		{
			get
			{
				return _txt80GGAOthMode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGAOthMode = value;
			}
		}

		internal virtual TextBox txt80GGACash
		{
			get
			{
				return _txt80GGACash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGACash = value;
			}
		}

		internal virtual TextBox txt80GGAEligibleDon
		{
			get
			{
				return _txt80GGAEligibleDon;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGAEligibleDon = value;
			}
		}

		internal virtual TextBox txt80GGADonation
		{
			get
			{
				return _txt80GGADonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGADonation = value;
			}
		}

		internal virtual Label Label269
		{
			get
			{
				return _Label269;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label269 = value;
			}
		}

		/// <summary>
		/// Subscribes the same six kinds of events as spr80RA, in a different order. Each event
		/// keeps its own handler list, so the order of these statements does not change which
		/// handler runs for which event.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr80GGA
		{
			get
			{
				return _spr80GGA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Built up front so that -= and += use equal delegates for the old and new grid.
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = spr80GGA_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value2 = spr80GGA_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = spr80GGA_EditChange;
				MouseEventHandler value3 = spr80GGA_MouseDown;
				EventHandler value4 = spr80GGA_Enter;
				EventHandler value5 = spr80GGA_Leave;
				FarPoint.Win.Spread.FpSpread fpSpread = _spr80GGA;
				if (fpSpread != null)
				{
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.Change -= value2;
					fpSpread.EditChange -= eventHandler;
					((Control)fpSpread).MouseDown -= value3;
					((Control)fpSpread).Enter -= value4;
					((Control)fpSpread).Leave -= value5;
				}
				// Handlers come off the outgoing grid before the field changes, and go onto the
				// incoming one only if it is not null.
				_spr80GGA = value;
				fpSpread = _spr80GGA;
				if (fpSpread != null)
				{
					fpSpread.Advance += advanceEventHandler;
					fpSpread.Change += value2;
					fpSpread.EditChange += eventHandler;
					((Control)fpSpread).MouseDown += value3;
					((Control)fpSpread).Enter += value4;
					((Control)fpSpread).Leave += value5;
				}
			}
		}

		/// <summary>
		/// Sheet view stored as-is, without event wiring.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
		{
			get
			{
				return _spr80GGA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80GGA_Sheet1 = value;
			}
		}

		internal virtual Label Label186
		{
			get
			{
				return _Label186;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label186 = value;
			}
		}

		internal virtual Label Label187
		{
			get
			{
				return _Label187;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label187 = value;
			}
		}

		/// <summary>
		/// Edits in this box go to txtGrossAgri_TextChanged, a handler named for another box, so
		/// both boxes drive the same routine.
		/// </summary>
		internal virtual TextBox txtNetAgriIncRelateToRule7
		{
			get
			{
				return _txtNetAgriIncRelateToRule7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The local drops the trailing 7 of the property name. It is only a temporary
				// holding the old box and then the new one.
				EventHandler value2 = txtGrossAgri_TextChanged;
				TextBox txtNetAgriIncRelateToRule = _txtNetAgriIncRelateToRule7;
				if (txtNetAgriIncRelateToRule != null)
				{
					txtNetAgriIncRelateToRule.TextChanged -= value2;
				}
				_txtNetAgriIncRelateToRule7 = value;
				txtNetAgriIncRelateToRule = _txtNetAgriIncRelateToRule7;
				if (txtNetAgriIncRelateToRule != null)
				{
					txtNetAgriIncRelateToRule.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label188
		{
			get
			{
				return _Label188;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label188 = value;
			}
		}

		/// <summary>
		/// Shares txtInterestExmptIncome_TextChanged with txtExemptDTAA, so edits in either box run
		/// the same routine.
		/// </summary>
		internal virtual TextBox txtExemptPass
		{
			get
			{
				return _txtExemptPass;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtInterestExmptIncome_TextChanged;
				TextBox txtExemptPass = _txtExemptPass;
				if (txtExemptPass != null)
				{
					txtExemptPass.TextChanged -= value2;
				}
				_txtExemptPass = value;
				txtExemptPass = _txtExemptPass;
				if (txtExemptPass != null)
				{
					txtExemptPass.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtExemptDTAA
		{
			get
			{
				return _txtExemptDTAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtInterestExmptIncome_TextChanged;
				EventHandler value3 = txtInterestExmptIncome_TextChanged;
				TextBox txtExemptDTAA = _txtExemptDTAA;
				if (txtExemptDTAA != null)
				{
					txtExemptDTAA.TextChanged -= value2;
					txtExemptDTAA.TextChanged -= value3;
				}
				_txtExemptDTAA = value;
				txtExemptDTAA = _txtExemptDTAA;
				if (txtExemptDTAA != null)
				{
					txtExemptDTAA.TextChanged += value2;
					txtExemptDTAA.TextChanged += value3;
				}
			}
		}

		/// <summary>
		/// Wires a combo close-up notification alongside Change and the focus and mouse events.
		/// Unlike spr80RA and spr80GGA, this grid has no Advance or EditChange handler.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprEmtDTAA
		{
			get
			{
				return _sprEmtDTAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprEmtDTAA_Change;
				// ComboCloseUp uses EditorNotifyEventHandler, the same delegate type spr80RA uses
				// for EditChange.
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprEmtDTAA_ComboCloseUp;
				EventHandler value4 = sprEmtDTAA_Leave;
				EventHandler value5 = sprEmtDTAA_Enter;
				MouseEventHandler value6 = sprEmtDTAA_MouseDown;
				FarPoint.Win.Spread.FpSpread sprEmtDTAA = _sprEmtDTAA;
				if (sprEmtDTAA != null)
				{
					sprEmtDTAA.Change -= value2;
					sprEmtDTAA.ComboCloseUp -= value3;
					((Control)sprEmtDTAA).Leave -= value4;
					((Control)sprEmtDTAA).Enter -= value5;
					((Control)sprEmtDTAA).MouseDown -= value6;
				}
				// The same ordering holds here: unhook from the old grid, store, then hook onto
				// the stored grid.
				_sprEmtDTAA = value;
				sprEmtDTAA = _sprEmtDTAA;
				if (sprEmtDTAA != null)
				{
					sprEmtDTAA.Change += value2;
					sprEmtDTAA.ComboCloseUp += value3;
					((Control)sprEmtDTAA).Leave += value4;
					((Control)sprEmtDTAA).Enter += value5;
					((Control)sprEmtDTAA).MouseDown += value6;
				}
			}
		}

		/// <summary>
		/// Sheet view kept as a plain reference.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
		{
			get
			{
				return _sprEmtDTAA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprEmtDTAA_Sheet1 = value;
			}
		}

		internal virtual Label Label189
		{
			get
			{
				return _Label189;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label189 = value;
			}
		}

		/// <summary>
		/// Only the three Control-level events (Leave, Enter, MouseDown) are wired. No grid change
		/// or edit events reach the form from this grid.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprEIagri
		{
			get
			{
				return _sprEIagri;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Three delegates reused for removal from the old grid and addition to the new
				// one.
				EventHandler value2 = sprEIagri_Leave;
				EventHandler value3 = sprEIagri_Enter;
				MouseEventHandler value4 = sprEIagri_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprEIagri;
				if (fpSpread != null)
				{
					((Control)fpSpread).Leave -= value2;
					((Control)fpSpread).Enter -= value3;
					((Control)fpSpread).MouseDown -= value4;
				}
				_sprEIagri = value;
				fpSpread = _sprEIagri;
				if (fpSpread != null)
				{
					((Control)fpSpread).Leave += value2;
					((Control)fpSpread).Enter += value3;
					((Control)fpSpread).MouseDown += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
		{
			get
			{
				return _sprEIagri_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprEIagri_Sheet1 = value;
			}
		}

		internal virtual Label Label193
		{
			get
			{
				return _Label193;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label193 = value;
			}
		}

		/// <summary>
		/// Handles Advance and Change plus the focus and mouse events, but has no EditChange or
		/// ComboCloseUp handler.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprOtherExemptDetails
		{
			get
			{
				return _sprOtherExemptDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Five delegates prepared once, so the old grid loses exactly the subscriptions
				// the new grid gains.
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprOtherExemptDetails_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprOtherExemptDetails_Change;
				EventHandler value3 = sprOtherExemptDetails_Leave;
				EventHandler value4 = sprOtherExemptDetails_Enter;
				MouseEventHandler value5 = sprOtherExemptDetails_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprOtherExemptDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance -= advanceEventHandler;
					fpSpread.Change -= value2;
					((Control)fpSpread).Leave -= value3;
					((Control)fpSpread).Enter -= value4;
					((Control)fpSpread).MouseDown -= value5;
				}
				// After this store, every later event from the new grid reaches these five
				// handlers. A null value leaves the form with no subscriptions for this grid.
				_sprOtherExemptDetails = value;
				fpSpread = _sprOtherExemptDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance += advanceEventHandler;
					fpSpread.Change += value2;
					((Control)fpSpread).Leave += value3;
					((Control)fpSpread).Enter += value4;
					((Control)fpSpread).MouseDown += value5;
				}
			}
		}
	}
}
