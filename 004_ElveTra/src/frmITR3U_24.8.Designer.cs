using FarPoint.Win.Spread;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3U_24 : Form
	{
		internal virtual FpSpread sprSchUD
		{
			get
			{
				return _sprSchUD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprSchUD_Change;
				FarPoint.Win.Spread.AdvanceEventHandler value3 = sprSchUD_Advance;
				MouseEventHandler value4 = sprSchUD_MouseDown;
				FpSpread fpSpread = _sprSchUD;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
					fpSpread.Advance -= value3;
					((Control)fpSpread).MouseDown -= value4;
				}
				_sprSchUD = value;
				fpSpread = _sprSchUD;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
					fpSpread.Advance += value3;
					((Control)fpSpread).MouseDown += value4;
				}
			}
		}

		internal virtual SheetView sprSchUD_Sheet1
		{
			get
			{
				return _sprSchUD_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchUD_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprSetoffBfLosses
		{
			get
			{
				return _sprSetoffBfLosses;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprSetoffBfLosses_Change;
				FpSpread fpSpread = _sprSetoffBfLosses;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
				}
				_sprSetoffBfLosses = value;
				fpSpread = _sprSetoffBfLosses;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
				}
			}
		}

		internal virtual SheetView sprSetoffBfLosses_Sheet1
		{
			get
			{
				return _sprSetoffBfLosses_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSetoffBfLosses_Sheet1 = value;
			}
		}

		internal virtual TextBox txtUD5
		{
			get
			{
				return _txtUD5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUD5 = value;
			}
		}

		internal virtual TextBox txtUD6
		{
			get
			{
				return _txtUD6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUD6 = value;
			}
		}

		internal virtual TextBox txtUD4
		{
			get
			{
				return _txtUD4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUD4 = value;
			}
		}

		internal virtual TextBox txtUD3
		{
			get
			{
				return _txtUD3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUD3 = value;
			}
		}

		internal virtual TextBox txtUD2
		{
			get
			{
				return _txtUD2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUD2 = value;
			}
		}

		internal virtual TextBox txtUD1
		{
			get
			{
				return _txtUD1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUD1 = value;
			}
		}

		internal virtual Label Label174
		{
			get
			{
				return _Label174;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label174 = value;
			}
		}

		internal virtual FpSpread sprPLAccount
		{
			get
			{
				return _sprPLAccount;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprPLAccount_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprPLAccount_ButtonClicked;
				FpSpread fpSpread = _sprPLAccount;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
					fpSpread.ButtonClicked -= value3;
				}
				_sprPLAccount = value;
				fpSpread = _sprPLAccount;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
					fpSpread.ButtonClicked += value3;
				}
			}
		}

		internal virtual TextBox txtDeduction10A
		{
			get
			{
				return _txtDeduction10A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrossTotalIncome_TextChanged;
				TextBox txtDeduction10A = _txtDeduction10A;
				if (txtDeduction10A != null)
				{
					txtDeduction10A.TextChanged -= value2;
				}
				_txtDeduction10A = value;
				txtDeduction10A = _txtDeduction10A;
				if (txtDeduction10A != null)
				{
					txtDeduction10A.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtDeductionChapVIA
		{
			get
			{
				return _txtDeductionChapVIA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrossTotalIncome_TextChanged;
				EventHandler value3 = txtDeductionChapVIA_TextChanged;
				TextBox txtDeductionChapVIA = _txtDeductionChapVIA;
				if (txtDeductionChapVIA != null)
				{
					txtDeductionChapVIA.TextChanged -= value2;
					txtDeductionChapVIA.TextChanged -= value3;
				}
				_txtDeductionChapVIA = value;
				txtDeductionChapVIA = _txtDeductionChapVIA;
				if (txtDeductionChapVIA != null)
				{
					txtDeductionChapVIA.TextChanged += value2;
					txtDeductionChapVIA.TextChanged += value3;
				}
			}
		}

		internal virtual TextBox txtDeductVIAII
		{
			get
			{
				return _txtDeductVIAII;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtDeductVIAI_TextChanged;
				TextBox txtDeductVIAII = _txtDeductVIAII;
				if (txtDeductVIAII != null)
				{
					txtDeductVIAII.TextChanged -= value2;
				}
				_txtDeductVIAII = value;
				txtDeductVIAII = _txtDeductVIAII;
				if (txtDeductVIAII != null)
				{
					txtDeductVIAII.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtDeductVIAI
		{
			get
			{
				return _txtDeductVIAI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtDeductVIAI_TextChanged;
				TextBox txtDeductVIAI = _txtDeductVIAI;
				if (txtDeductVIAI != null)
				{
					txtDeductVIAI.TextChanged -= value2;
				}
				_txtDeductVIAI = value;
				txtDeductVIAI = _txtDeductVIAI;
				if (txtDeductVIAI != null)
				{
					txtDeductVIAI.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtBusinessIncome
		{
			get
			{
				return _txtBusinessIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSalIncome_TextChanged;
				TextBox txtBusinessIncome = _txtBusinessIncome;
				if (txtBusinessIncome != null)
				{
					txtBusinessIncome.TextChanged -= value2;
				}
				_txtBusinessIncome = value;
				txtBusinessIncome = _txtBusinessIncome;
				if (txtBusinessIncome != null)
				{
					txtBusinessIncome.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label178
		{
			get
			{
				return _Label178;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label178 = value;
			}
		}

		internal virtual TextBox txtPFFromSpecifiedBusiness
		{
			get
			{
				return _txtPFFromSpecifiedBusiness;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPGFromBusiness_TextChanged;
				TextBox txtPFFromSpecifiedBusiness = _txtPFFromSpecifiedBusiness;
				if (txtPFFromSpecifiedBusiness != null)
				{
					txtPFFromSpecifiedBusiness.TextChanged -= value2;
				}
				_txtPFFromSpecifiedBusiness = value;
				txtPFFromSpecifiedBusiness = _txtPFFromSpecifiedBusiness;
				if (txtPFFromSpecifiedBusiness != null)
				{
					txtPFFromSpecifiedBusiness.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtPFFromSpeculativeBusiness
		{
			get
			{
				return _txtPFFromSpeculativeBusiness;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPGFromBusiness_TextChanged;
				TextBox txtPFFromSpeculativeBusiness = _txtPFFromSpeculativeBusiness;
				if (txtPFFromSpeculativeBusiness != null)
				{
					txtPFFromSpeculativeBusiness.TextChanged -= value2;
				}
				_txtPFFromSpeculativeBusiness = value;
				txtPFFromSpeculativeBusiness = _txtPFFromSpeculativeBusiness;
				if (txtPFFromSpeculativeBusiness != null)
				{
					txtPFFromSpeculativeBusiness.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtPGFromBusiness
		{
			get
			{
				return _txtPGFromBusiness;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtPGFromBusiness_TextChanged;
				TextBox txtPGFromBusiness = _txtPGFromBusiness;
				if (txtPGFromBusiness != null)
				{
					txtPGFromBusiness.TextChanged -= value2;
				}
				_txtPGFromBusiness = value;
				txtPGFromBusiness = _txtPGFromBusiness;
				if (txtPGFromBusiness != null)
				{
					txtPGFromBusiness.TextChanged += value2;
				}
			}
		}

		internal virtual TabPage TabPage8
		{
			get
			{
				return _TabPage8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage8 = value;
			}
		}

		internal virtual FpSpread sprSchBP
		{
			get
			{
				return _sprSchBP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprSchBP_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprSchBP_ButtonClicked;
				FpSpread fpSpread = _sprSchBP;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
					fpSpread.ButtonClicked -= value3;
				}
				_sprSchBP = value;
				fpSpread = _sprSchBP;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
					fpSpread.ButtonClicked += value3;
				}
			}
		}

		internal virtual SheetView sprSchBP_Sheet1
		{
			get
			{
				return _sprSchBP_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchBP_Sheet1 = value;
			}
		}

		internal virtual Label Label179
		{
			get
			{
				return _Label179;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label179 = value;
			}
		}

		internal virtual FpSpread sprBPSetOff
		{
			get
			{
				return _sprBPSetOff;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprBPSetOff = value;
			}
		}

		internal virtual SheetView sprBPSetOff_Sheet1
		{
			get
			{
				return _sprBPSetOff_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprBPSetOff_Sheet1 = value;
			}
		}

		internal virtual TextBox txtNetTotalFromBP
		{
			get
			{
				return _txtNetTotalFromBP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtNetTotalFromBP = value;
			}
		}

		internal virtual Label Label270
		{
			get
			{
				return _Label270;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label270 = value;
			}
		}

		internal virtual FpSpread sprDPM
		{
			get
			{
				return _sprDPM;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprDPM_Change;
				FpSpread fpSpread = _sprDPM;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
				}
				_sprDPM = value;
				fpSpread = _sprDPM;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
				}
			}
		}

		internal virtual SheetView sprDPM_Sheet1
		{
			get
			{
				return _sprDPM_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDPM_Sheet1 = value;
			}
		}

		internal virtual Label Label167
		{
			get
			{
				return _Label167;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label167 = value;
			}
		}

		internal virtual Label Label168
		{
			get
			{
				return _Label168;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label168 = value;
			}
		}

		internal virtual FpSpread sprDOA
		{
			get
			{
				return _sprDOA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprDOA_Change;
				FpSpread fpSpread = _sprDOA;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
				}
				_sprDOA = value;
				fpSpread = _sprDOA;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
				}
			}
		}

		internal virtual SheetView sprDOA_Sheet1
		{
			get
			{
				return _sprDOA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDOA_Sheet1 = value;
			}
		}

		internal virtual TabPage TabPage17
		{
			get
			{
				return _TabPage17;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage17 = value;
			}
		}

		internal virtual Label Label169
		{
			get
			{
				return _Label169;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label169 = value;
			}
		}

		internal virtual FpSpread sprDEP
		{
			get
			{
				return _sprDEP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprDEP_Change;
				FpSpread fpSpread = _sprDEP;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
				}
				_sprDEP = value;
				fpSpread = _sprDEP;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
				}
			}
		}

		internal virtual SheetView sprDEP_Sheet1
		{
			get
			{
				return _sprDEP_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDEP_Sheet1 = value;
			}
		}

		internal virtual Label Label170
		{
			get
			{
				return _Label170;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label170 = value;
			}
		}

		internal virtual FpSpread sprDCG
		{
			get
			{
				return _sprDCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDCG = value;
			}
		}

		internal virtual SheetView sprDCG_Sheet1
		{
			get
			{
				return _sprDCG_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDCG_Sheet1 = value;
			}
		}

		internal virtual Label Label271
		{
			get
			{
				return _Label271;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label271 = value;
			}
		}

		internal virtual FpSpread sprDeduction35
		{
			get
			{
				return _sprDeduction35;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduction35 = value;
			}
		}

		internal virtual SheetView sprDeduction35_Sheet1
		{
			get
			{
				return _sprDeduction35_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduction35_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprLTCG
		{
			get
			{
				return _sprLTCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprLTCG_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprLTCG_ButtonClicked;
				EventHandler value4 = sprLTCG_MouseEnter;
				FpSpread fpSpread = _sprLTCG;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
					fpSpread.ButtonClicked -= value3;
					((Control)fpSpread).MouseEnter -= value4;
				}
				_sprLTCG = value;
				fpSpread = _sprLTCG;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
					fpSpread.ButtonClicked += value3;
					((Control)fpSpread).MouseEnter += value4;
				}
			}
		}

		internal virtual SheetView sprLTCG_Sheet1
		{
			get
			{
				return _sprLTCG_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprLTCG_Sheet1 = value;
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
	}
}
