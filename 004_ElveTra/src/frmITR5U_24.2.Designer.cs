using System;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Drawing.Printing;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        private TextBox _txtUD1;

        internal virtual TextBox txtUD1
        {
            get
            {
                return _txtUD1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD1 = value;
            }
        }

        private Label _Label174;

        internal virtual Label Label174
        {
            get
            {
                return _Label174;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label174 = value;
            }
        }

        private TextBox _txtTotal10AA;

        internal virtual TextBox txtTotal10AA
        {
            get
            {
                return _txtTotal10AA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotal10AA_TextChanged;
                if (_txtTotal10AA != null)
                {
                    _txtTotal10AA.TextChanged -= eventHandler;
                }

                _txtTotal10AA = value;
                if (_txtTotal10AA != null)
                {
                    _txtTotal10AA.TextChanged += eventHandler;
                }
            }
        }

        private Label _Label267;

        internal virtual Label Label267
        {
            get
            {
                return _Label267;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label267 = value;
            }
        }

        private Label _Label173;

        internal virtual Label Label173
        {
            get
            {
                return _Label173;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label173 = value;
            }
        }

        private Label _Label265;

        internal virtual Label Label265
        {
            get
            {
                return _Label265;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label265 = value;
            }
        }

        private TabPage _TabPage10;

        internal virtual TabPage TabPage10
        {
            get
            {
                return _TabPage10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage10 = value;
            }
        }

        private Label _Label70;

        internal virtual Label Label70
        {
            get
            {
                return _Label70;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        private Label _Label181;

        internal virtual Label Label181
        {
            get
            {
                return _Label181;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label181 = value;
            }
        }

        private Label _Label184;

        internal virtual Label Label184
        {
            get
            {
                return _Label184;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label184 = value;
            }
        }

        private Label _Label183;

        internal virtual Label Label183
        {
            get
            {
                return _Label183;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label183 = value;
            }
        }

        private Label _Label182;

        internal virtual Label Label182
        {
            get
            {
                return _Label182;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label182 = value;
            }
        }

        private TabPage _TabPage21;

        internal virtual TabPage TabPage21
        {
            get
            {
                return _TabPage21;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage21 = value;
            }
        }

        private Label _Label199;

        internal virtual Label Label199
        {
            get
            {
                return _Label199;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label199 = value;
            }
        }

        private Label _Label197;

        internal virtual Label Label197
        {
            get
            {
                return _Label197;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label197 = value;
            }
        }

        private TabPage _TabPage11;

        internal virtual TabPage TabPage11
        {
            get
            {
                return _TabPage11;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage11 = value;
            }
        }

        private Label _Label73;

        internal virtual Label Label73
        {
            get
            {
                return _Label73;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label73 = value;
            }
        }

        private TabPage _TabPage12;

        internal virtual TabPage TabPage12
        {
            get
            {
                return _TabPage12;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage12 = value;
            }
        }

        private Label _Label277;

        internal virtual Label Label277
        {
            get
            {
                return _Label277;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label277 = value;
            }
        }

        private TextBox _txtTotalTCS;

        internal virtual TextBox txtTotalTCS
        {
            get
            {
                return _txtTotalTCS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotalTCS_TextChanged;
                if (_txtTotalTCS != null)
                {
                    _txtTotalTCS.TextChanged -= eventHandler;
                }

                _txtTotalTCS = value;
                if (_txtTotalTCS != null)
                {
                    _txtTotalTCS.TextChanged += eventHandler;
                }
            }
        }

        private Label _Label172;

        internal virtual Label Label172
        {
            get
            {
                return _Label172;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label172 = value;
            }
        }

        private TextBox _txtTotalAdvanceTax;

        internal virtual TextBox txtTotalAdvanceTax
        {
            get
            {
                return _txtTotalAdvanceTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAdvanceTax = value;
            }
        }

        private Label _Label109;

        internal virtual Label Label109
        {
            get
            {
                return _Label109;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label109 = value;
            }
        }

        private Label _Label196;

        internal virtual Label Label196
        {
            get
            {
                return _Label196;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label196 = value;
            }
        }

        private Label _Label74;

        internal virtual Label Label74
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

        private TabPage _TabPage13;

        internal virtual TabPage TabPage13
        {
            get
            {
                return _TabPage13;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage13 = value;
            }
        }

        private ComboBox _cboTR;

        internal virtual ComboBox cboTR
        {
            get
            {
                return _cboTR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboTR = value;
            }
        }

        private Label _Label219;

        internal virtual Label Label219
        {
            get
            {
                return _Label219;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label219 = value;
            }
        }

        private TextBox _txtTotalTaxRefund;

        internal virtual TextBox txtTotalTaxRefund
        {
            get
            {
                return _txtTotalTaxRefund;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalTaxRefund = value;
            }
        }

        private Label _Label221;

        internal virtual Label Label221
        {
            get
            {
                return _Label221;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label221 = value;
            }
        }

        private TextBox _txtTaxReliefAY;

        internal virtual TextBox txtTaxReliefAY
        {
            get
            {
                return _txtTaxReliefAY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxReliefAY = value;
            }
        }

        private Label _Label218;

        internal virtual Label Label218
        {
            get
            {
                return _Label218;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label218 = value;
            }
        }

        private TextBox _txtTxReliefUS90A;

        internal virtual TextBox txtTxReliefUS90A
        {
            get
            {
                return _txtTxReliefUS90A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTxReliefUS90A = value;
            }
        }

        private TextBox _txtTotTaxOnFSI;

        internal virtual TextBox txtTotTaxOnFSI
        {
            get
            {
                return _txtTotTaxOnFSI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotTaxOnFSI = value;
            }
        }

        private Label _Label114;

        internal virtual Label Label114
        {
            get
            {
                return _Label114;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label114 = value;
            }
        }

        private TextBox _txtTotIncDTANotAppl;

        internal virtual TextBox txtTotIncDTANotAppl
        {
            get
            {
                return _txtTotIncDTANotAppl;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotIncDTANotAppl_TextChanged;
                if (_txtTotIncDTANotAppl != null)
                {
                    _txtTotIncDTANotAppl.TextChanged -= eventHandler;
                }

                _txtTotIncDTANotAppl = value;
                if (_txtTotIncDTANotAppl != null)
                {
                    _txtTotIncDTANotAppl.TextChanged += eventHandler;
                }
            }
        }

        private Label _Label3;

        internal virtual Label Label3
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

        private TextBox _txtTotIncDTAAppl;

        internal virtual TextBox txtTotIncDTAAppl
        {
            get
            {
                return _txtTotIncDTAAppl;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotIncDTAAppl_TextChanged;
                if (_txtTotIncDTAAppl != null)
                {
                    _txtTotIncDTAAppl.TextChanged -= eventHandler;
                }

                _txtTotIncDTAAppl = value;
                if (_txtTotIncDTAAppl != null)
                {
                    _txtTotIncDTAAppl.TextChanged += eventHandler;
                }
            }
        }

        private Label _Label200;

        internal virtual Label Label200
        {
            get
            {
                return _Label200;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label200 = value;
            }
        }

        private Label _Label198;

        internal virtual Label Label198
        {
            get
            {
                return _Label198;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label198 = value;
            }
        }

        private TabPage _TabPage18;

        internal virtual TabPage TabPage18
        {
            get
            {
                return _TabPage18;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage18 = value;
            }
        }

        private Label _Label113;

        internal virtual Label Label113
        {
            get
            {
                return _Label113;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label113 = value;
            }
        }

        private TabPage _TabPage14;

        internal virtual TabPage TabPage14
        {
            get
            {
                return _TabPage14;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage14 = value;
            }
        }

        private Label _Label125;

        internal virtual Label Label125
        {
            get
            {
                return _Label125;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label125 = value;
            }
        }

        private ComboBox _cboStatus;

        internal virtual ComboBox cboStatus
        {
            get
            {
                return _cboStatus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = cboStatus_SelectedIndexChanged;
                if (_cboStatus != null)
                {
                    _cboStatus.SelectedIndexChanged -= eventHandler;
                }

                _cboStatus = value;
                if (_cboStatus != null)
                {
                    _cboStatus.SelectedIndexChanged += eventHandler;
                }
            }
        }

        private Label _Label6;

        internal virtual Label Label6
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

        private TextBox _txtLLPIN;

        internal virtual TextBox txtLLPIN
        {
            get
            {
                return _txtLLPIN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLLPIN = value;
            }
        }

        private Label _Label1;

        internal virtual Label Label1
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

        private MaskedTextBox _mskNoticeDate;

        internal virtual MaskedTextBox mskNoticeDate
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

        private Label _Label203;

        internal virtual Label Label203
        {
            get
            {
                return _Label203;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label203 = value;
            }
        }

        private ComboBox _cboReturnCode;

        internal virtual ComboBox cboReturnCode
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

        private Label _Label166;

        internal virtual Label Label166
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

        private ComboBox _cboResStatus;

        internal virtual ComboBox cboResStatus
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

        private Label _Label27;

        internal virtual Label Label27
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

        private MaskedTextBox _mskRetDate;

        internal virtual MaskedTextBox mskRetDate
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

        private Label _Label26;

        internal virtual Label Label26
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

        private TextBox _txtReceiptNo;

        internal virtual TextBox txtReceiptNo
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

        private Label _Label25;

        internal virtual Label Label25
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

        private ComboBox _cboReturnType;

        internal virtual ComboBox cboReturnType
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

        private Label _Label24;

        internal virtual Label Label24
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

        private Label _Label22;

        internal virtual Label Label22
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

        private ComboBox _cboCountry;

        internal virtual ComboBox cboCountry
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

        private TextBox _txtEmail2;

        internal virtual TextBox txtEmail2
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

        private Label _Label192;

        internal virtual Label Label192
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

        private Label _Label191;

        internal virtual Label Label191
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

        private Label _Label190;

        internal virtual Label Label190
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

        private Label _Label4;

        internal virtual Label Label4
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

        private TextBox _txtOrgName;

        internal virtual TextBox txtOrgName
        {
            get
            {
                return _txtOrgName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtOrgName = value;
            }
        }

        private Label _Label5;

        internal virtual Label Label5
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

        private TextBox _txtMobileNo2;

        internal virtual TextBox txtMobileNo2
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

        private MaskedTextBox _mskDOB;

        internal virtual MaskedTextBox mskDOB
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

        private TextBox _txtOldName;

        internal virtual TextBox txtOldName
        {
            get
            {
                return _txtOldName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtOldName = value;
            }
        }

        private Label _Label8;

        internal virtual Label Label8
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
    }
}
