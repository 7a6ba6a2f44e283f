namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate
        {
            get
            {
                return _mskForm10IEADate;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label498
        {
            get
            {
                return _Label498;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label498 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax
        {
            get
            {
                return _cboOutNewTax;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label499
        {
            get
            {
                return _Label499;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label499 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboPartnerinFirm
        {
            get
            {
                return _cboPartnerinFirm;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboPartnerinFirm = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label509
        {
            get
            {
                return _Label509;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label509 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label506
        {
            get
            {
                return _Label506;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label506 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label507
        {
            get
            {
                return _Label507;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label507 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskLEIDate
        {
            get
            {
                return _mskLEIDate;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskLEIDate = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLEINumber
        {
            get
            {
                return _txtLEINumber;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLEINumber = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label508
        {
            get
            {
                return _Label508;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label508 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprPartnerInFirm
        {
            get
            {
                return _sprPartnerInFirm;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprPartnerInFirm != null)
                {
                    _sprPartnerInFirm.Advance -= sprPartnerInFirm_Advance;
                    _sprPartnerInFirm.MouseDown -= sprPartnerInFirm_MouseDown;
                }

                _sprPartnerInFirm = value;
                if (_sprPartnerInFirm != null)
                {
                    _sprPartnerInFirm.Advance += sprPartnerInFirm_Advance;
                    _sprPartnerInFirm.MouseDown += sprPartnerInFirm_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprPartnerInFirm_Sheet1
        {
            get
            {
                return _sprPartnerInFirm_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprPartnerInFirm_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRDueDate
        {
            get
            {
                return _cboITRDueDate;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRDueDate = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label510
        {
            get
            {
                return _Label510;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label510 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAuditReportUDIN
        {
            get
            {
                return _txtAuditReportUDIN;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportUDIN = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label514
        {
            get
            {
                return _Label514;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label514 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAuditReportAckNo
        {
            get
            {
                return _txtAuditReportAckNo;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportAckNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label512
        {
            get
            {
                return _Label512;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label512 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chk44BB
        {
            get
            {
                return _chk44BB;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44BB = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chk44AE
        {
            get
            {
                return _chk44AE;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44AE = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chk44ADA
        {
            get
            {
                return _chk44ADA;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ADA = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chk44AD
        {
            get
            {
                return _chk44AD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44AD = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chk44ABOther
        {
            get
            {
                return _chk44ABOther;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ABOther = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chk44ABsales
        {
            get
            {
                return _chk44ABsales;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ABsales = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label513
        {
            get
            {
                return _Label513;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label513 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label511
        {
            get
            {
                return _Label511;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label511 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label515
        {
            get
            {
                return _Label515;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label515 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt92EAckNo
        {
            get
            {
                return _txt92EAckNo;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt92EAckNo = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSPTI
        {
            get
            {
                return _sprOSPTI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprOSPTI != null)
                {
                    _sprOSPTI.Change -= sprOSPTI_Change;
                    _sprOSPTI.Advance -= sprOSPTI_Advance;
                    _sprOSPTI.MouseDown -= sprOSPTI_MouseDown;
                }

                _sprOSPTI = value;
                if (_sprOSPTI != null)
                {
                    _sprOSPTI.Change += sprOSPTI_Change;
                    _sprOSPTI.Advance += sprOSPTI_Advance;
                    _sprOSPTI.MouseDown += sprOSPTI_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
        {
            get
            {
                return _sprOSPTI_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSPTI_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS562XII
        {
            get
            {
                return _txtOS562XII;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOS562XII != null)
                {
                    _txtOS562XII.TextChanged -= txtOS562XII_TextChanged;
                }

                _txtOS562XII = value;
                if (_txtOS562XII != null)
                {
                    _txtOS562XII.TextChanged += txtOS562XII_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label516
        {
            get
            {
                return _Label516;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label516 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtWinningfromgame115BBJ
        {
            get
            {
                return _txtWinningfromgame115BBJ;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtWinningfromgame115BBJ != null)
                {
                    _txtWinningfromgame115BBJ.TextChanged -= txtWinningFromLotteries_TextChanged;
                }

                _txtWinningfromgame115BBJ = value;
                if (_txtWinningfromgame115BBJ != null)
                {
                    _txtWinningfromgame115BBJ.TextChanged += txtWinningFromLotteries_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label517
        {
            get
            {
                return _Label517;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label517 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label520
        {
            get
            {
                return _Label520;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprsch80LA != null)
                {
                    _sprsch80LA.Enter -= sprsch80LA_Enter;
                    _sprsch80LA.MouseDown -= sprSch80LA_MouseDown;
                    _sprsch80LA.Advance -= sprsch80LA_Advance;
                    _sprsch80LA.Change -= sprsch80LA_Change;
                }

                _sprsch80LA = value;
                if (_sprsch80LA != null)
                {
                    _sprsch80LA.Enter += sprsch80LA_Enter;
                    _sprsch80LA.MouseDown += sprSch80LA_MouseDown;
                    _sprsch80LA.Advance += sprsch80LA_Advance;
                    _sprsch80LA.Change += sprsch80LA_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprsch80LA_Sheet1
        {
            get
            {
                return _sprsch80LA_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprsch80LA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label519
        {
            get
            {
                return _Label519;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSch80IAC != null)
                {
                    _sprSch80IAC.Leave -= sprsch80LA_Leave;
                    _sprSch80IAC.Enter -= sprSch80IAC_Enter;
                    _sprSch80IAC.Leave -= sprSch80IAC_Leave;
                    _sprSch80IAC.MouseDown -= sprSch80IAC_MouseDown;
                    _sprSch80IAC.Advance -= sprSch80IAC_Advance;
                }

                _sprSch80IAC = value;
                if (_sprSch80IAC != null)
                {
                    _sprSch80IAC.Leave += sprsch80LA_Leave;
                    _sprSch80IAC.Enter += sprSch80IAC_Enter;
                    _sprSch80IAC.Leave += sprSch80IAC_Leave;
                    _sprSch80IAC.MouseDown += sprSch80IAC_MouseDown;
                    _sprSch80IAC.Advance += sprSch80IAC_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSch80IAC_Sheet1
        {
            get
            {
                return _sprSch80IAC_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSch80IAC_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCOther
        {
            get
            {
                return _txt80GGCOther;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCOther = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCCash
        {
            get
            {
                return _txt80GGCCash;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCCash = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
        {
            get
            {
                return _txt80GGCeligibleamt;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCeligibleamt = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCTotal
        {
            get
            {
                return _txt80GGCTotal;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGCTotal = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label518
        {
            get
            {
                return _Label518;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80GGC != null)
                {
                    _spr80GGC.Enter -= spr80GGC_Enter;
                    _spr80GGC.Leave -= spr80GGC_Leave;
                    _spr80GGC.MouseDown -= spr80GGC_MouseDown;
                    _spr80GGC.Advance -= spr80GGC_Advance;
                    _spr80GGC.Change -= spr80GGC_Change;
                }

                _spr80GGC = value;
                if (_spr80GGC != null)
                {
                    _spr80GGC.Enter += spr80GGC_Enter;
                    _spr80GGC.Leave += spr80GGC_Leave;
                    _spr80GGC.MouseDown += spr80GGC_MouseDown;
                    _spr80GGC.Advance += spr80GGC_Advance;
                    _spr80GGC.Change += spr80GGC_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
        {
            get
            {
                return _spr80GGC_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80GGC_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label521
        {
            get
            {
                return _Label521;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label521 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtsch80LATotal
        {
            get
            {
                return _txtsch80LATotal;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtsch80LATotal = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt115TD_12
        {
            get
            {
                return _txt115TD_12;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_12 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt115TD_11
        {
            get
            {
                return _txt115TD_11;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txt115TD_11 != null)
                {
                    _txt115TD_11.TextChanged -= txt115TD_1_TextChanged;
                }

                _txt115TD_11 = value;
                if (_txt115TD_11 != null)
                {
                    _txt115TD_11.TextChanged += txt115TD_1_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt115TD_10
        {
            get
            {
                return _txt115TD_10;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txt115TD_10 != null)
                {
                    _txt115TD_10.TextChanged -= txt115TD_1_TextChanged;
                }

                _txt115TD_10 = value;
                if (_txt115TD_10 != null)
                {
                    _txt115TD_10.TextChanged += txt115TD_1_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label535
        {
            get
            {
                return _Label535;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label535 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label536
        {
            get
            {
                return _Label536;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label536 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label537
        {
            get
            {
                return _Label537;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label537 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label538
        {
            get
            {
                return _Label538;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label538 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt115TD_8
        {
            get
            {
                return _txt115TD_8;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txt115TD_8 != null)
                {
                    _txt115TD_8.TextChanged -= txt115TD_1_TextChanged;
                }

                _txt115TD_8 = value;
                if (_txt115TD_8 != null)
                {
                    _txt115TD_8.TextChanged += txt115TD_1_TextChanged;
                }
            }
        }
    }
}
