using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR5U_25 : Form
{
    internal virtual TextBox txtUD1
    {
        get    => _txtUD1;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _txtUD1 = value;
    }

    internal virtual Label Label174
    {
        get    => _Label174;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label174 = value;
    }

    internal virtual TextBox txtTotal10AA
    {
        get    => _txtTotal10AA;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler handler = txtTotal10AA_TextChanged;
            
            if (_txtTotal10AA is not null)
            {
                _txtTotal10AA.TextChanged -= handler;
            }
            
            _txtTotal10AA = value;
            
            if (_txtTotal10AA is not null)
            {
                _txtTotal10AA.TextChanged += handler;
            }
        }
    }

    internal virtual Label Label267
    {
        get    => _Label267;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label267 = value;
    }

    internal virtual Label Label173
    {
        get    => _Label173;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label173 = value;
    }

    internal virtual Label Label265
    {
        get    => _Label265;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label265 = value;
    }

    internal virtual TabPage TabPage10
    {
        get    => _TabPage10;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _TabPage10 = value;
    }

    internal virtual Label Label70
    {
        get    => _Label70;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label70 = value;
    }

    internal virtual Label Label181
    {
        get    => _Label181;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label181 = value;
    }

    internal virtual Label Label184
    {
        get    => _Label184;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label184 = value;
    }

    internal virtual Label Label183
    {
        get    => _Label183;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label183 = value;
    }

    internal virtual Label Label182
    {
        get    => _Label182;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label182 = value;
    }

    internal virtual TabPage TabPage21
    {
        get    => _TabPage21;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _TabPage21 = value;
    }

    internal virtual Label Label199
    {
        get    => _Label199;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label199 = value;
    }

    internal virtual Label Label197
    {
        get    => _Label197;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label197 = value;
    }

    internal virtual TabPage TabPage11
    {
        get    => _TabPage11;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _TabPage11 = value;
    }

    internal virtual Label Label73
    {
        get    => _Label73;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label73 = value;
    }

    internal virtual TabPage TabPage12
    {
        get    => _TabPage12;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _TabPage12 = value;
    }

    internal virtual Label Label277
    {
        get    => _Label277;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label277 = value;
    }

    internal virtual TextBox txtTotalTCS
    {
        get    => _txtTotalTCS;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler handler = txtTotalTCS_TextChanged;
            
            if (_txtTotalTCS is not null)
            {
                _txtTotalTCS.TextChanged -= handler;
            }
            
            _txtTotalTCS = value;
            
            if (_txtTotalTCS is not null)
            {
                _txtTotalTCS.TextChanged += handler;
            }
        }
    }

    internal virtual Label Label172
    {
        get    => _Label172;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label172 = value;
    }

    internal virtual TextBox txtTotalAdvanceTax
    {
        get    => _txtTotalAdvanceTax;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _txtTotalAdvanceTax = value;
    }

    internal virtual Label Label109
    {
        get    => _Label109;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label109 = value;
    }

    internal virtual Label Label196
    {
        get    => _Label196;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label196 = value;
    }

    internal virtual Label Label74
    {
        get    => _Label74;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label74 = value;
    }

    internal virtual TabPage TabPage13
    {
        get    => _TabPage13;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _TabPage13 = value;
    }

    internal virtual ComboBox cboTR
    {
        get    => _cboTR;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _cboTR = value;
    }

    internal virtual Label Label219
    {
        get    => _Label219;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label219 = value;
    }

    internal virtual TextBox txtTotalTaxRefund
    {
        get    => _txtTotalTaxRefund;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _txtTotalTaxRefund = value;
    }

    internal virtual Label Label221
    {
        get    => _Label221;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label221 = value;
    }

    internal virtual TextBox txtTaxReliefAY
    {
        get    => _txtTaxReliefAY;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _txtTaxReliefAY = value;
    }

    internal virtual Label Label218
    {
        get    => _Label218;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label218 = value;
    }

    internal virtual TextBox txtTxReliefUS90A
    {
        get    => _txtTxReliefUS90A;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _txtTxReliefUS90A = value;
    }

    internal virtual TextBox txtTotTaxOnFSI
    {
        get    => _txtTotTaxOnFSI;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _txtTotTaxOnFSI = value;
    }

    internal virtual Label Label114
    {
        get    => _Label114;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label114 = value;
    }

    internal virtual TextBox txtTotIncDTANotAppl
    {
        get    => _txtTotIncDTANotAppl;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler handler = txtTotIncDTANotAppl_TextChanged;
            
            if (_txtTotIncDTANotAppl is not null)
            {
                _txtTotIncDTANotAppl.TextChanged -= handler;
            }
            
            _txtTotIncDTANotAppl = value;
            
            if (_txtTotIncDTANotAppl is not null)
            {
                _txtTotIncDTANotAppl.TextChanged += handler;
            }
        }
    }

    internal virtual Label Label3
    {
        get    => _Label3;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label3 = value;
    }

    internal virtual TextBox txtTotIncDTAAppl
    {
        get    => _txtTotIncDTAAppl;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler handler = txtTotIncDTAAppl_TextChanged;
            
            if (_txtTotIncDTAAppl is not null)
            {
                _txtTotIncDTAAppl.TextChanged -= handler;
            }
            
            _txtTotIncDTAAppl = value;
            
            if (_txtTotIncDTAAppl is not null)
            {
                _txtTotIncDTAAppl.TextChanged += handler;
            }
        }
    }

    internal virtual Label Label200
    {
        get    => _Label200;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label200 = value;
    }

    internal virtual Label Label198
    {
        get    => _Label198;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label198 = value;
    }

    internal virtual TabPage TabPage18
    {
        get    => _TabPage18;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _TabPage18 = value;
    }

    internal virtual Label Label113
    {
        get    => _Label113;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label113 = value;
    }

    internal virtual TabPage TabPage14
    {
        get    => _TabPage14;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _TabPage14 = value;
    }

    internal virtual Label Label125
    {
        get    => _Label125;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label125 = value;
    }

    internal virtual ComboBox cboStatus
    {
        get    => _cboStatus;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler handler = cboStatus_SelectedIndexChanged;
            
            if (_cboStatus is not null)
            {
                _cboStatus.SelectedIndexChanged -= handler;
            }
            
            _cboStatus = value;
            
            if (_cboStatus is not null)
            {
                _cboStatus.SelectedIndexChanged += handler;
            }
        }
    }

    internal virtual Label Label6
    {
        get    => _Label6;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label6 = value;
    }

    internal virtual TextBox txtLLPIN
    {
        get    => _txtLLPIN;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _txtLLPIN = value;
    }

    internal virtual Label Label1
    {
        get    => _Label1;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label1 = value;
    }

    internal virtual MaskedTextBox mskNoticeDate
    {
        get    => _mskNoticeDate;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _mskNoticeDate = value;
    }

    internal virtual Label Label203
    {
        get    => _Label203;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label203 = value;
    }

    internal virtual ComboBox cboReturnCode
    {
        get    => _cboReturnCode;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _cboReturnCode = value;
    }

    internal virtual Label Label166
    {
        get    => _Label166;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label166 = value;
    }

    internal virtual ComboBox cboResStatus
    {
        get    => _cboResStatus;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _cboResStatus = value;
    }

    internal virtual Label Label27
    {
        get    => _Label27;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label27 = value;
    }

    internal virtual MaskedTextBox mskRetDate
    {
        get    => _mskRetDate;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _mskRetDate = value;
    }

    internal virtual Label Label26
    {
        get    => _Label26;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label26 = value;
    }

    internal virtual TextBox txtReceiptNo
    {
        get    => _txtReceiptNo;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _txtReceiptNo = value;
    }

    internal virtual Label Label25
    {
        get    => _Label25;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label25 = value;
    }

    internal virtual ComboBox cboReturnType
    {
        get    => _cboReturnType;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _cboReturnType = value;
    }

    internal virtual Label Label24
    {
        get    => _Label24;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label24 = value;
    }

    internal virtual Label Label22
    {
        get    => _Label22;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label22 = value;
    }

    internal virtual ComboBox cboCountry
    {
        get    => _cboCountry;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _cboCountry = value;
    }

    internal virtual TextBox txtEmail2
    {
        get    => _txtEmail2;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _txtEmail2 = value;
    }

    internal virtual Label Label192
    {
        get    => _Label192;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label192 = value;
    }

    internal virtual Label Label191
    {
        get    => _Label191;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label191 = value;
    }

    internal virtual Label Label190
    {
        get    => _Label190;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label190 = value;
    }

    internal virtual Label Label4
    {
        get    => _Label4;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label4 = value;
    }

    internal virtual TextBox txtOrgName
    {
        get    => _txtOrgName;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _txtOrgName = value;
    }

    internal virtual Label Label5
    {
        get    => _Label5;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label5 = value;
    }

    internal virtual TextBox txtMobileNo2
    {
        get    => _txtMobileNo2;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _txtMobileNo2 = value;
    }

    internal virtual MaskedTextBox mskDOB
    {
        get    => _mskDOB;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _mskDOB = value;
    }

    internal virtual TextBox txtOldName
    {
        get    => _txtOldName;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _txtOldName = value;
    }

    internal virtual Label Label8
    {
        get    => _Label8;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set    => _Label8 = value;
    }
}
