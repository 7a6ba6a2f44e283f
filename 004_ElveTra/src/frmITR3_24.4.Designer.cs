using System;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR3_24 : System.Windows.Forms.Form
	{
		private FarPoint.Win.Spread.FpSpread _sprSchUD;

		internal virtual FarPoint.Win.Spread.FpSpread sprSchUD
		{
			get
			{
				return _sprSchUD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler __sprSchUD_Change = sprSchUD_Change;
				FarPoint.Win.Spread.AdvanceEventHandler __sprSchUD_Advance = sprSchUD_Advance;
				System.Windows.Forms.MouseEventHandler __sprSchUD_MouseDown = sprSchUD_MouseDown;
				if (_sprSchUD != null)
				{
				_sprSchUD.Change -= __sprSchUD_Change;
				_sprSchUD.Advance -= __sprSchUD_Advance;
				_sprSchUD.MouseDown -= __sprSchUD_MouseDown;
				}
				_sprSchUD = value;
				if (_sprSchUD != null)
				{
				_sprSchUD.Change += __sprSchUD_Change;
				_sprSchUD.Advance += __sprSchUD_Advance;
				_sprSchUD.MouseDown += __sprSchUD_MouseDown;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprSchUD_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprSchUD_Sheet1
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

		private FarPoint.Win.Spread.FpSpread _sprSetoffBfLosses;

		internal virtual FarPoint.Win.Spread.FpSpread sprSetoffBfLosses
		{
			get
			{
				return _sprSetoffBfLosses;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler __sprSetoffBfLosses_Change = sprSetoffBfLosses_Change;
				if (_sprSetoffBfLosses != null)
				{
				_sprSetoffBfLosses.Change -= __sprSetoffBfLosses_Change;
				}
				_sprSetoffBfLosses = value;
				if (_sprSetoffBfLosses != null)
				{
				_sprSetoffBfLosses.Change += __sprSetoffBfLosses_Change;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprSetoffBfLosses_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1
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

		private System.Windows.Forms.TextBox _txtUD5;

		internal virtual System.Windows.Forms.TextBox txtUD5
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

		private System.Windows.Forms.TextBox _txtUD6;

		internal virtual System.Windows.Forms.TextBox txtUD6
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

		private System.Windows.Forms.TextBox _txtUD4;

		internal virtual System.Windows.Forms.TextBox txtUD4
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

		private System.Windows.Forms.TextBox _txtUD3;

		internal virtual System.Windows.Forms.TextBox txtUD3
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

		private System.Windows.Forms.TextBox _txtUD2;

		internal virtual System.Windows.Forms.TextBox txtUD2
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

		private System.Windows.Forms.TextBox _txtUD1;

		internal virtual System.Windows.Forms.TextBox txtUD1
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

		private System.Windows.Forms.Label _Label174;

		internal virtual System.Windows.Forms.Label Label174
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

		private FarPoint.Win.Spread.FpSpread _sprPLAccount;

		internal virtual FarPoint.Win.Spread.FpSpread sprPLAccount
		{
			get
			{
				return _sprPLAccount;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler __sprPLAccount_Change = sprPLAccount_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler __sprPLAccount_ButtonClicked = sprPLAccount_ButtonClicked;
				if (_sprPLAccount != null)
				{
				_sprPLAccount.Change -= __sprPLAccount_Change;
				_sprPLAccount.ButtonClicked -= __sprPLAccount_ButtonClicked;
				}
				_sprPLAccount = value;
				if (_sprPLAccount != null)
				{
				_sprPLAccount.Change += __sprPLAccount_Change;
				_sprPLAccount.ButtonClicked += __sprPLAccount_ButtonClicked;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtDeduction10A;

		internal virtual System.Windows.Forms.TextBox txtDeduction10A
		{
			get
			{
				return _txtDeduction10A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler __txtDeduction10A_TextChanged = txtGrossTotalIncome_TextChanged;
				if (_txtDeduction10A != null)
				{
				_txtDeduction10A.TextChanged -= __txtDeduction10A_TextChanged;
				}
				_txtDeduction10A = value;
				if (_txtDeduction10A != null)
				{
				_txtDeduction10A.TextChanged += __txtDeduction10A_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtDeductionChapVIA;

		internal virtual System.Windows.Forms.TextBox txtDeductionChapVIA
		{
			get
			{
				return _txtDeductionChapVIA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler __txtDeductionChapVIA_TextChanged = txtGrossTotalIncome_TextChanged;
				EventHandler __txtDeductionChapVIA_TextChanged1 = txtDeductionChapVIA_TextChanged;
				if (_txtDeductionChapVIA != null)
				{
				_txtDeductionChapVIA.TextChanged -= __txtDeductionChapVIA_TextChanged;
				_txtDeductionChapVIA.TextChanged -= __txtDeductionChapVIA_TextChanged1;
				}
				_txtDeductionChapVIA = value;
				if (_txtDeductionChapVIA != null)
				{
				_txtDeductionChapVIA.TextChanged += __txtDeductionChapVIA_TextChanged;
				_txtDeductionChapVIA.TextChanged += __txtDeductionChapVIA_TextChanged1;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtDeductVIAII;

		internal virtual System.Windows.Forms.TextBox txtDeductVIAII
		{
			get
			{
				return _txtDeductVIAII;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler __txtDeductVIAII_TextChanged = txtDeductVIAI_TextChanged;
				if (_txtDeductVIAII != null)
				{
				_txtDeductVIAII.TextChanged -= __txtDeductVIAII_TextChanged;
				}
				_txtDeductVIAII = value;
				if (_txtDeductVIAII != null)
				{
				_txtDeductVIAII.TextChanged += __txtDeductVIAII_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtDeductVIAI;

		internal virtual System.Windows.Forms.TextBox txtDeductVIAI
		{
			get
			{
				return _txtDeductVIAI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler __txtDeductVIAI_TextChanged = txtDeductVIAI_TextChanged;
				if (_txtDeductVIAI != null)
				{
				_txtDeductVIAI.TextChanged -= __txtDeductVIAI_TextChanged;
				}
				_txtDeductVIAI = value;
				if (_txtDeductVIAI != null)
				{
				_txtDeductVIAI.TextChanged += __txtDeductVIAI_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtBusinessIncome;

		internal virtual System.Windows.Forms.TextBox txtBusinessIncome
		{
			get
			{
				return _txtBusinessIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler __txtBusinessIncome_TextChanged = txtSalIncome_TextChanged;
				if (_txtBusinessIncome != null)
				{
				_txtBusinessIncome.TextChanged -= __txtBusinessIncome_TextChanged;
				}
				_txtBusinessIncome = value;
				if (_txtBusinessIncome != null)
				{
				_txtBusinessIncome.TextChanged += __txtBusinessIncome_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label178;

		internal virtual System.Windows.Forms.Label Label178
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

		private System.Windows.Forms.TextBox _txtPFFromSpecifiedBusiness;

		internal virtual System.Windows.Forms.TextBox txtPFFromSpecifiedBusiness
		{
			get
			{
				return _txtPFFromSpecifiedBusiness;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler __txtPFFromSpecifiedBusiness_TextChanged = txtPGFromBusiness_TextChanged;
				if (_txtPFFromSpecifiedBusiness != null)
				{
				_txtPFFromSpecifiedBusiness.TextChanged -= __txtPFFromSpecifiedBusiness_TextChanged;
				}
				_txtPFFromSpecifiedBusiness = value;
				if (_txtPFFromSpecifiedBusiness != null)
				{
				_txtPFFromSpecifiedBusiness.TextChanged += __txtPFFromSpecifiedBusiness_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtPFFromSpeculativeBusiness;

		internal virtual System.Windows.Forms.TextBox txtPFFromSpeculativeBusiness
		{
			get
			{
				return _txtPFFromSpeculativeBusiness;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler __txtPFFromSpeculativeBusiness_TextChanged = txtPGFromBusiness_TextChanged;
				if (_txtPFFromSpeculativeBusiness != null)
				{
				_txtPFFromSpeculativeBusiness.TextChanged -= __txtPFFromSpeculativeBusiness_TextChanged;
				}
				_txtPFFromSpeculativeBusiness = value;
				if (_txtPFFromSpeculativeBusiness != null)
				{
				_txtPFFromSpeculativeBusiness.TextChanged += __txtPFFromSpeculativeBusiness_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtPGFromBusiness;

		internal virtual System.Windows.Forms.TextBox txtPGFromBusiness
		{
			get
			{
				return _txtPGFromBusiness;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler __txtPGFromBusiness_TextChanged = txtPGFromBusiness_TextChanged;
				if (_txtPGFromBusiness != null)
				{
				_txtPGFromBusiness.TextChanged -= __txtPGFromBusiness_TextChanged;
				}
				_txtPGFromBusiness = value;
				if (_txtPGFromBusiness != null)
				{
				_txtPGFromBusiness.TextChanged += __txtPGFromBusiness_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TabPage _TabPage8;

		internal virtual System.Windows.Forms.TabPage TabPage8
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

		private FarPoint.Win.Spread.FpSpread _sprSchBP;

		internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
		{
			get
			{
				return _sprSchBP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler __sprSchBP_Change = sprSchBP_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler __sprSchBP_ButtonClicked = sprSchBP_ButtonClicked;
				if (_sprSchBP != null)
				{
				_sprSchBP.Change -= __sprSchBP_Change;
				_sprSchBP.ButtonClicked -= __sprSchBP_ButtonClicked;
				}
				_sprSchBP = value;
				if (_sprSchBP != null)
				{
				_sprSchBP.Change += __sprSchBP_Change;
				_sprSchBP.ButtonClicked += __sprSchBP_ButtonClicked;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprSchBP_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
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

		private System.Windows.Forms.Label _Label179;

		internal virtual System.Windows.Forms.Label Label179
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

		private FarPoint.Win.Spread.FpSpread _sprBPSetOff;

		internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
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

		private FarPoint.Win.Spread.SheetView _sprBPSetOff_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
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

		private System.Windows.Forms.TextBox _txtNetTotalFromBP;

		internal virtual System.Windows.Forms.TextBox txtNetTotalFromBP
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

		private System.Windows.Forms.Label _Label270;

		internal virtual System.Windows.Forms.Label Label270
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

		private FarPoint.Win.Spread.FpSpread _sprDPM;

		internal virtual FarPoint.Win.Spread.FpSpread sprDPM
		{
			get
			{
				return _sprDPM;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler __sprDPM_Change = sprDPM_Change;
				if (_sprDPM != null)
				{
				_sprDPM.Change -= __sprDPM_Change;
				}
				_sprDPM = value;
				if (_sprDPM != null)
				{
				_sprDPM.Change += __sprDPM_Change;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprDPM_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprDPM_Sheet1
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

		private System.Windows.Forms.Label _Label167;

		internal virtual System.Windows.Forms.Label Label167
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

		private System.Windows.Forms.Label _Label168;

		internal virtual System.Windows.Forms.Label Label168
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

		private FarPoint.Win.Spread.FpSpread _sprDOA;

		internal virtual FarPoint.Win.Spread.FpSpread sprDOA
		{
			get
			{
				return _sprDOA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler __sprDOA_Change = sprDOA_Change;
				if (_sprDOA != null)
				{
				_sprDOA.Change -= __sprDOA_Change;
				}
				_sprDOA = value;
				if (_sprDOA != null)
				{
				_sprDOA.Change += __sprDOA_Change;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprDOA_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprDOA_Sheet1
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

		private System.Windows.Forms.TabPage _TabPage17;

		internal virtual System.Windows.Forms.TabPage TabPage17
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

		private System.Windows.Forms.Label _Label169;

		internal virtual System.Windows.Forms.Label Label169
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

		private FarPoint.Win.Spread.FpSpread _sprDEP;

		internal virtual FarPoint.Win.Spread.FpSpread sprDEP
		{
			get
			{
				return _sprDEP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler __sprDEP_Change = sprDEP_Change;
				if (_sprDEP != null)
				{
				_sprDEP.Change -= __sprDEP_Change;
				}
				_sprDEP = value;
				if (_sprDEP != null)
				{
				_sprDEP.Change += __sprDEP_Change;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprDEP_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprDEP_Sheet1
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

		private System.Windows.Forms.Label _Label170;

		internal virtual System.Windows.Forms.Label Label170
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

		private FarPoint.Win.Spread.FpSpread _sprDCG;

		internal virtual FarPoint.Win.Spread.FpSpread sprDCG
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

		private FarPoint.Win.Spread.SheetView _sprDCG_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprDCG_Sheet1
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

		private System.Windows.Forms.Label _Label271;

		internal virtual System.Windows.Forms.Label Label271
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

		private FarPoint.Win.Spread.FpSpread _sprDeduction35;

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduction35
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

		private FarPoint.Win.Spread.SheetView _sprDeduction35_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1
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

		private FarPoint.Win.Spread.FpSpread _sprLTCG;

		internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
		{
			get
			{
				return _sprLTCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler __sprLTCG_Change = sprLTCG_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler __sprLTCG_ButtonClicked = sprLTCG_ButtonClicked;
				EventHandler __sprLTCG_MouseEnter = sprLTCG_MouseEnter;
				if (_sprLTCG != null)
				{
				_sprLTCG.Change -= __sprLTCG_Change;
				_sprLTCG.ButtonClicked -= __sprLTCG_ButtonClicked;
				_sprLTCG.MouseEnter -= __sprLTCG_MouseEnter;
				}
				_sprLTCG = value;
				if (_sprLTCG != null)
				{
				_sprLTCG.Change += __sprLTCG_Change;
				_sprLTCG.ButtonClicked += __sprLTCG_ButtonClicked;
				_sprLTCG.MouseEnter += __sprLTCG_MouseEnter;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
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

		private System.Windows.Forms.TextBox _txtTaxPayable115JD;

		internal virtual System.Windows.Forms.TextBox txtTaxPayable115JD
		{
			get
			{
				return _txtTaxPayable115JD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler __txtTaxPayable115JD_TextChanged = txtTaxPayable115JD_TextChanged;
				if (_txtTaxPayable115JD != null)
				{
				_txtTaxPayable115JD.TextChanged -= __txtTaxPayable115JD_TextChanged;
				}
				_txtTaxPayable115JD = value;
				if (_txtTaxPayable115JD != null)
				{
				_txtTaxPayable115JD.TextChanged += __txtTaxPayable115JD_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label80;

		internal virtual System.Windows.Forms.Label Label80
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

		private System.Windows.Forms.TextBox _txtTaxPaid115JD;

		internal virtual System.Windows.Forms.TextBox txtTaxPaid115JD
		{
			get
			{
				return _txtTaxPaid115JD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler __txtTaxPaid115JD_TextChanged = txtGrossTaxPayable_TextChanged;
				if (_txtTaxPaid115JD != null)
				{
				_txtTaxPaid115JD.TextChanged -= __txtTaxPaid115JD_TextChanged;
				}
				_txtTaxPaid115JD = value;
				if (_txtTaxPaid115JD != null)
				{
				_txtTaxPaid115JD.TextChanged += __txtTaxPaid115JD_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label81;

		internal virtual System.Windows.Forms.Label Label81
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

		private System.Windows.Forms.TextBox _txtGrossTaxPayable;

		internal virtual System.Windows.Forms.TextBox txtGrossTaxPayable
		{
			get
			{
				return _txtGrossTaxPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler __txtGrossTaxPayable_TextChanged = txtGrossTaxPayable_TextChanged;
				if (_txtGrossTaxPayable != null)
				{
				_txtGrossTaxPayable.TextChanged -= __txtGrossTaxPayable_TextChanged;
				}
				_txtGrossTaxPayable = value;
				if (_txtGrossTaxPayable != null)
				{
				_txtGrossTaxPayable.TextChanged += __txtGrossTaxPayable_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label82;

		internal virtual System.Windows.Forms.Label Label82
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
