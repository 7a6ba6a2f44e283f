using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5_26 : Form
	{
		[AccessedThroughProperty("Label264")]
		private Label _Label264;

		[AccessedThroughProperty("Label263")]
		private Label _Label263;

		[AccessedThroughProperty("Label202")]
		private Label _Label202;

		[AccessedThroughProperty("Label176")]
		private Label _Label176;

		[AccessedThroughProperty("txtDividend22e")]
		private TextBox _txtDividend22e;

		[AccessedThroughProperty("Label160")]
		private Label _Label160;

		[AccessedThroughProperty("txtDividendOthThan22e")]
		private TextBox _txtDividendOthThan22e;

		[AccessedThroughProperty("Label161")]
		private Label _Label161;

		[AccessedThroughProperty("txtForm10IEAckNo")]
		private TextBox _txtForm10IEAckNo;

		[AccessedThroughProperty("mskForm10IEDate")]
		private MaskedTextBox _mskForm10IEDate;

		[AccessedThroughProperty("txtAudFrmAadhaar")]
		private TextBox _txtAudFrmAadhaar;

		[AccessedThroughProperty("Label358")]
		private Label _Label358;

		[AccessedThroughProperty("Label378")]
		private Label _Label378;

		[AccessedThroughProperty("GroupBox1")]
		private GroupBox _GroupBox1;

		[AccessedThroughProperty("rdoNotOpt")]
		private RadioButton _rdoNotOpt;

		[AccessedThroughProperty("rdoOptNow")]
		private RadioButton _rdoOptNow;

		[AccessedThroughProperty("Label30")]
		private Label _Label30;

		[AccessedThroughProperty("cboNewTaxRegimeAY2122")]
		private ComboBox _cboNewTaxRegimeAY2122;

		[AccessedThroughProperty("Label238")]
		private Label _Label238;

		[AccessedThroughProperty("Label240")]
		private Label _Label240;

		[AccessedThroughProperty("cboSEP")]
		private ComboBox _cboSEP;

		[AccessedThroughProperty("txtAggrPaymentTrans")]
		private ComboBox _txtAggrPaymentTrans;

		[AccessedThroughProperty("Label447")]
		private Label _Label447;

		[AccessedThroughProperty("txtNumberOfUsers")]
		private TextBox _txtNumberOfUsers;

		[AccessedThroughProperty("Label449")]
		private Label _Label449;

		[AccessedThroughProperty("txtIntExp57")]
		private TextBox _txtIntExp57;

		[AccessedThroughProperty("txtUsrIntExp57")]
		private TextBox _txtUsrIntExp57;

		[AccessedThroughProperty("Label450")]
		private Label _Label450;

		[AccessedThroughProperty("Label451")]
		private Label _Label451;

		[AccessedThroughProperty("txtAdjustedUnderSec115JCb")]
		private TextBox _txtAdjustedUnderSec115JCb;

		[AccessedThroughProperty("txtAdjustedUnderSec115JCa")]
		private TextBox _txtAdjustedUnderSec115JCa;

		[AccessedThroughProperty("Label458")]
		private Label _Label458;

		[AccessedThroughProperty("Label452")]
		private Label _Label452;

		[AccessedThroughProperty("TabPage31")]
		private TabPage _TabPage31;

		[AccessedThroughProperty("sprVDA")]
		private FarPoint.Win.Spread.FpSpread _sprVDA;

		[AccessedThroughProperty("sprVDA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprVDA_Sheet1;

		[AccessedThroughProperty("Label216")]
		private Label _Label216;

		[AccessedThroughProperty("Label269")]
		private Label _Label269;

		[AccessedThroughProperty("txtTotalVDACG")]
		private TextBox _txtTotalVDACG;

		[AccessedThroughProperty("Label446")]
		private Label _Label446;

		[AccessedThroughProperty("txtTotalVDABP")]
		private TextBox _txtTotalVDABP;

		[AccessedThroughProperty("txtCGC2")]
		private TextBox _txtCGC2;

		[AccessedThroughProperty("Label482")]
		private Label _Label482;

		[AccessedThroughProperty("txtCGC3")]
		private TextBox _txtCGC3;

		[AccessedThroughProperty("Label459")]
		private Label _Label459;

		[AccessedThroughProperty("txtTotalCGTI")]
		private TextBox _txtTotalCGTI;

		[AccessedThroughProperty("Label484")]
		private Label _Label484;

		[AccessedThroughProperty("txtVDACG")]
		private TextBox _txtVDACG;

		[AccessedThroughProperty("Label483")]
		private Label _Label483;

		[AccessedThroughProperty("lblITR5")]
		private Label _lblITR5;

		[AccessedThroughProperty("CBBFLAEditFlag")]
		private CheckBox _CBBFLAEditFlag;

		[AccessedThroughProperty("CBCYLAEditFlag")]
		private CheckBox _CBCYLAEditFlag;

		[AccessedThroughProperty("Label155")]
		private Label _Label155;

		[AccessedThroughProperty("sprTPSAPaymentDetails")]
		private FarPoint.Win.Spread.FpSpread _sprTPSAPaymentDetails;

		[AccessedThroughProperty("sprTPSAPaymentDetails_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprTPSAPaymentDetails_Sheet1;

		[AccessedThroughProperty("lblDDTPayment")]
		private Label _lblDDTPayment;

		[AccessedThroughProperty("txtNetTaxPayable")]
		private TextBox _txtNetTaxPayable;

		[AccessedThroughProperty("txtTaxesPaid")]
		private TextBox _txtTaxesPaid;

		[AccessedThroughProperty("txtTotalAdditionalTax")]
		private TextBox _txtTotalAdditionalTax;

		[AccessedThroughProperty("txtHealthEducationCess")]
		private TextBox _txtHealthEducationCess;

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

		internal virtual Label Label202
		{
			get
			{
				return _Label202;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label202 = value;
			}
		}

		internal virtual Label Label176
		{
			get
			{
				return _Label176;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label176 = value;
			}
		}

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
				TextBox textBox = _txtDividend22e;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtDividend22e = value;
				textBox = _txtDividend22e;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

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
				TextBox textBox = _txtDividendOthThan22e;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtDividendOthThan22e = value;
				textBox = _txtDividendOthThan22e;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label161
		{
			get
			{
				return _Label161;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label161 = value;
			}
		}

		internal virtual TextBox txtForm10IEAckNo
		{
			get
			{
				return _txtForm10IEAckNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtForm10IEAckNo = value;
			}
		}

		internal virtual MaskedTextBox mskForm10IEDate
		{
			get
			{
				return _mskForm10IEDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskForm10IEDate = value;
			}
		}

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

		internal virtual Label Label358
		{
			get
			{
				return _Label358;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label358 = value;
			}
		}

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

		internal virtual GroupBox GroupBox1
		{
			get
			{
				return _GroupBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_GroupBox1 = value;
			}
		}

		internal virtual RadioButton rdoNotOpt
		{
			get
			{
				return _rdoNotOpt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_rdoNotOpt = value;
			}
		}

		internal virtual RadioButton rdoOptNow
		{
			get
			{
				return _rdoOptNow;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_rdoOptNow = value;
			}
		}

		internal virtual Label Label30
		{
			get
			{
				return _Label30;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label30 = value;
			}
		}

		internal virtual ComboBox cboNewTaxRegimeAY2122
		{
			get
			{
				return _cboNewTaxRegimeAY2122;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = cboNewTaxRegimeAY2122_SelectedIndexChanged;
				ComboBox comboBox = _cboNewTaxRegimeAY2122;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= eventHandler;
				}
				_cboNewTaxRegimeAY2122 = value;
				comboBox = _cboNewTaxRegimeAY2122;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label238
		{
			get
			{
				return _Label238;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label238 = value;
			}
		}

		internal virtual Label Label240
		{
			get
			{
				return _Label240;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label240 = value;
			}
		}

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

		internal virtual ComboBox txtAggrPaymentTrans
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

		internal virtual Label Label447
		{
			get
			{
				return _Label447;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label447 = value;
			}
		}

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

		internal virtual Label Label449
		{
			get
			{
				return _Label449;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label449 = value;
			}
		}

		internal virtual TextBox txtIntExp57
		{
			get
			{
				return _txtIntExp57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtExpensesSec57_TextChanged;
				TextBox textBox = _txtIntExp57;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtIntExp57 = value;
				textBox = _txtIntExp57;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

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

		internal virtual TextBox txtAdjustedUnderSec115JCb
		{
			get
			{
				return _txtAdjustedUnderSec115JCb;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAdjustedUnderSec115JCb = value;
			}
		}

		internal virtual TextBox txtAdjustedUnderSec115JCa
		{
			get
			{
				return _txtAdjustedUnderSec115JCa;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtAdjustedUnderSec115JC_TextChanged;
				TextBox textBox = _txtAdjustedUnderSec115JCa;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtAdjustedUnderSec115JCa = value;
				textBox = _txtAdjustedUnderSec115JCa;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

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

		internal virtual TabPage TabPage31
		{
			get
			{
				return _TabPage31;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage31 = value;
			}
		}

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
				FarPoint.Win.Spread.FpSpread fpSpread = _sprVDA;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					fpSpread.MouseDown -= value4;
				}
				_sprVDA = value;
				fpSpread = _sprVDA;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					fpSpread.MouseDown += value4;
				}
			}
		}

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

		internal virtual Label Label269
		{
			get
			{
				return _Label269;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label269 = value;
			}
		}

		internal virtual TextBox txtTotalVDACG
		{
			get
			{
				return _txtTotalVDACG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtCGC2_TextChanged;
				EventHandler eventHandler2 = txtVDACG_TextChanged;
				TextBox textBox = _txtTotalVDACG;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
					textBox.TextChanged -= eventHandler2;
				}
				_txtTotalVDACG = value;
				textBox = _txtTotalVDACG;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
					textBox.TextChanged += eventHandler2;
				}
			}
		}

		internal virtual Label Label446
		{
			get
			{
				return _Label446;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label446 = value;
			}
		}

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

		internal virtual TextBox txtCGC2
		{
			get
			{
				return _txtCGC2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtTotalCG_TextChanged;
				EventHandler eventHandler2 = txtCGC2_TextChanged;
				TextBox textBox = _txtCGC2;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
					textBox.TextChanged -= eventHandler2;
				}
				_txtCGC2 = value;
				textBox = _txtCGC2;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
					textBox.TextChanged += eventHandler2;
				}
			}
		}

		internal virtual Label Label482
		{
			get
			{
				return _Label482;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label482 = value;
			}
		}

		internal virtual TextBox txtCGC3
		{
			get
			{
				return _txtCGC3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCGC3 = value;
			}
		}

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

		internal virtual TextBox txtTotalCGTI
		{
			get
			{
				return _txtTotalCGTI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtHPIncome_TextChanged;
				TextBox textBox = _txtTotalCGTI;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtTotalCGTI = value;
				textBox = _txtTotalCGTI;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label484
		{
			get
			{
				return _Label484;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label484 = value;
			}
		}

		internal virtual TextBox txtVDACG
		{
			get
			{
				return _txtVDACG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtHPIncome_TextChanged;
				EventHandler eventHandler2 = txtVDACG_TextChanged;
				TextBox textBox = _txtVDACG;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
					textBox.TextChanged -= eventHandler2;
				}
				_txtVDACG = value;
				textBox = _txtVDACG;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
					textBox.TextChanged += eventHandler2;
				}
			}
		}

		internal virtual Label Label483
		{
			get
			{
				return _Label483;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label483 = value;
			}
		}

		internal virtual Label lblITR5
		{
			get
			{
				return _lblITR5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblITR5 = value;
			}
		}

		internal virtual CheckBox CBBFLAEditFlag
		{
			get
			{
				return _CBBFLAEditFlag;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_CBBFLAEditFlag = value;
			}
		}

		internal virtual CheckBox CBCYLAEditFlag
		{
			get
			{
				return _CBCYLAEditFlag;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_CBCYLAEditFlag = value;
			}
		}

		internal virtual Label Label155
		{
			get
			{
				return _Label155;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label155 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTPSAPaymentDetails
		{
			get
			{
				return _sprTPSAPaymentDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprTPSAPaymentDetails_EditChange;
				FarPoint.Win.Spread.AdvanceEventHandler value3 = sprTPSAPaymentDetails_Advance;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprTPSAPaymentDetails;
				if (fpSpread != null)
				{
					fpSpread.EditChange -= value2;
					fpSpread.Advance -= value3;
				}
				_sprTPSAPaymentDetails = value;
				fpSpread = _sprTPSAPaymentDetails;
				if (fpSpread != null)
				{
					fpSpread.EditChange += value2;
					fpSpread.Advance += value3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTPSAPaymentDetails_Sheet1
		{
			get
			{
				return _sprTPSAPaymentDetails_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprTPSAPaymentDetails_Sheet1 = value;
			}
		}

		internal virtual Label lblDDTPayment
		{
			get
			{
				return _lblDDTPayment;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblDDTPayment = value;
			}
		}

		internal virtual TextBox txtNetTaxPayable
		{
			get
			{
				return _txtNetTaxPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtNetTaxPayable = value;
			}
		}

		internal virtual TextBox txtTaxesPaid
		{
			get
			{
				return _txtTaxesPaid;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxesPaid = value;
			}
		}

		internal virtual TextBox txtTotalAdditionalTax
		{
			get
			{
				return _txtTotalAdditionalTax;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
				TextBox textBox = _txtTotalAdditionalTax;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtTotalAdditionalTax = value;
				textBox = _txtTotalAdditionalTax;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual TextBox txtHealthEducationCess
		{
			get
			{
				return _txtHealthEducationCess;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
				TextBox textBox = _txtHealthEducationCess;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtHealthEducationCess = value;
				textBox = _txtHealthEducationCess;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}
	}
}
