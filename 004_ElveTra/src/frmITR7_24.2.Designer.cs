using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtTaxPayableOnTotalIncome {
			get { return _txtTaxPayableOnTotalIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_txtTaxPayableOnTotalIncome != null) {
					_txtTaxPayableOnTotalIncome.TextChanged -= txtTaxPayableOnTotalIncome_TextChanged;
				}

				_txtTaxPayableOnTotalIncome = value;
				if (_txtTaxPayableOnTotalIncome != null) {
					_txtTaxPayableOnTotalIncome.TextChanged += txtTaxPayableOnTotalIncome_TextChanged;
				}
			}

		}

		internal virtual System.Windows.Forms.Label Label408 {
			get { return _Label408; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label408 = value;
			}

		}

		internal virtual Label Label409 {
			get { return _Label409; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label409 = value;
			}
		}

		internal virtual FpSpread sprAmtAccumulatedDetail {
			get { return _sprAmtAccumulatedDetail; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_sprAmtAccumulatedDetail != null) {
					_sprAmtAccumulatedDetail.Advance -= sprAmtAccumulatedDetail_Advance;
					_sprAmtAccumulatedDetail.Change -= sprAmtAccumulatedDetail_Change;
					_sprAmtAccumulatedDetail.MouseDown -= sprAmtAccumulatedDetail_MouseDown;
						_sprAmtAccumulatedDetail.Enter -= sprAmtAccumulatedDetail_Enter;
						_sprAmtAccumulatedDetail.Leave -= sprAmtAccumulatedDetail_Leave;
				}

				_sprAmtAccumulatedDetail = value;
				if (_sprAmtAccumulatedDetail != null) {
					_sprAmtAccumulatedDetail.Advance += sprAmtAccumulatedDetail_Advance;
					_sprAmtAccumulatedDetail.Change += sprAmtAccumulatedDetail_Change;
					_sprAmtAccumulatedDetail.MouseDown += sprAmtAccumulatedDetail_MouseDown;
						_sprAmtAccumulatedDetail.Enter += sprAmtAccumulatedDetail_Enter;
						_sprAmtAccumulatedDetail.Leave += sprAmtAccumulatedDetail_Leave;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label529 {
			get { return _Label529; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label529 = value;
			}

		}

		internal virtual System.Windows.Forms.Label Label537 {
			get { return _Label537; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label537 = value;
			}

		}

		internal virtual System.Windows.Forms.TextBox txtHousePropIncome {
			get { return _txtHousePropIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_txtHousePropIncome != null) {
					_txtHousePropIncome.TextChanged -= txtHousePropIncome_TextChanged;
				}

				_txtHousePropIncome = value;
				if (_txtHousePropIncome != null) {
					_txtHousePropIncome.TextChanged += txtHousePropIncome_TextChanged;
				}
			}

		}

		internal virtual System.Windows.Forms.TabPage TabPage10 {
			get { return _TabPage10; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_TabPage10 = value;
			}

		}

		internal virtual System.Windows.Forms.Label Label518 {
			get { return _Label518; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label518 = value;
			}

		}

		internal virtual System.Windows.Forms.Label Label517 {
			get { return _Label517; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label517 = value;
			}

		}

		internal virtual FpSpread sprSchLNamePY {
			get { return _sprSchLNamePY; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_sprSchLNamePY != null) {
					_sprSchLNamePY.Advance -= sprSchLNamePY_Advance;
					_sprSchLNamePY.MouseDown -= sprSchLNamePY_MouseDown;
						_sprSchLNamePY.Enter -= sprSchLNamePY_Enter;
						_sprSchLNamePY.Leave -= sprSchLNamePY_Leave;
				}

				_sprSchLNamePY = value;
				if (_sprSchLNamePY != null) {
					_sprSchLNamePY.Advance += sprSchLNamePY_Advance;
					_sprSchLNamePY.MouseDown += sprSchLNamePY_MouseDown;
						_sprSchLNamePY.Enter += sprSchLNamePY_Enter;
						_sprSchLNamePY.Leave += sprSchLNamePY_Leave;
				}
			}
		}

		internal virtual SheetView sprSchLNamePY_Sheet1 {
			get { return _sprSchLNamePY_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprSchLNamePY_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label519 {
			get { return _Label519; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label519 = value;
			}

		}

		internal virtual FpSpread sprSchLAuthorName {
			get { return _sprSchLAuthorName; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_sprSchLAuthorName != null) {
					_sprSchLAuthorName.Advance -= sprSchLAuthorName_Advance;
					_sprSchLAuthorName.MouseDown -= sprSchLAuthorName_MouseDown;
						_sprSchLAuthorName.Enter -= sprSchLAuthorName_Enter;
						_sprSchLAuthorName.Leave -= sprSchLAuthorName_Leave;
				}

				_sprSchLAuthorName = value;
				if (_sprSchLAuthorName != null) {
					_sprSchLAuthorName.Advance += sprSchLAuthorName_Advance;
					_sprSchLAuthorName.MouseDown += sprSchLAuthorName_MouseDown;
						_sprSchLAuthorName.Enter += sprSchLAuthorName_Enter;
						_sprSchLAuthorName.Leave += sprSchLAuthorName_Leave;
				}
			}
		}

		internal virtual SheetView sprSchLAuthorName_Sheet1 {
			get { return _sprSchLAuthorName_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprSchLAuthorName_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprSchLRelativesName {
			get { return _sprSchLRelativesName; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_sprSchLRelativesName != null) {
					_sprSchLRelativesName.Advance -= sprSchLRelativesName_Advance;
					_sprSchLRelativesName.MouseDown -= sprSchLRelativesName_MouseDown;
						_sprSchLRelativesName.Enter -= sprSchLRelativesName_Enter;
						_sprSchLRelativesName.Leave -= sprSchLRelativesName_Leave;
				}

				_sprSchLRelativesName = value;
				if (_sprSchLRelativesName != null) {
					_sprSchLRelativesName.Advance += sprSchLRelativesName_Advance;
					_sprSchLRelativesName.MouseDown += sprSchLRelativesName_MouseDown;
						_sprSchLRelativesName.Enter += sprSchLRelativesName_Enter;
						_sprSchLRelativesName.Leave += sprSchLRelativesName_Leave;
				}
			}
		}

		internal virtual SheetView sprSchLRelativesName_Sheet1 {
			get { return _sprSchLRelativesName_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprSchLRelativesName_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label521 {
			get { return _Label521; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label521 = value;
			}

		}

		internal virtual FpSpread sprSchLContribution {
			get { return _sprSchLContribution; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_sprSchLContribution != null) {
					_sprSchLContribution.Advance -= sprSchLContribution_Advance;
					_sprSchLContribution.MouseDown -= sprSchLContribution_MouseDown;
						_sprSchLContribution.Enter -= sprSchLContribution_Enter;
						_sprSchLContribution.Leave -= sprSchLContribution_Leave;
				}

				_sprSchLContribution = value;
				if (_sprSchLContribution != null) {
					_sprSchLContribution.Advance += sprSchLContribution_Advance;
					_sprSchLContribution.MouseDown += sprSchLContribution_MouseDown;
						_sprSchLContribution.Enter += sprSchLContribution_Enter;
						_sprSchLContribution.Leave += sprSchLContribution_Leave;
				}
			}
		}

		internal virtual SheetView sprSchLContribution_Sheet1 {
			get { return _sprSchLContribution_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprSchLContribution_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label520 {
			get { return _Label520; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label520 = value;
			}

		}

		internal virtual System.Windows.Forms.TabPage TabPage11 {
			get { return _TabPage11; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_TabPage11 = value;
			}

		}

		internal virtual System.Windows.Forms.Label Label522 {
			get { return _Label522; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label522 = value;
			}

		}

		internal virtual FpSpread sprSchLA {
			get { return _sprSchLA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprSchLA = value;
			}

		}

		internal virtual SheetView sprSchLA_Sheet1 {
			get { return _sprSchLA_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprSchLA_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label523 {
			get { return _Label523; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label523 = value;
			}

		}

		internal virtual FpSpread sprSchET {
			get { return _sprSchET; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_sprSchET != null) {
					_sprSchET.Change -= sprSchET_Change;
				}

				_sprSchET = value;
				if (_sprSchET != null) {
					_sprSchET.Change += sprSchET_Change;
				}
			}
		}

		internal virtual SheetView sprSchET_Sheet1 {
			get { return _sprSchET_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprSchET_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label524 {
			get { return _Label524; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label524 = value;
			}

		}

		internal virtual System.Windows.Forms.Label Label525 {
			get { return _Label525; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label525 = value;
			}

		}

		internal virtual System.Windows.Forms.Label Label526 {
			get { return _Label526; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label526 = value;
			}

		}

		internal virtual System.Windows.Forms.Label Label527 {
			get { return _Label527; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label527 = value;
			}

		}

		internal virtual System.Windows.Forms.Label Label528 {
			get { return _Label528; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label528 = value;
			}

		}

		internal virtual System.Windows.Forms.Label Label530 {
			get { return _Label530; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label530 = value;
			}

		}

		internal virtual System.Windows.Forms.Label Label531 {
			get { return _Label531; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label531 = value;
			}

		}

		internal virtual System.Windows.Forms.Label Label532 {
			get { return _Label532; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label532 = value;
			}

		}

		internal virtual System.Windows.Forms.Label Label533 {
			get { return _Label533; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label533 = value;
			}

		}

		internal virtual System.Windows.Forms.Button Button2 {
			get { return _Button2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Button2 = value;
			}

		}

		internal virtual Label Label534 {
			get { return _Label534; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label534 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread FpSpread3 {
			get { return _FpSpread3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_FpSpread3 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView SheetView3 {
			get { return _SheetView3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_SheetView3 = value;
			}
		}

		internal virtual System.Windows.Forms.GroupBox GroupBox3 {
			get { return _GroupBox3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_GroupBox3 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread FpSpread4 {
			get { return _FpSpread4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_FpSpread4 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView SheetView4 {
			get { return _SheetView4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_SheetView4 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage9 {
			get { return _TabPage9; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_TabPage9 = value;
			}

		}

		internal virtual Label Label68 {
			get { return _Label68; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label68 = value;
			}
		}

		internal virtual ComboBox ComboBox6 {
			get { return _ComboBox6; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_ComboBox6 = value;
			}
		}

		internal virtual Label Label76 {
			get { return _Label76; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label76 = value;
			}
		}

		internal virtual ComboBox ComboBox7 {
			get { return _ComboBox7; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_ComboBox7 = value;
			}
		}

		internal virtual Label Label77 {
			get { return _Label77; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label77 = value;
			}
		}

		internal virtual Label Label78 {
			get { return _Label78; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label78 = value;
			}
		}

		internal virtual Label Label432 {
			get { return _Label432; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label432 = value;
			}
		}

		internal virtual Label Label433 {
			get { return _Label433; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label433 = value;
			}
		}

		internal virtual Label Label434 {
			get { return _Label434; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label434 = value;
			}
		}

		internal virtual Label Label435 {
			get { return _Label435; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label435 = value;
			}
		}

		internal virtual Label Label436 {
			get { return _Label436; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label436 = value;
			}
		}

		internal virtual Label Label437 {
			get { return _Label437; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label437 = value;
			}
		}

		internal virtual Label Label438 {
			get { return _Label438; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label438 = value;
			}
		}

		internal virtual Label Label439 {
			get { return _Label439; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label439 = value;
			}
		}
	}
}
