using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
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
                EventHandler obj = txtTotalCGTI_TextChanged;
                if (_txtTotalCGTI != null)
                {
                    _txtTotalCGTI.TextChanged -= obj;
                }

                _txtTotalCGTI = value;
                if (_txtTotalCGTI != null)
                {
                    _txtTotalCGTI.TextChanged += obj;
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
                EventHandler obj = txtVDACG_TextChanged;
                if (_txtVDACG != null)
                {
                    _txtVDACG.TextChanged -= obj;
                }

                _txtVDACG = value;
                if (_txtVDACG != null)
                {
                    _txtVDACG.TextChanged += obj;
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
                EventHandler obj = txtTotalCG_TextChanged;
                if (_txtCGC2 != null)
                {
                    _txtCGC2.TextChanged -= obj;
                }

                _txtCGC2 = value;
                if (_txtCGC2 != null)
                {
                    _txtCGC2.TextChanged += obj;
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
                EventHandler obj = txtOS562xii_TextChanged;
                if (_txtOS562xii != null)
                {
                    _txtOS562xii.TextChanged -= obj;
                }

                _txtOS562xii = value;
                if (_txtOS562xii != null)
                {
                    _txtOS562xii.TextChanged += obj;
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

        internal virtual TextBox txtWinningfromgame115BBJ
        {
            get
            {
                return _txtWinningfromgame115BBJ;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtWinningFromLotteries_TextChanged;
                if (_txtWinningfromgame115BBJ != null)
                {
                    _txtWinningfromgame115BBJ.TextChanged -= obj;
                }

                _txtWinningfromgame115BBJ = value;
                if (_txtWinningfromgame115BBJ != null)
                {
                    _txtWinningfromgame115BBJ.TextChanged += obj;
                }
            }
        }

        internal virtual Label Label517
        {
            get
            {
                return _Label517;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label517 = value;
            }
        }

        internal virtual Label Label521
        {
            get
            {
                return _Label521;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label521 = value;
            }
        }

        internal virtual TextBox txtsch80LATotal
        {
            get
            {
                return _txtsch80LATotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtsch80LATotal = value;
            }
        }

        internal virtual Label Label520
        {
            get
            {
                return _Label520;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label520 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprsch80LA
        {
            get
            {
                return _sprsch80LA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler obj = sprSch80LA_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprsch80LA_Advance;
                EventHandler obj3 = sprsch80LA_Enter;
                FarPoint.Win.Spread.ChangeEventHandler obj4 = sprsch80LA_Change;
                if (_sprsch80LA != null)
                {
                    _sprsch80LA.MouseDown -= obj;
                    _sprsch80LA.Advance -= obj2;
                    _sprsch80LA.Enter -= obj3;
                    _sprsch80LA.Change -= obj4;
                }

                _sprsch80LA = value;
                if (_sprsch80LA != null)
                {
                    _sprsch80LA.MouseDown += obj;
                    _sprsch80LA.Advance += obj2;
                    _sprsch80LA.Enter += obj3;
                    _sprsch80LA.Change += obj4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprsch80LA_Sheet1
        {
            get
            {
                return _sprsch80LA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprsch80LA_Sheet1 = value;
            }
        }

        internal virtual Label Label519
        {
            get
            {
                return _Label519;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label519 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSch80IAC
        {
            get
            {
                return _sprSch80IAC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler obj = sprSch80IAC_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprSch80IAC_Advance;
                EventHandler obj3 = sprsch80LA_Leave;
                EventHandler obj4 = sprSch80IAC_Enter;
                EventHandler obj5 = sprSch80IAC_Leave;
                if (_sprSch80IAC != null)
                {
                    _sprSch80IAC.MouseDown -= obj;
                    _sprSch80IAC.Advance -= obj2;
                    _sprSch80IAC.Leave -= obj3;
                    _sprSch80IAC.Enter -= obj4;
                    _sprSch80IAC.Leave -= obj5;
                }

                _sprSch80IAC = value;
                if (_sprSch80IAC != null)
                {
                    _sprSch80IAC.MouseDown += obj;
                    _sprSch80IAC.Advance += obj2;
                    _sprSch80IAC.Leave += obj3;
                    _sprSch80IAC.Enter += obj4;
                    _sprSch80IAC.Leave += obj5;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSch80IAC_Sheet1
        {
            get
            {
                return _sprSch80IAC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch80IAC_Sheet1 = value;
            }
        }

        internal virtual TextBox txt80GGCOther
        {
            get
            {
                return _txt80GGCOther;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCOther = value;
            }
        }

        internal virtual TextBox txt80GGCCash
        {
            get
            {
                return _txt80GGCCash;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCCash = value;
            }
        }

        internal virtual TextBox txt80GGCeligibleamt
        {
            get
            {
                return _txt80GGCeligibleamt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCeligibleamt = value;
            }
        }

        internal virtual TextBox txt80GGCTotal
        {
            get
            {
                return _txt80GGCTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCTotal = value;
            }
        }

        internal virtual Label Label518
        {
            get
            {
                return _Label518;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label518 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
        {
            get
            {
                return _spr80GGC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler obj = spr80GGC_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = spr80GGC_Advance;
                EventHandler obj3 = spr80GGC_Enter;
                EventHandler obj4 = spr80GGC_Leave;
                FarPoint.Win.Spread.ChangeEventHandler obj5 = spr80GGC_Change;
                if (_spr80GGC != null)
                {
                    _spr80GGC.MouseDown -= obj;
                    _spr80GGC.Advance -= obj2;
                    _spr80GGC.Enter -= obj3;
                    _spr80GGC.Leave -= obj4;
                    _spr80GGC.Change -= obj5;
                }

                _spr80GGC = value;
                if (_spr80GGC != null)
                {
                    _spr80GGC.MouseDown += obj;
                    _spr80GGC.Advance += obj2;
                    _spr80GGC.Enter += obj3;
                    _spr80GGC.Leave += obj4;
                    _spr80GGC.Change += obj5;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
        {
            get
            {
                return _spr80GGC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GGC_Sheet1 = value;
            }
        }

        internal virtual Label Label478
        {
            get
            {
                return _Label478;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label478 = value;
            }
        }

        internal virtual MaskedTextBox txt115TD_9
        {
            get
            {
                return _txt115TD_9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_9 = value;
            }
        }

        internal virtual TextBox txt115TD_12
        {
            get
            {
                return _txt115TD_12;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt115TD_12_TextChanged;
                if (_txt115TD_12 != null)
                {
                    _txt115TD_12.TextChanged -= obj;
                }

                _txt115TD_12 = value;
                if (_txt115TD_12 != null)
                {
                    _txt115TD_12.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txt115TD_11
        {
            get
            {
                return _txt115TD_11;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt115TD_1_TextChanged;
                if (_txt115TD_11 != null)
                {
                    _txt115TD_11.TextChanged -= obj;
                }

                _txt115TD_11 = value;
                if (_txt115TD_11 != null)
                {
                    _txt115TD_11.TextChanged += obj;
                }
            }
        }
    }
}
