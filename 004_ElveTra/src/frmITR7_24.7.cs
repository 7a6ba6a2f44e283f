/*
 * Exposes the form's controls as properties over private backing fields: each getter returns its
 * field, and each setter stores the new control, marked Synchronized so the runtime holds a lock
 * on the form instance while the setter runs. Setters for controls that raise events first detach
 * the form's handlers from the control being replaced, store the new one, then attach the same
 * handlers to it, so handlers follow whichever control the property currently holds. Several text
 * boxes share one TextChanged handler, so edits in any of them run the same method.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Plain accessor pair: the getter returns the field and the setter only stores the
		/// reference, wiring no events, so replacing this text box carries no subscriptions over to
		/// the new control.
		/// </summary>
		internal virtual TextBox txtTotAmtDepositedBack
		{
			get
			{
				return _txtTotAmtDepositedBack;
			}
			// Synchronized on an instance setter locks on the form object for the whole
			// assignment; the getter has no such attribute and takes no lock, so a read never
			// waits on a setter running on another thread.
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotAmtDepositedBack = value;
			}
		}
		/// <summary>
		/// Same plain pattern as above; nothing is subscribed when this control is replaced.
		/// </summary>
		internal virtual TextBox txtTotAppliedPY
		{
			get
			{
				return _txtTotAppliedPY;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotAppliedPY = value;
			}
		}
		internal virtual TextBox txtTotReceivedCorpus
		{
			get
			{
				return _txtTotReceivedCorpus;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotReceivedCorpus = value;
			}
		}
		internal virtual TextBox txtTotOpeningBlc
		{
			get
			{
				return _txtTotOpeningBlc;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotOpeningBlc = value;
			}
		}
		/// <summary>
		/// The A2 totals text boxes, this one through txtA2TotOpeningBlc, are all plain properties:
		/// no handler is attached here, so their TextChanged events drive nothing through these
		/// setters.
		/// </summary>
		internal virtual TextBox txtA2TotClosingBlc
		{
			get
			{
				return _txtA2TotClosingBlc;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtA2TotClosingBlc = value;
			}
		}
		internal virtual TextBox txtA2TotRepayment
		{
			get
			{
				return _txtA2TotRepayment;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtA2TotRepayment = value;
			}
		}
		internal virtual TextBox txtA2TotAppliedPY
		{
			get
			{
				return _txtA2TotAppliedPY;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtA2TotAppliedPY = value;
			}
		}
		internal virtual TextBox txtA2TotLoanBorrow
		{
			get
			{
				return _txtA2TotLoanBorrow;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtA2TotLoanBorrow = value;
			}
		}
		internal virtual TextBox txtA2TotOpeningBlc
		{
			get
			{
				return _txtA2TotOpeningBlc;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtA2TotOpeningBlc = value;
			}
		}
		/// <summary>
		/// Plain property, unlike txtAccumulate15 just below, which hooks its own TextChanged
		/// handler.
		/// </summary>
		internal virtual TextBox txtAccumulate14
		{
			get
			{
				return _txtAccumulate14;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtAccumulate14 = value;
			}
		}
		internal virtual TextBox txtAccumulate15
		{
			get
			{
				return _txtAccumulate15;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The delegate is built once and used for both removal and addition; delegates
				// from the same method and target compare equal, so the -= call finds the
				// subscription made by an earlier assignment.
				EventHandler eventHandler = txtAccumulate15_TextChanged;
				TextBox temp0 = _txtAccumulate15;
				// Skips unhooking when the field is null, so assigning into an empty field raises
				// no NullReferenceException.
				if (temp0 != null)
					temp0.TextChanged -= eventHandler;
				// The field is read back after storing, so assigning null leaves the property
				// empty with nothing subscribed.
				_txtAccumulate15 = value;
				// Reassigning the same text box first removes and then re-adds the handler, so it
				// stays subscribed once rather than twice: after two assignments of one control,
				// one TextChanged event still calls txtAccumulate15_TextChanged once.
				temp0 = _txtAccumulate15;
				if (temp0 != null)
					temp0.TextChanged += eventHandler;
			}
		}
		internal virtual Label lblITR7
		{
			get
			{
				return _lblITR7;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_lblITR7 = value;
			}
		}
		/// <summary>
		/// The combo box is stored without wiring any selection event, so changing its value runs
		/// nothing through this property.
		/// </summary>
		internal virtual ComboBox cbo22provisionFlag
		{
			get
			{
				return _cbo22provisionFlag;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cbo22provisionFlag = value;
			}
		}
		internal virtual Label Label2
		{
			get
			{
				return _Label2;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label2 = value;
			}
		}
		/// <summary>
		/// Tab pages and labels in this file are plain properties; swapping them only replaces the
		/// reference.
		/// </summary>
		internal virtual TabPage TabPage25
		{
			get
			{
				return _TabPage25;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage25 = value;
			}
		}
		internal virtual Label Label73
		{
			get
			{
				return _Label73;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label73 = value;
			}
		}
		/// <summary>
		/// Wraps a FarPoint spreadsheet whose Advance, Change and MouseDown events are all routed
		/// to sprSchDA handlers.
		/// </summary>
		internal virtual FpSpread sprSchDA
		{
			get
			{
				return _sprSchDA;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// All three delegates are created up front so the same instances serve for
				// detaching from the old spreadsheet and attaching to the new one.
				AdvanceEventHandler eventHandler = sprSchDA_Advance;
				ChangeEventHandler eventHandler1 = sprSchDA_Change;
				MouseEventHandler eventHandler2 = sprSchDA_MouseDown;
				FpSpread temp0 = _sprSchDA;
				if (temp0 != null)
				{
					// Every handler is removed from the old control before any is added to the new
					// one, so a spreadsheet that is replaced stops calling into the form.
					temp0.Advance -= eventHandler;
					temp0.Change -= eventHandler1;
					temp0.MouseDown -= eventHandler2;
				}
				// When the same FpSpread is assigned again, the removals above undo the earlier
				// subscriptions first, leaving each of the three handlers attached exactly once.
				_sprSchDA = value;
				temp0 = _sprSchDA;
				if (temp0 != null)
				{
					temp0.Advance += eventHandler;
					temp0.Change += eventHandler1;
					temp0.MouseDown += eventHandler2;
				}
			}
		}
		/// <summary>
		/// The sheet view is stored without wiring; the events in this file are subscribed on the
		/// owning FpSpread, not on its sheet.
		/// </summary>
		internal virtual SheetView sprSchDA_Sheet1
		{
			get
			{
				return _sprSchDA_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchDA_Sheet1 = value;
			}
		}
		internal virtual Label Label510
		{
			get
			{
				return _Label510;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label510 = value;
			}
		}
		/// <summary>
		/// Mirrors sprSchDA with its own three handlers, sprSchIA_Advance, sprSchIA_Change and
		/// sprSchIA_MouseDown, swapped in the same remove-then-add order.
		/// </summary>
		internal virtual FpSpread sprSchIA
		{
			get
			{
				return _sprSchIA;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler eventHandler = sprSchIA_Advance;
				ChangeEventHandler eventHandler1 = sprSchIA_Change;
				MouseEventHandler eventHandler2 = sprSchIA_MouseDown;
				FpSpread temp0 = _sprSchIA;
				if (temp0 != null)
				{
					temp0.Advance -= eventHandler;
					temp0.Change -= eventHandler1;
					temp0.MouseDown -= eventHandler2;
				}
				_sprSchIA = value;
				temp0 = _sprSchIA;
				if (temp0 != null)
				{
					temp0.Advance += eventHandler;
					temp0.Change += eventHandler1;
					temp0.MouseDown += eventHandler2;
				}
			}
		}
		/// <summary>
		/// Plain sheet-view property, matching sprSchDA_Sheet1.
		/// </summary>
		internal virtual SheetView sprSchIA_Sheet1
		{
			get
			{
				return _sprSchIA_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchIA_Sheet1 = value;
			}
		}
		internal virtual Label Label645
		{
			get
			{
				return _Label645;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label645 = value;
			}
		}
		internal virtual TabPage TabPage27
		{
			get
			{
				return _TabPage27;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage27 = value;
			}
		}
		internal virtual Label Label797
		{
			get
			{
				return _Label797;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label797 = value;
			}
		}
		/// <summary>
		/// Attaches txtCGC2_TextChanged, a handler named for neither this box nor its property, and
		/// shared with txtpartB1CGd below, so edits in either box run that same method.
		/// </summary>
		internal virtual TextBox txtTotalVDACG
		{
			get
			{
				return _txtTotalVDACG;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Only one handler is moved when the control is replaced; any other subscriptions
				// on the old text box are left untouched.
				EventHandler eventHandler = txtCGC2_TextChanged;
				TextBox temp0 = _txtTotalVDACG;
				if (temp0 != null)
					temp0.TextChanged -= eventHandler;
				_txtTotalVDACG = value;
				temp0 = _txtTotalVDACG;
				if (temp0 != null)
					temp0.TextChanged += eventHandler;
			}
		}
		internal virtual Label Label811
		{
			get
			{
				return _Label811;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label811 = value;
			}
		}
		/// <summary>
		/// Plain property, so unlike txtTotalVDACG above, editing this total triggers nothing
		/// through this setter.
		/// </summary>
		internal virtual TextBox txtTotalVDABP
		{
			get
			{
				return _txtTotalVDABP;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalVDABP = value;
			}
		}
		internal virtual Label Label812
		{
			get
			{
				return _Label812;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label812 = value;
			}
		}
		/// <summary>
		/// Wraps the spreadsheet with the most subscriptions in this file: four events, each with
		/// its own sprVDA handler.
		/// </summary>
		internal virtual FpSpread sprVDA
		{
			get
			{
				return _sprVDA;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler eventHandler = sprVDA_Advance;
				ChangeEventHandler eventHandler1 = sprVDA_Change;
				// ComboCloseUp uses EditorNotifyEventHandler, a different delegate type from the
				// other three, so its handler must match that signature.
				EditorNotifyEventHandler eventHandler2 = sprVDA_ComboCloseUp;
				MouseEventHandler eventHandler3 = sprVDA_MouseDown;
				FpSpread temp0 = _sprVDA;
				if (temp0 != null)
				{
					// All four are detached from the old spreadsheet before the field changes,
					// keeping the replaced control from calling back into the form.
					temp0.Advance -= eventHandler;
					temp0.Change -= eventHandler1;
					temp0.ComboCloseUp -= eventHandler2;
					temp0.MouseDown -= eventHandler3;
				}
				_sprVDA = value;
				temp0 = _sprVDA;
				if (temp0 != null)
				{
					// Attachment follows the same order as removal; reassigning the same
					// spreadsheet leaves each of the four handlers subscribed once.
					temp0.Advance += eventHandler;
					temp0.Change += eventHandler1;
					temp0.ComboCloseUp += eventHandler2;
					temp0.MouseDown += eventHandler3;
				}
			}
		}
		internal virtual SheetView sprVDA_Sheet1
		{
			get
			{
				return _sprVDA_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprVDA_Sheet1 = value;
			}
		}
		internal virtual Label Label369
		{
			get
			{
				return _Label369;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label369 = value;
			}
		}
		/// <summary>
		/// One TextChanged event here drives two methods; txtPartB1CGe_TextChanged is also wired on
		/// txtPartB1CGe below.
		/// </summary>
		internal virtual TextBox txtpartB1CGd
		{
			get
			{
				return _txtpartB1CGd;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Both delegates are captured before the swap so each can be removed from the old
				// control by equality.
				EventHandler eventHandler = txtCGC2_TextChanged;
				EventHandler eventHandler1 = txtPartB1CGe_TextChanged;
				TextBox temp0 = _txtpartB1CGd;
				if (temp0 != null)
				{
					temp0.TextChanged -= eventHandler;
					temp0.TextChanged -= eventHandler1;
				}
				_txtpartB1CGd = value;
				temp0 = _txtpartB1CGd;
				if (temp0 != null)
				{
					// Handlers on one event run in the order they were added, so on each edit
					// txtCGC2_TextChanged runs before txtPartB1CGe_TextChanged; reassigning the
					// control re-adds them in that same order.
					temp0.TextChanged += eventHandler;
					temp0.TextChanged += eventHandler1;
				}
			}
		}
		internal virtual Label Label368
		{
			get
			{
				return _Label368;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label368 = value;
			}
		}
		/// <summary>
		/// Also carries two handlers, txtHPIncome_TextChanged and txtPartB1CGe_TextChanged, run in
		/// that order on each edit.
		/// </summary>
		internal virtual TextBox txtPartB1CGe
		{
			get
			{
				return _txtPartB1CGe;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtHPIncome_TextChanged;
				EventHandler eventHandler1 = txtPartB1CGe_TextChanged;
				TextBox temp0 = _txtPartB1CGe;
				if (temp0 != null)
				{
					// Both are detached from the outgoing text box first, so it stops updating the
					// form once replaced.
					temp0.TextChanged -= eventHandler;
					temp0.TextChanged -= eventHandler1;
				}
				_txtPartB1CGe = value;
				temp0 = _txtPartB1CGe;
				if (temp0 != null)
				{
					temp0.TextChanged += eventHandler;
					temp0.TextChanged += eventHandler1;
				}
			}
		}
		internal virtual Label Label370
		{
			get
			{
				return _Label370;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label370 = value;
			}
		}
		/// <summary>
		/// In this file four text boxes feed txtIncomeChargeable11B_TextChanged: this one,
		/// txtIncExp3BUS80G, txtAmtDsllwblUs111RWS40AIA and txtAmtExemption11D2017; an edit in any
		/// one of them invokes the handler once.
		/// </summary>
		internal virtual TextBox txtIncExp1BUS80G
		{
			get
			{
				return _txtIncExp1BUS80G;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtIncomeChargeable11B_TextChanged;
				TextBox temp0 = _txtIncExp1BUS80G;
				// Unhooking only the old control keeps the other three boxes sharing the handler
				// subscribed.
				if (temp0 != null)
					temp0.TextChanged -= eventHandler;
				_txtIncExp1BUS80G = value;
				temp0 = _txtIncExp1BUS80G;
				if (temp0 != null)
					temp0.TextChanged += eventHandler;
			}
		}
		/// <summary>
		/// Same shared handler as txtIncExp1BUS80G, swapped in the same remove-then-add order.
		/// </summary>
		internal virtual TextBox txtIncExp3BUS80G
		{
			get
			{
				return _txtIncExp3BUS80G;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtIncomeChargeable11B_TextChanged;
				TextBox temp0 = _txtIncExp3BUS80G;
				if (temp0 != null)
					temp0.TextChanged -= eventHandler;
				_txtIncExp3BUS80G = value;
				temp0 = _txtIncExp3BUS80G;
				if (temp0 != null)
					temp0.TextChanged += eventHandler;
			}
		}
		internal virtual Label Label778
		{
			get
			{
				return _Label778;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label778 = value;
			}
		}
		internal virtual Label Label777
		{
			get
			{
				return _Label777;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label777 = value;
			}
		}
		/// <summary>
		/// Routes edits of this total to txtGrossIncome_TextChanged, the only property in this file
		/// wired to that handler.
		/// </summary>
		internal virtual TextBox txt7Total
		{
			get
			{
				return _txt7Total;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtGrossIncome_TextChanged;
				TextBox temp0 = _txt7Total;
				if (temp0 != null)
					temp0.TextChanged -= eventHandler;
				_txt7Total = value;
				temp0 = _txt7Total;
				if (temp0 != null)
					temp0.TextChanged += eventHandler;
			}
		}
		/// <summary>
		/// Third of the four boxes sharing txtIncomeChargeable11B_TextChanged.
		/// </summary>
		internal virtual TextBox txtAmtDsllwblUs111RWS40AIA
		{
			get
			{
				return _txtAmtDsllwblUs111RWS40AIA;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtIncomeChargeable11B_TextChanged;
				TextBox temp0 = _txtAmtDsllwblUs111RWS40AIA;
				if (temp0 != null)
					temp0.TextChanged -= eventHandler;
				_txtAmtDsllwblUs111RWS40AIA = value;
				temp0 = _txtAmtDsllwblUs111RWS40AIA;
				if (temp0 != null)
					temp0.TextChanged += eventHandler;
			}
		}
		internal virtual Label Label364
		{
			get
			{
				return _Label364;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label364 = value;
			}
		}
		/// <summary>
		/// Last of the four boxes sharing txtIncomeChargeable11B_TextChanged; replacing it leaves
		/// the other three subscriptions in place.
		/// </summary>
		internal virtual TextBox txtAmtExemption11D2017
		{
			get
			{
				return _txtAmtExemption11D2017;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtIncomeChargeable11B_TextChanged;
				TextBox temp0 = _txtAmtExemption11D2017;
				if (temp0 != null)
					temp0.TextChanged -= eventHandler;
				_txtAmtExemption11D2017 = value;
				temp0 = _txtAmtExemption11D2017;
				if (temp0 != null)
					temp0.TextChanged += eventHandler;
			}
		}
		internal virtual Label Label365
		{
			get
			{
				return _Label365;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label365 = value;
			}
		}
		internal virtual Label Label366
		{
			get
			{
				return _Label366;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label366 = value;
			}
		}
		/// <summary>
		/// Three properties in this file share txtBusinessTrustIncome_TextChanged: this one,
		/// txtBusinessTrustIncome and txtTotalDed, so a change to any of them runs that handler.
		/// </summary>
		internal virtual TextBox txtTotalAddition
		{
			get
			{
				return _txtTotalAddition;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtBusinessTrustIncome_TextChanged;
				TextBox temp0 = _txtTotalAddition;
				if (temp0 != null)
					temp0.TextChanged -= eventHandler;
				_txtTotalAddition = value;
				temp0 = _txtTotalAddition;
				if (temp0 != null)
					temp0.TextChanged += eventHandler;
			}
		}
		/// <summary>
		/// Attaches the handler whose name matches this box; the two total boxes around it reuse
		/// the same method.
		/// </summary>
		internal virtual TextBox txtBusinessTrustIncome
		{
			get
			{
				return _txtBusinessTrustIncome;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtBusinessTrustIncome_TextChanged;
				TextBox temp0 = _txtBusinessTrustIncome;
				if (temp0 != null)
					temp0.TextChanged -= eventHandler;
				_txtBusinessTrustIncome = value;
				temp0 = _txtBusinessTrustIncome;
				if (temp0 != null)
					temp0.TextChanged += eventHandler;
			}
		}
		internal virtual Label Label367
		{
			get
			{
				return _Label367;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label367 = value;
			}
		}
		/// <summary>
		/// Hooks CheckedChanged, which fires on each change of the check state, whether from a
		/// click or from code setting Checked.
		/// </summary>
		internal virtual CheckBox chkAuto6
		{
			get
			{
				return _chkAuto6;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = chkAuto6_CheckedChanged;
				CheckBox temp0 = _chkAuto6;
				// As with the text boxes, the handler leaves the old check box before the new one
				// is stored, so a swapped-out box no longer calls chkAuto6_CheckedChanged.
				if (temp0 != null)
					temp0.CheckedChanged -= eventHandler;
				_chkAuto6 = value;
				temp0 = _chkAuto6;
				if (temp0 != null)
					temp0.CheckedChanged += eventHandler;
			}
		}
		/// <summary>
		/// The masked date box is stored with no event wiring, so edits to it trigger nothing
		/// through this property.
		/// </summary>
		internal virtual MaskedTextBox mskDate9A
		{
			get
			{
				return _mskDate9A;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskDate9A = value;
			}
		}
		internal virtual Label Label640
		{
			get
			{
				return _Label640;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label640 = value;
			}
		}
		internal virtual Label Label355
		{
			get
			{
				return _Label355;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label355 = value;
			}
		}
		/// <summary>
		/// Third box sharing txtBusinessTrustIncome_TextChanged; replacing it leaves the other two
		/// subscriptions in place.
		/// </summary>
		internal virtual TextBox txtTotalDed
		{
			get
			{
				return _txtTotalDed;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtBusinessTrustIncome_TextChanged;
				TextBox temp0 = _txtTotalDed;
				if (temp0 != null)
					temp0.TextChanged -= eventHandler;
				_txtTotalDed = value;
				temp0 = _txtTotalDed;
				if (temp0 != null)
					temp0.TextChanged += eventHandler;
			}
		}
		/// <summary>
		/// The remaining labels are plain properties with no events, like the others in this file.
		/// </summary>
		internal virtual Label Label356
		{
			get
			{
				return _Label356;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label356 = value;
			}
		}
		internal virtual Label Label357
		{
			get
			{
				return _Label357;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label357 = value;
			}
		}
		internal virtual Label Label358
		{
			get
			{
				return _Label358;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label358 = value;
			}
		}
		internal virtual Label Label359
		{
			get
			{
				return _Label359;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label359 = value;
			}
		}
	}
}
