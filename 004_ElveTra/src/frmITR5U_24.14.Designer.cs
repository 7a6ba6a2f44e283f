using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        private FarPoint.Win.Spread.FpSpread _sprVDA;

        internal virtual FarPoint.Win.Spread.FpSpread sprVDA
        {
            get
            {
                return _sprVDA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprVDA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = sprVDA_Change;
                MouseEventHandler obj3 = sprVDA_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprVDA;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= obj;
                    fpSpread.Change -= obj2;
                    fpSpread.MouseDown -= obj3;
                }

                _sprVDA = value;
                fpSpread = _sprVDA;
                if (fpSpread != null)
                {
                    fpSpread.Advance += obj;
                    fpSpread.Change += obj2;
                    fpSpread.MouseDown += obj3;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprVDA_Sheet1;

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

        private Label _Label216;

        internal virtual Label Label216
        {
            get
            {
                return _Label216;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label216 = value;
            }
        }

        private Label _Label269;

        internal virtual Label Label269
        {
            get
            {
                return _Label269;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label269 = value;
            }
        }

        private TextBox _txtTotalVDACG;

        internal virtual TextBox txtTotalVDACG
        {
            get
            {
                return _txtTotalVDACG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtCGC2_TextChanged;
                EventHandler obj2 = txtVDACG_TextChanged;
                TextBox textBox = _txtTotalVDACG;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                    textBox.TextChanged -= obj2;
                }

                _txtTotalVDACG = value;
                textBox = _txtTotalVDACG;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                    textBox.TextChanged += obj2;
                }
            }
        }

        private Label _Label446;

        internal virtual Label Label446
        {
            get
            {
                return _Label446;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label446 = value;
            }
        }

        private TextBox _txtTotalVDABP;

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

        private TextBox _txtCGC2;

        internal virtual TextBox txtCGC2
        {
            get
            {
                return _txtCGC2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtTotalCG_TextChanged;
                EventHandler obj2 = txtCGC2_TextChanged;
                TextBox textBox = _txtCGC2;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                    textBox.TextChanged -= obj2;
                }

                _txtCGC2 = value;
                textBox = _txtCGC2;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                    textBox.TextChanged += obj2;
                }
            }
        }

        private Label _Label482;

        internal virtual Label Label482
        {
            get
            {
                return _Label482;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label482 = value;
            }
        }

        private TextBox _txtCGC3;

        internal virtual TextBox txtCGC3
        {
            get
            {
                return _txtCGC3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCGC3 = value;
            }
        }

        private Label _Label459;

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

        private TextBox _txtTotalCGTI;

        internal virtual TextBox txtTotalCGTI
        {
            get
            {
                return _txtTotalCGTI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtHPIncome_TextChanged;
                TextBox textBox = _txtTotalCGTI;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }

                _txtTotalCGTI = value;
                textBox = _txtTotalCGTI;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                }
            }
        }

        private Label _Label484;

        internal virtual Label Label484
        {
            get
            {
                return _Label484;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label484 = value;
            }
        }

        private TextBox _txtVDACG;

        internal virtual TextBox txtVDACG
        {
            get
            {
                return _txtVDACG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtHPIncome_TextChanged;
                EventHandler obj2 = txtVDACG_TextChanged;
                TextBox textBox = _txtVDACG;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                    textBox.TextChanged -= obj2;
                }

                _txtVDACG = value;
                textBox = _txtVDACG;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                    textBox.TextChanged += obj2;
                }
            }
        }

        private Label _Label483;

        internal virtual Label Label483
        {
            get
            {
                return _Label483;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label483 = value;
            }
        }

        private Label _lblITR5;

        internal virtual Label lblITR5
        {
            get
            {
                return _lblITR5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblITR5 = value;
            }
        }

        private CheckBox _CBBFLAEditFlag;

        internal virtual CheckBox CBBFLAEditFlag
        {
            get
            {
                return _CBBFLAEditFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _CBBFLAEditFlag = value;
            }
        }

        private CheckBox _CBCYLAEditFlag;

        internal virtual CheckBox CBCYLAEditFlag
        {
            get
            {
                return _CBCYLAEditFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _CBCYLAEditFlag = value;
            }
        }

        private Label _Label155;

        internal virtual Label Label155
        {
            get
            {
                return _Label155;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprTPSAPaymentDetails;

        internal virtual FarPoint.Win.Spread.FpSpread sprTPSAPaymentDetails
        {
            get
            {
                return _sprTPSAPaymentDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler obj = sprTPSAPaymentDetails_EditChange;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprTPSAPaymentDetails_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprTPSAPaymentDetails;
                if (fpSpread != null)
                {
                    fpSpread.EditChange -= obj;
                    fpSpread.Advance -= obj2;
                }

                _sprTPSAPaymentDetails = value;
                fpSpread = _sprTPSAPaymentDetails;
                if (fpSpread != null)
                {
                    fpSpread.EditChange += obj;
                    fpSpread.Advance += obj2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTPSAPaymentDetails_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTPSAPaymentDetails_Sheet1
        {
            get
            {
                return _sprTPSAPaymentDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTPSAPaymentDetails_Sheet1 = value;
            }
        }

        private Label _lblDDTPayment;

        internal virtual Label lblDDTPayment
        {
            get
            {
                return _lblDDTPayment;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblDDTPayment = value;
            }
        }

        private TextBox _txtNetTaxPayable;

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

        private TextBox _txtTaxesPaid;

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

        private TextBox _txtTotalAdditionalTax;

        internal virtual TextBox txtTotalAdditionalTax
        {
            get
            {
                return _txtTotalAdditionalTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                TextBox textBox = _txtTotalAdditionalTax;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }

                _txtTotalAdditionalTax = value;
                textBox = _txtTotalAdditionalTax;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                }
            }
        }

        private TextBox _txtHealthEducationCess;

        internal virtual TextBox txtHealthEducationCess
        {
            get
            {
                return _txtHealthEducationCess;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                TextBox textBox = _txtHealthEducationCess;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }

                _txtHealthEducationCess = value;
                textBox = _txtHealthEducationCess;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                }
            }
        }

        private TextBox _txtSurcharge12Perc;

        internal virtual TextBox txtSurcharge12Perc
        {
            get
            {
                return _txtSurcharge12Perc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                TextBox textBox = _txtSurcharge12Perc;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }

                _txtSurcharge12Perc = value;
                textBox = _txtSurcharge12Perc;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                }
            }
        }

        private TextBox _txtAdditionalIncTax18PercAbove;

        internal virtual TextBox txtAdditionalIncTax18PercAbove
        {
            get
            {
                return _txtAdditionalIncTax18PercAbove;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                TextBox textBox = _txtAdditionalIncTax18PercAbove;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }

                _txtAdditionalIncTax18PercAbove = value;
                textBox = _txtAdditionalIncTax18PercAbove;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                }
            }
        }

        private Label _Label485;

        internal virtual Label Label485
        {
            get
            {
                return _Label485;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label485 = value;
            }
        }

        private Label _Label486;

        internal virtual Label Label486
        {
            get
            {
                return _Label486;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label486 = value;
            }
        }

        private Label _Label487;

        internal virtual Label Label487
        {
            get
            {
                return _Label487;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label487 = value;
            }
        }

        private Label _Label488;

        internal virtual Label Label488
        {
            get
            {
                return _Label488;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label488 = value;
            }
        }

        private Label _Label489;

        internal virtual Label Label489
        {
            get
            {
                return _Label489;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label489 = value;
            }
        }

        private Label _Label490;

        internal virtual Label Label490
        {
            get
            {
                return _Label490;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label490 = value;
            }
        }

        private TextBox _txtAmtPrimaryAdjUs92CE_2A;

        internal virtual TextBox txtAmtPrimaryAdjUs92CE_2A
        {
            get
            {
                return _txtAmtPrimaryAdjUs92CE_2A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                TextBox textBox = _txtAmtPrimaryAdjUs92CE_2A;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }

                _txtAmtPrimaryAdjUs92CE_2A = value;
                textBox = _txtAmtPrimaryAdjUs92CE_2A;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                }
            }
        }

        private Label _Label491;

        internal virtual Label Label491
        {
            get
            {
                return _Label491;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label491 = value;
            }
        }

        private Label _Label494;

        internal virtual Label Label494
        {
            get
            {
                return _Label494;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label494 = value;
            }
        }

        private ComboBox _cboSection115BADAY;

        internal virtual ComboBox cboSection115BADAY
        {
            get
            {
                return _cboSection115BADAY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSection115BADAY = value;
            }
        }

        private Label _Label493;

        internal virtual Label Label493
        {
            get
            {
                return _Label493;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label493 = value;
            }
        }

        private Label _Label492;

        internal virtual Label Label492
        {
            get
            {
                return _Label492;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label492 = value;
            }
        }

        private TextBox _txtForm10IEAckNo1;

        internal virtual TextBox txtForm10IEAckNo1
        {
            get
            {
                return _txtForm10IEAckNo1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAckNo1 = value;
            }
        }

        private MaskedTextBox _mskForm10IEDate1;

        internal virtual MaskedTextBox mskForm10IEDate1
        {
            get
            {
                return _mskForm10IEDate1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEDate1 = value;
            }
        }

        private Label _Label495;

        internal virtual Label Label495
        {
            get
            {
                return _Label495;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label495 = value;
            }
        }

        private TextBox _txtTotalRenumeration2;

        internal virtual TextBox txtTotalRenumeration2
        {
            get
            {
                return _txtTotalRenumeration2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalRenumeration2 = value;
            }
        }

        private TextBox _txtIntermediaryCity;

        internal virtual TextBox txtIntermediaryCity
        {
            get
            {
                return _txtIntermediaryCity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIntermediaryCity = value;
            }
        }

        private TextBox _txtIntemediaryName;

        internal virtual TextBox txtIntemediaryName
        {
            get
            {
                return _txtIntemediaryName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIntemediaryName = value;
            }
        }

        private CheckBox _chkERI;

        internal virtual CheckBox chkERI
        {
            get
            {
                return _chkERI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkERI = value;
            }
        }

        private TextBox _txtFormPlace;

        internal virtual TextBox txtFormPlace
        {
            get
            {
                return _txtFormPlace;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFormPlace = value;
            }
        }

        private Label _Label496;

        internal virtual Label Label496
        {
            get
            {
                return _Label496;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label496 = value;
            }
        }

        private CheckBox _chksec160;

        internal virtual CheckBox chksec160
        {
            get
            {
                return _chksec160;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = chksec160_CheckedChanged;
                CheckBox checkBox = _chksec160;
                if (checkBox != null)
                {
                    checkBox.CheckedChanged -= obj;
                }

                _chksec160 = value;
                checkBox = _chksec160;
                if (checkBox != null)
                {
                    checkBox.CheckedChanged += obj;
                }
            }
        }

        private TextBox _txtMSMERegNo;

        internal virtual TextBox txtMSMERegNo
        {
            get
            {
                return _txtMSMERegNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtMSMERegNo = value;
            }
        }

        private Label _Label504;

        internal virtual Label Label504
        {
            get
            {
                return _Label504;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label504 = value;
            }
        }

        private ComboBox _cboWhetherMSME;

        internal virtual ComboBox cboWhetherMSME
        {
            get
            {
                return _cboWhetherMSME;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboWhetherMSME = value;
            }
        }

        private Label _Label505;

        internal virtual Label Label505
        {
            get
            {
                return _Label505;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label505 = value;
            }
        }

        private Label _Label500;

        internal virtual Label Label500
        {
            get
            {
                return _Label500;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label500 = value;
            }
        }

        private TextBox _txtForm10IFAAckNo;

        internal virtual TextBox txtForm10IFAAckNo
        {
            get
            {
                return _txtForm10IFAAckNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IFAAckNo = value;
            }
        }

        private MaskedTextBox _mskForm10IFADate;

        internal virtual MaskedTextBox mskForm10IFADate
        {
            get
            {
                return _mskForm10IFADate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IFADate = value;
            }
        }

        private Label _Label502;

        internal virtual Label Label502
        {
            get
            {
                return _Label502;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label502 = value;
            }
        }

        private ComboBox _cboNewtax115BAE;

        internal virtual ComboBox cboNewtax115BAE
        {
            get
            {
                return _cboNewtax115BAE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboNewtax115BAE = value;
            }
        }

        private Label _Label503;

        internal virtual Label Label503
        {
            get
            {
                return _Label503;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label503 = value;
            }
        }

        private Label _Label497;

        internal virtual Label Label497
        {
            get
            {
                return _Label497;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label497 = value;
            }
        }

        private TextBox _txtForm10IEAAckNo;

        internal virtual TextBox txtForm10IEAAckNo
        {
            get
            {
                return _txtForm10IEAAckNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo = value;
            }
        }
    }
}
