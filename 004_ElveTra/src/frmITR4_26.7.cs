/*
 * Event handlers for an income tax return form that keep derived totals in step with what the user
 * types into text boxes and spread sheets. Income boxes feed gross total income, which deductions
 * reduce to total income. Tax after rebate feeds cess, relief and interest, ending in a payable or
 * refund figure. Each spread handler re-sums one column range into summary text boxes, and some of
 * those sums feed the tax-paid totals. Every value is read back from a control's Text through
 * Conversion.Val, so the text boxes themselves hold all the shared state and blank or non-numeric
 * text counts as zero.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR4_26 : Form
	{
        /// <summary>
        /// Rebuilds gross total income from business, salary, house property and other income, then
        /// adds the section 112A figure. Assigning any Text here raises that box's TextChanged, so
        /// where handlers are attached to the boxes written, one edit runs on down the chain.
        /// </summary>
        private void txtBusinessIncome_TextChanged(object sender, EventArgs e)
        {
            // The clamp runs before either sum so both branches see the capped loss: -250000
            // becomes -200000, while -50000 is left as it is.
            if (Conversion.Val(txtTotalHousePropIncome.Text) < -200000.0)
            {
                //Only House Property Loss will be available for Set-off , curry-forward - Keeping it at Minimum 
                txtTotalHousePropIncome.Text = Conversions.ToString(-200000);
            }
            // CompareString with false is a binary, case-sensitive compare, so only the exact text
            // "Yes" picks the first branch; "yes" falls through to the else branch.
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0 
                && Conversion.Val(txtTotalHousePropIncome.Text) < 0.0)
            {
                // A negative house property figure is left out under the new regime. Business
                // 500000, salary 300000, house property -50000, other 10000 gives 810000 here,
                // where the else branch would give 760000.
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBusinessIncome.Text) 
                    + Conversion.Val(txtSalIncome.Text) 
                    + Conversion.Val(txtOtherIncom.Text) );
                txtGrossTotIncomeIncLTCG112A.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBusinessIncome.Text) 
                    + Conversion.Val(txtSalIncome.Text) 
                    + Conversion.Val(txtTotalHousePropIncome.Text) 
                    + Conversion.Val(txtOtherIncom.Text));
                txtGrossTotIncomeIncLTCG112A.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
            }
        }

        /// <summary>
        /// Any change in the deduction sheet is passed to CallDeduction to recompute.
        /// </summary>
        private void sprDeduction_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            CallDeduction();
        }

        /// <summary>
        /// Derives total income from gross income including 112A minus deductions. Gross 810000
        /// with 112A 0 and deductions 150000 gives 660000 before rounding.
        /// </summary>
        private void txtTotalDeduction_TextChanged(object sender, EventArgs e)
        {
            // The 112A-inclusive gross is recomputed first, so the subtraction below never uses a
            // stale value even if this handler fires before the gross-income chain has finished.
            txtGrossTotIncomeIncLTCG112A.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
            txtTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) - Conversion.Val(txtTotalDeduction.Text));
            // A deduction larger than income would make the total negative; it is floored at zero
            // before rounding.
            if (Conversion.Val(txtTotalIncome.Text) < 0.0)
            {
                txtTotalIncome.Text = Conversions.ToString(0);
            }
            // The floored value is passed to TPITRMod1.RoundNumberToNearest10, and Math.Round is
            // applied to whatever that returns before writing it back.
            txtTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
        }

        private void txtTaxPayableIncome_TextChanged(object sender, EventArgs e)
        {
            // Tax after rebate is tax payable minus the section 87A amount. A negative result is
            // floored by the after-rebate handler, not here.
            txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text));
        }

        /// <summary>
        /// Floors tax after rebate at zero, adds 4% cess, then writes tax plus cess.
        /// </summary>
        private void txtTaxPayableAfterRebate_TextChanged(object sender, EventArgs e)
        {
            // Writing "0" back into this box raises its TextChanged again if the text actually
            // changed, so the rest of the handler then works on zero.
            if (Conversion.Val(txtTaxPayableAfterRebate.Text) < 0.0)
            {
                txtTaxPayableAfterRebate.Text = Conversions.ToString(0);
            }
            // Cess is 4% of tax after rebate rounded to a whole number: 12500 gives 500, and 12513
            // gives 500.52, which rounds to 501.
            txtEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTaxPayableAfterRebate.Text) * 0.04));
            // The first row of dtTaxDetails must exist or this indexer throws. When the computed
            // cess is exactly one more than its stored EduCess, the stored value is used. Computed
            // 501 against stored 500 becomes 500, while 502 against 500 is kept.
            if (Conversion.Val(txtEducationCess.Text) - Conversion.Val(this.dtTaxDetails.Rows[0]["EduCess"].ToString()) == 1.0)
            {
                txtEducationCess.Text = Conversions.ToString(Conversion.Val(this.dtTaxDetails.Rows[0]["EduCess"].ToString()));
            }
            // This is written here and in the cess handler, so the sum stays current whichever of
            // the two boxes changed last.
            txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text));
        }

        /// <summary>
        /// Keeps tax plus cess current when cess is typed or set directly.
        /// </summary>
        private void txtEducationCess_TextChanged(object sender, EventArgs e)
        {
            txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text));
        }

        /// <summary>
        /// Sums interest under 234A, 234B, 234C, 234F and 234I. The formula reads all five boxes,
        /// so the same total comes out whichever of them raised the event.
        /// </summary>
        private void txtInterest234A_TextChanged(object sender, EventArgs e)
        {
            txtTotIntrstPayable.Text = Conversions.ToString(Conversion.Val(txtInterest234A.Text) 
                + Conversion.Val(txtInterest234B.Text) 
                + Conversion.Val(txtInterest234C.Text) 
                + Conversion.Val(txtInterest234F.Text) 
                + Conversion.Val(txtInterest234I.Text));
        }

        /// <summary>
        /// Total tax paid is advance tax plus TCS, TDS and self-assessment tax. The spread handlers
        /// below fill the TCS and TDS boxes.
        /// </summary>
        private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        /// <summary>
        /// Balance payable is tax plus cess minus section 89 relief. Any relief larger than the tax
        /// gives a negative balance, since no floor is applied.
        /// </summary>
        private void txtTaxPlusSCEduCess_TextChanged(object sender, EventArgs e)
        {
            txtBalanceTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTaxPlusSCEduCess.Text) - Conversion.Val(txtRelief89.Text));
        }

        /// <summary>
        /// Adds total interest to the balance. The interest handler repeats this formula so that
        /// either input can drive it.
        /// </summary>
        private void txtBalanceTaxPayable_TextChanged(object sender, EventArgs e)
        {
            txtTotTxplsIntrst.Text = Conversions.ToString(Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text));
        }

        private void txtTotIntrstPayable_TextChanged(object sender, EventArgs e)
        {
            txtTotTxplsIntrst.Text = Conversions.ToString(Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text));
        }

        /// <summary>
        /// Splits the gap between tax plus interest and tax paid into a payable or a refund. At
        /// most one of the two is non-zero, and both are zero when the amounts are equal.
        /// </summary>
        private void txtTotalTaxPaid_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtTotTxplsIntrst.Text) > Conversion.Val(txtTotalTaxPaid.Text))
            {
                // Owed 15000 against 12000 paid passes 3000 to the rounding helper for the payable
                // box.
                txtTaxPayable.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text)));
            }
            else
            {
                txtTaxPayable.Text = Conversions.ToString(0);
            }
            // This is the mirror of the check above, so a refund is set only when tax paid is
            // strictly greater than the amount owed.
            if (Conversion.Val(txtTotalTaxPaid.Text) > Conversion.Val(txtTotTxplsIntrst.Text))
            {
                txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text)));
            }
            else
            {
                txtRefund.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// This is the same payable/refund split as the tax-paid handler. Repeating it lets a
        /// change on either side of the comparison refresh both result boxes.
        /// </summary>
        private void txtTotTxplsIntrst_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtTotTxplsIntrst.Text) > Conversion.Val(txtTotalTaxPaid.Text))
            {
                txtTaxPayable.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text)));
            }
            else
            {
                txtTaxPayable.Text = Conversions.ToString(0);
            }
            if (Conversion.Val(txtTotalTaxPaid.Text) > Conversion.Val(txtTotTxplsIntrst.Text))
            {
                txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text)));
            }
            else
            {
                txtRefund.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// The section 44AE total is vehicle income minus salary and interest paid, floored at
        /// zero. Income 200000 less 250000 shows 0.
        /// </summary>
        private void txtPIncFrmHVehicles_TextChanged(object sender, EventArgs e)
        {
            txtTotal44AE.Text = Conversions.ToString(Conversion.Val(txtPIncFrmHVehicles.Text) - Conversion.Val(txtSalaryInterestPaid.Text));
            if (Conversion.Val(txtTotal44AE.Text) < 0.0)
            {
                txtTotal44AE.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Re-sums column 4 of the tax-payment sheet into the advance-tax total. The total is reset
        /// to zero and then added to row by row through the box's own Text.
        /// </summary>
        private void sprTaxPayment_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotAdvTxAmt.Text = Conversions.ToString(0);
            // The loop covers rows 0 through NonEmptyRowCount - 1. With no non-empty rows the
            // bound is -1, so the loop body never runs and the total stays 0.
            int num = checked(sprTaxPayment_Sheet1.NonEmptyRowCount - 1);
            int num2 = 0;
            while (num2 <= num)
            {
                txtTotAdvTxAmt.Text = Conversions.ToString(Conversions.ToDouble(txtTotAdvTxAmt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTaxPayment_Sheet1.Cells[num2, 4].Value)));
                num2 = checked(num2 + 1);
            }
        }

        /// <summary>
        /// Runs the same column-4 sum while a cell is being edited, so the total follows keystrokes
        /// before the change is committed.
        /// </summary>
        private void sprTaxPayment_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            txtTotAdvTxAmt.Text = Conversions.ToString(0);
            int num = checked(sprTaxPayment_Sheet1.NonEmptyRowCount - 1);
            int num2 = 0;
            while (num2 <= num)
            {
                txtTotAdvTxAmt.Text = Conversions.ToString(Conversions.ToDouble(txtTotAdvTxAmt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTaxPayment_Sheet1.Cells[num2, 4].Value)));
                num2 = checked(num2 + 1);
            }
        }

        /// <summary>
        /// Totals column 4 of the non-salary TDS sheet, then rebuilds the combined TDS paid figure.
        /// </summary>
        private void sprTDSOnOthThanSal_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotAmtClaimed.Text = Conversions.ToString(0);
            // The checked cast to short throws OverflowException if NonEmptyRowCount - 1 is above
            // 32767; the other short-indexed loops below share this limit.
            short j = checked((short)(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1));
            short num = 0;
            while ((int)num <= (int)j)
            {
                txtTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnOthThanSal_Sheet1.Cells[(int)num, 4].Value)));
                num = checked((short)unchecked((int)(num + 1)));
            }
            // Salary TDS, non-salary TDS and the 26QC amount are combined here and in the
            // salary-sheet handler, so editing either sheet leaves the same combined figure.
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }

        /// <summary>
        /// Totals column 4 of the TCS sheet and copies that total straight into the TCS paid box,
        /// which feeds total tax paid.
        /// </summary>
        private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTCSTotAmtClaimed.Text = Conversions.ToString(0);
            short j = checked((short)(sprTCS_Sheet1.NonEmptyRowCount - 1));
            short num = 0;
            while ((int)num <= (int)j)
            {
                txtTCSTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(txtTCSTotAmtClaimed.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[(int)num, 4].Value)));
                num = checked((short)unchecked((int)(num + 1)));
            }
            // The copy is taken after the loop, so TCS paid receives only the finished sum.
            txtTCSPaid.Text = txtTCSTotAmtClaimed.Text;
        }

        /// <summary>
        /// Re-totals the 80G part A donation sheet: column 7 into cash, 8 into other, 9 into amount
        /// and 10 into eligible amount. All four boxes are zeroed first so that deleted rows stop
        /// counting.
        /// </summary>
        private void spr80GA_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
        {
            txtAmtDonationA.Text = Conversions.ToString(0);
            txtELgAmtDonationA.Text = Conversions.ToString(0);
            txtCashDonationA.Text = Conversions.ToString(0);
            txtOthDonationA.Text = Conversions.ToString(0);
            short j = checked((short)(spr80GA_Sheet1.NonEmptyRowCount - 1));
            short num = 0;
            while ((int)num <= (int)j)
            {
                // Each running total goes through Val, but the cell value is added as an object
                // with VB late-bound addition, so its type decides how the add is done.
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[(int)num, 7].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[(int)num, 8].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[(int)num, 9].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[(int)num, 10].Value));
                num = checked((short)unchecked((int)(num + 1)));
            }
        }

        /// <summary>
        /// Re-totals columns 7 to 10 of the part B donation sheet, laid out the same way as the
        /// part A handler.
        /// </summary>
        private void spr80GB_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
        {
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            short j = checked((short)(spr80GB_Sheet1.NonEmptyRowCount - 1));
            short num = 0;
            while ((int)num <= (int)j)
            {
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[(int)num, 7].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[(int)num, 8].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[(int)num, 9].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[(int)num, 10].Value));
                num = checked((short)unchecked((int)(num + 1)));
            }
        }

        /// <summary>
        /// Re-totals columns 7 to 10 of the part C donation sheet, laid out the same way as the
        /// part A handler.
        /// </summary>
        private void spr80GC_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
        {
            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            short j = checked((short)(spr80GC_Sheet1.NonEmptyRowCount - 1));
            short num = 0;
            while ((int)num <= (int)j)
            {
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[(int)num, 7].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[(int)num, 8].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[(int)num, 9].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[(int)num, 10].Value));
                num = checked((short)unchecked((int)(num + 1)));
            }
        }

        /// <summary>
        /// Re-totals columns 7 to 10 of the part D donation sheet. The cash box for this part is
        /// named txtCashDonationd, in lower case.
        /// </summary>
        private void spr80GD_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
        {
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);
            short j = checked((short)(spr80GD_Sheet1.NonEmptyRowCount - 1));
            short num = 0;
            while ((int)num <= (int)j)
            {
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[(int)num, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[(int)num, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[(int)num, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[(int)num, 10].Value));
                num = checked((short)unchecked((int)(num + 1)));
            }
        }

        /// <summary>
        /// Total donations is the sum of the amount boxes for parts A to D. The formula reads all
        /// four, so the result does not depend on which box fired.
        /// </summary>
        private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalDonat80G.Text = Conversions.ToString(Conversion.Val(txtAmtDonationD.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationA.Text));
        }

        /// <summary>
        /// Total eligible donations is the sum of the eligible-amount boxes for parts A to D.
        /// </summary>
        private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotEligibleDonat80G.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
        }

        /// <summary>
        /// When the sheet raises Advance in the forward direction, one row is appended so entry can
        /// go on past the current last row. Moving backward adds nothing.
        /// </summary>
        private void sprDeduction_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprDeduction_Sheet1.RowCount = checked(sprDeduction_Sheet1.RowCount + 1);
            }
        }

        private void sprTaxPayment_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprTaxPayment_Sheet1.RowCount = checked(sprTaxPayment_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Stores this spread in the static TPITRMod1.activeSpread on mouse down, so any code
        /// reading that field sees the sheet the user last clicked.
        /// </summary>
        private void spr44ADBuss_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr44ADBuss;
        }

        private void sprTDSOnSalary_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprTDSOnSalary_Sheet1.RowCount = checked(sprTDSOnSalary_Sheet1.RowCount + 1);
            }
        }

        private void sprTDSOnOthThanSal_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprTDSOnOthThanSal_Sheet1.RowCount = checked(sprTDSOnOthThanSal_Sheet1.RowCount + 1);
            }
        }

        private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprTCS_Sheet1.RowCount = checked(sprTCS_Sheet1.RowCount + 1);
            }
        }

        private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.spr80GA_Sheet1.RowCount = checked(spr80GA_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// This is the part A totalling from the CellChanged handler, run on the control's Change
        /// event as well, so committed edits update the four donation boxes.
        /// </summary>
        private void spr80GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationA.Text = Conversions.ToString(0);
            txtELgAmtDonationA.Text = Conversions.ToString(0);
            txtCashDonationA.Text = Conversions.ToString(0);
            txtOthDonationA.Text = Conversions.ToString(0);
            short j = checked((short)(spr80GA_Sheet1.NonEmptyRowCount - 1));
            short num = 0;
            while ((int)num <= (int)j)
            {
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[(int)num, 7].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[(int)num, 8].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[(int)num, 9].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[(int)num, 10].Value));
                num = checked((short)unchecked((int)(num + 1)));
            }
        }

        /// <summary>
        /// While a part A row is edited, column 9 is set to column 7 plus column 8: cash 1000 and
        /// other 500 give 1500, which the totalling handlers then sum.
        /// </summary>
        private void spr80GA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[e.Row, 8].Value));
        }

        private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.spr80GB_Sheet1.RowCount = checked(spr80GB_Sheet1.RowCount + 1);
            }
        }

        private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.spr80GC_Sheet1.RowCount = checked(spr80GC_Sheet1.RowCount + 1);
            }
        }

        private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.spr80GD_Sheet1.RowCount = checked(spr80GD_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Totals column 3 of the salary TDS sheet, unlike column 4 on the other sheets, then
        /// rebuilds TDS paid with the same formula as the non-salary handler.
        /// </summary>
        private void sprTDSOnSalary_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotTaxDeductedFrmSal.Text = Conversions.ToString(0);
            short num = checked((short)(sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1));
            short num2 = 0;
            while ((int)num2 <= (int)num)
            {
                txtTotTaxDeductedFrmSal.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnSalary_Sheet1.Cells[(int)num2, 3].Value)));
                num2 = checked((short)unchecked((int)(num2 + 1)));
            }
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }
    }
}
