using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR1_26 : Form
{
	internal virtual TextBox txtBalanceTaxPayable
	{
		get
		{
			return _txtBalanceTaxPayable;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtBalanceTaxPayable_TextChanged;
			if (_txtBalanceTaxPayable != null)
			{
				_txtBalanceTaxPayable.TextChanged -= value2;
			}
			_txtBalanceTaxPayable = value;
			if (_txtBalanceTaxPayable != null)
			{
				_txtBalanceTaxPayable.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtRelief89
	{
		get
		{
			return _txtRelief89;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtRelief89_TextChanged;
			if (_txtRelief89 != null)
			{
				_txtRelief89.TextChanged -= value2;
			}
			_txtRelief89 = value;
			if (_txtRelief89 != null)
			{
				_txtRelief89.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtTaxPlusSCEduCess
	{
		get
		{
			return _txtTaxPlusSCEduCess;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtTaxPlusSCEduCess_TextChanged;
			if (_txtTaxPlusSCEduCess != null)
			{
				_txtTaxPlusSCEduCess.TextChanged -= value2;
			}
			_txtTaxPlusSCEduCess = value;
			if (_txtTaxPlusSCEduCess != null)
			{
				_txtTaxPlusSCEduCess.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtEducationCess
	{
		get
		{
			return _txtEducationCess;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtEducationCess_TextChanged;
			if (_txtEducationCess != null)
			{
				_txtEducationCess.TextChanged -= value2;
			}
			_txtEducationCess = value;
			if (_txtEducationCess != null)
			{
				_txtEducationCess.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtTaxPayableIncome
	{
		get
		{
			return _txtTaxPayableIncome;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtTaxPayableIncome_TextChanged;
			if (_txtTaxPayableIncome != null)
			{
				_txtTaxPayableIncome.TextChanged -= value2;
			}
			_txtTaxPayableIncome = value;
			if (_txtTaxPayableIncome != null)
			{
				_txtTaxPayableIncome.TextChanged += value2;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread sprTDS16ggg
	{
		get
		{
			return _sprTDS16ggg;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprTDS16ggg = value;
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

	internal virtual Label Label68
	{
		get
		{
			return _Label68;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label68 = value;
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

	internal virtual Label Label67
	{
		get
		{
			return _Label67;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label67 = value;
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

	internal virtual TextBox txtFormPlace
	{
		get
		{
			return _txtFormPlace;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtFormPlace = value;
		}
	}

	internal virtual Label Label73
	{
		get
		{
			return _Label73;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label73 = value;
		}
	}

	internal virtual Label Label72
	{
		get
		{
			return _Label72;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label72 = value;
		}
	}

	internal virtual Label Label71
	{
		get
		{
			return _Label71;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label71 = value;
		}
	}

	internal virtual Label Label78
	{
		get
		{
			return _Label78;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = Label78_Click;
			if (_Label78 != null)
			{
				_Label78.Click -= value2;
			}
			_Label78 = value;
			if (_Label78 != null)
			{
				_Label78.Click += value2;
			}
		}
	}

	internal virtual Label Label77
	{
		get
		{
			return _Label77;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label77 = value;
		}
	}

	internal virtual Label Label76
	{
		get
		{
			return _Label76;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label76 = value;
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

	internal virtual TextBox txtNameOfTRP
	{
		get
		{
			return _txtNameOfTRP;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtNameOfTRP = value;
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

	internal virtual GroupBox GroupBox1
	{
		get
		{
			return _GroupBox1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_GroupBox1 = value;
		}
	}

	internal virtual Label Label84
	{
		get
		{
			return _Label84;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label84 = value;
		}
	}

	internal virtual Label Label83
	{
		get
		{
			return _Label83;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label83 = value;
		}
	}

	internal virtual Label Label82
	{
		get
		{
			return _Label82;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label82 = value;
		}
	}

	internal virtual Label Label81
	{
		get
		{
			return _Label81;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label81 = value;
		}
	}

	internal virtual Label Label80
	{
		get
		{
			return _Label80;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label80 = value;
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread spr80GA
	{
		get
		{
			return _spr80GA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			FarPoint.Win.Spread.AdvanceEventHandler value2 = spr80GA_Advance;
			FarPoint.Win.Spread.ChangeEventHandler value3 = spr80GA_Change;
			FarPoint.Win.Spread.EditorNotifyEventHandler value4 = spr80GA_EditChange;
			MouseEventHandler value5 = spr80GA_MouseDown;
			if (_spr80GA != null)
			{
				_spr80GA.Advance -= value2;
				_spr80GA.Change -= value3;
				_spr80GA.EditChange -= value4;
				((Control)_spr80GA).MouseDown -= value5;
			}
			_spr80GA = value;
			if (_spr80GA != null)
			{
				_spr80GA.Advance += value2;
				_spr80GA.Change += value3;
				_spr80GA.EditChange += value4;
				((Control)_spr80GA).MouseDown += value5;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
	{
		get
		{
			return _spr80GA_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_spr80GA_Sheet1 = value;
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread spr80GD
	{
		get
		{
			return _spr80GD;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			FarPoint.Win.Spread.AdvanceEventHandler value2 = spr80GD_Advance;
			FarPoint.Win.Spread.ChangeEventHandler value3 = spr80GD_Change;
			FarPoint.Win.Spread.EditorNotifyEventHandler value4 = spr80GD_EditChange;
			MouseEventHandler value5 = spr80GD_MouseDown;
			if (_spr80GD != null)
			{
				_spr80GD.Advance -= value2;
				_spr80GD.Change -= value3;
				_spr80GD.EditChange -= value4;
				((Control)_spr80GD).MouseDown -= value5;
			}
			_spr80GD = value;
			if (_spr80GD != null)
			{
				_spr80GD.Advance += value2;
				_spr80GD.Change += value3;
				_spr80GD.EditChange += value4;
				((Control)_spr80GD).MouseDown += value5;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
	{
		get
		{
			return _spr80GD_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_spr80GD_Sheet1 = value;
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread spr80GC
	{
		get
		{
			return _spr80GC;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			FarPoint.Win.Spread.AdvanceEventHandler value2 = spr80GC_Advance;
			FarPoint.Win.Spread.ChangeEventHandler value3 = spr80GC_Change;
			FarPoint.Win.Spread.EditorNotifyEventHandler value4 = spr80GC_EditChange;
			MouseEventHandler value5 = spr80GC_MouseDown;
			if (_spr80GC != null)
			{
				_spr80GC.Advance -= value2;
				_spr80GC.Change -= value3;
				_spr80GC.EditChange -= value4;
				((Control)_spr80GC).MouseDown -= value5;
			}
			_spr80GC = value;
			if (_spr80GC != null)
			{
				_spr80GC.Advance += value2;
				_spr80GC.Change += value3;
				_spr80GC.EditChange += value4;
				((Control)_spr80GC).MouseDown += value5;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
	{
		get
		{
			return _spr80GC_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_spr80GC_Sheet1 = value;
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread spr80GB
	{
		get
		{
			return _spr80GB;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			FarPoint.Win.Spread.AdvanceEventHandler value2 = spr80GB_Advance;
			FarPoint.Win.Spread.ChangeEventHandler value3 = spr80GB_Change;
			FarPoint.Win.Spread.EditorNotifyEventHandler value4 = spr80GB_EditChange;
			MouseEventHandler value5 = spr80GB_MouseDown;
			if (_spr80GB != null)
			{
				_spr80GB.Advance -= value2;
				_spr80GB.Change -= value3;
				_spr80GB.EditChange -= value4;
				((Control)_spr80GB).MouseDown -= value5;
			}
			_spr80GB = value;
			if (_spr80GB != null)
			{
				_spr80GB.Advance += value2;
				_spr80GB.Change += value3;
				_spr80GB.EditChange += value4;
				((Control)_spr80GB).MouseDown += value5;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
	{
		get
		{
			return _spr80GB_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_spr80GB_Sheet1 = value;
		}
	}

	internal virtual TextBox txtAmtDonationC
	{
		get
		{
			return _txtAmtDonationC;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtAmtDonationA_TextChanged;
			if (_txtAmtDonationC != null)
			{
				_txtAmtDonationC.TextChanged -= value2;
			}
			_txtAmtDonationC = value;
			if (_txtAmtDonationC != null)
			{
				_txtAmtDonationC.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtAmtDonationB
	{
		get
		{
			return _txtAmtDonationB;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtAmtDonationA_TextChanged;
			if (_txtAmtDonationB != null)
			{
				_txtAmtDonationB.TextChanged -= value2;
			}
			_txtAmtDonationB = value;
			if (_txtAmtDonationB != null)
			{
				_txtAmtDonationB.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtAmtDonationA
	{
		get
		{
			return _txtAmtDonationA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtAmtDonationA_TextChanged;
			if (_txtAmtDonationA != null)
			{
				_txtAmtDonationA.TextChanged -= value2;
			}
			_txtAmtDonationA = value;
			if (_txtAmtDonationA != null)
			{
				_txtAmtDonationA.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtTotalDonat80G
	{
		get
		{
			return _txtTotalDonat80G;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalDonat80G = value;
		}
	}

	internal virtual TextBox txtAmtDonationD
	{
		get
		{
			return _txtAmtDonationD;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtAmtDonationA_TextChanged;
			if (_txtAmtDonationD != null)
			{
				_txtAmtDonationD.TextChanged -= value2;
			}
			_txtAmtDonationD = value;
			if (_txtAmtDonationD != null)
			{
				_txtAmtDonationD.TextChanged += value2;
			}
		}
	}

	internal virtual ToolTip ToolTip1
	{
		get
		{
			return _ToolTip1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			DrawToolTipEventHandler value2 = ToolTip1_Draw;
			if (_ToolTip1 != null)
			{
				_ToolTip1.Draw -= value2;
			}
			_ToolTip1 = value;
			if (_ToolTip1 != null)
			{
				_ToolTip1.Draw += value2;
			}
		}
	}

	internal virtual TextBox txtAddress2
	{
		get
		{
			return _txtAddress2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtAddress2 = value;
		}
	}

	internal virtual Label Label16
	{
		get
		{
			return _Label16;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label16 = value;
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

	internal virtual TextBox txtELgAmtDonationB
	{
		get
		{
			return _txtELgAmtDonationB;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtELgAmtDonationA_TextChanged;
			if (_txtELgAmtDonationB != null)
			{
				_txtELgAmtDonationB.TextChanged -= value2;
			}
			_txtELgAmtDonationB = value;
			if (_txtELgAmtDonationB != null)
			{
				_txtELgAmtDonationB.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtELgAmtDonationA
	{
		get
		{
			return _txtELgAmtDonationA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtELgAmtDonationA_TextChanged;
			if (_txtELgAmtDonationA != null)
			{
				_txtELgAmtDonationA.TextChanged -= value2;
			}
			_txtELgAmtDonationA = value;
			if (_txtELgAmtDonationA != null)
			{
				_txtELgAmtDonationA.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtELgAmtDonationD
	{
		get
		{
			return _txtELgAmtDonationD;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtELgAmtDonationA_TextChanged;
			if (_txtELgAmtDonationD != null)
			{
				_txtELgAmtDonationD.TextChanged -= value2;
			}
			_txtELgAmtDonationD = value;
			if (_txtELgAmtDonationD != null)
			{
				_txtELgAmtDonationD.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtELgAmtDonationC
	{
		get
		{
			return _txtELgAmtDonationC;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtELgAmtDonationA_TextChanged;
			if (_txtELgAmtDonationC != null)
			{
				_txtELgAmtDonationC.TextChanged -= value2;
			}
			_txtELgAmtDonationC = value;
			if (_txtELgAmtDonationC != null)
			{
				_txtELgAmtDonationC.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtTotEligibleDonat80G
	{
		get
		{
			return _txtTotEligibleDonat80G;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotEligibleDonat80G = value;
		}
	}

	internal virtual ContextMenuStrip mnuOption
	{
		get
		{
			return _mnuOption;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_mnuOption = value;
		}
	}

	internal virtual ToolStripMenuItem mnuInsertRow
	{
		get
		{
			return _mnuInsertRow;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = mnuInsertRow_Click;
			if (_mnuInsertRow != null)
			{
				_mnuInsertRow.Click -= value2;
			}
			_mnuInsertRow = value;
			if (_mnuInsertRow != null)
			{
				_mnuInsertRow.Click += value2;
			}
		}
	}
}
