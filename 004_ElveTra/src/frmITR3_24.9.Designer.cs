using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3_24 : Form
	{

		internal virtual TextBox txtPartCDeductionAllowable
		{
			get
			{
				return _txtPartCDeductionAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPartBDeductionAllowable_TextChanged;
				TextBox txtPartCDeductionAllowable = _txtPartCDeductionAllowable;
				if (txtPartCDeductionAllowable != null)
				{
					txtPartCDeductionAllowable.TextChanged -= value2;
				}
				_txtPartCDeductionAllowable = value;
				txtPartCDeductionAllowable = _txtPartCDeductionAllowable;
				if (txtPartCDeductionAllowable != null)
				{
					txtPartCDeductionAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtPartCDeduction
		{
			get
			{
				return _txtPartCDeduction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPartBDeduction_TextChanged;
				TextBox txtPartCDeduction = _txtPartCDeduction;
				if (txtPartCDeduction != null)
				{
					txtPartCDeduction.TextChanged -= value2;
				}
				_txtPartCDeduction = value;
				txtPartCDeduction = _txtPartCDeduction;
				if (txtPartCDeduction != null)
				{
					txtPartCDeduction.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtPartBDeductionAllowable
		{
			get
			{
				return _txtPartBDeductionAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPartBDeductionAllowable_TextChanged;
				TextBox txtPartBDeductionAllowable = _txtPartBDeductionAllowable;
				if (txtPartBDeductionAllowable != null)
				{
					txtPartBDeductionAllowable.TextChanged -= value2;
				}
				_txtPartBDeductionAllowable = value;
				txtPartBDeductionAllowable = _txtPartBDeductionAllowable;
				if (txtPartBDeductionAllowable != null)
				{
					txtPartBDeductionAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtPartBDeduction
		{
			get
			{
				return _txtPartBDeduction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPartBDeduction_TextChanged;
				TextBox txtPartBDeduction = _txtPartBDeduction;
				if (txtPartBDeduction != null)
				{
					txtPartBDeduction.TextChanged -= value2;
				}
				_txtPartBDeduction = value;
				txtPartBDeduction = _txtPartBDeduction;
				if (txtPartBDeduction != null)
				{
					txtPartBDeduction.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtPartCAandDDeductionAllowable
		{
			get
			{
				return _txtPartCAandDDeductionAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPartBDeductionAllowable_TextChanged;
				TextBox txtPartCAandDDeductionAllowable = _txtPartCAandDDeductionAllowable;
				if (txtPartCAandDDeductionAllowable != null)
				{
					txtPartCAandDDeductionAllowable.TextChanged -= value2;
				}
				_txtPartCAandDDeductionAllowable = value;
				txtPartCAandDDeductionAllowable = _txtPartCAandDDeductionAllowable;
				if (txtPartCAandDDeductionAllowable != null)
				{
					txtPartCAandDDeductionAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtPartCAandDDeduction
		{
			get
			{
				return _txtPartCAandDDeduction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPartBDeduction_TextChanged;
				TextBox txtPartCAandDDeduction = _txtPartCAandDDeduction;
				if (txtPartCAandDDeduction != null)
				{
					txtPartCAandDDeduction.TextChanged -= value2;
				}
				_txtPartCAandDDeduction = value;
				txtPartCAandDDeduction = _txtPartCAandDDeduction;
				if (txtPartCAandDDeduction != null)
				{
					txtPartCAandDDeduction.TextChanged += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOtherExemptDetails
		{
			get
			{
				return _sprOtherExemptDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprOtherExemptDetails_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value3 = sprOtherExemptDetails_Change;
				MouseEventHandler value4 = sprOtherExemptDetails_MouseDown;
				FarPoint.Win.Spread.FpSpread sprOtherExemptDetails = _sprOtherExemptDetails;
				if (sprOtherExemptDetails != null)
				{
					sprOtherExemptDetails.Advance -= value2;
					sprOtherExemptDetails.Change -= value3;
					sprOtherExemptDetails.MouseDown -= value4;
				}
				_sprOtherExemptDetails = value;
				sprOtherExemptDetails = _sprOtherExemptDetails;
				if (sprOtherExemptDetails != null)
				{
					sprOtherExemptDetails.Advance += value2;
					sprOtherExemptDetails.Change += value3;
					sprOtherExemptDetails.MouseDown += value4;
				}
			}
		}

		internal virtual TextBox txtTotalOtherAllowance
		{
			get
			{
				return _txtTotalOtherAllowance;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalGrossSalary_TextChanged;
				TextBox txtTotalOtherAllowance = _txtTotalOtherAllowance;
				if (txtTotalOtherAllowance != null)
				{
					txtTotalOtherAllowance.TextChanged -= value2;
				}
				_txtTotalOtherAllowance = value;
				txtTotalOtherAllowance = _txtTotalOtherAllowance;
				if (txtTotalOtherAllowance != null)
				{
					txtTotalOtherAllowance.TextChanged += value2;
				}
			}
		}

		internal virtual Button btnSavePL
		{
			get
			{
				return _btnSavePL;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnSavePL_Click;
				Button btnSavePL = _btnSavePL;
				if (btnSavePL != null)
				{
					btnSavePL.Click -= value2;
				}
				_btnSavePL = value;
				btnSavePL = _btnSavePL;
				if (btnSavePL != null)
				{
					btnSavePL.Click += value2;
				}
			}
		}

		internal virtual TextBox txtOSotherinterest
		{
			get
			{
				return _txtOSotherinterest;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSbnksaving_TextChanged;
				TextBox txtOSotherinterest = _txtOSotherinterest;
				if (txtOSotherinterest != null)
				{
					txtOSotherinterest.TextChanged -= value2;
				}
				_txtOSotherinterest = value;
				txtOSotherinterest = _txtOSotherinterest;
				if (txtOSotherinterest != null)
				{
					txtOSotherinterest.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtOSTaxRefund
		{
			get
			{
				return _txtOSTaxRefund;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSbnksaving_TextChanged;
				TextBox txtOSTaxRefund = _txtOSTaxRefund;
				if (txtOSTaxRefund != null)
				{
					txtOSTaxRefund.TextChanged -= value2;
				}
				_txtOSTaxRefund = value;
				txtOSTaxRefund = _txtOSTaxRefund;
				if (txtOSTaxRefund != null)
				{
					txtOSTaxRefund.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtOSTermDeposit
		{
			get
			{
				return _txtOSTermDeposit;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSbnksaving_TextChanged;
				TextBox txtOSTermDeposit = _txtOSTermDeposit;
				if (txtOSTermDeposit != null)
				{
					txtOSTermDeposit.TextChanged -= value2;
				}
				_txtOSTermDeposit = value;
				txtOSTermDeposit = _txtOSTermDeposit;
				if (txtOSTermDeposit != null)
				{
					txtOSTermDeposit.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtOSbnksaving
		{
			get
			{
				return _txtOSbnksaving;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSbnksaving_TextChanged;
				TextBox txtOSbnksaving = _txtOSbnksaving;
				if (txtOSbnksaving != null)
				{
					txtOSbnksaving.TextChanged -= value2;
				}
				_txtOSbnksaving = value;
				txtOSbnksaving = _txtOSbnksaving;
				if (txtOSbnksaving != null)
				{
					txtOSbnksaving.TextChanged += value2;
				}
			}
		}

		internal virtual CheckBox chkAutoCalculatrDEM
		{
			get
			{
				return _chkAutoCalculatrDEM;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = chkAutoCalculatrDEM_CheckedChanged;
				CheckBox chkAutoCalculatrDEM = _chkAutoCalculatrDEM;
				if (chkAutoCalculatrDEM != null)
				{
					chkAutoCalculatrDEM.CheckedChanged -= value2;
				}
				_chkAutoCalculatrDEM = value;
				chkAutoCalculatrDEM = _chkAutoCalculatrDEM;
				if (chkAutoCalculatrDEM != null)
				{
					chkAutoCalculatrDEM.CheckedChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSITotInc
		{
			get
			{
				return _txtSITotInc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSchdSITotal_TextChanged;
				TextBox txtSITotInc = _txtSITotInc;
				if (txtSITotInc != null)
				{
					txtSITotInc.TextChanged -= value2;
				}
				_txtSITotInc = value;
				txtSITotInc = _txtSITotInc;
				if (txtSITotInc != null)
				{
					txtSITotInc.TextChanged += value2;
				}
			}
		}

		internal virtual Button btnSaveToComputation
		{
			get
			{
				return _btnSaveToComputation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnSaveToComputation_Click;
				Button btnSaveToComputation = _btnSaveToComputation;
				if (btnSaveToComputation != null)
				{
					btnSaveToComputation.Click -= value2;
				}
				_btnSaveToComputation = value;
				btnSaveToComputation = _btnSaveToComputation;
				if (btnSaveToComputation != null)
				{
					btnSaveToComputation.Click += value2;
				}
			}
		}

		internal virtual Button btnSal172
		{
			get
			{
				return _btnSal172;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnSal172_Click;
				Button btnSal = _btnSal172;
				if (btnSal != null)
				{
					btnSal.Click -= value2;
				}
				_btnSal172 = value;
				btnSal = _btnSal172;
				if (btnSal != null)
				{
					btnSal.Click += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSal172
		{
			get
			{
				return _sprSal172;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprsal172_Change;
				MouseEventHandler value3 = sprsal172_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler value4 = sprsal172_Advance;
				FarPoint.Win.Spread.FpSpread sprSal = _sprSal172;
				if (sprSal != null)
				{
					sprSal.Change -= value2;
					sprSal.MouseDown -= value3;
					sprSal.Advance -= value4;
				}
				_sprSal172 = value;
				sprSal = _sprSal172;
				if (sprSal != null)
				{
					sprSal.Change += value2;
					sprSal.MouseDown += value3;
					sprSal.Advance += value4;
				}
			}
		}

		internal virtual Button btnSal173
		{
			get
			{
				return _btnSal173;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnSal173_Click;
				Button btnSal = _btnSal173;
				if (btnSal != null)
				{
					btnSal.Click -= value2;
				}
				_btnSal173 = value;
				btnSal = _btnSal173;
				if (btnSal != null)
				{
					btnSal.Click += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSal173
		{
			get
			{
				return _sprSal173;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprsal173_Change;
				MouseEventHandler value3 = sprsal173_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler value4 = sprsal173_Advance;
				FarPoint.Win.Spread.FpSpread sprSal = _sprSal173;
				if (sprSal != null)
				{
					sprSal.Change -= value2;
					sprSal.MouseDown -= value3;
					sprSal.Advance -= value4;
				}
				_sprSal173 = value;
				sprSal = _sprSal173;
				if (sprSal != null)
				{
					sprSal.Change += value2;
					sprSal.MouseDown += value3;
					sprSal.Advance += value4;
				}
			}
		}

		internal virtual Button btnSal171
		{
			get
			{
				return _btnSal171;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnSal171_Click;
				Button btnSal = _btnSal171;
				if (btnSal != null)
				{
					btnSal.Click -= value2;
				}
				_btnSal171 = value;
				btnSal = _btnSal171;
				if (btnSal != null)
				{
					btnSal.Click += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprsal171
		{
			get
			{
				return _sprsal171;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprsal171_Change;
				MouseEventHandler value3 = sprsal171_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler value4 = sprsal171_Advance;
				FarPoint.Win.Spread.FpSpread sprsal = _sprsal171;
				if (sprsal != null)
				{
					sprsal.Change -= value2;
					sprsal.MouseDown -= value3;
					sprsal.Advance -= value4;
				}
				_sprsal171 = value;
				sprsal = _sprsal171;
				if (sprsal != null)
				{
					sprsal.Change += value2;
					sprsal.MouseDown += value3;
					sprsal.Advance += value4;
				}
			}
		}

		internal virtual TextBox txtTotalGrossSalary
		{
			get
			{
				return _txtTotalGrossSalary;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalGrossSalary_TextChanged;
				TextBox txtTotalGrossSalary = _txtTotalGrossSalary;
				if (txtTotalGrossSalary != null)
				{
					txtTotalGrossSalary.TextChanged -= value2;
				}
				_txtTotalGrossSalary = value;
				txtTotalGrossSalary = _txtTotalGrossSalary;
				if (txtTotalGrossSalary != null)
				{
					txtTotalGrossSalary.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtDeductionUS16
		{
			get
			{
				return _txtDeductionUS16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtNetSalary_TextChanged;
				TextBox txtDeductionUS = _txtDeductionUS16;
				if (txtDeductionUS != null)
				{
					txtDeductionUS.TextChanged -= value2;
				}
				_txtDeductionUS16 = value;
				txtDeductionUS = _txtDeductionUS16;
				if (txtDeductionUS != null)
				{
					txtDeductionUS.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSal16ii
		{
			get
			{
				return _txtSal16ii;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSal16ia_TextChanged;
				TextBox txtSal16ii = _txtSal16ii;
				if (txtSal16ii != null)
				{
					txtSal16ii.TextChanged -= value2;
				}
				_txtSal16ii = value;
				txtSal16ii = _txtSal16ii;
				if (txtSal16ii != null)
				{
					txtSal16ii.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSal16iii
		{
			get
			{
				return _txtSal16iii;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSal16ia_TextChanged;
				TextBox txtSal16iii = _txtSal16iii;
				if (txtSal16iii != null)
				{
					txtSal16iii.TextChanged -= value2;
				}
				_txtSal16iii = value;
				txtSal16iii = _txtSal16iii;
				if (txtSal16iii != null)
				{
					txtSal16iii.TextChanged += value2;
				}
			}
		}
	}
}
