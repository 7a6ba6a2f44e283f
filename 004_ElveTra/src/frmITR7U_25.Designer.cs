using System;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR7U_25 : System.Windows.Forms.Form
	{

		private System.Windows.Forms.Panel _Panel1;

		internal virtual System.Windows.Forms.Panel Panel1
		{
			get
			{
				return _Panel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel1 = value;
			}
		}

		private System.Windows.Forms.Panel _Panel2;

		internal virtual System.Windows.Forms.Panel Panel2
		{
			get
			{
				return _Panel2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel2 = value;
			}
		}

		private System.Windows.Forms.Panel _Panel4;

		internal virtual System.Windows.Forms.Panel Panel4
		{
			get
			{
				return _Panel4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel4 = value;
			}
		}

		private System.Windows.Forms.TabControl _ITRTab;

		internal virtual System.Windows.Forms.TabControl ITRTab
		{
			get
			{
				return _ITRTab;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler eventHandler = ITRTab_Click;
				System.Windows.Forms.DrawItemEventHandler drawItemEventHandler = ITRTab_DrawItem;
				if (_ITRTab is not null)
				{
					_ITRTab.Click -= eventHandler;
					_ITRTab.DrawItem -= drawItemEventHandler;
				}

				_ITRTab = value;
				if (_ITRTab is not null)
				{
					_ITRTab.Click += eventHandler;
					_ITRTab.DrawItem += drawItemEventHandler;
				}
			}
		}

		private System.Windows.Forms.TabPage _TabPage1;

		internal virtual System.Windows.Forms.TabPage TabPage1
		{
			get
			{
				return _TabPage1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage1 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage2;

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

		private System.Windows.Forms.Label _Label20;

		internal virtual System.Windows.Forms.Label Label20
		{
			get
			{
				return _Label20;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label20 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage4;

		internal virtual System.Windows.Forms.TabPage TabPage4
		{
			get
			{
				return _TabPage4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage4 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage5;

		internal virtual System.Windows.Forms.TabPage TabPage5
		{
			get
			{
				return _TabPage5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage5 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage6;

		internal virtual System.Windows.Forms.TabPage TabPage6
		{
			get
			{
				return _TabPage6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage6 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage7;

		internal virtual System.Windows.Forms.TabPage TabPage7
		{
			get
			{
				return _TabPage7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage7 = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboCountry;

		internal virtual System.Windows.Forms.ComboBox cboCountry
		{
			get
			{
				return _cboCountry;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboCountry = value;
			}
		}

		private System.Windows.Forms.TextBox _txtEmail2;

		internal virtual System.Windows.Forms.TextBox txtEmail2
		{
			get
			{
				return _txtEmail2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtEmail2 = value;
			}
		}

		private System.Windows.Forms.Label _Label192;

		internal virtual System.Windows.Forms.Label Label192
		{
			get
			{
				return _Label192;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label192 = value;
			}
		}

		private System.Windows.Forms.Label _Label190;

		internal virtual System.Windows.Forms.Label Label190
		{
			get
			{
				return _Label190;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label190 = value;
			}
		}

		private System.Windows.Forms.Label _Label3;

		internal virtual System.Windows.Forms.Label Label3
		{
			get
			{
				return _Label3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label3 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtAssesseeName;

		internal virtual System.Windows.Forms.TextBox txtAssesseeName
		{
			get
			{
				return _txtAssesseeName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAssesseeName = value;
			}
		}

		private System.Windows.Forms.Label _Label4;

		internal virtual System.Windows.Forms.Label Label4
		{
			get
			{
				return _Label4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label4 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtMobileNo2;

		internal virtual System.Windows.Forms.TextBox txtMobileNo2
		{
			get
			{
				return _txtMobileNo2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtMobileNo2 = value;
			}
		}

		private System.Windows.Forms.Label _Label5;

		internal virtual System.Windows.Forms.Label Label5
		{
			get
			{
				return _Label5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label5 = value;
			}
		}

		private System.Windows.Forms.Label _Label7;

		internal virtual System.Windows.Forms.Label Label7
		{
			get
			{
				return _Label7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label7 = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboStatus;

		internal virtual System.Windows.Forms.ComboBox cboStatus
		{
			get
			{
				return _cboStatus;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboStatus = value;
			}
		}

		private System.Windows.Forms.Label _Label8;

		internal virtual System.Windows.Forms.Label Label8
		{
			get
			{
				return _Label8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label8 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtPAN;

		internal virtual System.Windows.Forms.TextBox txtPAN
		{
			get
			{
				return _txtPAN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtPAN = value;
			}
		}

		private System.Windows.Forms.Label _Label9;

		internal virtual System.Windows.Forms.Label Label9
		{
			get
			{
				return _Label9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label9 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtAddress1;

		internal virtual System.Windows.Forms.TextBox txtAddress1
		{
			get
			{
				return _txtAddress1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddress1 = value;
			}
		}

		private System.Windows.Forms.Label _Label10;

		internal virtual System.Windows.Forms.Label Label10
		{
			get
			{
				return _Label10;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label10 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtAddress2;

		internal virtual System.Windows.Forms.TextBox txtAddress2
		{
			get
			{
				return _txtAddress2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddress2 = value;
			}
		}

		private System.Windows.Forms.Label _Label11;

		internal virtual System.Windows.Forms.Label Label11
		{
			get
			{
				return _Label11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label11 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtAddress3;

		internal virtual System.Windows.Forms.TextBox txtAddress3
		{
			get
			{
				return _txtAddress3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddress3 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtAddress4;

		internal virtual System.Windows.Forms.TextBox txtAddress4
		{
			get
			{
				return _txtAddress4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddress4 = value;
			}
		}

		private System.Windows.Forms.Label _Label12;

		internal virtual System.Windows.Forms.Label Label12
		{
			get
			{
				return _Label12;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label12 = value;
			}
		}

		private System.Windows.Forms.Label _Label13;

		internal virtual System.Windows.Forms.Label Label13
		{
			get
			{
				return _Label13;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label13 = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboState;

		internal virtual System.Windows.Forms.ComboBox cboState
		{
			get
			{
				return _cboState;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboState = value;
			}
		}

		private System.Windows.Forms.TextBox _txtCity;

		internal virtual System.Windows.Forms.TextBox txtCity
		{
			get
			{
				return _txtCity;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCity = value;
			}
		}

		private System.Windows.Forms.Label _Label14;

		internal virtual System.Windows.Forms.Label Label14
		{
			get
			{
				return _Label14;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label14 = value;
			}
		}

		private System.Windows.Forms.Label _Label15;

		internal virtual System.Windows.Forms.Label Label15
		{
			get
			{
				return _Label15;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label15 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtPIN;

		internal virtual System.Windows.Forms.TextBox txtPIN
		{
			get
			{
				return _txtPIN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtPIN = value;
			}
		}

		private System.Windows.Forms.Label _Label17;

		internal virtual System.Windows.Forms.Label Label17
		{
			get
			{
				return _Label17;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label17 = value;
			}
		}

		private System.Windows.Forms.Label _Label18;

		internal virtual System.Windows.Forms.Label Label18
		{
			get
			{
				return _Label18;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label18 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtEmail1;

		internal virtual System.Windows.Forms.TextBox txtEmail1
		{
			get
			{
				return _txtEmail1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtEmail1 = value;
			}
		}

		private System.Windows.Forms.Label _Label16;

		internal virtual System.Windows.Forms.Label Label16
		{
			get
			{
				return _Label16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label16 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtSTDCode;

		internal virtual System.Windows.Forms.TextBox txtSTDCode
		{
			get
			{
				return _txtSTDCode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSTDCode = value;
			}
		}

		private System.Windows.Forms.TextBox _txtMobileNo1;

		internal virtual System.Windows.Forms.TextBox txtMobileNo1
		{
			get
			{
				return _txtMobileNo1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtMobileNo1 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtPhoneNo;

		internal virtual System.Windows.Forms.TextBox txtPhoneNo
		{
			get
			{
				return _txtPhoneNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtPhoneNo = value;
			}
		}

		private System.Windows.Forms.Label _Label19;

		internal virtual System.Windows.Forms.Label Label19
		{
			get
			{
				return _Label19;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label19 = value;
			}
		}

		private System.Windows.Forms.MaskedTextBox _mskDOB;

		internal virtual System.Windows.Forms.MaskedTextBox mskDOB
		{
			get
			{
				return _mskDOB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskDOB = value;
			}
		}

		private System.Windows.Forms.Label _Label6;

		internal virtual System.Windows.Forms.Label Label6
		{
			get
			{
				return _Label6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label6 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprProjectOrInstDtls;

		internal virtual FarPoint.Win.Spread.FpSpread sprProjectOrInstDtls
		{
			get
			{
				return _sprProjectOrInstDtls;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprAuditSec_Advance;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler1 = sprAuditSec_Advance;
				System.Windows.Forms.MouseEventHandler mouseEventHandler = sprAuditSec_MouseDown;
				System.Windows.Forms.MouseEventHandler mouseEventHandler1 = sprAuditSec_MouseDown;
				System.EventHandler eventHandler = sprAuditSec_Enter;
				System.EventHandler eventHandler1 = sprAuditSec_Leave;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprProjectOrInstDtls_ComboCloseUp;
				if (_sprProjectOrInstDtls is not null)
				{
					_sprProjectOrInstDtls.Advance -= advanceEventHandler;
					_sprProjectOrInstDtls.Advance -= advanceEventHandler1;
					((System.Windows.Forms.Control)_sprProjectOrInstDtls).MouseDown -= mouseEventHandler;
					((System.Windows.Forms.Control)_sprProjectOrInstDtls).MouseDown -= mouseEventHandler1;
					((System.Windows.Forms.Control)_sprProjectOrInstDtls).Enter -= eventHandler;
					((System.Windows.Forms.Control)_sprProjectOrInstDtls).Leave -= eventHandler1;
					_sprProjectOrInstDtls.ComboCloseUp -= editorNotifyEventHandler;
				}

				_sprProjectOrInstDtls = value;
				if (_sprProjectOrInstDtls is not null)
				{
					_sprProjectOrInstDtls.Advance += advanceEventHandler;
					_sprProjectOrInstDtls.Advance += advanceEventHandler1;
					((System.Windows.Forms.Control)_sprProjectOrInstDtls).MouseDown += mouseEventHandler;
					((System.Windows.Forms.Control)_sprProjectOrInstDtls).MouseDown += mouseEventHandler1;
					((System.Windows.Forms.Control)_sprProjectOrInstDtls).Enter += eventHandler;
					((System.Windows.Forms.Control)_sprProjectOrInstDtls).Leave += eventHandler1;
					_sprProjectOrInstDtls.ComboCloseUp += editorNotifyEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprProjectOrInstDtls_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprProjectOrInstDtls_Sheet1
		{
			get
			{
				return _sprProjectOrInstDtls_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprProjectOrInstDtls_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _Label21;

		internal virtual System.Windows.Forms.Label Label21
		{
			get
			{
				return _Label21;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label21 = value;
			}
		}

		private System.Windows.Forms.Label _Label65;

		internal virtual System.Windows.Forms.Label Label65
		{
			get
			{
				return _Label65;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label65 = value;
			}
		}

		private System.Windows.Forms.Label _Label61;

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

		private System.Windows.Forms.Label _Label28;

		internal virtual System.Windows.Forms.Label Label28
		{
			get
			{
				return _Label28;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label28 = value;
			}
		}

		private System.Windows.Forms.Label _Label27;

		internal virtual System.Windows.Forms.Label Label27
		{
			get
			{
				return _Label27;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label27 = value;
			}
		}

		private System.Windows.Forms.Label _Label26;

		internal virtual System.Windows.Forms.Label Label26
		{
			get
			{
				return _Label26;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label26 = value;
			}
		}

		private System.Windows.Forms.Label _Label24;

		internal virtual System.Windows.Forms.Label Label24
		{
			get
			{
				return _Label24;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label24 = value;
			}
		}

		private System.Windows.Forms.Label _Label23;

		internal virtual System.Windows.Forms.Label Label23
		{
			get
			{
				return _Label23;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label23 = value;
			}
		}

		private System.Windows.Forms.Label _Label22;

		internal virtual System.Windows.Forms.Label Label22
		{
			get
			{
				return _Label22;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label22 = value;
			}
		}

		private System.Windows.Forms.Label _Label74;

		internal virtual System.Windows.Forms.Label Label74
		{
			get
			{
				return _Label74;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label74 = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboReturnCode;

		internal virtual System.Windows.Forms.ComboBox cboReturnCode
		{
			get
			{
				return _cboReturnCode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboReturnCode = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboReturnFurnished;

		internal virtual System.Windows.Forms.ComboBox cboReturnFurnished
		{
			get
			{
				return _cboReturnFurnished;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler eventHandler = cboReturnFurnished_SelectedIndexChanged;
				if (_cboReturnFurnished is not null)
				{
					_cboReturnFurnished.SelectedIndexChanged -= eventHandler;
				}

				_cboReturnFurnished = value;
				if (_cboReturnFurnished is not null)
				{
					_cboReturnFurnished.SelectedIndexChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtOrgAckNo;

		internal virtual System.Windows.Forms.TextBox txtOrgAckNo
		{
			get
			{
				return _txtOrgAckNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtOrgAckNo = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboReturnType;

		internal virtual System.Windows.Forms.ComboBox cboReturnType
		{
			get
			{
				return _cboReturnType;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboReturnType = value;
			}
		}

		private System.Windows.Forms.MaskedTextBox _mskRetDate;

		internal virtual System.Windows.Forms.MaskedTextBox mskRetDate
		{
			get
			{
				return _mskRetDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskRetDate = value;
			}
		}

		private System.Windows.Forms.MaskedTextBox _mskNoticeDate;

		internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate
		{
			get
			{
				return _mskNoticeDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskNoticeDate = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboResStatus;

		internal virtual System.Windows.Forms.ComboBox cboResStatus
		{
			get
			{
				return _cboResStatus;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboResStatus = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboCapacityReprYesNo;

		internal virtual System.Windows.Forms.ComboBox cboCapacityReprYesNo
		{
			get
			{
				return _cboCapacityReprYesNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboCapacityReprYesNo = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboFSI;

		internal virtual System.Windows.Forms.ComboBox cboFSI
		{
			get
			{
				return _cboFSI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboFSI = value;
			}
		}

		private System.Windows.Forms.TextBox _mskReprPAN;

		internal virtual System.Windows.Forms.TextBox mskReprPAN
		{
			get
			{
				return _mskReprPAN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskReprPAN = value;
			}
		}
	}
}
