using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;


namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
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

        internal virtual System.Windows.Forms.TabControl TabControl1
        {
            get
            {
                return _TabControl1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                DrawItemEventHandler TabControl1_DrawItemEventHandler = new DrawItemEventHandler(TabControl1_DrawItem);
                EventHandler TabControl1_ClickEventHandler = new EventHandler(TabControl1_Click);
                if (_TabControl1 != null)
                {
                    _TabControl1.DrawItem -= TabControl1_DrawItemEventHandler;
                    _TabControl1.Click -= TabControl1_ClickEventHandler;
                }

                _TabControl1 = value;
                if (_TabControl1 != null)
                {
                    _TabControl1.DrawItem += TabControl1_DrawItemEventHandler;
                    _TabControl1.Click += TabControl1_ClickEventHandler;
                }
            }
        }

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

        internal virtual System.Windows.Forms.Label Label204
        {
            get
            {
                return _Label204;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label204 = value;
            }
        }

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

        internal virtual System.Windows.Forms.TextBox txtReprAddress
        {
            get
            {
                return _txtReprAddress;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReprAddress = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label191
        {
            get
            {
                return _Label191;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label191 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReprName
        {
            get
            {
                return _txtReprName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReprName = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label32
        {
            get
            {
                return _Label32;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label32 = value;
            }
        }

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

        internal virtual System.Windows.Forms.Label Label31
        {
            get
            {
                return _Label31;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label31 = value;
            }
        }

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

        internal virtual System.Windows.Forms.Label Label30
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

        internal virtual System.Windows.Forms.Label Label166
        {
            get
            {
                return _Label166;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label166 = value;
            }
        }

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

        internal virtual System.Windows.Forms.Label Label1
        {
            get
            {
                return _Label1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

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

        internal virtual System.Windows.Forms.TextBox txtReceiptNo
        {
            get
            {
                return _txtReceiptNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReceiptNo = value;
            }
        }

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

        internal virtual System.Windows.Forms.Label Label25
        {
            get
            {
                return _Label25;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label25 = value;
            }
        }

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

        internal virtual FarPoint.Win.Spread.FpSpread sprBusinessActivity
        {
            get
            {
                return _sprBusinessActivity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprBusinessActivity_Advance);
                FarPoint.Win.Spread.SubEditorClosedEventHandler _sprBusinessActivity_SubEditorClosed = new FarPoint.Win.Spread.SubEditorClosedEventHandler(sprBusinessActivity_SubEditorClosed);
                FarPoint.Win.Spread.SubEditorOpeningEventHandler _sprBusinessActivity_SubEditorOpening = new FarPoint.Win.Spread.SubEditorOpeningEventHandler(sprBusinessActivity_SubEditorOpening);
                FarPoint.Win.Spread.EditorNotifyEventHandler _sprBusinessActivity_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprBusinessActivity_ComboCloseUp);
                MouseEventHandler sprBusinessActivity_MouseDownEventHandler = new MouseEventHandler(sprBusinessActivity_MouseDown);
                if (_sprBusinessActivity != null)
                {
                    _sprBusinessActivity.Advance -= AdvanceEventHandler;
                    _sprBusinessActivity.SubEditorClosed -= _sprBusinessActivity_SubEditorClosed;
                    _sprBusinessActivity.SubEditorOpening -= _sprBusinessActivity_SubEditorOpening;
                    _sprBusinessActivity.ComboCloseUp -= _sprBusinessActivity_ComboCloseUp;
                    ((Control)_sprBusinessActivity).MouseDown -= sprBusinessActivity_MouseDownEventHandler;
                }

                _sprBusinessActivity = value;
                if (_sprBusinessActivity != null)
                {
                    _sprBusinessActivity.Advance += AdvanceEventHandler;
                    _sprBusinessActivity.SubEditorClosed += _sprBusinessActivity_SubEditorClosed;
                    _sprBusinessActivity.SubEditorOpening += _sprBusinessActivity_SubEditorOpening;
                    _sprBusinessActivity.ComboCloseUp += _sprBusinessActivity_ComboCloseUp;
                    ((Control)_sprBusinessActivity).MouseDown += sprBusinessActivity_MouseDownEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1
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

        internal virtual System.Windows.Forms.ComboBox cboAccountant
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

        internal virtual System.Windows.Forms.Label Label223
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

        internal virtual System.Windows.Forms.Label Label205
        {
            get
            {
                return _Label205;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label205 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label206
        {
            get
            {
                return _Label206;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label206 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprAuditSec
        {
            get
            {
                return _sprAuditSec;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprAuditSec_Advance);
                MouseEventHandler sprAuditSec_MouseDownEventHandler = new MouseEventHandler(sprAuditSec_MouseDown);
                if (_sprAuditSec != null)
                {
                    _sprAuditSec.Advance -= AdvanceEventHandler;
                    ((Control)_sprAuditSec).MouseDown -= sprAuditSec_MouseDownEventHandler;
                }

                _sprAuditSec = value;
                if (_sprAuditSec != null)
                {
                    _sprAuditSec.Advance += AdvanceEventHandler;
                    ((Control)_sprAuditSec).MouseDown += sprAuditSec_MouseDownEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprAuditSec_Sheet1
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

        internal virtual System.Windows.Forms.Label Label208
        {
            get
            {
                return _Label208;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label208 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cbo92E
        {
            get
            {
                return _cbo92E;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cbo92E = value;
            }
        }
    }
}
