using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2U_24 : Form
	{

		internal virtual Label Label149
		{
			get
			{
				return _Label149;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label149 = value;
			}
		}

		internal virtual Label Label175
		{
			get
			{
				return _Label175;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label175 = value;
			}
		}

		internal virtual TextBox txt80TTBAllowable
		{
			get
			{
				return _txt80TTBAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAllowable_TextChanged;
				TextBox txt80TTBAllowable = _txt80TTBAllowable;
				if (txt80TTBAllowable != null)
				{
					txt80TTBAllowable.TextChanged -= value2;
				}
				_txt80TTBAllowable = value;
				txt80TTBAllowable = _txt80TTBAllowable;
				if (txt80TTBAllowable != null)
				{
					txt80TTBAllowable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txt80TTBAmt
		{
			get
			{
				return _txt80TTBAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAmt_TextChanged;
				TextBox txt80TTBAmt = _txt80TTBAmt;
				if (txt80TTBAmt != null)
				{
					txt80TTBAmt.TextChanged -= value2;
				}
				_txt80TTBAmt = value;
				txt80TTBAmt = _txt80TTBAmt;
				if (txt80TTBAmt != null)
				{
					txt80TTBAmt.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label235
		{
			get
			{
				return _Label235;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label235 = value;
			}
		}

		internal virtual TextBox txtTotalOthDonat80G
		{
			get
			{
				return _txtTotalOthDonat80G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalOthDonat80G = value;
			}
		}

		internal virtual TextBox txtTotalCashDonat80G
		{
			get
			{
				return _txtTotalCashDonat80G;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalCashDonat80G = value;
			}
		}

		internal virtual TextBox txtOthDonationD
		{
			get
			{
				return _txtOthDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOthDonationA_TextChanged;
				TextBox txtOthDonationD = _txtOthDonationD;
				if (txtOthDonationD != null)
				{
					txtOthDonationD.TextChanged -= value2;
				}
				_txtOthDonationD = value;
				txtOthDonationD = _txtOthDonationD;
				if (txtOthDonationD != null)
				{
					txtOthDonationD.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtCashDonationd
		{
			get
			{
				return _txtCashDonationd;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtCashDonationA_TextChanged;
				TextBox txtCashDonationd = _txtCashDonationd;
				if (txtCashDonationd != null)
				{
					txtCashDonationd.TextChanged -= value2;
				}
				_txtCashDonationd = value;
				txtCashDonationd = _txtCashDonationd;
				if (txtCashDonationd != null)
				{
					txtCashDonationd.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtOthDonationC
		{
			get
			{
				return _txtOthDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOthDonationA_TextChanged;
				TextBox txtOthDonationC = _txtOthDonationC;
				if (txtOthDonationC != null)
				{
					txtOthDonationC.TextChanged -= value2;
				}
				_txtOthDonationC = value;
				txtOthDonationC = _txtOthDonationC;
				if (txtOthDonationC != null)
				{
					txtOthDonationC.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtCashDonationC
		{
			get
			{
				return _txtCashDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtCashDonationA_TextChanged;
				TextBox txtCashDonationC = _txtCashDonationC;
				if (txtCashDonationC != null)
				{
					txtCashDonationC.TextChanged -= value2;
				}
				_txtCashDonationC = value;
				txtCashDonationC = _txtCashDonationC;
				if (txtCashDonationC != null)
				{
					txtCashDonationC.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtCashDonationB
		{
			get
			{
				return _txtCashDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtCashDonationA_TextChanged;
				TextBox txtCashDonationB = _txtCashDonationB;
				if (txtCashDonationB != null)
				{
					txtCashDonationB.TextChanged -= value2;
				}
				_txtCashDonationB = value;
				txtCashDonationB = _txtCashDonationB;
				if (txtCashDonationB != null)
				{
					txtCashDonationB.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtOthDonationB
		{
			get
			{
				return _txtOthDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOthDonationA_TextChanged;
				TextBox txtOthDonationB = _txtOthDonationB;
				if (txtOthDonationB != null)
				{
					txtOthDonationB.TextChanged -= value2;
				}
				_txtOthDonationB = value;
				txtOthDonationB = _txtOthDonationB;
				if (txtOthDonationB != null)
				{
					txtOthDonationB.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtOthDonationA
		{
			get
			{
				return _txtOthDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOthDonationA_TextChanged;
				TextBox txtOthDonationA = _txtOthDonationA;
				if (txtOthDonationA != null)
				{
					txtOthDonationA.TextChanged -= value2;
				}
				_txtOthDonationA = value;
				txtOthDonationA = _txtOthDonationA;
				if (txtOthDonationA != null)
				{
					txtOthDonationA.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtCashDonationA
		{
			get
			{
				return _txtCashDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtCashDonationA_TextChanged;
				TextBox txtCashDonationA = _txtCashDonationA;
				if (txtCashDonationA != null)
				{
					txtCashDonationA.TextChanged -= value2;
				}
				_txtCashDonationA = value;
				txtCashDonationA = _txtCashDonationA;
				if (txtCashDonationA != null)
				{
					txtCashDonationA.TextChanged += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprEIagri
		{
			get
			{
				return _sprEIagri;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = sprEIagri_Enter;
				EventHandler value3 = sprEIagri_Leave;
				FarPoint.Win.Spread.AdvanceEventHandler value4 = sprEIagri_Advance;
				MouseEventHandler value5 = sprEIagri_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprEIagri;
				if (fpSpread != null)
				{
					((Control)fpSpread).Enter -= value2;
					((Control)fpSpread).Leave -= value3;
					fpSpread.Advance -= value4;
					((Control)fpSpread).MouseDown -= value5;
				}
				_sprEIagri = value;
				fpSpread = _sprEIagri;
				if (fpSpread != null)
				{
					((Control)fpSpread).Enter += value2;
					((Control)fpSpread).Leave += value3;
					fpSpread.Advance += value4;
					((Control)fpSpread).MouseDown += value5;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
		{
			get
			{
				return _sprEIagri_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprEIagri_Sheet1 = value;
			}
		}

		internal virtual Label Label188
		{
			get
			{
				return _Label188;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label188 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprEmtDTAA
		{
			get
			{
				return _sprEmtDTAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprEmtDTAA_Change;
				FarPoint.Win.Spread.AdvanceEventHandler value3 = sprEmtDTAA_Advance;
				MouseEventHandler value4 = sprEmtDTAA_MouseDown;
				FarPoint.Win.Spread.EditorNotifyEventHandler value5 = sprEmtDTAA_ComboCloseUp;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprEmtDTAA;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
					fpSpread.Advance -= value3;
					((Control)fpSpread).MouseDown -= value4;
					fpSpread.ComboCloseUp -= value5;
				}
				_sprEmtDTAA = value;
				fpSpread = _sprEmtDTAA;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
					fpSpread.Advance += value3;
					((Control)fpSpread).MouseDown += value4;
					fpSpread.ComboCloseUp += value5;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
		{
			get
			{
				return _sprEmtDTAA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprEmtDTAA_Sheet1 = value;
			}
		}

		internal virtual Label Label236
		{
			get
			{
				return _Label236;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label236 = value;
			}
		}

		internal virtual Label Label293
		{
			get
			{
				return _Label293;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label293 = value;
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

		internal virtual Label Label381
		{
			get
			{
				return _Label381;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label381 = value;
			}
		}

		internal virtual Label Label380
		{
			get
			{
				return _Label380;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label380 = value;
			}
		}

		internal virtual Label Label379
		{
			get
			{
				return _Label379;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label379 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC
		{
			get
			{
				return _sprSchAMTC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprSchAMTC_Change;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprSchAMTC;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
				}
				_sprSchAMTC = value;
				fpSpread = _sprSchAMTC;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC_Sheet1
		{
			get
			{
				return _sprSchAMTC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchAMTC_Sheet1 = value;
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

		internal virtual Label Label295
		{
			get
			{
				return _Label295;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label295 = value;
			}
		}

		internal virtual Label Label384
		{
			get
			{
				return _Label384;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label384 = value;
			}
		}

		internal virtual Label Label383
		{
			get
			{
				return _Label383;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label383 = value;
			}
		}

		internal virtual Label Label382
		{
			get
			{
				return _Label382;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label382 = value;
			}
		}

		internal virtual TextBox txtAMTJC
		{
			get
			{
				return _txtAMTJC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAMTJC_TextChanged;
				TextBox txtAMTJC = _txtAMTJC;
				if (txtAMTJC != null)
				{
					txtAMTJC.TextChanged -= value2;
				}
				_txtAMTJC = value;
				txtAMTJC = _txtAMTJC;
				if (txtAMTJC != null)
				{
					txtAMTJC.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtAMTTotAdj
		{
			get
			{
				return _txtAMTTotAdj;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAMTTotInc_TextChanged;
				TextBox txtAMTTotAdj = _txtAMTTotAdj;
				if (txtAMTTotAdj != null)
				{
					txtAMTTotAdj.TextChanged -= value2;
				}
				_txtAMTTotAdj = value;
				txtAMTTotAdj = _txtAMTTotAdj;
				if (txtAMTTotAdj != null)
				{
					txtAMTTotAdj.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtAMTAdj
		{
			get
			{
				return _txtAMTAdj;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAMTTotInc_TextChanged;
				TextBox txtAMTAdj = _txtAMTAdj;
				if (txtAMTAdj != null)
				{
					txtAMTAdj.TextChanged -= value2;
				}
				_txtAMTAdj = value;
				txtAMTAdj = _txtAMTAdj;
				if (txtAMTAdj != null)
				{
					txtAMTAdj.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtAMTTotInc
		{
			get
			{
				return _txtAMTTotInc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAMTTotInc_TextChanged;
				TextBox txtAMTTotInc = _txtAMTTotInc;
				if (txtAMTTotInc != null)
				{
					txtAMTTotInc.TextChanged -= value2;
				}
				_txtAMTTotInc = value;
				txtAMTTotInc = _txtAMTTotInc;
				if (txtAMTTotInc != null)
				{
					txtAMTTotInc.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label385
		{
			get
			{
				return _Label385;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label385 = value;
			}
		}

		internal virtual TextBox txtTI115JC
		{
			get
			{
				return _txtTI115JC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTI115JC = value;
			}
		}

		internal virtual TextBox txtdeemedTax
		{
			get
			{
				return _txtdeemedTax;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrossTaxLiability_TextChanged;
				TextBox txtdeemedTax = _txtdeemedTax;
				if (txtdeemedTax != null)
				{
					txtdeemedTax.TextChanged -= value2;
				}
				_txtdeemedTax = value;
				txtdeemedTax = _txtdeemedTax;
				if (txtdeemedTax != null)
				{
					txtdeemedTax.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label386
		{
			get
			{
				return _Label386;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label386 = value;
			}
		}

		internal virtual TextBox txtdeemedEducation
		{
			get
			{
				return _txtdeemedEducation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtdeemedEducation = value;
			}
		}

		internal virtual Label Label387
		{
			get
			{
				return _Label387;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label387 = value;
			}
		}

		internal virtual TextBox txtDeemedSurcharge
		{
			get
			{
				return _txtDeemedSurcharge;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtDeemedSurcharge_TextChanged;
				TextBox txtDeemedSurcharge = _txtDeemedSurcharge;
				if (txtDeemedSurcharge != null)
				{
					txtDeemedSurcharge.TextChanged -= value2;
				}
				_txtDeemedSurcharge = value;
				txtDeemedSurcharge = _txtDeemedSurcharge;
				if (txtDeemedSurcharge != null)
				{
					txtDeemedSurcharge.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label388
		{
			get
			{
				return _Label388;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label388 = value;
			}
		}

		internal virtual Label Label389
		{
			get
			{
				return _Label389;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label389 = value;
			}
		}

		internal virtual Label Label392
		{
			get
			{
				return _Label392;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label392 = value;
			}
		}

		internal virtual TextBox txtTaxPaid115JD
		{
			get
			{
				return _txtTaxPaid115JD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrossTaxPayable_TextChanged;
				TextBox txtTaxPaid115JD = _txtTaxPaid115JD;
				if (txtTaxPaid115JD != null)
				{
					txtTaxPaid115JD.TextChanged -= value2;
				}
				_txtTaxPaid115JD = value;
				txtTaxPaid115JD = _txtTaxPaid115JD;
				if (txtTaxPaid115JD != null)
				{
					txtTaxPaid115JD.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label391
		{
			get
			{
				return _Label391;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label391 = value;
			}
		}

		internal virtual TextBox txtGrossTaxPayable
		{
			get
			{
				return _txtGrossTaxPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrossTaxPayable_TextChanged;
				TextBox txtGrossTaxPayable = _txtGrossTaxPayable;
				if (txtGrossTaxPayable != null)
				{
					txtGrossTaxPayable.TextChanged -= value2;
				}
				_txtGrossTaxPayable = value;
				txtGrossTaxPayable = _txtGrossTaxPayable;
				if (txtGrossTaxPayable != null)
				{
					txtGrossTaxPayable.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label390
		{
			get
			{
				return _Label390;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label390 = value;
			}
		}

		internal virtual TextBox txtTaxPayable115JD
		{
			get
			{
				return _txtTaxPayable115JD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTaxPayable115JD_TextChanged;
				TextBox txtTaxPayable115JD = _txtTaxPayable115JD;
				if (txtTaxPayable115JD != null)
				{
					txtTaxPayable115JD.TextChanged -= value2;
				}
				_txtTaxPayable115JD = value;
				txtTaxPayable115JD = _txtTaxPayable115JD;
				if (txtTaxPayable115JD != null)
				{
					txtTaxPayable115JD.TextChanged += value2;
				}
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
	}
}
