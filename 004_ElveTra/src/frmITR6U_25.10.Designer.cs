using System.Runtime.CompilerServices;
using System.Windows.Forms;

#pragma warning disable IDE1006, IDE0007, IDE0044, IDE0044, IDE0052, IDE0051, IDE0028, IDE0029, IDE1006, IDE0042, IDE0035, IDE0051, IDE0062, IDE0063, IDE0075, IDE0071, IDE0002

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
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
                var withEventsField__sprSTCG4 = _sprSTCG4;
                if (withEventsField__sprSTCG4 is object)
                {
                    withEventsField__sprSTCG4.Advance -= sprSTCG4_Advance;
                    withEventsField__sprSTCG4.Change -= sprSTCG4_Change;
                    withEventsField__sprSTCG4.ComboCloseUp -= sprSTCG4_ComboCloseUp;
                    withEventsField__sprSTCG4.MouseDown -= sprSTCG4_MouseDown;
                }

                _sprSTCG4 = value;
                withEventsField__sprSTCG4 = _sprSTCG4;
                if (withEventsField__sprSTCG4 is object)
                {
                    withEventsField__sprSTCG4.Advance += sprSTCG4_Advance;
                    withEventsField__sprSTCG4.Change += sprSTCG4_Change;
                    withEventsField__sprSTCG4.ComboCloseUp += sprSTCG4_ComboCloseUp;
                    withEventsField__sprSTCG4.MouseDown += sprSTCG4_MouseDown;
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
                var withEventsField__btnSTCG4 = _btnSTCG4;
                if (withEventsField__btnSTCG4 is object)
                {
                    withEventsField__btnSTCG4.Click -= btnSTCG4_Click;
                }

                _btnSTCG4 = value;
                withEventsField__btnSTCG4 = _btnSTCG4;
                if (withEventsField__btnSTCG4 is object)
                {
                    withEventsField__btnSTCG4.Click += btnSTCG4_Click;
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
                var withEventsField__sprDeduct9 = _sprDeduct9;
                if (withEventsField__sprDeduct9 is object)
                {
                    withEventsField__sprDeduct9.Change -= sprDeduct9_Change;
                    withEventsField__sprDeduct9.MouseDown -= sprDeduct9_MouseDown;
                    withEventsField__sprDeduct9.ComboCloseUp -= sprDeduct9_ComboCloseUp;
                }

                _sprDeduct9 = value;
                withEventsField__sprDeduct9 = _sprDeduct9;
                if (withEventsField__sprDeduct9 is object)
                {
                    withEventsField__sprDeduct9.Change += sprDeduct9_Change;
                    withEventsField__sprDeduct9.MouseDown += sprDeduct9_MouseDown;
                    withEventsField__sprDeduct9.ComboCloseUp += sprDeduct9_ComboCloseUp;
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
                var withEventsField__btnLTCG9 = _btnLTCG9;
                if (withEventsField__btnLTCG9 is object)
                {
                    withEventsField__btnLTCG9.Click -= btnLTCG9_Click;
                }

                _btnLTCG9 = value;
                withEventsField__btnLTCG9 = _btnLTCG9;
                if (withEventsField__btnLTCG9 is object)
                {
                    withEventsField__btnLTCG9.Click += btnLTCG9_Click;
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
                var withEventsField__sprLTCG = _sprLTCG;
                if (withEventsField__sprLTCG is object)
                {
                    withEventsField__sprLTCG.Change -= sprLTCG_Change;
                    withEventsField__sprLTCG.ButtonClicked -= sprLTCG_ButtonClicked;
                }

                _sprLTCG = value;
                withEventsField__sprLTCG = _sprLTCG;
                if (withEventsField__sprLTCG is object)
                {
                    withEventsField__sprLTCG.Change += sprLTCG_Change;
                    withEventsField__sprLTCG.ButtonClicked += sprLTCG_ButtonClicked;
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
                var withEventsField__txtTotalDeduction54GA = _txtTotalDeduction54GA;
                if (withEventsField__txtTotalDeduction54GA is object)
                {
                    withEventsField__txtTotalDeduction54GA.TextChanged -= txtTotalDeduction54B_TextChanged;
                }

                _txtTotalDeduction54GA = value;
                withEventsField__txtTotalDeduction54GA = _txtTotalDeduction54GA;
                if (withEventsField__txtTotalDeduction54GA is object)
                {
                    withEventsField__txtTotalDeduction54GA.TextChanged += txtTotalDeduction54B_TextChanged;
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
                var withEventsField__sprCGDeduction54GA = _sprCGDeduction54GA;
                if (withEventsField__sprCGDeduction54GA is object)
                {
                    withEventsField__sprCGDeduction54GA.Change -= sprCGDeduction54GA_Change;
                    withEventsField__sprCGDeduction54GA.Advance -= sprCGDeduction54GA_Advance;
                }

                _sprCGDeduction54GA = value;
                withEventsField__sprCGDeduction54GA = _sprCGDeduction54GA;
                if (withEventsField__sprCGDeduction54GA is object)
                {
                    withEventsField__sprCGDeduction54GA.Change += sprCGDeduction54GA_Change;
                    withEventsField__sprCGDeduction54GA.Advance += sprCGDeduction54GA_Advance;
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
                var withEventsField__txtTotalDeduction54G = _txtTotalDeduction54G;
                if (withEventsField__txtTotalDeduction54G is object)
                {
                    withEventsField__txtTotalDeduction54G.TextChanged -= txtTotalDeduction54B_TextChanged;
                }

                _txtTotalDeduction54G = value;
                withEventsField__txtTotalDeduction54G = _txtTotalDeduction54G;
                if (withEventsField__txtTotalDeduction54G is object)
                {
                    withEventsField__txtTotalDeduction54G.TextChanged += txtTotalDeduction54B_TextChanged;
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
                var withEventsField__sprCGDeduction54G = _sprCGDeduction54G;
                if (withEventsField__sprCGDeduction54G is object)
                {
                    withEventsField__sprCGDeduction54G.Change -= sprCGDeduction54G_Change;
                    withEventsField__sprCGDeduction54G.Advance -= sprCGDeduction54G_Advance;
                }

                _sprCGDeduction54G = value;
                withEventsField__sprCGDeduction54G = _sprCGDeduction54G;
                if (withEventsField__sprCGDeduction54G is object)
                {
                    withEventsField__sprCGDeduction54G.Change += sprCGDeduction54G_Change;
                    withEventsField__sprCGDeduction54G.Advance += sprCGDeduction54G_Advance;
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
                var withEventsField__txtTotalDeduction54EC = _txtTotalDeduction54EC;
                if (withEventsField__txtTotalDeduction54EC is object)
                {
                    withEventsField__txtTotalDeduction54EC.TextChanged -= txtTotalDeduction54B_TextChanged;
                }

                _txtTotalDeduction54EC = value;
                withEventsField__txtTotalDeduction54EC = _txtTotalDeduction54EC;
                if (withEventsField__txtTotalDeduction54EC is object)
                {
                    withEventsField__txtTotalDeduction54EC.TextChanged += txtTotalDeduction54B_TextChanged;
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
                var withEventsField__sprCGDeduction54EC = _sprCGDeduction54EC;
                if (withEventsField__sprCGDeduction54EC is object)
                {
                    withEventsField__sprCGDeduction54EC.Change -= sprCGDeduction54EC_Change;
                    withEventsField__sprCGDeduction54EC.Advance -= sprCGDeduction54EC_Advance;
                }

                _sprCGDeduction54EC = value;
                withEventsField__sprCGDeduction54EC = _sprCGDeduction54EC;
                if (withEventsField__sprCGDeduction54EC is object)
                {
                    withEventsField__sprCGDeduction54EC.Change += sprCGDeduction54EC_Change;
                    withEventsField__sprCGDeduction54EC.Advance += sprCGDeduction54EC_Advance;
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
                var withEventsField__txtTotalDeduction54D = _txtTotalDeduction54D;
                if (withEventsField__txtTotalDeduction54D is object)
                {
                    withEventsField__txtTotalDeduction54D.TextChanged -= txtTotalDeduction54B_TextChanged;
                }

                _txtTotalDeduction54D = value;
                withEventsField__txtTotalDeduction54D = _txtTotalDeduction54D;
                if (withEventsField__txtTotalDeduction54D is object)
                {
                    withEventsField__txtTotalDeduction54D.TextChanged += txtTotalDeduction54B_TextChanged;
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
                var withEventsField__sprCGDeduction54D = _sprCGDeduction54D;
                if (withEventsField__sprCGDeduction54D is object)
                {
                    withEventsField__sprCGDeduction54D.Change -= sprCGDeduction54D_Change;
                    withEventsField__sprCGDeduction54D.Advance -= sprCGDeduction54D_Advance;
                }

                _sprCGDeduction54D = value;
                withEventsField__sprCGDeduction54D = _sprCGDeduction54D;
                if (withEventsField__sprCGDeduction54D is object)
                {
                    withEventsField__sprCGDeduction54D.Change += sprCGDeduction54D_Change;
                    withEventsField__sprCGDeduction54D.Advance += sprCGDeduction54D_Advance;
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
