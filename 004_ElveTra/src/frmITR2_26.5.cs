/*
 * Exposes the form's controls as properties whose setters move the form's event handlers from the
 * previously stored control to the new one. Seven spreadsheet grids are each wired for Advance,
 * MouseDown and Change, the HRA grid only for Change, and a check box, two link labels, a picture
 * box and a button for one event apiece. Each setter first unsubscribes the handlers from the old
 * control held in the backing field, then stores the new control, then subscribes the same
 * handlers to it. Assigning null just detaches and leaves nothing wired. Getters return the
 * backing field without any locking.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2_26 : Form
	{
		/// <summary>
		/// The getter is a plain field read; all the event wiring for this grid happens in the
		/// setter.
		/// </summary>
		internal virtual FpSpread sprInt80E
		{
			get
			{
				return _sprInt80E;
			}
			// Synchronized on an instance member locks on the form object itself, so two
			// assignments cannot interleave their detach and attach steps.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// New delegates are built on every call, yet "-=" still removes the earlier
				// subscription because delegates compare equal when they point at the same method
				// on the same target.
				AdvanceEventHandler value2 = sprInt80E_Advance;
				MouseEventHandler mouseEventHandler = sprInt80E_MouseDown;
				ChangeEventHandler value3 = sprInt80E_Change;
				FpSpread fpSpread = _sprInt80E;
				// On the first assignment the backing field is still null, so there is no old grid
				// to detach from.
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				// The field is replaced only after the old grid is unhooked; storing it first
				// would lose the reference and leave the old grid still raising these handlers.
				_sprInt80E = value;
				fpSpread = _sprInt80E;
				// Reassigning the same grid detaches and then reattaches, so each handler ends up
				// subscribed once, not twice.
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		/// <summary>
		/// Same detach, store and attach sequence as sprInt80E, with this grid's own Advance,
		/// MouseDown and Change handlers.
		/// </summary>
		internal virtual FpSpread sprInt80EEA
		{
			get
			{
				return _sprInt80EEA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprInt80EEA_Advance;
				MouseEventHandler mouseEventHandler = sprInt80EEA_MouseDown;
				ChangeEventHandler value3 = sprInt80EEA_Change;
				FpSpread fpSpread = _sprInt80EEA;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				_sprInt80EEA = value;
				fpSpread = _sprInt80EEA;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		/// <summary>
		/// Same three-event wiring again, bound to the sprInt80EEB handlers.
		/// </summary>
		internal virtual FpSpread sprInt80EEB
		{
			get
			{
				return _sprInt80EEB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprInt80EEB_Advance;
				MouseEventHandler mouseEventHandler = sprInt80EEB_MouseDown;
				ChangeEventHandler value3 = sprInt80EEB_Change;
				FpSpread fpSpread = _sprInt80EEB;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				_sprInt80EEB = value;
				fpSpread = _sprInt80EEB;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		/// <summary>
		/// The four health-insurance grids that follow repeat the three-event pattern, each with
		/// handlers named after its own property.
		/// </summary>
		internal virtual FpSpread spr80DHealthIns2a
		{
			get
			{
				return _spr80DHealthIns2a;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = spr80DHealthIns2a_Advance;
				MouseEventHandler mouseEventHandler = spr80DHealthIns2a_MouseDown;
				ChangeEventHandler value3 = spr80DHealthIns2a_Change;
				FpSpread fpSpread = _spr80DHealthIns2a;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				_spr80DHealthIns2a = value;
				fpSpread = _spr80DHealthIns2a;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		/// <summary>
		/// Handlers here are the 1a set, separate from the 2a set above, so each grid reacts
		/// independently.
		/// </summary>
		internal virtual FpSpread spr80DHealthIns1a
		{
			get
			{
				return _spr80DHealthIns1a;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = spr80DHealthIns1a_Advance;
				MouseEventHandler mouseEventHandler = spr80DHealthIns1a_MouseDown;
				ChangeEventHandler value3 = spr80DHealthIns1a_Change;
				FpSpread fpSpread = _spr80DHealthIns1a;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				_spr80DHealthIns1a = value;
				fpSpread = _spr80DHealthIns1a;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		/// <summary>
		/// Wired like the other grids; setting null removes all three subscriptions for this grid.
		/// </summary>
		internal virtual FpSpread spr80DHealthIns1b
		{
			get
			{
				return _spr80DHealthIns1b;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = spr80DHealthIns1b_Advance;
				MouseEventHandler mouseEventHandler = spr80DHealthIns1b_MouseDown;
				ChangeEventHandler value3 = spr80DHealthIns1b_Change;
				FpSpread fpSpread = _spr80DHealthIns1b;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				_spr80DHealthIns1b = value;
				fpSpread = _spr80DHealthIns1b;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		/// <summary>
		/// Last of the three-event grids; the same swap order applies.
		/// </summary>
		internal virtual FpSpread spr80DHealthIns2b
		{
			get
			{
				return _spr80DHealthIns2b;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = spr80DHealthIns2b_Advance;
				MouseEventHandler mouseEventHandler = spr80DHealthIns2b_MouseDown;
				ChangeEventHandler value3 = spr80DHealthIns2b_Change;
				FpSpread fpSpread = _spr80DHealthIns2b;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				_spr80DHealthIns2b = value;
				fpSpread = _spr80DHealthIns2b;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		/// <summary>
		/// Only Change is hooked for this grid, so Advance and MouseDown on it reach no handler
		/// through this property.
		/// </summary>
		internal virtual FpSpread sprHRACalculation
		{
			get
			{
				return _sprHRACalculation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// With a single handler the swap is the same: remove from the old grid, store, add
				// to the new one.
				ChangeEventHandler value2 = sprHRACalculation_Change;
				FpSpread fpSpread = _sprHRACalculation;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
				}
				_sprHRACalculation = value;
				fpSpread = _sprHRACalculation;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
				}
			}
		}

		/// <summary>
		/// CheckedChanged fires both when the box is checked and when it is cleared, so the handler
		/// must read the current state itself.
		/// </summary>
		internal virtual CheckBox ChkMaxMin
		{
			get
			{
				return _ChkMaxMin;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The handler is subscribed at most once per stored check box because the old one
				// is always detached first.
				EventHandler value2 = ChkMaxMin_CheckedChanged;
				CheckBox chkMaxMin = _ChkMaxMin;
				if (chkMaxMin != null)
				{
					chkMaxMin.CheckedChanged -= value2;
				}
				_ChkMaxMin = value;
				chkMaxMin = _ChkMaxMin;
				if (chkMaxMin != null)
				{
					chkMaxMin.CheckedChanged += value2;
				}
			}
		}

		/// <summary>
		/// LinkClicked is raised when the link area of the label is clicked.
		/// </summary>
		internal virtual LinkLabel LinkRefBFLA
		{
			get
			{
				return _LinkRefBFLA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Replacing the label moves this one click handler, leaving the old label without
				// it.
				LinkLabelLinkClickedEventHandler value2 = LinkRefBFLA_LinkClicked;
				LinkLabel linkRefBFLA = _LinkRefBFLA;
				if (linkRefBFLA != null)
				{
					linkRefBFLA.LinkClicked -= value2;
				}
				_LinkRefBFLA = value;
				linkRefBFLA = _LinkRefBFLA;
				if (linkRefBFLA != null)
				{
					linkRefBFLA.LinkClicked += value2;
				}
			}
		}

		/// <summary>
		/// The picture box raises Click for a mouse click on the image.
		/// </summary>
		internal virtual PictureBox piclocknewregime
		{
			get
			{
				return _piclocknewregime;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same remove, store and add order as the other setters.
				EventHandler value2 = piclocknewregime_Click;
				PictureBox pictureBox = _piclocknewregime;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
				}
				_piclocknewregime = value;
				pictureBox = _piclocknewregime;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
				}
			}
		}

		/// <summary>
		/// Wired the same way as LinkRefBFLA but to its own LinkClicked handler.
		/// </summary>
		internal virtual LinkLabel LinkLabel2
		{
			get
			{
				return _LinkLabel2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				LinkLabelLinkClickedEventHandler value2 = LinkLabel2_LinkClicked;
				LinkLabel linkLabel = _LinkLabel2;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked -= value2;
				}
				_LinkLabel2 = value;
				linkLabel = _LinkLabel2;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked += value2;
				}
			}
		}

		/// <summary>
		/// A button's Click also fires on keyboard activation while it has focus, so the handler
		/// runs for both.
		/// </summary>
		internal virtual Button btnRecal87A
		{
			get
			{
				return _btnRecal87A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Assigning null detaches the handler and leaves no button wired to it.
				EventHandler value2 = btnRecal87A_Click;
				Button button = _btnRecal87A;
				if (button != null)
				{
					button.Click -= value2;
				}
				_btnRecal87A = value;
				button = _btnRecal87A;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}
	}
}
