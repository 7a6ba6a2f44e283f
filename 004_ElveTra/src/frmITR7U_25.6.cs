/*
 * Holds one form section's controls in private fields, each reached through an internal virtual
 * property of the same name without the leading underscore. For text boxes and grids, the property
 * setter moves the form's event handlers from the control it held to the one it is given, so only
 * the control currently assigned raises TextChanged, Change, Advance or MouseDown into the form.
 * Several text boxes share one handler, so an edit in any of them runs the same routine. Label and
 * sheet view setters only store the reference. Every setter is synchronized on the form instance,
 * while getters read the field without locking.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR7U_25 : Form
	{
		/// <summary>
		/// Backing field for txtDepreciationSec57, tied to that property by the attribute. Assign
		/// through the property so the TextChanged handler moves with the control; writing the
		/// field directly skips the detach and attach steps and leaves the subscriptions as they
		/// were.
		/// </summary>
		[AccessedThroughProperty("txtDepreciationSec57")]
		private TextBox _txtDepreciationSec57;

		[AccessedThroughProperty("txtExpensesSec57")]
		private TextBox _txtExpensesSec57;

		/// <summary>
		/// Label fields have no events wired in their properties, so the property setter does
		/// nothing more than store the reference here.
		/// </summary>
		[AccessedThroughProperty("Label731")]
		private Label _Label731;

		[AccessedThroughProperty("Label732")]
		private Label _Label732;

		[AccessedThroughProperty("Label733")]
		private Label _Label733;

		[AccessedThroughProperty("Label734")]
		private Label _Label734;

		[AccessedThroughProperty("txtDTAA")]
		private TextBox _txtDTAA;

		[AccessedThroughProperty("Label556")]
		private Label _Label556;

		[AccessedThroughProperty("Label557")]
		private Label _Label557;

		[AccessedThroughProperty("txtOS_SI_PassIncome")]
		private TextBox _txtOS_SI_PassIncome;

		[AccessedThroughProperty("txtOS69D")]
		private TextBox _txtOS69D;

		[AccessedThroughProperty("txtOSTotSI")]
		private TextBox _txtOSTotSI;

		[AccessedThroughProperty("txtOS68")]
		private TextBox _txtOS68;

		[AccessedThroughProperty("txtOS69")]
		private TextBox _txtOS69;

		[AccessedThroughProperty("txtOS69A")]
		private TextBox _txtOS69A;

		[AccessedThroughProperty("txtOS69B")]
		private TextBox _txtOS69B;

		[AccessedThroughProperty("txtOS69C")]
		private TextBox _txtOS69C;

		[AccessedThroughProperty("txtOSTot115BBE")]
		private TextBox _txtOSTot115BBE;

		[AccessedThroughProperty("Label558")]
		private Label _Label558;

		/// <summary>
		/// Grid whose Change, Advance and MouseDown events are wired by the sprOSSI setter; the
		/// sheet view in the next field is stored separately, and no link between the two is made
		/// in this code.
		/// </summary>
		[AccessedThroughProperty("sprOSSI")]
		private FpSpread _sprOSSI;

		[AccessedThroughProperty("sprOSSI_Sheet1")]
		private SheetView _sprOSSI_Sheet1;

		[AccessedThroughProperty("Label682")]
		private Label _Label682;

		[AccessedThroughProperty("Label683")]
		private Label _Label683;

		[AccessedThroughProperty("Label684")]
		private Label _Label684;

		[AccessedThroughProperty("Label685")]
		private Label _Label685;

		[AccessedThroughProperty("Label692")]
		private Label _Label692;

		[AccessedThroughProperty("Label693")]
		private Label _Label693;

		[AccessedThroughProperty("Label694")]
		private Label _Label694;

		[AccessedThroughProperty("Label695")]
		private Label _Label695;

		[AccessedThroughProperty("txtIncChrgAtSpecialRate")]
		private TextBox _txtIncChrgAtSpecialRate;

		[AccessedThroughProperty("txtWinningFromLotteries")]
		private TextBox _txtWinningFromLotteries;

		[AccessedThroughProperty("Label696")]
		private Label _Label696;

		[AccessedThroughProperty("Label700")]
		private Label _Label700;

		[AccessedThroughProperty("sprOS2")]
		private FpSpread _sprOS2;

		[AccessedThroughProperty("sprOS2_Sheet1")]
		private SheetView _sprOS2_Sheet1;

		[AccessedThroughProperty("Label701")]
		private Label _Label701;

		[AccessedThroughProperty("txtOtherGrossIncome")]
		private TextBox _txtOtherGrossIncome;

		[AccessedThroughProperty("Label539")]
		private Label _Label539;

		[AccessedThroughProperty("Label540")]
		private Label _Label540;

		[AccessedThroughProperty("txtOSOthers")]
		private TextBox _txtOSOthers;

		[AccessedThroughProperty("Label541")]
		private Label _Label541;

		[AccessedThroughProperty("sprOSOther")]
		private FpSpread _sprOSOther;

		[AccessedThroughProperty("sprOSOther_Sheet1")]
		private SheetView _sprOSOther_Sheet1;

		/// <summary>
		/// The five 562x text boxes below all feed one handler,
		/// txtOSaggrtvaluewithoutcons562x_TextChanged, including the box that handler is named
		/// after.
		/// </summary>
		[AccessedThroughProperty("txtanyotherpropinadeqcons562x")]
		private TextBox _txtanyotherpropinadeqcons562x;

		[AccessedThroughProperty("txtanyotherpropwithoutcons562x")]
		private TextBox _txtanyotherpropwithoutcons562x;

		[AccessedThroughProperty("txtimmovpropinadeqcons562x")]
		private TextBox _txtimmovpropinadeqcons562x;

		[AccessedThroughProperty("txtimmovpropwithoutcons562x")]
		private TextBox _txtimmovpropwithoutcons562x;

		[AccessedThroughProperty("txtOSaggrtvaluewithoutcons562x")]
		private TextBox _txtOSaggrtvaluewithoutcons562x;

		[AccessedThroughProperty("Label542")]
		private Label _Label542;

		[AccessedThroughProperty("Label545")]
		private Label _Label545;

		[AccessedThroughProperty("Label546")]
		private Label _Label546;

		[AccessedThroughProperty("Label547")]
		private Label _Label547;

		[AccessedThroughProperty("Label548")]
		private Label _Label548;

		/// <summary>
		/// The setter ties this box's TextChanged to txtExpensesSec57_TextChanged, the handler the
		/// expenses box also uses, so editing either box runs one shared routine.
		/// </summary>
		internal virtual TextBox txtDepreciationSec57
		{
			get
			{
				return this._txtDepreciationSec57;
			}
			// Synchronized makes the setter lock on the form instance, so two assignments at once
			// cannot interleave the detach, store and attach steps; the getter takes no lock.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A new delegate is built on each call, yet removal still matches the one added
				// earlier, because delegates compare equal when they name the same method on the
				// same target.
				EventHandler value2 = txtExpensesSec57_TextChanged;
				// The old control is read before the field is overwritten so the handler can be
				// taken off it; without this the replaced box would keep calling into the form.
				TextBox txtDepreciationSec = this._txtDepreciationSec57;
				if (txtDepreciationSec != null)
				{
					txtDepreciationSec.TextChanged -= value2;
				}
				// Reassigning the same box detaches and then reattaches, leaving one subscription
				// rather than two; assigning null empties the field and leaves no box subscribed.
				this._txtDepreciationSec57 = value;
				txtDepreciationSec = this._txtDepreciationSec57;
				// The null check lets the property accept null without throwing when it tries to
				// subscribe.
				if (txtDepreciationSec != null)
				{
					txtDepreciationSec.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Same detach, store, attach sequence as txtDepreciationSec57, with the same shared
		/// handler; a change to either box's Text triggers txtExpensesSec57_TextChanged.
		/// </summary>
		internal virtual TextBox txtExpensesSec57
		{
			get
			{
				return this._txtExpensesSec57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtExpensesSec57_TextChanged;
				TextBox txtExpensesSec = this._txtExpensesSec57;
				if (txtExpensesSec != null)
				{
					txtExpensesSec.TextChanged -= value2;
				}
				this._txtExpensesSec57 = value;
				txtExpensesSec = this._txtExpensesSec57;
				if (txtExpensesSec != null)
				{
					txtExpensesSec.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Label properties only store the reference, so replacing a label changes no handler
		/// subscriptions.
		/// </summary>
		internal virtual Label Label731
		{
			get
			{
				return this._Label731;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label731 = value;
			}
		}

		internal virtual Label Label732
		{
			get
			{
				return this._Label732;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label732 = value;
			}
		}

		internal virtual Label Label733
		{
			get
			{
				return this._Label733;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label733 = value;
			}
		}

		internal virtual Label Label734
		{
			get
			{
				return this._Label734;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label734 = value;
			}
		}

		/// <summary>
		/// txtDTAA is one of five boxes, with txtOS_SI_PassIncome, txtOSTot115BBE,
		/// txtIncChrgAtSpecialRate and txtWinningFromLotteries, whose TextChanged goes to
		/// txtWinningFromLotteries_TextChanged; any change to their Text, not only typing, raises
		/// it.
		/// </summary>
		internal virtual TextBox txtDTAA
		{
			get
			{
				return this._txtDTAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtWinningFromLotteries_TextChanged;
				// The local reuses the property's name, so inside this setter txtDTAA means the
				// local control and not the property.
				TextBox txtDTAA = this._txtDTAA;
				if (txtDTAA != null)
				{
					txtDTAA.TextChanged -= value2;
				}
				this._txtDTAA = value;
				txtDTAA = this._txtDTAA;
				if (txtDTAA != null)
				{
					txtDTAA.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label556
		{
			get
			{
				return this._Label556;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label556 = value;
			}
		}

		internal virtual Label Label557
		{
			get
			{
				return this._Label557;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label557 = value;
			}
		}

		/// <summary>
		/// Wired to the same handler as txtDTAA; once this setter replaces the box, the old
		/// instance no longer notifies that handler.
		/// </summary>
		internal virtual TextBox txtOS_SI_PassIncome
		{
			get
			{
				return this._txtOS_SI_PassIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtWinningFromLotteries_TextChanged;
				TextBox txtOS_SI_PassIncome = this._txtOS_SI_PassIncome;
				if (txtOS_SI_PassIncome != null)
				{
					txtOS_SI_PassIncome.TextChanged -= value2;
				}
				this._txtOS_SI_PassIncome = value;
				txtOS_SI_PassIncome = this._txtOS_SI_PassIncome;
				if (txtOS_SI_PassIncome != null)
				{
					txtOS_SI_PassIncome.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// txtOS69D, txtOS68, txtOS69, txtOS69A, txtOS69B and txtOS69C, six boxes in all, share
		/// txtOS68_TextChanged, so a change in any one of them runs the same routine.
		/// </summary>
		internal virtual TextBox txtOS69D
		{
			get
			{
				return this._txtOS69D;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOS68_TextChanged;
				TextBox txtOS69D = this._txtOS69D;
				if (txtOS69D != null)
				{
					txtOS69D.TextChanged -= value2;
				}
				this._txtOS69D = value;
				txtOS69D = this._txtOS69D;
				if (txtOS69D != null)
				{
					txtOS69D.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// txtOSTotSI is the only box here wired to txtIncomeFrmOthSrc_TextChanged, a handler whose
		/// name does not match this property; go by the wiring, not the name, when tracing which
		/// routine runs.
		/// </summary>
		internal virtual TextBox txtOSTotSI
		{
			get
			{
				return this._txtOSTotSI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtIncomeFrmOthSrc_TextChanged;
				TextBox txtOSTotSI = this._txtOSTotSI;
				if (txtOSTotSI != null)
				{
					txtOSTotSI.TextChanged -= value2;
				}
				this._txtOSTotSI = value;
				txtOSTotSI = this._txtOSTotSI;
				if (txtOSTotSI != null)
				{
					txtOSTotSI.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The box whose name the shared handler carries; it follows the same pattern as the other
		/// five boxes wired to txtOS68_TextChanged.
		/// </summary>
		internal virtual TextBox txtOS68
		{
			get
			{
				return this._txtOS68;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOS68_TextChanged;
				// The local is named txtOS here and in the txtOS69 setter; each setter has its own
				// local, so the shared name does not mix them up.
				TextBox txtOS = this._txtOS68;
				if (txtOS != null)
				{
					txtOS.TextChanged -= value2;
				}
				this._txtOS68 = value;
				txtOS = this._txtOS68;
				if (txtOS != null)
				{
					txtOS.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Shares txtOS68_TextChanged with the other five boxes in its group.
		/// </summary>
		internal virtual TextBox txtOS69
		{
			get
			{
				return this._txtOS69;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOS68_TextChanged;
				TextBox txtOS = this._txtOS69;
				if (txtOS != null)
				{
					txtOS.TextChanged -= value2;
				}
				this._txtOS69 = value;
				txtOS = this._txtOS69;
				if (txtOS != null)
				{
					txtOS.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Another of the six boxes on txtOS68_TextChanged; replacing it moves that subscription to
		/// the new box.
		/// </summary>
		internal virtual TextBox txtOS69A
		{
			get
			{
				return this._txtOS69A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOS68_TextChanged;
				TextBox txtOS69A = this._txtOS69A;
				if (txtOS69A != null)
				{
					txtOS69A.TextChanged -= value2;
				}
				this._txtOS69A = value;
				txtOS69A = this._txtOS69A;
				if (txtOS69A != null)
				{
					txtOS69A.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Same shared handler as txtOS68; a null assignment only unsubscribes the old box.
		/// </summary>
		internal virtual TextBox txtOS69B
		{
			get
			{
				return this._txtOS69B;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOS68_TextChanged;
				TextBox txtOS69B = this._txtOS69B;
				if (txtOS69B != null)
				{
					txtOS69B.TextChanged -= value2;
				}
				this._txtOS69B = value;
				txtOS69B = this._txtOS69B;
				if (txtOS69B != null)
				{
					txtOS69B.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Last of the six boxes wired to txtOS68_TextChanged.
		/// </summary>
		internal virtual TextBox txtOS69C
		{
			get
			{
				return this._txtOS69C;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOS68_TextChanged;
				TextBox txtOS69C = this._txtOS69C;
				if (txtOS69C != null)
				{
					txtOS69C.TextChanged -= value2;
				}
				this._txtOS69C = value;
				txtOS69C = this._txtOS69C;
				if (txtOS69C != null)
				{
					txtOS69C.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Wired to txtWinningFromLotteries_TextChanged, like txtDTAA and the other boxes in that
		/// group.
		/// </summary>
		internal virtual TextBox txtOSTot115BBE
		{
			get
			{
				return this._txtOSTot115BBE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtWinningFromLotteries_TextChanged;
				TextBox txtOSTot115BBE = this._txtOSTot115BBE;
				if (txtOSTot115BBE != null)
				{
					txtOSTot115BBE.TextChanged -= value2;
				}
				this._txtOSTot115BBE = value;
				txtOSTot115BBE = this._txtOSTot115BBE;
				if (txtOSTot115BBE != null)
				{
					txtOSTot115BBE.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Stores the label reference only.
		/// </summary>
		internal virtual Label Label558
		{
			get
			{
				return this._Label558;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label558 = value;
			}
		}

		/// <summary>
		/// Grid property that wires three events: Change to sprOSSI_Change, Advance to
		/// sprOSSI_Advance and MouseDown to sprOSSI_MouseDown.
		/// </summary>
		internal virtual FpSpread sprOSSI
		{
			get
			{
				return this._sprOSSI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// All three delegates are built first so the removal and the adding steps use the
				// same set, handled in the same order: Change, Advance, MouseDown.
				ChangeEventHandler value2 = sprOSSI_Change;
				AdvanceEventHandler value3 = sprOSSI_Advance;
				// MouseDown uses the Windows Forms MouseEventHandler, while Change and Advance use
				// the grid library's own delegate types.
				MouseEventHandler value4 = sprOSSI_MouseDown;
				FpSpread spSpread = this._sprOSSI;
				// When the grid is replaced, all three handlers leave the old grid together, so it
				// cannot raise any of them afterward.
				if (spSpread != null)
				{
					spSpread.Change -= value2;
					spSpread.Advance -= value3;
					spSpread.MouseDown -= value4;
				}
				this._sprOSSI = value;
				spSpread = this._sprOSSI;
				if (spSpread != null)
				{
					spSpread.Change += value2;
					spSpread.Advance += value3;
					spSpread.MouseDown += value4;
				}
			}
		}

		/// <summary>
		/// Sheet view properties only store the reference; nothing here checks that the sheet
		/// belongs to sprOSSI.
		/// </summary>
		internal virtual SheetView sprOSSI_Sheet1
		{
			get
			{
				return this._sprOSSI_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprOSSI_Sheet1 = value;
			}
		}

		/// <summary>
		/// Label properties from here to Label695 only store their references.
		/// </summary>
		internal virtual Label Label682
		{
			get
			{
				return this._Label682;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label682 = value;
			}
		}

		internal virtual Label Label683
		{
			get
			{
				return this._Label683;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label683 = value;
			}
		}

		internal virtual Label Label684
		{
			get
			{
				return this._Label684;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label684 = value;
			}
		}

		internal virtual Label Label685
		{
			get
			{
				return this._Label685;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label685 = value;
			}
		}

		internal virtual Label Label692
		{
			get
			{
				return this._Label692;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label692 = value;
			}
		}

		internal virtual Label Label693
		{
			get
			{
				return this._Label693;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label693 = value;
			}
		}

		internal virtual Label Label694
		{
			get
			{
				return this._Label694;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label694 = value;
			}
		}

		internal virtual Label Label695
		{
			get
			{
				return this._Label695;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label695 = value;
			}
		}

		/// <summary>
		/// One of the five boxes on txtWinningFromLotteries_TextChanged; its edits run the same
		/// routine as the lotteries box.
		/// </summary>
		internal virtual TextBox txtIncChrgAtSpecialRate
		{
			get
			{
				return this._txtIncChrgAtSpecialRate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtWinningFromLotteries_TextChanged;
				TextBox txtIncChrgAtSpecialRate = this._txtIncChrgAtSpecialRate;
				if (txtIncChrgAtSpecialRate != null)
				{
					txtIncChrgAtSpecialRate.TextChanged -= value2;
				}
				this._txtIncChrgAtSpecialRate = value;
				txtIncChrgAtSpecialRate = this._txtIncChrgAtSpecialRate;
				if (txtIncChrgAtSpecialRate != null)
				{
					txtIncChrgAtSpecialRate.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The box the shared handler is named after; it follows the same pattern as the other four
		/// boxes wired to it.
		/// </summary>
		internal virtual TextBox txtWinningFromLotteries
		{
			get
			{
				return this._txtWinningFromLotteries;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtWinningFromLotteries_TextChanged;
				TextBox txtWinningFromLotteries = this._txtWinningFromLotteries;
				if (txtWinningFromLotteries != null)
				{
					txtWinningFromLotteries.TextChanged -= value2;
				}
				this._txtWinningFromLotteries = value;
				txtWinningFromLotteries = this._txtWinningFromLotteries;
				if (txtWinningFromLotteries != null)
				{
					txtWinningFromLotteries.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Stores the label reference only; no events.
		/// </summary>
		internal virtual Label Label696
		{
			get
			{
				return this._Label696;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label696 = value;
			}
		}

		internal virtual Label Label700
		{
			get
			{
				return this._Label700;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label700 = value;
			}
		}

		/// <summary>
		/// sprOS2 wires only Change and MouseDown; unlike sprOSSI and sprOSOther it has no Advance
		/// handler.
		/// </summary>
		internal virtual FpSpread sprOS2
		{
			get
			{
				return this._sprOS2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Both delegates are built before the old grid is touched, so the same pair is
				// removed from it and added to the new one.
				ChangeEventHandler value2 = sprOS2_Change;
				MouseEventHandler value3 = sprOS2_MouseDown;
				FpSpread spSpread = this._sprOS2;
				if (spSpread != null)
				{
					spSpread.Change -= value2;
					spSpread.MouseDown -= value3;
				}
				this._sprOS2 = value;
				spSpread = this._sprOS2;
				if (spSpread != null)
				{
					spSpread.Change += value2;
					spSpread.MouseDown += value3;
				}
			}
		}

		/// <summary>
		/// Stores the sheet view only; no link to sprOS2 is made here.
		/// </summary>
		internal virtual SheetView sprOS2_Sheet1
		{
			get
			{
				return this._sprOS2_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprOS2_Sheet1 = value;
			}
		}

		/// <summary>
		/// Stores the label reference only.
		/// </summary>
		internal virtual Label Label701
		{
			get
			{
				return this._Label701;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label701 = value;
			}
		}

		/// <summary>
		/// The only box here on txtOtherGrossIncome_TextChanged, so that handler runs just for
		/// edits to this box.
		/// </summary>
		internal virtual TextBox txtOtherGrossIncome
		{
			get
			{
				return this._txtOtherGrossIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOtherGrossIncome_TextChanged;
				TextBox txtOtherGrossIncome = this._txtOtherGrossIncome;
				if (txtOtherGrossIncome != null)
				{
					txtOtherGrossIncome.TextChanged -= value2;
				}
				this._txtOtherGrossIncome = value;
				txtOtherGrossIncome = this._txtOtherGrossIncome;
				if (txtOtherGrossIncome != null)
				{
					txtOtherGrossIncome.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Label properties here only store their references.
		/// </summary>
		internal virtual Label Label539
		{
			get
			{
				return this._Label539;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label539 = value;
			}
		}

		internal virtual Label Label540
		{
			get
			{
				return this._Label540;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label540 = value;
			}
		}

		/// <summary>
		/// Wired to txtDividendsIncome_TextChanged, a handler named after a different box, so the
		/// property name does not tell which routine runs.
		/// </summary>
		internal virtual TextBox txtOSOthers
		{
			get
			{
				return this._txtOSOthers;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtDividendsIncome_TextChanged;
				TextBox txtOSOthers = this._txtOSOthers;
				if (txtOSOthers != null)
				{
					txtOSOthers.TextChanged -= value2;
				}
				this._txtOSOthers = value;
				txtOSOthers = this._txtOSOthers;
				if (txtOSOthers != null)
				{
					txtOSOthers.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Stores the label reference only.
		/// </summary>
		internal virtual Label Label541
		{
			get
			{
				return this._Label541;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label541 = value;
			}
		}

		/// <summary>
		/// sprOSOther wires Change and Advance but no MouseDown, so mouse presses on this grid do
		/// not reach the form through this property.
		/// </summary>
		internal virtual FpSpread sprOSOther
		{
			get
			{
				return this._sprOSOther;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Both delegates are built once and reused for the detach from the old grid and
				// the attach to the new one.
				ChangeEventHandler value2 = sprOSOther_Change;
				AdvanceEventHandler value3 = sprOSOther_Advance;
				FpSpread spSpread = this._sprOSOther;
				if (spSpread != null)
				{
					spSpread.Change -= value2;
					spSpread.Advance -= value3;
				}
				this._sprOSOther = value;
				spSpread = this._sprOSOther;
				if (spSpread != null)
				{
					spSpread.Change += value2;
					spSpread.Advance += value3;
				}
			}
		}

		/// <summary>
		/// Stores the sheet view only; no events are wired.
		/// </summary>
		internal virtual SheetView sprOSOther_Sheet1
		{
			get
			{
				return this._sprOSOther_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprOSOther_Sheet1 = value;
			}
		}

		/// <summary>
		/// First of the five 562x boxes that notify txtOSaggrtvaluewithoutcons562x_TextChanged; an
		/// edit in any of them runs that one routine.
		/// </summary>
		internal virtual TextBox txtanyotherpropinadeqcons562x
		{
			get
			{
				return this._txtanyotherpropinadeqcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
				TextBox txtanyotherpropinadeqcons562x = this._txtanyotherpropinadeqcons562x;
				if (txtanyotherpropinadeqcons562x != null)
				{
					txtanyotherpropinadeqcons562x.TextChanged -= value2;
				}
				this._txtanyotherpropinadeqcons562x = value;
				txtanyotherpropinadeqcons562x = this._txtanyotherpropinadeqcons562x;
				if (txtanyotherpropinadeqcons562x != null)
				{
					txtanyotherpropinadeqcons562x.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Same shared handler as the other 562x boxes; replacing this box moves only its own
		/// subscription.
		/// </summary>
		internal virtual TextBox txtanyotherpropwithoutcons562x
		{
			get
			{
				return this._txtanyotherpropwithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
				TextBox txtanyotherpropwithoutcons562x = this._txtanyotherpropwithoutcons562x;
				if (txtanyotherpropwithoutcons562x != null)
				{
					txtanyotherpropwithoutcons562x.TextChanged -= value2;
				}
				this._txtanyotherpropwithoutcons562x = value;
				txtanyotherpropwithoutcons562x = this._txtanyotherpropwithoutcons562x;
				if (txtanyotherpropwithoutcons562x != null)
				{
					txtanyotherpropwithoutcons562x.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Another 562x box on the shared handler, with the same detach, store, attach order.
		/// </summary>
		internal virtual TextBox txtimmovpropinadeqcons562x
		{
			get
			{
				return this._txtimmovpropinadeqcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
				TextBox txtimmovpropinadeqcons562x = this._txtimmovpropinadeqcons562x;
				if (txtimmovpropinadeqcons562x != null)
				{
					txtimmovpropinadeqcons562x.TextChanged -= value2;
				}
				this._txtimmovpropinadeqcons562x = value;
				txtimmovpropinadeqcons562x = this._txtimmovpropinadeqcons562x;
				if (txtimmovpropinadeqcons562x != null)
				{
					txtimmovpropinadeqcons562x.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Fourth box on txtOSaggrtvaluewithoutcons562x_TextChanged.
		/// </summary>
		internal virtual TextBox txtimmovpropwithoutcons562x
		{
			get
			{
				return this._txtimmovpropwithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
				TextBox txtimmovpropwithoutcons562x = this._txtimmovpropwithoutcons562x;
				if (txtimmovpropwithoutcons562x != null)
				{
					txtimmovpropwithoutcons562x.TextChanged -= value2;
				}
				this._txtimmovpropwithoutcons562x = value;
				txtimmovpropwithoutcons562x = this._txtimmovpropwithoutcons562x;
				if (txtimmovpropwithoutcons562x != null)
				{
					txtimmovpropwithoutcons562x.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// This box is also wired to the handler bearing its name, so if that handler writes this
		/// box's Text, the write raises TextChanged and calls the handler again.
		/// </summary>
		internal virtual TextBox txtOSaggrtvaluewithoutcons562x
		{
			get
			{
				return this._txtOSaggrtvaluewithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
				TextBox txtOSaggrtvaluewithoutcons562x = this._txtOSaggrtvaluewithoutcons562x;
				if (txtOSaggrtvaluewithoutcons562x != null)
				{
					txtOSaggrtvaluewithoutcons562x.TextChanged -= value2;
				}
				this._txtOSaggrtvaluewithoutcons562x = value;
				txtOSaggrtvaluewithoutcons562x = this._txtOSaggrtvaluewithoutcons562x;
				if (txtOSaggrtvaluewithoutcons562x != null)
				{
					txtOSaggrtvaluewithoutcons562x.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Label properties from here to the end only store their references and wire no events.
		/// </summary>
		internal virtual Label Label542
		{
			get
			{
				return this._Label542;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label542 = value;
			}
		}

		internal virtual Label Label545
		{
			get
			{
				return this._Label545;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label545 = value;
			}
		}

		internal virtual Label Label546
		{
			get
			{
				return this._Label546;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label546 = value;
			}
		}

		internal virtual Label Label547
		{
			get
			{
				return this._Label547;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label547 = value;
			}
		}

		/// <summary>
		/// Last label property; like the others, its setter only stores the reference.
		/// </summary>
		internal virtual Label Label548
		{
			get
			{
				return this._Label548;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label548 = value;
			}
		}
	}
}
