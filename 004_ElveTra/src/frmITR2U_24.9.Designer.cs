using global::Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_24 : Form
    {

        internal virtual GroupBox grbnonResident
        {
            get
            {
                return _grbnonResident;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbnonResident = value;
            }
        }

        internal virtual TextBox txtNonResPeriod
        {
            get
            {
                return _txtNonResPeriod;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNonResPeriod = value;
            }
        }

        internal virtual Label Label355
        {
            get
            {
                return _Label355;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label355 = value;
            }
        }

        internal virtual Label Label356
        {
            get
            {
                return _Label356;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label356 = value;
            }
        }

        internal virtual TextBox txtNonResTIN2
        {
            get
            {
                return _txtNonResTIN2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNonResTIN2 = value;
            }
        }

        internal virtual Label Label357
        {
            get
            {
                return _Label357;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label357 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDirector
        {
            get
            {
                return _sprDirector;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprDirector_Advance);
                EventHandler eventHandler = new EventHandler(sprDirector_Enter);
                EventHandler eventHandler2 = new EventHandler(sprDirector_Leave);
                MouseEventHandler value2 = new MouseEventHandler(sprDirector_MouseDown);
                FarPoint.Win.Spread.FpSpread fpSpread = _sprDirector;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.Enter -= eventHandler;
                    fpSpread.Leave -= eventHandler2;
                    fpSpread.MouseDown -= value2;
                }

                _sprDirector = value;
                fpSpread = _sprDirector;
                if (fpSpread != null)
                {
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.Enter += eventHandler;
                    fpSpread.Leave += eventHandler2;
                    fpSpread.MouseDown += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDirector_Sheet1
        {
            get
            {
                return _sprDirector_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDirector_Sheet1 = value;
            }
        }

        internal virtual Label Label358
        {
            get
            {
                return _Label358;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label358 = value;
            }
        }

        internal virtual Label Label359
        {
            get
            {
                return _Label359;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label359 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted
        {
            get
            {
                return _sprUnlisted;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(sprUnlisted_Enter);
                EventHandler eventHandler2 = new EventHandler(sprUnlisted_Leave);
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprUnlisted_Advance);
                MouseEventHandler value2 = new MouseEventHandler(sprUnlisted_MouseDown);
                FarPoint.Win.Spread.FpSpread fpSpread = _sprUnlisted;
                if (fpSpread != null)
                {
                    fpSpread.Enter -= eventHandler;
                    fpSpread.Leave -= eventHandler2;
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.MouseDown -= value2;
                }

                _sprUnlisted = value;
                fpSpread = _sprUnlisted;
                if (fpSpread != null)
                {
                    fpSpread.Enter += eventHandler;
                    fpSpread.Leave += eventHandler2;
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.MouseDown += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1
        {
            get
            {
                return _sprUnlisted_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprUnlisted_Sheet1 = value;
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

        internal virtual Label Label369
        {
            get
            {
                return _Label369;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label369 = value;
            }
        }

        internal virtual Label Label366
        {
            get
            {
                return _Label366;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label366 = value;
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
                EventHandler eventHandler = new EventHandler(txtWinningFromLotteries_TextChanged);
                TextBox textBox = _txtOSPFIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtOSPFIncome = value;
                textBox = _txtOSPFIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtOSPFAY
        {
            get
            {
                return _txtOSPFAY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtOSPFAY = value;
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

        internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
        {
            get
            {
                return _sprOSSI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprOSSI_Change);
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprOSSI_Advance);
                EventHandler eventHandler = new EventHandler(sprOSSI_Enter);
                EventHandler eventHandler2 = new EventHandler(sprOSSI_Leave);
                MouseEventHandler value2 = new MouseEventHandler(sprOSSI_MouseDown);
                FarPoint.Win.Spread.FpSpread fpSpread = _sprOSSI;
                if (fpSpread != null)
                {
                    fpSpread.Change -= changeEventHandler;
                    fpSpread.Advance -= advanceEventHandler;
                    fpSpread.Enter -= eventHandler;
                    fpSpread.Leave -= eventHandler2;
                    fpSpread.MouseDown -= value2;
                }

                _sprOSSI = value;
                fpSpread = _sprOSSI;
                if (fpSpread != null)
                {
                    fpSpread.Change += changeEventHandler;
                    fpSpread.Advance += advanceEventHandler;
                    fpSpread.Enter += eventHandler;
                    fpSpread.Leave += eventHandler2;
                    fpSpread.MouseDown += value2;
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

        internal virtual Label Label163
        {
            get
            {
                return _Label163;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label163 = value;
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
                EventHandler eventHandler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
                TextBox textBox = _txtanyotherpropinadeqcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtanyotherpropinadeqcons562x = value;
                textBox = _txtanyotherpropinadeqcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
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
                EventHandler eventHandler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
                TextBox textBox = _txtanyotherpropwithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtanyotherpropwithoutcons562x = value;
                textBox = _txtanyotherpropwithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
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
                EventHandler eventHandler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
                TextBox textBox = _txtimmovpropinadeqcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtimmovpropinadeqcons562x = value;
                textBox = _txtimmovpropinadeqcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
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
                EventHandler eventHandler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
                EventHandler eventHandler2 = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
                TextBox textBox = _txtimmovpropwithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                    textBox.TextChanged -= eventHandler2;
                }

                _txtimmovpropwithoutcons562x = value;
                textBox = _txtimmovpropwithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                    textBox.TextChanged += eventHandler2;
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
                EventHandler eventHandler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
                TextBox textBox = _txtOSaggrtvaluewithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtOSaggrtvaluewithoutcons562x = value;
                textBox = _txtOSaggrtvaluewithoutcons562x;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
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
                EventHandler eventHandler = new EventHandler(txtDividendsIncome_TextChanged);
                TextBox textBox = _txtTot562x;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtTot562x = value;
                textBox = _txtTot562x;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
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
                EventHandler eventHandler = new EventHandler(txtOS68_TextChanged);
                EventHandler eventHandler2 = new EventHandler(txtOS68_TextChanged);
                TextBox textBox = _txtOS68;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                    textBox.TextChanged -= eventHandler2;
                }

                _txtOS68 = value;
                textBox = _txtOS68;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                    textBox.TextChanged += eventHandler2;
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
                EventHandler eventHandler = new EventHandler(txtOS68_TextChanged);
                TextBox textBox = _txtOS69;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtOS69 = value;
                textBox = _txtOS69;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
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
                EventHandler eventHandler = new EventHandler(txtOS68_TextChanged);
                TextBox textBox = _txtOS69A;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtOS69A = value;
                textBox = _txtOS69A;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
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
                EventHandler eventHandler = new EventHandler(txtOS68_TextChanged);
                TextBox textBox = _txtOS69B;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtOS69B = value;
                textBox = _txtOS69B;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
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
                EventHandler eventHandler = new EventHandler(txtOS68_TextChanged);
                TextBox textBox = _txtOS69C;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtOS69C = value;
                textBox = _txtOS69C;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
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
                EventHandler eventHandler = new EventHandler(txtWinningFromLotteries_TextChanged);
                TextBox textBox = _txtOSTot115BBE;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtOSTot115BBE = value;
                textBox = _txtOSTot115BBE;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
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
                EventHandler eventHandler = new EventHandler(txtIncomeFrmOthSrc_TextChanged);
                TextBox textBox = _txtOSTotSI;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtOSTotSI = value;
                textBox = _txtOSTotSI;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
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
                EventHandler eventHandler = new EventHandler(txtOS68_TextChanged);
                TextBox textBox = _txtOS69D;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtOS69D = value;
                textBox = _txtOS69D;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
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
                EventHandler eventHandler = new EventHandler(txtWinningFromLotteries_TextChanged);
                TextBox textBox = _txtOS_SI_PassIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtOS_SI_PassIncome = value;
                textBox = _txtOS_SI_PassIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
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
                EventHandler eventHandler = new EventHandler(txtDividendsIncome_TextChanged);
                TextBox textBox = _txtOSOthers;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtOSOthers = value;
                textBox = _txtOSOthers;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
    }
}
