/*
 * Wraps the form's controls in properties whose setters move event subscriptions from the previous
 * control to the new one, so that handlers follow whichever instance is assigned. The spreadsheet
 * controls for salary TDS, non-salary TDS, TCS and the four donation grids route Advance, Change,
 * EditChange and MouseDown (and, for two grids, Enter and Leave) to per-grid handlers. The
 * donation text boxes funnel into two shared TextChanged handlers, and the four donation grid
 * sheets raise CellChanged. Every setter detaches from the old instance before storing the new
 * one, then attaches, so reassigning never leaves a control subscribed twice.
 */
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR4_24 : System.Windows.Forms.Form
	{
		#region "Windows Form Designer generated code "
		/// <summary>
		/// Spreadsheet for tax deducted on salary; the getter returns the backing field and the
		/// setter rewires four events from the old grid to the new one.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprTDSOnSalary
		{
			get
			{
				return _sprTDSOnSalary;
			}
			// Synchronized on an instance setter locks on the form object, so concurrent
			// assignments to any synchronized control property of the same form run one at a time.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Delegates are built fresh on every set, yet unsubscribing still works because
				// delegate equality compares target object and method, not reference identity.
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = sprTDSOnSalary_Advance;
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = sprTDSOnSalary_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = sprTDSOnSalary_EditChange;
				MouseEventHandler MouseEventHandler1 = sprTDSOnSalary_MouseDown;
				// Detach first: if the same grid is assigned twice, removing then re-adding keeps
				// exactly one subscription per event instead of two.
				if (_sprTDSOnSalary != null)
				{
					_sprTDSOnSalary.Advance -= AdvanceEventHandler1;
					_sprTDSOnSalary.Change -= ChangeEventHandler1;
					_sprTDSOnSalary.EditChange -= EditorNotifyEventHandler1;
					_sprTDSOnSalary.MouseDown -= MouseEventHandler1;
				}

				// Storing before attaching means handlers that read the property already see the
				// new grid once they are wired.
				_sprTDSOnSalary = value;
				// Assigning null clears the field and leaves the old grid fully unsubscribed, with
				// nothing attached afterwards.
				if (_sprTDSOnSalary != null)
				{
					_sprTDSOnSalary.Advance += AdvanceEventHandler1;
					_sprTDSOnSalary.Change += ChangeEventHandler1;
					_sprTDSOnSalary.EditChange += EditorNotifyEventHandler1;
					_sprTDSOnSalary.MouseDown += MouseEventHandler1;
				}
			}
		}
		/// <summary>
		/// Sheet of the salary grid; plain storage with no event wiring, unlike the donation grid
		/// sheets.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprTDSOnSalary_Sheet1
		{
			get
			{
				return _sprTDSOnSalary_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprTDSOnSalary_Sheet1 = value;
			}
		}
		/// <summary>
		/// Plain text box with no handlers attached by its setter; its value is read or written
		/// elsewhere.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotTaxDeductedFrmSal
		{
			get
			{
				return _txtTotTaxDeductedFrmSal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotTaxDeductedFrmSal = value;
			}
		}
		/// <summary>
		/// Non-salary TDS grid, wired for Change, Advance, EditChange, MouseDown and also Enter and
		/// Leave focus events.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprTDSOnOthThanSal
		{
			get
			{
				return _sprTDSOnOthThanSal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = sprTDSOnOthThanSal_Change;
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = sprTDSOnOthThanSal_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = sprTDSOnOthThanSal_EditChange;
				// Enter and Leave both use the general EventHandler signature, so two separately
				// named delegates are needed to tell them apart.
				EventHandler EventHandler1 = sprTDSOnOthThanSal_Enter;
				EventHandler EventHandler2 = sprTDSOnOthThanSal_Leave;
				MouseEventHandler MouseEventHandler1 = sprTDSOnOthThanSal_MouseDown;
				// Removal order does not matter; each -= only drops the matching handler and is a
				// no-op if it was never added.
				if (_sprTDSOnOthThanSal != null)
				{
					_sprTDSOnOthThanSal.Change -= ChangeEventHandler1;
					_sprTDSOnOthThanSal.Advance -= AdvanceEventHandler1;
					_sprTDSOnOthThanSal.EditChange -= EditorNotifyEventHandler1;
					_sprTDSOnOthThanSal.Enter -= EventHandler1;
					_sprTDSOnOthThanSal.Leave -= EventHandler2;
					_sprTDSOnOthThanSal.MouseDown -= MouseEventHandler1;
				}

				_sprTDSOnOthThanSal = value;
				if (_sprTDSOnOthThanSal != null)
				{
					_sprTDSOnOthThanSal.Change += ChangeEventHandler1;
					_sprTDSOnOthThanSal.Advance += AdvanceEventHandler1;
					_sprTDSOnOthThanSal.EditChange += EditorNotifyEventHandler1;
					_sprTDSOnOthThanSal.Enter += EventHandler1;
					_sprTDSOnOthThanSal.Leave += EventHandler2;
					_sprTDSOnOthThanSal.MouseDown += MouseEventHandler1;
				}
			}
		}
		/// <summary>
		/// Sheet of the non-salary TDS grid; stored without event wiring.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprTDSOnOthThanSal_Sheet1
		{
			get
			{
				return _sprTDSOnOthThanSal_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprTDSOnOthThanSal_Sheet1 = value;
			}
		}
		/// <summary>
		/// TCS grid, wired to the same six event kinds as the non-salary TDS grid, including Enter
		/// and Leave.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprTCS
		{
			get
			{
				return _sprTCS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = sprTCS_Change;
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = sprTCS_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = sprTCS_EditChange;
				MouseEventHandler MouseEventHandler1 = sprTCS_MouseDown;
				// Focus events let the form react when the user moves into or out of this grid.
				EventHandler EventHandler1 = sprTCS_Enter;
				EventHandler EventHandler2 = sprTCS_Leave;
				if (_sprTCS != null)
				{
					_sprTCS.Change -= ChangeEventHandler1;
					_sprTCS.Advance -= AdvanceEventHandler1;
					_sprTCS.EditChange -= EditorNotifyEventHandler1;
					_sprTCS.MouseDown -= MouseEventHandler1;
					_sprTCS.Enter -= EventHandler1;
					_sprTCS.Leave -= EventHandler2;
				}

				_sprTCS = value;
				if (_sprTCS != null)
				{
					_sprTCS.Change += ChangeEventHandler1;
					_sprTCS.Advance += AdvanceEventHandler1;
					_sprTCS.EditChange += EditorNotifyEventHandler1;
					_sprTCS.MouseDown += MouseEventHandler1;
					_sprTCS.Enter += EventHandler1;
					_sprTCS.Leave += EventHandler2;
				}
			}
		}
		/// <summary>
		/// Sheet of the TCS grid; plain storage.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
		{
			get
			{
				return _sprTCS_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprTCS_Sheet1 = value;
			}
		}
		/// <summary>
		/// Plain text box; the setter attaches no handlers.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotAmtClaimed
		{
			get
			{
				return _txtTotAmtClaimed;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotAmtClaimed = value;
			}
		}
		/// <summary>
		/// Plain text box for the TCS claimed total; no handlers attached here.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTCSTotAmtClaimed
		{
			get
			{
				return _txtTCSTotAmtClaimed;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTCSTotAmtClaimed = value;
			}
		}
		/// <summary>
		/// Plain text box for the eligible donation total; no handlers attached here.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotEligibleDonat80G
		{
			get
			{
				return _txtTotEligibleDonat80G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotEligibleDonat80G = value;
			}
		}
		/// <summary>
		/// Fourth eligible-amount box; its TextChanged goes to the handler named after box A,
		/// shared by boxes A through D.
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
				// Because all four eligible-amount boxes share one handler, editing any of them
				// triggers the same reaction, so that handler cannot assume the sender is box A.
				EventHandler EventHandler1 = txtELgAmtDonationA_TextChanged;
				if (_txtELgAmtDonationD != null)
				{
					_txtELgAmtDonationD.TextChanged -= EventHandler1;
				}

				_txtELgAmtDonationD = value;
				if (_txtELgAmtDonationD != null)
				{
					_txtELgAmtDonationD.TextChanged += EventHandler1;
				}
			}
		}
		/// <summary>
		/// Third eligible-amount box, wired to the same shared TextChanged handler as A, B and D.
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
				EventHandler EventHandler1 = txtELgAmtDonationA_TextChanged;
				if (_txtELgAmtDonationC != null)
				{
					_txtELgAmtDonationC.TextChanged -= EventHandler1;
				}

				_txtELgAmtDonationC = value;
				if (_txtELgAmtDonationC != null)
				{
					_txtELgAmtDonationC.TextChanged += EventHandler1;
				}
			}
		}
		/// <summary>
		/// Second eligible-amount box, also routed to the shared handler.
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
				EventHandler EventHandler1 = txtELgAmtDonationA_TextChanged;
				if (_txtELgAmtDonationB != null)
				{
					_txtELgAmtDonationB.TextChanged -= EventHandler1;
				}

				_txtELgAmtDonationB = value;
				if (_txtELgAmtDonationB != null)
				{
					_txtELgAmtDonationB.TextChanged += EventHandler1;
				}
			}
		}
		/// <summary>
		/// First eligible-amount box; the shared handler takes its name but serves all four boxes.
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
				EventHandler EventHandler1 = txtELgAmtDonationA_TextChanged;
				if (_txtELgAmtDonationA != null)
				{
					_txtELgAmtDonationA.TextChanged -= EventHandler1;
				}

				_txtELgAmtDonationA = value;
				if (_txtELgAmtDonationA != null)
				{
					_txtELgAmtDonationA.TextChanged += EventHandler1;
				}
			}
		}
		/// <summary>
		/// Plain text box for the donation total; no handlers attached.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalDonat80G
		{
			get
			{
				return _txtTotalDonat80G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalDonat80G = value;
			}
		}
		/// <summary>
		/// Fourth donation amount box; its TextChanged goes to the handler shared by donation boxes
		/// A through D.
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
				// One handler for all four amount boxes means a change in any of them runs the
				// same code path.
				EventHandler EventHandler1 = txtAmtDonationA_TextChanged;
				if (_txtAmtDonationD != null)
				{
					_txtAmtDonationD.TextChanged -= EventHandler1;
				}

				_txtAmtDonationD = value;
				if (_txtAmtDonationD != null)
				{
					_txtAmtDonationD.TextChanged += EventHandler1;
				}
			}
		}
		/// <summary>
		/// Third donation amount box, routed to the shared amount handler.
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
				EventHandler EventHandler1 = txtAmtDonationA_TextChanged;
				if (_txtAmtDonationC != null)
				{
					_txtAmtDonationC.TextChanged -= EventHandler1;
				}

				_txtAmtDonationC = value;
				if (_txtAmtDonationC != null)
				{
					_txtAmtDonationC.TextChanged += EventHandler1;
				}
			}
		}
		/// <summary>
		/// Second donation amount box, routed to the shared amount handler.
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
				EventHandler EventHandler1 = txtAmtDonationA_TextChanged;
				if (_txtAmtDonationB != null)
				{
					_txtAmtDonationB.TextChanged -= EventHandler1;
				}

				_txtAmtDonationB = value;
				if (_txtAmtDonationB != null)
				{
					_txtAmtDonationB.TextChanged += EventHandler1;
				}
			}
		}
		/// <summary>
		/// First donation amount box; the shared handler takes its name but serves all four boxes.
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
				EventHandler EventHandler1 = txtAmtDonationA_TextChanged;
				if (_txtAmtDonationA != null)
				{
					_txtAmtDonationA.TextChanged -= EventHandler1;
				}

				_txtAmtDonationA = value;
				if (_txtAmtDonationA != null)
				{
					_txtAmtDonationA.TextChanged += EventHandler1;
				}
			}
		}
		/// <summary>
		/// Donation grid D, wired for Advance, Change, EditChange and MouseDown, without the focus
		/// events used by the TDS and TCS grids.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr80GD
		{
			get
			{
				return _spr80GD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = spr80GD_Advance;
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = spr80GD_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = spr80GD_EditChange;
				MouseEventHandler MouseEventHandler1 = spr80GD_MouseDown;
				if (_spr80GD != null)
				{
					_spr80GD.Advance -= AdvanceEventHandler1;
					_spr80GD.Change -= ChangeEventHandler1;
					_spr80GD.EditChange -= EditorNotifyEventHandler1;
					_spr80GD.MouseDown -= MouseEventHandler1;
				}

				_spr80GD = value;
				if (_spr80GD != null)
				{
					_spr80GD.Advance += AdvanceEventHandler1;
					_spr80GD.Change += ChangeEventHandler1;
					_spr80GD.EditChange += EditorNotifyEventHandler1;
					_spr80GD.MouseDown += MouseEventHandler1;
				}
			}
		}
		/// <summary>
		/// Sheet of donation grid D; unlike the TDS and TCS sheets, its setter also subscribes
		/// CellChanged.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
		{
			get
			{
				return _spr80GD_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// CellChanged is raised by the sheet model rather than the grid control, so it is
				// wired here and not in the spr80GD setter.
				FarPoint.Win.Spread.SheetViewEventHandler SheetViewEventHandler1 = spr80GD_Sheet1_CellChanged;
				if (_spr80GD_Sheet1 != null)
				{
					_spr80GD_Sheet1.CellChanged -= SheetViewEventHandler1;
				}

				_spr80GD_Sheet1 = value;
				if (_spr80GD_Sheet1 != null)
				{
					_spr80GD_Sheet1.CellChanged += SheetViewEventHandler1;
				}
			}
		}
		/// <summary>
		/// Donation grid C, wired to its own four handlers in the same pattern as grid D.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr80GC
		{
			get
			{
				return _spr80GC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = spr80GC_Advance;
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = spr80GC_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = spr80GC_EditChange;
				MouseEventHandler MouseEventHandler1 = spr80GC_MouseDown;
				if (_spr80GC != null)
				{
					_spr80GC.Advance -= AdvanceEventHandler1;
					_spr80GC.Change -= ChangeEventHandler1;
					_spr80GC.EditChange -= EditorNotifyEventHandler1;
					_spr80GC.MouseDown -= MouseEventHandler1;
				}

				_spr80GC = value;
				if (_spr80GC != null)
				{
					_spr80GC.Advance += AdvanceEventHandler1;
					_spr80GC.Change += ChangeEventHandler1;
					_spr80GC.EditChange += EditorNotifyEventHandler1;
					_spr80GC.MouseDown += MouseEventHandler1;
				}
			}
		}
		/// <summary>
		/// Sheet of donation grid C; its setter moves the CellChanged subscription to the new
		/// sheet.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
		{
			get
			{
				return _spr80GC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.SheetViewEventHandler SheetViewEventHandler1 = spr80GC_Sheet1_CellChanged;
				if (_spr80GC_Sheet1 != null)
				{
					_spr80GC_Sheet1.CellChanged -= SheetViewEventHandler1;
				}

				_spr80GC_Sheet1 = value;
				if (_spr80GC_Sheet1 != null)
				{
					_spr80GC_Sheet1.CellChanged += SheetViewEventHandler1;
				}
			}
		}
		/// <summary>
		/// Donation grid B, wired to its own Advance, Change, EditChange and MouseDown handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr80GB
		{
			get
			{
				return _spr80GB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = spr80GB_Advance;
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = spr80GB_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = spr80GB_EditChange;
				MouseEventHandler MouseEventHandler1 = spr80GB_MouseDown;
				if (_spr80GB != null)
				{
					_spr80GB.Advance -= AdvanceEventHandler1;
					_spr80GB.Change -= ChangeEventHandler1;
					_spr80GB.EditChange -= EditorNotifyEventHandler1;
					_spr80GB.MouseDown -= MouseEventHandler1;
				}

				_spr80GB = value;
				if (_spr80GB != null)
				{
					_spr80GB.Advance += AdvanceEventHandler1;
					_spr80GB.Change += ChangeEventHandler1;
					_spr80GB.EditChange += EditorNotifyEventHandler1;
					_spr80GB.MouseDown += MouseEventHandler1;
				}
			}
		}
		/// <summary>
		/// Sheet of donation grid B; its setter moves the CellChanged subscription to the new
		/// sheet.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
		{
			get
			{
				return _spr80GB_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.SheetViewEventHandler SheetViewEventHandler1 = spr80GB_Sheet1_CellChanged;
				if (_spr80GB_Sheet1 != null)
				{
					_spr80GB_Sheet1.CellChanged -= SheetViewEventHandler1;
				}

				_spr80GB_Sheet1 = value;
				if (_spr80GB_Sheet1 != null)
				{
					_spr80GB_Sheet1.CellChanged += SheetViewEventHandler1;
				}
			}
		}
		/// <summary>
		/// Donation grid A, wired to its own Advance, Change, EditChange and MouseDown handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr80GA
		{
			get
			{
				return _spr80GA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = spr80GA_Advance;
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = spr80GA_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = spr80GA_EditChange;
				MouseEventHandler MouseEventHandler1 = spr80GA_MouseDown;
				if (_spr80GA != null)
				{
					_spr80GA.Advance -= AdvanceEventHandler1;
					_spr80GA.Change -= ChangeEventHandler1;
					_spr80GA.EditChange -= EditorNotifyEventHandler1;
					_spr80GA.MouseDown -= MouseEventHandler1;
				}

				_spr80GA = value;
				if (_spr80GA != null)
				{
					_spr80GA.Advance += AdvanceEventHandler1;
					_spr80GA.Change += ChangeEventHandler1;
					_spr80GA.EditChange += EditorNotifyEventHandler1;
					_spr80GA.MouseDown += MouseEventHandler1;
				}
			}
		}
		/// <summary>
		/// Sheet of donation grid A; replacing it detaches CellChanged from the old sheet before
		/// attaching it to the new one.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
		{
			get
			{
				return _spr80GA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.SheetViewEventHandler SheetViewEventHandler1 = spr80GA_Sheet1_CellChanged;
				if (_spr80GA_Sheet1 != null)
				{
					_spr80GA_Sheet1.CellChanged -= SheetViewEventHandler1;
				}

				_spr80GA_Sheet1 = value;
				if (_spr80GA_Sheet1 != null)
				{
					_spr80GA_Sheet1.CellChanged += SheetViewEventHandler1;
				}
			}
		}
		/// <summary>
		/// Label with plain storage; no events are wired.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label94
		{
			get
			{
				return _Label94;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label94 = value;
			}
		}
		/// <summary>
		/// Label with plain storage; no events are wired.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label113
		{
			get
			{
				return _Label113;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label113 = value;
			}
		}
		/// <summary>
		/// Label with plain storage; no events are wired.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label114
		{
			get
			{
				return _Label114;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label114 = value;
			}
		}
		/// <summary>
		/// Label with plain storage; no events are wired.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label116
		{
			get
			{
				return _Label116;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label116 = value;
			}
		}
		/// <summary>
		/// Tooltip provider for the form; stored without event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.ToolTip ToolTip1
		{
			get
			{
				return _ToolTip1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ToolTip1 = value;
			}
		}
		/// <summary>
		/// Combo box with plain storage; no selection events are wired by this setter.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboHPType
		{
			get
			{
				return _cboHPType;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboHPType = value;
			}
		}
		/// <summary>
		/// Masked date input with plain storage; no events are wired.
		/// </summary>
		internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate
		{
			get
			{
				return _mskNoticeDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskNoticeDate = value;
			}
		}
		/// <summary>
		/// Text box whose TextChanged is handled, so any write to its Text, including programmatic
		/// ones, runs txtTaxPayableAfterRebate_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTaxPayableAfterRebate
		{
			get
			{
				return _txtTaxPayableAfterRebate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Writing Text from inside that handler would raise TextChanged again, so the
				// handler must avoid feedback loops.
				EventHandler EventHandler1 = txtTaxPayableAfterRebate_TextChanged;
				if (_txtTaxPayableAfterRebate != null)
				{
					_txtTaxPayableAfterRebate.TextChanged -= EventHandler1;
				}

				_txtTaxPayableAfterRebate = value;
				if (_txtTaxPayableAfterRebate != null)
				{
					_txtTaxPayableAfterRebate.TextChanged += EventHandler1;
				}
			}
		}
		/// <summary>
		/// Label with plain storage; no events are wired.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label120
		{
			get
			{
				return _Label120;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label120 = value;
			}
		}
		/// <summary>
		/// Label with plain storage; no events are wired.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label121
		{
			get
			{
				return _Label121;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label121 = value;
			}
		}
		/// <summary>
		/// TCS paid box, whose TextChanged is routed to the handler named for the advance-tax box
		/// rather than one of its own.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTCSPaid
		{
			get
			{
				return _txtTCSPaid;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Sharing txtAdvTaxPaid_TextChanged means edits to the TCS amount run the same
				// code as edits to the advance-tax amount, so that handler must not assume which
				// box raised it.
				EventHandler EventHandler1 = txtAdvTaxPaid_TextChanged;
				if (_txtTCSPaid != null)
				{
					_txtTCSPaid.TextChanged -= EventHandler1;
				}

				_txtTCSPaid = value;
				if (_txtTCSPaid != null)
				{
					_txtTCSPaid.TextChanged += EventHandler1;
				}
			}
		}
		/// <summary>
		/// Label with plain storage; no events are wired.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label122
		{
			get
			{
				return _Label122;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label122 = value;
			}
		}
		/// <summary>
		/// Label with plain storage; no events are wired.
		/// </summary>
		internal virtual System.Windows.Forms.Label lblFillFrom
		{
			get
			{
				return _lblFillFrom;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblFillFrom = value;
			}
		}
		/// <summary>
		/// Masked input for the PAN; its setter wires LostFocus only, so its handler runs when the
		/// user leaves the field, not on each keystroke.
		/// </summary>
		internal virtual System.Windows.Forms.MaskedTextBox txtPAN
		{
			get
			{
				return _txtPAN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// LostFocus fires on every focus change, including when the form switches away, so
				// its handler can run more often than the user finishing an edit.
				EventHandler EventHandler1 = txtPAN_LostFocus;
				if (_txtPAN != null)
				{
					_txtPAN.LostFocus -= EventHandler1;
				}

				_txtPAN = value;
				if (_txtPAN != null)
				{
					_txtPAN.LostFocus += EventHandler1;
				}
			}
		}
		#endregion
	}
}
