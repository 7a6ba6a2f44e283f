using System;
using Microsoft.VisualBasic.CompilerServices;
	using System.Windows.Forms;
	using Microsoft.VisualBasic;
using System.Runtime.CompilerServices;

using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR6_26 : System.Windows.Forms.Form
	{
		internal virtual TextBox txtOSDed58 {
			get { return _txtOSDed58; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtOtherGrossIncome_TextChanged;
				if (_txtOSDed58 != null) {
					_txtOSDed58.TextChanged -= value1;
				}
				_txtOSDed58 = value;
				if (_txtOSDed58 != null) {
					_txtOSDed58.TextChanged += value1;
				}
			}
		}
		internal virtual Label Label404 {
			get { return _Label404; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label404 = value;
			}
		}
		internal virtual Label Label421 {
			get { return _Label421; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label421 = value;
			}
		}
		internal virtual FpSpread sprOS2 {
			get { return _sprOS2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				AdvanceEventHandler value1 = sprOS2_Advance;
				ChangeEventHandler value2 = sprOS2_Change;
				EditorNotifyEventHandler value3 = sprOS2_ComboCloseUp;
				EventHandler value4 = sprOS2_Leave;
				EventHandler value5 = sprOS2_Enter;
				if (_sprOS2 != null) {
					_sprOS2.Advance -= value1;
					_sprOS2.Change -= value2;
					_sprOS2.ComboCloseUp -= value3;
					_sprOS2.Leave -= value4;
					_sprOS2.Enter -= value5;
				}
				_sprOS2 = value;
				if (_sprOS2 != null) {
					_sprOS2.Advance += value1;
					_sprOS2.Change += value2;
					_sprOS2.ComboCloseUp += value3;
					_sprOS2.Leave += value4;
					_sprOS2.Enter += value5;
				}
			}
		}
		internal virtual SheetView sprOS2_Sheet1 {
			get { return _sprOS2_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprOS2_Sheet1 = value;
			}
		}
		internal virtual TextBox txtDTAA {
			get { return _txtDTAA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtDTAA_TextChanged;
				if (_txtDTAA != null) {
					_txtDTAA.TextChanged -= value1;
				}
				_txtDTAA = value;
				if (_txtDTAA != null) {
					_txtDTAA.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtOtherIncomeOthSource {
			get { return _txtOtherIncomeOthSource; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtOtherIncomeOthSource_TextChanged;
				if (_txtOtherIncomeOthSource != null) {
					_txtOtherIncomeOthSource.TextChanged -= value1;
				}
				_txtOtherIncomeOthSource = value;
				if (_txtOtherIncomeOthSource != null) {
					_txtOtherIncomeOthSource.TextChanged += value1;
				}
			}
		}
		internal virtual Label Label422 {
			get { return _Label422; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label422 = value;
			}
		}
		internal virtual Label Label423 {
			get { return _Label423; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label423 = value;
			}
		}
		internal virtual TextBox txtIncomeFrmOthSrc {
			get { return _txtIncomeFrmOthSrc; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtIncomeFrmOthSrc_TextChanged;
				if (_txtIncomeFrmOthSrc != null) {
					_txtIncomeFrmOthSrc.TextChanged -= value1;
				}
				_txtIncomeFrmOthSrc = value;
				if (_txtIncomeFrmOthSrc != null) {
					_txtIncomeFrmOthSrc.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtTotalSec57 {
			get { return _txtTotalSec57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtOtherGrossIncome_TextChanged;
				if (_txtTotalSec57 != null) {
					_txtTotalSec57.TextChanged -= value1;
				}
				_txtTotalSec57 = value;
				if (_txtTotalSec57 != null) {
					_txtTotalSec57.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtDepreciationSec57 {
			get { return _txtDepreciationSec57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtExpensesSec57_TextChanged;
				if (_txtDepreciationSec57 != null) {
					_txtDepreciationSec57.TextChanged -= value1;
				}
				_txtDepreciationSec57 = value;
				if (_txtDepreciationSec57 != null) {
					_txtDepreciationSec57.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtExpensesSec57 {
			get { return _txtExpensesSec57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtExpensesSec57_TextChanged;
				if (_txtExpensesSec57 != null) {
					_txtExpensesSec57.TextChanged -= value1;
				}
				_txtExpensesSec57 = value;
				if (_txtExpensesSec57 != null) {
					_txtExpensesSec57.TextChanged += value1;
				}
			}
		}
		internal virtual Label Label426 {
			get { return _Label426; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label426 = value;
			}
		}
		internal virtual Label Label427 {
			get { return _Label427; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label427 = value;
			}
		}
		internal virtual Label Label428 {
			get { return _Label428; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label428 = value;
			}
		}
		internal virtual Label Label429 {
			get { return _Label429; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label429 = value;
			}
		}
		internal virtual Label Label430 {
			get { return _Label430; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label430 = value;
			}
		}
		internal virtual FpSpread sprOSAccruDtls {
			get { return _sprOSAccruDtls; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprOSAccruDtls = value;
			}
		}
		internal virtual SheetView sprOSAccruDtls_Sheet1 {
			get { return _sprOSAccruDtls_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprOSAccruDtls_Sheet1 = value;
			}
		}
		internal virtual TextBox txtOSDed59RaceHor {
			get { return _txtOSDed59RaceHor; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtReceiptRaceHorse_TextChanged;
				if (_txtOSDed59RaceHor != null) {
					_txtOSDed59RaceHor.TextChanged -= value1;
				}
				_txtOSDed59RaceHor = value;
				if (_txtOSDed59RaceHor != null) {
					_txtOSDed59RaceHor.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtOSDed58RaceHor {
			get { return _txtOSDed58RaceHor; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtReceiptRaceHorse_TextChanged;
				if (_txtOSDed58RaceHor != null) {
					_txtOSDed58RaceHor.TextChanged -= value1;
				}
				_txtOSDed58RaceHor = value;
				if (_txtOSDed58RaceHor != null) {
					_txtOSDed58RaceHor.TextChanged += value1;
				}
			}
		}
		internal virtual Label Label431 {
			get { return _Label431; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label431 = value;
			}
		}
		internal virtual Label Label432 {
			get { return _Label432; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label432 = value;
			}
		}
		internal virtual TextBox txtOtherSourceIncome {
			get { return _txtOtherSourceIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtOtherSourceIncome = value;
			}
		}
		internal virtual TextBox txtBalanceRaceHorseIncome {
			get { return _txtBalanceRaceHorseIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtOtherIncomeOthSource_TextChanged;
				if (_txtBalanceRaceHorseIncome != null) {
					_txtBalanceRaceHorseIncome.TextChanged -= value1;
				}
				_txtBalanceRaceHorseIncome = value;
				if (_txtBalanceRaceHorseIncome != null) {
					_txtBalanceRaceHorseIncome.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtDeductionSec57RaceHorse {
			get { return _txtDeductionSec57RaceHorse; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtReceiptRaceHorse_TextChanged;
				if (_txtDeductionSec57RaceHorse != null) {
					_txtDeductionSec57RaceHorse.TextChanged -= value1;
				}
				_txtDeductionSec57RaceHorse = value;
				if (_txtDeductionSec57RaceHorse != null) {
					_txtDeductionSec57RaceHorse.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtReceiptRaceHorse {
			get { return _txtReceiptRaceHorse; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtReceiptRaceHorse_TextChanged;
				if (_txtReceiptRaceHorse != null) {
					_txtReceiptRaceHorse.TextChanged -= value1;
				}
				_txtReceiptRaceHorse = value;
				if (_txtReceiptRaceHorse != null) {
					_txtReceiptRaceHorse.TextChanged += value1;
				}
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
		internal virtual TextBox txtOthDonationC {
			get { return _txtOthDonationC; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtOthDonationA_TextChanged;
				if (_txtOthDonationC != null) {
					_txtOthDonationC.TextChanged -= value1;
				}
				_txtOthDonationC = value;
				if (_txtOthDonationC != null) {
					_txtOthDonationC.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtCashDonationC {
			get { return _txtCashDonationC; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtCashDonationA_TextChanged;
				if (_txtCashDonationC != null) {
					_txtCashDonationC.TextChanged -= value1;
				}
				_txtCashDonationC = value;
				if (_txtCashDonationC != null) {
					_txtCashDonationC.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtELgAmtDonationC {
			get { return _txtELgAmtDonationC; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtELgAmtDonationA_TextChanged;
				if (_txtELgAmtDonationC != null) {
					_txtELgAmtDonationC.TextChanged -= value1;
				}
				_txtELgAmtDonationC = value;
				if (_txtELgAmtDonationC != null) {
					_txtELgAmtDonationC.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtAmtDonationC {
			get { return _txtAmtDonationC; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtAmtDonationA_TextChanged;
				if (_txtAmtDonationC != null) {
					_txtAmtDonationC.TextChanged -= value1;
				}
				_txtAmtDonationC = value;
				if (_txtAmtDonationC != null) {
					_txtAmtDonationC.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtCashDonationB {
			get { return _txtCashDonationB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtCashDonationA_TextChanged;
				if (_txtCashDonationB != null) {
					_txtCashDonationB.TextChanged -= value1;
				}
				_txtCashDonationB = value;
				if (_txtCashDonationB != null) {
					_txtCashDonationB.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtOthDonationB {
			get { return _txtOthDonationB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtOthDonationA_TextChanged;
				if (_txtOthDonationB != null) {
					_txtOthDonationB.TextChanged -= value1;
				}
				_txtOthDonationB = value;
				if (_txtOthDonationB != null) {
					_txtOthDonationB.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtELgAmtDonationB {
			get { return _txtELgAmtDonationB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtELgAmtDonationA_TextChanged;
				if (_txtELgAmtDonationB != null) {
					_txtELgAmtDonationB.TextChanged -= value1;
				}
				_txtELgAmtDonationB = value;
				if (_txtELgAmtDonationB != null) {
					_txtELgAmtDonationB.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtAmtDonationB {
			get { return _txtAmtDonationB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtAmtDonationA_TextChanged;
				if (_txtAmtDonationB != null) {
					_txtAmtDonationB.TextChanged -= value1;
				}
				_txtAmtDonationB = value;
				if (_txtAmtDonationB != null) {
					_txtAmtDonationB.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtOthDonationA {
			get { return _txtOthDonationA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtOthDonationA_TextChanged;
				if (_txtOthDonationA != null) {
					_txtOthDonationA.TextChanged -= value1;
				}
				_txtOthDonationA = value;
				if (_txtOthDonationA != null) {
					_txtOthDonationA.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtCashDonationA {
			get { return _txtCashDonationA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtCashDonationA_TextChanged;
				if (_txtCashDonationA != null) {
					_txtCashDonationA.TextChanged -= value1;
				}
				_txtCashDonationA = value;
				if (_txtCashDonationA != null) {
					_txtCashDonationA.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtELgAmtDonationA {
			get { return _txtELgAmtDonationA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtELgAmtDonationA_TextChanged;
				if (_txtELgAmtDonationA != null) {
					_txtELgAmtDonationA.TextChanged -= value1;
				}
				_txtELgAmtDonationA = value;
				if (_txtELgAmtDonationA != null) {
					_txtELgAmtDonationA.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtAmtDonationA {
			get { return _txtAmtDonationA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtAmtDonationA_TextChanged;
				if (_txtAmtDonationA != null) {
					_txtAmtDonationA.TextChanged -= value1;
				}
				_txtAmtDonationA = value;
				if (_txtAmtDonationA != null) {
					_txtAmtDonationA.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtTotalOthDonat80G {
			get { return _txtTotalOthDonat80G; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTotalOthDonat80G = value;
			}
		}
		internal virtual TextBox txtTotalCashDonat80G {
			get { return _txtTotalCashDonat80G; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTotalCashDonat80G = value;
			}
		}
		internal virtual TextBox txtOthDonationD {
			get { return _txtOthDonationD; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtOthDonationA_TextChanged;
				if (_txtOthDonationD != null) {
					_txtOthDonationD.TextChanged -= value1;
				}
				_txtOthDonationD = value;
				if (_txtOthDonationD != null) {
					_txtOthDonationD.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtCashDonationd {
			get { return _txtCashDonationd; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtCashDonationA_TextChanged;
				if (_txtCashDonationd != null) {
					_txtCashDonationd.TextChanged -= value1;
				}
				_txtCashDonationd = value;
				if (_txtCashDonationd != null) {
					_txtCashDonationd.TextChanged += value1;
				}
			}
		}
		internal virtual TextBox txtTotalElgDonation {
			get { return _txtTotalElgDonation; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTotalElgDonation = value;
			}
		}
		internal virtual TextBox txtELgAmtDonationD {
			get { return _txtELgAmtDonationD; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = txtELgAmtDonationA_TextChanged;
				if (_txtELgAmtDonationD != null) {
					_txtELgAmtDonationD.TextChanged -= value1;
				}
				_txtELgAmtDonationD = value;
				if (_txtELgAmtDonationD != null) {
					_txtELgAmtDonationD.TextChanged += value1;
				}
			}
		}
	}
}
