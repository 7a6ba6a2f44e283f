/*
 * Exposes the form's controls as virtual properties, each backed by a private field, so the rest
 * of the partial class reaches every label, text box, combo box, tab page, sheet view and
 * spreadsheet through one accessor. Every setter is marked Synchronized, so assignments lock on
 * the form instance. For some text boxes and for the three spreadsheet controls, the setter moves
 * event subscriptions from the old control to the new one. It detaches the handler from the
 * control being replaced, stores the new reference, then attaches the handler if the new value is
 * not null. Controls with no handler in their setter are simply stored as given.
 */
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{

		/// <summary>
		/// This is a plain pass-through property. The getter returns the backing field and the
		/// setter stores the value without wiring any events. Every Label, ComboBox, SheetView and
		/// TabPage property in this class has this shape.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label826
		{
			get
			{
				return _Label826;
			}
			// Synchronized makes the setter hold a lock on the form instance while it runs.
			// Because every setter here locks the same object, concurrent assignments to any of
			// these properties run one at a time.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label826 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label827
		{
			get
			{
				return _Label827;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label827 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label820
		{
			get
			{
				return _Label820;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label820 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label821
		{
			get
			{
				return _Label821;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label821 = value;
			}
		}

		/// <summary>
		/// The handler wired here is txtPartB33ix_TextChanged. Text boxes txtPartB33i through
		/// txtPartB33vi all route their TextChanged events into that one method, so editing any of
		/// them runs the same code.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtPartB33ii
		{
			get
			{
				return _txtPartB33ii;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A fresh delegate is built on each call. Removing it below still detaches the one
				// added earlier, because delegates to the same instance method on the same target
				// compare equal.
				EventHandler eventHandler = txtPartB33ix_TextChanged;
				// The handler is detached from the outgoing control first, so a replaced text box
				// no longer calls into this form. The null check covers the first assignment, when
				// no control has been stored yet.
				if (_txtPartB33ii != null)
				{
					_txtPartB33ii.TextChanged -= eventHandler;
				}
				// The field is updated between the two null checks, so the second check tests the
				// incoming value. Assigning null only detaches the handler and leaves the property
				// empty.
				_txtPartB33ii = value;
				if (_txtPartB33ii != null)
				{
					_txtPartB33ii.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// This setter rewires in the same way as txtPartB33ii, using the shared
		/// txtPartB33ix_TextChanged handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtPartB33v
		{
			get
			{
				return _txtPartB33v;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtPartB33ix_TextChanged;
				if (_txtPartB33v != null)
				{
					_txtPartB33v.TextChanged -= eventHandler;
				}
				_txtPartB33v = value;
				if (_txtPartB33v != null)
				{
					_txtPartB33v.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// This setter also feeds txtPartB33ix_TextChanged. Because several boxes share the
		/// handler, the handler can only tell which box changed from its sender argument.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtPartB33vi
		{
			get
			{
				return _txtPartB33vi;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtPartB33ix_TextChanged;
				if (_txtPartB33vi != null)
				{
					_txtPartB33vi.TextChanged -= eventHandler;
				}
				_txtPartB33vi = value;
				if (_txtPartB33vi != null)
				{
					_txtPartB33vi.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPartB33iii
		{
			get
			{
				return _txtPartB33iii;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtPartB33ix_TextChanged;
				if (_txtPartB33iii != null)
				{
					_txtPartB33iii.TextChanged -= eventHandler;
				}
				_txtPartB33iii = value;
				if (_txtPartB33iii != null)
				{
					_txtPartB33iii.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPartB33iv
		{
			get
			{
				return _txtPartB33iv;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtPartB33ix_TextChanged;
				if (_txtPartB33iv != null)
				{
					_txtPartB33iv.TextChanged -= eventHandler;
				}
				_txtPartB33iv = value;
				if (_txtPartB33iv != null)
				{
					_txtPartB33iv.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label814
		{
			get
			{
				return _Label814;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label814 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label815
		{
			get
			{
				return _Label815;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label815 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label816
		{
			get
			{
				return _Label816;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label816 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label817
		{
			get
			{
				return _Label817;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label817 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label818
		{
			get
			{
				return _Label818;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label818 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label819
		{
			get
			{
				return _Label819;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label819 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label594
		{
			get
			{
				return _Label594;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label594 = value;
			}
		}

		/// <summary>
		/// This box joins the same shared TextChanged handler as the other txtPartB33 boxes.
		/// Pointing one box at a different method means changing only the delegate line in its own
		/// setter.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtPartB33i
		{
			get
			{
				return _txtPartB33i;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtPartB33ix_TextChanged;
				if (_txtPartB33i != null)
				{
					_txtPartB33i.TextChanged -= eventHandler;
				}
				_txtPartB33i = value;
				if (_txtPartB33i != null)
				{
					_txtPartB33i.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// txtPartB32 and txtPartB31 share txtPartB35_TextChanged, so a change to either box runs
		/// that handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtPartB32
		{
			get
			{
				return _txtPartB32;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The same detach, store and attach order applies here. If that order were
				// dropped, the old box would keep raising txtPartB35_TextChanged after being
				// replaced.
				EventHandler eventHandler = txtPartB35_TextChanged;
				if (_txtPartB32 != null)
				{
					_txtPartB32.TextChanged -= eventHandler;
				}
				_txtPartB32 = value;
				if (_txtPartB32 != null)
				{
					_txtPartB32.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPartB31
		{
			get
			{
				return _txtPartB31;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtPartB35_TextChanged;
				if (_txtPartB31 != null)
				{
					_txtPartB31.TextChanged -= eventHandler;
				}
				_txtPartB31 = value;
				if (_txtPartB31 != null)
				{
					_txtPartB31.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label595
		{
			get
			{
				return _Label595;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label595 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label667
		{
			get
			{
				return _Label667;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label667 = value;
			}
		}

		/// <summary>
		/// The four cboPartB3I combo boxes are stored without any event wiring. Selection changes
		/// on them run nothing that these setters set up.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboPartB3Ia
		{
			get
			{
				return _cboPartB3Ia;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboPartB3Ia = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboPartB3Ib
		{
			get
			{
				return _cboPartB3Ib;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboPartB3Ib = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboPartB3Ic
		{
			get
			{
				return _cboPartB3Ic;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboPartB3Ic = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboPartB3Id
		{
			get
			{
				return _cboPartB3Id;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboPartB3Id = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label775
		{
			get
			{
				return _Label775;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label775 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label809
		{
			get
			{
				return _Label809;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label809 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label813
		{
			get
			{
				return _Label813;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label813 = value;
			}
		}

		/// <summary>
		/// Unlike the PartB text boxes above, this one is stored plainly. No TextChanged handler is
		/// attached, so writing to this box runs no handler wired in this class.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTaxIncChargUs115BBI
		{
			get
			{
				return _txtTaxIncChargUs115BBI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxIncChargUs115BBI = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label856
		{
			get
			{
				return _Label856;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label856 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtCGC3
		{
			get
			{
				return _txtCGC3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCGC3 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label763
		{
			get
			{
				return _Label763;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label763 = value;
			}
		}

		/// <summary>
		/// This text box carries two handlers on the same TextChanged event.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtCGC2
		{
			get
			{
				return _txtCGC2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Subscription order matters here. An event runs its handlers in the order they
				// were added, so txtTotalCG_TextChanged runs before txtCGC2_TextChanged on each
				// change.
				EventHandler eventHandler = txtTotalCG_TextChanged;
				EventHandler eventHandler1 = txtCGC2_TextChanged;
				// Both handlers are removed together so the outgoing box is left with neither.
				// Removing only one would leave the old box still firing the other.
				if (_txtCGC2 != null)
				{
					_txtCGC2.TextChanged -= eventHandler;
					_txtCGC2.TextChanged -= eventHandler1;
				}
				_txtCGC2 = value;
				// The second null check tests the new value. Assigning null leaves txtCGC2 with no
				// handlers and an empty property.
				if (_txtCGC2 != null)
				{
					_txtCGC2.TextChanged += eventHandler;
					_txtCGC2.TextChanged += eventHandler1;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label760
		{
			get
			{
				return _Label760;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label760 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label857
		{
			get
			{
				return _Label857;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label857 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label767
		{
			get
			{
				return _Label767;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label767 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label766
		{
			get
			{
				return _Label766;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label766 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage29
		{
			get
			{
				return _TabPage29;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage29 = value;
			}
		}

		/// <summary>
		/// Change events from this spreadsheet are routed to spr115BBI_Change, using the same
		/// detach-then-attach order as the text boxes.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr115BBI
		{
			get
			{
				return _spr115BBI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = spr115BBI_Change;
				if (_spr115BBI != null)
				{
					_spr115BBI.Change -= changeEventHandler;
				}
				_spr115BBI = value;
				if (_spr115BBI != null)
				{
					_spr115BBI.Change += changeEventHandler;
				}
			}
		}

		/// <summary>
		/// The sheet view is held in its own field rather than read from the spreadsheet.
		/// Reassigning spr115BBI therefore does not update this property, so both must be assigned
		/// to stay consistent.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr115BBI_Sheet1
		{
			get
			{
				return _spr115BBI_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr115BBI_Sheet1 = value;
			}
		}

		/// <summary>
		/// This setter wires two FarPoint events, Change and Advance, to their own handlers. Both
		/// are detached from the old spreadsheet and attached to the new one as a pair.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread SprScheduleR
		{
			get
			{
				return _SprScheduleR;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The Change and Advance handlers are separate delegates. Dropping either the
				// removal or the addition for one of them would leave that event wired to a stale
				// control, or never wired to the new one.
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = SprScheduleR_Change;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = SprScheduleR_Advance;
				if (_SprScheduleR != null)
				{
					_SprScheduleR.Change -= changeEventHandler;
					_SprScheduleR.Advance -= advanceEventHandler;
				}
				_SprScheduleR = value;
				if (_SprScheduleR != null)
				{
					_SprScheduleR.Change += changeEventHandler;
					_SprScheduleR.Advance += advanceEventHandler;
				}
			}
		}

		/// <summary>
		/// This sheet view is stored independently of SprScheduleR, with no event wiring.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView SprScheduleR_Sheet1
		{
			get
			{
				return _SprScheduleR_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SprScheduleR_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label859
		{
			get
			{
				return _Label859;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label859 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label858
		{
			get
			{
				return _Label858;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label858 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label66
		{
			get
			{
				return _Label66;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label66 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label25
		{
			get
			{
				return _Label25;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label25 = value;
			}
		}

		/// <summary>
		/// txtTotAmtDepositedBack2, txtAmtTaxed and txtA2TotInvestment_11_5 are stored without
		/// handlers. Changes to their text trigger nothing from these setters.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotAmtDepositedBack2
		{
			get
			{
				return _txtTotAmtDepositedBack2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotAmtDepositedBack2 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAmtTaxed
		{
			get
			{
				return _txtAmtTaxed;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAmtTaxed = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtA2TotInvestment_11_5
		{
			get
			{
				return _txtA2TotInvestment_11_5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtA2TotInvestment_11_5 = value;
			}
		}

		/// <summary>
		/// This spreadsheet uses the same pattern as SprScheduleR. Change goes to
		/// sprScheduleD_Change and Advance goes to sprScheduleD_Advance, both moved as a pair when
		/// the control is replaced.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprScheduleD
		{
			get
			{
				return _sprScheduleD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Both delegates are built before the null checks, so the same pair is used for
				// removal from the old control and for attachment to the new one.
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprScheduleD_Change;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprScheduleD_Advance;
				if (_sprScheduleD != null)
				{
					_sprScheduleD.Change -= changeEventHandler;
					_sprScheduleD.Advance -= advanceEventHandler;
				}
				_sprScheduleD = value;
				if (_sprScheduleD != null)
				{
					_sprScheduleD.Change += changeEventHandler;
					_sprScheduleD.Advance += advanceEventHandler;
				}
			}
		}

		/// <summary>
		/// This sheet view is independent of sprScheduleD. Replacing the spreadsheet leaves this
		/// field unchanged.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprScheduleD_Sheet1
		{
			get
			{
				return _sprScheduleD_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprScheduleD_Sheet1 = value;
			}
		}

		/// <summary>
		/// The four cboIE2IncomeFrom combo boxes are plain storage with no event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromOS
		{
			get
			{
				return _cboIE2IncomeFromOS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboIE2IncomeFromOS = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromCG
		{
			get
			{
				return _cboIE2IncomeFromCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboIE2IncomeFromCG = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromBP
		{
			get
			{
				return _cboIE2IncomeFromBP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboIE2IncomeFromBP = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromHP
		{
			get
			{
				return _cboIE2IncomeFromHP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboIE2IncomeFromHP = value;
			}
		}

		/// <summary>
		/// txtTotDA and txtTotIA have no handler here, so nothing in these setters reacts to their
		/// text changing.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotDA
		{
			get
			{
				return _txtTotDA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotDA = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotIA
		{
			get
			{
				return _txtTotIA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotIA = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label747
		{
			get
			{
				return _Label747;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label747 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label746
		{
			get
			{
				return _Label746;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label746 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label745
		{
			get
			{
				return _Label745;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label745 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label711
		{
			get
			{
				return _Label711;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label711 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label675
		{
			get
			{
				return _Label675;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label675 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label674
		{
			get
			{
				return _Label674;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label674 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label673
		{
			get
			{
				return _Label673;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label673 = value;
			}
		}

		/// <summary>
		/// This is the last of the plain label properties. Like the others, it can be reassigned or
		/// set to null without affecting any event subscription.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label670
		{
			get
			{
				return _Label670;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label670 = value;
			}
		}
	}
}
