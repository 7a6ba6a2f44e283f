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
