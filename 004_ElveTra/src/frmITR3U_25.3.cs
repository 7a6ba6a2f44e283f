/*
 * Exposes the form's controls as properties over private backing fields, so that assigning a
 * control also moves the form's event wiring onto it. Setters of the plain properties only store
 * the control. Setters of the wired ones detach a handler from the outgoing control, store the new
 * one, and attach the same handler to it, so a replaced control stops calling into the form and a
 * null assignment leaves nothing subscribed. Several boxes share one handler: for example, five
 * tax boxes route TextChanged to txtAmtPrimaryAdjUs92CE_2A_TextChanged, so editing any of them
 * runs the same code. Every setter is marked Synchronized, which serializes assignments on the
 * form instance's lock, while getters read the field without locking.
 */
using System;
using System.Windows.Forms;
using System.Data.SqlClient;
using MySql.Data.MySqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Resources;
using System.Runtime.CompilerServices;
namespace ElveTra
{
	public partial class frmITR3U_25 : System.Windows.Forms.Form
	{

		/// <summary>
		/// Plain holder: assigning a text box here only replaces _txtNetTaxPayable, so typing in
		/// this box calls no handler of this form through this property.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtNetTaxPayable
		{
			get { return _txtNetTaxPayable; }
			// Synchronized on an instance setter holds the lock on this form for the duration of
			// the assignment; the getter above takes no lock, so reads can run during a set.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtNetTaxPayable = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtTaxesPaid
		{
			get { return _txtTaxesPaid; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTaxesPaid = value; }
		}

		/// <summary>
		/// Shares txtAmtPrimaryAdjUs92CE_2A_TextChanged with txtHealthEducationCess,
		/// txtSurcharge12Perc, txtAdditionalIncTax18PercAbove and txtAmtPrimaryAdjUs92CE_2A, so
		/// editing any of the five runs one handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalAdditionalTax
		{
			get { return _txtTotalAdditionalTax; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A new delegate is created on each set, yet -= still removes the one attached
				// earlier, because delegate equality compares target and method, not the delegate
				// instance.
				System.EventHandler handler = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
				// The field is null on the first assignment, so the guard skips detaching; on
				// later assignments the old box is detached before being dropped, otherwise it
				// would keep firing the handler after replacement.
				if (_txtTotalAdditionalTax != null)
					_txtTotalAdditionalTax.TextChanged -= handler;
				// The field is stored before attaching, so a handler raised later sees the new box
				// through the getter.
				_txtTotalAdditionalTax = value;
				// Assigning the same box twice detaches and then reattaches, leaving exactly one
				// subscription; assigning null leaves the field null with nothing attached.
				if (_txtTotalAdditionalTax != null)
					_txtTotalAdditionalTax.TextChanged += handler;
			}
		}

		/// <summary>
		/// Same detach, store and attach pattern as txtTotalAdditionalTax, feeding the shared
		/// txtAmtPrimaryAdjUs92CE_2A_TextChanged handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtHealthEducationCess
		{
			get { return _txtHealthEducationCess; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
				if (_txtHealthEducationCess != null)
					_txtHealthEducationCess.TextChanged -= handler;
				_txtHealthEducationCess = value;
				if (_txtHealthEducationCess != null)
					_txtHealthEducationCess.TextChanged += handler;
			}
		}

		/// <summary>
		/// Also routes TextChanged to txtAmtPrimaryAdjUs92CE_2A_TextChanged, so a change here runs
		/// the same handler as the other four boxes in that group.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtSurcharge12Perc
		{
			get { return _txtSurcharge12Perc; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
				if (_txtSurcharge12Perc != null)
					_txtSurcharge12Perc.TextChanged -= handler;
				_txtSurcharge12Perc = value;
				if (_txtSurcharge12Perc != null)
					_txtSurcharge12Perc.TextChanged += handler;
			}
		}

		/// <summary>
		/// Fourth box wired to txtAmtPrimaryAdjUs92CE_2A_TextChanged; removing this wiring would
		/// make edits here stop running that handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtAdditionalIncTax18PercAbove
		{
			get { return _txtAdditionalIncTax18PercAbove; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
				if (_txtAdditionalIncTax18PercAbove != null)
					_txtAdditionalIncTax18PercAbove.TextChanged -= handler;
				_txtAdditionalIncTax18PercAbove = value;
				if (_txtAdditionalIncTax18PercAbove != null)
					_txtAdditionalIncTax18PercAbove.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label386
		{
			get { return _Label386; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label386 = value; }
		}

		internal virtual System.Windows.Forms.Label Label387
		{
			get { return _Label387; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label387 = value; }
		}

		internal virtual System.Windows.Forms.Label Label388
		{
			get { return _Label388; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label388 = value; }
		}

		internal virtual System.Windows.Forms.Label Label389
		{
			get { return _Label389; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label389 = value; }
		}

		internal virtual System.Windows.Forms.Label Label390
		{
			get { return _Label390; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label390 = value; }
		}

		internal virtual System.Windows.Forms.Label Label391
		{
			get { return _Label391; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label391 = value; }
		}

		/// <summary>
		/// The box whose name the shared handler carries; it is wired the same way as the four
		/// boxes above and gets no special treatment here.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtAmtPrimaryAdjUs92CE_2A
		{
			get { return _txtAmtPrimaryAdjUs92CE_2A; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
				if (_txtAmtPrimaryAdjUs92CE_2A != null)
					_txtAmtPrimaryAdjUs92CE_2A.TextChanged -= handler;
				_txtAmtPrimaryAdjUs92CE_2A = value;
				if (_txtAmtPrimaryAdjUs92CE_2A != null)
					_txtAmtPrimaryAdjUs92CE_2A.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label392
		{
			get { return _Label392; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label392 = value; }
		}

		/// <summary>
		/// Plain holder: no selection-change event is attached to this combo box or to
		/// cboScheduleAL, so their values are read only where other code asks for them.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboOSPFAY
		{
			get { return _cboOSPFAY; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cboOSPFAY = value; }
		}

		internal virtual System.Windows.Forms.ComboBox cboScheduleAL
		{
			get { return _cboScheduleAL; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cboScheduleAL = value; }
		}

		internal virtual System.Windows.Forms.Label Label393
		{
			get { return _Label393; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label393 = value; }
		}

		/// <summary>
		/// Wired to txtDividendOthThan22e_TextChanged rather than a handler named after itself, so
		/// changing this box runs that other box's handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtDividend22e
		{
			get { return _txtDividend22e; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtDividendOthThan22e_TextChanged;
				if (_txtDividend22e != null)
					_txtDividend22e.TextChanged -= handler;
				_txtDividend22e = value;
				if (_txtDividend22e != null)
					_txtDividend22e.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label449
		{
			get { return _Label449; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label449 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtTaxDeferred17
		{
			get { return _txtTaxDeferred17; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTaxDeferred17 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtTaxInc17
		{
			get { return _txtTaxInc17; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTaxInc17 = value; }
		}

		internal virtual System.Windows.Forms.Label Label187
		{
			get { return _Label187; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label187 = value; }
		}

		internal virtual System.Windows.Forms.Label Label406
		{
			get { return _Label406; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label406 = value; }
		}

		/// <summary>
		/// Only box here attached to txtDividendsIncome_TextChanged; the detach on reassignment
		/// keeps that handler bound to at most one box through this property.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtDividendsIncome
		{
			get { return _txtDividendsIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtDividendsIncome_TextChanged;
				if (_txtDividendsIncome != null)
					_txtDividendsIncome.TextChanged -= handler;
				_txtDividendsIncome = value;
				if (_txtDividendsIncome != null)
					_txtDividendsIncome.TextChanged += handler;
			}
		}

		/// <summary>
		/// Plain holder with no event wiring, unlike most text boxes in this file.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox TotAdjustAccTax115BACAmt
		{
			get { return _TotAdjustAccTax115BACAmt; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TotAdjustAccTax115BACAmt = value; }
		}

		/// <summary>
		/// Attached to txtExpensesSec57_TextChanged; the txtUsrIntExp57 box just below is not
		/// wired, so edits there call no handler through its property.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtIntExp57
		{
			get { return _txtIntExp57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtExpensesSec57_TextChanged;
				if (_txtIntExp57 != null)
					_txtIntExp57.TextChanged -= handler;
				_txtIntExp57 = value;
				if (_txtIntExp57 != null)
					_txtIntExp57.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtUsrIntExp57
		{
			get { return _txtUsrIntExp57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtUsrIntExp57 = value; }
		}

		internal virtual System.Windows.Forms.Label Label337
		{
			get { return _Label337; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label337 = value; }
		}

		internal virtual System.Windows.Forms.Label Label335
		{
			get { return _Label335; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label335 = value; }
		}

		internal virtual System.Windows.Forms.Label Label342
		{
			get { return _Label342; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label342 = value; }
		}

		/// <summary>
		/// Plain holder: neither this box nor txtSurchargeOnAboveCroreBeforeMarginal has an event
		/// attached here.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtSurcharge25ofSIBeforeMarginal
		{
			get { return _txtSurcharge25ofSIBeforeMarginal; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtSurcharge25ofSIBeforeMarginal = value; }
		}

		internal virtual System.Windows.Forms.Label Label340
		{
			get { return _Label340; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label340 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtSurchargeOnAboveCroreBeforeMarginal
		{
			get { return _txtSurchargeOnAboveCroreBeforeMarginal; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtSurchargeOnAboveCroreBeforeMarginal = value; }
		}

		internal virtual System.Windows.Forms.Label Label341
		{
			get { return _Label341; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label341 = value; }
		}

		/// <summary>
		/// Only label in this file that wires an event: its Click is routed to Label384_Click with
		/// the same detach and attach steps used for the text boxes.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label384
		{
			get { return _Label384; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = Label384_Click;
				if (_Label384 != null)
					_Label384.Click -= handler;
				_Label384 = value;
				if (_Label384 != null)
					_Label384.Click += handler;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAgriIncRule7and8
		{
			get { return _txtAgriIncRule7and8; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtAgriIncRule7and8 = value; }
		}

		internal virtual System.Windows.Forms.Label Label416
		{
			get { return _Label416; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label416 = value; }
		}

		/// <summary>
		/// Plain holder: no CheckedChanged handler is attached, so toggling chkOI calls nothing
		/// through this property.
		/// </summary>
		internal virtual System.Windows.Forms.CheckBox chkOI
		{
			get { return _chkOI; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _chkOI = value; }
		}

		internal virtual System.Windows.Forms.Label Label424
		{
			get { return _Label424; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label424 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtIncreliefus89A
		{
			get { return _txtIncreliefus89A; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtIncreliefus89A = value; }
		}

		/// <summary>
		/// First of four proviso boxes, with txtIntrstSec10XIIFirstProviso,
		/// txtIntrstSec10XISecondProviso and txtIntrstSec10XIFirstProviso, all routing TextChanged
		/// to txtOSbnksaving_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIISecondProviso
		{
			get { return _txtIntrstSec10XIISecondProviso; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtOSbnksaving_TextChanged;
				if (_txtIntrstSec10XIISecondProviso != null)
					_txtIntrstSec10XIISecondProviso.TextChanged -= handler;
				_txtIntrstSec10XIISecondProviso = value;
				if (_txtIntrstSec10XIISecondProviso != null)
					_txtIntrstSec10XIISecondProviso.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label425
		{
			get { return _Label425; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label425 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIIFirstProviso
		{
			get { return _txtIntrstSec10XIIFirstProviso; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtOSbnksaving_TextChanged;
				if (_txtIntrstSec10XIIFirstProviso != null)
					_txtIntrstSec10XIIFirstProviso.TextChanged -= handler;
				_txtIntrstSec10XIIFirstProviso = value;
				if (_txtIntrstSec10XIIFirstProviso != null)
					_txtIntrstSec10XIIFirstProviso.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label426
		{
			get { return _Label426; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label426 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtIntrstSec10XISecondProviso
		{
			get { return _txtIntrstSec10XISecondProviso; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtOSbnksaving_TextChanged;
				if (_txtIntrstSec10XISecondProviso != null)
					_txtIntrstSec10XISecondProviso.TextChanged -= handler;
				_txtIntrstSec10XISecondProviso = value;
				if (_txtIntrstSec10XISecondProviso != null)
					_txtIntrstSec10XISecondProviso.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label427
		{
			get { return _Label427; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label427 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIFirstProviso
		{
			get { return _txtIntrstSec10XIFirstProviso; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtOSbnksaving_TextChanged;
				if (_txtIntrstSec10XIFirstProviso != null)
					_txtIntrstSec10XIFirstProviso.TextChanged -= handler;
				_txtIntrstSec10XIFirstProviso = value;
				if (_txtIntrstSec10XIFirstProviso != null)
					_txtIntrstSec10XIFirstProviso.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label428
		{
			get { return _Label428; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label428 = value; }
		}

		/// <summary>
		/// txtFamilyPension_TextChanged is attached here and also to txtOSOthNotified89A and
		/// txtOSNotified89A, so any of the three boxes runs it.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtFamilyPension
		{
			get { return _txtFamilyPension; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtFamilyPension_TextChanged;
				if (_txtFamilyPension != null)
					_txtFamilyPension.TextChanged -= handler;
				_txtFamilyPension = value;
				if (_txtFamilyPension != null)
					_txtFamilyPension.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label130
		{
			get { return _Label130; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label130 = value; }
		}

		/// <summary>
		/// Wired to txtFamilyPension_TextChanged rather than to a handler of its own.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtOSOthNotified89A
		{
			get { return _txtOSOthNotified89A; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtFamilyPension_TextChanged;
				if (_txtOSOthNotified89A != null)
					_txtOSOthNotified89A.TextChanged -= handler;
				_txtOSOthNotified89A = value;
				if (_txtOSOthNotified89A != null)
					_txtOSOthNotified89A.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label446
		{
			get { return _Label446; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label446 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtOSNotified89A
		{
			get { return _txtOSNotified89A; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtFamilyPension_TextChanged;
				if (_txtOSNotified89A != null)
					_txtOSNotified89A.TextChanged -= handler;
				_txtOSNotified89A = value;
				if (_txtOSNotified89A != null)
					_txtOSNotified89A.TextChanged += handler;
			}
		}

		/// <summary>
		/// Wires the spread's Change event instead of TextChanged, with a ChangeEventHandler bound
		/// to sprOS89A_Change.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprOS89A
		{
			get { return _sprOS89A; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler handler = sprOS89A_Change;
				// Casting to object makes the null test a reference comparison, bypassing any
				// equality operator the spread type might define.
				if ((object)_sprOS89A != null)
					_sprOS89A.Change -= handler;
				_sprOS89A = value;
				if ((object)_sprOS89A != null)
					_sprOS89A.Change += handler;
			}
		}

		/// <summary>
		/// Plain holder for the sheet; edits in its cells reach sprOS89A_Change only through the
		/// parent spread's Change event wired above.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprOS89A_Sheet1
		{
			get { return _sprOS89A_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprOS89A_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.Label Label450
		{
			get { return _Label450; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label450 = value; }
		}

		/// <summary>
		/// Attached to txtOtherGrossIncome_TextChanged, so a change in this box runs that handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtIncreliefus89AOS
		{
			get { return _txtIncreliefus89AOS; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler handler = txtOtherGrossIncome_TextChanged;
				if (_txtIncreliefus89AOS != null)
					_txtIncreliefus89AOS.TextChanged -= handler;
				_txtIncreliefus89AOS = value;
				if (_txtIncreliefus89AOS != null)
					_txtIncreliefus89AOS.TextChanged += handler;
			}
		}

		internal virtual System.Windows.Forms.Label Label451
		{
			get { return _Label451; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label451 = value; }
		}

		/// <summary>
		/// Plain holder with no event attached, so changing this box triggers nothing through this
		/// property.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTaxDeferredPayableCY
		{
			get { return _txtTaxDeferredPayableCY; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTaxDeferredPayableCY = value; }
		}
	}
}
