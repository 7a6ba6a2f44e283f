using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        [AccessedThroughProperty("Panel1")]
        private System.Windows.Forms.Panel _Panel1;
        [AccessedThroughProperty("Panel2")]
        private System.Windows.Forms.Panel _Panel2;
        [AccessedThroughProperty("Panel4")]
        private System.Windows.Forms.Panel _Panel4;
        [AccessedThroughProperty("ITRTab")]
        private System.Windows.Forms.TabControl _ITRTab;
        [AccessedThroughProperty("TabPage1")]
        private System.Windows.Forms.TabPage _TabPage1;
        [AccessedThroughProperty("TabPage2")]
        private System.Windows.Forms.TabPage _TabPage2;
        [AccessedThroughProperty("Label20")]
        private System.Windows.Forms.Label _Label20;
        [AccessedThroughProperty("TabPage4")]
        private System.Windows.Forms.TabPage _TabPage4;
        [AccessedThroughProperty("TabPage5")]
        private System.Windows.Forms.TabPage _TabPage5;
        [AccessedThroughProperty("TabPage6")]
        private System.Windows.Forms.TabPage _TabPage6;
        [AccessedThroughProperty("TabPage7")]
        private System.Windows.Forms.TabPage _TabPage7;
        [AccessedThroughProperty("cboCountry")]
        private System.Windows.Forms.ComboBox _cboCountry;
        [AccessedThroughProperty("txtEmail2")]
        private System.Windows.Forms.TextBox _txtEmail2;
        [AccessedThroughProperty("Label192")]
        private System.Windows.Forms.Label _Label192;
        [AccessedThroughProperty("Label190")]
        private System.Windows.Forms.Label _Label190;
        [AccessedThroughProperty("Label3")]
        private System.Windows.Forms.Label _Label3;
        [AccessedThroughProperty("txtAssesseeName")]
        private System.Windows.Forms.TextBox _txtAssesseeName;
        [AccessedThroughProperty("Label4")]
        private System.Windows.Forms.Label _Label4;
        [AccessedThroughProperty("txtMobileNo2")]
        private System.Windows.Forms.TextBox _txtMobileNo2;
        [AccessedThroughProperty("Label5")]
        private System.Windows.Forms.Label _Label5;
        [AccessedThroughProperty("Label7")]
        private System.Windows.Forms.Label _Label7;
        [AccessedThroughProperty("cboStatus")]
        private System.Windows.Forms.ComboBox _cboStatus;
        [AccessedThroughProperty("Label8")]
        private System.Windows.Forms.Label _Label8;
        [AccessedThroughProperty("txtPAN")]
        private System.Windows.Forms.TextBox _txtPAN;
        [AccessedThroughProperty("Label9")]
        private System.Windows.Forms.Label _Label9;
        [AccessedThroughProperty("txtAddress1")]
        private System.Windows.Forms.TextBox _txtAddress1;
        [AccessedThroughProperty("Label10")]
        private System.Windows.Forms.Label _Label10;
        [AccessedThroughProperty("txtAddress2")]
        private System.Windows.Forms.TextBox _txtAddress2;
        [AccessedThroughProperty("Label11")]
        private System.Windows.Forms.Label _Label11;
        [AccessedThroughProperty("txtAddress3")]
        private System.Windows.Forms.TextBox _txtAddress3;
        [AccessedThroughProperty("txtAddress4")]
        private System.Windows.Forms.TextBox _txtAddress4;
        [AccessedThroughProperty("Label12")]
        private System.Windows.Forms.Label _Label12;
        [AccessedThroughProperty("Label13")]
        private System.Windows.Forms.Label _Label13;
        [AccessedThroughProperty("cboState")]
        private System.Windows.Forms.ComboBox _cboState;
        [AccessedThroughProperty("txtCity")]
        private System.Windows.Forms.TextBox _txtCity;
        [AccessedThroughProperty("Label14")]
        private System.Windows.Forms.Label _Label14;
        [AccessedThroughProperty("Label15")]
        private System.Windows.Forms.Label _Label15;
        [AccessedThroughProperty("txtPIN")]
        private System.Windows.Forms.TextBox _txtPIN;
        [AccessedThroughProperty("Label17")]
        private System.Windows.Forms.Label _Label17;
        [AccessedThroughProperty("Label18")]
        private System.Windows.Forms.Label _Label18;
        [AccessedThroughProperty("txtEmail1")]
        private System.Windows.Forms.TextBox _txtEmail1;
        [AccessedThroughProperty("Label16")]
        private System.Windows.Forms.Label _Label16;
        [AccessedThroughProperty("txtSTDCode")]
        private System.Windows.Forms.TextBox _txtSTDCode;
        [AccessedThroughProperty("txtMobileNo1")]
        private System.Windows.Forms.TextBox _txtMobileNo1;
        [AccessedThroughProperty("txtPhoneNo")]
        private System.Windows.Forms.TextBox _txtPhoneNo;
        [AccessedThroughProperty("Label19")]
        private System.Windows.Forms.Label _Label19;
        [AccessedThroughProperty("mskDOB")]
        private System.Windows.Forms.MaskedTextBox _mskDOB;
        [AccessedThroughProperty("Label6")]
        private System.Windows.Forms.Label _Label6;
        [AccessedThroughProperty("sprProjectOrInstDtls")]
        private FarPoint.Win.Spread.FpSpread _sprProjectOrInstDtls;
        [AccessedThroughProperty("sprProjectOrInstDtls_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprProjectOrInstDtls_Sheet1;
        [AccessedThroughProperty("Label21")]
        private System.Windows.Forms.Label _Label21;
        [AccessedThroughProperty("Label65")]
        private System.Windows.Forms.Label _Label65;
        [AccessedThroughProperty("Label61")]
        private System.Windows.Forms.Label _Label61;
        [AccessedThroughProperty("Label28")]
        private System.Windows.Forms.Label _Label28;
        [AccessedThroughProperty("Label27")]
        private System.Windows.Forms.Label _Label27;
        [AccessedThroughProperty("Label26")]
        private System.Windows.Forms.Label _Label26;
        [AccessedThroughProperty("Label24")]
        private System.Windows.Forms.Label _Label24;
        [AccessedThroughProperty("Label23")]
        private System.Windows.Forms.Label _Label23;
        [AccessedThroughProperty("Label22")]
        private System.Windows.Forms.Label _Label22;
        [AccessedThroughProperty("Label74")]
        private System.Windows.Forms.Label _Label74;
        [AccessedThroughProperty("cboReturnCode")]
        private System.Windows.Forms.ComboBox _cboReturnCode;
        [AccessedThroughProperty("cboReturnFurnished")]
        private System.Windows.Forms.ComboBox _cboReturnFurnished;
        [AccessedThroughProperty("txtOrgAckNo")]
        private System.Windows.Forms.TextBox _txtOrgAckNo;
        [AccessedThroughProperty("cboReturnType")]
        private System.Windows.Forms.ComboBox _cboReturnType;
        [AccessedThroughProperty("mskRetDate")]
        private System.Windows.Forms.MaskedTextBox _mskRetDate;
        [AccessedThroughProperty("mskNoticeDate")]
        private System.Windows.Forms.MaskedTextBox _mskNoticeDate;
        [AccessedThroughProperty("cboResStatus")]
        private System.Windows.Forms.ComboBox _cboResStatus;
        [AccessedThroughProperty("cboCapacityReprYesNo")]
        private System.Windows.Forms.ComboBox _cboCapacityReprYesNo;
        [AccessedThroughProperty("cboFSI")]
        private System.Windows.Forms.ComboBox _cboFSI;
        [AccessedThroughProperty("mskReprPAN")]
        private System.Windows.Forms.TextBox _mskReprPAN;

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

        internal virtual System.Windows.Forms.TabControl ITRTab
        {
            get
            {
                return _ITRTab;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_ITRTab != null)
                {
                    _ITRTab.Click -= ITRTab_Click;
                    _ITRTab.DrawItem -= ITRTab_DrawItem;
                }

                _ITRTab = value;
                if (_ITRTab != null)
                {
                    _ITRTab.Click += ITRTab_Click;
                    _ITRTab.DrawItem += ITRTab_DrawItem;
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

        internal virtual FarPoint.Win.Spread.FpSpread sprProjectOrInstDtls
        {
            get
            {
                return _sprProjectOrInstDtls;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprProjectOrInstDtls != null)
                {
                    _sprProjectOrInstDtls.Advance -= sprAuditSec_Advance;
                    _sprProjectOrInstDtls.Advance -= sprAuditSec_Advance;
                    ((System.Windows.Forms.Control)_sprProjectOrInstDtls).MouseDown -= sprAuditSec_MouseDown;
                    ((System.Windows.Forms.Control)_sprProjectOrInstDtls).MouseDown -= sprAuditSec_MouseDown;
                    ((System.Windows.Forms.Control)_sprProjectOrInstDtls).Enter -= sprAuditSec_Enter;
                    ((System.Windows.Forms.Control)_sprProjectOrInstDtls).Leave -= sprAuditSec_Leave;
                    _sprProjectOrInstDtls.ComboCloseUp -= sprProjectOrInstDtls_ComboCloseUp;
                }

                _sprProjectOrInstDtls = value;
                if (_sprProjectOrInstDtls != null)
                {
                    _sprProjectOrInstDtls.Advance += sprAuditSec_Advance;
                    _sprProjectOrInstDtls.Advance += sprAuditSec_Advance;
                    ((System.Windows.Forms.Control)_sprProjectOrInstDtls).MouseDown += sprAuditSec_MouseDown;
                    ((System.Windows.Forms.Control)_sprProjectOrInstDtls).MouseDown += sprAuditSec_MouseDown;
                    ((System.Windows.Forms.Control)_sprProjectOrInstDtls).Enter += sprAuditSec_Enter;
                    ((System.Windows.Forms.Control)_sprProjectOrInstDtls).Leave += sprAuditSec_Leave;
                    _sprProjectOrInstDtls.ComboCloseUp += sprProjectOrInstDtls_ComboCloseUp;
                }
            }
        }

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

        internal virtual System.Windows.Forms.ComboBox cboReturnFurnished
        {
            get
            {
                return _cboReturnFurnished;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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
