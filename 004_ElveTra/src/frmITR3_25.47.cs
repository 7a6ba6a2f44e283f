/*
 * Copies three deduction schedules from a parsed ITR3 object into three spreadsheet grids on the
 * form: the single 80DD and 80U records each fill row 0 of their own grid, and every 80GGC
 * donation detail fills one row of a third grid. A form-level field i serves as the shared row
 * cursor and is reset to 0 before each schedule. A grid grows by one row whenever the cursor
 * reaches its last row, so a blank row always stays at the end.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Leaves a grid untouched when its schedule is null, so earlier cell contents are not
        /// cleared here.
        /// </summary>
        private void Import80DD_80U_80GGC(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            i = 0;
            if (!Information.IsNothing((object)ITR3.Schedule80DD))
            {
                // With RowCount 1 and i 0, 0 >= 0 holds and RowCount becomes 2, so the record
                // fills row 0 and row 1 stays empty.
                if (i >= checked(spr80DD_Sheet1.RowCount - 1))
                {
                    SheetView spr80DDSheet = spr80DD_Sheet1;
                    spr80DDSheet.RowCount = checked(spr80DDSheet.RowCount + 1);
                }
                spr80DD_Sheet1.Cells[i, 0].Value = RuntimeHelpers.GetObjectValue((object)ITR3.Schedule80DD.NatureOfDisability);
                // Val gives 0 for blank or non-numeric input, so a zero, blank or negative amount
                // leaves the cell empty.
                if (Conversion.Val((object)ITR3.Schedule80DD.DeductionAmount) > 0.0)
                    spr80DD_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.Schedule80DD.DeductionAmount);
                spr80DD_Sheet1.Cells[i, 2].Value = ITR3.Schedule80DD.DependentType;
                spr80DD_Sheet1.Cells[i, 3].Text = ITR3.Schedule80DD.DependentPan;
                spr80DD_Sheet1.Cells[i, 4].Text = ITR3.Schedule80DD.DependentAadhaar;
                // Only a value that parses as a date is written, re-formatted as dd/MM/yyyy;
                // anything else leaves the cell blank.
                if (Information.IsDate((object)ITR3.Schedule80DD.Form10IAFilingDate))
                    spr80DD_Sheet1.Cells[i, 5].Text = Strings.Format((object)Conversions.ToDate(ITR3.Schedule80DD.Form10IAFilingDate), "dd/MM/yyyy");
                spr80DD_Sheet1.Cells[i, 6].Text = ITR3.Schedule80DD.Form10IAAckNum;
                spr80DD_Sheet1.Cells[i, 7].Text = ITR3.Schedule80DD.UDIDNum;
                spr80DD_Sheet1.Cells[i, 8].Value = ITR3.Schedule80DD.TypeOfDisability;
                spr80DD_Sheet1.Cells[i, 9].Text = ITR3.Schedule80DD.FormAckNum11A;
                // The cursor advances even though 80DD holds one record and the cursor is reset
                // next.
                this.i = checked(this.i + 1);
            }
            this.i = 0;
            if (!Information.IsNothing((object)ITR3.Schedule80U))
            {
                if (i >= checked(spr80U_Sheet1.RowCount - 1))
                {
                    SheetView spr80U_Sheet11 = spr80U_Sheet1;
                    spr80U_Sheet11.RowCount = checked(spr80U_Sheet11.RowCount + 1);
                }
                spr80U_Sheet1.Cells[i, 0].Value = RuntimeHelpers.GetObjectValue((object)ITR3.Schedule80U.NatureOfDisability);
                if (Conversion.Val((object)ITR3.Schedule80U.DeductionAmount) > 0.0)
                    spr80U_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.Schedule80U.DeductionAmount);
                // In this grid the date sits in column 2, because 80U has no dependent columns.
                if (Information.IsDate((object)ITR3.Schedule80U.Form10IAFilingDate))
                    spr80U_Sheet1.Cells[i, 2].Text = Strings.Format((object)Conversions.ToDate(ITR3.Schedule80U.Form10IAFilingDate), "dd/MM/yyyy");
                spr80U_Sheet1.Cells[i, 3].Text = ITR3.Schedule80U.Form10IAAckNum;
                spr80U_Sheet1.Cells[i, 4].Text = ITR3.Schedule80U.UDIDNum;
                spr80U_Sheet1.Cells[i, 5].Text = ITR3.Schedule80U.TypeOfDisability;
                spr80U_Sheet1.Cells[i, 6].Text = ITR3.Schedule80U.FormAckNum11A;
                this.i = checked(this.i + 1);
            }
            this.i = 0;
            // Both the schedule and its detail list must be non-null, or the foreach would throw.
            if (!Information.IsNothing((object)ITR3.Schedule80GGC) && !Information.IsNothing((object)ITR3.Schedule80GGC.Schedule80GGCDetails))
            {
                foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GGCJson.Schedule80GGCDetailsJson parameter in ITR3.Schedule80GGC.Schedule80GGCDetails)
                {
                    // Checked before each row, so the grid ends one row longer than the number of
                    // details whenever it started smaller.
                    if (i >= checked(spr80GGC_Sheet1.RowCount - 1))
                    {
                        SheetView spr80GGC_Sheet11 = spr80GGC_Sheet1;
                        spr80GGC_Sheet11.RowCount = checked(spr80GGC_Sheet11.RowCount + 1);
                    }
                    if (Information.IsDate((object)parameter.DonationDate))
                        spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format((object)Conversions.ToDate(parameter.DonationDate), "dd/MM/yyyy");
                    // Unlike the disability amounts, donation amounts are written even when zero.
                    spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(parameter.DonationAmtCash);
                    spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(parameter.DonationAmtOtherMode);
                    spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(parameter.DonationAmt);
                    spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(parameter.EligibleDonationAmt);
                    spr80GGC_Sheet1.Cells[i, 5].Text = parameter.TransactionRefNum;
                    spr80GGC_Sheet1.Cells[i, 6].Text = parameter.IFSCCode;
                    this.i = checked(this.i + 1);
                }
            }
            // Calls the grid's change handler with null arguments, so its work runs once after all
            // rows are loaded.
            spr80GGC_Change((object)null, null);
        }
    }
}
