using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra {
	public partial class frmITR2_24 : System.Windows.Forms.Form {

		internal virtual TextBox txtSATaxPaid {
			get { return _txtSATaxPaid; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_txtSATaxPaid != null) {
					_txtSATaxPaid.TextChanged -= txtAdvTaxPaid_TextChanged;
				}
				_txtSATaxPaid = value;
				if (_txtSATaxPaid != null) {
					_txtSATaxPaid.TextChanged += txtAdvTaxPaid_TextChanged;
				}
			}
		}

		internal virtual TextBox txtVerificationPAN {
			get { return _txtVerificationPAN; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtVerificationPAN = value; }
		}

		internal virtual TextBox txtFatherName {
			get { return _txtFatherName; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtFatherName = value; }
		}

		internal virtual TextBox txtFullName {
			get { return _txtFullName; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtFullName = value; }
		}

		internal virtual Label Label129 {
			get { return _Label129; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label129 = value; }
		}

		internal virtual Label Label123 {
			get { return _Label123; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label123 = value; }
		}

		internal virtual Label Label122 {
			get { return _Label122; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label122 = value; }
		}

		internal virtual Label Label135 {
			get { return _Label135; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label135 = value; }
		}

		internal virtual TextBox txtTRPName {
			get { return _txtTRPName; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTRPName = value; }
		}

		internal virtual TextBox txtTRPIDNo {
			get { return _txtTRPIDNo; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTRPIDNo = value; }
		}

		internal virtual Label Label134 {
			get { return _Label134; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label134 = value; }
		}

		internal virtual Label Label133 {
			get { return _Label133; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label133 = value; }
		}

		internal virtual MaskedTextBox mskFormDate {
			get { return _mskFormDate; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _mskFormDate = value; }
		}

		internal virtual TextBox txtTRPAmount {
			get { return _txtTRPAmount; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTRPAmount = value; }
		}

		internal virtual FpSpread sprSalary {
			get { return _sprSalary; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if ((object)_sprSalary != null) {
					_sprSalary.Advance -= sprSalary_Advance;
					_sprSalary.Change -= sprSalary_Change;
					((Control)_sprSalary).MouseDown -= sprSalary_MouseDown;
					_sprSalary.ButtonClicked -= sprSalary_ButtonClicked;
				}
				_sprSalary = value;
				if ((object)_sprSalary != null) {
					_sprSalary.Advance += sprSalary_Advance;
					_sprSalary.Change += sprSalary_Change;
					((Control)_sprSalary).MouseDown += sprSalary_MouseDown;
					_sprSalary.ButtonClicked += sprSalary_ButtonClicked;
				}
			}
		}

		internal virtual SheetView sprSalary_Sheet1 {
			get { return _sprSalary_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprSalary_Sheet1 = value; }
		}

		internal virtual TextBox txtSalaryIncome {
			get { return _txtSalaryIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_txtSalaryIncome != null) {
					_txtSalaryIncome.TextChanged -= txtSalaryIncome_TextChanged;
				}
				_txtSalaryIncome = value;
				if (_txtSalaryIncome != null) {
					_txtSalaryIncome.TextChanged += txtSalaryIncome_TextChanged;
				}
			}
		}

		internal virtual Label Label136 {
			get { return _Label136; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label136 = value; }
		}

		internal virtual TextBox txtHousePropIncome {
			get { return _txtHousePropIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_txtHousePropIncome != null) {
					_txtHousePropIncome.TextChanged -= txtHousePropIncome_TextChanged;
				}
				_txtHousePropIncome = value;
				if (_txtHousePropIncome != null) {
					_txtHousePropIncome.TextChanged += txtHousePropIncome_TextChanged;
				}
			}
		}

		internal virtual Label Label137 {
			get { return _Label137; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label137 = value; }
		}

		internal virtual TextBox txtTotalInterestPayable {
			get { return _txtTotalInterestPayable; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTotalInterestPayable = value; }
		}

		internal virtual TextBox txtTotal30Perct {
			get { return _txtTotal30Perct; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTotal30Perct = value; }
		}

		internal virtual TextBox txtTotalBalance {
			get { return _txtTotalBalance; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTotalBalance = value; }
		}

		internal virtual TextBox txtTotalHousePropIncome {
			get { return _txtTotalHousePropIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_txtTotalHousePropIncome != null) {
					_txtTotalHousePropIncome.TextChanged -= txtTotalHousePropIncome_TextChanged;
				}
				_txtTotalHousePropIncome = value;
				if (_txtTotalHousePropIncome != null) {
					_txtTotalHousePropIncome.TextChanged += txtTotalHousePropIncome_TextChanged;
				}
			}
		}

		internal virtual TextBox txtTotalHPIncome {
			get { return _txtTotalHPIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTotalHPIncome = value; }
		}

		internal virtual TextBox txtTotalBPlusC {
			get { return _txtTotalBPlusC; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTotalBPlusC = value; }
		}

		internal virtual TextBox txtTaxesPaidToLA {
			get { return _txtTaxesPaidToLA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTaxesPaidToLA = value; }
		}

		internal virtual TextBox txtRentUnrealised {
			get { return _txtRentUnrealised; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtRentUnrealised = value; }
		}

		internal virtual TextBox txtTotalAnnualLetableValue {
			get { return _txtTotalAnnualLetableValue; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTotalAnnualLetableValue = value; }
		}

		internal virtual Button cmdDetailsOfCoOwner {
			get { return _cmdDetailsOfCoOwner; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_cmdDetailsOfCoOwner != null) {
					_cmdDetailsOfCoOwner.Click -= cmdDetailsOfCoOwner_Click;
				}
				_cmdDetailsOfCoOwner = value;
				if (_cmdDetailsOfCoOwner != null) {
					_cmdDetailsOfCoOwner.Click += cmdDetailsOfCoOwner_Click;
				}
			}
		}

		internal virtual Label Label144 {
			get { return _Label144; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label144 = value; }
		}

		internal virtual Label Label152 {
			get { return _Label152; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label152 = value; }
		}

		internal virtual Label Label151 {
			get { return _Label151; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label151 = value; }
		}

		internal virtual Label Label150 {
			get { return _Label150; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label150 = value; }
		}

		internal virtual Label Label148 {
			get { return _Label148; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label148 = value; }
		}

		internal virtual Label Label147 {
			get { return _Label147; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label147 = value; }
		}

		internal virtual Label Label146 {
			get { return _Label146; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label146 = value; }
		}

		internal virtual Label Label145 {
			get { return _Label145; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label145 = value; }
		}

		internal virtual Label Label154 {
			get { return _Label154; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label154 = value; }
		}

		internal virtual Label Label153 {
			get { return _Label153; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label153 = value; }
		}

		internal virtual FpSpread sprOSOther {
			get { return _sprOSOther; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if ((object)_sprOSOther != null) {
					_sprOSOther.Advance -= sprOSOther_Advance;
					((Control)_sprOSOther).MouseDown -= sprOSOther_MouseDown;
					((Control)_sprOSOther).Enter -= sprOSOther_Enter;
					((Control)_sprOSOther).Leave -= sprOSOther_Leave;
					_sprOSOther.Change -= sprOSOther_Change;
				}
				_sprOSOther = value;
				if ((object)_sprOSOther != null) {
					_sprOSOther.Advance += sprOSOther_Advance;
					((Control)_sprOSOther).MouseDown += sprOSOther_MouseDown;
					((Control)_sprOSOther).Enter += sprOSOther_Enter;
					((Control)_sprOSOther).Leave += sprOSOther_Leave;
					_sprOSOther.Change += sprOSOther_Change;
				}
			}
		}

		internal virtual SheetView sprOSOther_Sheet1 {
			get { return _sprOSOther_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprOSOther_Sheet1 = value; }
		}

		internal virtual Label Label161 {
			get { return _Label161; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label161 = value; }
		}

		internal virtual Label Label160 {
			get { return _Label160; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label160 = value; }
		}

		internal virtual Label Label159 {
			get { return _Label159; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label159 = value; }
		}

		internal virtual Label Label158 {
			get { return _Label158; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label158 = value; }
		}

		internal virtual Label Label157 {
			get { return _Label157; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label157 = value; }
		}

		internal virtual Label Label156 {
			get { return _Label156; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label156 = value; }
		}

		internal virtual TextBox txtOtherSourceIncome {
			get { return _txtOtherSourceIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtOtherSourceIncome = value; }
		}

		internal virtual TextBox txtBalanceRaceHorseIncome {
			get { return _txtBalanceRaceHorseIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_txtBalanceRaceHorseIncome != null) {
					_txtBalanceRaceHorseIncome.TextChanged -= txtOtherIncomeOthSource_TextChanged;
				}
				_txtBalanceRaceHorseIncome = value;
				if (_txtBalanceRaceHorseIncome != null) {
					_txtBalanceRaceHorseIncome.TextChanged += txtOtherIncomeOthSource_TextChanged;
				}
			}
		}

		internal virtual TextBox txtDeductionSec57RaceHorse {
			get { return _txtDeductionSec57RaceHorse; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_txtDeductionSec57RaceHorse != null) {
					_txtDeductionSec57RaceHorse.TextChanged -= txtReceiptRaceHorse_TextChanged;
				}
				_txtDeductionSec57RaceHorse = value;
				if (_txtDeductionSec57RaceHorse != null) {
					_txtDeductionSec57RaceHorse.TextChanged += txtReceiptRaceHorse_TextChanged;
				}
			}
		}

		internal virtual TextBox txtReceiptRaceHorse {
			get { return _txtReceiptRaceHorse; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_txtReceiptRaceHorse != null) {
					_txtReceiptRaceHorse.TextChanged -= txtReceiptRaceHorse_TextChanged;
				}
				_txtReceiptRaceHorse = value;
				if (_txtReceiptRaceHorse != null) {
					_txtReceiptRaceHorse.TextChanged += txtReceiptRaceHorse_TextChanged;
				}
			}
		}

		internal virtual TextBox txtOtherIncomeOthSource {
			get { return _txtOtherIncomeOthSource; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_txtOtherIncomeOthSource != null) {
					_txtOtherIncomeOthSource.TextChanged -= txtOtherIncomeOthSource_TextChanged;
				}
				_txtOtherIncomeOthSource = value;
				if (_txtOtherIncomeOthSource != null) {
					_txtOtherIncomeOthSource.TextChanged += txtOtherIncomeOthSource_TextChanged;
				}
			}
		}

		internal virtual TextBox txtIncomeFrmOthSrc {
			get { return _txtIncomeFrmOthSrc; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_txtIncomeFrmOthSrc != null) {
					_txtIncomeFrmOthSrc.TextChanged -= txtIncomeFrmOthSrc_TextChanged;
				}
				_txtIncomeFrmOthSrc = value;
				if (_txtIncomeFrmOthSrc != null) {
					_txtIncomeFrmOthSrc.TextChanged += txtIncomeFrmOthSrc_TextChanged;
				}
			}
		}

		internal virtual TextBox txtTotalSec57 {
			get { return _txtTotalSec57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_txtTotalSec57 != null) {
					_txtTotalSec57.TextChanged -= txtOtherGrossIncome_TextChanged;
				}
				_txtTotalSec57 = value;
				if (_txtTotalSec57 != null) {
					_txtTotalSec57.TextChanged += txtOtherGrossIncome_TextChanged;
				}
			}
		}

		internal virtual TextBox txtDepreciationSec57 {
			get { return _txtDepreciationSec57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_txtDepreciationSec57 != null) {
					_txtDepreciationSec57.TextChanged -= txtExpensesSec57_TextChanged;
				}
				_txtDepreciationSec57 = value;
				if (_txtDepreciationSec57 != null) {
					_txtDepreciationSec57.TextChanged += txtExpensesSec57_TextChanged;
				}
			}
		}

		internal virtual TextBox txtExpensesSec57 {
			get { return _txtExpensesSec57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_txtExpensesSec57 != null) {
					_txtExpensesSec57.TextChanged -= txtExpensesSec57_TextChanged;
				}
				_txtExpensesSec57 = value;
				if (_txtExpensesSec57 != null) {
					_txtExpensesSec57.TextChanged += txtExpensesSec57_TextChanged;
				}
			}
		}

		internal virtual TextBox txtRentalIncome {
			get { return _txtRentalIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_txtRentalIncome != null) {
					_txtRentalIncome.TextChanged -= txtDividendsIncome_TextChanged;
				}
				_txtRentalIncome = value;
				if (_txtRentalIncome != null) {
					_txtRentalIncome.TextChanged += txtDividendsIncome_TextChanged;
				}
			}
		}
	}
}
