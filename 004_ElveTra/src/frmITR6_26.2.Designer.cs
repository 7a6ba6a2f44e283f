using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6_26 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label207
		{
			get
			{
				return _Label207;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label207 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label214
		{
			get
			{
				return _Label214;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label214 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAuditorNameProprietorshipFirm
		{
			get
			{
				return _txtAuditorNameProprietorshipFirm;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAuditorNameProprietorshipFirm = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboSec44ABabYesNo
		{
			get
			{
				return _cboSec44ABabYesNo;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = this.cboSec44ABabYesNo_SelectedIndexChanged;
				if (_cboSec44ABabYesNo != null)
				{
					_cboSec44ABabYesNo.SelectedIndexChanged -= handler;
				}

				_cboSec44ABabYesNo = value;
				if (_cboSec44ABabYesNo != null)
				{
					_cboSec44ABabYesNo.SelectedIndexChanged += handler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label213
		{
			get
			{
				return _Label213;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label213 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox mskAuditorPAN
		{
			get
			{
				return _mskAuditorPAN;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskAuditorPAN = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label210
		{
			get
			{
				return _Label210;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label210 = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox mskFurnishingDate
		{
			get
			{
				return _mskFurnishingDate;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskFurnishingDate = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label211
		{
			get
			{
				return _Label211;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label211 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage24
		{
			get
			{
				return _TabPage24;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage24 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label224
		{
			get
			{
				return _Label224;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label224 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprBalanceSheet
		{
			get
			{
				return _sprBalanceSheet;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler handler = this.sprBalanceSheet_ButtonClicked;
				if (_sprBalanceSheet != null)
				{
					_sprBalanceSheet.ButtonClicked -= handler;
				}
				_sprBalanceSheet = value;
				if (_sprBalanceSheet != null)
				{
					_sprBalanceSheet.ButtonClicked += handler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1
		{
			get
			{
				return _sprBalanceSheet_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprBalanceSheet_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage25
		{
			get
			{
				return _TabPage25;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage25 = value;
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
				FarPoint.Win.Spread.EditorNotifyEventHandler handler = this.sprPLAccount_ButtonClicked;
				FarPoint.Win.Spread.ChangeEventHandler handler1 = this.sprPLAccount_Change;
				if (_sprPLAccount != null)
				{
					_sprPLAccount.ButtonClicked -= handler;
					_sprPLAccount.Change -= handler1;
				}
				_sprPLAccount = value;
				if (_sprPLAccount != null)
				{
					_sprPLAccount.ButtonClicked += handler;
					_sprPLAccount.Change += handler1;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprPLAccount_Sheet1
		{
			get
			{
				return _sprPLAccount_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprPLAccount_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label229
		{
			get
			{
				return _Label229;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label229 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage26
		{
			get
			{
				return _TabPage26;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage26 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOI
		{
			get
			{
				return _sprOI;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOI = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOI_Sheet1
		{
			get
			{
				return _sprOI_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOI_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label237
		{
			get
			{
				return _Label237;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label237 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage27
		{
			get
			{
				return _TabPage27;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage27 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label244
		{
			get
			{
				return _Label244;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label244 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprFinishedProduct
		{
			get
			{
				return _sprFinishedProduct;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler handler = this.sprFinishedProduct_Advance;
				MouseEventHandler handler1 = this.sprFinishedProduct_MouseDown;
				if (_sprFinishedProduct != null)
				{
					_sprFinishedProduct.Advance -= handler;
					((Control)_sprFinishedProduct).MouseDown -= handler1;
				}
				_sprFinishedProduct = value;
				if (_sprFinishedProduct != null)
				{
					_sprFinishedProduct.Advance += handler;
					((Control)_sprFinishedProduct).MouseDown += handler1;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprFinishedProduct_Sheet1
		{
			get
			{
				return _sprFinishedProduct_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprFinishedProduct_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprRawmaterial
		{
			get
			{
				return _sprRawmaterial;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler handler = this.sprRawmaterial_Advance;
				MouseEventHandler handler1 = this.sprRawmaterial_MouseDown;
				if (_sprRawmaterial != null)
				{
					_sprRawmaterial.Advance -= handler;
					((Control)_sprRawmaterial).MouseDown -= handler1;
				}

				_sprRawmaterial = value;
				if (_sprRawmaterial != null)
				{
					_sprRawmaterial.Advance += handler;
					((Control)_sprRawmaterial).MouseDown += handler1;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprRawmaterial_Sheet1
		{
			get
			{
				return _sprRawmaterial_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprRawmaterial_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label243
		{
			get
			{
				return _Label243;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label243 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label242
		{
			get
			{
				return _Label242;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label242 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label241
		{
			get
			{
				return _Label241;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label241 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprGoodsTraded
		{
			get
			{
				return _sprGoodsTraded;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler handler = this.sprGoodsTraded_Advance;
				MouseEventHandler handler1 = this.sprGoodsTraded_MouseDown;
				if (_sprGoodsTraded != null)
				{
					_sprGoodsTraded.Advance -= handler;
					((Control)_sprGoodsTraded).MouseDown -= handler1;
				}
				_sprGoodsTraded = value;
				if (_sprGoodsTraded != null)
				{
					_sprGoodsTraded.Advance += handler;
					((Control)_sprGoodsTraded).MouseDown += handler1;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprGoodsTraded_Sheet1
		{
			get
			{
				return _sprGoodsTraded_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprGoodsTraded_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label239
		{
			get
			{
				return _Label239;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label239 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage2
		{
			get
			{
				return _TabPage2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage2 = value;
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
				EventHandler handler = this.txtBusinessIncome_TextChanged;
				if (_txtBusinessIncome != null)
				{
					_txtBusinessIncome.TextChanged -= handler;
				}

				_txtBusinessIncome = value;
				if (_txtBusinessIncome != null)
				{
					_txtBusinessIncome.TextChanged += handler;
				}

			}
		}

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

		internal virtual System.Windows.Forms.TextBox txtPFFromSpecifiedBusiness
		{
			get
			{
				return _txtPFFromSpecifiedBusiness;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = this.txtPGFromBusiness_TextChanged;
				if (_txtPFFromSpecifiedBusiness != null)
				{
					_txtPFFromSpecifiedBusiness.TextChanged -= handler;
				}

				_txtPFFromSpecifiedBusiness = value;
				if (_txtPFFromSpecifiedBusiness != null)
				{
					_txtPFFromSpecifiedBusiness.TextChanged += handler;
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
				EventHandler handler = this.txtPGFromBusiness_TextChanged;
				if (_txtPFFromSpeculativeBusiness != null)
				{
					_txtPFFromSpeculativeBusiness.TextChanged -= handler;
				}

				_txtPFFromSpeculativeBusiness = value;
				if (_txtPFFromSpeculativeBusiness != null)
				{
					_txtPFFromSpeculativeBusiness.TextChanged += handler;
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
				EventHandler handler = this.txtPGFromBusiness_TextChanged;
				if (_txtPGFromBusiness != null)
				{
					_txtPGFromBusiness.TextChanged -= handler;
				}

				_txtPGFromBusiness = value;
				if (_txtPGFromBusiness != null)
				{
					_txtPGFromBusiness.TextChanged += handler;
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
				EventHandler handler = this.txtDeduction10A_TextChanged;
				if (_txtDeduction10A != null)
				{
					_txtDeduction10A.TextChanged -= handler;
				}

				_txtDeduction10A = value;
				if (_txtDeduction10A != null)
				{
					_txtDeduction10A.TextChanged += handler;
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
				EventHandler handler = this.txtDeductionChapVIA_TextChanged;
				if (_txtDeductionChapVIA != null)
				{
					_txtDeductionChapVIA.TextChanged -= handler;
				}

				_txtDeductionChapVIA = value;
				if (_txtDeductionChapVIA != null)
				{
					_txtDeductionChapVIA.TextChanged += handler;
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
				EventHandler handler = this.txtDeductVIAII_TextChanged;
				if (_txtDeductVIAII != null)
				{
					_txtDeductVIAII.TextChanged -= handler;
				}

				_txtDeductVIAII = value;
				if (_txtDeductVIAII != null)
				{
					_txtDeductVIAII.TextChanged += handler;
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
				EventHandler handler = this.txtDeductVIAI_TextChanged;
				if (_txtDeductVIAI != null)
				{
					_txtDeductVIAI.TextChanged -= handler;
				}

				_txtDeductVIAI = value;
				if (_txtDeductVIAI != null)
				{
					_txtDeductVIAI.TextChanged += handler;
				}

			}
		}

		internal virtual System.Windows.Forms.Label Label251
		{
			get
			{
				return _Label251;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label251 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label250
		{
			get
			{
				return _Label250;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label250 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label249
		{
			get
			{
				return _Label249;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label249 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label248
		{
			get
			{
				return _Label248;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label248 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label247
		{
			get
			{
				return _Label247;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label247 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label246
		{
			get
			{
				return _Label246;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label246 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label245
		{
			get
			{
				return _Label245;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label245 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label142
		{
			get
			{
				return _Label142;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label142 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotal
		{
			get
			{
				return _txtTotal;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = this.txtTotal_TextChanged;
				if (_txtTotal != null)
				{
					_txtTotal.TextChanged -= handler;
				}

				_txtTotal = value;
				if (_txtTotal != null)
				{
					_txtTotal.TextChanged += handler;
				}

			}
		}

		internal virtual System.Windows.Forms.TextBox txtDeemedncome115JB
		{
			get
			{
				return _txtDeemedncome115JB;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtDeemedncome115JB = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtLossesOfCrYear
		{
			get
			{
				return _txtLossesOfCrYear;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtLossesOfCrYear = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label61
		{
			get
			{
				return _Label61;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label61 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label59
		{
			get
			{
				return _Label59;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label59 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label34
		{
			get
			{
				return _Label34;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label34 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSTGCAppRate
		{
			get
			{
				return _txtSTGCAppRate;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = this.txtSTGCAppRate_TextChanged;
				if (_txtSTGCAppRate != null)
				{
					_txtSTGCAppRate.TextChanged -= handler;
				}

				_txtSTGCAppRate = value;
				if (_txtSTGCAppRate != null)
				{
					_txtSTGCAppRate.TextChanged += handler;
				}

			}
		}
	}
}
