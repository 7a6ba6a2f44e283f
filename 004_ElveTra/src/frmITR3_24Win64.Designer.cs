using FarPoint.Win.Spread;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        internal virtual FpSpread sprITR2SchFAF
        {
            get => _sprITR2SchFAF;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = sprITR2SchFAF_Advance;
                EditorNotifyEventHandler handler2 = sprSchITR2FAF_ComboCloseUp;
                KeyEventHandler handler3 = sprITR2SchFAF_KeyDown;
                KeyEventHandler handler4 = sprITR2SchFAF_KeyUp;
                MouseEventHandler handler5 = sprITR2SchFAF_MouseDown;
                EventHandler handler6 = sprITR2SchFAF_Enter;
                EventHandler handler7 = sprITR2SchFAF_Leave;
                FpSpread fpSpread = _sprITR2SchFAF;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= handler;
                    fpSpread.ComboCloseUp -= handler2;
                    fpSpread.KeyDown -= handler3;
                    fpSpread.KeyUp -= handler4;
                    fpSpread.MouseDown -= handler5;
                    fpSpread.Enter -= handler6;
                    fpSpread.Leave -= handler7;
                }

                _sprITR2SchFAF = value;
                fpSpread = _sprITR2SchFAF;
                if (fpSpread != null)
                {
                    fpSpread.Advance += handler;
                    fpSpread.ComboCloseUp += handler2;
                    fpSpread.KeyDown += handler3;
                    fpSpread.KeyUp += handler4;
                    fpSpread.MouseDown += handler5;
                    fpSpread.Enter += handler6;
                    fpSpread.Leave += handler7;
                }
            }
        }

        internal virtual SheetView sprITR2SchFAF_Sheet1
        {
            get => _sprITR2SchFAF_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprITR2SchFAF_Sheet1 = value;
        }

        internal virtual FpSpread sprITR2SchFAE
        {
            get => _sprITR2SchFAE;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = sprITR2SchFAE_Advance;
                EditorNotifyEventHandler handler2 = sprITR2SchFAE_ComboCloseUp;
                MouseEventHandler handler3 = sprITR2SchFAE_MouseDown;
                EventHandler handler4 = sprITR2SchFAE_Enter;
                EventHandler handler5 = sprITR2SchFAE_Leave;
                FpSpread fpSpread = _sprITR2SchFAE;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= handler;
                    fpSpread.ComboCloseUp -= handler2;
                    fpSpread.MouseDown -= handler3;
                    fpSpread.Enter -= handler4;
                    fpSpread.Leave -= handler5;
                }

                _sprITR2SchFAE = value;
                fpSpread = _sprITR2SchFAE;
                if (fpSpread != null)
                {
                    fpSpread.Advance += handler;
                    fpSpread.ComboCloseUp += handler2;
                    fpSpread.MouseDown += handler3;
                    fpSpread.Enter += handler4;
                    fpSpread.Leave += handler5;
                }
            }
        }

        internal virtual SheetView sprITR2SchFAE_Sheet1
        {
            get => _sprITR2SchFAE_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprITR2SchFAE_Sheet1 = value;
        }

        internal virtual FpSpread sprITR2SchFAD
        {
            get => _sprITR2SchFAD;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = sprITR2SchFAD_Advance;
                EditorNotifyEventHandler handler2 = sprSchITR2FAD_ComboCloseUp;
                KeyEventHandler handler3 = sprITR2SchFAD_KeyDown;
                KeyEventHandler handler4 = sprITR2SchFAD_KeyUp;
                MouseEventHandler handler5 = sprITR2SchFAD_MouseDown;
                EventHandler handler6 = sprITR2SchFAD_Enter;
                EventHandler handler7 = sprITR2SchFAD_Leave;
                FpSpread fpSpread = _sprITR2SchFAD;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= handler;
                    fpSpread.ComboCloseUp -= handler2;
                    fpSpread.KeyDown -= handler3;
                    fpSpread.KeyUp -= handler4;
                    fpSpread.MouseDown -= handler5;
                    fpSpread.Enter -= handler6;
                    fpSpread.Leave -= handler7;
                }

                _sprITR2SchFAD = value;
                fpSpread = _sprITR2SchFAD;
                if (fpSpread != null)
                {
                    fpSpread.Advance += handler;
                    fpSpread.ComboCloseUp += handler2;
                    fpSpread.KeyDown += handler3;
                    fpSpread.KeyUp += handler4;
                    fpSpread.MouseDown += handler5;
                    fpSpread.Enter += handler6;
                    fpSpread.Leave += handler7;
                }
            }
        }

        internal virtual SheetView sprITR2SchFAD_Sheet1
        {
            get => _sprITR2SchFAD_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprITR2SchFAD_Sheet1 = value;
        }

        internal virtual FpSpread sprITR2SchFAC
        {
            get => _sprITR2SchFAC;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = sprITR2SchFAC_Advance;
                EditorNotifyEventHandler handler2 = sprSchITR2FAC_ComboCloseUp;
                KeyEventHandler handler3 = sprITR2SchFAC_KeyDown;
                KeyEventHandler handler4 = sprITR2SchFAC_KeyUp;
                MouseEventHandler handler5 = sprITR2SchFAC_MouseDown;
                EventHandler handler6 = sprITR2SchFAC_Enter;
                EventHandler handler7 = sprITR2SchFAC_Leave;
                FpSpread fpSpread = _sprITR2SchFAC;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= handler;
                    fpSpread.ComboCloseUp -= handler2;
                    fpSpread.KeyDown -= handler3;
                    fpSpread.KeyUp -= handler4;
                    fpSpread.MouseDown -= handler5;
                    fpSpread.Enter -= handler6;
                    fpSpread.Leave -= handler7;
                }

                _sprITR2SchFAC = value;
                fpSpread = _sprITR2SchFAC;
                if (fpSpread != null)
                {
                    fpSpread.Advance += handler;
                    fpSpread.ComboCloseUp += handler2;
                    fpSpread.KeyDown += handler3;
                    fpSpread.KeyUp += handler4;
                    fpSpread.MouseDown += handler5;
                    fpSpread.Enter += handler6;
                    fpSpread.Leave += handler7;
                }
            }
        }

        internal virtual SheetView sprITR2SchFAC_Sheet1
        {
            get => _sprITR2SchFAC_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprITR2SchFAC_Sheet1 = value;
        }

        internal virtual FpSpread sprITR2SchFAB
        {
            get => _sprITR2SchFAB;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = sprITR2SchFAB_Advance;
                EditorNotifyEventHandler handler2 = sprSchITR2FAB_ComboCloseUp;
                KeyEventHandler handler3 = sprITR2SchFAB_KeyDown;
                KeyEventHandler handler4 = sprITR2SchFAB_KeyUp;
                MouseEventHandler handler5 = sprITR2SchFAB_MouseDown;
                EventHandler handler6 = sprITR2SchFAB_Enter;
                EventHandler handler7 = sprITR2SchFAB_Leave;
                FpSpread fpSpread = _sprITR2SchFAB;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= handler;
                    fpSpread.ComboCloseUp -= handler2;
                    fpSpread.KeyDown -= handler3;
                    fpSpread.KeyUp -= handler4;
                    fpSpread.MouseDown -= handler5;
                    fpSpread.Enter -= handler6;
                    fpSpread.Leave -= handler7;
                }

                _sprITR2SchFAB = value;
                fpSpread = _sprITR2SchFAB;
                if (fpSpread != null)
                {
                    fpSpread.Advance += handler;
                    fpSpread.ComboCloseUp += handler2;
                    fpSpread.KeyDown += handler3;
                    fpSpread.KeyUp += handler4;
                    fpSpread.MouseDown += handler5;
                    fpSpread.Enter += handler6;
                    fpSpread.Leave += handler7;
                }
            }
        }

        internal virtual SheetView sprITR2SchFAB_Sheet1
        {
            get => _sprITR2SchFAB_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprITR2SchFAB_Sheet1 = value;
        }

        internal virtual FpSpread sprSchITR2FAA
        {
            get => _sprSchITR2FAA;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = sprSchITR2FAA_Advance;
                EditorNotifyEventHandler handler2 = sprSchITR2FAA_ComboCloseUp;
                KeyEventHandler handler3 = sprSchITR2FAA_KeyDown;
                KeyEventHandler handler4 = sprSchITR2FAA_KeyUp;
                MouseEventHandler handler5 = sprSchITR2FAA_MouseDown;
                EventHandler handler6 = sprSchITR2FAA_Enter;
                EventHandler handler7 = sprSchITR2FAA_Leave;
                FpSpread fpSpread = _sprSchITR2FAA;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= handler;
                    fpSpread.ComboCloseUp -= handler2;
                    fpSpread.KeyDown -= handler3;
                    fpSpread.KeyUp -= handler4;
                    fpSpread.MouseDown -= handler5;
                    fpSpread.Enter -= handler6;
                    fpSpread.Leave -= handler7;
                }

                _sprSchITR2FAA = value;
                fpSpread = _sprSchITR2FAA;
                if (fpSpread != null)
                {
                    fpSpread.Advance += handler;
                    fpSpread.ComboCloseUp += handler2;
                    fpSpread.KeyDown += handler3;
                    fpSpread.KeyUp += handler4;
                    fpSpread.MouseDown += handler5;
                    fpSpread.Enter += handler6;
                    fpSpread.Leave += handler7;
                }
            }
        }

        internal virtual SheetView sprSchITR2FAA_Sheet1
        {
            get => _sprSchITR2FAA_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprSchITR2FAA_Sheet1 = value;
        }

        internal virtual Label Label121
        {
            get => _Label121;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label121 = value;
        }

        internal virtual Label Label120
        {
            get => _Label120;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label120 = value;
        }

        internal virtual Label Label119
        {
            get => _Label119;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label119 = value;
        }

        internal virtual Label Label118
        {
            get => _Label118;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label118 = value;
        }

        internal virtual Label Label117
        {
            get => _Label117;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label117 = value;
        }

        internal virtual Label Label116
        {
            get => _Label116;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label116 = value;
        }

        internal virtual Label Label113
        {
            get => _Label113;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label113 = value;
        }

        internal virtual TabPage TabPage19
        {
            get => _TabPage19;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TabPage19 = value;
        }

        internal virtual Label Label132
        {
            get => _Label132;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label132 = value;
        }

        internal virtual Label Label128
        {
            get => _Label128;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label128 = value;
        }

        internal virtual ComboBox cboSch5A
        {
            get => _cboSch5A;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboSch5A = value;
        }

        internal virtual Label Label124
        {
            get => _Label124;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label124 = value;
        }

        internal virtual Label Label220
        {
            get => _Label220;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label220 = value;
        }

        internal virtual FpSpread sprITR2Sch5A
        {
            get => _sprITR2Sch5A;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprITR2Sch5A = value;
        }

        internal virtual SheetView sprITR2Sch5A_Sheet1
        {
            get => _sprITR2Sch5A_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprITR2Sch5A_Sheet1 = value;
        }

        internal virtual TabPage TabPage14
        {
            get => _TabPage14;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TabPage14 = value;
        }

        internal virtual Label Label125
        {
            get => _Label125;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label125 = value;
        }

        internal virtual TabPage TabPage21
        {
            get => _TabPage21;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TabPage21 = value;
        }

        internal virtual Label Label197
        {
            get => _Label197;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label197 = value;
        }

        internal virtual FpSpread sprSCHAMT
        {
            get => _sprSCHAMT;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler handler = sprSCHAMT_Change;
                FpSpread fpSpread = _sprSCHAMT;
                if (fpSpread != null)
                {
                    fpSpread.Change -= handler;
                }

                _sprSCHAMT = value;
                fpSpread = _sprSCHAMT;
                if (fpSpread != null)
                {
                    fpSpread.Change += handler;
                }
            }
        }

        internal virtual SheetView sprSCHAMT_Sheet1
        {
            get => _sprSCHAMT_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprSCHAMT_Sheet1 = value;
        }

        internal virtual Label Label199
        {
            get => _Label199;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label199 = value;
        }

        internal virtual TabPage TabPage22
        {
            get => _TabPage22;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TabPage22 = value;
        }

        internal virtual FpSpread spr80ICIE
        {
            get => _spr80ICIE;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _spr80ICIE = value;
        }

        internal virtual SheetView spr80ICIE_Sheet1
        {
            get => _spr80ICIE_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _spr80ICIE_Sheet1 = value;
        }

        internal virtual Label Label202
        {
            get => _Label202;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label202 = value;
        }

        internal virtual Label Label205
        {
            get => _Label205;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label205 = value;
        }

        internal virtual ComboBox cboSec44AAYesNo
        {
            get => _cboSec44AAYesNo;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboSec44AAYesNo = value;
        }

        internal virtual Label Label206
        {
            get => _Label206;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label206 = value;
        }

        internal virtual Label Label208
        {
            get => _Label208;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label208 = value;
        }

        internal virtual ComboBox cboSec44ABabYesNo
        {
            get => _cboSec44ABabYesNo;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = cboSec44ABabYesNo_SelectedIndexChanged;
                ComboBox comboBox = _cboSec44ABabYesNo;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged -= handler;
                }

                _cboSec44ABabYesNo = value;
                comboBox = _cboSec44ABabYesNo;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged += handler;
                }
            }
        }

        internal virtual Label Label207
        {
            get => _Label207;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label207 = value;
        }

        internal virtual MaskedTextBox mskFurnishingDate
        {
            get => _mskFurnishingDate;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _mskFurnishingDate = value;
        }

        internal virtual Label Label210
        {
            get => _Label210;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label210 = value;
        }
    }
}
