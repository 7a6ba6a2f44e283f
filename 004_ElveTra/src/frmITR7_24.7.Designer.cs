using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
        {
            get
            {
                return _sprLTCG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprLTCG_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprLTCG_ButtonClicked;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprLTCG;
                if (fpSpread != null)
                {
                    fpSpread.Change -= obj;
                    fpSpread.ButtonClicked -= obj2;
                }
                _sprLTCG = value;
                fpSpread = _sprLTCG;
                if (fpSpread != null)
                {
                    fpSpread.Change += obj;
                    fpSpread.ButtonClicked += obj2;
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

        internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
        {
            get
            {
                return _sprCGSetOffLOsses;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprCGSetOffLOsses_Change;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprCGSetOffLOsses;
                if (fpSpread != null)
                {
                    fpSpread.Change -= obj;
                }
                _sprCGSetOffLOsses = value;
                fpSpread = _sprCGSetOffLOsses;
                if (fpSpread != null)
                {
                    fpSpread.Change += obj;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
        {
            get
            {
                return _sprCGSetOffLOsses_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGSetOffLOsses_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalCG
        {
            get
            {
                return _txtTotalCG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtTotalCG_TextChanged;
                System.Windows.Forms.TextBox textBox = _txtTotalCG;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }
                _txtTotalCG = value;
                textBox = _txtTotalCG;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label750
        {
            get
            {
                return _Label750;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label750 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label751
        {
            get
            {
                return _Label751;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label751 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
        {
            get
            {
                return _sprBPSetOff;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBPSetOff = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
        {
            get
            {
                return _sprBPSetOff_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBPSetOff_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate12
        {
            get
            {
                return _txtAccumulate12;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAccumulate12 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate11
        {
            get
            {
                return _txtAccumulate11;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAccumulate11 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate4
        {
            get
            {
                return _txtAccumulate4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAccumulate4 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate10
        {
            get
            {
                return _txtAccumulate10;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAccumulate10 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAccumulate13
        {
            get
            {
                return _txtAccumulate13;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAccumulate13 = value;
            }
        }

        public virtual System.Windows.Forms.TextBox txtPurposeOfContribution
        {
            get
            {
                return _txtPurposeOfContribution;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPurposeOfContribution = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label757
        {
            get
            {
                return _Label757;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label757 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalLTCG
        {
            get
            {
                return _txtTotalLTCG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalLTCG = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label758
        {
            get
            {
                return _Label758;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label758 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label759
        {
            get
            {
                return _Label759;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label759 = value;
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
                _txtTotalDeduction54GA = value;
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
                FarPoint.Win.Spread.ChangeEventHandler obj = sprCGDeduction54GA_Change;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprCGDeduction54GA_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprCGDeduction54GA;
                if (fpSpread != null)
                {
                    fpSpread.Change -= obj;
                    fpSpread.Advance -= obj2;
                }
                _sprCGDeduction54GA = value;
                fpSpread = _sprCGDeduction54GA;
                if (fpSpread != null)
                {
                    fpSpread.Change += obj;
                    fpSpread.Advance += obj2;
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

        internal virtual System.Windows.Forms.Label Label761
        {
            get
            {
                return _Label761;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label761 = value;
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
                _txtTotalDeduction54G = value;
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
                FarPoint.Win.Spread.ChangeEventHandler obj = sprCGDeduction54G_Change;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprCGDeduction54G_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprCGDeduction54G;
                if (fpSpread != null)
                {
                    fpSpread.Change -= obj;
                    fpSpread.Advance -= obj2;
                }
                _sprCGDeduction54G = value;
                fpSpread = _sprCGDeduction54G;
                if (fpSpread != null)
                {
                    fpSpread.Change += obj;
                    fpSpread.Advance += obj2;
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

        internal virtual System.Windows.Forms.Label Label762
        {
            get
            {
                return _Label762;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label762 = value;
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
                _txtTotalDeduction54EC = value;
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
                FarPoint.Win.Spread.ChangeEventHandler obj = sprCGDeduction54EC_Change;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprCGDeduction54EC_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprCGDeduction54EC;
                if (fpSpread != null)
                {
                    fpSpread.Change -= obj;
                    fpSpread.Advance -= obj2;
                }
                _sprCGDeduction54EC = value;
                fpSpread = _sprCGDeduction54EC;
                if (fpSpread != null)
                {
                    fpSpread.Change += obj;
                    fpSpread.Advance += obj2;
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

        internal virtual System.Windows.Forms.Label Label764
        {
            get
            {
                return _Label764;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label764 = value;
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
                _txtTotalDeduction54D = value;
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
                FarPoint.Win.Spread.ChangeEventHandler obj = sprCGDeduction54D_Change;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprCGDeduction54D_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprCGDeduction54D;
                if (fpSpread != null)
                {
                    fpSpread.Change -= obj;
                    fpSpread.Advance -= obj2;
                }
                _sprCGDeduction54D = value;
                fpSpread = _sprCGDeduction54D;
                if (fpSpread != null)
                {
                    fpSpread.Change += obj;
                    fpSpread.Advance += obj2;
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

        internal virtual System.Windows.Forms.Label Label765
        {
            get
            {
                return _Label765;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label765 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label768
        {
            get
            {
                return _Label768;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label768 = value;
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

        internal virtual System.Windows.Forms.TextBox txtLTCGSpecialRateIndiaDTAA
        {
            get
            {
                return _txtLTCGSpecialRateIndiaDTAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGSpecialRateIndiaDTAA = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label769
        {
            get
            {
                return _Label769;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label769 = value;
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

        internal virtual System.Windows.Forms.Label Label770
        {
            get
            {
                return _Label770;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label770 = value;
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

        internal virtual System.Windows.Forms.Label Label771
        {
            get
            {
                return _Label771;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label771 = value;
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
                System.EventHandler obj = btnLTCG9_Click;
                System.Windows.Forms.Button button = _btnLTCG9;
                if (button != null)
                {
                    button.Click -= obj;
                }
                _btnLTCG9 = value;
                button = _btnLTCG9;
                if (button != null)
                {
                    button.Click += obj;
                }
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
                FarPoint.Win.Spread.EditorNotifyEventHandler obj = sprDeduct9_ComboCloseUp;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprDeduct9;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= obj;
                }
                _sprDeduct9 = value;
                fpSpread = _sprDeduct9;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += obj;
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

        internal virtual System.Windows.Forms.TextBox txtTISTCGDTAA
        {
            get
            {
                return _txtTISTCGDTAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtTISTCG30Per_TextChanged;
                System.Windows.Forms.TextBox textBox = _txtTISTCGDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }
                _txtTISTCGDTAA = value;
                textBox = _txtTISTCGDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTISTCGApp
        {
            get
            {
                return _txtTISTCGApp;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtTISTCG30Per_TextChanged;
                System.Windows.Forms.TextBox textBox = _txtTISTCGApp;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }
                _txtTISTCGApp = value;
                textBox = _txtTISTCGApp;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTISTCG30Per
        {
            get
            {
                return _txtTISTCG30Per;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtTISTCG30Per_TextChanged;
                System.Windows.Forms.TextBox textBox = _txtTISTCG30Per;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }
                _txtTISTCG30Per = value;
                textBox = _txtTISTCG30Per;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTISTCG15Per
        {
            get
            {
                return _txtTISTCG15Per;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtTISTCG30Per_TextChanged;
                System.Windows.Forms.TextBox textBox = _txtTISTCG15Per;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }
                _txtTISTCG15Per = value;
                textBox = _txtTISTCG15Per;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label782
        {
            get
            {
                return _Label782;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label782 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label781
        {
            get
            {
                return _Label781;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label781 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label780
        {
            get
            {
                return _Label780;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label780 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label779
        {
            get
            {
                return _Label779;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label779 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTILTCGDTAA
        {
            get
            {
                return _txtTILTCGDTAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtTILTCG10Per_TextChanged;
                System.Windows.Forms.TextBox textBox = _txtTILTCGDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged -= obj;
                }
                _txtTILTCGDTAA = value;
                textBox = _txtTILTCGDTAA;
                if (textBox != null)
                {
                    textBox.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label785
        {
            get
            {
                return _Label785;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label785 = value;
            }
        }
    }
}
