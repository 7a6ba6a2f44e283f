using System.Runtime.CompilerServices;
namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtTDS16A
        {
            get { return _txtTDS16A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTDS16A != null)
                    _txtTDS16A.TextChanged -= txtTotalTDS16_TextChanged;
                _txtTDS16A = value;
                if (_txtTDS16A != null)
                    _txtTDS16A.TextChanged += txtTotalTDS16_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label196
        {
            get { return _Label196; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label196 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get { return _sprTDS16A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance -= sprTDS16A_Advance;
                    _sprTDS16A.Change -= sprTDS16A_Change;
                    ((System.Windows.Forms.Control)_sprTDS16A).MouseDown -= sprTDS16A_MouseDown;
                    ((System.Windows.Forms.Control)_sprTDS16A).Enter -= sprTDS16A_Enter;
                    ((System.Windows.Forms.Control)_sprTDS16A).Leave -= sprTDS16A_Leave;
                    _sprTDS16A.EditChange -= sprTDS16A_EditChange;
                    _sprTDS16A.ComboCloseUp -= sprTDS16A_ComboCloseUp;
                }
                _sprTDS16A = value;
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance += sprTDS16A_Advance;
                    _sprTDS16A.Change += sprTDS16A_Change;
                    ((System.Windows.Forms.Control)_sprTDS16A).MouseDown += sprTDS16A_MouseDown;
                    ((System.Windows.Forms.Control)_sprTDS16A).Enter += sprTDS16A_Enter;
                    ((System.Windows.Forms.Control)_sprTDS16A).Leave += sprTDS16A_Leave;
                    _sprTDS16A.EditChange += sprTDS16A_EditChange;
                    _sprTDS16A.ComboCloseUp += sprTDS16A_ComboCloseUp;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get { return _sprTDS16A_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprTDS16A_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationA
        {
            get { return _txtELgAmtDonationA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtELgAmtDonationA != null)
                    _txtELgAmtDonationA.TextChanged -= txtELgAmtDonationA_TextChanged;
                _txtELgAmtDonationA = value;
                if (_txtELgAmtDonationA != null)
                    _txtELgAmtDonationA.TextChanged += txtELgAmtDonationA_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationD
        {
            get { return _txtELgAmtDonationD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtELgAmtDonationD != null)
                    _txtELgAmtDonationD.TextChanged -= txtELgAmtDonationA_TextChanged;
                _txtELgAmtDonationD = value;
                if (_txtELgAmtDonationD != null)
                    _txtELgAmtDonationD.TextChanged += txtELgAmtDonationA_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationC
        {
            get { return _txtELgAmtDonationC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtELgAmtDonationC != null)
                    _txtELgAmtDonationC.TextChanged -= txtELgAmtDonationA_TextChanged;
                _txtELgAmtDonationC = value;
                if (_txtELgAmtDonationC != null)
                    _txtELgAmtDonationC.TextChanged += txtELgAmtDonationA_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationB
        {
            get { return _txtELgAmtDonationB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtELgAmtDonationB != null)
                    _txtELgAmtDonationB.TextChanged -= txtELgAmtDonationA_TextChanged;
                _txtELgAmtDonationB = value;
                if (_txtELgAmtDonationB != null)
                    _txtELgAmtDonationB.TextChanged += txtELgAmtDonationA_TextChanged;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
        {
            get { return _sprIncChargebleIT3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprIncChargebleIT3 != null)
                {
                    _sprIncChargebleIT3.Advance -= sprIncChargebleIT3_Advance;
                    _sprIncChargebleIT3.ComboCloseUp -= sprIncChargebleIT3_ComboCloseUp;
                    _sprIncChargebleIT3.Change -= sprIncChargebleIT3_Change;
                    ((System.Windows.Forms.Control)_sprIncChargebleIT3).MouseDown -= sprIncChargebleIT3_MouseDown;
                }
                _sprIncChargebleIT3 = value;
                if (_sprIncChargebleIT3 != null)
                {
                    _sprIncChargebleIT3.Advance += sprIncChargebleIT3_Advance;
                    _sprIncChargebleIT3.ComboCloseUp += sprIncChargebleIT3_ComboCloseUp;
                    _sprIncChargebleIT3.Change += sprIncChargebleIT3_Change;
                    ((System.Windows.Forms.Control)_sprIncChargebleIT3).MouseDown += sprIncChargebleIT3_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
        {
            get { return _sprIncChargebleIT3_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprIncChargebleIT3_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtISchEITotal
        {
            get { return _txtISchEITotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtISchEITotal = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSchdSITotal
        {
            get { return _txtSchdSITotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchdSITotal != null)
                    _txtSchdSITotal.TextChanged -= txtSITAXTotal_TextChanged;
                _txtSchdSITotal = value;
                if (_txtSchdSITotal != null)
                    _txtSchdSITotal.TextChanged += txtSITAXTotal_TextChanged;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
        {
            get { return _sprITR2SchdFSI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITR2SchdFSI != null)
                {
                    _sprITR2SchdFSI.Change -= sprITR2SchdFSI_Change;
                    _sprITR2SchdFSI.ComboCloseUp -= sprITR2SchdFSI_ComboCloseUp;
                    ((System.Windows.Forms.Control)_sprITR2SchdFSI).MouseMove -= sprITR2SchdFSI_MouseMove;
                    _sprITR2SchdFSI.EditChange -= sprITR2SchdFSI_EditChange;
                }
                _sprITR2SchdFSI = value;
                if (_sprITR2SchdFSI != null)
                {
                    _sprITR2SchdFSI.Change += sprITR2SchdFSI_Change;
                    _sprITR2SchdFSI.ComboCloseUp += sprITR2SchdFSI_ComboCloseUp;
                    ((System.Windows.Forms.Control)_sprITR2SchdFSI).MouseMove += sprITR2SchdFSI_MouseMove;
                    _sprITR2SchdFSI.EditChange += sprITR2SchdFSI_EditChange;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
        {
            get { return _sprITR2SchdFSI_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITR2SchdFSI_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl
        {
            get { return _txtTotIncDTANotAppl; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotIncDTANotAppl != null)
                    _txtTotIncDTANotAppl.TextChanged -= txtTotIncDTANotAppl_TextChanged;
                _txtTotIncDTANotAppl = value;
                if (_txtTotIncDTANotAppl != null)
                    _txtTotIncDTANotAppl.TextChanged += txtTotIncDTANotAppl_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl
        {
            get { return _txtTotIncDTAAppl; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotIncDTAAppl != null)
                    _txtTotIncDTAAppl.TextChanged -= txtTotIncDTAAppl_TextChanged;
                _txtTotIncDTAAppl = value;
                if (_txtTotIncDTAAppl != null)
                    _txtTotIncDTAAppl.TextChanged += txtTotIncDTAAppl_TextChanged;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchdT
        {
            get { return _sprSchdT; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchdT = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
        {
            get { return _sprITR2SchdTR_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITR2SchdTR_Sheet1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
        {
            get { return _sprITR2SchdTR; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Change -= sprITR2SchdTR_Change;
                    _sprITR2SchdTR.ComboCloseUp -= sprITR2SchdTR_ComboCloseUp;
                    _sprITR2SchdTR.Advance -= sprITR2SchdTR_Advance;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).MouseDown -= sprITR2SchdTR_MouseDown;
                }
                _sprITR2SchdTR = value;
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Change += sprITR2SchdTR_Change;
                    _sprITR2SchdTR.ComboCloseUp += sprITR2SchdTR_ComboCloseUp;
                    _sprITR2SchdTR.Advance += sprITR2SchdTR_Advance;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).MouseDown += sprITR2SchdTR_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
        {
            get { return _sprSchITR2FAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSchITR2FAA != null)
                {
                    _sprSchITR2FAA.ComboCloseUp -= sprSchITR2FAA_ComboCloseUp;
                    _sprSchITR2FAA.Advance -= sprSchITR2FAA_Advance;
                    ((System.Windows.Forms.Control)_sprSchITR2FAA).Leave -= sprSchITR2FAA_Leave;
                    ((System.Windows.Forms.Control)_sprSchITR2FAA).Enter -= sprSchITR2FAA_Enter;
                    ((System.Windows.Forms.Control)_sprSchITR2FAA).MouseDown -= sprSchITR2FAA_MouseDown;
                }
                _sprSchITR2FAA = value;
                if (_sprSchITR2FAA != null)
                {
                    _sprSchITR2FAA.ComboCloseUp += sprSchITR2FAA_ComboCloseUp;
                    _sprSchITR2FAA.Advance += sprSchITR2FAA_Advance;
                    ((System.Windows.Forms.Control)_sprSchITR2FAA).Leave += sprSchITR2FAA_Leave;
                    ((System.Windows.Forms.Control)_sprSchITR2FAA).Enter += sprSchITR2FAA_Enter;
                    ((System.Windows.Forms.Control)_sprSchITR2FAA).MouseDown += sprSchITR2FAA_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
        {
            get { return _sprSchITR2FAA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchITR2FAA_Sheet1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
        {
            get { return _sprITR2SchFAB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITR2SchFAB != null)
                {
                    _sprITR2SchFAB.ComboCloseUp -= sprITR2SchFAB_ComboCloseUp;
                    _sprITR2SchFAB.Advance -= sprITR2SchFAB_Advance;
                    ((System.Windows.Forms.Control)_sprITR2SchFAB).Enter -= sprITR2SchFAB_Enter;
                    ((System.Windows.Forms.Control)_sprITR2SchFAB).Leave -= sprITR2SchFAB_Leave;
                    ((System.Windows.Forms.Control)_sprITR2SchFAB).MouseDown -= sprITR2SchFAB_MouseDown;
                }
                _sprITR2SchFAB = value;
                if (_sprITR2SchFAB != null)
                {
                    _sprITR2SchFAB.ComboCloseUp += sprITR2SchFAB_ComboCloseUp;
                    _sprITR2SchFAB.Advance += sprITR2SchFAB_Advance;
                    ((System.Windows.Forms.Control)_sprITR2SchFAB).Enter += sprITR2SchFAB_Enter;
                    ((System.Windows.Forms.Control)_sprITR2SchFAB).Leave += sprITR2SchFAB_Leave;
                    ((System.Windows.Forms.Control)_sprITR2SchFAB).MouseDown += sprITR2SchFAB_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
        {
            get { return _sprITR2SchFAB_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITR2SchFAB_Sheet1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
        {
            get { return _sprITR2SchFAC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITR2SchFAC != null)
                {
                    _sprITR2SchFAC.ComboCloseUp -= sprITR2SchFAC_ComboCloseUp;
                    _sprITR2SchFAC.Advance -= sprITR2SchFAC_Advance;
                    ((System.Windows.Forms.Control)_sprITR2SchFAC).Enter -= sprITR2SchFAC_Enter;
                    ((System.Windows.Forms.Control)_sprITR2SchFAC).Leave -= sprITR2SchFAC_Leave;
                    ((System.Windows.Forms.Control)_sprITR2SchFAC).MouseDown -= sprITR2SchFAC_MouseDown;
                }
                _sprITR2SchFAC = value;
                if (_sprITR2SchFAC != null)
                {
                    _sprITR2SchFAC.ComboCloseUp += sprITR2SchFAC_ComboCloseUp;
                    _sprITR2SchFAC.Advance += sprITR2SchFAC_Advance;
                    ((System.Windows.Forms.Control)_sprITR2SchFAC).Enter += sprITR2SchFAC_Enter;
                    ((System.Windows.Forms.Control)_sprITR2SchFAC).Leave += sprITR2SchFAC_Leave;
                    ((System.Windows.Forms.Control)_sprITR2SchFAC).MouseDown += sprITR2SchFAC_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
        {
            get { return _sprITR2SchFAC_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITR2SchFAC_Sheet1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD
        {
            get { return _sprITR2SchFAD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITR2SchFAD != null)
                {
                    _sprITR2SchFAD.ComboCloseUp -= sprITR2SchFAD_ComboCloseUp;
                    _sprITR2SchFAD.Advance -= sprITR2SchFAD_Advance;
                    ((System.Windows.Forms.Control)_sprITR2SchFAD).Enter -= sprITR2SchFAD_Enter;
                    ((System.Windows.Forms.Control)_sprITR2SchFAD).Leave -= sprITR2SchFAD_Leave;
                    ((System.Windows.Forms.Control)_sprITR2SchFAD).MouseDown -= sprITR2SchFAD_MouseDown;
                }
                _sprITR2SchFAD = value;
                if (_sprITR2SchFAD != null)
                {
                    _sprITR2SchFAD.ComboCloseUp += sprITR2SchFAD_ComboCloseUp;
                    _sprITR2SchFAD.Advance += sprITR2SchFAD_Advance;
                    ((System.Windows.Forms.Control)_sprITR2SchFAD).Enter += sprITR2SchFAD_Enter;
                    ((System.Windows.Forms.Control)_sprITR2SchFAD).Leave += sprITR2SchFAD_Leave;
                    ((System.Windows.Forms.Control)_sprITR2SchFAD).MouseDown += sprITR2SchFAD_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1
        {
            get { return _sprITR2SchFAD_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITR2SchFAD_Sheet1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE
        {
            get { return _sprITR2SchFAE; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITR2SchFAE != null)
                {
                    _sprITR2SchFAE.Advance -= sprITR2SchFAE_Advance;
                    _sprITR2SchFAE.ComboCloseUp -= sprITR2SchFAE_ComboCloseUp;
                    ((System.Windows.Forms.Control)_sprITR2SchFAE).Enter -= sprITR2SchFAE_Enter;
                    ((System.Windows.Forms.Control)_sprITR2SchFAE).Leave -= sprITR2SchFAE_Leave;
                    ((System.Windows.Forms.Control)_sprITR2SchFAE).MouseDown -= sprITR2SchFAE_MouseDown;
                }
                _sprITR2SchFAE = value;
                if (_sprITR2SchFAE != null)
                {
                    _sprITR2SchFAE.Advance += sprITR2SchFAE_Advance;
                    _sprITR2SchFAE.ComboCloseUp += sprITR2SchFAE_ComboCloseUp;
                    ((System.Windows.Forms.Control)_sprITR2SchFAE).Enter += sprITR2SchFAE_Enter;
                    ((System.Windows.Forms.Control)_sprITR2SchFAE).Leave += sprITR2SchFAE_Leave;
                    ((System.Windows.Forms.Control)_sprITR2SchFAE).MouseDown += sprITR2SchFAE_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
        {
            get { return _sprITR2SchFAE_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITR2SchFAE_Sheet1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
        {
            get { return _sprITR2SchFAF; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITR2SchFAF != null)
                {
                    _sprITR2SchFAF.ComboCloseUp -= sprITR2SchFAF_ComboCloseUp;
                    _sprITR2SchFAF.Advance -= sprITR2SchFAF_Advance;
                    ((System.Windows.Forms.Control)_sprITR2SchFAF).Enter -= sprITR2SchFAF_Enter;
                    ((System.Windows.Forms.Control)_sprITR2SchFAF).Leave -= sprITR2SchFAF_Leave;
                    ((System.Windows.Forms.Control)_sprITR2SchFAF).MouseDown -= sprITR2SchFAF_MouseDown;
                }
                _sprITR2SchFAF = value;
                if (_sprITR2SchFAF != null)
                {
                    _sprITR2SchFAF.ComboCloseUp += sprITR2SchFAF_ComboCloseUp;
                    _sprITR2SchFAF.Advance += sprITR2SchFAF_Advance;
                    ((System.Windows.Forms.Control)_sprITR2SchFAF).Enter += sprITR2SchFAF_Enter;
                    ((System.Windows.Forms.Control)_sprITR2SchFAF).Leave += sprITR2SchFAF_Leave;
                    ((System.Windows.Forms.Control)_sprITR2SchFAF).MouseDown += sprITR2SchFAF_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
        {
            get { return _sprITR2SchFAF_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITR2SchFAF_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboSch5A
        {
            get { return _cboSch5A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_cboSch5A != null)
                    _cboSch5A.SelectedIndexChanged -= cboYesNo_SelectedIndexChanged;
                _cboSch5A = value;
                if (_cboSch5A != null)
                    _cboSch5A.SelectedIndexChanged += cboYesNo_SelectedIndexChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label220
        {
            get { return _Label220; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label220 = value; }
        }
    }
}
