using global::Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : global::System.Windows.Forms.Form
    {
        internal virtual global::System.Windows.Forms.TextBox txtTotalAmtOfShare
        {
            get
            {
                return _txtTotalAmtOfShare;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtTotalAmtOfShare = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label467
        {
            get
            {
                return _Label467;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label467 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label468
        {
            get
            {
                return _Label468;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label468 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtNumberOfFirms
        {
            get
            {
                return _txtNumberOfFirms;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtNumberOfFirms = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchIFPartenerDetail
        {
            get
            {
                return _sprSchIFPartenerDetail;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                global::System.EventHandler obj = new global::System.EventHandler(sprSchIFPartenerDetail_MouseEnter);
                global::FarPoint.Win.Spread.ChangeEventHandler obj2 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprSchIFPartenerDetail_Change);
                global::FarPoint.Win.Spread.AdvanceEventHandler obj3 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprSchIFPartenerDetail_Advance);
                global::System.Windows.Forms.MouseEventHandler obj4 = new global::System.Windows.Forms.MouseEventHandler(sprSchIFPartenerDetail_MouseDown);
                global::FarPoint.Win.Spread.FpSpread fpSpread = _sprSchIFPartenerDetail;
                if (fpSpread != null)
                {
                    fpSpread.MouseEnter -= obj;
                    fpSpread.Change -= obj2;
                    fpSpread.Advance -= obj3;
                    fpSpread.MouseDown -= obj4;
                }
                _sprSchIFPartenerDetail = value;
                fpSpread = _sprSchIFPartenerDetail;
                if (fpSpread != null)
                {
                    fpSpread.MouseEnter += obj;
                    fpSpread.Change += obj2;
                    fpSpread.Advance += obj3;
                    fpSpread.MouseDown += obj4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchIFPartenerDetail_Sheet1
        {
            get
            {
                return _sprSchIFPartenerDetail_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _sprSchIFPartenerDetail_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label469
        {
            get
            {
                return _Label469;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label469 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtNetTaxPayable
        {
            get
            {
                return _txtNetTaxPayable;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtNetTaxPayable = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTaxesPaid
        {
            get
            {
                return _txtTaxesPaid;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtTaxesPaid = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalAdditionalTax
        {
            get
            {
                return _txtTotalAdditionalTax;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtTotalAdditionalTax = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtHealthEducationCess
        {
            get
            {
                return _txtHealthEducationCess;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtHealthEducationCess = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSurcharge12Perc
        {
            get
            {
                return _txtSurcharge12Perc;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtSurcharge12Perc = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAdditionalIncTax18PercAbove
        {
            get
            {
                return _txtAdditionalIncTax18PercAbove;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtAdditionalIncTax18PercAbove = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label470
        {
            get
            {
                return _Label470;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label470 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label471
        {
            get
            {
                return _Label471;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label471 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label472
        {
            get
            {
                return _Label472;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label472 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label473
        {
            get
            {
                return _Label473;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label473 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label474
        {
            get
            {
                return _Label474;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label474 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label475
        {
            get
            {
                return _Label475;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label475 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtPrimaryAdjUs92CE_2A
        {
            get
            {
                return _txtAmtPrimaryAdjUs92CE_2A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                global::System.EventHandler value2 = new global::System.EventHandler(txtAmtPrimaryAdjUs92CE_2A_TextChanged);
                global::System.Windows.Forms.TextBox textBox = _txtAmtPrimaryAdjUs92CE_2A;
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

        internal virtual global::System.Windows.Forms.Label Label476
        {
            get
            {
                return _Label476;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label476 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprTPSAPaymentDetails
        {
            get
            {
                return _sprTPSAPaymentDetails;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprTPSAPaymentDetails_EditChange);
                global::FarPoint.Win.Spread.AdvanceEventHandler value3 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprTPSAPaymentDetails_Advance);
                global::System.Windows.Forms.MouseEventHandler value4 = new global::System.Windows.Forms.MouseEventHandler(sprTPSAPaymentDetails_MouseDown);
                global::FarPoint.Win.Spread.FpSpread fpSpread = _sprTPSAPaymentDetails;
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

        internal virtual global::FarPoint.Win.Spread.SheetView sprTPSAPaymentDetails_Sheet1
        {
            get
            {
                return _sprTPSAPaymentDetails_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _sprTPSAPaymentDetails_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label lblDDTPayment
        {
            get
            {
                return _lblDDTPayment;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _lblDDTPayment = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalCGTI
        {
            get
            {
                return _txtTotalCGTI;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                global::System.EventHandler value2 = new global::System.EventHandler(txtTotalCGTI_TextChanged);
                global::System.Windows.Forms.TextBox textBox = _txtTotalCGTI;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalCGTI = value;
                textBox = _txtTotalCGTI;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label484
        {
            get
            {
                return _Label484;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label484 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtVDACG
        {
            get
            {
                return _txtVDACG;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                global::System.EventHandler value2 = new global::System.EventHandler(txtVDACG_TextChanged);
                global::System.Windows.Forms.TextBox textBox = _txtVDACG;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtVDACG = value;
                textBox = _txtVDACG;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label483
        {
            get
            {
                return _Label483;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label483 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCGC2
        {
            get
            {
                return _txtCGC2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                global::System.EventHandler value2 = new global::System.EventHandler(txtTotalCG_TextChanged);
                global::System.Windows.Forms.TextBox textBox = _txtCGC2;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtCGC2 = value;
                textBox = _txtCGC2;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label482
        {
            get
            {
                return _Label482;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label482 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCGC3
        {
            get
            {
                return _txtCGC3;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtCGC3 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label477
        {
            get
            {
                return _Label477;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label477 = value;
            }
        }

        internal virtual global::System.Windows.Forms.CheckBox CBCYLAEditFlag
        {
            get
            {
                return _CBCYLAEditFlag;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _CBCYLAEditFlag = value;
            }
        }

        internal virtual global::System.Windows.Forms.CheckBox CBBFLAEditFlag
        {
            get
            {
                return _CBBFLAEditFlag;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _CBBFLAEditFlag = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label496
        {
            get
            {
                return _Label496;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label496 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtVeriPlace
        {
            get
            {
                return _txtVeriPlace;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtVeriPlace = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtIntermediaryCity
        {
            get
            {
                return _txtIntermediaryCity;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtIntermediaryCity = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtIntemediaryName
        {
            get
            {
                return _txtIntemediaryName;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtIntemediaryName = value;
            }
        }

        internal virtual global::System.Windows.Forms.CheckBox chkERI
        {
            get
            {
                return _chkERI;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _chkERI = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label462
        {
            get
            {
                return _Label462;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label462 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalAmountDeposited
        {
            get
            {
                return _txtTotalAmountDeposited;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtTotalAmountDeposited = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboITRDueDate
        {
            get
            {
                return _cboITRDueDate;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _cboITRDueDate = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label510
        {
            get
            {
                return _Label510;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label510 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label506
        {
            get
            {
                return _Label506;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label506 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label507
        {
            get
            {
                return _Label507;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label507 = value;
            }
        }

        internal virtual global::System.Windows.Forms.MaskedTextBox mskLEIDate
        {
            get
            {
                return _mskLEIDate;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _mskLEIDate = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtLEINumber
        {
            get
            {
                return _txtLEINumber;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtLEINumber = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label508
        {
            get
            {
                return _Label508;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label508 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtMSMERegNo
        {
            get
            {
                return _txtMSMERegNo;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtMSMERegNo = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label504
        {
            get
            {
                return _Label504;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label504 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboWhetherMSME
        {
            get
            {
                return _cboWhetherMSME;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _cboWhetherMSME = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label505
        {
            get
            {
                return _Label505;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label505 = value;
            }
        }

        internal virtual global::System.Windows.Forms.CheckBox chk44BB
        {
            get
            {
                return _chk44BB;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _chk44BB = value;
            }
        }

        internal virtual global::System.Windows.Forms.CheckBox chk44ABOther
        {
            get
            {
                return _chk44ABOther;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _chk44ABOther = value;
            }
        }

        internal virtual global::System.Windows.Forms.CheckBox chk44ABsales
        {
            get
            {
                return _chk44ABsales;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _chk44ABsales = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label511
        {
            get
            {
                return _Label511;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label511 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAuditReportUDIN
        {
            get
            {
                return _txtAuditReportUDIN;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtAuditReportUDIN = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label514
        {
            get
            {
                return _Label514;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label514 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAuditReportAckNo
        {
            get
            {
                return _txtAuditReportAckNo;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txtAuditReportAckNo = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label512
        {
            get
            {
                return _Label512;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label512 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label515
        {
            get
            {
                return _Label515;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label515 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt92EAckNo
        {
            get
            {
                return _txt92EAckNo;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _txt92EAckNo = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtOS562xii
        {
            get
            {
                return _txtOS562xii;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                global::System.EventHandler value2 = new global::System.EventHandler(txtOS562xii_TextChanged);
                global::System.Windows.Forms.TextBox textBox = _txtOS562xii;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOS562xii = value;
                textBox = _txtOS562xii;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label516
        {
            get
            {
                return _Label516;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(
                global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized
            )]
            set
            {
                _Label516 = value;
            }
        }
    }
}
