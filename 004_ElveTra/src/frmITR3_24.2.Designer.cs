using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR3_24 : Form
{
	internal virtual TextBox txtRaceHorseIncome
	{
		get
		{
			return _txtRaceHorseIncome;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOtherIncome_TextChanged;
			TextBox txtRaceHorseIncome = _txtRaceHorseIncome;
			if (txtRaceHorseIncome != null)
			{
				txtRaceHorseIncome.TextChanged -= value2;
			}
			_txtRaceHorseIncome = value;
			txtRaceHorseIncome = _txtRaceHorseIncome;
			if (txtRaceHorseIncome != null)
			{
				txtRaceHorseIncome.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtCGIncome
	{
		get
		{
			return _txtCGIncome;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtBTI4d_TextChanged;
			TextBox txtCGIncome = _txtCGIncome;
			if (txtCGIncome != null)
			{
				txtCGIncome.TextChanged -= value2;
			}
			_txtCGIncome = value;
			txtCGIncome = _txtCGIncome;
			if (txtCGIncome != null)
			{
				txtCGIncome.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtIncSplRate
	{
		get
		{
			return _txtIncSplRate;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOtherIncome_TextChanged;
			TextBox txtIncSplRate = _txtIncSplRate;
			if (txtIncSplRate != null)
			{
				txtIncSplRate.TextChanged -= value2;
			}
			_txtIncSplRate = value;
			txtIncSplRate = _txtIncSplRate;
			if (txtIncSplRate != null)
			{
				txtIncSplRate.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label37
	{
		get
		{
			return _Label37;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label37 = value;
		}
	}

	internal virtual TextBox txtOtherIncome
	{
		get
		{
			return _txtOtherIncome;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOtherIncome_TextChanged;
			TextBox txtOtherIncome = _txtOtherIncome;
			if (txtOtherIncome != null)
			{
				txtOtherIncome.TextChanged -= value2;
			}
			_txtOtherIncome = value;
			txtOtherIncome = _txtOtherIncome;
			if (txtOtherIncome != null)
			{
				txtOtherIncome.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label38
	{
		get
		{
			return _Label38;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label38 = value;
		}
	}

	internal virtual Label Label39
	{
		get
		{
			return _Label39;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label39 = value;
		}
	}

	internal virtual Label Label40
	{
		get
		{
			return _Label40;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label40 = value;
		}
	}

	internal virtual Label Label41
	{
		get
		{
			return _Label41;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label41 = value;
		}
	}

	internal virtual Label Label42
	{
		get
		{
			return _Label42;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label42 = value;
		}
	}

	internal virtual Label Label43
	{
		get
		{
			return _Label43;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label43 = value;
		}
	}

	internal virtual Label Label51
	{
		get
		{
			return _Label51;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label51 = value;
		}
	}

	internal virtual Label Label56
	{
		get
		{
			return _Label56;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label56 = value;
		}
	}

	internal virtual Label Label52
	{
		get
		{
			return _Label52;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label52 = value;
		}
	}

	internal virtual Label Label55
	{
		get
		{
			return _Label55;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label55 = value;
		}
	}

	internal virtual Label Label53
	{
		get
		{
			return _Label53;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label53 = value;
		}
	}

	internal virtual Label Label54
	{
		get
		{
			return _Label54;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label54 = value;
		}
	}

	internal virtual TabPage TabPage3
	{
		get
		{
			return _TabPage3;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_TabPage3 = value;
		}
	}

	internal virtual Label Label21
	{
		get
		{
			return _Label21;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label21 = value;
		}
	}

	internal virtual TabPage TabPage4
	{
		get
		{
			return _TabPage4;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_TabPage4 = value;
		}
	}

	internal virtual TextBox txtSalaryIncome
	{
		get
		{
			return _txtSalaryIncome;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label136 = value;
		}
	}

	internal virtual Label Label64
	{
		get
		{
			return _Label64;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label64 = value;
		}
	}

	internal virtual TextBox txtTRPAmount
	{
		get
		{
			return _txtTRPAmount;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTRPAmount = value;
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread sprSalary
	{
		get
		{
			return _sprSalary;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			FarPoint.Win.Spread.AdvanceEventHandler value2 = sprSalary_Advance;
			FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprSalary_ButtonClicked;
			FarPoint.Win.Spread.ChangeEventHandler value4 = sprSalary_Change;
			MouseEventHandler value5 = sprSalary_MouseDown;
			FarPoint.Win.Spread.FpSpread fpSpread = _sprSalary;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				fpSpread.ButtonClicked -= value3;
				fpSpread.Change -= value4;
				fpSpread.MouseDown -= value5;
			}
			_sprSalary = value;
			fpSpread = _sprSalary;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				fpSpread.ButtonClicked += value3;
				fpSpread.Change += value4;
				fpSpread.MouseDown += value5;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView sprSalary_Sheet1
	{
		get
		{
			return _sprSalary_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprSalary_Sheet1 = value;
		}
	}

	internal virtual Label Label63
	{
		get
		{
			return _Label63;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label63 = value;
		}
	}

	internal virtual Label Label135
	{
		get
		{
			return _Label135;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label135 = value;
		}
	}

	internal virtual MaskedTextBox mskFormDate
	{
		get
		{
			return _mskFormDate;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_mskFormDate = value;
		}
	}

	internal virtual TextBox txtTRPName
	{
		get
		{
			return _txtTRPName;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTRPName = value;
		}
	}

	internal virtual Label Label62
	{
		get
		{
			return _Label62;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label62 = value;
		}
	}

	internal virtual TextBox txtTRPIDNo
	{
		get
		{
			return _txtTRPIDNo;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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
		[MethodImpl(MethodImplOptions.Synchronized)]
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
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label133 = value;
		}
	}

	internal virtual TextBox txtVerificationPAN
	{
		get
		{
			return _txtVerificationPAN;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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
		[MethodImpl(MethodImplOptions.Synchronized)]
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
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtFullName = value;
		}
	}

	internal virtual Label Label131
	{
		get
		{
			return _Label131;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label131 = value;
		}
	}

	internal virtual Label Label122
	{
		get
		{
			return _Label122;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label122 = value;
		}
	}

	internal virtual Label Label123
	{
		get
		{
			return _Label123;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label123 = value;
		}
	}

	internal virtual Label Label129
	{
		get
		{
			return _Label129;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label129 = value;
		}
	}

	internal virtual TabPage TabPage5
	{
		get
		{
			return _TabPage5;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_TabPage5 = value;
		}
	}

	internal virtual TextBox txTownedPropertyValue
	{
		get
		{
			return _txTownedPropertyValue;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txTownedPropertyValue = value;
		}
	}

	internal virtual Label Label65
	{
		get
		{
			return _Label65;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label65 = value;
		}
	}

	internal virtual Button cmdDetailsOfCoOwner
	{
		get
		{
			return _cmdDetailsOfCoOwner;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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

	internal virtual TextBox txtHPPassInc
	{
		get
		{
			return _txtHPPassInc;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtHPPassInc = value;
		}
	}

	internal virtual TextBox txtHousePropIncome
	{
		get
		{
			return _txtHousePropIncome;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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

	internal virtual TextBox txtTotalInterestPayable
	{
		get
		{
			return _txtTotalInterestPayable;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalInterestPayable = value;
		}
	}

	internal virtual TextBox txtTotalAnnualLetableValue
	{
		get
		{
			return _txtTotalAnnualLetableValue;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalAnnualLetableValue = value;
		}
	}

	internal virtual TextBox txtTotal30Perct
	{
		get
		{
			return _txtTotal30Perct;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotal30Perct = value;
		}
	}

	internal virtual TextBox txtRentUnrealised
	{
		get
		{
			return _txtRentUnrealised;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtRentUnrealised = value;
		}
	}

	internal virtual TextBox txtTotalBalance
	{
		get
		{
			return _txtTotalBalance;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalBalance = value;
		}
	}

	internal virtual TextBox txtTaxesPaidToLA
	{
		get
		{
			return _txtTaxesPaidToLA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTaxesPaidToLA = value;
		}
	}

	internal virtual TextBox txtTotalHousePropIncome
	{
		get
		{
			return _txtTotalHousePropIncome;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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

	internal virtual TextBox txtTotalBPlusC
	{
		get
		{
			return _txtTotalBPlusC;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalBPlusC = value;
		}
	}

	internal virtual TextBox txtTotalHPIncome
	{
		get
		{
			return _txtTotalHPIncome;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalHPIncome = value;
		}
	}

	internal virtual TabPage TabPage20
	{
		get
		{
			return _TabPage20;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_TabPage20 = value;
		}
	}

	internal virtual TextBox txtCapitalBalance
	{
		get
		{
			return _txtCapitalBalance;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtCapitalBalance = value;
		}
	}

	internal virtual TextBox txtTotalAmtOfShare
	{
		get
		{
			return _txtTotalAmtOfShare;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalAmtOfShare = value;
		}
	}

	internal virtual Label Label164
	{
		get
		{
			return _Label164;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label164 = value;
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread sprSchIFPartenerDetail
	{
		get
		{
			return _sprSchIFPartenerDetail;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			FarPoint.Win.Spread.ChangeEventHandler value2 = sprSchIFPartenerDetail_Change;
			FarPoint.Win.Spread.AdvanceEventHandler value3 = sprSchIFPartenerDetail_Advance;
			MouseEventHandler value4 = sprSchIFPartenerDetail_MouseDown;
			FarPoint.Win.Spread.FpSpread fpSpread = _sprSchIFPartenerDetail;
			if (fpSpread != null)
			{
				fpSpread.Change -= value2;
				fpSpread.Advance -= value3;
				fpSpread.MouseDown -= value4;
			}
			_sprSchIFPartenerDetail = value;
			fpSpread = _sprSchIFPartenerDetail;
			if (fpSpread != null)
			{
				fpSpread.Change += value2;
				fpSpread.Advance += value3;
				fpSpread.MouseDown += value4;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView sprSchIFPartenerDetail_Sheet1
	{
		get
		{
			return _sprSchIFPartenerDetail_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprSchIFPartenerDetail_Sheet1 = value;
		}
	}

	internal virtual TextBox txtNumberOfFirms
	{
		get
		{
			return _txtNumberOfFirms;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtNumberOfFirms = value;
		}
	}

	internal virtual Label Label165
	{
		get
		{
			return _Label165;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label165 = value;
		}
	}
}
