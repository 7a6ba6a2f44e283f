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
}
