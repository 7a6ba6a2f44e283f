using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3_26 : Form
	{
		[AccessedThroughProperty("Label347")]
		private Label _Label347;

		[AccessedThroughProperty("Label343")]
		private Label _Label343;

		[AccessedThroughProperty("Label344")]
		private Label _Label344;

		[AccessedThroughProperty("sprOtherExemptDetails")]
		private global::FarPoint.Win.Spread.FpSpread _sprOtherExemptDetails;

		[AccessedThroughProperty("sprOtherExemptDetails_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprOtherExemptDetails_Sheet1;

		[AccessedThroughProperty("sprCGDeduction115F_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprCGDeduction115F_Sheet1;

		[AccessedThroughProperty("Label336")]
		private Label _Label336;

		[AccessedThroughProperty("Label338")]
		private Label _Label338;

		[AccessedThroughProperty("Label339")]
		private Label _Label339;

		[AccessedThroughProperty("txtTotalOtherAllowance")]
		private TextBox _txtTotalOtherAllowance;

		[AccessedThroughProperty("btnSavePL")]
		private Button _btnSavePL;

		[AccessedThroughProperty("cboCapacity")]
		private ComboBox _cboCapacity;

		[AccessedThroughProperty("txtOSotherinterest")]
		private TextBox _txtOSotherinterest;

		[AccessedThroughProperty("txtOSTaxRefund")]
		private TextBox _txtOSTaxRefund;

		[AccessedThroughProperty("txtOSTermDeposit")]
		private TextBox _txtOSTermDeposit;

		[AccessedThroughProperty("txtOSbnksaving")]
		private TextBox _txtOSbnksaving;

		[AccessedThroughProperty("Label355")]
		private Label _Label355;

		[AccessedThroughProperty("Label356")]
		private Label _Label356;

		[AccessedThroughProperty("Label357")]
		private Label _Label357;

		[AccessedThroughProperty("Label358")]
		private Label _Label358;

		[AccessedThroughProperty("chkAutoCalculatrDEM")]
		private CheckBox _chkAutoCalculatrDEM;

		[AccessedThroughProperty("txtSITotInc")]
		private TextBox _txtSITotInc;

		[AccessedThroughProperty("btnSaveToComputation")]
		private Button _btnSaveToComputation;

		[AccessedThroughProperty("grbSal172")]
		private GroupBox _grbSal172;

		[AccessedThroughProperty("btnSal172")]
		private Button _btnSal172;

		[AccessedThroughProperty("sprSal172")]
		private global::FarPoint.Win.Spread.FpSpread _sprSal172;

		[AccessedThroughProperty("sprSal172_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprSal172_Sheet1;

		[AccessedThroughProperty("grbSal173")]
		private GroupBox _grbSal173;

		[AccessedThroughProperty("btnSal173")]
		private Button _btnSal173;

		[AccessedThroughProperty("sprSal173")]
		private global::FarPoint.Win.Spread.FpSpread _sprSal173;

		[AccessedThroughProperty("sprSal173_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprSal173_Sheet1;

		[AccessedThroughProperty("grbSal171")]
		private GroupBox _grbSal171;

		[AccessedThroughProperty("btnSal171")]
		private Button _btnSal171;

		[AccessedThroughProperty("sprsal171")]
		private global::FarPoint.Win.Spread.FpSpread _sprsal171;

		[AccessedThroughProperty("sprsal171_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprsal171_Sheet1;

		[AccessedThroughProperty("txtTotalGrossSalary")]
		private TextBox _txtTotalGrossSalary;

		[AccessedThroughProperty("Label294")]
		private Label _Label294;

		[AccessedThroughProperty("Label359")]
		private Label _Label359;

		[AccessedThroughProperty("txtDeductionUS16")]
		private TextBox _txtDeductionUS16;

		[AccessedThroughProperty("txtSal16ii")]
		private TextBox _txtSal16ii;

		[AccessedThroughProperty("txtSal16iii")]
		private TextBox _txtSal16iii;

		[AccessedThroughProperty("txtSal16ia")]
		private TextBox _txtSal16ia;

		[AccessedThroughProperty("Label396")]
		private Label _Label396;

		[AccessedThroughProperty("Label395")]
		private Label _Label395;

		[AccessedThroughProperty("Label394")]
		private Label _Label394;

		[AccessedThroughProperty("Label360")]
		private Label _Label360;

		[AccessedThroughProperty("Label361")]
		private Label _Label361;

		[AccessedThroughProperty("txtNetSalary")]
		private TextBox _txtNetSalary;

		[AccessedThroughProperty("Label139")]
		private Label _Label139;

		[AccessedThroughProperty("Label137")]
		private Label _Label137;

		[AccessedThroughProperty("txtOSPassInc")]
		private TextBox _txtOSPassInc;

		[AccessedThroughProperty("Label140")]
		private Label _Label140;

		internal virtual Label Label347
		{
			get
			{
				return _Label347;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label347 = value;
			}
		}

		internal virtual Label Label343
		{
			get
			{
				return _Label343;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label343 = value;
			}
		}

		internal virtual Label Label344
		{
			get
			{
				return _Label344;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label344 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprOtherExemptDetails
		{
			get
			{
				return _sprOtherExemptDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler handler = sprOtherExemptDetails_Advance;
				global::FarPoint.Win.Spread.ChangeEventHandler handler2 = sprOtherExemptDetails_Change;
				MouseEventHandler handler3 = sprOtherExemptDetails_MouseDown;
				global::FarPoint.Win.Spread.FpSpread fpSpread = _sprOtherExemptDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance -= handler;
					fpSpread.Change -= handler2;
					fpSpread.MouseDown -= handler3;
				}
				_sprOtherExemptDetails = value;
				fpSpread = _sprOtherExemptDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance += handler;
					fpSpread.Change += handler2;
					fpSpread.MouseDown += handler3;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1
		{
			get
			{
				return _sprOtherExemptDetails_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOtherExemptDetails_Sheet1 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprCGDeduction115F_Sheet1
		{
			get
			{
				return _sprCGDeduction115F_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction115F_Sheet1 = value;
			}
		}

		internal virtual Label Label336
		{
			get
			{
				return _Label336;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label336 = value;
			}
		}

		internal virtual Label Label338
		{
			get
			{
				return _Label338;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label338 = value;
			}
		}

		internal virtual Label Label339
		{
			get
			{
				return _Label339;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label339 = value;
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

		internal virtual ComboBox cboCapacity
		{
			get
			{
				return _cboCapacity;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboCapacity = value;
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

		internal virtual Label Label355
		{
			get
			{
				return _Label355;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label355 = value;
			}
		}

		internal virtual Label Label356
		{
			get
			{
				return _Label356;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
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
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label358 = value;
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

		internal virtual GroupBox grbSal172
		{
			get
			{
				return _grbSal172;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_grbSal172 = value;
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

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSal172
		{
			get
			{
				return _sprSal172;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler handler = sprsal172_Change;
				MouseEventHandler handler2 = sprsal172_MouseDown;
				global::FarPoint.Win.Spread.AdvanceEventHandler handler3 = sprsal172_Advance;
				global::FarPoint.Win.Spread.FpSpread fpSpread = _sprSal172;
				if (fpSpread != null)
				{
					fpSpread.Change -= handler;
					fpSpread.MouseDown -= handler2;
					fpSpread.Advance -= handler3;
				}
				_sprSal172 = value;
				fpSpread = _sprSal172;
				if (fpSpread != null)
				{
					fpSpread.Change += handler;
					fpSpread.MouseDown += handler2;
					fpSpread.Advance += handler3;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSal172_Sheet1
		{
			get
			{
				return _sprSal172_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSal172_Sheet1 = value;
			}
		}

		internal virtual GroupBox grbSal173
		{
			get
			{
				return _grbSal173;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_grbSal173 = value;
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

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSal173
		{
			get
			{
				return _sprSal173;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler handler = sprsal173_Change;
				MouseEventHandler handler2 = sprsal173_MouseDown;
				global::FarPoint.Win.Spread.AdvanceEventHandler handler3 = sprsal173_Advance;
				global::FarPoint.Win.Spread.FpSpread fpSpread = _sprSal173;
				if (fpSpread != null)
				{
					fpSpread.Change -= handler;
					fpSpread.MouseDown -= handler2;
					fpSpread.Advance -= handler3;
				}
				_sprSal173 = value;
				fpSpread = _sprSal173;
				if (fpSpread != null)
				{
					fpSpread.Change += handler;
					fpSpread.MouseDown += handler2;
					fpSpread.Advance += handler3;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSal173_Sheet1
		{
			get
			{
				return _sprSal173_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSal173_Sheet1 = value;
			}
		}

		internal virtual GroupBox grbSal171
		{
			get
			{
				return _grbSal171;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_grbSal171 = value;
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

		internal virtual global::FarPoint.Win.Spread.FpSpread sprsal171
		{
			get
			{
				return _sprsal171;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler handler = sprsal171_Change;
				MouseEventHandler handler2 = sprsal171_MouseDown;
				global::FarPoint.Win.Spread.AdvanceEventHandler handler3 = sprsal171_Advance;
				global::FarPoint.Win.Spread.FpSpread fpSpread = _sprsal171;
				if (fpSpread != null)
				{
					fpSpread.Change -= handler;
					fpSpread.MouseDown -= handler2;
					fpSpread.Advance -= handler3;
				}
				_sprsal171 = value;
				fpSpread = _sprsal171;
				if (fpSpread != null)
				{
					fpSpread.Change += handler;
					fpSpread.MouseDown += handler2;
					fpSpread.Advance += handler3;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprsal171_Sheet1
		{
			get
			{
				return _sprsal171_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprsal171_Sheet1 = value;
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

		internal virtual Label Label294
		{
			get
			{
				return _Label294;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label294 = value;
			}
		}

		internal virtual Label Label359
		{
			get
			{
				return _Label359;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label359 = value;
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

		internal virtual TextBox txtSal16ia
		{
			get
			{
				return _txtSal16ia;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSal16ia_TextChanged;
				TextBox txtSal16ia = _txtSal16ia;
				if (txtSal16ia != null)
				{
					txtSal16ia.TextChanged -= value2;
				}
				_txtSal16ia = value;
				txtSal16ia = _txtSal16ia;
				if (txtSal16ia != null)
				{
					txtSal16ia.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label396
		{
			get
			{
				return _Label396;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label396 = value;
			}
		}

		internal virtual Label Label395
		{
			get
			{
				return _Label395;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label395 = value;
			}
		}

		internal virtual Label Label394
		{
			get
			{
				return _Label394;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label394 = value;
			}
		}

		internal virtual Label Label360
		{
			get
			{
				return _Label360;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label360 = value;
			}
		}

		internal virtual Label Label361
		{
			get
			{
				return _Label361;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label361 = value;
			}
		}

		internal virtual TextBox txtNetSalary
		{
			get
			{
				return _txtNetSalary;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtNetSalary_TextChanged;
				TextBox txtNetSalary = _txtNetSalary;
				if (txtNetSalary != null)
				{
					txtNetSalary.TextChanged -= value2;
				}
				_txtNetSalary = value;
				txtNetSalary = _txtNetSalary;
				if (txtNetSalary != null)
				{
					txtNetSalary.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label139
		{
			get
			{
				return _Label139;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label139 = value;
			}
		}

		internal virtual Label Label137
		{
			get
			{
				return _Label137;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label137 = value;
			}
		}

		internal virtual TextBox txtOSPassInc
		{
			get
			{
				return _txtOSPassInc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOSbnksaving_TextChanged;
				TextBox txtOSPassInc = _txtOSPassInc;
				if (txtOSPassInc != null)
				{
					txtOSPassInc.TextChanged -= value2;
				}
				_txtOSPassInc = value;
				txtOSPassInc = _txtOSPassInc;
				if (txtOSPassInc != null)
				{
					txtOSPassInc.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label140
		{
			get
			{
				return _Label140;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label140 = value;
			}
		}
	}
}
