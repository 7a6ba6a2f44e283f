/*
 * Loads saved HRA figures into a grid for the old tax regime and keeps the
 * income-from-other-sources boxes totalled from spreadsheet rows and other text boxes. Each change
 * handler rebuilds its target total from scratch, not incrementally, so running it again gives the
 * same result. Several handlers read totals that other handlers write, such as txtOSNotified89A,
 * txtOSTot115BBE and txtIncomeFrmOthSrc. Values are parsed with Conversion.Val, so blank or
 * non-numeric text counts as 0.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;
using ElveTra.My.Resources;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Runs only when blnNewTaxRegime is false. The assessee number and assessment year are put
        /// into the SQL text, with single quotes in the year doubled. Each row's nine fields go to
        /// rows 0 to 8 of column 1, so when several rows match, the last row's values stay in the
        /// cells.
        /// </summary>
        private void HRACalculation()
        {
            if (!this.blnNewTaxRegime)
            {
                TPITRMod1.strsql = "Select * from HRACalculation2025 where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + (TPITRMod1.strAY ?? string.Empty).Replace("'", "''") + "'";
                DataTable table = Connect.GetTable(TPITRMod1.strsql);
                if (table.Rows.Count > 0)
                {
                    // The checked cast to short throws an OverflowException if the row count goes
                    // past the short range.
                    short num = checked((short)(table.Rows.Count - 1));
                    for (short index = 0; index <= num; index = checked((short)unchecked(index + 1)))
                    {
                        this.sprHRACalculation_Sheet1.Cells[0, 1].Text = table.Rows[(int)index]["HRAWorkPlace"].ToString();
                        this.sprHRACalculation_Sheet1.Cells[1, 1].Text = table.Rows[(int)index]["ActualHRA"].ToString();
                        this.sprHRACalculation_Sheet1.Cells[2, 1].Text = table.Rows[(int)index]["ActualRent"].ToString();
                        this.sprHRACalculation_Sheet1.Cells[3, 1].Text = table.Rows[(int)index]["Salary17"].ToString();
                        this.sprHRACalculation_Sheet1.Cells[4, 1].Text = table.Rows[(int)index]["BasicSalaly"].ToString();
                        this.sprHRACalculation_Sheet1.Cells[5, 1].Text = table.Rows[(int)index]["DearnessAllowance"].ToString();
                        this.sprHRACalculation_Sheet1.Cells[6, 1].Text = table.Rows[(int)index]["Salary10"].ToString();
                        this.sprHRACalculation_Sheet1.Cells[7, 1].Text = table.Rows[(int)index]["Salary4050"].ToString();
                        this.sprHRACalculation_Sheet1.Cells[8, 1].Text = table.Rows[(int)index]["EligibleHRA"].ToString();
                    }
                }
            }
        }

        /// <summary>
        /// Resets the total to 0, then adds column 1 of each non-empty row. For example, rows
        /// holding 100 and 250 give 350.
        /// </summary>
        private void sprOS89A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtOSNotified89A.Text = Conversions.ToString(0);
            short num = checked((short)(this.sprOS89A_Sheet1.NonEmptyRowCount - 1));
            for (short index = 0; index <= num; index = checked((short)unchecked(index + 1)))
                this.txtOSNotified89A.Text = Conversions.ToString(Conversion.Val(this.txtOSNotified89A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOS89A_Sheet1.Cells[(int)index, 1].Value)));
        }

        private void sprOSOther_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The grid's column 1 is summed first, as in sprOS89A_Change.
            this.txtOSOthers.Text = Conversions.ToString(0);
            short num = checked((short)(this.sprOSOther_Sheet1.NonEmptyRowCount - 1));
            for (short index = 0; index <= num; index = checked((short)unchecked(index + 1)))
                this.txtOSOthers.Text = Conversions.ToString(Conversion.Val(this.txtOSOthers.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSOther_Sheet1.Cells[(int)index, 1].Value)));
            // Adds family pension, the 89A amounts and the 56 items on top of the grid sum.
            // txtOSNotified89A is counted here as well, so this total uses whatever
            // sprOS89A_Change last produced.
            this.txtOSOthers.Text = Conversions.ToString(Conversion.Val(this.txtOSOthers.Text) + Conversion.Val(this.txtFamilyPension.Text) + Conversion.Val(this.txtOSNotified89A.Text) + Conversion.Val(this.txtOSOthNotified89A.Text) + Conversion.Val(this.txtIncomeNotifiedPrYr89AOS.Text) + Conversion.Val(this.txtBussTrust56xii.Text) + Conversion.Val(this.txtLifeIsur56xiii.Text));
        }

        private void txtFamilyPension_TextChanged(object sender, EventArgs e)
        {
            // The change arguments are not used by sprOSOther_Change, so passing nulls lets it
            // recompute the total when family pension changes.
            this.sprOSOther_Change(null, null);
        }

        private void sprOSSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Same rebuild pattern: special-rate income is the sum of column 1 over the non-empty
            // rows.
            this.txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
            short num = checked((short)(this.sprOSSI_Sheet1.NonEmptyRowCount - 1));
            for (short index = 0; index <= num; index = checked((short)unchecked(index + 1)))
                this.txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(this.txtIncChrgAtSpecialRate.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSSI_Sheet1.Cells[(int)index, 1].Value)));
        }

        private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
        {
            // Gross other income is dividends, interest, rent, the 56(2)(x) total and the
            // other-sources total.
            this.txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(this.txtDividendsIncome.Text) + Conversion.Val(this.txtInterestIncome.Text) + Conversion.Val(this.txtRentalIncome.Text) + Conversion.Val(this.txtTot562x.Text) + Conversion.Val(this.txtOSOthers.Text));
        }

        private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
        {
            // Section 57 deductions, DTAA and 89A relief are subtracted, while the 58 and 59
            // amounts are added. For example, gross 1000, 57 = 200 and 58 = 50 give 850.
            this.txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(this.txtOtherGrossIncome.Text) - Conversion.Val(this.txtTotalSec57.Text) + Conversion.Val(this.txtOSDed58.Text) + Conversion.Val(this.txtOSDed59.Text) - Conversion.Val(this.txtDTAA.Text) - Conversion.Val(this.txtIncreliefus89AOS.Text));
        }

        private void txtOS68_TextChanged(object sender, EventArgs e)
        {
            // Sums the six 115BBE items into txtOSTot115BBE, which the special-rate total then
            // reads.
            this.txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(this.txtOS68.Text) + Conversion.Val(this.txtOS69.Text) + Conversion.Val(this.txtOS69A.Text) + Conversion.Val(this.txtOS69B.Text) + Conversion.Val(this.txtOS69C.Text) + Conversion.Val(this.txtOS69D.Text));
        }

        private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
        {
            // Special-rate income includes lottery and online-game winnings, the 115BBE total,
            // DTAA income and txtIncChrgAtSpecialRate.
            this.txtOSTotSI.Text = Conversions.ToString(Conversion.Val(this.txtWinningFromLotteries.Text) + Conversion.Val(this.txtOSTot115BBE.Text) + Conversion.Val(this.txtOSPFIncome.Text) + Conversion.Val(this.txtOS_SI_PassIncome.Text) + Conversion.Val(this.txtIncChrgAtSpecialRate.Text) + Conversion.Val(this.txtDTAA.Text) + Conversion.Val(this.txtWinningonlinegame.Text));
        }

        private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
        {
            // A negative race-horse balance is shown as 0.
            this.txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtBalanceRaceHorseIncome.Text) < 0.0, 0, Conversion.Val(this.txtBalanceRaceHorseIncome.Text)));
            // IIf returns object, so Operators.AddObject does the addition. A positive race-horse
            // balance is added to other income, and a loss adds nothing.
            this.txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(this.txtBalanceRaceHorseIncome.Text) > 0.0, Conversion.Val(this.txtBalanceRaceHorseIncome.Text), 0)));
        }

        private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
        {
            // A positive income goes to txtOtherIncome and to row 13 of the set-off grid, and
            // clears the loss cell [0,4]. Otherwise the loss is written there as a positive
            // number: for example, -500 puts 500 in [0,4] and 0 in row 13.
            if (Conversion.Val(this.txtIncomeFrmOthSrc.Text) > 0.0)
            {
                this.txtOtherIncome.Text = Conversions.ToString(Conversion.Val(this.txtIncomeFrmOthSrc.Text));
                this.sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = (object)Conversion.Val(this.txtIncomeFrmOthSrc.Text);
                this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(0);
            }
            else
            {
                this.txtOtherIncome.Text = Conversions.ToString(0);
                this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(-Conversion.Val(this.txtIncomeFrmOthSrc.Text));
                this.sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = (object)0;
            }
            this.txtIncSplRate.Text = Conversions.ToString(Conversion.Val(this.txtOSTotSI.Text));
            // The total is special-rate income plus normal income clamped at zero, so a loss does
            // not reduce it.
            this.txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOSTotSI.Text), Interaction.IIf(Conversion.Val(this.txtIncomeFrmOthSrc.Text) < 0.0, 0, Conversion.Val(this.txtIncomeFrmOthSrc.Text))));
        }
    }
}
