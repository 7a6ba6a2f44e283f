using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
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
                    ((Control)fpSpread).MouseEnter -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.Advance -= value4;
                    ((Control)fpSpread).MouseDown -= value5;
                }
                _sprSchIFPartenerDetail = value;
                fpSpread = _sprSchIFPartenerDetail;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseEnter += value2;
                    fpSpread.Change += value3;
                    fpSpread.Advance += value4;
                    ((Control)fpSpread).MouseDown += value5;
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
                TextBox txtAmtPrimaryAdjUs92CE_2A = _txtAmtPrimaryAdjUs92CE_2A;
                if (txtAmtPrimaryAdjUs92CE_2A != null)
                {
                    txtAmtPrimaryAdjUs92CE_2A.TextChanged -= value2;
                }
                _txtAmtPrimaryAdjUs92CE_2A = value;
                txtAmtPrimaryAdjUs92CE_2A = _txtAmtPrimaryAdjUs92CE_2A;
                if (txtAmtPrimaryAdjUs92CE_2A != null)
                {
                    txtAmtPrimaryAdjUs92CE_2A.TextChanged += value2;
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
                    ((Control)fpSpread).MouseDown -= value4;
                }
                _sprTPSAPaymentDetails = value;
                fpSpread = _sprTPSAPaymentDetails;
                if (fpSpread != null)
                {
                    fpSpread.EditChange += value2;
                    fpSpread.Advance += value3;
                    ((Control)fpSpread).MouseDown += value4;
                }
            }
        }

        internal virtual SheetView sprTPSAPaymentDetails_Sheet1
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

        internal virtual TextBox txtTotalCGTI
        {
            get
            {
                return _txtTotalCGTI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalCGTI_TextChanged;
                TextBox txtTotalCGTI = _txtTotalCGTI;
                if (txtTotalCGTI != null)
                {
                    txtTotalCGTI.TextChanged -= value2;
                }
                _txtTotalCGTI = value;
                txtTotalCGTI = _txtTotalCGTI;
                if (txtTotalCGTI != null)
                {
                    txtTotalCGTI.TextChanged += value2;
                }
            }
        }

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

        internal virtual TextBox txtVDACG
        {
            get
            {
                return _txtVDACG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtVDACG_TextChanged;
                TextBox txtVDACG = _txtVDACG;
                if (txtVDACG != null)
                {
                    txtVDACG.TextChanged -= value2;
                }
                _txtVDACG = value;
                txtVDACG = _txtVDACG;
                if (txtVDACG != null)
                {
                    txtVDACG.TextChanged += value2;
                }
            }
        }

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

        internal virtual TextBox txtCGC2
        {
            get
            {
                return _txtCGC2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalCG_TextChanged;
                TextBox txtCGC = _txtCGC2;
                if (txtCGC != null)
                {
                    txtCGC.TextChanged -= value2;
                }
                _txtCGC2 = value;
                txtCGC = _txtCGC2;
                if (txtCGC != null)
                {
                    txtCGC.TextChanged += value2;
                }
            }
        }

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

        internal virtual Label Label477
        {
            get
            {
                return _Label477;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label477 = value;
            }
        }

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

        internal virtual TextBox txtVeriPlace
        {
            get
            {
                return _txtVeriPlace;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtVeriPlace = value;
            }
        }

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

        internal virtual Label Label462
        {
            get
            {
                return _Label462;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label462 = value;
            }
        }

        internal virtual TextBox txtTotalAmountDeposited
        {
            get
            {
                return _txtTotalAmountDeposited;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmountDeposited = value;
            }
        }

        internal virtual ComboBox cboITRDueDate
        {
            get
            {
                return _cboITRDueDate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRDueDate = value;
            }
        }

        internal virtual Label Label510
        {
            get
            {
                return _Label510;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label510 = value;
            }
        }

        internal virtual Label Label506
        {
            get
            {
                return _Label506;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label506 = value;
            }
        }

        internal virtual Label Label507
        {
            get
            {
                return _Label507;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label507 = value;
            }
        }

        internal virtual MaskedTextBox mskLEIDate
        {
            get
            {
                return _mskLEIDate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskLEIDate = value;
            }
        }

        internal virtual TextBox txtLEINumber
        {
            get
            {
                return _txtLEINumber;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLEINumber = value;
            }
        }

        internal virtual Label Label508
        {
            get
            {
                return _Label508;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label508 = value;
            }
        }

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

        internal virtual CheckBox chk44BB
        {
            get
            {
                return _chk44BB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chk44BB = value;
            }
        }

        internal virtual CheckBox chk44ABOther
        {
            get
            {
                return _chk44ABOther;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chk44ABOther = value;
            }
        }

        internal virtual CheckBox chk44ABsales
        {
            get
            {
                return _chk44ABsales;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chk44ABsales = value;
            }
        }

        internal virtual Label Label511
        {
            get
            {
                return _Label511;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label511 = value;
            }
        }

        internal virtual TextBox txtAuditReportUDIN
        {
            get
            {
                return _txtAuditReportUDIN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportUDIN = value;
            }
        }

        internal virtual Label Label514
        {
            get
            {
                return _Label514;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label514 = value;
            }
        }

        internal virtual TextBox txtAuditReportAckNo
        {
            get
            {
                return _txtAuditReportAckNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportAckNo = value;
            }
        }

        internal virtual Label Label512
        {
            get
            {
                return _Label512;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label512 = value;
            }
        }

        internal virtual Label Label515
        {
            get
            {
                return _Label515;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label515 = value;
            }
        }

        internal virtual TextBox txt92EAckNo
        {
            get
            {
                return _txt92EAckNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt92EAckNo = value;
            }
        }

        internal virtual TextBox txtOS562xii
        {
            get
            {
                return _txtOS562xii;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOS562xii_TextChanged;
                TextBox txtOS562xii = _txtOS562xii;
                if (txtOS562xii != null)
                {
                    txtOS562xii.TextChanged -= value2;
                }
                _txtOS562xii = value;
                txtOS562xii = _txtOS562xii;
                if (txtOS562xii != null)
                {
                    txtOS562xii.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label516
        {
            get
            {
                return _Label516;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label516 = value;
            }
        }
    }
}
