using System;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR3_24 : System.Windows.Forms.Form
	{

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
	}

}
