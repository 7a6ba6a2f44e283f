using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO.Rendering;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtSTCGNotChargeableToTaxDTAA
        {
            get
            {
                return _txtSTCGNotChargeableToTaxDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGNotChargeableToTaxDTAA = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label315
        {
            get
            {
                return _Label315;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label315 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label316
        {
            get
            {
                return _Label316;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label316 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtLTCGSpecialRateIndiaDTAA
        {
            get
            {
                return _txtLTCGSpecialRateIndiaDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtLTCGSpecialRateIndiaDTAA = _txtLTCGSpecialRateIndiaDTAA;
                if (withEventsField__txtLTCGSpecialRateIndiaDTAA != null)
                {
                    withEventsField__txtLTCGSpecialRateIndiaDTAA.TextChanged -= txtLTCGSpecialRateIndiaDTAA_TextChanged;
                }

                _txtLTCGSpecialRateIndiaDTAA = value;
                if (_txtLTCGSpecialRateIndiaDTAA != null)
                {
                    _txtLTCGSpecialRateIndiaDTAA.TextChanged += txtLTCGSpecialRateIndiaDTAA_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label317
        {
            get
            {
                return _Label317;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label317 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtLTCGNotChargeableTaxDTAA
        {
            get
            {
                return _txtLTCGNotChargeableTaxDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGNotChargeableTaxDTAA = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label318
        {
            get
            {
                return _Label318;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label318 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotalLTCGDTAA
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
        internal virtual System.Windows.Forms.Label Label319
        {
            get
            {
                return _Label319;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label319 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label320
        {
            get
            {
                return _Label320;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label320 = value;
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
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54
        {
            get
            {
                return _txtTotalDeduction54;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTotalDeduction54 = _txtTotalDeduction54;
                if (withEventsField__txtTotalDeduction54 != null)
                {
                    withEventsField__txtTotalDeduction54.TextChanged -= txtTotalDeduction54_TextChanged;
                }

                _txtTotalDeduction54 = value;
                if (_txtTotalDeduction54 != null)
                {
                    _txtTotalDeduction54.TextChanged += txtTotalDeduction54_TextChanged;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54
        {
            get
            {
                return _sprCGDeduction54;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprCGDeduction54 = _sprCGDeduction54;
                if (withEventsField__sprCGDeduction54 != null)
                {
                    withEventsField__sprCGDeduction54.Advance -= sprCGDeduction54_Advance;
                    withEventsField__sprCGDeduction54.Change -= sprCGDeduction54_Change;
                    withEventsField__sprCGDeduction54.MouseDown -= sprCGDeduction54_MouseDown;
                    withEventsField__sprCGDeduction54.Enter -= sprCGDeduction54_Enter;
                    withEventsField__sprCGDeduction54.Leave -= sprCGDeduction54_Leave;
                }

                _sprCGDeduction54 = value;
                if (_sprCGDeduction54 != null)
                {
                    _sprCGDeduction54.Advance += sprCGDeduction54_Advance;
                    _sprCGDeduction54.Change += sprCGDeduction54_Change;
                    _sprCGDeduction54.MouseDown += sprCGDeduction54_MouseDown;
                    _sprCGDeduction54.Enter += sprCGDeduction54_Enter;
                    _sprCGDeduction54.Leave += sprCGDeduction54_Leave;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54_Sheet1
        {
            get
            {
                return _sprCGDeduction54_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label322
        {
            get
            {
                return _Label322;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label322 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54B
        {
            get
            {
                return _txtTotalDeduction54B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTotalDeduction54B = _txtTotalDeduction54B;
                if (withEventsField__txtTotalDeduction54B != null)
                {
                    withEventsField__txtTotalDeduction54B.TextChanged -= txtTotalDeduction54_TextChanged;
                }

                _txtTotalDeduction54B = value;
                if (_txtTotalDeduction54B != null)
                {
                    _txtTotalDeduction54B.TextChanged += txtTotalDeduction54_TextChanged;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54B
        {
            get
            {
                return _sprCGDeduction54B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprCGDeduction54B = _sprCGDeduction54B;
                if (withEventsField__sprCGDeduction54B != null)
                {
                    withEventsField__sprCGDeduction54B.Advance -= sprCGDeduction54B_Advance;
                    withEventsField__sprCGDeduction54B.Change -= sprCGDeduction54B_Change;
                    withEventsField__sprCGDeduction54B.MouseDown -= sprCGDeduction54B_MouseDown;
                    withEventsField__sprCGDeduction54B.Enter -= sprCGDeduction54B_Enter;
                    withEventsField__sprCGDeduction54B.Leave -= sprCGDeduction54B_Leave;
                }

                _sprCGDeduction54B = value;
                if (_sprCGDeduction54B != null)
                {
                    _sprCGDeduction54B.Advance += sprCGDeduction54B_Advance;
                    _sprCGDeduction54B.Change += sprCGDeduction54B_Change;
                    _sprCGDeduction54B.MouseDown += sprCGDeduction54B_MouseDown;
                    _sprCGDeduction54B.Enter += sprCGDeduction54B_Enter;
                    _sprCGDeduction54B.Leave += sprCGDeduction54B_Leave;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54B_Sheet1
        {
            get
            {
                return _sprCGDeduction54B_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54B_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label324
        {
            get
            {
                return _Label324;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label324 = value;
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
                if (withEventsField__sprCGDeduction54D != null)
                {
                    withEventsField__sprCGDeduction54D.Advance -= sprCGDeduction54D_Advance;
                    withEventsField__sprCGDeduction54D.Change -= sprCGDeduction54D_Change;
                    withEventsField__sprCGDeduction54D.MouseDown -= sprCGDeduction54D_MouseDown;
                    withEventsField__sprCGDeduction54D.Enter -= sprCGDeduction54D_Enter;
                    withEventsField__sprCGDeduction54D.Leave -= sprCGDeduction54D_Leave;
                }

                _sprCGDeduction54D = value;
                if (_sprCGDeduction54D != null)
                {
                    _sprCGDeduction54D.Advance += sprCGDeduction54D_Advance;
                    _sprCGDeduction54D.Change += sprCGDeduction54D_Change;
                    _sprCGDeduction54D.MouseDown += sprCGDeduction54D_MouseDown;
                    _sprCGDeduction54D.Enter += sprCGDeduction54D_Enter;
                    _sprCGDeduction54D.Leave += sprCGDeduction54D_Leave;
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
        internal virtual System.Windows.Forms.Label Label326
        {
            get
            {
                return _Label326;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label326 = value;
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
                if (withEventsField__txtTotalDeduction54D != null)
                {
                    withEventsField__txtTotalDeduction54D.TextChanged -= txtTotalDeduction54_TextChanged;
                }

                _txtTotalDeduction54D = value;
                if (_txtTotalDeduction54D != null)
                {
                    _txtTotalDeduction54D.TextChanged += txtTotalDeduction54_TextChanged;
                }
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
                if (withEventsField__txtTotalDeduction54EC != null)
                {
                    withEventsField__txtTotalDeduction54EC.TextChanged -= txtTotalDeduction54_TextChanged;
                }

                _txtTotalDeduction54EC = value;
                if (_txtTotalDeduction54EC != null)
                {
                    _txtTotalDeduction54EC.TextChanged += txtTotalDeduction54_TextChanged;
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
                if (withEventsField__sprCGDeduction54EC != null)
                {
                    withEventsField__sprCGDeduction54EC.Advance -= sprCGDeduction54EC_Advance;
                    withEventsField__sprCGDeduction54EC.Change -= sprCGDeduction54EC_Change;
                    withEventsField__sprCGDeduction54EC.MouseDown -= sprCGDeduction54EC_MouseDown;
                    withEventsField__sprCGDeduction54EC.Enter -= sprCGDeduction54EC_Enter;
                    withEventsField__sprCGDeduction54EC.Leave -= sprCGDeduction54EC_Leave;
                }

                _sprCGDeduction54EC = value;
                if (_sprCGDeduction54EC != null)
                {
                    _sprCGDeduction54EC.Advance += sprCGDeduction54EC_Advance;
                    _sprCGDeduction54EC.Change += sprCGDeduction54EC_Change;
                    _sprCGDeduction54EC.MouseDown += sprCGDeduction54EC_MouseDown;
                    _sprCGDeduction54EC.Enter += sprCGDeduction54EC_Enter;
                    _sprCGDeduction54EC.Leave += sprCGDeduction54EC_Leave;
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
        internal virtual System.Windows.Forms.Label Label330
        {
            get
            {
                return _Label330;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label330 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54F
        {
            get
            {
                return _txtTotalDeduction54F;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTotalDeduction54F = _txtTotalDeduction54F;
                if (withEventsField__txtTotalDeduction54F != null)
                {
                    withEventsField__txtTotalDeduction54F.TextChanged -= txtTotalDeduction54_TextChanged;
                }

                _txtTotalDeduction54F = value;
                if (_txtTotalDeduction54F != null)
                {
                    _txtTotalDeduction54F.TextChanged += txtTotalDeduction54_TextChanged;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54F
        {
            get
            {
                return _sprCGDeduction54F;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprCGDeduction54F = _sprCGDeduction54F;
                if (withEventsField__sprCGDeduction54F != null)
                {
                    withEventsField__sprCGDeduction54F.Advance -= sprCGDeduction54F_Advance;
                    withEventsField__sprCGDeduction54F.Change -= sprCGDeduction54F_Change;
                    withEventsField__sprCGDeduction54F.MouseDown -= sprCGDeduction54F_MouseDown;
                    withEventsField__sprCGDeduction54F.Enter -= sprCGDeduction54F_Enter;
                    withEventsField__sprCGDeduction54F.Leave -= sprCGDeduction54F_Leave;
                }

                _sprCGDeduction54F = value;
                if (_sprCGDeduction54F != null)
                {
                    _sprCGDeduction54F.Advance += sprCGDeduction54F_Advance;
                    _sprCGDeduction54F.Change += sprCGDeduction54F_Change;
                    _sprCGDeduction54F.MouseDown += sprCGDeduction54F_MouseDown;
                    _sprCGDeduction54F.Enter += sprCGDeduction54F_Enter;
                    _sprCGDeduction54F.Leave += sprCGDeduction54F_Leave;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54F_Sheet1
        {
            get
            {
                return _sprCGDeduction54F_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54F_Sheet1 = value;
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
                if (withEventsField__txtTotalDeduction54G != null)
                {
                    withEventsField__txtTotalDeduction54G.TextChanged -= txtTotalDeduction54_TextChanged;
                }

                _txtTotalDeduction54G = value;
                if (_txtTotalDeduction54G != null)
                {
                    _txtTotalDeduction54G.TextChanged += txtTotalDeduction54_TextChanged;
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
                if (withEventsField__sprCGDeduction54G != null)
                {
                    withEventsField__sprCGDeduction54G.Advance -= sprCGDeduction54G_Advance;
                    withEventsField__sprCGDeduction54G.Change -= sprCGDeduction54G_Change;
                    withEventsField__sprCGDeduction54G.MouseDown -= sprCGDeduction54G_MouseDown;
                    withEventsField__sprCGDeduction54G.Enter -= sprCGDeduction54G_Enter;
                    withEventsField__sprCGDeduction54G.Leave -= sprCGDeduction54G_Leave;
                }

                _sprCGDeduction54G = value;
                if (_sprCGDeduction54G != null)
                {
                    _sprCGDeduction54G.Advance += sprCGDeduction54G_Advance;
                    _sprCGDeduction54G.Change += sprCGDeduction54G_Change;
                    _sprCGDeduction54G.MouseDown += sprCGDeduction54G_MouseDown;
                    _sprCGDeduction54G.Enter += sprCGDeduction54G_Enter;
                    _sprCGDeduction54G.Leave += sprCGDeduction54G_Leave;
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
        internal virtual System.Windows.Forms.Label Label332
        {
            get
            {
                return _Label332;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label332 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label334
        {
            get
            {
                return _Label334;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label334 = value;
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
                if (withEventsField__txtTotalDeduction54GA != null)
                {
                    withEventsField__txtTotalDeduction54GA.TextChanged -= txtTotalDeduction54_TextChanged;
                }

                _txtTotalDeduction54GA = value;
                if (_txtTotalDeduction54GA != null)
                {
                    _txtTotalDeduction54GA.TextChanged += txtTotalDeduction54_TextChanged;
                }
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
                if (withEventsField__sprCGDeduction54GA != null)
                {
                    withEventsField__sprCGDeduction54GA.Advance -= sprCGDeduction54GA_Advance;
                    withEventsField__sprCGDeduction54GA.Change -= sprCGDeduction54GA_Change;
                    withEventsField__sprCGDeduction54GA.MouseDown -= sprCGDeduction54GA_MouseDown;
                    withEventsField__sprCGDeduction54GA.Enter -= sprCGDeduction54GA_Enter;
                    withEventsField__sprCGDeduction54GA.Leave -= sprCGDeduction54GA_Leave;
                }

                _sprCGDeduction54GA = value;
                if (_sprCGDeduction54GA != null)
                {
                    _sprCGDeduction54GA.Advance += sprCGDeduction54GA_Advance;
                    _sprCGDeduction54GA.Change += sprCGDeduction54GA_Change;
                    _sprCGDeduction54GA.MouseDown += sprCGDeduction54GA_MouseDown;
                    _sprCGDeduction54GA.Enter += sprCGDeduction54GA_Enter;
                    _sprCGDeduction54GA.Leave += sprCGDeduction54GA_Leave;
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
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction115F
        {
            get
            {
                return _txtTotalDeduction115F;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTotalDeduction115F = _txtTotalDeduction115F;
                if (withEventsField__txtTotalDeduction115F != null)
                {
                    withEventsField__txtTotalDeduction115F.TextChanged -= txtTotalDeduction54_TextChanged;
                }

                _txtTotalDeduction115F = value;
                if (_txtTotalDeduction115F != null)
                {
                    _txtTotalDeduction115F.TextChanged += txtTotalDeduction54_TextChanged;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction115F
        {
            get
            {
                return _sprCGDeduction115F;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprCGDeduction115F = _sprCGDeduction115F;
                if (withEventsField__sprCGDeduction115F != null)
                {
                    withEventsField__sprCGDeduction115F.Advance -= sprCGDeduction115F_Advance;
                    withEventsField__sprCGDeduction115F.Change -= sprCGDeduction115F_Change;
                    withEventsField__sprCGDeduction115F.MouseDown -= sprCGDeduction115F_MouseDown;
                    withEventsField__sprCGDeduction115F.Enter -= sprCGDeduction115F_Enter;
                    withEventsField__sprCGDeduction115F.Leave -= sprCGDeduction115F_Leave;
                }

                _sprCGDeduction115F = value;
                if (_sprCGDeduction115F != null)
                {
                    _sprCGDeduction115F.Advance += sprCGDeduction115F_Advance;
                    _sprCGDeduction115F.Change += sprCGDeduction115F_Change;
                    _sprCGDeduction115F.MouseDown += sprCGDeduction115F_MouseDown;
                    _sprCGDeduction115F.Enter += sprCGDeduction115F_Enter;
                    _sprCGDeduction115F.Leave += sprCGDeduction115F_Leave;
                }
            }
        }
    }
}
