using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace ElveTra
{
    public partial class frmITR5_25 : global::System.Windows.Forms.Form
    {

        internal virtual TextBox txtTotalLTCGDTAA
        {
            get
            {
                return _txtTotalLTCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _txtTotalLTCGDTAA = value;
            }
        }

        internal virtual Label Label373
        {
            get
            {
                return _Label373;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label373 = value;
            }
        }

        internal virtual Panel Panel2
        {
            get
            {
                return _Panel2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel2 = value;
            }
        }

        internal virtual Panel pnlLTCG52
        {
            get
            {
                return _pnlLTCG52;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG52 = value;
            }
        }

        internal virtual Button btnLTCG52
        {
            get
            {
                return _btnLTCG52;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _btnLTCG52 = value;
            }
        }

        internal virtual FpSpread sprDeduct52
        {
            get
            {
                return _sprDeduct52;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _sprDeduct52 = value;
            }
        }

        internal virtual SheetView sprDeduct52_Sheet1
        {
            get
            {
                return _sprDeduct52_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct52_Sheet1 = value;
            }
        }

        internal virtual Panel pnlLTCG51
        {
            get
            {
                return _pnlLTCG51;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG51 = value;
            }
        }

        internal virtual Button btnLTCG51
        {
            get
            {
                return _btnLTCG51;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _btnLTCG51 = value;
            }
        }

        internal virtual Panel pnlLTCG32
        {
            get
            {
                return _pnlLTCG32;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG32 = value;
            }
        }

        internal virtual Button btnLTCG32
        {
            get
            {
                return _btnLTCG32;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _btnLTCG32 = value;
            }
        }

        internal virtual FpSpread sprDeduct32
        {
            get
            {
                return _sprDeduct32;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _sprDeduct32 = value;
            }
        }

        internal virtual SheetView sprDeduct32_Sheet1
        {
            get
            {
                return _sprDeduct32_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct32_Sheet1 = value;
            }
        }

        internal virtual Panel pnlLTCG31
        {
            get
            {
                return _pnlLTCG31;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG31 = value;
            }
        }

        internal virtual Button btnLTCG31
        {
            get
            {
                return _btnLTCG31;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _btnLTCG31 = value;
            }
        }

        internal virtual FpSpread sprDeduct31
        {
            get
            {
                return _sprDeduct31;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {

                _sprDeduct31 = value;
            }
        }

        internal virtual SheetView sprDeduct31_Sheet1
        {
            get
            {
                return _sprDeduct31_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct31_Sheet1 = value;
            }
        }

        internal virtual Label Label374
        {
            get
            {
                return _Label374;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label374 = value;
            }
        }

        internal virtual Label Label375
        {
            get
            {
                return _Label375;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label375 = value;
            }
        }

        internal virtual Panel pnlLTCG9
        {
            get
            {
                return _pnlLTCG9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG9 = value;
            }
        }

        internal virtual Label Label376
        {
            get
            {
                return _Label376;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label376 = value;
            }
        }

        internal virtual TextBox TextBox30
        {
            get
            {
                return _TextBox30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox30 = value;
            }
        }

        internal virtual Label Label377
        {
            get
            {
                return _Label377;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label377 = value;
            }
        }

        internal virtual TextBox TextBox31
        {
            get
            {
                return _TextBox31;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox31 = value;
            }
        }

        internal virtual Button btnLTCG9
        {
            get
            {
                return _btnLTCG9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = btnLTCG9_Click;
                if (_btnLTCG9 != null)
                {
                    _btnLTCG9.Click -= handler;
                }

                _btnLTCG9 = value;
                if (_btnLTCG9 != null)
                {
                    _btnLTCG9.Click += handler;
                }
            }
        }

        internal virtual Label Label352
        {
            get
            {
                return _Label352;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label352 = value;
            }
        }

        internal virtual TextBox txtSchICDSTotalNegative
        {
            get
            {
                return _txtSchICDSTotalNegative;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotalNegative = value;
            }
        }

        internal virtual Label Label384
        {
            get
            {
                return _Label384;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label384 = value;
            }
        }

        internal virtual TextBox txtSchICDSTotal
        {
            get
            {
                return _txtSchICDSTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotal = value;
            }
        }

        internal virtual Label Label385
        {
            get
            {
                return _Label385;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label385 = value;
            }
        }

        internal virtual TextBox txtInt234F
        {
            get
            {
                return _txtInt234F;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtInt234A_TextChanged;
                if (_txtInt234F != null)
                {
                    _txtInt234F.TextChanged -= handler;
                }

                _txtInt234F = value;
                if (_txtInt234F != null)
                {
                    _txtInt234F.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label143
        {
            get
            {
                return _Label143;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label143 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54GA
        {
            get
            {
                return _txtTotalDeduction54GA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTotalDeduction54B_TextChanged;
                if (_txtTotalDeduction54GA != null)
                {
                    _txtTotalDeduction54GA.TextChanged -= handler;
                }

                _txtTotalDeduction54GA = value;
                if (_txtTotalDeduction54GA != null)
                {
                    _txtTotalDeduction54GA.TextChanged += handler;
                }
            }
        }

        internal virtual FpSpread sprCGDeduction54GA
        {
            get
            {
                return _sprCGDeduction54GA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler handler = sprCGDeduction54GA_Change;
                MouseEventHandler handler1 = sprCGDeduction54GA_MouseDown;
                AdvanceEventHandler handler2 = sprCGDeduction54GAC_Advance;
                if (_sprCGDeduction54GA != null)
                {
                    _sprCGDeduction54GA.Change -= handler;
                    _sprCGDeduction54GA.MouseDown -= handler1;
                    _sprCGDeduction54GA.Advance -= handler2;
                }

                _sprCGDeduction54GA = value;
                if (_sprCGDeduction54GA != null)
                {
                    _sprCGDeduction54GA.Change += handler;
                    _sprCGDeduction54GA.MouseDown += handler1;
                    _sprCGDeduction54GA.Advance += handler2;
                }
            }
        }

        internal virtual SheetView sprCGDeduction54GA_Sheet1
        {
            get
            {
                return _sprCGDeduction54GA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54GA_Sheet1 = value;
            }
        }

        internal virtual Label Label388
        {
            get
            {
                return _Label388;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label388 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54G
        {
            get
            {
                return _txtTotalDeduction54G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTotalDeduction54B_TextChanged;
                if (_txtTotalDeduction54G != null)
                {
                    _txtTotalDeduction54G.TextChanged -= handler;
                }

                _txtTotalDeduction54G = value;
                if (_txtTotalDeduction54G != null)
                {
                    _txtTotalDeduction54G.TextChanged += handler;
                }
            }
        }

        internal virtual FpSpread sprCGDeduction54G
        {
            get
            {
                return _sprCGDeduction54G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler handler = sprCGDeduction54G_Change;
                MouseEventHandler handler1 = sprCGDeduction54G_MouseDown;
                AdvanceEventHandler handler2 = sprCGDeduction54G_Advance;
                if (_sprCGDeduction54G != null)
                {
                    _sprCGDeduction54G.Change -= handler;
                    _sprCGDeduction54G.MouseDown -= handler1;
                    _sprCGDeduction54G.Advance -= handler2;
                }

                _sprCGDeduction54G = value;
                if (_sprCGDeduction54G != null)
                {
                    _sprCGDeduction54G.Change += handler;
                    _sprCGDeduction54G.MouseDown += handler1;
                    _sprCGDeduction54G.Advance += handler2;
                }
            }
        }

        internal virtual SheetView sprCGDeduction54G_Sheet1
        {
            get
            {
                return _sprCGDeduction54G_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54G_Sheet1 = value;
            }
        }

        internal virtual Label Label390
        {
            get
            {
                return _Label390;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label390 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54D
        {
            get
            {
                return _txtTotalDeduction54D;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTotalDeduction54B_TextChanged;
                if (_txtTotalDeduction54D != null)
                {
                    _txtTotalDeduction54D.TextChanged -= handler;
                }

                _txtTotalDeduction54D = value;
                if (_txtTotalDeduction54D != null)
                {
                    _txtTotalDeduction54D.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label397
        {
            get
            {
                return _Label397;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label397 = value;
            }
        }

        internal virtual FpSpread sprCGDeduction54D
        {
            get
            {
                return _sprCGDeduction54D;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler handler = sprCGDeduction54D_Change;
                MouseEventHandler handler1 = sprCGDeduction54D_MouseDown;
                AdvanceEventHandler handler2 = sprCGDeduction54D_Advance;
                if (_sprCGDeduction54D != null)
                {
                    _sprCGDeduction54D.Change -= handler;
                    _sprCGDeduction54D.MouseDown -= handler1;
                    _sprCGDeduction54D.Advance -= handler2;
                }

                _sprCGDeduction54D = value;
                if (_sprCGDeduction54D != null)
                {
                    _sprCGDeduction54D.Change += handler;
                    _sprCGDeduction54D.MouseDown += handler1;
                    _sprCGDeduction54D.Advance += handler2;
                }
            }
        }

        internal virtual SheetView sprCGDeduction54D_Sheet1
        {
            get
            {
                return _sprCGDeduction54D_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54D_Sheet1 = value;
            }
        }

        internal virtual Label Label398
        {
            get
            {
                return _Label398;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label398 = value;
            }
        }

        internal virtual TextBox txtTotalDeductClaim
        {
            get
            {
                return _txtTotalDeductClaim;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeductClaim = value;
            }
        }

        internal virtual FpSpread sprDeduct9
        {
            get
            {
                return _sprDeduct9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = sprDeduct9_Advance;
                AdvanceEventHandler handler1 = sprDeduct9_Advance1;
                EditorNotifyEventHandler handler2 = sprDeduct9_ComboCloseUp;
                ChangeEventHandler handler3 = sprDeduct9_Change;
                MouseEventHandler handler4 = sprDeduct9_MouseDown;
                if (_sprDeduct9 != null)
                {
                    _sprDeduct9.Advance -= handler;
                    _sprDeduct9.Advance -= handler1;
                    _sprDeduct9.ComboCloseUp -= handler2;
                    _sprDeduct9.Change -= handler3;
                    _sprDeduct9.MouseDown -= handler4;
                }

                _sprDeduct9 = value;
                if (_sprDeduct9 != null)
                {
                    _sprDeduct9.Advance += handler;
                    _sprDeduct9.Advance += handler1;
                    _sprDeduct9.ComboCloseUp += handler2;
                    _sprDeduct9.Change += handler3;
                    _sprDeduct9.MouseDown += handler4;
                }
            }
        }

        internal virtual SheetView sprDeduct9_Sheet1
        {
            get
            {
                return _sprDeduct9_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct9_Sheet1 = value;
            }
        }

        internal virtual Button btnSavePL
        {
            get
            {
                return _btnSavePL;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = btnSavePL_Click;
                if (_btnSavePL != null)
                {
                    _btnSavePL.Click -= handler;
                }

                _btnSavePL = value;
                if (_btnSavePL != null)
                {
                    _btnSavePL.Click += handler;
                }
            }
        }

        internal virtual CheckBox chkAutoCalculatrDEM
        {
            get
            {
                return _chkAutoCalculatrDEM;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = chkAutoCalculatrDEM_CheckedChanged;
                if (_chkAutoCalculatrDEM != null)
                {
                    _chkAutoCalculatrDEM.CheckedChanged -= handler;
                }

                _chkAutoCalculatrDEM = value;
                if (_chkAutoCalculatrDEM != null)
                {
                    _chkAutoCalculatrDEM.CheckedChanged += handler;
                }
            }
        }

        internal virtual Button btnSaveToComputation
        {
            get
            {
                return _btnSaveToComputation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = btnSaveToComputation_Click;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click -= handler;
                }

                _btnSaveToComputation = value;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click += handler;
                }
            }
        }

        internal virtual TabPage TabPage28
        {
            get
            {
                return _TabPage28;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage28 = value;
            }
        }

        internal virtual FpSpread sprTrading
        {
            get
            {
                return _sprTrading;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler handler = sprTrading_Change;
                EditorNotifyEventHandler handler1 = sprTrading_ButtonClicked;
                if (_sprTrading != null)
                {
                    _sprTrading.Change -= handler;
                    _sprTrading.ButtonClicked -= handler1;
                }

                _sprTrading = value;
                if (_sprTrading != null)
                {
                    _sprTrading.Change += handler;
                    _sprTrading.ButtonClicked += handler1;
                }
            }
        }

        internal virtual SheetView sprTrading_Sheet1
        {
            get
            {
                return _sprTrading_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTrading_Sheet1 = value;
            }
        }

        internal virtual FpSpread sprManuAc
        {
            get
            {
                return _sprManuAc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler handler = sprManu_Ac_Ind_Change;
                if (_sprManuAc != null)
                {
                    _sprManuAc.Change -= handler;
                }

                _sprManuAc = value;
                if (_sprManuAc != null)
                {
                    _sprManuAc.Change += handler;
                }
            }
        }
    }
}
