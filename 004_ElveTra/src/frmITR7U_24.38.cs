/*
 * Keeps the totals on this form in step with what the user types. Each handler reads numeric text
 * from text boxes or grid cells with Conversion.Val, adds or subtracts the values, and writes the
 * result back as text into another box. Several results are inputs of other handlers: the
 * short-term and long-term figures feed txtT2CG, and income flows from txtt2TotIncNotPart7And11Abv
 * to gross income, then gross total income, then aggregate income. The two grid Change handlers
 * rebuild their totals from zero over the non-empty rows whenever any cell changes. The blnMMR
 * field decides whether aggregate income is also copied into txtt2IncChrgbleMaxMarginalRates.
 */
using ElvaTec;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {
        /// <summary>
        /// Read only by txtt2GrossTotalIncome_TextChanged. It is false by default, so aggregate
        /// income is copied there only once this flag is true.
        /// </summary>
        private bool blnMMR;

        private void sprSchjA2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Totals restart at zero because the loop below adds each row onto the current text.
            // Without this reset, every later edit would add the rows again on top of the old
            // totals.
            txtA2TotOpeningBlc.Text = Conversions.ToString(0);
            txtA2TotLoanBorrow.Text = Conversions.ToString(0);
            txtA2TotAppliedPY.Text = Conversions.ToString(0);
            txtA2TotRepayment.Text = Conversions.ToString(0);
            txtA2TotClosingBlc.Text = Conversions.ToString(0);
            txtA2TotInvestment_11_5.Text = Conversions.ToString(0);
            // Walks rows 0 to NonEmptyRowCount-1. With no rows the bound is -1, so the loop is
            // skipped and every total stays 0. The checked casts to short throw OverflowException
            // beyond 32767 rows.
            for (short i = (short)checked(sprSchjA2_Sheet1.NonEmptyRowCount - 1), M = 0; M <= i; M = (short)checked(M + 1))
            {
                // Column 6 is column 0 plus column 1 minus column 5, floored at zero. For example,
                // 100 + 50 - 30 stores 120, while 100 + 50 - 200 gives -50 and stores 0. Cell text
                // that does not start with a number reads as 0.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[M, 0].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[M, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[M, 5].Value)) < 0)
                {
                    sprSchjA2_Sheet1.Cells[M, 6].Value = 0;
                }
                else
                {
                    sprSchjA2_Sheet1.Cells[M, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[M, 0].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[M, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[M, 5].Value));
                }
                // Each total adds one column of this row: columns 0, 1, 2, 3, 5 and the column 6
                // just written. The column-6 total therefore sums the floored values.
                txtA2TotOpeningBlc.Text = Conversions.ToString(Conversion.Val(txtA2TotOpeningBlc.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[M, 0].Value)));
                txtA2TotLoanBorrow.Text = Conversions.ToString(Conversion.Val(txtA2TotLoanBorrow.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[M, 1].Value)));
                txtA2TotAppliedPY.Text = Conversions.ToString(Conversion.Val(txtA2TotAppliedPY.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[M, 2].Value)));
                txtA2TotRepayment.Text = Conversions.ToString(Conversion.Val(txtA2TotRepayment.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[M, 3].Value)));
                txtA2TotClosingBlc.Text = Conversions.ToString(Conversion.Val(txtA2TotClosingBlc.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[M, 5].Value)));
                txtA2TotInvestment_11_5.Text = Conversions.ToString(Conversion.Val(txtA2TotInvestment_11_5.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[M, 6].Value)));
            }

            // This runs after the loop, so txtRepaymentOfLoan receives the full repayment sum.
            txtRepaymentOfLoan.Text = Conversions.ToString(Conversion.Val(txtA2TotRepayment.Text));
        }

        private void txtCorpusDonationUS80G_TextChanged(object sender, EventArgs e)
        {
            // Blank boxes read as 0, so txtVoluntryCorpus shows the other corpus box alone when
            // only one box is filled.
            txtVoluntryCorpus.Text = Conversions.ToString(Conversion.Val(txtCorpusDonationUS80G.Text) + Conversion.Val(txtCorpusOtherThan80G.Text));
        }

        private void txtT2STCG30Per_TextChanged(object sender, EventArgs e)
        {
            // Sums the four parts and shows a negative result as 0. For example, 1000 + (-3000) +
            // 0 + 0 shows 0 rather than -2000.
            txtT2STCG.Text = Conversions.ToString(Conversion.Val(txtT2STCG15Per.Text) + Conversion.Val(txtT2STCG30Per.Text) + Conversion.Val(txtT2STCGDTAA.Text) + Conversion.Val(txtT2STCGApp.Text));
            if (Conversion.Val(txtT2STCG.Text) < 0)
            {
                txtT2STCG.Text = Conversions.ToString(0);
            }
        }

        private void txtTISTCG30Per_TextChanged(object sender, EventArgs e)
        {
            // Same four-part sum and zero floor as txtT2STCG, here for the TI boxes.
            txtShortTerm.Text = Conversions.ToString(Conversion.Val(txtTISTCG15Per.Text) + Conversion.Val(txtTISTCG30Per.Text) + Conversion.Val(txtTISTCGDTAA.Text) + Conversion.Val(txtTISTCGApp.Text));
            if (Conversion.Val(txtShortTerm.Text) < 0)
            {
                txtShortTerm.Text = Conversions.ToString(0);
            }
        }

        private void txtTILTCG10Per_TextChanged(object sender, EventArgs e)
        {
            // Sums three parts with no App part, then floors the result at 0 like the short-term
            // totals.
            txtLongTerm.Text = Conversions.ToString(Conversion.Val(txtTILTCG10Per.Text) + Conversion.Val(txtTILTCG20Per.Text) + Conversion.Val(txtTILTCGDTAA.Text));
            if (Conversion.Val(txtLongTerm.Text) < 0)
            {
                txtLongTerm.Text = Conversions.ToString(0);
            }
        }

        private void txtT2LTCGDTAA_TextChanged(object sender, EventArgs e)
        {
            // Sums three parts with no App part, then floors the result at 0.
            txtT2LTCG.Text = Conversions.ToString(Conversion.Val(txtT2LTCG10Per.Text) + Conversion.Val(txtT2LTCG20Per.Text) + Conversion.Val(txtT2LTCGDTAA.Text));
            if (Conversion.Val(txtT2LTCG.Text) < 0)
            {
                txtT2LTCG.Text = Conversions.ToString(0);
            }
        }

        private void txtT2STCG_TextChanged(object sender, EventArgs e)
        {
            // Combines the already-floored txtT2STCG and txtT2LTCG, then floors again in case
            // either box holds a typed negative value.
            txtT2CG.Text = Conversions.ToString(Conversion.Val(txtT2STCG.Text) + Conversion.Val(txtT2LTCG.Text));
            if (Conversion.Val(txtT2CG.Text) < 0)
            {
                txtT2CG.Text = Conversions.ToString(0);
            }
        }

        private void txtBt2IncomeFromHP_TextChanged(object sender, EventArgs e)
        {
            // Adds the four income heads. This sum has no floor, so a loss in one head lowers the
            // total.
            txtt2TotIncNotPart7And11Abv.Text = Conversions.ToString(Conversion.Val(txtBt2IncomeFromHP.Text) + Conversion.Val(txtt2ProfBusGain.Text) + Conversion.Val(txtPartB2CGe.Text) + Conversion.Val(txtT2OS.Text));
        }

        private void txtt2TotIncNotPart7And11Abv_TextChanged(object sender, EventArgs e)
        {
            // Adds voluntary contributions to txtt2TotIncNotPart7And11Abv, subtracts the US13A and
            // US13B amounts, and adds the US113 amount. A negative result is kept.
            txtt2GrossIncome.Text = Conversions.ToString(Conversion.Val(txtt2VoluntaryContributions.Text) + Conversion.Val(txtt2TotIncNotPart7And11Abv.Text) - Conversion.Val(txtIncChrgbleUS13A.Text) - Conversion.Val(txtIncChrgbleUS13B.Text) + Conversion.Val(txtIncChagbleUS113.Text));
        }

        private void txtt2GrossIncome_TextChanged(object sender, EventArgs e)
        {
            // Subtracts current-year loss. The result has no zero floor.
            txtt2GrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtt2GrossIncome.Text) - Conversion.Val(txtt2CurrentYearLoss.Text));
        }

        private void txtt2GrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // The aggregate is gross total income minus special-rate income plus net agricultural
            // income, shown only when it exceeds 250000. For example, 300000 - 20000 + 10000 =
            // 290000 is shown. An aggregate of exactly 250000 or less shows 0.
            if (Conversion.Val(txtt2GrossTotalIncome.Text) - Conversion.Val(txtt2IncChargeableTaxSplRates.Text) + Conversion.Val(txtNetAgriculturalIncome.Text) > 250000.0)
            {
                txtt2AggregateIncome.Text = Conversions.ToString(Conversion.Val(txtt2GrossTotalIncome.Text) - Conversion.Val(txtt2IncChargeableTaxSplRates.Text) + Conversion.Val(txtNetAgriculturalIncome.Text));
            }
            else
            {
                txtt2AggregateIncome.Text = Conversions.ToString(0);
            }

            if (blnMMR)
            {
                // Copies the already-decided aggregate, so this box also reads 0 when the
                // aggregate is at or below the threshold.
                txtt2IncChrgbleMaxMarginalRates.Text = Conversions.ToString(Conversion.Val(txtt2AggregateIncome.Text));
            }
        }

        private void sprschJB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Resets the total before summing column 3 afresh.
            txtSchJBTot.Text = Conversions.ToString(0);
            double dblCorpus80G = 0.0;
            double dblCorpusOther = 0.0;
            double dblRest = 0.0;
            // Every row adds its column 3 to txtSchJBTot. Rows are also split by their column-0
            // code into three running sums.
            for (short i = (short)checked(sprschJB_Sheet1.NonEmptyRowCount - 1), M = 0; M <= i; M = (short)checked(M + 1))
            {
                txtSchJBTot.Text = Conversions.ToString(Conversion.Val(txtSchJBTot.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprschJB_Sheet1.Cells[M, 3].Value)));
                // Uses a binary (case-sensitive) comparison, so only an exact "(CO80G)" matches.
                // Any other code goes to the later branches.
                if (Operators.ConditionalCompareObjectEqual(sprschJB_Sheet1.Cells[M, 0].Value, "(CO80G)", TextCompare: false))
                {
                    dblCorpus80G += Conversion.Val(RuntimeHelpers.GetObjectValue(sprschJB_Sheet1.Cells[M, 3].Value));
                }
                else if (Operators.ConditionalCompareObjectEqual(sprschJB_Sheet1.Cells[M, 0].Value, "(COOT)", TextCompare: false))
                {
                    dblCorpusOther += Conversion.Val(RuntimeHelpers.GetObjectValue(sprschJB_Sheet1.Cells[M, 3].Value));
                }
                else
                {
                    dblRest += Conversion.Val(RuntimeHelpers.GetObjectValue(sprschJB_Sheet1.Cells[M, 3].Value));
                }
            }
        }

        private void txtTotInvestment_11_5_Other_TextChanged(object sender, EventArgs e)
        {
        }
    }
}
