using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {
        [AccessedThroughProperty("Label450")]
        private Label _Label450;

        [AccessedThroughProperty("txtBalance115AD")]
        private TextBox _txtBalance115AD;

        [AccessedThroughProperty("txtCostAcqWithoutIndx115AD")]
        private TextBox _txtCostAcqWithoutIndx115AD;

        [AccessedThroughProperty("txtAcquisitionCost115AD")]
        private TextBox _txtAcquisitionCost115AD;

        [AccessedThroughProperty("txtLTCGBeforelowerB1B2115AD")]
        private TextBox _txtLTCGBeforelowerB1B2115AD;

        [AccessedThroughProperty("txtFairMktValueCapAst115AD")]
        private TextBox _txtFairMktValueCapAst115AD;

        [AccessedThroughProperty("txtFMV115AD")]
        private TextBox _txtFMV115AD;

        [AccessedThroughProperty("txtExpExclCnctTransfer115AD")]
        private TextBox _txtExpExclCnctTransfer115AD;

        [AccessedThroughProperty("txtDeductions115AD")]
        private TextBox _txtDeductions115AD;

        [AccessedThroughProperty("txtSaleValue115AD")]
        private TextBox _txtSaleValue115AD;

        [AccessedThroughProperty("chkAccountAuditFlag")]
        private CheckBox _chkAccountAuditFlag;

        [AccessedThroughProperty("txtAudFrmAadhaar")]
        private TextBox _txtAudFrmAadhaar;

        [AccessedThroughProperty("Label451")]
        private Label _Label451;

        [AccessedThroughProperty("Label453")]
        private Label _Label453;

        [AccessedThroughProperty("txtReprAadhar")]
        private TextBox _txtReprAadhar;

        [AccessedThroughProperty("Label501")]
        private Label _Label501;

        [AccessedThroughProperty("sprOSPTI")]
        private FarPoint.Win.Spread.FpSpread _sprOSPTI;

        [AccessedThroughProperty("sprOSPTI_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprOSPTI_Sheet1;

        [AccessedThroughProperty("chkOI")]
        private CheckBox _chkOI;

        [AccessedThroughProperty("txtDividend22e")]
        private TextBox _txtDividend22e;

        [AccessedThroughProperty("Label67")]
        private Label _Label67;

        [AccessedThroughProperty("txtDividendOthThan22e")]
        private TextBox _txtDividendOthThan22e;

        [AccessedThroughProperty("Label128")]
        private Label _Label128;

        [AccessedThroughProperty("Label160")]
        private Label _Label160;

        [AccessedThroughProperty("spr80M")]
        private FarPoint.Win.Spread.FpSpread _spr80M;

        [AccessedThroughProperty("spr80M_Sheet1")]
        private FarPoint.Win.Spread.SheetView _spr80M_Sheet1;

        [AccessedThroughProperty("txtAggrPaymentTrans")]
        private TextBox _txtAggrPaymentTrans;

        [AccessedThroughProperty("txtNumberOfUsers")]
        private TextBox _txtNumberOfUsers;

        [AccessedThroughProperty("Label377")]
        private Label _Label377;

        [AccessedThroughProperty("Label378")]
        private Label _Label378;

        [AccessedThroughProperty("cboSEP")]
        private ComboBox _cboSEP;

        [AccessedThroughProperty("Label437")]
        private Label _Label437;

        [AccessedThroughProperty("Label454")]
        private Label _Label454;

        [AccessedThroughProperty("Label452")]
        private Label _Label452;

        [AccessedThroughProperty("IntExp57")]
        private TextBox _IntExp57;

        [AccessedThroughProperty("txtUsrIntExp57")]
        private TextBox _txtUsrIntExp57;

        [AccessedThroughProperty("MaskedTextBox2")]
        private MaskedTextBox _MaskedTextBox2;

        [AccessedThroughProperty("cboSection115BAnoAY")]
        private ComboBox _cboSection115BAnoAY;

        [AccessedThroughProperty("Label459")]
        private Label _Label459;

        [AccessedThroughProperty("Label458")]
        private Label _Label458;

        [AccessedThroughProperty("Label457")]
        private Label _Label457;

        [AccessedThroughProperty("msk115BAFormFiledDate")]
        private MaskedTextBox _msk115BAFormFiledDate;

        [AccessedThroughProperty("txtReceiptNo115BA")]
        private TextBox _txtReceiptNo115BA;

        [AccessedThroughProperty("Label375")]
        private Label _Label375;

        [AccessedThroughProperty("cboSection115CurrAY")]
        private ComboBox _cboSection115CurrAY;

        [AccessedThroughProperty("PicGenerateJson")]
        private PictureBox _PicGenerateJson;

        [AccessedThroughProperty("Label456")]
        private Label _Label456;

        [AccessedThroughProperty("cboSectionCurrAY")]
        private ComboBox _cboSectionCurrAY;

        [AccessedThroughProperty("Label460")]
        private Label _Label460;

        [AccessedThroughProperty("Label461")]
        private Label _Label461;

        [AccessedThroughProperty("mskSection115CurrAYDate")]
        private MaskedTextBox _mskSection115CurrAYDate;

        [AccessedThroughProperty("txtSection115CurrAYRecNo")]
        private TextBox _txtSection115CurrAYRecNo;

        [AccessedThroughProperty("grb115BA")]
        private GroupBox _grb115BA;

        [AccessedThroughProperty("txtNoticeNo")]
        private TextBox _txtNoticeNo;

        [AccessedThroughProperty("Label463")]
        private Label _Label463;

        [AccessedThroughProperty("TabPage35")]
        private TabPage _TabPage35;

        [AccessedThroughProperty("Label2")]
        private Label _Label2;

        [AccessedThroughProperty("txtTotalVDACG")]
        private TextBox _txtTotalVDACG;

        [AccessedThroughProperty("Label195")]
        private Label _Label195;

        [AccessedThroughProperty("txtTotalVDABP")]
        private TextBox _txtTotalVDABP;

        [AccessedThroughProperty("Label464")]
        private Label _Label464;

        [AccessedThroughProperty("sprVDA")]
        private FarPoint.Win.Spread.FpSpread _sprVDA;

        [AccessedThroughProperty("sprVDA_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprVDA_Sheet1;

        [AccessedThroughProperty("Label465")]
        private Label _Label465;

        [AccessedThroughProperty("txtCapitalBalance")]
        private TextBox _txtCapitalBalance;

        internal virtual Label Label450
        {
            get
            {
                return _Label450;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label450 = value;
            }
        }

        internal virtual TextBox txtBalance115AD
        {
            get
            {
                return _txtBalance115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtBalance115AD_TextChanged;
                TextBox txtBalance115AD = _txtBalance115AD;
                if (txtBalance115AD != null)
                {
                    txtBalance115AD.TextChanged -= value2;
                }

                _txtBalance115AD = value;
                txtBalance115AD = _txtBalance115AD;
                if (txtBalance115AD != null)
                {
                    txtBalance115AD.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtCostAcqWithoutIndx115AD
        {
            get
            {
                return _txtCostAcqWithoutIndx115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCostAcqWithoutIndx115AD = value;
            }
        }

        internal virtual TextBox txtAcquisitionCost115AD
        {
            get
            {
                return _txtAcquisitionCost115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAcquisitionCost115AD = value;
            }
        }

        internal virtual TextBox txtLTCGBeforelowerB1B2115AD
        {
            get
            {
                return _txtLTCGBeforelowerB1B2115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGBeforelowerB1B2115AD = value;
            }
        }

        internal virtual TextBox txtFairMktValueCapAst115AD
        {
            get
            {
                return _txtFairMktValueCapAst115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFairMktValueCapAst115AD = value;
            }
        }

        internal virtual TextBox txtFMV115AD
        {
            get
            {
                return _txtFMV115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFMV115AD = value;
            }
        }

        internal virtual TextBox txtExpExclCnctTransfer115AD
        {
            get
            {
                return _txtExpExclCnctTransfer115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtExpExclCnctTransfer115AD = value;
            }
        }

        internal virtual TextBox txtDeductions115AD
        {
            get
            {
                return _txtDeductions115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductions115AD = value;
            }
        }

        internal virtual TextBox txtSaleValue115AD
        {
            get
            {
                return _txtSaleValue115AD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue115AD = value;
            }
        }

        internal virtual CheckBox chkAccountAuditFlag
        {
            get
            {
                return _chkAccountAuditFlag;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkAccountAuditFlag = value;
            }
        }

        internal virtual TextBox txtAudFrmAadhaar
        {
            get
            {
                return _txtAudFrmAadhaar;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAudFrmAadhaar = value;
            }
        }

        internal virtual Label Label451
        {
            get
            {
                return _Label451;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label451 = value;
            }
        }

        internal virtual Label Label453
        {
            get
            {
                return _Label453;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label453 = value;
            }
        }

        internal virtual TextBox txtReprAadhar
        {
            get
            {
                return _txtReprAadhar;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReprAadhar = value;
            }
        }

        internal virtual Label Label501
        {
            get
            {
                return _Label501;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprOSPTI_Change;
                FarPoint.Win.Spread.FpSpread sprOSPTI = _sprOSPTI;
                if (sprOSPTI != null)
                {
                    sprOSPTI.Change -= value2;
                }

                _sprOSPTI = value;
                sprOSPTI = _sprOSPTI;
                if (sprOSPTI != null)
                {
                    sprOSPTI.Change += value2;
                }
            }
        }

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

        internal virtual CheckBox chkOI
        {
            get
            {
                return _chkOI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = chkOI_CheckedChanged;
                CheckBox chkOI = _chkOI;
                if (chkOI != null)
                {
                    chkOI.CheckedChanged -= value2;
                }

                _chkOI = value;
                chkOI = _chkOI;
                if (chkOI != null)
                {
                    chkOI.CheckedChanged += value2;
                }
            }
        }

        internal virtual TextBox txtDividend22e
        {
            get
            {
                return _txtDividend22e;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtDividendOthThan22e_TextChanged;
                TextBox txtDividend22e = _txtDividend22e;
                if (txtDividend22e != null)
                {
                    txtDividend22e.TextChanged -= value2;
                }

                _txtDividend22e = value;
                txtDividend22e = _txtDividend22e;
                if (txtDividend22e != null)
                {
                    txtDividend22e.TextChanged += value2;
                }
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

        internal virtual TextBox txtDividendOthThan22e
        {
            get
            {
                return _txtDividendOthThan22e;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtDividendOthThan22e_TextChanged;
                TextBox txtDividendOthThan22e = _txtDividendOthThan22e;
                if (txtDividendOthThan22e != null)
                {
                    txtDividendOthThan22e.TextChanged -= value2;
                }

                _txtDividendOthThan22e = value;
                txtDividendOthThan22e = _txtDividendOthThan22e;
                if (txtDividendOthThan22e != null)
                {
                    txtDividendOthThan22e.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label128
        {
            get
            {
                return _Label128;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label128 = value;
            }
        }

        internal virtual Label Label160
        {
            get
            {
                return _Label160;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80M_Sheet1 = value;
            }
        }

        internal virtual TextBox txtAggrPaymentTrans
        {
            get
            {
                return _txtAggrPaymentTrans;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAggrPaymentTrans = value;
            }
        }

        internal virtual TextBox txtNumberOfUsers
        {
            get
            {
                return _txtNumberOfUsers;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNumberOfUsers = value;
            }
        }

        internal virtual Label Label377
        {
            get
            {
                return _Label377;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label377 = value;
            }
        }

        internal virtual Label Label378
        {
            get
            {
                return _Label378;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label378 = value;
            }
        }

        internal virtual ComboBox cboSEP
        {
            get
            {
                return _cboSEP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSEP = value;
            }
        }

        internal virtual Label Label437
        {
            get
            {
                return _Label437;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label437 = value;
            }
        }

        internal virtual Label Label454
        {
            get
            {
                return _Label454;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label454 = value;
            }
        }

        internal virtual Label Label452
        {
            get
            {
                return _Label452;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label452 = value;
            }
        }

        internal virtual TextBox IntExp57
        {
            get
            {
                return _IntExp57;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtExpensesSec57_TextChanged;
                TextBox intExp = _IntExp57;
                if (intExp != null)
                {
                    intExp.TextChanged -= value2;
                }

                _IntExp57 = value;
                intExp = _IntExp57;
                if (intExp != null)
                {
                    intExp.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtUsrIntExp57
        {
            get
            {
                return _txtUsrIntExp57;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSection115BAnoAY = value;
            }
        }

        internal virtual Label Label459
        {
            get
            {
                return _Label459;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label459 = value;
            }
        }

        internal virtual Label Label458
        {
            get
            {
                return _Label458;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label458 = value;
            }
        }

        internal virtual Label Label457
        {
            get
            {
                return _Label457;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _msk115BAFormFiledDate = value;
            }
        }

        internal virtual TextBox txtReceiptNo115BA
        {
            get
            {
                return _txtReceiptNo115BA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReceiptNo115BA = value;
            }
        }

        internal virtual Label Label375
        {
            get
            {
                return _Label375;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label375 = value;
            }
        }

        internal virtual ComboBox cboSection115CurrAY
        {
            get
            {
                return _cboSection115CurrAY;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSection115CurrAY = value;
            }
        }

        internal virtual PictureBox PicGenerateJson
        {
            get
            {
                return _PicGenerateJson;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = PicGenerateJson_Click;
                EventHandler value3 = PicGenerateXML_MouseEnter;
                PictureBox picGenerateJson = _PicGenerateJson;
                if (picGenerateJson != null)
                {
                    picGenerateJson.Click -= value2;
                    picGenerateJson.MouseEnter -= value3;
                }

                _PicGenerateJson = value;
                picGenerateJson = _PicGenerateJson;
                if (picGenerateJson != null)
                {
                    picGenerateJson.Click += value2;
                    picGenerateJson.MouseEnter += value3;
                }
            }
        }

        internal virtual Label Label456
        {
            get
            {
                return _Label456;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label456 = value;
            }
        }

        internal virtual ComboBox cboSectionCurrAY
        {
            get
            {
                return _cboSectionCurrAY;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSectionCurrAY = value;
            }
        }

        internal virtual Label Label460
        {
            get
            {
                return _Label460;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label460 = value;
            }
        }

        internal virtual Label Label461
        {
            get
            {
                return _Label461;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskSection115CurrAYDate = value;
            }
        }

        internal virtual TextBox txtSection115CurrAYRecNo
        {
            get
            {
                return _txtSection115CurrAYRecNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grb115BA = value;
            }
        }

        internal virtual TextBox txtNoticeNo
        {
            get
            {
                return _txtNoticeNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNoticeNo = value;
            }
        }

        internal virtual Label Label463
        {
            get
            {
                return _Label463;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label463 = value;
            }
        }

        internal virtual TabPage TabPage35
        {
            get
            {
                return _TabPage35;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage35 = value;
            }
        }

        internal virtual Label Label2
        {
            get
            {
                return _Label2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        internal virtual TextBox txtTotalVDACG
        {
            get
            {
                return _txtTotalVDACG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalVDACG = value;
            }
        }

        internal virtual Label Label195
        {
            get
            {
                return _Label195;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label195 = value;
            }
        }

        internal virtual TextBox txtTotalVDABP
        {
            get
            {
                return _txtTotalVDABP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalVDABP = value;
            }
        }

        internal virtual Label Label464
        {
            get
            {
                return _Label464;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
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
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprVDA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprVDA_Change;
                MouseEventHandler value4 = sprVDA_MouseDown;
                EventHandler value5 = sprVDA_MouseEnter;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprVDA;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.MouseDown -= value4;
                    fpSpread.MouseEnter -= value5;
                }

                _sprVDA = value;
                fpSpread = _sprVDA;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    fpSpread.MouseDown += value4;
                    fpSpread.MouseEnter += value5;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1
        {
            get
            {
                return _sprVDA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprVDA_Sheet1 = value;
            }
        }

        internal virtual Label Label465
        {
            get
            {
                return _Label465;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label465 = value;
            }
        }

        internal virtual TextBox txtCapitalBalance
        {
            get
            {
                return _txtCapitalBalance;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCapitalBalance = value;
            }
        }
    }
}
