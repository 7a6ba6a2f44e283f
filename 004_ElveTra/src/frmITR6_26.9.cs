/*
 * Copies an ITR6 return that has already been parsed into ITR6JSon objects onto this form's
 * controls. Donation schedules go into grids and total text boxes, and Schedule MAT goes into a
 * single-column grid and Yes/No combo boxes. Both methods only read from the object passed to them
 * and return nothing. Each donee list is written as one grid row per entry, and the sheet grows so
 * that a blank row stays below the last filled one. After the donation grids are filled,
 * ImportSchedule80G_80RA_80GGA calls each sheet's Change handler directly so the handlers act on
 * the imported rows; ImportScheduleMAT only writes values.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Fills the four 80G donee grids (A to D), the 80RA grid and the 80GGA grid from the
        /// matching schedules. It also writes the cash, other-mode, total and eligible totals of
        /// each section into text boxes. Any schedule or section that is null is skipped and its
        /// controls are left as they were. ITR6 is taken by ref but is never reassigned or modified
        /// here.
        /// </summary>
        void ImportSchedule80G_80RA_80GGA(ref ITR6JSon ITR6)
        {
            // Row cursor for the 80G grids. It is a short local that shadows the form field i,
            // which is why the 80RA block below writes this.i.
            short i;
            if (ITR6.Schedule80G != null)
            {
                // Each 80G section resets the cursor to 0 so its grid fills from the top; rows
                // below the last imported entry are not touched.
                i = 0;
                if (ITR6.Schedule80G.Don100Percent != null)
                {
                    if (ITR6.Schedule80G.Don100Percent.DoneeDetail != null)
                    {
                        // Each donee becomes one grid row, in list order.
                        foreach (DoneeDetailJSon li_dondetail in ITR6.Schedule80G.Don100Percent.DoneeDetail)
                        {
                            // Keeps one spare row below the last written one. With RowCount 1, i =
                            // 0 meets 0 >= 0, so RowCount becomes 2 before row 0 is written; i = 1
                            // then meets 1 >= 1 and RowCount becomes 3. After n donees the sheet
                            // has at least n + 1 rows. The increment is the only statement under
                            // the if; the cell writes run for every donee.
                            if (i >= spr80GA_Sheet1.RowCount - 1)

                                spr80GA_Sheet1.RowCount += 1;
                            // Column layout: 0 name, 1 address, 2 city, 3 state, 4 PIN, 5 PAN, 6
                            // to 9 cash, other-mode, total and eligible amounts, 10 transaction
                            // reference, 11 IFSC. Grids B and C use the same layout.
                            spr80GA_Sheet1.Cells[i, 0].Text = li_dondetail.DoneeName;
                            spr80GA_Sheet1.Cells[i, 5].Text = li_dondetail.DoneePAN;
                            // AddressDetail is dereferenced without a null check, so each donee
                            // must carry one or the import throws here.
                            spr80GA_Sheet1.Cells[i, 1].Text = li_dondetail.AddressDetail.AddrDetail;
                            spr80GA_Sheet1.Cells[i, 2].Text = li_dondetail.AddressDetail.CityOrTownOrDistrict;
                            // The grid shows the text returned by TPITRMod1.DecodeState, not the
                            // raw state code.
                            spr80GA_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(li_dondetail.AddressDetail.StateCode);
                            spr80GA_Sheet1.Cells[i, 4].Text = Conversions.ToString(li_dondetail.AddressDetail.PinCode);
                            // Amounts are assigned to Value as they come from the JSON, without
                            // conversion to text, unlike the name and address columns.
                            spr80GA_Sheet1.Cells[i, 6].Value = li_dondetail.DonationAmtCash;
                            spr80GA_Sheet1.Cells[i, 7].Value = li_dondetail.DonationAmtOtherMode;
                            spr80GA_Sheet1.Cells[i, 8].Value = li_dondetail.DonationAmt;
                            spr80GA_Sheet1.Cells[i, 9].Value = li_dondetail.DonationElgAmt;
                            spr80GA_Sheet1.Cells[i, 10].Text = li_dondetail.TransactionRefNum;
                            spr80GA_Sheet1.Cells[i, 11].Text = li_dondetail.IFSCCode;
                            i++;
                        }
                    }
                    // Section totals are read from the JSON as stored, not summed from the rows
                    // above. They are written even when DoneeDetail is null.
                    txtCashDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotDon100PercentCash);
                    txtOthDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                    txtAmtDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotDon100Percent);
                    txtELgAmtDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotElgDon100Percent);
                }
                if (ITR6.Schedule80G.Don50PercentNoApprReqd != null)
                {
                    i = 0;
                    if (ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail != null)
                    {
                        foreach (Doneedetail1JSon li_dondetail in ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail)
                        {
                            if (i >= spr80GB_Sheet1.RowCount - 1)

                                spr80GB_Sheet1.RowCount += 1;
                            spr80GB_Sheet1.Cells[i, 0].Text = li_dondetail.DoneeName;
                            spr80GB_Sheet1.Cells[i, 5].Text = li_dondetail.DoneePAN;
                            spr80GB_Sheet1.Cells[i, 1].Text = li_dondetail.AddressDetail.AddrDetail;
                            spr80GB_Sheet1.Cells[i, 2].Text = li_dondetail.AddressDetail.CityOrTownOrDistrict;
                            spr80GB_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(li_dondetail.AddressDetail.StateCode);
                            spr80GB_Sheet1.Cells[i, 4].Text = Conversions.ToString(li_dondetail.AddressDetail.PinCode);
                            spr80GB_Sheet1.Cells[i, 6].Value = li_dondetail.DonationAmtCash;
                            spr80GB_Sheet1.Cells[i, 7].Value = li_dondetail.DonationAmtOtherMode;
                            spr80GB_Sheet1.Cells[i, 8].Value = li_dondetail.DonationAmt;
                            spr80GB_Sheet1.Cells[i, 9].Value = li_dondetail.DonationElgAmt;
                            spr80GB_Sheet1.Cells[i, 10].Text = li_dondetail.TransactionRefNum;
                            spr80GB_Sheet1.Cells[i, 11].Text = li_dondetail.IFSCCode;
                            i++;
                        }
                    }
                    txtCashDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                    txtOthDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                    txtAmtDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                    txtELgAmtDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd);
                }
                if (ITR6.Schedule80G.Don100PercentApprReqd != null)
                {
                    i = 0;
                    if (ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail != null)
                    {
                        foreach (Doneedetail2JSon li_dondetail in ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail)
                        {
                            if (i >= spr80GC_Sheet1.RowCount - 1)

                                spr80GC_Sheet1.RowCount += 1;
                            spr80GC_Sheet1.Cells[i, 0].Text = li_dondetail.DoneeName;
                            spr80GC_Sheet1.Cells[i, 5].Text = li_dondetail.DoneePAN;
                            spr80GC_Sheet1.Cells[i, 1].Text = li_dondetail.AddressDetail.AddrDetail;
                            spr80GC_Sheet1.Cells[i, 2].Text = li_dondetail.AddressDetail.CityOrTownOrDistrict;
                            spr80GC_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(li_dondetail.AddressDetail.StateCode);
                            spr80GC_Sheet1.Cells[i, 4].Text = Conversions.ToString(li_dondetail.AddressDetail.PinCode);
                            spr80GC_Sheet1.Cells[i, 6].Value = li_dondetail.DonationAmtCash;
                            spr80GC_Sheet1.Cells[i, 7].Value = li_dondetail.DonationAmtOtherMode;
                            spr80GC_Sheet1.Cells[i, 8].Value = li_dondetail.DonationAmt;
                            spr80GC_Sheet1.Cells[i, 9].Value = li_dondetail.DonationElgAmt;
                            spr80GC_Sheet1.Cells[i, 10].Text = li_dondetail.TransactionRefNum;
                            spr80GC_Sheet1.Cells[i, 11].Text = li_dondetail.IFSCCode;
                            i++;
                        }
                    }
                    txtCashDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                    txtOthDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                    txtAmtDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotDon100Percent);
                    txtELgAmtDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent);
                }
                if (ITR6.Schedule80G.Don50PercentApprReqd != null)
                {
                    i = 0;
                    if (ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail != null)
                    {
                        foreach (Doneedetail3JSon li_dondetail in ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail)
                        {
                            if (i >= spr80GD_Sheet1.RowCount - 1)

                                spr80GD_Sheet1.RowCount += 1;
                            // Grid D has one more column than A to C: the ARN number sits in
                            // column 6, which pushes the amounts to 7 to 10, the reference to 11
                            // and IFSC to 12.
                            spr80GD_Sheet1.Cells[i, 0].Text = li_dondetail.DoneeName;
                            spr80GD_Sheet1.Cells[i, 5].Text = li_dondetail.DoneePAN;
                            spr80GD_Sheet1.Cells[i, 6].Text = li_dondetail.ArnNbr;
                            spr80GD_Sheet1.Cells[i, 1].Text = li_dondetail.AddressDetail.AddrDetail;
                            spr80GD_Sheet1.Cells[i, 2].Text = li_dondetail.AddressDetail.CityOrTownOrDistrict;
                            spr80GD_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(li_dondetail.AddressDetail.StateCode);
                            spr80GD_Sheet1.Cells[i, 4].Text = Conversions.ToString(li_dondetail.AddressDetail.PinCode);
                            spr80GD_Sheet1.Cells[i, 7].Value = li_dondetail.DonationAmtCash;
                            spr80GD_Sheet1.Cells[i, 8].Value = li_dondetail.DonationAmtOtherMode;
                            spr80GD_Sheet1.Cells[i, 9].Value = li_dondetail.DonationAmt;
                            spr80GD_Sheet1.Cells[i, 10].Value = li_dondetail.DonationElgAmt;
                            spr80GD_Sheet1.Cells[i, 11].Text = li_dondetail.TransactionRefNum;
                            spr80GD_Sheet1.Cells[i, 12].Text = li_dondetail.IFSCCode;
                            i++;
                        }
                    }
                    txtCashDonationd.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                    txtOthDonationD.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                    txtAmtDonationD.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                    txtELgAmtDonationD.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd);
                }
                // Whole-schedule totals, also read straight from the JSON. They are written
                // whenever Schedule80G exists, even if all four sections are null.
                txtTotalCashDonat80G.Text = Conversions.ToString(ITR6.Schedule80G.TotalDonationsUs80GCash);
                txtTotalOthDonat80G.Text = Conversions.ToString(ITR6.Schedule80G.TotalDonationsUs80GOtherMode);
                txtTotalDonations.Text = Conversions.ToString(ITR6.Schedule80G.TotalDonationsUs80G);
                txtTotalElgDonation.Text = Conversions.ToString(ITR6.Schedule80G.TotalEligibleDonationsUs80G);
            }
            // 80RA uses the form field i and 80GGA the field j, not the local short. These fields
            // still hold the row count reached after the method returns.
            this.i = 0;
            if (ITR6.Schedule80RA != null)
            {
                if (ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev != null)
                {
                    foreach (Donationdtlsscirsrchruraldev1JSon li_dondetail in ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev)
                    {
                        // Same spare-row rule as the 80G grids: the sheet grows whenever the
                        // cursor reaches its last row.
                        if (this.i >= spr80RA_Sheet1.RowCount - 1)

                            spr80RA_Sheet1.RowCount += 1;
                        spr80RA_Sheet1.Cells[this.i, 0].Text = li_dondetail.NameOfDonee;
                        spr80RA_Sheet1.Cells[this.i, 1].Text = li_dondetail.AddressDetail.AddrDetail;
                        spr80RA_Sheet1.Cells[this.i, 2].Text = li_dondetail.AddressDetail.CityOrTownOrDistrict;
                        spr80RA_Sheet1.Cells[this.i, 3].Text = TPITRMod1.DecodeState(li_dondetail.AddressDetail.StateCode);
                        spr80RA_Sheet1.Cells[this.i, 4].Text = Conversions.ToString(li_dondetail.AddressDetail.PinCode);
                        spr80RA_Sheet1.Cells[this.i, 5].Text = li_dondetail.DoneePAN;
                        // Conversion.Val turns each amount into a Double by reading the leading
                        // number of a string, so "2500" gives 2500 and a non-numeric value gives
                        // 0.
                        spr80RA_Sheet1.Cells[this.i, 6].Value = Conversion.Val(li_dondetail.DonationAmtCash);
                        spr80RA_Sheet1.Cells[this.i, 7].Value = Conversion.Val(li_dondetail.DonationAmtOtherMode);
                        spr80RA_Sheet1.Cells[this.i, 8].Value = Conversion.Val(li_dondetail.DonationAmt);
                        spr80RA_Sheet1.Cells[this.i, 9].Value = Conversion.Val(li_dondetail.EligibleDonationAmt);
                        this.i += 1;
                    }
                }
                // The 80RA totals go through the same Val conversion and are then written back as
                // text, so each box shows the Double form of the value.
                txt80RACash.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalDonationAmtCash80GGA));
                txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalDonationAmtOtherMode80GGA));
                txt80RADonation.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalDonationsUs80GGA));
                txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalEligibleDonationAmt80GGA));
                // The 80GGA block sits inside the Schedule80RA null check, so 80GGA rows are
                // imported only when Schedule80RA is present too. Schedule80GGA and its list are
                // then checked together before the loop.
                j = 0;
                if (ITR6.Schedule80GGA != null && ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev != null)
                {
                    foreach (DonationDtlsSciRsrchRuralDevJSon li_dondetail in ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
                    {
                        if (j >= spr80GGA_Sheet1.RowCount - 1)

                            spr80GGA_Sheet1.RowCount += 1;

                        // The 80GGA layout is shifted by one column: column 0 takes
                        // RelevantClauseUndrDedClaimed as a Value, then name, address, city,
                        // state, PIN and PAN fill columns 1 to 6.
                        spr80GGA_Sheet1.Cells[j, 0].Value = li_dondetail.RelevantClauseUndrDedClaimed;
                        spr80GGA_Sheet1.Cells[j, 1].Text = li_dondetail.NameOfDonee;
                        spr80GGA_Sheet1.Cells[j, 2].Text = li_dondetail.AddressDetail.AddrDetail;
                        spr80GGA_Sheet1.Cells[j, 3].Text = li_dondetail.AddressDetail.CityOrTownOrDistrict;
                        spr80GGA_Sheet1.Cells[j, 4].Text = TPITRMod1.DecodeState(li_dondetail.AddressDetail.StateCode);
                        spr80GGA_Sheet1.Cells[j, 5].Text = Conversions.ToString(li_dondetail.AddressDetail.PinCode);
                        spr80GGA_Sheet1.Cells[j, 6].Text = li_dondetail.DoneePAN;
                        // Unlike the other grids, 80GGA amounts are written as Text through
                        // Conversions.ToString rather than as numeric Values.
                        spr80GGA_Sheet1.Cells[j, 7].Text = Conversions.ToString(li_dondetail.DonationAmtCash);
                        spr80GGA_Sheet1.Cells[j, 8].Text = Conversions.ToString(li_dondetail.DonationAmtOtherMode);
                        spr80GGA_Sheet1.Cells[j, 9].Text = Conversions.ToString(li_dondetail.DonationAmt);
                        spr80GGA_Sheet1.Cells[j, 10].Text = Conversions.ToString(li_dondetail.EligibleDonationAmt);
                        j++;
                    }
                }
            }
            // Runs each grid's Change handler directly with null sender and event args. This comes
            // after all rows are written so the handlers see the imported data. It runs even when
            // every schedule was null, so the handlers must accept null arguments.
            spr80GA_Change(null, null);
            spr80GB_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);
            spr80GGA_Change(null, null);
            spr80RA_Change(null, null);
        }

        /// <summary>
        /// Sets the three Yes/No combos and column 4 of the MAT grid from ScheduleMAT. ScheduleMAT,
        /// Additions and Deducts are dereferenced without null checks, so they must be present;
        /// only the two 115JB adjustment groups are optional.
        /// </summary>
        void ImportScheduleMAT(ref ITR6JSon ITR6)
        {
            // Only the string "1" maps to Yes; any other value, including null, shows No. The next
            // two combos follow the same rule.
            if (ITR6.ScheduleMAT.PLAcntPrepSchedVICompAct == "1")
            {
                cboPLAcntPrepSchedVICompAct.Text = "Yes";
            }
            else
            {
                cboPLAcntPrepSchedVICompAct.Text = "No";
            }
            if (ITR6.ScheduleMAT.PLAcctFlg == "1")
            {
                cboPLAcctFlg.Text = "Yes";
            }
            else
            {
                cboPLAcctFlg.Text = "No";
            }
            if (ITR6.ScheduleMAT.PLAcntPrepAsperAGM == "1")
            {
                cboPLAcntPrepAsperAGM.Text = "Yes";
            }
            else
            {
                cboPLAcntPrepAsperAGM.Text = "No";
            }
            // Each MAT value goes into column 4 of a fixed row. Rows 1, 16, 31 and 37 are not
            // written here and keep whatever the sheet already holds.
            sprMAT_Sheet1.Cells[0, 4].Value = Conversion.Val(ITR6.ScheduleMAT.ProfAfterTaxPLAcnt);
            // Rows 2 to 15 take the Additions items, ending with their total in row 15. Rows 17 to
            // 28 take the Deducts items the same way, with their total in row 28.
            sprMAT_Sheet1.Cells[2, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ITPaidInclDefTax);
            sprMAT_Sheet1.Cells[3, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ResvrNo33AC);
            sprMAT_Sheet1.Cells[4, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ProvUncertainLiab);
            sprMAT_Sheet1.Cells[5, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ProvLossOfSubsComp);
            sprMAT_Sheet1.Cells[6, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.DividendPaidOrProposed);
            sprMAT_Sheet1.Cells[7, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ExpendExempIncUs10s);
            sprMAT_Sheet1.Cells[8, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ExpAopBoi);
            sprMAT_Sheet1.Cells[9, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.ExpClauseFb);
            sprMAT_Sheet1.Cells[10, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.NotLossClauseFc);
            sprMAT_Sheet1.Cells[11, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.NotLossUs115bbf);
            sprMAT_Sheet1.Cells[12, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.DepreciatAttribToRevalAsset);
            sprMAT_Sheet1.Cells[13, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.GainClauseK);
            sprMAT_Sheet1.Cells[14, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.Others);
            sprMAT_Sheet1.Cells[15, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.TotAdditions);
            sprMAT_Sheet1.Cells[17, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.AmtWithdrawFromResvrIfCredPL);
            sprMAT_Sheet1.Cells[18, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.IncExempIncUs10s);
            sprMAT_Sheet1.Cells[19, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.AmtWithdrawFromResvrIfCredPLNoAttrib);
            sprMAT_Sheet1.Cells[20, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.ShareIncAopBoi);
            sprMAT_Sheet1.Cells[21, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.IncClauseiid);
            sprMAT_Sheet1.Cells[22, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.NotGainClauseiie);
            sprMAT_Sheet1.Cells[23, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.LossTrnsClauseiif);
            sprMAT_Sheet1.Cells[24, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.LossTrnsClauseiig);
            sprMAT_Sheet1.Cells[25, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.UnAbsorbedDepreciat);
            sprMAT_Sheet1.Cells[26, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.ProSickIndustryOrExcedAccumLos);
            sprMAT_Sheet1.Cells[27, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.Others);
            sprMAT_Sheet1.Cells[28, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Deducts.TotDeducts);
            // Row 29 takes the book profit as a number; row 30 then receives a Yes/No string
            // instead of a number.
            sprMAT_Sheet1.Cells[29, 4].Value = Conversion.Val(ITR6.ScheduleMAT.BookProfUs115JB);
            // This flag uses "Y" as its true value, unlike the "1" used by the three combo flags
            // above.
            if (ITR6.ScheduleMAT.FinancialStamentFlag == "Y")
            {
                sprMAT_Sheet1.Cells[30, 4].Value = "Yes";
            }
            else
            {
                sprMAT_Sheet1.Cells[30, 4].Value = "No";
            }
            // When AdditionsProfUs115JB is null, rows 32 to 36 are left untouched. The same holds
            // for rows 38 to 42 when DeductionsProfUs115JB is null.
            if (ITR6.ScheduleMAT.AdditionsProfUs115JB != null)
            {
                sprMAT_Sheet1.Cells[32, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.AmountsCredited);
                sprMAT_Sheet1.Cells[33, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.AmountsDebited);
                sprMAT_Sheet1.Cells[34, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.OneFifthTransitionAmt);
                sprMAT_Sheet1.Cells[35, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.OthersInclResidualAdjust);
                sprMAT_Sheet1.Cells[36, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.TotalAdditions);
            }
            if (ITR6.ScheduleMAT.DeductionsProfUs115JB != null)
            {
                sprMAT_Sheet1.Cells[38, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.AmountsCredited);
                sprMAT_Sheet1.Cells[39, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.AmountsDebited);
                sprMAT_Sheet1.Cells[40, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.OneFifthTransitionAmt);
                sprMAT_Sheet1.Cells[41, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.OthersInclResidualAdjust);
                sprMAT_Sheet1.Cells[42, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.TotalAdditions);
            }
            // Rows 43 to 46 take the deemed total income, its two parts and the tax payable. They
            // sit outside the optional groups, so they are always written.
            sprMAT_Sheet1.Cells[43, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeemedTotalIncUs115JB);
            sprMAT_Sheet1.Cells[44, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeemedTotalIncUs115JBIFSC);
            sprMAT_Sheet1.Cells[45, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeemedTotalIncUs115JBOther);
            sprMAT_Sheet1.Cells[46, 4].Value = Conversion.Val(ITR6.ScheduleMAT.TaxPayableUs115JB);
        }

    }
}
