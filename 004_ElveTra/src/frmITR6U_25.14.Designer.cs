using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label450
        {
            get
            {
                return _Label450;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label450 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBalance115AD
        {
            get
            {
                return _txtBalance115AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField = txtBalance115AD_TextChanged;
                if (_txtBalance115AD != null)
                {
                    _txtBalance115AD.TextChanged -= withEventsField;
                }

                _txtBalance115AD = value;
                if (_txtBalance115AD != null)
                {
                    _txtBalance115AD.TextChanged += withEventsField;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD
        {
            get
            {
                return _txtCostAcqWithoutIndx115AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCostAcqWithoutIndx115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost115AD
        {
            get
            {
                return _txtAcquisitionCost115AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAcquisitionCost115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD
        {
            get
            {
                return _txtLTCGBeforelowerB1B2115AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGBeforelowerB1B2115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst115AD
        {
            get
            {
                return _txtFairMktValueCapAst115AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFairMktValueCapAst115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFMV115AD
        {
            get
            {
                return _txtFMV115AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFMV115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD
        {
            get
            {
                return _txtExpExclCnctTransfer115AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtExpExclCnctTransfer115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductions115AD
        {
            get
            {
                return _txtDeductions115AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductions115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSaleValue115AD
        {
            get
            {
                return _txtSaleValue115AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue115AD = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkAccountAuditFlag
        {
            get
            {
                return _chkAccountAuditFlag;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkAccountAuditFlag = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAudFrmAadhaar
        {
            get
            {
                return _txtAudFrmAadhaar;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAudFrmAadhaar = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label451
        {
            get
            {
                return _Label451;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label451 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label453
        {
            get
            {
                return _Label453;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label453 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReprAadhar
        {
            get
            {
                return _txtReprAadhar;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReprAadhar = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label501
        {
            get
            {
                return _Label501;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label501 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSPTI
        {
            get
            {
                return _sprOSPTI;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler withEventsField = sprOSPTI_Change;
                if (_sprOSPTI != null)
                {
                    _sprOSPTI.Change -= withEventsField;
                }

                _sprOSPTI = value;
                if (_sprOSPTI != null)
                {
                    _sprOSPTI.Change += withEventsField;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
        {
            get
            {
                return _sprOSPTI_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSPTI_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkOI
        {
            get
            {
                return _chkOI;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField = chkOI_CheckedChanged;
                if (_chkOI != null)
                {
                    _chkOI.CheckedChanged -= withEventsField;
                }

                _chkOI = value;
                if (_chkOI != null)
                {
                    _chkOI.CheckedChanged += withEventsField;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDividend22e
        {
            get
            {
                return _txtDividend22e;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField = txtDividendOthThan22e_TextChanged;
                if (_txtDividend22e != null)
                {
                    _txtDividend22e.TextChanged -= withEventsField;
                }

                _txtDividend22e = value;
                if (_txtDividend22e != null)
                {
                    _txtDividend22e.TextChanged += withEventsField;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label67
        {
            get
            {
                return _Label67;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label67 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDividendOthThan22e
        {
            get
            {
                return _txtDividendOthThan22e;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField = txtDividendOthThan22e_TextChanged;
                if (_txtDividendOthThan22e != null)
                {
                    _txtDividendOthThan22e.TextChanged -= withEventsField;
                }

                _txtDividendOthThan22e = value;
                if (_txtDividendOthThan22e != null)
                {
                    _txtDividendOthThan22e.TextChanged += withEventsField;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label128
        {
            get
            {
                return _Label128;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label128 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label160
        {
            get
            {
                return _Label160;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label160 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80M
        {
            get
            {
                return _spr80M;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80M = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80M_Sheet1
        {
            get
            {
                return _spr80M_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80M_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAggrPaymentTrans
        {
            get
            {
                return _txtAggrPaymentTrans;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAggrPaymentTrans = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNumberOfUsers
        {
            get
            {
                return _txtNumberOfUsers;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNumberOfUsers = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label377
        {
            get
            {
                return _Label377;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label377 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label378
        {
            get
            {
                return _Label378;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label378 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSEP
        {
            get
            {
                return _cboSEP;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSEP = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label437
        {
            get
            {
                return _Label437;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label437 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label454
        {
            get
            {
                return _Label454;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label454 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label452
        {
            get
            {
                return _Label452;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label452 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox IntExp57
        {
            get
            {
                return _IntExp57;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField = txtExpensesSec57_TextChanged;
                if (_IntExp57 != null)
                {
                    _IntExp57.TextChanged -= withEventsField;
                }

                _IntExp57 = value;
                if (_IntExp57 != null)
                {
                    _IntExp57.TextChanged += withEventsField;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtUsrIntExp57
        {
            get
            {
                return _txtUsrIntExp57;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUsrIntExp57 = value;
            }
        }

        internal virtual MaskedTextBox MaskedTextBox2
        {
            get
            {
                return _MaskedTextBox2;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _MaskedTextBox2 = value;
            }
        }

        internal virtual ComboBox cboSection115BAnoAY
        {
            get
            {
                return _cboSection115BAnoAY;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSection115BAnoAY = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label459
        {
            get
            {
                return _Label459;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label459 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label458
        {
            get
            {
                return _Label458;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label458 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label457
        {
            get
            {
                return _Label457;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label457 = value;
            }
        }

        internal virtual MaskedTextBox msk115BAFormFiledDate
        {
            get
            {
                return _msk115BAFormFiledDate;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _msk115BAFormFiledDate = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReceiptNo115BA
        {
            get
            {
                return _txtReceiptNo115BA;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReceiptNo115BA = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label375
        {
            get
            {
                return _Label375;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label375 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSection115CurrAY
        {
            get
            {
                return _cboSection115CurrAY;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSection115CurrAY = value;
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicGenerateJson
        {
            get
            {
                return _PicGenerateJson;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField = PicGenerateJson_Click;
                EventHandler withEventsField1 = PicGenerateXML_MouseEnter;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click -= withEventsField;
                    _PicGenerateJson.MouseEnter -= withEventsField1;
                }

                _PicGenerateJson = value;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click += withEventsField;
                    _PicGenerateJson.MouseEnter += withEventsField1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label456
        {
            get
            {
                return _Label456;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label456 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSectionCurrAY
        {
            get
            {
                return _cboSectionCurrAY;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSectionCurrAY = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label460
        {
            get
            {
                return _Label460;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label460 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label461
        {
            get
            {
                return _Label461;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label461 = value;
            }
        }

        internal virtual MaskedTextBox mskSection115CurrAYDate
        {
            get
            {
                return _mskSection115CurrAYDate;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskSection115CurrAYDate = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSection115CurrAYRecNo
        {
            get
            {
                return _txtSection115CurrAYRecNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSection115CurrAYRecNo = value;
            }
        }

        internal virtual GroupBox grb115BA
        {
            get
            {
                return _grb115BA;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grb115BA = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNoticeNo
        {
            get
            {
                return _txtNoticeNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNoticeNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label463
        {
            get
            {
                return _Label463;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label463 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage35
        {
            get
            {
                return _TabPage35;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage35 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label2
        {
            get
            {
                return _Label2;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalVDACG
        {
            get
            {
                return _txtTotalVDACG;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalVDACG = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label195
        {
            get
            {
                return _Label195;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label195 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalVDABP
        {
            get
            {
                return _txtTotalVDABP;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalVDABP = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label464
        {
            get
            {
                return _Label464;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label464 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprVDA
        {
            get
            {
                return _sprVDA;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler withEventsField = sprVDA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler withEventsField1 = sprVDA_Change;
                MouseEventHandler withEventsField2 = sprVDA_MouseDown;
                EventHandler withEventsField3 = sprVDA_MouseEnter;
                if (_sprVDA != null)
                {
                    _sprVDA.Advance -= withEventsField;
                    _sprVDA.Change -= withEventsField1;
                    _sprVDA.MouseDown -= withEventsField2;
                    _sprVDA.MouseEnter -= withEventsField3;
                }

                _sprVDA = value;
                if (_sprVDA != null)
                {
                    _sprVDA.Advance += withEventsField;
                    _sprVDA.Change += withEventsField1;
                    _sprVDA.MouseDown += withEventsField2;
                    _sprVDA.MouseEnter += withEventsField3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1
        {
            get
            {
                return _sprVDA_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprVDA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label465
        {
            get
            {
                return _Label465;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label465 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCapitalBalance
        {
            get
            {
                return _txtCapitalBalance;
            }

            [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCapitalBalance = value;
            }
        }
    }
}
