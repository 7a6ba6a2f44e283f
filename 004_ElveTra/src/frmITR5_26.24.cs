/*
 * Copies the deduction schedules of a parsed ITR5 return into this form's spreadsheet grids and
 * text boxes. For every schedule that is present, it writes each donee or claim entry into the
 * next row of that schedule's grid, growing the grid as it goes, and then copies the schedule's
 * totals into text boxes. The 80G categories count rows in a local short. The other schedules
 * reuse the form member i as their row counter and reset it to zero before each schedule. An
 * absent schedule leaves its grid and text boxes as they were. The 80GGC and 80LA grids' Change
 * handlers are called at the end of the second method whether or not those schedules were present.
 */
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR5_26MainJson;

namespace ElveTra
{
    public partial class frmITR5_26
    {
        /// <summary>
        /// Fills the four 80G category grids (spr80GA to spr80GD), then the 80GGA and 80RA grids,
        /// from the return passed by reference. Each 80G category starts again at row 0 of its own
        /// grid, so entries from one category never land in another category's grid.
        /// </summary>
        private void ImportSchedule80G_80GGA_80RA(ref ITRJson.ITR5Json ITR5)
        {
            short row;
            // With no Schedule80G, none of the 80G grids or totals text boxes is touched, so
            // values from any earlier load stay on screen.
            if (ITR5.Schedule80G != null)
            {
                row = 0;
                if (ITR5.Schedule80G.Don100Percent != null)
                {
                    if (ITR5.Schedule80G.Don100Percent.DoneeDetail != null)
                    {
                        foreach (var DoneeDetail in ITR5.Schedule80G.Don100Percent.DoneeDetail)
                        {
                            // Grows the sheet by one row whenever the next write would land on its
                            // last row, so one blank row stays below the data. With RowCount 5,
                            // rows 0 to 3 are written as they are; at row 4 the count becomes 6,
                            // and at row 5 it becomes 7. With RowCount 0, row 0 satisfies 0 >= -1,
                            // the count becomes 1, and the write still lands on an existing row.
                            if (row >= spr80GA_Sheet1.RowCount - 1)
                            {
                                // Both locals point to the same sheet object, so raising
                                // ITR.RowCount adds a row to spr80GA_Sheet1 itself.
                                var bc = spr80GA_Sheet1;
                                var ITR = bc;
                                ITR.RowCount = ITR.RowCount + 1;
                            }

                            // Column layout for this category: name in 0, address parts in 1 to 4,
                            // PAN in 5, the four amounts in 6 to 9, then reference number and
                            // IFSC. Text cells take strings and amount cells take Value, so the
                            // amounts keep their numeric type.
                            spr80GA_Sheet1.Cells[row, 0].Text = DoneeDetail.DoneeName;
                            spr80GA_Sheet1.Cells[row, 5].Text = DoneeDetail.DoneePAN;
                            // AddressDetail is read with no null check, so every donee entry needs
                            // an address object or this line throws.
                            spr80GA_Sheet1.Cells[row, 1].Text = DoneeDetail.AddressDetail.AddrDetail;
                            spr80GA_Sheet1.Cells[row, 2].Text = DoneeDetail.AddressDetail.CityOrTownOrDistrict;
                            // The state code is passed through TPITRMod1.DecodeState before
                            // display. The 80GGA and 80RA grids below use TPITRMod1.EncodeState
                            // for their state codes.
                            spr80GA_Sheet1.Cells[row, 3].Text = TPITRMod1.DecodeState(DoneeDetail.AddressDetail.StateCode);
                            spr80GA_Sheet1.Cells[row, 4].Text = Conversions.ToString(DoneeDetail.AddressDetail.PinCode);
                            spr80GA_Sheet1.Cells[row, 6].Value = DoneeDetail.DonationAmtCash;
                            spr80GA_Sheet1.Cells[row, 7].Value = DoneeDetail.DonationAmtOtherMode;
                            spr80GA_Sheet1.Cells[row, 8].Value = DoneeDetail.DonationAmt;
                            spr80GA_Sheet1.Cells[row, 9].Value = DoneeDetail.DonationElgAmt;
                            spr80GA_Sheet1.Cells[row, 10].Text = DoneeDetail.TransactionRefNum;
                            spr80GA_Sheet1.Cells[row, 11].Text = DoneeDetail.IFSCCode;

                            row = (short)(row + 1);
                        }
                    }

                    // Category totals are copied even when DoneeDetail is null. They come from the
                    // schedule's stored totals, not from summing the grid rows.
                    txtCashDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100PercentCash);
                    txtOthDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                    txtAmtDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100Percent);
                    txtELgAmtDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotElgDon100Percent);
                }

                // The counter is reset so the second category starts at the top of spr80GB rather
                // than after the rows of the first category.
                if (ITR5.Schedule80G.Don50PercentNoApprReqd != null)
                {
                    row = 0;
                    if (ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail != null)
                    {
                        foreach (var DoneeDetail in ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail)
                        {
                            if (row >= spr80GB_Sheet1.RowCount - 1)
                            {
                                var bd = spr80GB_Sheet1;
                                var ITR = bd;
                                ITR.RowCount = ITR.RowCount + 1;
                            }

                            spr80GB_Sheet1.Cells[row, 0].Text = DoneeDetail.DoneeName;
                            spr80GB_Sheet1.Cells[row, 5].Text = DoneeDetail.DoneePAN;
                            spr80GB_Sheet1.Cells[row, 1].Text = DoneeDetail.AddressDetail.AddrDetail;
                            spr80GB_Sheet1.Cells[row, 2].Text = DoneeDetail.AddressDetail.CityOrTownOrDistrict;
                            spr80GB_Sheet1.Cells[row, 3].Text = TPITRMod1.DecodeState(DoneeDetail.AddressDetail.StateCode);
                            spr80GB_Sheet1.Cells[row, 4].Text = Conversions.ToString(DoneeDetail.AddressDetail.PinCode);
                            spr80GB_Sheet1.Cells[row, 6].Value = DoneeDetail.DonationAmtCash;
                            spr80GB_Sheet1.Cells[row, 7].Value = DoneeDetail.DonationAmtOtherMode;
                            spr80GB_Sheet1.Cells[row, 8].Value = DoneeDetail.DonationAmt;
                            spr80GB_Sheet1.Cells[row, 9].Value = DoneeDetail.DonationElgAmt;
                            spr80GB_Sheet1.Cells[row, 10].Text = DoneeDetail.TransactionRefNum;
                            spr80GB_Sheet1.Cells[row, 11].Text = DoneeDetail.IFSCCode;

                            row = (short)(row + 1);
                        }
                    }

                    txtCashDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                    txtOthDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                    txtAmtDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                    txtELgAmtDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd);
                }

                // The third category's grid has the same twelve-column layout as the first two.
                // Its cash and other-mode totals use ApprReqd-named properties, while its amount
                // and eligible totals read TotDon100Percent and TotElgDon100Percent of this
                // object.
                if (ITR5.Schedule80G.Don100PercentApprReqd != null)
                {
                    row = 0;
                    if (ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail != null)
                    {
                        foreach (var DoneeDetail in ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail)
                        {
                            if (row >= spr80GC_Sheet1.RowCount - 1)
                            {
                                var be = spr80GC_Sheet1;
                                var ITR = be;
                                ITR.RowCount = ITR.RowCount + 1;
                            }

                            spr80GC_Sheet1.Cells[row, 0].Text = DoneeDetail.DoneeName;
                            spr80GC_Sheet1.Cells[row, 5].Text = DoneeDetail.DoneePAN;
                            spr80GC_Sheet1.Cells[row, 1].Text = DoneeDetail.AddressDetail.AddrDetail;
                            spr80GC_Sheet1.Cells[row, 2].Text = DoneeDetail.AddressDetail.CityOrTownOrDistrict;
                            spr80GC_Sheet1.Cells[row, 3].Text = TPITRMod1.DecodeState(DoneeDetail.AddressDetail.StateCode);
                            spr80GC_Sheet1.Cells[row, 4].Text = Conversions.ToString(DoneeDetail.AddressDetail.PinCode);
                            spr80GC_Sheet1.Cells[row, 6].Value = DoneeDetail.DonationAmtCash;
                            spr80GC_Sheet1.Cells[row, 7].Value = DoneeDetail.DonationAmtOtherMode;
                            spr80GC_Sheet1.Cells[row, 8].Value = DoneeDetail.DonationAmt;
                            spr80GC_Sheet1.Cells[row, 9].Value = DoneeDetail.DonationElgAmt;
                            spr80GC_Sheet1.Cells[row, 10].Text = DoneeDetail.TransactionRefNum;
                            spr80GC_Sheet1.Cells[row, 11].Text = DoneeDetail.IFSCCode;

                            row = (short)(row + 1);
                        }
                    }

                    txtCashDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                    txtOthDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                    txtAmtDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100Percent);
                    txtELgAmtDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent);
                }

                // The fourth category's grid has one more column than the others, so every column
                // from 6 on is shifted one place to the right.
                if (ITR5.Schedule80G.Don50PercentApprReqd != null)
                {
                    row = 0;
                    if (ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail != null)
                    {
                        foreach (var DoneeDetail in ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail)
                        {
                            if (row >= spr80GD_Sheet1.RowCount - 1)
                            {
                                var bf = spr80GD_Sheet1;
                                var ITR = bf;
                                ITR.RowCount = ITR.RowCount + 1;
                            }

                            spr80GD_Sheet1.Cells[row, 0].Text = DoneeDetail.DoneeName;
                            spr80GD_Sheet1.Cells[row, 5].Text = DoneeDetail.DoneePAN;
                            // ArnNbr takes column 6, which pushes the amounts to 7 to 10 and the
                            // reference number and IFSC to 11 and 12.
                            spr80GD_Sheet1.Cells[row, 6].Text = DoneeDetail.ArnNbr;
                            spr80GD_Sheet1.Cells[row, 1].Text = DoneeDetail.AddressDetail.AddrDetail;
                            spr80GD_Sheet1.Cells[row, 2].Text = DoneeDetail.AddressDetail.CityOrTownOrDistrict;
                            spr80GD_Sheet1.Cells[row, 3].Text = TPITRMod1.DecodeState(DoneeDetail.AddressDetail.StateCode);
                            spr80GD_Sheet1.Cells[row, 4].Text = Conversions.ToString(DoneeDetail.AddressDetail.PinCode);
                            spr80GD_Sheet1.Cells[row, 7].Value = DoneeDetail.DonationAmtCash;
                            spr80GD_Sheet1.Cells[row, 8].Value = DoneeDetail.DonationAmtOtherMode;
                            spr80GD_Sheet1.Cells[row, 9].Value = DoneeDetail.DonationAmt;
                            spr80GD_Sheet1.Cells[row, 10].Value = DoneeDetail.DonationElgAmt;
                            spr80GD_Sheet1.Cells[row, 11].Text = DoneeDetail.TransactionRefNum;
                            spr80GD_Sheet1.Cells[row, 12].Text = DoneeDetail.IFSCCode;

                            row = (short)(row + 1);
                        }
                    }

                    txtCashDonationd.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                    txtOthDonationD.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                    txtAmtDonationD.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                    txtELgAmtDonationD.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd);
                }

                // Grand 80G totals are written whenever Schedule80G exists, whichever of the four
                // categories are present.
                txtTotalCashDonat80G.Text = Conversions.ToString(ITR5.Schedule80G.TotalDonationsUs80GCash);
                txtTotalOthDonat80G.Text = Conversions.ToString(ITR5.Schedule80G.TotalDonationsUs80GOtherMode);
                txtTotalDonations.Text = Conversions.ToString(ITR5.Schedule80G.TotalDonationsUs80G);
                txtTotalElgDonation.Text = Conversions.ToString(ITR5.Schedule80G.TotalEligibleDonationsUs80G);
            }

            // i is a member shared with the other import method, not a local. It is reset here
            // even when Schedule80GGA is null, and again before 80RA.
            i = 0;
            if (ITR5.Schedule80GGA != null)
            {
                // The donation list is enumerated with no null check, unlike the 80G DoneeDetail
                // lists, so a present Schedule80GGA needs this list set.
                foreach (var Ded80GGAArray in ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
                {
                    if (i >= spr80GGA_Sheet1.RowCount - 1)
                    {
                        var bg = spr80GGA_Sheet1;
                        var ITR = bg;
                        ITR.RowCount = ITR.RowCount + 1;
                    }

                    // The claimed clause goes into Value rather than Text, so the cell keeps the
                    // value's own type.
                    spr80GGA_Sheet1.Cells[i, 0].Value = Ded80GGAArray.RelevantClauseUndrDedClaimed;
                    spr80GGA_Sheet1.Cells[i, 1].Text = Ded80GGAArray.NameOfDonee;
                    spr80GGA_Sheet1.Cells[i, 2].Text = Ded80GGAArray.AddressDetail.AddrDetail;
                    spr80GGA_Sheet1.Cells[i, 3].Text = Ded80GGAArray.AddressDetail.CityOrTownOrDistrict;
                    // This grid puts the state in column 4 and the PIN in column 5, after name and
                    // address. PAN comes after them in column 6.
                    spr80GGA_Sheet1.Cells[i, 4].Text = TPITRMod1.EncodeState(Ded80GGAArray.AddressDetail.StateCode);
                    spr80GGA_Sheet1.Cells[i, 5].Text = Conversions.ToString(Ded80GGAArray.AddressDetail.PinCode);
                    spr80GGA_Sheet1.Cells[i, 6].Text = Ded80GGAArray.DoneePAN;
                    // Conversion.Val turns each amount into a Double before storing it, so the
                    // cell always receives a number. For a string it reads the leading numeric
                    // part: "1500" gives 1500 and "1500abc" also gives 1500.
                    spr80GGA_Sheet1.Cells[i, 7].Value = Conversion.Val(Ded80GGAArray.DonationAmtCash);
                    spr80GGA_Sheet1.Cells[i, 8].Value = Conversion.Val(Ded80GGAArray.DonationAmtOtherMode);
                    spr80GGA_Sheet1.Cells[i, 9].Value = Conversion.Val(Ded80GGAArray.DonationAmt);
                    spr80GGA_Sheet1.Cells[i, 10].Value = Conversion.Val(Ded80GGAArray.EligibleDonationAmt);
                    // The increment goes through two temporaries but amounts to i + 1. The checked
                    // context makes an overflow raise OverflowException instead of wrapping to a
                    // negative row.
                    var tmpRef_i = i;
                    int i1 = tmpRef_i;
                    i = checked(i1 + 1);
                }

                // Totals pass through Val and then ToString, so each text box shows the plain
                // number produced by Val rather than the raw stored text.
                txt80GGACash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationAmtCash80GGA));
                txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationAmtOtherMode80GGA));
                txt80GGADonation.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationsUs80GGA));
                txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalEligibleDonationAmt80GGA));
            }

            i = 0;
            // Same pattern as 80GGA: the row counter i restarts at 0 and the grid grows by one row
            // whenever the last row is reached.
            if (ITR5.Schedule80RA != null)
            {
                // The element type is written out, and the list is again enumerated without a null
                // check.
                foreach (ITRJson.ITR5Json.Schedule80RAJson.DonationDtlsRsrchAssctnJson Ded80RAArray in ITR5.Schedule80RA.DonationDtlsRsrchAssctn)
                {
                    if (i >= spr80RA_Sheet1.RowCount - 1)
                    {
                        var bi = spr80RA_Sheet1;
                        var ITR = bi;
                        ITR.RowCount = ITR.RowCount + 1;
                    }

                    // Layout here has no clause column: name in 0, address in 1 to 4, PAN in 5,
                    // and the four Val-converted amounts in 6 to 9.
                    spr80RA_Sheet1.Cells[i, 0].Text = Ded80RAArray.NameOfDonee;
                    spr80RA_Sheet1.Cells[i, 1].Text = Ded80RAArray.AddressDetail.AddrDetail;
                    spr80RA_Sheet1.Cells[i, 2].Text = Ded80RAArray.AddressDetail.CityOrTownOrDistrict;
                    spr80RA_Sheet1.Cells[i, 3].Text = TPITRMod1.EncodeState(Ded80RAArray.AddressDetail.StateCode);
                    spr80RA_Sheet1.Cells[i, 4].Text = Conversions.ToString(Ded80RAArray.AddressDetail.PinCode);
                    spr80RA_Sheet1.Cells[i, 5].Text = Ded80RAArray.DoneePAN;
                    spr80RA_Sheet1.Cells[i, 6].Value = Conversion.Val(Ded80RAArray.DonationAmtCash);
                    spr80RA_Sheet1.Cells[i, 7].Value = Conversion.Val(Ded80RAArray.DonationAmtOtherMode);
                    spr80RA_Sheet1.Cells[i, 8].Value = Conversion.Val(Ded80RAArray.DonationAmt);
                    spr80RA_Sheet1.Cells[i, 9].Value = Conversion.Val(Ded80RAArray.EligibleDonationAmt);
                    var tmpRef_i = i;
                    int i1 = tmpRef_i;
                    i = checked(i1 + 1);
                }

                // Totals follow the same Val-then-ToString path as 80GGA and are only written when
                // Schedule80RA exists.
                txt80RACash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationAmtCash80RA));
                txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationAmtOtherMode80RA));
                txt80RADonation.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationsUs80RA));
                txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalEligibleDonationAmt80RA));
            }
        }

        /// <summary>
        /// Fills the 80GGC grid, a single 80IAC row and the 80LA grid from the return, then calls
        /// the 80GGC and 80LA grids' Change handlers. Those handlers receive null sender and event
        /// args, so they must not rely on either.
        /// </summary>
        private void ImportSchedule80GGC_80IAC_80LA(ref ITRJson.ITR5Json ITR5)
        {
            // Nothing from 80GGC is written when the schedule is missing, but spr80GGC_Change
            // still runs below.
            if (ITR5.Schedule80GGC != null)
            {
                i = 0;
                if (ITR5.Schedule80GGC.Schedule80GGCDetails != null)
                {
                    foreach (var Ded80GGCArray in ITR5.Schedule80GGC.Schedule80GGCDetails)
                    {
                        // Same growth rule as the other grids: the sheet gains a row when the
                        // write reaches its last row, keeping a blank row at the bottom.
                        if (i >= spr80GGC_Sheet1.RowCount - 1)
                        {
                            var n = spr80GGC_Sheet1;
                            var ITR = n;
                            ITR.RowCount = ITR.RowCount + 1;
                        }

                        // The date is written only when Information.IsDate accepts it, formatted
                        // with two-digit day and month and a four-digit year. An unparseable date
                        // leaves the cell as it was.
                        if (Information.IsDate(Ded80GGCArray.DonationDate))
                            spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(Ded80GGCArray.DonationDate), "dd/MM/yyyy");
                        // Unlike the other grids, the amounts here are stored as Text. Each is
                        // first normalised through Val, so any non-numeric tail is dropped before
                        // display.
                        spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(Ded80GGCArray.DonationAmtCash));
                        spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(Ded80GGCArray.DonationAmtOtherMode));
                        spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(Ded80GGCArray.DonationAmt));
                        spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(Ded80GGCArray.EligibleDonationAmt));
                        spr80GGC_Sheet1.Cells[i, 5].Text = Ded80GGCArray.TransactionRefNum;
                        spr80GGC_Sheet1.Cells[i, 6].Text = Ded80GGCArray.IFSCCode;
                        // Party name and party PAN occupy the last two columns, after the payment
                        // reference and IFSC.
                        spr80GGC_Sheet1.Cells[i, 7].Text = Ded80GGCArray.PoliticalPartyName;
                        spr80GGC_Sheet1.Cells[i, 8].Text = Ded80GGCArray.PoliticalPartyPAN;
                        i = checked(i + 1);
                    }
                }

                // 80GGC totals are copied from the schedule's stored values and are only written
                // when the schedule exists.
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationAmtCash80GGC));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationAmtOtherMode80GGC));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationsUs80GGC));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalEligibleDonationAmt80GGC));
            }

            // Runs after every import, with or without Schedule80GGC, so the handler's work always
            // follows the grid being filled.
            spr80GGC_Change(null, null);
            if (ITR5.Schedule80IAC != null)
            {
                // Schedule80IAC is a single object, not a list, so it always goes to row 0. The
                // growth check runs once and adds a row only when the sheet has one row or none.
                i = 0;
                if (i >= sprSch80IAC_Sheet1.RowCount - 1)
                {
                    var o = sprSch80IAC_Sheet1;
                    var ITR = o;
                    ITR.RowCount = ITR.RowCount + 1;
                }

                // The incorporation date follows the same IsDate guard and dd/MM/yyyy format as
                // the 80GGC donation date.
                if (Information.IsDate(ITR5.Schedule80IAC.DateIncrpStrup))
                    sprSch80IAC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(ITR5.Schedule80IAC.DateIncrpStrup), "dd/MM/yyyy");
                sprSch80IAC_Sheet1.Cells[i, 1].Text = ITR5.Schedule80IAC.NatureOfBusiness;
                sprSch80IAC_Sheet1.Cells[i, 2].Text = ITR5.Schedule80IAC.InterMnstBoardCertNum;
                // FstAYDeduction is copied as text with no conversion, while the current-year
                // amount below goes through Val.
                sprSch80IAC_Sheet1.Cells[i, 3].Text = ITR5.Schedule80IAC.FstAYDeduction;
                sprSch80IAC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80IAC.AmtDedCurAY));
                // This increment has no later reader in this method, because i is reset before
                // 80LA.
                i = checked(i + 1);
            }

            if (ITR5.Schedule80LA != null)
            {
                i = 0;
                if (ITR5.Schedule80LA.Schedule80LADtls != null)
                {
                    // Schedule80LADtls is null-checked, so a schedule with no detail list still
                    // gets its total written.
                    foreach (ITRJson.ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon Ded80LAArray in ITR5.Schedule80LA.Schedule80LADtls)
                    {
                        if (i >= sprsch80LA_Sheet1.RowCount - 1)
                        {
                            var s = sprsch80LA_Sheet1;
                            var ITR = s;
                            ITR.RowCount = ITR.RowCount + 1;
                        }

                        sprsch80LA_Sheet1.Cells[i, 0].Text = Ded80LAArray.SubSecDedClmd;
                        // EntityType and IncmTypeUnt are assigned to Value, so the cells keep the
                        // values' own types rather than their text form.
                        sprsch80LA_Sheet1.Cells[i, 1].Value = Ded80LAArray.EntityType;
                        sprsch80LA_Sheet1.Cells[i, 2].Value = Ded80LAArray.IncmTypeUnt;
                        sprsch80LA_Sheet1.Cells[i, 3].Text = Ded80LAArray.RegGNTAuth;
                        // The registration date uses the same IsDate guard. An invalid or empty
                        // date leaves column 4 unchanged.
                        if (Information.IsDate(Ded80LAArray.RegDate))
                            sprsch80LA_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(Ded80LAArray.RegDate), "dd/MM/yyyy");
                        sprsch80LA_Sheet1.Cells[i, 5].Text = Ded80LAArray.RegNumber;
                        sprsch80LA_Sheet1.Cells[i, 6].Text = Ded80LAArray.FstAYDeduction;
                        // The deducted amount is normalised through Val and then stored as text in
                        // the last column.
                        sprsch80LA_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(Ded80LAArray.AmtDedCurAY));
                        i = checked(i + 1);
                    }
                }

                // 80LA has a single total with no cash or other-mode split, and it is shown as the
                // number Val produces.
                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80LA.Total));
            }

            // Like spr80GGC_Change, this runs with null arguments even when Schedule80LA was
            // absent.
            sprsch80LA_Change(null, null);
        }
    }
}
