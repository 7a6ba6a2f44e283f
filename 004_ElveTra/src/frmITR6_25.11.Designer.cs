using Microsoft.VisualBasic.CompilerServices;

using System;




using System.Runtime.CompilerServices;

using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6_25 : System.Windows.Forms.Form
	{
		[AccessedThroughProperty("Label450")]
		private Label _Label450;
		internal virtual Label Label450
		{
			get
			{
				return _Label450;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label450 = value;
			}
		}

		[AccessedThroughProperty("txtBalance115AD")]
		private TextBox _txtBalance115AD;
		internal virtual TextBox txtBalance115AD
		{
			get
			{
				return _txtBalance115AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtBalance115AD_TextChanged;
				TextBox txtBalance115AD = _txtBalance115AD;
				if (txtBalance115AD != null)
				{
					txtBalance115AD.TextChanged -= eventHandler;
				}
				_txtBalance115AD = value;
				txtBalance115AD = _txtBalance115AD;
				if (txtBalance115AD != null)
				{
					txtBalance115AD.TextChanged += eventHandler;
				}
			}
		}

		[AccessedThroughProperty("txtCostAcqWithoutIndx115AD")]
		private TextBox _txtCostAcqWithoutIndx115AD;
		internal virtual TextBox txtCostAcqWithoutIndx115AD
		{
			get
			{
				return _txtCostAcqWithoutIndx115AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCostAcqWithoutIndx115AD = value;
			}
		}

		[AccessedThroughProperty("txtAcquisitionCost115AD")]
		private TextBox _txtAcquisitionCost115AD;
		internal virtual TextBox txtAcquisitionCost115AD
		{
			get
			{
				return _txtAcquisitionCost115AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAcquisitionCost115AD = value;
			}
		}

		[AccessedThroughProperty("txtLTCGBeforelowerB1B2115AD")]
		private TextBox _txtLTCGBeforelowerB1B2115AD;
		internal virtual TextBox txtLTCGBeforelowerB1B2115AD
		{
			get
			{
				return _txtLTCGBeforelowerB1B2115AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtLTCGBeforelowerB1B2115AD = value;
			}
		}

		[AccessedThroughProperty("txtFairMktValueCapAst115AD")]
		private TextBox _txtFairMktValueCapAst115AD;
		internal virtual TextBox txtFairMktValueCapAst115AD
		{
			get
			{
				return _txtFairMktValueCapAst115AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFairMktValueCapAst115AD = value;
			}
		}

		[AccessedThroughProperty("txtFMV115AD")]
		private TextBox _txtFMV115AD;
		internal virtual TextBox txtFMV115AD
		{
			get
			{
				return _txtFMV115AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFMV115AD = value;
			}
		}

		[AccessedThroughProperty("txtExpExclCnctTransfer115AD")]
		private TextBox _txtExpExclCnctTransfer115AD;
		internal virtual TextBox txtExpExclCnctTransfer115AD
		{
			get
			{
				return _txtExpExclCnctTransfer115AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtExpExclCnctTransfer115AD = value;
			}
		}

		[AccessedThroughProperty("txtDeductions115AD")]
		private TextBox _txtDeductions115AD;
		internal virtual TextBox txtDeductions115AD
		{
			get
			{
				return _txtDeductions115AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtDeductions115AD = value;
			}
		}

		[AccessedThroughProperty("txtSaleValue115AD")]
		private TextBox _txtSaleValue115AD;
		internal virtual TextBox txtSaleValue115AD
		{
			get
			{
				return _txtSaleValue115AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSaleValue115AD = value;
			}
		}

		[AccessedThroughProperty("chkAccountAuditFlag")]
		private CheckBox _chkAccountAuditFlag;
		internal virtual CheckBox chkAccountAuditFlag
		{
			get
			{
				return _chkAccountAuditFlag;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkAccountAuditFlag = value;
			}
		}

		[AccessedThroughProperty("txtAudFrmAadhaar")]
		private TextBox _txtAudFrmAadhaar;
		internal virtual TextBox txtAudFrmAadhaar
		{
			get
			{
				return _txtAudFrmAadhaar;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAudFrmAadhaar = value;
			}
		}

		[AccessedThroughProperty("Label451")]
		private Label _Label451;
		internal virtual Label Label451
		{
			get
			{
				return _Label451;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label451 = value;
			}
		}

		[AccessedThroughProperty("Label453")]
		private Label _Label453;
		internal virtual Label Label453
		{
			get
			{
				return _Label453;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label453 = value;
			}
		}

		[AccessedThroughProperty("txtReprAadhar")]
		private TextBox _txtReprAadhar;
		internal virtual TextBox txtReprAadhar
		{
			get
			{
				return _txtReprAadhar;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtReprAadhar = value;
			}
		}

		[AccessedThroughProperty("Label501")]
		private Label _Label501;
		internal virtual Label Label501
		{
			get
			{
				return _Label501;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label501 = value;
			}
		}

		[AccessedThroughProperty("sprOSPTI")]
		private FarPoint.Win.Spread.FpSpread _sprOSPTI;
		internal virtual FarPoint.Win.Spread.FpSpread sprOSPTI
		{
			get
			{
				return _sprOSPTI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprOSPTI_Change;
				FarPoint.Win.Spread.FpSpread sprOSPTI = _sprOSPTI;
				if (sprOSPTI != null)
				{
					sprOSPTI.Change -= value2;
				}
				_sprOSPTI = value;
				sprOSPTI = _sprOSPTI;
				if (sprOSPTI != null)
				{
					sprOSPTI.Change += value2;
				}
			}
		}

		[AccessedThroughProperty("sprOSPTI_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprOSPTI_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
		{
			get
			{
				return _sprOSPTI_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOSPTI_Sheet1 = value;
			}
		}

		[AccessedThroughProperty("chkOI")]
		private CheckBox _chkOI;
		internal virtual CheckBox chkOI
		{
			get
			{
				return _chkOI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = chkOI_CheckedChanged;
				CheckBox chkOI = _chkOI;
				if (chkOI != null)
				{
					chkOI.CheckedChanged -= eventHandler;
				}
				_chkOI = value;
				chkOI = _chkOI;
				if (chkOI != null)
				{
					chkOI.CheckedChanged += eventHandler;
				}
			}
		}

		[AccessedThroughProperty("txtDividend22e")]
		private TextBox _txtDividend22e;
		internal virtual TextBox txtDividend22e
		{
			get
			{
				return _txtDividend22e;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtDividendOthThan22e_TextChanged;
				TextBox txtDividend22e = _txtDividend22e;
				if (txtDividend22e != null)
				{
					txtDividend22e.TextChanged -= eventHandler;
				}
				_txtDividend22e = value;
				txtDividend22e = _txtDividend22e;
				if (txtDividend22e != null)
				{
					txtDividend22e.TextChanged += eventHandler;
				}
			}
		}

		[AccessedThroughProperty("Label67")]
		private Label _Label67;
		internal virtual Label Label67
		{
			get
			{
				return _Label67;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label67 = value;
			}
		}

		[AccessedThroughProperty("txtDividendOthThan22e")]
		private TextBox _txtDividendOthThan22e;
		internal virtual TextBox txtDividendOthThan22e
		{
			get
			{
				return _txtDividendOthThan22e;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtDividendOthThan22e_TextChanged;
				TextBox txtDividendOthThan22e = _txtDividendOthThan22e;
				if (txtDividendOthThan22e != null)
				{
					txtDividendOthThan22e.TextChanged -= eventHandler;
				}
				_txtDividendOthThan22e = value;
				txtDividendOthThan22e = _txtDividendOthThan22e;
				if (txtDividendOthThan22e != null)
				{
					txtDividendOthThan22e.TextChanged += eventHandler;
				}
			}
		}

		[AccessedThroughProperty("Label128")]
		private Label _Label128;
		internal virtual Label Label128
		{
			get
			{
				return _Label128;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label128 = value;
			}
		}

		[AccessedThroughProperty("Label160")]
		private Label _Label160;
		internal virtual Label Label160
		{
			get
			{
				return _Label160;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label160 = value;
			}
		}

		[AccessedThroughProperty("spr80M")]
		private FarPoint.Win.Spread.FpSpread _spr80M;
		internal virtual FarPoint.Win.Spread.FpSpread spr80M
		{
			get
			{
				return _spr80M;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80M = value;
			}
		}

		[AccessedThroughProperty("spr80M_Sheet1")]
		private FarPoint.Win.Spread.SheetView _spr80M_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView spr80M_Sheet1
		{
			get
			{
				return _spr80M_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80M_Sheet1 = value;
			}
		}

		[AccessedThroughProperty("txtAggrPaymentTrans")]
		private TextBox _txtAggrPaymentTrans;
		internal virtual TextBox txtAggrPaymentTrans
		{
			get
			{
				return _txtAggrPaymentTrans;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAggrPaymentTrans = value;
			}
		}

		[AccessedThroughProperty("txtNumberOfUsers")]
		private TextBox _txtNumberOfUsers;
		internal virtual TextBox txtNumberOfUsers
		{
			get
			{
				return _txtNumberOfUsers;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtNumberOfUsers = value;
			}
		}

		[AccessedThroughProperty("Label377")]
		private Label _Label377;
		internal virtual Label Label377
		{
			get
			{
				return _Label377;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label377 = value;
			}
		}

		[AccessedThroughProperty("Label378")]
		private Label _Label378;
		internal virtual Label Label378
		{
			get
			{
				return _Label378;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label378 = value;
			}
		}

		[AccessedThroughProperty("cboSEP")]
		private ComboBox _cboSEP;
		internal virtual ComboBox cboSEP
		{
			get
			{
				return _cboSEP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboSEP = value;
			}
		}

		[AccessedThroughProperty("Label437")]
		private Label _Label437;
		internal virtual Label Label437
		{
			get
			{
				return _Label437;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label437 = value;
			}
		}

		[AccessedThroughProperty("Label454")]
		private Label _Label454;
		internal virtual Label Label454
		{
			get
			{
				return _Label454;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label454 = value;
			}
		}

		[AccessedThroughProperty("Label452")]
		private Label _Label452;
		internal virtual Label Label452
		{
			get
			{
				return _Label452;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label452 = value;
			}
		}

		[AccessedThroughProperty("IntExp57")]
		private TextBox _IntExp57;
		internal virtual TextBox IntExp57
		{
			get
			{
				return _IntExp57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtExpensesSec57_TextChanged;
				TextBox intExp = _IntExp57;
				if (intExp != null)
				{
					intExp.TextChanged -= eventHandler;
				}
				_IntExp57 = value;
				intExp = _IntExp57;
				if (intExp != null)
				{
					intExp.TextChanged += eventHandler;
				}
			}
		}

		[AccessedThroughProperty("txtUsrIntExp57")]
		private TextBox _txtUsrIntExp57;
		internal virtual TextBox txtUsrIntExp57
		{
			get
			{
				return _txtUsrIntExp57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUsrIntExp57 = value;
			}
		}

		[AccessedThroughProperty("MaskedTextBox2")]
		private MaskedTextBox _MaskedTextBox2;
		internal virtual MaskedTextBox MaskedTextBox2
		{
			get
			{
				return _MaskedTextBox2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_MaskedTextBox2 = value;
			}
		}

		[AccessedThroughProperty("cboSection115BAnoAY")]
		private ComboBox _cboSection115BAnoAY;
		internal virtual ComboBox cboSection115BAnoAY
		{
			get
			{
				return _cboSection115BAnoAY;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboSection115BAnoAY = value;
			}
		}

		[AccessedThroughProperty("Label459")]
		private Label _Label459;
		internal virtual Label Label459
		{
			get
			{
				return _Label459;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label459 = value;
			}
		}

		[AccessedThroughProperty("Label458")]
		private Label _Label458;
		internal virtual Label Label458
		{
			get
			{
				return _Label458;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label458 = value;
			}
		}

		[AccessedThroughProperty("Label457")]
		private Label _Label457;
		internal virtual Label Label457
		{
			get
			{
				return _Label457;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label457 = value;
			}
		}

		[AccessedThroughProperty("msk115BAFormFiledDate")]
		private MaskedTextBox _msk115BAFormFiledDate;
		internal virtual MaskedTextBox msk115BAFormFiledDate
		{
			get
			{
				return _msk115BAFormFiledDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_msk115BAFormFiledDate = value;
			}
		}

		[AccessedThroughProperty("txtReceiptNo115BA")]
		private TextBox _txtReceiptNo115BA;
		internal virtual TextBox txtReceiptNo115BA
		{
			get
			{
				return _txtReceiptNo115BA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtReceiptNo115BA = value;
			}
		}

		[AccessedThroughProperty("Label375")]
		private Label _Label375;
		internal virtual Label Label375
		{
			get
			{
				return _Label375;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label375 = value;
			}
		}

		[AccessedThroughProperty("cboSection115CurrAY")]
		private ComboBox _cboSection115CurrAY;
		internal virtual ComboBox cboSection115CurrAY
		{
			get
			{
				return _cboSection115CurrAY;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboSection115CurrAY = value;
			}
		}

		[AccessedThroughProperty("PicGenerateJson")]
		private PictureBox _PicGenerateJson;
		internal virtual PictureBox PicGenerateJson
		{
			get
			{
				return _PicGenerateJson;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = PicGenerateJson_Click;
				EventHandler value3 = PicGenerateXML_MouseEnter;
				PictureBox picGenerateJson = _PicGenerateJson;
				if (picGenerateJson != null)
				{
					picGenerateJson.Click -= value2;
					picGenerateJson.MouseEnter -= value3;
				}
				_PicGenerateJson = value;
				picGenerateJson = _PicGenerateJson;
				if (picGenerateJson != null)
				{
					picGenerateJson.Click += value2;
					picGenerateJson.MouseEnter += value3;
				}
			}
		}

		[AccessedThroughProperty("Label456")]
		private Label _Label456;
		internal virtual Label Label456
		{
			get
			{
				return _Label456;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label456 = value;
			}
		}

		[AccessedThroughProperty("cboSectionCurrAY")]
		private ComboBox _cboSectionCurrAY;
		internal virtual ComboBox cboSectionCurrAY
		{
			get
			{
				return _cboSectionCurrAY;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboSectionCurrAY = value;
			}
		}

		[AccessedThroughProperty("Label460")]
		private Label _Label460;
		internal virtual Label Label460
		{
			get
			{
				return _Label460;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label460 = value;
			}
		}

		[AccessedThroughProperty("Label461")]
		private Label _Label461;
		internal virtual Label Label461
		{
			get
			{
				return _Label461;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label461 = value;
			}
		}

		[AccessedThroughProperty("mskSection115CurrAYDate")]
		private MaskedTextBox _mskSection115CurrAYDate;
		internal virtual MaskedTextBox mskSection115CurrAYDate
		{
			get
			{
				return _mskSection115CurrAYDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskSection115CurrAYDate = value;
			}
		}

		[AccessedThroughProperty("txtSection115CurrAYRecNo")]
		private TextBox _txtSection115CurrAYRecNo;
		internal virtual TextBox txtSection115CurrAYRecNo
		{
			get
			{
				return _txtSection115CurrAYRecNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSection115CurrAYRecNo = value;
			}
		}

		[AccessedThroughProperty("grb115BA")]
		private GroupBox _grb115BA;
		internal virtual GroupBox grb115BA
		{
			get
			{
				return _grb115BA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_grb115BA = value;
			}
		}

		[AccessedThroughProperty("txtNoticeNo")]
		private TextBox _txtNoticeNo;
		internal virtual TextBox txtNoticeNo
		{
			get
			{
				return _txtNoticeNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtNoticeNo = value;
			}
		}

		[AccessedThroughProperty("Label463")]
		private Label _Label463;
		internal virtual Label Label463
		{
			get
			{
				return _Label463;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label463 = value;
			}
		}

		[AccessedThroughProperty("TabPage35")]
		private TabPage _TabPage35;
		internal virtual TabPage TabPage35
		{
			get
			{
				return _TabPage35;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage35 = value;
			}
		}

		[AccessedThroughProperty("Label2")]
		private Label _Label2;
		internal virtual Label Label2
		{
			get
			{
				return _Label2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label2 = value;
			}
		}

		[AccessedThroughProperty("txtTotalVDACG")]
		private TextBox _txtTotalVDACG;
		internal virtual TextBox txtTotalVDACG
		{
			get
			{
				return _txtTotalVDACG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalVDACG = value;
			}
		}

		[AccessedThroughProperty("Label195")]
		private Label _Label195;
		internal virtual Label Label195
		{
			get
			{
				return _Label195;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label195 = value;
			}
		}

		[AccessedThroughProperty("txtTotalVDABP")]
		private TextBox _txtTotalVDABP;
		internal virtual TextBox txtTotalVDABP
		{
			get
			{
				return _txtTotalVDABP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalVDABP = value;
			}
		}

		[AccessedThroughProperty("Label464")]
		private Label _Label464;
		internal virtual Label Label464
		{
			get
			{
				return _Label464;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label464 = value;
			}
		}

		[AccessedThroughProperty("sprVDA")]
		private FarPoint.Win.Spread.FpSpread _sprVDA;
		internal virtual FarPoint.Win.Spread.FpSpread sprVDA
		{
			get
			{
				return _sprVDA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprVDA_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value3 = sprVDA_Change;
				MouseEventHandler value4 = sprVDA_MouseDown;
				EventHandler value5 = sprVDA_MouseEnter;
				FarPoint.Win.Spread.FpSpread sprVDA = _sprVDA;
				if (sprVDA != null)
				{
					sprVDA.Advance -= value2;
					sprVDA.Change -= value3;
					sprVDA.MouseDown -= value4;
					sprVDA.MouseEnter -= value5;
				}
				_sprVDA = value;
				sprVDA = _sprVDA;
				if (sprVDA != null)
				{
					sprVDA.Advance += value2;
					sprVDA.Change += value3;
					sprVDA.MouseDown += value4;
					sprVDA.MouseEnter += value5;
				}
			}
		}

		[AccessedThroughProperty("sprVDA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprVDA_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1
		{
			get
			{
				return _sprVDA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprVDA_Sheet1 = value;
			}
		}

		[AccessedThroughProperty("Label465")]
		private Label _Label465;
		internal virtual Label Label465
		{
			get
			{
				return _Label465;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label465 = value;
			}
		}

		[AccessedThroughProperty("txtCapitalBalance")]
		private TextBox _txtCapitalBalance;
		internal virtual TextBox txtCapitalBalance
		{
			get
			{
				return _txtCapitalBalance;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCapitalBalance = value;
			}
		}
	}
}
