using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR3U_24 : Form
	{
		[AccessedThroughProperty("cboAccountant")]
		private ComboBox _cboAccountant;

		[AccessedThroughProperty("Label215")]
		private Label _Label215;

		[AccessedThroughProperty("Label214")]
		private Label _Label214;

		[AccessedThroughProperty("Label213")]
		private Label _Label213;

		[AccessedThroughProperty("Label212")]
		private Label _Label212;

		[AccessedThroughProperty("Label211")]
		private Label _Label211;

		[AccessedThroughProperty("mskDateofAuditReport1")]
		private MaskedTextBox _mskDateofAuditReport1;

		[AccessedThroughProperty("mskAudFrmPAN")]
		private TextBox _mskAudFrmPAN;

		[AccessedThroughProperty("txtAuditorNameProprietorshipFirm")]
		private TextBox _txtAuditorNameProprietorshipFirm;

		[AccessedThroughProperty("txtAuditorMembershipNo")]
		private TextBox _txtAuditorMembershipNo;

		internal virtual ComboBox cboAccountant
		{
			get
			{
				return _cboAccountant;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboAccountant = value;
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

		internal virtual TextBox mskAudFrmPAN
		{
			get
			{
				return _mskAudFrmPAN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskAudFrmPAN = value;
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

		[AccessedThroughProperty("cboAuditSec")]
		private ComboBox _cboAuditSec;

		[AccessedThroughProperty("Label216")]
		private Label _Label216;

		[AccessedThroughProperty("sprAuditSec")]
		private FpSpread _sprAuditSec;

		[AccessedThroughProperty("sprAuditSec_Sheet1")]
		private SheetView _sprAuditSec_Sheet1;

		[AccessedThroughProperty("sprBusinessActivity")]
		private FpSpread _sprBusinessActivity;

		[AccessedThroughProperty("sprBusinessActivity_Sheet1")]
		private SheetView _sprBusinessActivity_Sheet1;

		[AccessedThroughProperty("Label223")]
		private Label _Label223;

		[AccessedThroughProperty("TabPage24")]
		private TabPage _TabPage24;

		[AccessedThroughProperty("sprBalanceSheet")]
		private FpSpread _sprBalanceSheet;

		[AccessedThroughProperty("sprBalanceSheet_Sheet1")]
		private SheetView _sprBalanceSheet_Sheet1;

		[AccessedThroughProperty("lblBS")]
		private Label _lblBS;

		[AccessedThroughProperty("TabPage25")]
		private TabPage _TabPage25;

		[AccessedThroughProperty("lblPL")]
		private Label _lblPL;

		[AccessedThroughProperty("sprPLAccount_Sheet1")]
		private SheetView _sprPLAccount_Sheet1;

		[AccessedThroughProperty("TabPage26")]
		private TabPage _TabPage26;

		[AccessedThroughProperty("Label237")]
		private Label _Label237;

		[AccessedThroughProperty("sprOI")]
		private FpSpread _sprOI;

		[AccessedThroughProperty("sprOI_Sheet1")]
		private SheetView _sprOI_Sheet1;

		[AccessedThroughProperty("TabPage27")]
		private TabPage _TabPage27;

		[AccessedThroughProperty("Label239")]
		private Label _Label239;

		[AccessedThroughProperty("sprGoodsTraded")]
		private FpSpread _sprGoodsTraded;

		[AccessedThroughProperty("sprGoodsTraded_Sheet1")]
		private SheetView _sprGoodsTraded_Sheet1;

		[AccessedThroughProperty("Label241")]
		private Label _Label241;

		[AccessedThroughProperty("Label242")]
		private Label _Label242;

		[AccessedThroughProperty("sprRawmaterial")]
		private FpSpread _sprRawmaterial;

		[AccessedThroughProperty("sprRawmaterial_Sheet1")]
		private SheetView _sprRawmaterial_Sheet1;

		[AccessedThroughProperty("Label243")]
		private Label _Label243;

		[AccessedThroughProperty("sprFinishedProduct")]
		private FpSpread _sprFinishedProduct;

		[AccessedThroughProperty("sprFinishedProduct_Sheet1")]
		private SheetView _sprFinishedProduct_Sheet1;

		[AccessedThroughProperty("Label244")]
		private Label _Label244;

		[AccessedThroughProperty("Label61")]
		private Label _Label61;

		[AccessedThroughProperty("Label59")]
		private Label _Label59;

		[AccessedThroughProperty("Label60")]
		private Label _Label60;

		[AccessedThroughProperty("Label58")]
		private Label _Label58;

		[AccessedThroughProperty("Label57")]
		private Label _Label57;

		[AccessedThroughProperty("Label245")]
		private Label _Label245;

		[AccessedThroughProperty("Label247")]
		private Label _Label247;

		[AccessedThroughProperty("Label246")]
		private Label _Label246;

		[AccessedThroughProperty("Label248")]
		private Label _Label248;

		[AccessedThroughProperty("txtBPIncome")]
		private TextBox _txtBPIncome;

		[AccessedThroughProperty("Label249")]
		private Label _Label249;

		[AccessedThroughProperty("Label251")]
		private Label _Label251;

		[AccessedThroughProperty("Label250")]
		private Label _Label250;

		[AccessedThroughProperty("sprValidation")]
		private FpSpread _sprValidation;

		[AccessedThroughProperty("sprValidation_Sheet1")]
		private SheetView _sprValidation_Sheet1;

		[AccessedThroughProperty("sprSch80IB")]
		private FpSpread _sprSch80IB;

		[AccessedThroughProperty("sprSch80IB_Sheet1")]
		private SheetView _sprSch80IB_Sheet1;

		[AccessedThroughProperty("TabPage28")]
		private TabPage _TabPage28;

		[AccessedThroughProperty("Label263")]
		private Label _Label263;

		[AccessedThroughProperty("Label264")]
		private Label _Label264;

		[AccessedThroughProperty("TabPage23")]
		private TabPage _TabPage23;

		[AccessedThroughProperty("Label265")]
		private Label _Label265;

		internal virtual ComboBox cboAuditSec
		{
			get
			{
				return _cboAuditSec;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboAuditSec = value;
			}
		}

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

		internal virtual FpSpread sprAuditSec
		{
			get
			{
				return _sprAuditSec;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprAuditSec_Advance;
				MouseEventHandler value3 = sprAuditSec_MouseDown;
				FpSpread fpSpread = _sprAuditSec;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					((Control)(object)fpSpread).MouseDown -= value3;
				}
				_sprAuditSec = value;
				fpSpread = _sprAuditSec;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					((Control)(object)fpSpread).MouseDown += value3;
				}
			}
		}

		internal virtual SheetView sprAuditSec_Sheet1
		{
			get
			{
				return _sprAuditSec_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprAuditSec_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprBusinessActivity
		{
			get
			{
				return _sprBusinessActivity;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprBusinessActivity_Advance;
				SubEditorClosedEventHandler value3 = sprBusinessActivity_SubEditorClosed;
				SubEditorOpeningEventHandler value4 = sprBusinessActivity_SubEditorOpening;
				MouseEventHandler value5 = sprBusinessActivity_MouseDown;
				EditorNotifyEventHandler value6 = sprBusinessActivity_ComboCloseUp;
				FpSpread fpSpread = _sprBusinessActivity;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.SubEditorClosed -= value3;
					fpSpread.SubEditorOpening -= value4;
					((Control)(object)fpSpread).MouseDown -= value5;
					fpSpread.ComboCloseUp -= value6;
				}
				_sprBusinessActivity = value;
				fpSpread = _sprBusinessActivity;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.SubEditorClosed += value3;
					fpSpread.SubEditorOpening += value4;
					((Control)(object)fpSpread).MouseDown += value5;
					fpSpread.ComboCloseUp += value6;
				}
			}
		}

		internal virtual SheetView sprBusinessActivity_Sheet1
		{
			get
			{
				return _sprBusinessActivity_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprBusinessActivity_Sheet1 = value;
			}
		}

		internal virtual Label Label223
		{
			get
			{
				return _Label223;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label223 = value;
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

		internal virtual FpSpread sprBalanceSheet
		{
			get
			{
				return _sprBalanceSheet;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprBalanceSheet = value;
			}
		}

		internal virtual SheetView sprBalanceSheet_Sheet1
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

		internal virtual Label lblBS
		{
			get
			{
				return _lblBS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblBS = value;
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

		internal virtual Label lblPL
		{
			get
			{
				return _lblPL;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblPL = value;
			}
		}

		internal virtual SheetView sprPLAccount_Sheet1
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

		internal virtual FpSpread sprOI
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

		internal virtual SheetView sprOI_Sheet1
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

		internal virtual FpSpread sprGoodsTraded
		{
			get
			{
				return _sprGoodsTraded;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprGoodsTraded_Advance;
				MouseEventHandler value3 = sprGoodsTraded_MouseDown;
				FpSpread fpSpread = _sprGoodsTraded;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					((Control)(object)fpSpread).MouseDown -= value3;
				}
				_sprGoodsTraded = value;
				fpSpread = _sprGoodsTraded;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					((Control)(object)fpSpread).MouseDown += value3;
				}
			}
		}

		internal virtual SheetView sprGoodsTraded_Sheet1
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

		internal virtual FpSpread sprRawmaterial
		{
			get
			{
				return _sprRawmaterial;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprRawmaterial_Advance;
				MouseEventHandler value3 = sprRawmaterial_MouseDown;
				FpSpread fpSpread = _sprRawmaterial;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					((Control)(object)fpSpread).MouseDown -= value3;
				}
				_sprRawmaterial = value;
				fpSpread = _sprRawmaterial;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					((Control)(object)fpSpread).MouseDown += value3;
				}
			}
		}

		internal virtual SheetView sprRawmaterial_Sheet1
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

		internal virtual FpSpread sprFinishedProduct
		{
			get
			{
				return _sprFinishedProduct;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprFinishedProduct_Advance;
				MouseEventHandler value3 = sprFinishedProduct_MouseDown;
				FpSpread fpSpread = _sprFinishedProduct;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					((Control)(object)fpSpread).MouseDown -= value3;
				}
				_sprFinishedProduct = value;
				fpSpread = _sprFinishedProduct;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					((Control)(object)fpSpread).MouseDown += value3;
				}
			}
		}

		internal virtual SheetView sprFinishedProduct_Sheet1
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

		internal virtual Label Label61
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

		internal virtual Label Label59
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

		internal virtual Label Label60
		{
			get
			{
				return _Label60;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label60 = value;
			}
		}

		internal virtual Label Label58
		{
			get
			{
				return _Label58;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label58 = value;
			}
		}

		internal virtual Label Label57
		{
			get
			{
				return _Label57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label57 = value;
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

		internal virtual TextBox txtBPIncome
		{
			get
			{
				return _txtBPIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtBPIncome = value;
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

		internal virtual FpSpread sprValidation
		{
			get
			{
				return _sprValidation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				CellClickEventHandler value2 = sprValidation_CellClick;
				FpSpread fpSpread = _sprValidation;
				if (fpSpread != null)
				{
					fpSpread.CellClick -= value2;
				}
				_sprValidation = value;
				fpSpread = _sprValidation;
				if (fpSpread != null)
				{
					fpSpread.CellClick += value2;
				}
			}
		}

		internal virtual SheetView sprValidation_Sheet1
		{
			get
			{
				return _sprValidation_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprValidation_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprSch80IB
		{
			get
			{
				return _sprSch80IB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch80IB = value;
			}
		}

		internal virtual SheetView sprSch80IB_Sheet1
		{
			get
			{
				return _sprSch80IB_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch80IB_Sheet1 = value;
			}
		}

		internal virtual TabPage TabPage28
		{
			get
			{
				return _TabPage28;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage28 = value;
			}
		}

		internal virtual Label Label263
		{
			get
			{
				return _Label263;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label263 = value;
			}
		}

		internal virtual Label Label264
		{
			get
			{
				return _Label264;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label264 = value;
			}
		}

		internal virtual TabPage TabPage23
		{
			get
			{
				return _TabPage23;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage23 = value;
			}
		}

		internal virtual Label Label265
		{
			get
			{
				return _Label265;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label265 = value;
			}
		}
	}
}
