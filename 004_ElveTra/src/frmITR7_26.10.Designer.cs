using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    [DesignerGenerated()]
    public partial class frmITR7_26 : Form
    {
        internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
        {
            get { return _sprLTCG; }
            set
            {
                if (_sprLTCG != null)
                {
                    _sprLTCG.Change -= sprLTCG_Change;
                    _sprLTCG.ButtonClicked -= sprLTCG_ButtonClicked;
                }
                _sprLTCG = value;
                if (_sprLTCG != null)
                {
                    _sprLTCG.Change += sprLTCG_Change;
                    _sprLTCG.ButtonClicked += sprLTCG_ButtonClicked;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
        {
            get { return _sprLTCG_Sheet1; }
            set
            {
                _sprLTCG_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
        {
            get { return _sprCGSetOffLOsses; }
            set
            {
                if (_sprCGSetOffLOsses != null)
                {
                    _sprCGSetOffLOsses.Change -= sprCGSetOffLOsses_Change;
                }
                _sprCGSetOffLOsses = value;
                if (_sprCGSetOffLOsses != null)
                {
                    _sprCGSetOffLOsses.Change += sprCGSetOffLOsses_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
        {
            get { return _sprCGSetOffLOsses_Sheet1; }
            set
            {
                _sprCGSetOffLOsses_Sheet1 = value;
            }
        }

        internal virtual TextBox txtTotalCG
        {
            get { return _txtTotalCG; }
            set
            {
                if (_txtTotalCG != null)
                {
                    _txtTotalCG.TextChanged -= txtTotalCG_TextChanged;
                }
                _txtTotalCG = value;
                if (_txtTotalCG != null)
                {
                    _txtTotalCG.TextChanged += txtTotalCG_TextChanged;
                }
            }
        }

        internal virtual Label Label750 { get; set; }

        internal virtual Label Label751 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
        {
            get { return _sprBPSetOff_Sheet1; }
            set
            {
                _sprBPSetOff_Sheet1 = value;
            }
        }

        internal virtual TextBox txtAccumulate12 { get; set; }

        internal virtual TextBox txtAccumulate11 { get; set; }

        internal virtual TextBox txtAccumulate4 { get; set; }

        internal virtual TextBox txtAccumulate10 { get; set; }

        internal virtual TextBox txtAccumulate13 { get; set; }
        public virtual TextBox txtPurposeOfContribution { get; set; }

        internal virtual Label Label757 { get; set; }

        internal virtual TextBox txtTotalLTCG { get; set; }

        internal virtual Label Label758 { get; set; }

        internal virtual Label Label759 { get; set; }

        internal virtual TextBox txtTotalDeduction54GA { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54GA
        {
            get { return _sprCGDeduction54GA; }
            set
            {
                if (_sprCGDeduction54GA != null)
                {
                    _sprCGDeduction54GA.Change -= sprCGDeduction54GA_Change;
                    _sprCGDeduction54GA.Advance -= sprCGDeduction54GA_Advance;
                }
                _sprCGDeduction54GA = value;
                if (_sprCGDeduction54GA != null)
                {
                    _sprCGDeduction54GA.Change += sprCGDeduction54GA_Change;
                    _sprCGDeduction54GA.Advance += sprCGDeduction54GA_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54GA_Sheet1
        {
            get { return _sprCGDeduction54GA_Sheet1; }
            set
            {
                _sprCGDeduction54GA_Sheet1 = value;
            }
        }

        internal virtual Label Label761 { get; set; }

        internal virtual TextBox txtTotalDeduction54G { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54G
        {
            get { return _sprCGDeduction54G; }
            set
            {
                if (_sprCGDeduction54G != null)
                {
                    _sprCGDeduction54G.Change -= sprCGDeduction54G_Change;
                    _sprCGDeduction54G.Advance -= sprCGDeduction54G_Advance;
                }
                _sprCGDeduction54G = value;
                if (_sprCGDeduction54G != null)
                {
                    _sprCGDeduction54G.Change += sprCGDeduction54G_Change;
                    _sprCGDeduction54G.Advance += sprCGDeduction54G_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54G_Sheet1
        {
            get { return _sprCGDeduction54G_Sheet1; }
            set
            {
                _sprCGDeduction54G_Sheet1 = value;
            }
        }

        internal virtual Label Label762 { get; set; }

        internal virtual TextBox txtTotalDeduction54EC { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
        {
            get { return _sprCGDeduction54EC; }
            set
            {
                if (_sprCGDeduction54EC != null)
                {
                    _sprCGDeduction54EC.Change -= sprCGDeduction54EC_Change;
                    _sprCGDeduction54EC.Advance -= sprCGDeduction54EC_Advance;
                }
                _sprCGDeduction54EC = value;
                if (_sprCGDeduction54EC != null)
                {
                    _sprCGDeduction54EC.Change += sprCGDeduction54EC_Change;
                    _sprCGDeduction54EC.Advance += sprCGDeduction54EC_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1
        {
            get { return _sprCGDeduction54EC_Sheet1; }
            set
            {
                _sprCGDeduction54EC_Sheet1 = value;
            }
        }

        internal virtual Label Label764 { get; set; }

        internal virtual TextBox txtTotalDeduction54D { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54D
        {
            get { return _sprCGDeduction54D; }
            set
            {
                if (_sprCGDeduction54D != null)
                {
                    _sprCGDeduction54D.Change -= sprCGDeduction54D_Change;
                    _sprCGDeduction54D.Advance -= sprCGDeduction54D_Advance;
                }
                _sprCGDeduction54D = value;
                if (_sprCGDeduction54D != null)
                {
                    _sprCGDeduction54D.Change += sprCGDeduction54D_Change;
                    _sprCGDeduction54D.Advance += sprCGDeduction54D_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54D_Sheet1
        {
            get { return _sprCGDeduction54D_Sheet1; }
            set
            {
                _sprCGDeduction54D_Sheet1 = value;
            }
        }

        internal virtual Label Label765 { get; set; }

        internal virtual Label Label768 { get; set; }

        internal virtual TextBox txtTotalDeductClaim { get; set; }

        internal virtual Panel pnlLTCG9 { get; set; }

        internal virtual TextBox txtLTCGSpecialRateIndiaDTAA { get; set; }

        internal virtual Label Label769 { get; set; }

        internal virtual TextBox txtLTCGNotChargeableTaxDTAA { get; set; }

        internal virtual Label Label770 { get; set; }

        internal virtual TextBox txtTotalLTCGDTAA { get; set; }

        internal virtual Label Label771 { get; set; }

        internal virtual Button btnLTCG9
        {
            get { return _btnLTCG9; }
            set
            {
                if (_btnLTCG9 != null)
                {
                    _btnLTCG9.Click -= btnLTCG9_Click;
                }
                _btnLTCG9 = value;
                if (_btnLTCG9 != null)
                {
                    _btnLTCG9.Click += btnLTCG9_Click;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9
        {
            get { return _sprDeduct9; }
            set
            {
                if (_sprDeduct9 != null)
                {
                    _sprDeduct9.ComboCloseUp -= sprDeduct9_ComboCloseUp;
                }
                _sprDeduct9 = value;
                if (_sprDeduct9 != null)
                {
                    _sprDeduct9.ComboCloseUp += sprDeduct9_ComboCloseUp;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1
        {
            get { return _sprDeduct9_Sheet1; }
            set
            {
                _sprDeduct9_Sheet1 = value;
            }
        }

        internal virtual TextBox txtTISTCGDTAA
        {
            get { return _txtTISTCGDTAA; }
            set
            {
                if (_txtTISTCGDTAA != null)
                {
                    _txtTISTCGDTAA.TextChanged -= txtTISTCG30Per_TextChanged;
                }
                _txtTISTCGDTAA = value;
                if (_txtTISTCGDTAA != null)
                {
                    _txtTISTCGDTAA.TextChanged += txtTISTCG30Per_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTISTCGApp
        {
            get { return _txtTISTCGApp; }
            set
            {
                if (_txtTISTCGApp != null)
                {
                    _txtTISTCGApp.TextChanged -= txtTISTCG30Per_TextChanged;
                }
                _txtTISTCGApp = value;
                if (_txtTISTCGApp != null)
                {
                    _txtTISTCGApp.TextChanged += txtTISTCG30Per_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTISTCG30Per
        {
            get { return _txtTISTCG30Per; }
            set
            {
                if (_txtTISTCG30Per != null)
                {
                    _txtTISTCG30Per.TextChanged -= txtTISTCG30Per_TextChanged;
                }
                _txtTISTCG30Per = value;
                if (_txtTISTCG30Per != null)
                {
                    _txtTISTCG30Per.TextChanged += txtTISTCG30Per_TextChanged;
                }
            }
        }

        internal virtual Label Label782 { get; set; }

        internal virtual Label Label781 { get; set; }

        internal virtual Label Label780 { get; set; }

        internal virtual TextBox txtTILTCGDTAA
        {
            get { return _txtTILTCGDTAA; }
            set
            {
                if (_txtTILTCGDTAA != null)
                {
                    _txtTILTCGDTAA.TextChanged -= txtTILTCG10Per_TextChanged;
                }
                _txtTILTCGDTAA = value;
                if (_txtTILTCGDTAA != null)
                {
                    _txtTILTCGDTAA.TextChanged += txtTILTCG10Per_TextChanged;
                }
            }
        }

        internal virtual Label Label785 { get; set; }

        internal virtual Label Label810 { get; set; }

        internal virtual TextBox txtT2LTCGDTAA
        {
            get { return _txtT2LTCGDTAA; }
            set
            {
                if (_txtT2LTCGDTAA != null)
                {
                    _txtT2LTCGDTAA.TextChanged -= txtT2LTCGDTAA_TextChanged;
                }
                _txtT2LTCGDTAA = value;
                if (_txtT2LTCGDTAA != null)
                {
                    _txtT2LTCGDTAA.TextChanged += txtT2LTCGDTAA_TextChanged;
                }
            }
        }

        internal virtual Label Label382 { get; set; }
    }
}
