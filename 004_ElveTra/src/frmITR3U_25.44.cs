/*
 * Copies the 80DD, 80U and 80GGC deduction schedules from a parsed ITR3 object into three
 * spreadsheet grids on the form. The 80DD and 80U schedules each fill only row 0, while 80GGC
 * writes one row per donation detail. The class-level counter i is reset to 0 before each
 * schedule, and a grid gains a row whenever the write position reaches its last row. After the
 * three imports, the 80GGC change handler runs.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Existing grid rows are not cleared first, so any cell this method skips keeps its
        /// earlier content.
        /// </summary>
        private void Import80DD_80U_80GGC(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            i = 0;
            if (!Information.IsNothing(ITR3.Schedule80DD))
            {
                // The grid grows when row i is its last row, which leaves a spare empty row below
                // the data: RowCount 1 gives 0 >= 0, so RowCount becomes 2, while RowCount 5 stays
                // unchanged.
                if ((i >= checked(spr80DD_Sheet1.RowCount - 1)))
                {
                    {
                        var withBlock = spr80DD_Sheet1;
                        withBlock.RowCount = checked(withBlock.RowCount + 1);
                    }
                }

                spr80DD_Sheet1.Cells[i, 0].Value = ITR3.Schedule80DD.NatureOfDisability;

                // Conversion.Val reads the leading number of the value, so a zero, empty or
                // non-numeric amount leaves column 1 untouched.
                if ((Conversion.Val(ITR3.Schedule80DD.DeductionAmount) > 0))
                {
                    spr80DD_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.Schedule80DD.DeductionAmount);
                }

                spr80DD_Sheet1.Cells[i, 2].Value = ITR3.Schedule80DD.DependentType;
                spr80DD_Sheet1.Cells[i, 3].Text = ITR3.Schedule80DD.DependentPan;
                spr80DD_Sheet1.Cells[i, 4].Text = ITR3.Schedule80DD.DependentAadhaar;

                // A value that does not parse as a date is skipped, and a valid one is rewritten
                // as day/month/year.
                if (Information.IsDate(ITR3.Schedule80DD.Form10IAFilingDate))
                {
                    spr80DD_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(ITR3.Schedule80DD.Form10IAFilingDate), "dd/MM/yyyy");
                }

                spr80DD_Sheet1.Cells[i, 6].Text = ITR3.Schedule80DD.Form10IAAckNum;
                spr80DD_Sheet1.Cells[i, 7].Text = ITR3.Schedule80DD.UDIDNum;
                spr80DD_Sheet1.Cells[i, 8].Value = ITR3.Schedule80DD.TypeOfDisability;
                spr80DD_Sheet1.Cells[i, 9].Text = ITR3.Schedule80DD.FormAckNum11A;
                i += 1;
            }

            i = 0;

            // The 80U grid uses its own column layout: it has no dependent columns, so the filing
            // date goes in column 2.
            if (!Information.IsNothing(ITR3.Schedule80U))
            {
                if ((i >= checked(spr80U_Sheet1.RowCount - 1)))
                {
                    {
                        var withBlock = spr80U_Sheet1;
                        withBlock.RowCount = checked(withBlock.RowCount + 1);
                    }
                }

                spr80U_Sheet1.Cells[i, 0].Value = ITR3.Schedule80U.NatureOfDisability;

                if ((Conversion.Val(ITR3.Schedule80U.DeductionAmount) > 0))
                {
                    spr80U_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.Schedule80U.DeductionAmount);
                }

                if (Information.IsDate(ITR3.Schedule80U.Form10IAFilingDate))
                {
                    spr80U_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(ITR3.Schedule80U.Form10IAFilingDate), "dd/MM/yyyy");
                }

                spr80U_Sheet1.Cells[i, 3].Text = ITR3.Schedule80U.Form10IAAckNum;
                spr80U_Sheet1.Cells[i, 4].Text = ITR3.Schedule80U.UDIDNum;
                spr80U_Sheet1.Cells[i, 5].Text = ITR3.Schedule80U.TypeOfDisability;
                spr80U_Sheet1.Cells[i, 6].Text = ITR3.Schedule80U.FormAckNum11A;
                i += 1;
            }

            i = 0;

            // Both the schedule and its detail list must be non-null, or the whole grid is left as
            // it was.
            if ((!Information.IsNothing(ITR3.Schedule80GGC) && !Information.IsNothing(ITR3.Schedule80GGC.Schedule80GGCDetails)))
            {
                foreach (var ITR3_80GGC_80GGCDetailsRow in ITR3.Schedule80GGC.Schedule80GGCDetails)
                {
                    // This check runs once per detail row, so the grid stays one row ahead: with
                    // RowCount 1 and three details, it grows to 2, 3 and then 4.
                    if ((i >= checked(spr80GGC_Sheet1.RowCount - 1)))
                    {
                        {
                            var withBlock = spr80GGC_Sheet1;
                            withBlock.RowCount = checked(withBlock.RowCount + 1);
                        }
                    }

                    if (Information.IsDate(ITR3_80GGC_80GGCDetailsRow.DonationDate))
                    {
                        spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(ITR3_80GGC_80GGCDetailsRow.DonationDate), "dd/MM/yyyy");
                    }

                    // The amounts here are written without the greater-than-zero test used for
                    // 80DD and 80U.
                    spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3_80GGC_80GGCDetailsRow.DonationAmtCash);
                    spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3_80GGC_80GGCDetailsRow.DonationAmtOtherMode);
                    spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3_80GGC_80GGCDetailsRow.DonationAmt);
                    spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3_80GGC_80GGCDetailsRow.EligibleDonationAmt);
                    spr80GGC_Sheet1.Cells[i, 5].Text = ITR3_80GGC_80GGCDetailsRow.TransactionRefNum;
                    spr80GGC_Sheet1.Cells[i, 6].Text = ITR3_80GGC_80GGCDetailsRow.IFSCCode;
                    i += 1;
                }
            }

            // The handler runs with null sender and arguments, even when no 80GGC rows were
            // imported.
            spr80GGC_Change(null, null);
        }
    }
}
