namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtSTCGNotChargeableToTaxDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSTCGNotChargeableToTaxDTAA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGNotChargeableToTaxDTAA = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label315
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label315;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label315 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label316
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label316;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label316 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCGSpecialRateIndiaDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLTCGSpecialRateIndiaDTAA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler evt = new System.EventHandler(txtLTCGSpecialRateIndiaDTAA_TextChanged);
                var _with22 = _txtLTCGSpecialRateIndiaDTAA;
                if (_with22 != null)
                {
                    _with22.TextChanged -= evt;
                }

                _txtLTCGSpecialRateIndiaDTAA = value;
                _with22 = _txtLTCGSpecialRateIndiaDTAA;
                if (_with22 != null)
                {
                    _with22.TextChanged += evt;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label317
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label317;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label317 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCGNotChargeableTaxDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLTCGNotChargeableTaxDTAA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGNotChargeableTaxDTAA = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label318
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label318;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label318 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalLTCGDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalLTCGDTAA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalLTCGDTAA = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label319
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label319;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label319 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label320
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label320;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label320 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label143
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label143;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label143 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalDeduction54;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler evt = new System.EventHandler(txtTotalDeduction54_TextChanged);
                var _with23 = _txtTotalDeduction54;
                if (_with23 != null)
                {
                    _with23.TextChanged -= evt;
                }

                _txtTotalDeduction54 = value;
                _with23 = _txtTotalDeduction54;
                if (_with23 != null)
                {
                    _with23.TextChanged += evt;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprCGDeduction54_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprCGDeduction54_Change;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprCGDeduction54_MouseDown;
                System.EventHandler EnterEventHandler = sprCGDeduction54_Enter;
                System.EventHandler LeaveEventHandler = sprCGDeduction54_Leave;
                var _with24 = _sprCGDeduction54;
                if (_with24 != null)
                {
                    _with24.Advance -= AdvanceEventHandler;
                    _with24.Change -= ChangeEventHandler;
                    _with24.MouseDown -= MouseEventHandler;
                    _with24.Enter -= EnterEventHandler;
                    _with24.Leave -= LeaveEventHandler;
                }

                _sprCGDeduction54 = value;
                _with24 = _sprCGDeduction54;
                if (_with24 != null)
                {
                    _with24.Advance += AdvanceEventHandler;
                    _with24.Change += ChangeEventHandler;
                    _with24.MouseDown += MouseEventHandler;
                    _with24.Enter += EnterEventHandler;
                    _with24.Leave += LeaveEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label322
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label322;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label322 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54B
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalDeduction54B;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler evt = new System.EventHandler(txtTotalDeduction54_TextChanged);
                var _with25 = _txtTotalDeduction54B;
                if (_with25 != null)
                {
                    _with25.TextChanged -= evt;
                }

                _txtTotalDeduction54B = value;
                _with25 = _txtTotalDeduction54B;
                if (_with25 != null)
                {
                    _with25.TextChanged += evt;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54B
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54B;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprCGDeduction54B_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprCGDeduction54B_Change;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprCGDeduction54B_MouseDown;
                System.EventHandler EnterEventHandler = sprCGDeduction54B_Enter;
                System.EventHandler LeaveEventHandler = sprCGDeduction54B_Leave;
                var _with26 = _sprCGDeduction54B;
                if (_with26 != null)
                {
                    _with26.Advance -= AdvanceEventHandler;
                    _with26.Change -= ChangeEventHandler;
                    _with26.MouseDown -= MouseEventHandler;
                    _with26.Enter -= EnterEventHandler;
                    _with26.Leave -= LeaveEventHandler;
                }

                _sprCGDeduction54B = value;
                _with26 = _sprCGDeduction54B;
                if (_with26 != null)
                {
                    _with26.Advance += AdvanceEventHandler;
                    _with26.Change += ChangeEventHandler;
                    _with26.MouseDown += MouseEventHandler;
                    _with26.Enter += EnterEventHandler;
                    _with26.Leave += LeaveEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54B_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54B_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54B_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label324
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label324;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label324 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54D
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54D;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprCGDeduction54D_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprCGDeduction54D_Change;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprCGDeduction54D_MouseDown;
                System.EventHandler EnterEventHandler = sprCGDeduction54D_Enter;
                System.EventHandler LeaveEventHandler = sprCGDeduction54D_Leave;
                var _with27 = _sprCGDeduction54D;
                if (_with27 != null)
                {
                    _with27.Advance -= AdvanceEventHandler;
                    _with27.Change -= ChangeEventHandler;
                    _with27.MouseDown -= MouseEventHandler;
                    _with27.Enter -= EnterEventHandler;
                    _with27.Leave -= LeaveEventHandler;
                }

                _sprCGDeduction54D = value;
                _with27 = _sprCGDeduction54D;
                if (_with27 != null)
                {
                    _with27.Advance += AdvanceEventHandler;
                    _with27.Change += ChangeEventHandler;
                    _with27.MouseDown += MouseEventHandler;
                    _with27.Enter += EnterEventHandler;
                    _with27.Leave += LeaveEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54D_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54D_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54D_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label326
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label326;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label326 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54D
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalDeduction54D;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler evt = new System.EventHandler(txtTotalDeduction54_TextChanged);
                var _with28 = _txtTotalDeduction54D;
                if (_with28 != null)
                {
                    _with28.TextChanged -= evt;
                }

                _txtTotalDeduction54D = value;
                _with28 = _txtTotalDeduction54D;
                if (_with28 != null)
                {
                    _with28.TextChanged += evt;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54EC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalDeduction54EC;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler evt = new System.EventHandler(txtTotalDeduction54_TextChanged);
                var _with29 = _txtTotalDeduction54EC;
                if (_with29 != null)
                {
                    _with29.TextChanged -= evt;
                }

                _txtTotalDeduction54EC = value;
                _with29 = _txtTotalDeduction54EC;
                if (_with29 != null)
                {
                    _with29.TextChanged += evt;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54EC;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprCGDeduction54EC_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprCGDeduction54EC_Change;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprCGDeduction54EC_MouseDown;
                System.EventHandler EnterEventHandler = sprCGDeduction54EC_Enter;
                System.EventHandler LeaveEventHandler = sprCGDeduction54EC_Leave;
                var _with30 = _sprCGDeduction54EC;
                if (_with30 != null)
                {
                    _with30.Advance -= AdvanceEventHandler;
                    _with30.Change -= ChangeEventHandler;
                    _with30.MouseDown -= MouseEventHandler;
                    _with30.Enter -= EnterEventHandler;
                    _with30.Leave -= LeaveEventHandler;
                }

                _sprCGDeduction54EC = value;
                _with30 = _sprCGDeduction54EC;
                if (_with30 != null)
                {
                    _with30.Advance += AdvanceEventHandler;
                    _with30.Change += ChangeEventHandler;
                    _with30.MouseDown += MouseEventHandler;
                    _with30.Enter += EnterEventHandler;
                    _with30.Leave += LeaveEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54EC_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54EC_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label330
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label330;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label330 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54F
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalDeduction54F;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler evt = new System.EventHandler(txtTotalDeduction54_TextChanged);
                var _with31 = _txtTotalDeduction54F;
                if (_with31 != null)
                {
                    _with31.TextChanged -= evt;
                }

                _txtTotalDeduction54F = value;
                _with31 = _txtTotalDeduction54F;
                if (_with31 != null)
                {
                    _with31.TextChanged += evt;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54F
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54F;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprCGDeduction54F_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprCGDeduction54F_Change;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprCGDeduction54F_MouseDown;
                System.EventHandler EnterEventHandler = sprCGDeduction54F_Enter;
                System.EventHandler LeaveEventHandler = sprCGDeduction54F_Leave;
                var _with32 = _sprCGDeduction54F;
                if (_with32 != null)
                {
                    _with32.Advance -= AdvanceEventHandler;
                    _with32.Change -= ChangeEventHandler;
                    _with32.MouseDown -= MouseEventHandler;
                    _with32.Enter -= EnterEventHandler;
                    _with32.Leave -= LeaveEventHandler;
                }

                _sprCGDeduction54F = value;
                _with32 = _sprCGDeduction54F;
                if (_with32 != null)
                {
                    _with32.Advance += AdvanceEventHandler;
                    _with32.Change += ChangeEventHandler;
                    _with32.MouseDown += MouseEventHandler;
                    _with32.Enter += EnterEventHandler;
                    _with32.Leave += LeaveEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54F_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54F_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54F_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54G
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalDeduction54G;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler evt = new System.EventHandler(txtTotalDeduction54_TextChanged);
                var _with33 = _txtTotalDeduction54G;
                if (_with33 != null)
                {
                    _with33.TextChanged -= evt;
                }

                _txtTotalDeduction54G = value;
                _with33 = _txtTotalDeduction54G;
                if (_with33 != null)
                {
                    _with33.TextChanged += evt;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54G
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54G;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprCGDeduction54G_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprCGDeduction54G_Change;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprCGDeduction54G_MouseDown;
                System.EventHandler EnterEventHandler = sprCGDeduction54G_Enter;
                System.EventHandler LeaveEventHandler = sprCGDeduction54G_Leave;
                var _with34 = _sprCGDeduction54G;
                if (_with34 != null)
                {
                    _with34.Advance -= AdvanceEventHandler;
                    _with34.Change -= ChangeEventHandler;
                    _with34.MouseDown -= MouseEventHandler;
                    _with34.Enter -= EnterEventHandler;
                    _with34.Leave -= LeaveEventHandler;
                }

                _sprCGDeduction54G = value;
                _with34 = _sprCGDeduction54G;
                if (_with34 != null)
                {
                    _with34.Advance += AdvanceEventHandler;
                    _with34.Change += ChangeEventHandler;
                    _with34.MouseDown += MouseEventHandler;
                    _with34.Enter += EnterEventHandler;
                    _with34.Leave += LeaveEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54G_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54G_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54G_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label332
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label332;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label332 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label334
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label334;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label334 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54GA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalDeduction54GA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler evt = new System.EventHandler(txtTotalDeduction54_TextChanged);
                var _with35 = _txtTotalDeduction54GA;
                if (_with35 != null)
                {
                    _with35.TextChanged -= evt;
                }

                _txtTotalDeduction54GA = value;
                _with35 = _txtTotalDeduction54GA;
                if (_with35 != null)
                {
                    _with35.TextChanged += evt;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54GA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54GA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprCGDeduction54GA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprCGDeduction54GA_Change;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprCGDeduction54GA_MouseDown;
                System.EventHandler EnterEventHandler = sprCGDeduction54GA_Enter;
                System.EventHandler LeaveEventHandler = sprCGDeduction54GA_Leave;
                var _with36 = _sprCGDeduction54GA;
                if (_with36 != null)
                {
                    _with36.Advance -= AdvanceEventHandler;
                    _with36.Change -= ChangeEventHandler;
                    _with36.MouseDown -= MouseEventHandler;
                    _with36.Enter -= EnterEventHandler;
                    _with36.Leave -= LeaveEventHandler;
                }

                _sprCGDeduction54GA = value;
                _with36 = _sprCGDeduction54GA;
                if (_with36 != null)
                {
                    _with36.Advance += AdvanceEventHandler;
                    _with36.Change += ChangeEventHandler;
                    _with36.MouseDown += MouseEventHandler;
                    _with36.Enter += EnterEventHandler;
                    _with36.Leave += LeaveEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54GA_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction54GA_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54GA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction115F
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalDeduction115F;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler evt = new System.EventHandler(txtTotalDeduction54_TextChanged);
                var _with37 = _txtTotalDeduction115F;
                if (_with37 != null)
                {
                    _with37.TextChanged -= evt;
                }

                _txtTotalDeduction115F = value;
                _with37 = _txtTotalDeduction115F;
                if (_with37 != null)
                {
                    _with37.TextChanged += evt;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction115F
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprCGDeduction115F;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprCGDeduction115F_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprCGDeduction115F_Change;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprCGDeduction115F_MouseDown;
                System.EventHandler EnterEventHandler = sprCGDeduction115F_Enter;
                System.EventHandler LeaveEventHandler = sprCGDeduction115F_Leave;
                var _with38 = _sprCGDeduction115F;
                if (_with38 != null)
                {
                    _with38.Advance -= AdvanceEventHandler;
                    _with38.Change -= ChangeEventHandler;
                    _with38.MouseDown -= MouseEventHandler;
                    _with38.Enter -= EnterEventHandler;
                    _with38.Leave -= LeaveEventHandler;
                }

                _sprCGDeduction115F = value;
                _with38 = _sprCGDeduction115F;
                if (_with38 != null)
                {
                    _with38.Advance += AdvanceEventHandler;
                    _with38.Change += ChangeEventHandler;
                    _with38.MouseDown += MouseEventHandler;
                    _with38.Enter += EnterEventHandler;
                    _with38.Leave += LeaveEventHandler;
                }
            }
        }
    }
}
