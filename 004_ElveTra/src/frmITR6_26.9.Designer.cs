using Microsoft.VisualBasic.CompilerServices;

using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        internal virtual Button btnSTCG4
        {
            get
            {
                return _btnSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = btnSTCG4_Click;
                var currentbtnSTCG4 = _btnSTCG4;
                if (currentbtnSTCG4 is object)
                {
                    currentbtnSTCG4.Click -= value_Click;
                }

                _btnSTCG4 = value;
                currentbtnSTCG4 = _btnSTCG4;
                if (currentbtnSTCG4 is object)
                {
                    currentbtnSTCG4.Click += value_Click;
                }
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

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9
        {
            get
            {
                return _sprDeduct9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprDeduct9_Change);
                var value_MouseDown = new MouseEventHandler(sprDeduct9_MouseDown);
                var value_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprDeduct9_ComboCloseUp);
                var currentsprDeduct9 = _sprDeduct9;
                if (currentsprDeduct9 is object)
                {
                    currentsprDeduct9.Change -= value_Change;
                    currentsprDeduct9.MouseDown -= value_MouseDown;
                    currentsprDeduct9.ComboCloseUp -= value_ComboCloseUp;
                }

                _sprDeduct9 = value;
                currentsprDeduct9 = _sprDeduct9;
                if (currentsprDeduct9 is object)
                {
                    currentsprDeduct9.Change += value_Change;
                    currentsprDeduct9.MouseDown += value_MouseDown;
                    currentsprDeduct9.ComboCloseUp += value_ComboCloseUp;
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

        internal virtual TextBox txtTotalAmtTaxUsDTAALtcg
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

        internal virtual Label Label387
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

        internal virtual TextBox txtTotalAmtNotTaxUsDTAALtcg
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

        internal virtual TextBox TextBox54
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

        internal virtual Button btnLTCG9
        {
            get
            {
                return _btnLTCG9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = btnLTCG9_Click;
                var currentbtnLTCG9 = _btnLTCG9;
                if (currentbtnLTCG9 is object)
                {
                    currentbtnLTCG9.Click -= value_Click;
                }

                _btnLTCG9 = value;
                currentbtnLTCG9 = _btnLTCG9;
                if (currentbtnLTCG9 is object)
                {
                    currentbtnLTCG9.Click += value_Click;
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
                var value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprLTCG_Change);
                var value_ButtonClicked = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprLTCG_ButtonClicked);
                var currentsprLTCG = _sprLTCG;
                if (currentsprLTCG is object)
                {
                    currentsprLTCG.Change -= value_Change;
                    currentsprLTCG.ButtonClicked -= value_ButtonClicked;
                }

                _sprLTCG = value;
                currentsprLTCG = _sprLTCG;
                if (currentsprLTCG is object)
                {
                    currentsprLTCG.Change += value_Change;
                    currentsprLTCG.ButtonClicked += value_ButtonClicked;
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
                EventHandler value_TextChanged = txtTotalDeduction54B_TextChanged;
                var currenttxtTotalDeduction54GA = _txtTotalDeduction54GA;
                if (currenttxtTotalDeduction54GA is object)
                {
                    currenttxtTotalDeduction54GA.TextChanged -= value_TextChanged;
                }

                _txtTotalDeduction54GA = value;
                currenttxtTotalDeduction54GA = _txtTotalDeduction54GA;
                if (currenttxtTotalDeduction54GA is object)
                {
                    currenttxtTotalDeduction54GA.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual Label Label78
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
                var value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprCGDeduction54GA_Change);
                var value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprCGDeduction54GA_Advance);
                var currentsprCGDeduction54GA = _sprCGDeduction54GA;
                if (currentsprCGDeduction54GA is object)
                {
                    currentsprCGDeduction54GA.Change -= value_Change;
                    currentsprCGDeduction54GA.Advance -= value_Advance;
                }

                _sprCGDeduction54GA = value;
                currentsprCGDeduction54GA = _sprCGDeduction54GA;
                if (currentsprCGDeduction54GA is object)
                {
                    currentsprCGDeduction54GA.Change += value_Change;
                    currentsprCGDeduction54GA.Advance += value_Advance;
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

        internal virtual TextBox txtTotalDeduction54G
        {
            get
            {
                return _txtTotalDeduction54G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtTotalDeduction54B_TextChanged;
                var currenttxtTotalDeduction54G = _txtTotalDeduction54G;
                if (currenttxtTotalDeduction54G is object)
                {
                    currenttxtTotalDeduction54G.TextChanged -= value_TextChanged;
                }

                _txtTotalDeduction54G = value;
                currenttxtTotalDeduction54G = _txtTotalDeduction54G;
                if (currenttxtTotalDeduction54G is object)
                {
                    currenttxtTotalDeduction54G.TextChanged += value_TextChanged;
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
                var value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprCGDeduction54G_Change);
                var value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprCGDeduction54G_Advance);
                var currentsprCGDeduction54G = _sprCGDeduction54G;
                if (currentsprCGDeduction54G is object)
                {
                    currentsprCGDeduction54G.Change -= value_Change;
                    currentsprCGDeduction54G.Advance -= value_Advance;
                }

                _sprCGDeduction54G = value;
                currentsprCGDeduction54G = _sprCGDeduction54G;
                if (currentsprCGDeduction54G is object)
                {
                    currentsprCGDeduction54G.Change += value_Change;
                    currentsprCGDeduction54G.Advance += value_Advance;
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

        internal virtual TextBox txtTotalDeduction54EC
        {
            get
            {
                return _txtTotalDeduction54EC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtTotalDeduction54B_TextChanged;
                var currenttxtTotalDeduction54EC = _txtTotalDeduction54EC;
                if (currenttxtTotalDeduction54EC is object)
                {
                    currenttxtTotalDeduction54EC.TextChanged -= value_TextChanged;
                }

                _txtTotalDeduction54EC = value;
                currenttxtTotalDeduction54EC = _txtTotalDeduction54EC;
                if (currenttxtTotalDeduction54EC is object)
                {
                    currenttxtTotalDeduction54EC.TextChanged += value_TextChanged;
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
                var value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprCGDeduction54EC_Change);
                var value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprCGDeduction54EC_Advance);
                var currentsprCGDeduction54EC = _sprCGDeduction54EC;
                if (currentsprCGDeduction54EC is object)
                {
                    currentsprCGDeduction54EC.Change -= value_Change;
                    currentsprCGDeduction54EC.Advance -= value_Advance;
                }

                _sprCGDeduction54EC = value;
                currentsprCGDeduction54EC = _sprCGDeduction54EC;
                if (currentsprCGDeduction54EC is object)
                {
                    currentsprCGDeduction54EC.Change += value_Change;
                    currentsprCGDeduction54EC.Advance += value_Advance;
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

        internal virtual Label Label396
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

        internal virtual TextBox txtTotalDeduction54D
        {
            get
            {
                return _txtTotalDeduction54D;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtTotalDeduction54B_TextChanged;
                var currenttxtTotalDeduction54D = _txtTotalDeduction54D;
                if (currenttxtTotalDeduction54D is object)
                {
                    currenttxtTotalDeduction54D.TextChanged -= value_TextChanged;
                }

                _txtTotalDeduction54D = value;
                currenttxtTotalDeduction54D = _txtTotalDeduction54D;
                if (currenttxtTotalDeduction54D is object)
                {
                    currenttxtTotalDeduction54D.TextChanged += value_TextChanged;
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
                var value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprCGDeduction54D_Change);
                var value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprCGDeduction54D_Advance);
                var currentsprCGDeduction54D = _sprCGDeduction54D;
                if (currentsprCGDeduction54D is object)
                {
                    currentsprCGDeduction54D.Change -= value_Change;
                    currentsprCGDeduction54D.Advance -= value_Advance;
                }

                _sprCGDeduction54D = value;
                currentsprCGDeduction54D = _sprCGDeduction54D;
                if (currentsprCGDeduction54D is object)
                {
                    currentsprCGDeduction54D.Change += value_Change;
                    currentsprCGDeduction54D.Advance += value_Advance;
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

        internal virtual Label Label391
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

        internal virtual Label Label266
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

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get
            {
                return _sprTDS16A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS16A_Advance);
                var value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS16A_Change);
                var value_MouseDown = new MouseEventHandler(sprTDS16A_MouseDown);
                var value_Enter = new EventHandler(sprTDS16A_Enter);
                var value_Leave = new EventHandler(sprTDS16A_Leave);
                var value_EditChange = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS16A_EditChange);
                var currentsprTDS16A = _sprTDS16A;
                if (currentsprTDS16A is object)
                {
                    currentsprTDS16A.Advance -= value_Advance;
                    currentsprTDS16A.Change -= value_Change;
                    currentsprTDS16A.MouseDown -= value_MouseDown;
                    currentsprTDS16A.Enter -= value_Enter;
                    currentsprTDS16A.Leave -= value_Leave;
                    currentsprTDS16A.EditChange -= value_EditChange;
                }

                _sprTDS16A = value;
                currentsprTDS16A = _sprTDS16A;
                if (currentsprTDS16A is object)
                {
                    currentsprTDS16A.Advance += value_Advance;
                    currentsprTDS16A.Change += value_Change;
                    currentsprTDS16A.MouseDown += value_MouseDown;
                    currentsprTDS16A.Enter += value_Enter;
                    currentsprTDS16A.Leave += value_Leave;
                    currentsprTDS16A.EditChange += value_EditChange;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get
            {
                return _sprTDS16A_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16A_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            get
            {
                return _sprTDS26QB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS26QB_Advance);
                var value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS26QB_Change);
                var value_MouseDown = new MouseEventHandler(sprTDS26QB_MouseDown);
                var value_Leave = new EventHandler(sprTDS26QB_Leave);
                var value_Enter = new EventHandler(sprTDS26QB_Enter);
                var value_EditChange = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS26QB_EditChange);
                var currentsprTDS26QB = _sprTDS26QB;
                if (currentsprTDS26QB is object)
                {
                    currentsprTDS26QB.Advance -= value_Advance;
                    currentsprTDS26QB.Change -= value_Change;
                    currentsprTDS26QB.MouseDown -= value_MouseDown;
                    currentsprTDS26QB.Leave -= value_Leave;
                    currentsprTDS26QB.Enter -= value_Enter;
                    currentsprTDS26QB.EditChange -= value_EditChange;
                }

                _sprTDS26QB = value;
                currentsprTDS26QB = _sprTDS26QB;
                if (currentsprTDS26QB is object)
                {
                    currentsprTDS26QB.Advance += value_Advance;
                    currentsprTDS26QB.Change += value_Change;
                    currentsprTDS26QB.MouseDown += value_MouseDown;
                    currentsprTDS26QB.Leave += value_Leave;
                    currentsprTDS26QB.Enter += value_Enter;
                    currentsprTDS26QB.EditChange += value_EditChange;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            get
            {
                return _sprTDS26QB_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QB_Sheet1 = value;
            }
        }

        internal virtual TabPage TabPage19
        {
            get
            {
                return _TabPage19;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage19 = value;
            }
        }

        internal virtual Label Label268
        {
            get
            {
                return _Label268;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label268 = value;
            }
        }

        internal virtual Label Label405
        {
            get
            {
                return _Label405;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label405 = value;
            }
        }

        internal virtual Label Label408
        {
            get
            {
                return _Label408;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label408 = value;
            }
        }

        internal virtual TextBox txtRevenueReceipts
        {
            get
            {
                return _txtRevenueReceipts;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRevenueReceipts = value;
            }
        }

        internal virtual Label Label409
        {
            get
            {
                return _Label409;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label409 = value;
            }
        }

        internal virtual TextBox txtCapitalReceipts
        {
            get
            {
                return _txtCapitalReceipts;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCapitalReceipts = value;
            }
        }

        internal virtual Label Label407
        {
            get
            {
                return _Label407;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label407 = value;
            }
        }

        internal virtual TextBox txtRevenuePayments
        {
            get
            {
                return _txtRevenuePayments;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRevenuePayments = value;
            }
        }

        internal virtual Label Label406
        {
            get
            {
                return _Label406;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label406 = value;
            }
        }

        internal virtual TextBox txtCapitalPayments
        {
            get
            {
                return _txtCapitalPayments;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCapitalPayments = value;
            }
        }

        internal virtual TextBox txt115BBG
        {
            get
            {
                return _txt115BBG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = txtPGFromBusiness_TextChanged;
                var currenttxt115BBG = _txt115BBG;
                if (currenttxt115BBG is object)
                {
                    currenttxt115BBG.TextChanged -= value_TextChanged;
                }

                _txt115BBG = value;
                currenttxt115BBG = _txt115BBG;
                if (currenttxt115BBG is object)
                {
                    currenttxt115BBG.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual Label Label410
        {
            get
            {
                return _Label410;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label410 = value;
            }
        }
    }
}
