namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label163
		{
			get { return _Label163; }
			set { _Label163 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage6
		{
			get { return _TabPage6; }
			set { _TabPage6 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtTotalCGSTCG
		{
			get { return _txtTotalCGSTCG; }
			set {
				if (_txtTotalCGSTCG != null) {
					_txtTotalCGSTCG.TextChanged -= txtTotalLTCG_TextChanged;
				}
				_txtTotalCGSTCG = value;
				if (_txtTotalCGSTCG != null) {
					_txtTotalCGSTCG.TextChanged += txtTotalLTCG_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label127
		{
			get { return _Label127; }
			set { _Label127 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
		{
			get { return _sprSTCG; }
			set {
				if (_sprSTCG != null) {
					_sprSTCG.Change -= sprSTCG_Change;
					_sprSTCG.CellClick -= sprSTCG_CellClick;
					_sprSTCG.ButtonClicked -= sprSTCG_ButtonClicked;
					_sprSTCG.MouseEnter -= sprSTCG_MouseEnter;
				}
				_sprSTCG = value;
				if (_sprSTCG != null) {
					_sprSTCG.Change += sprSTCG_Change;
					_sprSTCG.CellClick += sprSTCG_CellClick;
					_sprSTCG.ButtonClicked += sprSTCG_ButtonClicked;
					_sprSTCG.MouseEnter += sprSTCG_MouseEnter;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
		{
			get { return _sprSTCG_Sheet1; }
			set { _sprSTCG_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label66
		{
			get { return _Label66; }
			set { _Label66 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage15
		{
			get { return _TabPage15; }
			set { _TabPage15 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtTotalLTCG
		{
			get { return _txtTotalLTCG; }
			set {
				if (_txtTotalLTCG != null) {
					_txtTotalLTCG.TextChanged -= txtTotalLTCG_TextChanged;
				}
				_txtTotalLTCG = value;
				if (_txtTotalLTCG != null) {
					_txtTotalLTCG.TextChanged += txtTotalLTCG_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label126
		{
			get { return _Label126; }
			set { _Label126 = value; }
		}
		internal virtual System.Windows.Forms.Label Label77
		{
			get { return _Label77; }
			set { _Label77 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage16
		{
			get { return _TabPage16; }
			set { _TabPage16 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
		{
			get { return _sprSetOffCY; }
			set { _sprSetOffCY = value; }
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
		{
			get { return _sprSetOffCY_Sheet1; }
			set { _sprSetOffCY_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label108
		{
			get { return _Label108; }
			set { _Label108 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtTotalCG
		{
			get { return _txtTotalCG; }
			set {
				if (_txtTotalCG != null) {
					_txtTotalCG.TextChanged -= txtTotalCG_TextChanged;
				}
				_txtTotalCG = value;
				if (_txtTotalCG != null) {
					_txtTotalCG.TextChanged += txtTotalCG_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label96
		{
			get { return _Label96; }
			set { _Label96 = value; }
		}
		internal virtual System.Windows.Forms.Label Label79
		{
			get { return _Label79; }
			set { _Label79 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtDeductPAN
		{
			get { return _txtDeductPAN; }
			set { _txtDeductPAN = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtTotalDeductClaim
		{
			get { return _txtTotalDeductClaim; }
			set { _txtTotalDeductClaim = value; }
		}
		internal virtual System.Windows.Forms.Label Label78
		{
			get { return _Label78; }
			set { _Label78 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage7
		{
			get { return _TabPage7; }
			set { _TabPage7 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtOtherSourceIncome
		{
			get { return _txtOtherSourceIncome; }
			set { _txtOtherSourceIncome = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtBalanceRaceHorseIncome
		{
			get { return _txtBalanceRaceHorseIncome; }
			set {
				if (_txtBalanceRaceHorseIncome != null) {
					_txtBalanceRaceHorseIncome.TextChanged -= txtOtherIncomeOthSource_TextChansged;
					_txtBalanceRaceHorseIncome.TextChanged -= txtOtherIncomeOthSource_TextChanged;
				}
				_txtBalanceRaceHorseIncome = value;
				if (_txtBalanceRaceHorseIncome != null) {
					_txtBalanceRaceHorseIncome.TextChanged += txtOtherIncomeOthSource_TextChansged;
					_txtBalanceRaceHorseIncome.TextChanged += txtOtherIncomeOthSource_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label67
		{
			get { return _Label67; }
			set { _Label67 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtDeductionSec57RaceHorse
		{
			get { return _txtDeductionSec57RaceHorse; }
			set {
				if (_txtDeductionSec57RaceHorse != null) {
					_txtDeductionSec57RaceHorse.TextChanged -= txtReceiptRaceHorse_TextChanged;
				}
				_txtDeductionSec57RaceHorse = value;
				if (_txtDeductionSec57RaceHorse != null) {
					_txtDeductionSec57RaceHorse.TextChanged += txtReceiptRaceHorse_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtReceiptRaceHorse
		{
			get { return _txtReceiptRaceHorse; }
			set {
				if (_txtReceiptRaceHorse != null) {
					_txtReceiptRaceHorse.TextChanged -= txtReceiptRaceHorse_TextChanged;
				}
				_txtReceiptRaceHorse = value;
				if (_txtReceiptRaceHorse != null) {
					_txtReceiptRaceHorse.TextChanged += txtReceiptRaceHorse_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOtherIncomeOthSource
		{
			get { return _txtOtherIncomeOthSource; }
			set {
				if (_txtOtherIncomeOthSource != null) {
					_txtOtherIncomeOthSource.TextChanged -= txtOtherIncomeOthSource_TextChansged;
					_txtOtherIncomeOthSource.TextChanged -= txtOtherIncomeOthSource_TextChanged;
				}
				_txtOtherIncomeOthSource = value;
				if (_txtOtherIncomeOthSource != null) {
					_txtOtherIncomeOthSource.TextChanged += txtOtherIncomeOthSource_TextChansged;
					_txtOtherIncomeOthSource.TextChanged += txtOtherIncomeOthSource_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label161
		{
			get { return _Label161; }
			set { _Label161 = value; }
		}
		internal virtual System.Windows.Forms.Label Label160
		{
			get { return _Label160; }
			set { _Label160 = value; }
		}
		internal virtual System.Windows.Forms.Label Label144
		{
			get { return _Label144; }
			set { _Label144 = value; }
		}
		internal virtual System.Windows.Forms.Label Label159
		{
			get { return _Label159; }
			set { _Label159 = value; }
		}
		internal virtual System.Windows.Forms.Label Label158
		{
			get { return _Label158; }
			set { _Label158 = value; }
		}
		internal virtual System.Windows.Forms.Label Label157
		{
			get { return _Label157; }
			set { _Label157 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtDividendOthThan22e
		{
			get { return _txtDividendOthThan22e; }
			set {
				if (_txtDividendOthThan22e != null) {
					_txtDividendOthThan22e.TextChanged -= txtDividendOthThan22e_TextChanged;
				}
				_txtDividendOthThan22e = value;
				if (_txtDividendOthThan22e != null) {
					_txtDividendOthThan22e.TextChanged += txtDividendOthThan22e_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label156
		{
			get { return _Label156; }
			set { _Label156 = value; }
		}
		internal virtual System.Windows.Forms.Label Label145
		{
			get { return _Label145; }
			set { _Label145 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtInterestIncome
		{
			get { return _txtInterestIncome; }
			set {
				if (_txtInterestIncome != null) {
					_txtInterestIncome.TextChanged -= txtDividendsIncome_TextChanged;
				}
				_txtInterestIncome = value;
				if (_txtInterestIncome != null) {
					_txtInterestIncome.TextChanged += txtDividendsIncome_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtRentalIncome
		{
			get { return _txtRentalIncome; }
			set {
				if (_txtRentalIncome != null) {
					_txtRentalIncome.TextChanged -= txtDividendsIncome_TextChanged;
				}
				_txtRentalIncome = value;
				if (_txtRentalIncome != null) {
					_txtRentalIncome.TextChanged += txtDividendsIncome_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtIncomeFrmOthSrc
		{
			get { return _txtIncomeFrmOthSrc; }
			set {
				if (_txtIncomeFrmOthSrc != null) {
					_txtIncomeFrmOthSrc.TextChanged -= txtIncomeFrmOthSrc_TextChanged;
				}
				_txtIncomeFrmOthSrc = value;
				if (_txtIncomeFrmOthSrc != null) {
					_txtIncomeFrmOthSrc.TextChanged += txtIncomeFrmOthSrc_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTotalSec57
		{
			get { return _txtTotalSec57; }
			set {
				if (_txtTotalSec57 != null) {
					_txtTotalSec57.TextChanged -= txtOtherGrossIncome_TextChanged;
				}
				_txtTotalSec57 = value;
				if (_txtTotalSec57 != null) {
					_txtTotalSec57.TextChanged += txtOtherGrossIncome_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtDepreciationSec57
		{
			get { return _txtDepreciationSec57; }
			set {
				if (_txtDepreciationSec57 != null) {
					_txtDepreciationSec57.TextChanged -= txtExpensesSec57_TextChanged;
				}
				_txtDepreciationSec57 = value;
				if (_txtDepreciationSec57 != null) {
					_txtDepreciationSec57.TextChanged += txtExpensesSec57_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtExpensesSec57
		{
			get { return _txtExpensesSec57; }
			set {
				if (_txtExpensesSec57 != null) {
					_txtExpensesSec57.TextChanged -= txtExpensesSec57_TextChanged;
				}
				_txtExpensesSec57 = value;
				if (_txtExpensesSec57 != null) {
					_txtExpensesSec57.TextChanged += txtExpensesSec57_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label148
		{
			get { return _Label148; }
			set { _Label148 = value; }
		}
		internal virtual System.Windows.Forms.Label Label153
		{
			get { return _Label153; }
			set { _Label153 = value; }
		}
		internal virtual System.Windows.Forms.Label Label152
		{
			get { return _Label152; }
			set { _Label152 = value; }
		}
		internal virtual System.Windows.Forms.Label Label151
		{
			get { return _Label151; }
			set { _Label151 = value; }
		}
		internal virtual System.Windows.Forms.Label Label147
		{
			get { return _Label147; }
			set { _Label147 = value; }
		}
		internal virtual System.Windows.Forms.Label Label146
		{
			get { return _Label146; }
			set { _Label146 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff
		{
			get { return _sprCurrYearSetoff; }
			set {
				if (_sprCurrYearSetoff != null) {
					_sprCurrYearSetoff.Change -= sprCurrYearSetoff_Change;
				}
				_sprCurrYearSetoff = value;
				if (_sprCurrYearSetoff != null) {
					_sprCurrYearSetoff.Change += sprCurrYearSetoff_Change;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1
		{
			get { return _sprCurrYearSetoff_Sheet1; }
			set { _sprCurrYearSetoff_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label68
		{
			get { return _Label68; }
			set { _Label68 = value; }
		}
		internal virtual System.Windows.Forms.Label Label69
		{
			get { return _Label69; }
			set { _Label69 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage9
		{
			get { return _TabPage9; }
			set { _TabPage9 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtTotalDeduction
		{
			get { return _txtTotalDeduction; }
			set { _txtTotalDeduction = value; }
		}
		internal virtual System.Windows.Forms.Label Label176
		{
			get { return _Label176; }
			set { _Label176 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprBfCfLosses
		{
			get { return _sprBfCfLosses; }
			set {
				if (_sprBfCfLosses != null) {
					_sprBfCfLosses.Change -= sprBfCfLosses_Change;
					_sprBfCfLosses.CellClick -= sprBfCfLosses_CellClick;
				}
				_sprBfCfLosses = value;
				if (_sprBfCfLosses != null) {
					_sprBfCfLosses.Change += sprBfCfLosses_Change;
					_sprBfCfLosses.CellClick += sprBfCfLosses_CellClick;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet1
		{
			get { return _sprBfCfLosses_Sheet1; }
			set { _sprBfCfLosses_Sheet1 = value; }
		}
	}
}
