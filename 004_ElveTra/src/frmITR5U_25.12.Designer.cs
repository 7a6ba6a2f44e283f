namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR5U_25 : global::System.Windows.Forms.Form
    {

        internal virtual global::System.Windows.Forms.Label Label372
        {
            get
            {
                return _Label372;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label372 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalLTCGDTAA
        {
            get
            {
                return _txtTotalLTCGDTAA;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalLTCGDTAA = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label373
        {
            get
            {
                return _Label373;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label373 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Panel Panel2
        {
            get
            {
                return _Panel2;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel2 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Panel pnlLTCG52
        {
            get
            {
                return _pnlLTCG52;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG52 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Button btnLTCG52
        {
            get
            {
                return _btnLTCG52;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _btnLTCG52 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprDeduct52
        {
            get
            {
                return _sprDeduct52;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct52 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprDeduct52_Sheet1
        {
            get
            {
                return _sprDeduct52_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct52_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Panel pnlLTCG51
        {
            get
            {
                return _pnlLTCG51;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG51 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Button btnLTCG51
        {
            get
            {
                return _btnLTCG51;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _btnLTCG51 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Panel pnlLTCG32
        {
            get
            {
                return _pnlLTCG32;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG32 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Button btnLTCG32
        {
            get
            {
                return _btnLTCG32;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _btnLTCG32 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprDeduct32
        {
            get
            {
                return _sprDeduct32;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct32 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprDeduct32_Sheet1
        {
            get
            {
                return _sprDeduct32_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct32_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Panel pnlLTCG31
        {
            get
            {
                return _pnlLTCG31;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG31 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Button btnLTCG31
        {
            get
            {
                return _btnLTCG31;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _btnLTCG31 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprDeduct31
        {
            get
            {
                return _sprDeduct31;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct31 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprDeduct31_Sheet1
        {
            get
            {
                return _sprDeduct31_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct31_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label374
        {
            get
            {
                return _Label374;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label374 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label375
        {
            get
            {
                return _Label375;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label375 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Panel pnlLTCG9
        {
            get
            {
                return _pnlLTCG9;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG9 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label376
        {
            get
            {
                return _Label376;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label376 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox TextBox30
        {
            get
            {
                return _TextBox30;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox30 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label377
        {
            get
            {
                return _Label377;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label377 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox TextBox31
        {
            get
            {
                return _TextBox31;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox31 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Button btnLTCG9
        {
            get
            {
                return _btnLTCG9;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = btnLTCG9_Click;
                var button = _btnLTCG9;
                if (button != null)
                {
                    button.Click -= value2;
                }
                _btnLTCG9 = value;
                button = _btnLTCG9;
                if (button != null)
                {
                    button.Click += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label352
        {
            get
            {
                return _Label352;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label352 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSchICDSTotalNegative
        {
            get
            {
                return _txtSchICDSTotalNegative;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotalNegative = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label384
        {
            get
            {
                return _Label384;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label384 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSchICDSTotal
        {
            get
            {
                return _txtSchICDSTotal;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotal = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label385
        {
            get
            {
                return _Label385;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label385 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtInt234F
        {
            get
            {
                return _txtInt234F;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtInt234A_TextChanged;
                var textBox = _txtInt234F;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                _txtInt234F = value;
                textBox = _txtInt234F;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label143
        {
            get
            {
                return _Label143;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label143 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalDeduction54GA
        {
            get
            {
                return _txtTotalDeduction54GA;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtTotalDeduction54B_TextChanged;
                var textBox = _txtTotalDeduction54GA;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                _txtTotalDeduction54GA = value;
                textBox = _txtTotalDeduction54GA;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprCGDeduction54GA
        {
            get
            {
                return _sprCGDeduction54GA;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = sprCGDeduction54GA_Change;
                global::System.Windows.Forms.MouseEventHandler value3 = sprCGDeduction54GA_MouseDown;
                global::FarPoint.Win.Spread.AdvanceEventHandler value4 = sprCGDeduction54GAC_Advance;
                var spread = _sprCGDeduction54GA;
                if (spread != null)
                {
                    spread.Change -= value2;
                    spread.MouseDown -= value3;
                    spread.Advance -= value4;
                }
                _sprCGDeduction54GA = value;
                spread = _sprCGDeduction54GA;
                if (spread != null)
                {
                    spread.Change += value2;
                    spread.MouseDown += value3;
                    spread.Advance += value4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprCGDeduction54GA_Sheet1
        {
            get
            {
                return _sprCGDeduction54GA_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54GA_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label388
        {
            get
            {
                return _Label388;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label388 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalDeduction54G
        {
            get
            {
                return _txtTotalDeduction54G;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtTotalDeduction54B_TextChanged;
                var textBox = _txtTotalDeduction54G;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                _txtTotalDeduction54G = value;
                textBox = _txtTotalDeduction54G;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprCGDeduction54G
        {
            get
            {
                return _sprCGDeduction54G;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = sprCGDeduction54G_Change;
                global::System.Windows.Forms.MouseEventHandler value3 = sprCGDeduction54G_MouseDown;
                global::FarPoint.Win.Spread.AdvanceEventHandler value4 = sprCGDeduction54G_Advance;
                var spread = _sprCGDeduction54G;
                if (spread != null)
                {
                    spread.Change -= value2;
                    spread.MouseDown -= value3;
                    spread.Advance -= value4;
                }
                _sprCGDeduction54G = value;
                spread = _sprCGDeduction54G;
                if (spread != null)
                {
                    spread.Change += value2;
                    spread.MouseDown += value3;
                    spread.Advance += value4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprCGDeduction54G_Sheet1
        {
            get
            {
                return _sprCGDeduction54G_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54G_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label390
        {
            get
            {
                return _Label390;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label390 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalDeduction54D
        {
            get
            {
                return _txtTotalDeduction54D;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtTotalDeduction54B_TextChanged;
                var textBox = _txtTotalDeduction54D;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                _txtTotalDeduction54D = value;
                textBox = _txtTotalDeduction54D;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label397
        {
            get
            {
                return _Label397;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label397 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprCGDeduction54D
        {
            get
            {
                return _sprCGDeduction54D;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = sprCGDeduction54D_Change;
                global::System.Windows.Forms.MouseEventHandler value3 = sprCGDeduction54D_MouseDown;
                global::FarPoint.Win.Spread.AdvanceEventHandler value4 = sprCGDeduction54D_Advance;
                var spread = _sprCGDeduction54D;
                if (spread != null)
                {
                    spread.Change -= value2;
                    spread.MouseDown -= value3;
                    spread.Advance -= value4;
                }
                _sprCGDeduction54D = value;
                spread = _sprCGDeduction54D;
                if (spread != null)
                {
                    spread.Change += value2;
                    spread.MouseDown += value3;
                    spread.Advance += value4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprCGDeduction54D_Sheet1
        {
            get
            {
                return _sprCGDeduction54D_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54D_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label398
        {
            get
            {
                return _Label398;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label398 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalDeductClaim
        {
            get
            {
                return _txtTotalDeductClaim;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeductClaim = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprDeduct9
        {
            get
            {
                return _sprDeduct9;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler value2 = sprDeduct9_Advance;
                global::FarPoint.Win.Spread.AdvanceEventHandler value3 = sprDeduct9_Advance1;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value4 = sprDeduct9_ComboCloseUp;
                global::FarPoint.Win.Spread.ChangeEventHandler value5 = sprDeduct9_Change;
                global::System.Windows.Forms.MouseEventHandler value6 = sprDeduct9_MouseDown;
                var spread = _sprDeduct9;
                if (spread != null)
                {
                    spread.Advance -= value2;
                    spread.Advance -= value3;
                    spread.ComboCloseUp -= value4;
                    spread.Change -= value5;
                    spread.MouseDown -= value6;
                }
                _sprDeduct9 = value;
                spread = _sprDeduct9;
                if (spread != null)
                {
                    spread.Advance += value2;
                    spread.Advance += value3;
                    spread.ComboCloseUp += value4;
                    spread.Change += value5;
                    spread.MouseDown += value6;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1
        {
            get
            {
                return _sprDeduct9_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct9_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Button btnSavePL
        {
            get
            {
                return _btnSavePL;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = btnSavePL_Click;
                var button = _btnSavePL;
                if (button != null)
                {
                    button.Click -= value2;
                }
                _btnSavePL = value;
                button = _btnSavePL;
                if (button != null)
                {
                    button.Click += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.CheckBox chkAutoCalculatrDEM
        {
            get
            {
                return _chkAutoCalculatrDEM;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = chkAutoCalculatrDEM_CheckedChanged;
                var checkBox = _chkAutoCalculatrDEM;
                if (checkBox != null)
                {
                    checkBox.CheckedChanged -= value2;
                }
                _chkAutoCalculatrDEM = value;
                checkBox = _chkAutoCalculatrDEM;
                if (checkBox != null)
                {
                    checkBox.CheckedChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Button btnSaveToComputation
        {
            get
            {
                return _btnSaveToComputation;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = btnSaveToComputation_Click;
                var button = _btnSaveToComputation;
                if (button != null)
                {
                    button.Click -= value2;
                }
                _btnSaveToComputation = value;
                button = _btnSaveToComputation;
                if (button != null)
                {
                    button.Click += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage28
        {
            get
            {
                return _TabPage28;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage28 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprTrading
        {
            get
            {
                return _sprTrading;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = sprTrading_Change;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprTrading_ButtonClicked;
                var spread = _sprTrading;
                if (spread != null)
                {
                    spread.Change -= value2;
                    spread.ButtonClicked -= value3;
                }
                _sprTrading = value;
                spread = _sprTrading;
                if (spread != null)
                {
                    spread.Change += value2;
                    spread.ButtonClicked += value3;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprTrading_Sheet1
        {
            get
            {
                return _sprTrading_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTrading_Sheet1 = value;
            }
        }
    }
}
