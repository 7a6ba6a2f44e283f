using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {

        #region Windows Form Designer generated code

        private FarPoint.Win.Spread.SheetView _sprDeduction35_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1
        {
            get
            {
                return _sprDeduction35_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction35_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprDCG;

        internal virtual FarPoint.Win.Spread.FpSpread sprDCG
        {
            get
            {
                return _sprDCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler withEventsField_sprDCG_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprDCG_Change);
                if (_sprDCG != null)
                {
                    _sprDCG.Change -= withEventsField_sprDCG_Change;
                }

                _sprDCG = value;
                if (_sprDCG != null)
                {
                    _sprDCG.Change += withEventsField_sprDCG_Change;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprDCG_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDCG_Sheet1
        {
            get
            {
                return _sprDCG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDCG_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprDEP;

        internal virtual FarPoint.Win.Spread.FpSpread sprDEP
        {
            get
            {
                return _sprDEP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler withEventsField_sprDEP_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprDEP_Change);
                if (_sprDEP != null)
                {
                    _sprDEP.Change -= withEventsField_sprDEP_Change;
                }

                _sprDEP = value;
                if (_sprDEP != null)
                {
                    _sprDEP.Change += withEventsField_sprDEP_Change;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprDEP_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDEP_Sheet1
        {
            get
            {
                return _sprDEP_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDEP_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtNetAgriIncome;

        internal virtual System.Windows.Forms.TextBox txtNetAgriIncome
        {
            get
            {
                return _txtNetAgriIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler withEventsField_txtGrossAgri_TextChanged = new System.EventHandler(txtGrossAgri_TextChanged);
                System.EventHandler withEventsField_txtNetAgriIncome_TextChanged = new System.EventHandler(txtNetAgriIncome_TextChanged);
                if (_txtNetAgriIncome != null)
                {
                    _txtNetAgriIncome.TextChanged -= withEventsField_txtGrossAgri_TextChanged;
                    _txtNetAgriIncome.TextChanged -= withEventsField_txtNetAgriIncome_TextChanged;
                }

                _txtNetAgriIncome = value;
                if (_txtNetAgriIncome != null)
                {
                    _txtNetAgriIncome.TextChanged += withEventsField_txtGrossAgri_TextChanged;
                    _txtNetAgriIncome.TextChanged += withEventsField_txtNetAgriIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label103;

        internal virtual System.Windows.Forms.Label Label103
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

        private System.Windows.Forms.TextBox _txtUnabsorbedAgriIncome;

        internal virtual System.Windows.Forms.TextBox txtUnabsorbedAgriIncome
        {
            get
            {
                return _txtUnabsorbedAgriIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler withEventsField_txtExpenditureIncome_TextChanged = new System.EventHandler(txtExpenditureIncome_TextChanged);
                if (_txtUnabsorbedAgriIncome != null)
                {
                    _txtUnabsorbedAgriIncome.TextChanged -= withEventsField_txtExpenditureIncome_TextChanged;
                }

                _txtUnabsorbedAgriIncome = value;
                if (_txtUnabsorbedAgriIncome != null)
                {
                    _txtUnabsorbedAgriIncome.TextChanged += withEventsField_txtExpenditureIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label105;

        internal virtual System.Windows.Forms.Label Label105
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

        private System.Windows.Forms.TextBox _txtExpenditureIncome;

        internal virtual System.Windows.Forms.TextBox txtExpenditureIncome
        {
            get
            {
                return _txtExpenditureIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler withEventsField_txtExpenditureIncome_TextChanged = new System.EventHandler(txtExpenditureIncome_TextChanged);
                if (_txtExpenditureIncome != null)
                {
                    _txtExpenditureIncome.TextChanged -= withEventsField_txtExpenditureIncome_TextChanged;
                }

                _txtExpenditureIncome = value;
                if (_txtExpenditureIncome != null)
                {
                    _txtExpenditureIncome.TextChanged += withEventsField_txtExpenditureIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label122;

        internal virtual System.Windows.Forms.Label Label122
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

        private System.Windows.Forms.Label _Label290;

        internal virtual System.Windows.Forms.Label Label290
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

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAG;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG
        {
            get
            {
                return _sprITR2SchFAG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler withEventsField_sprITR2SchFAG_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAG_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler withEventsField_sprITR2SchFAG_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchFAG_ComboCloseUp);
                System.Windows.Forms.KeyEventHandler withEventsField_sprITR2SchFAG_KeyDown = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAG_KeyDown);
                System.Windows.Forms.KeyEventHandler withEventsField_sprITR2SchFAG_KeyUp = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAG_KeyUp);
                System.Windows.Forms.MouseEventHandler withEventsField_sprITR2SchFAG_MouseDown = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAG_MouseDown);
                System.EventHandler withEventsField_sprITR2SchFAG_Enter = new System.EventHandler(sprITR2SchFAG_Enter);
                System.EventHandler withEventsField_sprITR2SchFAG_Leave = new System.EventHandler(sprITR2SchFAG_Leave);
                if (_sprITR2SchFAG != null)
                {
                    _sprITR2SchFAG.Advance -= withEventsField_sprITR2SchFAG_Advance;
                    _sprITR2SchFAG.ComboCloseUp -= withEventsField_sprITR2SchFAG_ComboCloseUp;
                    _sprITR2SchFAG.KeyDown -= withEventsField_sprITR2SchFAG_KeyDown;
                    _sprITR2SchFAG.KeyUp -= withEventsField_sprITR2SchFAG_KeyUp;
                    _sprITR2SchFAG.MouseDown -= withEventsField_sprITR2SchFAG_MouseDown;
                    _sprITR2SchFAG.Enter -= withEventsField_sprITR2SchFAG_Enter;
                    _sprITR2SchFAG.Leave -= withEventsField_sprITR2SchFAG_Leave;
                }

                _sprITR2SchFAG = value;
                if (_sprITR2SchFAG != null)
                {
                    _sprITR2SchFAG.Advance += withEventsField_sprITR2SchFAG_Advance;
                    _sprITR2SchFAG.ComboCloseUp += withEventsField_sprITR2SchFAG_ComboCloseUp;
                    _sprITR2SchFAG.KeyDown += withEventsField_sprITR2SchFAG_KeyDown;
                    _sprITR2SchFAG.KeyUp += withEventsField_sprITR2SchFAG_KeyUp;
                    _sprITR2SchFAG.MouseDown += withEventsField_sprITR2SchFAG_MouseDown;
                    _sprITR2SchFAG.Enter += withEventsField_sprITR2SchFAG_Enter;
                    _sprITR2SchFAG.Leave += withEventsField_sprITR2SchFAG_Leave;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAG_Sheet1;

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

        private System.Windows.Forms.Label _Label116;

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
                FarPoint.Win.Spread.AdvanceEventHandler withEventsField_sprITR2SchFAF_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAF_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler withEventsField_sprITR2SchFAF_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAF_ComboCloseUp);
                System.Windows.Forms.KeyEventHandler withEventsField_sprITR2SchFAF_KeyDown = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAF_KeyDown);
                System.Windows.Forms.KeyEventHandler withEventsField_sprITR2SchFAF_KeyUp = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAF_KeyUp);
                System.Windows.Forms.MouseEventHandler withEventsField_sprITR2SchFAF_MouseDown = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAF_MouseDown);
                System.EventHandler withEventsField_sprITR2SchFAF_Enter = new System.EventHandler(sprITR2SchFAF_Enter);
                System.EventHandler withEventsField_sprITR2SchFAF_Leave = new System.EventHandler(sprITR2SchFAF_Leave);
                if (_sprITR2SchFAF != null)
                {
                    _sprITR2SchFAF.Advance -= withEventsField_sprITR2SchFAF_Advance;
                    _sprITR2SchFAF.ComboCloseUp -= withEventsField_sprITR2SchFAF_ComboCloseUp;
                    _sprITR2SchFAF.KeyDown -= withEventsField_sprITR2SchFAF_KeyDown;
                    _sprITR2SchFAF.KeyUp -= withEventsField_sprITR2SchFAF_KeyUp;
                    _sprITR2SchFAF.MouseDown -= withEventsField_sprITR2SchFAF_MouseDown;
                    _sprITR2SchFAF.Enter -= withEventsField_sprITR2SchFAF_Enter;
                    _sprITR2SchFAF.Leave -= withEventsField_sprITR2SchFAF_Leave;
                }

                _sprITR2SchFAF = value;
                if (_sprITR2SchFAF != null)
                {
                    _sprITR2SchFAF.Advance += withEventsField_sprITR2SchFAF_Advance;
                    _sprITR2SchFAF.ComboCloseUp += withEventsField_sprITR2SchFAF_ComboCloseUp;
                    _sprITR2SchFAF.KeyDown += withEventsField_sprITR2SchFAF_KeyDown;
                    _sprITR2SchFAF.KeyUp += withEventsField_sprITR2SchFAF_KeyUp;
                    _sprITR2SchFAF.MouseDown += withEventsField_sprITR2SchFAF_MouseDown;
                    _sprITR2SchFAF.Enter += withEventsField_sprITR2SchFAF_Enter;
                    _sprITR2SchFAF.Leave += withEventsField_sprITR2SchFAF_Leave;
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
                FarPoint.Win.Spread.AdvanceEventHandler withEventsField_sprITR2SchFAE_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAE_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler withEventsField_sprITR2SchFAE_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAE_ComboCloseUp);
                System.EventHandler withEventsField_sprITR2SchFAE_Enter = new System.EventHandler(sprITR2SchFAE_Enter);
                System.EventHandler withEventsField_sprITR2SchFAE_Leave = new System.EventHandler(sprITR2SchFAE_Leave);
                System.Windows.Forms.MouseEventHandler withEventsField_sprITR2SchFAE_MouseDown = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAE_MouseDown);
                if (_sprITR2SchFAE != null)
                {
                    _sprITR2SchFAE.Advance -= withEventsField_sprITR2SchFAE_Advance;
                    _sprITR2SchFAE.ComboCloseUp -= withEventsField_sprITR2SchFAE_ComboCloseUp;
                    _sprITR2SchFAE.Enter -= withEventsField_sprITR2SchFAE_Enter;
                    _sprITR2SchFAE.Leave -= withEventsField_sprITR2SchFAE_Leave;
                    _sprITR2SchFAE.MouseDown -= withEventsField_sprITR2SchFAE_MouseDown;
                }

                _sprITR2SchFAE = value;
                if (_sprITR2SchFAE != null)
                {
                    _sprITR2SchFAE.Advance += withEventsField_sprITR2SchFAE_Advance;
                    _sprITR2SchFAE.ComboCloseUp += withEventsField_sprITR2SchFAE_ComboCloseUp;
                    _sprITR2SchFAE.Enter += withEventsField_sprITR2SchFAE_Enter;
                    _sprITR2SchFAE.Leave += withEventsField_sprITR2SchFAE_Leave;
                    _sprITR2SchFAE.MouseDown += withEventsField_sprITR2SchFAE_MouseDown;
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
                FarPoint.Win.Spread.AdvanceEventHandler withEventsField_sprITR2SchFAD_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAD_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler withEventsField_sprITR2SchFAD_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAD_ComboCloseUp);
                System.Windows.Forms.KeyEventHandler withEventsField_sprITR2SchFAD_KeyDown = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAD_KeyDown);
                System.Windows.Forms.KeyEventHandler withEventsField_sprITR2SchFAD_KeyUp = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAD_KeyUp);
                System.Windows.Forms.MouseEventHandler withEventsField_sprITR2SchFAD_MouseDown = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAD_MouseDown);
                System.EventHandler withEventsField_sprITR2SchFAD_Enter = new System.EventHandler(sprITR2SchFAD_Enter);
                System.EventHandler withEventsField_sprITR2SchFAD_Leave = new System.EventHandler(sprITR2SchFAD_Leave);
                if (_sprITR2SchFAD != null)
                {
                    _sprITR2SchFAD.Advance -= withEventsField_sprITR2SchFAD_Advance;
                    _sprITR2SchFAD.ComboCloseUp -= withEventsField_sprITR2SchFAD_ComboCloseUp;
                    _sprITR2SchFAD.KeyDown -= withEventsField_sprITR2SchFAD_KeyDown;
                    _sprITR2SchFAD.KeyUp -= withEventsField_sprITR2SchFAD_KeyUp;
                    _sprITR2SchFAD.MouseDown -= withEventsField_sprITR2SchFAD_MouseDown;
                    _sprITR2SchFAD.Enter -= withEventsField_sprITR2SchFAD_Enter;
                    _sprITR2SchFAD.Leave -= withEventsField_sprITR2SchFAD_Leave;
                }

                _sprITR2SchFAD = value;
                if (_sprITR2SchFAD != null)
                {
                    _sprITR2SchFAD.Advance += withEventsField_sprITR2SchFAD_Advance;
                    _sprITR2SchFAD.ComboCloseUp += withEventsField_sprITR2SchFAD_ComboCloseUp;
                    _sprITR2SchFAD.KeyDown += withEventsField_sprITR2SchFAD_KeyDown;
                    _sprITR2SchFAD.KeyUp += withEventsField_sprITR2SchFAD_KeyUp;
                    _sprITR2SchFAD.MouseDown += withEventsField_sprITR2SchFAD_MouseDown;
                    _sprITR2SchFAD.Enter += withEventsField_sprITR2SchFAD_Enter;
                    _sprITR2SchFAD.Leave += withEventsField_sprITR2SchFAD_Leave;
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
                FarPoint.Win.Spread.AdvanceEventHandler withEventsField_sprITR2SchFAC_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAC_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler withEventsField_sprITR2SchFAC_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAC_ComboCloseUp);
                System.Windows.Forms.KeyEventHandler withEventsField_sprITR2SchFAC_KeyDown = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAC_KeyDown);
                System.Windows.Forms.KeyEventHandler withEventsField_sprITR2SchFAC_KeyUp = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAC_KeyUp);
                System.Windows.Forms.MouseEventHandler withEventsField_sprITR2SchFAC_MouseDown = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAC_MouseDown);
                System.EventHandler withEventsField_sprITR2SchFAC_Enter = new System.EventHandler(sprITR2SchFAC_Enter);
                System.EventHandler withEventsField_sprITR2SchFAC_Leave = new System.EventHandler(sprITR2SchFAC_Leave);
                if (_sprITR2SchFAC != null)
                {
                    _sprITR2SchFAC.Advance -= withEventsField_sprITR2SchFAC_Advance;
                    _sprITR2SchFAC.ComboCloseUp -= withEventsField_sprITR2SchFAC_ComboCloseUp;
                    _sprITR2SchFAC.KeyDown -= withEventsField_sprITR2SchFAC_KeyDown;
                    _sprITR2SchFAC.KeyUp -= withEventsField_sprITR2SchFAC_KeyUp;
                    _sprITR2SchFAC.MouseDown -= withEventsField_sprITR2SchFAC_MouseDown;
                    _sprITR2SchFAC.Enter -= withEventsField_sprITR2SchFAC_Enter;
                    _sprITR2SchFAC.Leave -= withEventsField_sprITR2SchFAC_Leave;
                }

                _sprITR2SchFAC = value;
                if (_sprITR2SchFAC != null)
                {
                    _sprITR2SchFAC.Advance += withEventsField_sprITR2SchFAC_Advance;
                    _sprITR2SchFAC.ComboCloseUp += withEventsField_sprITR2SchFAC_ComboCloseUp;
                    _sprITR2SchFAC.KeyDown += withEventsField_sprITR2SchFAC_KeyDown;
                    _sprITR2SchFAC.KeyUp += withEventsField_sprITR2SchFAC_KeyUp;
                    _sprITR2SchFAC.MouseDown += withEventsField_sprITR2SchFAC_MouseDown;
                    _sprITR2SchFAC.Enter += withEventsField_sprITR2SchFAC_Enter;
                    _sprITR2SchFAC.Leave += withEventsField_sprITR2SchFAC_Leave;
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
                FarPoint.Win.Spread.AdvanceEventHandler withEventsField_sprITR2SchFAB_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAB_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler withEventsField_sprITR2SchFAB_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAB_ComboCloseUp);
                System.Windows.Forms.KeyEventHandler withEventsField_sprITR2SchFAB_KeyDown = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAB_KeyDown);
                System.Windows.Forms.KeyEventHandler withEventsField_sprITR2SchFAB_KeyUp = new System.Windows.Forms.KeyEventHandler(sprITR2SchFAB_KeyUp);
                System.Windows.Forms.MouseEventHandler withEventsField_sprITR2SchFAB_MouseDown = new System.Windows.Forms.MouseEventHandler(sprITR2SchFAB_MouseDown);
                System.EventHandler withEventsField_sprITR2SchFAB_Enter = new System.EventHandler(sprITR2SchFAB_Enter);
                System.EventHandler withEventsField_sprITR2SchFAB_Leave = new System.EventHandler(sprITR2SchFAB_Leave);
                if (_sprITR2SchFAB != null)
                {
                    _sprITR2SchFAB.Advance -= withEventsField_sprITR2SchFAB_Advance;
                    _sprITR2SchFAB.ComboCloseUp -= withEventsField_sprITR2SchFAB_ComboCloseUp;
                    _sprITR2SchFAB.KeyDown -= withEventsField_sprITR2SchFAB_KeyDown;
                    _sprITR2SchFAB.KeyUp -= withEventsField_sprITR2SchFAB_KeyUp;
                    _sprITR2SchFAB.MouseDown -= withEventsField_sprITR2SchFAB_MouseDown;
                    _sprITR2SchFAB.Enter -= withEventsField_sprITR2SchFAB_Enter;
                    _sprITR2SchFAB.Leave -= withEventsField_sprITR2SchFAB_Leave;
                }

                _sprITR2SchFAB = value;
                if (_sprITR2SchFAB != null)
                {
                    _sprITR2SchFAB.Advance += withEventsField_sprITR2SchFAB_Advance;
                    _sprITR2SchFAB.ComboCloseUp += withEventsField_sprITR2SchFAB_ComboCloseUp;
                    _sprITR2SchFAB.KeyDown += withEventsField_sprITR2SchFAB_KeyDown;
                    _sprITR2SchFAB.KeyUp += withEventsField_sprITR2SchFAB_KeyUp;
                    _sprITR2SchFAB.MouseDown += withEventsField_sprITR2SchFAB_MouseDown;
                    _sprITR2SchFAB.Enter += withEventsField_sprITR2SchFAB_Enter;
                    _sprITR2SchFAB.Leave += withEventsField_sprITR2SchFAB_Leave;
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
                FarPoint.Win.Spread.AdvanceEventHandler withEventsField_sprSchITR2FAA_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchITR2FAA_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler withEventsField_sprSchITR2FAA_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAA_ComboCloseUp);
                System.Windows.Forms.KeyEventHandler withEventsField_sprSchITR2FAA_KeyDown = new System.Windows.Forms.KeyEventHandler(sprSchITR2FAA_KeyDown);
                System.Windows.Forms.KeyEventHandler withEventsField_sprSchITR2FAA_KeyUp = new System.Windows.Forms.KeyEventHandler(sprSchITR2FAA_KeyUp);
                System.Windows.Forms.MouseEventHandler withEventsField_sprSchITR2FAA_MouseDown = new System.Windows.Forms.MouseEventHandler(sprSchITR2FAA_MouseDown);
                System.EventHandler withEventsField_sprSchITR2FAA_Leave = new System.EventHandler(sprSchITR2FAA_Leave);
                System.EventHandler withEventsField_sprSchITR2FAA_Enter = new System.EventHandler(sprSchITR2FAA_Enter);
                if (_sprSchITR2FAA != null)
                {
                    _sprSchITR2FAA.Advance -= withEventsField_sprSchITR2FAA_Advance;
                    _sprSchITR2FAA.ComboCloseUp -= withEventsField_sprSchITR2FAA_ComboCloseUp;
                    _sprSchITR2FAA.KeyDown -= withEventsField_sprSchITR2FAA_KeyDown;
                    _sprSchITR2FAA.KeyUp -= withEventsField_sprSchITR2FAA_KeyUp;
                    _sprSchITR2FAA.MouseDown -= withEventsField_sprSchITR2FAA_MouseDown;
                    _sprSchITR2FAA.Leave -= withEventsField_sprSchITR2FAA_Leave;
                    _sprSchITR2FAA.Enter -= withEventsField_sprSchITR2FAA_Enter;
                }

                _sprSchITR2FAA = value;
                if (_sprSchITR2FAA != null)
                {
                    _sprSchITR2FAA.Advance += withEventsField_sprSchITR2FAA_Advance;
                    _sprSchITR2FAA.ComboCloseUp += withEventsField_sprSchITR2FAA_ComboCloseUp;
                    _sprSchITR2FAA.KeyDown += withEventsField_sprSchITR2FAA_KeyDown;
                    _sprSchITR2FAA.KeyUp += withEventsField_sprSchITR2FAA_KeyUp;
                    _sprSchITR2FAA.MouseDown += withEventsField_sprSchITR2FAA_MouseDown;
                    _sprSchITR2FAA.Leave += withEventsField_sprSchITR2FAA_Leave;
                    _sprSchITR2FAA.Enter += withEventsField_sprSchITR2FAA_Enter;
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

        private System.Windows.Forms.Label _Label121;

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

        private System.Windows.Forms.Label _Label120;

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

        private System.Windows.Forms.Label _Label119;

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

        private System.Windows.Forms.Label _Label118;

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

        private System.Windows.Forms.Label _Label117;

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

        private System.Windows.Forms.Label _Label123;

        internal virtual System.Windows.Forms.Label Label123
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

        private FarPoint.Win.Spread.FpSpread _sprSetOffCY;

        internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
        {
            get
            {
                return _sprSetOffCY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler withEventsField_sprSetOffCY_MouseDown = new System.Windows.Forms.MouseEventHandler(sprSetOffCY_MouseDown);
                if (_sprSetOffCY != null)
                {
                    _sprSetOffCY.MouseDown -= withEventsField_sprSetOffCY_MouseDown;
                }

                _sprSetOffCY = value;
                if (_sprSetOffCY != null)
                {
                    _sprSetOffCY.MouseDown += withEventsField_sprSetOffCY_MouseDown;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSetOffCY_Sheet1;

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
        #endregion
    }
}
