using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;

namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{
		internal virtual FarPoint.Win.Spread.SheetView sprSchKPartB_Sheet1
		{
			get => _sprSchKPartB_Sheet1;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _sprSchKPartB_Sheet1 = value;
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprSchKPartC
		{
			get => _sprSchKPartC;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj = sprSchKPartC_Advance;
				FarPoint.Win.Spread.ChangeEventHandler obj2 = sprSchKPartC_Change;
				MouseEventHandler obj3 = sprSchKPartC_MouseDown;
				EventHandler obj4 = sprSchKPartC_Enter;
				EventHandler obj5 = sprSchKPartC_Leave;
				FarPoint.Win.Spread.FpSpread spread = _sprSchKPartC;
				if (spread != null)
				{
					spread.Advance -= obj;
					spread.Change -= obj2;
					((Control)spread).MouseDown -= obj3;
					((Control)spread).Enter -= obj4;
					((Control)spread).Leave -= obj5;
				}
				_sprSchKPartC = value;
				spread = _sprSchKPartC;
				if (spread != null)
				{
					spread.Advance += obj;
					spread.Change += obj2;
					((Control)spread).MouseDown += obj3;
					((Control)spread).Enter += obj4;
					((Control)spread).Leave += obj5;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchKPartC_Sheet1
		{
			get => _sprSchKPartC_Sheet1;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _sprSchKPartC_Sheet1 = value;
		}

		internal virtual System.Windows.Forms.Label Label514
		{
			get => _Label514;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label514 = value;
		}

		internal virtual System.Windows.Forms.TextBox txtSchKPartC2
		{
			get => _txtSchKPartC2;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _txtSchKPartC2 = value;
		}

		internal virtual System.Windows.Forms.TextBox txtSchKPartC1
		{
			get => _txtSchKPartC1;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _txtSchKPartC1 = value;
		}

		internal virtual System.Windows.Forms.TextBox txtSchKPartC
		{
			get => _txtSchKPartC;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _txtSchKPartC = value;
		}

		internal virtual System.Windows.Forms.TextBox txtSchKPartD2
		{
			get => _txtSchKPartD2;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _txtSchKPartD2 = value;
		}

		internal virtual System.Windows.Forms.TextBox txtSchKPartD1
		{
			get => _txtSchKPartD1;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _txtSchKPartD1 = value;
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprSchKPartD
		{
			get => _sprSchKPartD;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj = sprSchKPartD_Advance;
				FarPoint.Win.Spread.ChangeEventHandler obj2 = sprSchKPartD_Change;
				MouseEventHandler obj3 = sprSchKPartD_MouseDown;
				FarPoint.Win.Spread.FpSpread spread = _sprSchKPartD;
				if (spread != null)
				{
					spread.Advance -= obj;
					spread.Change -= obj2;
					((Control)spread).MouseDown -= obj3;
				}
				_sprSchKPartD = value;
				spread = _sprSchKPartD;
				if (spread != null)
				{
					spread.Advance += obj;
					spread.Change += obj2;
					((Control)spread).MouseDown += obj3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchKPartD_Sheet1
		{
			get => _sprSchKPartD_Sheet1;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _sprSchKPartD_Sheet1 = value;
		}

		internal virtual System.Windows.Forms.Label Label515
		{
			get => _Label515;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label515 = value;
		}

		internal virtual System.Windows.Forms.TextBox txtSchKPartE2
		{
			get => _txtSchKPartE2;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _txtSchKPartE2 = value;
		}

		internal virtual System.Windows.Forms.TextBox txtSchKPartE1
		{
			get => _txtSchKPartE1;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _txtSchKPartE1 = value;
		}

		internal virtual System.Windows.Forms.TextBox txtSchKPartE
		{
			get => _txtSchKPartE;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _txtSchKPartE = value;
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprSchKPartE
		{
			get => _sprSchKPartE;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj = sprSchKPartE_Advance;
				FarPoint.Win.Spread.ChangeEventHandler obj2 = sprSchKPartE_Change;
				MouseEventHandler obj3 = sprSchKPartE_MouseDown;
				FarPoint.Win.Spread.FpSpread spread = _sprSchKPartE;
				if (spread != null)
				{
					spread.Advance -= obj;
					spread.Change -= obj2;
					((Control)spread).MouseDown -= obj3;
				}
				_sprSchKPartE = value;
				spread = _sprSchKPartE;
				if (spread != null)
				{
					spread.Advance += obj;
					spread.Change += obj2;
					((Control)spread).MouseDown += obj3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchKPartE_Sheet1
		{
			get => _sprSchKPartE_Sheet1;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _sprSchKPartE_Sheet1 = value;
		}

		internal virtual System.Windows.Forms.Label Label516
		{
			get => _Label516;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label516 = value;
		}

		internal virtual FarPoint.Win.Spread.SheetView sprAmtAccumulatedDetail_Sheet1
		{
			get => _sprAmtAccumulatedDetail_Sheet1;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _sprAmtAccumulatedDetail_Sheet1 = value;
		}

		internal virtual System.Windows.Forms.Label Label47
		{
			get => _Label47;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label47 = value;
		}

		internal virtual System.Windows.Forms.MaskedTextBox mskDate
		{
			get => _mskDate;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _mskDate = value;
		}

		internal virtual System.Windows.Forms.Label Label51
		{
			get => _Label51;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label51 = value;
		}

		internal virtual System.Windows.Forms.Label Label67
		{
			get => _Label67;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label67 = value;
		}

		internal virtual System.Windows.Forms.TextBox txtVerfPlace
		{
			get => _txtVerfPlace;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _txtVerfPlace = value;
		}

		internal virtual System.Windows.Forms.Label txtPlace
		{
			get => _txtPlace;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _txtPlace = value;
		}

		internal virtual System.Windows.Forms.TextBox txtVerfPAN
		{
			get => _txtVerfPAN;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _txtVerfPAN = value;
		}

		internal virtual System.Windows.Forms.Label Label70
		{
			get => _Label70;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label70 = value;
		}

		internal virtual System.Windows.Forms.TextBox txtFatherName
		{
			get => _txtFatherName;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _txtFatherName = value;
		}

		internal virtual System.Windows.Forms.Label Label71
		{
			get => _Label71;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label71 = value;
		}

		internal virtual System.Windows.Forms.TextBox txtFullName
		{
			get => _txtFullName;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _txtFullName = value;
		}

		internal virtual System.Windows.Forms.Label Label72
		{
			get => _Label72;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label72 = value;
		}
		
		internal virtual System.Windows.Forms.TextBox txtCurrentYearLoss
		{
			get => _txtCurrentYearLoss;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtIncChargbleTotal_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtCurrentYearLoss;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtCurrentYearLoss = value;
				obj2 = _txtCurrentYearLoss;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtIncChrgbleUS13A
		{
			get => _txtIncChrgbleUS13A;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtt2TotIncNotPart7And11Abv_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtIncChrgbleUS13A;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtIncChrgbleUS13A = value;
				obj2 = _txtIncChrgbleUS13A;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtIncChagbleUS113
		{
			get => _txtIncChagbleUS113;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtGrossIncome_TextChanged;
				EventHandler obj2 = txtt2TotIncNotPart7And11Abv_TextChanged;
				System.Windows.Forms.TextBox obj3 = _txtIncChagbleUS113;
				if (obj3 != null)
				{
					obj3.TextChanged -= obj;
					obj3.TextChanged -= obj2;
				}
				_txtIncChagbleUS113 = value;
				obj3 = _txtIncChagbleUS113;
				if (obj3 != null)
				{
					obj3.TextChanged += obj;
					obj3.TextChanged += obj2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtExmptIncomeUS1023C
		{
			get => _txtExmptIncomeUS1023C;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtGrossIncome_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtExmptIncomeUS1023C;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtExmptIncomeUS1023C = value;
				obj2 = _txtExmptIncomeUS1023C;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtExmpIncomeUS1021
		{
			get => _txtExmpIncomeUS1021;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtGrossIncome_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtExmpIncomeUS1021;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtExmpIncomeUS1021 = value;
				obj2 = _txtExmpIncomeUS1021;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtIncCharge115BBI
		{
			get => _txtIncCharge115BBI;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtGrossTotalIncome_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtIncCharge115BBI;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtIncCharge115BBI = value;
				obj2 = _txtIncCharge115BBI;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAnonymousDonations
		{
			get => _txtAnonymousDonations;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtGrossTotalIncome_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtAnonymousDonations;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtAnonymousDonations = value;
				obj2 = _txtAnonymousDonations;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtNetAgriculturalIncome
		{
			get => _txtNetAgriculturalIncome;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtt2GrossTotalIncome_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtNetAgriculturalIncome;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtNetAgriculturalIncome = value;
				obj2 = _txtNetAgriculturalIncome;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSpecialRateIncome
		{
			get => _txtSpecialRateIncome;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtGrossTotalIncome_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtSpecialRateIncome;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtSpecialRateIncome = value;
				obj2 = _txtSpecialRateIncome;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label387
		{
			get => _Label387;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label387 = value;
		}

		internal virtual System.Windows.Forms.Label Label388
		{
			get => _Label388;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label388 = value;
		}

		internal virtual System.Windows.Forms.Label Label390
		{
			get => _Label390;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label390 = value;
		}

		internal virtual System.Windows.Forms.Label Label391
		{
			get => _Label391;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label391 = value;
		}
		
		internal virtual System.Windows.Forms.TextBox txtTotalCapGain
		{
			get => _txtTotalCapGain;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtPartB1CGe_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtTotalCapGain;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtTotalCapGain = value;
				obj2 = _txtTotalCapGain;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtLongTerm
		{
			get => _txtLongTerm;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtLongTerm_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtLongTerm;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtLongTerm = value;
				obj2 = _txtLongTerm;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtShortTerm
		{
			get => _txtShortTerm;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtShortTerm_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtShortTerm;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtShortTerm = value;
				obj2 = _txtShortTerm;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtProfitGains
		{
			get => _txtProfitGains;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtHPIncome_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtProfitGains;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtProfitGains = value;
				obj2 = _txtProfitGains;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label379
		{
			get => _Label379;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label379 = value;
		}

		internal virtual System.Windows.Forms.Label Label383
		{
			get => _Label383;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label383 = value;
		}
		
		internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
		{
			get => _txtGrossTotalIncome;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtGrossTotalIncome_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtGrossTotalIncome;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtGrossTotalIncome = value;
				obj2 = _txtGrossTotalIncome;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label384
		{
			get => _Label384;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label384 = value;
		}
		
		internal virtual System.Windows.Forms.TextBox txtIncChargbleTotal
		{
			get => _txtIncChargbleTotal;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtIncChargbleTotal_TextChanged;
				System.Windows.Forms.TextBox obj2 = _txtIncChargbleTotal;
				if (obj2 != null)
				{
					obj2.TextChanged -= obj;
				}
				_txtIncChargbleTotal = value;
				obj2 = _txtIncChargbleTotal;
				if (obj2 != null)
				{
					obj2.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label372
		{
			get => _Label372;

			[MethodImpl(MethodImplOptions.Synchronized)]
			set => _Label372 = value;
		}
	}
}
