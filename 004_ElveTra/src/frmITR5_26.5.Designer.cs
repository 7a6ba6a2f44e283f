using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;


namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {

        private Label _Label103;

        internal virtual Label Label103
        {
            get
            {
                return _Label103;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label103 = value;
            }
        }

        private TextBox _txtUnabsorbedAgriIncome;

        internal virtual TextBox txtUnabsorbedAgriIncome
        {
            get
            {
                return _txtUnabsorbedAgriIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_default = new EventHandler(txtExpenditureIncome_TextChanged);
                if (_txtUnabsorbedAgriIncome != null)
                {
                    _txtUnabsorbedAgriIncome.TextChanged -= value_default;
                }

                _txtUnabsorbedAgriIncome = value;
                if (_txtUnabsorbedAgriIncome != null)
                {
                    _txtUnabsorbedAgriIncome.TextChanged += value_default;
                }
            }
        }

        private Label _Label105;

        internal virtual Label Label105
        {
            get
            {
                return _Label105;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label105 = value;
            }
        }

        private TextBox _txtExpenditureIncome;

        internal virtual TextBox txtExpenditureIncome
        {
            get
            {
                return _txtExpenditureIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_default = new EventHandler(txtExpenditureIncome_TextChanged);
                if (_txtExpenditureIncome != null)
                {
                    _txtExpenditureIncome.TextChanged -= value_default;
                }

                _txtExpenditureIncome = value;
                if (_txtExpenditureIncome != null)
                {
                    _txtExpenditureIncome.TextChanged += value_default;
                }
            }
        }

        private Label _Label122;

        internal virtual Label Label122
        {
            get
            {
                return _Label122;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label122 = value;
            }
        }

        internal virtual Label Label290
        {
            get
            {
                return _Label290;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label290 = value;
            }
        }

        private Label _Label290;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG
        {
            get
            {
                return _sprITR2SchFAG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_default = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAG_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value_default1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchFAG_ComboCloseUp);
                KeyEventHandler value_default2 = new KeyEventHandler(sprITR2SchFAG_KeyDown);
                KeyEventHandler value_default3 = new KeyEventHandler(sprITR2SchFAG_KeyUp);
                MouseEventHandler value_default4 = new MouseEventHandler(sprITR2SchFAG_MouseDown);
                EventHandler value_default5 = new EventHandler(sprITR2SchFAG_Enter);
                EventHandler value_default6 = new EventHandler(sprITR2SchFAG_Leave);
                if (_sprITR2SchFAG != null)
                {
                    _sprITR2SchFAG.Advance -= value_default;
                    _sprITR2SchFAG.ComboCloseUp -= value_default1;
                    _sprITR2SchFAG.KeyDown -= value_default2;
                    _sprITR2SchFAG.KeyUp -= value_default3;
                    _sprITR2SchFAG.MouseDown -= value_default4;
                    _sprITR2SchFAG.Enter -= value_default5;
                    _sprITR2SchFAG.Leave -= value_default6;
                }

                _sprITR2SchFAG = value;
                if (_sprITR2SchFAG != null)
                {
                    _sprITR2SchFAG.Advance += value_default;
                    _sprITR2SchFAG.ComboCloseUp += value_default1;
                    _sprITR2SchFAG.KeyDown += value_default2;
                    _sprITR2SchFAG.KeyUp += value_default3;
                    _sprITR2SchFAG.MouseDown += value_default4;
                    _sprITR2SchFAG.Enter += value_default5;
                    _sprITR2SchFAG.Leave += value_default6;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAG;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1
        {
            get
            {
                return _sprITR2SchFAG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAG_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAG_Sheet1;

        internal virtual Label Label116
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

        private Label _Label116;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
        {
            get
            {
                return _sprITR2SchFAF;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_default = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAF_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value_default1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAF_ComboCloseUp);
                KeyEventHandler value_default2 = new KeyEventHandler(sprITR2SchFAF_KeyDown);
                KeyEventHandler value_default3 = new KeyEventHandler(sprITR2SchFAF_KeyUp);
                MouseEventHandler value_default4 = new MouseEventHandler(sprITR2SchFAF_MouseDown);
                EventHandler value_default5 = new EventHandler(sprITR2SchFAF_Enter);
                EventHandler value_default6 = new EventHandler(sprITR2SchFAF_Leave);
                if (_sprITR2SchFAF != null)
                {
                    _sprITR2SchFAF.Advance -= value_default;
                    _sprITR2SchFAF.ComboCloseUp -= value_default1;
                    _sprITR2SchFAF.KeyDown -= value_default2;
                    _sprITR2SchFAF.KeyUp -= value_default3;
                    _sprITR2SchFAF.MouseDown -= value_default4;
                    _sprITR2SchFAF.Enter -= value_default5;
                    _sprITR2SchFAF.Leave -= value_default6;
                }

                _sprITR2SchFAF = value;
                if (_sprITR2SchFAF != null)
                {
                    _sprITR2SchFAF.Advance += value_default;
                    _sprITR2SchFAF.ComboCloseUp += value_default1;
                    _sprITR2SchFAF.KeyDown += value_default2;
                    _sprITR2SchFAF.KeyUp += value_default3;
                    _sprITR2SchFAF.MouseDown += value_default4;
                    _sprITR2SchFAF.Enter += value_default5;
                    _sprITR2SchFAF.Leave += value_default6;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;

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

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE
        {
            get
            {
                return _sprITR2SchFAE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_default = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAE_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value_default1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAE_ComboCloseUp);
                EventHandler value_default2 = new EventHandler(sprITR2SchFAE_Enter);
                EventHandler value_default3 = new EventHandler(sprITR2SchFAE_Leave);
                MouseEventHandler value_default4 = new MouseEventHandler(sprITR2SchFAE_MouseDown);
                if (_sprITR2SchFAE != null)
                {
                    _sprITR2SchFAE.Advance -= value_default;
                    _sprITR2SchFAE.ComboCloseUp -= value_default1;
                    _sprITR2SchFAE.Enter -= value_default2;
                    _sprITR2SchFAE.Leave -= value_default3;
                    _sprITR2SchFAE.MouseDown -= value_default4;
                }

                _sprITR2SchFAE = value;
                if (_sprITR2SchFAE != null)
                {
                    _sprITR2SchFAE.Advance += value_default;
                    _sprITR2SchFAE.ComboCloseUp += value_default1;
                    _sprITR2SchFAE.Enter += value_default2;
                    _sprITR2SchFAE.Leave += value_default3;
                    _sprITR2SchFAE.MouseDown += value_default4;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;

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

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD
        {
            get
            {
                return _sprITR2SchFAD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_default = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAD_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value_default1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAD_ComboCloseUp);
                KeyEventHandler value_default2 = new KeyEventHandler(sprITR2SchFAD_KeyDown);
                KeyEventHandler value_default3 = new KeyEventHandler(sprITR2SchFAD_KeyUp);
                MouseEventHandler value_default4 = new MouseEventHandler(sprITR2SchFAD_MouseDown);
                EventHandler value_default5 = new EventHandler(sprITR2SchFAD_Enter);
                EventHandler value_default6 = new EventHandler(sprITR2SchFAD_Leave);
                if (_sprITR2SchFAD != null)
                {
                    _sprITR2SchFAD.Advance -= value_default;
                    _sprITR2SchFAD.ComboCloseUp -= value_default1;
                    _sprITR2SchFAD.KeyDown -= value_default2;
                    _sprITR2SchFAD.KeyUp -= value_default3;
                    _sprITR2SchFAD.MouseDown -= value_default4;
                    _sprITR2SchFAD.Enter -= value_default5;
                    _sprITR2SchFAD.Leave -= value_default6;
                }

                _sprITR2SchFAD = value;
                if (_sprITR2SchFAD != null)
                {
                    _sprITR2SchFAD.Advance += value_default;
                    _sprITR2SchFAD.ComboCloseUp += value_default1;
                    _sprITR2SchFAD.KeyDown += value_default2;
                    _sprITR2SchFAD.KeyUp += value_default3;
                    _sprITR2SchFAD.MouseDown += value_default4;
                    _sprITR2SchFAD.Enter += value_default5;
                    _sprITR2SchFAD.Leave += value_default6;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;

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

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
        {
            get
            {
                return _sprITR2SchFAC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_default = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAC_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value_default1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAC_ComboCloseUp);
                KeyEventHandler value_default2 = new KeyEventHandler(sprITR2SchFAC_KeyDown);
                KeyEventHandler value_default3 = new KeyEventHandler(sprITR2SchFAC_KeyUp);
                MouseEventHandler value_default4 = new MouseEventHandler(sprITR2SchFAC_MouseDown);
                EventHandler value_default5 = new EventHandler(sprITR2SchFAC_Enter);
                EventHandler value_default6 = new EventHandler(sprITR2SchFAC_Leave);
                if (_sprITR2SchFAC != null)
                {
                    _sprITR2SchFAC.Advance -= value_default;
                    _sprITR2SchFAC.ComboCloseUp -= value_default1;
                    _sprITR2SchFAC.KeyDown -= value_default2;
                    _sprITR2SchFAC.KeyUp -= value_default3;
                    _sprITR2SchFAC.MouseDown -= value_default4;
                    _sprITR2SchFAC.Enter -= value_default5;
                    _sprITR2SchFAC.Leave -= value_default6;
                }

                _sprITR2SchFAC = value;
                if (_sprITR2SchFAC != null)
                {
                    _sprITR2SchFAC.Advance += value_default;
                    _sprITR2SchFAC.ComboCloseUp += value_default1;
                    _sprITR2SchFAC.KeyDown += value_default2;
                    _sprITR2SchFAC.KeyUp += value_default3;
                    _sprITR2SchFAC.MouseDown += value_default4;
                    _sprITR2SchFAC.Enter += value_default5;
                    _sprITR2SchFAC.Leave += value_default6;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;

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

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
        {
            get
            {
                return _sprITR2SchFAB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_default = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAB_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value_default1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAB_ComboCloseUp);
                KeyEventHandler value_default2 = new KeyEventHandler(sprITR2SchFAB_KeyDown);
                KeyEventHandler value_default3 = new KeyEventHandler(sprITR2SchFAB_KeyUp);
                MouseEventHandler value_default4 = new MouseEventHandler(sprITR2SchFAB_MouseDown);
                EventHandler value_default5 = new EventHandler(sprITR2SchFAB_Enter);
                EventHandler value_default6 = new EventHandler(sprITR2SchFAB_Leave);
                if (_sprITR2SchFAB != null)
                {
                    _sprITR2SchFAB.Advance -= value_default;
                    _sprITR2SchFAB.ComboCloseUp -= value_default1;
                    _sprITR2SchFAB.KeyDown -= value_default2;
                    _sprITR2SchFAB.KeyUp -= value_default3;
                    _sprITR2SchFAB.MouseDown -= value_default4;
                    _sprITR2SchFAB.Enter -= value_default5;
                    _sprITR2SchFAB.Leave -= value_default6;
                }

                _sprITR2SchFAB = value;
                if (_sprITR2SchFAB != null)
                {
                    _sprITR2SchFAB.Advance += value_default;
                    _sprITR2SchFAB.ComboCloseUp += value_default1;
                    _sprITR2SchFAB.KeyDown += value_default2;
                    _sprITR2SchFAB.KeyUp += value_default3;
                    _sprITR2SchFAB.MouseDown += value_default4;
                    _sprITR2SchFAB.Enter += value_default5;
                    _sprITR2SchFAB.Leave += value_default6;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;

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

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
        {
            get
            {
                return _sprSchITR2FAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_default = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchITR2FAA_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler value_default1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAA_ComboCloseUp);
                KeyEventHandler value_default2 = new KeyEventHandler(sprSchITR2FAA_KeyDown);
                KeyEventHandler value_default3 = new KeyEventHandler(sprSchITR2FAA_KeyUp);
                MouseEventHandler value_default4 = new MouseEventHandler(sprSchITR2FAA_MouseDown);
                EventHandler value_default5 = new EventHandler(sprSchITR2FAA_Leave);
                EventHandler value_default6 = new EventHandler(sprSchITR2FAA_Enter);
                if (_sprSchITR2FAA != null)
                {
                    _sprSchITR2FAA.Advance -= value_default;
                    _sprSchITR2FAA.ComboCloseUp -= value_default1;
                    _sprSchITR2FAA.KeyDown -= value_default2;
                    _sprSchITR2FAA.KeyUp -= value_default3;
                    _sprSchITR2FAA.MouseDown -= value_default4;
                    _sprSchITR2FAA.Leave -= value_default5;
                    _sprSchITR2FAA.Enter -= value_default6;
                }

                _sprSchITR2FAA = value;
                if (_sprSchITR2FAA != null)
                {
                    _sprSchITR2FAA.Advance += value_default;
                    _sprSchITR2FAA.ComboCloseUp += value_default1;
                    _sprSchITR2FAA.KeyDown += value_default2;
                    _sprSchITR2FAA.KeyUp += value_default3;
                    _sprSchITR2FAA.MouseDown += value_default4;
                    _sprSchITR2FAA.Leave += value_default5;
                    _sprSchITR2FAA.Enter += value_default6;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;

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

        private FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;

        internal virtual Label Label121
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

        private Label _Label121;

        internal virtual Label Label120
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

        private Label _Label120;

        internal virtual Label Label119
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

        private Label _Label119;

        internal virtual Label Label118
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

        private Label _Label118;

        internal virtual Label Label117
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

        private Label _Label117;

        internal virtual Label Label123
        {
            get
            {
                return _Label123;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label123 = value;
            }
        }

        private Label _Label123;

        internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
        {
            get
            {
                return _sprSetOffCY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler value_default = new MouseEventHandler(sprSetOffCY_MouseDown);
                if (_sprSetOffCY != null)
                {
                    _sprSetOffCY.MouseDown -= value_default;
                }

                _sprSetOffCY = value;
                if (_sprSetOffCY != null)
                {
                    _sprSetOffCY.MouseDown += value_default;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSetOffCY;

        internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
        {
            get
            {
                return _sprSetOffCY_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSetOffCY_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSetOffCY_Sheet1;

        internal virtual FarPoint.Win.Spread.FpSpread sprSetoffBfLosses
        {
            get
            {
                return _sprSetoffBfLosses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value_default = new FarPoint.Win.Spread.ChangeEventHandler(sprSetoffBfLosses_Change);
                MouseEventHandler value_default1 = new MouseEventHandler(sprSetoffBfLosses_MouseDown);
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change -= value_default;
                    _sprSetoffBfLosses.MouseDown -= value_default1;
                }

                _sprSetoffBfLosses = value;
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change += value_default;
                    _sprSetoffBfLosses.MouseDown += value_default1;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSetoffBfLosses;

        internal virtual FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1
        {
            get
            {
                return _sprSetoffBfLosses_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSetoffBfLosses_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSetoffBfLosses_Sheet1;

        internal virtual FarPoint.Win.Spread.FpSpread sprSch10AA
        {
            get
            {
                return _sprSch10AA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_default = new FarPoint.Win.Spread.AdvanceEventHandler(sprSch10AA_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value_default1 = new FarPoint.Win.Spread.ChangeEventHandler(sprSch10AA_Change);
                MouseEventHandler value_default2 = new MouseEventHandler(sprSch10AA_MouseDown);
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Advance -= value_default;
                    _sprSch10AA.Change -= value_default1;
                    _sprSch10AA.MouseDown -= value_default2;
                }

                _sprSch10AA = value;
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Advance += value_default;
                    _sprSch10AA.Change += value_default1;
                    _sprSch10AA.MouseDown += value_default2;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSch10AA;

        internal virtual FarPoint.Win.Spread.SheetView sprSch10AA_Sheet1
        {
            get
            {
                return _sprSch10AA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch10AA_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSch10AA_Sheet1;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchUD
        {
            get
            {
                return _sprSchUD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_default = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchUD_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value_default1 = new FarPoint.Win.Spread.ChangeEventHandler(sprSchUD_Change);
                MouseEventHandler value_default2 = new MouseEventHandler(sprSchUD_MouseDown);
                if (_sprSchUD != null)
                {
                    _sprSchUD.Advance -= value_default;
                    _sprSchUD.Change -= value_default1;
                    _sprSchUD.MouseDown -= value_default2;
                }

                _sprSchUD = value;
                if (_sprSchUD != null)
                {
                    _sprSchUD.Advance += value_default;
                    _sprSchUD.Change += value_default1;
                    _sprSchUD.MouseDown += value_default2;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchUD;
    }
}
