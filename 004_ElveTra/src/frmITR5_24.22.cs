/*
 * Copies the deduction schedules of a parsed ITR5 return object onto the form's Spread grids and
 * total text boxes. ImportSchedule80G_80GGA_80RA fills the four 80G grids plus the 80GGA and 80RA
 * grids, and ImportSchedule80GGC_80IAC_80LA fills 80GGC, 80IAC and 80LA. Each schedule is skipped
 * when its object is null; otherwise its detail items are written one per row from row 0, and its
 * schedule-level totals are shown as strings in text boxes. Rows are only ever added, one at a
 * time, and a blank row is kept below the last one written. The later schedules share the
 * form-level counter i, and the second method calls spr80GGC_Change and sprsch80LA_Change with
 * null arguments after filling their grids.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Reads the return passed by ref without assigning to it. The four 80G sub-sections use
        /// the local short r as their row index, while 80GGA and 80RA use the shared field i.
        /// Totals are taken from the return as they are and are not summed from the grid rows.
        /// </summary>
        private void ImportSchedule80G_80GGA_80RA(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // Declared as short, so each increment is computed as int and must be cast back.
            short r;
            if (ITR5.Schedule80G != null)
            {
                // Each 80G sub-section writes to its own grid starting at row 0, so r is reset
                // here and again before each later sub-section.
                r = 0;
                if (ITR5.Schedule80G.Don100Percent != null)
                {
                    if (ITR5.Schedule80G.Don100Percent.DoneeDetail != null)
                    {
                        foreach (var ss in ITR5.Schedule80G.Don100Percent.DoneeDetail)
                        {
                            // Keeps one spare row below the current one. For example, with
                            // RowCount 1 and r 0, 0 >= 0 raises RowCount to 2. With RowCount 5 and
                            // r 2, nothing changes. After n items the grid therefore has at least
                            // n + 1 rows.
                            if (r >= spr80GA_Sheet1.RowCount - 1)
                            {
                                spr80GA_Sheet1.RowCount = spr80GA_Sheet1.RowCount + 1;
                            }
                            // Column layout for grids A to C: name 0, address 1, city 2, state 3,
                            // pin 4, PAN 5, then cash, other mode, total and eligible amounts in 6
                            // to 9.
                            spr80GA_Sheet1.Cells[r, 0].Text = ss.DoneeName;
                            spr80GA_Sheet1.Cells[r, 5].Text = ss.DoneePAN;
                            spr80GA_Sheet1.Cells[r, 1].Text = ss.AddressDetail.AddrDetail;
                            spr80GA_Sheet1.Cells[r, 2].Text = ss.AddressDetail.CityOrTownOrDistrict;
                            // The state code goes through TPITRMod1.DecodeState before it is shown
                            // as text.
                            spr80GA_Sheet1.Cells[r, 3].Text = TPITRMod1.DecodeState(ss.AddressDetail.StateCode);
                            spr80GA_Sheet1.Cells[r, 4].Text = Conversions.ToString(ss.AddressDetail.PinCode);
                            // Amounts are stored through Value, not Text, so the cells receive the
                            // numbers themselves.
                            spr80GA_Sheet1.Cells[r, 6].Value = ss.DonationAmtCash;
                            spr80GA_Sheet1.Cells[r, 7].Value = ss.DonationAmtOtherMode;
                            spr80GA_Sheet1.Cells[r, 8].Value = ss.DonationAmt;
                            spr80GA_Sheet1.Cells[r, 9].Value = ss.DonationElgAmt;
                            r = (short)(r + 1);
                        }
                    }

                    // These four totals are written whenever Don100Percent exists, even if its
                    // DoneeDetail list is null and no rows were filled.
                    txtCashDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100PercentCash);
                    txtOthDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                    txtAmtDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100Percent);
                    txtELgAmtDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotElgDon100Percent);
                }

                // Same pattern as above, writing to grid B and the B text boxes.
                if (ITR5.Schedule80G.Don50PercentNoApprReqd != null)
                {
                    r = 0;
                    if (ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail != null)
                    {
                        foreach (var ss in ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail)
                        {
                            if (r >= spr80GB_Sheet1.RowCount - 1)
                            {
                                spr80GB_Sheet1.RowCount = spr80GB_Sheet1.RowCount + 1;
                            }
                            spr80GB_Sheet1.Cells[r, 0].Text = ss.DoneeName;
                            spr80GB_Sheet1.Cells[r, 5].Text = ss.DoneePAN;
                            spr80GB_Sheet1.Cells[r, 1].Text = ss.AddressDetail.AddrDetail;
                            spr80GB_Sheet1.Cells[r, 2].Text = ss.AddressDetail.CityOrTownOrDistrict;
                            spr80GB_Sheet1.Cells[r, 3].Text = TPITRMod1.DecodeState(ss.AddressDetail.StateCode);
                            spr80GB_Sheet1.Cells[r, 4].Text = Conversions.ToString(ss.AddressDetail.PinCode);
                            spr80GB_Sheet1.Cells[r, 6].Value = ss.DonationAmtCash;
                            spr80GB_Sheet1.Cells[r, 7].Value = ss.DonationAmtOtherMode;
                            spr80GB_Sheet1.Cells[r, 8].Value = ss.DonationAmt;
                            spr80GB_Sheet1.Cells[r, 9].Value = ss.DonationElgAmt;
                            r = (short)(r + 1);
                        }
                    }
                    txtCashDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                    txtOthDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                    txtAmtDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                    txtELgAmtDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd);
                }

                // Same pattern, writing to grid C. Its grand total and eligible total come from
                // the TotDon100Percent and TotElgDon100Percent properties of this sub-section.
                if (ITR5.Schedule80G.Don100PercentApprReqd != null)
                {
                    r = 0;
                    if (ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail != null)
                    {
                        foreach (var ss in ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail)
                        {
                            if (r >= spr80GC_Sheet1.RowCount - 1)
                            {
                                spr80GC_Sheet1.RowCount = spr80GC_Sheet1.RowCount + 1;
                            }
                            spr80GC_Sheet1.Cells[r, 0].Text = ss.DoneeName;
                            spr80GC_Sheet1.Cells[r, 5].Text = ss.DoneePAN;
                            spr80GC_Sheet1.Cells[r, 1].Text = ss.AddressDetail.AddrDetail;
                            spr80GC_Sheet1.Cells[r, 2].Text = ss.AddressDetail.CityOrTownOrDistrict;
                            spr80GC_Sheet1.Cells[r, 3].Text = TPITRMod1.DecodeState(ss.AddressDetail.StateCode);
                            spr80GC_Sheet1.Cells[r, 4].Text = Conversions.ToString(ss.AddressDetail.PinCode);
                            spr80GC_Sheet1.Cells[r, 6].Value = ss.DonationAmtCash;
                            spr80GC_Sheet1.Cells[r, 7].Value = ss.DonationAmtOtherMode;
                            spr80GC_Sheet1.Cells[r, 8].Value = ss.DonationAmt;
                            spr80GC_Sheet1.Cells[r, 9].Value = ss.DonationElgAmt;
                            r = (short)(r + 1);
                        }
                    }

                    txtCashDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                    txtOthDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                    txtAmtDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100Percent);
                    txtELgAmtDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent);
                }

                // Grid D adds ArnNbr in column 6, which pushes the four amount columns to 7 to 10.
                if (ITR5.Schedule80G.Don50PercentApprReqd != null)
                {
                    r = 0;
                    if (ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail != null)
                    {
                        foreach (var ss in ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail)
                        {
                            if (r >= spr80GD_Sheet1.RowCount - 1)
                            {
                                spr80GD_Sheet1.RowCount = spr80GD_Sheet1.RowCount + 1;
                            }
                            spr80GD_Sheet1.Cells[r, 0].Text = ss.DoneeName;
                            spr80GD_Sheet1.Cells[r, 5].Text = ss.DoneePAN;
                            spr80GD_Sheet1.Cells[r, 6].Text = ss.ArnNbr;
                            spr80GD_Sheet1.Cells[r, 1].Text = ss.AddressDetail.AddrDetail;
                            spr80GD_Sheet1.Cells[r, 2].Text = ss.AddressDetail.CityOrTownOrDistrict;
                            spr80GD_Sheet1.Cells[r, 3].Text = TPITRMod1.DecodeState(ss.AddressDetail.StateCode);
                            spr80GD_Sheet1.Cells[r, 4].Text = Conversions.ToString(ss.AddressDetail.PinCode);
                            spr80GD_Sheet1.Cells[r, 7].Value = ss.DonationAmtCash;
                            spr80GD_Sheet1.Cells[r, 8].Value = ss.DonationAmtOtherMode;
                            spr80GD_Sheet1.Cells[r, 9].Value = ss.DonationAmt;
                            spr80GD_Sheet1.Cells[r, 10].Value = ss.DonationElgAmt;
                            r = (short)(r + 1);
                        }
                    }

                    txtCashDonationd.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                    txtOthDonationD.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                    txtAmtDonationD.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                    txtELgAmtDonationD.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd);
                }
                // The overall 80G totals are written whenever Schedule80G exists, whether or not
                // any of its four sub-sections did.
                txtTotalCashDonat80G.Text = Conversions.ToString(ITR5.Schedule80G.TotalDonationsUs80GCash);
                txtTotalOthDonat80G.Text = Conversions.ToString(ITR5.Schedule80G.TotalDonationsUs80GOtherMode);
                txtTotalDonations.Text = Conversions.ToString(ITR5.Schedule80G.TotalDonationsUs80G);
                txtTotalElgDonation.Text = Conversions.ToString(ITR5.Schedule80G.TotalEligibleDonationsUs80G);

            }

            // 80gga
            i = 0;
            // i is reset to 0 before this check, so it is also 0 when Schedule80GGA is null.
            if (ITR5.Schedule80GGA != null)
            {
                foreach (var Item in ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
                {
                    if (i >= spr80GGA_Sheet1.RowCount - 1)
                    {
                        spr80GGA_Sheet1.RowCount = spr80GGA_Sheet1.RowCount + 1;
                    }
                    // The clause under which the deduction is claimed is set through Value, ahead
                    // of the donee columns; every column after it is one place to the right of the
                    // 80RA layout.
                    spr80GGA_Sheet1.Cells[i, 0].Value = Item.RelevantClauseUndrDedClaimed;
                    spr80GGA_Sheet1.Cells[i, 1].Text = Item.NameOfDonee;
                    spr80GGA_Sheet1.Cells[i, 2].Text = Item.AddressDetail.AddrDetail;
                    spr80GGA_Sheet1.Cells[i, 3].Text = Item.AddressDetail.CityOrTownOrDistrict;
                    // Unlike the 80G grids, these state cells pass the code through
                    // TPITRMod1.EncodeState.
                    spr80GGA_Sheet1.Cells[i, 4].Text = TPITRMod1.EncodeState(Item.AddressDetail.StateCode);
                    spr80GGA_Sheet1.Cells[i, 5].Text = Conversions.ToString(Item.AddressDetail.PinCode);
                    spr80GGA_Sheet1.Cells[i, 6].Text = Item.DoneePAN;
                    // Conversion.Val reads the leading numeric part as a double, so "1500" gives
                    // 1500, "12abc" gives 12, and text with no leading digits gives 0.
                    spr80GGA_Sheet1.Cells[i, 7].Value = Conversion.Val(Item.DonationAmtCash);
                    spr80GGA_Sheet1.Cells[i, 8].Value = Conversion.Val(Item.DonationAmtOtherMode);
                    spr80GGA_Sheet1.Cells[i, 9].Value = Conversion.Val(Item.DonationAmt);
                    spr80GGA_Sheet1.Cells[i, 10].Value = Conversion.Val(Item.EligibleDonationAmt);
                    i++;
                }
                // Each total goes through Val and then back to a string, so a stored value of
                // 1000.50 is displayed as "1000.5".
                txt80GGACash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationAmtCash80GGA));
                txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationAmtOtherMode80GGA));
                txt80GGADonation.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationsUs80GGA));
                txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalEligibleDonationAmt80GGA));
            }

            // 80RA
            i = 0;
            if (ITR5.Schedule80RA != null)
            {
                // The 80RA rows follow the 80GGA pattern without the clause column: name 0,
                // address 1 to 4, PAN 5, amounts 6 to 9.
                foreach (var Item in ITR5.Schedule80RA.DonationDtlsRsrchAssctn)
                {
                    if (i >= spr80RA_Sheet1.RowCount - 1)
                    {
                        spr80RA_Sheet1.RowCount = spr80RA_Sheet1.RowCount + 1;
                    }
                    spr80RA_Sheet1.Cells[i, 0].Text = Item.NameOfDonee;
                    spr80RA_Sheet1.Cells[i, 1].Text = Item.AddressDetail.AddrDetail;
                    spr80RA_Sheet1.Cells[i, 2].Text = Item.AddressDetail.CityOrTownOrDistrict;
                    spr80RA_Sheet1.Cells[i, 3].Text = TPITRMod1.EncodeState(Item.AddressDetail.StateCode);
                    spr80RA_Sheet1.Cells[i, 4].Text = Conversions.ToString(Item.AddressDetail.PinCode);
                    spr80RA_Sheet1.Cells[i, 5].Text = Item.DoneePAN;
                    spr80RA_Sheet1.Cells[i, 6].Value = Conversion.Val(Item.DonationAmtCash);
                    spr80RA_Sheet1.Cells[i, 7].Value = Conversion.Val(Item.DonationAmtOtherMode);
                    spr80RA_Sheet1.Cells[i, 8].Value = Conversion.Val(Item.DonationAmt);
                    spr80RA_Sheet1.Cells[i, 9].Value = Conversion.Val(Item.EligibleDonationAmt);
                    i++;
                }

                txt80RACash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationAmtCash80RA));
                txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationAmtOtherMode80RA));
                txt80RADonation.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationsUs80RA));
                txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalEligibleDonationAmt80RA));
            }

        }

        /// <summary>
        /// Fills three grids in this order: 80GGC, 80IAC and 80LA. Each uses the shared field i as
        /// its row index. After the 80GGC block and again at the end, the grid's change handler is
        /// called with null sender and arguments, whether or not that schedule was present.
        /// </summary>
        private void ImportSchedule80GGC_80IAC_80LA(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // 80ggc
            if (ITR5.Schedule80GGC != null)
            {
                // The reset sits inside the null check, so i keeps its earlier value when
                // Schedule80GGC is absent.
                i = 0;
                if (ITR5.Schedule80GGC.Schedule80GGCDetails != null)
                {
                    // Reuses the grow-by-one rule, so a blank row always remains below the last
                    // contribution written.
                    foreach (var Item in ITR5.Schedule80GGC.Schedule80GGCDetails)
                    {
                        if (i >= spr80GGC_Sheet1.RowCount - 1)
                        {
                            spr80GGC_Sheet1.RowCount = spr80GGC_Sheet1.RowCount + 1;
                        }
                        // The date cell is written only when Information.IsDate accepts the value;
                        // otherwise column 0 keeps whatever text it already had.
                        if (Information.IsDate(Item.DonationDate))
                        {
                            // DateType.FromObject turns the value into a DateTime, and the format
                            // gives day, month and four-digit year separated by slashes.
                            spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(DateType.FromObject(Item.DonationDate), "dd/MM/yyyy");
                        }
                        // Unlike 80GGA, these amounts are stored as text. Each one is passed
                        // through Val first, so non-numeric input becomes "0".
                        spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(Item.DonationAmtCash));
                        spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(Item.DonationAmtOtherMode));
                        spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(Item.DonationAmt));
                        spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(Item.EligibleDonationAmt));
                        // The transaction reference and IFSC code are copied as they are, with no
                        // conversion.
                        spr80GGC_Sheet1.Cells[i, 5].Text = Item.TransactionRefNum;
                        spr80GGC_Sheet1.Cells[i, 6].Text = Item.IFSCCode;
                        i += 1;
                    }
                }

                // The 80GGC totals come straight from the return and are set even when the detail
                // list is null.
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationAmtCash80GGC));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationAmtOtherMode80GGC));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationsUs80GGC));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalEligibleDonationAmt80GGC));
            }
            // 80ggc Ends

            spr80GGC_Change(null, null);

            // 80iac
            if (ITR5.Schedule80IAC != null)
            {
                // 80IAC holds one record rather than a list, so it always goes to row 0.
                i = 0;

                // With i just set to 0, this adds a row only when the grid has exactly one row,
                // which leaves a blank row below row 0.
                if (i >= sprSch80IAC_Sheet1.RowCount - 1)
                {
                    sprSch80IAC_Sheet1.RowCount = sprSch80IAC_Sheet1.RowCount + 1;
                }

                if (Information.IsDate(ITR5.Schedule80IAC.DateIncrpStrup))
                {
                    // Uses the same IsDate guard and day/month/year format as the 80GGC dates; an
                    // unparseable value leaves the cell as it was.
                    sprSch80IAC_Sheet1.Cells[0, 0].Text = Strings.Format(DateType.FromObject(ITR5.Schedule80IAC.DateIncrpStrup), "dd/MM/yyyy");
                }

                sprSch80IAC_Sheet1.Cells[0, 1].Text = ITR5.Schedule80IAC.NatureOfBusiness;
                sprSch80IAC_Sheet1.Cells[0, 2].Text = ITR5.Schedule80IAC.InterMnstBoardCertNum;
                // The first assessment year of deduction is copied as plain text, while the
                // current-year amount in column 4 goes through Val.
                sprSch80IAC_Sheet1.Cells[0, 3].Text = ITR5.Schedule80IAC.FstAYDeduction;
                sprSch80IAC_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80IAC.AmtDedCurAY));
                // Leaves the shared field at 1; nothing later in this method reads it before the
                // 80LA block resets it.
                i += 1;
            }

            // 80la

            if (ITR5.Schedule80LA != null)
            {
                // The 80LA rows again start at row 0, after the reset.
                i = 0;
                if (ITR5.Schedule80LA.Schedule80LADtls != null)
                {
                    foreach (var Item in ITR5.Schedule80LA.Schedule80LADtls)
                    {
                        if (i >= sprsch80LA_Sheet1.RowCount - 1)
                        {
                            sprsch80LA_Sheet1.RowCount = sprsch80LA_Sheet1.RowCount + 1;
                        }
                        sprsch80LA_Sheet1.Cells[i, 0].Text = Item.SubSecDedClmd;
                        // Entity type and income type are assigned through Value, while the other
                        // columns of this row use Text.
                        sprsch80LA_Sheet1.Cells[i, 1].Value = Item.EntityType;
                        sprsch80LA_Sheet1.Cells[i, 2].Value = Item.IncmTypeUnt;
                        sprsch80LA_Sheet1.Cells[i, 3].Text = Item.RegGNTAuth;
                        // A registration date that IsDate rejects leaves column 4 unchanged, as in
                        // the other date columns.
                        if (Information.IsDate(Item.RegDate))
                        {
                            sprsch80LA_Sheet1.Cells[i, 4].Text = Strings.Format(DateType.FromObject(Item.RegDate), "dd/MM/yyyy");
                        }

                        sprsch80LA_Sheet1.Cells[i, 5].Text = Item.RegNumber;
                        sprsch80LA_Sheet1.Cells[i, 6].Text = Item.FstAYDeduction;
                        // The current-year deduction is normalised through Val, so the cell always
                        // holds a numeric string.
                        sprsch80LA_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(Item.AmtDedCurAY));
                        i += 1;
                    }
                }

                // Only one total exists for 80LA; it is set even when the detail list is null.
                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80LA.Total));
            }

            // Called even when Schedule80LA is null, with no real event source, after all three
            // schedules have been written.
            sprsch80LA_Change(null, null);

        }
    }
}
