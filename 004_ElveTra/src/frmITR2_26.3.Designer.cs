using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        internal virtual Label Label129
        {
            get
            {
                return _Label129;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label129 = value;
            }
        }

        internal virtual Label Label123
        {
            get
            {
                return _Label123;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label123 = value;
            }
        }

        internal virtual Label Label122
        {
            get
            {
                return _Label122;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label122 = value;
            }
        }

        internal virtual Label Label135
        {
            get
            {
                return _Label135;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label135 = value;
            }
        }

        internal virtual TextBox txtTRPName
        {
            get
            {
                return _txtTRPName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTRPName = value;
            }
        }

        internal virtual TextBox txtTRPIDNo
        {
            get
            {
                return _txtTRPIDNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTRPIDNo = value;
            }
        }

        internal virtual Label Label134
        {
            get
            {
                return _Label134;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label134 = value;
            }
        }

        internal virtual Label Label133
        {
            get
            {
                return _Label133;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label133 = value;
            }
        }

        internal virtual MaskedTextBox mskFormDate
        {
            get
            {
                return _mskFormDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskFormDate = value;
            }
        }

        internal virtual TextBox txtTRPAmount
        {
            get
            {
                return _txtTRPAmount;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTRPAmount = value;
            }
        }

        internal virtual FpSpread sprSalary
        {
            get
            {
                return _sprSalary;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler withEventsField_sprSalary_Advance = new AdvanceEventHandler(sprSalary_Advance);
                ChangeEventHandler withEventsField_sprSalary_Change = new ChangeEventHandler(sprSalary_Change);
                MouseEventHandler withEventsField_sprSalary_MouseDown = new MouseEventHandler(sprSalary_MouseDown);
                EditorNotifyEventHandler withEventsField_sprSalary_ButtonClicked = new EditorNotifyEventHandler(sprSalary_ButtonClicked);
                FpSpread tempLocal_sprSalary = _sprSalary;
                if (tempLocal_sprSalary != null)
                {
                    tempLocal_sprSalary.Advance -= withEventsField_sprSalary_Advance;
                    tempLocal_sprSalary.Change -= withEventsField_sprSalary_Change;
                    tempLocal_sprSalary.MouseDown -= withEventsField_sprSalary_MouseDown;
                    tempLocal_sprSalary.ButtonClicked -= withEventsField_sprSalary_ButtonClicked;
                }

                _sprSalary = value;
                tempLocal_sprSalary = _sprSalary;
                if (tempLocal_sprSalary != null)
                {
                    tempLocal_sprSalary.Advance += withEventsField_sprSalary_Advance;
                    tempLocal_sprSalary.Change += withEventsField_sprSalary_Change;
                    tempLocal_sprSalary.MouseDown += withEventsField_sprSalary_MouseDown;
                    tempLocal_sprSalary.ButtonClicked += withEventsField_sprSalary_ButtonClicked;
                }
            }
        }

        internal virtual SheetView sprSalary_Sheet1
        {
            get
            {
                return _sprSalary_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSalary_Sheet1 = value;
            }
        }

        internal virtual TextBox txtSalaryIncome
        {
            get
            {
                return _txtSalaryIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtSalaryIncome_TextChanged = txtSalaryIncome_TextChanged;
                TextBox tempLocal_txtSalaryIncome = _txtSalaryIncome;
                if (tempLocal_txtSalaryIncome != null)
                {
                    tempLocal_txtSalaryIncome.TextChanged -= withEventsField_txtSalaryIncome_TextChanged;
                }

                _txtSalaryIncome = value;
                tempLocal_txtSalaryIncome = _txtSalaryIncome;
                if (tempLocal_txtSalaryIncome != null)
                {
                    tempLocal_txtSalaryIncome.TextChanged += withEventsField_txtSalaryIncome_TextChanged;
                }
            }
        }

        internal virtual Label Label136
        {
            get
            {
                return _Label136;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label136 = value;
            }
        }

        internal virtual TextBox txtHousePropIncome
        {
            get
            {
                return _txtHousePropIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtHousePropIncome_TextChanged = txtHousePropIncome_TextChanged;
                TextBox tempLocal_txtHousePropIncome = _txtHousePropIncome;
                if (tempLocal_txtHousePropIncome != null)
                {
                    tempLocal_txtHousePropIncome.TextChanged -= withEventsField_txtHousePropIncome_TextChanged;
                }

                _txtHousePropIncome = value;
                tempLocal_txtHousePropIncome = _txtHousePropIncome;
                if (tempLocal_txtHousePropIncome != null)
                {
                    tempLocal_txtHousePropIncome.TextChanged += withEventsField_txtHousePropIncome_TextChanged;
                }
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

        internal virtual TextBox txtTotalInterestPayable
        {
            get
            {
                return _txtTotalInterestPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalInterestPayable = value;
            }
        }

        internal virtual TextBox txtTotal30Perct
        {
            get
            {
                return _txtTotal30Perct;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotal30Perct = value;
            }
        }

        internal virtual TextBox txtTotalBalance
        {
            get
            {
                return _txtTotalBalance;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBalance = value;
            }
        }

        internal virtual TextBox txtTotalHousePropIncome
        {
            get
            {
                return _txtTotalHousePropIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtTotalHousePropIncome_TextChanged = txtTotalHousePropIncome_TextChanged;
                TextBox tempLocal_txtTotalHousePropIncome = _txtTotalHousePropIncome;
                if (tempLocal_txtTotalHousePropIncome != null)
                {
                    tempLocal_txtTotalHousePropIncome.TextChanged -= withEventsField_txtTotalHousePropIncome_TextChanged;
                }

                _txtTotalHousePropIncome = value;
                tempLocal_txtTotalHousePropIncome = _txtTotalHousePropIncome;
                if (tempLocal_txtTotalHousePropIncome != null)
                {
                    tempLocal_txtTotalHousePropIncome.TextChanged += withEventsField_txtTotalHousePropIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTotalHPIncome
        {
            get
            {
                return _txtTotalHPIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalHPIncome = value;
            }
        }

        internal virtual TextBox txtTotalBPlusC
        {
            get
            {
                return _txtTotalBPlusC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBPlusC = value;
            }
        }

        internal virtual TextBox txtTaxesPaidToLA
        {
            get
            {
                return _txtTaxesPaidToLA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaidToLA = value;
            }
        }

        internal virtual TextBox txtRentUnrealised
        {
            get
            {
                return _txtRentUnrealised;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRentUnrealised = value;
            }
        }

        internal virtual TextBox txtTotalAnnualLetableValue
        {
            get
            {
                return _txtTotalAnnualLetableValue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAnnualLetableValue = value;
            }
        }

        internal virtual Button cmdDetailsOfCoOwner
        {
            get
            {
                return _cmdDetailsOfCoOwner;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_cmdDetailsOfCoOwner_Click = cmdDetailsOfCoOwner_Click;
                Button tempLocal_cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
                if (tempLocal_cmdDetailsOfCoOwner != null)
                {
                    tempLocal_cmdDetailsOfCoOwner.Click -= withEventsField_cmdDetailsOfCoOwner_Click;
                }

                _cmdDetailsOfCoOwner = value;
                tempLocal_cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
                if (tempLocal_cmdDetailsOfCoOwner != null)
                {
                    tempLocal_cmdDetailsOfCoOwner.Click += withEventsField_cmdDetailsOfCoOwner_Click;
                }
            }
        }

        internal virtual Label Label144
        {
            get
            {
                return _Label144;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label144 = value;
            }
        }

        internal virtual Label Label152
        {
            get
            {
                return _Label152;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label152 = value;
            }
        }

        internal virtual Label Label151
        {
            get
            {
                return _Label151;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label151 = value;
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

        internal virtual Label Label148
        {
            get
            {
                return _Label148;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label148 = value;
            }
        }

        internal virtual Label Label147
        {
            get
            {
                return _Label147;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label147 = value;
            }
        }

        internal virtual Label Label146
        {
            get
            {
                return _Label146;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label146 = value;
            }
        }

        internal virtual Label Label145
        {
            get
            {
                return _Label145;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label145 = value;
            }
        }

        internal virtual Label Label154
        {
            get
            {
                return _Label154;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label154 = value;
            }
        }

        internal virtual Label Label153
        {
            get
            {
                return _Label153;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label153 = value;
            }
        }

        internal virtual FpSpread sprOSOther
        {
            get
            {
                return _sprOSOther;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler withEventsField_sprOSOther_Advance = new AdvanceEventHandler(sprOSOther_Advance);
                MouseEventHandler withEventsField_sprOSOther_MouseDown = new MouseEventHandler(sprOSOther_MouseDown);
                EventHandler withEventsField_sprOSOther_Enter = new EventHandler(sprOSOther_Enter);
                EventHandler withEventsField_sprOSOther_Leave = new EventHandler(sprOSOther_Leave);
                ChangeEventHandler withEventsField_sprOSOther_Change = new ChangeEventHandler(sprOSOther_Change);
                FpSpread tempLocal_sprOSOther = _sprOSOther;
                if (tempLocal_sprOSOther != null)
                {
                    tempLocal_sprOSOther.Advance -= withEventsField_sprOSOther_Advance;
                    tempLocal_sprOSOther.MouseDown -= withEventsField_sprOSOther_MouseDown;
                    tempLocal_sprOSOther.Enter -= withEventsField_sprOSOther_Enter;
                    tempLocal_sprOSOther.Leave -= withEventsField_sprOSOther_Leave;
                    tempLocal_sprOSOther.Change -= withEventsField_sprOSOther_Change;
                }

                _sprOSOther = value;
                tempLocal_sprOSOther = _sprOSOther;
                if (tempLocal_sprOSOther != null)
                {
                    tempLocal_sprOSOther.Advance += withEventsField_sprOSOther_Advance;
                    tempLocal_sprOSOther.MouseDown += withEventsField_sprOSOther_MouseDown;
                    tempLocal_sprOSOther.Enter += withEventsField_sprOSOther_Enter;
                    tempLocal_sprOSOther.Leave += withEventsField_sprOSOther_Leave;
                    tempLocal_sprOSOther.Change += withEventsField_sprOSOther_Change;
                }
            }
        }

        internal virtual SheetView sprOSOther_Sheet1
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

        internal virtual Label Label161
        {
            get
            {
                return _Label161;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label161 = value;
            }
        }

        internal virtual Label Label160
        {
            get
            {
                return _Label160;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label160 = value;
            }
        }

        internal virtual Label Label159
        {
            get
            {
                return _Label159;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label159 = value;
            }
        }

        internal virtual Label Label158
        {
            get
            {
                return _Label158;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label158 = value;
            }
        }

        internal virtual Label Label157
        {
            get
            {
                return _Label157;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label157 = value;
            }
        }

        internal virtual Label Label156
        {
            get
            {
                return _Label156;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label156 = value;
            }
        }

        internal virtual TextBox txtOtherSourceIncome
        {
            get
            {
                return _txtOtherSourceIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtOtherSourceIncome = value;
            }
        }

        internal virtual TextBox txtBalanceRaceHorseIncome
        {
            get
            {
                return _txtBalanceRaceHorseIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtBalanceRaceHorseIncome_TextChanged = txtOtherIncomeOthSource_TextChanged;
                TextBox tempLocal_txtBalanceRaceHorseIncome = _txtBalanceRaceHorseIncome;
                if (tempLocal_txtBalanceRaceHorseIncome != null)
                {
                    tempLocal_txtBalanceRaceHorseIncome.TextChanged -= withEventsField_txtBalanceRaceHorseIncome_TextChanged;
                }

                _txtBalanceRaceHorseIncome = value;
                tempLocal_txtBalanceRaceHorseIncome = _txtBalanceRaceHorseIncome;
                if (tempLocal_txtBalanceRaceHorseIncome != null)
                {
                    tempLocal_txtBalanceRaceHorseIncome.TextChanged += withEventsField_txtBalanceRaceHorseIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtDeductionSec57RaceHorse
        {
            get
            {
                return _txtDeductionSec57RaceHorse;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtDeductionSec57RaceHorse_TextChanged = txtReceiptRaceHorse_TextChanged;
                TextBox tempLocal_txtDeductionSec57RaceHorse = _txtDeductionSec57RaceHorse;
                if (tempLocal_txtDeductionSec57RaceHorse != null)
                {
                    tempLocal_txtDeductionSec57RaceHorse.TextChanged -= withEventsField_txtDeductionSec57RaceHorse_TextChanged;
                }

                _txtDeductionSec57RaceHorse = value;
                tempLocal_txtDeductionSec57RaceHorse = _txtDeductionSec57RaceHorse;
                if (tempLocal_txtDeductionSec57RaceHorse != null)
                {
                    tempLocal_txtDeductionSec57RaceHorse.TextChanged += withEventsField_txtDeductionSec57RaceHorse_TextChanged;
                }
            }
        }

        internal virtual TextBox txtReceiptRaceHorse
        {
            get
            {
                return _txtReceiptRaceHorse;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtReceiptRaceHorse_TextChanged = txtReceiptRaceHorse_TextChanged;
                TextBox tempLocal_txtReceiptRaceHorse = _txtReceiptRaceHorse;
                if (tempLocal_txtReceiptRaceHorse != null)
                {
                    tempLocal_txtReceiptRaceHorse.TextChanged -= withEventsField_txtReceiptRaceHorse_TextChanged;
                }

                _txtReceiptRaceHorse = value;
                tempLocal_txtReceiptRaceHorse = _txtReceiptRaceHorse;
                if (tempLocal_txtReceiptRaceHorse != null)
                {
                    tempLocal_txtReceiptRaceHorse.TextChanged += withEventsField_txtReceiptRaceHorse_TextChanged;
                }
            }
        }

        internal virtual TextBox txtOtherIncomeOthSource
        {
            get
            {
                return _txtOtherIncomeOthSource;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtOtherIncomeOthSource_TextChanged = txtOtherIncomeOthSource_TextChanged;
                TextBox tempLocal_txtOtherIncomeOthSource = _txtOtherIncomeOthSource;
                if (tempLocal_txtOtherIncomeOthSource != null)
                {
                    tempLocal_txtOtherIncomeOthSource.TextChanged -= withEventsField_txtOtherIncomeOthSource_TextChanged;
                }

                _txtOtherIncomeOthSource = value;
                tempLocal_txtOtherIncomeOthSource = _txtOtherIncomeOthSource;
                if (tempLocal_txtOtherIncomeOthSource != null)
                {
                    tempLocal_txtOtherIncomeOthSource.TextChanged += withEventsField_txtOtherIncomeOthSource_TextChanged;
                }
            }
        }

        internal virtual TextBox txtIncomeFrmOthSrc
        {
            get
            {
                return _txtIncomeFrmOthSrc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtIncomeFrmOthSrc_TextChanged = txtIncomeFrmOthSrc_TextChanged;
                TextBox tempLocal_txtIncomeFrmOthSrc = _txtIncomeFrmOthSrc;
                if (tempLocal_txtIncomeFrmOthSrc != null)
                {
                    tempLocal_txtIncomeFrmOthSrc.TextChanged -= withEventsField_txtIncomeFrmOthSrc_TextChanged;
                }

                _txtIncomeFrmOthSrc = value;
                tempLocal_txtIncomeFrmOthSrc = _txtIncomeFrmOthSrc;
                if (tempLocal_txtIncomeFrmOthSrc != null)
                {
                    tempLocal_txtIncomeFrmOthSrc.TextChanged += withEventsField_txtIncomeFrmOthSrc_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTotalSec57
        {
            get
            {
                return _txtTotalSec57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtTotalSec57_TextChanged = txtOtherGrossIncome_TextChanged;
                TextBox tempLocal_txtTotalSec57 = _txtTotalSec57;
                if (tempLocal_txtTotalSec57 != null)
                {
                    tempLocal_txtTotalSec57.TextChanged -= withEventsField_txtTotalSec57_TextChanged;
                }

                _txtTotalSec57 = value;
                tempLocal_txtTotalSec57 = _txtTotalSec57;
                if (tempLocal_txtTotalSec57 != null)
                {
                    tempLocal_txtTotalSec57.TextChanged += withEventsField_txtTotalSec57_TextChanged;
                }
            }
        }

        internal virtual TextBox txtDepreciationSec57
        {
            get
            {
                return _txtDepreciationSec57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtDepreciationSec57_TextChanged = txtExpensesSec57_TextChanged;
                TextBox tempLocal_txtDepreciationSec57 = _txtDepreciationSec57;
                if (tempLocal_txtDepreciationSec57 != null)
                {
                    tempLocal_txtDepreciationSec57.TextChanged -= withEventsField_txtDepreciationSec57_TextChanged;
                }

                _txtDepreciationSec57 = value;
                tempLocal_txtDepreciationSec57 = _txtDepreciationSec57;
                if (tempLocal_txtDepreciationSec57 != null)
                {
                    tempLocal_txtDepreciationSec57.TextChanged += withEventsField_txtDepreciationSec57_TextChanged;
                }
            }
        }

        internal virtual TextBox txtExpensesSec57
        {
            get
            {
                return _txtExpensesSec57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtExpensesSec57_TextChanged = txtExpensesSec57_TextChanged;
                TextBox tempLocal_txtExpensesSec57 = _txtExpensesSec57;
                if (tempLocal_txtExpensesSec57 != null)
                {
                    tempLocal_txtExpensesSec57.TextChanged -= withEventsField_txtExpensesSec57_TextChanged;
                }

                _txtExpensesSec57 = value;
                tempLocal_txtExpensesSec57 = _txtExpensesSec57;
                if (tempLocal_txtExpensesSec57 != null)
                {
                    tempLocal_txtExpensesSec57.TextChanged += withEventsField_txtExpensesSec57_TextChanged;
                }
            }
        }

        internal virtual TextBox txtRentalIncome
        {
            get
            {
                return _txtRentalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtRentalIncome_TextChanged = txtDividendsIncome_TextChanged;
                TextBox tempLocal_txtRentalIncome = _txtRentalIncome;
                if (tempLocal_txtRentalIncome != null)
                {
                    tempLocal_txtRentalIncome.TextChanged -= withEventsField_txtRentalIncome_TextChanged;
                }

                _txtRentalIncome = value;
                tempLocal_txtRentalIncome = _txtRentalIncome;
                if (tempLocal_txtRentalIncome != null)
                {
                    tempLocal_txtRentalIncome.TextChanged += withEventsField_txtRentalIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtInterestIncome
        {
            get
            {
                return _txtInterestIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtInterestIncome_TextChanged = txtDividendsIncome_TextChanged;
                TextBox tempLocal_txtInterestIncome = _txtInterestIncome;
                if (tempLocal_txtInterestIncome != null)
                {
                    tempLocal_txtInterestIncome.TextChanged -= withEventsField_txtInterestIncome_TextChanged;
                }

                _txtInterestIncome = value;
                tempLocal_txtInterestIncome = _txtInterestIncome;
                if (tempLocal_txtInterestIncome != null)
                {
                    tempLocal_txtInterestIncome.TextChanged += withEventsField_txtInterestIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtDividendOthThan22e
        {
            get
            {
                return _txtDividendOthThan22e;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_txtDividendOthThan22e_TextChanged = txtDividend22e_TextChanged;
                TextBox tempLocal_txtDividendOthThan22e = _txtDividendOthThan22e;
                if (tempLocal_txtDividendOthThan22e != null)
                {
                    tempLocal_txtDividendOthThan22e.TextChanged -= withEventsField_txtDividendOthThan22e_TextChanged;
                }

                _txtDividendOthThan22e = value;
                tempLocal_txtDividendOthThan22e = _txtDividendOthThan22e;
                if (tempLocal_txtDividendOthThan22e != null)
                {
                    tempLocal_txtDividendOthThan22e.TextChanged += withEventsField_txtDividendOthThan22e_TextChanged;
                }
            }
        }
    }
}
