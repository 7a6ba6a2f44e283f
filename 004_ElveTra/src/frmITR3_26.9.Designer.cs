using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtTot562x
        {
            get { return _txtTot562x; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTot562x != null)
                    _txtTot562x.TextChanged -= txtDividendsIncome_TextChanged;
                _txtTot562x = value;
                if (_txtTot562x != null)
                    _txtTot562x.TextChanged += txtDividendsIncome_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label368
        {
            get { return _Label368; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label368 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x
        {
            get { return _txtanyotherpropinadeqcons562x; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtanyotherpropinadeqcons562x != null)
                    _txtanyotherpropinadeqcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                _txtanyotherpropinadeqcons562x = value;
                if (_txtanyotherpropinadeqcons562x != null)
                    _txtanyotherpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x
        {
            get { return _txtanyotherpropwithoutcons562x; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtanyotherpropwithoutcons562x != null)
                    _txtanyotherpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                _txtanyotherpropwithoutcons562x = value;
                if (_txtanyotherpropwithoutcons562x != null)
                    _txtanyotherpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtimmovpropinadeqcons562x
        {
            get { return _txtimmovpropinadeqcons562x; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtimmovpropinadeqcons562x != null)
                    _txtimmovpropinadeqcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                _txtimmovpropinadeqcons562x = value;
                if (_txtimmovpropinadeqcons562x != null)
                    _txtimmovpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtimmovpropwithoutcons562x
        {
            get { return _txtimmovpropwithoutcons562x; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtimmovpropwithoutcons562x != null)
                    _txtimmovpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                _txtimmovpropwithoutcons562x = value;
                if (_txtimmovpropwithoutcons562x != null)
                    _txtimmovpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x
        {
            get { return _txtOSaggrtvaluewithoutcons562x; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOSaggrtvaluewithoutcons562x != null)
                    _txtOSaggrtvaluewithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                _txtOSaggrtvaluewithoutcons562x = value;
                if (_txtOSaggrtvaluewithoutcons562x != null)
                    _txtOSaggrtvaluewithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label367
        {
            get { return _Label367; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label367 = value; }
        }

        internal virtual System.Windows.Forms.Label Label365
        {
            get { return _Label365; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label365 = value; }
        }

        internal virtual System.Windows.Forms.Label Label364
        {
            get { return _Label364; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label364 = value; }
        }

        internal virtual System.Windows.Forms.Label Label363
        {
            get { return _Label363; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label363 = value; }
        }

        internal virtual System.Windows.Forms.Label Label362
        {
            get { return _Label362; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label362 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtOSOthers
        {
            get { return _txtOSOthers; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOSOthers != null)
                    _txtOSOthers.TextChanged -= txtDividendsIncome_TextChanged;
                _txtOSOthers = value;
                if (_txtOSOthers != null)
                    _txtOSOthers.TextChanged += txtDividendsIncome_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label150
        {
            get { return _Label150; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label150 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtOtherGrossIncome
        {
            get { return _txtOtherGrossIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOtherGrossIncome != null)
                    _txtOtherGrossIncome.TextChanged -= txtOtherGrossIncome_TextChanged;
                _txtOtherGrossIncome = value;
                if (_txtOtherGrossIncome != null)
                    _txtOtherGrossIncome.TextChanged += txtOtherGrossIncome_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label175
        {
            get { return _Label175; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label175 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSOther
        {
            get { return _sprOSOther; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprOSOther != null)
                {
                    _sprOSOther.Advance -= sprOSOther_Advance;
                    ((System.Windows.Forms.Control)_sprOSOther).MouseDown -= sprOSOther_MouseDown;
                    ((System.Windows.Forms.Control)_sprOSOther).Enter -= sprOSOther_Enter;
                    ((System.Windows.Forms.Control)_sprOSOther).Leave -= sprOSOther_Leave;
                    _sprOSOther.Change -= sprOSOther_Change;
                }
                _sprOSOther = value;
                if (_sprOSOther != null)
                {
                    _sprOSOther.Advance += sprOSOther_Advance;
                    ((System.Windows.Forms.Control)_sprOSOther).MouseDown += sprOSOther_MouseDown;
                    ((System.Windows.Forms.Control)_sprOSOther).Enter += sprOSOther_Enter;
                    ((System.Windows.Forms.Control)_sprOSOther).Leave += sprOSOther_Leave;
                    _sprOSOther.Change += sprOSOther_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1
        {
            get { return _sprOSOther_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOSOther_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtOS_SI_PassIncome
        {
            get { return _txtOS_SI_PassIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOS_SI_PassIncome != null)
                    _txtOS_SI_PassIncome.TextChanged -= txtWinningFromLotteries_TextChanged;
                _txtOS_SI_PassIncome = value;
                if (_txtOS_SI_PassIncome != null)
                    _txtOS_SI_PassIncome.TextChanged += txtWinningFromLotteries_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69D
        {
            get { return _txtOS69D; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOS69D != null)
                    _txtOS69D.TextChanged -= txtOS68_TextChanged;
                _txtOS69D = value;
                if (_txtOS69D != null)
                    _txtOS69D.TextChanged += txtOS68_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSTotSI
        {
            get { return _txtOSTotSI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOSTotSI != null)
                    _txtOSTotSI.TextChanged -= txtIncomeFrmOthSrc_TextChanged;
                _txtOSTotSI = value;
                if (_txtOSTotSI != null)
                    _txtOSTotSI.TextChanged += txtIncomeFrmOthSrc_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS68
        {
            get { return _txtOS68; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOS68 != null)
                    _txtOS68.TextChanged -= txtOS68_TextChanged;
                _txtOS68 = value;
                if (_txtOS68 != null)
                    _txtOS68.TextChanged += txtOS68_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69
        {
            get { return _txtOS69; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOS69 != null)
                    _txtOS69.TextChanged -= txtOS68_TextChanged;
                _txtOS69 = value;
                if (_txtOS69 != null)
                    _txtOS69.TextChanged += txtOS68_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69A
        {
            get { return _txtOS69A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOS69A != null)
                    _txtOS69A.TextChanged -= txtOS68_TextChanged;
                _txtOS69A = value;
                if (_txtOS69A != null)
                    _txtOS69A.TextChanged += txtOS68_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69B
        {
            get { return _txtOS69B; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOS69B != null)
                    _txtOS69B.TextChanged -= txtOS68_TextChanged;
                _txtOS69B = value;
                if (_txtOS69B != null)
                    _txtOS69B.TextChanged += txtOS68_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69C
        {
            get { return _txtOS69C; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOS69C != null)
                    _txtOS69C.TextChanged -= txtOS68_TextChanged;
                _txtOS69C = value;
                if (_txtOS69C != null)
                    _txtOS69C.TextChanged += txtOS68_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSTot115BBE
        {
            get { return _txtOSTot115BBE; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOSTot115BBE != null)
                    _txtOSTot115BBE.TextChanged -= txtWinningFromLotteries_TextChanged;
                _txtOSTot115BBE = value;
                if (_txtOSTot115BBE != null)
                    _txtOSTot115BBE.TextChanged += txtWinningFromLotteries_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label138
        {
            get { return _Label138; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label138 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
        {
            get { return _sprOSSI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprOSSI != null)
                {
                    _sprOSSI.Advance -= sprOSSI_Advance;
                    ((System.Windows.Forms.Control)_sprOSSI).MouseDown -= sprOSSI_MouseDown;
                    ((System.Windows.Forms.Control)_sprOSSI).Enter -= sprOSSI_Enter;
                    ((System.Windows.Forms.Control)_sprOSSI).Leave -= sprOSSI_Leave;
                    _sprOSSI.Change -= sprOSSI_Change;
                }
                _sprOSSI = value;
                if (_sprOSSI != null)
                {
                    _sprOSSI.Advance += sprOSSI_Advance;
                    ((System.Windows.Forms.Control)_sprOSSI).MouseDown += sprOSSI_MouseDown;
                    ((System.Windows.Forms.Control)_sprOSSI).Enter += sprOSSI_Enter;
                    ((System.Windows.Forms.Control)_sprOSSI).Leave += sprOSSI_Leave;
                    _sprOSSI.Change += sprOSSI_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1
        {
            get { return _sprOSSI_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOSSI_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label378
        {
            get { return _Label378; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label378 = value; }
        }

        internal virtual System.Windows.Forms.Label Label377
        {
            get { return _Label377; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label377 = value; }
        }

        internal virtual System.Windows.Forms.Label Label376
        {
            get { return _Label376; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label376 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtOSPFTax
        {
            get { return _txtOSPFTax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtOSPFTax = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtOSPFIncome
        {
            get { return _txtOSPFIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOSPFIncome != null)
                    _txtOSPFIncome.TextChanged -= txtWinningFromLotteries_TextChanged;
                _txtOSPFIncome = value;
                if (_txtOSPFIncome != null)
                    _txtOSPFIncome.TextChanged += txtWinningFromLotteries_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label375
        {
            get { return _Label375; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label375 = value; }
        }

        internal virtual System.Windows.Forms.Label Label374
        {
            get { return _Label374; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label374 = value; }
        }

        internal virtual System.Windows.Forms.Label Label373
        {
            get { return _Label373; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label373 = value; }
        }

        internal virtual System.Windows.Forms.Label Label372
        {
            get { return _Label372; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label372 = value; }
        }

        internal virtual System.Windows.Forms.Label Label371
        {
            get { return _Label371; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label371 = value; }
        }

        internal virtual System.Windows.Forms.Label Label370
        {
            get { return _Label370; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label370 = value; }
        }

        internal virtual System.Windows.Forms.Label Label369
        {
            get { return _Label369; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label369 = value; }
        }

        internal virtual System.Windows.Forms.Label Label366
        {
            get { return _Label366; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label366 = value; }
        }

        internal virtual System.Windows.Forms.Label Label234
        {
            get { return _Label234; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label234 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtIncChrgAtSpecialRate
        {
            get { return _txtIncChrgAtSpecialRate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtIncChrgAtSpecialRate != null)
                    _txtIncChrgAtSpecialRate.TextChanged -= txtWinningFromLotteries_TextChanged;
                _txtIncChrgAtSpecialRate = value;
                if (_txtIncChrgAtSpecialRate != null)
                    _txtIncChrgAtSpecialRate.TextChanged += txtWinningFromLotteries_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtWinningFromLotteries
        {
            get { return _txtWinningFromLotteries; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtWinningFromLotteries != null)
                    _txtWinningFromLotteries.TextChanged -= txtWinningFromLotteries_TextChanged;
                _txtWinningFromLotteries = value;
                if (_txtWinningFromLotteries != null)
                    _txtWinningFromLotteries.TextChanged += txtWinningFromLotteries_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label233
        {
            get { return _Label233; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label233 = value; }
        }

        internal virtual System.Windows.Forms.Label Label232
        {
            get { return _Label232; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label232 = value; }
        }

        internal virtual System.Windows.Forms.Label Label149
        {
            get { return _Label149; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label149 = value; }
        }

        internal virtual System.Windows.Forms.Label Label154
        {
            get { return _Label154; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label154 = value; }
        }
    }
}
