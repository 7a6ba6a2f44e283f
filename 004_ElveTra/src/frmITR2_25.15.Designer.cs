namespace ElveTra
{
    public partial class frmITR2_25 : global::System.Windows.Forms.Form
    {
        internal virtual global::System.Windows.Forms.Label Label489
        {
            get { return _Label489; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label489 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprHPInterest
        {
            get { return _sprHPInterest; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprHPInterest != null)
                {
                    _sprHPInterest.Change -= sprHPInterest_Change;
                    _sprHPInterest.Advance -= sprHPInterest_Advance;
                    _sprHPInterest.MouseDown -= sprHPInterest_MouseDown;
                }
                _sprHPInterest = value;
                if (_sprHPInterest != null)
                {
                    _sprHPInterest.Change += sprHPInterest_Change;
                    _sprHPInterest.Advance += sprHPInterest_Advance;
                    _sprHPInterest.MouseDown += sprHPInterest_MouseDown;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
        {
            get { return _sprHPInterest_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprHPInterest_Sheet1 = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label490
        {
            get { return _Label490; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label490 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtPRANNumber
        {
            get { return _txtPRANNumber; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtPRANNumber = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label491
        {
            get { return _Label491; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label491 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80CDetails
        {
            get { return _spr80CDetails; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80CDetails != null)
                {
                    _spr80CDetails.Advance -= spr80CDetails_Advance;
                    _spr80CDetails.Change -= spr80CDetails_Change;
                    _spr80CDetails.MouseDown -= spr80CDetails_MouseDown;
                }
                _spr80CDetails = value;
                if (_spr80CDetails != null)
                {
                    _spr80CDetails.Advance += spr80CDetails_Advance;
                    _spr80CDetails.Change += spr80CDetails_Change;
                    _spr80CDetails.MouseDown += spr80CDetails_MouseDown;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView spr80CDetails_Sheet1
        {
            get { return _spr80CDetails_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _spr80CDetails_Sheet1 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTot80C
        {
            get { return _txtTot80C; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTot80C = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label492
        {
            get { return _Label492; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label492 = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label493
        {
            get { return _Label493; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label493 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTot80EE
        {
            get { return _txtTot80EE; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTot80EE = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label494
        {
            get { return _Label494; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label494 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTot80E
        {
            get { return _txtTot80E; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTot80E = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label495
        {
            get { return _Label495; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label495 = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label496
        {
            get { return _Label496; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label496 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprInt80EE
        {
            get { return _sprInt80EE; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprInt80EE != null)
                {
                    _sprInt80EE.Advance -= sprInt80EE_Advance;
                    _sprInt80EE.MouseDown -= sprInt80EE_MouseDown;
                    _sprInt80EE.Change -= sprInt80EE_Change;
                }
                _sprInt80EE = value;
                if (_sprInt80EE != null)
                {
                    _sprInt80EE.Advance += sprInt80EE_Advance;
                    _sprInt80EE.MouseDown += sprInt80EE_MouseDown;
                    _sprInt80EE.Change += sprInt80EE_Change;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprInt80EE_Sheet1
        {
            get { return _sprInt80EE_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprInt80EE_Sheet1 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprInt80E
        {
            get { return _sprInt80E; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprInt80E != null)
                {
                    _sprInt80E.Advance -= sprInt80E_Advance;
                    _sprInt80E.MouseDown -= sprInt80E_MouseDown;
                    _sprInt80E.Change -= sprInt80E_Change;
                }
                _sprInt80E = value;
                if (_sprInt80E != null)
                {
                    _sprInt80E.Advance += sprInt80E_Advance;
                    _sprInt80E.MouseDown += sprInt80E_MouseDown;
                    _sprInt80E.Change += sprInt80E_Change;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprInt80E_Sheet1
        {
            get { return _sprInt80E_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprInt80E_Sheet1 = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label497
        {
            get { return _Label497; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label497 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTot80EEB
        {
            get { return _txtTot80EEB; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTot80EEB = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label498
        {
            get { return _Label498; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label498 = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label499
        {
            get { return _Label499; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label499 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprInt80EEA
        {
            get { return _sprInt80EEA; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprInt80EEA != null)
                {
                    _sprInt80EEA.Advance -= sprInt80EEA_Advance;
                    _sprInt80EEA.MouseDown -= sprInt80EEA_MouseDown;
                    _sprInt80EEA.Change -= sprInt80EEA_Change;
                }
                _sprInt80EEA = value;
                if (_sprInt80EEA != null)
                {
                    _sprInt80EEA.Advance += sprInt80EEA_Advance;
                    _sprInt80EEA.MouseDown += sprInt80EEA_MouseDown;
                    _sprInt80EEA.Change += sprInt80EEA_Change;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprInt80EEA_Sheet1
        {
            get { return _sprInt80EEA_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprInt80EEA_Sheet1 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80EEAStampValue
        {
            get { return _txt80EEAStampValue; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txt80EEAStampValue = value; }
        }

        internal virtual global::System.Windows.Forms.Label lbl80EEA
        {
            get { return _lbl80EEA; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _lbl80EEA = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label500
        {
            get { return _Label500; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label500 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTot80EEA
        {
            get { return _txtTot80EEA; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTot80EEA = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprInt80EEB
        {
            get { return _sprInt80EEB; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprInt80EEB != null)
                {
                    _sprInt80EEB.Advance -= sprInt80EEB_Advance;
                    _sprInt80EEB.MouseDown -= sprInt80EEB_MouseDown;
                    _sprInt80EEB.Change -= sprInt80EEB_Change;
                }
                _sprInt80EEB = value;
                if (_sprInt80EEB != null)
                {
                    _sprInt80EEB.Advance += sprInt80EEB_Advance;
                    _sprInt80EEB.MouseDown += sprInt80EEB_MouseDown;
                    _sprInt80EEB.Change += sprInt80EEB_Change;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprInt80EEB_Sheet1
        {
            get { return _sprInt80EEB_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprInt80EEB_Sheet1 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80DHealthIns2a
        {
            get { return _spr80DHealthIns2a; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80DHealthIns2a != null)
                {
                    _spr80DHealthIns2a.Advance -= spr80DHealthIns2a_Advance;
                    _spr80DHealthIns2a.MouseDown -= spr80DHealthIns2a_MouseDown;
                    _spr80DHealthIns2a.Change -= spr80DHealthIns2a_Change;
                }
                _spr80DHealthIns2a = value;
                if (_spr80DHealthIns2a != null)
                {
                    _spr80DHealthIns2a.Advance += spr80DHealthIns2a_Advance;
                    _spr80DHealthIns2a.MouseDown += spr80DHealthIns2a_MouseDown;
                    _spr80DHealthIns2a.Change += spr80DHealthIns2a_Change;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView spr80DHealthIns2a_Sheet1
        {
            get { return _spr80DHealthIns2a_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _spr80DHealthIns2a_Sheet1 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80DHealthIns1a
        {
            get { return _spr80DHealthIns1a; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80DHealthIns1a != null)
                {
                    _spr80DHealthIns1a.Advance -= spr80DHealthIns1a_Advance;
                    _spr80DHealthIns1a.MouseDown -= spr80DHealthIns1a_MouseDown;
                    _spr80DHealthIns1a.Change -= spr80DHealthIns1a_Change;
                }
                _spr80DHealthIns1a = value;
                if (_spr80DHealthIns1a != null)
                {
                    _spr80DHealthIns1a.Advance += spr80DHealthIns1a_Advance;
                    _spr80DHealthIns1a.MouseDown += spr80DHealthIns1a_MouseDown;
                    _spr80DHealthIns1a.Change += spr80DHealthIns1a_Change;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView spr80DHealthIns1a_Sheet1
        {
            get { return _spr80DHealthIns1a_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _spr80DHealthIns1a_Sheet1 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80DHealthIns1b
        {
            get { return _spr80DHealthIns1b; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80DHealthIns1b != null)
                {
                    _spr80DHealthIns1b.Advance -= spr80DHealthIns1b_Advance;
                    _spr80DHealthIns1b.MouseDown -= spr80DHealthIns1b_MouseDown;
                    _spr80DHealthIns1b.Change -= spr80DHealthIns1b_Change;
                }
                _spr80DHealthIns1b = value;
                if (_spr80DHealthIns1b != null)
                {
                    _spr80DHealthIns1b.Advance += spr80DHealthIns1b_Advance;
                    _spr80DHealthIns1b.MouseDown += spr80DHealthIns1b_MouseDown;
                    _spr80DHealthIns1b.Change += spr80DHealthIns1b_Change;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView spr80DHealthIns1b_Sheet1
        {
            get { return _spr80DHealthIns1b_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _spr80DHealthIns1b_Sheet1 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80DHealthIns2b
        {
            get { return _spr80DHealthIns2b; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_spr80DHealthIns2b != null)
                {
                    _spr80DHealthIns2b.Advance -= spr80DHealthIns2b_Advance;
                    _spr80DHealthIns2b.MouseDown -= spr80DHealthIns2b_MouseDown;
                    _spr80DHealthIns2b.Change -= spr80DHealthIns2b_Change;
                }
                _spr80DHealthIns2b = value;
                if (_spr80DHealthIns2b != null)
                {
                    _spr80DHealthIns2b.Advance += spr80DHealthIns2b_Advance;
                    _spr80DHealthIns2b.MouseDown += spr80DHealthIns2b_MouseDown;
                    _spr80DHealthIns2b.Change += spr80DHealthIns2b_Change;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView spr80DHealthIns2b_Sheet1
        {
            get { return _spr80DHealthIns2b_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _spr80DHealthIns2b_Sheet1 = value; }
        }

        internal virtual global::System.Windows.Forms.ComboBox cbo80DDBDiseaseName
        {
            get { return _cbo80DDBDiseaseName; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cbo80DDBDiseaseName = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label501
        {
            get { return _Label501; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label501 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprHRACalculation
        {
            get { return _sprHRACalculation; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprHRACalculation != null)
                {
                    _sprHRACalculation.Change -= sprHRACalculation_Change;
                }
                _sprHRACalculation = value;
                if (_sprHRACalculation != null)
                {
                    _sprHRACalculation.Change += sprHRACalculation_Change;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprHRACalculation_Sheet1
        {
            get { return _sprHRACalculation_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprHRACalculation_Sheet1 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80GG10BAAckNo
        {
            get { return _txt80GG10BAAckNo; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txt80GG10BAAckNo = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label502
        {
            get { return _Label502; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label502 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalLTCGImmblPrprty
        {
            get { return _txtTotalLTCGImmblPrprty; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTotalLTCGImmblPrprty = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtForm10CCEAckno
        {
            get { return _txtForm10CCEAckno; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtForm10CCEAckno = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label504
        {
            get { return _Label504; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label504 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtForm10CCDAckno
        {
            get { return _txtForm10CCDAckno; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtForm10CCDAckno = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label503
        {
            get { return _Label503; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label503 = value; }
        }
    }
}
