using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        internal virtual Label Label173
        {
            get
            {
                return _Label173;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label173 = value;
            }
        }

        internal virtual TabPage TabPage11
        {
            get
            {
                return _TabPage11;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _TabPage11 = value;
            }
        }

        internal virtual TextBox txtISchEITotal
        {
            get
            {
                return _txtISchEITotal;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _txtISchEITotal = value;
            }
        }

        internal virtual Label Label73
        {
            get
            {
                return _Label73;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label73 = value;
            }
        }

        internal virtual TextBox txtOtherExemptIncome
        {
            get
            {
                return _txtOtherExemptIncome;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                EventHandler value2 = txtOtherExemptIncome_TextChanged;
                TextBox textBox = _txtOtherExemptIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                _txtOtherExemptIncome = value;
                textBox = _txtOtherExemptIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label72
        {
            get
            {
                return _Label72;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label72 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprMinorIncome
        {
            get
            {
                return _sprMinorIncome;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprMinorIncome_Advance;
                MouseEventHandler value3 = sprMinorIncome_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprMinorIncome;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.MouseDown -= value3;
                }
                _sprMinorIncome = value;
                fpSpread = _sprMinorIncome;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.MouseDown += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprMinorIncome_Sheet1
        {
            get
            {
                return _sprMinorIncome_Sheet1;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _sprMinorIncome_Sheet1 = value;
            }
        }

        internal virtual Label Label71
        {
            get
            {
                return _Label71;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label71 = value;
            }
        }

        internal virtual TextBox txtInterestExmptIncome
        {
            get
            {
                return _txtInterestExmptIncome;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                EventHandler value2 = txtOtherExemptIncome_TextChanged;
                TextBox textBox = _txtInterestExmptIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                _txtInterestExmptIncome = value;
                textBox = _txtInterestExmptIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label194
        {
            get
            {
                return _Label194;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label194 = value;
            }
        }

        internal virtual Label Label193
        {
            get
            {
                return _Label193;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label193 = value;
            }
        }

        internal virtual Label Label186
        {
            get
            {
                return _Label186;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label186 = value;
            }
        }

        internal virtual TabPage TabPage12
        {
            get
            {
                return _TabPage12;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _TabPage12 = value;
            }
        }

        internal virtual TextBox txtTotalTCS
        {
            get
            {
                return _txtTotalTCS;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                EventHandler value2 = txtTotalTCS_TextChanged;
                TextBox textBox = _txtTotalTCS;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                _txtTotalTCS = value;
                textBox = _txtTotalTCS;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label172
        {
            get
            {
                return _Label172;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label172 = value;
            }
        }

        internal virtual Label Label171
        {
            get
            {
                return _Label171;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label171 = value;
            }
        }

        internal virtual TextBox txtTotalAdvanceTax
        {
            get
            {
                return _txtTotalAdvanceTax;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _txtTotalAdvanceTax = value;
            }
        }

        internal virtual Label Label109
        {
            get
            {
                return _Label109;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label109 = value;
            }
        }

        internal virtual TextBox txtTDS16A
        {
            get
            {
                return _txtTDS16A;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                EventHandler value2 = txtTotalTDS16_TextChanged;
                TextBox textBox = _txtTDS16A;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                _txtTDS16A = value;
                textBox = _txtTDS16A;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label196
        {
            get
            {
                return _Label196;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label196 = value;
            }
        }

        internal virtual Label Label76
        {
            get
            {
                return _Label76;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label76 = value;
            }
        }

        internal virtual TextBox txtIncChargableSal
        {
            get
            {
                return _txtIncChargableSal;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _txtIncChargableSal = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get
            {
                return _sprTDS16A;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprTDS16A_Advance;
                MouseEventHandler value3 = sprTDS16A_MouseDown;
                EventHandler value4 = sprTDS16A_Enter;
                EventHandler value5 = sprTDS16A_Leave;
                FarPoint.Win.Spread.EditorNotifyEventHandler value6 = sprTDS16A_ComboCloseUp;
                FarPoint.Win.Spread.ChangeEventHandler value7 = sprTDS16A_Change;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprTDS16A;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.MouseDown -= value3;
                    fpSpread.Enter -= value4;
                    fpSpread.Leave -= value5;
                    fpSpread.ComboCloseUp -= value6;
                    fpSpread.Change -= value7;
                }
                _sprTDS16A = value;
                fpSpread = _sprTDS16A;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.MouseDown += value3;
                    fpSpread.Enter += value4;
                    fpSpread.Leave += value5;
                    fpSpread.ComboCloseUp += value6;
                    fpSpread.Change += value7;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get
            {
                return _sprTDS16A_Sheet1;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _sprTDS16A_Sheet1 = value;
            }
        }

        internal virtual TextBox txtTotalTDS16
        {
            get
            {
                return _txtTotalTDS16;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                EventHandler value2 = txtTotalTDS16_TextChanged;
                TextBox textBox = _txtTotalTDS16;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                _txtTotalTDS16 = value;
                textBox = _txtTotalTDS16;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label75
        {
            get
            {
                return _Label75;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label75 = value;
            }
        }

        internal virtual Label Label195
        {
            get
            {
                return _Label195;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label195 = value;
            }
        }

        internal virtual Label Label74
        {
            get
            {
                return _Label74;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label74 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16
        {
            get
            {
                return _sprTDS16;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprTDS16_Advance;
                MouseEventHandler value3 = sprTDS16_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler value4 = sprTDS16_Change;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprTDS16;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.MouseDown -= value3;
                    fpSpread.Change -= value4;
                }
                _sprTDS16 = value;
                fpSpread = _sprTDS16;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.MouseDown += value3;
                    fpSpread.Change += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16_Sheet1
        {
            get
            {
                return _sprTDS16_Sheet1;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _sprTDS16_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
        {
            get
            {
                return _sprAdvanceTax;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprAdvanceTax_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value3 = sprAdvanceTax_Advance;
                MouseEventHandler value4 = sprAdvanceTax_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprAdvanceTax;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.Advance -= value3;
                    fpSpread.MouseDown -= value4;
                }
                _sprAdvanceTax = value;
                fpSpread = _sprAdvanceTax;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    fpSpread.Advance += value3;
                    fpSpread.MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
        {
            get
            {
                return _sprAdvanceTax_Sheet1;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _sprAdvanceTax_Sheet1 = value;
            }
        }

        internal virtual TabPage TabPage13
        {
            get
            {
                return _TabPage13;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _TabPage13 = value;
            }
        }

        internal virtual ComboBox cboTR
        {
            get
            {
                return _cboTR;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _cboTR = value;
            }
        }

        internal virtual Label Label115
        {
            get
            {
                return _Label115;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label115 = value;
            }
        }

        internal virtual Label Label219
        {
            get
            {
                return _Label219;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label219 = value;
            }
        }

        internal virtual TextBox txtTotalTaxRefund
        {
            get
            {
                return _txtTotalTaxRefund;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _txtTotalTaxRefund = value;
            }
        }

        internal virtual Label Label221
        {
            get
            {
                return _Label221;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label221 = value;
            }
        }

        internal virtual Label Label218
        {
            get
            {
                return _Label218;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label218 = value;
            }
        }

        internal virtual TextBox txtTxReliefUS90A
        {
            get
            {
                return _txtTxReliefUS90A;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _txtTxReliefUS90A = value;
            }
        }

        internal virtual TextBox txtTotTaxOnFSI
        {
            get
            {
                return _txtTotTaxOnFSI;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _txtTotTaxOnFSI = value;
            }
        }

        internal virtual Label Label114
        {
            get
            {
                return _Label114;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label114 = value;
            }
        }

        internal virtual TextBox txtTotIncDTANotAppl
        {
            get
            {
                return _txtTotIncDTANotAppl;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                EventHandler value2 = txtTotIncDTANotAppl_TextChanged;
                TextBox textBox = _txtTotIncDTANotAppl;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                _txtTotIncDTANotAppl = value;
                textBox = _txtTotIncDTANotAppl;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label3
        {
            get
            {
                return _Label3;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label3 = value;
            }
        }

        internal virtual TextBox txtTotIncDTAAppl
        {
            get
            {
                return _txtTotIncDTAAppl;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                EventHandler value2 = txtTotIncDTAAppl_TextChanged;
                TextBox textBox = _txtTotIncDTAAppl;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                _txtTotIncDTAAppl = value;
                textBox = _txtTotIncDTAAppl;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
        {
            get
            {
                return _sprITR2SchdTR;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprITR2SchdTR_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value3 = sprITR2SchdTR_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = sprITR2SchdTR_ComboCloseUp;
                KeyEventHandler value5 = sprITR2SchdTR_KeyDown;
                KeyEventHandler value6 = sprITR2SchdTR_KeyUp;
                MouseEventHandler value7 = sprITR2SchdTR_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprITR2SchdTR;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.Advance -= value3;
                    fpSpread.ComboCloseUp -= value4;
                    fpSpread.KeyDown -= value5;
                    fpSpread.KeyUp -= value6;
                    fpSpread.MouseDown -= value7;
                }
                _sprITR2SchdTR = value;
                fpSpread = _sprITR2SchdTR;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    fpSpread.Advance += value3;
                    fpSpread.ComboCloseUp += value4;
                    fpSpread.KeyDown += value5;
                    fpSpread.KeyUp += value6;
                    fpSpread.MouseDown += value7;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
        {
            get
            {
                return _sprITR2SchdTR_Sheet1;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _sprITR2SchdTR_Sheet1 = value;
            }
        }

        internal virtual Label Label200
        {
            get
            {
                return _Label200;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label200 = value;
            }
        }

        internal virtual Label Label198
        {
            get
            {
                return _Label198;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _Label198 = value;
            }
        }

        internal virtual TabPage TabPage18
        {
            get
            {
                return _TabPage18;
            }
            [
                MethodImpl(MethodImplOptions.Synchronized)
            ]
            set
            {
                _TabPage18 = value;
            }
        }
    }
}
