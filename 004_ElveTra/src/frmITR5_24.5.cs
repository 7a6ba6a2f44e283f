/*
 * Holds the form's references to a block of labels, text boxes and FpSpread grids, each behind an
 * internal virtual property whose setter keeps event wiring in step with the stored control. The A
 * to D donation text boxes are grouped by column, and one TextChanged handler serves all four
 * boxes of a column. The two exemption text boxes share one handler as well. Each setter with
 * handlers detaches them from the old control, stores the new one, then attaches them, so handlers
 * follow whichever control is currently assigned. Setters are synchronized on the form instance;
 * getters are not.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR5_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Each attribute names the property that wraps its field. Only the property setter
		/// detaches and attaches event handlers, so writing to a field directly would leave the old
		/// control subscribed and the new one silent.
		/// </summary>
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label410")]
		private System.Windows.Forms.Label _Label410;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOthDonationA")]
		private System.Windows.Forms.TextBox _txtOthDonationA;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCashDonationA")]
		private System.Windows.Forms.TextBox _txtCashDonationA;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationA")]
		private System.Windows.Forms.TextBox _txtELgAmtDonationA;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtAmtDonationA")]
		private System.Windows.Forms.TextBox _txtAmtDonationA;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCashDonationB")]
		private System.Windows.Forms.TextBox _txtCashDonationB;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOthDonationB")]
		private System.Windows.Forms.TextBox _txtOthDonationB;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationB")]
		private System.Windows.Forms.TextBox _txtELgAmtDonationB;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtAmtDonationB")]
		private System.Windows.Forms.TextBox _txtAmtDonationB;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOthDonationC")]
		private System.Windows.Forms.TextBox _txtOthDonationC;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCashDonationC")]
		private System.Windows.Forms.TextBox _txtCashDonationC;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationC")]
		private System.Windows.Forms.TextBox _txtELgAmtDonationC;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtAmtDonationC")]
		private System.Windows.Forms.TextBox _txtAmtDonationC;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalOthDonat80G")]
		private System.Windows.Forms.TextBox _txtTotalOthDonat80G;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalCashDonat80G")]
		private System.Windows.Forms.TextBox _txtTotalCashDonat80G;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOthDonationD")]
		private System.Windows.Forms.TextBox _txtOthDonationD;
		/// <summary>
		/// The lowercase d is part of the name as it stands. Both the field and its property use
		/// this spelling, so any reference must match it exactly.
		/// </summary>
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCashDonationd")]
		private System.Windows.Forms.TextBox _txtCashDonationd;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalElgDonation")]
		private System.Windows.Forms.TextBox _txtTotalElgDonation;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationD")]
		private System.Windows.Forms.TextBox _txtELgAmtDonationD;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalDonations")]
		private System.Windows.Forms.TextBox _txtTotalDonations;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtAmtDonationD")]
		private System.Windows.Forms.TextBox _txtAmtDonationD;
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label185")]
		private System.Windows.Forms.Label _Label185;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80GGAOthMode")]
		private System.Windows.Forms.TextBox _txt80GGAOthMode;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80GGACash")]
		private System.Windows.Forms.TextBox _txt80GGACash;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80GGAEligibleDon")]
		private System.Windows.Forms.TextBox _txt80GGAEligibleDon;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80GGADonation")]
		private System.Windows.Forms.TextBox _txt80GGADonation;
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label411")]
		private System.Windows.Forms.Label _Label411;
		/// <summary>
		/// The grid control and its sheet are stored separately. Only the grid carries event
		/// wiring; the sheet field is a plain reference.
		/// </summary>
		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80GGA")]
		private FarPoint.Win.Spread.FpSpread _spr80GGA;
		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80GGA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _spr80GGA_Sheet1;
		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80RA")]
		private FarPoint.Win.Spread.FpSpread _spr80RA;
		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80RA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _spr80RA_Sheet1;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80RAOthMode")]
		private System.Windows.Forms.TextBox _txt80RAOthMode;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80RACash")]
		private System.Windows.Forms.TextBox _txt80RACash;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80RAEligibleDon")]
		private System.Windows.Forms.TextBox _txt80RAEligibleDon;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80RADonation")]
		private System.Windows.Forms.TextBox _txt80RADonation;
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label412")]
		private System.Windows.Forms.Label _Label412;
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprEIagri")]
		private FarPoint.Win.Spread.FpSpread _sprEIagri;
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprEIagri_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprEIagri_Sheet1;
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label188")]
		private System.Windows.Forms.Label _Label188;
		/// <summary>
		/// This box and txtExemptPass are wired to the same TextChanged handler by their setters.
		/// </summary>
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtExemptDTAA")]
		private System.Windows.Forms.TextBox _txtExemptDTAA;
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprEmtDTAA")]
		private FarPoint.Win.Spread.FpSpread _sprEmtDTAA;
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprEmtDTAA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprEmtDTAA_Sheet1;
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label413")]
		private System.Windows.Forms.Label _Label413;
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtExemptPass")]
		private System.Windows.Forms.TextBox _txtExemptPass;

		/// <summary>
		/// This is a plain accessor: the setter only stores the label and attaches no events.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label410
		{
			get
			{
				return _Label410;
			}
			// Synchronized on an instance accessor takes a lock on the form object for the call.
			// The getter has no such attribute, so a read is not serialized with a concurrent set.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label410 = value;
			}
		}

		/// <summary>
		/// The setter keeps exactly one TextChanged subscription on the current box. Reassigning
		/// the same box detaches and then reattaches, leaving one subscription rather than two.
		/// Assigning null leaves no box subscribed.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtOthDonationA
		{
			get
			{
				return _txtOthDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A new delegate is built on every set. The later -= still finds the earlier
				// subscription, because delegates compare equal when both target and method match.
				System.EventHandler obj = txtOthDonationa_TextChanged;
				// On the first assignment the field is still null, so there is nothing to detach
				// and this branch is skipped.
				if (_txtOthDonationA != null)
				{
					_txtOthDonationA.TextChanged -= obj;
				}
				// The field changes only after the old box is unhooked. The old control therefore
				// never keeps a handler that points back into this form.
				_txtOthDonationA = value;
				// When null is assigned, the attach step is skipped, so the form simply stops
				// listening.
				if (_txtOthDonationA != null)
				{
					_txtOthDonationA.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The cash box for A uses the cash handler. That same method is also attached to the B, C
		/// and D cash boxes.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtCashDonationA
		{
			get
			{
				return _txtCashDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A single method serves all four cash boxes, so anything specific to one box can
				// only come from the sender argument.
				System.EventHandler obj = txtCashDonationA_TextChanged;
				if (_txtCashDonationA != null)
				{
					_txtCashDonationA.TextChanged -= obj;
				}
				_txtCashDonationA = value;
				if (_txtCashDonationA != null)
				{
					_txtCashDonationA.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The eligible-amount box for A follows the same detach, store and attach order as the
		/// other donation boxes.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtELgAmtDonationA
		{
			get
			{
				return _txtELgAmtDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The method name ends in a lowercase a. The B, C and D eligible-amount setters
				// reference this same method.
				System.EventHandler obj = txtELgAmtDonationa_TextChanged;
				if (_txtELgAmtDonationA != null)
				{
					_txtELgAmtDonationA.TextChanged -= obj;
				}
				_txtELgAmtDonationA = value;
				if (_txtELgAmtDonationA != null)
				{
					_txtELgAmtDonationA.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The amount box for A is wired to the amount handler, which the B, C and D amount boxes
		/// share.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtAmtDonationA
		{
			get
			{
				return _txtAmtDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtAmtDonationa_TextChanged;
				if (_txtAmtDonationA != null)
				{
					_txtAmtDonationA.TextChanged -= obj;
				}
				_txtAmtDonationA = value;
				if (_txtAmtDonationA != null)
				{
					_txtAmtDonationA.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The B cash box subscribes to the A-named cash handler. A text change in B and one in A
		/// therefore call the same method.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtCashDonationB
		{
			get
			{
				return _txtCashDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// This is the same method referenced in txtCashDonationA's setter. Renaming it
				// means updating all four cash setters.
				System.EventHandler obj = txtCashDonationA_TextChanged;
				if (_txtCashDonationB != null)
				{
					_txtCashDonationB.TextChanged -= obj;
				}
				_txtCashDonationB = value;
				if (_txtCashDonationB != null)
				{
					_txtCashDonationB.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The B "other" box shares txtOthDonationa_TextChanged with the A, C and D "other" boxes.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtOthDonationB
		{
			get
			{
				return _txtOthDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOthDonationa_TextChanged;
				if (_txtOthDonationB != null)
				{
					_txtOthDonationB.TextChanged -= obj;
				}
				_txtOthDonationB = value;
				if (_txtOthDonationB != null)
				{
					_txtOthDonationB.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The B eligible-amount box is wired to the shared eligible-amount handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtELgAmtDonationB
		{
			get
			{
				return _txtELgAmtDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtELgAmtDonationa_TextChanged;
				if (_txtELgAmtDonationB != null)
				{
					_txtELgAmtDonationB.TextChanged -= obj;
				}
				_txtELgAmtDonationB = value;
				if (_txtELgAmtDonationB != null)
				{
					_txtELgAmtDonationB.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The B amount box is wired to the shared amount handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtAmtDonationB
		{
			get
			{
				return _txtAmtDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtAmtDonationa_TextChanged;
				if (_txtAmtDonationB != null)
				{
					_txtAmtDonationB.TextChanged -= obj;
				}
				_txtAmtDonationB = value;
				if (_txtAmtDonationB != null)
				{
					_txtAmtDonationB.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The C "other" box follows the shared-handler pattern of its column.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtOthDonationC
		{
			get
			{
				return _txtOthDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOthDonationa_TextChanged;
				if (_txtOthDonationC != null)
				{
					_txtOthDonationC.TextChanged -= obj;
				}
				_txtOthDonationC = value;
				if (_txtOthDonationC != null)
				{
					_txtOthDonationC.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The C cash box follows the shared-handler pattern of its column.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtCashDonationC
		{
			get
			{
				return _txtCashDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtCashDonationA_TextChanged;
				if (_txtCashDonationC != null)
				{
					_txtCashDonationC.TextChanged -= obj;
				}
				_txtCashDonationC = value;
				if (_txtCashDonationC != null)
				{
					_txtCashDonationC.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The C eligible-amount box follows the shared-handler pattern of its column.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtELgAmtDonationC
		{
			get
			{
				return _txtELgAmtDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtELgAmtDonationa_TextChanged;
				if (_txtELgAmtDonationC != null)
				{
					_txtELgAmtDonationC.TextChanged -= obj;
				}
				_txtELgAmtDonationC = value;
				if (_txtELgAmtDonationC != null)
				{
					_txtELgAmtDonationC.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The C amount box follows the shared-handler pattern of its column.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtAmtDonationC
		{
			get
			{
				return _txtAmtDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtAmtDonationa_TextChanged;
				if (_txtAmtDonationC != null)
				{
					_txtAmtDonationC.TextChanged -= obj;
				}
				_txtAmtDonationC = value;
				if (_txtAmtDonationC != null)
				{
					_txtAmtDonationC.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The total boxes have no handler wiring here. Changing their text does not call any of
		/// the donation handlers, so they cannot start a TextChanged loop through them.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G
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
		/// Like the other totals, this setter only stores the reference.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G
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
		/// The D "other" box is the fourth subscriber to txtOthDonationa_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtOthDonationD
		{
			get
			{
				return _txtOthDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOthDonationa_TextChanged;
				if (_txtOthDonationD != null)
				{
					_txtOthDonationD.TextChanged -= obj;
				}
				_txtOthDonationD = value;
				if (_txtOthDonationD != null)
				{
					_txtOthDonationD.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The D cash box, spelled with a lowercase d, is the fourth subscriber to
		/// txtCashDonationA_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtCashDonationd
		{
			get
			{
				return _txtCashDonationd;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtCashDonationA_TextChanged;
				if (_txtCashDonationd != null)
				{
					_txtCashDonationd.TextChanged -= obj;
				}
				_txtCashDonationd = value;
				if (_txtCashDonationd != null)
				{
					_txtCashDonationd.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// This is a plain accessor with no events attached.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalElgDonation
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
		/// The D eligible-amount box is the fourth subscriber to txtELgAmtDonationa_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtELgAmtDonationD
		{
			get
			{
				return _txtELgAmtDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtELgAmtDonationa_TextChanged;
				if (_txtELgAmtDonationD != null)
				{
					_txtELgAmtDonationD.TextChanged -= obj;
				}
				_txtELgAmtDonationD = value;
				if (_txtELgAmtDonationD != null)
				{
					_txtELgAmtDonationD.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// This is a plain accessor with no events attached.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalDonations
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
		/// The D amount box is the fourth subscriber to txtAmtDonationa_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtAmtDonationD
		{
			get
			{
				return _txtAmtDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtAmtDonationa_TextChanged;
				if (_txtAmtDonationD != null)
				{
					_txtAmtDonationD.TextChanged -= obj;
				}
				_txtAmtDonationD = value;
				if (_txtAmtDonationD != null)
				{
					_txtAmtDonationD.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label185
		{
			get
			{
				return _Label185;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label185 = value;
			}
		}

		/// <summary>
		/// None of the four boxes beside spr80GGA wire any events. The grid carries all of the
		/// event wiring for that block.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80GGAOthMode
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

		internal virtual System.Windows.Forms.TextBox txt80GGACash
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

		internal virtual System.Windows.Forms.TextBox txt80GGAEligibleDon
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

		internal virtual System.Windows.Forms.TextBox txt80GGADonation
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

		internal virtual System.Windows.Forms.Label Label411
		{
			get
			{
				return _Label411;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label411 = value;
			}
		}

		/// <summary>
		/// The setter moves six handlers together: MouseDown, Advance, Change, EditChange, Enter
		/// and Leave. Any handler added here has to go into both the detach block and the attach
		/// block, or it will be left on an old grid or duplicated.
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
				// Each delegate is built once per set and reused for both -= and +=. This keeps
				// removal and addition paired by the same method.
				System.Windows.Forms.MouseEventHandler obj = spr80GGA_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler obj2 = spr80GGA_Advance;
				FarPoint.Win.Spread.ChangeEventHandler obj3 = spr80GGA_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler obj4 = spr80GGA_EditChange;
				System.EventHandler obj5 = spr80GGA_Enter;
				System.EventHandler obj6 = spr80GGA_Leave;
				// All six are removed from the previous grid before the field changes, so a
				// replaced grid raises nothing into this form.
				if (_spr80GGA != null)
				{
					_spr80GGA.MouseDown -= obj;
					_spr80GGA.Advance -= obj2;
					_spr80GGA.Change -= obj3;
					_spr80GGA.EditChange -= obj4;
					_spr80GGA.Enter -= obj5;
					_spr80GGA.Leave -= obj6;
				}
				_spr80GGA = value;
				if (_spr80GGA != null)
				{
					_spr80GGA.MouseDown += obj;
					_spr80GGA.Advance += obj2;
					_spr80GGA.Change += obj3;
					_spr80GGA.EditChange += obj4;
					_spr80GGA.Enter += obj5;
					_spr80GGA.Leave += obj6;
				}
			}
		}

		/// <summary>
		/// The sheet reference is stored as is; it carries no events here.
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

		/// <summary>
		/// The setter wires the same six events as spr80GGA, listed in a different order. Order
		/// does not matter across events, because each event keeps its own handler list.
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
				FarPoint.Win.Spread.ChangeEventHandler obj = spr80RA_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = spr80RA_EditChange;
				System.Windows.Forms.MouseEventHandler obj3 = spr80RA_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler obj4 = spr80RA_Advance;
				System.EventHandler obj5 = spr80RA_Enter;
				System.EventHandler obj6 = spr80RA_Leave;
				// The detach step mirrors the attach step one for one. A mismatch would leave a
				// stale subscription on the old grid.
				if (_spr80RA != null)
				{
					_spr80RA.Change -= obj;
					_spr80RA.EditChange -= obj2;
					_spr80RA.MouseDown -= obj3;
					_spr80RA.Advance -= obj4;
					_spr80RA.Enter -= obj5;
					_spr80RA.Leave -= obj6;
				}
				_spr80RA = value;
				if (_spr80RA != null)
				{
					_spr80RA.Change += obj;
					_spr80RA.EditChange += obj2;
					_spr80RA.MouseDown += obj3;
					_spr80RA.Advance += obj4;
					_spr80RA.Enter += obj5;
					_spr80RA.Leave += obj6;
				}
			}
		}

		/// <summary>
		/// This is a plain sheet accessor.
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
		/// None of the four boxes beside spr80RA wire any events.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80RAOthMode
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

		internal virtual System.Windows.Forms.TextBox txt80RACash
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

		internal virtual System.Windows.Forms.TextBox txt80RAEligibleDon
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

		internal virtual System.Windows.Forms.TextBox txt80RADonation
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

		internal virtual System.Windows.Forms.Label Label412
		{
			get
			{
				return _Label412;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label412 = value;
			}
		}

		/// <summary>
		/// The setter moves four handlers: Enter, Leave, MouseDown and Advance. It wires no Change
		/// or EditChange, so edits in this grid reach no handler through this property.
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
				System.EventHandler obj = sprEIagri_Enter;
				// The Leave subscription uses sprEIagri6A_Leave, whose name does not follow the
				// grid's own name. Keep this reference in step with that method if it is renamed.
				System.EventHandler obj2 = sprEIagri6A_Leave;
				System.Windows.Forms.MouseEventHandler obj3 = sprEIagri_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler obj4 = sprEIagri_Advance;
				if (_sprEIagri != null)
				{
					_sprEIagri.Enter -= obj;
					_sprEIagri.Leave -= obj2;
					_sprEIagri.MouseDown -= obj3;
					_sprEIagri.Advance -= obj4;
				}
				// The field is replaced only between the full detach and the full attach, so at no
				// point are both grids subscribed.
				_sprEIagri = value;
				if (_sprEIagri != null)
				{
					_sprEIagri.Enter += obj;
					_sprEIagri.Leave += obj2;
					_sprEIagri.MouseDown += obj3;
					_sprEIagri.Advance += obj4;
				}
			}
		}

		/// <summary>
		/// This is a plain sheet accessor.
		/// </summary>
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

		internal virtual System.Windows.Forms.Label Label188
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
		/// The setter wires txtGrossAgri_TextChanged, the same method txtExemptPass uses. A change
		/// in either box calls it.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtExemptDTAA
		{
			get
			{
				return _txtExemptDTAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The handler reference is rebuilt on each set, and equality by target and method
				// lets -= remove the one added earlier.
				System.EventHandler obj = txtGrossAgri_TextChanged;
				if (_txtExemptDTAA != null)
				{
					_txtExemptDTAA.TextChanged -= obj;
				}
				_txtExemptDTAA = value;
				if (_txtExemptDTAA != null)
				{
					_txtExemptDTAA.TextChanged += obj;
				}
			}
		}

		/// <summary>
		/// The setter moves five handlers: Change, ComboCloseUp, MouseDown, Advance and EditChange.
		/// Unlike the other grids, it has no Enter or Leave wiring.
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
				FarPoint.Win.Spread.ChangeEventHandler obj = sprEmtDTAA_Change;
				// ComboCloseUp and EditChange take the same delegate type but point at different
				// methods, so each removes only its own subscription.
				FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprEmtDTAA_ComboCloseUp;
				System.Windows.Forms.MouseEventHandler obj3 = sprEmtDTAA_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler obj4 = sprEmtDTAA_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler obj5 = sprEmtDTAA_EditChange;
				// All five are detached from the old grid before the swap.
				if (_sprEmtDTAA != null)
				{
					_sprEmtDTAA.Change -= obj;
					_sprEmtDTAA.ComboCloseUp -= obj2;
					_sprEmtDTAA.MouseDown -= obj3;
					_sprEmtDTAA.Advance -= obj4;
					_sprEmtDTAA.EditChange -= obj5;
				}
				_sprEmtDTAA = value;
				if (_sprEmtDTAA != null)
				{
					_sprEmtDTAA.Change += obj;
					_sprEmtDTAA.ComboCloseUp += obj2;
					_sprEmtDTAA.MouseDown += obj3;
					_sprEmtDTAA.Advance += obj4;
					_sprEmtDTAA.EditChange += obj5;
				}
			}
		}

		/// <summary>
		/// This is a plain sheet accessor.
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

		internal virtual System.Windows.Forms.Label Label413
		{
			get
			{
				return _Label413;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label413 = value;
			}
		}

		/// <summary>
		/// This second exemption box shares txtGrossAgri_TextChanged with txtExemptDTAA. Any
		/// per-box logic in that handler can only come from the sender argument.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtExemptPass
		{
			get
			{
				return _txtExemptPass;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The same detach, store and attach order applies: assigning null unhooks the box,
				// and assigning the same box again leaves one subscription.
				System.EventHandler obj = txtGrossAgri_TextChanged;
				if (_txtExemptPass != null)
				{
					_txtExemptPass.TextChanged -= obj;
				}
				_txtExemptPass = value;
				if (_txtExemptPass != null)
				{
					_txtExemptPass.TextChanged += obj;
				}
			}
		}
	}
}
