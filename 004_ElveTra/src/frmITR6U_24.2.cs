/*
 * Exposes the form's grids, sheet views, labels, text boxes and tab pages as properties over
 * backing fields. Setters for controls whose events the form handles first unhook those handlers
 * from the control currently stored, then store the new control and hook the same handlers onto
 * it. Because of this, whichever instance was assigned last is the only one that raises events
 * into this form's handler methods. The other setters only store the reference. Every setter is
 * marked Synchronized, which locks on the form instance while it runs, but no getter takes that
 * lock.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR6U_24
	{
		/// <summary>
		/// Stores the sheet view only and wires no events, so assigning a different sheet attaches
		/// nothing and detaches nothing.
		/// </summary>
		internal virtual SheetView sprSch10AA_Sheet1
		{
			get
			{
				return _sprSch10AA_Sheet1;
			}
			// On an instance member, MethodImplOptions.Synchronized locks the form object itself.
			// Sets of any two synchronized properties on the same form therefore run one after
			// another, while unlocked getters may still read the old value during a set.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch10AA_Sheet1 = value;
			}
		}

		/// <summary>
		/// Carries one Change handler, so edits in whichever grid is assigned here reach
		/// sprBfCfLosses_Change.
		/// </summary>
		internal virtual FpSpread sprBfCfLosses
		{
			get
			{
				return _sprBfCfLosses;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A new delegate is built on every set. Removing it still detaches the one added
				// earlier, because .NET delegates compare equal when their target object and
				// method match.
				ChangeEventHandler changeHandler = new ChangeEventHandler(sprBfCfLosses_Change);
				FpSpread spread = _sprBfCfLosses;
				// The previous value is null on the first assignment, so there is nothing to
				// detach. Assigning null later detaches the handler and attaches nothing.
				if (spread != null)
				{
					spread.Change -= changeHandler;
				}
				// The field is overwritten only after the old grid has been unhooked. Storing
				// first would lose the old reference and leave that grid still calling into this
				// form.
				_sprBfCfLosses = value;
				spread = _sprBfCfLosses;
				if (spread != null)
				{
					// If the same grid is assigned twice, the handler is removed and then added
					// again. It ends up subscribed once, not twice.
					spread.Change += changeHandler;
				}
			}
		}

		internal virtual SheetView sprBfCfLosses_Sheet1
		{
			get
			{
				return _sprBfCfLosses_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprBfCfLosses_Sheet1 = value;
			}
		}

		/// <summary>
		/// Plain stored reference with no event wiring, like the other Label properties here.
		/// </summary>
		internal virtual Label Label267
		{
			get
			{
				return _Label267;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label267 = value;
			}
		}

		internal virtual Label Label173
		{
			get
			{
				return _Label173;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label173 = value;
			}
		}

		internal virtual Label Label265
		{
			get
			{
				return _Label265;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label265 = value;
			}
		}

		/// <summary>
		/// Moves three handlers, Advance, Change and MouseDown, together, so the new grid never
		/// gets only part of the wiring.
		/// </summary>
		internal virtual FpSpread sprSchUD
		{
			get
			{
				return _sprSchUD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler advanceHandler = new AdvanceEventHandler(sprSchUD_Advance);
				ChangeEventHandler changeHandler = new ChangeEventHandler(sprSchUD_Change);
				MouseEventHandler mouseDownHandler = new MouseEventHandler(sprSchUD_MouseDown);
				FpSpread spread = _sprSchUD;
				if (spread != null)
				{
					// Advance and Change are subscribed through the grid's own events, while
					// MouseDown goes through the Control cast below.
					spread.Advance -= advanceHandler;
					spread.Change -= changeHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
				}
				_sprSchUD = value;
				spread = _sprSchUD;
				if (spread != null)
				{
					// Attach order matches detach order, but each handler is independent, so the
					// order only matters for keeping the two blocks easy to compare.
					spread.Advance += advanceHandler;
					spread.Change += changeHandler;
					((Control)spread).MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual SheetView sprSchUD_Sheet1
		{
			get
			{
				return _sprSchUD_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchUD_Sheet1 = value;
			}
		}

		/// <summary>
		/// Holds the tab page reference only; assigning one hooks no events.
		/// </summary>
		internal virtual TabPage TabPage10
		{
			get
			{
				return _TabPage10;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage10 = value;
			}
		}

		internal virtual Label Label70
		{
			get
			{
				return _Label70;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label70 = value;
			}
		}

		/// <summary>
		/// Moves five handlers at once. Enter and Leave are reached through the Control cast,
		/// alongside MouseDown, so focus changes on the assigned grid reach spr80GA_Enter and
		/// spr80GA_Leave.
		/// </summary>
		internal virtual FpSpread spr80GA
		{
			get
			{
				return _spr80GA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler advanceHandler = new AdvanceEventHandler(spr80GA_Advance);
				ChangeEventHandler changeHandler = new ChangeEventHandler(spr80GA_Change);
				MouseEventHandler mouseDownHandler = new MouseEventHandler(spr80GA_MouseDown);
				EventHandler leaveHandler = new EventHandler(spr80GA_Leave);
				EventHandler enterHandler = new EventHandler(spr80GA_Enter);
				// The old value is read into a local before the field changes, so the detach below
				// acts on the grid being replaced.
				FpSpread spread = _spr80GA;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					spread.Change -= changeHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					((Control)spread).Leave -= leaveHandler;
					((Control)spread).Enter -= enterHandler;
				}
				_spr80GA = value;
				spread = _spr80GA;
				if (spread != null)
				{
					// With value null, this block is skipped and the form keeps no subscriptions
					// to any spr80GA grid.
					spread.Advance += advanceHandler;
					spread.Change += changeHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					((Control)spread).Leave += leaveHandler;
					((Control)spread).Enter += enterHandler;
				}
			}
		}

		internal virtual SheetView spr80GA_Sheet1
		{
			get
			{
				return _spr80GA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80GA_Sheet1 = value;
			}
		}

		internal virtual Label Label181
		{
			get
			{
				return _Label181;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label181 = value;
			}
		}

		/// <summary>
		/// Uses the same five-event pattern as spr80GA but binds its own spr80GD_ methods, so this
		/// grid's events never reach another grid's handlers.
		/// </summary>
		internal virtual FpSpread spr80GD
		{
			get
			{
				return _spr80GD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Each handler local pairs one event with its method. Adding an event means adding
				// it to both the detach block and the attach block, or a replaced grid keeps
				// firing it.
				AdvanceEventHandler advanceHandler = new AdvanceEventHandler(spr80GD_Advance);
				ChangeEventHandler changeHandler = new ChangeEventHandler(spr80GD_Change);
				MouseEventHandler mouseDownHandler = new MouseEventHandler(spr80GD_MouseDown);
				EventHandler leaveHandler = new EventHandler(spr80GD_Leave);
				EventHandler enterHandler = new EventHandler(spr80GD_Enter);
				FpSpread spread = _spr80GD;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					spread.Change -= changeHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					((Control)spread).Leave -= leaveHandler;
					((Control)spread).Enter -= enterHandler;
				}
				_spr80GD = value;
				spread = _spr80GD;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					spread.Change += changeHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					((Control)spread).Leave += leaveHandler;
					((Control)spread).Enter += enterHandler;
				}
			}
		}

		internal virtual SheetView spr80GD_Sheet1
		{
			get
			{
				return _spr80GD_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80GD_Sheet1 = value;
			}
		}

		/// <summary>
		/// Same five-handler wiring as the grid above, bound to the spr80GC_ methods.
		/// </summary>
		internal virtual FpSpread spr80GC
		{
			get
			{
				return _spr80GC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler advanceHandler = new AdvanceEventHandler(spr80GC_Advance);
				ChangeEventHandler changeHandler = new ChangeEventHandler(spr80GC_Change);
				MouseEventHandler mouseDownHandler = new MouseEventHandler(spr80GC_MouseDown);
				EventHandler leaveHandler = new EventHandler(spr80GC_Leave);
				EventHandler enterHandler = new EventHandler(spr80GC_Enter);
				FpSpread spread = _spr80GC;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					spread.Change -= changeHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					((Control)spread).Leave -= leaveHandler;
					((Control)spread).Enter -= enterHandler;
				}
				_spr80GC = value;
				spread = _spr80GC;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					spread.Change += changeHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					((Control)spread).Leave += leaveHandler;
					((Control)spread).Enter += enterHandler;
				}
			}
		}

		internal virtual SheetView spr80GC_Sheet1
		{
			get
			{
				return _spr80GC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80GC_Sheet1 = value;
			}
		}

		internal virtual Label Label185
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
		/// Same five-handler wiring, bound to the spr80GB_ methods. The detach and attach lists
		/// match entry for entry.
		/// </summary>
		internal virtual FpSpread spr80GB
		{
			get
			{
				return _spr80GB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler advanceHandler = new AdvanceEventHandler(spr80GB_Advance);
				ChangeEventHandler changeHandler = new ChangeEventHandler(spr80GB_Change);
				MouseEventHandler mouseDownHandler = new MouseEventHandler(spr80GB_MouseDown);
				EventHandler leaveHandler = new EventHandler(spr80GB_Leave);
				EventHandler enterHandler = new EventHandler(spr80GB_Enter);
				FpSpread spread = _spr80GB;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					spread.Change -= changeHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					((Control)spread).Leave -= leaveHandler;
					((Control)spread).Enter -= enterHandler;
				}
				_spr80GB = value;
				spread = _spr80GB;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					spread.Change += changeHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					((Control)spread).Leave += leaveHandler;
					((Control)spread).Enter += enterHandler;
				}
			}
		}

		internal virtual SheetView spr80GB_Sheet1
		{
			get
			{
				return _spr80GB_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80GB_Sheet1 = value;
			}
		}

		internal virtual Label Label184
		{
			get
			{
				return _Label184;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label184 = value;
			}
		}

		internal virtual Label Label183
		{
			get
			{
				return _Label183;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label183 = value;
			}
		}

		internal virtual Label Label182
		{
			get
			{
				return _Label182;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label182 = value;
			}
		}

		internal virtual TabPage TabPage22
		{
			get
			{
				return _TabPage22;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage22 = value;
			}
		}

		internal virtual Label Label264
		{
			get
			{
				return _Label264;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label264 = value;
			}
		}

		/// <summary>
		/// Grid stored with no handlers, so its edits or clicks reach no method of this form
		/// through this property.
		/// </summary>
		internal virtual FpSpread sprSch80IA
		{
			get
			{
				return _sprSch80IA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch80IA = value;
			}
		}

		internal virtual SheetView sprSch80IA_Sheet1
		{
			get
			{
				return _sprSch80IA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch80IA_Sheet1 = value;
			}
		}

		internal virtual Label Label263
		{
			get
			{
				return _Label263;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label263 = value;
			}
		}

		/// <summary>
		/// Stores the grid only, as for sprSch80IA.
		/// </summary>
		internal virtual FpSpread sprSch80IB
		{
			get
			{
				return _sprSch80IB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch80IB = value;
			}
		}

		internal virtual SheetView sprSch80IB_Sheet1
		{
			get
			{
				return _sprSch80IB_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch80IB_Sheet1 = value;
			}
		}

		/// <summary>
		/// Stores the grid only. Replacing it leaves any subscriptions made elsewhere on the old
		/// grid untouched.
		/// </summary>
		internal virtual FpSpread spr80ICIE
		{
			get
			{
				return _spr80ICIE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80ICIE = value;
			}
		}

		internal virtual SheetView spr80ICIE_Sheet1
		{
			get
			{
				return _spr80ICIE_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80ICIE_Sheet1 = value;
			}
		}

		internal virtual Label Label202
		{
			get
			{
				return _Label202;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label202 = value;
			}
		}

		internal virtual Label Label176
		{
			get
			{
				return _Label176;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label176 = value;
			}
		}

		/// <summary>
		/// Tab page reference stored without event wiring.
		/// </summary>
		internal virtual TabPage TabPage21
		{
			get
			{
				return _TabPage21;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage21 = value;
			}
		}

		internal virtual TabPage TabPage11
		{
			get
			{
				return _TabPage11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage11 = value;
			}
		}

		internal virtual Label Label73
		{
			get
			{
				return _Label73;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label73 = value;
			}
		}

		internal virtual Label Label72
		{
			get
			{
				return _Label72;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label72 = value;
			}
		}

		internal virtual TabPage TabPage12
		{
			get
			{
				return _TabPage12;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage12 = value;
			}
		}

		/// <summary>
		/// Moves the TextChanged handler, so typing in whichever text box is assigned here runs
		/// txtSellerTDS_TextChanged.
		/// </summary>
		internal virtual TextBox txtSellerTDS
		{
			get
			{
				return _txtSellerTDS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Built fresh on each set; it still removes the earlier subscription because
				// delegate equality is by target and method.
				EventHandler textChangedHandler = new EventHandler(txtSellerTDS_TextChanged);
				TextBox textBox = _txtSellerTDS;
				if (textBox != null)
				{
					textBox.TextChanged -= textChangedHandler;
				}
				// Detach happens before this store, so the old text box stops reporting text
				// changes to the form once it is replaced.
				_txtSellerTDS = value;
				textBox = _txtSellerTDS;
				if (textBox != null)
				{
					textBox.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label277
		{
			get
			{
				return _Label277;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label277 = value;
			}
		}

		/// <summary>
		/// Carries six handlers, the most of any property here, including ComboCloseUp for combo
		/// cells in the grid.
		/// </summary>
		internal virtual FpSpread sprTCS
		{
			get
			{
				return _sprTCS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler advanceHandler = new AdvanceEventHandler(sprTCS_Advance);
				ChangeEventHandler changeHandler = new ChangeEventHandler(sprTCS_Change);
				EventHandler leaveHandler = new EventHandler(sprTCS_Leave);
				EventHandler enterHandler = new EventHandler(sprTCS_Enter);
				MouseEventHandler mouseDownHandler = new MouseEventHandler(sprTCS_MouseDown);
				// ComboCloseUp uses the EditorNotifyEventHandler delegate type, which differs from
				// the Change and Advance handlers, so it needs its own typed local.
				EditorNotifyEventHandler comboCloseUpHandler = new EditorNotifyEventHandler(sprTCS_ComboCloseUp);
				FpSpread spread = _sprTCS;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					spread.Change -= changeHandler;
					((Control)spread).Leave -= leaveHandler;
					((Control)spread).Enter -= enterHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					// ComboCloseUp is subscribed directly on the grid, not through the Control
					// cast, because it is the grid's own event.
					spread.ComboCloseUp -= comboCloseUpHandler;
				}
				_sprTCS = value;
				spread = _sprTCS;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					spread.Change += changeHandler;
					((Control)spread).Leave += leaveHandler;
					((Control)spread).Enter += enterHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					// After this line the new grid raises all six events into the sprTCS_ methods.
					// With a null value none are attached.
					spread.ComboCloseUp += comboCloseUpHandler;
				}
			}
		}

		internal virtual SheetView sprTCS_Sheet1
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
		/// Moves the TextChanged handler, so txtTotalTCS_TextChanged follows whichever text box is
		/// stored.
		/// </summary>
		internal virtual TextBox txtTotalTCS
		{
			get
			{
				return _txtTotalTCS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler textChangedHandler = new EventHandler(txtTotalTCS_TextChanged);
				TextBox textBox = _txtTotalTCS;
				if (textBox != null)
				{
					textBox.TextChanged -= textChangedHandler;
				}
				// If the same text box is reassigned, the remove then add leaves exactly one
				// TextChanged subscription.
				_txtTotalTCS = value;
				textBox = _txtTotalTCS;
				if (textBox != null)
				{
					textBox.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label172
		{
			get
			{
				return _Label172;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label172 = value;
			}
		}

		internal virtual Label Label171
		{
			get
			{
				return _Label171;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label171 = value;
			}
		}

		/// <summary>
		/// Stores the text box only; no TextChanged handler is moved here, unlike txtTotalTCS and
		/// txtTDS16A.
		/// </summary>
		internal virtual TextBox txtTotalAdvanceTax
		{
			get
			{
				return _txtTotalAdvanceTax;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalAdvanceTax = value;
			}
		}

		/// <summary>
		/// Moves the TextChanged handler, so only the currently stored text box reports to
		/// txtTDS16A_TextChanged.
		/// </summary>
		internal virtual TextBox txtTDS16A
		{
			get
			{
				return _txtTDS16A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler textChangedHandler = new EventHandler(txtTDS16A_TextChanged);
				TextBox textBox = _txtTDS16A;
				if (textBox != null)
				{
					textBox.TextChanged -= textChangedHandler;
				}
				// The stored field is re-read into the local below, so the attach targets exactly
				// what was just stored.
				_txtTDS16A = value;
				textBox = _txtTDS16A;
				if (textBox != null)
				{
					textBox.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label196
		{
			get
			{
				return _Label196;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label196 = value;
			}
		}

		internal virtual Label Label76
		{
			get
			{
				return _Label76;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label76 = value;
			}
		}

		/// <summary>
		/// Label reference stored without locking on read and without event wiring.
		/// </summary>
		internal virtual Label Label74
		{
			get
			{
				return _Label74;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label74 = value;
			}
		}
	}
}
