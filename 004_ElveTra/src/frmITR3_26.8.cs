/*
 * Wraps this part of the form's controls (labels, text boxes, two combo boxes, a check box and two
 * FarPoint spread grids with their sheets) as overridable properties over private backing fields.
 * Plain properties only store the control. Event-bearing properties also move a handler: the
 * setter detaches it from the old control, stores the new one, then attaches it there. Several
 * text boxes share one TextChanged handler, so an edit in any of them runs the same routine. Every
 * setter is marked Synchronized, and the getters are not.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using MySql.Data.MySqlClient;

namespace ElveTra
{
	public partial class frmITR3_26 : Form
	{
		/// <summary>
		/// Plain wrapper: the getter returns the backing field and the setter stores the new label
		/// with no event wiring, so swapping this label changes nothing else on the form.
		/// </summary>
		internal virtual Label Label387
		{
			get
			{
				return _Label387;
			}
			// Synchronized on an instance setter locks the form object for the assignment; the
			// getter has no such attribute, so reads are not serialized against writes.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label387 = value;
			}
		}

		internal virtual Label Label388
		{
			get
			{
				return _Label388;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label388 = value;
			}
		}

		internal virtual Label Label389
		{
			get
			{
				return _Label389;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label389 = value;
			}
		}

		internal virtual Label Label390
		{
			get
			{
				return _Label390;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label390 = value;
			}
		}

		internal virtual Label Label391
		{
			get
			{
				return _Label391;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label391 = value;
			}
		}

		/// <summary>
		/// Keeps txtAmtPrimaryAdjUs92CE_2A_TextChanged attached to whichever text box this property
		/// currently holds.
		/// </summary>
		internal virtual TextBox txtAmtPrimaryAdjUs92CE_2A
		{
			get
			{
				return _txtAmtPrimaryAdjUs92CE_2A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The handler is taken once into a local so the detach and attach below both use
				// the same method bound to this form.
				EventHandler value2 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
				TextBox txtAmtPrimaryAdjUs92CE_2A = _txtAmtPrimaryAdjUs92CE_2A;
				if (txtAmtPrimaryAdjUs92CE_2A != null)
				{
					// Detaching before the field is overwritten matters: without it the replaced
					// text box would still call into this form whenever its text changed.
					txtAmtPrimaryAdjUs92CE_2A.TextChanged -= value2;
				}
				// The field is replaced between detach and attach, and the new value is read back
				// from the field before subscribing.
				_txtAmtPrimaryAdjUs92CE_2A = value;
				txtAmtPrimaryAdjUs92CE_2A = _txtAmtPrimaryAdjUs92CE_2A;
				// Assigning null leaves the handler attached nowhere. Assigning the box already
				// held first removes and then re-adds the handler, so it stays subscribed once
				// rather than twice and each edit raises one call.
				if (txtAmtPrimaryAdjUs92CE_2A != null)
				{
					txtAmtPrimaryAdjUs92CE_2A.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label392
		{
			get
			{
				return _Label392;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label392 = value;
			}
		}

		/// <summary>
		/// Both combo boxes are plain wrappers; no selection-change handler is wired through these
		/// setters.
		/// </summary>
		internal virtual ComboBox cboOSPFAY
		{
			get
			{
				return _cboOSPFAY;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboOSPFAY = value;
			}
		}

		internal virtual ComboBox cboScheduleAL
		{
			get
			{
				return _cboScheduleAL;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboScheduleAL = value;
			}
		}

		internal virtual Label Label393
		{
			get
			{
				return _Label393;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label393 = value;
			}
		}

		/// <summary>
		/// Text edits in this box are routed to txtDividendOthThan22e_TextChanged, so whatever that
		/// handler recalculates also runs when this box changes.
		/// </summary>
		internal virtual TextBox txtDividend22e
		{
			get
			{
				return _txtDividend22e;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtDividendOthThan22e_TextChanged;
				TextBox txtDividend22e = _txtDividend22e;
				if (txtDividend22e != null)
				{
					txtDividend22e.TextChanged -= value2;
				}
				_txtDividend22e = value;
				txtDividend22e = _txtDividend22e;
				if (txtDividend22e != null)
				{
					txtDividend22e.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label449
		{
			get
			{
				return _Label449;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label449 = value;
			}
		}

		/// <summary>
		/// txtTaxDeferred17 and txtTaxInc17 are plain wrappers, so editing them triggers no handler
		/// through this wiring.
		/// </summary>
		internal virtual TextBox txtTaxDeferred17
		{
			get
			{
				return _txtTaxDeferred17;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxDeferred17 = value;
			}
		}

		internal virtual TextBox txtTaxInc17
		{
			get
			{
				return _txtTaxInc17;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxInc17 = value;
			}
		}

		internal virtual Label Label187
		{
			get
			{
				return _Label187;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label187 = value;
			}
		}

		internal virtual Label Label406
		{
			get
			{
				return _Label406;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label406 = value;
			}
		}

		/// <summary>
		/// Routes text edits to txtDividendsIncome_TextChanged using the same detach, store, attach
		/// order as above.
		/// </summary>
		internal virtual TextBox txtDividendsIncome
		{
			get
			{
				return _txtDividendsIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtDividendsIncome_TextChanged;
				TextBox txtDividendsIncome = _txtDividendsIncome;
				if (txtDividendsIncome != null)
				{
					txtDividendsIncome.TextChanged -= value2;
				}
				_txtDividendsIncome = value;
				txtDividendsIncome = _txtDividendsIncome;
				if (txtDividendsIncome != null)
				{
					txtDividendsIncome.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Plain wrapper with no event wiring.
		/// </summary>
		internal virtual TextBox TotAdjustAccTax115BACAmt
		{
			get
			{
				return _TotAdjustAccTax115BACAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TotAdjustAccTax115BACAmt = value;
			}
		}

		/// <summary>
		/// Edits in this box run txtExpensesSec57_TextChanged; txtUsrIntExp57 below is a plain
		/// wrapper, so changes there do not reach that handler through this wiring.
		/// </summary>
		internal virtual TextBox txtIntExp57
		{
			get
			{
				return _txtIntExp57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtExpensesSec57_TextChanged;
				// The local is named txtIntExp, not after the property, but it plays the same
				// role: it holds the old control for detaching and then the new one for attaching.
				TextBox txtIntExp = _txtIntExp57;
				if (txtIntExp != null)
				{
					txtIntExp.TextChanged -= value2;
				}
				_txtIntExp57 = value;
				txtIntExp = _txtIntExp57;
				if (txtIntExp != null)
				{
					txtIntExp.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtUsrIntExp57
		{
			get
			{
				return _txtUsrIntExp57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUsrIntExp57 = value;
			}
		}

		internal virtual Label Label337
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

		internal virtual Label Label335
		{
			get
			{
				return _Label335;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label335 = value;
			}
		}

		internal virtual Label Label342
		{
			get
			{
				return _Label342;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label342 = value;
			}
		}

		/// <summary>
		/// This surcharge box and the one after it are plain wrappers; nothing is recalculated
		/// through these setters when their text changes.
		/// </summary>
		internal virtual TextBox txtSurcharge25ofSIBeforeMarginal
		{
			get
			{
				return _txtSurcharge25ofSIBeforeMarginal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSurcharge25ofSIBeforeMarginal = value;
			}
		}

		internal virtual Label Label340
		{
			get
			{
				return _Label340;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label340 = value;
			}
		}

		internal virtual TextBox txtSurchargeOnAboveCroreBeforeMarginal
		{
			get
			{
				return _txtSurchargeOnAboveCroreBeforeMarginal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSurchargeOnAboveCroreBeforeMarginal = value;
			}
		}

		internal virtual Label Label341
		{
			get
			{
				return _Label341;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label341 = value;
			}
		}

		/// <summary>
		/// This label's Click event, not a text change, is wired here to Label384_Click, so the
		/// label acts as a clickable control.
		/// </summary>
		internal virtual Label Label384
		{
			get
			{
				return _Label384;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Label384_Click;
				Label label = _Label384;
				if (label != null)
				{
					label.Click -= value2;
				}
				_Label384 = value;
				label = _Label384;
				if (label != null)
				{
					label.Click += value2;
				}
			}
		}

		/// <summary>
		/// Plain wrapper with no event wiring.
		/// </summary>
		internal virtual TextBox txtAgriIncRule7and8
		{
			get
			{
				return _txtAgriIncRule7and8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAgriIncRule7and8 = value;
			}
		}

		internal virtual Label Label416
		{
			get
			{
				return _Label416;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label416 = value;
			}
		}

		/// <summary>
		/// The check box is a plain wrapper; no CheckedChanged handler is attached by this setter.
		/// </summary>
		internal virtual CheckBox chkOI
		{
			get
			{
				return _chkOI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkOI = value;
			}
		}

		internal virtual Label Label424
		{
			get
			{
				return _Label424;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label424 = value;
			}
		}

		/// <summary>
		/// txtIncreliefus89A is a plain wrapper, while txtIncreliefus89AOS further down does carry
		/// a TextChanged handler.
		/// </summary>
		internal virtual TextBox txtIncreliefus89A
		{
			get
			{
				return _txtIncreliefus89A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtIncreliefus89A = value;
			}
		}

		/// <summary>
		/// This box and the three proviso boxes that follow all route TextChanged to the single
		/// handler txtOSbnksaving_TextChanged, so an edit in any one of the four runs the same
		/// routine.
		/// </summary>
		internal virtual TextBox txtIntrstSec10XIISecondProviso
		{
			get
			{
				return _txtIntrstSec10XIISecondProviso;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Removing the shared handler here only unsubscribes it from this box; the other
				// three boxes keep their own subscriptions.
				EventHandler value2 = txtOSbnksaving_TextChanged;
				TextBox txtIntrstSec10XIISecondProviso = _txtIntrstSec10XIISecondProviso;
				if (txtIntrstSec10XIISecondProviso != null)
				{
					txtIntrstSec10XIISecondProviso.TextChanged -= value2;
				}
				_txtIntrstSec10XIISecondProviso = value;
				txtIntrstSec10XIISecondProviso = _txtIntrstSec10XIISecondProviso;
				if (txtIntrstSec10XIISecondProviso != null)
				{
					txtIntrstSec10XIISecondProviso.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label425
		{
			get
			{
				return _Label425;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label425 = value;
			}
		}

		/// <summary>
		/// Second of the four boxes sharing txtOSbnksaving_TextChanged.
		/// </summary>
		internal virtual TextBox txtIntrstSec10XIIFirstProviso
		{
			get
			{
				return _txtIntrstSec10XIIFirstProviso;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSbnksaving_TextChanged;
				TextBox txtIntrstSec10XIIFirstProviso = _txtIntrstSec10XIIFirstProviso;
				if (txtIntrstSec10XIIFirstProviso != null)
				{
					txtIntrstSec10XIIFirstProviso.TextChanged -= value2;
				}
				_txtIntrstSec10XIIFirstProviso = value;
				txtIntrstSec10XIIFirstProviso = _txtIntrstSec10XIIFirstProviso;
				if (txtIntrstSec10XIIFirstProviso != null)
				{
					txtIntrstSec10XIIFirstProviso.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label426
		{
			get
			{
				return _Label426;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label426 = value;
			}
		}

		/// <summary>
		/// Third of the four boxes sharing txtOSbnksaving_TextChanged.
		/// </summary>
		internal virtual TextBox txtIntrstSec10XISecondProviso
		{
			get
			{
				return _txtIntrstSec10XISecondProviso;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSbnksaving_TextChanged;
				TextBox txtIntrstSec10XISecondProviso = _txtIntrstSec10XISecondProviso;
				if (txtIntrstSec10XISecondProviso != null)
				{
					txtIntrstSec10XISecondProviso.TextChanged -= value2;
				}
				_txtIntrstSec10XISecondProviso = value;
				txtIntrstSec10XISecondProviso = _txtIntrstSec10XISecondProviso;
				if (txtIntrstSec10XISecondProviso != null)
				{
					txtIntrstSec10XISecondProviso.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label427
		{
			get
			{
				return _Label427;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label427 = value;
			}
		}

		/// <summary>
		/// Fourth of the four boxes sharing txtOSbnksaving_TextChanged.
		/// </summary>
		internal virtual TextBox txtIntrstSec10XIFirstProviso
		{
			get
			{
				return _txtIntrstSec10XIFirstProviso;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSbnksaving_TextChanged;
				TextBox txtIntrstSec10XIFirstProviso = _txtIntrstSec10XIFirstProviso;
				if (txtIntrstSec10XIFirstProviso != null)
				{
					txtIntrstSec10XIFirstProviso.TextChanged -= value2;
				}
				_txtIntrstSec10XIFirstProviso = value;
				txtIntrstSec10XIFirstProviso = _txtIntrstSec10XIFirstProviso;
				if (txtIntrstSec10XIFirstProviso != null)
				{
					txtIntrstSec10XIFirstProviso.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label428
		{
			get
			{
				return _Label428;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label428 = value;
			}
		}

		/// <summary>
		/// txtFamilyPension_TextChanged is shared by this box and the next two (txtOSOthNotified89A
		/// and txtOSNotified89A), so an edit in any of the three runs it.
		/// </summary>
		internal virtual TextBox txtFamilyPension
		{
			get
			{
				return _txtFamilyPension;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtFamilyPension_TextChanged;
				TextBox txtFamilyPension = _txtFamilyPension;
				if (txtFamilyPension != null)
				{
					txtFamilyPension.TextChanged -= value2;
				}
				_txtFamilyPension = value;
				txtFamilyPension = _txtFamilyPension;
				if (txtFamilyPension != null)
				{
					txtFamilyPension.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label130
		{
			get
			{
				return _Label130;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label130 = value;
			}
		}

		internal virtual TextBox txtOSOthNotified89A
		{
			get
			{
				return _txtOSOthNotified89A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Reuses the family pension handler rather than one of its own, with the usual
				// detach, store, attach order.
				EventHandler value2 = txtFamilyPension_TextChanged;
				TextBox txtOSOthNotified89A = _txtOSOthNotified89A;
				if (txtOSOthNotified89A != null)
				{
					txtOSOthNotified89A.TextChanged -= value2;
				}
				_txtOSOthNotified89A = value;
				txtOSOthNotified89A = _txtOSOthNotified89A;
				if (txtOSOthNotified89A != null)
				{
					txtOSOthNotified89A.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label446
		{
			get
			{
				return _Label446;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label446 = value;
			}
		}

		/// <summary>
		/// Third box on txtFamilyPension_TextChanged.
		/// </summary>
		internal virtual TextBox txtOSNotified89A
		{
			get
			{
				return _txtOSNotified89A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtFamilyPension_TextChanged;
				TextBox txtOSNotified89A = _txtOSNotified89A;
				if (txtOSNotified89A != null)
				{
					txtOSNotified89A.TextChanged -= value2;
				}
				_txtOSNotified89A = value;
				txtOSNotified89A = _txtOSNotified89A;
				if (txtOSNotified89A != null)
				{
					txtOSNotified89A.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Wires the FarPoint spread's Change event to sprOS89A_Change; the same detach-then-attach
		/// order keeps one subscription per grid instance.
		/// </summary>
		internal virtual FpSpread sprOS89A
		{
			get
			{
				return _sprOS89A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = sprOS89A_Change;
				FpSpread sprOS89A = _sprOS89A;
				if (sprOS89A != null)
				{
					sprOS89A.Change -= value2;
				}
				_sprOS89A = value;
				sprOS89A = _sprOS89A;
				if (sprOS89A != null)
				{
					sprOS89A.Change += value2;
				}
			}
		}

		/// <summary>
		/// The sheet view is a plain wrapper, so replacing it moves no events; grid changes are
		/// handled only through the spread's Change wiring above.
		/// </summary>
		internal virtual SheetView sprOS89A_Sheet1
		{
			get
			{
				return _sprOS89A_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOS89A_Sheet1 = value;
			}
		}

		internal virtual Label Label450
		{
			get
			{
				return _Label450;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label450 = value;
			}
		}

		/// <summary>
		/// Edits here run txtOtherGrossIncome_TextChanged, so this box feeds the same routine as
		/// that handler's own box.
		/// </summary>
		internal virtual TextBox txtIncreliefus89AOS
		{
			get
			{
				return _txtIncreliefus89AOS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOtherGrossIncome_TextChanged;
				TextBox txtIncreliefus89AOS = _txtIncreliefus89AOS;
				if (txtIncreliefus89AOS != null)
				{
					txtIncreliefus89AOS.TextChanged -= value2;
				}
				_txtIncreliefus89AOS = value;
				txtIncreliefus89AOS = _txtIncreliefus89AOS;
				if (txtIncreliefus89AOS != null)
				{
					txtIncreliefus89AOS.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label451
		{
			get
			{
				return _Label451;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label451 = value;
			}
		}

		/// <summary>
		/// Plain wrapper with no event wiring.
		/// </summary>
		internal virtual TextBox txtTaxDeferredPayableCY
		{
			get
			{
				return _txtTaxDeferredPayableCY;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxDeferredPayableCY = value;
			}
		}

		internal virtual Label Label454
		{
			get
			{
				return _Label454;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label454 = value;
			}
		}

		internal virtual Label Label455
		{
			get
			{
				return _Label455;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label455 = value;
			}
		}

		/// <summary>
		/// Plain wrapper; no handler is attached to this box's text changes here.
		/// </summary>
		internal virtual TextBox txtSchedule80IA
		{
			get
			{
				return _txtSchedule80IA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSchedule80IA = value;
			}
		}

		internal virtual Label Label456
		{
			get
			{
				return _Label456;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label456 = value;
			}
		}

		internal virtual Label Label417
		{
			get
			{
				return _Label417;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label417 = value;
			}
		}

		/// <summary>
		/// This grid carries two handlers: ButtonClicked goes to sprESOP_ButtonClicked and Change
		/// goes to sprESOP_Change.
		/// </summary>
		internal virtual FpSpread sprESOP
		{
			get
			{
				return _sprESOP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Both delegates are captured before the field is touched, so the pair removed
				// from the old grid matches the pair added to the new one.
				EditorNotifyEventHandler value2 = sprESOP_ButtonClicked;
				ChangeEventHandler value3 = sprESOP_Change;
				FpSpread sprESOP = _sprESOP;
				if (sprESOP != null)
				{
					// Both handlers are removed together from the outgoing grid; leaving either
					// one would let the old grid keep calling into this form.
					sprESOP.ButtonClicked -= value2;
					sprESOP.Change -= value3;
				}
				_sprESOP = value;
				sprESOP = _sprESOP;
				if (sprESOP != null)
				{
					// Both are attached to the incoming grid only when it is not null, mirroring
					// the removal above.
					sprESOP.ButtonClicked += value2;
					sprESOP.Change += value3;
				}
			}
		}

		/// <summary>
		/// Plain wrapper over the ESOP grid's sheet; no events are moved when it is replaced.
		/// </summary>
		internal virtual SheetView sprESOP_Sheet1
		{
			get
			{
				return _sprESOP_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprESOP_Sheet1 = value;
			}
		}

		/// <summary>
		/// Plain wrapper with no event wiring.
		/// </summary>
		internal virtual TextBox txtTotalTaxAttributedAmt
		{
			get
			{
				return _txtTotalTaxAttributedAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalTaxAttributedAmt = value;
			}
		}

		/// <summary>
		/// Plain wrapper over the form's heading label; nothing else depends on this setter.
		/// </summary>
		internal virtual Label lblITR3
		{
			get
			{
				return _lblITR3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblITR3 = value;
			}
		}
	}
}
