/*
 * Fills the form's deduction and asset grids and text boxes from an already parsed ITR2 JSON
 * object, one schedule at a time. Each schedule and each nested list is checked with
 * Information.IsNothing first, so a missing section leaves its controls as they were instead of
 * raising an error. List sections write one grid row per item, starting at row 0, and grow the
 * sheet's RowCount as they go so that a row exists before it is written. Category totals go to
 * text boxes after the rows. The 80GGA and 80GGC grids then have their change handlers invoked
 * with null arguments once their rows are in place, whether or not the schedule was present.
 */
using System.Windows.Forms;
using BriteRex.API21;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR2U_25
    {

        /// <summary>
        /// Imports Schedule 80G (four donee categories plus grand totals), then 80GGA, 80DD, 80U
        /// and 80GGC, in that order. objJSon is taken by ref but is only read here, never
        /// reassigned.
        /// </summary>
        private void ImportSchedule80G_80GGA(ref ITR2U_25MainJson objJSon)
        {
            // i is the target row index, shared by every schedule below and put back to 0 before
            // each new grid is filled; each increment is cast back to short.
            short i = 0;

            // Without Schedule80G, none of the four category blocks or the grand totals run, so
            // those rows and text boxes keep their earlier content.
            if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80G) == false)
            {
                if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don100Percent) == false)
                {
                    if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan) == false)
                    {
                        // Rows are written in the order the list yields them, and the first donee
                        // lands in row 0 because i still holds its initial 0 here.
                        foreach (var iTRJson in objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan)
                        {
                            ITR2U_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson DI = iTRJson;
                            // This growth test compares the list's total Count, not the current
                            // index, with RowCount - 1, and adds one row per pass until RowCount
                            // reaches Count + 2. Example: with Count 5 and RowCount 3, the first
                            // four passes give 4, 5, 6, 7 and the fifth makes no change, so rows 0
                            // to 4 exist with two spare rows below.
                            if (objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan.Count >= spr80GA_Sheet1.RowCount - 1)
                            {
                                // The local is the same SheetView reference as spr80GA_Sheet1, so
                                // raising its RowCount grows the grid itself.
                                FarPoint.Win.Spread.SheetView argospr801 = spr80GA_Sheet1;
                                argospr801.RowCount = spr80GA_Sheet1.RowCount + 1;
                            }

                            spr80GA_Sheet1.Cells[i, (int)clmDonee80G._Name].Text = DI.DoneeWithPanName;
                            spr80GA_Sheet1.Cells[i, (int)clmDonee80G._PAN].Text = DI.DoneePAN;

                            // AddressDetail is dereferenced without a check, so each donee is
                            // expected to carry an address object.
                            spr80GA_Sheet1.Cells[i, (int)clmDonee80G._Addr].Text = DI.AddressDetail.AddrDetail;
                            spr80GA_Sheet1.Cells[i, (int)clmDonee80G._City].Text = DI.AddressDetail.CityOrTownOrDistrict;
                            // The state cell receives the result of TPITRMod1.DecodeState for the
                            // JSON state code, not the raw code.
                            spr80GA_Sheet1.Cells[i, (int)clmDonee80G._State].Text = TPITRMod1.DecodeState(DI.AddressDetail.StateCode);
                            spr80GA_Sheet1.Cells[i, (int)clmDonee80G._Pincode].Text = Conversions.ToString(DI.AddressDetail.PinCode);

                            // Amounts are assigned through Value, which stores the JSON values as
                            // they are, while name, PAN and address fields go through Text.
                            spr80GA_Sheet1.Cells[i, (int)clmDonee80G._AmtCash].Value = DI.DonationAmtCash;
                            spr80GA_Sheet1.Cells[i, (int)clmDonee80G._Ammt].Value = DI.DonationAmtOtherMode;

                            // DonationAmt and EligibleDonationAmt are copied from the JSON, not
                            // recomputed from the cash and other-mode amounts.
                            spr80GA_Sheet1.Cells[i, (int)clmDonee80G._AmountMode].Value = DI.DonationAmt;
                            spr80GA_Sheet1.Cells[i, (int)clmDonee80G._EligibleAmt].Value = DI.EligibleDonationAmt;
                            i = (short)(i + 1);
                        }
                    }

                    // Category totals are taken from the JSON rather than summed from the rows.
                    // They are written whenever Don100Percent exists, even if its donee list is
                    // null.
                    txtCashDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100PercentCash);
                    txtOthDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                    txtAmtDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100Percent);
                    txtELgAmtDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotEligibleDon100Percent);
                }

                if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd) == false)
                {
                    if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan) == false)
                    {
                        // Here the reset sits inside the list check, while categories C and D
                        // reset before it; in every case the loop starts writing at row 0.
                        i = 0;
                        foreach (var iTRJson in objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan)
                        {
                            ITR2U_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson DI = iTRJson;
                            // Uses the same Count-based growth as the first grid, applied to
                            // spr80GB_Sheet1.
                            if (objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= spr80GB_Sheet1.RowCount - 1)
                            {
                                FarPoint.Win.Spread.SheetView argospr80G2 = spr80GB_Sheet1;
                                argospr80G2.RowCount = spr80GB_Sheet1.RowCount + 1;
                            }

                            spr80GB_Sheet1.Cells[i, (int)clmDonee80G._Name].Text = DI.DoneeWithPanName;
                            spr80GB_Sheet1.Cells[i, (int)clmDonee80G._PAN].Text = DI.DoneePAN;

                            spr80GB_Sheet1.Cells[i, (int)clmDonee80G._Addr].Text = DI.AddressDetail.AddrDetail;
                            spr80GB_Sheet1.Cells[i, (int)clmDonee80G._City].Text = DI.AddressDetail.CityOrTownOrDistrict;
                            spr80GB_Sheet1.Cells[i, (int)clmDonee80G._State].Text = TPITRMod1.DecodeState(DI.AddressDetail.StateCode);
                            spr80GB_Sheet1.Cells[i, (int)clmDonee80G._Pincode].Text = Conversions.ToString(DI.AddressDetail.PinCode);

                            spr80GB_Sheet1.Cells[i, (int)clmDonee80G._AmtCash].Value = DI.DonationAmtCash;
                            spr80GB_Sheet1.Cells[i, (int)clmDonee80G._Ammt].Value = DI.DonationAmtOtherMode;

                            spr80GB_Sheet1.Cells[i, (int)clmDonee80G._AmountMode].Value = DI.DonationAmt;
                            spr80GB_Sheet1.Cells[i, (int)clmDonee80G._EligibleAmt].Value = DI.EligibleDonationAmt;

                            i = (short)(i + 1);
                        }
                    }

                    // Totals for this category come straight from the JSON fields, independent of
                    // how many rows were written above.
                    txtCashDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                    txtOthDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                    txtAmtDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                    txtELgAmtDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
                }

                if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd) == false)
                {
                    // Reset happens before the list check, so i is 0 for this grid even if
                    // category B's list was absent.
                    i = 0;
                    if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan) == false)
                    {
                        foreach (var iTRJson in objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan)
                        {
                            ITR2U_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson DI = iTRJson;
                            // Uses the same Count-based growth as the first grid, applied to
                            // spr80GC_Sheet1.
                            if (objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= spr80GC_Sheet1.RowCount - 1)
                            {
                                FarPoint.Win.Spread.SheetView argospr80G3 = spr80GC_Sheet1;
                                argospr80G3.RowCount = spr80GC_Sheet1.RowCount + 1;
                            }

                            spr80GC_Sheet1.Cells[i, (int)clmDonee80G._Name].Text = DI.DoneeWithPanName;
                            spr80GC_Sheet1.Cells[i, (int)clmDonee80G._PAN].Text = DI.DoneePAN;

                            spr80GC_Sheet1.Cells[i, (int)clmDonee80G._Addr].Text = DI.AddressDetail.AddrDetail;
                            spr80GC_Sheet1.Cells[i, (int)clmDonee80G._City].Text = DI.AddressDetail.CityOrTownOrDistrict;
                            spr80GC_Sheet1.Cells[i, (int)clmDonee80G._State].Text = TPITRMod1.DecodeState(DI.AddressDetail.StateCode);
                            spr80GC_Sheet1.Cells[i, (int)clmDonee80G._Pincode].Text = Conversions.ToString(DI.AddressDetail.PinCode);

                            spr80GC_Sheet1.Cells[i, (int)clmDonee80G._AmtCash].Value = DI.DonationAmtCash;
                            spr80GC_Sheet1.Cells[i, (int)clmDonee80G._Ammt].Value = DI.DonationAmtOtherMode;

                            spr80GC_Sheet1.Cells[i, (int)clmDonee80G._AmountMode].Value = DI.DonationAmt;
                            spr80GC_Sheet1.Cells[i, (int)clmDonee80G._EligibleAmt].Value = DI.EligibleDonationAmt;
                            i = (short)(i + 1);
                        }
                    }

                    txtCashDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                    txtOthDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                    txtAmtDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
                    txtELgAmtDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
                }

                if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd) == false)
                {
                    // The counter is reset again so category D fills its own grid from row 0.
                    i = 0;
                    if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan) == false)
                    {
                        foreach (var iTRJson in objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan)
                        {
                            ITR2U_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson DI = iTRJson;
                            // Uses the same Count-based growth as the first grid, applied to
                            // spr80GD_Sheet1.
                            if (objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= spr80GD_Sheet1.RowCount - 1)
                            {
                                FarPoint.Win.Spread.SheetView argospr80G4 = spr80GD_Sheet1;
                                argospr80G4.RowCount = spr80GD_Sheet1.RowCount + 1;
                            }

                            spr80GD_Sheet1.Cells[i, (int)clmDonee80G._Name].Text = DI.DoneeWithPanName;
                            spr80GD_Sheet1.Cells[i, (int)clmDonee80G._PAN].Text = DI.DoneePAN;

                            spr80GD_Sheet1.Cells[i, (int)clmDonee80G._Addr].Text = DI.AddressDetail.AddrDetail;
                            spr80GD_Sheet1.Cells[i, (int)clmDonee80G._City].Text = DI.AddressDetail.CityOrTownOrDistrict;
                            spr80GD_Sheet1.Cells[i, (int)clmDonee80G._State].Text = TPITRMod1.DecodeState(DI.AddressDetail.StateCode);
                            spr80GD_Sheet1.Cells[i, (int)clmDonee80G._Pincode].Text = Conversions.ToString(DI.AddressDetail.PinCode);
                            // From here this grid writes by literal column index instead of
                            // clmDonee80G names, placing ArnNbr at column 6 and the four amounts
                            // at columns 7 to 10.
                            spr80GD_Sheet1.Cells[i, 6].Value = DI.ArnNbr;

                            spr80GD_Sheet1.Cells[i, 7].Value = DI.DonationAmtCash;
                            spr80GD_Sheet1.Cells[i, 8].Value = DI.DonationAmtOtherMode;

                            spr80GD_Sheet1.Cells[i, 9].Value = DI.DonationAmt;
                            spr80GD_Sheet1.Cells[i, 10].Value = DI.EligibleDonationAmt;
                            i = (short)(i + 1);
                        }
                    }

                    // These totals are written whenever Don50PercentApprReqd exists, whether or
                    // not its donee list was present.
                    txtCashDonationd.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                    txtOthDonationD.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                    txtAmtDonationD.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                    txtELgAmtDonationD.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
                }

                // Grand totals across all categories are read from Schedule80G itself, and they
                // are written even when every category object is null.
                txtTotalCashDonat80G.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.TotalDonationsUs80GCash);
                txtTotalOthDonat80G.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.TotalDonationsUs80GOtherMode);
                txtTotalDonations.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.TotalDonationsUs80G);
                txtTotalElgDonation.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.TotalEligibleDonationsUs80G);
            }

            // 80GGA is filled from row 0 only when the schedule exists; its counter reset sits
            // inside this check.
            if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80GGA) == false)
            {
                i = 0;
                if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80GGA.DonationDtlsSciRsrchRuralDev) == false)
                {
                    foreach (var iTRJson in objJSon.ITR.ITR2.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
                    {
                        ITR2U_25MainJson.ITRJson.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson DI = iTRJson;
                        // Unlike the 80G grids, growth here tests the current row index: when i
                        // reaches RowCount - 1, one row is added before writing, so a blank row
                        // always remains below the last filled one. Example: with RowCount 3 and i
                        // 2, RowCount becomes 4, row 2 is filled and row 3 stays empty.
                        if (i >= spr80GGA_Sheet1.RowCount - 1)
                        {
                            FarPoint.Win.Spread.SheetView argospr80GGA1 = spr80GGA_Sheet1;
                            argospr80GGA1.RowCount = spr80GGA_Sheet1.RowCount + 1;
                        }

                        // The clause goes in through Value, while the amount columns below are
                        // converted to strings and set through Text, unlike the 80G grids, which
                        // store amounts through Value.
                        spr80GGA_Sheet1.Cells[i, cl80GGAOS._Clause].Value = DI.RelevantClauseUndrDedClaimed;
                        spr80GGA_Sheet1.Cells[i, cl80GGAOS._NameOfDonee].Text = DI.NameOfDonee;
                        spr80GGA_Sheet1.Cells[i, cl80GGAOS._AddOfDonee].Text = DI.AddressDetail.AddrDetail;
                        spr80GGA_Sheet1.Cells[i, cl80GGAOS._City_District].Text = DI.AddressDetail.CityOrTownOrDistrict;
                        spr80GGA_Sheet1.Cells[i, cl80GGAOS._State].Text = TPITRMod1.DecodeState(DI.AddressDetail.StateCode);
                        spr80GGA_Sheet1.Cells[i, cl80GGAOS._Pincode].Text = Conversions.ToString(DI.AddressDetail.PinCode);
                        spr80GGA_Sheet1.Cells[i, cl80GGAOS._PAN_Of_Donee].Text = DI.DoneePAN;
                        spr80GGA_Sheet1.Cells[i, cl80GGAOS._Amt_Donation_Cash].Text = Conversions.ToString(DI.DonationAmtCash);
                        spr80GGA_Sheet1.Cells[i, cl80GGAOS._Amt_Donation_OtherModes].Text = Conversions.ToString(DI.DonationAmtOtherMode);
                        spr80GGA_Sheet1.Cells[i, cl80GGAOS._Amt_Donation].Text = Conversions.ToString(DI.DonationAmt);
                        spr80GGA_Sheet1.Cells[i, cl80GGAOS._Eligible_Amt_Donation].Text = Conversions.ToString(DI.EligibleDonationAmt);
                        i = (short)(i + 1);
                    }
                }
            }
            // Called with null sender and event args after the 80GGA block, so it runs even when
            // Schedule80GGA is absent and the grid was left untouched.
            spr80GGA_Change(null, null);

            // 80DD is a single object, so at most row 0 is written. With i at 0, the growth test
            // adds a row only when the sheet has one row or none.
            i = 0;
            if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80DD) == false)
            {
                if (i >= spr80DD_Sheet1.RowCount - 1)
                {
                    FarPoint.Win.Spread.SheetView argospr80DD1 = spr80DD_Sheet1;
                    argospr80DD1.RowCount = spr80DD_Sheet1.RowCount + 1;
                }

                spr80DD_Sheet1.Cells[i, 0].Value = objJSon.ITR.ITR2.Schedule80DD.NatureOfDisability;
                // Conversion.Val reads the leading number of the value's text. The amount cell is
                // written only for a positive result, so a zero or non-numeric amount leaves
                // whatever the cell already held.
                if (Conversion.Val(objJSon.ITR.ITR2.Schedule80DD.DeductionAmount) > 0)
                {
                    spr80DD_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80DD.DeductionAmount);
                }
                spr80DD_Sheet1.Cells[i, 2].Value = objJSon.ITR.ITR2.Schedule80DD.DependentType;
                spr80DD_Sheet1.Cells[i, 3].Text = objJSon.ITR.ITR2.Schedule80DD.DependentPan;
                spr80DD_Sheet1.Cells[i, 4].Text = objJSon.ITR.ITR2.Schedule80DD.DependentAadhaar;
                // The filing date is reformatted as dd/MM/yyyy only when Information.IsDate
                // accepts it; otherwise column 5 is left unchanged.
                if (Information.IsDate(objJSon.ITR.ITR2.Schedule80DD.Form10IAFilingDate))
                {
                    spr80DD_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.Schedule80DD.Form10IAFilingDate), "dd/MM/yyyy");
                }
                spr80DD_Sheet1.Cells[i, 6].Text = objJSon.ITR.ITR2.Schedule80DD.Form10IAAckNum;
                spr80DD_Sheet1.Cells[i, 7].Text = objJSon.ITR.ITR2.Schedule80DD.UDIDNum;
                spr80DD_Sheet1.Cells[i, 8].Value = objJSon.ITR.ITR2.Schedule80DD.TypeOfDisability;
                spr80DD_Sheet1.Cells[i, 9].Text = objJSon.ITR.ITR2.Schedule80DD.FormAckNum11A;
                i = (short)(i + 1);
            }

            // Follows the same single-row pattern as 80DD but without the dependent type, PAN and
            // Aadhaar columns, so the filing date moves to column 2 and the remaining fields shift
            // left.
            i = 0;
            if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80U) == false)
            {
                if (i >= spr80U_Sheet1.RowCount - 1)
                {
                    FarPoint.Win.Spread.SheetView argospr80U1 = spr80U_Sheet1;
                    argospr80U1.RowCount = spr80U_Sheet1.RowCount + 1;
                }

                spr80U_Sheet1.Cells[i, 0].Value = objJSon.ITR.ITR2.Schedule80U.NatureOfDisability;
                // As with 80DD, only a positive Conversion.Val result is written, so zero or
                // non-numeric amounts leave column 1 as it was.
                if (Conversion.Val(objJSon.ITR.ITR2.Schedule80U.DeductionAmount) > 0)
                {
                    spr80U_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80U.DeductionAmount);
                }

                // An unparseable or missing filing date leaves column 2 untouched while the rest
                // of the row is still filled.
                if (Information.IsDate(objJSon.ITR.ITR2.Schedule80U.Form10IAFilingDate))
                {
                    spr80U_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.Schedule80U.Form10IAFilingDate), "dd/MM/yyyy");
                }
                spr80U_Sheet1.Cells[i, 3].Text = objJSon.ITR.ITR2.Schedule80U.Form10IAAckNum;
                spr80U_Sheet1.Cells[i, 4].Text = objJSon.ITR.ITR2.Schedule80U.UDIDNum;
                spr80U_Sheet1.Cells[i, 5].Value = objJSon.ITR.ITR2.Schedule80U.TypeOfDisability;
                spr80U_Sheet1.Cells[i, 6].Text = objJSon.ITR.ITR2.Schedule80U.FormAckNum11A;
                i = (short)(i + 1);
            }

            // 80GGC is a list again, reset to row 0, and it grows by index in the same way as the
            // 80GGA grid.
            i = 0;
            if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80GGC) == false)
            {
                if (Information.IsNothing(objJSon.ITR.ITR2.Schedule80GGC.Schedule80GGCDetails) == false)
                {
                    foreach (var objSched80Details in objJSon.ITR.ITR2.Schedule80GGC
                        .Schedule80GGCDetails)
                    {
                        ITR2U_25MainJson.ITRJson.Schedule80GGCJSon.Schedule80GGCDetailsJson argobjSched80Details = objSched80Details;
                        if (i >= spr80GGC_Sheet1.RowCount - 1)
                        {
                            FarPoint.Win.Spread.SheetView argospr80GGC1 = spr80GGC_Sheet1;
                            argospr80GGC1.RowCount = spr80GGC_Sheet1.RowCount + 1;
                        }

                        // A donation date that IsDate rejects leaves the date cell unchanged while
                        // the amount, reference and IFSC cells are still written.
                        if (Information.IsDate(argobjSched80Details.DonationDate))
                        {
                            spr80GGC_Sheet1.Cells[i, c80GGC._Date].Text = Strings.Format(Conversions.ToDate(argobjSched80Details.DonationDate), "dd/MM/yyyy");
                        }
                        // All four amounts are converted to strings and set through Text, in the
                        // same way as the 80GGA grid.
                        spr80GGC_Sheet1.Cells[i, c80GGC._Amt_Cash].Text = Conversions.ToString(argobjSched80Details.DonationAmtCash);
                        spr80GGC_Sheet1.Cells[i, c80GGC._Amt_Other].Text = Conversions.ToString(argobjSched80Details.DonationAmtOtherMode);
                        spr80GGC_Sheet1.Cells[i, c80GGC._Tot_Amt].Text = Conversions.ToString(argobjSched80Details.DonationAmt);
                        spr80GGC_Sheet1.Cells[i, c80GGC._Eligible_Amt].Text = Conversions.ToString(argobjSched80Details.EligibleDonationAmt);
                        spr80GGC_Sheet1.Cells[i, c80GGC._TransactRef].Text = argobjSched80Details.TransactionRefNum;
                        spr80GGC_Sheet1.Cells[i, c80GGC._IFSC].Text = argobjSched80Details.IFSCCode;
                        i = (short)(i + 1);
                    }
                }
            }
            // Like the 80GGA handler, this is invoked unconditionally with null arguments after
            // the loop, so it runs even when Schedule80GGC is absent.
            spr80GGC_Change(null, null);
        }

        /// <summary>
        /// Copies Schedule AL into the immovable asset grid, fixed cells of the movable asset sheet
        /// and the liability text box. Nothing happens at all when ScheduleAL is null.
        /// </summary>
        private void ImportScheduleAL(ref ITR2U_25MainJson objJSon)
        {
            if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleAL) == false)
            {
                short i = 0;
                // Immovable assets fill sprImmovableAsset_Sheet1 from row 0, one row per entry,
                // with the same index-based growth as the 80GGA grid.
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleAL.ImmovableDetails) == false)
                {
                    foreach (var iTRJson in objJSon.ITR.ITR2.ScheduleAL.ImmovableDetails)
                    {
                        ITR2U_25MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson Immovable = iTRJson;
                        if (i >= sprImmovableAsset_Sheet1.RowCount - 1)
                        {
                            FarPoint.Win.Spread.SheetView argosprImmovable1 = sprImmovableAsset_Sheet1;
                            argosprImmovable1.RowCount = sprImmovableAsset_Sheet1.RowCount + 1;
                        }

                        sprImmovableAsset_Sheet1.Cells[i, (int)clmImmovable._Desc].Text = Immovable.Description;
                        // AddressAL is dereferenced directly, so each immovable entry needs an
                        // address object.
                        sprImmovableAsset_Sheet1.Cells[i, (int)clmImmovable._ResidencNo].Text = Immovable.AddressAL.ResidenceNo;
                        sprImmovableAsset_Sheet1.Cells[i, (int)clmImmovable._ResidencName].Text = Immovable.AddressAL.ResidenceName;
                        sprImmovableAsset_Sheet1.Cells[i, (int)clmImmovable._RoadStreet].Text = Immovable.AddressAL.RoadOrStreet;
                        sprImmovableAsset_Sheet1.Cells[i, (int)clmImmovable._Locality].Text = Immovable.AddressAL.LocalityOrArea;
                        sprImmovableAsset_Sheet1.Cells[i, (int)clmImmovable._CityTownDist].Text = Immovable.AddressAL.CityOrTownOrDistrict;
                        sprImmovableAsset_Sheet1.Cells[i, (int)clmImmovable._State].Text = TPITRMod1.DecodeState(Immovable.AddressAL.StateCode);
                        // The ?? turns a null code into an empty string for the comparison, so
                        // only the exact string "91" counts as India. Any other code, null
                        // included, goes to TPITRMod1.GetCountryName unchanged.
                        if ((Immovable.AddressAL.CountryCode ?? "") == ("91"))
                        {
                            sprImmovableAsset_Sheet1.Cells[i, (int)clmImmovable._Country].Text = "INDIA-91";
                        }
                        else
                        {
                            sprImmovableAsset_Sheet1.Cells[i, (int)clmImmovable._Country].Text = TPITRMod1.GetCountryName(Immovable.AddressAL.CountryCode);
                        }
                        // PinCode is always written first and then overwritten by ZipCode for any
                        // code other than "91", so a foreign address ends with ZipCode in this
                        // column.
                        sprImmovableAsset_Sheet1.Cells[i, (int)clmImmovable._Pincode].Text = Conversions.ToString(Immovable.AddressAL.PinCode);
                        if ((Immovable.AddressAL.CountryCode ?? "") != ("91"))
                        {
                            sprImmovableAsset_Sheet1.Cells[i, (int)clmImmovable._Pincode].Text = Immovable.AddressAL.ZipCode;
                        }
                        // The asset amount is stored as a string in the column named _Level.
                        sprImmovableAsset_Sheet1.Cells[i, (int)clmImmovable._Level].Text = Conversions.ToString(Immovable.Amount);
                        i = (short)(i + 1);
                    }
                }

                // Movable assets map to fixed cells in column 1 of sprSchAL17_Sheet1. Rows 5 to 9
                // take deposits, shares, insurance, loans and cash, and rows 1 to 3 take
                // jewellery, art and vehicles; rows 0 and 4 are not written here.
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleAL.MovableAsset) == false)
                {
                    sprSchAL17_Sheet1.Cells[5, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.DepositsInBank);
                    sprSchAL17_Sheet1.Cells[6, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.SharesAndSecurities);
                    sprSchAL17_Sheet1.Cells[7, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.InsurancePolicies);
                    sprSchAL17_Sheet1.Cells[8, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.LoansAndAdvancesGiven);
                    sprSchAL17_Sheet1.Cells[9, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.CashInHand);
                    sprSchAL17_Sheet1.Cells[1, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.JewelleryBullionEtc);
                    sprSchAL17_Sheet1.Cells[2, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt);
                    sprSchAL17_Sheet1.Cells[3, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts);
                }

                // The liability amount is written whenever ScheduleAL exists, whether or not
                // either asset section was present.
                txtScheduleAL.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.LiabilityInRelatAssets);
            }
        }
    }
}
