using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        internal virtual Label Label163
        {
            get { return _Label163; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label163 = value; }
        }

        internal virtual TabPage TabPage6
        {
            get { return _TabPage6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage6 = value; }
        }

        internal virtual TextBox txtTotalCGSTCG
        {
            get { return _txtTotalCGSTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChanged = new System.EventHandler(txtTotalLTCG_TextChanged);
                if (_txtTotalCGSTCG != null)
                {
                    _txtTotalCGSTCG.TextChanged -= textChanged;
                }
                _txtTotalCGSTCG = value;
                if (_txtTotalCGSTCG != null)
                {
                    _txtTotalCGSTCG.TextChanged += textChanged;
                }
            }
        }

        internal virtual Label Label127
        {
            get { return _Label127; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label127 = value; }
        }

        internal virtual FpSpread sprSTCG
        {
            get { return _sprSTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var change = new ChangeEventHandler(sprSTCG_Change);
                var cellClick = new CellClickEventHandler(sprSTCG_CellClick);
                var buttonClicked = new EditorNotifyEventHandler(sprSTCG_ButtonClicked);
                var mouseEnter = new System.EventHandler(sprSTCG_MouseEnter);
                if (_sprSTCG != null)
                {
                    _sprSTCG.Change -= change;
                    _sprSTCG.CellClick -= cellClick;
                    _sprSTCG.ButtonClicked -= buttonClicked;
                    ((Control)_sprSTCG).MouseEnter -= mouseEnter;
                }
                _sprSTCG = value;
                if (_sprSTCG != null)
                {
                    _sprSTCG.Change += change;
                    _sprSTCG.CellClick += cellClick;
                    _sprSTCG.ButtonClicked += buttonClicked;
                    ((Control)_sprSTCG).MouseEnter += mouseEnter;
                }
            }
        }

        internal virtual SheetView sprSTCG_Sheet1
        {
            get { return _sprSTCG_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSTCG_Sheet1 = value; }
        }

        internal virtual Label Label66
        {
            get { return _Label66; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label66 = value; }
        }

        internal virtual TabPage TabPage15
        {
            get { return _TabPage15; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage15 = value; }
        }

        internal virtual TextBox txtTotalLTCG
        {
            get { return _txtTotalLTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChanged = new System.EventHandler(txtTotalLTCG_TextChanged);
                if (_txtTotalLTCG != null)
                {
                    _txtTotalLTCG.TextChanged -= textChanged;
                }
                _txtTotalLTCG = value;
                if (_txtTotalLTCG != null)
                {
                    _txtTotalLTCG.TextChanged += textChanged;
                }
            }
        }

        internal virtual Label Label126
        {
            get { return _Label126; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label126 = value; }
        }

        internal virtual Label Label77
        {
            get { return _Label77; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label77 = value; }
        }

        internal virtual TabPage TabPage16
        {
            get { return _TabPage16; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage16 = value; }
        }

        internal virtual FpSpread sprSetOffCY
        {
            get { return _sprSetOffCY; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSetOffCY = value; }
        }

        internal virtual SheetView sprSetOffCY_Sheet1
        {
            get { return _sprSetOffCY_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSetOffCY_Sheet1 = value; }
        }

        internal virtual Label Label108
        {
            get { return _Label108; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label108 = value; }
        }

        internal virtual TextBox txtTotalCG
        {
            get { return _txtTotalCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChanged = new System.EventHandler(txtTotalCG_TextChanged);
                if (_txtTotalCG != null)
                {
                    _txtTotalCG.TextChanged -= textChanged;
                }
                _txtTotalCG = value;
                if (_txtTotalCG != null)
                {
                    _txtTotalCG.TextChanged += textChanged;
                }
            }
        }

        internal virtual Label Label96
        {
            get { return _Label96; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label96 = value; }
        }

        internal virtual Label Label79
        {
            get { return _Label79; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label79 = value; }
        }

        internal virtual TextBox txtDeductPAN
        {
            get { return _txtDeductPAN; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtDeductPAN = value; }
        }

        internal virtual TextBox txtTotalDeductClaim
        {
            get { return _txtTotalDeductClaim; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalDeductClaim = value; }
        }

        internal virtual Label Label78
        {
            get { return _Label78; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label78 = value; }
        }

        internal virtual TabPage TabPage7
        {
            get { return _TabPage7; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage7 = value; }
        }

        internal virtual TextBox txtOtherSourceIncome
        {
            get { return _txtOtherSourceIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtOtherSourceIncome = value; }
        }

        internal virtual TextBox txtBalanceRaceHorseIncome
        {
            get { return _txtBalanceRaceHorseIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var firstChanged = new System.EventHandler(txtOtherIncomeOthSource_TextChansged);
                var secondChanged = new System.EventHandler(txtOtherIncomeOthSource_TextChanged);
                if (_txtBalanceRaceHorseIncome != null)
                {
                    _txtBalanceRaceHorseIncome.TextChanged -= firstChanged;
                    _txtBalanceRaceHorseIncome.TextChanged -= secondChanged;
                }
                _txtBalanceRaceHorseIncome = value;
                if (_txtBalanceRaceHorseIncome != null)
                {
                    _txtBalanceRaceHorseIncome.TextChanged += firstChanged;
                    _txtBalanceRaceHorseIncome.TextChanged += secondChanged;
                }
            }
        }

        internal virtual Label Label67
        {
            get { return _Label67; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label67 = value; }
        }

        internal virtual TextBox txtDeductionSec57RaceHorse
        {
            get { return _txtDeductionSec57RaceHorse; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChanged = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                if (_txtDeductionSec57RaceHorse != null)
                {
                    _txtDeductionSec57RaceHorse.TextChanged -= textChanged;
                }
                _txtDeductionSec57RaceHorse = value;
                if (_txtDeductionSec57RaceHorse != null)
                {
                    _txtDeductionSec57RaceHorse.TextChanged += textChanged;
                }
            }
        }

        internal virtual TextBox txtReceiptRaceHorse
        {
            get { return _txtReceiptRaceHorse; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChanged = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                if (_txtReceiptRaceHorse != null)
                {
                    _txtReceiptRaceHorse.TextChanged -= textChanged;
                }
                _txtReceiptRaceHorse = value;
                if (_txtReceiptRaceHorse != null)
                {
                    _txtReceiptRaceHorse.TextChanged += textChanged;
                }
            }
        }

        internal virtual TextBox txtOtherIncomeOthSource
        {
            get { return _txtOtherIncomeOthSource; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var firstChanged = new System.EventHandler(txtOtherIncomeOthSource_TextChansged);
                var secondChanged = new System.EventHandler(txtOtherIncomeOthSource_TextChanged);
                if (_txtOtherIncomeOthSource != null)
                {
                    _txtOtherIncomeOthSource.TextChanged -= firstChanged;
                    _txtOtherIncomeOthSource.TextChanged -= secondChanged;
                }
                _txtOtherIncomeOthSource = value;
                if (_txtOtherIncomeOthSource != null)
                {
                    _txtOtherIncomeOthSource.TextChanged += firstChanged;
                    _txtOtherIncomeOthSource.TextChanged += secondChanged;
                }
            }
        }

        internal virtual Label Label161
        {
            get { return _Label161; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label161 = value; }
        }

        internal virtual Label Label160
        {
            get { return _Label160; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label160 = value; }
        }

        internal virtual Label Label144
        {
            get { return _Label144; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label144 = value; }
        }

        internal virtual Label Label159
        {
            get { return _Label159; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label159 = value; }
        }

        internal virtual Label Label158
        {
            get { return _Label158; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label158 = value; }
        }

        internal virtual Label Label157
        {
            get { return _Label157; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label157 = value; }
        }

        internal virtual TextBox txtDividendOthThan22e
        {
            get { return _txtDividendOthThan22e; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChanged = new System.EventHandler(txtDividendOthThan22e_TextChanged);
                if (_txtDividendOthThan22e != null)
                {
                    _txtDividendOthThan22e.TextChanged -= textChanged;
                }
                _txtDividendOthThan22e = value;
                if (_txtDividendOthThan22e != null)
                {
                    _txtDividendOthThan22e.TextChanged += textChanged;
                }
            }
        }

        internal virtual Label Label156
        {
            get { return _Label156; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label156 = value; }
        }

        internal virtual Label Label145
        {
            get { return _Label145; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label145 = value; }
        }

        internal virtual TextBox txtInterestIncome
        {
            get { return _txtInterestIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChanged = new System.EventHandler(txtDividendsIncome_TextChanged);
                if (_txtInterestIncome != null)
                {
                    _txtInterestIncome.TextChanged -= textChanged;
                }
                _txtInterestIncome = value;
                if (_txtInterestIncome != null)
                {
                    _txtInterestIncome.TextChanged += textChanged;
                }
            }
        }

        internal virtual TextBox txtRentalIncome
        {
            get { return _txtRentalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChanged = new System.EventHandler(txtDividendsIncome_TextChanged);
                if (_txtRentalIncome != null)
                {
                    _txtRentalIncome.TextChanged -= textChanged;
                }
                _txtRentalIncome = value;
                if (_txtRentalIncome != null)
                {
                    _txtRentalIncome.TextChanged += textChanged;
                }
            }
        }

        internal virtual TextBox txtIncomeFrmOthSrc
        {
            get { return _txtIncomeFrmOthSrc; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChanged = new System.EventHandler(txtIncomeFrmOthSrc_TextChanged);
                if (_txtIncomeFrmOthSrc != null)
                {
                    _txtIncomeFrmOthSrc.TextChanged -= textChanged;
                }
                _txtIncomeFrmOthSrc = value;
                if (_txtIncomeFrmOthSrc != null)
                {
                    _txtIncomeFrmOthSrc.TextChanged += textChanged;
                }
            }
        }

        internal virtual TextBox txtTotalSec57
        {
            get { return _txtTotalSec57; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChanged = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                if (_txtTotalSec57 != null)
                {
                    _txtTotalSec57.TextChanged -= textChanged;
                }
                _txtTotalSec57 = value;
                if (_txtTotalSec57 != null)
                {
                    _txtTotalSec57.TextChanged += textChanged;
                }
            }
        }

        internal virtual TextBox txtDepreciationSec57
        {
            get { return _txtDepreciationSec57; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChanged = new System.EventHandler(txtExpensesSec57_TextChanged);
                if (_txtDepreciationSec57 != null)
                {
                    _txtDepreciationSec57.TextChanged -= textChanged;
                }
                _txtDepreciationSec57 = value;
                if (_txtDepreciationSec57 != null)
                {
                    _txtDepreciationSec57.TextChanged += textChanged;
                }
            }
        }

        internal virtual TextBox txtExpensesSec57
        {
            get { return _txtExpensesSec57; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChanged = new System.EventHandler(txtExpensesSec57_TextChanged);
                if (_txtExpensesSec57 != null)
                {
                    _txtExpensesSec57.TextChanged -= textChanged;
                }
                _txtExpensesSec57 = value;
                if (_txtExpensesSec57 != null)
                {
                    _txtExpensesSec57.TextChanged += textChanged;
                }
            }
        }

        internal virtual Label Label148
        {
            get { return _Label148; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label148 = value; }
        }

        internal virtual Label Label153
        {
            get { return _Label153; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label153 = value; }
        }

        internal virtual Label Label152
        {
            get { return _Label152; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label152 = value; }
        }

        internal virtual Label Label151
        {
            get { return _Label151; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label151 = value; }
        }

        internal virtual Label Label147
        {
            get { return _Label147; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label147 = value; }
        }

        internal virtual Label Label146
        {
            get { return _Label146; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label146 = value; }
        }

        internal virtual FpSpread sprCurrYearSetoff
        {
            get { return _sprCurrYearSetoff; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var change = new ChangeEventHandler(sprCurrYearSetoff_Change);
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change -= change;
                }
                _sprCurrYearSetoff = value;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change += change;
                }
            }
        }

        internal virtual SheetView sprCurrYearSetoff_Sheet1
        {
            get { return _sprCurrYearSetoff_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprCurrYearSetoff_Sheet1 = value; }
        }

        internal virtual Label Label68
        {
            get { return _Label68; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label68 = value; }
        }

        internal virtual Label Label69
        {
            get { return _Label69; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label69 = value; }
        }

        internal virtual TabPage TabPage9
        {
            get { return _TabPage9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage9 = value; }
        }

        internal virtual TextBox txtTotalDeduction
        {
            get { return _txtTotalDeduction; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalDeduction = value; }
        }

        internal virtual Label Label176
        {
            get { return _Label176; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label176 = value; }
        }

        internal virtual FpSpread sprBfCfLosses
        {
            get { return _sprBfCfLosses; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var change = new ChangeEventHandler(sprBfCfLosses_Change);
                if (_sprBfCfLosses != null)
                {
                    _sprBfCfLosses.Change -= change;
                }
                _sprBfCfLosses = value;
                if (_sprBfCfLosses != null)
                {
                    _sprBfCfLosses.Change += change;
                }
            }
        }

        internal virtual SheetView sprBfCfLosses_Sheet1
        {
            get { return _sprBfCfLosses_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBfCfLosses_Sheet1 = value; }
        }
    }
}
