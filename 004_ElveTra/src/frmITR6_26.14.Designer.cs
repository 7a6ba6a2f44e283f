using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data;
using MySql.Data.MySqlClient;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {

        internal virtual FpSpread spr80M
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

        internal virtual SheetView spr80M_Sheet1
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

        internal virtual FpSpread sprVDA
        {
            get
            {
                return _sprVDA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = sprVDA_Advance;
                ChangeEventHandler value3 = sprVDA_Change;
                MouseEventHandler value4 = sprVDA_MouseDown;
                EventHandler value5 = sprVDA_MouseEnter;
                FpSpread fpSpread = _sprVDA;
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

        internal virtual SheetView sprVDA_Sheet1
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

        internal virtual TextBox txtTotalAmtOfShare
        {
            get
            {
                return _txtTotalAmtOfShare;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtOfShare = value;
            }
        }

        internal virtual Label Label467
        {
            get
            {
                return _Label467;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label467 = value;
            }
        }

        internal virtual Label Label468
        {
            get
            {
                return _Label468;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label468 = value;
            }
        }

        internal virtual TextBox txtNumberOfFirms
        {
            get
            {
                return _txtNumberOfFirms;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNumberOfFirms = value;
            }
        }

        internal virtual FpSpread sprSchIFPartenerDetail
        {
            get
            {
                return _sprSchIFPartenerDetail;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = sprSchIFPartenerDetail_MouseEnter;
                ChangeEventHandler value3 = sprSchIFPartenerDetail_Change;
                AdvanceEventHandler value4 = sprSchIFPartenerDetail_Advance;
                MouseEventHandler value5 = sprSchIFPartenerDetail_MouseDown;
                FpSpread fpSpread = _sprSchIFPartenerDetail;
                if (fpSpread != null)
                {
                    fpSpread.MouseEnter -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.Advance -= value4;
                    fpSpread.MouseDown -= value5;
                }

                _sprSchIFPartenerDetail = value;
                fpSpread = _sprSchIFPartenerDetail;
                if (fpSpread != null)
                {
                    fpSpread.MouseEnter += value2;
                    fpSpread.Change += value3;
                    fpSpread.Advance += value4;
                    fpSpread.MouseDown += value5;
                }
            }
        }

        internal virtual SheetView sprSchIFPartenerDetail_Sheet1
        {
            get
            {
                return _sprSchIFPartenerDetail_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchIFPartenerDetail_Sheet1 = value;
            }
        }

        internal virtual Label Label469
        {
            get
            {
                return _Label469;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label469 = value;
            }
        }

        internal virtual TextBox txtNetTaxPayable
        {
            get
            {
                return _txtNetTaxPayable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNetTaxPayable = value;
            }
        }

        internal virtual TextBox txtTaxesPaid
        {
            get
            {
                return _txtTaxesPaid;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaid = value;
            }
        }

        internal virtual TextBox txtTotalAdditionalTax
        {
            get
            {
                return _txtTotalAdditionalTax;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAdditionalTax = value;
            }
        }

        internal virtual TextBox txtHealthEducationCess
        {
            get
            {
                return _txtHealthEducationCess;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtHealthEducationCess = value;
            }
        }

        internal virtual TextBox txtSurcharge12Perc
        {
            get
            {
                return _txtSurcharge12Perc;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSurcharge12Perc = value;
            }
        }

        internal virtual TextBox txtAdditionalIncTax18PercAbove
        {
            get
            {
                return _txtAdditionalIncTax18PercAbove;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAdditionalIncTax18PercAbove = value;
            }
        }

        internal virtual Label Label470
        {
            get
            {
                return _Label470;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label470 = value;
            }
        }

        internal virtual Label Label471
        {
            get
            {
                return _Label471;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label471 = value;
            }
        }

        internal virtual Label Label472
        {
            get
            {
                return _Label472;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label472 = value;
            }
        }

        internal virtual Label Label473
        {
            get
            {
                return _Label473;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label473 = value;
            }
        }

        internal virtual Label Label474
        {
            get
            {
                return _Label474;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label474 = value;
            }
        }

        internal virtual Label Label475
        {
            get
            {
                return _Label475;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label475 = value;
            }
        }

        internal virtual TextBox txtAmtPrimaryAdjUs92CE_2A
        {
            get
            {
                return _txtAmtPrimaryAdjUs92CE_2A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                TextBox textBox = _txtAmtPrimaryAdjUs92CE_2A;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtAmtPrimaryAdjUs92CE_2A = value;
                textBox = _txtAmtPrimaryAdjUs92CE_2A;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label476
        {
            get
            {
                return _Label476;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label476 = value;
            }
        }

        internal virtual FpSpread sprTPSAPaymentDetails
        {
            get
            {
                return _sprTPSAPaymentDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EditorNotifyEventHandler value2 = sprTPSAPaymentDetails_EditChange;
                AdvanceEventHandler value3 = sprTPSAPaymentDetails_Advance;
                MouseEventHandler value4 = sprTPSAPaymentDetails_MouseDown;
                FpSpread fpSpread = _sprTPSAPaymentDetails;
                if (fpSpread != null)
                {
                    fpSpread.EditChange -= value2;
                    fpSpread.Advance -= value3;
                    fpSpread.MouseDown -= value4;
                }

                _sprTPSAPaymentDetails = value;
                fpSpread = _sprTPSAPaymentDetails;
                if (fpSpread != null)
                {
                    fpSpread.EditChange += value2;
                    fpSpread.Advance += value3;
                    fpSpread.MouseDown += value4;
                }
            }
        }
    }
}
