using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        internal virtual Label Label9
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

        internal virtual TextBox txtAddress1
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

        internal virtual Label Label10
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

        internal virtual TextBox txtAddress2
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

        internal virtual ComboBox cboReturnType
        {
            get
            {
                return _cboReturnType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = cboReturnType_SelectedIndexChanged_1;
                if (_cboReturnType != null)
                {
                    _cboReturnType.SelectedIndexChanged -= eventHandler;
                }

                _cboReturnType = value;
                if (_cboReturnType != null)
                {
                    _cboReturnType.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label11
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

        internal virtual TextBox txtAddress3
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

        internal virtual TextBox txtAddress4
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

        internal virtual Label Label12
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

        internal virtual Label Label13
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

        internal virtual ComboBox cboState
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

        internal virtual TextBox txtCity
        {
            get
            {
                return _txtCity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtVerPlace_TextChanged;
                if (_txtCity != null)
                {
                    _txtCity.TextChanged -= eventHandler;
                }

                _txtCity = value;
                if (_txtCity != null)
                {
                    _txtCity.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label14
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

        internal virtual Label Label15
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

        internal virtual TextBox txtPIN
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

        internal virtual Label Label17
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

        internal virtual Label Label18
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

        internal virtual TextBox txtEmail1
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

        internal virtual Label Label20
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

        internal virtual TextBox txtSTDCode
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

        internal virtual TextBox txtMobileNo1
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

        internal virtual TextBox txtPhoneNo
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

        internal virtual Label Label19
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

        internal virtual Label Label34
        {
            get
            {
                return _Label34;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label34 = value;
            }
        }

        internal virtual TextBox txtTotal
        {
            get
            {
                return _txtTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotal_TextChanged;
                if (_txtTotal != null)
                {
                    _txtTotal.TextChanged -= eventHandler;
                }

                _txtTotal = value;
                if (_txtTotal != null)
                {
                    _txtTotal.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtLossesOfCrYear
        {
            get
            {
                return _txtLossesOfCrYear;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLossesOfCrYear = value;
            }
        }

        internal virtual Label Label53
        {
            get
            {
                return _Label53;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label53 = value;
            }
        }

        internal virtual Label Label21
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

        internal virtual Label Label62
        {
            get
            {
                return _Label62;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label62 = value;
            }
        }

        internal virtual Label Label63
        {
            get
            {
                return _Label63;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label63 = value;
            }
        }

        internal virtual Label Label65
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

        internal virtual Label Label66
        {
            get
            {
                return _Label66;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }

        internal virtual Label Label67
        {
            get
            {
                return _Label67;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label67 = value;
            }
        }

        internal virtual Label Label68
        {
            get
            {
                return _Label68;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label68 = value;
            }
        }

        internal virtual Label Label69
        {
            get
            {
                return _Label69;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label69 = value;
            }
        }

        internal virtual TabPage TabPage17
        {
            get
            {
                return _TabPage17;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage17 = value;
            }
        }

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

        internal virtual Label Label71
        {
            get
            {
                return _Label71;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label71 = value;
            }
        }

        internal virtual Label Label72
        {
            get
            {
                return _Label72;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label72 = value;
            }
        }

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

        internal virtual Label Label75
        {
            get
            {
                return _Label75;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label75 = value;
            }
        }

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

        internal virtual Label Label76
        {
            get
            {
                return _Label76;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label76 = value;
            }
        }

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

        internal virtual TabPage TabPage19
        {
            get
            {
                return _TabPage19;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage19 = value;
            }
        }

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

        internal virtual Label Label77
        {
            get
            {
                return _Label77;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label77 = value;
            }
        }

        internal virtual TextBox txtTotalDeductClaim
        {
            get
            {
                return _txtTotalDeductClaim;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeductClaim = value;
            }
        }

        internal virtual Label Label78
        {
            get
            {
                return _Label78;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label78 = value;
            }
        }

        internal virtual TextBox txtTotalCG
        {
            get
            {
                return _txtTotalCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotalCG_TextChanged;
                if (_txtTotalCG != null)
                {
                    _txtTotalCG.TextChanged -= eventHandler;
                }

                _txtTotalCG = value;
                if (_txtTotalCG != null)
                {
                    _txtTotalCG.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label96
        {
            get
            {
                return _Label96;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label96 = value;
            }
        }

        internal virtual Label Label79
        {
            get
            {
                return _Label79;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label79 = value;
            }
        }

        internal virtual Label Label108
        {
            get
            {
                return _Label108;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label108 = value;
            }
        }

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

        internal virtual Label Label115
        {
            get
            {
                return _Label115;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label115 = value;
            }
        }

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

        internal virtual Label Label121
        {
            get
            {
                return _Label121;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label121 = value;
            }
        }

        internal virtual Label Label120
        {
            get
            {
                return _Label120;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label120 = value;
            }
        }

        internal virtual Label Label119
        {
            get
            {
                return _Label119;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label119 = value;
            }
        }

        internal virtual Label Label118
        {
            get
            {
                return _Label118;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label118 = value;
            }
        }

        internal virtual Label Label117
        {
            get
            {
                return _Label117;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label117 = value;
            }
        }

        internal virtual Label Label116
        {
            get
            {
                return _Label116;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label116 = value;
            }
        }

        internal virtual Label Label124
        {
            get
            {
                return _Label124;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label124 = value;
            }
        }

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

        internal virtual TextBox txtTotalLTCG
        {
            get
            {
                return _txtTotalLTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotalLTCG_TextChanged;
                if (_txtTotalLTCG != null)
                {
                    _txtTotalLTCG.TextChanged -= eventHandler;
                }

                _txtTotalLTCG = value;
                if (_txtTotalLTCG != null)
                {
                    _txtTotalLTCG.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label126
        {
            get
            {
                return _Label126;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label126 = value;
            }
        }
    }
}
