using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        internal virtual TextBox txtSal16ia
        {
            get
            {
                return _txtSal16ia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSal16ia_TextChanged;
                TextBox txtSal16ia = _txtSal16ia;
                if (txtSal16ia != null)
                {
                    txtSal16ia.TextChanged -= value2;
                }
                _txtSal16ia = value;
                txtSal16ia = _txtSal16ia;
                if (txtSal16ia != null)
                {
                    txtSal16ia.TextChanged += value2;
                }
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

        internal virtual Label Label395
        {
            get
            {
                return _Label395;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label395 = value;
            }
        }

        internal virtual Label Label394
        {
            get
            {
                return _Label394;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label394 = value;
            }
        }

        internal virtual Label Label360
        {
            get
            {
                return _Label360;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label360 = value;
            }
        }

        internal virtual Label Label361
        {
            get
            {
                return _Label361;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label361 = value;
            }
        }

        internal virtual TextBox txtNetSalary
        {
            get
            {
                return _txtNetSalary;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtNetSalary_TextChanged;
                TextBox txtNetSalary = _txtNetSalary;
                if (txtNetSalary != null)
                {
                    txtNetSalary.TextChanged -= value2;
                }
                _txtNetSalary = value;
                txtNetSalary = _txtNetSalary;
                if (txtNetSalary != null)
                {
                    txtNetSalary.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label139
        {
            get
            {
                return _Label139;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label139 = value;
            }
        }

        internal virtual Label Label137
        {
            get
            {
                return _Label137;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label137 = value;
            }
        }

        internal virtual TextBox txtOSPassInc
        {
            get
            {
                return _txtOSPassInc;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOSbnksaving_TextChanged;
                TextBox txtOSPassInc = _txtOSPassInc;
                if (txtOSPassInc != null)
                {
                    txtOSPassInc.TextChanged -= value2;
                }
                _txtOSPassInc = value;
                txtOSPassInc = _txtOSPassInc;
                if (txtOSPassInc != null)
                {
                    txtOSPassInc.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label140
        {
            get
            {
                return _Label140;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label140 = value;
            }
        }

        internal virtual TextBox txtTot562x
        {
            get
            {
                return _txtTot562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtDividendsIncome_TextChanged;
                TextBox txtTot562x = _txtTot562x;
                if (txtTot562x != null)
                {
                    txtTot562x.TextChanged -= value2;
                }
                _txtTot562x = value;
                txtTot562x = _txtTot562x;
                if (txtTot562x != null)
                {
                    txtTot562x.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label368
        {
            get
            {
                return _Label368;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label368 = value;
            }
        }

        internal virtual TextBox txtanyotherpropinadeqcons562x
        {
            get
            {
                return _txtanyotherpropinadeqcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                TextBox txtanyotherpropinadeqcons562x = _txtanyotherpropinadeqcons562x;
                if (txtanyotherpropinadeqcons562x != null)
                {
                    txtanyotherpropinadeqcons562x.TextChanged -= value2;
                }
                _txtanyotherpropinadeqcons562x = value;
                txtanyotherpropinadeqcons562x = _txtanyotherpropinadeqcons562x;
                if (txtanyotherpropinadeqcons562x != null)
                {
                    txtanyotherpropinadeqcons562x.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtanyotherpropwithoutcons562x
        {
            get
            {
                return _txtanyotherpropwithoutcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                TextBox txtanyotherpropwithoutcons562x = _txtanyotherpropwithoutcons562x;
                if (txtanyotherpropwithoutcons562x != null)
                {
                    txtanyotherpropwithoutcons562x.TextChanged -= value2;
                }
                _txtanyotherpropwithoutcons562x = value;
                txtanyotherpropwithoutcons562x = _txtanyotherpropwithoutcons562x;
                if (txtanyotherpropwithoutcons562x != null)
                {
                    txtanyotherpropwithoutcons562x.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtimmovpropinadeqcons562x
        {
            get
            {
                return _txtimmovpropinadeqcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                TextBox txtimmovpropinadeqcons562x = _txtimmovpropinadeqcons562x;
                if (txtimmovpropinadeqcons562x != null)
                {
                    txtimmovpropinadeqcons562x.TextChanged -= value2;
                }
                _txtimmovpropinadeqcons562x = value;
                txtimmovpropinadeqcons562x = _txtimmovpropinadeqcons562x;
                if (txtimmovpropinadeqcons562x != null)
                {
                    txtimmovpropinadeqcons562x.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtimmovpropwithoutcons562x
        {
            get
            {
                return _txtimmovpropwithoutcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                EventHandler value3 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                TextBox txtimmovpropwithoutcons562x = _txtimmovpropwithoutcons562x;
                if (txtimmovpropwithoutcons562x != null)
                {
                    txtimmovpropwithoutcons562x.TextChanged -= value2;
                    txtimmovpropwithoutcons562x.TextChanged -= value3;
                }
                _txtimmovpropwithoutcons562x = value;
                txtimmovpropwithoutcons562x = _txtimmovpropwithoutcons562x;
                if (txtimmovpropwithoutcons562x != null)
                {
                    txtimmovpropwithoutcons562x.TextChanged += value2;
                    txtimmovpropwithoutcons562x.TextChanged += value3;
                }
            }
        }

        internal virtual TextBox txtOSaggrtvaluewithoutcons562x
        {
            get
            {
                return _txtOSaggrtvaluewithoutcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                TextBox txtOSaggrtvaluewithoutcons562x = _txtOSaggrtvaluewithoutcons562x;
                if (txtOSaggrtvaluewithoutcons562x != null)
                {
                    txtOSaggrtvaluewithoutcons562x.TextChanged -= value2;
                }
                _txtOSaggrtvaluewithoutcons562x = value;
                txtOSaggrtvaluewithoutcons562x = _txtOSaggrtvaluewithoutcons562x;
                if (txtOSaggrtvaluewithoutcons562x != null)
                {
                    txtOSaggrtvaluewithoutcons562x.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label367
        {
            get
            {
                return _Label367;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label367 = value;
            }
        }

        internal virtual Label Label365
        {
            get
            {
                return _Label365;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label365 = value;
            }
        }

        internal virtual Label Label364
        {
            get
            {
                return _Label364;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label364 = value;
            }
        }

        internal virtual Label Label363
        {
            get
            {
                return _Label363;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label363 = value;
            }
        }

        internal virtual Label Label362
        {
            get
            {
                return _Label362;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label362 = value;
            }
        }

        internal virtual TextBox txtOSOthers
        {
            get
            {
                return _txtOSOthers;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtDividendsIncome_TextChanged;
                TextBox txtOSOthers = _txtOSOthers;
                if (txtOSOthers != null)
                {
                    txtOSOthers.TextChanged -= value2;
                }
                _txtOSOthers = value;
                txtOSOthers = _txtOSOthers;
                if (txtOSOthers != null)
                {
                    txtOSOthers.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label150
        {
            get
            {
                return _Label150;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label150 = value;
            }
        }

        internal virtual TextBox txtOtherGrossIncome
        {
            get
            {
                return _txtOtherGrossIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOtherGrossIncome_TextChanged;
                TextBox txtOtherGrossIncome = _txtOtherGrossIncome;
                if (txtOtherGrossIncome != null)
                {
                    txtOtherGrossIncome.TextChanged -= value2;
                }
                _txtOtherGrossIncome = value;
                txtOtherGrossIncome = _txtOtherGrossIncome;
                if (txtOtherGrossIncome != null)
                {
                    txtOtherGrossIncome.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label175
        {
            get
            {
                return _Label175;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label175 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSOther
        {
            get
            {
                return _sprOSOther;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprOSOther_Advance;
                MouseEventHandler value3 = sprOSOther_MouseDown;
                EventHandler value4 = sprOSOther_Enter;
                EventHandler value5 = sprOSOther_Leave;
                FarPoint.Win.Spread.ChangeEventHandler value6 = sprOSOther_Change;
                FarPoint.Win.Spread.FpSpread sprOSOther = _sprOSOther;
                if (sprOSOther != null)
                {
                    sprOSOther.Advance -= value2;
                    sprOSOther.MouseDown -= value3;
                    sprOSOther.Enter -= value4;
                    sprOSOther.Leave -= value5;
                    sprOSOther.Change -= value6;
                }
                _sprOSOther = value;
                sprOSOther = _sprOSOther;
                if (sprOSOther != null)
                {
                    sprOSOther.Advance += value2;
                    sprOSOther.MouseDown += value3;
                    sprOSOther.Enter += value4;
                    sprOSOther.Leave += value5;
                    sprOSOther.Change += value6;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1
        {
            get
            {
                return _sprOSOther_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSOther_Sheet1 = value;
            }
        }

        internal virtual TextBox txtOS_SI_PassIncome
        {
            get
            {
                return _txtOS_SI_PassIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtWinningFromLotteries_TextChanged;
                TextBox txtOS_SI_PassIncome = _txtOS_SI_PassIncome;
                if (txtOS_SI_PassIncome != null)
                {
                    txtOS_SI_PassIncome.TextChanged -= value2;
                }
                _txtOS_SI_PassIncome = value;
                txtOS_SI_PassIncome = _txtOS_SI_PassIncome;
                if (txtOS_SI_PassIncome != null)
                {
                    txtOS_SI_PassIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOS69D
        {
            get
            {
                return _txtOS69D;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOS68_TextChanged;
                TextBox txtOS69D = _txtOS69D;
                if (txtOS69D != null)
                {
                    txtOS69D.TextChanged -= value2;
                }
                _txtOS69D = value;
                txtOS69D = _txtOS69D;
                if (txtOS69D != null)
                {
                    txtOS69D.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOSTotSI
        {
            get
            {
                return _txtOSTotSI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtIncomeFrmOthSrc_TextChanged;
                TextBox txtOSTotSI = _txtOSTotSI;
                if (txtOSTotSI != null)
                {
                    txtOSTotSI.TextChanged -= value2;
                }
                _txtOSTotSI = value;
                txtOSTotSI = _txtOSTotSI;
                if (txtOSTotSI != null)
                {
                    txtOSTotSI.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOS68
        {
            get
            {
                return _txtOS68;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOS68_TextChanged;
                EventHandler value3 = txtOS68_TextChanged;
                TextBox txtOS = _txtOS68;
                if (txtOS != null)
                {
                    txtOS.TextChanged -= value2;
                    txtOS.TextChanged -= value3;
                }
                _txtOS68 = value;
                txtOS = _txtOS68;
                if (txtOS != null)
                {
                    txtOS.TextChanged += value2;
                    txtOS.TextChanged += value3;
                }
            }
        }

        internal virtual TextBox txtOS69
        {
            get
            {
                return _txtOS69;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOS68_TextChanged;
                TextBox txtOS = _txtOS69;
                if (txtOS != null)
                {
                    txtOS.TextChanged -= value2;
                }
                _txtOS69 = value;
                txtOS = _txtOS69;
                if (txtOS != null)
                {
                    txtOS.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOS69A
        {
            get
            {
                return _txtOS69A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOS68_TextChanged;
                TextBox txtOS69A = _txtOS69A;
                if (txtOS69A != null)
                {
                    txtOS69A.TextChanged -= value2;
                }
                _txtOS69A = value;
                txtOS69A = _txtOS69A;
                if (txtOS69A != null)
                {
                    txtOS69A.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOS69B
        {
            get
            {
                return _txtOS69B;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOS68_TextChanged;
                TextBox txtOS69B = _txtOS69B;
                if (txtOS69B != null)
                {
                    txtOS69B.TextChanged -= value2;
                }
                _txtOS69B = value;
                txtOS69B = _txtOS69B;
                if (txtOS69B != null)
                {
                    txtOS69B.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOS69C
        {
            get
            {
                return _txtOS69C;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOS68_TextChanged;
                TextBox txtOS69C = _txtOS69C;
                if (txtOS69C != null)
                {
                    txtOS69C.TextChanged -= value2;
                }
                _txtOS69C = value;
                txtOS69C = _txtOS69C;
                if (txtOS69C != null)
                {
                    txtOS69C.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOSTot115BBE
        {
            get
            {
                return _txtOSTot115BBE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtWinningFromLotteries_TextChanged;
                TextBox txtOSTot115BBE = _txtOSTot115BBE;
                if (txtOSTot115BBE != null)
                {
                    txtOSTot115BBE.TextChanged -= value2;
                }
                _txtOSTot115BBE = value;
                txtOSTot115BBE = _txtOSTot115BBE;
                if (txtOSTot115BBE != null)
                {
                    txtOSTot115BBE.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label138
        {
            get
            {
                return _Label138;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label138 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
        {
            get
            {
                return _sprOSSI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprOSSI_Advance;
                MouseEventHandler value3 = sprOSSI_MouseDown;
                EventHandler value4 = sprOSSI_Enter;
                EventHandler value5 = sprOSSI_Leave;
                FarPoint.Win.Spread.ChangeEventHandler value6 = sprOSSI_Change;
                FarPoint.Win.Spread.FpSpread sprOSSI = _sprOSSI;
                if (sprOSSI != null)
                {
                    sprOSSI.Advance -= value2;
                    sprOSSI.MouseDown -= value3;
                    sprOSSI.Enter -= value4;
                    sprOSSI.Leave -= value5;
                    sprOSSI.Change -= value6;
                }
                _sprOSSI = value;
                sprOSSI = _sprOSSI;
                if (sprOSSI != null)
                {
                    sprOSSI.Advance += value2;
                    sprOSSI.MouseDown += value3;
                    sprOSSI.Enter += value4;
                    sprOSSI.Leave += value5;
                    sprOSSI.Change += value6;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1
        {
            get
            {
                return _sprOSSI_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSSI_Sheet1 = value;
            }
        }

        internal virtual Label Label378
        {
            get
            {
                return _Label378;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label378 = value;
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

        internal virtual TextBox txtOSPFTax
        {
            get
            {
                return _txtOSPFTax;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtOSPFTax = value;
            }
        }

        internal virtual TextBox txtOSPFIncome
        {
            get
            {
                return _txtOSPFIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtWinningFromLotteries_TextChanged;
                TextBox txtOSPFIncome = _txtOSPFIncome;
                if (txtOSPFIncome != null)
                {
                    txtOSPFIncome.TextChanged -= value2;
                }
                _txtOSPFIncome = value;
                txtOSPFIncome = _txtOSPFIncome;
                if (txtOSPFIncome != null)
                {
                    txtOSPFIncome.TextChanged += value2;
                }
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

        internal virtual Label Label372
        {
            get
            {
                return _Label372;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label372 = value;
            }
        }

        internal virtual Label Label371
        {
            get
            {
                return _Label371;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label371 = value;
            }
        }

        internal virtual Label Label370
        {
            get
            {
                return _Label370;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label370 = value;
            }
        }
    }
}
