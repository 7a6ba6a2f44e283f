/*
 * Loads a parsed ITR-6 return into the form's grids and text boxes, covering the donation
 * schedules (80G, 80RA, 80GGA) and the MAT schedule. ImportSchedule80G_80RA_80GGA writes one grid
 * row per donee for each donation schedule and shows the reported totals in text boxes. It then
 * runs each donation grid's change handler so that logic tied to grid edits also runs over the
 * imported rows. ImportScheduleMAT turns "1"/"Y" flags into Yes/No combo text and writes amounts
 * into fixed rows of column 4 of the MAT sheet. The 80RA and 80GGA row counters are the class
 * fields i and j, not locals.
 */
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using BriteRex.API21;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Fills the four 80G grids (A to D), the 80RA grid and the 80GGA grid from ITR6, then
        /// fires their change handlers. Each 80G section and its child donee list is checked for
        /// null separately. A missing section leaves its grid and text boxes as they were. Each
        /// donee's AddressDetail is read without a check, so it must be present.
        /// </summary>
        private void ImportSchedule80G_80RA_80GGA(ref ITR6JSon ITR6)
        {
            // The shared row cursor for the four 80G grids is a short, and every increment is
            // checked. A list longer than 32767 entries would throw OverflowException before that
            // row is written.
            short RowNo;
            if (Information.IsNothing(ITR6.Schedule80G) == false)
            {
                // default for short is 0, the same reset the B, C and D sections do with an
                // explicit RowNo = 0.
                RowNo = default;
                if (Information.IsNothing(ITR6.Schedule80G.Don100Percent) == false)
                {
                    if (Information.IsNothing(ITR6.Schedule80G.Don100Percent.DoneeDetail) == false)
                    {
                        foreach (DoneeDetailJSon itrDoneeDtl in ITR6.Schedule80G.Don100Percent.DoneeDetail)
                        {
                            DoneeDetailJSon itrDon100Percent = itrDoneeDtl;
                            // A row is added whenever the cursor reaches the last row, so the row
                            // after the one written stays free. Example: with RowCount 2, writing
                            // RowNo 0 adds nothing, but RowNo 1 (>= 1) raises RowCount to 3. This
                            // holds only when the grid starts with at least one row. Rows already
                            // in the grid past the imported count are not cleared here.
                            if (RowNo >= spr80GA_Sheet1.RowCount - 1)
                                spr80GA_Sheet1.RowCount = checked(spr80GA_Sheet1.RowCount + 1);
                            // The 80G A to C grids share one column layout: 0 name, 1 address, 2
                            // city, 3 state, 4 PIN, 5 PAN, and 6 to 9 cash, other-mode, total and
                            // eligible amounts. Text columns get Text, and amount columns get the
                            // raw Value.
                            spr80GA_Sheet1.Cells[RowNo, 0].Text = itrDon100Percent.DoneeName;
                            spr80GA_Sheet1.Cells[RowNo, 5].Text = itrDon100Percent.DoneePAN;
                            spr80GA_Sheet1.Cells[RowNo, 1].Text = itrDon100Percent.AddressDetail.AddrDetail;
                            spr80GA_Sheet1.Cells[RowNo, 2].Text = itrDon100Percent.AddressDetail.CityOrTownOrDistrict;
                            // The state code is shown as the text returned by
                            // TPITRMod1.DecodeState, not as the raw code.
                            spr80GA_Sheet1.Cells[RowNo, 3].Text = TPITRMod1.DecodeState(itrDon100Percent.AddressDetail.StateCode);
                            spr80GA_Sheet1.Cells[RowNo, 4].Text = Conversions.ToString(itrDon100Percent.AddressDetail.PinCode);
                            spr80GA_Sheet1.Cells[RowNo, 6].Value = itrDon100Percent.DonationAmtCash;
                            spr80GA_Sheet1.Cells[RowNo, 7].Value = itrDon100Percent.DonationAmtOtherMode;
                            spr80GA_Sheet1.Cells[RowNo, 8].Value = itrDon100Percent.DonationAmt;
                            spr80GA_Sheet1.Cells[RowNo, 9].Value = itrDon100Percent.DonationElgAmt;
                            RowNo = checked((short)(RowNo + 1));
                        }
                    }

                    // The section totals are taken straight from the JSON, not summed from the
                    // rows. They sit outside the DoneeDetail check, so they are filled even when
                    // the section has no donee list.
                    txtCashDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotDon100PercentCash);
                    txtOthDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                    txtAmtDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotDon100Percent);
                    txtELgAmtDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotElgDon100Percent);
                }

                if (Information.IsNothing(ITR6.Schedule80G.Don50PercentNoApprReqd) == false)
                {
                    // Each section restarts at row 0 because it writes to its own grid (spr80GB
                    // here). Sharing RowNo with section A does not carry rows over.
                    RowNo = 0;
                    if (Information.IsNothing(ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail) == false)
                    {
                        // Each 80G section uses its own donee type (DoneeDetailJSon,
                        // Doneedetail1JSon, Doneedetail2JSon, Doneedetail3JSon), so the four loops
                        // cannot be merged without a shared shape.
                        foreach (Doneedetail1JSon itrDoneeDtl in ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail)
                        {
                            var itrDon50PercentNoApprReqd = itrDoneeDtl;
                            if (RowNo >= spr80GB_Sheet1.RowCount - 1)
                                spr80GB_Sheet1.RowCount = checked(spr80GB_Sheet1.RowCount + 1);
                            spr80GB_Sheet1.Cells[RowNo, 0].Text = itrDon50PercentNoApprReqd.DoneeName;
                            spr80GB_Sheet1.Cells[RowNo, 5].Text = itrDon50PercentNoApprReqd.DoneePAN;
                            spr80GB_Sheet1.Cells[RowNo, 1].Text = itrDon50PercentNoApprReqd.AddressDetail.AddrDetail;
                            spr80GB_Sheet1.Cells[RowNo, 2].Text = itrDon50PercentNoApprReqd.AddressDetail.CityOrTownOrDistrict;
                            spr80GB_Sheet1.Cells[RowNo, 3].Text = TPITRMod1.DecodeState(itrDon50PercentNoApprReqd.AddressDetail.StateCode);
                            spr80GB_Sheet1.Cells[RowNo, 4].Text = Conversions.ToString(itrDon50PercentNoApprReqd.AddressDetail.PinCode);
                            spr80GB_Sheet1.Cells[RowNo, 6].Value = itrDon50PercentNoApprReqd.DonationAmtCash;
                            spr80GB_Sheet1.Cells[RowNo, 7].Value = itrDon50PercentNoApprReqd.DonationAmtOtherMode;
                            spr80GB_Sheet1.Cells[RowNo, 8].Value = itrDon50PercentNoApprReqd.DonationAmt;
                            spr80GB_Sheet1.Cells[RowNo, 9].Value = itrDon50PercentNoApprReqd.DonationElgAmt;
                            RowNo = checked((short)(RowNo + 1));
                        }
                    }

                    // These totals are set whenever Don50PercentNoApprReqd exists, whether or not
                    // it has donees.
                    txtCashDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                    txtOthDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                    txtAmtDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                    txtELgAmtDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd);
                }

                // Same pattern as sections A and B, writing to spr80GC and the C text boxes.
                if (Information.IsNothing(ITR6.Schedule80G.Don100PercentApprReqd) == false)
                {
                    RowNo = 0;
                    if (Information.IsNothing(ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail) == false)
                    {
                        foreach (Doneedetail2JSon itrDoneeDtl in ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail)
                        {
                            Doneedetail2JSon itrDon100PercentApprReqd = itrDoneeDtl;
                            if (RowNo >= spr80GC_Sheet1.RowCount - 1)
                                spr80GC_Sheet1.RowCount = checked(spr80GC_Sheet1.RowCount + 1);
                            spr80GC_Sheet1.Cells[RowNo, 0].Text = itrDon100PercentApprReqd.DoneeName;
                            spr80GC_Sheet1.Cells[RowNo, 5].Text = itrDon100PercentApprReqd.DoneePAN;
                            spr80GC_Sheet1.Cells[RowNo, 1].Text = itrDon100PercentApprReqd.AddressDetail.AddrDetail;
                            spr80GC_Sheet1.Cells[RowNo, 2].Text = itrDon100PercentApprReqd.AddressDetail.CityOrTownOrDistrict;
                            spr80GC_Sheet1.Cells[RowNo, 3].Text = TPITRMod1.DecodeState(itrDon100PercentApprReqd.AddressDetail.StateCode);
                            spr80GC_Sheet1.Cells[RowNo, 4].Text = Conversions.ToString(itrDon100PercentApprReqd.AddressDetail.PinCode);
                            spr80GC_Sheet1.Cells[RowNo, 6].Value = itrDon100PercentApprReqd.DonationAmtCash;
                            spr80GC_Sheet1.Cells[RowNo, 7].Value = itrDon100PercentApprReqd.DonationAmtOtherMode;
                            spr80GC_Sheet1.Cells[RowNo, 8].Value = itrDon100PercentApprReqd.DonationAmt;
                            spr80GC_Sheet1.Cells[RowNo, 9].Value = itrDon100PercentApprReqd.DonationElgAmt;
                            RowNo = checked((short)(RowNo + 1));
                        }
                    }

                    // The values come from the Don100PercentApprReqd object's own total
                    // properties.
                    txtCashDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                    txtOthDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                    txtAmtDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotDon100Percent);
                    txtELgAmtDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent);
                }

                // Section D differs from A to C by one extra column.
                if (Information.IsNothing(ITR6.Schedule80G.Don50PercentApprReqd) == false)
                {
                    RowNo = 0;
                    if (Information.IsNothing(ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail) == false)
                    {
                        foreach (Doneedetail3JSon itrDoneeDtl in ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail)
                        {
                            Doneedetail3JSon itrDon50PercentApprReqd = itrDoneeDtl;
                            if (RowNo >= spr80GD_Sheet1.RowCount - 1)
                                spr80GD_Sheet1.RowCount = checked(spr80GD_Sheet1.RowCount + 1);
                            spr80GD_Sheet1.Cells[RowNo, 0].Text = itrDon50PercentApprReqd.DoneeName;
                            spr80GD_Sheet1.Cells[RowNo, 5].Text = itrDon50PercentApprReqd.DoneePAN;
                            // In the D grid, column 6 holds the ArnNbr value, which moves the four
                            // amount columns to 7 to 10.
                            spr80GD_Sheet1.Cells[RowNo, 6].Text = itrDon50PercentApprReqd.ArnNbr;
                            spr80GD_Sheet1.Cells[RowNo, 1].Text = itrDon50PercentApprReqd.AddressDetail.AddrDetail;
                            spr80GD_Sheet1.Cells[RowNo, 2].Text = itrDon50PercentApprReqd.AddressDetail.CityOrTownOrDistrict;
                            spr80GD_Sheet1.Cells[RowNo, 3].Text = TPITRMod1.DecodeState(itrDon50PercentApprReqd.AddressDetail.StateCode);
                            spr80GD_Sheet1.Cells[RowNo, 4].Text = Conversions.ToString(itrDon50PercentApprReqd.AddressDetail.PinCode);
                            spr80GD_Sheet1.Cells[RowNo, 7].Value = itrDon50PercentApprReqd.DonationAmtCash;
                            spr80GD_Sheet1.Cells[RowNo, 8].Value = itrDon50PercentApprReqd.DonationAmtOtherMode;
                            spr80GD_Sheet1.Cells[RowNo, 9].Value = itrDon50PercentApprReqd.DonationAmt;
                            spr80GD_Sheet1.Cells[RowNo, 10].Value = itrDon50PercentApprReqd.DonationElgAmt;
                            RowNo = checked((short)(RowNo + 1));
                        }
                    }

                    txtCashDonationd.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                    txtOthDonationD.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                    txtAmtDonationD.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                    txtELgAmtDonationD.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd);
                }

                // The overall 80G totals are also taken from the JSON. They are written only when
                // Schedule80G itself is present.
                txtTotalCashDonat80G.Text = Conversions.ToString(ITR6.Schedule80G.TotalDonationsUs80GCash);
                txtTotalOthDonat80G.Text = Conversions.ToString(ITR6.Schedule80G.TotalDonationsUs80GOtherMode);
                txtTotalDonations.Text = Conversions.ToString(ITR6.Schedule80G.TotalDonationsUs80G);
                txtTotalElgDonation.Text = Conversions.ToString(ITR6.Schedule80G.TotalEligibleDonationsUs80G);
            }

            // i is a class field, so it is reset here before reuse. It stays 0 when Schedule80RA
            // is absent.
            i = 0;
            // The whole 80RA import, including the nested 80GGA import, runs only when
            // Schedule80RA is non-null.
            if (Information.IsNothing(ITR6.Schedule80RA) == false)

            {
                if (Information.IsNothing(ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev) == false)
                {
                    foreach (Donationdtlsscirsrchruraldev1JSon itrDonationDtlsSciRsrchRuralDev in ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev)
                    {
                        Donationdtlsscirsrchruraldev1JSon drDon80RADtls = itrDonationDtlsSciRsrchRuralDev;
                        // This uses the same grow-on-last-row rule as the 80G grids, with an int
                        // cursor. checked throws OverflowException only at int.MaxValue.
                        if (i >= spr80RA_Sheet1.RowCount - 1)
                            spr80RA_Sheet1.RowCount = checked(spr80RA_Sheet1.RowCount + 1);
                        // The 80RA layout matches 80G A to C (name, address, city, state, PIN,
                        // PAN, then four amounts), but the donee name comes from NameOfDonee.
                        spr80RA_Sheet1.Cells[i, 0].Text = drDon80RADtls.NameOfDonee;
                        spr80RA_Sheet1.Cells[i, 1].Text = drDon80RADtls.AddressDetail.AddrDetail;
                        spr80RA_Sheet1.Cells[i, 2].Text = drDon80RADtls.AddressDetail.CityOrTownOrDistrict;
                        spr80RA_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(drDon80RADtls.AddressDetail.StateCode);
                        spr80RA_Sheet1.Cells[i, 4].Text = Conversions.ToString(drDon80RADtls.AddressDetail.PinCode);
                        spr80RA_Sheet1.Cells[i, 5].Text = drDon80RADtls.DoneePAN;
                        // Conversion.Val parses the leading numeric part of its argument's text
                        // and returns a double. So "2500" becomes 2500.0, and text with no leading
                        // digits becomes 0.
                        spr80RA_Sheet1.Cells[i, 6].Value = Conversion.Val(drDon80RADtls.DonationAmtCash);
                        spr80RA_Sheet1.Cells[i, 7].Value = Conversion.Val(drDon80RADtls.DonationAmtOtherMode);
                        spr80RA_Sheet1.Cells[i, 8].Value = Conversion.Val(drDon80RADtls.DonationAmt);
                        spr80RA_Sheet1.Cells[i, 9].Value = Conversion.Val(drDon80RADtls.EligibleDonationAmt);
                        i = checked(i + 1);
                    }
                }

                // The 80RA totals take the same Val-then-ToString route, so the text boxes show
                // the parsed double, for example "2500" for 2500.0. Their source properties live
                // on Schedule80RA.
                txt80RACash.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalDonationAmtCash80GGA));
                txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalDonationAmtOtherMode80GGA));
                txt80RADonation.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalDonationsUs80GGA));
                txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalEligibleDonationAmt80GGA));
                // j is the class-field cursor for the 80GGA grid. It is reset inside the 80RA
                // block, so 80GGA rows load only when Schedule80RA is also present.
                j = 0;
                // Both Schedule80GGA and its donation list must be non-null. The &&
                // short-circuits, so the list is never read on a null schedule.
                if (Information.IsNothing(ITR6.Schedule80GGA) == false && Information.IsNothing(ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev) == false)
                {
                    foreach (DonationDtlsSciRsrchRuralDevJSon ITR6Don80GGA in ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
                    {
                        if (j >= spr80GGA_Sheet1.RowCount - 1)
                            spr80GGA_Sheet1.RowCount = checked(spr80GGA_Sheet1.RowCount + 1);
                        // Column 0 gets the clause as a Value rather than Text, and the remaining
                        // columns shift right by one compared with the 80RA grid.
                        spr80GGA_Sheet1.Cells[j, 0].Value = ITR6Don80GGA.RelevantClauseUndrDedClaimed;
                        spr80GGA_Sheet1.Cells[j, 1].Text = ITR6Don80GGA.NameOfDonee;
                        spr80GGA_Sheet1.Cells[j, 2].Text = ITR6Don80GGA.AddressDetail.AddrDetail;
                        spr80GGA_Sheet1.Cells[j, 3].Text = ITR6Don80GGA.AddressDetail.CityOrTownOrDistrict;
                        spr80GGA_Sheet1.Cells[j, 4].Text = TPITRMod1.DecodeState(ITR6Don80GGA.AddressDetail.StateCode);
                        spr80GGA_Sheet1.Cells[j, 5].Text = Conversions.ToString(ITR6Don80GGA.AddressDetail.PinCode);
                        spr80GGA_Sheet1.Cells[j, 6].Text = ITR6Don80GGA.DoneePAN;
                        // The 80GGA amounts are written as Text via Conversions.ToString, not as
                        // numeric Values like the other grids, so the cell type decides how they
                        // are parsed back.
                        spr80GGA_Sheet1.Cells[j, 7].Text = Conversions.ToString(ITR6Don80GGA.DonationAmtCash);
                        spr80GGA_Sheet1.Cells[j, 8].Text = Conversions.ToString(ITR6Don80GGA.DonationAmtOtherMode);
                        spr80GGA_Sheet1.Cells[j, 9].Text = Conversions.ToString(ITR6Don80GGA.DonationAmt);
                        spr80GGA_Sheet1.Cells[j, 10].Text = Conversions.ToString(ITR6Don80GGA.EligibleDonationAmt);
                        j = checked(j + 1);
                    }
                }
            }

            // Each donation grid's change handler is called with null sender and null event args,
            // so those handlers must not dereference either argument. These calls run even when
            // every schedule was absent and nothing was written.
            spr80GA_Change(null, null);
            spr80GB_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);
            spr80GGA_Change(null, null);
            spr80RA_Change(null, null);
        }

        /// <summary>
        /// Copies the MAT schedule into three Yes/No combos and the sprMAT sheet. ScheduleMAT,
        /// Additions and Deducts are read without null checks, so they must be present. Only the
        /// two profit adjustment blocks, AdditionsProfUs115JB and DeductionsProfUs115JB, are
        /// guarded.
        /// </summary>
        private void ImportScheduleMAT(ref ITR6JSon ITR6)
        {
            // Only the exact string "1" selects "Yes". Any other value, including null or "0",
            // falls to "No". Setting Text assumes the combo accepts these two strings.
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

            // Every amount goes to column 4 and is parsed with Conversion.Val, so non-numeric text
            // becomes 0. Row 0 holds profit after tax. Rows 1, 16, 31 and 37 are never written by
            // this method.
            sprMAT_Sheet1.Cells[0, 4].Value = Conversion.Val(ITR6.ScheduleMAT.ProfAfterTaxPLAcnt);

            // Rows 2 to 15 hold the additions in fixed order, ending with their total in row 15.
            // Inserting or reordering rows on the sheet would shift every later mapping.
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
            // The total is copied from the JSON rather than summed from rows 2 to 14, so the sheet
            // shows what the file states.
            sprMAT_Sheet1.Cells[15, 4].Value = Conversion.Val(ITR6.ScheduleMAT.Additions.TotAdditions);
            // Rows 17 to 28 hold the deductions in fixed order, ending with the total in row 28.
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
            // Row 29 receives BookProfUs115JB.
            sprMAT_Sheet1.Cells[29, 4].Value = Conversion.Val(ITR6.ScheduleMAT.BookProfUs115JB);

            // This flag is tested against "Y", not "1" like the combo flags above. Any other value
            // writes "No" into row 30 as a string Value.
            if (ITR6.ScheduleMAT.FinancialStamentFlag == "Y")
            {
                sprMAT_Sheet1.Cells[30, 4].Value = "Yes";
            }
            else
            {
                sprMAT_Sheet1.Cells[30, 4].Value = "No";
            }

            // When AdditionsProfUs115JB is null, rows 32 to 36 keep whatever they held before this
            // call.
            if (Information.IsNothing(ITR6.ScheduleMAT.AdditionsProfUs115JB) == false)
            {
                sprMAT_Sheet1.Cells[32, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.AmountsCredited);
                sprMAT_Sheet1.Cells[33, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.AmountsDebited);
                sprMAT_Sheet1.Cells[34, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.OneFifthTransitionAmt);
                sprMAT_Sheet1.Cells[35, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.OthersInclResidualAdjust);
                sprMAT_Sheet1.Cells[36, 4].Value = Conversion.Val(ITR6.ScheduleMAT.AdditionsProfUs115JB.TotalAdditions);
            }

            // Rows 38 to 42 follow the same five-field order as rows 32 to 36 and likewise keep
            // prior contents when DeductionsProfUs115JB is null.
            if (Information.IsNothing(ITR6.ScheduleMAT.DeductionsProfUs115JB) == false)
            {
                sprMAT_Sheet1.Cells[38, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.AmountsCredited);
                sprMAT_Sheet1.Cells[39, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.AmountsDebited);
                sprMAT_Sheet1.Cells[40, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.OneFifthTransitionAmt);
                sprMAT_Sheet1.Cells[41, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.OthersInclResidualAdjust);
                sprMAT_Sheet1.Cells[42, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeductionsProfUs115JB.TotalAdditions);
            }

            // Rows 43 to 46 are written unconditionally from ScheduleMAT's top-level fields,
            // whether or not the blocks above were present.
            sprMAT_Sheet1.Cells[43, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeemedTotalIncUs115JB);
            sprMAT_Sheet1.Cells[44, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeemedTotalIncUs115JBIFSC);
            sprMAT_Sheet1.Cells[45, 4].Value = Conversion.Val(ITR6.ScheduleMAT.DeemedTotalIncUs115JBOther);
            sprMAT_Sheet1.Cells[46, 4].Value = Conversion.Val(ITR6.ScheduleMAT.TaxPayableUs115JB);
        }
    }
}
