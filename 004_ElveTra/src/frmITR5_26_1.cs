/*
 * Copies the donation schedules entered on the form into the ITR5 return object: the four 80G
 * grids A to D, the 80GGA grid and the 80RA grid. GenerateSchedule80G_80GGA_80RA reads each grid
 * row by row into new detail objects, then takes each section's totals from the form's text boxes
 * rather than adding up the rows. A schedule or subsection is created only when its grid has at
 * least one non-empty row, so an empty grid leaves that part of ITR5 as it was. Numeric cells go
 * through Conversion.Val and Math.Round, so a cell with no leading digits becomes 0.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Writes into the caller's ITR5 through the ref parameter and returns nothing. It only
        /// reads the grids and text boxes and computes no sums, so the totals in the result match
        /// the rows only if the form has already updated those text boxes before the call.
        /// </summary>
        private void GenerateSchedule80G_80GGA_80RA(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            // i is the row index for all six loops, and each loop resets it to 0.
            int i;
            // The non-short-circuit | reads all four counts. Schedule80G is built when any one of
            // grids A to D has data. For example, if only grid C is filled, the result is a
            // Schedule80G holding just Don100PercentApprReqd plus the overall totals.
            if (spr80GA_Sheet1.NonEmptyRowCount > 0 | spr80GB_Sheet1.NonEmptyRowCount > 0 | spr80GC_Sheet1.NonEmptyRowCount > 0 | spr80GD_Sheet1.NonEmptyRowCount > 0)
            {
                // A new object replaces any Schedule80G already on ITR5, so subsections left from
                // an earlier call are not kept when their grid is now empty.
                ITR5.Schedule80G = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GJson();

                if (spr80GA_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR5.Schedule80G.Don100Percent = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GJson.Don100PercentJson();
                    // The list is created before the loop so each row has somewhere to be added.
                    // With a positive row count, it ends with exactly NonEmptyRowCount entries in
                    // grid order.
                    ITR5.Schedule80G.Don100Percent.DoneeDetail = new List<BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson>();
                    // The loop reads rows 0 to NonEmptyRowCount - 1 from the top. A count of 3
                    // reads rows 0, 1 and 2. Rows are taken by position; their contents are not
                    // checked.
                    var loopTo = spr80GA_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo; i++)
                    {
                        var DoneeDetail = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson() { };
                        // Grid A columns are 0 name, 1 address, 2 city, 3 state, 4 PIN, 5 PAN, 6
                        // cash, 7 other mode, 8 total, 9 eligible, 10 reference and 11 IFSC. Text
                        // fields use the cell's displayed Text, and numeric fields use its Value.
                        DoneeDetail.DoneeName = spr80GA_Sheet1.Cells[i, 0].Text;
                        DoneeDetail.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
                        DoneeDetail.AddressDetail = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.AddressDetail80GJson();
                        // In grid A both address and city are trimmed of surrounding spaces. Grid
                        // B trims only the city, and grids C and D trim neither.
                        DoneeDetail.AddressDetail.AddrDetail = Strings.Trim(spr80GA_Sheet1.Cells[i, 1].Text);
                        DoneeDetail.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GA_Sheet1.Cells[i, 2].Text);
                        // The state as shown in column 3 is passed to TPITRMod1.EncodeState, and
                        // the result is stored as StateCode.
                        DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);
                        // Conversion.Val reads the leading number and ignores anything after it,
                        // returning 0 when there are no leading digits. Math.Round then rounds
                        // half to even before the cast to long. So 560001 stays 560001, 2.5
                        // becomes 2 and 3.5 becomes 4.
                        DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 4].Value));
                        DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 6].Value));
                        DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value));
                        DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 8].Value));
                        DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 9].Value));
                        DoneeDetail.TransactionRefNum = spr80GA_Sheet1.Cells[i, 10].Text;
                        DoneeDetail.IFSCCode = spr80GA_Sheet1.Cells[i, 11].Text;
                        // Each row object is added only after all its fields are set, giving one
                        // list entry per grid row.
                        ITR5.Schedule80G.Don100Percent.DoneeDetail.Add(DoneeDetail);
                    }
                    // Section totals are copied from the text boxes, not summed from the rows
                    // above. If a row changes without the boxes being refreshed, the totals and
                    // details will disagree.
                    ITR5.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(txtCashDonationA.Text));
                    ITR5.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationA.Text));
                    ITR5.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationA.Text));
                    ITR5.Schedule80G.Don100Percent.TotElgDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
                }

                // Grid B uses the same column layout as grid A and fills Don50PercentNoApprReqd
                // the same way.
                if (spr80GB_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR5.Schedule80G.Don50PercentNoApprReqd = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GJson.Don50PercentNoApprReqdJson();
                    ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail = new List<BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson>();
                    var loopTo1 = spr80GB_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo1; i++)
                    {
                        var DoneeDetail = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson() { };
                        DoneeDetail.DoneeName = spr80GB_Sheet1.Cells[i, 0].Text;
                        DoneeDetail.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
                        DoneeDetail.AddressDetail = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.AddressDetail80GJson();
                        // Unlike grid A, the address here goes in exactly as entered, and only the
                        // city below is trimmed.
                        DoneeDetail.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
                        DoneeDetail.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GB_Sheet1.Cells[i, 2].Text);
                        DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);
                        DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 4].Value));
                        DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 6].Value));
                        DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 7].Value));
                        DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 8].Value));
                        DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 9].Value));
                        DoneeDetail.TransactionRefNum = spr80GB_Sheet1.Cells[i, 10].Text;
                        DoneeDetail.IFSCCode = spr80GB_Sheet1.Cells[i, 11].Text;
                        ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail.Add(DoneeDetail);
                    }
                    ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationB.Text));
                    ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationB.Text));
                    ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationB.Text));
                    ITR5.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
                }

                // Grid C has the same columns as A and B, but neither the address nor the city is
                // trimmed.
                if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR5.Schedule80G.Don100PercentApprReqd = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GJson.Don100PercentApprReqdJson();
                    ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail = new List<BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson>();
                    var loopTo2 = spr80GC_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo2; i++)
                    {
                        var DoneeDetail = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson() { };
                        DoneeDetail.DoneeName = spr80GC_Sheet1.Cells[i, 0].Text;
                        DoneeDetail.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
                        DoneeDetail.AddressDetail = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.AddressDetail80GJson();
                        DoneeDetail.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
                        DoneeDetail.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
                        DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);
                        DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 4].Value));
                        DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 6].Value));
                        DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 7].Value));
                        DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 8].Value));
                        DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 9].Value));
                        DoneeDetail.TransactionRefNum = spr80GC_Sheet1.Cells[i, 10].Text;
                        DoneeDetail.IFSCCode = spr80GC_Sheet1.Cells[i, 11].Text;
                        ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail.Add(DoneeDetail);
                    }
                    ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationC.Text));
                    ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationC.Text));
                    ITR5.Schedule80G.Don100PercentApprReqd.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationC.Text));
                    ITR5.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
                }

                // Grid D fills Don50PercentApprReqd and has one more column than grids A to C.
                if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR5.Schedule80G.Don50PercentApprReqd = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GJson.Don50PercentApprReqdJson();
                    ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail = new List<BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson>();
                    var loopTo3 = spr80GD_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo3; i++)
                    {
                        var DoneeDetail = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson() { };
                        DoneeDetail.DoneeName = spr80GD_Sheet1.Cells[i, 0].Text;
                        DoneeDetail.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
                        // Grid D's extra column 6 holds ArnNbr and shifts every later column right
                        // by one: cash 7, other mode 8, total 9, eligible 10, reference 11, IFSC
                        // 12. Any change to the column layout must keep these indexes in step.
                        DoneeDetail.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
                        DoneeDetail.AddressDetail = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.AddressDetail80GJson();
                        DoneeDetail.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
                        DoneeDetail.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
                        DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);
                        DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 4].Value));
                        DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 7].Value));
                        DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 8].Value));
                        DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 9].Value));
                        DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 10].Value));
                        DoneeDetail.TransactionRefNum = spr80GD_Sheet1.Cells[i, 11].Text;
                        DoneeDetail.IFSCCode = spr80GD_Sheet1.Cells[i, 12].Text;
                        ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail.Add(DoneeDetail);
                    }
                    ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationd.Text));
                    ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationD.Text));
                    ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationD.Text));
                    ITR5.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
                }

                // The four overall 80G totals are set whenever Schedule80G exists, even if some
                // subsections were skipped. Like the section totals, they come from text boxes.
                ITR5.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
                ITR5.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
                ITR5.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalDonations.Text));
                ITR5.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalElgDonation.Text));
            }

            // Schedule80GGA does not depend on the 80G grids; it is built only when its own grid
            // has rows.
            if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80GGA = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GGAJson();
                ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson>();
                var loopTo4 = spr80GGA_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo4; i++)
                {
                    var DoneeDetail = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson() { };
                    // The 80GGA grid has its own order: 0 clause, 1 name, 2 address, 3 city, 4
                    // state, 5 PIN, 6 PAN, 7 cash, 8 other mode, 9 total, 10 eligible. The clause
                    // comes from the cell's Value through Conversions.ToString rather than from
                    // its displayed Text.
                    DoneeDetail.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[i, 0].Value);
                    DoneeDetail.NameOfDonee = spr80GGA_Sheet1.Cells[i, 1].Text;
                    DoneeDetail.AddressDetail = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.AddressDetail80GJson();
                    DoneeDetail.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[i, 2].Text;
                    DoneeDetail.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[i, 3].Text;
                    DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[i, 4].Text);
                    DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 5].Value));
                    DoneeDetail.DoneePAN = spr80GGA_Sheet1.Cells[i, 6].Text;
                    DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
                    DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
                    DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
                    // The eligible amount is stored as EligibleDonationAmt here, not
                    // DonationElgAmt as in the 80G rows.
                    DoneeDetail.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
                    ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(DoneeDetail);
                }
                ITR5.Schedule80GGA.TotalDonationAmtCash80GGA = (long)Math.Round(Conversion.Val(txt80GGACash.Text));
                ITR5.Schedule80GGA.TotalDonationAmtOtherMode80GGA = (long)Math.Round(Conversion.Val(txt80GGAOthMode.Text));
                ITR5.Schedule80GGA.TotalDonationsUs80GGA = (long)Math.Round(Conversion.Val(txt80GGADonation.Text));
                ITR5.Schedule80GGA.TotalEligibleDonationAmt80GGA = (long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));
            }

            // Schedule80RA follows the same pattern, using grid A's first ten columns (0 to 9) and
            // no reference or IFSC columns.
            if (spr80RA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.Schedule80RA = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80RAJson();
                ITR5.Schedule80RA.DonationDtlsRsrchAssctn = new List<BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80RAJson.DonationDtlsRsrchAssctnJson>();
                var loopTo5 = spr80RA_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo5; i++)
                {
                    var DoneeDetail = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.Schedule80RAJson.DonationDtlsRsrchAssctnJson() { };
                    DoneeDetail.NameOfDonee = spr80RA_Sheet1.Cells[i, 0].Text;
                    // Each row gets its own address object, and the same AddressDetail80GJson type
                    // serves 80G, 80GGA and 80RA rows.
                    DoneeDetail.AddressDetail = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.AddressDetail80GJson();
                    DoneeDetail.AddressDetail.AddrDetail = spr80RA_Sheet1.Cells[i, 1].Text;
                    DoneeDetail.AddressDetail.CityOrTownOrDistrict = spr80RA_Sheet1.Cells[i, 2].Text;
                    DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80RA_Sheet1.Cells[i, 3].Text);
                    DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 4].Value));
                    DoneeDetail.DoneePAN = spr80RA_Sheet1.Cells[i, 5].Text;
                    // The 80RA row amounts are stored as text of the unrounded Val result, so a
                    // cell holding 1500 is written as "1500". Unlike the row amounts, the 80RA
                    // totals below are rounded to long.
                    DoneeDetail.DonationAmtCash = Conversions.ToString(Conversion.Val(spr80RA_Sheet1.Cells[i, 6].Value));
                    DoneeDetail.DonationAmtOtherMode = Conversions.ToString(Conversion.Val(spr80RA_Sheet1.Cells[i, 7].Value));
                    DoneeDetail.DonationAmt = Conversions.ToString(Conversion.Val(spr80RA_Sheet1.Cells[i, 8].Value));
                    DoneeDetail.EligibleDonationAmt = Conversions.ToString(Conversion.Val(spr80RA_Sheet1.Cells[i, 9].Value));
                    ITR5.Schedule80RA.DonationDtlsRsrchAssctn.Add(DoneeDetail);
                }
                // The 80RA totals come from the 80RA text boxes and are rounded half to even
                // before the cast, the same as the totals of the other schedules.
                ITR5.Schedule80RA.TotalDonationAmtCash80RA = (long)Math.Round(Conversion.Val(txt80RACash.Text));
                ITR5.Schedule80RA.TotalDonationAmtOtherMode80RA = (long)Math.Round(Conversion.Val(txt80RAOthMode.Text));
                ITR5.Schedule80RA.TotalDonationsUs80RA = (long)Math.Round(Conversion.Val(txt80RADonation.Text));
                ITR5.Schedule80RA.TotalEligibleDonationAmt80RA = (long)Math.Round(Conversion.Val(txt80RAEligibleDon.Text));
            }
        }
    }
}
