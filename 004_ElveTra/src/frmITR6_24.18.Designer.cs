using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR6_24 : System.Windows.Forms.Form
	{

		internal virtual System.Windows.Forms.Label Label450
		{
			get
			{
				return _Label450;
			}

			set
			{
				_Label450 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBalance115AD
		{
			get
			{
				return _txtBalance115AD;
			}

			set
			{
				if (_txtBalance115AD != null)
				{
					_txtBalance115AD.TextChanged -= txtBalance115AD_TextChanged;
				}

				_txtBalance115AD = value;
				if (_txtBalance115AD != null)
				{
					_txtBalance115AD.TextChanged += txtBalance115AD_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD
		{
			get
			{
				return _txtCostAcqWithoutIndx115AD;
			}

			set
			{
				_txtCostAcqWithoutIndx115AD = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAcquisitionCost115AD
		{
			get
			{
				return _txtAcquisitionCost115AD;
			}

			set
			{
				_txtAcquisitionCost115AD = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD
		{
			get
			{
				return _txtLTCGBeforelowerB1B2115AD;
			}

			set
			{
				_txtLTCGBeforelowerB1B2115AD = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst115AD
		{
			get
			{
				return _txtFairMktValueCapAst115AD;
			}

			set
			{
				_txtFairMktValueCapAst115AD = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtFMV115AD
		{
			get
			{
				return _txtFMV115AD;
			}

			set
			{
				_txtFMV115AD = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD
		{
			get
			{
				return _txtExpExclCnctTransfer115AD;
			}

			set
			{
				_txtExpExclCnctTransfer115AD = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDeductions115AD
		{
			get
			{
				return _txtDeductions115AD;
			}

			set
			{
				_txtDeductions115AD = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtSaleValue115AD
		{
			get
			{
				return _txtSaleValue115AD;
			}

			set
			{
				_txtSaleValue115AD = value;
			}
		}
		internal virtual System.Windows.Forms.CheckBox chkAccountAuditFlag
		{
			get
			{
				return _chkAccountAuditFlag;
			}

			set
			{
				_chkAccountAuditFlag = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtAudFrmAadhaar
		{
			get
			{
				return _txtAudFrmAadhaar;
			}

			set
			{
				_txtAudFrmAadhaar = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label451
		{
			get
			{
				return _Label451;
			}

			set
			{
				_Label451 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label453
		{
			get
			{
				return _Label453;
			}

			set
			{
				_Label453 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtReprAadhar
		{
			get
			{
				return _txtReprAadhar;
			}

			set
			{
				_txtReprAadhar = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label501
		{
			get
			{
				return _Label501;
			}

			set
			{
				_Label501 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOSPTI
		{
			get
			{
				return _sprOSPTI;
			}

			set
			{
				if (_sprOSPTI != null)
				{
					_sprOSPTI.Change -= sprOSPTI_Change;
				}

				_sprOSPTI = value;
				if (_sprOSPTI != null)
				{
					_sprOSPTI.Change += sprOSPTI_Change;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
		{
			get
			{
				return _sprOSPTI_Sheet1;
			}

			set
			{
				_sprOSPTI_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.CheckBox chkOI
		{
			get
			{
				return _chkOI;
			}

			set
			{
				if (_chkOI != null)
				{
					_chkOI.CheckedChanged -= chkOI_CheckedChanged;
				}

				_chkOI = value;
				if (_chkOI != null)
				{
					_chkOI.CheckedChanged += chkOI_CheckedChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDividend22e
		{
			get
			{
				return _txtDividend22e;
			}

			set
			{
				if (_txtDividend22e != null)
				{
					_txtDividend22e.TextChanged -= txtDividendOthThan22e_TextChanged;
				}

				_txtDividend22e = value;
				if (_txtDividend22e != null)
				{
					_txtDividend22e.TextChanged += txtDividendOthThan22e_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label67
		{
			get
			{
				return _Label67;
			}

			set
			{
				_Label67 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDividendOthThan22e
		{
			get
			{
				return _txtDividendOthThan22e;
			}

			set
			{
				if (_txtDividendOthThan22e != null)
				{
					_txtDividendOthThan22e.TextChanged -= txtDividendOthThan22e_TextChanged;
				}

				_txtDividendOthThan22e = value;
				if (_txtDividendOthThan22e != null)
				{
					_txtDividendOthThan22e.TextChanged += txtDividendOthThan22e_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label128
		{
			get
			{
				return _Label128;
			}

			set
			{
				_Label128 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label160
		{
			get
			{
				return _Label160;
			}

			set
			{
				_Label160 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80M
		{
			get
			{
				return _spr80M;
			}

			set
			{
				_spr80M = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView spr80M_Sheet1
		{
			get
			{
				return _spr80M_Sheet1;
			}

			set
			{
				_spr80M_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAggrPaymentTrans
		{
			get
			{
				return _txtAggrPaymentTrans;
			}

			set
			{
				_txtAggrPaymentTrans = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtNumberOfUsers
		{
			get
			{
				return _txtNumberOfUsers;
			}

			set
			{
				_txtNumberOfUsers = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label377
		{
			get
			{
				return _Label377;
			}

			set
			{
				_Label377 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label378
		{
			get
			{
				return _Label378;
			}

			set
			{
				_Label378 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboSEP
		{
			get
			{
				return _cboSEP;
			}

			set
			{
				_cboSEP = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label437
		{
			get
			{
				return _Label437;
			}

			set
			{
				_Label437 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label454
		{
			get
			{
				return _Label454;
			}

			set
			{
				_Label454 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label452
		{
			get
			{
				return _Label452;
			}

			set
			{
				_Label452 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox IntExp57
		{
			get
			{
				return _IntExp57;
			}

			set
			{
				if (_IntExp57 != null)
				{
					_IntExp57.TextChanged -= txtExpensesSec57_TextChanged;
				}

				_IntExp57 = value;
				if (_IntExp57 != null)
				{
					_IntExp57.TextChanged += txtExpensesSec57_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtUsrIntExp57
		{
			get
			{
				return _txtUsrIntExp57;
			}

			set
			{
				_txtUsrIntExp57 = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox2
		{
			get
			{
				return _MaskedTextBox2;
			}

			set
			{
				_MaskedTextBox2 = value;
			}
		}
		internal virtual System.Windows.Forms.ComboBox cboSection115BAnoAY
		{
			get
			{
				return _cboSection115BAnoAY;
			}

			set
			{
				_cboSection115BAnoAY = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label459
		{
			get
			{
				return _Label459;
			}

			set
			{
				_Label459 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label458
		{
			get
			{
				return _Label458;
			}

			set
			{
				_Label458 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label457
		{
			get
			{
				return _Label457;
			}

			set
			{
				_Label457 = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox msk115BAFormFiledDate
		{
			get
			{
				return _msk115BAFormFiledDate;
			}

			set
			{
				_msk115BAFormFiledDate = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtReceiptNo115BA
		{
			get
			{
				return _txtReceiptNo115BA;
			}

			set
			{
				_txtReceiptNo115BA = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label375
		{
			get
			{
				return _Label375;
			}

			set
			{
				_Label375 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboSection115CurrAY
		{
			get
			{
				return _cboSection115CurrAY;
			}

			set
			{
				_cboSection115CurrAY = value;
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicGenerateJson
		{
			get
			{
				return _PicGenerateJson;
			}

			set
			{
				if (_PicGenerateJson != null)
				{
					_PicGenerateJson.Click -= PicGenerateJson_Click;
					_PicGenerateJson.MouseEnter -= PicGenerateXML_MouseEnter;
				}

				_PicGenerateJson = value;
				if (_PicGenerateJson != null)
				{
					_PicGenerateJson.Click += PicGenerateJson_Click;
					_PicGenerateJson.MouseEnter += PicGenerateXML_MouseEnter;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label456
		{
			get
			{
				return _Label456;
			}

			set
			{
				_Label456 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboSectionCurrAY
		{
			get
			{
				return _cboSectionCurrAY;
			}

			set
			{
				_cboSectionCurrAY = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label460
		{
			get
			{
				return _Label460;
			}

			set
			{
				_Label460 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label461
		{
			get
			{
				return _Label461;
			}

			set
			{
				_Label461 = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox mskSection115CurrAYDate
		{
			get
			{
				return _mskSection115CurrAYDate;
			}

			set
			{
				_mskSection115CurrAYDate = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSection115CurrAYRecNo
		{
			get
			{
				return _txtSection115CurrAYRecNo;
			}

			set
			{
				_txtSection115CurrAYRecNo = value;
			}
		}

		internal virtual System.Windows.Forms.GroupBox grb115BA
		{
			get
			{
				return _grb115BA;
			}

			set
			{
				_grb115BA = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtNoticeNo
		{
			get
			{
				return _txtNoticeNo;
			}

			set
			{
				_txtNoticeNo = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label463
		{
			get
			{
				return _Label463;
			}

			set
			{
				_Label463 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage35
		{
			get
			{
				return _TabPage35;
			}

			set
			{
				_TabPage35 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label2
		{
			get
			{
				return _Label2;
			}

			set
			{
				_Label2 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalVDACG
		{
			get
			{
				return _txtTotalVDACG;
			}

			set
			{
				_txtTotalVDACG = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label195
		{
			get
			{
				return _Label195;
			}

			set
			{
				_Label195 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalVDABP
		{
			get
			{
				return _txtTotalVDABP;
			}

			set
			{
				_txtTotalVDABP = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label464
		{
			get
			{
				return _Label464;
			}

			set
			{
				_Label464 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprVDA
		{
			get
			{
				return _sprVDA;
			}

			set
			{
				if (_sprVDA != null)
				{
					_sprVDA.Advance -= sprVDA_Advance;
					_sprVDA.Change -= sprVDA_Change;
					_sprVDA.MouseDown -= sprVDA_MouseDown;
					_sprVDA.MouseEnter -= sprVDA_MouseEnter;
				}

				_sprVDA = value;
				if (_sprVDA != null)
				{
					_sprVDA.Advance += sprVDA_Advance;
					_sprVDA.Change += sprVDA_Change;
					_sprVDA.MouseDown += sprVDA_MouseDown;
					_sprVDA.MouseEnter += sprVDA_MouseEnter;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1
		{
			get
			{
				return _sprVDA_Sheet1;
			}

			set
			{
				_sprVDA_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label465
		{
			get
			{
				return _Label465;
			}

			set
			{
				_Label465 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtCapitalBalance
		{
			get
			{
				return _txtCapitalBalance;
			}

			set
			{
				_txtCapitalBalance = value;
			}
		}
	}
}
