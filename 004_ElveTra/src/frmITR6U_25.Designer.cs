using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR6U_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Panel Panel1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Panel1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				PaintEventHandler val = new PaintEventHandler(Panel1_Paint);
				if (_Panel1 is object)
				{
					_Panel1.Paint -= val;
				}
				_Panel1 = value;
				if (_Panel1 is object)
				{
					_Panel1.Paint += val;
				}
			}
		}

		internal virtual System.Windows.Forms.Panel Panel2
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Panel2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Panel2 = value;
			}
		}

		internal virtual System.Windows.Forms.TabControl TabControl1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _TabControl1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				DrawItemEventHandler val = new DrawItemEventHandler(TabControl1_DrawItem);
				System.EventHandler val1 = new System.EventHandler(TabControl1_Click);
				if (_TabControl1 is object)
				{
					_TabControl1.DrawItem -= val;
					_TabControl1.Click -= val1;
				}
				_TabControl1 = value;
				if (_TabControl1 is object)
				{
					_TabControl1.DrawItem += val;
					_TabControl1.Click += val1;
				}
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _TabPage1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_TabPage1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label204
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label204;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label204 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboCountry
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _cboCountry;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_cboCountry = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtEmail2
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtEmail2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtEmail2 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label192
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label192;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label192 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox mskReprPAN
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _mskReprPAN;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_mskReprPAN = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtReprAddress
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtReprAddress;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtReprAddress = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label191
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label191;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label191 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtReprName
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtReprName;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtReprName = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label32
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label32;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label32 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label190
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label190;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label190 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label31
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label31;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label31 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboReturnCode
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _cboReturnCode;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_cboReturnCode = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label30
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label30;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label30 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label166
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label166;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label166 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label28
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label28;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label28 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAssesseeName
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtAssesseeName;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtAssesseeName = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label4
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label4;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label4 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtMobileNo2
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtMobileNo2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtMobileNo2 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label5
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label5;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label5 = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox mskDOB
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _mskDOB;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_mskDOB = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label7
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label7;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label7 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboStatus
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _cboStatus;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_cboStatus = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboResStatus
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _cboResStatus;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_cboResStatus = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label8
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label8;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label8 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label27
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label27;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label27 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPAN
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtPAN;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtPAN = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox mskRetDate
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _mskRetDate;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_mskRetDate = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label9
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label9;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label9 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label26
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label26;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label26 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAddress1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtAddress1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtAddress1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtReceiptNo
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtReceiptNo;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtReceiptNo = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label10
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label10;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label10 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label25
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label25;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label25 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAddress2
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtAddress2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtAddress2 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboReturnType
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _cboReturnType;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_cboReturnType = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label11
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label11;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label11 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label24
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label24;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label24 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAddress3
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtAddress3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtAddress3 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAddress4
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtAddress4;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtAddress4 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label12
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label12;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label12 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label22
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label22;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label22 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label13
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label13;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label13 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboState
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _cboState;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_cboState = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtCity
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtCity;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtCity = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label14
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label14;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label14 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label15
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label15;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label15 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPIN
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtPIN;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtPIN = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label17
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label17;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label17 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label18
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label18;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label18 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtEmail1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtEmail1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtEmail1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label20
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label20;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label20 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSTDCode
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtSTDCode;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtSTDCode = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtMobileNo1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtMobileNo1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtMobileNo1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPhoneNo
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtPhoneNo;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtPhoneNo = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label19
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label19;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label19 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprBusinessActivity
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprBusinessActivity;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				AdvanceEventHandler val = new AdvanceEventHandler(sprBusinessActivity_Advance);
				SubEditorClosedEventHandler val1 = new SubEditorClosedEventHandler(sprBusinessActivity_SubEditorClosed);
				SubEditorOpeningEventHandler val2 = new SubEditorOpeningEventHandler(sprBusinessActivity_SubEditorOpening);
				EditorNotifyEventHandler val3 = new EditorNotifyEventHandler(sprBusinessActivity_ComboCloseUp);
				MouseEventHandler val4 = new MouseEventHandler(sprBusinessActivity_MouseDown);
				if (_sprBusinessActivity is object)
				{
					_sprBusinessActivity.Advance -= val;
					_sprBusinessActivity.SubEditorClosed -= val1;
					_sprBusinessActivity.SubEditorOpening -= val2;
					_sprBusinessActivity.ComboCloseUp -= val3;
					((Control)_sprBusinessActivity).MouseDown -= val4;
				}
				_sprBusinessActivity = value;
				if (_sprBusinessActivity is object)
				{
					_sprBusinessActivity.Advance += val;
					_sprBusinessActivity.SubEditorClosed += val1;
					_sprBusinessActivity.SubEditorOpening += val2;
					_sprBusinessActivity.ComboCloseUp += val3;
					((Control)_sprBusinessActivity).MouseDown += val4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprBusinessActivity_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_sprBusinessActivity_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboAccountant
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _cboAccountant;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_cboAccountant = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label223
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label223;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label223 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label205
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label205;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label205 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label206
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label206;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label206 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprAuditSec
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprAuditSec;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				AdvanceEventHandler val = new AdvanceEventHandler(sprAuditSec_Advance);
				MouseEventHandler val1 = new MouseEventHandler(sprAuditSec_MouseDown);
				if (_sprAuditSec is object)
				{
					_sprAuditSec.Advance -= val;
					((Control)_sprAuditSec).MouseDown -= val1;
				}
				_sprAuditSec = value;
				if (_sprAuditSec is object)
				{
					_sprAuditSec.Advance += val;
					((Control)_sprAuditSec).MouseDown += val1;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprAuditSec_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _sprAuditSec_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_sprAuditSec_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label208
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label208;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label208 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cbo92E
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _cbo92E;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_cbo92E = value;
			}
		}
	}
}
