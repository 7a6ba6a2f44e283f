using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {

        internal virtual System.Windows.Forms.Panel Panel22
        {
            get
            {
                return _Panel22;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel22 = value;
            }
        }

        internal virtual System.Windows.Forms.Button Button3
        {
            get
            {
                return _Button3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Button3 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread7
        {
            get
            {
                return _FpSpread7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread7 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView SheetView8
        {
            get
            {
                return _SheetView8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView8 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSTCG3_Sheet1
        {
            get
            {
                return _sprSTCG3_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG3_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox48
        {
            get
            {
                return _TextBox48;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox48 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label354
        {
            get
            {
                return _Label354;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label354 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread9
        {
            get
            {
                return _FpSpread9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread9 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView SheetView9
        {
            get
            {
                return _SheetView9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView9 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4
        {
            get
            {
                return _sprSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSTCG4_Advance);
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSTCG4_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSTCG4_ComboCloseUp);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprSTCG4_MouseDown);
                if (_sprSTCG4 != null)
                {
                    _sprSTCG4.Advance -= AdvanceEventHandler;
                    _sprSTCG4.Change -= ChangeEventHandler;
                    _sprSTCG4.ComboCloseUp -= EditorNotifyEventHandler;
                    ((Control)_sprSTCG4).MouseDown -= MouseEventHandler;
                }

                _sprSTCG4 = value;
                if (_sprSTCG4 != null)
                {
                    _sprSTCG4.Advance += AdvanceEventHandler;
                    _sprSTCG4.Change += ChangeEventHandler;
                    _sprSTCG4.ComboCloseUp += EditorNotifyEventHandler;
                    ((Control)_sprSTCG4).MouseDown += MouseEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Panel pnlstcg4
        {
            get
            {
                return _pnlstcg4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlstcg4 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDTA
        {
            get
            {
                return _txtTotalDTA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDTA = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label379
        {
            get
            {
                return _Label379;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label379 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalAmtTaxUsDTAAStcg
        {
            get
            {
                return _txtTotalAmtTaxUsDTAAStcg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtTaxUsDTAAStcg = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalAmtNotTaxUsDTAAStcg
        {
            get
            {
                return _txtTotalAmtNotTaxUsDTAAStcg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtNotTaxUsDTAAStcg = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label385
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

        internal virtual System.Windows.Forms.Label Label386
        {
            get
            {
                return _Label386;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label386 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1
        {
            get
            {
                return _sprSTCG4_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG4_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnSTCG4
        {
            get
            {
                return _btnSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = new EventHandler(btnSTCG4_Click);
                if (_btnSTCG4 != null)
                {
                    _btnSTCG4.Click -= EventHandler;
                }

                _btnSTCG4 = value;
                if (_btnSTCG4 != null)
                {
                    _btnSTCG4.Click += EventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Panel pnlLTCG9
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

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9
        {
            get
            {
                return _sprDeduct9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprDeduct9_Change);
                MouseEventHandler MouseEventHandler = new MouseEventHandler(sprDeduct9_MouseDown);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprDeduct9_ComboCloseUp);
                if (_sprDeduct9 != null)
                {
                    _sprDeduct9.Change -= ChangeEventHandler;
                    ((Control)_sprDeduct9).MouseDown -= MouseEventHandler;
                    _sprDeduct9.ComboCloseUp -= EditorNotifyEventHandler;
                }

                _sprDeduct9 = value;
                if (_sprDeduct9 != null)
                {
                    _sprDeduct9.Change += ChangeEventHandler;
                    ((Control)_sprDeduct9).MouseDown += MouseEventHandler;
                    _sprDeduct9.ComboCloseUp += EditorNotifyEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1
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

        internal virtual System.Windows.Forms.TextBox txtTotalAmtTaxUsDTAALtcg
        {
            get
            {
                return _txtTotalAmtTaxUsDTAALtcg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtTaxUsDTAALtcg = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label387
        {
            get
            {
                return _Label387;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label387 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalAmtNotTaxUsDTAALtcg
        {
            get
            {
                return _txtTotalAmtNotTaxUsDTAALtcg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtNotTaxUsDTAALtcg = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label388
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

        internal virtual System.Windows.Forms.TextBox TextBox54
        {
            get
            {
                return _TextBox54;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox54 = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnLTCG9
        {
            get
            {
                return _btnLTCG9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = new EventHandler(btnLTCG9_Click);
                if (_btnLTCG9 != null)
                {
                    _btnLTCG9.Click -= EventHandler;
                }

                _btnLTCG9 = value;
                if (_btnLTCG9 != null)
                {
                    _btnLTCG9.Click += EventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
        {
            get
            {
                return _sprLTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprLTCG_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprLTCG_ButtonClicked);
                if (_sprLTCG != null)
                {
                    _sprLTCG.Change -= ChangeEventHandler;
                    _sprLTCG.ButtonClicked -= EditorNotifyEventHandler;
                }

                _sprLTCG = value;
                if (_sprLTCG != null)
                {
                    _sprLTCG.Change += ChangeEventHandler;
                    _sprLTCG.ButtonClicked += EditorNotifyEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
        {
            get
            {
                return _sprLTCG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCG_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label143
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

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54GA
        {
            get
            {
                return _txtTotalDeduction54GA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = new EventHandler(txtTotalDeduction54B_TextChanged);
                if (_txtTotalDeduction54GA != null)
                {
                    _txtTotalDeduction54GA.TextChanged -= EventHandler;
                }

                _txtTotalDeduction54GA = value;
                if (_txtTotalDeduction54GA != null)
                {
                    _txtTotalDeduction54GA.TextChanged += EventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label78
        {
            get
            {
                return _Label78;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label78 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54GA
        {
            get
            {
                return _sprCGDeduction54GA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprCGDeduction54GA_Change);
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprCGDeduction54GA_Advance);
                if (_sprCGDeduction54GA != null)
                {
                    _sprCGDeduction54GA.Change -= ChangeEventHandler;
                    _sprCGDeduction54GA.Advance -= AdvanceEventHandler;
                }

                _sprCGDeduction54GA = value;
                if (_sprCGDeduction54GA != null)
                {
                    _sprCGDeduction54GA.Change += ChangeEventHandler;
                    _sprCGDeduction54GA.Advance += AdvanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54GA_Sheet1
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

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54G
        {
            get
            {
                return _txtTotalDeduction54G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = new EventHandler(txtTotalDeduction54B_TextChanged);
                if (_txtTotalDeduction54G != null)
                {
                    _txtTotalDeduction54G.TextChanged -= EventHandler;
                }

                _txtTotalDeduction54G = value;
                if (_txtTotalDeduction54G != null)
                {
                    _txtTotalDeduction54G.TextChanged += EventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54G
        {
            get
            {
                return _sprCGDeduction54G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprCGDeduction54G_Change);
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprCGDeduction54G_Advance);
                if (_sprCGDeduction54G != null)
                {
                    _sprCGDeduction54G.Change -= ChangeEventHandler;
                    _sprCGDeduction54G.Advance -= AdvanceEventHandler;
                }

                _sprCGDeduction54G = value;
                if (_sprCGDeduction54G != null)
                {
                    _sprCGDeduction54G.Change += ChangeEventHandler;
                    _sprCGDeduction54G.Advance += AdvanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54G_Sheet1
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

        internal virtual System.Windows.Forms.Label Label390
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

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54EC
        {
            get
            {
                return _txtTotalDeduction54EC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = new EventHandler(txtTotalDeduction54B_TextChanged);
                if (_txtTotalDeduction54EC != null)
                {
                    _txtTotalDeduction54EC.TextChanged -= EventHandler;
                }

                _txtTotalDeduction54EC = value;
                if (_txtTotalDeduction54EC != null)
                {
                    _txtTotalDeduction54EC.TextChanged += EventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
        {
            get
            {
                return _sprCGDeduction54EC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprCGDeduction54EC_Change);
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprCGDeduction54EC_Advance);
                if (_sprCGDeduction54EC != null)
                {
                    _sprCGDeduction54EC.Change -= ChangeEventHandler;
                    _sprCGDeduction54EC.Advance -= AdvanceEventHandler;
                }

                _sprCGDeduction54EC = value;
                if (_sprCGDeduction54EC != null)
                {
                    _sprCGDeduction54EC.Change += ChangeEventHandler;
                    _sprCGDeduction54EC.Advance += AdvanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1
        {
            get
            {
                return _sprCGDeduction54EC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54EC_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label396
        {
            get
            {
                return _Label396;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label396 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54D
        {
            get
            {
                return _txtTotalDeduction54D;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = new EventHandler(txtTotalDeduction54B_TextChanged);
                if (_txtTotalDeduction54D != null)
                {
                    _txtTotalDeduction54D.TextChanged -= EventHandler;
                }

                _txtTotalDeduction54D = value;
                if (_txtTotalDeduction54D != null)
                {
                    _txtTotalDeduction54D.TextChanged += EventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54D
        {
            get
            {
                return _sprCGDeduction54D;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprCGDeduction54D_Change);
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprCGDeduction54D_Advance);
                if (_sprCGDeduction54D != null)
                {
                    _sprCGDeduction54D.Change -= ChangeEventHandler;
                    _sprCGDeduction54D.Advance -= AdvanceEventHandler;
                }

                _sprCGDeduction54D = value;
                if (_sprCGDeduction54D != null)
                {
                    _sprCGDeduction54D.Change += ChangeEventHandler;
                    _sprCGDeduction54D.Advance += AdvanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54D_Sheet1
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

        internal virtual System.Windows.Forms.Label Label398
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

        internal virtual System.Windows.Forms.TextBox txtTotalDeductClaim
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

        internal virtual System.Windows.Forms.Label Label391
        {
            get
            {
                return _Label391;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label391 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSchICDSTotalNegative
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

        internal virtual System.Windows.Forms.Label Label266
        {
            get
            {
                return _Label266;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label266 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSchICDSTotal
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
    }
}
