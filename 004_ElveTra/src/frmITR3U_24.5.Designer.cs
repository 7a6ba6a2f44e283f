namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label _Label173;
        internal virtual System.Windows.Forms.Label Label173
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label173;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label173 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage11;

        internal virtual System.Windows.Forms.TabPage TabPage11
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _TabPage11;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage11 = value;
            }

        }
        private System.Windows.Forms.TextBox _txtISchEITotal;

        internal virtual System.Windows.Forms.TextBox txtISchEITotal
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _txtISchEITotal;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtISchEITotal = value;
            }

        }
        private System.Windows.Forms.Label _Label73;

        internal virtual System.Windows.Forms.Label Label73
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label73;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label73 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOtherExemptIncome;

        internal virtual System.Windows.Forms.TextBox txtOtherExemptIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _txtOtherExemptIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtOtherExemptIncome_TextChanged);
                if (_txtOtherExemptIncome != null)
                    _txtOtherExemptIncome.TextChanged -= handler;
                _txtOtherExemptIncome = value;
                if (_txtOtherExemptIncome != null)
                    _txtOtherExemptIncome.TextChanged += handler;
            }
        }

        private System.Windows.Forms.Label _Label72;

        internal virtual System.Windows.Forms.Label Label72
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label72;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label72 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprMinorIncome;

        internal virtual FarPoint.Win.Spread.FpSpread sprMinorIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _sprMinorIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler handler = new FarPoint.Win.Spread.AdvanceEventHandler(sprMinorIncome_Advance);
                System.Windows.Forms.MouseEventHandler handler1 = new System.Windows.Forms.MouseEventHandler(sprMinorIncome_MouseDown);
                if (_sprMinorIncome != null)
                {
                    _sprMinorIncome.Advance -= handler;
                    ((System.Windows.Forms.Control)_sprMinorIncome).MouseDown -= handler1;
                }

                _sprMinorIncome = value;
                if (_sprMinorIncome != null)
                {
                    _sprMinorIncome.Advance += handler;
                    ((System.Windows.Forms.Control)_sprMinorIncome).MouseDown += handler1;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprMinorIncome_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprMinorIncome_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _sprMinorIncome_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprMinorIncome_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label71;

        internal virtual System.Windows.Forms.Label Label71
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label71;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label71 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtInterestExmptIncome;

        internal virtual System.Windows.Forms.TextBox txtInterestExmptIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _txtInterestExmptIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtOtherExemptIncome_TextChanged);
                if (_txtInterestExmptIncome != null)
                    _txtInterestExmptIncome.TextChanged -= handler;
                _txtInterestExmptIncome = value;
                if (_txtInterestExmptIncome != null)
                    _txtInterestExmptIncome.TextChanged += handler;
            }
        }

        private System.Windows.Forms.Label _Label194;

        internal virtual System.Windows.Forms.Label Label194
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label194;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label194 = value;
            }
        }

        private System.Windows.Forms.Label _Label193;

        internal virtual System.Windows.Forms.Label Label193
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label193;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label193 = value;
            }
        }

        private System.Windows.Forms.Label _Label186;

        internal virtual System.Windows.Forms.Label Label186
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label186;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label186 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage12;

        internal virtual System.Windows.Forms.TabPage TabPage12
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _TabPage12;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage12 = value;
            }

        }
        private System.Windows.Forms.TextBox _txtTotalTCS;

        internal virtual System.Windows.Forms.TextBox txtTotalTCS
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _txtTotalTCS;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtTotalTCS_TextChanged);
                if (_txtTotalTCS != null)
                    _txtTotalTCS.TextChanged -= handler;
                _txtTotalTCS = value;
                if (_txtTotalTCS != null)
                    _txtTotalTCS.TextChanged += handler;
            }
        }

        private System.Windows.Forms.Label _Label172;

        internal virtual System.Windows.Forms.Label Label172
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label172;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label172 = value;
            }
        }

        private System.Windows.Forms.Label _Label171;

        internal virtual System.Windows.Forms.Label Label171
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label171;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label171 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalAdvanceTax;

        internal virtual System.Windows.Forms.TextBox txtTotalAdvanceTax
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _txtTotalAdvanceTax;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAdvanceTax = value;
            }
        }

        private System.Windows.Forms.Label _Label109;

        internal virtual System.Windows.Forms.Label Label109
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label109;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label109 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTDS16A;

        internal virtual System.Windows.Forms.TextBox txtTDS16A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _txtTDS16A;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtTotalTDS16_TextChanged);
                if (_txtTDS16A != null)
                    _txtTDS16A.TextChanged -= handler;
                _txtTDS16A = value;
                if (_txtTDS16A != null)
                    _txtTDS16A.TextChanged += handler;
            }
        }

        private System.Windows.Forms.Label _Label196;

        internal virtual System.Windows.Forms.Label Label196
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label196;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label196 = value;
            }
        }

        private System.Windows.Forms.Label _Label76;

        internal virtual System.Windows.Forms.Label Label76
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label76;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label76 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIncChargableSal;

        internal virtual System.Windows.Forms.TextBox txtIncChargableSal
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _txtIncChargableSal;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtIncChargableSal = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprTDS16A;

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _sprTDS16A;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler handler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS16A_Advance);
                System.Windows.Forms.MouseEventHandler handler1 = new System.Windows.Forms.MouseEventHandler(sprTDS16A_MouseDown);
                System.EventHandler handler2 = new System.EventHandler(sprTDS16A_Enter);
                System.EventHandler handler3 = new System.EventHandler(sprTDS16A_Leave);
                FarPoint.Win.Spread.EditorNotifyEventHandler handler4 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS16A_ComboCloseUp);
                FarPoint.Win.Spread.ChangeEventHandler handler5 = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS16A_Change);
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance -= handler;
                    ((System.Windows.Forms.Control)_sprTDS16A).MouseDown -= handler1;
                    ((System.Windows.Forms.Control)_sprTDS16A).Enter -= handler2;
                    ((System.Windows.Forms.Control)_sprTDS16A).Leave -= handler3;
                    _sprTDS16A.ComboCloseUp -= handler4;
                    _sprTDS16A.Change -= handler5;
                }

                _sprTDS16A = value;
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance += handler;
                    ((System.Windows.Forms.Control)_sprTDS16A).MouseDown += handler1;
                    ((System.Windows.Forms.Control)_sprTDS16A).Enter += handler2;
                    ((System.Windows.Forms.Control)_sprTDS16A).Leave += handler3;
                    _sprTDS16A.ComboCloseUp += handler4;
                    _sprTDS16A.Change += handler5;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _sprTDS16A_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16A_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalTDS16;

        internal virtual System.Windows.Forms.TextBox txtTotalTDS16
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _txtTotalTDS16;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtTotalTDS16_TextChanged);
                if (_txtTotalTDS16 != null)
                    _txtTotalTDS16.TextChanged -= handler;
                _txtTotalTDS16 = value;
                if (_txtTotalTDS16 != null)
                    _txtTotalTDS16.TextChanged += handler;
            }
        }

        private System.Windows.Forms.Label _Label75;

        internal virtual System.Windows.Forms.Label Label75
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label75;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label75 = value;
            }
        }

        private System.Windows.Forms.Label _Label195;

        internal virtual System.Windows.Forms.Label Label195
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label195;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label195 = value;
            }
        }

        private System.Windows.Forms.Label _Label74;

        internal virtual System.Windows.Forms.Label Label74
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label74;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label74 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprTDS16;

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _sprTDS16;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler handler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS16_Advance);
                System.Windows.Forms.MouseEventHandler handler1 = new System.Windows.Forms.MouseEventHandler(sprTDS16_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler handler2 = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS16_Change);
                if (_sprTDS16 != null)
                {
                    _sprTDS16.Advance -= handler;
                    ((System.Windows.Forms.Control)_sprTDS16).MouseDown -= handler1;
                    _sprTDS16.Change -= handler2;
                }

                _sprTDS16 = value;
                if (_sprTDS16 != null)
                {
                    _sprTDS16.Advance += handler;
                    ((System.Windows.Forms.Control)_sprTDS16).MouseDown += handler1;
                    _sprTDS16.Change += handler2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTDS16_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _sprTDS16_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprAdvanceTax;

        internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _sprAdvanceTax;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler handler = new FarPoint.Win.Spread.ChangeEventHandler(sprAdvanceTax_Change);
                FarPoint.Win.Spread.AdvanceEventHandler handler1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprAdvanceTax_Advance);
                System.Windows.Forms.MouseEventHandler handler2 = new System.Windows.Forms.MouseEventHandler(sprAdvanceTax_MouseDown);
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Change -= handler;
                    _sprAdvanceTax.Advance -= handler1;
                    ((System.Windows.Forms.Control)_sprAdvanceTax).MouseDown -= handler2;
                }

                _sprAdvanceTax = value;
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Change += handler;
                    _sprAdvanceTax.Advance += handler1;
                    ((System.Windows.Forms.Control)_sprAdvanceTax).MouseDown += handler2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprAdvanceTax_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _sprAdvanceTax_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprAdvanceTax_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage13;

        internal virtual System.Windows.Forms.TabPage TabPage13
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _TabPage13;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage13 = value;
            }

        }
        private System.Windows.Forms.ComboBox _cboTR;

        internal virtual System.Windows.Forms.ComboBox cboTR
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _cboTR;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboTR = value;
            }
        }

        private System.Windows.Forms.Label _Label115;

        internal virtual System.Windows.Forms.Label Label115
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label115;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label115 = value;
            }
        }

        private System.Windows.Forms.Label _Label219;

        internal virtual System.Windows.Forms.Label Label219
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label219;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label219 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalTaxRefund;

        internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _txtTotalTaxRefund;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalTaxRefund = value;
            }
        }

        private System.Windows.Forms.Label _Label221;

        internal virtual System.Windows.Forms.Label Label221
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label221;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label221 = value;
            }
        }

        private System.Windows.Forms.Label _Label218;

        internal virtual System.Windows.Forms.Label Label218
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label218;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label218 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTxReliefUS90A;

        internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _txtTxReliefUS90A;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTxReliefUS90A = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotTaxOnFSI;

        internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _txtTotTaxOnFSI;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotTaxOnFSI = value;
            }
        }

        private System.Windows.Forms.Label _Label114;

        internal virtual System.Windows.Forms.Label Label114
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label114;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label114 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotIncDTANotAppl;

        internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _txtTotIncDTANotAppl;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtTotIncDTANotAppl_TextChanged);
                if (_txtTotIncDTANotAppl != null)
                    _txtTotIncDTANotAppl.TextChanged -= handler;
                _txtTotIncDTANotAppl = value;
                if (_txtTotIncDTANotAppl != null)
                    _txtTotIncDTANotAppl.TextChanged += handler;
            }
        }

        private System.Windows.Forms.Label _Label3;

        internal virtual System.Windows.Forms.Label Label3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label3;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotIncDTAAppl;

        internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _txtTotIncDTAAppl;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = new System.EventHandler(txtTotIncDTAAppl_TextChanged);
                if (_txtTotIncDTAAppl != null)
                    _txtTotIncDTAAppl.TextChanged -= handler;
                _txtTotIncDTAAppl = value;
                if (_txtTotIncDTAAppl != null)
                    _txtTotIncDTAAppl.TextChanged += handler;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprITR2SchdTR;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _sprITR2SchdTR;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler handler = new FarPoint.Win.Spread.ChangeEventHandler(sprITR2SchdTR_Change);
                FarPoint.Win.Spread.AdvanceEventHandler handler1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchdTR_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler handler2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprITR2SchdTR_ComboCloseUp);
                System.Windows.Forms.KeyEventHandler handler3 = new System.Windows.Forms.KeyEventHandler(sprITR2SchdTR_KeyDown);
                System.Windows.Forms.KeyEventHandler handler4 = new System.Windows.Forms.KeyEventHandler(sprITR2SchdTR_KeyUp);
                System.Windows.Forms.MouseEventHandler handler5 = new System.Windows.Forms.MouseEventHandler(sprITR2SchdTR_MouseDown);
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Change -= handler;
                    _sprITR2SchdTR.Advance -= handler1;
                    _sprITR2SchdTR.ComboCloseUp -= handler2;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).KeyDown -= handler3;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).KeyUp -= handler4;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).MouseDown -= handler5;
                }

                _sprITR2SchdTR = value;
                if (_sprITR2SchdTR != null)
                {
                    _sprITR2SchdTR.Change += handler;
                    _sprITR2SchdTR.Advance += handler1;
                    _sprITR2SchdTR.ComboCloseUp += handler2;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).KeyDown += handler3;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).KeyUp += handler4;
                    ((System.Windows.Forms.Control)_sprITR2SchdTR).MouseDown += handler5;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchdTR_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _sprITR2SchdTR_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdTR_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label200;

        internal virtual System.Windows.Forms.Label Label200
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label200;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label200 = value;
            }
        }

        private System.Windows.Forms.Label _Label198;

        internal virtual System.Windows.Forms.Label Label198
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Label198;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label198 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage18;

        internal virtual System.Windows.Forms.TabPage TabPage18
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _TabPage18;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage18 = value;
            }

        }
    }
}
