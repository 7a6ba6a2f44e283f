/*
 * Declares part of a WinForms form that holds grid controls, total text boxes, labels and paired
 * amount and allowable text boxes. Each control sits in a private field and is exposed through an
 * internal virtual property. For the grids and text boxes, the property setter moves the form's
 * event subscriptions from the old control to the new one. Several controls are routed to one
 * shared handler: five total boxes go to one method, seven allowable boxes to another, and six
 * amount boxes to a third. Assigning a property therefore rewires events as well as storing the
 * reference.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra.My;

namespace ElveTra
{
	public partial class frmITR2U_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Backing store for the sprCGDeduction54 grid. Code that writes this field directly skips
		/// the property setter, so no events get attached or detached for that assignment.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54;

		/// <summary>
		/// Exposes the grid and keeps five of its events (Advance, Change, MouseDown, Enter, Leave)
		/// bound to this form's sprCGDeduction54_ handlers. Those handlers run only while the grid
		/// is assigned through this property.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54
		{
			get
			{
				return _sprCGDeduction54;
			}
			// Synchronized makes the setter take a lock on this form instance, so two assignments
			// to Synchronized setters of this form cannot interleave. The getter has no attribute
			// and does not take that lock.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// New delegates are built on every set. The -= calls below still find the earlier
				// subscriptions, because delegate equality compares the target method and the
				// target instance, and both are the same for this form.
				FarPoint.Win.Spread.AdvanceEventHandler handler = sprCGDeduction54_Advance;
				FarPoint.Win.Spread.ChangeEventHandler handler1 = sprCGDeduction54_Change;
				System.Windows.Forms.MouseEventHandler handler2 = sprCGDeduction54_MouseDown;
				System.EventHandler handler3 = sprCGDeduction54_Enter;
				System.EventHandler handler4 = sprCGDeduction54_Leave;
				// On the first assignment the field is still null, so the detach block is skipped
				// and only the attach block runs.
				if (_sprCGDeduction54 != null)
				{
					_sprCGDeduction54.Advance -= handler;
					_sprCGDeduction54.Change -= handler1;
					_sprCGDeduction54.MouseDown -= handler2;
					_sprCGDeduction54.Enter -= handler3;
					_sprCGDeduction54.Leave -= handler4;
				}
				// The field changes only after detaching, so the unsubscribes run against the old
				// grid. If the order were reversed, the old grid would keep calling this form's
				// handlers after being replaced.
				_sprCGDeduction54 = value;
				// Assigning null detaches from the old grid and attaches nothing. Assigning the
				// same grid again detaches and then re-attaches, so each of the five handlers
				// stays subscribed exactly once.
				if (_sprCGDeduction54 != null)
				{
					_sprCGDeduction54.Advance += handler;
					_sprCGDeduction54.Change += handler1;
					_sprCGDeduction54.MouseDown += handler2;
					_sprCGDeduction54.Enter += handler3;
					_sprCGDeduction54.Leave += handler4;
				}
			}
		}

		/// <summary>
		/// Sheet reference paired with the sprCGDeduction54 grid. Its setter only stores the value
		/// and wires no events, even though it carries the same Synchronized lock.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprCGDeduction54_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54_Sheet1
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
		/// Plain label holder. The setter stores the reference and subscribes to nothing, so
		/// swapping a label has no side effects on event flow.
		/// </summary>
		private System.Windows.Forms.Label _Label309;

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

		private System.Windows.Forms.Label _Label143;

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
		/// Total box for the sprCGDeduction54 grid. Its TextChanged handler is the same method that
		/// the 54B, 54EC, 54F and 115F total boxes subscribe to.
		/// </summary>
		private System.Windows.Forms.TextBox _txtTotalDeduction54;

		internal virtual System.Windows.Forms.TextBox txtTotalDeduction54
		{
			get
			{
				return _txtTotalDeduction54;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// txtTotalDeduction54_TextChanged is shared by five total text boxes in this file.
				// A text change in any of them runs the same code, which must inspect sender if it
				// needs to know which box changed.
				System.EventHandler handler = txtTotalDeduction54_TextChanged;
				if (_txtTotalDeduction54 != null)
				{
					_txtTotalDeduction54.TextChanged -= handler;
				}
				_txtTotalDeduction54 = value;
				if (_txtTotalDeduction54 != null)
				{
					_txtTotalDeduction54.TextChanged += handler;
				}
			}
		}

		private System.Windows.Forms.Label _Label311;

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
		/// Second grid of the same kind. Its setter follows the detach, assign, attach sequence
		/// with its own five sprCGDeduction54B_ handlers.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54B;

		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54B
		{
			get
			{
				return _sprCGDeduction54B;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler handler = sprCGDeduction54B_Advance;
				FarPoint.Win.Spread.ChangeEventHandler handler1 = sprCGDeduction54B_Change;
				System.Windows.Forms.MouseEventHandler handler2 = sprCGDeduction54B_MouseDown;
				System.EventHandler handler3 = sprCGDeduction54B_Enter;
				System.EventHandler handler4 = sprCGDeduction54B_Leave;
				if (_sprCGDeduction54B != null)
				{
					_sprCGDeduction54B.Advance -= handler;
					_sprCGDeduction54B.Change -= handler1;
					_sprCGDeduction54B.MouseDown -= handler2;
					_sprCGDeduction54B.Enter -= handler3;
					_sprCGDeduction54B.Leave -= handler4;
				}
				_sprCGDeduction54B = value;
				if (_sprCGDeduction54B != null)
				{
					_sprCGDeduction54B.Advance += handler;
					_sprCGDeduction54B.Change += handler1;
					_sprCGDeduction54B.MouseDown += handler2;
					_sprCGDeduction54B.Enter += handler3;
					_sprCGDeduction54B.Leave += handler4;
				}
			}
		}

		/// <summary>
		/// Sheet reference for the 54B grid. It is stored without any event wiring.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprCGDeduction54B_Sheet1;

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
		/// Total box for the 54B grid. It has no TextChanged method of its own.
		/// </summary>
		private System.Windows.Forms.TextBox _txtTotalDeduction54B;

		internal virtual System.Windows.Forms.TextBox txtTotalDeduction54B
		{
			get
			{
				return _txtTotalDeduction54B;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Binds txtTotalDeduction54_TextChanged rather than a 54B-specific method.
				// Replacing this box moves that shared subscription from the old box to the new
				// one.
				System.EventHandler handler = txtTotalDeduction54_TextChanged;
				if (_txtTotalDeduction54B != null)
				{
					_txtTotalDeduction54B.TextChanged -= handler;
				}
				_txtTotalDeduction54B = value;
				if (_txtTotalDeduction54B != null)
				{
					_txtTotalDeduction54B.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Grid for the 54EC group. Unlike the other grids in this file, its setter wires only four
		/// events and has no MouseDown subscription.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;

		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
		{
			get
			{
				return _sprCGDeduction54EC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Only Advance, Change, Enter and Leave are bound here. A mouse press on this grid
				// therefore reaches no MouseDown handler of this form through this property.
				FarPoint.Win.Spread.AdvanceEventHandler handler = sprCGDeduction54EC_Advance;
				FarPoint.Win.Spread.ChangeEventHandler handler1 = sprCGDeduction54EC_Change;
				System.EventHandler handler2 = sprCGDeduction54EC_Enter;
				System.EventHandler handler3 = sprCGDeduction54EC_Leave;
				if (_sprCGDeduction54EC != null)
				{
					_sprCGDeduction54EC.Advance -= handler;
					_sprCGDeduction54EC.Change -= handler1;
					_sprCGDeduction54EC.Enter -= handler2;
					_sprCGDeduction54EC.Leave -= handler3;
				}
				_sprCGDeduction54EC = value;
				if (_sprCGDeduction54EC != null)
				{
					_sprCGDeduction54EC.Advance += handler;
					_sprCGDeduction54EC.Change += handler1;
					_sprCGDeduction54EC.Enter += handler2;
					_sprCGDeduction54EC.Leave += handler3;
				}
			}
		}

		/// <summary>
		/// Sheet reference for the 54EC grid. It has no event wiring.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprCGDeduction54EC_Sheet1;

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

		private System.Windows.Forms.Label _Label313;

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
		/// Total box for the 54EC group. It uses the same shared TextChanged handler as the other
		/// total boxes.
		/// </summary>
		private System.Windows.Forms.TextBox _txtTotalDeduction54EC;

		internal virtual System.Windows.Forms.TextBox txtTotalDeduction54EC
		{
			get
			{
				return _txtTotalDeduction54EC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The shared total handler again. For example, after txtTotalDeduction54EC is set
				// to a new TextBox, typing in the previous box no longer runs
				// txtTotalDeduction54_TextChanged, while typing in the new box does.
				System.EventHandler handler = txtTotalDeduction54_TextChanged;
				if (_txtTotalDeduction54EC != null)
				{
					_txtTotalDeduction54EC.TextChanged -= handler;
				}
				_txtTotalDeduction54EC = value;
				if (_txtTotalDeduction54EC != null)
				{
					_txtTotalDeduction54EC.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Grid for the 54F group. It binds all five events to its own sprCGDeduction54F_ handlers.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54F;

		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54F
		{
			get
			{
				return _sprCGDeduction54F;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same five-event pattern as sprCGDeduction54. The handler names differ only by
				// the 54F suffix.
				FarPoint.Win.Spread.AdvanceEventHandler handler = sprCGDeduction54F_Advance;
				FarPoint.Win.Spread.ChangeEventHandler handler1 = sprCGDeduction54F_Change;
				System.Windows.Forms.MouseEventHandler handler2 = sprCGDeduction54F_MouseDown;
				System.EventHandler handler3 = sprCGDeduction54F_Enter;
				System.EventHandler handler4 = sprCGDeduction54F_Leave;
				if (_sprCGDeduction54F != null)
				{
					_sprCGDeduction54F.Advance -= handler;
					_sprCGDeduction54F.Change -= handler1;
					_sprCGDeduction54F.MouseDown -= handler2;
					_sprCGDeduction54F.Enter -= handler3;
					_sprCGDeduction54F.Leave -= handler4;
				}
				_sprCGDeduction54F = value;
				if (_sprCGDeduction54F != null)
				{
					_sprCGDeduction54F.Advance += handler;
					_sprCGDeduction54F.Change += handler1;
					_sprCGDeduction54F.MouseDown += handler2;
					_sprCGDeduction54F.Enter += handler3;
					_sprCGDeduction54F.Leave += handler4;
				}
			}
		}

		/// <summary>
		/// Sheet reference for the 54F grid. It is stored only.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprCGDeduction54F_Sheet1;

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

		private System.Windows.Forms.Label _Label317;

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
		/// Total box for the 54F group.
		/// </summary>
		private System.Windows.Forms.TextBox _txtTotalDeduction54F;

		internal virtual System.Windows.Forms.TextBox txtTotalDeduction54F
		{
			get
			{
				return _txtTotalDeduction54F;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Fourth box routed to txtTotalDeduction54_TextChanged.
				System.EventHandler handler = txtTotalDeduction54_TextChanged;
				if (_txtTotalDeduction54F != null)
				{
					_txtTotalDeduction54F.TextChanged -= handler;
				}
				_txtTotalDeduction54F = value;
				if (_txtTotalDeduction54F != null)
				{
					_txtTotalDeduction54F.TextChanged += handler;
				}
			}
		}

		private System.Windows.Forms.Label _Label321;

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
		/// Grid for the 115F group. It uses the same five-event wiring with sprCGDeduction115F_
		/// handlers.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction115F;

		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction115F
		{
			get
			{
				return _sprCGDeduction115F;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// These handlers are specific to 115F. Only the total text box below shares its
				// handler with the 54 group.
				FarPoint.Win.Spread.AdvanceEventHandler handler = sprCGDeduction115F_Advance;
				FarPoint.Win.Spread.ChangeEventHandler handler1 = sprCGDeduction115F_Change;
				System.Windows.Forms.MouseEventHandler handler2 = sprCGDeduction115F_MouseDown;
				System.EventHandler handler3 = sprCGDeduction115F_Enter;
				System.EventHandler handler4 = sprCGDeduction115F_Leave;
				if (_sprCGDeduction115F != null)
				{
					_sprCGDeduction115F.Advance -= handler;
					_sprCGDeduction115F.Change -= handler1;
					_sprCGDeduction115F.MouseDown -= handler2;
					_sprCGDeduction115F.Enter -= handler3;
					_sprCGDeduction115F.Leave -= handler4;
				}
				_sprCGDeduction115F = value;
				if (_sprCGDeduction115F != null)
				{
					_sprCGDeduction115F.Advance += handler;
					_sprCGDeduction115F.Change += handler1;
					_sprCGDeduction115F.MouseDown += handler2;
					_sprCGDeduction115F.Enter += handler3;
					_sprCGDeduction115F.Leave += handler4;
				}
			}
		}

		/// <summary>
		/// Sheet reference for the 115F grid. It is stored only.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprCGDeduction115F_Sheet1;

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

		private System.Windows.Forms.Label _Label323;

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
		/// Total box for the 115F group. It is the fifth and last box sharing the total handler.
		/// </summary>
		private System.Windows.Forms.TextBox _txtTotalDeduction115F;

		internal virtual System.Windows.Forms.TextBox txtTotalDeduction115F
		{
			get
			{
				return _txtTotalDeduction115F;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Although this box belongs to the 115F group, it is bound to
				// txtTotalDeduction54_TextChanged, the same method the four 54-group total boxes
				// use.
				System.EventHandler handler = txtTotalDeduction54_TextChanged;
				if (_txtTotalDeduction115F != null)
				{
					_txtTotalDeduction115F.TextChanged -= handler;
				}
				_txtTotalDeduction115F = value;
				if (_txtTotalDeduction115F != null)
				{
					_txtTotalDeduction115F.TextChanged += handler;
				}
			}
		}

		private System.Windows.Forms.Label _Label327;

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

		private System.Windows.Forms.Label _Label326;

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

		private System.Windows.Forms.Label _Label325;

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

		private System.Windows.Forms.Label _Label324;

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

		private System.Windows.Forms.Label _Label331;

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
		/// Allowable-value box for 80CCD1B. It shares its TextChanged handler with the other
		/// allowable boxes.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80CCD1BAllowable;

		internal virtual System.Windows.Forms.TextBox txt80CCD1BAllowable
		{
			get
			{
				return _txt80CCD1BAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// txt80CAllowable_TextChanged is bound to seven allowable boxes in this file: 80C,
				// 80CCC, 80CCD1 employee, 80CCD1B, 80CCD2 employer, 80D and 80DD. A change in any
				// of them runs that one method.
				System.EventHandler handler = txt80CAllowable_TextChanged;
				if (_txt80CCD1BAllowable != null)
				{
					_txt80CCD1BAllowable.TextChanged -= handler;
				}
				_txt80CCD1BAllowable = value;
				if (_txt80CCD1BAllowable != null)
				{
					_txt80CCD1BAllowable.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Amount-entry box for 80CCD1B. It is wired to the shared amount handler, not the
		/// allowable one.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80CCD1BAmt;

		internal virtual System.Windows.Forms.TextBox txt80CCD1BAmt
		{
			get
			{
				return _txt80CCD1BAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// txt80CAmt_TextChanged is bound to six amount boxes here: 80C, 80CCC, 80CCD1
				// employee, 80CCD1B, 80CCD2 employer and 80D. Amount and allowable boxes therefore
				// reach two different shared methods.
				System.EventHandler handler = txt80CAmt_TextChanged;
				if (_txt80CCD1BAmt != null)
				{
					_txt80CCD1BAmt.TextChanged -= handler;
				}
				_txt80CCD1BAmt = value;
				if (_txt80CCD1BAmt != null)
				{
					_txt80CCD1BAmt.TextChanged += handler;
				}
			}
		}

		private System.Windows.Forms.Label _Label330;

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
		/// Allowable box for the 80CCD1 employee line. It uses the shared allowable handler.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80CCD1EmployeeAllowable;

		internal virtual System.Windows.Forms.TextBox txt80CCD1EmployeeAllowable
		{
			get
			{
				return _txt80CCD1EmployeeAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txt80CAllowable_TextChanged;
				if (_txt80CCD1EmployeeAllowable != null)
				{
					_txt80CCD1EmployeeAllowable.TextChanged -= handler;
				}
				_txt80CCD1EmployeeAllowable = value;
				if (_txt80CCD1EmployeeAllowable != null)
				{
					_txt80CCD1EmployeeAllowable.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Amount box for the 80CCD1 employee line. It uses the shared amount handler.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80CCD1EmployeeAmt;

		internal virtual System.Windows.Forms.TextBox txt80CCD1EmployeeAmt
		{
			get
			{
				return _txt80CCD1EmployeeAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txt80CAmt_TextChanged;
				if (_txt80CCD1EmployeeAmt != null)
				{
					_txt80CCD1EmployeeAmt.TextChanged -= handler;
				}
				_txt80CCD1EmployeeAmt = value;
				if (_txt80CCD1EmployeeAmt != null)
				{
					_txt80CCD1EmployeeAmt.TextChanged += handler;
				}
			}
		}

		private System.Windows.Forms.Label _Label329;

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
		/// Allowable box for 80CCC.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80CCCAllowable;

		internal virtual System.Windows.Forms.TextBox txt80CCCAllowable
		{
			get
			{
				return _txt80CCCAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txt80CAllowable_TextChanged;
				if (_txt80CCCAllowable != null)
				{
					_txt80CCCAllowable.TextChanged -= handler;
				}
				_txt80CCCAllowable = value;
				if (_txt80CCCAllowable != null)
				{
					_txt80CCCAllowable.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Amount box for 80CCC. Replacing it follows the same sequence: detach from the old box,
		/// store the new one, attach to it.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80CCCAmt;

		internal virtual System.Windows.Forms.TextBox txt80CCCAmt
		{
			get
			{
				return _txt80CCCAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txt80CAmt_TextChanged;
				if (_txt80CCCAmt != null)
				{
					_txt80CCCAmt.TextChanged -= handler;
				}
				_txt80CCCAmt = value;
				if (_txt80CCCAmt != null)
				{
					_txt80CCCAmt.TextChanged += handler;
				}
			}
		}

		private System.Windows.Forms.Label _Label328;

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
		/// Allowable box for 80C, whose name the shared allowable handler carries.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80CAllowable;

		internal virtual System.Windows.Forms.TextBox txt80CAllowable
		{
			get
			{
				return _txt80CAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Subscribing this box to txt80CAllowable_TextChanged is what lets the handler
				// named after it also serve the other six allowable boxes.
				System.EventHandler handler = txt80CAllowable_TextChanged;
				if (_txt80CAllowable != null)
				{
					_txt80CAllowable.TextChanged -= handler;
				}
				_txt80CAllowable = value;
				if (_txt80CAllowable != null)
				{
					_txt80CAllowable.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Amount box for 80C, whose name the shared amount handler carries.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80CAmt;

		internal virtual System.Windows.Forms.TextBox txt80CAmt
		{
			get
			{
				return _txt80CAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// If this property is set to null, the old box stops triggering
				// txt80CAmt_TextChanged and the field is left null. Code reading txt80CAmt
				// afterwards then gets null.
				System.EventHandler handler = txt80CAmt_TextChanged;
				if (_txt80CAmt != null)
				{
					_txt80CAmt.TextChanged -= handler;
				}
				_txt80CAmt = value;
				if (_txt80CAmt != null)
				{
					_txt80CAmt.TextChanged += handler;
				}
			}
		}

		private System.Windows.Forms.Label _Label333;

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
		/// Allowable box for the 80CCD2 employer line.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80CCD2EmployerAllowable;

		internal virtual System.Windows.Forms.TextBox txt80CCD2EmployerAllowable
		{
			get
			{
				return _txt80CCD2EmployerAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txt80CAllowable_TextChanged;
				if (_txt80CCD2EmployerAllowable != null)
				{
					_txt80CCD2EmployerAllowable.TextChanged -= handler;
				}
				_txt80CCD2EmployerAllowable = value;
				if (_txt80CCD2EmployerAllowable != null)
				{
					_txt80CCD2EmployerAllowable.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Amount box for the 80CCD2 employer line. It is wired to the shared amount handler.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80CCD2EmployerAmt;

		internal virtual System.Windows.Forms.TextBox txt80CCD2EmployerAmt
		{
			get
			{
				return _txt80CCD2EmployerAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txt80CAmt_TextChanged;
				if (_txt80CCD2EmployerAmt != null)
				{
					_txt80CCD2EmployerAmt.TextChanged -= handler;
				}
				_txt80CCD2EmployerAmt = value;
				if (_txt80CCD2EmployerAmt != null)
				{
					_txt80CCD2EmployerAmt.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Allowable box for 80D.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80DAllowable;

		internal virtual System.Windows.Forms.TextBox txt80DAllowable
		{
			get
			{
				return _txt80DAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txt80CAllowable_TextChanged;
				if (_txt80DAllowable != null)
				{
					_txt80DAllowable.TextChanged -= handler;
				}
				_txt80DAllowable = value;
				if (_txt80DAllowable != null)
				{
					_txt80DAllowable.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Amount box for 80D. It is the sixth box bound to the shared amount handler.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80DAmt;

		internal virtual System.Windows.Forms.TextBox txt80DAmt
		{
			get
			{
				return _txt80DAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txt80CAmt_TextChanged;
				if (_txt80DAmt != null)
				{
					_txt80DAmt.TextChanged -= handler;
				}
				_txt80DAmt = value;
				if (_txt80DAmt != null)
				{
					_txt80DAmt.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Allowable box for 80DD. It is the seventh box bound to txt80CAllowable_TextChanged.
		/// </summary>
		private System.Windows.Forms.TextBox _txt80DDAllowable;

		internal virtual System.Windows.Forms.TextBox txt80DDAllowable
		{
			get
			{
				return _txt80DDAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same shared allowable handler. The detach runs only when a previous box exists,
				// so the first assignment simply attaches.
				System.EventHandler handler = txt80CAllowable_TextChanged;
				if (_txt80DDAllowable != null)
				{
					_txt80DDAllowable.TextChanged -= handler;
				}
				_txt80DDAllowable = value;
				if (_txt80DDAllowable != null)
				{
					_txt80DDAllowable.TextChanged += handler;
				}
			}
		}
	}
}
