/*
 * Holds this form's deduction grids, their sheets, labels and total and deduction text boxes
 * behind properties whose setters keep event wiring in step with whichever control is assigned.
 * Each grid setter removes five handlers (Advance, Change, MouseDown, Enter, Leave) from the
 * control it replaces and attaches them to the new one. Every grid has its own set of handlers.
 * The text boxes share handlers instead: all total boxes here feed one TextChanged handler, and
 * the deduction and allowable boxes feed two more. Controls must be assigned through these
 * properties rather than their backing fields, or no handlers are attached.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra.My;

namespace ElveTra
{
	public partial class frmITR3_26 : Form
	{

		/// <summary>
		/// The setter is the only place in this file that connects the grid's events to the
		/// sprCGDeduction54 handlers, so a grid stored straight into _sprCGDeduction54 raises
		/// nothing on this form.
		/// </summary>
		internal virtual FpSpread sprCGDeduction54
		{
			get
			{
				return _sprCGDeduction54;
			}
			// Synchronized on an instance member locks the form instance for the whole setter, so
			// concurrent assignments to this form's properties run one at a time.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The delegates are rebuilt on every set. Removal still matches because delegates
				// for the same method and target compare equal.
				AdvanceEventHandler value2 = sprCGDeduction54_Advance;
				ChangeEventHandler value3 = sprCGDeduction54_Change;
				MouseEventHandler value4 = sprCGDeduction54_MouseDown;
				EventHandler value5 = sprCGDeduction54_Enter;
				EventHandler value6 = sprCGDeduction54_Leave;
				// The outgoing grid is read before the field is overwritten so its handlers can be
				// detached; otherwise a replaced grid would keep calling into this form.
				FpSpread fpSpread = _sprCGDeduction54;
				if (fpSpread != null)
				{
					// Detaching before attaching keeps each handler attached once. Example:
					// assigning grid G twice adds five handlers, then removes those five and adds
					// five again, so a single edit never calls sprCGDeduction54_Change twice.
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					((Control)fpSpread).MouseDown -= value4;
					((Control)fpSpread).Enter -= value5;
					((Control)fpSpread).Leave -= value6;
				}
				// Null is accepted. The old grid is detached, and the null check below skips
				// attaching, which leaves the property empty with no subscriptions.
				_sprCGDeduction54 = value;
				fpSpread = _sprCGDeduction54;
				if (fpSpread != null)
				{
					// Advance and Change are events of the grid itself, while MouseDown, Enter and
					// Leave come from the base Control, hence the casts.
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					((Control)fpSpread).MouseDown += value4;
					((Control)fpSpread).Enter += value5;
					((Control)fpSpread).Leave += value6;
				}
			}
		}

		/// <summary>
		/// Stores only the sheet reference. Unlike the grid, assigning a sheet attaches no
		/// handlers, so swapping it changes no event behaviour.
		/// </summary>
		internal virtual SheetView sprCGDeduction54_Sheet1
		{
			get
			{
				return _sprCGDeduction54_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction54_Sheet1 = value;
			}
		}

		/// <summary>
		/// Plain label holder with no events wired.
		/// </summary>
		internal virtual Label Label322
		{
			get
			{
				return _Label322;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label322 = value;
			}
		}

		/// <summary>
		/// TextChanged goes to txtTotalDeduction54_TextChanged, the one handler shared by every
		/// total box in this file (54B, 54D, 54EC, 54F, 54G, 54GA, 115F). A change in any of them
		/// raises it, and only the sender argument tells them apart.
		/// </summary>
		internal virtual TextBox txtTotalDeduction54B
		{
			get
			{
				return _txtTotalDeduction54B;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalDeduction54_TextChanged;
				// The same detach-then-attach order as the grids, so replacing or reassigning the
				// box never leaves the shared handler attached twice.
				TextBox textBox = _txtTotalDeduction54B;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				_txtTotalDeduction54B = value;
				textBox = _txtTotalDeduction54B;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// This grid is wired to its own sprCGDeduction54B handlers, not to those of
		/// sprCGDeduction54, so the two grids react independently.
		/// </summary>
		internal virtual FpSpread sprCGDeduction54B
		{
			get
			{
				return _sprCGDeduction54B;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprCGDeduction54B_Advance;
				ChangeEventHandler value3 = sprCGDeduction54B_Change;
				MouseEventHandler value4 = sprCGDeduction54B_MouseDown;
				EventHandler value5 = sprCGDeduction54B_Enter;
				EventHandler value6 = sprCGDeduction54B_Leave;
				// The old grid is taken before the field changes; skipping this step would leave
				// the replaced 54B grid still raising this form's handlers.
				FpSpread fpSpread = _sprCGDeduction54B;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					((Control)fpSpread).MouseDown -= value4;
					((Control)fpSpread).Enter -= value5;
					((Control)fpSpread).Leave -= value6;
				}
				// With null, the old grid has already lost its five handlers and nothing is
				// attached below.
				_sprCGDeduction54B = value;
				fpSpread = _sprCGDeduction54B;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					((Control)fpSpread).MouseDown += value4;
					((Control)fpSpread).Enter += value5;
					((Control)fpSpread).Leave += value6;
				}
			}
		}

		/// <summary>
		/// Sheet holder for the 54B grid; assignment only swaps the reference.
		/// </summary>
		internal virtual SheetView sprCGDeduction54B_Sheet1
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
		/// Plain label holder with no events.
		/// </summary>
		internal virtual Label Label324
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
		/// The 54D grid gets its own five handlers, following the same replace-and-rewire steps as
		/// the other grids.
		/// </summary>
		internal virtual FpSpread sprCGDeduction54D
		{
			get
			{
				return _sprCGDeduction54D;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprCGDeduction54D_Advance;
				ChangeEventHandler value3 = sprCGDeduction54D_Change;
				MouseEventHandler value4 = sprCGDeduction54D_MouseDown;
				EventHandler value5 = sprCGDeduction54D_Enter;
				EventHandler value6 = sprCGDeduction54D_Leave;
				// Captured before the overwrite so the previous 54D grid stops calling
				// sprCGDeduction54D handlers.
				FpSpread fpSpread = _sprCGDeduction54D;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					((Control)fpSpread).MouseDown -= value4;
					((Control)fpSpread).Enter -= value5;
					((Control)fpSpread).Leave -= value6;
				}
				// A null value simply clears the property after the old grid has been detached.
				_sprCGDeduction54D = value;
				fpSpread = _sprCGDeduction54D;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					((Control)fpSpread).MouseDown += value4;
					((Control)fpSpread).Enter += value5;
					((Control)fpSpread).Leave += value6;
				}
			}
		}

		/// <summary>
		/// Sheet holder for the 54D grid, with no wiring.
		/// </summary>
		internal virtual SheetView sprCGDeduction54D_Sheet1
		{
			get
			{
				return _sprCGDeduction54D_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction54D_Sheet1 = value;
			}
		}

		internal virtual Label Label326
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

		/// <summary>
		/// Another of the total boxes feeding the shared txtTotalDeduction54_TextChanged handler,
		/// so editing it triggers the same code as the 54B box.
		/// </summary>
		internal virtual TextBox txtTotalDeduction54D
		{
			get
			{
				return _txtTotalDeduction54D;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalDeduction54_TextChanged;
				// Reading the old box first lets the shared handler be removed from it; otherwise
				// the handler would still fire from a control the property no longer holds.
				TextBox textBox = _txtTotalDeduction54D;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				_txtTotalDeduction54D = value;
				textBox = _txtTotalDeduction54D;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The 54EC total box also routes to txtTotalDeduction54_TextChanged.
		/// </summary>
		internal virtual TextBox txtTotalDeduction54EC
		{
			get
			{
				return _txtTotalDeduction54EC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalDeduction54_TextChanged;
				// Detach from the old box before storing the new one, as with the other total
				// boxes.
				TextBox textBox = _txtTotalDeduction54EC;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				_txtTotalDeduction54EC = value;
				textBox = _txtTotalDeduction54EC;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The 54EC grid, wired to its own sprCGDeduction54EC handlers.
		/// </summary>
		internal virtual FpSpread sprCGDeduction54EC
		{
			get
			{
				return _sprCGDeduction54EC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprCGDeduction54EC_Advance;
				ChangeEventHandler value3 = sprCGDeduction54EC_Change;
				MouseEventHandler value4 = sprCGDeduction54EC_MouseDown;
				EventHandler value5 = sprCGDeduction54EC_Enter;
				EventHandler value6 = sprCGDeduction54EC_Leave;
				// The previous grid is captured so its Advance, Change, MouseDown, Enter and Leave
				// subscriptions can be dropped.
				FpSpread fpSpread = _sprCGDeduction54EC;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					((Control)fpSpread).MouseDown -= value4;
					((Control)fpSpread).Enter -= value5;
					((Control)fpSpread).Leave -= value6;
				}
				_sprCGDeduction54EC = value;
				fpSpread = _sprCGDeduction54EC;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					((Control)fpSpread).MouseDown += value4;
					((Control)fpSpread).Enter += value5;
					((Control)fpSpread).Leave += value6;
				}
			}
		}

		/// <summary>
		/// Sheet holder for the 54EC grid; setting it attaches nothing.
		/// </summary>
		internal virtual SheetView sprCGDeduction54EC_Sheet1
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

		internal virtual Label Label330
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
		/// The 54F total box shares txtTotalDeduction54_TextChanged with the other totals.
		/// </summary>
		internal virtual TextBox txtTotalDeduction54F
		{
			get
			{
				return _txtTotalDeduction54F;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalDeduction54_TextChanged;
				// The old box is read first so reassigning the same box removes and re-adds the
				// handler, keeping one subscription.
				TextBox textBox = _txtTotalDeduction54F;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				_txtTotalDeduction54F = value;
				textBox = _txtTotalDeduction54F;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The 54F grid, wired to the sprCGDeduction54F handlers.
		/// </summary>
		internal virtual FpSpread sprCGDeduction54F
		{
			get
			{
				return _sprCGDeduction54F;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprCGDeduction54F_Advance;
				ChangeEventHandler value3 = sprCGDeduction54F_Change;
				MouseEventHandler value4 = sprCGDeduction54F_MouseDown;
				EventHandler value5 = sprCGDeduction54F_Enter;
				EventHandler value6 = sprCGDeduction54F_Leave;
				// Captured before overwrite so a replaced 54F grid no longer raises this form's
				// handlers.
				FpSpread fpSpread = _sprCGDeduction54F;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					((Control)fpSpread).MouseDown -= value4;
					((Control)fpSpread).Enter -= value5;
					((Control)fpSpread).Leave -= value6;
				}
				_sprCGDeduction54F = value;
				fpSpread = _sprCGDeduction54F;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					((Control)fpSpread).MouseDown += value4;
					((Control)fpSpread).Enter += value5;
					((Control)fpSpread).Leave += value6;
				}
			}
		}

		/// <summary>
		/// Sheet holder for the 54F grid; assignment only stores it.
		/// </summary>
		internal virtual SheetView sprCGDeduction54F_Sheet1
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
		/// The 54G total box, wired to the shared total handler like the rest.
		/// </summary>
		internal virtual TextBox txtTotalDeduction54G
		{
			get
			{
				return _txtTotalDeduction54G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalDeduction54_TextChanged;
				// The same detach-first step; without it a swapped-out box would keep driving the
				// shared handler.
				TextBox textBox = _txtTotalDeduction54G;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				_txtTotalDeduction54G = value;
				textBox = _txtTotalDeduction54G;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The 54G grid, connected to its own five sprCGDeduction54G handlers.
		/// </summary>
		internal virtual FpSpread sprCGDeduction54G
		{
			get
			{
				return _sprCGDeduction54G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprCGDeduction54G_Advance;
				ChangeEventHandler value3 = sprCGDeduction54G_Change;
				MouseEventHandler value4 = sprCGDeduction54G_MouseDown;
				EventHandler value5 = sprCGDeduction54G_Enter;
				EventHandler value6 = sprCGDeduction54G_Leave;
				// The outgoing grid is kept long enough to unhook its handlers.
				FpSpread fpSpread = _sprCGDeduction54G;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					((Control)fpSpread).MouseDown -= value4;
					((Control)fpSpread).Enter -= value5;
					((Control)fpSpread).Leave -= value6;
				}
				_sprCGDeduction54G = value;
				fpSpread = _sprCGDeduction54G;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					((Control)fpSpread).MouseDown += value4;
					((Control)fpSpread).Enter += value5;
					((Control)fpSpread).Leave += value6;
				}
			}
		}

		/// <summary>
		/// Sheet holder for the 54G grid, with no event wiring.
		/// </summary>
		internal virtual SheetView sprCGDeduction54G_Sheet1
		{
			get
			{
				return _sprCGDeduction54G_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction54G_Sheet1 = value;
			}
		}

		/// <summary>
		/// Plain label holder.
		/// </summary>
		internal virtual Label Label332
		{
			get
			{
				return _Label332;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label332 = value;
			}
		}

		/// <summary>
		/// Plain label holder.
		/// </summary>
		internal virtual Label Label334
		{
			get
			{
				return _Label334;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label334 = value;
			}
		}

		/// <summary>
		/// The 54GA total box also triggers txtTotalDeduction54_TextChanged.
		/// </summary>
		internal virtual TextBox txtTotalDeduction54GA
		{
			get
			{
				return _txtTotalDeduction54GA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalDeduction54_TextChanged;
				// Detaching from the previous box keeps the shared handler from being fired by a
				// control the form no longer exposes.
				TextBox textBox = _txtTotalDeduction54GA;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				_txtTotalDeduction54GA = value;
				textBox = _txtTotalDeduction54GA;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The 54GA grid, wired to the sprCGDeduction54GA handlers.
		/// </summary>
		internal virtual FpSpread sprCGDeduction54GA
		{
			get
			{
				return _sprCGDeduction54GA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprCGDeduction54GA_Advance;
				ChangeEventHandler value3 = sprCGDeduction54GA_Change;
				MouseEventHandler value4 = sprCGDeduction54GA_MouseDown;
				EventHandler value5 = sprCGDeduction54GA_Enter;
				EventHandler value6 = sprCGDeduction54GA_Leave;
				// The old grid is captured before replacement so its five subscriptions can be
				// removed.
				FpSpread fpSpread = _sprCGDeduction54GA;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					((Control)fpSpread).MouseDown -= value4;
					((Control)fpSpread).Enter -= value5;
					((Control)fpSpread).Leave -= value6;
				}
				_sprCGDeduction54GA = value;
				fpSpread = _sprCGDeduction54GA;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					((Control)fpSpread).MouseDown += value4;
					((Control)fpSpread).Enter += value5;
					((Control)fpSpread).Leave += value6;
				}
			}
		}

		/// <summary>
		/// Sheet holder for the 54GA grid; only the reference changes.
		/// </summary>
		internal virtual SheetView sprCGDeduction54GA_Sheet1
		{
			get
			{
				return _sprCGDeduction54GA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction54GA_Sheet1 = value;
			}
		}

		/// <summary>
		/// Although named for 115F, this box is wired to txtTotalDeduction54_TextChanged, the same
		/// handler as the 54 total boxes.
		/// </summary>
		internal virtual TextBox txtTotalDeduction115F
		{
			get
			{
				return _txtTotalDeduction115F;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalDeduction54_TextChanged;
				// Old box detached first, matching the other total boxes.
				TextBox textBox = _txtTotalDeduction115F;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				_txtTotalDeduction115F = value;
				textBox = _txtTotalDeduction115F;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The 115F grid, connected to its own sprCGDeduction115F handlers with the same
		/// replace-and-rewire steps.
		/// </summary>
		internal virtual FpSpread sprCGDeduction115F
		{
			get
			{
				return _sprCGDeduction115F;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprCGDeduction115F_Advance;
				ChangeEventHandler value3 = sprCGDeduction115F_Change;
				MouseEventHandler value4 = sprCGDeduction115F_MouseDown;
				EventHandler value5 = sprCGDeduction115F_Enter;
				EventHandler value6 = sprCGDeduction115F_Leave;
				// The previous 115F grid is read first so it stops raising this form's handlers
				// once replaced.
				FpSpread fpSpread = _sprCGDeduction115F;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					((Control)fpSpread).MouseDown -= value4;
					((Control)fpSpread).Enter -= value5;
					((Control)fpSpread).Leave -= value6;
				}
				_sprCGDeduction115F = value;
				fpSpread = _sprCGDeduction115F;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					((Control)fpSpread).MouseDown += value4;
					((Control)fpSpread).Enter += value5;
					((Control)fpSpread).Leave += value6;
				}
			}
		}

		/// <summary>
		/// Plain label holder.
		/// </summary>
		internal virtual Label Label345
		{
			get
			{
				return _Label345;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label345 = value;
			}
		}

		/// <summary>
		/// This Part C box is wired to txtPartBDeductionAllowable_TextChanged, which it shares with
		/// txtPartBDeductionAllowable and txtPartCAandDDeductionAllowable, so a change in any of
		/// the three runs the same handler.
		/// </summary>
		internal virtual TextBox txtPartCDeductionAllowable
		{
			get
			{
				return _txtPartCDeductionAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPartBDeductionAllowable_TextChanged;
				// Detach-first keeps the shared handler attached once, even when the same box is
				// assigned again.
				TextBox textBox = _txtPartCDeductionAllowable;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				_txtPartCDeductionAllowable = value;
				textBox = _txtPartCDeductionAllowable;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// This box routes TextChanged to txtPartBDeduction_TextChanged, the handler it shares with
		/// txtPartBDeduction and txtPartCAandDDeduction.
		/// </summary>
		internal virtual TextBox txtPartCDeduction
		{
			get
			{
				return _txtPartCDeduction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPartBDeduction_TextChanged;
				// The old box is captured so the shared handler is removed from it before the new
				// box is stored.
				TextBox textBox = _txtPartCDeduction;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				_txtPartCDeduction = value;
				textBox = _txtPartCDeduction;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Plain label holder.
		/// </summary>
		internal virtual Label Label346
		{
			get
			{
				return _Label346;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label346 = value;
			}
		}

		/// <summary>
		/// One of three allowable boxes sharing txtPartBDeductionAllowable_TextChanged.
		/// </summary>
		internal virtual TextBox txtPartBDeductionAllowable
		{
			get
			{
				return _txtPartBDeductionAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPartBDeductionAllowable_TextChanged;
				// Same detach-then-attach order, so replacing the box never leaves the handler on
				// two controls.
				TextBox textBox = _txtPartBDeductionAllowable;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				_txtPartBDeductionAllowable = value;
				textBox = _txtPartBDeductionAllowable;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// One of three deduction boxes feeding txtPartBDeduction_TextChanged.
		/// </summary>
		internal virtual TextBox txtPartBDeduction
		{
			get
			{
				return _txtPartBDeduction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPartBDeduction_TextChanged;
				// Reading the old box first lets its subscription be dropped before the new box is
				// stored.
				TextBox textBox = _txtPartBDeduction;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				_txtPartBDeduction = value;
				textBox = _txtPartBDeduction;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Plain label holder.
		/// </summary>
		internal virtual Label Label348
		{
			get
			{
				return _Label348;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label348 = value;
			}
		}

		/// <summary>
		/// The third allowable box on the shared txtPartBDeductionAllowable_TextChanged handler.
		/// </summary>
		internal virtual TextBox txtPartCAandDDeductionAllowable
		{
			get
			{
				return _txtPartCAandDDeductionAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPartBDeductionAllowable_TextChanged;
				// The old box is detached first so the shared handler fires only from the box
				// currently held.
				TextBox textBox = _txtPartCAandDDeductionAllowable;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				_txtPartCAandDDeductionAllowable = value;
				textBox = _txtPartCAandDDeductionAllowable;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The third deduction box on txtPartBDeduction_TextChanged.
		/// </summary>
		internal virtual TextBox txtPartCAandDDeduction
		{
			get
			{
				return _txtPartCAandDDeduction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPartBDeduction_TextChanged;
				// With null, the old box loses the handler and nothing is attached below, leaving
				// the property empty.
				TextBox textBox = _txtPartCAandDDeduction;
				if (textBox != null)
				{
					((Control)textBox).TextChanged -= value2;
				}
				_txtPartCAandDDeduction = value;
				textBox = _txtPartCAandDDeduction;
				if (textBox != null)
				{
					((Control)textBox).TextChanged += value2;
				}
			}
		}
	}
}
