/*
 * Copies donation and deduction schedules from the form's FarPoint grids and text boxes into the
 * ITR6 object. GenerateSchedule80G_80RA fills Schedule80G with its four donee categories, then
 * Schedule80GGA and Schedule80RA. GenerateSchedule80GGC_80IAC_80LA fills Schedule80GGC,
 * Schedule80IAC and Schedule80LA. Every section follows one path: a grid with no non-empty rows
 * leaves its section untouched; otherwise the section is created, rows are read from fixed column
 * positions, and totals are copied from text boxes rather than summed from the rows. Each number
 * goes through Conversion.Val, Math.Round and a checked cast, so an out-of-range value throws
 * OverflowException and the later sections are never reached.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {
        /// <summary>
        /// ITR6 is filled in place and is never replaced. Schedule80G is created anew on every
        /// call, even when all four grids are empty, so its four grand totals are always written
        /// while each category stays unset unless its grid has rows. Schedule80GGA and Schedule80RA
        /// are assigned only when their grids have rows; with empty grids they keep whatever ITR6
        /// already held.
        /// </summary>
        private void GenerateSchedule80G_80RA(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            ITR6.Schedule80G = new Schedule80GJSon();

            // With zero non-empty rows Don100Percent is never created, so its list and its four
            // category totals are skipped, not written as zeros.
            if (spr80GA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80G.Don100Percent = new Don100PercentJSon();
                {
                    ITR6.Schedule80G.Don100Percent.DoneeDetail = new List<DoneeDetailJSon>();

                    // Rows 0 through NonEmptyRowCount - 1 are read in order. A count of 3 reads
                    // rows 0, 1 and 2. The count is already known to be positive, so the checked
                    // subtraction cannot go below zero.
                    var loopTo = checked(spr80GA_Sheet1.NonEmptyRowCount - 1);
                    for (int s = 0; s <= loopTo; s++)
                    {
                        DoneeDetailJSon item11 = new DoneeDetailJSon();
                        // The grid layout is: 0 name, 1 address, 2 city, 3 state, 4 PIN, 5 PAN,
                        // then the amounts at 6 cash, 7 other mode, 8 total and 9 eligible. Text
                        // fields take the cell's displayed Text as is, with no trimming or
                        // validation.
                        item11.DoneeName = spr80GA_Sheet1.Cells[s, 0].Text;
                        item11.DoneePAN = spr80GA_Sheet1.Cells[s, 5].Text;
                        item11.AddressDetail = new AddressDetailJSon();
                        item11.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[s, 1].Text;
                        item11.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[s, 2].Text;
                        // The state column's displayed text is passed to TPITRMod1.EncodeState,
                        // and whatever that returns is stored as the state code.
                        item11.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[s, 3].Text);
                        // Conversion.Val reads only the leading numeric part of the text and
                        // yields 0 for a blank cell, so "12ab" gives 12. Math.Round then applies
                        // banker's rounding: 2.5 becomes 2 and 3.5 becomes 4. The checked cast to
                        // long follows the rounding.
                        item11.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[s, 4].Text)));
                        // Amounts are read from the cell Value, not its Text. Val stops at the
                        // first character it cannot read, so a displayed "1,000" would parse as 1.
                        // Reading Value keeps the parsed number independent of how the cell shows
                        // it.
                        item11.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[s, 6].Value))));
                        item11.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[s, 7].Value))));
                        item11.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[s, 8].Value))));
                        item11.DonationElgAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[s, 9].Value))));

                        ITR6.Schedule80G.Don100Percent.DoneeDetail.Add(item11);
                    }
                    // Category totals come from the form's text boxes, not from the rows added
                    // above. Nothing here checks that the row amounts add up to these figures.
                    ITR6.Schedule80G.Don100Percent.TotDon100PercentCash = checked((long)Math.Round(Conversion.Val(txtCashDonationA.Text)));
                    ITR6.Schedule80G.Don100Percent.TotDon100PercentOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationA.Text)));
                    ITR6.Schedule80G.Don100Percent.TotDon100Percent = checked((long)Math.Round(Conversion.Val(txtAmtDonationA.Text)));
                    ITR6.Schedule80G.Don100Percent.TotElgDon100Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text)));
                }
            }

            // Category B uses category A's column layout column for column. It builds
            // Doneedetail1JSon rows into Don50PercentNoApprReqd.
            if (spr80GB_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80G.Don50PercentNoApprReqd = new Don50PercentNoApprReqdJSon();
                {
                    ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail = new List<Doneedetail1JSon>();

                    var loopTo = checked(spr80GB_Sheet1.NonEmptyRowCount - 1);
                    for (int s = 0; s <= loopTo; s++)
                    {
                        Doneedetail1JSon item11 = new Doneedetail1JSon();
                        item11.DoneeName = spr80GB_Sheet1.Cells[s, 0].Text;
                        item11.DoneePAN = spr80GB_Sheet1.Cells[s, 5].Text;
                        item11.AddressDetail = new Addressdetail1JSon();
                        item11.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[s, 1].Text;
                        item11.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[s, 2].Text;
                        item11.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[s, 3].Text);
                        item11.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[s, 4].Text)));
                        item11.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[s, 6].Value))));
                        item11.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[s, 7].Value))));
                        item11.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[s, 8].Value))));
                        item11.DonationElgAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[s, 9].Value))));

                        ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail.Add(item11);
                    }
                    ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationB.Text)));
                    ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationB.Text)));
                    ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationB.Text)));
                    ITR6.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text)));
                }
            }

            // Category C repeats the same ten-column layout, into Don100PercentApprReqd. Its total
            // fields share the TotDon100Percent and TotElgDon100Percent names with category A but
            // are set on a separate object.
            if (spr80GC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80G.Don100PercentApprReqd = new Don100PercentApprReqdJSon();
                {
                    ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail = new List<Doneedetail2JSon>();

                    var loopTo = checked(spr80GC_Sheet1.NonEmptyRowCount - 1);
                    for (int s = 0; s <= loopTo; s++)
                    {
                        Doneedetail2JSon item11 = new Doneedetail2JSon();
                        item11.DoneeName = spr80GC_Sheet1.Cells[s, 0].Text;
                        item11.DoneePAN = spr80GC_Sheet1.Cells[s, 5].Text;
                        item11.AddressDetail = new Addressdetail2JSon();
                        item11.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[s, 1].Text;
                        item11.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[s, 2].Text;
                        item11.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[s, 3].Text);
                        item11.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[s, 4].Text)));
                        item11.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[s, 6].Value))));
                        item11.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[s, 7].Value))));
                        item11.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[s, 8].Value))));
                        item11.DonationElgAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[s, 9].Value))));

                        ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail.Add(item11);
                    }
                    ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationC.Text)));
                    ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationC.Text)));
                    ITR6.Schedule80G.Don100PercentApprReqd.TotDon100Percent = checked((long)Math.Round(Conversion.Val(txtAmtDonationC.Text)));
                    ITR6.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text)));
                }
            }

            // Category D is the only 80G grid with eleven columns, so its amount columns differ
            // from categories A to C.
            if (spr80GD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80G.Don50PercentApprReqd = new Don50PercentApprReqdJSon();
                {
                    ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail = new List<Doneedetail3JSon>();

                    var loopTo = checked(spr80GD_Sheet1.NonEmptyRowCount - 1);
                    for (int s = 0; s <= loopTo; s++)
                    {
                        Doneedetail3JSon item11 = new Doneedetail3JSon();
                        item11.DoneeName = spr80GD_Sheet1.Cells[s, 0].Text;
                        item11.DoneePAN = spr80GD_Sheet1.Cells[s, 5].Text;
                        // Column 6 holds ArnNbr in this grid only. That pushes the four amount
                        // columns one place right, to 7 through 10. A layout change here means
                        // moving both ranges together.
                        item11.ArnNbr = spr80GD_Sheet1.Cells[s, 6].Text;
                        item11.AddressDetail = new Addressdetail3JSon();
                        item11.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[s, 1].Text;
                        item11.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[s, 2].Text;
                        item11.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[s, 3].Text);
                        item11.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[s, 4].Text)));
                        item11.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[s, 7].Value))));
                        item11.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[s, 8].Value))));
                        item11.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[s, 9].Value))));
                        item11.DonationElgAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[s, 10].Value))));

                        ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail.Add(item11);
                    }
                    ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationd.Text)));
                    ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationD.Text)));
                    ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationD.Text)));
                    ITR6.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text)));
                }
            }

            // The four overall 80G totals are written even when every category grid was empty.
            // They then carry whatever the total text boxes hold, with a blank box giving 0
            // through Val.
            ITR6.Schedule80G.TotalDonationsUs80GCash = checked((long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text)));
            ITR6.Schedule80G.TotalDonationsUs80GOtherMode = checked((long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text)));
            ITR6.Schedule80G.TotalDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalDonations.Text)));
            ITR6.Schedule80G.TotalEligibleDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalElgDonation.Text)));

            // Schedule80GGA rows begin with the clause in column 0. That shifts name, address,
            // city, state and PIN one column right compared with the 80G grids, and PAN sits after
            // PIN at column 6.
            if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80GGA = new Schedule80GGAJSon();
                {
                    ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<DonationDtlsSciRsrchRuralDevJSon>();

                    var loopTo = checked(spr80GGA_Sheet1.NonEmptyRowCount - 1);
                    for (int s = 0; s <= loopTo; s++)
                    {
                        DonationDtlsSciRsrchRuralDevJSon item11 = new DonationDtlsSciRsrchRuralDevJSon();
                        // The clause comes from the cell's stored Value converted to a string, not
                        // its displayed Text. When the two differ, the stored value is what goes
                        // into the output.
                        item11.RelevantClauseUndrDedClaimed = Conversions.ToString(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[s, 0].Value));
                        item11.NameOfDonee = spr80GGA_Sheet1.Cells[s, 1].Text;
                        item11.AddressDetail = new Addressdetail4JSon();
                        item11.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[s, 2].Text;
                        item11.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[s, 3].Text;
                        item11.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[s, 4].Text);
                        // The PIN is cast to int here rather than long. A value above int.MaxValue
                        // therefore throws OverflowException in this grid, although the same
                        // number passes in the 80G and 80RA grids.
                        item11.AddressDetail.PinCode = checked((int)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[s, 5].Text)));
                        item11.DoneePAN = spr80GGA_Sheet1.Cells[s, 6].Text;
                        item11.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[s, 7].Value))));
                        item11.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[s, 8].Value))));
                        item11.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[s, 9].Value))));
                        item11.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[s, 10].Value))));

                        ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(item11);
                    }
                    ITR6.Schedule80GGA.TotalDonationAmtCash80GGA = checked((long)Math.Round(Conversion.Val(txt80GGACash.Text)));
                    ITR6.Schedule80GGA.TotalDonationAmtOtherMode80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAOthMode.Text)));
                    ITR6.Schedule80GGA.TotalDonationsUs80GGA = checked((long)Math.Round(Conversion.Val(txt80GGADonation.Text)));
                    ITR6.Schedule80GGA.TotalEligibleDonationAmt80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text)));
                }
            }

            // Schedule80RA reads ten columns: name, address, city, state, PIN and PAN at 0 to 5,
            // then cash, other mode, total and eligible amounts at 6 to 9.
            if (spr80RA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80RA = new Schedule80RAJSon();
                {
                    ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev = new List<Donationdtlsscirsrchruraldev1JSon>();

                    var loopTo = checked(spr80RA_Sheet1.NonEmptyRowCount - 1);
                    for (int s = 0; s <= loopTo; s++)
                    {
                        Donationdtlsscirsrchruraldev1JSon item11 = new Donationdtlsscirsrchruraldev1JSon();
                        item11.NameOfDonee = spr80RA_Sheet1.Cells[s, 0].Text;
                        item11.AddressDetail = new Addressdetail5JSon();
                        item11.AddressDetail.AddrDetail = spr80RA_Sheet1.Cells[s, 1].Text;
                        item11.AddressDetail.CityOrTownOrDistrict = spr80RA_Sheet1.Cells[s, 2].Text;
                        item11.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80RA_Sheet1.Cells[s, 3].Text);
                        item11.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[s, 4].Text)));
                        item11.DoneePAN = spr80RA_Sheet1.Cells[s, 5].Text;
                        item11.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[s, 6].Value))));
                        item11.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[s, 7].Value))));
                        item11.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[s, 8].Value))));
                        item11.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[s, 9].Value))));

                        ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev.Add(item11);
                    }
                    ITR6.Schedule80RA.TotalDonationAmtCash80GGA = checked((long)Math.Round(Conversion.Val(txt80GGACash.Text)));
                    ITR6.Schedule80RA.TotalDonationAmtOtherMode80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAOthMode.Text)));
                    ITR6.Schedule80RA.TotalDonationsUs80GGA = checked((long)Math.Round(Conversion.Val(txt80GGADonation.Text)));
                    ITR6.Schedule80RA.TotalEligibleDonationAmt80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text)));
                }
            }
        }


        /// <summary>
        /// Fills three independent schedules, each only when its own grid reports rows. Empty grids
        /// leave the matching ITR6 property as it was. Dates are written as yyyy-MM-dd whatever
        /// form the user typed, and only when the text parses as a date.
        /// </summary>
        private void GenerateSchedule80GGC_80IAC_80LA(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80GGC = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80GGCJSon();
                ITR6.Schedule80GGC.Schedule80GGCDetails = new List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon>();

                var loopTo = checked(spr80GGC_Sheet1.NonEmptyRowCount - 1);
                // i is not declared in this method, so it is a member of the form. All three loops
                // share it, and it keeps its last value after the method returns.
                for (i = 0; i <= loopTo; i = checked(i + 1))
                {
                    BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon item2 = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon();
                    // DonationDate is set only when Information.IsDate accepts the cell text. An
                    // unparseable or blank date leaves the field unset on the new item instead of
                    // raising an error.
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text))
                    {
                        item2.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }

                    // Unlike the 80G grids, 80GGC amounts are parsed from the displayed Text. Val
                    // therefore reads only up to the first character it cannot parse, such as a
                    // thousands separator.
                    item2.DonationAmtCash = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text)));
                    item2.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text)));
                    item2.DonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text)));
                    item2.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text)));
                    // The transaction reference and IFSC are copied as raw cell text, with no
                    // format check.
                    item2.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                    item2.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                    ITR6.Schedule80GGC.Schedule80GGCDetails.Add(item2);
                }
                ITR6.Schedule80GGC.TotalDonationAmtCash80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCCash.Text)));
                ITR6.Schedule80GGC.TotalDonationAmtOtherMode80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCOther.Text)));
                ITR6.Schedule80GGC.TotalDonationsUs80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCTotal.Text)));
                ITR6.Schedule80GGC.TotalEligibleDonationAmt80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCeligibleamt.Text)));
            }

            // Schedule80IAC holds one set of fields, not a list, so every row writes into the same
            // object and the last row read wins. With two rows, row 1's business nature,
            // certificate number, first year and amount replace row 0's.
            if (sprSch80IAC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80IAC = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80IACJSon();
                var loopTo = checked(sprSch80IAC_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo; i = checked(i + 1))
                {
                    // The date is assigned only when valid. A later row with an unparseable date
                    // therefore keeps an earlier row's date, which can pair one row's date with
                    // another row's other fields.
                    if (Information.IsDate(sprSch80IAC_Sheet1.Cells[i, 0].Text))
                    {
                        ITR6.Schedule80IAC.DateIncrpStrup = Strings.Format(Conversions.ToDate(sprSch80IAC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }

                    ITR6.Schedule80IAC.NatureOfBusiness = sprSch80IAC_Sheet1.Cells[i, 1].Text;
                    ITR6.Schedule80IAC.InterMnstBoardCertNum = sprSch80IAC_Sheet1.Cells[i, 2].Text;
                    ITR6.Schedule80IAC.FstAYDeduction = sprSch80IAC_Sheet1.Cells[i, 3].Text;
                    // The deduction amount comes from the displayed Text, so it is cut at the
                    // first character Val cannot read.
                    ITR6.Schedule80IAC.AmtDedCurAY = checked((long)Math.Round(Conversion.Val(sprSch80IAC_Sheet1.Cells[i, 4].Text)));
                }
            }

            // Unlike 80IAC, Schedule80LA keeps one list entry per grid row, so every row read is
            // kept.
            if (sprsch80LA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80LA = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80LAJson();
                ITR6.Schedule80LA.Schedule80LADtls = new List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon>();

                var loopTo = checked(sprsch80LA_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo; i = checked(i + 1))
                {
                    BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon item3 = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon();
                    item3.SubSecDedClmd = sprsch80LA_Sheet1.Cells[i, 0].Text;
                    // Entity type and income type come from the cell's stored Value converted to a
                    // string, while the other text fields in this row use the displayed Text.
                    item3.EntityType = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 1].Value);
                    item3.IncmTypeUnt = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 2].Value);
                    item3.RegGNTAuth = sprsch80LA_Sheet1.Cells[i, 3].Text;
                    // RegDate is left unset when the cell text is not a date, so the rest of the
                    // row is still added without it.
                    if (Information.IsDate(sprsch80LA_Sheet1.Cells[i, 4].Text))
                    {
                        item3.RegDate = Strings.Format(Conversions.ToDate(sprsch80LA_Sheet1.Cells[i, 4].Text), "yyyy-MM-dd");
                    }

                    item3.RegNumber = sprsch80LA_Sheet1.Cells[i, 5].Text;
                    item3.FstAYDeduction = sprsch80LA_Sheet1.Cells[i, 6].Text;
                    item3.AmtDedCurAY = checked((long)Math.Round(Conversion.Val(sprsch80LA_Sheet1.Cells[i, 7].Text)));
                    ITR6.Schedule80LA.Schedule80LADtls.Add(item3);
                }
                // The 80LA total is taken from txtsch80LATotal alone. The rows' AmtDedCurAY values
                // are not summed or compared with it here.
                ITR6.Schedule80LA.Total = checked((long)Math.Round(Conversion.Val(txtsch80LATotal.Text)));
            }
        }
    }
}
