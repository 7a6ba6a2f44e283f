/*
 * Copies three deduction schedules from a parsed ITR6 JSON object into the form's spreadsheet
 * grids and total text boxes. The 80GGC, 80IAC and 80LA sections run in that order, and each is
 * skipped when its schedule object is missing. All three share the form-level counter i as the
 * current grid row. After 80GGC and after 80LA, the grid's change handler is invoked whether or
 * not that schedule was imported.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6_25
    {
        /// <summary>
        /// Writes rows in place from row 0 and never clears the grids, so rows or cells not
        /// overwritten keep whatever they held before.
        /// </summary>
        private void ImportSchedule80GGC_80IAC_80LA(ref ITR6JSon ITR6)
        {
            if (Information.IsNothing(ITR6.Schedule80GGC) == false)
            {
                // The row counter i is a form field shared by all sections, so each section resets
                // it before writing.
                i = 0;
                if (Information.IsNothing(ITR6.Schedule80GGC.Schedule80GGCDetails) == false)
                {
                    foreach (var Schedule80GGCDetails in ITR6.Schedule80GGC.Schedule80GGCDetails)
                    {
                        // Adds one row whenever i reaches the last row, which keeps a spare row
                        // below the data. For example, with RowCount 3 and i = 2, RowCount becomes
                        // 4 before row 2 is filled.
                        if (i >= spr80GGC_Sheet1.RowCount - 1)
                        {
                            spr80GGC_Sheet1.RowCount = spr80GGC_Sheet1.RowCount + 1;
                        }

                        // A donation date that does not parse as a date is skipped, so that cell
                        // keeps its previous text.
                        if (Information.IsDate(Schedule80GGCDetails.DonationDate))
                        {
                            spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(Schedule80GGCDetails.DonationDate), "dd/MM/yyyy");
                        }

                        // Val reads only the leading numeric part of the text, so "150abc" gives
                        // 150, and text with no leading number gives 0.
                        spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(Schedule80GGCDetails.DonationAmtCash));
                        spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(Schedule80GGCDetails.DonationAmtOtherMode));
                        spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(Schedule80GGCDetails.DonationAmt));
                        spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(Schedule80GGCDetails.EligibleDonationAmt));
                        spr80GGC_Sheet1.Cells[i, 5].Text = Schedule80GGCDetails.TransactionRefNum;
                        spr80GGC_Sheet1.Cells[i, 6].Text = Schedule80GGCDetails.IFSCCode;

                        i += 1;
                    }
                }

                // The totals are copied from the JSON figures, not summed from the imported rows.
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationAmtCash80GGC));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationAmtOtherMode80GGC));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationsUs80GGC));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalEligibleDonationAmt80GGC));
            }

            // This call is made with null sender and arguments, and it runs even when no 80GGC
            // schedule was present.
            spr80GGC_Change(null, null);

            if (Information.IsNothing(ITR6.Schedule80IAC) == false)
            {
                i = 0;
                // 80IAC holds a single record, so it always fills row 0. A row is added only when
                // the grid has one row or none.
                if (i >= sprSch80IAC_Sheet1.RowCount - 1)
                {
                    sprSch80IAC_Sheet1.RowCount += 1;
                }

                if (Information.IsDate(ITR6.Schedule80IAC.DateIncrpStrup))
                {
                    sprSch80IAC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(ITR6.Schedule80IAC.DateIncrpStrup), "dd/MM/yyyy");
                }

                sprSch80IAC_Sheet1.Cells[i, 1].Text = ITR6.Schedule80IAC.NatureOfBusiness;
                sprSch80IAC_Sheet1.Cells[i, 2].Text = ITR6.Schedule80IAC.InterMnstBoardCertNum;
                sprSch80IAC_Sheet1.Cells[i, 3].Text = ITR6.Schedule80IAC.FstAYDeduction;
                sprSch80IAC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80IAC.AmtDedCurAY));
                i += 1;
            }

            if (Information.IsNothing(ITR6.Schedule80LA) == false)
            {
                i = 0;
                if (Information.IsNothing(ITR6.Schedule80LA.Schedule80LADtls) == false)
                {
                    // Each detail entry fills one row, using the same rule for adding rows as the
                    // 80GGC grid.
                    foreach (var Schedule80LADtls in ITR6.Schedule80LA.Schedule80LADtls)
                    {
                        if (i >= sprsch80LA_Sheet1.RowCount - 1)
                        {
                            sprsch80LA_Sheet1.RowCount += 1;
                        }

                        sprsch80LA_Sheet1.Cells[i, 0].Text = Schedule80LADtls.SubSecDedClmd;
                        sprsch80LA_Sheet1.Cells[i, 1].Value = Schedule80LADtls.EntityType;
                        sprsch80LA_Sheet1.Cells[i, 2].Value = Schedule80LADtls.IncmTypeUnt;
                        sprsch80LA_Sheet1.Cells[i, 3].Text = Schedule80LADtls.RegGNTAuth;
                        if (Information.IsDate(Schedule80LADtls.RegDate))
                        {
                            sprsch80LA_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(Schedule80LADtls.RegDate), "dd/MM/yyyy");
                        }

                        sprsch80LA_Sheet1.Cells[i, 5].Text = Schedule80LADtls.RegNumber;
                        sprsch80LA_Sheet1.Cells[i, 6].Text = Schedule80LADtls.FstAYDeduction;
                        sprsch80LA_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(Schedule80LADtls.AmtDedCurAY));

                        i += 1;
                    }
                }

                // The 80LA total comes straight from the JSON Total field.
                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80LA.Total));
            }

            // As with 80GGC, this handler runs even when the 80LA schedule is absent.
            sprsch80LA_Change(null, null);
        }
    }
}
