/*
 * Exposes the form's labels, spreadsheet grids, sheets, context menu and buttons as properties
 * over backing fields, so that assigning a control also moves its event handlers. For the grid,
 * button and menu-item properties, the setter unhooks the form's handlers from the control the
 * field held before and hooks them onto the new one. This way, replacing or clearing a control
 * never leaves a handler on the old instance or attached twice. The label, sheet and menu
 * properties only store the value. Every setter is marked synchronized, so concurrent assignments
 * on one form instance run one at a time.
 */
using FarPoint.Win.Spread;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6_Oth : System.Windows.Forms.Form
	{
		#region Windows Form Designer generated code

		/// <summary>
		/// Plain pass-through property: the getter returns the backing field and the setter only
		/// stores it, with no handlers to move.
		/// </summary>
		internal virtual Label Label33
		{
			get
			{
				return _Label33;
			}

			// Synchronized on an instance setter locks the form instance for the whole call; the
			// getter takes no lock, so a read can overlap a write.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label33 = value;
			}
		}
		/// <summary>
		/// Unlike the sprDtls grids, assigning this grid wires no handlers here; it is stored
		/// exactly like the labels.
		/// </summary>
		internal virtual FpSpread FpSpread26
		{
			get
			{
				return _FpSpread26;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_FpSpread26 = value;
			}
		}
		/// <summary>
		/// Sheet properties only hold the reference; this setter does not add the sheet to any
		/// grid.
		/// </summary>
		internal virtual SheetView SheetView26
		{
			get
			{
				return _SheetView26;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SheetView26 = value;
			}
		}
		internal virtual Label Label34
		{
			get
			{
				return _Label34;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label34 = value;
			}
		}
		internal virtual Label Label35
		{
			get
			{
				return _Label35;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label35 = value;
			}
		}
		internal virtual Label Label36
		{
			get
			{
				return _Label36;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label36 = value;
			}
		}
		internal virtual Label Label37
		{
			get
			{
				return _Label37;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label37 = value;
			}
		}

		/// <summary>
		/// Assigning this grid rewires four events, Advance, MouseDown, Leave and Enter, each to
		/// the matching sprDtlsAcqustSharesSecuritiesSU_ handler.
		/// </summary>
		internal virtual FpSpread sprDtlsAcqustSharesSecuritiesSU
		{
			get
			{
				return _sprDtlsAcqustSharesSecuritiesSU;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The four delegates are built once, before both blocks, so the same handler list
				// is used for removal and for addition; delegate removal matches by target and
				// method.
				AdvanceEventHandler obj = sprDtlsAcqustSharesSecuritiesSU_Advance;
				MouseEventHandler obj2 = sprDtlsAcqustSharesSecuritiesSU_MouseDown;
				EventHandler obj3 = sprDtlsAcqustSharesSecuritiesSU_Leave;
				EventHandler obj4 = sprDtlsAcqustSharesSecuritiesSU_Enter;
				// Detaching from the old grid first means that assigning the same grid twice still
				// leaves each of the four handlers attached once, not twice.
				if (_sprDtlsAcqustSharesSecuritiesSU is not null)
				{
					_sprDtlsAcqustSharesSecuritiesSU.Advance -= obj;
					_sprDtlsAcqustSharesSecuritiesSU.MouseDown -= obj2;
					_sprDtlsAcqustSharesSecuritiesSU.Leave -= obj3;
					_sprDtlsAcqustSharesSecuritiesSU.Enter -= obj4;
				}

				// The field changes between the two blocks, so the first block acts on the old
				// grid and the second on the new one.
				_sprDtlsAcqustSharesSecuritiesSU = value;
				// Assigning null only detaches: nothing is attached, and the field stays null
				// until a grid is assigned again.
				if (_sprDtlsAcqustSharesSecuritiesSU is not null)
				{
					_sprDtlsAcqustSharesSecuritiesSU.Advance += obj;
					_sprDtlsAcqustSharesSecuritiesSU.MouseDown += obj2;
					_sprDtlsAcqustSharesSecuritiesSU.Leave += obj3;
					_sprDtlsAcqustSharesSecuritiesSU.Enter += obj4;
				}
			}
		}

		internal virtual SheetView sprDtlsAcqustSharesSecuritiesSU_Sheet1
		{
			get
			{
				return _sprDtlsAcqustSharesSecuritiesSU_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDtlsAcqustSharesSecuritiesSU_Sheet1 = value;
			}
		}
		internal virtual Label Label39
		{
			get
			{
				return _Label39;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label39 = value;
			}
		}

		/// <summary>
		/// Same detach-then-attach pattern as the other sprDtls grids, with the four handlers named
		/// after this grid.
		/// </summary>
		internal virtual FpSpread sprDtlsVehiclestransportSU
		{
			get
			{
				return _sprDtlsVehiclestransportSU;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Built once so the -= and += blocks below use the same four handlers.
				AdvanceEventHandler obj = sprDtlsVehiclestransportSU_Advance;
				MouseEventHandler obj2 = sprDtlsVehiclestransportSU_MouseDown;
				EventHandler obj3 = sprDtlsVehiclestransportSU_Leave;
				EventHandler obj4 = sprDtlsVehiclestransportSU_Enter;
				if (_sprDtlsVehiclestransportSU is not null)
				{
					_sprDtlsVehiclestransportSU.Advance -= obj;
					_sprDtlsVehiclestransportSU.MouseDown -= obj2;
					_sprDtlsVehiclestransportSU.Leave -= obj3;
					_sprDtlsVehiclestransportSU.Enter -= obj4;
				}

				_sprDtlsVehiclestransportSU = value;
				if (_sprDtlsVehiclestransportSU is not null)
				{
					_sprDtlsVehiclestransportSU.Advance += obj;
					_sprDtlsVehiclestransportSU.MouseDown += obj2;
					_sprDtlsVehiclestransportSU.Leave += obj3;
					_sprDtlsVehiclestransportSU.Enter += obj4;
				}
			}
		}

		internal virtual SheetView sprDtlsVehiclestransportSU_Sheet1
		{
			get
			{
				return _sprDtlsVehiclestransportSU_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDtlsVehiclestransportSU_Sheet1 = value;
			}
		}
		internal virtual Label Label40
		{
			get
			{
				return _Label40;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label40 = value;
			}
		}
		internal virtual Label Label41
		{
			get
			{
				return _Label41;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label41 = value;
			}
		}

		/// <summary>
		/// Same four events are rewired as on the other sprDtls grids.
		/// </summary>
		internal virtual FpSpread sprDtlsArchaeologicalCollctSU
		{
			get
			{
				return _sprDtlsArchaeologicalCollctSU;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler obj = sprDtlsArchaeologicalCollctSU_Advance;
				MouseEventHandler obj2 = sprDtlsArchaeologicalCollctSU_MouseDown;
				EventHandler obj3 = sprDtlsArchaeologicalCollctSU_Leave;
				// Enter is routed to FpSpread30_Enter instead of a handler named after this grid;
				// the other three events use the sprDtlsArchaeologicalCollctSU_ handlers.
				EventHandler obj4 = FpSpread30_Enter;
				if (_sprDtlsArchaeologicalCollctSU is not null)
				{
					_sprDtlsArchaeologicalCollctSU.Advance -= obj;
					_sprDtlsArchaeologicalCollctSU.MouseDown -= obj2;
					_sprDtlsArchaeologicalCollctSU.Leave -= obj3;
					_sprDtlsArchaeologicalCollctSU.Enter -= obj4;
				}

				_sprDtlsArchaeologicalCollctSU = value;
				if (_sprDtlsArchaeologicalCollctSU is not null)
				{
					_sprDtlsArchaeologicalCollctSU.Advance += obj;
					_sprDtlsArchaeologicalCollctSU.MouseDown += obj2;
					_sprDtlsArchaeologicalCollctSU.Leave += obj3;
					_sprDtlsArchaeologicalCollctSU.Enter += obj4;
				}
			}
		}

		internal virtual SheetView sprDtlsArchaeologicalCollctSU_Sheet1
		{
			get
			{
				return _sprDtlsArchaeologicalCollctSU_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDtlsArchaeologicalCollctSU_Sheet1 = value;
			}
		}

		/// <summary>
		/// Assigning this grid moves its Advance, MouseDown, Leave and Enter handlers from the old
		/// instance to the new one.
		/// </summary>
		internal virtual FpSpread sprDtlsJewelleryAcquiredSU
		{
			get
			{
				return _sprDtlsJewelleryAcquiredSU;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler obj = sprDtlsJewelleryAcquiredSU_Advance;
				MouseEventHandler obj2 = sprDtlsJewelleryAcquiredSU_MouseDown;
				EventHandler obj3 = sprDtlsJewelleryAcquiredSU_Leave;
				EventHandler obj4 = sprDtlsJewelleryAcquiredSU_Enter;
				// If no grid was held yet, as on the first assignment, there is nothing to detach
				// and only the attach block runs.
				if (_sprDtlsJewelleryAcquiredSU is not null)
				{
					_sprDtlsJewelleryAcquiredSU.Advance -= obj;
					_sprDtlsJewelleryAcquiredSU.MouseDown -= obj2;
					_sprDtlsJewelleryAcquiredSU.Leave -= obj3;
					_sprDtlsJewelleryAcquiredSU.Enter -= obj4;
				}

				_sprDtlsJewelleryAcquiredSU = value;
				if (_sprDtlsJewelleryAcquiredSU is not null)
				{
					_sprDtlsJewelleryAcquiredSU.Advance += obj;
					_sprDtlsJewelleryAcquiredSU.MouseDown += obj2;
					_sprDtlsJewelleryAcquiredSU.Leave += obj3;
					_sprDtlsJewelleryAcquiredSU.Enter += obj4;
				}
			}
		}

		internal virtual SheetView sprDtlsJewelleryAcquiredSU_Sheet1
		{
			get
			{
				return _sprDtlsJewelleryAcquiredSU_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDtlsJewelleryAcquiredSU_Sheet1 = value;
			}
		}
		internal virtual Label Label42
		{
			get
			{
				return _Label42;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label42 = value;
			}
		}
		internal virtual Label Label43
		{
			get
			{
				return _Label43;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label43 = value;
			}
		}

		/// <summary>
		/// Same four-event rewiring as the other sprDtls grids, with handlers named after this
		/// grid.
		/// </summary>
		internal virtual FpSpread sprDtlsLiabilitiesSU
		{
			get
			{
				return _sprDtlsLiabilitiesSU;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler obj = sprDtlsLiabilitiesSU_Advance;
				MouseEventHandler obj2 = sprDtlsLiabilitiesSU_MouseDown;
				EventHandler obj3 = sprDtlsLiabilitiesSU_Leave;
				EventHandler obj4 = sprDtlsLiabilitiesSU_Enter;
				if (_sprDtlsLiabilitiesSU is not null)
				{
					_sprDtlsLiabilitiesSU.Advance -= obj;
					_sprDtlsLiabilitiesSU.MouseDown -= obj2;
					_sprDtlsLiabilitiesSU.Leave -= obj3;
					_sprDtlsLiabilitiesSU.Enter -= obj4;
				}

				_sprDtlsLiabilitiesSU = value;
				// A null value skips attaching, leaving the old grid detached and the field empty.
				if (_sprDtlsLiabilitiesSU is not null)
				{
					_sprDtlsLiabilitiesSU.Advance += obj;
					_sprDtlsLiabilitiesSU.MouseDown += obj2;
					_sprDtlsLiabilitiesSU.Leave += obj3;
					_sprDtlsLiabilitiesSU.Enter += obj4;
				}
			}
		}

		/// <summary>
		/// Only Click is wired, to btnSave_Click, in the same detach-then-attach order as the
		/// grids.
		/// </summary>
		internal virtual Button btnSave
		{
			get
			{
				return _btnSave;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = btnSave_Click;
				// Removing from the old button before storing the new one keeps exactly one Click
				// subscription, even when the same button is reassigned.
				if (_btnSave is not null)
				{
					_btnSave.Click -= obj;
				}

				_btnSave = value;
				if (_btnSave is not null)
				{
					_btnSave.Click += obj;
				}
			}
		}

		/// <summary>
		/// Stores only the sheet reference; the liabilities grid's handlers are moved by its own
		/// property, not here.
		/// </summary>
		internal virtual SheetView sprDtlsLiabilitiesSU_Sheet1
		{
			get
			{
				return _sprDtlsLiabilitiesSU_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDtlsLiabilitiesSU_Sheet1 = value;
			}
		}

		/// <summary>
		/// Same four-event rewiring as the other sprDtls grids; handlers are named after this grid.
		/// </summary>
		internal virtual FpSpread sprDtlsSHEndPreviousYearSU
		{
			get
			{
				return _sprDtlsSHEndPreviousYearSU;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler obj = sprDtlsSHEndPreviousYearSU_Advance;
				MouseEventHandler obj2 = sprDtlsSHEndPreviousYearSU_MouseDown;
				EventHandler obj3 = sprDtlsSHEndPreviousYearSU_Leave;
				EventHandler obj4 = sprDtlsSHEndPreviousYearSU_Enter;
				// Old grid loses its handlers before the field is overwritten, because after that
				// line the old reference is no longer reachable here.
				if (_sprDtlsSHEndPreviousYearSU is not null)
				{
					_sprDtlsSHEndPreviousYearSU.Advance -= obj;
					_sprDtlsSHEndPreviousYearSU.MouseDown -= obj2;
					_sprDtlsSHEndPreviousYearSU.Leave -= obj3;
					_sprDtlsSHEndPreviousYearSU.Enter -= obj4;
				}

				_sprDtlsSHEndPreviousYearSU = value;
				if (_sprDtlsSHEndPreviousYearSU is not null)
				{
					_sprDtlsSHEndPreviousYearSU.Advance += obj;
					_sprDtlsSHEndPreviousYearSU.MouseDown += obj2;
					_sprDtlsSHEndPreviousYearSU.Leave += obj3;
					_sprDtlsSHEndPreviousYearSU.Enter += obj4;
				}
			}
		}

		/// <summary>
		/// Same detach-then-attach pattern for Advance, MouseDown, Leave and Enter, using the
		/// sprDtlsLoansAdvancesUC_ handlers.
		/// </summary>
		internal virtual FpSpread sprDtlsLoansAdvancesUC
		{
			get
			{
				return _sprDtlsLoansAdvancesUC;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler obj = sprDtlsLoansAdvancesUC_Advance;
				MouseEventHandler obj2 = sprDtlsLoansAdvancesUC_MouseDown;
				EventHandler obj3 = sprDtlsLoansAdvancesUC_Leave;
				EventHandler obj4 = sprDtlsLoansAdvancesUC_Enter;
				// Skipped when no grid was held, so the first assignment only attaches.
				if (_sprDtlsLoansAdvancesUC is not null)
				{
					_sprDtlsLoansAdvancesUC.Advance -= obj;
					_sprDtlsLoansAdvancesUC.MouseDown -= obj2;
					_sprDtlsLoansAdvancesUC.Leave -= obj3;
					_sprDtlsLoansAdvancesUC.Enter -= obj4;
				}

				_sprDtlsLoansAdvancesUC = value;
				if (_sprDtlsLoansAdvancesUC is not null)
				{
					_sprDtlsLoansAdvancesUC.Advance += obj;
					_sprDtlsLoansAdvancesUC.MouseDown += obj2;
					_sprDtlsLoansAdvancesUC.Leave += obj3;
					_sprDtlsLoansAdvancesUC.Enter += obj4;
				}
			}
		}

		/// <summary>
		/// The context menu itself gets no handlers from its setter; only the delete item below is
		/// wired.
		/// </summary>
		internal virtual ContextMenuStrip mnuOption
		{
			get
			{
				return _mnuOption;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mnuOption = value;
			}
		}

		/// <summary>
		/// Setting this menu item moves its Click subscription to mnuDeleteRow_Click on the new
		/// item.
		/// </summary>
		internal virtual ToolStripMenuItem mnuDeleteRow
		{
			get
			{
				return _mnuDeleteRow;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = mnuDeleteRow_Click;
				if (_mnuDeleteRow is not null)
				{
					_mnuDeleteRow.Click -= obj;
				}

				// Replacing the item after the detach and before the attach ensures the old item
				// stops raising mnuDeleteRow_Click.
				_mnuDeleteRow = value;
				if (_mnuDeleteRow is not null)
				{
					_mnuDeleteRow.Click += obj;
				}
			}
		}

		/// <summary>
		/// Only Click is wired, to btnClose_Click, following the same pattern as btnSave.
		/// </summary>
		internal virtual Button btnClose
		{
			get
			{
				return _btnClose;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = btnClose_Click;
				if (_btnClose is not null)
				{
					_btnClose.Click -= obj;
				}

				// Between the two blocks the field switches to the new button, so a null value
				// leaves the form with no close handler attached.
				_btnClose = value;
				if (_btnClose is not null)
				{
					_btnClose.Click += obj;
				}
			}
		}
		#endregion
	}
}
