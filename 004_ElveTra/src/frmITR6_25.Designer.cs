using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR6_25 : Form
{
	[AccessedThroughProperty("Label216")]
	private Label _Label216;

	[AccessedThroughProperty("cboSec44AAYesNo")]
	private ComboBox _cboSec44AAYesNo;

	[AccessedThroughProperty("Label215")]
	private Label _Label215;

	[AccessedThroughProperty("txtAuditorMembershipNo")]
	private TextBox _txtAuditorMembershipNo;

	[AccessedThroughProperty("Label207")]
	private Label _Label207;

	[AccessedThroughProperty("Label214")]
	private Label _Label214;

	[AccessedThroughProperty("txtAuditorNameProprietorshipFirm")]
	private TextBox _txtAuditorNameProprietorshipFirm;

	[AccessedThroughProperty("cboSec44ABabYesNo")]
	private ComboBox _cboSec44ABabYesNo;

	[AccessedThroughProperty("Label213")]
	private Label _Label213;

	[AccessedThroughProperty("mskAuditorPAN")]
	private TextBox _mskAuditorPAN;

	[AccessedThroughProperty("Label210")]
	private Label _Label210;

	[AccessedThroughProperty("Label212")]
	private Label _Label212;

	[AccessedThroughProperty("mskDateofAuditReport1")]
	private MaskedTextBox _mskDateofAuditReport1;

	[AccessedThroughProperty("mskFurnishingDate")]
	private MaskedTextBox _mskFurnishingDate;

	[AccessedThroughProperty("Label211")]
	private Label _Label211;

	[AccessedThroughProperty("TabPage24")]
	private TabPage _TabPage24;

	[AccessedThroughProperty("Label224")]
	private Label _Label224;

	[AccessedThroughProperty("sprBalanceSheet")]
	private FarPoint.Win.Spread.FpSpread _sprBalanceSheet;

	[AccessedThroughProperty("sprBalanceSheet_Sheet1")]
	private FarPoint.Win.Spread.SheetView _sprBalanceSheet_Sheet1;

	[AccessedThroughProperty("TabPage25")]
	private TabPage _TabPage25;

	[AccessedThroughProperty("sprPLAccount")]
	private FarPoint.Win.Spread.FpSpread _sprPLAccount;

	[AccessedThroughProperty("sprPLAccount_Sheet1")]
	private FarPoint.Win.Spread.SheetView _sprPLAccount_Sheet1;

	[AccessedThroughProperty("Label229")]
	private Label _Label229;

	[AccessedThroughProperty("TabPage26")]
	private TabPage _TabPage26;

	[AccessedThroughProperty("sprOI")]
	private FarPoint.Win.Spread.FpSpread _sprOI;

	[AccessedThroughProperty("sprOI_Sheet1")]
	private FarPoint.Win.Spread.SheetView _sprOI_Sheet1;

	[AccessedThroughProperty("Label237")]
	private Label _Label237;

	[AccessedThroughProperty("TabPage27")]
	private TabPage _TabPage27;

	[AccessedThroughProperty("Label244")]
	private Label _Label244;

	[AccessedThroughProperty("sprFinishedProduct")]
	private FarPoint.Win.Spread.FpSpread _sprFinishedProduct;

	[AccessedThroughProperty("sprFinishedProduct_Sheet1")]
	private FarPoint.Win.Spread.SheetView _sprFinishedProduct_Sheet1;

	[AccessedThroughProperty("sprRawmaterial")]
	private FarPoint.Win.Spread.FpSpread _sprRawmaterial;

	[AccessedThroughProperty("sprRawmaterial_Sheet1")]
	private FarPoint.Win.Spread.SheetView _sprRawmaterial_Sheet1;

	[AccessedThroughProperty("Label243")]
	private Label _Label243;

	[AccessedThroughProperty("Label242")]
	private Label _Label242;

	[AccessedThroughProperty("Label241")]
	private Label _Label241;

	[AccessedThroughProperty("sprGoodsTraded")]
	private FarPoint.Win.Spread.FpSpread _sprGoodsTraded;

	[AccessedThroughProperty("sprGoodsTraded_Sheet1")]
	private FarPoint.Win.Spread.SheetView _sprGoodsTraded_Sheet1;

	[AccessedThroughProperty("Label239")]
	private Label _Label239;

	[AccessedThroughProperty("TabPage2")]
	private TabPage _TabPage2;

	[AccessedThroughProperty("txtBusinessIncome")]
	private TextBox _txtBusinessIncome;

	[AccessedThroughProperty("Label178")]
	private Label _Label178;

	[AccessedThroughProperty("txtPFFromSpecifiedBusiness")]
	private TextBox _txtPFFromSpecifiedBusiness;

	[AccessedThroughProperty("txtPFFromSpeculativeBusiness")]
	private TextBox _txtPFFromSpeculativeBusiness;

	[AccessedThroughProperty("txtPGFromBusiness")]
	private TextBox _txtPGFromBusiness;

	[AccessedThroughProperty("txtDeduction10A")]
	private TextBox _txtDeduction10A;

	[AccessedThroughProperty("txtDeductionChapVIA")]
	private TextBox _txtDeductionChapVIA;

	[AccessedThroughProperty("txtDeductVIAII")]
	private TextBox _txtDeductVIAII;

	[AccessedThroughProperty("txtDeductVIAI")]
	private TextBox _txtDeductVIAI;

	[AccessedThroughProperty("Label251")]
	private Label _Label251;

	[AccessedThroughProperty("Label250")]
	private Label _Label250;

	[AccessedThroughProperty("Label249")]
	private Label _Label249;

	[AccessedThroughProperty("Label248")]
	private Label _Label248;

	[AccessedThroughProperty("Label247")]
	private Label _Label247;

	[AccessedThroughProperty("Label246")]
	private Label _Label246;

	[AccessedThroughProperty("Label245")]
	private Label _Label245;

	[AccessedThroughProperty("Label142")]
	private Label _Label142;

	[AccessedThroughProperty("txtTotal")]
	private TextBox _txtTotal;

	[AccessedThroughProperty("txtDeemedncome115JB")]
	private TextBox _txtDeemedncome115JB;

	internal virtual Label Label216
	{
		get
		{
			return _Label216;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label216 = value;
		}
	}

	internal virtual ComboBox cboSec44AAYesNo
	{
		get
		{
			return _cboSec44AAYesNo;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboSec44AAYesNo = value;
		}
	}

	internal virtual Label Label215
	{
		get
		{
			return _Label215;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label215 = value;
		}
	}

	internal virtual TextBox txtAuditorMembershipNo
	{
		get
		{
			return _txtAuditorMembershipNo;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtAuditorMembershipNo = value;
		}
	}

	internal virtual Label Label207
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

	internal virtual Label Label214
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

	internal virtual TextBox txtAuditorNameProprietorshipFirm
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

	internal virtual ComboBox cboSec44ABabYesNo
	{
		get
		{
			return _cboSec44ABabYesNo;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = cboSec44ABabYesNo_SelectedIndexChanged;
			ComboBox cboSec44ABabYesNo = _cboSec44ABabYesNo;
			if (cboSec44ABabYesNo != null)
			{
				cboSec44ABabYesNo.SelectedIndexChanged -= value2;
			}
			_cboSec44ABabYesNo = value;
			cboSec44ABabYesNo = _cboSec44ABabYesNo;
			if (cboSec44ABabYesNo != null)
			{
				cboSec44ABabYesNo.SelectedIndexChanged += value2;
			}
		}
	}

	internal virtual Label Label213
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

	internal virtual TextBox mskAuditorPAN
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

	internal virtual Label Label210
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

	internal virtual Label Label212
	{
		get
		{
			return _Label212;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label212 = value;
		}
	}

	internal virtual MaskedTextBox mskDateofAuditReport1
	{
		get
		{
			return _mskDateofAuditReport1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_mskDateofAuditReport1 = value;
		}
	}

	internal virtual MaskedTextBox mskFurnishingDate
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

	internal virtual Label Label211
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

	internal virtual TabPage TabPage24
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

	internal virtual Label Label224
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
			FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprBalanceSheet_ButtonClicked;
			FarPoint.Win.Spread.FpSpread sprBalanceSheet = _sprBalanceSheet;
			if (sprBalanceSheet != null)
			{
				sprBalanceSheet.ButtonClicked -= value2;
			}
			_sprBalanceSheet = value;
			sprBalanceSheet = _sprBalanceSheet;
			if (sprBalanceSheet != null)
			{
				sprBalanceSheet.ButtonClicked += value2;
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

	internal virtual TabPage TabPage25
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
			FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprPLAccount_ButtonClicked;
			FarPoint.Win.Spread.ChangeEventHandler value3 = sprPLAccount_Change;
			FarPoint.Win.Spread.FpSpread sprPLAccount = _sprPLAccount;
			if (sprPLAccount != null)
			{
				sprPLAccount.ButtonClicked -= value2;
				sprPLAccount.Change -= value3;
			}
			_sprPLAccount = value;
			sprPLAccount = _sprPLAccount;
			if (sprPLAccount != null)
			{
				sprPLAccount.ButtonClicked += value2;
				sprPLAccount.Change += value3;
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

	internal virtual Label Label229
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

	internal virtual TabPage TabPage26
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

	internal virtual Label Label237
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

	internal virtual TabPage TabPage27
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

	internal virtual Label Label244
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
			FarPoint.Win.Spread.AdvanceEventHandler value2 = sprFinishedProduct_Advance;
			MouseEventHandler value3 = sprFinishedProduct_MouseDown;
			FarPoint.Win.Spread.FpSpread sprFinishedProduct = _sprFinishedProduct;
			if (sprFinishedProduct != null)
			{
				sprFinishedProduct.Advance -= value2;
				((Control)sprFinishedProduct).MouseDown -= value3;
			}
			_sprFinishedProduct = value;
			sprFinishedProduct = _sprFinishedProduct;
			if (sprFinishedProduct != null)
			{
				sprFinishedProduct.Advance += value2;
				((Control)sprFinishedProduct).MouseDown += value3;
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
			FarPoint.Win.Spread.AdvanceEventHandler value2 = sprRawmaterial_Advance;
			MouseEventHandler value3 = sprRawmaterial_MouseDown;
			FarPoint.Win.Spread.FpSpread sprRawmaterial = _sprRawmaterial;
			if (sprRawmaterial != null)
			{
				sprRawmaterial.Advance -= value2;
				((Control)sprRawmaterial).MouseDown -= value3;
			}
			_sprRawmaterial = value;
			sprRawmaterial = _sprRawmaterial;
			if (sprRawmaterial != null)
			{
				sprRawmaterial.Advance += value2;
				((Control)sprRawmaterial).MouseDown += value3;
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

	internal virtual Label Label243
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

	internal virtual Label Label242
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

	internal virtual Label Label241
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
			FarPoint.Win.Spread.AdvanceEventHandler value2 = sprGoodsTraded_Advance;
			MouseEventHandler value3 = sprGoodsTraded_MouseDown;
			FarPoint.Win.Spread.FpSpread sprGoodsTraded = _sprGoodsTraded;
			if (sprGoodsTraded != null)
			{
				sprGoodsTraded.Advance -= value2;
				((Control)sprGoodsTraded).MouseDown -= value3;
			}
			_sprGoodsTraded = value;
			sprGoodsTraded = _sprGoodsTraded;
			if (sprGoodsTraded != null)
			{
				sprGoodsTraded.Advance += value2;
				((Control)sprGoodsTraded).MouseDown += value3;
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

	internal virtual Label Label239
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

	internal virtual TabPage TabPage2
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

	internal virtual TextBox txtBusinessIncome
	{
		get
		{
			return _txtBusinessIncome;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtBusinessIncome_TextChanged;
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

	internal virtual TextBox txtDeduction10A
	{
		get
		{
			return _txtDeduction10A;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtDeduction10A_TextChanged;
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
			EventHandler value2 = txtDeductionChapVIA_TextChanged;
			TextBox txtDeductionChapVIA = _txtDeductionChapVIA;
			if (txtDeductionChapVIA != null)
			{
				txtDeductionChapVIA.TextChanged -= value2;
			}
			_txtDeductionChapVIA = value;
			txtDeductionChapVIA = _txtDeductionChapVIA;
			if (txtDeductionChapVIA != null)
			{
				txtDeductionChapVIA.TextChanged += value2;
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
			EventHandler value2 = txtDeductVIAII_TextChanged;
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

	internal virtual Label Label251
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

	internal virtual Label Label250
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

	internal virtual Label Label249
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

	internal virtual Label Label248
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

	internal virtual Label Label247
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

	internal virtual Label Label246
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

	internal virtual Label Label245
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

	internal virtual Label Label142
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

	internal virtual TextBox txtTotal
	{
		get
		{
			return _txtTotal;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtTotal_TextChanged;
			TextBox txtTotal = _txtTotal;
			if (txtTotal != null)
			{
				txtTotal.TextChanged -= value2;
			}
			_txtTotal = value;
			txtTotal = _txtTotal;
			if (txtTotal != null)
			{
				txtTotal.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtDeemedncome115JB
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
}
