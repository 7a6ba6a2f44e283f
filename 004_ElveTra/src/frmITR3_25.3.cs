/*
 * Exposes the form's grid, sheet, label, tab page, combo box and masked text box controls as
 * properties, each backed by a private field. For the five schedule grids FAF through FAA, the
 * sprSCHAMT grid and the cboSec44ABabYesNo combo box, the setter moves the form's event handlers
 * along with the value. It detaches them from the control the field held, stores the new value,
 * then attaches them to the new control, so a control that is replaced stops raising events into
 * this form. Every other property only stores the value. Each setter is marked Synchronized, so
 * two setters on the same form instance cannot run at the same time.
 */
#region "[DECLARATION & INITIALIZE AREA]"
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using System;
using System.Net.NetworkInformation;
using System.Reflection.Emit;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using Control = System.Windows.Forms.Control;
#endregion

namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		
		/// <summary>
		/// Backing field for sprITR2SchFAF. Code that assigns this field directly skips the handler
		/// wiring in the property setter, so the old control keeps its handlers and the new one
		/// gets none.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;
		/// <summary>
		/// Grid whose setter carries seven handlers: Advance, ComboCloseUp, KeyDown, KeyUp,
		/// MouseDown, Enter and Leave. For example, assigning grid A and then grid B leaves A with
		/// none of the seven and B with all seven.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
		{
			// Plain read of the field; no locking or wiring happens on get.
			get
			{
				return _sprITR2SchFAF;
			}
			// Synchronized on an instance member makes the runtime lock on the form instance for
			// the whole setter, so a detach-store-attach sequence cannot interleave with another
			// synchronized setter on this form.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A new delegate is built on every call. Removal still works, because delegates
				// compare equal when they share the target instance and method, so this delegate
				// matches the one added by an earlier assignment.
				FarPoint.Win.Spread.AdvanceEventHandler obj = sprITR2SchFAF_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprSchITR2FAF_ComboCloseUp;
				KeyEventHandler obj3 = sprITR2SchFAF_KeyDown;
				KeyEventHandler obj4 = sprITR2SchFAF_KeyUp;
				MouseEventHandler obj5 = sprITR2SchFAF_MouseDown;
				EventHandler obj6 = sprITR2SchFAF_Enter;
				EventHandler obj7 = sprITR2SchFAF_Leave;
				// The local first holds the control being replaced, so the detach block below acts
				// on the old grid, not on the incoming value.
				var sprITR2SchFAFVB = _sprITR2SchFAF;
				// On the first assignment the field is still null, so there is nothing to detach
				// and this block is skipped.
				if (!(sprITR2SchFAFVB == null))
				{
					// The Advance and ComboCloseUp events are removed directly on the grid, and
					// the key, mouse and focus events are removed through the Control base type.
					// This mirrors exactly how they are attached below.
					sprITR2SchFAFVB.Advance -= obj;
					sprITR2SchFAFVB.ComboCloseUp -= obj2;
					((Control)sprITR2SchFAFVB).KeyDown -= obj3;
					((Control)sprITR2SchFAFVB).KeyUp -= obj4;
					((Control)sprITR2SchFAFVB).MouseDown -= obj5;
					((Control)sprITR2SchFAFVB).Enter -= obj6;
					((Control)sprITR2SchFAFVB).Leave -= obj7;
				}

				// The field must be updated before the attach step, because the attach reads the
				// field again rather than using value.
				_sprITR2SchFAF = value;
				// Re-reads the field so the attach step targets the control that is now stored.
				sprITR2SchFAFVB = _sprITR2SchFAF;
				// Assigning null leaves the field null with no handlers attached anywhere, after
				// the old grid has been detached.
				if (!(sprITR2SchFAFVB == null))
				{
					// Attaching after the detach step means that reassigning the same grid to
					// itself removes and then re-adds each handler. The result is one subscription
					// per handler from this setter, not two.
					sprITR2SchFAFVB.Advance += obj;
					sprITR2SchFAFVB.ComboCloseUp += obj2;
					((Control)sprITR2SchFAFVB).KeyDown += obj3;
					((Control)sprITR2SchFAFVB).KeyUp += obj4;
					((Control)sprITR2SchFAFVB).MouseDown += obj5;
					((Control)sprITR2SchFAFVB).Enter += obj6;
					((Control)sprITR2SchFAFVB).Leave += obj7;
				}
			}
		}

		/// <summary>
		/// Sheet holder for the FAF grid; the setter only stores the value and wires no events.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
		{
			// Plain read of the stored sheet.
			get
			{
				return _sprITR2SchFAF_Sheet1;
			}
			// Same instance lock as the other setters, though this one only stores a reference.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAF_Sheet1 = value;
			}
		}

		/// <summary>
		/// Backing field for sprITR2SchFAE. Assign through the property so its handlers move with
		/// it.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;
		/// <summary>
		/// Unlike the FAF, FAD, FAC, FAB and FAA grids, this grid wires only five handlers
		/// (Advance, ComboCloseUp, MouseDown, Enter and Leave), with no KeyDown or KeyUp.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE
		{
			get
			{
				return _sprITR2SchFAE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Delegates are recreated per call; equality on target and method lets the removal
				// below match handlers added by a previous assignment.
				FarPoint.Win.Spread.AdvanceEventHandler obj = sprITR2SchFAE_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprITR2SchFAE_ComboCloseUp;
				MouseEventHandler obj3 = sprITR2SchFAE_MouseDown;
				EventHandler obj4 = sprITR2SchFAE_Enter;
				EventHandler obj5 = sprITR2SchFAE_Leave;
				// Captures the outgoing control so its five handlers can be removed before the
				// field changes.
				var sprITR2SchFAEVB = _sprITR2SchFAE;
				// The null check skips detaching on first assignment.
				if (!(sprITR2SchFAEVB == null))
				{
					// Detach order matches the attach order below, and every event attached is
					// also detached.
					sprITR2SchFAEVB.Advance -= obj;
					sprITR2SchFAEVB.ComboCloseUp -= obj2;
					((Control)sprITR2SchFAEVB).MouseDown -= obj3;
					((Control)sprITR2SchFAEVB).Enter -= obj4;
					((Control)sprITR2SchFAEVB).Leave -= obj5;
				}

				// Stored before attaching so the re-read below sees the new grid.
				_sprITR2SchFAE = value;
				sprITR2SchFAEVB = _sprITR2SchFAE;
				// A null value ends with no control subscribed.
				if (!(sprITR2SchFAEVB == null))
				{
					// Attaches the same five handlers to the incoming grid.
					sprITR2SchFAEVB.Advance += obj;
					sprITR2SchFAEVB.ComboCloseUp += obj2;
					((Control)sprITR2SchFAEVB).MouseDown += obj3;
					((Control)sprITR2SchFAEVB).Enter += obj4;
					((Control)sprITR2SchFAEVB).Leave += obj5;
				}
			}
		}

		/// <summary>
		/// Sheet holder for the FAE grid; storage only.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
		{
			get
			{
				return _sprITR2SchFAE_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAE_Sheet1 = value;
			}
		}

		/// <summary>
		/// Backing field for sprITR2SchFAD. Writing it directly bypasses the handler transfer in
		/// the setter.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;
		/// <summary>
		/// Same seven-handler pattern as sprITR2SchFAF, with the FAD handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD
		{
			get
			{
				return _sprITR2SchFAD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Fresh delegates per call; removal relies on delegate equality, not on reference
				// identity.
				FarPoint.Win.Spread.AdvanceEventHandler obj = sprITR2SchFAD_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprSchITR2FAD_ComboCloseUp;
				KeyEventHandler obj3 = sprITR2SchFAD_KeyDown;
				KeyEventHandler obj4 = sprITR2SchFAD_KeyUp;
				MouseEventHandler obj5 = sprITR2SchFAD_MouseDown;
				EventHandler obj6 = sprITR2SchFAD_Enter;
				EventHandler obj7 = sprITR2SchFAD_Leave;
				// Holds the previous grid for the detach step.
				var sprITR2SchFADVB = _sprITR2SchFAD;
				// Nothing to detach when no grid was set before.
				if (!(sprITR2SchFADVB == null))
				{
					// Removes all seven handlers from the outgoing grid, key and focus events
					// included.
					sprITR2SchFADVB.Advance -= obj;
					sprITR2SchFADVB.ComboCloseUp -= obj2;
					((Control)sprITR2SchFADVB).KeyDown -= obj3;
					((Control)sprITR2SchFADVB).KeyUp -= obj4;
					((Control)sprITR2SchFADVB).MouseDown -= obj5;
					((Control)sprITR2SchFADVB).Enter -= obj6;
					((Control)sprITR2SchFADVB).Leave -= obj7;
				}

				// Order matters: store, re-read, then attach.
				_sprITR2SchFAD = value;
				sprITR2SchFADVB = _sprITR2SchFAD;
				// The attach is skipped when null is assigned.
				if (!(sprITR2SchFADVB == null))
				{
					// Subscribes the incoming grid to all seven handlers.
					sprITR2SchFADVB.Advance += obj;
					sprITR2SchFADVB.ComboCloseUp += obj2;
					((Control)sprITR2SchFADVB).KeyDown += obj3;
					((Control)sprITR2SchFADVB).KeyUp += obj4;
					((Control)sprITR2SchFADVB).MouseDown += obj5;
					((Control)sprITR2SchFADVB).Enter += obj6;
					((Control)sprITR2SchFADVB).Leave += obj7;
				}
			}
		}

		/// <summary>
		/// Sheet holder for the FAD grid; storage only.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1
		{
			get
			{
				return _sprITR2SchFAD_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAD_Sheet1 = value;
			}
		}

		/// <summary>
		/// Backing field for sprITR2SchFAC. Always assign through the property.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;
		/// <summary>
		/// Same seven-handler pattern, wired to the FAC handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
		{
			get
			{
				return _sprITR2SchFAC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Each delegate pairs this form instance with a handler method, which is what the
				// removal matches on.
				FarPoint.Win.Spread.AdvanceEventHandler obj = sprITR2SchFAC_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprSchITR2FAC_ComboCloseUp;
				KeyEventHandler obj3 = sprITR2SchFAC_KeyDown;
				KeyEventHandler obj4 = sprITR2SchFAC_KeyUp;
				MouseEventHandler obj5 = sprITR2SchFAC_MouseDown;
				EventHandler obj6 = sprITR2SchFAC_Enter;
				EventHandler obj7 = sprITR2SchFAC_Leave;
				// The outgoing grid is captured before the field is overwritten.
				var sprITR2SchFACVB = _sprITR2SchFAC;
				// Skips detach on the first assignment.
				if (!(sprITR2SchFACVB == null))
				{
					// Detaches the seven handlers from the old grid.
					sprITR2SchFACVB.Advance -= obj;
					sprITR2SchFACVB.ComboCloseUp -= obj2;
					((Control)sprITR2SchFACVB).KeyDown -= obj3;
					((Control)sprITR2SchFACVB).KeyUp -= obj4;
					((Control)sprITR2SchFACVB).MouseDown -= obj5;
					((Control)sprITR2SchFACVB).Enter -= obj6;
					((Control)sprITR2SchFACVB).Leave -= obj7;
				}

				// The new value is stored before the attach step reads it.
				_sprITR2SchFAC = value;
				sprITR2SchFACVB = _sprITR2SchFAC;
				// Null leaves the field unset and unsubscribed.
				if (!(sprITR2SchFACVB == null))
				{
					// Attaches the seven handlers to the new grid.
					sprITR2SchFACVB.Advance += obj;
					sprITR2SchFACVB.ComboCloseUp += obj2;
					((Control)sprITR2SchFACVB).KeyDown += obj3;
					((Control)sprITR2SchFACVB).KeyUp += obj4;
					((Control)sprITR2SchFACVB).MouseDown += obj5;
					((Control)sprITR2SchFACVB).Enter += obj6;
					((Control)sprITR2SchFACVB).Leave += obj7;
				}
			}
		}

		/// <summary>
		/// Sheet holder for the FAC grid; no events.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
		{
			get
			{
				return _sprITR2SchFAC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAC_Sheet1 = value;
			}
		}

		/// <summary>
		/// Backing field for sprITR2SchFAB. Direct writes skip the handler transfer.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;
		/// <summary>
		/// Same seven-handler pattern, wired to the FAB handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
		{
			get
			{
				return _sprITR2SchFAB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Delegates are rebuilt per call; delegate equality makes the removal effective.
				FarPoint.Win.Spread.AdvanceEventHandler obj = sprITR2SchFAB_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprSchITR2FAB_ComboCloseUp;
				KeyEventHandler obj3 = sprITR2SchFAB_KeyDown;
				KeyEventHandler obj4 = sprITR2SchFAB_KeyUp;
				MouseEventHandler obj5 = sprITR2SchFAB_MouseDown;
				EventHandler obj6 = sprITR2SchFAB_Enter;
				EventHandler obj7 = sprITR2SchFAB_Leave;
				// Captures the grid being replaced.
				var sprITR2SchFABVB = _sprITR2SchFAB;
				// No detach when the field was null.
				if (!(sprITR2SchFABVB == null))
				{
					// Removes the seven handlers from the outgoing grid.
					sprITR2SchFABVB.Advance -= obj;
					sprITR2SchFABVB.ComboCloseUp -= obj2;
					((Control)sprITR2SchFABVB).KeyDown -= obj3;
					((Control)sprITR2SchFABVB).KeyUp -= obj4;
					((Control)sprITR2SchFABVB).MouseDown -= obj5;
					((Control)sprITR2SchFABVB).Enter -= obj6;
					((Control)sprITR2SchFABVB).Leave -= obj7;
				}

				// Store first, then attach, so the new grid is the one subscribed.
				_sprITR2SchFAB = value;
				sprITR2SchFABVB = _sprITR2SchFAB;
				// The attach is skipped for a null value.
				if (!(sprITR2SchFABVB == null))
				{
					// Subscribes the incoming grid to all seven handlers.
					sprITR2SchFABVB.Advance += obj;
					sprITR2SchFABVB.ComboCloseUp += obj2;
					((Control)sprITR2SchFABVB).KeyDown += obj3;
					((Control)sprITR2SchFABVB).KeyUp += obj4;
					((Control)sprITR2SchFABVB).MouseDown += obj5;
					((Control)sprITR2SchFABVB).Enter += obj6;
					((Control)sprITR2SchFABVB).Leave += obj7;
				}
			}
		}

		/// <summary>
		/// Sheet holder for the FAB grid; storage only.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
		{
			get
			{
				return _sprITR2SchFAB_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAB_Sheet1 = value;
			}
		}

		/// <summary>
		/// Backing field for sprSchITR2FAA. Assign through the property so its handlers follow it.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;
		/// <summary>
		/// Same seven-handler pattern, wired to the sprSchITR2FAA handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
		{
			get
			{
				return _sprSchITR2FAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Fresh delegates per call; removal matches on target and method.
				FarPoint.Win.Spread.AdvanceEventHandler obj = sprSchITR2FAA_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprSchITR2FAA_ComboCloseUp;
				KeyEventHandler obj3 = sprSchITR2FAA_KeyDown;
				KeyEventHandler obj4 = sprSchITR2FAA_KeyUp;
				MouseEventHandler obj5 = sprSchITR2FAA_MouseDown;
				EventHandler obj6 = sprSchITR2FAA_Enter;
				EventHandler obj7 = sprSchITR2FAA_Leave;
				// Holds the previous grid for detaching.
				var sprSchITR2FAAVB = _sprSchITR2FAA;
				// Nothing to detach on first assignment.
				if (!(sprSchITR2FAAVB == null))
				{
					// Detaches all seven handlers from the old grid.
					sprSchITR2FAAVB.Advance -= obj;
					sprSchITR2FAAVB.ComboCloseUp -= obj2;
					((Control)sprSchITR2FAAVB).KeyDown -= obj3;
					((Control)sprSchITR2FAAVB).KeyUp -= obj4;
					((Control)sprSchITR2FAAVB).MouseDown -= obj5;
					((Control)sprSchITR2FAAVB).Enter -= obj6;
					((Control)sprSchITR2FAAVB).Leave -= obj7;
				}

				// Stored before the attach step re-reads the field.
				_sprSchITR2FAA = value;
				sprSchITR2FAAVB = _sprSchITR2FAA;
				// Null leaves no grid subscribed.
				if (!(sprSchITR2FAAVB == null))
				{
					// Attaches all seven handlers to the new grid.
					sprSchITR2FAAVB.Advance += obj;
					sprSchITR2FAAVB.ComboCloseUp += obj2;
					((Control)sprSchITR2FAAVB).KeyDown += obj3;
					((Control)sprSchITR2FAAVB).KeyUp += obj4;
					((Control)sprSchITR2FAAVB).MouseDown += obj5;
					((Control)sprSchITR2FAAVB).Enter += obj6;
					((Control)sprSchITR2FAAVB).Leave += obj7;
				}
			}
		}

		/// <summary>
		/// Sheet holder for the FAA grid; storage only.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
		{
			get
			{
				return _sprSchITR2FAA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FAA_Sheet1 = value;
			}
		}

		/// <summary>
		/// Label holders from here on only store the value; none wire events.
		/// </summary>
		private System.Windows.Forms.Label _Label121;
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

		private System.Windows.Forms.Label _Label120;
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

		private System.Windows.Forms.Label _Label119;
		internal virtual System.Windows.Forms.Label Label119
		{
			get
			{
				return _Label119;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label119 = value;
			}
		}

		private System.Windows.Forms.Label _Label118;
		internal virtual System.Windows.Forms.Label Label118
		{
			get
			{
				return _Label118;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label118 = value;
			}
		}

		private System.Windows.Forms.Label _Label117;
		internal virtual System.Windows.Forms.Label Label117
		{
			get
			{
				return _Label117;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label117 = value;
			}
		}

		private System.Windows.Forms.Label _Label116;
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

		private System.Windows.Forms.Label _Label113;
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
		/// Tab page holder; storage only.
		/// </summary>
		private System.Windows.Forms.TabPage _TabPage19;
		internal virtual System.Windows.Forms.TabPage TabPage19
		{
			get
			{
				return _TabPage19;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage19 = value;
			}
		}

		private System.Windows.Forms.Label _Label132;
		internal virtual System.Windows.Forms.Label Label132
		{
			get
			{
				return _Label132;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label132 = value;
			}
		}

		private System.Windows.Forms.Label _Label128;
		internal virtual System.Windows.Forms.Label Label128
		{
			get
			{
				return _Label128;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label128 = value;
			}
		}

		/// <summary>
		/// Combo box with no event wiring; its setter only stores the value.
		/// </summary>
		private System.Windows.Forms.ComboBox _cboSch5A;
		internal virtual System.Windows.Forms.ComboBox cboSch5A
		{
			get
			{
				return _cboSch5A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboSch5A = value;
			}
		}

		private System.Windows.Forms.Label _Label124;
		internal virtual System.Windows.Forms.Label Label124
		{
			get
			{
				return _Label124;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label124 = value;
			}
		}

		private System.Windows.Forms.Label _Label220;
		internal virtual System.Windows.Forms.Label Label220
		{
			get
			{
				return _Label220;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label220 = value;
			}
		}

		/// <summary>
		/// This grid's setter wires no handlers, so replacing it moves no events.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprITR2Sch5A;
		internal virtual FarPoint.Win.Spread.FpSpread sprITR2Sch5A
		{
			get
			{
				return _sprITR2Sch5A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2Sch5A = value;
			}
		}

		/// <summary>
		/// Sheet holder for the Sch5A grid; storage only.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprITR2Sch5A_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprITR2Sch5A_Sheet1
		{
			get
			{
				return _sprITR2Sch5A_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2Sch5A_Sheet1 = value;
			}
		}

		/// <summary>
		/// Tab page holder; storage only.
		/// </summary>
		private System.Windows.Forms.TabPage _TabPage14;
		internal virtual System.Windows.Forms.TabPage TabPage14
		{
			get
			{
				return _TabPage14;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage14 = value;
			}
		}

		private System.Windows.Forms.Label _Label125;
		internal virtual System.Windows.Forms.Label Label125
		{
			get
			{
				return _Label125;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label125 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage21;
		internal virtual System.Windows.Forms.TabPage TabPage21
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

		private System.Windows.Forms.Label _Label197;
		internal virtual System.Windows.Forms.Label Label197
		{
			get
			{
				return _Label197;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label197 = value;
			}
		}

		/// <summary>
		/// Backing field for sprSCHAMT. Direct writes leave its Change handler on the old grid.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprSCHAMT;
		/// <summary>
		/// The only event carried by this grid's setter is Change.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSCHAMT
		{
			get
			{
				return _sprSCHAMT;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Rebuilt per call; delegate equality lets the removal below find the handler
				// added earlier.
				FarPoint.Win.Spread.ChangeEventHandler obj = sprSCHAMT_Change;
				// Captures the outgoing grid before the field changes.
				var sprSCHAMTVB = _sprSCHAMT;
				// Skips the detach when no grid was set.
				if (!(sprSCHAMTVB == null))
				{
					// Removes Change from the old grid so edits there stop reaching this form.
					sprSCHAMTVB.Change -= obj;
				}

				// Stored before the attach step reads the field back.
				_sprSCHAMT = value;
				sprSCHAMTVB = _sprSCHAMT;
				// Null leaves the field empty and unsubscribed.
				if (!(sprSCHAMTVB == null))
				{
					// Subscribes the new grid to Change.
					sprSCHAMTVB.Change += obj;
				}
			}
		}

		/// <summary>
		/// Sheet holder for sprSCHAMT; storage only.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprSCHAMT_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSCHAMT_Sheet1
		{
			get
			{
				return _sprSCHAMT_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSCHAMT_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _Label199;
		internal virtual System.Windows.Forms.Label Label199
		{
			get
			{
				return _Label199;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label199 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage22;
		internal virtual System.Windows.Forms.TabPage TabPage22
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

		/// <summary>
		/// Grid holder with no event wiring; storage only.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _spr80ICIE;
		internal virtual FarPoint.Win.Spread.FpSpread spr80ICIE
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

		/// <summary>
		/// Sheet holder for spr80ICIE; storage only.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _spr80ICIE_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView spr80ICIE_Sheet1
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

		private System.Windows.Forms.Label _Label202;
		internal virtual System.Windows.Forms.Label Label202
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

		private System.Windows.Forms.Label _Label205;
		internal virtual System.Windows.Forms.Label Label205
		{
			get
			{
				return _Label205;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label205 = value;
			}
		}

		/// <summary>
		/// Combo box with no wiring, unlike cboSec44ABabYesNo, whose setter carries
		/// SelectedIndexChanged.
		/// </summary>
		private System.Windows.Forms.ComboBox _cboSec44AAYesNo;
		internal virtual System.Windows.Forms.ComboBox cboSec44AAYesNo
		{
			get
			{
				return _cboSec44AAYesNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboSec44AAYesNo = value;
			}
		}

		private System.Windows.Forms.Label _Label206;
		internal virtual System.Windows.Forms.Label Label206
		{
			get
			{
				return _Label206;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label206 = value;
			}
		}

		private System.Windows.Forms.Label _Label208;
		internal virtual System.Windows.Forms.Label Label208
		{
			get
			{
				return _Label208;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label208 = value;
			}
		}

		/// <summary>
		/// Backing field for cboSec44ABabYesNo. Assign through the property so SelectedIndexChanged
		/// moves with the control.
		/// </summary>
		private System.Windows.Forms.ComboBox _cboSec44ABabYesNo;
		/// <summary>
		/// The setter carries a single SelectedIndexChanged handler.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboSec44ABabYesNo
		{
			get
			{
				return _cboSec44ABabYesNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// New delegate per call; removal matches on this form and the handler method.
				EventHandler obj = cboSec44ABabYesNo_SelectedIndexChanged;
				// Captures the combo box being replaced.
				var cboSec44ABabYesNoVB = _cboSec44ABabYesNo;
				// Skips the detach on the first assignment.
				if (cboSec44ABabYesNoVB != null)
				{
					// Removes the handler from the old combo box.
					cboSec44ABabYesNoVB.SelectedIndexChanged -= obj;
				}

				// Stored before the attach step reads the field.
				_cboSec44ABabYesNo = value;
				cboSec44ABabYesNoVB = _cboSec44ABabYesNo;
				// Null leaves the field empty with no handler attached.
				if (cboSec44ABabYesNoVB != null)
				{
					// Subscribes the new combo box to SelectedIndexChanged.
					cboSec44ABabYesNoVB.SelectedIndexChanged += obj;
				}
			}
		}

		private System.Windows.Forms.Label _Label207;
		internal virtual System.Windows.Forms.Label Label207
		{
			get
			{
				return _Label207;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label207 = value;
			}
		}

		/// <summary>
		/// Masked text box holder; the setter only stores it and wires no events.
		/// </summary>
		private System.Windows.Forms.MaskedTextBox _mskFurnishingDate;
		internal virtual System.Windows.Forms.MaskedTextBox mskFurnishingDate
		{
			get
			{
				return _mskFurnishingDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskFurnishingDate = value;
			}
		}

		/// <summary>
		/// Last label holder; storage only.
		/// </summary>
		private System.Windows.Forms.Label _Label210;
		internal virtual System.Windows.Forms.Label Label210
		{
			get
			{
				return _Label210;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label210 = value;
			}
		}
	}
}
