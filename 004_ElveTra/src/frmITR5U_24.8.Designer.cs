namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtOS69;
        internal virtual System.Windows.Forms.TextBox txtOS69
        {
            get
            {
                return _txtOS69;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtOS68_TextChanged;
                var withBlock = _txtOS69;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtOS69 = value;
                withBlock = _txtOS69;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOS69A;

        internal virtual System.Windows.Forms.TextBox txtOS69A
        {
            get
            {
                return _txtOS69A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtOS68_TextChanged;
                var withBlock = _txtOS69A;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtOS69A = value;
                withBlock = _txtOS69A;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOS69B;

        internal virtual System.Windows.Forms.TextBox txtOS69B
        {
            get
            {
                return _txtOS69B;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtOS68_TextChanged;
                var withBlock = _txtOS69B;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtOS69B = value;
                withBlock = _txtOS69B;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOS69C;

        internal virtual System.Windows.Forms.TextBox txtOS69C
        {
            get
            {
                return _txtOS69C;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtOS68_TextChanged;
                var withBlock = _txtOS69C;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtOS69C = value;
                withBlock = _txtOS69C;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOSTot115BBE;

        internal virtual System.Windows.Forms.TextBox txtOSTot115BBE
        {
            get
            {
                return _txtOSTot115BBE;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtWinningFromLotteries_TextChanged;
                var withBlock = _txtOSTot115BBE;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtOSTot115BBE = value;
                withBlock = _txtOSTot115BBE;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label158;

        internal virtual System.Windows.Forms.Label Label158
        {
            get
            {
                return _Label158;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label158 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprOSSI;

        internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
        {
            get
            {
                return _sprOSSI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprOSSI_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprOSSI_Advance;
                System.Windows.Forms.MouseEventHandler value_MouseDown = sprOSSI_MouseDown;
                var withBlock = _sprOSSI;
                if (withBlock != null)
                {
                    withBlock.Change -= value_Change;
                    withBlock.Advance -= value_Advance;
                    withBlock.MouseDown -= value_MouseDown;
                }

                _sprOSSI = value;
                withBlock = _sprOSSI;
                if (withBlock != null)
                {
                    withBlock.Change += value_Change;
                    withBlock.Advance += value_Advance;
                    withBlock.MouseDown += value_MouseDown;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprOSSI_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1
        {
            get
            {
                return _sprOSSI_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSSI_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label232;

        internal virtual System.Windows.Forms.Label Label232
        {
            get
            {
                return _Label232;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label232 = value;
            }
        }

        private System.Windows.Forms.Label _Label233;

        internal virtual System.Windows.Forms.Label Label233
        {
            get
            {
                return _Label233;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label233 = value;
            }
        }

        private System.Windows.Forms.Label _Label234;

        internal virtual System.Windows.Forms.Label Label234
        {
            get
            {
                return _Label234;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label234 = value;
            }
        }

        private System.Windows.Forms.Label _Label235;

        internal virtual System.Windows.Forms.Label Label235
        {
            get
            {
                return _Label235;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label235 = value;
            }
        }

        private System.Windows.Forms.Label _Label236;

        internal virtual System.Windows.Forms.Label Label236
        {
            get
            {
                return _Label236;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label236 = value;
            }
        }

        private System.Windows.Forms.Label _Label256;

        internal virtual System.Windows.Forms.Label Label256
        {
            get
            {
                return _Label256;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label256 = value;
            }
        }

        private System.Windows.Forms.Label _Label359;

        internal virtual System.Windows.Forms.Label Label359
        {
            get
            {
                return _Label359;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label359 = value;
            }
        }

        private System.Windows.Forms.Label _Label379;

        internal virtual System.Windows.Forms.Label Label379
        {
            get
            {
                return _Label379;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label379 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIncChrgAtSpecialRate;

        internal virtual System.Windows.Forms.TextBox txtIncChrgAtSpecialRate
        {
            get
            {
                return _txtIncChrgAtSpecialRate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtWinningFromLotteries_TextChanged;
                var withBlock = _txtIncChrgAtSpecialRate;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtIncChrgAtSpecialRate = value;
                withBlock = _txtIncChrgAtSpecialRate;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtWinningFromLotteries;

        internal virtual System.Windows.Forms.TextBox txtWinningFromLotteries
        {
            get
            {
                return _txtWinningFromLotteries;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtWinningFromLotteries_TextChanged;
                var withBlock = _txtWinningFromLotteries;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtWinningFromLotteries = value;
                withBlock = _txtWinningFromLotteries;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label380;

        internal virtual System.Windows.Forms.Label Label380
        {
            get
            {
                return _Label380;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label380 = value;
            }
        }

        private System.Windows.Forms.Label _Label381;

        internal virtual System.Windows.Forms.Label Label381
        {
            get
            {
                return _Label381;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label381 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprOS2;

        internal virtual FarPoint.Win.Spread.FpSpread sprOS2
        {
            get
            {
                return _sprOS2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler value_MouseDown = sprOS2_MouseDown;
                System.EventHandler value_Enter = sprOS2_Enter;
                System.EventHandler value_Leave = sprOS2_Leave;
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprOS2_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprOS2_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler value_ComboCloseUp = sprOS2_ComboCloseUp;
                var withBlock = _sprOS2;
                if (withBlock != null)
                {
                    withBlock.MouseDown -= value_MouseDown;
                    withBlock.Enter -= value_Enter;
                    withBlock.Leave -= value_Leave;
                    withBlock.Advance -= value_Advance;
                    withBlock.Change -= value_Change;
                    withBlock.ComboCloseUp -= value_ComboCloseUp;
                }

                _sprOS2 = value;
                withBlock = _sprOS2;
                if (withBlock != null)
                {
                    withBlock.MouseDown += value_MouseDown;
                    withBlock.Enter += value_Enter;
                    withBlock.Leave += value_Leave;
                    withBlock.Advance += value_Advance;
                    withBlock.Change += value_Change;
                    withBlock.ComboCloseUp += value_ComboCloseUp;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprOS2_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1
        {
            get
            {
                return _sprOS2_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOS2_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtDTAA;

        internal virtual System.Windows.Forms.TextBox txtDTAA
        {
            get
            {
                return _txtDTAA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDTAA = value;
            }
        }

        private System.Windows.Forms.Label _Label382;

        internal virtual System.Windows.Forms.Label Label382
        {
            get
            {
                return _Label382;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label382 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;

        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
            get
            {
                return _sprOSAccruDtls;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler value_MouseDown = sprOSAccruDtls_MouseDown;
                var withBlock = _sprOSAccruDtls;
                if (withBlock != null)
                {
                    withBlock.MouseDown -= value_MouseDown;
                }

                _sprOSAccruDtls = value;
                withBlock = _sprOSAccruDtls;
                if (withBlock != null)
                {
                    withBlock.MouseDown += value_MouseDown;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
        {
            get
            {
                return _sprOSAccruDtls_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label383;

        internal virtual System.Windows.Forms.Label Label383
        {
            get
            {
                return _Label383;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label383 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOSDed59RaceHor;

        internal virtual System.Windows.Forms.TextBox txtOSDed59RaceHor
        {
            get
            {
                return _txtOSDed59RaceHor;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtReceiptRaceHorse_TextChanged;
                var withBlock = _txtOSDed59RaceHor;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtOSDed59RaceHor = value;
                withBlock = _txtOSDed59RaceHor;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOSDed58RaceHor;

        internal virtual System.Windows.Forms.TextBox txtOSDed58RaceHor
        {
            get
            {
                return _txtOSDed58RaceHor;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtReceiptRaceHorse_TextChanged;
                var withBlock = _txtOSDed58RaceHor;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtOSDed58RaceHor = value;
                withBlock = _txtOSDed58RaceHor;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label386;

        internal virtual System.Windows.Forms.Label Label386
        {
            get
            {
                return _Label386;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label386 = value;
            }
        }

        private System.Windows.Forms.Label _Label391;

        internal virtual System.Windows.Forms.Label Label391
        {
            get
            {
                return _Label391;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label391 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOSDed59;

        internal virtual System.Windows.Forms.TextBox txtOSDed59
        {
            get
            {
                return _txtOSDed59;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtOtherGrossIncome_TextChanged;
                var withBlock = _txtOSDed59;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtOSDed59 = value;
                withBlock = _txtOSDed59;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOSDed58;

        internal virtual System.Windows.Forms.TextBox txtOSDed58
        {
            get
            {
                return _txtOSDed58;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtOtherGrossIncome_TextChanged;
                var withBlock = _txtOSDed58;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtOSDed58 = value;
                withBlock = _txtOSDed58;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label392;

        internal virtual System.Windows.Forms.Label Label392
        {
            get
            {
                return _Label392;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label392 = value;
            }
        }

        private System.Windows.Forms.Label _Label395;

        internal virtual System.Windows.Forms.Label Label395
        {
            get
            {
                return _Label395;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label395 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOtherSourceIncome;

        internal virtual System.Windows.Forms.TextBox txtOtherSourceIncome
        {
            get
            {
                return _txtOtherSourceIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtOtherSourceIncome = value;
            }
        }

        private System.Windows.Forms.TextBox _txtBalanceRaceHorseIncome;

        internal virtual System.Windows.Forms.TextBox txtBalanceRaceHorseIncome
        {
            get
            {
                return _txtBalanceRaceHorseIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtOtherIncomeOthSource_TextChanged;
                var withBlock = _txtBalanceRaceHorseIncome;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtBalanceRaceHorseIncome = value;
                withBlock = _txtBalanceRaceHorseIncome;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtDeductionSec57RaceHorse;

        internal virtual System.Windows.Forms.TextBox txtDeductionSec57RaceHorse
        {
            get
            {
                return _txtDeductionSec57RaceHorse;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtReceiptRaceHorse_TextChanged;
                var withBlock = _txtDeductionSec57RaceHorse;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtDeductionSec57RaceHorse = value;
                withBlock = _txtDeductionSec57RaceHorse;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtReceiptRaceHorse;

        internal virtual System.Windows.Forms.TextBox txtReceiptRaceHorse
        {
            get
            {
                return _txtReceiptRaceHorse;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtReceiptRaceHorse_TextChanged;
                var withBlock = _txtReceiptRaceHorse;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtReceiptRaceHorse = value;
                withBlock = _txtReceiptRaceHorse;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOtherIncomeOthSource;

        internal virtual System.Windows.Forms.TextBox txtOtherIncomeOthSource
        {
            get
            {
                return _txtOtherIncomeOthSource;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtOtherIncomeOthSource_TextChanged;
                var withBlock = _txtOtherIncomeOthSource;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtOtherIncomeOthSource = value;
                withBlock = _txtOtherIncomeOthSource;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label396;

        internal virtual System.Windows.Forms.Label Label396
        {
            get
            {
                return _Label396;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label396 = value;
            }
        }

        private System.Windows.Forms.Label _Label402;

        internal virtual System.Windows.Forms.Label Label402
        {
            get
            {
                return _Label402;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label402 = value;
            }
        }

        private System.Windows.Forms.Label _Label403;

        internal virtual System.Windows.Forms.Label Label403
        {
            get
            {
                return _Label403;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label403 = value;
            }
        }

        private System.Windows.Forms.Label _Label404;

        internal virtual System.Windows.Forms.Label Label404
        {
            get
            {
                return _Label404;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label404 = value;
            }
        }

        private System.Windows.Forms.Label _Label405;

        internal virtual System.Windows.Forms.Label Label405
        {
            get
            {
                return _Label405;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label405 = value;
            }
        }

        private System.Windows.Forms.Label _Label406;

        internal virtual System.Windows.Forms.Label Label406
        {
            get
            {
                return _Label406;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label406 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIncomeFrmOthSrc;

        internal virtual System.Windows.Forms.TextBox txtIncomeFrmOthSrc
        {
            get
            {
                return _txtIncomeFrmOthSrc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtIncomeFrmOthSrc_TextChanged;
                var withBlock = _txtIncomeFrmOthSrc;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtIncomeFrmOthSrc = value;
                withBlock = _txtIncomeFrmOthSrc;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtTotalSec57;

        internal virtual System.Windows.Forms.TextBox txtTotalSec57
        {
            get
            {
                return _txtTotalSec57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtOtherGrossIncome_TextChanged;
                var withBlock = _txtTotalSec57;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtTotalSec57 = value;
                withBlock = _txtTotalSec57;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtDepreciationSec57;

        internal virtual System.Windows.Forms.TextBox txtDepreciationSec57
        {
            get
            {
                return _txtDepreciationSec57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtExpensesSec57_TextChanged;
                var withBlock = _txtDepreciationSec57;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtDepreciationSec57 = value;
                withBlock = _txtDepreciationSec57;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtExpensesSec57;

        internal virtual System.Windows.Forms.TextBox txtExpensesSec57
        {
            get
            {
                return _txtExpensesSec57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtExpensesSec57_TextChanged;
                var withBlock = _txtExpensesSec57;
                if (withBlock != null)
                {
                    withBlock.TextChanged -= value_TextChanged;
                }

                _txtExpensesSec57 = value;
                withBlock = _txtExpensesSec57;
                if (withBlock != null)
                {
                    withBlock.TextChanged += value_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label407;

        internal virtual System.Windows.Forms.Label Label407
        {
            get
            {
                return _Label407;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label407 = value;
            }
        }

        private System.Windows.Forms.Label _Label408;

        internal virtual System.Windows.Forms.Label Label408
        {
            get
            {
                return _Label408;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label408 = value;
            }
        }

        private System.Windows.Forms.Label _Label409;

        internal virtual System.Windows.Forms.Label Label409
        {
            get
            {
                return _Label409;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label409 = value;
            }
        }
    }
}
