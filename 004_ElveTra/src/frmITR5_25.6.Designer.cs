namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {

        internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprDeduction35_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction35_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDCG
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprDCG;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler eventHandler = sprDCG_Change;
                if (_sprDCG is not null)
                {
                    _sprDCG.Change -= eventHandler;
                }

                _sprDCG = value;
                if (_sprDCG is not null)
                {
                    _sprDCG.Change += eventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDCG_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprDCG_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDCG_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDEP
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprDEP;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler eventHandler = sprDEP_Change;
                if (_sprDEP is not null)
                {
                    _sprDEP.Change -= eventHandler;
                }

                _sprDEP = value;
                if (_sprDEP is not null)
                {
                    _sprDEP.Change += eventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDEP_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprDEP_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDEP_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNetAgriIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtNetAgriIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtGrossAgri_TextChanged;
                System.EventHandler eventHandler1 = txtNetAgriIncome_TextChanged;
                if (_txtNetAgriIncome is not null)
                {
                    _txtNetAgriIncome.TextChanged -= eventHandler;
                    _txtNetAgriIncome.TextChanged -= eventHandler1;
                }

                _txtNetAgriIncome = value;
                if (_txtNetAgriIncome is not null)
                {
                    _txtNetAgriIncome.TextChanged += eventHandler;
                    _txtNetAgriIncome.TextChanged += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label103
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label103;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label103 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtUnabsorbedAgriIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtUnabsorbedAgriIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtExpenditureIncome_TextChanged;
                if (_txtUnabsorbedAgriIncome is not null)
                {
                    _txtUnabsorbedAgriIncome.TextChanged -= eventHandler;
                }

                _txtUnabsorbedAgriIncome = value;
                if (_txtUnabsorbedAgriIncome is not null)
                {
                    _txtUnabsorbedAgriIncome.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label105
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label105;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label105 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtExpenditureIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtExpenditureIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventHandler = txtExpenditureIncome_TextChanged;
                if (_txtExpenditureIncome is not null)
                {
                    _txtExpenditureIncome.TextChanged -= eventHandler;
                }

                _txtExpenditureIncome = value;
                if (_txtExpenditureIncome is not null)
                {
                    _txtExpenditureIncome.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label122
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label122;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label122 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label290
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label290;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label290 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITR2SchFAG;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprITR2SchFAG_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprITR2SchFAG_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler keyEventHandler = sprITR2SchFAG_KeyDown;
                System.Windows.Forms.KeyEventHandler keyEventHandler1 = sprITR2SchFAG_KeyUp;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprITR2SchFAG_MouseDown;
                System.EventHandler eventHandler = sprITR2SchFAG_Enter;
                System.EventHandler eventHandler1 = sprITR2SchFAG_Leave;
                if (_sprITR2SchFAG is not null)
                {
                    _sprITR2SchFAG.Advance -= advanceEventHandler;
                    _sprITR2SchFAG.ComboCloseUp -= editorNotifyEventHandler;
                    _sprITR2SchFAG.KeyDown -= keyEventHandler;
                    _sprITR2SchFAG.KeyUp -= keyEventHandler1;
                    _sprITR2SchFAG.MouseDown -= mouseEventHandler;
                    _sprITR2SchFAG.Enter -= eventHandler;
                    _sprITR2SchFAG.Leave -= eventHandler1;
                }

                _sprITR2SchFAG = value;
                if (_sprITR2SchFAG is not null)
                {
                    _sprITR2SchFAG.Advance += advanceEventHandler;
                    _sprITR2SchFAG.ComboCloseUp += editorNotifyEventHandler;
                    _sprITR2SchFAG.KeyDown += keyEventHandler;
                    _sprITR2SchFAG.KeyUp += keyEventHandler1;
                    _sprITR2SchFAG.MouseDown += mouseEventHandler;
                    _sprITR2SchFAG.Enter += eventHandler;
                    _sprITR2SchFAG.Leave += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITR2SchFAG_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAG_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label116
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label116;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label116 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITR2SchFAF;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprITR2SchFAF_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSchITR2FAF_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler keyEventHandler = sprITR2SchFAF_KeyDown;
                System.Windows.Forms.KeyEventHandler keyEventHandler1 = sprITR2SchFAF_KeyUp;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprITR2SchFAF_MouseDown;
                System.EventHandler eventHandler = sprITR2SchFAF_Enter;
                System.EventHandler eventHandler1 = sprITR2SchFAF_Leave;
                if (_sprITR2SchFAF is not null)
                {
                    _sprITR2SchFAF.Advance -= advanceEventHandler;
                    _sprITR2SchFAF.ComboCloseUp -= editorNotifyEventHandler;
                    _sprITR2SchFAF.KeyDown -= keyEventHandler;
                    _sprITR2SchFAF.KeyUp -= keyEventHandler1;
                    _sprITR2SchFAF.MouseDown -= mouseEventHandler;
                    _sprITR2SchFAF.Enter -= eventHandler;
                    _sprITR2SchFAF.Leave -= eventHandler1;
                }

                _sprITR2SchFAF = value;
                if (_sprITR2SchFAF is not null)
                {
                    _sprITR2SchFAF.Advance += advanceEventHandler;
                    _sprITR2SchFAF.ComboCloseUp += editorNotifyEventHandler;
                    _sprITR2SchFAF.KeyDown += keyEventHandler;
                    _sprITR2SchFAF.KeyUp += keyEventHandler1;
                    _sprITR2SchFAF.MouseDown += mouseEventHandler;
                    _sprITR2SchFAF.Enter += eventHandler;
                    _sprITR2SchFAF.Leave += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITR2SchFAF_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAF_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITR2SchFAE;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprITR2SchFAE_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSchITR2FAE_ComboCloseUp;
                System.EventHandler eventHandler = sprITR2SchFAE_Enter;
                System.EventHandler eventHandler1 = sprITR2SchFAE_Leave;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprITR2SchFAE_MouseDown;
                if (_sprITR2SchFAE is not null)
                {
                    _sprITR2SchFAE.Advance -= advanceEventHandler;
                    _sprITR2SchFAE.ComboCloseUp -= editorNotifyEventHandler;
                    _sprITR2SchFAE.Enter -= eventHandler;
                    _sprITR2SchFAE.Leave -= eventHandler1;
                    _sprITR2SchFAE.MouseDown -= mouseEventHandler;
                }

                _sprITR2SchFAE = value;
                if (_sprITR2SchFAE is not null)
                {
                    _sprITR2SchFAE.Advance += advanceEventHandler;
                    _sprITR2SchFAE.ComboCloseUp += editorNotifyEventHandler;
                    _sprITR2SchFAE.Enter += eventHandler;
                    _sprITR2SchFAE.Leave += eventHandler1;
                    _sprITR2SchFAE.MouseDown += mouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITR2SchFAE_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAE_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITR2SchFAD;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprITR2SchFAD_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSchITR2FAD_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler keyEventHandler = sprITR2SchFAD_KeyDown;
                System.Windows.Forms.KeyEventHandler keyEventHandler1 = sprITR2SchFAD_KeyUp;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprITR2SchFAD_MouseDown;
                System.EventHandler eventHandler = sprITR2SchFAD_Enter;
                System.EventHandler eventHandler1 = sprITR2SchFAD_Leave;
                if (_sprITR2SchFAD is not null)
                {
                    _sprITR2SchFAD.Advance -= advanceEventHandler;
                    _sprITR2SchFAD.ComboCloseUp -= editorNotifyEventHandler;
                    _sprITR2SchFAD.KeyDown -= keyEventHandler;
                    _sprITR2SchFAD.KeyUp -= keyEventHandler1;
                    _sprITR2SchFAD.MouseDown -= mouseEventHandler;
                    _sprITR2SchFAD.Enter -= eventHandler;
                    _sprITR2SchFAD.Leave -= eventHandler1;
                }

                _sprITR2SchFAD = value;
                if (_sprITR2SchFAD is not null)
                {
                    _sprITR2SchFAD.Advance += advanceEventHandler;
                    _sprITR2SchFAD.ComboCloseUp += editorNotifyEventHandler;
                    _sprITR2SchFAD.KeyDown += keyEventHandler;
                    _sprITR2SchFAD.KeyUp += keyEventHandler1;
                    _sprITR2SchFAD.MouseDown += mouseEventHandler;
                    _sprITR2SchFAD.Enter += eventHandler;
                    _sprITR2SchFAD.Leave += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITR2SchFAD_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAD_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITR2SchFAC;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprITR2SchFAC_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSchITR2FAC_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler keyEventHandler = sprITR2SchFAC_KeyDown;
                System.Windows.Forms.KeyEventHandler keyEventHandler1 = sprITR2SchFAC_KeyUp;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprITR2SchFAC_MouseDown;
                System.EventHandler eventHandler = sprITR2SchFAC_Enter;
                System.EventHandler eventHandler1 = sprITR2SchFAC_Leave;
                if (_sprITR2SchFAC is not null)
                {
                    _sprITR2SchFAC.Advance -= advanceEventHandler;
                    _sprITR2SchFAC.ComboCloseUp -= editorNotifyEventHandler;
                    _sprITR2SchFAC.KeyDown -= keyEventHandler;
                    _sprITR2SchFAC.KeyUp -= keyEventHandler1;
                    _sprITR2SchFAC.MouseDown -= mouseEventHandler;
                    _sprITR2SchFAC.Enter -= eventHandler;
                    _sprITR2SchFAC.Leave -= eventHandler1;
                }

                _sprITR2SchFAC = value;
                if (_sprITR2SchFAC is not null)
                {
                    _sprITR2SchFAC.Advance += advanceEventHandler;
                    _sprITR2SchFAC.ComboCloseUp += editorNotifyEventHandler;
                    _sprITR2SchFAC.KeyDown += keyEventHandler;
                    _sprITR2SchFAC.KeyUp += keyEventHandler1;
                    _sprITR2SchFAC.MouseDown += mouseEventHandler;
                    _sprITR2SchFAC.Enter += eventHandler;
                    _sprITR2SchFAC.Leave += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITR2SchFAC_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAC_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITR2SchFAB;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprITR2SchFAB_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSchITR2FAB_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler keyEventHandler = sprITR2SchFAB_KeyDown;
                System.Windows.Forms.KeyEventHandler keyEventHandler1 = sprITR2SchFAB_KeyUp;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprITR2SchFAB_MouseDown;
                System.EventHandler eventHandler = sprITR2SchFAB_Enter;
                System.EventHandler eventHandler1 = sprITR2SchFAB_Leave;
                if (_sprITR2SchFAB is not null)
                {
                    _sprITR2SchFAB.Advance -= advanceEventHandler;
                    _sprITR2SchFAB.ComboCloseUp -= editorNotifyEventHandler;
                    _sprITR2SchFAB.KeyDown -= keyEventHandler;
                    _sprITR2SchFAB.KeyUp -= keyEventHandler1;
                    _sprITR2SchFAB.MouseDown -= mouseEventHandler;
                    _sprITR2SchFAB.Enter -= eventHandler;
                    _sprITR2SchFAB.Leave -= eventHandler1;
                }

                _sprITR2SchFAB = value;
                if (_sprITR2SchFAB is not null)
                {
                    _sprITR2SchFAB.Advance += advanceEventHandler;
                    _sprITR2SchFAB.ComboCloseUp += editorNotifyEventHandler;
                    _sprITR2SchFAB.KeyDown += keyEventHandler;
                    _sprITR2SchFAB.KeyUp += keyEventHandler1;
                    _sprITR2SchFAB.MouseDown += mouseEventHandler;
                    _sprITR2SchFAB.Enter += eventHandler;
                    _sprITR2SchFAB.Leave += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITR2SchFAB_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAB_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchITR2FAA;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprSchITR2FAA_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSchITR2FAA_ComboCloseUp;
                System.Windows.Forms.KeyEventHandler keyEventHandler = sprSchITR2FAA_KeyDown;
                System.Windows.Forms.KeyEventHandler keyEventHandler1 = sprSchITR2FAA_KeyUp;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprSchITR2FAA_MouseDown;
                System.EventHandler eventHandler = sprSchITR2FAA_Leave;
                System.EventHandler eventHandler1 = sprSchITR2FAA_Enter;
                if (_sprSchITR2FAA is not null)
                {
                    _sprSchITR2FAA.Advance -= advanceEventHandler;
                    _sprSchITR2FAA.ComboCloseUp -= editorNotifyEventHandler;
                    _sprSchITR2FAA.KeyDown -= keyEventHandler;
                    _sprSchITR2FAA.KeyUp -= keyEventHandler1;
                    _sprSchITR2FAA.MouseDown -= mouseEventHandler;
                    _sprSchITR2FAA.Leave -= eventHandler;
                    _sprSchITR2FAA.Enter -= eventHandler1;
                }

                _sprSchITR2FAA = value;
                if (_sprSchITR2FAA is not null)
                {
                    _sprSchITR2FAA.Advance += advanceEventHandler;
                    _sprSchITR2FAA.ComboCloseUp += editorNotifyEventHandler;
                    _sprSchITR2FAA.KeyDown += keyEventHandler;
                    _sprSchITR2FAA.KeyUp += keyEventHandler1;
                    _sprSchITR2FAA.MouseDown += mouseEventHandler;
                    _sprSchITR2FAA.Leave += eventHandler;
                    _sprSchITR2FAA.Enter += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchITR2FAA_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FAA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label121
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label121;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label121 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label120
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label120;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label120 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label119
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label119;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label119 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label118
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label118;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label118 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label117
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label117;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label117 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label123
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label123;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label123 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSetOffCY;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprSetOffCY_MouseDown;
                if (_sprSetOffCY is not null)
                {
                    _sprSetOffCY.MouseDown -= mouseEventHandler;
                }

                _sprSetOffCY = value;
                if (_sprSetOffCY is not null)
                {
                    _sprSetOffCY.MouseDown += mouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSetOffCY_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSetOffCY_Sheet1 = value;
            }
        }
    }
}
