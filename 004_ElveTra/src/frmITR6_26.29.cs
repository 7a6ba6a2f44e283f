/*
 * Copies four deduction schedules between the form's spreadsheet grids and total text boxes and an
 * ITR6JSon object, in both directions. GenerateSchedule80GGC_80IAC_80LA reads each grid's rows and
 * builds the schedule objects, writing dates as yyyy-MM-dd and amounts as rounded whole numbers.
 * ImportSchedule80GGC_80IAC_80LA writes those objects back into the grids in dd/MM/yyyy form,
 * adding rows as needed, and then runs the grid change handlers. Both methods use the class field
 * i as their row counter and reset it to 0 at the start of each schedule.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;
using Schedule80GGBJSon = BriteRex.API21.ITR6_26MainJson.ITRJSon.Schedule80GGBJSon;
using Schedule80GGCJSon = BriteRex.API21.ITR6_26MainJson.ITRJSon.Schedule80GGCJSon;
using Schedule80LAJson = BriteRex.API21.ITR6_26MainJson.ITRJSon.Schedule80LAJson;
using Conversions = Microsoft.VisualBasic.CompilerServices.Conversions;
using Information = Microsoft.VisualBasic.Information;
using Math = System.Math;
using Strings = Microsoft.VisualBasic.Strings;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// A schedule is built only when its grid has at least one non-empty row; otherwise the
        /// matching ITR6 property is left as it was rather than set to null. Each schedule that is
        /// built replaces any object already on ITR6.
        /// </summary>
        private void GenerateSchedule80GGC_80IAC_80LA(ref ITR6JSon ITR6)
        {
            if (spr80GGB_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80GGB = new Schedule80GGBJSon();
                ITR6.Schedule80GGB.Schedule80GGBDetails = new List<Schedule80GGBJSon.Schedule80GGBDetailsJSon>();
                // Rows 0 through NonEmptyRowCount - 1 are read by index; for example, 3 non-empty
                // rows give loopTo = 2 and rows 0, 1 and 2 are read.
                var loopTo = checked(spr80GGB_Sheet1.NonEmptyRowCount - 1);
                // i is a field shared with the rest of the class, not a local, so it is reset here
                // before each loop.
                i = 0;
                while (i <= loopTo)
                {
                    var schedule80GGBDetailsJSon = new Schedule80GGBJSon.Schedule80GGBDetailsJSon();
                    // A cell that is not a valid date leaves DonationDate at its default instead
                    // of throwing; parsing follows Conversions.ToDate, which uses the current
                    // culture.
                    if (Information.IsDate(spr80GGB_Sheet1.Cells[i, 0].Text))
                        schedule80GGBDetailsJSon.DonationDate = Strings.Format(Conversions.ToDate(spr80GGB_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    // Conversion.Val reads only the leading numeric part and gives 0 for text that
                    // is not a number, so "1,200" becomes 1 and "abc" becomes 0. Math.Round rounds
                    // halves to even (2.5 gives 2, 3.5 gives 4), and the checked cast throws
                    // OverflowException if the value falls outside the long range.
                    schedule80GGBDetailsJSon.DonationAmtCash = checked((long)Math.Round(Conversion.Val(spr80GGB_Sheet1.Cells[i, 1].Text)));
                    schedule80GGBDetailsJSon.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(spr80GGB_Sheet1.Cells[i, 2].Text)));
                    // Total and eligible amounts are taken from their own columns as entered; they
                    // are not computed from the cash and other-mode columns.
                    schedule80GGBDetailsJSon.DonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGB_Sheet1.Cells[i, 3].Text)));
                    schedule80GGBDetailsJSon.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGB_Sheet1.Cells[i, 4].Text)));
                    // Text columns are copied verbatim, so blank cells go out as empty strings.
                    schedule80GGBDetailsJSon.TransactionRefNum = spr80GGB_Sheet1.Cells[i, 5].Text;
                    schedule80GGBDetailsJSon.IFSCCode = spr80GGB_Sheet1.Cells[i, 6].Text;
                    schedule80GGBDetailsJSon.PoliticalPartyName = spr80GGB_Sheet1.Cells[i, 7].Text;
                    schedule80GGBDetailsJSon.PoliticalPartyPAN = spr80GGB_Sheet1.Cells[i, 8].Text;
                    ITR6.Schedule80GGB.Schedule80GGBDetails.Add(schedule80GGBDetailsJSon);
                    i = checked(i + 1);
                }

                // Schedule totals come from the text boxes, not from summing the detail rows, so
                // they can differ from the rows if the boxes are stale.
                ITR6.Schedule80GGB.TotalDonationAmtCash80GGB = checked((long)Math.Round(Conversion.Val(txt80GGBCash.Text)));
                ITR6.Schedule80GGB.TotalDonationAmtOtherMode80GGB = checked((long)Math.Round(Conversion.Val(txt80GGBOther.Text)));
                ITR6.Schedule80GGB.TotalDonationsUs80GGB = checked((long)Math.Round(Conversion.Val(txt80GGBTotal.Text)));
                ITR6.Schedule80GGB.TotalEligibleDonationAmt80GGB = checked((long)Math.Round(Conversion.Val(txt80GGBeligibleamt.Text)));
            }

            // 80GGC uses the same nine-column layout and the same conversions as 80GGB.
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80GGC = new Schedule80GGCJSon();
                ITR6.Schedule80GGC.Schedule80GGCDetails = new List<Schedule80GGCJSon.Schedule80GGCDetailsJSon>();
                var loopTo1 = checked(spr80GGC_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= loopTo1)
                {
                    var schedule80GGCDetailsJSon = new Schedule80GGCJSon.Schedule80GGCDetailsJSon();
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text))
                        schedule80GGCDetailsJSon.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    schedule80GGCDetailsJSon.DonationAmtCash = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text)));
                    schedule80GGCDetailsJSon.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text)));
                    schedule80GGCDetailsJSon.DonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text)));
                    schedule80GGCDetailsJSon.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text)));
                    schedule80GGCDetailsJSon.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                    schedule80GGCDetailsJSon.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                    schedule80GGCDetailsJSon.PoliticalPartyName = spr80GGC_Sheet1.Cells[i, 7].Text;
                    schedule80GGCDetailsJSon.PoliticalPartyPAN = spr80GGC_Sheet1.Cells[i, 8].Text;
                    ITR6.Schedule80GGC.Schedule80GGCDetails.Add(schedule80GGCDetailsJSon);
                    i = checked(i + 1);
                }

                ITR6.Schedule80GGC.TotalDonationAmtCash80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCCash.Text)));
                ITR6.Schedule80GGC.TotalDonationAmtOtherMode80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCOther.Text)));
                ITR6.Schedule80GGC.TotalDonationsUs80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCTotal.Text)));
                ITR6.Schedule80GGC.TotalEligibleDonationAmt80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCeligibleamt.Text)));
            }

            if (sprSch80IAC_Sheet1.NonEmptyRowCount > 0)
            {
                // Schedule80IAC holds a single set of fields, not a list, so each row overwrites
                // the previous one and the last non-empty row wins. The date is overwritten only
                // when a row's date is valid, so an invalid date in the last row keeps the date
                // from an earlier row.
                ITR6.Schedule80IAC = new Schedule80IACJSon();
                var loopTo2 = checked(sprSch80IAC_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= loopTo2)
                {
                    if (Information.IsDate(sprSch80IAC_Sheet1.Cells[i, 0].Text))
                        ITR6.Schedule80IAC.DateIncrpStrup = Strings.Format(Conversions.ToDate(sprSch80IAC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    ITR6.Schedule80IAC.NatureOfBusiness = sprSch80IAC_Sheet1.Cells[i, 1].Text;
                    ITR6.Schedule80IAC.InterMnstBoardCertNum = sprSch80IAC_Sheet1.Cells[i, 2].Text;
                    ITR6.Schedule80IAC.FstAYDeduction = sprSch80IAC_Sheet1.Cells[i, 3].Text;
                    ITR6.Schedule80IAC.AmtDedCurAY = checked((long)Math.Round(Conversion.Val(sprSch80IAC_Sheet1.Cells[i, 4].Text)));
                    i = checked(i + 1);
                }
            }

            // 80LA has eight columns; the registration date is in column 4 rather than column 0.
            if (sprsch80LA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80LA = new Schedule80LAJson();
                ITR6.Schedule80LA.Schedule80LADtls = new List<Schedule80LAJson.Schedule80LADtlsJSon>();
                var loopTo3 = checked(sprsch80LA_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= loopTo3)
                {
                    var schedule80LADtlsJSon = new Schedule80LAJson.Schedule80LADtlsJSon();
                    schedule80LADtlsJSon.SubSecDedClmd = sprsch80LA_Sheet1.Cells[i, 0].Text;
                    // Columns 1 and 2 are read through Value rather than Text, so the cell's
                    // stored value is used instead of its display text. The import writes these
                    // two columns back through Value as well.
                    schedule80LADtlsJSon.EntityType = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 1].Value);
                    schedule80LADtlsJSon.IncmTypeUnt = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 2].Value);
                    schedule80LADtlsJSon.RegGNTAuth = sprsch80LA_Sheet1.Cells[i, 3].Text;
                    if (Information.IsDate(sprsch80LA_Sheet1.Cells[i, 4].Text))
                        schedule80LADtlsJSon.RegDate = Strings.Format(Conversions.ToDate(sprsch80LA_Sheet1.Cells[i, 4].Text), "yyyy-MM-dd");
                    schedule80LADtlsJSon.RegNumber = sprsch80LA_Sheet1.Cells[i, 5].Text;
                    schedule80LADtlsJSon.FstAYDeduction = sprsch80LA_Sheet1.Cells[i, 6].Text;
                    schedule80LADtlsJSon.AmtDedCurAY = checked((long)Math.Round(Conversion.Val(sprsch80LA_Sheet1.Cells[i, 7].Text)));
                    ITR6.Schedule80LA.Schedule80LADtls.Add(schedule80LADtlsJSon);
                    i = checked(i + 1);
                }

                // As with the donation schedules, the 80LA total comes from its text box and not
                // from the rows.
                ITR6.Schedule80LA.Total = checked((long)Math.Round(Conversion.Val(txtsch80LATotal.Text)));
            }
        }

        /// <summary>
        /// Fills the grids and total boxes from ITR6. A null schedule leaves its grid untouched.
        /// Existing rows are not cleared first, so rows beyond the number imported keep whatever
        /// they held before.
        /// </summary>
        private void ImportSchedule80GGC_80IAC_80LA(ref ITR6JSon ITR6)
        {
            // SpreadIndx is only an alias used to grow a grid's row count.
            SheetView SpreadIndx;
            if (!Information.IsNothing(ITR6.Schedule80GGB))
            {
                i = 0;
                if (!Information.IsNothing(ITR6.Schedule80GGB.Schedule80GGBDetails))
                {
                    foreach (var item in ITR6.Schedule80GGB.Schedule80GGBDetails)
                    {
                        // The grid gains a row whenever i reaches RowCount - 1, so one empty row
                        // always stays below the imported data. For example, with RowCount 5 the
                        // item at i = 4 raises RowCount to 6 before row 4 is written.
                        if (i >= checked(spr80GGB_Sheet1.RowCount - 1))
                        {
                            SpreadIndx = spr80GGB_Sheet1;
                            SpreadIndx.RowCount = checked(SpreadIndx.RowCount + 1);
                        }

                        if (Information.IsDate(item.DonationDate))
                            spr80GGB_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(item.DonationDate), "dd/MM/yyyy");
                        // Each long amount is passed through Conversion.Val and written back as
                        // plain digits, with no thousands separators, so Generate can read it
                        // again with Val.
                        spr80GGB_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(item.DonationAmtCash));
                        spr80GGB_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(item.DonationAmtOtherMode));
                        spr80GGB_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(item.DonationAmt));
                        spr80GGB_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(item.EligibleDonationAmt));
                        spr80GGB_Sheet1.Cells[i, 5].Text = item.TransactionRefNum;
                        spr80GGB_Sheet1.Cells[i, 6].Text = item.IFSCCode;
                        spr80GGB_Sheet1.Cells[i, 7].Text = item.PoliticalPartyName;
                        spr80GGB_Sheet1.Cells[i, 8].Text = item.PoliticalPartyPAN;
                        i = checked(i + 1);
                    }
                }

                // The totals are written even when the detail list is null, because only the rows
                // depend on that check.
                txt80GGBCash.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGB.TotalDonationAmtCash80GGB));
                txt80GGBOther.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGB.TotalDonationAmtOtherMode80GGB));
                txt80GGBTotal.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGB.TotalDonationsUs80GGB));
                txt80GGBeligibleamt.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGB.TotalEligibleDonationAmt80GGB));
            }

            // The change handler runs with null sender and arguments whether or not a schedule was
            // imported, so it must accept nulls.
            spr80GGB_Change(null, null);
            if (!Information.IsNothing(ITR6.Schedule80GGC))
            {
                i = 0;
                if (!Information.IsNothing(ITR6.Schedule80GGC.Schedule80GGCDetails))
                {
                    foreach (var item in ITR6.Schedule80GGC.Schedule80GGCDetails)
                    {
                        if (i >= checked(spr80GGC_Sheet1.RowCount - 1))
                        {
                            SpreadIndx = spr80GGC_Sheet1;
                            SpreadIndx.RowCount = checked(SpreadIndx.RowCount + 1);
                        }

                        if (Information.IsDate(item.DonationDate))
                            spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(item.DonationDate), "dd/MM/yyyy");
                        spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(item.DonationAmtCash));
                        spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(item.DonationAmtOtherMode));
                        spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(item.DonationAmt));
                        spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(item.EligibleDonationAmt));
                        spr80GGC_Sheet1.Cells[i, 5].Text = item.TransactionRefNum;
                        spr80GGC_Sheet1.Cells[i, 6].Text = item.IFSCCode;
                        spr80GGC_Sheet1.Cells[i, 7].Text = item.PoliticalPartyName;
                        spr80GGC_Sheet1.Cells[i, 8].Text = item.PoliticalPartyPAN;
                        i = checked(i + 1);
                    }
                }

                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationAmtCash80GGC));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationAmtOtherMode80GGC));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationsUs80GGC));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalEligibleDonationAmt80GGC));
            }

            spr80GGC_Change(null, null);
            // Only row 0 is filled for 80IAC, matching the single object that Generate keeps.
            if (!Information.IsNothing(ITR6.Schedule80IAC))
            {
                i = 0;
                // With i = 0, this grows the grid only when RowCount is 1 or less; for example,
                // RowCount 1 becomes 2 so a spare row stays below row 0.
                if (i >= checked(sprSch80IAC_Sheet1.RowCount - 1))
                {
                    SpreadIndx = sprSch80IAC_Sheet1;
                    SpreadIndx.RowCount = checked(SpreadIndx.RowCount + 1);
                }

                if (Information.IsDate(ITR6.Schedule80IAC.DateIncrpStrup))
                    sprSch80IAC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(ITR6.Schedule80IAC.DateIncrpStrup), "dd/MM/yyyy");
                sprSch80IAC_Sheet1.Cells[i, 1].Text = ITR6.Schedule80IAC.NatureOfBusiness;
                sprSch80IAC_Sheet1.Cells[i, 2].Text = ITR6.Schedule80IAC.InterMnstBoardCertNum;
                sprSch80IAC_Sheet1.Cells[i, 3].Text = ITR6.Schedule80IAC.FstAYDeduction;
                // The amount is written as plain digits in the same way as the donation amounts.
                sprSch80IAC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80IAC.AmtDedCurAY));
                i = checked(i + 1);
            }

            // The 80LA rows follow the same grow-then-write pattern as the donation grids.
            if (!Information.IsNothing(ITR6.Schedule80LA))
            {
                i = 0;
                if (!Information.IsNothing(ITR6.Schedule80LA.Schedule80LADtls))
                {
                    foreach (var item in ITR6.Schedule80LA.Schedule80LADtls)
                    {
                        if (i >= checked(sprsch80LA_Sheet1.RowCount - 1))
                        {
                            SpreadIndx = sprsch80LA_Sheet1;
                            SpreadIndx.RowCount = checked(SpreadIndx.RowCount + 1);
                        }

                        sprsch80LA_Sheet1.Cells[i, 0].Text = item.SubSecDedClmd;
                        // Entity type and income type are set through Value to match how Generate
                        // reads them.
                        sprsch80LA_Sheet1.Cells[i, 1].Value = item.EntityType;
                        sprsch80LA_Sheet1.Cells[i, 2].Value = item.IncmTypeUnt;
                        sprsch80LA_Sheet1.Cells[i, 3].Text = item.RegGNTAuth;
                        // An invalid or missing registration date leaves column 4 with its earlier
                        // content.
                        if (Information.IsDate(item.RegDate))
                            sprsch80LA_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(item.RegDate), "dd/MM/yyyy");
                        sprsch80LA_Sheet1.Cells[i, 5].Text = item.RegNumber;
                        sprsch80LA_Sheet1.Cells[i, 6].Text = item.FstAYDeduction;
                        sprsch80LA_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(item.AmtDedCurAY));
                        i = checked(i + 1);
                    }
                }

                // The total box is set from the schedule regardless of whether any detail rows
                // were present.
                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80LA.Total));
            }

            // The 80LA handler runs unconditionally with nulls, like the 80GGB and 80GGC handlers;
            // no handler is called for the 80IAC grid in this method.
            sprsch80LA_Change(null, null);
        }
    }
}
