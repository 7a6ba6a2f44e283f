/*
 * Exposes the form's labels, text boxes, a masked date box and two FarPoint spread grids through
 * properties over backing fields, so that assigning a control also moves its event subscriptions.
 * Setters that carry handlers first detach them from the control currently held, then store the
 * new control, then attach them to it, so the form's TextChanged, MouseDown, Advance and
 * ComboCloseUp handlers follow whichever instance is assigned. Several text boxes share one
 * handler, so a change in any of them runs the same method: the three Interest234 boxes,
 * txtRelief89 with txtTaxPlusSCEduCess, txtSATaxPaid, txtTDSPaid and txtAdvTaxPaid, and
 * txtGTOother with txtGTOaccount. The setters lock on the form instance through
 * MethodImplOptions.Synchronized, while the getters read without a lock. The labels and several
 * text boxes only store the value and hook no events.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR4_25 : Form
	{
		/// <summary>
		/// Label wrapper: the getter returns _Label36 and the setter stores the new reference with
		/// no event wiring, so replacing the label has no side effects beyond the field.
		/// </summary>
		internal virtual Label Label36
		{
			// DebuggerNonUserCode makes a debugger using Just My Code step over this accessor
			// instead of stopping in it.
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label36;
			}
			// Synchronized on an instance member locks the form object for the whole setter, so
			// two threads assigning this property run one after the other; the getter takes no
			// lock.
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label36 = value;
			}
		}

		/// <summary>
		/// Assigning a text box here moves the TextChanged subscription to
		/// txtBusinessIncome_TextChanged from the old box to the new one.
		/// </summary>
		internal virtual TextBox txtBusinessIncome
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtBusinessIncome;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A new delegate is built on each call, but delegates compare equal by target and
				// method, so the -= below still removes the one added by an earlier assignment.
				EventHandler eventHandler = txtBusinessIncome_TextChanged;
				// On the first assignment the field is still null and there is nothing to detach;
				// on later ones, detaching stops the replaced box from still calling into this
				// form.
				if (_txtBusinessIncome != null)
				{
					_txtBusinessIncome.TextChanged -= eventHandler;
				}

				// The field is updated between detach and attach, so the handler is never attached
				// to both the old and the new box at once.
				_txtBusinessIncome = value;
				// Assigning null leaves the form with no subscription; assigning the same box
				// again detaches and reattaches it, so the handler is never added twice.
				if (_txtBusinessIncome != null)
				{
					_txtBusinessIncome.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label33
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label33;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label33 = value;
			}
		}

		internal virtual Label Label41
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label41;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label41 = value;
			}
		}

		internal virtual Label Label40
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label40;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label40 = value;
			}
		}

		/// <summary>
		/// txtInterest234C is wired to txtInterest234A_TextChanged rather than a handler of its
		/// own, so an edit here runs the same code as an edit in txtInterest234A or
		/// txtInterest234B.
		/// </summary>
		internal virtual TextBox txtInterest234C
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtInterest234C;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Shared handler: the same method is subscribed by all three Interest234 setters.
				EventHandler eventHandler = txtInterest234A_TextChanged;
				if (_txtInterest234C != null)
				{
					_txtInterest234C.TextChanged -= eventHandler;
				}

				_txtInterest234C = value;
				if (_txtInterest234C != null)
				{
					_txtInterest234C.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// Same swap pattern as txtInterest234C, also feeding txtInterest234A_TextChanged.
		/// </summary>
		internal virtual TextBox txtInterest234B
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtInterest234B;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtInterest234A_TextChanged;
				if (_txtInterest234B != null)
				{
					_txtInterest234B.TextChanged -= eventHandler;
				}

				_txtInterest234B = value;
				if (_txtInterest234B != null)
				{
					_txtInterest234B.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// The box that gives the shared handler its name; its setter wires it exactly like the B
		/// and C boxes.
		/// </summary>
		internal virtual TextBox txtInterest234A
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtInterest234A;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtInterest234A_TextChanged;
				if (_txtInterest234A != null)
				{
					_txtInterest234A.TextChanged -= eventHandler;
				}

				_txtInterest234A = value;
				if (_txtInterest234A != null)
				{
					_txtInterest234A.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// txtTotIntrstPayable has its own TextChanged handler, moved to each newly assigned box.
		/// </summary>
		internal virtual TextBox txtTotIntrstPayable
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTotIntrstPayable;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtTotIntrstPayable_TextChanged;
				if (_txtTotIntrstPayable != null)
				{
					_txtTotIntrstPayable.TextChanged -= eventHandler;
				}

				_txtTotIntrstPayable = value;
				if (_txtTotIntrstPayable != null)
				{
					_txtTotIntrstPayable.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// txtBalanceTaxPayable has its own TextChanged handler; the detach-store-attach order
		/// matches the other text box setters.
		/// </summary>
		internal virtual TextBox txtBalanceTaxPayable
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtBalanceTaxPayable;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtBalanceTaxPayable_TextChanged;
				if (_txtBalanceTaxPayable != null)
				{
					_txtBalanceTaxPayable.TextChanged -= eventHandler;
				}

				_txtBalanceTaxPayable = value;
				if (_txtBalanceTaxPayable != null)
				{
					_txtBalanceTaxPayable.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// txtRelief89 subscribes txtTaxPlusSCEduCess_TextChanged, not a handler named after
		/// itself, so a change in either box runs that one method.
		/// </summary>
		internal virtual TextBox txtRelief89
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtRelief89;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Shared with the txtTaxPlusSCEduCess setter below.
				EventHandler eventHandler = txtTaxPlusSCEduCess_TextChanged;
				if (_txtRelief89 != null)
				{
					_txtRelief89.TextChanged -= eventHandler;
				}

				_txtRelief89 = value;
				if (_txtRelief89 != null)
				{
					_txtRelief89.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// txtTaxPlusSCEduCess shares its handler with txtRelief89.
		/// </summary>
		internal virtual TextBox txtTaxPlusSCEduCess
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTaxPlusSCEduCess;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtTaxPlusSCEduCess_TextChanged;
				if (_txtTaxPlusSCEduCess != null)
				{
					_txtTaxPlusSCEduCess.TextChanged -= eventHandler;
				}

				_txtTaxPlusSCEduCess = value;
				if (_txtTaxPlusSCEduCess != null)
				{
					_txtTaxPlusSCEduCess.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// txtEducationCess keeps a TextChanged handler of its own.
		/// </summary>
		internal virtual TextBox txtEducationCess
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtEducationCess;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtEducationCess_TextChanged;
				if (_txtEducationCess != null)
				{
					_txtEducationCess.TextChanged -= eventHandler;
				}

				_txtEducationCess = value;
				if (_txtEducationCess != null)
				{
					_txtEducationCess.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// txtTaxPayableIncome keeps a TextChanged handler of its own.
		/// </summary>
		internal virtual TextBox txtTaxPayableIncome
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTaxPayableIncome;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtTaxPayableIncome_TextChanged;
				if (_txtTaxPayableIncome != null)
				{
					_txtTaxPayableIncome.TextChanged -= eventHandler;
				}

				_txtTaxPayableIncome = value;
				if (_txtTaxPayableIncome != null)
				{
					_txtTaxPayableIncome.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// Plain label wrappers follow, storing the reference only.
		/// </summary>
		internal virtual Label Label44
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label44;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label44 = value;
			}
		}

		internal virtual Label Label43
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label43;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label43 = value;
			}
		}

		internal virtual Label Label42
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label42;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label42 = value;
			}
		}

		internal virtual Label Label39
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label39;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label39 = value;
			}
		}

		internal virtual Label Label38
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label38;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label38 = value;
			}
		}

		internal virtual Label Label37
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label37;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label37 = value;
			}
		}

		internal virtual Label Label48
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label48;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label48 = value;
			}
		}

		/// <summary>
		/// txtTaxPayable hooks no event here: edits to it reach no TextChanged handler through this
		/// setter, unlike its neighbours.
		/// </summary>
		internal virtual TextBox txtTaxPayable
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTaxPayable;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxPayable = value;
			}
		}

		/// <summary>
		/// txtTotalTaxPaid has its own TextChanged handler.
		/// </summary>
		internal virtual TextBox txtTotalTaxPaid
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTotalTaxPaid;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtTotalTaxPaid_TextChanged;
				if (_txtTotalTaxPaid != null)
				{
					_txtTotalTaxPaid.TextChanged -= eventHandler;
				}

				_txtTotalTaxPaid = value;
				if (_txtTotalTaxPaid != null)
				{
					_txtTotalTaxPaid.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// txtSATaxPaid subscribes txtAdvTaxPaid_TextChanged, the handler shared with txtTDSPaid
		/// and txtAdvTaxPaid, so a change in any of the three runs the same code.
		/// </summary>
		internal virtual TextBox txtSATaxPaid
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtSATaxPaid;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same delegate target as in the txtTDSPaid and txtAdvTaxPaid setters.
				EventHandler eventHandler = txtAdvTaxPaid_TextChanged;
				if (_txtSATaxPaid != null)
				{
					_txtSATaxPaid.TextChanged -= eventHandler;
				}

				_txtSATaxPaid = value;
				if (_txtSATaxPaid != null)
				{
					_txtSATaxPaid.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// txtTDSPaid also feeds txtAdvTaxPaid_TextChanged.
		/// </summary>
		internal virtual TextBox txtTDSPaid
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTDSPaid;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtAdvTaxPaid_TextChanged;
				if (_txtTDSPaid != null)
				{
					_txtTDSPaid.TextChanged -= eventHandler;
				}

				_txtTDSPaid = value;
				if (_txtTDSPaid != null)
				{
					_txtTDSPaid.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// The box the shared handler is named after; it is wired like the other two.
		/// </summary>
		internal virtual TextBox txtAdvTaxPaid
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtAdvTaxPaid;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtAdvTaxPaid_TextChanged;
				if (_txtAdvTaxPaid != null)
				{
					_txtAdvTaxPaid.TextChanged -= eventHandler;
				}

				_txtAdvTaxPaid = value;
				if (_txtAdvTaxPaid != null)
				{
					_txtAdvTaxPaid.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label56
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label56;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label56 = value;
			}
		}

		internal virtual Label Label55
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label55;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label55 = value;
			}
		}

		internal virtual Label Label54
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label54;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label54 = value;
			}
		}

		internal virtual Label Label53
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label53;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label53 = value;
			}
		}

		internal virtual Label Label52
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label52;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label52 = value;
			}
		}

		internal virtual Label Label51
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label51;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label51 = value;
			}
		}

		/// <summary>
		/// txtRefund, like txtTaxPayable, only stores the reference and raises nothing into the
		/// form through this setter.
		/// </summary>
		internal virtual TextBox txtRefund
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtRefund;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtRefund = value;
			}
		}

		internal virtual Label Label58
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label58;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label58 = value;
			}
		}

		/// <summary>
		/// txtTRPAmount, txtNameOfTRP and txtTRPIDNo are plain wrappers with no event wiring.
		/// </summary>
		internal virtual TextBox txtTRPAmount
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTRPAmount;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTRPAmount = value;
			}
		}

		internal virtual TextBox txtNameOfTRP
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtNameOfTRP;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtNameOfTRP = value;
			}
		}

		internal virtual TextBox txtTRPIDNo
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTRPIDNo;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTRPIDNo = value;
			}
		}

		internal virtual Label Label78
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label78;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label78 = value;
			}
		}

		internal virtual Label Label77
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label77;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label77 = value;
			}
		}

		internal virtual Label Label76
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label76;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label76 = value;
			}
		}

		internal virtual Label Label75
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label75;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label75 = value;
			}
		}

		/// <summary>
		/// The masked date box stores its reference only; the setter attaches nothing to it.
		/// </summary>
		internal virtual MaskedTextBox mskFormDate
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _mskFormDate;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskFormDate = value;
			}
		}

		/// <summary>
		/// txtVerificationPAN, txtFormPlace, txtFatherName and txtFullName are also plain wrappers
		/// with no handlers.
		/// </summary>
		internal virtual TextBox txtVerificationPAN
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtVerificationPAN;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtVerificationPAN = value;
			}
		}

		internal virtual TextBox txtFormPlace
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtFormPlace;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFormPlace = value;
			}
		}

		internal virtual Label Label73
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label73;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label73 = value;
			}
		}

		internal virtual Label Label72
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label72;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label72 = value;
			}
		}

		internal virtual Label Label71
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label71;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label71 = value;
			}
		}

		internal virtual TextBox txtFatherName
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtFatherName;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFatherName = value;
			}
		}

		internal virtual TextBox txtFullName
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtFullName;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFullName = value;
			}
		}

		/// <summary>
		/// The spr44ADBuss grid gets a MouseDown handler, so this setter uses a MouseEventHandler
		/// rather than EventHandler; the swap order is the same as for the text boxes.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr44ADBuss
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _spr44ADBuss;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// MouseDown carries MouseEventArgs, so the delegate type has to be
				// MouseEventHandler for the += and -= to compile.
				MouseEventHandler eventHandler = spr44ADBuss_MouseDown;
				if (_spr44ADBuss != null)
				{
					_spr44ADBuss.MouseDown -= eventHandler;
				}

				_spr44ADBuss = value;
				if (_spr44ADBuss != null)
				{
					_spr44ADBuss.MouseDown += eventHandler;
				}
			}
		}

		/// <summary>
		/// sprNatureOfBusiness carries three subscriptions of three delegate types: Advance,
		/// ComboCloseUp and MouseDown.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprNatureOfBusiness
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprNatureOfBusiness;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Each event needs its own delegate type from the FarPoint library or WinForms, so
				// three locals are built, one per event.
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprNatureOfBusiness_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler1 = sprNatureOfBusiness_ComboCloseUp;
				MouseEventHandler eventHandler2 = sprNatureOfBusiness_MouseDown;
				// All three are detached together before the field changes, so after a swap no
				// event is left pointing from the old grid into this form.
				if (_sprNatureOfBusiness != null)
				{
					_sprNatureOfBusiness.Advance -= eventHandler;
					_sprNatureOfBusiness.ComboCloseUp -= eventHandler1;
					_sprNatureOfBusiness.MouseDown -= eventHandler2;
				}

				// The three are attached only once the field holds the new grid; assigning null
				// leaves all three events unhooked.
				_sprNatureOfBusiness = value;
				if (_sprNatureOfBusiness != null)
				{
					_sprNatureOfBusiness.Advance += eventHandler;
					_sprNatureOfBusiness.ComboCloseUp += eventHandler1;
					_sprNatureOfBusiness.MouseDown += eventHandler2;
				}
			}
		}

		/// <summary>
		/// The sheet view is held separately from its grid and wired to nothing, so assigning a new
		/// sheet here does not touch the grid's event subscriptions.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprNatureOfBusiness_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprNatureOfBusiness_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprNatureOfBusiness_Sheet1 = value;
			}
		}

		/// <summary>
		/// Further plain label wrappers.
		/// </summary>
		internal virtual Label Label90
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label90;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label90 = value;
			}
		}

		internal virtual Label Label88
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label88;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label88 = value;
			}
		}

		internal virtual Label Label84
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label84;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label84 = value;
			}
		}

		internal virtual Label Label99
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label99;
			}
			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label99 = value;
			}
		}

		/// <summary>
		/// txtPIncFrmHVehicles has its own TextChanged handler.
		/// </summary>
		internal virtual TextBox txtPIncFrmHVehicles
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtPIncFrmHVehicles;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtPIncFrmHVehicles_TextChanged;
				if (_txtPIncFrmHVehicles != null)
				{
					_txtPIncFrmHVehicles.TextChanged -= eventHandler;
				}

				_txtPIncFrmHVehicles = value;
				if (_txtPIncFrmHVehicles != null)
				{
					_txtPIncFrmHVehicles.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// txtGTOother and txtGTOaccount share txtGTOother_TextChanged, so an edit in either runs
		/// the same handler.
		/// </summary>
		internal virtual TextBox txtGTOother
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtGTOother;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtGTOother_TextChanged;
				if (_txtGTOother != null)
				{
					_txtGTOother.TextChanged -= eventHandler;
				}

				_txtGTOother = value;
				if (_txtGTOother != null)
				{
					_txtGTOother.TextChanged += eventHandler;
				}
			}
		}

		/// <summary>
		/// txtGTOaccount uses the handler named after txtGTOother.
		/// </summary>
		internal virtual TextBox txtGTOaccount
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtGTOaccount;
			}

			[System.Diagnostics.DebuggerNonUserCode(), MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Shared delegate target with the txtGTOother setter above.
				EventHandler eventHandler = txtGTOother_TextChanged;
				if (_txtGTOaccount != null)
				{
					_txtGTOaccount.TextChanged -= eventHandler;
				}

				_txtGTOaccount = value;
				if (_txtGTOaccount != null)
				{
					_txtGTOaccount.TextChanged += eventHandler;
				}
			}
		}
	}
}
