/*
 * Exposes the form's grids, sheets, labels and text boxes through properties that read and write
 * private backing fields. For the grids and text boxes, the setter also moves the form's event
 * handlers to whichever control the field now holds. It unhooks the handlers from the control
 * being replaced, stores the new value, then hooks the same handlers onto it. Assigning null
 * leaves the field empty with nothing subscribed. The sheet and label setters only store the
 * value. Every setter is marked Synchronized, so it locks on the form object while it runs; the
 * getters take no lock.
 */
using System;

using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;




using System.Runtime.CompilerServices;



using FarPoint.Win.Spread;


namespace ElveTra
{
	public partial class frmITR5_26 : System.Windows.Forms.Form
	{


		/// <summary>
		/// Plain store-and-return accessor for a sheet view. Assigning it subscribes to no events,
		/// so whatever reacts to this sheet's cells is wired through the grid that owns it.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprSchUD_Sheet1
        {
			get
            {
				return this._sprSchUD_Sheet1;
			}
			// On an instance setter, Synchronized locks on the form itself. Two setters on the
			// same form cannot run at once, but a getter called from another thread is not blocked
			// and may see the field mid-swap.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._sprSchUD_Sheet1 = value;
			}
		}

		/// <summary>
		/// While a grid is the value of this property, its Change and MouseDown events run the
		/// form's sprBfCfLosses handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprBfCfLosses
        {
			get
            {
				return this._sprBfCfLosses;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				// New delegates are built on every set. Removal from the old grid still matches
				// what was added earlier, because two delegates for the same method on the same
				// target compare equal.
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprBfCfLosses_Change);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(sprBfCfLosses_MouseDown);
				// The field is read before it is overwritten, so the old grid is the one that gets
				// unsubscribed. The null test covers the first assignment, when no grid is held
				// yet.
				var withBlock = this._sprBfCfLosses;
				if (withBlock != null)
                {
					// Detaching before the field changes means a replaced grid no longer calls
					// into this form once the property points elsewhere.
					withBlock.Change -= changeEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
				}
				// Assigning the grid already held runs remove then add, so each event ends with
				// exactly one subscription instead of two.
				this._sprBfCfLosses = value;
				withBlock = this._sprBfCfLosses;
				// A null value skips this block, so clearing the property leaves the form wired to
				// no grid.
				if (withBlock != null)
                {
					withBlock.Change += changeEventHandler;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		/// <summary>
		/// Accessor only; the sheet is stored without touching any grid's events.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet1
        {
			get
            {
				return this._sprBfCfLosses_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._sprBfCfLosses_Sheet1 = value;
			}
		}

		/// <summary>
		/// Four events are wired for this grid: Change, EditChange, Advance and MouseDown. The
		/// removal list and the addition list must name the same events.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr80GA
        {
			get
            {
				return this._spr80GA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GA_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GA_EditChange);
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GA_Advance);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(spr80GA_MouseDown);
				var withBlock = this._spr80GA;
				if (withBlock != null)
                {
					// If an event appeared only in the addition list below, a replaced grid would
					// keep firing it into the form. Reassigning the same grid would also stack a
					// second subscription each time.
					withBlock.Change -= changeEventHandler;
					withBlock.EditChange -= editorNotifyEventHandler;
					withBlock.Advance -= advanceEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
				}
				// The new value is stored between the two blocks, so handlers never sit on both
				// the outgoing and the incoming grid at once.
				this._spr80GA = value;
				withBlock = this._spr80GA;
				if (withBlock != null)
                {
					withBlock.Change += changeEventHandler;
					withBlock.EditChange += editorNotifyEventHandler;
					withBlock.Advance += advanceEventHandler;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		/// <summary>
		/// Backing accessor for the sheet view; no handlers are involved.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
        {
			get
            {
				return this._spr80GA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._spr80GA_Sheet1 = value;
			}
		}

		/// <summary>
		/// Uses the same four-event pattern as spr80GA, but binds each event to the spr80GD
		/// methods. Events from this grid therefore never reach another grid's handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr80GD
        {
			get
            {
				return this._spr80GD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                // Building the delegates before the null checks lets the same instances serve both
                // the removal and the addition below.
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GD_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GD_EditChange);
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GD_Advance);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(spr80GD_MouseDown);
				var withBlock = this._spr80GD;
				if (withBlock != null)
                {
					withBlock.Change -= changeEventHandler;
					withBlock.EditChange -= editorNotifyEventHandler;
					withBlock.Advance -= advanceEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
				}
				// Storing before resubscribing keeps the field and the subscriptions in step if
				// the setter runs again.
				this._spr80GD = value;
				withBlock = this._spr80GD;
				if (withBlock != null)
                {
					withBlock.Change += changeEventHandler;
					withBlock.EditChange += editorNotifyEventHandler;
					withBlock.Advance += advanceEventHandler;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		/// <summary>
		/// Store-and-return accessor, with no event wiring.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
        {
			get
            {
				return this._spr80GD_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._spr80GD_Sheet1 = value;
			}
		}

		/// <summary>
		/// Another four-event grid, routed to the spr80GC handlers. Changing its event set means
		/// editing both the removal block and the addition block.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr80GC
        {
			get
            {
				return this._spr80GC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GC_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GC_EditChange);
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GC_Advance);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(spr80GC_MouseDown);
				// When the field is still null, as on first assignment, this block is skipped and
				// only the subscription further down runs.
				var withBlock = this._spr80GC;
				if (withBlock != null)
                {
					withBlock.Change -= changeEventHandler;
					withBlock.EditChange -= editorNotifyEventHandler;
					withBlock.Advance -= advanceEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
				}
				this._spr80GC = value;
				withBlock = this._spr80GC;
				if (withBlock != null)
                {
					withBlock.Change += changeEventHandler;
					withBlock.EditChange += editorNotifyEventHandler;
					withBlock.Advance += advanceEventHandler;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		/// <summary>
		/// Plain accessor for the sheet view.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
        {
			get
            {
				return this._spr80GC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._spr80GC_Sheet1 = value;
			}
		}

		/// <summary>
		/// Four-event grid routed to the spr80GB handlers, following the same detach, store, attach
		/// order as its neighbours.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr80GB
        {
			get
            {
				return this._spr80GB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GB_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GB_EditChange);
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GB_Advance);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(spr80GB_MouseDown);
				var withBlock = this._spr80GB;
				if (withBlock != null)
                {
					withBlock.Change -= changeEventHandler;
					withBlock.EditChange -= editorNotifyEventHandler;
					withBlock.Advance -= advanceEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
				}
				// Swapping in a different grid here leaves the previous one with none of these
				// four handlers attached.
				this._spr80GB = value;
				withBlock = this._spr80GB;
				if (withBlock != null)
                {
					withBlock.Change += changeEventHandler;
					withBlock.EditChange += editorNotifyEventHandler;
					withBlock.Advance += advanceEventHandler;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		/// <summary>
		/// Accessor only; holds the sheet view without subscribing to anything.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
        {
			get
            {
				return this._spr80GB_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._spr80GB_Sheet1 = value;
			}
		}

		/// <summary>
		/// This grid wires only Change and MouseDown. Edits reach the form when a cell change is
		/// reported, not through EditChange or Advance, neither of which is subscribed here.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC
        {
			get
            {
				return this._sprSchAMTC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				// Each delegate targets this form, so equality with the delegate added earlier is
				// what lets the removal below succeed.
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSchAMTC_Change);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(sprSchAMTC_MouseDown);
				var withBlock = this._sprSchAMTC;
				if (withBlock != null)
                {
					withBlock.Change -= changeEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
				}
				this._sprSchAMTC = value;
				withBlock = this._sprSchAMTC;
				if (withBlock != null)
                {
					withBlock.Change += changeEventHandler;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		/// <summary>
		/// Store-and-return accessor for the sheet.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC_Sheet1
        {
			get
            {
				return this._sprSchAMTC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._sprSchAMTC_Sheet1 = value;
			}
		}

		/// <summary>
		/// This grid has the widest wiring in the file, with seven events. Alongside cell and mouse
		/// events, it subscribes to focus entry and exit and to the closing of combo cell
		/// drop-downs.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
			get
            {
				return this._sprTCS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				// The unqualified AdvanceEventHandler and EditorNotifyEventHandler resolve through
				// the FarPoint.Win.Spread using directive. They are the same delegate types
				// spelled out in full elsewhere in the file.
				AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(sprTCS_Advance);
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTCS_Change);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(sprTCS_MouseDown);
				EditorNotifyEventHandler editorNotifyEventHandler = new EditorNotifyEventHandler(sprTCS_EditChange);
				// Enter and Leave are ordinary control focus events and take the plain System
				// EventHandler signature.
				EventHandler eventHandler = new EventHandler(sprTCS_Enter);
				EventHandler eventHandler1 = new EventHandler(sprTCS_Leave);
				// EditChange and ComboCloseUp share the editor-notify delegate type, so two
				// separate variables keep their handlers apart.
				EditorNotifyEventHandler editorNotifyEventHandler1 = new EditorNotifyEventHandler(sprTCS_ComboCloseUp);
				var withBlock = this._sprTCS;
				if (withBlock != null)
                {
					withBlock.Advance -= advanceEventHandler;
					withBlock.Change -= changeEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
					withBlock.EditChange -= editorNotifyEventHandler;
					withBlock.Enter -= eventHandler;
					withBlock.Leave -= eventHandler1;
					withBlock.ComboCloseUp -= editorNotifyEventHandler1;
				}
				// Every one of the seven events moves to the new grid in a single set. Only a null
				// value leaves the form with no focus or combo notifications from a grid here.
				this._sprTCS = value;
				withBlock = this._sprTCS;
				if (withBlock != null)
                {
					withBlock.Advance += advanceEventHandler;
					withBlock.Change += changeEventHandler;
					withBlock.MouseDown += mouseEventHandler;
					withBlock.EditChange += editorNotifyEventHandler;
					withBlock.Enter += eventHandler;
					withBlock.Leave += eventHandler1;
					withBlock.ComboCloseUp += editorNotifyEventHandler1;
				}
			}
		}

		/// <summary>
		/// Accessor for the sheet view; no event wiring.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
			get
            {
				return this._sprTCS_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._sprTCS_Sheet1 = value;
			}
		}

		/// <summary>
		/// Wires the same seven kinds of event as sprTCS but in a different order. The order of
		/// subscription to distinct events does not affect when each one fires.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
			get
            {
				return this._sprTDS16A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(sprTDS16A_Advance);
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS16A_Change);
				EventHandler eventHandler = new EventHandler(sprTDS16A_Enter);
				EventHandler eventHandler1 = new EventHandler(sprTDS16A_Leave);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(sprTDS16A_MouseDown);
				EditorNotifyEventHandler editorNotifyEventHandler = new EditorNotifyEventHandler(sprTDS16A_EditChange);
				EditorNotifyEventHandler editorNotifyEventHandler1 = new EditorNotifyEventHandler(sprTDS16A_ComboCloseUp);
				// With both Enter and Leave subscribed, the detach step matters. A replaced grid
				// that kept them would still run the sprTDS16A focus handlers whenever it gained
				// or lost focus.
				var withBlock = this._sprTDS16A;
				if (withBlock != null)
                {
					withBlock.Advance -= advanceEventHandler;
					withBlock.Change -= changeEventHandler;
					withBlock.Enter -= eventHandler;
					withBlock.Leave -= eventHandler1;
					withBlock.MouseDown -= mouseEventHandler;
					withBlock.EditChange -= editorNotifyEventHandler;
					withBlock.ComboCloseUp -= editorNotifyEventHandler1;
				}
				this._sprTDS16A = value;
				withBlock = this._sprTDS16A;
				if (withBlock != null)
                {
					withBlock.Advance += advanceEventHandler;
					withBlock.Change += changeEventHandler;
					withBlock.Enter += eventHandler;
					withBlock.Leave += eventHandler1;
					withBlock.MouseDown += mouseEventHandler;
					withBlock.EditChange += editorNotifyEventHandler;
					withBlock.ComboCloseUp += editorNotifyEventHandler1;
				}
			}
		}

		/// <summary>
		/// Store-and-return accessor.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
			get
            {
				return this._sprTDS16A_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._sprTDS16A_Sheet1 = value;
			}
		}

		/// <summary>
		/// This grid wires Advance, Change and MouseDown, with no EditChange or combo event.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
        {
			get
            {
				return this._sprAdvanceTax;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprAdvanceTax_Advance);
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprAdvanceTax_Change);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(sprAdvanceTax_MouseDown);
				var withBlock = this._sprAdvanceTax;
				if (withBlock != null)
                {
					withBlock.Advance -= advanceEventHandler;
					withBlock.Change -= changeEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
				}
				// The old grid is already unsubscribed by this point, so the field can be
				// overwritten without leaving handlers behind.
				this._sprAdvanceTax = value;
				withBlock = this._sprAdvanceTax;
				if (withBlock != null)
                {
					withBlock.Advance += advanceEventHandler;
					withBlock.Change += changeEventHandler;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		/// <summary>
		/// Sheet accessor with no event wiring.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
        {
			get
            {
				return this._sprAdvanceTax_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._sprAdvanceTax_Sheet1 = value;
			}
		}

		/// <summary>
		/// Routes seven events to the form, including KeyDown, KeyUp and MouseMove. Change is not
		/// among them, so cell edits reach the sprITR2SchdFSI handlers through EditChange and
		/// ComboCloseUp.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
        {
			get
            {
				return this._sprITR2SchdFSI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchdFSI_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchdFSI_ComboCloseUp);
				KeyEventHandler keyEventHandler = new KeyEventHandler(sprITR2SchdFSI_KeyDown);
				KeyEventHandler keyEventHandler1 = new KeyEventHandler(sprITR2SchdFSI_KeyUp);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(sprITR2SchdFSI_MouseDown);
				// MouseMove fires repeatedly while the pointer crosses the grid, so its handler
				// runs far more often than the others wired here.
				MouseEventHandler mouseEventHandler1 = new MouseEventHandler(sprITR2SchdFSI_MouseMove);
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchdFSI_EditChange);
				var withBlock = this._sprITR2SchdFSI;
				if (withBlock != null)
                {
					withBlock.Advance -= advanceEventHandler;
					withBlock.ComboCloseUp -= editorNotifyEventHandler;
					withBlock.KeyDown -= keyEventHandler;
					withBlock.KeyUp -= keyEventHandler1;
					withBlock.MouseDown -= mouseEventHandler;
					withBlock.MouseMove -= mouseEventHandler1;
					withBlock.EditChange -= editorNotifyEventHandler1;
				}
				// Both key handlers and both mouse handlers move together. The form never receives
				// KeyDown from one grid and KeyUp from another.
				this._sprITR2SchdFSI = value;
				withBlock = this._sprITR2SchdFSI;
				if (withBlock != null)
                {
					withBlock.Advance += advanceEventHandler;
					withBlock.ComboCloseUp += editorNotifyEventHandler;
					withBlock.KeyDown += keyEventHandler;
					withBlock.KeyUp += keyEventHandler1;
					withBlock.MouseDown += mouseEventHandler;
					withBlock.MouseMove += mouseEventHandler1;
					withBlock.EditChange += editorNotifyEventHandler1;
				}
			}
		}

		/// <summary>
		/// Store-and-return accessor for the sheet.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
        {
			get
            {
				return this._sprITR2SchdFSI_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._sprITR2SchdFSI_Sheet1 = value;
			}
		}

		/// <summary>
		/// Wires six events: Advance, Change, ComboCloseUp, KeyDown, KeyUp and MouseDown. Unlike
		/// the neighbouring schedule grid, it subscribes to Change and not to MouseMove or
		/// EditChange.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
        {
			get
            {
				return this._sprITR2SchdTR;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchdTR_Advance);
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprITR2SchdTR_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchdTR_ComboCloseUp);
				KeyEventHandler keyEventHandler = new KeyEventHandler(sprITR2SchdTR_KeyDown);
				KeyEventHandler keyEventHandler1 = new KeyEventHandler(sprITR2SchdTR_KeyUp);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(sprITR2SchdTR_MouseDown);
				var withBlock = this._sprITR2SchdTR;
				if (withBlock != null)
                {
					withBlock.Advance -= advanceEventHandler;
					withBlock.Change -= changeEventHandler;
					withBlock.ComboCloseUp -= editorNotifyEventHandler;
					withBlock.KeyDown -= keyEventHandler;
					withBlock.KeyUp -= keyEventHandler1;
					withBlock.MouseDown -= mouseEventHandler;
				}
				// The same ordering as the other setters applies: the old grid has lost all six
				// handlers before the new one is stored.
				this._sprITR2SchdTR = value;
				withBlock = this._sprITR2SchdTR;
				if (withBlock != null)
                {
					withBlock.Advance += advanceEventHandler;
					withBlock.Change += changeEventHandler;
					withBlock.ComboCloseUp += editorNotifyEventHandler;
					withBlock.KeyDown += keyEventHandler;
					withBlock.KeyUp += keyEventHandler1;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		/// <summary>
		/// Accessor only.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
        {
			get
            {
				return this._sprITR2SchdTR_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._sprITR2SchdTR_Sheet1 = value;
			}
		}

		/// <summary>
		/// Only Change and MouseDown are wired for this grid, the same pair as sprBfCfLosses and
		/// sprSchAMTC.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff
        {
			get
            {
				return this._sprCurrYearSetoff;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprCurrYearSetoff_Change);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(sprCurrYearSetoff_MouseDown);
				var withBlock = this._sprCurrYearSetoff;
				if (withBlock != null)
                {
					withBlock.Change -= changeEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
				}
				this._sprCurrYearSetoff = value;
				withBlock = this._sprCurrYearSetoff;
				if (withBlock != null)
                {
					withBlock.Change += changeEventHandler;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		/// <summary>
		/// Plain accessor for the sheet view.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1
        {
			get
            {
				return this._sprCurrYearSetoff_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._sprCurrYearSetoff_Sheet1 = value;
			}
		}

		/// <summary>
		/// The label properties only read and write their fields. Swapping a label carries no event
		/// handlers with it.
		/// </summary>
		internal virtual Label Label140
        {
			get
            {
				return this._Label140;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._Label140 = value;
			}
		}

		/// <summary>
		/// Plain label accessor with no events.
		/// </summary>
		internal virtual Label Label128
        {
			get
            {
				return this._Label128;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._Label128 = value;
			}
		}

		/// <summary>
		/// Plain label accessor with no events.
		/// </summary>
		internal virtual Label Label208
        {
			get
            {
				return this._Label208;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._Label208 = value;
			}
		}

		/// <summary>
		/// Plain label accessor with no events.
		/// </summary>
		internal virtual Label Label210
        {
			get
            {
				return this._Label210;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._Label210 = value;
			}
		}

		/// <summary>
		/// TextChanged fires whenever Text changes, including when code assigns it. Any code that
		/// writes this total therefore also runs txtSITAXTotal_TextChanged.
		/// </summary>
		internal virtual TextBox txtSITAXTotal
        {
			get
            {
				return this._txtSITAXTotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				// A single handler is tracked, so the detach and attach blocks each touch exactly
				// one event.
				EventHandler eventHandler = new EventHandler(txtSITAXTotal_TextChanged);
				var withBlock = this._txtSITAXTotal;
				if (withBlock != null)
                {
					withBlock.TextChanged -= eventHandler;
				}
				this._txtSITAXTotal = value;
				withBlock = this._txtSITAXTotal;
				if (withBlock != null)
                {
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// Follows the same single-handler pattern as txtSITAXTotal, routed to
		/// txtSchdSITotal_TextChanged.
		/// </summary>
		internal virtual TextBox txtSchdSITotal
        {
			get
            {
				return this._txtSchdSITotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				EventHandler eventHandler = new EventHandler(txtSchdSITotal_TextChanged);
				var withBlock = this._txtSchdSITotal;
				if (withBlock != null)
                {
					withBlock.TextChanged -= eventHandler;
				}
				// Storing between removal and addition means a replaced text box stops raising
				// this handler once it is swapped out.
				this._txtSchdSITotal = value;
				withBlock = this._txtSchdSITotal;
				if (withBlock != null)
                {
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// Wires four events: Advance, Change, ComboCloseUp and MouseDown. Combo selections reach
		/// the form when the drop-down closes, in addition to the Change notification.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
        {
			get
            {
				return this._sprIncChargebleIT3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprIncChargebleIT3_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprIncChargebleIT3_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprIncChargebleIT3_ComboCloseUp);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(sprIncChargebleIT3_MouseDown);
				var withBlock = this._sprIncChargebleIT3;
				if (withBlock != null)
                {
					withBlock.Advance -= advanceEventHandler;
					withBlock.Change -= changeEventHandler;
					withBlock.ComboCloseUp -= editorNotifyEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
				}
				// The old grid has no handlers left by now, and the new value, if non-null,
				// receives all four just below.
				this._sprIncChargebleIT3 = value;
				withBlock = this._sprIncChargebleIT3;
				if (withBlock != null)
                {
					withBlock.Advance += advanceEventHandler;
					withBlock.Change += changeEventHandler;
					withBlock.ComboCloseUp += editorNotifyEventHandler;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		/// <summary>
		/// Store-and-return accessor for the last sheet view, with no event wiring.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
        {
			get
            {
				return this._sprIncChargebleIT3_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
            {
				this._sprIncChargebleIT3_Sheet1 = value;
			}
		}
	}
}
