/*
 * A Windows Forms form class exposes its controls as properties: text boxes, labels, a masked date
 * box, a button and two FarPoint spread grids with their sheet views. Most properties only store
 * and return a backing field. Some setters also move the form's own event handlers from the
 * control being replaced to the new one, so the handler wiring follows whichever instance the
 * property holds. Each setter is marked synchronized, so assignments made on one instance of the
 * form run one at a time, while reads take no lock. Several controls share one handler method, so
 * a change in any of them runs the same code.
 */
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2_25 : Form
	{
		/// <summary>
		/// Its TextChanged event is wired to txtAdvTaxPaid_TextChanged, not to a handler named
		/// after this box, so any edit here runs that method.
		/// </summary>
		internal virtual TextBox txtSATaxPaid
		{
			get
			{
				return this._txtSATaxPaid;
			}
			// MethodImplOptions.Synchronized on an instance member locks on the form object for
			// the whole setter. Two threads cannot interleave the unhook, store and rehook steps
			// on the same form. The getter has no such attribute and can return the field while a
			// set is running.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A new delegate is built on each set. Removing it still detaches the one added
				// earlier, because delegates with the same target and method compare equal.
				EventHandler value2 = new EventHandler(this.txtAdvTaxPaid_TextChanged);
				// The local copy reads the old control before the field is overwritten. This is
				// the only point at which the outgoing control can be reached for unhooking.
				TextBox txtSATaxPaid = this._txtSATaxPaid;
				if (txtSATaxPaid != null)
				{
					// The handler is detached before the field changes. If the same text box is
					// assigned twice, it still ends up with exactly one subscription, not two.
					txtSATaxPaid.TextChanged -= value2;
				}

				// The new value may be null. In that case the old control has been unhooked and
				// nothing is attached, so the form stops reacting to that box.
				this._txtSATaxPaid = value;
				txtSATaxPaid = this._txtSATaxPaid;
				if (txtSATaxPaid != null)
				{
					// This is reached only for a non-null value, so a freshly created control
					// starts receiving TextChanged as soon as it is stored.
					txtSATaxPaid.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// This is a plain store with no event wiring. Replacing this box attaches no handler and
		/// detaches none, and the same holds for the other setters that only assign their field.
		/// </summary>
		internal virtual TextBox txtVerificationPAN
		{
			get
			{
				return this._txtVerificationPAN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtVerificationPAN = value;
			}
		}

		internal virtual TextBox txtFatherName
		{
			get
			{
				return this._txtFatherName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtFatherName = value;
			}
		}

		internal virtual TextBox txtFullName
		{
			get
			{
				return this._txtFullName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtFullName = value;
			}
		}

		/// <summary>
		/// Label properties only keep a reference. None of the label setters subscribes to any
		/// event.
		/// </summary>
		internal virtual Label Label129
		{
			get
			{
				return this._Label129;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label129 = value;
			}
		}

		internal virtual Label Label123
		{
			get
			{
				return this._Label123;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label123 = value;
			}
		}

		internal virtual Label Label122
		{
			get
			{
				return this._Label122;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label122 = value;
			}
		}

		internal virtual Label Label135
		{
			get
			{
				return this._Label135;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label135 = value;
			}
		}

		internal virtual TextBox txtTRPName
		{
			get
			{
				return this._txtTRPName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtTRPName = value;
			}
		}

		internal virtual TextBox txtTRPIDNo
		{
			get
			{
				return this._txtTRPIDNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtTRPIDNo = value;
			}
		}

		internal virtual Label Label134
		{
			get
			{
				return this._Label134;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label134 = value;
			}
		}

		internal virtual Label Label133
		{
			get
			{
				return this._Label133;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label133 = value;
			}
		}

		/// <summary>
		/// The masked date box has no handler here, so edits to it trigger nothing set up by this
		/// property.
		/// </summary>
		internal virtual MaskedTextBox mskFormDate
		{
			get
			{
				return this._mskFormDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._mskFormDate = value;
			}
		}

		internal virtual TextBox txtTRPAmount
		{
			get
			{
				return this._txtTRPAmount;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtTRPAmount = value;
			}
		}

		/// <summary>
		/// The salary grid gets four handlers: Advance, Change, MouseDown and ButtonClicked. All
		/// four are removed from the old grid and added to the new one as a group, so both grids
		/// never hold them at once.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSalary
		{
			get
			{
				return this._sprSalary;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Each delegate is created once per set and used for both the removal and the
				// addition. By delegate equality, this matches the instances attached by any
				// earlier set.
				FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSalary_Advance);
				FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprSalary_Change);
				System.Windows.Forms.MouseEventHandler value4 = new System.Windows.Forms.MouseEventHandler(this.sprSalary_MouseDown);
				FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSalary_ButtonClicked);
				FarPoint.Win.Spread.FpSpread sprSalary = this._sprSalary;
				if (sprSalary != null)
				{
					sprSalary.Advance -= value2;
					sprSalary.Change -= value3;
					sprSalary.MouseDown -= value4;
					sprSalary.ButtonClicked -= value5;
				}

				// The four removals finish before the field is reassigned. If assignment throws
				// partway, the old grid may already be unhooked while the new one is not yet
				// hooked.
				this._sprSalary = value;
				sprSalary = this._sprSalary;
				if (sprSalary != null)
				{
					sprSalary.Advance += value2;
					sprSalary.Change += value3;
					sprSalary.MouseDown += value4;
					sprSalary.ButtonClicked += value5;
				}
			}
		}

		/// <summary>
		/// The sheet view is kept apart from its spread control and has no events wired here.
		/// Assigning a new sheet does not attach it to sprSalary; that link, if any, is made
		/// outside this property.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprSalary_Sheet1
		{
			get
			{
				return this._sprSalary_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._sprSalary_Sheet1 = value;
			}
		}

		/// <summary>
		/// Edits in the salary income box run txtSalaryIncome_TextChanged, using the same unhook,
		/// store and rehook sequence as the other text boxes.
		/// </summary>
		internal virtual TextBox txtSalaryIncome
		{
			get
			{
				return this._txtSalaryIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtSalaryIncome_TextChanged);
				TextBox txtSalaryIncome = this._txtSalaryIncome;
				if (txtSalaryIncome != null)
				{
					txtSalaryIncome.TextChanged -= value2;
				}

				this._txtSalaryIncome = value;
				txtSalaryIncome = this._txtSalaryIncome;
				if (txtSalaryIncome != null)
				{
					txtSalaryIncome.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label136
		{
			get
			{
				return this._Label136;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label136 = value;
			}
		}

		/// <summary>
		/// House property income edits are routed to txtHousePropIncome_TextChanged. Reassigning
		/// the box moves the subscription to the new instance.
		/// </summary>
		internal virtual TextBox txtHousePropIncome
		{
			get
			{
				return this._txtHousePropIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtHousePropIncome_TextChanged);
				TextBox txtHousePropIncome = this._txtHousePropIncome;
				if (txtHousePropIncome != null)
				{
					txtHousePropIncome.TextChanged -= value2;
				}

				this._txtHousePropIncome = value;
				txtHousePropIncome = this._txtHousePropIncome;
				if (txtHousePropIncome != null)
				{
					txtHousePropIncome.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label137
		{
			get
			{
				return this._Label137;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label137 = value;
			}
		}

		/// <summary>
		/// The interest, thirty percent and balance boxes only store their controls. Their text
		/// changes raise no handler from this code.
		/// </summary>
		internal virtual TextBox txtTotalInterestPayable
		{
			get
			{
				return this._txtTotalInterestPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtTotalInterestPayable = value;
			}
		}

		internal virtual TextBox txtTotal30Perct
		{
			get
			{
				return this._txtTotal30Perct;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtTotal30Perct = value;
			}
		}

		internal virtual TextBox txtTotalBalance
		{
			get
			{
				return this._txtTotalBalance;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtTotalBalance = value;
			}
		}

		/// <summary>
		/// Only this house property total box among the neighbouring total boxes wires TextChanged,
		/// to txtTotalHousePropIncome_TextChanged. The boxes that follow store their fields only.
		/// </summary>
		internal virtual TextBox txtTotalHousePropIncome
		{
			get
			{
				return this._txtTotalHousePropIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtTotalHousePropIncome_TextChanged);
				TextBox txtTotalHousePropIncome = this._txtTotalHousePropIncome;
				if (txtTotalHousePropIncome != null)
				{
					txtTotalHousePropIncome.TextChanged -= value2;
				}

				this._txtTotalHousePropIncome = value;
				txtTotalHousePropIncome = this._txtTotalHousePropIncome;
				if (txtTotalHousePropIncome != null)
				{
					txtTotalHousePropIncome.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtTotalHPIncome
		{
			get
			{
				return this._txtTotalHPIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtTotalHPIncome = value;
			}
		}

		internal virtual TextBox txtTotalBPlusC
		{
			get
			{
				return this._txtTotalBPlusC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtTotalBPlusC = value;
			}
		}

		internal virtual TextBox txtTaxesPaidToLA
		{
			get
			{
				return this._txtTaxesPaidToLA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtTaxesPaidToLA = value;
			}
		}

		internal virtual TextBox txtRentUnrealised
		{
			get
			{
				return this._txtRentUnrealised;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtRentUnrealised = value;
			}
		}

		internal virtual TextBox txtTotalAnnualLetableValue
		{
			get
			{
				return this._txtTotalAnnualLetableValue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtTotalAnnualLetableValue = value;
			}
		}
		/// <summary>
		/// The button's Click is moved from the old instance to the new one. Setting null leaves
		/// the form with no click handler for it.
		/// </summary>
		internal virtual Button cmdDetailsOfCoOwner
		{
			get
			{
				return this._cmdDetailsOfCoOwner;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.cmdDetailsOfCoOwner_Click);
				Button cmdDetailsOfCoOwner = this._cmdDetailsOfCoOwner;
				if (cmdDetailsOfCoOwner != null)
				{
					cmdDetailsOfCoOwner.Click -= value2;
				}

				this._cmdDetailsOfCoOwner = value;
				cmdDetailsOfCoOwner = this._cmdDetailsOfCoOwner;
				if (cmdDetailsOfCoOwner != null)
				{
					cmdDetailsOfCoOwner.Click += value2;
				}
			}
		}

		internal virtual Label Label144
		{
			get
			{
				return this._Label144;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label144 = value;
			}
		}

		internal virtual Label Label152
		{
			get
			{
				return this._Label152;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label152 = value;
			}
		}

		internal virtual Label Label151
		{
			get
			{
				return this._Label151;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label151 = value;
			}
		}

		internal virtual Label Label150
		{
			get
			{
				return this._Label150;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label150 = value;
			}
		}

		internal virtual Label Label148
		{
			get
			{
				return this._Label148;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label148 = value;
			}
		}

		internal virtual Label Label147
		{
			get
			{
				return this._Label147;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label147 = value;
			}
		}

		internal virtual Label Label146
		{
			get
			{
				return this._Label146;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label146 = value;
			}
		}

		internal virtual Label Label145
		{
			get
			{
				return this._Label145;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label145 = value;
			}
		}

		internal virtual Label Label154
		{
			get
			{
				return this._Label154;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label154 = value;
			}
		}

		internal virtual Label Label153
		{
			get
			{
				return this._Label153;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label153 = value;
			}
		}

		/// <summary>
		/// The other sources grid carries five handlers: Advance, MouseDown, Enter, Leave and
		/// Change. Enter and Leave are plain EventHandler focus events, whereas sprSalary has no
		/// focus handlers wired here.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprOSOther
		{
			get
			{
				return this._sprOSOther;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprOSOther_Advance);
				System.Windows.Forms.MouseEventHandler value3 = new System.Windows.Forms.MouseEventHandler(this.sprOSOther_MouseDown);
				EventHandler value4 = new EventHandler(this.sprOSOther_Enter);
				EventHandler value5 = new EventHandler(this.sprOSOther_Leave);
				FarPoint.Win.Spread.ChangeEventHandler value6 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprOSOther_Change);
				FarPoint.Win.Spread.FpSpread sprOSOther = this._sprOSOther;
				if (sprOSOther != null)
				{
					// Removal order does not matter, since each event keeps its own invocation
					// list. All five are detached before the field moves, so the old grid stops
					// calling back into the form.
					sprOSOther.Advance -= value2;
					sprOSOther.MouseDown -= value3;
					sprOSOther.Enter -= value4;
					sprOSOther.Leave -= value5;
					sprOSOther.Change -= value6;
				}

				this._sprOSOther = value;
				sprOSOther = this._sprOSOther;
				if (sprOSOther != null)
				{
					sprOSOther.Advance += value2;
					sprOSOther.MouseDown += value3;
					sprOSOther.Enter += value4;
					sprOSOther.Leave += value5;
					sprOSOther.Change += value6;
				}
			}
		}

		/// <summary>
		/// Like the salary sheet, this sheet view is only stored. No handlers and no grid link are
		/// set by this setter.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1
		{
			get
			{
				return this._sprOSOther_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._sprOSOther_Sheet1 = value;
			}
		}

		internal virtual Label Label161
		{
			get
			{
				return this._Label161;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label161 = value;
			}
		}

		internal virtual Label Label160
		{
			get
			{
				return this._Label160;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label160 = value;
			}
		}

		internal virtual Label Label159
		{
			get
			{
				return this._Label159;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label159 = value;
			}
		}

		internal virtual Label Label158
		{
			get
			{
				return this._Label158;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label158 = value;
			}
		}

		internal virtual Label Label157
		{
			get
			{
				return this._Label157;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label157 = value;
			}
		}

		internal virtual Label Label156
		{
			get
			{
				return this._Label156;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._Label156 = value;
			}
		}

		/// <summary>
		/// This income box has no event wiring. Its text changes run nothing from this property.
		/// </summary>
		internal virtual TextBox txtOtherSourceIncome
		{
			get
			{
				return this._txtOtherSourceIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				
				this._txtOtherSourceIncome = value;
			}
		}

		/// <summary>
		/// This box shares txtOtherIncomeOthSource_TextChanged with txtOtherIncomeOthSource below.
		/// An edit in either box runs the same method.
		/// </summary>
		internal virtual TextBox txtBalanceRaceHorseIncome
		{
			get
			{
				return this._txtBalanceRaceHorseIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtOtherIncomeOthSource_TextChanged);
				TextBox txtBalanceRaceHorseIncome = this._txtBalanceRaceHorseIncome;
				if (txtBalanceRaceHorseIncome != null)
				{
					txtBalanceRaceHorseIncome.TextChanged -= value2;
				}

				this._txtBalanceRaceHorseIncome = value;
				txtBalanceRaceHorseIncome = this._txtBalanceRaceHorseIncome;
				if (txtBalanceRaceHorseIncome != null)
				{
					txtBalanceRaceHorseIncome.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The deduction box is wired to txtReceiptRaceHorse_TextChanged, the same handler as the
		/// receipt box that follows. Typing in either box runs that one method.
		/// </summary>
		internal virtual TextBox txtDeductionSec57RaceHorse
		{
			get
			{
				return this._txtDeductionSec57RaceHorse;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtReceiptRaceHorse_TextChanged);
				TextBox txtDeductionSec57RaceHorse = this._txtDeductionSec57RaceHorse;
				if (txtDeductionSec57RaceHorse != null)
				{
					txtDeductionSec57RaceHorse.TextChanged -= value2;
				}

				this._txtDeductionSec57RaceHorse = value;
				txtDeductionSec57RaceHorse = this._txtDeductionSec57RaceHorse;
				if (txtDeductionSec57RaceHorse != null)
				{
					txtDeductionSec57RaceHorse.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The receipt box subscribes to its own same-named handler. Assigning this property and
		/// txtDeductionSec57RaceHorse adds one subscription per control, not two on the same
		/// control.
		/// </summary>
		internal virtual TextBox txtReceiptRaceHorse
		{
			get
			{
				return this._txtReceiptRaceHorse;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtReceiptRaceHorse_TextChanged);
				TextBox txtReceiptRaceHorse = this._txtReceiptRaceHorse;
				if (txtReceiptRaceHorse != null)
				{
					txtReceiptRaceHorse.TextChanged -= value2;
				}

				this._txtReceiptRaceHorse = value;
				txtReceiptRaceHorse = this._txtReceiptRaceHorse;
				if (txtReceiptRaceHorse != null)
				{
					txtReceiptRaceHorse.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// This box is the second subscriber to txtOtherIncomeOthSource_TextChanged. Setting it to
		/// null detaches only this box and leaves txtBalanceRaceHorseIncome subscribed.
		/// </summary>
		internal virtual TextBox txtOtherIncomeOthSource
		{
			get
			{
				return this._txtOtherIncomeOthSource;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtOtherIncomeOthSource_TextChanged);
				TextBox txtOtherIncomeOthSource = this._txtOtherIncomeOthSource;
				if (txtOtherIncomeOthSource != null)
				{
					txtOtherIncomeOthSource.TextChanged -= value2;
				}

				this._txtOtherIncomeOthSource = value;
				txtOtherIncomeOthSource = this._txtOtherIncomeOthSource;
				if (txtOtherIncomeOthSource != null)
				{
					txtOtherIncomeOthSource.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Edits here run txtIncomeFrmOthSrc_TextChanged, a handler that no other property in this
		/// class is wired to.
		/// </summary>
		internal virtual TextBox txtIncomeFrmOthSrc
		{
			get
			{
				return this._txtIncomeFrmOthSrc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtIncomeFrmOthSrc_TextChanged);
				TextBox txtIncomeFrmOthSrc = this._txtIncomeFrmOthSrc;
				if (txtIncomeFrmOthSrc != null)
				{
					txtIncomeFrmOthSrc.TextChanged -= value2;
				}

				this._txtIncomeFrmOthSrc = value;
				txtIncomeFrmOthSrc = this._txtIncomeFrmOthSrc;
				if (txtIncomeFrmOthSrc != null)
				{
					txtIncomeFrmOthSrc.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The section 57 total box is wired to txtOtherGrossIncome_TextChanged, not to a handler
		/// named after itself, so changes to this total run that method.
		/// </summary>
		internal virtual TextBox txtTotalSec57
		{
			get
			{
				return this._txtTotalSec57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtOtherGrossIncome_TextChanged);
				TextBox txtTotalSec57 = this._txtTotalSec57;
				if (txtTotalSec57 != null)
				{
					txtTotalSec57.TextChanged -= value2;
				}

				this._txtTotalSec57 = value;
				txtTotalSec57 = this._txtTotalSec57;
				if (txtTotalSec57 != null)
				{
					txtTotalSec57.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The depreciation box shares txtExpensesSec57_TextChanged with txtExpensesSec57. A change
		/// to either figure runs the same handler.
		/// </summary>
		internal virtual TextBox txtDepreciationSec57
		{
			get
			{
				return this._txtDepreciationSec57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtExpensesSec57_TextChanged);
				TextBox txtDepreciationSec57 = this._txtDepreciationSec57;
				if (txtDepreciationSec57 != null)
				{
					txtDepreciationSec57.TextChanged -= value2;
				}

				this._txtDepreciationSec57 = value;
				txtDepreciationSec57 = this._txtDepreciationSec57;
				if (txtDepreciationSec57 != null)
				{
					txtDepreciationSec57.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// This is the second box wired to txtExpensesSec57_TextChanged. Unhooking on reassignment
		/// touches only this control's event, so the depreciation box keeps its subscription.
		/// </summary>
		internal virtual TextBox txtExpensesSec57
		{
			get
			{
				return this._txtExpensesSec57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtExpensesSec57_TextChanged);
				TextBox txtExpensesSec57 = this._txtExpensesSec57;
				if (txtExpensesSec57 != null)
				{
					txtExpensesSec57.TextChanged -= value2;
				}

				this._txtExpensesSec57 = value;
				txtExpensesSec57 = this._txtExpensesSec57;
				if (txtExpensesSec57 != null)
				{
					txtExpensesSec57.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The rental income box is wired to txtDividendsIncome_TextChanged, so editing rental
		/// income runs the handler with that name. It follows the same unhook, store and rehook
		/// order as the other boxes.
		/// </summary>
		internal virtual TextBox txtRentalIncome
		{
			get
			{
				return this._txtRentalIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtDividendsIncome_TextChanged);
				TextBox txtRentalIncome = this._txtRentalIncome;
				if (txtRentalIncome != null)
				{
					txtRentalIncome.TextChanged -= value2;
				}

				this._txtRentalIncome = value;
				txtRentalIncome = this._txtRentalIncome;
				if (txtRentalIncome != null)
				{
					txtRentalIncome.TextChanged += value2;
				}
			}
		}
	}
}
