/*
 * Fills three deduction grids on the form from a parsed return object. The single 80DD and 80U
 * entries each go to row 0 of their own sheet, and each 80GGC donation goes to the next row of its
 * sheet. The class field i is the row cursor and is reset to 0 before each schedule. A row is
 * added when needed so that at least one row always sits below the last filled one. The 80GGC
 * change handler runs once at the end, after its sheet is filled.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GGCJson;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {

        private void Import80DD_80U_80GGC(ref ITR3JSon ITR3)
        {
            i = 0;
            if (ITR3.Schedule80DD is not null)
            {
                // Grows the sheet when row i is its last row or beyond. For example, with RowCount
                // 1 and i 0, 0 >= 0 holds, so RowCount becomes 2 and row 1 stays free. With
                // RowCount 5, 0 >= 4 fails and nothing is added.
                if (i >= spr80DD_Sheet1.RowCount - 1)
                {
                    SheetView argsheet1 = spr80DD_Sheet1;
                    checked { argsheet1.RowCount += 1; }
                }

                spr80DD_Sheet1.Cells[i, 0].Value = ITR3.Schedule80DD.NatureOfDisability;
                // Conversion.Val reads only the leading number, so a zero, empty or non-numeric
                // amount leaves the cell as it was instead of writing 0.
                if (Conversion.Val(ITR3.Schedule80DD.DeductionAmount) > 0)
                    spr80DD_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.Schedule80DD.DeductionAmount);
                spr80DD_Sheet1.Cells[i, 2].Value = ITR3.Schedule80DD.DependentType;
                spr80DD_Sheet1.Cells[i, 3].Text = ITR3.Schedule80DD.DependentPan;
                spr80DD_Sheet1.Cells[i, 4].Text = ITR3.Schedule80DD.DependentAadhaar;
                // The date is written only when it parses, and is reformatted as day/month/year.
                // Otherwise the cell keeps its previous text.
                if (Information.IsDate(ITR3.Schedule80DD.Form10IAFilingDate))
                    spr80DD_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(ITR3.Schedule80DD.Form10IAFilingDate), "dd/MM/yyyy");
                spr80DD_Sheet1.Cells[i, 6].Text = ITR3.Schedule80DD.Form10IAAckNum;
                spr80DD_Sheet1.Cells[i, 7].Text = ITR3.Schedule80DD.UDIDNum;
                checked { i += 1; }
            }

            // Resetting i makes 80U start at row 0 too. The increment just above has no later
            // effect on the 80DD sheet.
            i = 0;
            if (ITR3.Schedule80U is not null)
            {
                if (i >= spr80U_Sheet1.RowCount - 1)
                {
                    SheetView argsheet11 = spr80U_Sheet1;
                    checked { argsheet11.RowCount += 1; }
                }

                spr80U_Sheet1.Cells[i, 0].Value = ITR3.Schedule80U.NatureOfDisability;
                if (Conversion.Val(ITR3.Schedule80U.DeductionAmount) > 0)
                    spr80U_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.Schedule80U.DeductionAmount);
                if (Information.IsDate(ITR3.Schedule80U.Form10IAFilingDate))
                    spr80U_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(ITR3.Schedule80U.Form10IAFilingDate), "dd/MM/yyyy");
                spr80U_Sheet1.Cells[i, 3].Text = ITR3.Schedule80U.Form10IAAckNum;
                spr80U_Sheet1.Cells[i, 4].Text = ITR3.Schedule80U.UDIDNum;
                checked { i += 1; }
            }

            i = 0;
            // Both the schedule and its detail list are checked, since a present schedule may
            // carry no list. An empty list writes no rows.
            if (ITR3.Schedule80GGC is not null && ITR3.Schedule80GGC.Schedule80GGCDetails != null)
            {
                foreach (var ITR80GGC in ITR3.Schedule80GGC.Schedule80GGCDetails)
                {
                    if (i >= spr80GGC_Sheet1.RowCount - 1)
                    {
                        SheetView argsheet12 = spr80GGC_Sheet1;
                        checked { argsheet12.RowCount += 1; }
                    }

                    if (Information.IsDate(ITR80GGC.DonationDate))
                        spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(ITR80GGC.DonationDate), "dd/MM/yyyy");
                    // These amounts are written as given, unlike 80DD and 80U, where a
                    // non-positive amount is skipped.
                    spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR80GGC.DonationAmtCash);
                    spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR80GGC.DonationAmtOtherMode);
                    spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR80GGC.DonationAmt);
                    spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR80GGC.EligibleDonationAmt);
                    spr80GGC_Sheet1.Cells[i, 5].Text = ITR80GGC.TransactionRefNum;
                    spr80GGC_Sheet1.Cells[i, 6].Text = ITR80GGC.IFSCCode;
                    checked { i += 1; }
                }
            }

            // Called with a null sender and null event arguments only after every donation row is
            // written, so the handler works on the filled sheet.
            spr80GGC_Change(null, null);
        }
    }
}
