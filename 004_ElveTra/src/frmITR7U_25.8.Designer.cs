using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;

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
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchFAF_ComboCloseUp);
                KeyEventHandler value3 = new KeyEventHandler(sprITR2SchFAF_KeyDown);
                KeyEventHandler value4 = new KeyEventHandler(sprITR2SchFAF_KeyUp);
                MouseEventHandler value5 = new MouseEventHandler(sprITR2SchFAF_MouseDown);
                EventHandler value6 = new EventHandler(this.sprSchITR2FAF_Enter);
                EventHandler value7 = new EventHandler(this.sprSchITR2FAF_Leave);
                if (_sprITR2SchFAF != null)
                {
                    _sprITR2SchFAF.Advance -= value1;
                    _sprITR2SchFAF.ComboCloseUp -= value2;
                    _sprITR2SchFAF.KeyDown -= value3;
                    _sprITR2SchFAF.KeyUp -= value4;
                    _sprITR2SchFAF.MouseDown -= value5;
                    _sprITR2SchFAF.Enter -= value6;
                    _sprITR2SchFAF.Leave -= value7;
                }

                _sprITR2SchFAF = value;
                if (_sprITR2SchFAF != null)
                {
                    _sprITR2SchFAF.Advance += value1;
                    _sprITR2SchFAF.ComboCloseUp += value2;
                    _sprITR2SchFAF.KeyDown += value3;
                    _sprITR2SchFAF.KeyUp += value4;
                    _sprITR2SchFAF.MouseDown += value5;
                    _sprITR2SchFAF.Enter += value6;
                    _sprITR2SchFAF.Leave += value7;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;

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

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;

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
                MouseEventHandler value3 = new MouseEventHandler(sprITR2SchFAE_MouseDown);
                EventHandler value4 = new EventHandler(this.sprSchITR2FAE_Enter);
                EventHandler value5 = new EventHandler(this.sprSchITR2FAE_Leave);
                if (_sprITR2SchFAE != null)
                {
                    _sprITR2SchFAE.Advance -= value1;
                    _sprITR2SchFAE.ComboCloseUp -= value2;
                    _sprITR2SchFAE.MouseDown -= value3;
                    _sprITR2SchFAE.Enter -= value4;
                    _sprITR2SchFAE.Leave -= value5;
                }

                _sprITR2SchFAE = value;
                if (_sprITR2SchFAE != null)
                {
                    _sprITR2SchFAE.Advance += value1;
                    _sprITR2SchFAE.ComboCloseUp += value2;
                    _sprITR2SchFAE.MouseDown += value3;
                    _sprITR2SchFAE.Enter += value4;
                    _sprITR2SchFAE.Leave += value5;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;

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

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;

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
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchFAD_ComboCloseUp);
                KeyEventHandler value3 = new KeyEventHandler(sprITR2SchFAD_KeyDown);
                KeyEventHandler value4 = new KeyEventHandler(sprITR2SchFAD_KeyUp);
                MouseEventHandler value5 = new MouseEventHandler(sprITR2SchFAD_MouseDown);
                EventHandler value6 = new EventHandler(this.sprSchITR2FAD_Enter);
                EventHandler value7 = new EventHandler(this.sprSchITR2FAD_Leave);
                if (_sprITR2SchFAD != null)
                {
                    _sprITR2SchFAD.Advance -= value1;
                    _sprITR2SchFAD.ComboCloseUp -= value2;
                    _sprITR2SchFAD.KeyDown -= value3;
                    _sprITR2SchFAD.KeyUp -= value4;
                    _sprITR2SchFAD.MouseDown -= value5;
                    _sprITR2SchFAD.Enter -= value6;
                    _sprITR2SchFAD.Leave -= value7;
                }

                _sprITR2SchFAD = value;
                if (_sprITR2SchFAD != null)
                {
                    _sprITR2SchFAD.Advance += value1;
                    _sprITR2SchFAD.ComboCloseUp += value2;
                    _sprITR2SchFAD.KeyDown += value3;
                    _sprITR2SchFAD.KeyUp += value4;
                    _sprITR2SchFAD.MouseDown += value5;
                    _sprITR2SchFAD.Enter += value6;
                    _sprITR2SchFAD.Leave += value7;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;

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

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;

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
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchFAC_ComboCloseUp);
                KeyEventHandler value3 = new KeyEventHandler(sprITR2SchFAC_KeyDown);
                KeyEventHandler value4 = new KeyEventHandler(sprITR2SchFAC_KeyUp);
                MouseEventHandler value5 = new MouseEventHandler(sprITR2SchFAC_MouseDown);
                EventHandler value6 = new EventHandler(this.sprSchITR2FAC_Enter);
                EventHandler value7 = new EventHandler(this.sprSchITR2FAC_Leave);
                if (_sprITR2SchFAC != null)
                {
                    _sprITR2SchFAC.Advance -= value1;
                    _sprITR2SchFAC.ComboCloseUp -= value2;
                    _sprITR2SchFAC.KeyDown -= value3;
                    _sprITR2SchFAC.KeyUp -= value4;
                    _sprITR2SchFAC.MouseDown -= value5;
                    _sprITR2SchFAC.Enter -= value6;
                    _sprITR2SchFAC.Leave -= value7;
                }

                _sprITR2SchFAC = value;
                if (_sprITR2SchFAC != null)
                {
                    _sprITR2SchFAC.Advance += value1;
                    _sprITR2SchFAC.ComboCloseUp += value2;
                    _sprITR2SchFAC.KeyDown += value3;
                    _sprITR2SchFAC.KeyUp += value4;
                    _sprITR2SchFAC.MouseDown += value5;
                    _sprITR2SchFAC.Enter += value6;
                    _sprITR2SchFAC.Leave += value7;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;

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

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;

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
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchFAB_ComboCloseUp);
                KeyEventHandler value3 = new KeyEventHandler(sprITR2SchFAB_KeyDown);
                KeyEventHandler value4 = new KeyEventHandler(sprITR2SchFAB_KeyUp);
                MouseEventHandler value5 = new MouseEventHandler(sprITR2SchFAB_MouseDown);
                EventHandler value6 = new EventHandler(this.sprSchITR2FAb_Enter);
                EventHandler value7 = new EventHandler(this.sprSchITR2FAb_Leave);
                if (_sprITR2SchFAB != null)
                {
                    _sprITR2SchFAB.Advance -= value1;
                    _sprITR2SchFAB.ComboCloseUp -= value2;
                    _sprITR2SchFAB.KeyDown -= value3;
                    _sprITR2SchFAB.KeyUp -= value4;
                    _sprITR2SchFAB.MouseDown -= value5;
                    _sprITR2SchFAB.Enter -= value6;
                    _sprITR2SchFAB.Leave -= value7;
                }

                _sprITR2SchFAB = value;
                if (_sprITR2SchFAB != null)
                {
                    _sprITR2SchFAB.Advance += value1;
                    _sprITR2SchFAB.ComboCloseUp += value2;
                    _sprITR2SchFAB.KeyDown += value3;
                    _sprITR2SchFAB.KeyUp += value4;
                    _sprITR2SchFAB.MouseDown += value5;
                    _sprITR2SchFAB.Enter += value6;
                    _sprITR2SchFAB.Leave += value7;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;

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

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;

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
                KeyEventHandler value3 = new KeyEventHandler(sprSchITR2FAA_KeyDown);
                KeyEventHandler value4 = new KeyEventHandler(sprSchITR2FAA_KeyUp);
                MouseEventHandler value5 = new MouseEventHandler(sprSchITR2FAA_MouseDown);
                EventHandler value6 = new EventHandler(this.sprSchITR2FAA_Enter);
                EventHandler value7 = new EventHandler(this.sprSchITR2FAA_Leave);
                if (_sprSchITR2FAA != null)
                {
                    _sprSchITR2FAA.Advance -= value1;
                    _sprSchITR2FAA.ComboCloseUp -= value2;
                    _sprSchITR2FAA.KeyDown -= value3;
                    _sprSchITR2FAA.KeyUp -= value4;
                    _sprSchITR2FAA.MouseDown -= value5;
                    _sprSchITR2FAA.Enter -= value6;
                    _sprSchITR2FAA.Leave -= value7;
                }

                _sprSchITR2FAA = value;
                if (_sprSchITR2FAA != null)
                {
                    _sprSchITR2FAA.Advance += value1;
                    _sprSchITR2FAA.ComboCloseUp += value2;
                    _sprSchITR2FAA.KeyDown += value3;
                    _sprSchITR2FAA.KeyUp += value4;
                    _sprSchITR2FAA.MouseDown += value5;
                    _sprSchITR2FAA.Enter += value6;
                    _sprSchITR2FAA.Leave += value7;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;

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

        private System.Windows.Forms.Label _Label625;

        internal virtual System.Windows.Forms.Label Label625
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

        private System.Windows.Forms.Label _Label626;

        internal virtual System.Windows.Forms.Label Label626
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

        private System.Windows.Forms.Label _Label627;

        internal virtual System.Windows.Forms.Label Label627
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

        private System.Windows.Forms.Label _Label628;

        internal virtual System.Windows.Forms.Label Label628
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

        private System.Windows.Forms.Label _Label629;

        internal virtual System.Windows.Forms.Label Label629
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

        private System.Windows.Forms.Label _Label651;

        internal virtual System.Windows.Forms.Label Label651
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

        private System.Windows.Forms.Label _Label652;

        internal virtual System.Windows.Forms.Label Label652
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

        private System.Windows.Forms.ContextMenuStrip _mnuOption;

        internal virtual System.Windows.Forms.ContextMenuStrip mnuOption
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

        private System.Windows.Forms.ToolStripMenuItem _mnuInsertRow;

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuInsertRow
        {
            get
            {
                return _mnuInsertRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(mnuInsertRow_Click);
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click -= value1;
                }

                _mnuInsertRow = value;
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click += value1;
                }
            }
        }

        private System.Windows.Forms.ToolStripMenuItem _mnuDeleteRow;

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
        {
            get
            {
                return _mnuDeleteRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(mnuDeleteRow_Click);
                if (_mnuDeleteRow != null)
                {
                    _mnuDeleteRow.Click -= value1;
                }

                _mnuDeleteRow = value;
                if (_mnuDeleteRow != null)
                {
                    _mnuDeleteRow.Click += value1;
                }
            }
        }

        private System.Windows.Forms.ToolStripMenuItem _mnuPreview;

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
        {
            get
            {
                return _mnuPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(mnuPreview_Click);
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click -= value1;
                }

                _mnuPreview = value;
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click += value1;
                }
            }
        }

        private System.Windows.Forms.ToolStripMenuItem _mnuPrint;

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint
        {
            get
            {
                return _mnuPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(mnuPrint_Click);
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click -= value1;
                }

                _mnuPrint = value;
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click += value1;
                }
            }
        }

        private System.Windows.Forms.Label _Label191;

        internal virtual System.Windows.Forms.Label Label191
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

        private System.Windows.Forms.PictureBox _PicDSC;

        internal virtual System.Windows.Forms.PictureBox PicDSC
        {
            get
            {
                return _PicDSC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(PicDSC_Click);
                if (_PicDSC != null)
                {
                    _PicDSC.Click -= value1;
                }

                _PicDSC = value;
                if (_PicDSC != null)
                {
                    _PicDSC.Click += value1;
                }
            }
        }

        private System.Windows.Forms.Label _lblDSCUseManual;

        internal virtual System.Windows.Forms.Label lblDSCUseManual
        {
            get
            {
                return _lblDSCUseManual;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(lblDSCUseManual_Click);
                if (_lblDSCUseManual != null)
                {
                    _lblDSCUseManual.Click -= value1;
                }

                _lblDSCUseManual = value;
                if (_lblDSCUseManual != null)
                {
                    _lblDSCUseManual.Click += value1;
                }
            }
        }

        private System.Windows.Forms.Label _lblValidation;

        internal virtual System.Windows.Forms.Label lblValidation
        {
            get
            {
                return _lblValidation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(Label613_Click);
                if (_lblValidation != null)
                {
                    _lblValidation.Click -= value1;
                }

                _lblValidation = value;
                if (_lblValidation != null)
                {
                    _lblValidation.Click += value1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtPercntAnyTrade;

        internal virtual System.Windows.Forms.TextBox txtPercntAnyTrade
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

        private System.Windows.Forms.TextBox _txtPercntNatOfTrade;

        internal virtual System.Windows.Forms.TextBox txtPercntNatOfTrade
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

        private System.Windows.Forms.Label _Label216;

        internal virtual System.Windows.Forms.Label Label216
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

        private System.Windows.Forms.Label _Label623;

        internal virtual System.Windows.Forms.Label Label623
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

        private FarPoint.Win.Spread.FpSpread _sprSchAMTC16;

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

        private FarPoint.Win.Spread.SheetView _sprSchAMTC16_Sheet1;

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

        private System.Windows.Forms.Label _Label653;

        internal virtual System.Windows.Forms.Label Label653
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

        private System.Windows.Forms.TextBox _txtSchPTIIncome;

        internal virtual System.Windows.Forms.TextBox txtSchPTIIncome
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

        private System.Windows.Forms.TextBox _txtSchPTITDS;

        internal virtual System.Windows.Forms.TextBox txtSchPTITDS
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

        private FarPoint.Win.Spread.FpSpread _sprPTI;

        internal virtual FarPoint.Win.Spread.FpSpread sprPTI
        {
            get
            {
                return _sprPTI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprPTI_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(sprPTI_Change);
                MouseEventHandler value3 = new MouseEventHandler(sprPTI_MouseDown);
                if (_sprPTI != null)
                {
                    _sprPTI.Advance -= value1;
                    _sprPTI.Change -= value2;
                    _sprPTI.MouseDown -= value3;
                }

                _sprPTI = value;
                if (_sprPTI != null)
                {
                    _sprPTI.Advance += value1;
                    _sprPTI.Change += value2;
                    _sprPTI.MouseDown += value3;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprPTI_Sheet1;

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

        private System.Windows.Forms.Label _Label654;

        internal virtual System.Windows.Forms.Label Label654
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
