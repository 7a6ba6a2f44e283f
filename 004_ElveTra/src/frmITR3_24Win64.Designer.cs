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
    }
}
