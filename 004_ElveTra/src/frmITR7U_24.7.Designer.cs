using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {
        [AccessedThroughProperty("sprITR2SchFAF")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;
        [AccessedThroughProperty("sprITR2SchFAF_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;
        [AccessedThroughProperty("sprITR2SchFAE")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;
        [AccessedThroughProperty("sprITR2SchFAE_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;
        [AccessedThroughProperty("sprITR2SchFAD")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;
        [AccessedThroughProperty("sprITR2SchFAD_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;
        [AccessedThroughProperty("sprITR2SchFAC")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;
        [AccessedThroughProperty("sprITR2SchFAC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;
        [AccessedThroughProperty("sprITR2SchFAB")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;
        [AccessedThroughProperty("sprITR2SchFAB_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;
        [AccessedThroughProperty("sprSchITR2FAA")]
        private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;
        [AccessedThroughProperty("sprSchITR2FAA_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;
        [AccessedThroughProperty("Label625")]
        private Label _Label625;
        [AccessedThroughProperty("Label626")]
        private Label _Label626;
        [AccessedThroughProperty("Label627")]
        private Label _Label627;
        [AccessedThroughProperty("Label628")]
        private Label _Label628;
        [AccessedThroughProperty("Label629")]
        private Label _Label629;
        [AccessedThroughProperty("Label651")]
        private Label _Label651;
        [AccessedThroughProperty("Label652")]
        private Label _Label652;
        [AccessedThroughProperty("mnuOption")]
        private ContextMenuStrip _mnuOption;
        [AccessedThroughProperty("mnuInsertRow")]
        private ToolStripMenuItem _mnuInsertRow;
        [AccessedThroughProperty("mnuDeleteRow")]
        private ToolStripMenuItem _mnuDeleteRow;
        [AccessedThroughProperty("mnuPreview")]
        private ToolStripMenuItem _mnuPreview;
        [AccessedThroughProperty("mnuPrint")]
        private ToolStripMenuItem _mnuPrint;
        [AccessedThroughProperty("Label191")]
        private Label _Label191;
        [AccessedThroughProperty("PicDSC")]
        private PictureBox _PicDSC;
        [AccessedThroughProperty("lblDSCUseManual")]
        private Label _lblDSCUseManual;
        [AccessedThroughProperty("lblValidation")]
        private Label _lblValidation;
        [AccessedThroughProperty("txtPercntAnyTrade")]
        private TextBox _txtPercntAnyTrade;
        [AccessedThroughProperty("txtPercntNatOfTrade")]
        private TextBox _txtPercntNatOfTrade;
        [AccessedThroughProperty("Label216")]
        private Label _Label216;
        [AccessedThroughProperty("Label623")]
        private Label _Label623;
        [AccessedThroughProperty("sprSchAMTC16")]
        private FarPoint.Win.Spread.FpSpread _sprSchAMTC16;
        [AccessedThroughProperty("sprSchAMTC16_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSchAMTC16_Sheet1;
        [AccessedThroughProperty("Label653")]
        private Label _Label653;
        [AccessedThroughProperty("txtSchPTIIncome")]
        private TextBox _txtSchPTIIncome;
        [AccessedThroughProperty("txtSchPTITDS")]
        private TextBox _txtSchPTITDS;
        [AccessedThroughProperty("sprPTI")]
        private FarPoint.Win.Spread.FpSpread _sprPTI;
        [AccessedThroughProperty("sprPTI_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprPTI_Sheet1;
        [AccessedThroughProperty("Label654")]
        private Label _Label654;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
        {
            get
            {
                return _sprITR2SchFAF;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAF_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchFAF_ComboCloseUp;
                KeyEventHandler value4 = sprITR2SchFAF_KeyDown;
                KeyEventHandler value5 = sprITR2SchFAF_KeyUp;
                MouseEventHandler value6 = sprITR2SchFAF_MouseDown;
                EventHandler value7 = sprSchITR2FAF_Enter;
                EventHandler value8 = sprSchITR2FAF_Leave;
                FarPoint.Win.Spread.FpSpread spread = _sprITR2SchFAF;
                if ((spread != null))
                {
                    spread.Advance -= value2;
                    spread.ComboCloseUp -= value3;
                    spread.KeyDown -= value4;
                    spread.KeyUp -= value5;
                    spread.MouseDown -= value6;
                    spread.Enter -= value7;
                    spread.Leave -= value8;
                }

                _sprITR2SchFAF = value;
                spread = _sprITR2SchFAF;
                if ((spread != null))
                {
                    spread.Advance += value2;
                    spread.ComboCloseUp += value3;
                    spread.KeyDown += value4;
                    spread.KeyUp += value5;
                    spread.MouseDown += value6;
                    spread.Enter += value7;
                    spread.Leave += value8;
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
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAE_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchFAE_ComboCloseUp;
                MouseEventHandler value4 = sprITR2SchFAE_MouseDown;
                EventHandler value5 = sprSchITR2FAE_Enter;
                EventHandler value6 = sprSchITR2FAE_Leave;
                FarPoint.Win.Spread.FpSpread spread = _sprITR2SchFAE;
                if ((spread != null))
                {
                    spread.Advance -= value2;
                    spread.ComboCloseUp -= value3;
                    spread.MouseDown -= value4;
                    spread.Enter -= value5;
                    spread.Leave -= value6;
                }

                _sprITR2SchFAE = value;
                spread = _sprITR2SchFAE;
                if ((spread != null))
                {
                    spread.Advance += value2;
                    spread.ComboCloseUp += value3;
                    spread.MouseDown += value4;
                    spread.Enter += value5;
                    spread.Leave += value6;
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
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAD_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchFAD_ComboCloseUp;
                KeyEventHandler value4 = sprITR2SchFAD_KeyDown;
                KeyEventHandler value5 = sprITR2SchFAD_KeyUp;
                MouseEventHandler value6 = sprITR2SchFAD_MouseDown;
                EventHandler value7 = sprSchITR2FAD_Enter;
                EventHandler value8 = sprSchITR2FAD_Leave;
                FarPoint.Win.Spread.FpSpread spread = _sprITR2SchFAD;
                if ((spread != null))
                {
                    spread.Advance -= value2;
                    spread.ComboCloseUp -= value3;
                    spread.KeyDown -= value4;
                    spread.KeyUp -= value5;
                    spread.MouseDown -= value6;
                    spread.Enter -= value7;
                    spread.Leave -= value8;
                }

                _sprITR2SchFAD = value;
                spread = _sprITR2SchFAD;
                if ((spread != null))
                {
                    spread.Advance += value2;
                    spread.ComboCloseUp += value3;
                    spread.KeyDown += value4;
                    spread.KeyUp += value5;
                    spread.MouseDown += value6;
                    spread.Enter += value7;
                    spread.Leave += value8;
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
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAC_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchFAC_ComboCloseUp;
                KeyEventHandler value4 = sprITR2SchFAC_KeyDown;
                KeyEventHandler value5 = sprITR2SchFAC_KeyUp;
                MouseEventHandler value6 = sprITR2SchFAC_MouseDown;
                EventHandler value7 = sprSchITR2FAC_Enter;
                EventHandler value8 = sprSchITR2FAC_Leave;
                FarPoint.Win.Spread.FpSpread spread = _sprITR2SchFAC;
                if ((spread != null))
                {
                    spread.Advance -= value2;
                    spread.ComboCloseUp -= value3;
                    spread.KeyDown -= value4;
                    spread.KeyUp -= value5;
                    spread.MouseDown -= value6;
                    spread.Enter -= value7;
                    spread.Leave -= value8;
                }

                _sprITR2SchFAC = value;
                spread = _sprITR2SchFAC;
                if ((spread != null))
                {
                    spread.Advance += value2;
                    spread.ComboCloseUp += value3;
                    spread.KeyDown += value4;
                    spread.KeyUp += value5;
                    spread.MouseDown += value6;
                    spread.Enter += value7;
                    spread.Leave += value8;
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
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAB_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchFAB_ComboCloseUp;
                KeyEventHandler value4 = sprITR2SchFAB_KeyDown;
                KeyEventHandler value5 = sprITR2SchFAB_KeyUp;
                MouseEventHandler value6 = sprITR2SchFAB_MouseDown;
                EventHandler value7 = sprSchITR2FAb_Enter;
                EventHandler value8 = sprSchITR2FAb_Leave;
                FarPoint.Win.Spread.FpSpread spread = _sprITR2SchFAB;
                if ((spread != null))
                {
                    spread.Advance -= value2;
                    spread.ComboCloseUp -= value3;
                    spread.KeyDown -= value4;
                    spread.KeyUp -= value5;
                    spread.MouseDown -= value6;
                    spread.Enter -= value7;
                    spread.Leave -= value8;
                }

                _sprITR2SchFAB = value;
                spread = _sprITR2SchFAB;
                if ((spread != null))
                {
                    spread.Advance += value2;
                    spread.ComboCloseUp += value3;
                    spread.KeyDown += value4;
                    spread.KeyUp += value5;
                    spread.MouseDown += value6;
                    spread.Enter += value7;
                    spread.Leave += value8;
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
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprSchITR2FAA_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprSchITR2FAA_ComboCloseUp;
                KeyEventHandler value4 = sprSchITR2FAA_KeyDown;
                KeyEventHandler value5 = sprSchITR2FAA_KeyUp;
                MouseEventHandler value6 = sprSchITR2FAA_MouseDown;
                EventHandler value7 = sprSchITR2FAA_Enter;
                EventHandler value8 = sprSchITR2FAA_Leave;
                FarPoint.Win.Spread.FpSpread spread = _sprSchITR2FAA;
                if ((spread != null))
                {
                    spread.Advance -= value2;
                    spread.ComboCloseUp -= value3;
                    spread.KeyDown -= value4;
                    spread.KeyUp -= value5;
                    spread.MouseDown -= value6;
                    spread.Enter -= value7;
                    spread.Leave -= value8;
                }

                _sprSchITR2FAA = value;
                spread = _sprSchITR2FAA;
                if ((spread != null))
                {
                    spread.Advance += value2;
                    spread.ComboCloseUp += value3;
                    spread.KeyDown += value4;
                    spread.KeyUp += value5;
                    spread.MouseDown += value6;
                    spread.Enter += value7;
                    spread.Leave += value8;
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

        internal virtual Label Label625
        {
            get
            {
                return _Label625;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label625 = value;
            }
        }

        internal virtual Label Label626
        {
            get
            {
                return _Label626;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label626 = value;
            }
        }

        internal virtual Label Label627
        {
            get
            {
                return _Label627;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label627 = value;
            }
        }

        internal virtual Label Label628
        {
            get
            {
                return _Label628;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label628 = value;
            }
        }

        internal virtual Label Label629
        {
            get
            {
                return _Label629;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label629 = value;
            }
        }

        internal virtual Label Label651
        {
            get
            {
                return _Label651;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label651 = value;
            }
        }

        internal virtual Label Label652
        {
            get
            {
                return _Label652;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label652 = value;
            }
        }

        internal virtual ContextMenuStrip mnuOption
        {
            get
            {
                return _mnuOption;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mnuOption = value;
            }
        }

        internal virtual ToolStripMenuItem mnuInsertRow
        {
            get
            {
                return _mnuInsertRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = mnuInsertRow_Click;
                ToolStripMenuItem menuItem = _mnuInsertRow;
                if ((menuItem != null))
                {
                    menuItem.Click -= value2;
                }

                _mnuInsertRow = value;
                menuItem = _mnuInsertRow;
                if ((menuItem != null))
                {
                    menuItem.Click += value2;
                }
            }
        }

        internal virtual ToolStripMenuItem mnuDeleteRow
        {
            get
            {
                return _mnuDeleteRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = mnuDeleteRow_Click;
                ToolStripMenuItem menuItem = _mnuDeleteRow;
                if ((menuItem != null))
                {
                    menuItem.Click -= value2;
                }

                _mnuDeleteRow = value;
                menuItem = _mnuDeleteRow;
                if ((menuItem != null))
                {
                    menuItem.Click += value2;
                }
            }
        }

        internal virtual ToolStripMenuItem mnuPreview
        {
            get
            {
                return _mnuPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = mnuPreview_Click;
                ToolStripMenuItem menuItem = _mnuPreview;
                if ((menuItem != null))
                {
                    menuItem.Click -= value2;
                }

                _mnuPreview = value;
                menuItem = _mnuPreview;
                if ((menuItem != null))
                {
                    menuItem.Click += value2;
                }
            }
        }

        internal virtual ToolStripMenuItem mnuPrint
        {
            get
            {
                return _mnuPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = mnuPrint_Click;
                ToolStripMenuItem menuItem = _mnuPrint;
                if ((menuItem != null))
                {
                    menuItem.Click -= value2;
                }

                _mnuPrint = value;
                menuItem = _mnuPrint;
                if ((menuItem != null))
                {
                    menuItem.Click += value2;
                }
            }
        }

        internal virtual Label Label191
        {
            get
            {
                return _Label191;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label191 = value;
            }
        }

        internal virtual PictureBox PicDSC
        {
            get
            {
                return _PicDSC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = PicDSC_Click;
                PictureBox box = _PicDSC;
                if ((box != null))
                {
                    box.Click -= value2;
                }

                _PicDSC = value;
                box = _PicDSC;
                if ((box != null))
                {
                    box.Click += value2;
                }
            }
        }

        internal virtual Label lblDSCUseManual
        {
            get
            {
                return _lblDSCUseManual;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = lblDSCUseManual_Click;
                Label label = _lblDSCUseManual;
                if ((label != null))
                {
                    label.Click -= value2;
                }

                _lblDSCUseManual = value;
                label = _lblDSCUseManual;
                if ((label != null))
                {
                    label.Click += value2;
                }
            }
        }

        internal virtual Label lblValidation
        {
            get
            {
                return _lblValidation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = Label613_Click;
                Label label = _lblValidation;
                if ((label != null))
                {
                    label.Click -= value2;
                }

                _lblValidation = value;
                label = _lblValidation;
                if ((label != null))
                {
                    label.Click += value2;
                }
            }
        }

        internal virtual TextBox txtPercntAnyTrade
        {
            get
            {
                return _txtPercntAnyTrade;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPercntAnyTrade = value;
            }
        }

        internal virtual TextBox txtPercntNatOfTrade
        {
            get
            {
                return _txtPercntNatOfTrade;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPercntNatOfTrade = value;
            }
        }

        internal virtual Label Label216
        {
            get
            {
                return _Label216;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label216 = value;
            }
        }

        internal virtual Label Label623
        {
            get
            {
                return _Label623;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAMTC16_Sheet1 = value;
            }
        }

        internal virtual Label Label653
        {
            get
            {
                return _Label653;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label653 = value;
            }
        }

        internal virtual TextBox txtSchPTIIncome
        {
            get
            {
                return _txtSchPTIIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchPTIIncome = value;
            }
        }

        internal virtual TextBox txtSchPTITDS
        {
            get
            {
                return _txtSchPTITDS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprPTI_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprPTI_Change;
                MouseEventHandler value4 = sprPTI_MouseDown;
                FarPoint.Win.Spread.FpSpread spread = _sprPTI;
                if ((spread != null))
                {
                    spread.Advance -= value2;
                    spread.Change -= value3;
                    spread.MouseDown -= value4;
                }

                _sprPTI = value;
                spread = _sprPTI;
                if ((spread != null))
                {
                    spread.Advance += value2;
                    spread.Change += value3;
                    spread.MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprPTI_Sheet1
        {
            get
            {
                return _sprPTI_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprPTI_Sheet1 = value;
            }
        }

        internal virtual Label Label654
        {
            get
            {
                return _Label654;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label654 = value;
            }
        }
    }
}
