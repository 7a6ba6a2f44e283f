using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_24 
    {

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
        {
            get
            {
                return _sprITR2SchFAF;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAF_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAF_ComboCloseUp);
                System.Windows.Forms.KeyEventHandler value3 = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAF_KeyDown);
                System.Windows.Forms.KeyEventHandler value4 = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAF_KeyUp);
                System.Windows.Forms.MouseEventHandler value5 = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAF_MouseDown);
                System.EventHandler value6 = new System.EventHandler(sprITR2SchFAF_Enter);
                System.EventHandler value7 = new System.EventHandler(sprITR2SchFAF_Leave);
                FarPoint.Win.Spread.FpSpread temp_Sprite = _sprITR2SchFAF;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Advance -= value1;
                    temp_Sprite.ComboCloseUp -= value2;
                    temp_Sprite.KeyDown -= value3;
                    temp_Sprite.KeyUp -= value4;
                    temp_Sprite.MouseDown -= value5;
                    temp_Sprite.Enter -= value6;
                    temp_Sprite.Leave -= value7;
                }
                _sprITR2SchFAF = value;
                temp_Sprite = _sprITR2SchFAF;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Advance += value1;
                    temp_Sprite.ComboCloseUp += value2;
                    temp_Sprite.KeyDown += value3;
                    temp_Sprite.KeyUp += value4;
                    temp_Sprite.MouseDown += value5;
                    temp_Sprite.Enter += value6;
                    temp_Sprite.Leave += value7;
                }
            }
        }


        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
        {
            get
            {
                return _sprITR2SchFAF_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAF_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE
        {
            get
            {
                return _sprITR2SchFAE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAE_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchFAE_ComboCloseUp);
                System.Windows.Forms.MouseEventHandler value3 = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAE_MouseDown);
                System.EventHandler value4 = new System.EventHandler(sprITR2SchFAE_Enter);
                System.EventHandler value5 = new System.EventHandler(sprITR2SchFAE_Leave);
                FarPoint.Win.Spread.FpSpread temp_Sprite = _sprITR2SchFAE;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Advance -= value1;
                    temp_Sprite.ComboCloseUp -= value2;
                    temp_Sprite.MouseDown -= value3;
                    temp_Sprite.Enter -= value4;
                    temp_Sprite.Leave -= value5;
                }
                _sprITR2SchFAE = value;
                temp_Sprite = _sprITR2SchFAE;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Advance += value1;
                    temp_Sprite.ComboCloseUp += value2;
                    temp_Sprite.MouseDown += value3;
                    temp_Sprite.Enter += value4;
                    temp_Sprite.Leave += value5;
                }
            }
        }


        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
        {
            get
            {
                return _sprITR2SchFAE_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAE_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD
        {
            get
            {
                return _sprITR2SchFAD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAD_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAD_ComboCloseUp);
                System.Windows.Forms.KeyEventHandler value3 = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAD_KeyDown);
                System.Windows.Forms.KeyEventHandler value4 = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAD_KeyUp);
                System.Windows.Forms.MouseEventHandler value5 = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAD_MouseDown);
                System.EventHandler value6 = new System.EventHandler(sprITR2SchFAD_Enter);
                System.EventHandler value7 = new System.EventHandler(sprITR2SchFAD_Leave);
                FarPoint.Win.Spread.FpSpread temp_Sprite = _sprITR2SchFAD;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Advance -= value1;
                    temp_Sprite.ComboCloseUp -= value2;
                    temp_Sprite.KeyDown -= value3;
                    temp_Sprite.KeyUp -= value4;
                    temp_Sprite.MouseDown -= value5;
                    temp_Sprite.Enter -= value6;
                    temp_Sprite.Leave -= value7;
                }
                _sprITR2SchFAD = value;
                temp_Sprite = _sprITR2SchFAD;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Advance += value1;
                    temp_Sprite.ComboCloseUp += value2;
                    temp_Sprite.KeyDown += value3;
                    temp_Sprite.KeyUp += value4;
                    temp_Sprite.MouseDown += value5;
                    temp_Sprite.Enter += value6;
                    temp_Sprite.Leave += value7;
                }
            }
        }


        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1
        {
            get
            {
                return _sprITR2SchFAD_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAD_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
        {
            get
            {
                return _sprITR2SchFAC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAC_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAC_ComboCloseUp);
                System.Windows.Forms.KeyEventHandler value3 = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAC_KeyDown);
                System.Windows.Forms.KeyEventHandler value4 = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAC_KeyUp);
                System.Windows.Forms.MouseEventHandler value5 = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAC_MouseDown);
                System.EventHandler value6 = new System.EventHandler(sprITR2SchFAC_Enter);
                System.EventHandler value7 = new System.EventHandler(sprITR2SchFAC_Leave);
                FarPoint.Win.Spread.FpSpread temp_Sprite = _sprITR2SchFAC;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Advance -= value1;
                    temp_Sprite.ComboCloseUp -= value2;
                    temp_Sprite.KeyDown -= value3;
                    temp_Sprite.KeyUp -= value4;
                    temp_Sprite.MouseDown -= value5;
                    temp_Sprite.Enter -= value6;
                    temp_Sprite.Leave -= value7;
                }
                _sprITR2SchFAC = value;
                temp_Sprite = _sprITR2SchFAC;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Advance += value1;
                    temp_Sprite.ComboCloseUp += value2;
                    temp_Sprite.KeyDown += value3;
                    temp_Sprite.KeyUp += value4;
                    temp_Sprite.MouseDown += value5;
                    temp_Sprite.Enter += value6;
                    temp_Sprite.Leave += value7;
                }
            }
        }


        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
        {
            get
            {
                return _sprITR2SchFAC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAC_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
        {
            get
            {
                return _sprITR2SchFAB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAB_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAB_ComboCloseUp);
                System.Windows.Forms.KeyEventHandler value3 = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAB_KeyDown);
                System.Windows.Forms.KeyEventHandler value4 = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAB_KeyUp);
                System.Windows.Forms.MouseEventHandler value5 = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAB_MouseDown);
                System.EventHandler value6 = new System.EventHandler(sprITR2SchFAB_Enter);
                System.EventHandler value7 = new System.EventHandler(sprITR2SchFAB_Leave);
                FarPoint.Win.Spread.FpSpread temp_Sprite = _sprITR2SchFAB;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Advance -= value1;
                    temp_Sprite.ComboCloseUp -= value2;
                    temp_Sprite.KeyDown -= value3;
                    temp_Sprite.KeyUp -= value4;
                    temp_Sprite.MouseDown -= value5;
                    temp_Sprite.Enter -= value6;
                    temp_Sprite.Leave -= value7;
                }
                _sprITR2SchFAB = value;
                temp_Sprite = _sprITR2SchFAB;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Advance += value1;
                    temp_Sprite.ComboCloseUp += value2;
                    temp_Sprite.KeyDown += value3;
                    temp_Sprite.KeyUp += value4;
                    temp_Sprite.MouseDown += value5;
                    temp_Sprite.Enter += value6;
                    temp_Sprite.Leave += value7;
                }
            }
        }


        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
        {
            get
            {
                return _sprITR2SchFAB_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAB_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
        {
            get
            {
                return _sprSchITR2FAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchITR2FAA_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAA_ComboCloseUp);
                System.Windows.Forms.KeyEventHandler value3 = new System.Windows.Forms.KeyEventHandler(sprSchITR2FAA_KeyDown);
                System.Windows.Forms.KeyEventHandler value4 = new System.Windows.Forms.KeyEventHandler(sprSchITR2FAA_KeyUp);
                System.Windows.Forms.MouseEventHandler value5 = new System.Windows.Forms.MouseEventHandler(sprSchITR2FAA_MouseDown);
                System.EventHandler value6 = new System.EventHandler(sprSchITR2FAA_Enter);
                System.EventHandler value7 = new System.EventHandler(sprSchITR2FAA_Leave);
                FarPoint.Win.Spread.FpSpread temp_Sprite = _sprSchITR2FAA;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Advance -= value1;
                    temp_Sprite.ComboCloseUp -= value2;
                    temp_Sprite.KeyDown -= value3;
                    temp_Sprite.KeyUp -= value4;
                    temp_Sprite.MouseDown -= value5;
                    temp_Sprite.Enter -= value6;
                    temp_Sprite.Leave -= value7;
                }
                _sprSchITR2FAA = value;
                temp_Sprite = _sprSchITR2FAA;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Advance += value1;
                    temp_Sprite.ComboCloseUp += value2;
                    temp_Sprite.KeyDown += value3;
                    temp_Sprite.KeyUp += value4;
                    temp_Sprite.MouseDown += value5;
                    temp_Sprite.Enter += value6;
                    temp_Sprite.Leave += value7;
                }
            }
        }


        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
        {
            get
            {
                return _sprSchITR2FAA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FAA_Sheet1 = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label121
        {
            get
            {
                return _Label121;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label121 = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label120
        {
            get
            {
                return _Label120;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label120 = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label119
        {
            get
            {
                return _Label119;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label119 = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label118
        {
            get
            {
                return _Label118;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label118 = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label117
        {
            get
            {
                return _Label117;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label117 = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label116
        {
            get
            {
                return _Label116;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label116 = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label113
        {
            get
            {
                return _Label113;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label113 = value;
            }
        }


        internal virtual System.Windows.Forms.TabPage TabPage19
        {
            get
            {
                return _TabPage19;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage19 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label132
        {
            get
            {
                return _Label132;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label132 = value;
            }
        }


        internal virtual System.Windows.Forms.TabPage TabPage14
        {
            get
            {
                return _TabPage14;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage14 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label125
        {
            get
            {
                return _Label125;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label125 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label128
        {
            get
            {
                return _Label128;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label128 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSch5A
        {
            get
            {
                return _cboSch5A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSch5A = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label124
        {
            get
            {
                return _Label124;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label124 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label220
        {
            get
            {
                return _Label220;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label220 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2Sch5A
        {
            get
            {
                return _sprITR2Sch5A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2Sch5A = value;
            }
        }


        internal virtual FarPoint.Win.Spread.SheetView sprITR2Sch5A_Sheet1
        {
            get
            {
                return _sprITR2Sch5A_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2Sch5A_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage21
        {
            get
            {
                return _TabPage21;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage21 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label197
        {
            get
            {
                return _Label197;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label197 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSCHAMT
        {
            get
            {
                return _sprSCHAMT;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value1 = new FarPoint.Win.Spread.ChangeEventHandler(sprSCHAMT_Change);
                FarPoint.Win.Spread.FpSpread temp_Sprite = _sprSCHAMT;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Change -= value1;
                }
                _sprSCHAMT = value;
                temp_Sprite = _sprSCHAMT;
                if (temp_Sprite != null)
                {
                    temp_Sprite.Change += value1;
                }
            }
        }


        internal virtual FarPoint.Win.Spread.SheetView sprSCHAMT_Sheet1
        {
            get
            {
                return _sprSCHAMT_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSCHAMT_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label199
        {
            get
            {
                return _Label199;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label199 = value;
            }
        }


        internal virtual System.Windows.Forms.TabPage TabPage22
        {
            get
            {
                return _TabPage22;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage22 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80ICIE
        {
            get
            {
                return _spr80ICIE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80ICIE = value;
            }
        }


        internal virtual FarPoint.Win.Spread.SheetView spr80ICIE_Sheet1
        {
            get
            {
                return _spr80ICIE_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80ICIE_Sheet1 = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label202
        {
            get
            {
                return _Label202;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label202 = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label205
        {
            get
            {
                return _Label205;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label205 = value;
            }
        }


        internal virtual System.Windows.Forms.ComboBox cboSec44AAYesNo
        {
            get
            {
                return _cboSec44AAYesNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSec44AAYesNo = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label206
        {
            get
            {
                return _Label206;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label206 = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label208
        {
            get
            {
                return _Label208;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label208 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSec44ABabYesNo
        {
            get
            {
                return _cboSec44ABabYesNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value1 = new System.EventHandler(cboSec44ABabYesNo_SelectedIndexChanged);
                System.Windows.Forms.ComboBox temp_Combo = _cboSec44ABabYesNo;
                if (temp_Combo != null)
                {
                    temp_Combo.SelectedIndexChanged -= value1;
                }
                _cboSec44ABabYesNo = value;
                temp_Combo = _cboSec44ABabYesNo;
                if (temp_Combo != null)
                {
                    temp_Combo.SelectedIndexChanged += value1;
                }
            }
        }


        internal virtual System.Windows.Forms.Label Label207
        {
            get
            {
                return _Label207;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label207 = value;
            }
        }


        internal virtual System.Windows.Forms.MaskedTextBox mskFurnishingDate
        {
            get
            {
                return _mskFurnishingDate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskFurnishingDate = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label210
        {
            get
            {
                return _Label210;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label210 = value;
            }
        }

    }
}
