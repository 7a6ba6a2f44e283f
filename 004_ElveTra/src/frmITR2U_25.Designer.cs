using Microsoft.VisualBasic.CompilerServices;
using ElveTra;
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra;

public partial class frmITR2U_25 : Form
{
	private TextBox _txtSATaxPaid;

	private TextBox _txtVerificationPAN;

	private TextBox _txtFatherName;

	private TextBox _txtFullName;

	private Label _Label129;

	private Label _Label123;

	private Label _Label122;

	private Label _Label135;

	private TextBox _txtTRPName;

	private TextBox _txtTRPIDNo;

	private Label _Label134;

	private Label _Label133;

	private MaskedTextBox _mskFormDate;

	private TextBox _txtTRPAmount;

	private FpSpread _sprSalary;

	private SheetView _sprSalary_Sheet1;

	private TextBox _txtSalaryIncome;

	private Label _Label136;

	private TextBox _txtHousePropIncome;

	private Label _Label137;

	private TextBox _txtTotalInterestPayable;

	private TextBox _txtTotal30Perct;

	private TextBox _txtTotalBalance;

	private TextBox _txtTotalHousePropIncome;

	private TextBox _txtTotalHPIncome;

	private TextBox _txtTotalBPlusC;

	private TextBox _txtTaxesPaidToLA;

	private TextBox _txtRentUnrealised;

	private TextBox _txtTotalAnnualLetableValue;

	private Button _cmdDetailsOfCoOwner;

	private Label _Label144;

	private Label _Label152;

	private Label _Label151;

	private Label _Label150;

	private Label _Label148;

	private Label _Label147;

	private Label _Label146;

	private Label _Label145;

	private Label _Label154;

	private Label _Label153;

	private FpSpread _sprOSOther;

	private SheetView _sprOSOther_Sheet1;

	private Label _Label161;

	private Label _Label160;

	private Label _Label159;

	private Label _Label158;

	private Label _Label157;

	private Label _Label156;

	private TextBox _txtOtherSourceIncome;

	private TextBox _txtBalanceRaceHorseIncome;

	private TextBox _txtDeductionSec57RaceHorse;

	private TextBox _txtReceiptRaceHorse;

	private TextBox _txtOtherIncomeOthSource;

	private TextBox _txtIncomeFrmOthSrc;

	private TextBox _txtTotalSec57;

	private TextBox _txtDepreciationSec57;

	private TextBox _txtExpensesSec57;

	private TextBox _txtRentalIncome;

	internal virtual TextBox txtSATaxPaid
	{
		get
		{
			return _txtSATaxPaid;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtAdvTaxPaid_TextChanged;
			TextBox txtSATaxPaid = _txtSATaxPaid;
			if (txtSATaxPaid != null)
			{
				txtSATaxPaid.TextChanged -= value2;
			}
			_txtSATaxPaid = value;
			txtSATaxPaid = _txtSATaxPaid;
			if (txtSATaxPaid != null)
			{
				txtSATaxPaid.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtVerificationPAN
	{
		get
		{
			return _txtVerificationPAN;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtVerificationPAN = value;
		}
	}

	internal virtual TextBox txtFatherName
	{
		get
		{
			return _txtFatherName;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtFatherName = value;
		}
	}

	internal virtual TextBox txtFullName
	{
		get
		{
			return _txtFullName;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtFullName = value;
		}
	}

	internal virtual Label Label129
	{
		get
		{
			return _Label129;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label129 = value;
		}
	}

	internal virtual Label Label123
	{
		get
		{
			return _Label123;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label123 = value;
		}
	}

	internal virtual Label Label122
	{
		get
		{
			return _Label122;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label122 = value;
		}
	}

	internal virtual Label Label135
	{
		get
		{
			return _Label135;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label135 = value;
		}
	}

	internal virtual TextBox txtTRPName
	{
		get
		{
			return _txtTRPName;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtTRPName = value;
		}
	}

	internal virtual TextBox txtTRPIDNo
	{
		get
		{
			return _txtTRPIDNo;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtTRPIDNo = value;
		}
	}

	internal virtual Label Label134
	{
		get
		{
			return _Label134;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label134 = value;
		}
	}

	internal virtual Label Label133
	{
		get
		{
			return _Label133;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label133 = value;
		}
	}

	internal virtual MaskedTextBox mskFormDate
	{
		get
		{
			return _mskFormDate;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_mskFormDate = value;
		}
	}

	internal virtual TextBox txtTRPAmount
	{
		get
		{
			return _txtTRPAmount;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtTRPAmount = value;
		}
	}

	internal virtual FpSpread sprSalary
	{
		get
		{
			return _sprSalary;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = sprSalary_Advance;
			ChangeEventHandler value3 = sprSalary_Change;
			MouseEventHandler value4 = sprSalary_MouseDown;
			EditorNotifyEventHandler value5 = sprSalary_ButtonClicked;
			FpSpread fpSpread = _sprSalary;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				fpSpread.Change -= value3;
				fpSpread.MouseDown -= value4;
				fpSpread.ButtonClicked -= value5;
			}
			_sprSalary = value;
			fpSpread = _sprSalary;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				fpSpread.Change += value3;
				fpSpread.MouseDown += value4;
				fpSpread.ButtonClicked += value5;
			}
		}
	}

	internal virtual SheetView sprSalary_Sheet1
	{
		get
		{
			return _sprSalary_Sheet1;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_sprSalary_Sheet1 = value;
		}
	}

	internal virtual TextBox txtSalaryIncome
	{
		get
		{
			return _txtSalaryIncome;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtSalaryIncome_TextChanged;
			TextBox txtSalaryIncome = _txtSalaryIncome;
			if (txtSalaryIncome != null)
			{
				txtSalaryIncome.TextChanged -= value2;
			}
			_txtSalaryIncome = value;
			txtSalaryIncome = _txtSalaryIncome;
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
			return _Label136;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label136 = value;
		}
	}

	internal virtual TextBox txtHousePropIncome
	{
		get
		{
			return _txtHousePropIncome;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtHousePropIncome_TextChanged;
			TextBox txtHousePropIncome = _txtHousePropIncome;
			if (txtHousePropIncome != null)
			{
				txtHousePropIncome.TextChanged -= value2;
			}
			_txtHousePropIncome = value;
			txtHousePropIncome = _txtHousePropIncome;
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
			return _Label137;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label137 = value;
		}
	}

	internal virtual TextBox txtTotalInterestPayable
	{
		get
		{
			return _txtTotalInterestPayable;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalInterestPayable = value;
		}
	}

	internal virtual TextBox txtTotal30Perct
	{
		get
		{
			return _txtTotal30Perct;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtTotal30Perct = value;
		}
	}

	internal virtual TextBox txtTotalBalance
	{
		get
		{
			return _txtTotalBalance;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalBalance = value;
		}
	}

	internal virtual TextBox txtTotalHousePropIncome
	{
		get
		{
			return _txtTotalHousePropIncome;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtTotalHousePropIncome_TextChanged;
			TextBox txtTotalHousePropIncome = _txtTotalHousePropIncome;
			if (txtTotalHousePropIncome != null)
			{
				txtTotalHousePropIncome.TextChanged -= value2;
			}
			_txtTotalHousePropIncome = value;
			txtTotalHousePropIncome = _txtTotalHousePropIncome;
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
			return _txtTotalHPIncome;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalHPIncome = value;
		}
	}

	internal virtual TextBox txtTotalBPlusC
	{
		get
		{
			return _txtTotalBPlusC;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalBPlusC = value;
		}
	}

	internal virtual TextBox txtTaxesPaidToLA
	{
		get
		{
			return _txtTaxesPaidToLA;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtTaxesPaidToLA = value;
		}
	}

	internal virtual TextBox txtRentUnrealised
	{
		get
		{
			return _txtRentUnrealised;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtRentUnrealised = value;
		}
	}

	internal virtual TextBox txtTotalAnnualLetableValue
	{
		get
		{
			return _txtTotalAnnualLetableValue;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalAnnualLetableValue = value;
		}
	}

	internal virtual Button cmdDetailsOfCoOwner
	{
		get
		{
			return _cmdDetailsOfCoOwner;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = cmdDetailsOfCoOwner_Click;
			Button cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
			if (cmdDetailsOfCoOwner != null)
			{
				cmdDetailsOfCoOwner.Click -= value2;
			}
			_cmdDetailsOfCoOwner = value;
			cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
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
			return _Label144;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label144 = value;
		}
	}

	internal virtual Label Label152
	{
		get
		{
			return _Label152;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label152 = value;
		}
	}

	internal virtual Label Label151
	{
		get
		{
			return _Label151;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label151 = value;
		}
	}

	internal virtual Label Label150
	{
		get
		{
			return _Label150;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label150 = value;
		}
	}

	internal virtual Label Label148
	{
		get
		{
			return _Label148;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label148 = value;
		}
	}

	internal virtual Label Label147
	{
		get
		{
			return _Label147;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label147 = value;
		}
	}

	internal virtual Label Label146
	{
		get
		{
			return _Label146;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label146 = value;
		}
	}

	internal virtual Label Label145
	{
		get
		{
			return _Label145;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label145 = value;
		}
	}

	internal virtual Label Label154
	{
		get
		{
			return _Label154;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label154 = value;
		}
	}

	internal virtual Label Label153
	{
		get
		{
			return _Label153;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label153 = value;
		}
	}

	internal virtual FpSpread sprOSOther
	{
		get
		{
			return _sprOSOther;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = sprOSOther_Advance;
			MouseEventHandler value3 = sprOSOther_MouseDown;
			EventHandler value4 = sprOSOther_Enter;
			EventHandler value5 = sprOSOther_Leave;
			ChangeEventHandler value6 = sprOSOther_Change;
			FpSpread fpSpread = _sprOSOther;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				fpSpread.MouseDown -= value3;
				fpSpread.Enter -= value4;
				fpSpread.Leave -= value5;
				fpSpread.Change -= value6;
			}
			_sprOSOther = value;
			fpSpread = _sprOSOther;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				fpSpread.MouseDown += value3;
				fpSpread.Enter += value4;
				fpSpread.Leave += value5;
				fpSpread.Change += value6;
			}
		}
	}

	internal virtual SheetView sprOSOther_Sheet1
	{
		get
		{
			return _sprOSOther_Sheet1;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_sprOSOther_Sheet1 = value;
		}
	}

	internal virtual Label Label161
	{
		get
		{
			return _Label161;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label161 = value;
		}
	}

	internal virtual Label Label160
	{
		get
		{
			return _Label160;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label160 = value;
		}
	}

	internal virtual Label Label159
	{
		get
		{
			return _Label159;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label159 = value;
		}
	}

	internal virtual Label Label158
	{
		get
		{
			return _Label158;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label158 = value;
		}
	}

	internal virtual Label Label157
	{
		get
		{
			return _Label157;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label157 = value;
		}
	}

	internal virtual Label Label156
	{
		get
		{
			return _Label156;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_Label156 = value;
		}
	}

	internal virtual TextBox txtOtherSourceIncome
	{
		get
		{
			return _txtOtherSourceIncome;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			_txtOtherSourceIncome = value;
		}
	}

	internal virtual TextBox txtBalanceRaceHorseIncome
	{
		get
		{
			return _txtBalanceRaceHorseIncome;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOtherIncomeOthSource_TextChanged;
			TextBox txtBalanceRaceHorseIncome = _txtBalanceRaceHorseIncome;
			if (txtBalanceRaceHorseIncome != null)
			{
				txtBalanceRaceHorseIncome.TextChanged -= value2;
			}
			_txtBalanceRaceHorseIncome = value;
			txtBalanceRaceHorseIncome = _txtBalanceRaceHorseIncome;
			if (txtBalanceRaceHorseIncome != null)
			{
				txtBalanceRaceHorseIncome.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtDeductionSec57RaceHorse
	{
		get
		{
			return _txtDeductionSec57RaceHorse;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtReceiptRaceHorse_TextChanged;
			TextBox txtDeductionSec57RaceHorse = _txtDeductionSec57RaceHorse;
			if (txtDeductionSec57RaceHorse != null)
			{
				txtDeductionSec57RaceHorse.TextChanged -= value2;
			}
			_txtDeductionSec57RaceHorse = value;
			txtDeductionSec57RaceHorse = _txtDeductionSec57RaceHorse;
			if (txtDeductionSec57RaceHorse != null)
			{
				txtDeductionSec57RaceHorse.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtReceiptRaceHorse
	{
		get
		{
			return _txtReceiptRaceHorse;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtReceiptRaceHorse_TextChanged;
			TextBox txtReceiptRaceHorse = _txtReceiptRaceHorse;
			if (txtReceiptRaceHorse != null)
			{
				txtReceiptRaceHorse.TextChanged -= value2;
			}
			_txtReceiptRaceHorse = value;
			txtReceiptRaceHorse = _txtReceiptRaceHorse;
			if (txtReceiptRaceHorse != null)
			{
				txtReceiptRaceHorse.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtOtherIncomeOthSource
	{
		get
		{
			return _txtOtherIncomeOthSource;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOtherIncomeOthSource_TextChanged;
			TextBox txtOtherIncomeOthSource = _txtOtherIncomeOthSource;
			if (txtOtherIncomeOthSource != null)
			{
				txtOtherIncomeOthSource.TextChanged -= value2;
			}
			_txtOtherIncomeOthSource = value;
			txtOtherIncomeOthSource = _txtOtherIncomeOthSource;
			if (txtOtherIncomeOthSource != null)
			{
				txtOtherIncomeOthSource.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtIncomeFrmOthSrc
	{
		get
		{
			return _txtIncomeFrmOthSrc;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtIncomeFrmOthSrc_TextChanged;
			TextBox txtIncomeFrmOthSrc = _txtIncomeFrmOthSrc;
			if (txtIncomeFrmOthSrc != null)
			{
				txtIncomeFrmOthSrc.TextChanged -= value2;
			}
			_txtIncomeFrmOthSrc = value;
			txtIncomeFrmOthSrc = _txtIncomeFrmOthSrc;
			if (txtIncomeFrmOthSrc != null)
			{
				txtIncomeFrmOthSrc.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtTotalSec57
	{
		get
		{
			return _txtTotalSec57;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOtherGrossIncome_TextChanged;
			TextBox txtTotalSec = _txtTotalSec57;
			if (txtTotalSec != null)
			{
				txtTotalSec.TextChanged -= value2;
			}
			_txtTotalSec57 = value;
			txtTotalSec = _txtTotalSec57;
			if (txtTotalSec != null)
			{
				txtTotalSec.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtDepreciationSec57
	{
		get
		{
			return _txtDepreciationSec57;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtExpensesSec57_TextChanged;
			TextBox txtDepreciationSec = _txtDepreciationSec57;
			if (txtDepreciationSec != null)
			{
				txtDepreciationSec.TextChanged -= value2;
			}
			_txtDepreciationSec57 = value;
			txtDepreciationSec = _txtDepreciationSec57;
			if (txtDepreciationSec != null)
			{
				txtDepreciationSec.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtExpensesSec57
	{
		get
		{
			return _txtExpensesSec57;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtExpensesSec57_TextChanged;
			TextBox txtExpensesSec = _txtExpensesSec57;
			if (txtExpensesSec != null)
			{
				txtExpensesSec.TextChanged -= value2;
			}
			_txtExpensesSec57 = value;
			txtExpensesSec = _txtExpensesSec57;
			if (txtExpensesSec != null)
			{
				txtExpensesSec.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtRentalIncome
	{
		get
		{
			return _txtRentalIncome;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtDividendsIncome_TextChanged;
			TextBox txtRentalIncome = _txtRentalIncome;
			if (txtRentalIncome != null)
			{
				txtRentalIncome.TextChanged -= value2;
			}
			_txtRentalIncome = value;
			txtRentalIncome = _txtRentalIncome;
			if (txtRentalIncome != null)
			{
				txtRentalIncome.TextChanged += value2;
			}
		}
	}
}
