using Microsoft.VisualBasic;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
	public partial class frmITR2U_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtSATaxPaid {
			get { return _txtSATaxPaid; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = txtAdvTaxPaid_TextChanged;
				if (_txtSATaxPaid != null) {
					_txtSATaxPaid.TextChanged -= eventHandler;
				}
				_txtSATaxPaid = value;
				if (_txtSATaxPaid != null) {
					_txtSATaxPaid.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtVerificationPAN {
			get { return _txtVerificationPAN; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtVerificationPAN = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtFatherName {
			get { return _txtFatherName; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtFatherName = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtFullName {
			get { return _txtFullName; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtFullName = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label129 {
			get { return _Label129; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label129 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label123 {
			get { return _Label123; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label123 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label122 {
			get { return _Label122; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label122 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label135 {
			get { return _Label135; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label135 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTRPName {
			get { return _txtTRPName; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTRPName = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTRPIDNo {
			get { return _txtTRPIDNo; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTRPIDNo = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label134 {
			get { return _Label134; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label134 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label133 {
			get { return _Label133; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label133 = value;
			}
		}
		internal virtual System.Windows.Forms.MaskedTextBox mskFormDate {
			get { return _mskFormDate; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_mskFormDate = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTRPAmount {
			get { return _txtTRPAmount; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTRPAmount = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSalary {
			get { return _sprSalary; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				AdvanceEventHandler eventHandler = sprSalary_Advance;
				ChangeEventHandler eventHandler1 = sprSalary_Change;
				System.Windows.Forms.MouseEventHandler eventHandler2 = sprSalary_MouseDown;
				EditorNotifyEventHandler eventHandler3 = sprSalary_ButtonClicked;
				if (_sprSalary != null) {
					_sprSalary.Advance -= eventHandler;
					_sprSalary.Change -= eventHandler1;
					_sprSalary.MouseDown -= eventHandler2;
					_sprSalary.ButtonClicked -= eventHandler3;
				}
				_sprSalary = value;
				if (_sprSalary != null) {
					_sprSalary.Advance += eventHandler;
					_sprSalary.Change += eventHandler1;
					_sprSalary.MouseDown += eventHandler2;
					_sprSalary.ButtonClicked += eventHandler3;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSalary_Sheet1 {
			get { return _sprSalary_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprSalary_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtSalaryIncome {
			get { return _txtSalaryIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = txtSalaryIncome_TextChanged;
				if (_txtSalaryIncome != null) {
					_txtSalaryIncome.TextChanged -= eventHandler;
				}
				_txtSalaryIncome = value;
				if (_txtSalaryIncome != null) {
					_txtSalaryIncome.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label136 {
			get { return _Label136; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label136 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtHousePropIncome {
			get { return _txtHousePropIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = txtHousePropIncome_TextChanged;
				if (_txtHousePropIncome != null) {
					_txtHousePropIncome.TextChanged -= eventHandler;
				}
				_txtHousePropIncome = value;
				if (_txtHousePropIncome != null) {
					_txtHousePropIncome.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label137 {
			get { return _Label137; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label137 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTotalInterestPayable {
			get { return _txtTotalInterestPayable; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTotalInterestPayable = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTotal30Perct {
			get { return _txtTotal30Perct; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTotal30Perct = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTotalBalance {
			get { return _txtTotalBalance; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTotalBalance = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTotalHousePropIncome {
			get { return _txtTotalHousePropIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = txtTotalHousePropIncome_TextChanged;
				if (_txtTotalHousePropIncome != null) {
					_txtTotalHousePropIncome.TextChanged -= eventHandler;
				}
				_txtTotalHousePropIncome = value;
				if (_txtTotalHousePropIncome != null) {
					_txtTotalHousePropIncome.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTotalHPIncome {
			get { return _txtTotalHPIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTotalHPIncome = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTotalBPlusC {
			get { return _txtTotalBPlusC; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTotalBPlusC = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTaxesPaidToLA {
			get { return _txtTaxesPaidToLA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTaxesPaidToLA = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtRentUnrealised {
			get { return _txtRentUnrealised; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtRentUnrealised = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTotalAnnualLetableValue {
			get { return _txtTotalAnnualLetableValue; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTotalAnnualLetableValue = value;
			}
		}
		internal virtual System.Windows.Forms.Button cmdDetailsOfCoOwner {
			get { return _cmdDetailsOfCoOwner; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = cmdDetailsOfCoOwner_Click;
				if (_cmdDetailsOfCoOwner != null) {
					_cmdDetailsOfCoOwner.Click -= eventHandler;
				}
				_cmdDetailsOfCoOwner = value;
				if (_cmdDetailsOfCoOwner != null) {
					_cmdDetailsOfCoOwner.Click += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label144 {
			get { return _Label144; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label144 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label152 {
			get { return _Label152; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label152 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label151 {
			get { return _Label151; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label151 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label150 {
			get { return _Label150; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label150 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label148 {
			get { return _Label148; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label148 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label147 {
			get { return _Label147; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label147 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label146 {
			get { return _Label146; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label146 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label145 {
			get { return _Label145; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label145 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label154 {
			get { return _Label154; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label154 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label153 {
			get { return _Label153; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label153 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprOSOther {
			get { return _sprOSOther; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				AdvanceEventHandler eventHandler = sprOSOther_Advance;
				System.Windows.Forms.MouseEventHandler eventHandler1 = sprOSOther_MouseDown;
				System.EventHandler eventHandler2 = sprOSOther_Enter;
				System.EventHandler eventHandler3 = sprOSOther_Leave;
				ChangeEventHandler eventHandler4 = sprOSOther_Change;
				if (_sprOSOther != null) {
					_sprOSOther.Advance -= eventHandler;
					_sprOSOther.MouseDown -= eventHandler1;
					_sprOSOther.Enter -= eventHandler2;
					_sprOSOther.Leave -= eventHandler3;
					_sprOSOther.Change -= eventHandler4;
				}
				_sprOSOther = value;
				if (_sprOSOther != null) {
					_sprOSOther.Advance += eventHandler;
					_sprOSOther.MouseDown += eventHandler1;
					_sprOSOther.Enter += eventHandler2;
					_sprOSOther.Leave += eventHandler3;
					_sprOSOther.Change += eventHandler4;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1 {
			get { return _sprOSOther_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprOSOther_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label161 {
			get { return _Label161; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label161 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label160 {
			get { return _Label160; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label160 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label159 {
			get { return _Label159; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label159 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label158 {
			get { return _Label158; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label158 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label157 {
			get { return _Label157; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label157 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label156 {
			get { return _Label156; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label156 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOtherSourceIncome {
			get { return _txtOtherSourceIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtOtherSourceIncome = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtBalanceRaceHorseIncome {
			get { return _txtBalanceRaceHorseIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = txtOtherIncomeOthSource_TextChanged;
				if (_txtBalanceRaceHorseIncome != null) {
					_txtBalanceRaceHorseIncome.TextChanged -= eventHandler;
				}
				_txtBalanceRaceHorseIncome = value;
				if (_txtBalanceRaceHorseIncome != null) {
					_txtBalanceRaceHorseIncome.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtDeductionSec57RaceHorse {
			get { return _txtDeductionSec57RaceHorse; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = txtReceiptRaceHorse_TextChanged;
				if (_txtDeductionSec57RaceHorse != null) {
					_txtDeductionSec57RaceHorse.TextChanged -= eventHandler;
				}
				_txtDeductionSec57RaceHorse = value;
				if (_txtDeductionSec57RaceHorse != null) {
					_txtDeductionSec57RaceHorse.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtReceiptRaceHorse {
			get { return _txtReceiptRaceHorse; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = txtReceiptRaceHorse_TextChanged;
				if (_txtReceiptRaceHorse != null) {
					_txtReceiptRaceHorse.TextChanged -= eventHandler;
				}
				_txtReceiptRaceHorse = value;
				if (_txtReceiptRaceHorse != null) {
					_txtReceiptRaceHorse.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOtherIncomeOthSource {
			get { return _txtOtherIncomeOthSource; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = txtOtherIncomeOthSource_TextChanged;
				if (_txtOtherIncomeOthSource != null) {
					_txtOtherIncomeOthSource.TextChanged -= eventHandler;
				}
				_txtOtherIncomeOthSource = value;
				if (_txtOtherIncomeOthSource != null) {
					_txtOtherIncomeOthSource.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtIncomeFrmOthSrc {
			get { return _txtIncomeFrmOthSrc; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = txtIncomeFrmOthSrc_TextChanged;
				if (_txtIncomeFrmOthSrc != null) {
					_txtIncomeFrmOthSrc.TextChanged -= eventHandler;
				}
				_txtIncomeFrmOthSrc = value;
				if (_txtIncomeFrmOthSrc != null) {
					_txtIncomeFrmOthSrc.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTotalSec57 {
			get { return _txtTotalSec57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = txtOtherGrossIncome_TextChanged;
				if (_txtTotalSec57 != null) {
					_txtTotalSec57.TextChanged -= eventHandler;
				}
				_txtTotalSec57 = value;
				if (_txtTotalSec57 != null) {
					_txtTotalSec57.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtDepreciationSec57 {
			get { return _txtDepreciationSec57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = txtExpensesSec57_TextChanged;
				if (_txtDepreciationSec57 != null) {
					_txtDepreciationSec57.TextChanged -= eventHandler;
				}
				_txtDepreciationSec57 = value;
				if (_txtDepreciationSec57 != null) {
					_txtDepreciationSec57.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtExpensesSec57 {
			get { return _txtExpensesSec57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = txtExpensesSec57_TextChanged;
				if (_txtExpensesSec57 != null) {
					_txtExpensesSec57.TextChanged -= eventHandler;
				}
				_txtExpensesSec57 = value;
				if (_txtExpensesSec57 != null) {
					_txtExpensesSec57.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtRentalIncome {
			get { return _txtRentalIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler eventHandler = txtDividendsIncome_TextChanged;
				if (_txtRentalIncome != null) {
					_txtRentalIncome.TextChanged -= eventHandler;
				}
				_txtRentalIncome = value;
				if (_txtRentalIncome != null) {
					_txtRentalIncome.TextChanged += eventHandler;
				}
			}
		}
	}
}
