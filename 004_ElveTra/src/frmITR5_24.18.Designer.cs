using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_24 : global::System.Windows.Forms.Form
	{
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("mskForm10IEADate")]
		private global::System.Windows.Forms.MaskedTextBox _mskForm10IEADate;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label498")]
		private global::System.Windows.Forms.Label _Label498;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("cboOutNewTax")]
		private global::System.Windows.Forms.ComboBox _cboOutNewTax;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label499")]
		private global::System.Windows.Forms.Label _Label499;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("cboPartnerinFirm")]
		private global::System.Windows.Forms.ComboBox _cboPartnerinFirm;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label509")]
		private global::System.Windows.Forms.Label _Label509;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label506")]
		private global::System.Windows.Forms.Label _Label506;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label507")]
		private global::System.Windows.Forms.Label _Label507;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("mskLEIDate")]
		private global::System.Windows.Forms.MaskedTextBox _mskLEIDate;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtLEINumber")]
		private global::System.Windows.Forms.TextBox _txtLEINumber;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label508")]
		private global::System.Windows.Forms.Label _Label508;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprPartnerInFirm")]
		private global::FarPoint.Win.Spread.FpSpread _sprPartnerInFirm;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprPartnerInFirm_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprPartnerInFirm_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("cboITRDueDate")]
		private global::System.Windows.Forms.ComboBox _cboITRDueDate;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label510")]
		private global::System.Windows.Forms.Label _Label510;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtAuditReportUDIN")]
		private global::System.Windows.Forms.TextBox _txtAuditReportUDIN;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label514")]
		private global::System.Windows.Forms.Label _Label514;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtAuditReportAckNo")]
		private global::System.Windows.Forms.TextBox _txtAuditReportAckNo;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label512")]
		private global::System.Windows.Forms.Label _Label512;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("chk44BB")]
		private global::System.Windows.Forms.CheckBox _chk44BB;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("chk44AE")]
		private global::System.Windows.Forms.CheckBox _chk44AE;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("chk44ADA")]
		private global::System.Windows.Forms.CheckBox _chk44ADA;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("chk44AD")]
		private global::System.Windows.Forms.CheckBox _chk44AD;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("chk44ABOther")]
		private global::System.Windows.Forms.CheckBox _chk44ABOther;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("chk44ABsales")]
		private global::System.Windows.Forms.CheckBox _chk44ABsales;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label513")]
		private global::System.Windows.Forms.Label _Label513;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label511")]
		private global::System.Windows.Forms.Label _Label511;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label515")]
		private global::System.Windows.Forms.Label _Label515;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txt92EAckNo")]
		private global::System.Windows.Forms.TextBox _txt92EAckNo;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprOSPTI")]
		private global::FarPoint.Win.Spread.FpSpread _sprOSPTI;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprOSPTI_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprOSPTI_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtOS562XII")]
		private global::System.Windows.Forms.TextBox _txtOS562XII;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label516")]
		private global::System.Windows.Forms.Label _Label516;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtWinningfromgame115BBJ")]
		private global::System.Windows.Forms.TextBox _txtWinningfromgame115BBJ;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label517")]
		private global::System.Windows.Forms.Label _Label517;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label520")]
		private global::System.Windows.Forms.Label _Label520;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprsch80LA")]
		private global::FarPoint.Win.Spread.FpSpread _sprsch80LA;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprsch80LA_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprsch80LA_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label519")]
		private global::System.Windows.Forms.Label _Label519;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSch80IAC")]
		private global::FarPoint.Win.Spread.FpSpread _sprSch80IAC;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSch80IAC_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprSch80IAC_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txt80GGCOther")]
		private global::System.Windows.Forms.TextBox _txt80GGCOther;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txt80GGCCash")]
		private global::System.Windows.Forms.TextBox _txt80GGCCash;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txt80GGCeligibleamt")]
		private global::System.Windows.Forms.TextBox _txt80GGCeligibleamt;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txt80GGCTotal")]
		private global::System.Windows.Forms.TextBox _txt80GGCTotal;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label518")]
		private global::System.Windows.Forms.Label _Label518;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80GGC")]
		private global::FarPoint.Win.Spread.FpSpread _spr80GGC;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80GGC_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label521")]
		private global::System.Windows.Forms.Label _Label521;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtsch80LATotal")]
		private global::System.Windows.Forms.TextBox _txtsch80LATotal;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txt115TD_12")]
		private global::System.Windows.Forms.TextBox _txt115TD_12;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txt115TD_11")]
		private global::System.Windows.Forms.TextBox _txt115TD_11;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txt115TD_10")]
		private global::System.Windows.Forms.TextBox _txt115TD_10;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label535")]
		private global::System.Windows.Forms.Label _Label535;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label536")]
		private global::System.Windows.Forms.Label _Label536;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label537")]
		private global::System.Windows.Forms.Label _Label537;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label538")]
		private global::System.Windows.Forms.Label _Label538;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txt115TD_8")]
		private global::System.Windows.Forms.TextBox _txt115TD_8;


		internal virtual global::System.Windows.Forms.MaskedTextBox mskForm10IEADate
		{
			get
			{
				return _mskForm10IEADate;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskForm10IEADate = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label498
		{
			get
			{
				return _Label498;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label498 = value;
			}
		}


		internal virtual global::System.Windows.Forms.ComboBox cboOutNewTax
		{
			get
			{
				return _cboOutNewTax;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboOutNewTax = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label499
		{
			get
			{
				return _Label499;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label499 = value;
			}
		}


		internal virtual global::System.Windows.Forms.ComboBox cboPartnerinFirm
		{
			get
			{
				return _cboPartnerinFirm;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboPartnerinFirm = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label509
		{
			get
			{
				return _Label509;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label509 = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label506
		{
			get
			{
				return _Label506;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label506 = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label507
		{
			get
			{
				return _Label507;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label507 = value;
			}
		}


		internal virtual global::System.Windows.Forms.MaskedTextBox mskLEIDate
		{
			get
			{
				return _mskLEIDate;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskLEIDate = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txtLEINumber
		{
			get
			{
				return _txtLEINumber;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtLEINumber = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label508
		{
			get
			{
				return _Label508;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label508 = value;
			}
		}


		internal virtual global::FarPoint.Win.Spread.FpSpread sprPartnerInFirm
		{
			get
			{
				return _sprPartnerInFirm;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprPartnerInFirm_Advance);
				global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(sprPartnerInFirm_MouseDown);
				global::FarPoint.Win.Spread.FpSpread sprPartnerInFirm = _sprPartnerInFirm;
				if (sprPartnerInFirm != null)
				{
					sprPartnerInFirm.Advance -= value2;
					sprPartnerInFirm.MouseDown -= value3;
				}
				_sprPartnerInFirm = value;
				sprPartnerInFirm = _sprPartnerInFirm;
				if (sprPartnerInFirm != null)
				{
					sprPartnerInFirm.Advance += value2;
					sprPartnerInFirm.MouseDown += value3;
				}
			}
		}


		internal virtual global::FarPoint.Win.Spread.SheetView sprPartnerInFirm_Sheet1
		{
			get
			{
				return _sprPartnerInFirm_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprPartnerInFirm_Sheet1 = value;
			}
		}


		internal virtual global::System.Windows.Forms.ComboBox cboITRDueDate
		{
			get
			{
				return _cboITRDueDate;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboITRDueDate = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label510
		{
			get
			{
				return _Label510;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label510 = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txtAuditReportUDIN
		{
			get
			{
				return _txtAuditReportUDIN;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtAuditReportUDIN = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label514
		{
			get
			{
				return _Label514;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label514 = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txtAuditReportAckNo
		{
			get
			{
				return _txtAuditReportAckNo;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtAuditReportAckNo = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label512
		{
			get
			{
				return _Label512;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label512 = value;
			}
		}


		internal virtual global::System.Windows.Forms.CheckBox chk44BB
		{
			get
			{
				return _chk44BB;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chk44BB = value;
			}
		}


		internal virtual global::System.Windows.Forms.CheckBox chk44AE
		{
			get
			{
				return _chk44AE;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chk44AE = value;
			}
		}


		internal virtual global::System.Windows.Forms.CheckBox chk44ADA
		{
			get
			{
				return _chk44ADA;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chk44ADA = value;
			}
		}


		internal virtual global::System.Windows.Forms.CheckBox chk44AD
		{
			get
			{
				return _chk44AD;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chk44AD = value;
			}
		}


		internal virtual global::System.Windows.Forms.CheckBox chk44ABOther
		{
			get
			{
				return _chk44ABOther;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chk44ABOther = value;
			}
		}


		internal virtual global::System.Windows.Forms.CheckBox chk44ABsales
		{
			get
			{
				return _chk44ABsales;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chk44ABsales = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label513
		{
			get
			{
				return _Label513;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label513 = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label511
		{
			get
			{
				return _Label511;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label511 = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label515
		{
			get
			{
				return _Label515;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label515 = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txt92EAckNo
		{
			get
			{
				return _txt92EAckNo;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt92EAckNo = value;
			}
		}


		internal virtual global::FarPoint.Win.Spread.FpSpread sprOSPTI
		{
			get
			{
				return _sprOSPTI;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprOSPTI_Change);
				global::FarPoint.Win.Spread.AdvanceEventHandler value3 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprOSPTI_Advance);
				global::System.Windows.Forms.MouseEventHandler value4 = new global::System.Windows.Forms.MouseEventHandler(sprOSPTI_MouseDown);
				global::FarPoint.Win.Spread.FpSpread sprOSPTI = _sprOSPTI;
				if (sprOSPTI != null)
				{
					sprOSPTI.Change -= value2;
					sprOSPTI.Advance -= value3;
					sprOSPTI.MouseDown -= value4;
				}
				_sprOSPTI = value;
				sprOSPTI = _sprOSPTI;
				if (sprOSPTI != null)
				{
					sprOSPTI.Change += value2;
					sprOSPTI.Advance += value3;
					sprOSPTI.MouseDown += value4;
				}
			}
		}


		internal virtual global::FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
		{
			get
			{
				return _sprOSPTI_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprOSPTI_Sheet1 = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txtOS562XII
		{
			get
			{
				return _txtOS562XII;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(txtOS562XII_TextChanged);
				global::System.Windows.Forms.TextBox txtOS562XII = _txtOS562XII;
				if (txtOS562XII != null)
				{
					txtOS562XII.TextChanged -= value2;
				}
				_txtOS562XII = value;
				txtOS562XII = _txtOS562XII;
				if (txtOS562XII != null)
				{
					txtOS562XII.TextChanged += value2;
				}
			}
		}


		internal virtual global::System.Windows.Forms.Label Label516
		{
			get
			{
				return _Label516;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label516 = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txtWinningfromgame115BBJ
		{
			get
			{
				return _txtWinningfromgame115BBJ;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(txtWinningFromLotteries_TextChanged);
				global::System.Windows.Forms.TextBox txtWinningfromgame115BBJ = _txtWinningfromgame115BBJ;
				if (txtWinningfromgame115BBJ != null)
				{
					txtWinningfromgame115BBJ.TextChanged -= value2;
				}
				_txtWinningfromgame115BBJ = value;
				txtWinningfromgame115BBJ = _txtWinningfromgame115BBJ;
				if (txtWinningfromgame115BBJ != null)
				{
					txtWinningfromgame115BBJ.TextChanged += value2;
				}
			}
		}


		internal virtual global::System.Windows.Forms.Label Label517
		{
			get
			{
				return _Label517;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label517 = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label520
		{
			get
			{
				return _Label520;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label520 = value;
			}
		}


		internal virtual global::FarPoint.Win.Spread.FpSpread sprsch80LA
		{
			get
			{
				return _sprsch80LA;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(sprsch80LA_Enter);
				global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(sprSch80LA_MouseDown);
				global::FarPoint.Win.Spread.AdvanceEventHandler value4 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprsch80LA_Advance);
				global::FarPoint.Win.Spread.ChangeEventHandler value5 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprsch80LA_Change);
				global::FarPoint.Win.Spread.FpSpread sprsch80LA = _sprsch80LA;
				if (sprsch80LA != null)
				{
					sprsch80LA.Enter -= value2;
					sprsch80LA.MouseDown -= value3;
					sprsch80LA.Advance -= value4;
					sprsch80LA.Change -= value5;
				}
				_sprsch80LA = value;
				sprsch80LA = _sprsch80LA;
				if (sprsch80LA != null)
				{
					sprsch80LA.Enter += value2;
					sprsch80LA.MouseDown += value3;
					sprsch80LA.Advance += value4;
					sprsch80LA.Change += value5;
				}
			}
		}


		internal virtual global::FarPoint.Win.Spread.SheetView sprsch80LA_Sheet1
		{
			get
			{
				return _sprsch80LA_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprsch80LA_Sheet1 = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label519
		{
			get
			{
				return _Label519;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label519 = value;
			}
		}


		internal virtual global::FarPoint.Win.Spread.FpSpread sprSch80IAC
		{
			get
			{
				return _sprSch80IAC;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(sprsch80LA_Leave);
				global::System.EventHandler value3 = new global::System.EventHandler(sprSch80IAC_Enter);
				global::System.EventHandler value4 = new global::System.EventHandler(sprSch80IAC_Leave);
				global::System.Windows.Forms.MouseEventHandler value5 = new global::System.Windows.Forms.MouseEventHandler(sprSch80IAC_MouseDown);
				global::FarPoint.Win.Spread.AdvanceEventHandler value6 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprSch80IAC_Advance);
				global::FarPoint.Win.Spread.FpSpread sprSch80IAC = _sprSch80IAC;
				if (sprSch80IAC != null)
				{
					sprSch80IAC.Leave -= value2;
					sprSch80IAC.Enter -= value3;
					sprSch80IAC.Leave -= value4;
					sprSch80IAC.MouseDown -= value5;
					sprSch80IAC.Advance -= value6;
				}
				_sprSch80IAC = value;
				sprSch80IAC = _sprSch80IAC;
				if (sprSch80IAC != null)
				{
					sprSch80IAC.Leave += value2;
					sprSch80IAC.Enter += value3;
					sprSch80IAC.Leave += value4;
					sprSch80IAC.MouseDown += value5;
					sprSch80IAC.Advance += value6;
				}
			}
		}


		internal virtual global::FarPoint.Win.Spread.SheetView sprSch80IAC_Sheet1
		{
			get
			{
				return _sprSch80IAC_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSch80IAC_Sheet1 = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txt80GGCOther
		{
			get
			{
				return _txt80GGCOther;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCOther = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txt80GGCCash
		{
			get
			{
				return _txt80GGCCash;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCCash = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txt80GGCeligibleamt
		{
			get
			{
				return _txt80GGCeligibleamt;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCeligibleamt = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txt80GGCTotal
		{
			get
			{
				return _txt80GGCTotal;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCTotal = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label518
		{
			get
			{
				return _Label518;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label518 = value;
			}
		}


		internal virtual global::FarPoint.Win.Spread.FpSpread spr80GGC
		{
			get
			{
				return _spr80GGC;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(spr80GGC_Enter);
				global::System.EventHandler value3 = new global::System.EventHandler(spr80GGC_Leave);
				global::System.Windows.Forms.MouseEventHandler value4 = new global::System.Windows.Forms.MouseEventHandler(spr80GGC_MouseDown);
				global::FarPoint.Win.Spread.AdvanceEventHandler value5 = new global::FarPoint.Win.Spread.AdvanceEventHandler(spr80GGC_Advance);
				global::FarPoint.Win.Spread.ChangeEventHandler value6 = new global::FarPoint.Win.Spread.ChangeEventHandler(spr80GGC_Change);
				global::FarPoint.Win.Spread.FpSpread spr80GGC = _spr80GGC;
				if (spr80GGC != null)
				{
					spr80GGC.Enter -= value2;
					spr80GGC.Leave -= value3;
					spr80GGC.MouseDown -= value4;
					spr80GGC.Advance -= value5;
					spr80GGC.Change -= value6;
				}
				_spr80GGC = value;
				spr80GGC = _spr80GGC;
				if (spr80GGC != null)
				{
					spr80GGC.Enter += value2;
					spr80GGC.Leave += value3;
					spr80GGC.MouseDown += value4;
					spr80GGC.Advance += value5;
					spr80GGC.Change += value6;
				}
			}
		}


		internal virtual global::FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
		{
			get
			{
				return _spr80GGC_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_spr80GGC_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label521
		{
			get
			{
				return _Label521;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label521 = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txtsch80LATotal
		{
			get
			{
				return _txtsch80LATotal;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtsch80LATotal = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txt115TD_12
		{
			get
			{
				return _txt115TD_12;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt115TD_12 = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txt115TD_11
		{
			get
			{
				return _txt115TD_11;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(txt115TD_1_TextChanged);
				global::System.Windows.Forms.TextBox txt115TD_ = _txt115TD_11;
				if (txt115TD_ != null)
				{
					txt115TD_.TextChanged -= value2;
				}
				_txt115TD_11 = value;
				txt115TD_ = _txt115TD_11;
				if (txt115TD_ != null)
				{
					txt115TD_.TextChanged += value2;
				}
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txt115TD_10
		{
			get
			{
				return _txt115TD_10;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(txt115TD_1_TextChanged);
				global::System.Windows.Forms.TextBox txt115TD_ = _txt115TD_10;
				if (txt115TD_ != null)
				{
					txt115TD_.TextChanged -= value2;
				}
				_txt115TD_10 = value;
				txt115TD_ = _txt115TD_10;
				if (txt115TD_ != null)
				{
					txt115TD_.TextChanged += value2;
				}
			}
		}


		internal virtual global::System.Windows.Forms.Label Label535
		{
			get
			{
				return _Label535;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label535 = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label536
		{
			get
			{
				return _Label536;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label536 = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label537
		{
			get
			{
				return _Label537;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label537 = value;
			}
		}


		internal virtual global::System.Windows.Forms.Label Label538
		{
			get
			{
				return _Label538;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label538 = value;
			}
		}


		internal virtual global::System.Windows.Forms.TextBox txt115TD_8
		{
			get
			{
				return _txt115TD_8;
			}
			[System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(txt115TD_1_TextChanged);
				global::System.Windows.Forms.TextBox txt115TD_ = _txt115TD_8;
				if (txt115TD_ != null)
				{
					txt115TD_.TextChanged -= value2;
				}
				_txt115TD_8 = value;
				txt115TD_ = _txt115TD_8;
				if (txt115TD_ != null)
				{
					txt115TD_.TextChanged += value2;
				}
			}
		}
	}
}
