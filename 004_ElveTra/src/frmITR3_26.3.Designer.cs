namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtOtherExemptIncome
        {
            get { return _txtOtherExemptIncome; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOtherExemptIncome != null)
                    _txtOtherExemptIncome.TextChanged -= txtOtherExemptIncome_TextChanged;
                _txtOtherExemptIncome = value;
                if (_txtOtherExemptIncome != null)
                    _txtOtherExemptIncome.TextChanged += txtOtherExemptIncome_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label72
        {
            get { return _Label72; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label72 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprMinorIncome
        {
            get { return _sprMinorIncome; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprMinorIncome != null)
                {
                    _sprMinorIncome.Advance -= sprMinorIncome_Advance;
                    _sprMinorIncome.MouseDown -= sprMinorIncome_MouseDown;
                }
                _sprMinorIncome = value;
                if (_sprMinorIncome != null)
                {
                    _sprMinorIncome.Advance += sprMinorIncome_Advance;
                    _sprMinorIncome.MouseDown += sprMinorIncome_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprMinorIncome_Sheet1
        {
            get { return _sprMinorIncome_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprMinorIncome_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label71
        {
            get { return _Label71; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label71 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtInterestExmptIncome
        {
            get { return _txtInterestExmptIncome; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtInterestExmptIncome != null)
                    _txtInterestExmptIncome.TextChanged -= txtOtherExemptIncome_TextChanged;
                _txtInterestExmptIncome = value;
                if (_txtInterestExmptIncome != null)
                    _txtInterestExmptIncome.TextChanged += txtOtherExemptIncome_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label194
        {
            get { return _Label194; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label194 = value; }
        }

        internal virtual System.Windows.Forms.Label Label193
        {
            get { return _Label193; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label193 = value; }
        }

        internal virtual System.Windows.Forms.Label Label186
        {
            get { return _Label186; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label186 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage12
        {
            get { return _TabPage12; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _TabPage12 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalTCS
        {
            get { return _txtTotalTCS; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalTCS != null)
                    _txtTotalTCS.TextChanged -= txtTotalTCS_TextChanged;
                _txtTotalTCS = value;
                if (_txtTotalTCS != null)
                    _txtTotalTCS.TextChanged += txtTotalTCS_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label172
        {
            get { return _Label172; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label172 = value; }
        }

        internal virtual System.Windows.Forms.Label Label171
        {
            get { return _Label171; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label171 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalAdvanceTax
        {
            get { return _txtTotalAdvanceTax; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTotalAdvanceTax = value; }
        }

        internal virtual System.Windows.Forms.Label Label109
        {
            get { return _Label109; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label109 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTDS16A
        {
            get { return _txtTDS16A; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label196 = value; }
        }

        internal virtual System.Windows.Forms.Label Label76
        {
            get { return _Label76; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label76 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtIncChargableSal
        {
            get { return _txtIncChargableSal; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtIncChargableSal = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get { return _sprTDS16A; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance -= sprTDS16A_Advance;
                    _sprTDS16A.MouseDown -= sprTDS16A_MouseDown;
                    _sprTDS16A.Enter -= sprTDS16A_Enter;
                    _sprTDS16A.Leave -= sprTDS16A_Leave;
                    _sprTDS16A.ComboCloseUp -= sprTDS16A_ComboCloseUp;
                    _sprTDS16A.Change -= sprTDS16A_Change;
                }
                _sprTDS16A = value;
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance += sprTDS16A_Advance;
                    _sprTDS16A.MouseDown += sprTDS16A_MouseDown;
                    _sprTDS16A.Enter += sprTDS16A_Enter;
                    _sprTDS16A.Leave += sprTDS16A_Leave;
                    _sprTDS16A.ComboCloseUp += sprTDS16A_ComboCloseUp;
                    _sprTDS16A.Change += sprTDS16A_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get { return _sprTDS16A_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprTDS16A_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalTDS16
        {
            get { return _txtTotalTDS16; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalTDS16 != null)
                    _txtTotalTDS16.TextChanged -= txtTotalTDS16_TextChanged;
                _txtTotalTDS16 = value;
                if (_txtTotalTDS16 != null)
                    _txtTotalTDS16.TextChanged += txtTotalTDS16_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label75
        {
            get { return _Label75; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label75 = value; }
        }

        internal virtual System.Windows.Forms.Label Label195
        {
            get { return _Label195; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label195 = value; }
        }

        internal virtual System.Windows.Forms.Label Label74
        {
            get { return _Label74; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label74 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16
        {
            get { return _sprTDS16; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprTDS16 != null)
                {
                    _sprTDS16.Advance -= sprTDS16_Advance;
                    _sprTDS16.MouseDown -= sprTDS16_MouseDown;
                    _sprTDS16.Change -= sprTDS16_Change;
                }
                _sprTDS16 = value;
                if (_sprTDS16 != null)
                {
                    _sprTDS16.Advance += sprTDS16_Advance;
                    _sprTDS16.MouseDown += sprTDS16_MouseDown;
                    _sprTDS16.Change += sprTDS16_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16_Sheet1
        {
            get { return _sprTDS16_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprTDS16_Sheet1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
        {
            get { return _sprAdvanceTax; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Change -= sprAdvanceTax_Change;
                    _sprAdvanceTax.Advance -= sprAdvanceTax_Advance;
                    _sprAdvanceTax.MouseDown -= sprAdvanceTax_MouseDown;
                }
                _sprAdvanceTax = value;
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Change += sprAdvanceTax_Change;
                    _sprAdvanceTax.Advance += sprAdvanceTax_Advance;
                    _sprAdvanceTax.MouseDown += sprAdvanceTax_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
        {
            get { return _sprAdvanceTax_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprAdvanceTax_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage13
        {
            get { return _TabPage13; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _TabPage13 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboTR
        {
            get { return _cboTR; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboTR = value; }
        }

        internal virtual System.Windows.Forms.Label Label115
        {
            get { return _Label115; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label115 = value; }
        }

        internal virtual System.Windows.Forms.Label Label219
        {
            get { return _Label219; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label219 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund
        {
            get { return _txtTotalTaxRefund; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTotalTaxRefund = value; }
        }

        internal virtual System.Windows.Forms.Label Label221
        {
            get { return _Label221; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label221 = value; }
        }

        internal virtual System.Windows.Forms.Label Label218
        {
            get { return _Label218; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label218 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A
        {
            get { return _txtTxReliefUS90A; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTxReliefUS90A = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI
        {
            get { return _txtTotTaxOnFSI; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTotTaxOnFSI = value; }
        }

        internal virtual System.Windows.Forms.Label Label114
        {
            get { return _Label114; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label114 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl
        {
            get { return _txtTotIncDTANotAppl; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotIncDTANotAppl != null)
                    _txtTotIncDTANotAppl.TextChanged -= txtTotIncDTANotAppl_TextChanged;
                _txtTotIncDTANotAppl = value;
                if (_txtTotIncDTANotAppl != null)
                    _txtTotIncDTANotAppl.TextChanged += txtTotIncDTANotAppl_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label3
        {
            get { return _Label3; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label3 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl
        {
            get { return _txtTotIncDTAAppl; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotIncDTAAppl != null)
                    _txtTotIncDTAAppl.TextChanged -= txtTotIncDTAAppl_TextChanged;
                _txtTotIncDTAAppl = value;
                if (_txtTotIncDTAAppl != null)
                    _txtTotIncDTAAppl.TextChanged += txtTotIncDTAAppl_TextChanged;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
        {
            get { return _sprITR2SchdTR; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Change -= sprITR2SchdTR_Change;
                    _sprITR2SchdTR.Advance -= sprITR2SchdTR_Advance;
                    _sprITR2SchdTR.ComboCloseUp -= sprITR2SchdTR_ComboCloseUp;
                    _sprITR2SchdTR.KeyDown -= sprITR2SchdTR_KeyDown;
                    _sprITR2SchdTR.KeyUp -= sprITR2SchdTR_KeyUp;
                    _sprITR2SchdTR.MouseDown -= sprITR2SchdTR_MouseDown;
                }
                _sprITR2SchdTR = value;
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Change += sprITR2SchdTR_Change;
                    _sprITR2SchdTR.Advance += sprITR2SchdTR_Advance;
                    _sprITR2SchdTR.ComboCloseUp += sprITR2SchdTR_ComboCloseUp;
                    _sprITR2SchdTR.KeyDown += sprITR2SchdTR_KeyDown;
                    _sprITR2SchdTR.KeyUp += sprITR2SchdTR_KeyUp;
                    _sprITR2SchdTR.MouseDown += sprITR2SchdTR_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
        {
            get { return _sprITR2SchdTR_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprITR2SchdTR_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label200
        {
            get { return _Label200; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label200 = value; }
        }

        internal virtual System.Windows.Forms.Label Label198
        {
            get { return _Label198; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label198 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage18
        {
            get { return _TabPage18; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _TabPage18 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
        {
            get { return _sprITR2SchFAF; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITR2SchFAF != null)
                {
                    _sprITR2SchFAF.Advance -= sprITR2SchFAF_Advance;
                    _sprITR2SchFAF.ComboCloseUp -= sprSchITR2FAF_ComboCloseUp;
                    _sprITR2SchFAF.KeyDown -= sprITR2SchFAF_KeyDown;
                    _sprITR2SchFAF.KeyUp -= sprITR2SchFAF_KeyUp;
                    _sprITR2SchFAF.MouseDown -= sprITR2SchFAF_MouseDown;
                    _sprITR2SchFAF.Enter -= sprITR2SchFAF_Enter;
                    _sprITR2SchFAF.Leave -= sprITR2SchFAF_Leave;
                }
                _sprITR2SchFAF = value;
                if (_sprITR2SchFAF != null)
                {
                    _sprITR2SchFAF.Advance += sprITR2SchFAF_Advance;
                    _sprITR2SchFAF.ComboCloseUp += sprSchITR2FAF_ComboCloseUp;
                    _sprITR2SchFAF.KeyDown += sprITR2SchFAF_KeyDown;
                    _sprITR2SchFAF.KeyUp += sprITR2SchFAF_KeyUp;
                    _sprITR2SchFAF.MouseDown += sprITR2SchFAF_MouseDown;
                    _sprITR2SchFAF.Enter += sprITR2SchFAF_Enter;
                    _sprITR2SchFAF.Leave += sprITR2SchFAF_Leave;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
        {
            get { return _sprITR2SchFAF_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprITR2SchFAF_Sheet1 = value; }
        }
    }
}
