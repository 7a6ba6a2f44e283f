/*
 * Exposes the form's labels, text boxes, a combo box and FarPoint Spread grids through properties
 * over private backing fields, so that swapping a control also moves its event subscriptions. A
 * plain property only stores or returns the reference. An event-bearing property's setter detaches
 * the shared handler from the old control, stores the new one, then attaches the handler to it.
 * Handlers are shared across controls: all five capital-gain deduction total boxes raise
 * txtTotalDeduction54_TextChanged, all eight "Allowable" boxes raise txt80CAllowable_TextChanged,
 * and all eight "Amt" boxes raise txt80CAmt_TextChanged. Every setter is marked Synchronized, so
 * it runs under a lock on the form instance, while getters take no lock.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using VB = Microsoft.VisualBasic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data.OleDb;
using System.Drawing.Printing;
using System.Diagnostics.Eventing;
using System.Runtime.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;

namespace ElveTra
{
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{
		
		/// <summary>
		/// Sheet view of the first capital-gain deduction grid. The setter only stores the
		/// reference and subscribes to nothing, so sheet events reach this form only through
		/// handlers hooked on the owning FpSpread.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54_Sheet1
		{
			get
			{
				return _sprCGDeduction54_Sheet1;
			}

			// Synchronized makes the runtime lock on this form instance for the whole setter, so
			// two threads assigning the property are serialized. The getter is not marked and
			// takes no lock, so a read can overlap a set.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction54_Sheet1 = value;
			}
		}
		
		/// <summary>
		/// Plain label reference with no events attached; replacing it changes only what the field
		/// points to.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label309
		{
			get
			{
				return _Label309;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label309 = value;
			}
		}
		
		/// <summary>
		/// Plain label, stored and returned as is, like the other LabelNNN properties here.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label143
		{
			get
			{
				return _Label143;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label143 = value;
			}
		}
		
		/// <summary>
		/// Total box for the first deduction grid. Its setter keeps exactly one TextChanged
		/// subscription on whichever TextBox is current.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalDeduction54
		{
			get
			{
				return _txtTotalDeduction54;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The handler delegate is built once and used for both removal and addition.
				// Delegates compare equal by target and method, so the -= below finds the
				// subscription that an earlier += made.
				EventHandler obj = txtTotalDeduction54_TextChanged;
				// Reads the control being replaced. On the first assignment, for example during
				// form setup, the field is still null and nothing is detached.
				TextBox withEventsField__txtTotalDeduction = _txtTotalDeduction54;
				if (withEventsField__txtTotalDeduction != null)
				{
					withEventsField__txtTotalDeduction.TextChanged -= obj;
				}

				// Detaching comes before this store. Without it, the old TextBox would keep
				// raising txtTotalDeduction54_TextChanged after it was replaced, and setting the
				// same box twice would not double-subscribe it.
				_txtTotalDeduction54 = value;
				withEventsField__txtTotalDeduction = _txtTotalDeduction54;
				// Assigning null leaves no control subscribed; a later non-null assignment
				// subscribes again.
				if (withEventsField__txtTotalDeduction != null)
				{
					withEventsField__txtTotalDeduction.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Plain label with no wired events.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label311
		{
			get
			{
				return _Label311;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label311 = value;
			}
		}
		
		/// <summary>
		/// Grid for the 54B deduction rows. Its setter moves three handlers at once: Advance,
		/// Change and MouseDown.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54B
		{
			get
			{
				return _sprCGDeduction54B;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// All three delegates are created before any detach, so removal and re-addition
				// use equal delegate values for this form instance.
				AdvanceEventHandler obj = sprCGDeduction54B_Advance;
				ChangeEventHandler obj1 = sprCGDeduction54B_Change;
				MouseEventHandler obj2 = sprCGDeduction54B_MouseDown;
				FpSpread withEventsField__sprCGDeduction54B = _sprCGDeduction54B;
				// MouseDown is reached through a cast to Control, so the subscription uses the
				// standard WinForms mouse event with a MouseEventHandler, not a Spread-specific
				// event.
				if (withEventsField__sprCGDeduction54B != null)
				{
					withEventsField__sprCGDeduction54B.Advance -= obj;
					withEventsField__sprCGDeduction54B.Change -= obj1;
					((Control)withEventsField__sprCGDeduction54B).MouseDown -= obj2;
				}

				// The new grid is stored only after all three handlers have left the old one. A
				// replaced grid therefore cannot keep raising Advance, Change or MouseDown into
				// this form.
				_sprCGDeduction54B = value;
				withEventsField__sprCGDeduction54B = _sprCGDeduction54B;
				if (withEventsField__sprCGDeduction54B != null)
				{
					// Subscribing in the same order as removal keeps the pattern symmetric.
					// Assigning the same grid again yields one subscription of each handler, not
					// two.
					withEventsField__sprCGDeduction54B.Advance += obj;
					withEventsField__sprCGDeduction54B.Change += obj1;
					((Control)withEventsField__sprCGDeduction54B).MouseDown += obj2;
				}

			}
		}
		
		/// <summary>
		/// Sheet view for the 54B grid. Its setter has no event wiring; events come through the
		/// sprCGDeduction54B property.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54B_Sheet1
		{
			get
			{
				return _sprCGDeduction54B_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction54B_Sheet1 = value;
			}
		}
		
		/// <summary>
		/// Total for the 54B grid. It subscribes the same txtTotalDeduction54_TextChanged handler
		/// as the 54, 54EC, 54F and 115F totals, so the handler must use its sender argument, or
		/// re-read all totals, to know which box changed.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalDeduction54B
		{
			get
			{
				return _txtTotalDeduction54B;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same handler method as the other deduction totals. An edit in any one of them
				// runs the same recalculation path.
				EventHandler obj = txtTotalDeduction54_TextChanged;
				TextBox withEventsField__txtTotalDeduction54B = _txtTotalDeduction54B;
				if (withEventsField__txtTotalDeduction54B != null)
				{
					withEventsField__txtTotalDeduction54B.TextChanged -= obj;
				}

				// Stored after the old box is detached, matching the ordering used by every wired
				// setter here.
				_txtTotalDeduction54B = value;
				withEventsField__txtTotalDeduction54B = _txtTotalDeduction54B;
				if (withEventsField__txtTotalDeduction54B != null)
				{
					withEventsField__txtTotalDeduction54B.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Grid for the 54EC deduction rows. Unlike the 54B, 54F and 115F grids, its setter wires
		/// only Advance and Change, so mouse presses on it reach no MouseDown handler of this form.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
		{
			get
			{
				return _sprCGDeduction54EC;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Only two delegates are needed here because MouseDown is not part of this grid's
				// wiring.
				AdvanceEventHandler obj = sprCGDeduction54EC_Advance;
				ChangeEventHandler obj1 = sprCGDeduction54EC_Change;
				FpSpread withEventsField__sprCGDeduction54EC = _sprCGDeduction54EC;
				if (withEventsField__sprCGDeduction54EC != null)
				{
					withEventsField__sprCGDeduction54EC.Advance -= obj;
					withEventsField__sprCGDeduction54EC.Change -= obj1;
				}

				// Swapping the grid moves the Advance and Change subscriptions from the previous
				// grid to this one.
				_sprCGDeduction54EC = value;
				withEventsField__sprCGDeduction54EC = _sprCGDeduction54EC;
				if (withEventsField__sprCGDeduction54EC != null)
				{
					withEventsField__sprCGDeduction54EC.Advance += obj;
					withEventsField__sprCGDeduction54EC.Change += obj1;
				}

			}
		}
		
		/// <summary>
		/// Sheet view behind the 54EC grid; plain reference with no event wiring.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1
		{
			get
			{
				return _sprCGDeduction54EC_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction54EC_Sheet1 = value;
			}
		}
		
		/// <summary>
		/// Plain label with no event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label313
		{
			get
			{
				return _Label313;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label313 = value;
			}
		}
		
		/// <summary>
		/// Total box for the 54EC grid, also routed to txtTotalDeduction54_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalDeduction54EC
		{
			get
			{
				return _txtTotalDeduction54EC;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Shared handler: this box's edits are handled by the same method as the other
				// four deduction totals.
				EventHandler obj = txtTotalDeduction54_TextChanged;
				TextBox withEventsField__txtTotalDeduction54EC = _txtTotalDeduction54EC;
				if (withEventsField__txtTotalDeduction54EC != null)
				{
					withEventsField__txtTotalDeduction54EC.TextChanged -= obj;
				}

				// The old 54EC total box was detached just above, so at most one TextBox at a time
				// raises the handler through this property.
				_txtTotalDeduction54EC = value;
				withEventsField__txtTotalDeduction54EC = _txtTotalDeduction54EC;
				if (withEventsField__txtTotalDeduction54EC != null)
				{
					withEventsField__txtTotalDeduction54EC.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Grid for the 54F deduction rows, wired like the 54B grid with Advance, Change and
		/// MouseDown.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54F
		{
			get
			{
				return _sprCGDeduction54F;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Handlers specific to the 54F grid; none are shared with the other grids.
				AdvanceEventHandler obj = sprCGDeduction54F_Advance;
				ChangeEventHandler obj1 = sprCGDeduction54F_Change;
				MouseEventHandler obj2 = sprCGDeduction54F_MouseDown;
				FpSpread withEventsField__sprCGDeduction54F = _sprCGDeduction54F;
				if (withEventsField__sprCGDeduction54F != null)
				{
					withEventsField__sprCGDeduction54F.Advance -= obj;
					withEventsField__sprCGDeduction54F.Change -= obj1;
					((Control)withEventsField__sprCGDeduction54F).MouseDown -= obj2;
				}

				// The replacement grid is stored only after the old one is unsubscribed from all
				// three events.
				_sprCGDeduction54F = value;
				withEventsField__sprCGDeduction54F = _sprCGDeduction54F;
				if (withEventsField__sprCGDeduction54F != null)
				{
					// Re-subscribes the three handlers on the new grid. A null value skips this
					// step, which leaves the form with no 54F grid events.
					withEventsField__sprCGDeduction54F.Advance += obj;
					withEventsField__sprCGDeduction54F.Change += obj1;
					((Control)withEventsField__sprCGDeduction54F).MouseDown += obj2;
				}

			}
		}
		
		/// <summary>
		/// Sheet view of the 54F grid; the setter stores the reference only.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54F_Sheet1
		{
			get
			{
				return _sprCGDeduction54F_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction54F_Sheet1 = value;
			}
		}
		
		/// <summary>
		/// Plain label with no event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label317
		{
			get
			{
				return _Label317;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label317 = value;
			}
		}
		
		/// <summary>
		/// Total box for the 54F grid, sharing txtTotalDeduction54_TextChanged with the other
		/// deduction totals.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalDeduction54F
		{
			get
			{
				return _txtTotalDeduction54F;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same shared handler, so a change here triggers the same recalculation as a
				// change in any other deduction total.
				EventHandler obj = txtTotalDeduction54_TextChanged;
				TextBox withEventsField__txtTotalDeduction54F = _txtTotalDeduction54F;
				if (withEventsField__txtTotalDeduction54F != null)
				{
					withEventsField__txtTotalDeduction54F.TextChanged -= obj;
				}

				// Detach-then-store ordering, so the previous 54F total box stops raising the
				// handler before this one starts.
				_txtTotalDeduction54F = value;
				withEventsField__txtTotalDeduction54F = _txtTotalDeduction54F;
				if (withEventsField__txtTotalDeduction54F != null)
				{
					withEventsField__txtTotalDeduction54F.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Plain label with no event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label321
		{
			get
			{
				return _Label321;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label321 = value;
			}
		}
		
		/// <summary>
		/// Grid for the 115F deduction rows, wired with Advance, Change and MouseDown like the 54B
		/// and 54F grids.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction115F
		{
			get
			{
				return _sprCGDeduction115F;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Delegates for the 115F grid's own handlers, built once for use in both removal
				// and addition.
				AdvanceEventHandler obj = sprCGDeduction115F_Advance;
				ChangeEventHandler obj1 = sprCGDeduction115F_Change;
				MouseEventHandler obj2 = sprCGDeduction115F_MouseDown;
				FpSpread withEventsField__sprCGDeduction115F = _sprCGDeduction115F;
				if (withEventsField__sprCGDeduction115F != null)
				{
					withEventsField__sprCGDeduction115F.Advance -= obj;
					withEventsField__sprCGDeduction115F.Change -= obj1;
					((Control)withEventsField__sprCGDeduction115F).MouseDown -= obj2;
				}

				// Stored after unsubscribing the previous grid, so only the current 115F grid
				// drives these handlers.
				_sprCGDeduction115F = value;
				withEventsField__sprCGDeduction115F = _sprCGDeduction115F;
				if (withEventsField__sprCGDeduction115F != null)
				{
					withEventsField__sprCGDeduction115F.Advance += obj;
					withEventsField__sprCGDeduction115F.Change += obj1;
					((Control)withEventsField__sprCGDeduction115F).MouseDown += obj2;
				}

			}
		}
		
		/// <summary>
		/// Sheet view of the 115F grid, stored without event wiring.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction115F_Sheet1
		{
			get
			{
				return _sprCGDeduction115F_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction115F_Sheet1 = value;
			}
		}
		
		/// <summary>
		/// Plain label with no event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label323
		{
			get
			{
				return _Label323;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label323 = value;
			}
		}
		
		/// <summary>
		/// Total box for the 115F grid. Although its name differs, it uses
		/// txtTotalDeduction54_TextChanged like the four section-54 totals.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalDeduction115F
		{
			get
			{
				return _txtTotalDeduction115F;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Shared handler: edits here run the same method as the section-54 totals.
				EventHandler obj = txtTotalDeduction54_TextChanged;
				TextBox withEventsField__txtTotalDeduction115F = _txtTotalDeduction115F;
				if (withEventsField__txtTotalDeduction115F != null)
				{
					withEventsField__txtTotalDeduction115F.TextChanged -= obj;
				}

				_txtTotalDeduction115F = value;
				withEventsField__txtTotalDeduction115F = _txtTotalDeduction115F;
				if (withEventsField__txtTotalDeduction115F != null)
				{
					withEventsField__txtTotalDeduction115F.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Plain label with no event wiring; Label327 through Label324 below follow the same
		/// pattern.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label327
		{
			get
			{
				return _Label327;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label327 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label326
		{
			get
			{
				return _Label326;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label326 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label325
		{
			get
			{
				return _Label325;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label325 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label324
		{
			get
			{
				return _Label324;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label324 = value;
			}
		}
		
		/// <summary>
		/// Plain label with no event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label331
		{
			get
			{
				return _Label331;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label331 = value;
			}
		}
		
		/// <summary>
		/// Allowable amount box for 80CCD1B. Like all eight "Allowable" boxes here (80C, 80CCC,
		/// 80CCD1 employee, 80CCD1B, 80CCD2 employer, 80D, 80DD, 80E), it raises
		/// txt80CAllowable_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80CCD1BAllowable
		{
			get
			{
				return _txt80CCD1BAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The handler is shared across every allowable box, so it can tell which box
				// changed only from its sender argument.
				EventHandler obj = txt80CAllowable_TextChanged;
				TextBox withEventsField__txt80CCD1BAllowable = _txt80CCD1BAllowable;
				if (withEventsField__txt80CCD1BAllowable != null)
				{
					withEventsField__txt80CCD1BAllowable.TextChanged -= obj;
				}

				_txt80CCD1BAllowable = value;
				withEventsField__txt80CCD1BAllowable = _txt80CCD1BAllowable;
				if (withEventsField__txt80CCD1BAllowable != null)
				{
					withEventsField__txt80CCD1BAllowable.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Entered amount box for 80CCD1B. All eight "Amt" boxes route TextChanged to one handler,
		/// txt80CAmt_TextChanged, which is separate from the handler for allowable boxes.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80CCD1BAmt
		{
			get
			{
				return _txt80CCD1BAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Shared "Amt" handler: a change in any claimed-amount box runs this same method.
				EventHandler obj = txt80CAmt_TextChanged;
				TextBox withEventsField__txt80CCD1BAmt = _txt80CCD1BAmt;
				if (withEventsField__txt80CCD1BAmt != null)
				{
					withEventsField__txt80CCD1BAmt.TextChanged -= obj;
				}

				// Detaching the old box first keeps one subscription per current box, even when
				// the same box is assigned twice.
				_txt80CCD1BAmt = value;
				withEventsField__txt80CCD1BAmt = _txt80CCD1BAmt;
				if (withEventsField__txt80CCD1BAmt != null)
				{
					withEventsField__txt80CCD1BAmt.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Plain label with no event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label330
		{
			get
			{
				return _Label330;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label330 = value;
			}
		}
		
		/// <summary>
		/// Allowable box for the 80CCD1 employee row, routed to the shared allowable handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80CCD1EmployeeAllowable
		{
			get
			{
				return _txt80CCD1EmployeeAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				TextBox withEventsField__txt80CCD1EmployeeAllowable = _txt80CCD1EmployeeAllowable;
				if (withEventsField__txt80CCD1EmployeeAllowable != null)
				{
					withEventsField__txt80CCD1EmployeeAllowable.TextChanged -= obj;
				}

				_txt80CCD1EmployeeAllowable = value;
				withEventsField__txt80CCD1EmployeeAllowable = _txt80CCD1EmployeeAllowable;
				if (withEventsField__txt80CCD1EmployeeAllowable != null)
				{
					withEventsField__txt80CCD1EmployeeAllowable.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Amount box for the 80CCD1 employee row, routed to the shared amount handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80CCD1EmployeeAmt
		{
			get
			{
				return _txt80CCD1EmployeeAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				TextBox withEventsField__txt80CCD1EmployeeAmt = _txt80CCD1EmployeeAmt;
				if (withEventsField__txt80CCD1EmployeeAmt != null)
				{
					withEventsField__txt80CCD1EmployeeAmt.TextChanged -= obj;
				}

				_txt80CCD1EmployeeAmt = value;
				withEventsField__txt80CCD1EmployeeAmt = _txt80CCD1EmployeeAmt;
				if (withEventsField__txt80CCD1EmployeeAmt != null)
				{
					withEventsField__txt80CCD1EmployeeAmt.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Plain label with no event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label329
		{
			get
			{
				return _Label329;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label329 = value;
			}
		}
		
		/// <summary>
		/// Allowable box for 80CCC; same shared handler as the other allowable boxes.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80CCCAllowable
		{
			get
			{
				return _txt80CCCAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				TextBox withEventsField__txt80CCCAllowable = _txt80CCCAllowable;
				if (withEventsField__txt80CCCAllowable != null)
				{
					withEventsField__txt80CCCAllowable.TextChanged -= obj;
				}

				_txt80CCCAllowable = value;
				withEventsField__txt80CCCAllowable = _txt80CCCAllowable;
				if (withEventsField__txt80CCCAllowable != null)
				{
					withEventsField__txt80CCCAllowable.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Amount box for 80CCC; same shared handler as the other amount boxes.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80CCCAmt
		{
			get
			{
				return _txt80CCCAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				TextBox withEventsField__txt80CCCAmt = _txt80CCCAmt;
				if (withEventsField__txt80CCCAmt != null)
				{
					withEventsField__txt80CCCAmt.TextChanged -= obj;
				}

				_txt80CCCAmt = value;
				withEventsField__txt80CCCAmt = _txt80CCCAmt;
				if (withEventsField__txt80CCCAmt != null)
				{
					withEventsField__txt80CCCAmt.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Plain label with no event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label328
		{
			get
			{
				return _Label328;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label328 = value;
			}
		}
		
		/// <summary>
		/// Allowable box for 80C. The shared allowable handler is named after this box but also
		/// serves the other seven.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80CAllowable
		{
			get
			{
				return _txt80CAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The handler is subscribed here under its own name; other allowable setters reuse
				// this method rather than having their own.
				EventHandler obj = txt80CAllowable_TextChanged;
				TextBox withEventsField__txt80CAllowable = _txt80CAllowable;
				if (withEventsField__txt80CAllowable != null)
				{
					withEventsField__txt80CAllowable.TextChanged -= obj;
				}

				_txt80CAllowable = value;
				withEventsField__txt80CAllowable = _txt80CAllowable;
				if (withEventsField__txt80CAllowable != null)
				{
					withEventsField__txt80CAllowable.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Amount box for 80C, whose handler name is the one all amount boxes share.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80CAmt
		{
			get
			{
				return _txt80CAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				TextBox withEventsField__txt80CAmt = _txt80CAmt;
				if (withEventsField__txt80CAmt != null)
				{
					withEventsField__txt80CAmt.TextChanged -= obj;
				}

				// Stored after detaching, so the previous 80C amount box no longer raises
				// txt80CAmt_TextChanged.
				_txt80CAmt = value;
				withEventsField__txt80CAmt = _txt80CAmt;
				if (withEventsField__txt80CAmt != null)
				{
					withEventsField__txt80CAmt.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Plain label with no event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label333
		{
			get
			{
				return _Label333;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label333 = value;
			}
		}
		
		/// <summary>
		/// Allowable box for the 80CCD2 employer row, routed to the shared allowable handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80CCD2EmployerAllowable
		{
			get
			{
				return _txt80CCD2EmployerAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				TextBox withEventsField__txt80CCD2EmployerAllowable = _txt80CCD2EmployerAllowable;
				if (withEventsField__txt80CCD2EmployerAllowable != null)
				{
					withEventsField__txt80CCD2EmployerAllowable.TextChanged -= obj;
				}

				_txt80CCD2EmployerAllowable = value;
				withEventsField__txt80CCD2EmployerAllowable = _txt80CCD2EmployerAllowable;
				if (withEventsField__txt80CCD2EmployerAllowable != null)
				{
					withEventsField__txt80CCD2EmployerAllowable.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Amount box for the 80CCD2 employer row, routed to the shared amount handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80CCD2EmployerAmt
		{
			get
			{
				return _txt80CCD2EmployerAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				TextBox withEventsField__txt80CCD2EmployerAmt = _txt80CCD2EmployerAmt;
				if (withEventsField__txt80CCD2EmployerAmt != null)
				{
					withEventsField__txt80CCD2EmployerAmt.TextChanged -= obj;
				}

				_txt80CCD2EmployerAmt = value;
				withEventsField__txt80CCD2EmployerAmt = _txt80CCD2EmployerAmt;
				if (withEventsField__txt80CCD2EmployerAmt != null)
				{
					withEventsField__txt80CCD2EmployerAmt.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Allowable box for 80D, routed to the shared allowable handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80DAllowable
		{
			get
			{
				return _txt80DAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				TextBox withEventsField__txt80DAllowable = _txt80DAllowable;
				if (withEventsField__txt80DAllowable != null)
				{
					withEventsField__txt80DAllowable.TextChanged -= obj;
				}

				_txt80DAllowable = value;
				withEventsField__txt80DAllowable = _txt80DAllowable;
				if (withEventsField__txt80DAllowable != null)
				{
					withEventsField__txt80DAllowable.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Amount box for 80D, routed to the shared amount handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80DAmt
		{
			get
			{
				return _txt80DAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				TextBox withEventsField__txt80DAmt = _txt80DAmt;
				if (withEventsField__txt80DAmt != null)
				{
					withEventsField__txt80DAmt.TextChanged -= obj;
				}

				_txt80DAmt = value;
				withEventsField__txt80DAmt = _txt80DAmt;
				if (withEventsField__txt80DAmt != null)
				{
					withEventsField__txt80DAmt.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Allowable box for 80DD, routed to the shared allowable handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80DDAllowable
		{
			get
			{
				return _txt80DDAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				TextBox withEventsField__txt80DDAllowable = _txt80DDAllowable;
				if (withEventsField__txt80DDAllowable != null)
				{
					withEventsField__txt80DDAllowable.TextChanged -= obj;
				}

				_txt80DDAllowable = value;
				withEventsField__txt80DDAllowable = _txt80DDAllowable;
				if (withEventsField__txt80DDAllowable != null)
				{
					withEventsField__txt80DDAllowable.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Amount box for 80DD, routed to the shared amount handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80DDAmt
		{
			get
			{
				return _txt80DDAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				TextBox withEventsField__txt80DDAmt = _txt80DDAmt;
				if (withEventsField__txt80DDAmt != null)
				{
					withEventsField__txt80DDAmt.TextChanged -= obj;
				}

				_txt80DDAmt = value;
				withEventsField__txt80DDAmt = _txt80DDAmt;
				if (withEventsField__txt80DDAmt != null)
				{
					withEventsField__txt80DDAmt.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Type selector for 80DD. Its setter wires no events, so a selection change is not
		/// reported to this form through this property; its value is only seen when some code reads
		/// it.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cbo80DDType
		{
			get
			{
				return _cbo80DDType;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cbo80DDType = value;
			}
		}
		
		/// <summary>
		/// Plain label with no event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label337
		{
			get
			{
				return _Label337;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label337 = value;
			}
		}
		
		/// <summary>
		/// Allowable box for 80E, the last of the eight routed to txt80CAllowable_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80EAllowable
		{
			get
			{
				return _txt80EAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				TextBox withEventsField__txt80EAllowable = _txt80EAllowable;
				if (withEventsField__txt80EAllowable != null)
				{
					withEventsField__txt80EAllowable.TextChanged -= obj;
				}

				_txt80EAllowable = value;
				withEventsField__txt80EAllowable = _txt80EAllowable;
				if (withEventsField__txt80EAllowable != null)
				{
					withEventsField__txt80EAllowable.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Amount box for 80E, the last of the eight routed to txt80CAmt_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80EAmt
		{
			get
			{
				return _txt80EAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				TextBox withEventsField__txt80EAmt = _txt80EAmt;
				if (withEventsField__txt80EAmt != null)
				{
					withEventsField__txt80EAmt.TextChanged -= obj;
				}

				_txt80EAmt = value;
				withEventsField__txt80EAmt = _txt80EAmt;
				if (withEventsField__txt80EAmt != null)
				{
					withEventsField__txt80EAmt.TextChanged += obj;
				}

			}
		}
		
		/// <summary>
		/// Plain label with no event wiring, stored and returned under the same synchronized-setter
		/// pattern as every property here.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label339
		{
			get
			{
				return _Label339;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label339 = value;
			}
		}
	}
}
