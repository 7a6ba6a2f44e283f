/*
 * Exposes the form's text boxes, labels and FarPoint spreads through properties backed by private
 * fields. For input controls, the setter moves event subscriptions from the control held before to
 * the one being assigned, so the form's handlers always follow whichever instance is current. The
 * lettered donation boxes of each kind share one handler, named after that kind's A box, so an
 * edit in any of them runs the same code. Total, summary, sheet and label properties only store
 * the reference and attach nothing. Every setter is marked Synchronized, so assignments on one
 * form instance run one at a time.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_25 : Form
	{
		/// <summary>
		/// C box of the eligible-amount donation group. It is routed to
		/// txtELgAmtDonationA_TextChanged, which the A, B and D boxes of the same group also use,
		/// so that handler cannot assume the A box is the sender.
		/// </summary>
		internal virtual TextBox txtELgAmtDonationC
		{
			get
			{
				return this._txtELgAmtDonationC;
			}
			// Synchronized on an instance member locks on the form object for the whole setter, so
			// a detach and the following attach cannot interleave with another assignment to any
			// property of the same form.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The delegate is built once and used for both removal and addition. Delegates
				// compare equal by method and target, so this removes the subscription made by an
				// earlier setter call even though that call built its own delegate.
				EventHandler value2 = this.txtELgAmtDonationA_TextChanged;
				TextBox txtELgAmtDonationC = this._txtELgAmtDonationC;
				// On the first assignment the field is still null, so nothing is detached.
				// Assigning null detaches from the old box and attaches nothing, which leaves the
				// handler disconnected.
				if (txtELgAmtDonationC != null)
				{
					txtELgAmtDonationC.TextChanged -= value2;
				}
				// Swapping the field between detach and attach keeps exactly one live
				// subscription. Example: assigning box X when the field is null gives 0 removals
				// and 1 addition. Assigning X again removes that one and adds one back, so X still
				// raises the event once per text change rather than twice.
				this._txtELgAmtDonationC = value;
				txtELgAmtDonationC = this._txtELgAmtDonationC;
				// The check re-reads the field rather than using value directly, so the attach
				// always targets whatever the field now holds.
				if (txtELgAmtDonationC != null)
				{
					txtELgAmtDonationC.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// C box of the donation-amount group. It shares txtAmtDonationA_TextChanged with the A, B
		/// and D boxes.
		/// </summary>
		internal virtual TextBox txtAmtDonationC
		{
			get
			{
				return this._txtAmtDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtAmtDonationA_TextChanged;
				TextBox txtAmtDonationC = this._txtAmtDonationC;
				if (txtAmtDonationC != null)
				{
					txtAmtDonationC.TextChanged -= value2;
				}
				this._txtAmtDonationC = value;
				txtAmtDonationC = this._txtAmtDonationC;
				if (txtAmtDonationC != null)
				{
					txtAmtDonationC.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// B box of the cash donation group. It shares txtCashDonationA_TextChanged with the A box
		/// and with txtCashDonationd.
		/// </summary>
		internal virtual TextBox txtCashDonationB
		{
			get
			{
				return this._txtCashDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtCashDonationA_TextChanged;
				TextBox txtCashDonationB = this._txtCashDonationB;
				if (txtCashDonationB != null)
				{
					txtCashDonationB.TextChanged -= value2;
				}
				this._txtCashDonationB = value;
				txtCashDonationB = this._txtCashDonationB;
				if (txtCashDonationB != null)
				{
					txtCashDonationB.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// B box of the other-mode donation group. It shares txtOthDonationA_TextChanged with the A
		/// and D boxes.
		/// </summary>
		internal virtual TextBox txtOthDonationB
		{
			get
			{
				return this._txtOthDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOthDonationA_TextChanged;
				TextBox txtOthDonationB = this._txtOthDonationB;
				if (txtOthDonationB != null)
				{
					txtOthDonationB.TextChanged -= value2;
				}
				this._txtOthDonationB = value;
				txtOthDonationB = this._txtOthDonationB;
				if (txtOthDonationB != null)
				{
					txtOthDonationB.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Same pattern as the C box: another member of the eligible-amount group wired to the
		/// shared eligible-amount handler.
		/// </summary>
		internal virtual TextBox txtELgAmtDonationB
		{
			get
			{
				return this._txtELgAmtDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtELgAmtDonationA_TextChanged;
				TextBox txtELgAmtDonationB = this._txtELgAmtDonationB;
				if (txtELgAmtDonationB != null)
				{
					txtELgAmtDonationB.TextChanged -= value2;
				}
				this._txtELgAmtDonationB = value;
				txtELgAmtDonationB = this._txtELgAmtDonationB;
				if (txtELgAmtDonationB != null)
				{
					txtELgAmtDonationB.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtAmtDonationB
		{
			get
			{
				return this._txtAmtDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtAmtDonationA_TextChanged;
				TextBox txtAmtDonationB = this._txtAmtDonationB;
				if (txtAmtDonationB != null)
				{
					txtAmtDonationB.TextChanged -= value2;
				}
				this._txtAmtDonationB = value;
				txtAmtDonationB = this._txtAmtDonationB;
				if (txtAmtDonationB != null)
				{
					txtAmtDonationB.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The A box, whose name the other-mode handler carries. It is one of three boxes that
		/// raise that handler, so none of them is treated specially here.
		/// </summary>
		internal virtual TextBox txtOthDonationA
		{
			get
			{
				return this._txtOthDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOthDonationA_TextChanged;
				TextBox txtOthDonationA = this._txtOthDonationA;
				if (txtOthDonationA != null)
				{
					txtOthDonationA.TextChanged -= value2;
				}
				this._txtOthDonationA = value;
				txtOthDonationA = this._txtOthDonationA;
				if (txtOthDonationA != null)
				{
					txtOthDonationA.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The cash group's A box. Its handler is also attached to txtCashDonationB and
		/// txtCashDonationd.
		/// </summary>
		internal virtual TextBox txtCashDonationA
		{
			get
			{
				return this._txtCashDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtCashDonationA_TextChanged;
				TextBox txtCashDonationA = this._txtCashDonationA;
				if (txtCashDonationA != null)
				{
					txtCashDonationA.TextChanged -= value2;
				}
				this._txtCashDonationA = value;
				txtCashDonationA = this._txtCashDonationA;
				if (txtCashDonationA != null)
				{
					txtCashDonationA.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The eligible-amount group's A box. Its handler is shared with the B, C and D boxes.
		/// </summary>
		internal virtual TextBox txtELgAmtDonationA
		{
			get
			{
				return this._txtELgAmtDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtELgAmtDonationA_TextChanged;
				TextBox txtELgAmtDonationA = this._txtELgAmtDonationA;
				if (txtELgAmtDonationA != null)
				{
					txtELgAmtDonationA.TextChanged -= value2;
				}
				this._txtELgAmtDonationA = value;
				txtELgAmtDonationA = this._txtELgAmtDonationA;
				if (txtELgAmtDonationA != null)
				{
					txtELgAmtDonationA.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The donation-amount group's A box. Its handler is shared with the B, C and D boxes.
		/// </summary>
		internal virtual TextBox txtAmtDonationA
		{
			get
			{
				return this._txtAmtDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtAmtDonationA_TextChanged;
				TextBox txtAmtDonationA = this._txtAmtDonationA;
				if (txtAmtDonationA != null)
				{
					txtAmtDonationA.TextChanged -= value2;
				}
				this._txtAmtDonationA = value;
				txtAmtDonationA = this._txtAmtDonationA;
				if (txtAmtDonationA != null)
				{
					txtAmtDonationA.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// This setter attaches no handler, so text written into this total box does not raise any
		/// of the donation handlers wired in this file.
		/// </summary>
		internal virtual TextBox txtTotalOthDonat80G
		{
			get
			{
				return this._txtTotalOthDonat80G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalOthDonat80G = value;
			}
		}

		internal virtual TextBox txtTotalCashDonat80G
		{
			get
			{
				return this._txtTotalCashDonat80G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalCashDonat80G = value;
			}
		}

		/// <summary>
		/// D box of the other-mode group, wired to the same handler as the A and B boxes.
		/// </summary>
		internal virtual TextBox txtOthDonationD
		{
			get
			{
				return this._txtOthDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOthDonationA_TextChanged;
				TextBox txtOthDonationD = this._txtOthDonationD;
				if (txtOthDonationD != null)
				{
					txtOthDonationD.TextChanged -= value2;
				}
				this._txtOthDonationD = value;
				txtOthDonationD = this._txtOthDonationD;
				if (txtOthDonationD != null)
				{
					txtOthDonationD.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The lowercase d is part of this member's name as declared. The box is wired to the cash
		/// handler together with the A and B boxes.
		/// </summary>
		internal virtual TextBox txtCashDonationd
		{
			get
			{
				return this._txtCashDonationd;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtCashDonationA_TextChanged;
				TextBox txtCashDonationd = this._txtCashDonationd;
				if (txtCashDonationd != null)
				{
					txtCashDonationd.TextChanged -= value2;
				}
				this._txtCashDonationd = value;
				txtCashDonationd = this._txtCashDonationd;
				if (txtCashDonationd != null)
				{
					txtCashDonationd.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// A total box with a plain setter and no subscription, like the other totals.
		/// </summary>
		internal virtual TextBox txtTotalElgDonation
		{
			get
			{
				return this._txtTotalElgDonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalElgDonation = value;
			}
		}

		/// <summary>
		/// D box of the eligible-amount group, the fourth box feeding
		/// txtELgAmtDonationA_TextChanged.
		/// </summary>
		internal virtual TextBox txtELgAmtDonationD
		{
			get
			{
				return this._txtELgAmtDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtELgAmtDonationA_TextChanged;
				TextBox txtELgAmtDonationD = this._txtELgAmtDonationD;
				if (txtELgAmtDonationD != null)
				{
					txtELgAmtDonationD.TextChanged -= value2;
				}
				this._txtELgAmtDonationD = value;
				txtELgAmtDonationD = this._txtELgAmtDonationD;
				if (txtELgAmtDonationD != null)
				{
					txtELgAmtDonationD.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Plain storage with no event wiring, so updates to this box trigger nothing defined here.
		/// </summary>
		internal virtual TextBox txtTotalDonations
		{
			get
			{
				return this._txtTotalDonations;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalDonations = value;
			}
		}

		/// <summary>
		/// D box of the donation-amount group, the fourth box feeding txtAmtDonationA_TextChanged.
		/// </summary>
		internal virtual TextBox txtAmtDonationD
		{
			get
			{
				return this._txtAmtDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtAmtDonationA_TextChanged;
				TextBox txtAmtDonationD = this._txtAmtDonationD;
				if (txtAmtDonationD != null)
				{
					txtAmtDonationD.TextChanged -= value2;
				}
				this._txtAmtDonationD = value;
				txtAmtDonationD = this._txtAmtDonationD;
				if (txtAmtDonationD != null)
				{
					txtAmtDonationD.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Spread that raises six form handlers. EditChange, Advance and Change are FarPoint spread
		/// events. Leave, Enter and MouseDown belong to the base Control type and are reached
		/// through the casts below.
		/// </summary>
		internal virtual FpSpread spr80RA
		{
			get
			{
				return this._spr80RA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// All six delegates are created before the old spread is touched, so the same
				// instances serve both the removal and the addition.
				EditorNotifyEventHandler value2 = this.spr80RA_EditChange;
				AdvanceEventHandler value3 = this.spr80RA_Advance;
				ChangeEventHandler value4 = this.spr80RA_Change;
				EventHandler value5 = this.spr80RA_Leave;
				EventHandler value6 = this.spr80RA_Enter;
				MouseEventHandler value7 = this.spr80RA_MouseDown;
				// Detaching every handler from the previous spread stops a replaced spread from
				// still calling into this form.
				FpSpread fpSpread = this._spr80RA;
				if (fpSpread != null)
				{
					fpSpread.EditChange -= value2;
					fpSpread.Advance -= value3;
					fpSpread.Change -= value4;
					((Control)fpSpread).Leave -= value5;
					((Control)fpSpread).Enter -= value6;
					((Control)fpSpread).MouseDown -= value7;
				}
				// All six handlers are re-attached only after the field is updated, and only when
				// the new value is not null.
				this._spr80RA = value;
				fpSpread = this._spr80RA;
				if (fpSpread != null)
				{
					fpSpread.EditChange += value2;
					fpSpread.Advance += value3;
					fpSpread.Change += value4;
					((Control)fpSpread).Leave += value5;
					((Control)fpSpread).Enter += value6;
					((Control)fpSpread).MouseDown += value7;
				}
			}
		}

		/// <summary>
		/// The sheet is stored without wiring. Cell events come from the owning spread, not from
		/// this SheetView reference.
		/// </summary>
		internal virtual SheetView spr80RA_Sheet1
		{
			get
			{
				return this._spr80RA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._spr80RA_Sheet1 = value;
			}
		}

		/// <summary>
		/// Plain storage. None of these result boxes is connected to a handler here.
		/// </summary>
		internal virtual TextBox txt80RAOthMode
		{
			get
			{
				return this._txt80RAOthMode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80RAOthMode = value;
			}
		}

		internal virtual TextBox txt80RACash
		{
			get
			{
				return this._txt80RACash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80RACash = value;
			}
		}

		internal virtual TextBox txt80RAEligibleDon
		{
			get
			{
				return this._txt80RAEligibleDon;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80RAEligibleDon = value;
			}
		}

		internal virtual TextBox txt80RADonation
		{
			get
			{
				return this._txt80RADonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80RADonation = value;
			}
		}

		/// <summary>
		/// Label holder with a plain setter.
		/// </summary>
		internal virtual Label Label174
		{
			get
			{
				return this._Label174;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label174 = value;
			}
		}

		/// <summary>
		/// Plain storage like the matching boxes above, with no TextChanged subscription.
		/// </summary>
		internal virtual TextBox txt80GGAOthMode
		{
			get
			{
				return this._txt80GGAOthMode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80GGAOthMode = value;
			}
		}

		internal virtual TextBox txt80GGACash
		{
			get
			{
				return this._txt80GGACash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80GGACash = value;
			}
		}

		internal virtual TextBox txt80GGAEligibleDon
		{
			get
			{
				return this._txt80GGAEligibleDon;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80GGAEligibleDon = value;
			}
		}

		internal virtual TextBox txt80GGADonation
		{
			get
			{
				return this._txt80GGADonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80GGADonation = value;
			}
		}

		/// <summary>
		/// Label holder with a plain setter.
		/// </summary>
		internal virtual Label Label269
		{
			get
			{
				return this._Label269;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label269 = value;
			}
		}

		/// <summary>
		/// Wired to the same six kinds of event as spr80RA, with the subscriptions listed in a
		/// different order. Each event keeps its own invocation list, so that order does not
		/// matter.
		/// </summary>
		internal virtual FpSpread spr80GGA
		{
			get
			{
				return this._spr80GGA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// These delegates are reused for the detach from the old spread and the attach to
				// the new one.
				AdvanceEventHandler value2 = this.spr80GGA_Advance;
				ChangeEventHandler value3 = this.spr80GGA_Change;
				EditorNotifyEventHandler value4 = this.spr80GGA_EditChange;
				MouseEventHandler value5 = this.spr80GGA_MouseDown;
				EventHandler value6 = this.spr80GGA_Enter;
				EventHandler value7 = this.spr80GGA_Leave;
				FpSpread fpSpread = this._spr80GGA;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					fpSpread.EditChange -= value4;
					((Control)fpSpread).MouseDown -= value5;
					((Control)fpSpread).Enter -= value6;
					((Control)fpSpread).Leave -= value7;
				}
				this._spr80GGA = value;
				fpSpread = this._spr80GGA;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					fpSpread.EditChange += value4;
					((Control)fpSpread).MouseDown += value5;
					((Control)fpSpread).Enter += value6;
					((Control)fpSpread).Leave += value7;
				}
			}
		}

		/// <summary>
		/// Sheet reference only. No handlers are attached to it.
		/// </summary>
		internal virtual SheetView spr80GGA_Sheet1
		{
			get
			{
				return this._spr80GGA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._spr80GGA_Sheet1 = value;
			}
		}

		/// <summary>
		/// Label holders with plain setters.
		/// </summary>
		internal virtual Label Label186
		{
			get
			{
				return this._Label186;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label186 = value;
			}
		}

		internal virtual Label Label187
		{
			get
			{
				return this._Label187;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label187 = value;
			}
		}

		/// <summary>
		/// This box raises txtGrossAgri_TextChanged, so changing its text runs the same handler as
		/// the control that handler is named after.
		/// </summary>
		internal virtual TextBox txtNetAgriIncRelateToRule7
		{
			get
			{
				return this._txtNetAgriIncRelateToRule7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same detach-swap-attach sequence as the donation boxes, here applied to the
				// agricultural-income handler.
				EventHandler value2 = this.txtGrossAgri_TextChanged;
				TextBox txtNetAgriIncRelateToRule = this._txtNetAgriIncRelateToRule7;
				if (txtNetAgriIncRelateToRule != null)
				{
					txtNetAgriIncRelateToRule.TextChanged -= value2;
				}
				this._txtNetAgriIncRelateToRule7 = value;
				txtNetAgriIncRelateToRule = this._txtNetAgriIncRelateToRule7;
				if (txtNetAgriIncRelateToRule != null)
				{
					txtNetAgriIncRelateToRule.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Label holder with a plain setter.
		/// </summary>
		internal virtual Label Label188
		{
			get
			{
				return this._Label188;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label188 = value;
			}
		}

		/// <summary>
		/// Routed to txtInterestExmptIncome_TextChanged, so edits here run the handler named for
		/// the interest exemption input.
		/// </summary>
		internal virtual TextBox txtExemptPass
		{
			get
			{
				return this._txtExemptPass;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A single delegate serves both the removal from the old box and the addition to
				// the new one.
				EventHandler value2 = this.txtInterestExmptIncome_TextChanged;
				TextBox txtExemptPass = this._txtExemptPass;
				if (txtExemptPass != null)
				{
					txtExemptPass.TextChanged -= value2;
				}
				this._txtExemptPass = value;
				txtExemptPass = this._txtExemptPass;
				if (txtExemptPass != null)
				{
					txtExemptPass.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Also routed to txtInterestExmptIncome_TextChanged, like txtExemptPass.
		/// </summary>
		internal virtual TextBox txtExemptDTAA
		{
			get
			{
				return this._txtExemptDTAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtInterestExmptIncome_TextChanged;
				EventHandler value3 = this.txtInterestExmptIncome_TextChanged;
				TextBox txtExemptDTAA = this._txtExemptDTAA;
				if (txtExemptDTAA != null)
				{
					txtExemptDTAA.TextChanged -= value2;
					txtExemptDTAA.TextChanged -= value3;
				}
				this._txtExemptDTAA = value;
				txtExemptDTAA = this._txtExemptDTAA;
				if (txtExemptDTAA != null)
				{
					txtExemptDTAA.TextChanged += value2;
					txtExemptDTAA.TextChanged += value3;
				}
			}
		}

		/// <summary>
		/// This spread raises Change and ComboCloseUp plus the three Control focus and mouse
		/// events. It attaches no Advance or EditChange handler, unlike spr80RA and spr80GGA.
		/// </summary>
		internal virtual FpSpread sprEmtDTAA
		{
			get
			{
				return this._sprEmtDTAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = this.sprEmtDTAA_Change;
				// ComboCloseUp uses EditorNotifyEventHandler, the same delegate type as EditChange
				// on the other spreads.
				EditorNotifyEventHandler value3 = this.sprEmtDTAA_ComboCloseUp;
				EventHandler value4 = this.sprEmtDTAA_Leave;
				EventHandler value5 = this.sprEmtDTAA_Enter;
				MouseEventHandler value6 = this.sprEmtDTAA_MouseDown;
				FpSpread fpSpread = this._sprEmtDTAA;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
					fpSpread.ComboCloseUp -= value3;
					((Control)fpSpread).Leave -= value4;
					((Control)fpSpread).Enter -= value5;
					((Control)fpSpread).MouseDown -= value6;
				}
				this._sprEmtDTAA = value;
				fpSpread = this._sprEmtDTAA;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
					fpSpread.ComboCloseUp += value3;
					((Control)fpSpread).Leave += value4;
					((Control)fpSpread).Enter += value5;
					((Control)fpSpread).MouseDown += value6;
				}
			}
		}

		/// <summary>
		/// Sheet reference with a plain setter.
		/// </summary>
		internal virtual SheetView sprEmtDTAA_Sheet1
		{
			get
			{
				return this._sprEmtDTAA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprEmtDTAA_Sheet1 = value;
			}
		}

		/// <summary>
		/// Label holder with a plain setter.
		/// </summary>
		internal virtual Label Label189
		{
			get
			{
				return this._Label189;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label189 = value;
			}
		}

		/// <summary>
		/// Only Leave, Enter and MouseDown are wired, so no FarPoint cell-level event from this
		/// spread reaches a handler through this property.
		/// </summary>
		internal virtual FpSpread sprEIagri
		{
			get
			{
				return this._sprEIagri;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// All three handlers are Control-level, so every subscription below goes through
				// the Control cast.
				EventHandler value2 = this.sprEIagri_Leave;
				EventHandler value3 = this.sprEIagri_Enter;
				MouseEventHandler value4 = this.sprEIagri_MouseDown;
				FpSpread fpSpread = this._sprEIagri;
				if (fpSpread != null)
				{
					((Control)fpSpread).Leave -= value2;
					((Control)fpSpread).Enter -= value3;
					((Control)fpSpread).MouseDown -= value4;
				}
				this._sprEIagri = value;
				fpSpread = this._sprEIagri;
				if (fpSpread != null)
				{
					((Control)fpSpread).Leave += value2;
					((Control)fpSpread).Enter += value3;
					((Control)fpSpread).MouseDown += value4;
				}
			}
		}

		/// <summary>
		/// Sheet reference with a plain setter.
		/// </summary>
		internal virtual SheetView sprEIagri_Sheet1
		{
			get
			{
				return this._sprEIagri_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprEIagri_Sheet1 = value;
			}
		}

		/// <summary>
		/// Label holder with a plain setter.
		/// </summary>
		internal virtual Label Label193
		{
			get
			{
				return this._Label193;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label193 = value;
			}
		}

		/// <summary>
		/// This spread raises Advance and Change plus the Control focus and mouse events. It
		/// attaches no EditChange handler.
		/// </summary>
		internal virtual FpSpread sprOtherExemptDetails
		{
			get
			{
				return this._sprOtherExemptDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The five delegates are built up front so removal from the old spread and
				// addition to the new one use the same instances.
				AdvanceEventHandler value2 = this.sprOtherExemptDetails_Advance;
				ChangeEventHandler value3 = this.sprOtherExemptDetails_Change;
				EventHandler value4 = this.sprOtherExemptDetails_Leave;
				EventHandler value5 = this.sprOtherExemptDetails_Enter;
				MouseEventHandler value6 = this.sprOtherExemptDetails_MouseDown;
				FpSpread fpSpread = this._sprOtherExemptDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					((Control)fpSpread).Leave -= value4;
					((Control)fpSpread).Enter -= value5;
					((Control)fpSpread).MouseDown -= value6;
				}
				// Assigning null leaves all five handlers detached, and assigning a spread
				// re-attaches all five.
				this._sprOtherExemptDetails = value;
				fpSpread = this._sprOtherExemptDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					((Control)fpSpread).Leave += value4;
					((Control)fpSpread).Enter += value5;
					((Control)fpSpread).MouseDown += value6;
				}
			}
		}
	}
}
