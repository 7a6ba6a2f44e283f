using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
        {
            get
            {
                return _sprITR2SchFAF;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = sprITR2SchFAF_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprITR2SchFAF_ComboCloseUp;
                KeyEventHandler value3 = sprITR2SchFAF_KeyDown;
                KeyEventHandler value4 = sprITR2SchFAF_KeyUp;
                MouseEventHandler value5 = sprITR2SchFAF_MouseDown;
                EventHandler value6 = sprSchITR2FAF_Enter;
                EventHandler value7 = sprSchITR2FAF_Leave;
                var withBlock = _sprITR2SchFAF;
                if (withBlock != null)
                {
                    withBlock.Advance -= value1;
                    withBlock.ComboCloseUp -= value2;
                    withBlock.KeyDown -= value3;
                    withBlock.KeyUp -= value4;
                    withBlock.MouseDown -= value5;
                    withBlock.Enter -= value6;
                    withBlock.Leave -= value7;
                }

                _sprITR2SchFAF = value;
                withBlock = _sprITR2SchFAF;
                if (withBlock != null)
                {
                    withBlock.Advance += value1;
                    withBlock.ComboCloseUp += value2;
                    withBlock.KeyDown += value3;
                    withBlock.KeyUp += value4;
                    withBlock.MouseDown += value5;
                    withBlock.Enter += value6;
                    withBlock.Leave += value7;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
        {
            get
            {
                return _sprITR2SchFAF_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = sprITR2SchFAE_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprITR2SchFAE_ComboCloseUp;
                MouseEventHandler value3 = sprITR2SchFAE_MouseDown;
                EventHandler value4 = sprSchITR2FAE_Enter;
                EventHandler value5 = sprSchITR2FAE_Leave;
                var withBlock = _sprITR2SchFAE;
                if (withBlock != null)
                {
                    withBlock.Advance -= value1;
                    withBlock.ComboCloseUp -= value2;
                    withBlock.MouseDown -= value3;
                    withBlock.Enter -= value4;
                    withBlock.Leave -= value5;
                }

                _sprITR2SchFAE = value;
                withBlock = _sprITR2SchFAE;
                if (withBlock != null)
                {
                    withBlock.Advance += value1;
                    withBlock.ComboCloseUp += value2;
                    withBlock.MouseDown += value3;
                    withBlock.Enter += value4;
                    withBlock.Leave += value5;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
        {
            get
            {
                return _sprITR2SchFAE_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = sprITR2SchFAD_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprITR2SchFAD_ComboCloseUp;
                KeyEventHandler value3 = sprITR2SchFAD_KeyDown;
                KeyEventHandler value4 = sprITR2SchFAD_KeyUp;
                MouseEventHandler value5 = sprITR2SchFAD_MouseDown;
                EventHandler value6 = sprSchITR2FAD_Enter;
                EventHandler value7 = sprSchITR2FAD_Leave;
                var withBlock = _sprITR2SchFAD;
                if (withBlock != null)
                {
                    withBlock.Advance -= value1;
                    withBlock.ComboCloseUp -= value2;
                    withBlock.KeyDown -= value3;
                    withBlock.KeyUp -= value4;
                    withBlock.MouseDown -= value5;
                    withBlock.Enter -= value6;
                    withBlock.Leave -= value7;
                }

                _sprITR2SchFAD = value;
                withBlock = _sprITR2SchFAD;
                if (withBlock != null)
                {
                    withBlock.Advance += value1;
                    withBlock.ComboCloseUp += value2;
                    withBlock.KeyDown += value3;
                    withBlock.KeyUp += value4;
                    withBlock.MouseDown += value5;
                    withBlock.Enter += value6;
                    withBlock.Leave += value7;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1
        {
            get
            {
                return _sprITR2SchFAD_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = sprITR2SchFAC_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprITR2SchFAC_ComboCloseUp;
                KeyEventHandler value3 = sprITR2SchFAC_KeyDown;
                KeyEventHandler value4 = sprITR2SchFAC_KeyUp;
                MouseEventHandler value5 = sprITR2SchFAC_MouseDown;
                EventHandler value6 = sprSchITR2FAC_Enter;
                EventHandler value7 = sprSchITR2FAC_Leave;
                var withBlock = _sprITR2SchFAC;
                if (withBlock != null)
                {
                    withBlock.Advance -= value1;
                    withBlock.ComboCloseUp -= value2;
                    withBlock.KeyDown -= value3;
                    withBlock.KeyUp -= value4;
                    withBlock.MouseDown -= value5;
                    withBlock.Enter -= value6;
                    withBlock.Leave -= value7;
                }

                _sprITR2SchFAC = value;
                withBlock = _sprITR2SchFAC;
                if (withBlock != null)
                {
                    withBlock.Advance += value1;
                    withBlock.ComboCloseUp += value2;
                    withBlock.KeyDown += value3;
                    withBlock.KeyUp += value4;
                    withBlock.MouseDown += value5;
                    withBlock.Enter += value6;
                    withBlock.Leave += value7;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
        {
            get
            {
                return _sprITR2SchFAC_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = sprITR2SchFAB_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprITR2SchFAB_ComboCloseUp;
                KeyEventHandler value3 = sprITR2SchFAB_KeyDown;
                KeyEventHandler value4 = sprITR2SchFAB_KeyUp;
                MouseEventHandler value5 = sprITR2SchFAB_MouseDown;
                EventHandler value6 = sprSchITR2FAb_Enter;
                EventHandler value7 = sprSchITR2FAb_Leave;
                var withBlock = _sprITR2SchFAB;
                if (withBlock != null)
                {
                    withBlock.Advance -= value1;
                    withBlock.ComboCloseUp -= value2;
                    withBlock.KeyDown -= value3;
                    withBlock.KeyUp -= value4;
                    withBlock.MouseDown -= value5;
                    withBlock.Enter -= value6;
                    withBlock.Leave -= value7;
                }

                _sprITR2SchFAB = value;
                withBlock = _sprITR2SchFAB;
                if (withBlock != null)
                {
                    withBlock.Advance += value1;
                    withBlock.ComboCloseUp += value2;
                    withBlock.KeyDown += value3;
                    withBlock.KeyUp += value4;
                    withBlock.MouseDown += value5;
                    withBlock.Enter += value6;
                    withBlock.Leave += value7;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
        {
            get
            {
                return _sprITR2SchFAB_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = sprSchITR2FAA_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprSchITR2FAA_ComboCloseUp;
                KeyEventHandler value3 = sprSchITR2FAA_KeyDown;
                KeyEventHandler value4 = sprSchITR2FAA_KeyUp;
                MouseEventHandler value5 = sprSchITR2FAA_MouseDown;
                EventHandler value6 = sprSchITR2FAA_Enter;
                EventHandler value7 = sprSchITR2FAA_Leave;
                var withBlock = _sprSchITR2FAA;
                if (withBlock != null)
                {
                    withBlock.Advance -= value1;
                    withBlock.ComboCloseUp -= value2;
                    withBlock.KeyDown -= value3;
                    withBlock.KeyUp -= value4;
                    withBlock.MouseDown -= value5;
                    withBlock.Enter -= value6;
                    withBlock.Leave -= value7;
                }

                _sprSchITR2FAA = value;
                withBlock = _sprSchITR2FAA;
                if (withBlock != null)
                {
                    withBlock.Advance += value1;
                    withBlock.ComboCloseUp += value2;
                    withBlock.KeyDown += value3;
                    withBlock.KeyUp += value4;
                    withBlock.MouseDown += value5;
                    withBlock.Enter += value6;
                    withBlock.Leave += value7;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
        {
            get
            {
                return _sprSchITR2FAA_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FAA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label625
        {
            get
            {
                return _Label625;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label625 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label626
        {
            get
            {
                return _Label626;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label626 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label627
        {
            get
            {
                return _Label627;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label627 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label628
        {
            get
            {
                return _Label628;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label628 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label629
        {
            get
            {
                return _Label629;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label629 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label651
        {
            get
            {
                return _Label651;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label651 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label652
        {
            get
            {
                return _Label652;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label652 = value;
            }
        }

        internal virtual System.Windows.Forms.ContextMenuStrip mnuOption
        {
            get
            {
                return _mnuOption;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mnuOption = value;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuInsertRow
        {
            get
            {
                return _mnuInsertRow;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = mnuInsertRow_Click;
                var withBlock = _mnuInsertRow;
                if (withBlock != null)
                    withBlock.Click -= value1;
                _mnuInsertRow = value;
                withBlock = _mnuInsertRow;
                if (withBlock != null)
                    withBlock.Click += value1;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
        {
            get
            {
                return _mnuDeleteRow;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = mnuDeleteRow_Click;
                var withBlock = _mnuDeleteRow;
                if (withBlock != null)
                    withBlock.Click -= value1;
                _mnuDeleteRow = value;
                withBlock = _mnuDeleteRow;
                if (withBlock != null)
                    withBlock.Click += value1;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
        {
            get
            {
                return _mnuPreview;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = mnuPreview_Click;
                var withBlock = _mnuPreview;
                if (withBlock != null)
                    withBlock.Click -= value1;
                _mnuPreview = value;
                withBlock = _mnuPreview;
                if (withBlock != null)
                    withBlock.Click += value1;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint
        {
            get
            {
                return _mnuPrint;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = mnuPrint_Click;
                var withBlock = _mnuPrint;
                if (withBlock != null)
                    withBlock.Click -= value1;
                _mnuPrint = value;
                withBlock = _mnuPrint;
                if (withBlock != null)
                    withBlock.Click += value1;
            }
        }

        internal virtual System.Windows.Forms.Label Label191
        {
            get
            {
                return _Label191;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label191 = value;
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicDSC
        {
            get
            {
                return _PicDSC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = PicDSC_Click;
                var withBlock = _PicDSC;
                if (withBlock != null)
                    withBlock.Click -= value1;
                _PicDSC = value;
                withBlock = _PicDSC;
                if (withBlock != null)
                    withBlock.Click += value1;
            }
        }

        internal virtual System.Windows.Forms.Label lblDSCUseManual
        {
            get
            {
                return _lblDSCUseManual;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = lblDSCUseManual_Click;
                var withBlock = _lblDSCUseManual;
                if (withBlock != null)
                    withBlock.Click -= value1;
                _lblDSCUseManual = value;
                withBlock = _lblDSCUseManual;
                if (withBlock != null)
                    withBlock.Click += value1;
            }
        }

        internal virtual System.Windows.Forms.Label lblValidation
        {
            get
            {
                return _lblValidation;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = Label613_Click;
                var withBlock = _lblValidation;
                if (withBlock != null)
                    withBlock.Click -= value1;
                _lblValidation = value;
                withBlock = _lblValidation;
                if (withBlock != null)
                    withBlock.Click += value1;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPercntAnyTrade
        {
            get
            {
                return _txtPercntAnyTrade;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPercntAnyTrade = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPercntNatOfTrade
        {
            get
            {
                return _txtPercntNatOfTrade;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPercntNatOfTrade = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label216
        {
            get
            {
                return _Label216;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label216 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label623
        {
            get
            {
                return _Label623;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label623 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC16
        {
            get
            {
                return _sprSchAMTC16;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAMTC16 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC16_Sheet1
        {
            get
            {
                return _sprSchAMTC16_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAMTC16_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label653
        {
            get
            {
                return _Label653;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label653 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSchPTIIncome
        {
            get
            {
                return _txtSchPTIIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSchPTIIncome = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSchPTITDS
        {
            get
            {
                return _txtSchPTITDS;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSchPTITDS = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprPTI
        {
            get
            {
                return _sprPTI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = sprPTI_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprPTI_Change;
                MouseEventHandler value3 = sprPTI_MouseDown;
                var withBlock = _sprPTI;
                if (withBlock != null)
                {
                    withBlock.Advance -= value1;
                    withBlock.Change -= value2;
                    withBlock.MouseDown -= value3;
                }

                _sprPTI = value;
                withBlock = _sprPTI;
                if (withBlock != null)
                {
                    withBlock.Advance += value1;
                    withBlock.Change += value2;
                    withBlock.MouseDown += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprPTI_Sheet1
        {
            get
            {
                return _sprPTI_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprPTI_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label654
        {
            get
            {
                return _Label654;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label654 = value;
            }
        }
    }
}
