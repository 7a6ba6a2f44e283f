/*
 * Recomputes derived values and totals on this return form from its spreadsheet grids. A change in
 * the Schedule K Part B grid rebuilds each row's computed columns, sums them into text boxes,
 * splits column 7 by row label into Schedule R row 0, then copies Schedule R row 5 into the
 * balance sheet. HPCalculation works the same way for one house-property column, then re-sums
 * every column. The text boxes serve as running accumulators: each loop reads a box back with
 * Conversion.Val and adds to it, so each is reset before the loop.
 */
using System;
using System.Drawing.Printing;
using System.Drawing.Text;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {
        private void sprSchKPartB_Change(object sender, ChangeEventArgs e)
        {
            // The totals are reset first because the loop below adds each row onto the value
            // already in the box.
            txtTotOpeningBlc.Text = Conversions.ToString(0);
            txtTotReceivedCorpus.Text = Conversions.ToString(0);
            txtTotAppliedPY.Text = Conversions.ToString(0);
            txtTotAmtDepositedBack.Text = Conversions.ToString(0);
            txtTotAmtDepositedBack2.Text = Conversions.ToString(0);
            txtTotClosingBlc.Text = Conversions.ToString(0);
            txtTotInvestment_11_5.Text = Conversions.ToString(0);
            txtAmtTaxed.Text = Conversions.ToString(0);
            txtTotInvestment_11_5_Other.Text = Conversions.ToString(0);
            // Sums of column 7 kept separately for the row labels "(80G2B)", "(OTIA)" and
            // "(OTHER)".
            double accum20 = 0, accum30 = 0, accum40 = 0;
            // On an empty sheet loopTo is -1, the loop never runs and all totals stay 0.
            var loopTo = (short)(sprSchKPartB_Sheet1.NonEmptyRowCount - 1);
            for (var rCnt = 0; rCnt <= loopTo; rCnt++)
            {
                // Column 7 is col1 + col2 + col5 - col3, floored at zero; blank cells read as 0
                // through Conversion.Val. Example: 1000 + 500 + 200 - 300 gives 1400, but with
                // col3 at 2000 the result of -300 is stored as 0.
                if (Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 1].Value) + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 2].Value) + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 5].Value) - Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 3].Value) < 0d)
                {
                    sprSchKPartB_Sheet1.Cells[rCnt, 7].Value = 0;
                }
                else
                {
                    sprSchKPartB_Sheet1.Cells[rCnt, 7].Value = Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 1].Value) + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 2].Value) + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 5].Value) - Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 3].Value);
                }

                // Column 10 is column 7 minus columns 8 and 9, floored at zero. It reads the
                // column 7 value written just above, so the two steps must stay in this order.
                // Example: 1400 - 600 - 200 = 600.
                if (Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 7].Value) - Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 8].Value) - Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 9].Value) < 0d)
                {
                    sprSchKPartB_Sheet1.Cells[rCnt, 10].Value = 0;
                }
                else
                {
                    sprSchKPartB_Sheet1.Cells[rCnt, 10].Value = Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 7].Value) - Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 8].Value) - Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 9].Value);
                }

                // Column 4 is summed here but does not enter the column 7 formula; column 6 is not
                // summed at all.
                txtTotOpeningBlc.Text = Conversions.ToString(Conversion.Val(txtTotOpeningBlc.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 1].Value));
                txtTotReceivedCorpus.Text = Conversions.ToString(Conversion.Val(txtTotReceivedCorpus.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 2].Value));
                txtTotAppliedPY.Text = Conversions.ToString(Conversion.Val(txtTotAppliedPY.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 3].Value));
                txtTotAmtDepositedBack.Text = Conversions.ToString(Conversion.Val(txtTotAmtDepositedBack.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 4].Value));
                txtTotAmtDepositedBack2.Text = Conversions.ToString(Conversion.Val(txtTotAmtDepositedBack2.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 5].Value));
                // The column 7 and column 10 totals use the floored values, so a negative row adds
                // 0.
                txtTotClosingBlc.Text = Conversions.ToString(Conversion.Val(txtTotClosingBlc.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 7].Value));
                txtTotInvestment_11_5.Text = Conversions.ToString(Conversion.Val(txtTotInvestment_11_5.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 8].Value));
                txtAmtTaxed.Text = Conversions.ToString(Conversion.Val(txtAmtTaxed.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 9].Value));
                txtTotInvestment_11_5_Other.Text = Conversions.ToString(Conversion.Val(txtTotInvestment_11_5_Other.Text) + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 10].Value));
                // The label in column 0 is compared as an exact, case-sensitive string; a row with
                // any other label still counts toward the totals above.
                if (Operators.ConditionalCompareObjectEqual(sprSchKPartB_Sheet1.Cells[rCnt, 0].Value, "(80G2B)", false))
                {
                    accum20 = accum20 + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 7].Value);
                }
                else if (Operators.ConditionalCompareObjectEqual(sprSchKPartB_Sheet1.Cells[rCnt, 0].Value, "(OTIA)", false))
                {
                    accum40 = accum40 + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 7].Value);
                }
                else if (Operators.ConditionalCompareObjectEqual(sprSchKPartB_Sheet1.Cells[rCnt, 0].Value, "(OTHER)", false))
                {
                    accum30 = accum30 + Conversion.Val(sprSchKPartB_Sheet1.Cells[rCnt, 7].Value);
                }
            }

            // Copies the column 4 total into a second box.
            txtAmtAppliedSpecifiedMode.Text = Conversions.ToString(Conversion.Val(txtTotAmtDepositedBack.Text));
            // Schedule R row 0 gets the "(80G2B)" sum in column 1, "(OTIA)" in column 2 and
            // "(OTHER)" in column 3.
            SprScheduleR_Sheet1.Cells[0, 1].Value = accum20;
            SprScheduleR_Sheet1.Cells[0, 2].Value = accum40;
            SprScheduleR_Sheet1.Cells[0, 3].Value = accum30;
            // Rows 2 to 4 of balance sheet column 6 take whatever Schedule R row 5, columns 1 to
            // 3, holds at this moment; this method does not compute row 5.
            sprBalanceSheet_Sheet1.Cells[2, 6].Value = SprScheduleR_Sheet1.Cells[5, 1].Value;
            sprBalanceSheet_Sheet1.Cells[3, 6].Value = SprScheduleR_Sheet1.Cells[5, 2].Value;
            sprBalanceSheet_Sheet1.Cells[4, 6].Value = SprScheduleR_Sheet1.Cells[5, 3].Value;
        }

        private void txtRefund_TextChanged(object sender, EventArgs e)
        {
            // Replaces the entry with the result of TPITRMod1.RoundNumberToNearest10 passed
            // through Math.Round. Assigning Text raises TextChanged again when the text changes,
            // so the handler runs a second time on the value it has just written.
            txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
        }

        /// <summary>
        /// Only column intCol has its derived rows recomputed; the totals are then rebuilt from
        /// every column starting at 1.
        /// </summary>
        private void HPCalculation(short intCol)
        {
            var Rent_oY = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
            var Rent_oY_notreal = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
            var taxes_paid = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);
            // Row 12 is row 10 + row 11, and row 13 is row 9 minus row 12, floored at zero.
            // Example: 120000 - (10000 + 5000) = 105000.
            var t_C = Rent_oY_notreal + taxes_paid;
            sprHouseProperty_Sheet1.Cells[12, intCol].Value = t_C;
            sprHouseProperty_Sheet1.Cells[13, intCol].Value = Rent_oY - t_C;
            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0d)
                sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
            // Rows 14 and 15 are read as entered; their sum goes into row 16.
            double tempVal = Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intCol].Value);
            sprHouseProperty_Sheet1.Cells[16, intCol].Value = tempVal;
            // Row 18 is row 13 - row 16 + row 17, with no floor, so it can be negative. Example:
            // 105000 - (31500 + 20000) + 0 = 53500.
            sprHouseProperty_Sheet1.Cells[18, intCol].Value = Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) - Conversion.Val(sprHouseProperty_Sheet1.Cells[16, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intCol].Value);
            // The boxes are cleared to "" because Conversion.Val("") is 0, which gives each
            // running sum its starting value.
            txtTotalAnnualLetableValue.Text = "";
            txtRentUnrealised.Text = "";
            txtTaxesPaidToLA.Text = "";
            txtTotalBPlusC.Text = "";
            txtTotalBalance.Text = "";
            txtTotal30Perct.Text = "";
            txtTotalInterestPayable.Text = "";
            txtTotalHPIncome.Text = "";
            txtTotalHousePropIncome.Text = "";
            txtHPArrears.Text = "";
            // Column 0 is not summed. On an empty sheet loopTo is -1 and every total stays blank.
            var loopTo = sprHouseProperty_Sheet1.NonEmptyColumnCount - 1;
            for (int count = 1; count <= loopTo; count++)
            {
                txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[9, count].Value));
                txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[10, count].Value));
                txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[11, count].Value));
                txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[12, count].Value));
                txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[13, count].Value));
                txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[14, count].Value));
                txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, count].Value));
                txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, count].Value));
                txtHPArrears.Text = Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, count].Value));
                // Only row 18 is rounded, per column, before it is added; the other rows are
                // summed unrounded.
                txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[18, count].Value)));
            }
        }
    }
}
