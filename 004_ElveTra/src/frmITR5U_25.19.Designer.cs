using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		private System.Windows.Forms.Label _Label514;

		internal virtual System.Windows.Forms.Label Label514
		{
			get
			{
				return _Label514;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label514 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtAuditReportAckNo;

		internal virtual System.Windows.Forms.TextBox txtAuditReportAckNo
		{
			get
			{
				return _txtAuditReportAckNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAuditReportAckNo = value;
			}
		}
		private System.Windows.Forms.Label _Label512;

		internal virtual System.Windows.Forms.Label Label512
		{
			get
			{
				return _Label512;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label512 = value;
			}
		}
		private System.Windows.Forms.CheckBox _chk44BB;

		internal virtual System.Windows.Forms.CheckBox chk44BB
		{
			get
			{
				return _chk44BB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chk44BB = value;
			}
		}
		private System.Windows.Forms.CheckBox _chk44AE;

		internal virtual System.Windows.Forms.CheckBox chk44AE
		{
			get
			{
				return _chk44AE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chk44AE = value;
			}
		}
		private System.Windows.Forms.CheckBox _chk44ADA;

		internal virtual System.Windows.Forms.CheckBox chk44ADA
		{
			get
			{
				return _chk44ADA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chk44ADA = value;
			}
		}
		private System.Windows.Forms.CheckBox _chk44AD;

		internal virtual System.Windows.Forms.CheckBox chk44AD
		{
			get
			{
				return _chk44AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chk44AD = value;
			}
		}
		private System.Windows.Forms.CheckBox _chk44ABOther;

		internal virtual System.Windows.Forms.CheckBox chk44ABOther
		{
			get
			{
				return _chk44ABOther;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chk44ABOther = value;
			}
		}
		private System.Windows.Forms.CheckBox _chk44ABsales;

		internal virtual System.Windows.Forms.CheckBox chk44ABsales
		{
			get
			{
				return _chk44ABsales;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chk44ABsales = value;
			}
		}
		private System.Windows.Forms.Label _Label513;

		internal virtual System.Windows.Forms.Label Label513
		{
			get
			{
				return _Label513;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label513 = value;
			}
		}
		private System.Windows.Forms.Label _Label511;

		internal virtual System.Windows.Forms.Label Label511
		{
			get
			{
				return _Label511;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label511 = value;
			}
		}
		private System.Windows.Forms.Label _Label515;

		internal virtual System.Windows.Forms.Label Label515
		{
			get
			{
				return _Label515;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label515 = value;
			}
		}
		private System.Windows.Forms.TextBox _txt92EAckNo;

		internal virtual System.Windows.Forms.TextBox txt92EAckNo
		{
			get
			{
				return _txt92EAckNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt92EAckNo = value;
			}
		}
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
				FarPoint.Win.Spread.ChangeEventHandler _m_sprOSPTI_Change = sprOSPTI_Change;
				FarPoint.Win.Spread.AdvanceEventHandler _m_sprOSPTI_Advance = sprOSPTI_Advance;
				System.Windows.Forms.MouseEventHandler _m_sprOSPTI_MouseDown = sprOSPTI_MouseDown;
				if (_sprOSPTI != null)
				{
					_sprOSPTI.Change -= _m_sprOSPTI_Change;
					_sprOSPTI.Advance -= _m_sprOSPTI_Advance;
					_sprOSPTI.MouseDown -= _m_sprOSPTI_MouseDown;
				}
				_sprOSPTI = value;
				if (_sprOSPTI != null)
				{
					_sprOSPTI.Change += _m_sprOSPTI_Change;
					_sprOSPTI.Advance += _m_sprOSPTI_Advance;
					_sprOSPTI.MouseDown += _m_sprOSPTI_MouseDown;
				}
			}
		}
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
		private System.Windows.Forms.TextBox _txtOS562XII;

		internal virtual System.Windows.Forms.TextBox txtOS562XII
		{
			get
			{
				return _txtOS562XII;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler _m_txtOS562XII_TextChanged = txtOS562XII_TextChanged;
				if (_txtOS562XII != null)
				{
					_txtOS562XII.TextChanged -= _m_txtOS562XII_TextChanged;
				}
				_txtOS562XII = value;
				if (_txtOS562XII != null)
				{
					_txtOS562XII.TextChanged += _m_txtOS562XII_TextChanged;
				}
			}
		}
		private System.Windows.Forms.Label _Label516;

		internal virtual System.Windows.Forms.Label Label516
		{
			get
			{
				return _Label516;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label516 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtWinningfromgame115BBJ;

		internal virtual System.Windows.Forms.TextBox txtWinningfromgame115BBJ
		{
			get
			{
				return _txtWinningfromgame115BBJ;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler _m_txtWinningfromgame115BBJ_TextChanged = txtWinningFromLotteries_TextChanged;
				if (_txtWinningfromgame115BBJ != null)
				{
					_txtWinningfromgame115BBJ.TextChanged -= _m_txtWinningfromgame115BBJ_TextChanged;
				}
				_txtWinningfromgame115BBJ = value;
				if (_txtWinningfromgame115BBJ != null)
				{
					_txtWinningfromgame115BBJ.TextChanged += _m_txtWinningfromgame115BBJ_TextChanged;
				}
			}
		}
		private System.Windows.Forms.Label _Label517;

		internal virtual System.Windows.Forms.Label Label517
		{
			get
			{
				return _Label517;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label517 = value;
			}
		}
		private System.Windows.Forms.Label _Label520;

		internal virtual System.Windows.Forms.Label Label520
		{
			get
			{
				return _Label520;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label520 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprsch80LA;

		internal virtual FarPoint.Win.Spread.FpSpread sprsch80LA
		{
			get
			{
				return _sprsch80LA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler _m_sprsch80LA_Enter = sprsch80LA_Enter;
				System.Windows.Forms.MouseEventHandler _m_sprsch80LA_MouseDown = sprSch80LA_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler _m_sprsch80LA_Advance = sprsch80LA_Advance;
				FarPoint.Win.Spread.ChangeEventHandler _m_sprsch80LA_Change = sprsch80LA_Change;
				if (_sprsch80LA != null)
				{
					_sprsch80LA.Enter -= _m_sprsch80LA_Enter;
					_sprsch80LA.MouseDown -= _m_sprsch80LA_MouseDown;
					_sprsch80LA.Advance -= _m_sprsch80LA_Advance;
					_sprsch80LA.Change -= _m_sprsch80LA_Change;
				}
				_sprsch80LA = value;
				if (_sprsch80LA != null)
				{
					_sprsch80LA.Enter += _m_sprsch80LA_Enter;
					_sprsch80LA.MouseDown += _m_sprsch80LA_MouseDown;
					_sprsch80LA.Advance += _m_sprsch80LA_Advance;
					_sprsch80LA.Change += _m_sprsch80LA_Change;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprsch80LA_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprsch80LA_Sheet1
		{
			get
			{
				return _sprsch80LA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprsch80LA_Sheet1 = value;
			}
		}
		private System.Windows.Forms.Label _Label519;

		internal virtual System.Windows.Forms.Label Label519
		{
			get
			{
				return _Label519;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label519 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprSch80IAC;

		internal virtual FarPoint.Win.Spread.FpSpread sprSch80IAC
		{
			get
			{
				return _sprSch80IAC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler _m_sprsch80LA_Leave = sprsch80LA_Leave;
				EventHandler _m_sprSch80IAC_Enter = sprSch80IAC_Enter;
				EventHandler _m_sprSch80IAC_Leave = sprSch80IAC_Leave;
				System.Windows.Forms.MouseEventHandler _m_sprSch80IAC_MouseDown = sprSch80IAC_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler _m_sprSch80IAC_Advance = sprSch80IAC_Advance;
				if (_sprSch80IAC != null)
				{
					_sprSch80IAC.Leave -= _m_sprsch80LA_Leave;
					_sprSch80IAC.Enter -= _m_sprSch80IAC_Enter;
					_sprSch80IAC.Leave -= _m_sprSch80IAC_Leave;
					_sprSch80IAC.MouseDown -= _m_sprSch80IAC_MouseDown;
					_sprSch80IAC.Advance -= _m_sprSch80IAC_Advance;
				}
				_sprSch80IAC = value;
				if (_sprSch80IAC != null)
				{
					_sprSch80IAC.Leave += _m_sprsch80LA_Leave;
					_sprSch80IAC.Enter += _m_sprSch80IAC_Enter;
					_sprSch80IAC.Leave += _m_sprSch80IAC_Leave;
					_sprSch80IAC.MouseDown += _m_sprSch80IAC_MouseDown;
					_sprSch80IAC.Advance += _m_sprSch80IAC_Advance;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprSch80IAC_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprSch80IAC_Sheet1
		{
			get
			{
				return _sprSch80IAC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch80IAC_Sheet1 = value;
			}
		}
		private System.Windows.Forms.TextBox _txt80GGCOther;

		internal virtual System.Windows.Forms.TextBox txt80GGCOther
		{
			get
			{
				return _txt80GGCOther;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCOther = value;
			}
		}
		private System.Windows.Forms.TextBox _txt80GGCCash;

		internal virtual System.Windows.Forms.TextBox txt80GGCCash
		{
			get
			{
				return _txt80GGCCash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCCash = value;
			}
		}
		private System.Windows.Forms.TextBox _txt80GGCeligibleamt;

		internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
		{
			get
			{
				return _txt80GGCeligibleamt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCeligibleamt = value;
			}
		}
		private System.Windows.Forms.TextBox _txt80GGCTotal;

		internal virtual System.Windows.Forms.TextBox txt80GGCTotal
		{
			get
			{
				return _txt80GGCTotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCTotal = value;
			}
		}
		private System.Windows.Forms.Label _Label518;

		internal virtual System.Windows.Forms.Label Label518
		{
			get
			{
				return _Label518;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label518 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _spr80GGC;

		internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
		{
			get
			{
				return _spr80GGC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler _m_spr80GGC_Enter = spr80GGC_Enter;
				EventHandler _m_spr80GGC_Leave = spr80GGC_Leave;
				System.Windows.Forms.MouseEventHandler _m_spr80GGC_MouseDown = spr80GGC_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler _m_spr80GGC_Advance = spr80GGC_Advance;
				FarPoint.Win.Spread.ChangeEventHandler _m_spr80GGC_Change = spr80GGC_Change;
				if (_spr80GGC != null)
				{
					_spr80GGC.Enter -= _m_spr80GGC_Enter;
					_spr80GGC.Leave -= _m_spr80GGC_Leave;
					_spr80GGC.MouseDown -= _m_spr80GGC_MouseDown;
					_spr80GGC.Advance -= _m_spr80GGC_Advance;
					_spr80GGC.Change -= _m_spr80GGC_Change;
				}
				_spr80GGC = value;
				if (_spr80GGC != null)
				{
					_spr80GGC.Enter += _m_spr80GGC_Enter;
					_spr80GGC.Leave += _m_spr80GGC_Leave;
					_spr80GGC.MouseDown += _m_spr80GGC_MouseDown;
					_spr80GGC.Advance += _m_spr80GGC_Advance;
					_spr80GGC.Change += _m_spr80GGC_Change;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
		{
			get
			{
				return _spr80GGC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80GGC_Sheet1 = value;
			}
		}
		private System.Windows.Forms.Label _Label521;

		internal virtual System.Windows.Forms.Label Label521
		{
			get
			{
				return _Label521;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label521 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtsch80LATotal;

		internal virtual System.Windows.Forms.TextBox txtsch80LATotal
		{
			get
			{
				return _txtsch80LATotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtsch80LATotal = value;
			}
		}
		private System.Windows.Forms.TextBox _txt115TD_12;

		internal virtual System.Windows.Forms.TextBox txt115TD_12
		{
			get
			{
				return _txt115TD_12;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt115TD_12 = value;
			}
		}
		private System.Windows.Forms.TextBox _txt115TD_11;

		internal virtual System.Windows.Forms.TextBox txt115TD_11
		{
			get
			{
				return _txt115TD_11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler _m_txt115TD_11_TextChanged = txt115TD_1_TextChanged;
				if (_txt115TD_11 != null)
				{
					_txt115TD_11.TextChanged -= _m_txt115TD_11_TextChanged;
				}
				_txt115TD_11 = value;
				if (_txt115TD_11 != null)
				{
					_txt115TD_11.TextChanged += _m_txt115TD_11_TextChanged;
				}
			}
		}
		private System.Windows.Forms.TextBox _txt115TD_10;

		internal virtual System.Windows.Forms.TextBox txt115TD_10
		{
			get
			{
				return _txt115TD_10;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler _m_txt115TD_10_TextChanged = txt115TD_1_TextChanged;
				if (_txt115TD_10 != null)
				{
					_txt115TD_10.TextChanged -= _m_txt115TD_10_TextChanged;
				}
				_txt115TD_10 = value;
				if (_txt115TD_10 != null)
				{
					_txt115TD_10.TextChanged += _m_txt115TD_10_TextChanged;
				}
			}
		}
		private System.Windows.Forms.Label _Label535;

		internal virtual System.Windows.Forms.Label Label535
		{
			get
			{
				return _Label535;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label535 = value;
			}
		}
		private System.Windows.Forms.Label _Label536;

		internal virtual System.Windows.Forms.Label Label536
		{
			get
			{
				return _Label536;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label536 = value;
			}
		}
		private System.Windows.Forms.Label _Label537;

		internal virtual System.Windows.Forms.Label Label537
		{
			get
			{
				return _Label537;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label537 = value;
			}
		}
		private System.Windows.Forms.Label _Label538;

		internal virtual System.Windows.Forms.Label Label538
		{
			get
			{
				return _Label538;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label538 = value;
			}
		}
		private System.Windows.Forms.TextBox _txt115TD_8;

		internal virtual System.Windows.Forms.TextBox txt115TD_8
		{
			get
			{
				return _txt115TD_8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler _m_txt115TD_8_TextChanged = txt115TD_1_TextChanged;
				if (_txt115TD_8 != null)
				{
					_txt115TD_8.TextChanged -= _m_txt115TD_8_TextChanged;
				}
				_txt115TD_8 = value;
				if (_txt115TD_8 != null)
				{
					_txt115TD_8.TextChanged += _m_txt115TD_8_TextChanged;
				}
			}
		}
		private System.Windows.Forms.TextBox _txt115TD_7;

		internal virtual System.Windows.Forms.TextBox txt115TD_7
		{
			get
			{
				return _txt115TD_7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler _m_txt115TD_7_TextChanged = txt115TD_1_TextChanged;
				if (_txt115TD_7 != null)
				{
					_txt115TD_7.TextChanged -= _m_txt115TD_7_TextChanged;
				}
				_txt115TD_7 = value;
				if (_txt115TD_7 != null)
				{
					_txt115TD_7.TextChanged += _m_txt115TD_7_TextChanged;
				}
			}
		}
		private System.Windows.Forms.TextBox _txt115TD_6;

		internal virtual System.Windows.Forms.TextBox txt115TD_6
		{
			get
			{
				return _txt115TD_6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt115TD_6 = value;
			}
		}
		private System.Windows.Forms.TextBox _txt115TD_5;

		internal virtual System.Windows.Forms.TextBox txt115TD_5
		{
			get
			{
				return _txt115TD_5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler _m_txt115TD_5_TextChanged = txt115TD_1_TextChanged;
				if (_txt115TD_5 != null)
				{
					_txt115TD_5.TextChanged -= _m_txt115TD_5_TextChanged;
				}
				_txt115TD_5 = value;
				if (_txt115TD_5 != null)
				{
					_txt115TD_5.TextChanged += _m_txt115TD_5_TextChanged;
				}
			}
		}
		private System.Windows.Forms.Label _Label531;

		internal virtual System.Windows.Forms.Label Label531
		{
			get
			{
				return _Label531;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label531 = value;
			}
		}
		private System.Windows.Forms.Label _Label532;

		internal virtual System.Windows.Forms.Label Label532
		{
			get
			{
				return _Label532;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label532 = value;
			}
		}
		private System.Windows.Forms.Label _Label533;

		internal virtual System.Windows.Forms.Label Label533
		{
			get
			{
				return _Label533;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label533 = value;
			}
		}
		private System.Windows.Forms.Label _Label534;

		internal virtual System.Windows.Forms.Label Label534
		{
			get
			{
				return _Label534;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label534 = value;
			}
		}
		private System.Windows.Forms.Label _Label522;

		internal virtual System.Windows.Forms.Label Label522
		{
			get
			{
				return _Label522;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label522 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _spr115TDPaymentDetails;

		internal virtual FarPoint.Win.Spread.FpSpread spr115TDPaymentDetails
		{
			get
			{
				return _spr115TDPaymentDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler _m_spr115TDPaymentDetails_Advance = spr115TDPaymentDetails_Advance;
				System.Windows.Forms.MouseEventHandler _m_spr115TDPaymentDetails_MouseDown = spr115TDPaymentDetails_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler _m_spr115TDPaymentDetails_Change = spr115TDPaymentDetails_Change;
				if (_spr115TDPaymentDetails != null)
				{
					_spr115TDPaymentDetails.Advance -= _m_spr115TDPaymentDetails_Advance;
					_spr115TDPaymentDetails.MouseDown -= _m_spr115TDPaymentDetails_MouseDown;
					_spr115TDPaymentDetails.Change -= _m_spr115TDPaymentDetails_Change;
				}
				_spr115TDPaymentDetails = value;
				if (_spr115TDPaymentDetails != null)
				{
					_spr115TDPaymentDetails.Advance += _m_spr115TDPaymentDetails_Advance;
					_spr115TDPaymentDetails.MouseDown += _m_spr115TDPaymentDetails_MouseDown;
					_spr115TDPaymentDetails.Change += _m_spr115TDPaymentDetails_Change;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _spr115TDPaymentDetails_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView spr115TDPaymentDetails_Sheet1
		{
			get
			{
				return _spr115TDPaymentDetails_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr115TDPaymentDetails_Sheet1 = value;
			}
		}
		private System.Windows.Forms.Label _Label523;
		internal virtual System.Windows.Forms.Label Label523
		{
			get
			{
				return _Label523;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label523 = value;
			}
		}
		private System.Windows.Forms.TextBox _txt115TD_4iv;

		internal virtual System.Windows.Forms.TextBox txt115TD_4iv
		{
			get
			{
				return _txt115TD_4iv;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler _m_txt115TD_4iv_TextChanged = txt115TD_1_TextChanged;
				if (_txt115TD_4iv != null)
				{
					_txt115TD_4iv.TextChanged -= _m_txt115TD_4iv_TextChanged;
				}
				_txt115TD_4iv = value;
				if (_txt115TD_4iv != null)
				{
					_txt115TD_4iv.TextChanged += _m_txt115TD_4iv_TextChanged;
				}
			}
		}
		private System.Windows.Forms.TextBox _txt115TD_4iii;

		internal virtual System.Windows.Forms.TextBox txt115TD_4iii
		{
			get
			{
				return _txt115TD_4iii;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler _m_txt115TD_4iii_TextChanged = txt115TD_1_TextChanged;
				if (_txt115TD_4iii != null)
				{
					_txt115TD_4iii.TextChanged -= _m_txt115TD_4iii_TextChanged;
				}
				_txt115TD_4iii = value;
				if (_txt115TD_4iii != null)
				{
					_txt115TD_4iii.TextChanged += _m_txt115TD_4iii_TextChanged;
				}
			}
		}
	}
}
