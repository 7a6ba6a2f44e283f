using ElveTra;
namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{
		internal System.Windows.Forms.TextBox txtDepreciationSec57
		{
			get {
				return _txtDepreciationSec57;
			}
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
		internal System.Windows.Forms.TextBox txtExpensesSec57
		{
			get {
				return _txtExpensesSec57;
			}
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
		internal System.Windows.Forms.Label Label731
		{
			get {
				return _Label731;
			}
			set {
				_Label731 = value;
			}
		}
		internal System.Windows.Forms.Label Label732
		{
			get {
				return _Label732;
			}
			set {
				_Label732 = value;
			}
		}
		internal System.Windows.Forms.Label Label733
		{
			get {
				return _Label733;
			}
			set {
				_Label733 = value;
			}
		}
		internal System.Windows.Forms.Label Label734
		{
			get {
				return _Label734;
			}
			set {
				_Label734 = value;
			}
		}
		internal System.Windows.Forms.TextBox txtDTAA
		{
			get {
				return _txtDTAA;
			}
			set {
				if (_txtDTAA != null) {
					_txtDTAA.TextChanged -= txtWinningFromLotteries_TextChanged;
				}
				_txtDTAA = value;
				if (_txtDTAA != null) {
					_txtDTAA.TextChanged += txtWinningFromLotteries_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.Label Label556
		{
			get {
				return _Label556;
			}
			set {
				_Label556 = value;
			}
		}
		internal System.Windows.Forms.Label Label557
		{
			get {
				return _Label557;
			}
			set {
				_Label557 = value;
			}
		}
		internal System.Windows.Forms.TextBox txtOS_SI_PassIncome
		{
			get {
				return _txtOS_SI_PassIncome;
			}
			set {
				if (_txtOS_SI_PassIncome != null) {
					_txtOS_SI_PassIncome.TextChanged -= txtWinningFromLotteries_TextChanged;
				}
				_txtOS_SI_PassIncome = value;
				if (_txtOS_SI_PassIncome != null) {
					_txtOS_SI_PassIncome.TextChanged += txtWinningFromLotteries_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox txtOS69D
		{
			get {
				return _txtOS69D;
			}
			set {
				if (_txtOS69D != null) {
					_txtOS69D.TextChanged -= txtOS68_TextChanged;
				}
				_txtOS69D = value;
				if (_txtOS69D != null) {
					_txtOS69D.TextChanged += txtOS68_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox txtOSTotSI
		{
			get {
				return _txtOSTotSI;
			}
			set {
				if (_txtOSTotSI != null) {
					_txtOSTotSI.TextChanged -= txtIncomeFrmOthSrc_TextChanged;
				}
				_txtOSTotSI = value;
				if (_txtOSTotSI != null) {
					_txtOSTotSI.TextChanged += txtIncomeFrmOthSrc_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox txtOS68
		{
			get {
				return _txtOS68;
			}
			set {
				if (_txtOS68 != null) {
					_txtOS68.TextChanged -= txtOS68_TextChanged;
				}
				_txtOS68 = value;
				if (_txtOS68 != null) {
					_txtOS68.TextChanged += txtOS68_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox txtOS69
		{
			get {
				return _txtOS69;
			}
			set {
				if (_txtOS69 != null) {
					_txtOS69.TextChanged -= txtOS68_TextChanged;
				}
				_txtOS69 = value;
				if (_txtOS69 != null) {
					_txtOS69.TextChanged += txtOS68_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox txtOS69A
		{
			get {
				return _txtOS69A;
			}
			set {
				if (_txtOS69A != null) {
					_txtOS69A.TextChanged -= txtOS68_TextChanged;
				}
				_txtOS69A = value;
				if (_txtOS69A != null) {
					_txtOS69A.TextChanged += txtOS68_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox txtOS69B
		{
			get {
				return _txtOS69B;
			}
			set {
				if (_txtOS69B != null) {
					_txtOS69B.TextChanged -= txtOS68_TextChanged;
				}
				_txtOS69B = value;
				if (_txtOS69B != null) {
					_txtOS69B.TextChanged += txtOS68_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox txtOS69C
		{
			get {
				return _txtOS69C;
			}
			set {
				if (_txtOS69C != null) {
					_txtOS69C.TextChanged -= txtOS68_TextChanged;
				}
				_txtOS69C = value;
				if (_txtOS69C != null) {
					_txtOS69C.TextChanged += txtOS68_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox txtOSTot115BBE
		{
			get {
				return _txtOSTot115BBE;
			}
			set {
				if (_txtOSTot115BBE != null) {
					_txtOSTot115BBE.TextChanged -= txtWinningFromLotteries_TextChanged;
				}
				_txtOSTot115BBE = value;
				if (_txtOSTot115BBE != null) {
					_txtOSTot115BBE.TextChanged += txtWinningFromLotteries_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.Label Label558
		{
			get {
				return _Label558;
			}
			set {
				_Label558 = value;
			}
		}
		internal FarPoint.Win.Spread.FpSpread sprOSSI
		{
			get {
				return _sprOSSI;
			}
			set {
				if (_sprOSSI != null) {
					_sprOSSI.Change -= sprOSSI_Change;
					_sprOSSI.Advance -= sprOSSI_Advance;
					_sprOSSI.MouseDown -= sprOSSI_MouseDown;
				}
				_sprOSSI = value;
				if (_sprOSSI != null) {
					_sprOSSI.Change += sprOSSI_Change;
					_sprOSSI.Advance += sprOSSI_Advance;
					_sprOSSI.MouseDown += sprOSSI_MouseDown;
				}
			}
		}
		internal FarPoint.Win.Spread.SheetView sprOSSI_Sheet1
		{
			get {
				return _sprOSSI_Sheet1;
			}
			set {
				_sprOSSI_Sheet1 = value;
			}
		}
		internal System.Windows.Forms.Label Label682
		{
			get {
				return _Label682;
			}
			set {
				_Label682 = value;
			}
		}
		internal System.Windows.Forms.Label Label683
		{
			get {
				return _Label683;
			}
			set {
				_Label683 = value;
			}
		}
		internal System.Windows.Forms.Label Label684
		{
			get {
				return _Label684;
			}
			set {
				_Label684 = value;
			}
		}
		internal System.Windows.Forms.Label Label685
		{
			get {
				return _Label685;
			}
			set {
				_Label685 = value;
			}
		}
		internal System.Windows.Forms.Label Label692
		{
			get {
				return _Label692;
			}
			set {
				_Label692 = value;
			}
		}
		internal System.Windows.Forms.Label Label693
		{
			get {
				return _Label693;
			}
			set {
				_Label693 = value;
			}
		}
		internal System.Windows.Forms.Label Label694
		{
			get {
				return _Label694;
			}
			set {
				_Label694 = value;
			}
		}
		internal System.Windows.Forms.Label Label695
		{
			get {
				return _Label695;
			}
			set {
				_Label695 = value;
			}
		}
		internal System.Windows.Forms.TextBox txtIncChrgAtSpecialRate
		{
			get {
				return _txtIncChrgAtSpecialRate;
			}
			set {
				if (_txtIncChrgAtSpecialRate != null) {
					_txtIncChrgAtSpecialRate.TextChanged -= txtWinningFromLotteries_TextChanged;
				}
				_txtIncChrgAtSpecialRate = value;
				if (_txtIncChrgAtSpecialRate != null) {
					_txtIncChrgAtSpecialRate.TextChanged += txtWinningFromLotteries_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox txtWinningFromLotteries
		{
			get {
				return _txtWinningFromLotteries;
			}
			set {
				if (_txtWinningFromLotteries != null) {
					_txtWinningFromLotteries.TextChanged -= txtWinningFromLotteries_TextChanged;
				}
				_txtWinningFromLotteries = value;
				if (_txtWinningFromLotteries != null) {
					_txtWinningFromLotteries.TextChanged += txtWinningFromLotteries_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.Label Label696
		{
			get {
				return _Label696;
			}
			set {
				_Label696 = value;
			}
		}
		internal System.Windows.Forms.Label Label700
		{
			get {
				return _Label700;
			}
			set {
				_Label700 = value;
			}
		}
		internal FarPoint.Win.Spread.FpSpread sprOS2
		{
			get {
				return _sprOS2;
			}
			set {
				if (_sprOS2 != null) {
					_sprOS2.Change -= sprOS2_Change;
					_sprOS2.MouseDown -= sprOS2_MouseDown;
				}
				_sprOS2 = value;
				if (_sprOS2 != null) {
					_sprOS2.Change += sprOS2_Change;
					_sprOS2.MouseDown += sprOS2_MouseDown;
				}
			}
		}
		internal FarPoint.Win.Spread.SheetView sprOS2_Sheet1
		{
			get {
				return _sprOS2_Sheet1;
			}
			set {
				_sprOS2_Sheet1 = value;
			}
		}
		internal System.Windows.Forms.Label Label701
		{
			get {
				return _Label701;
			}
			set {
				_Label701 = value;
			}
		}
		internal System.Windows.Forms.TextBox txtOtherGrossIncome
		{
			get {
				return _txtOtherGrossIncome;
			}
			set {
				if (_txtOtherGrossIncome != null) {
					_txtOtherGrossIncome.TextChanged -= txtOtherGrossIncome_TextChanged;
				}
				_txtOtherGrossIncome = value;
				if (_txtOtherGrossIncome != null) {
					_txtOtherGrossIncome.TextChanged += txtOtherGrossIncome_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.Label Label539
		{
			get {
				return _Label539;
			}
			set {
				_Label539 = value;
			}
		}
		internal System.Windows.Forms.Label Label540
		{
			get {
				return _Label540;
			}
			set {
				_Label540 = value;
			}
		}
		internal System.Windows.Forms.TextBox txtOSOthers
		{
			get {
				return _txtOSOthers;
			}
			set {
				if (_txtOSOthers != null) {
					_txtOSOthers.TextChanged -= txtDividendsIncome_TextChanged;
				}
				_txtOSOthers = value;
				if (_txtOSOthers != null) {
					_txtOSOthers.TextChanged += txtDividendsIncome_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.Label Label541
		{
			get {
				return _Label541;
			}
			set {
				_Label541 = value;
			}
		}
		internal FarPoint.Win.Spread.FpSpread sprOSOther
		{
			get {
				return _sprOSOther;
			}
			set {
				if (_sprOSOther != null) {
					_sprOSOther.Change -= sprOSOther_Change;
					_sprOSOther.Advance -= sprOSOther_Advance;
				}
				_sprOSOther = value;
				if (_sprOSOther != null) {
					_sprOSOther.Change += sprOSOther_Change;
					_sprOSOther.Advance += sprOSOther_Advance;
				}
			}
		}
		internal FarPoint.Win.Spread.SheetView sprOSOther_Sheet1
		{
			get {
				return _sprOSOther_Sheet1;
			}
			set {
				_sprOSOther_Sheet1 = value;
			}
		}
		internal System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x
		{
			get {
				return _txtanyotherpropinadeqcons562x;
			}
			set {
				if (_txtanyotherpropinadeqcons562x != null) {
					_txtanyotherpropinadeqcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
				_txtanyotherpropinadeqcons562x = value;
				if (_txtanyotherpropinadeqcons562x != null) {
					_txtanyotherpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x
		{
			get {
				return _txtanyotherpropwithoutcons562x;
			}
			set {
				if (_txtanyotherpropwithoutcons562x != null) {
					_txtanyotherpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
				_txtanyotherpropwithoutcons562x = value;
				if (_txtanyotherpropwithoutcons562x != null) {
					_txtanyotherpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox txtimmovpropinadeqcons562x
		{
			get {
				return _txtimmovpropinadeqcons562x;
			}
			set {
				if (_txtimmovpropinadeqcons562x != null) {
					_txtimmovpropinadeqcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
				_txtimmovpropinadeqcons562x = value;
				if (_txtimmovpropinadeqcons562x != null) {
					_txtimmovpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox txtimmovpropwithoutcons562x
		{
			get {
				return _txtimmovpropwithoutcons562x;
			}
			set {
				if (_txtimmovpropwithoutcons562x != null) {
					_txtimmovpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
				_txtimmovpropwithoutcons562x = value;
				if (_txtimmovpropwithoutcons562x != null) {
					_txtimmovpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x
		{
			get {
				return _txtOSaggrtvaluewithoutcons562x;
			}
			set {
				if (_txtOSaggrtvaluewithoutcons562x != null) {
					_txtOSaggrtvaluewithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
				_txtOSaggrtvaluewithoutcons562x = value;
				if (_txtOSaggrtvaluewithoutcons562x != null) {
					_txtOSaggrtvaluewithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
			}
		}
		internal System.Windows.Forms.Label Label542
		{
			get {
				return _Label542;
			}
			set {
				_Label542 = value;
			}
		}
		internal System.Windows.Forms.Label Label545
		{
			get {
				return _Label545;
			}
			set {
				_Label545 = value;
			}
		}
		internal System.Windows.Forms.Label Label546
		{
			get {
				return _Label546;
			}
			set {
				_Label546 = value;
			}
		}
		internal System.Windows.Forms.Label Label547
		{
			get {
				return _Label547;
			}
			set {
				_Label547 = value;
			}
		}
		internal System.Windows.Forms.Label Label548
		{
			get {
				return _Label548;
			}
			set {
				_Label548 = value;
			}
		}
	}
}
