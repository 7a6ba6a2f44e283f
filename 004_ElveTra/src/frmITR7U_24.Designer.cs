namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TabControl _ITRTab;

        internal virtual System.Windows.Forms.TabControl ITRTab
        {
            get { return _ITRTab; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var tC = _ITRTab;
                if (tC != null)
                {
                    tC.Click -= ITRTab_Click;
                    tC.DrawItem -= ITRTab_DrawItem;
                }
                _ITRTab = value;
                tC = _ITRTab;
                if (tC != null)
                {
                    tC.Click += ITRTab_Click;
                    tC.DrawItem += ITRTab_DrawItem;
                }
            }
        }

        private System.Windows.Forms.Panel _Panel1;

        internal virtual System.Windows.Forms.Panel Panel1
        {
            get { return _Panel1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel1 = value;
            }
        }

        private System.Windows.Forms.Panel _Panel2;

        internal virtual System.Windows.Forms.Panel Panel2
        {
            get { return _Panel2; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel2 = value;
            }
        }

        private System.Windows.Forms.Panel _Panel4;

        internal virtual System.Windows.Forms.Panel Panel4
        {
            get { return _Panel4; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel4 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage1;

        internal virtual System.Windows.Forms.TabPage TabPage1
        {
            get { return _TabPage1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage1 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage2;

        internal virtual System.Windows.Forms.TabPage TabPage2
        {
            get { return _TabPage2; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage2 = value;
            }
        }

        private System.Windows.Forms.Label _Label20;

        internal virtual System.Windows.Forms.Label Label20
        {
            get { return _Label20; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label20 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage4;

        internal virtual System.Windows.Forms.TabPage TabPage4
        {
            get { return _TabPage4; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage4 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage5;

        internal virtual System.Windows.Forms.TabPage TabPage5
        {
            get { return _TabPage5; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage5 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage6;

        internal virtual System.Windows.Forms.TabPage TabPage6
        {
            get { return _TabPage6; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage6 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage7;

        internal virtual System.Windows.Forms.TabPage TabPage7
        {
            get { return _TabPage7; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage7 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboCountry;

        internal virtual System.Windows.Forms.ComboBox cboCountry
        {
            get { return _cboCountry; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboCountry = value;
            }
        }

        private System.Windows.Forms.TextBox _txtEmail2;

        internal virtual System.Windows.Forms.TextBox txtEmail2
        {
            get { return _txtEmail2; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtEmail2 = value;
            }
        }

        private System.Windows.Forms.Label _Label192;

        internal virtual System.Windows.Forms.Label Label192
        {
            get { return _Label192; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label192 = value;
            }
        }

        private System.Windows.Forms.Label _Label190;

        internal virtual System.Windows.Forms.Label Label190
        {
            get { return _Label190; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label190 = value;
            }
        }

        private System.Windows.Forms.Label _Label3;

        internal virtual System.Windows.Forms.Label Label3
        {
            get { return _Label3; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtAssesseeName;

        internal virtual System.Windows.Forms.TextBox txtAssesseeName
        {
            get { return _txtAssesseeName; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAssesseeName = value;
            }
        }

        private System.Windows.Forms.Label _Label4;

        internal virtual System.Windows.Forms.Label Label4
        {
            get { return _Label4; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtMobileNo2;

        internal virtual System.Windows.Forms.TextBox txtMobileNo2
        {
            get { return _txtMobileNo2; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtMobileNo2 = value;
            }
        }

        private System.Windows.Forms.Label _Label5;

        internal virtual System.Windows.Forms.Label Label5
        {
            get { return _Label5; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label5 = value;
            }
        }

        private System.Windows.Forms.Label _Label7;

        internal virtual System.Windows.Forms.Label Label7
        {
            get { return _Label7; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label7 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboStatus;

        internal virtual System.Windows.Forms.ComboBox cboStatus
        {
            get { return _cboStatus; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboStatus = value;
            }
        }

        private System.Windows.Forms.Label _Label8;

        internal virtual System.Windows.Forms.Label Label8
        {
            get { return _Label8; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label8 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtPAN;

        internal virtual System.Windows.Forms.TextBox txtPAN
        {
            get { return _txtPAN; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPAN = value;
            }
        }

        private System.Windows.Forms.Label _Label9;

        internal virtual System.Windows.Forms.Label Label9
        {
            get { return _Label9; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label9 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtAddress1;

        internal virtual System.Windows.Forms.TextBox txtAddress1
        {
            get { return _txtAddress1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress1 = value;
            }
        }

        private System.Windows.Forms.Label _Label10;

        internal virtual System.Windows.Forms.Label Label10
        {
            get { return _Label10; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label10 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtAddress2;

        internal virtual System.Windows.Forms.TextBox txtAddress2
        {
            get { return _txtAddress2; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress2 = value;
            }
        }

        private System.Windows.Forms.Label _Label11;

        internal virtual System.Windows.Forms.Label Label11
        {
            get { return _Label11; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label11 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtAddress3;

        internal virtual System.Windows.Forms.TextBox txtAddress3
        {
            get { return _txtAddress3; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress3 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtAddress4;

        internal virtual System.Windows.Forms.TextBox txtAddress4
        {
            get { return _txtAddress4; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress4 = value;
            }
        }

        private System.Windows.Forms.Label _Label12;

        internal virtual System.Windows.Forms.Label Label12
        {
            get { return _Label12; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label12 = value;
            }
        }

        private System.Windows.Forms.Label _Label13;

        internal virtual System.Windows.Forms.Label Label13
        {
            get { return _Label13; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label13 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboState;

        internal virtual System.Windows.Forms.ComboBox cboState
        {
            get { return _cboState; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboState = value;
            }
        }

        private System.Windows.Forms.TextBox _txtCity;

        internal virtual System.Windows.Forms.TextBox txtCity
        {
            get { return _txtCity; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCity = value;
            }
        }

        private System.Windows.Forms.Label _Label14;

        internal virtual System.Windows.Forms.Label Label14
        {
            get { return _Label14; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label14 = value;
            }
        }

        private System.Windows.Forms.Label _Label15;

        internal virtual System.Windows.Forms.Label Label15
        {
            get { return _Label15; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label15 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtPIN;

        internal virtual System.Windows.Forms.TextBox txtPIN
        {
            get { return _txtPIN; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPIN = value;
            }
        }

        private System.Windows.Forms.Label _Label17;

        internal virtual System.Windows.Forms.Label Label17
        {
            get { return _Label17; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label17 = value;
            }
        }

        private System.Windows.Forms.Label _Label18;

        internal virtual System.Windows.Forms.Label Label18
        {
            get { return _Label18; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label18 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtEmail1;

        internal virtual System.Windows.Forms.TextBox txtEmail1
        {
            get { return _txtEmail1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtEmail1 = value;
            }
        }

        private System.Windows.Forms.Label _Label16;

        internal virtual System.Windows.Forms.Label Label16
        {
            get { return _Label16; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label16 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSTDCode;

        internal virtual System.Windows.Forms.TextBox txtSTDCode
        {
            get { return _txtSTDCode; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSTDCode = value;
            }
        }

        private System.Windows.Forms.TextBox _txtMobileNo1;

        internal virtual System.Windows.Forms.TextBox txtMobileNo1
        {
            get { return _txtMobileNo1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtMobileNo1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtPhoneNo;

        internal virtual System.Windows.Forms.TextBox txtPhoneNo
        {
            get { return _txtPhoneNo; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPhoneNo = value;
            }
        }

        private System.Windows.Forms.Label _Label19;

        internal virtual System.Windows.Forms.Label Label19
        {
            get { return _Label19; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label19 = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskDOB;

        internal virtual System.Windows.Forms.MaskedTextBox mskDOB
        {
            get { return _mskDOB; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskDOB = value;
            }
        }

        private System.Windows.Forms.Label _Label6;

        internal virtual System.Windows.Forms.Label Label6
        {
            get { return _Label6; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprProjectOrInstDtls;

        internal virtual FarPoint.Win.Spread.FpSpread sprProjectOrInstDtls
        {
            get { return _sprProjectOrInstDtls; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Remove any existing handlers
                if (_sprProjectOrInstDtls != null)
                {
                    _sprProjectOrInstDtls.Advance -= sprAuditSec_Advance;
                    _sprProjectOrInstDtls.Advance -= sprAuditSec_Advance;
                    _sprProjectOrInstDtls.MouseDown -= sprAuditSec_MouseDown;
                    _sprProjectOrInstDtls.MouseDown -= sprAuditSec_MouseDown;
                    _sprProjectOrInstDtls.Enter -= sprAuditSec_Enter;
                    _sprProjectOrInstDtls.Leave -= sprAuditSec_Leave;
                    _sprProjectOrInstDtls.ComboCloseUp -= sprProjectOrInstDtls_ComboCloseUp;
                }

                _sprProjectOrInstDtls = value;
                if (_sprProjectOrInstDtls != null)
                {
                    _sprProjectOrInstDtls.Advance += sprAuditSec_Advance;
                    _sprProjectOrInstDtls.Advance += sprAuditSec_Advance;
                    _sprProjectOrInstDtls.MouseDown += sprAuditSec_MouseDown;
                    _sprProjectOrInstDtls.MouseDown += sprAuditSec_MouseDown;
                    _sprProjectOrInstDtls.Enter += sprAuditSec_Enter;
                    _sprProjectOrInstDtls.Leave += sprAuditSec_Leave;
                    _sprProjectOrInstDtls.ComboCloseUp += sprProjectOrInstDtls_ComboCloseUp;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprProjectOrInstDtls_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprProjectOrInstDtls_Sheet1
        {
            get { return _sprProjectOrInstDtls_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprProjectOrInstDtls_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label21;

        internal virtual System.Windows.Forms.Label Label21
        {
            get { return _Label21; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label21 = value;
            }
        }

        private System.Windows.Forms.Label _Label65;

        internal virtual System.Windows.Forms.Label Label65
        {
            get { return _Label65; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label65 = value;
            }
        }

        private System.Windows.Forms.Label _Label61;

        internal virtual System.Windows.Forms.Label Label61
        {
            get { return _Label61; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label61 = value;
            }
        }

        private System.Windows.Forms.Label _Label28;

        internal virtual System.Windows.Forms.Label Label28
        {
            get { return _Label28; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label28 = value;
            }
        }

        private System.Windows.Forms.Label _Label27;

        internal virtual System.Windows.Forms.Label Label27
        {
            get { return _Label27; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label27 = value;
            }
        }

        private System.Windows.Forms.Label _Label26;

        internal virtual System.Windows.Forms.Label Label26
        {
            get { return _Label26; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label26 = value;
            }
        }

        private System.Windows.Forms.Label _Label24;

        internal virtual System.Windows.Forms.Label Label24
        {
            get { return _Label24; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label24 = value;
            }
        }

        private System.Windows.Forms.Label _Label23;

        internal virtual System.Windows.Forms.Label Label23
        {
            get { return _Label23; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label23 = value;
            }
        }

        private System.Windows.Forms.Label _Label22;

        internal virtual System.Windows.Forms.Label Label22
        {
            get { return _Label22; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label22 = value;
            }
        }

        private System.Windows.Forms.Label _Label74;

        internal virtual System.Windows.Forms.Label Label74
        {
            get { return _Label74; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label74 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboReturnCode;

        internal virtual System.Windows.Forms.ComboBox cboReturnCode
        {
            get { return _cboReturnCode; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboReturnCode = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboReturnFurnished;

        internal virtual System.Windows.Forms.ComboBox cboReturnFurnished
        {
            get { return _cboReturnFurnished; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_cboReturnFurnished != null)
                {
                    _cboReturnFurnished.SelectedIndexChanged -= cboReturnFurnished_SelectedIndexChanged;
                }

                _cboReturnFurnished = value;
                if (_cboReturnFurnished != null)
                {
                    _cboReturnFurnished.SelectedIndexChanged += cboReturnFurnished_SelectedIndexChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOrgAckNo;

        internal virtual System.Windows.Forms.TextBox txtOrgAckNo
        {
            get { return _txtOrgAckNo; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtOrgAckNo = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboCapacityReprYesNo;

        internal virtual System.Windows.Forms.ComboBox cboCapacityReprYesNo
        {
            get { return _cboCapacityReprYesNo; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacityReprYesNo = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboFSI;

        internal virtual System.Windows.Forms.ComboBox cboFSI
        {
            get { return _cboFSI; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboFSI = value;
            }
        }
        private System.Windows.Forms.TextBox _mskReprPAN;

        internal virtual System.Windows.Forms.TextBox mskReprPAN
        {
            get { return _mskReprPAN; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskReprPAN = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboReturnType;

        internal virtual System.Windows.Forms.ComboBox cboReturnType
        {
            get { return _cboReturnType; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboReturnType = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskRetDate;

        internal virtual System.Windows.Forms.MaskedTextBox mskRetDate
        {
            get { return _mskRetDate; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskRetDate = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskNoticeDate;

        internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate
        {
            get { return _mskNoticeDate; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskNoticeDate = value;
            }
        }
        private System.Windows.Forms.ComboBox _cboResStatus;

        internal virtual System.Windows.Forms.ComboBox cboResStatus
        {
            get { return _cboResStatus; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboResStatus = value;
            }
        }
    }
}
