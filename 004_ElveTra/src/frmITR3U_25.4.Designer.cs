using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        internal virtual Label Label173
        {
            get { return _Label173; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label173 = value; }
        }

        internal virtual TabPage TabPage11
        {
            get { return _TabPage11; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage11 = value; }
        }

        internal virtual TextBox txtISchEITotal
        {
            get { return _txtISchEITotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtISchEITotal = value; }
        }

        internal virtual Label Label73
        {
            get { return _Label73; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label73 = value; }
        }

        internal virtual TextBox txtOtherExemptIncome
        {
            get { return _txtOtherExemptIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOtherExemptIncome != null)
                    _txtOtherExemptIncome.TextChanged -= txtOtherExemptIncome_TextChanged;
                _txtOtherExemptIncome = value;
                if (_txtOtherExemptIncome != null)
                    _txtOtherExemptIncome.TextChanged += txtOtherExemptIncome_TextChanged;
            }
        }

        internal virtual Label Label72
        {
            get { return _Label72; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label72 = value; }
        }

        internal virtual FpSpread sprMinorIncome
        {
            get { return _sprMinorIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprMinorIncome != null)
                {
                    _sprMinorIncome.Advance -= sprMinorIncome_Advance;
                    ((Control)_sprMinorIncome).MouseDown -= sprMinorIncome_MouseDown;
                }
                _sprMinorIncome = value;
                if (_sprMinorIncome != null)
                {
                    _sprMinorIncome.Advance += sprMinorIncome_Advance;
                    ((Control)_sprMinorIncome).MouseDown += sprMinorIncome_MouseDown;
                }
            }
        }

        internal virtual SheetView sprMinorIncome_Sheet1
        {
            get { return _sprMinorIncome_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprMinorIncome_Sheet1 = value; }
        }

        internal virtual Label Label71
        {
            get { return _Label71; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label71 = value; }
        }

        internal virtual TextBox txtInterestExmptIncome
        {
            get { return _txtInterestExmptIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtInterestExmptIncome != null)
                    _txtInterestExmptIncome.TextChanged -= txtOtherExemptIncome_TextChanged;
                _txtInterestExmptIncome = value;
                if (_txtInterestExmptIncome != null)
                    _txtInterestExmptIncome.TextChanged += txtOtherExemptIncome_TextChanged;
            }
        }

        internal virtual Label Label194
        {
            get { return _Label194; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label194 = value; }
        }

        internal virtual Label Label193
        {
            get { return _Label193; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label193 = value; }
        }

        internal virtual Label Label186
        {
            get { return _Label186; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label186 = value; }
        }

        internal virtual TabPage TabPage12
        {
            get { return _TabPage12; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage12 = value; }
        }

        internal virtual TextBox txtTotalTCS
        {
            get { return _txtTotalTCS; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalTCS != null)
                    _txtTotalTCS.TextChanged -= txtTotalTCS_TextChanged;
                _txtTotalTCS = value;
                if (_txtTotalTCS != null)
                    _txtTotalTCS.TextChanged += txtTotalTCS_TextChanged;
            }
        }

        internal virtual Label Label172
        {
            get { return _Label172; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label172 = value; }
        }

        internal virtual Label Label171
        {
            get { return _Label171; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label171 = value; }
        }

        internal virtual TextBox txtTotalAdvanceTax
        {
            get { return _txtTotalAdvanceTax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalAdvanceTax = value; }
        }

        internal virtual Label Label109
        {
            get { return _Label109; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label109 = value; }
        }

        internal virtual TextBox txtTDS16A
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

        internal virtual Label Label196
        {
            get { return _Label196; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label196 = value; }
        }

        internal virtual Label Label76
        {
            get { return _Label76; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label76 = value; }
        }

        internal virtual TextBox txtIncChargableSal
        {
            get { return _txtIncChargableSal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtIncChargableSal = value; }
        }

        internal virtual FpSpread sprTDS16A
        {
            get { return _sprTDS16A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance -= sprTDS16A_Advance;
                    ((Control)_sprTDS16A).MouseDown -= sprTDS16A_MouseDown;
                    ((Control)_sprTDS16A).Enter -= sprTDS16A_Enter;
                    ((Control)_sprTDS16A).Leave -= sprTDS16A_Leave;
                    _sprTDS16A.ComboCloseUp -= sprTDS16A_ComboCloseUp;
                    _sprTDS16A.Change -= sprTDS16A_Change;
                }
                _sprTDS16A = value;
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance += sprTDS16A_Advance;
                    ((Control)_sprTDS16A).MouseDown += sprTDS16A_MouseDown;
                    ((Control)_sprTDS16A).Enter += sprTDS16A_Enter;
                    ((Control)_sprTDS16A).Leave += sprTDS16A_Leave;
                    _sprTDS16A.ComboCloseUp += sprTDS16A_ComboCloseUp;
                    _sprTDS16A.Change += sprTDS16A_Change;
                }
            }
        }

        internal virtual SheetView sprTDS16A_Sheet1
        {
            get { return _sprTDS16A_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprTDS16A_Sheet1 = value; }
        }

        internal virtual TextBox txtTotalTDS16
        {
            get { return _txtTotalTDS16; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalTDS16 != null)
                    _txtTotalTDS16.TextChanged -= txtTotalTDS16_TextChanged;
                _txtTotalTDS16 = value;
                if (_txtTotalTDS16 != null)
                    _txtTotalTDS16.TextChanged += txtTotalTDS16_TextChanged;
            }
        }

        internal virtual Label Label75
        {
            get { return _Label75; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label75 = value; }
        }

        internal virtual Label Label195
        {
            get { return _Label195; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label195 = value; }
        }

        internal virtual Label Label74
        {
            get { return _Label74; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label74 = value; }
        }

        internal virtual FpSpread sprTDS16
        {
            get { return _sprTDS16; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprTDS16 != null)
                {
                    _sprTDS16.Advance -= sprTDS16_Advance;
                    ((Control)_sprTDS16).MouseDown -= sprTDS16_MouseDown;
                    _sprTDS16.Change -= sprTDS16_Change;
                }
                _sprTDS16 = value;
                if (_sprTDS16 != null)
                {
                    _sprTDS16.Advance += sprTDS16_Advance;
                    ((Control)_sprTDS16).MouseDown += sprTDS16_MouseDown;
                    _sprTDS16.Change += sprTDS16_Change;
                }
            }
        }

        internal virtual SheetView sprTDS16_Sheet1
        {
            get { return _sprTDS16_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprTDS16_Sheet1 = value; }
        }

        internal virtual FpSpread sprAdvanceTax
        {
            get { return _sprAdvanceTax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Change -= sprAdvanceTax_Change;
                    _sprAdvanceTax.Advance -= sprAdvanceTax_Advance;
                    ((Control)_sprAdvanceTax).MouseDown -= sprAdvanceTax_MouseDown;
                }
                _sprAdvanceTax = value;
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Change += sprAdvanceTax_Change;
                    _sprAdvanceTax.Advance += sprAdvanceTax_Advance;
                    ((Control)_sprAdvanceTax).MouseDown += sprAdvanceTax_MouseDown;
                }
            }
        }

        internal virtual SheetView sprAdvanceTax_Sheet1
        {
            get { return _sprAdvanceTax_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprAdvanceTax_Sheet1 = value; }
        }

        internal virtual TabPage TabPage13
        {
            get { return _TabPage13; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage13 = value; }
        }

        internal virtual ComboBox cboTR
        {
            get { return _cboTR; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboTR = value; }
        }

        internal virtual Label Label115
        {
            get { return _Label115; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label115 = value; }
        }

        internal virtual Label Label219
        {
            get { return _Label219; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label219 = value; }
        }

        internal virtual TextBox txtTotalTaxRefund
        {
            get { return _txtTotalTaxRefund; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalTaxRefund = value; }
        }

        internal virtual Label Label221
        {
            get { return _Label221; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label221 = value; }
        }

        internal virtual Label Label218
        {
            get { return _Label218; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label218 = value; }
        }

        internal virtual TextBox txtTxReliefUS90A
        {
            get { return _txtTxReliefUS90A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTxReliefUS90A = value; }
        }

        internal virtual TextBox txtTotTaxOnFSI
        {
            get { return _txtTotTaxOnFSI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotTaxOnFSI = value; }
        }

        internal virtual Label Label114
        {
            get { return _Label114; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label114 = value; }
        }

        internal virtual TextBox txtTotIncDTANotAppl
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

        internal virtual Label Label3
        {
            get { return _Label3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label3 = value; }
        }

        internal virtual TextBox txtTotIncDTAAppl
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

        internal virtual FpSpread sprITR2SchdTR
        {
            get { return _sprITR2SchdTR; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Change -= sprITR2SchdTR_Change;
                    _sprITR2SchdTR.Advance -= sprITR2SchdTR_Advance;
                    _sprITR2SchdTR.ComboCloseUp -= sprITR2SchdTR_ComboCloseUp;
                    ((Control)_sprITR2SchdTR).KeyDown -= sprITR2SchdTR_KeyDown;
                    ((Control)_sprITR2SchdTR).KeyUp -= sprITR2SchdTR_KeyUp;
                    ((Control)_sprITR2SchdTR).MouseDown -= sprITR2SchdTR_MouseDown;
                }
                _sprITR2SchdTR = value;
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Change += sprITR2SchdTR_Change;
                    _sprITR2SchdTR.Advance += sprITR2SchdTR_Advance;
                    _sprITR2SchdTR.ComboCloseUp += sprITR2SchdTR_ComboCloseUp;
                    ((Control)_sprITR2SchdTR).KeyDown += sprITR2SchdTR_KeyDown;
                    ((Control)_sprITR2SchdTR).KeyUp += sprITR2SchdTR_KeyUp;
                    ((Control)_sprITR2SchdTR).MouseDown += sprITR2SchdTR_MouseDown;
                }
            }
        }

        internal virtual SheetView sprITR2SchdTR_Sheet1
        {
            get { return _sprITR2SchdTR_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITR2SchdTR_Sheet1 = value; }
        }

        internal virtual Label Label200
        {
            get { return _Label200; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label200 = value; }
        }

        internal virtual Label Label198
        {
            get { return _Label198; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label198 = value; }
        }

        internal virtual TabPage TabPage18
        {
            get { return _TabPage18; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage18 = value; }
        }
    }
}
