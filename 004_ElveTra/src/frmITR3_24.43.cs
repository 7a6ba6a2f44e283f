/*
 * Copies an already-deserialized ITR3 return into this form's controls, one schedule per method:
 * 80G, 80D and 80RA. The 80G and 80RA importers write one donee per row into spreadsheet sheets,
 * growing each sheet as they go, then put the schedule's totals into text boxes. The 80D importer
 * maps the senior-citizen flags onto combo-box positions and copies the amounts into text boxes.
 * Each method returns without touching the form when its schedule is null. The methods share no
 * state except the form's controls, and none of them needs the others to run first.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3_24
    {
        /// <summary>
        /// Fills four grids (spr80GA to spr80GD) and their total boxes, one per donation category,
        /// then the overall 80G totals. The ref parameter is only read here. Sections A to C use
        /// the same ten-column layout. Section D puts the ARN number in column 6, which pushes its
        /// four amount columns one place right, to 7 through 10.
        /// </summary>
        private void ImportSchedule80G(ref ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // A null Schedule80G leaves every 80G grid and text box as it was, the grand totals
            // included.
            if (!(ITR3.Schedule80G == null))
            {
                // Row counter shared by all four sections. Section A uses its starting value of 0,
                // and sections B, C and D reset it to 0 so that each grid fills from its first
                // row.
                short i = 0;
                // A null category skips both its grid and its four total boxes. The text boxes of
                // the categories that are present are still set.
                if (!(ITR3.Schedule80G.Don100Percent == null))
                {
                    // When the donee list is null but the category is present, the grid is left
                    // alone and only the category totals below are written.
                    if (!(ITR3.Schedule80G.Don100Percent.DoneeWithPan == null))
                    {
                        foreach (ITR3_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson json in ITR3.Schedule80G.Don100Percent.DoneeWithPan)
                        {
                            // The growth test compares the list's Count, not the counter, with
                            // RowCount - 1, so the sheet gains one row on each pass while Count
                            // stays at or above that mark. Example: Count 3 and RowCount 2 give
                            // RowCount 3, 4 and then 5 over the three passes, while rows 0 to 2
                            // are written. If the sheet already has more than Count + 1 rows, it
                            // is never grown.
                            if (ITR3.Schedule80G.Don100Percent.DoneeWithPan.Count >= spr80GA_Sheet1.RowCount - 1)
                                spr80GA_Sheet1.RowCount += 1;
                            // Cells are assigned out of column order. The layout is name 0,
                            // address 1, city 2, state 3, PIN 4, PAN 5 and amounts 6 to 9.
                            spr80GA_Sheet1.Cells[i, 0].Text = json.DoneeWithPanName;
                            spr80GA_Sheet1.Cells[i, 5].Text = json.DoneePAN;
                            spr80GA_Sheet1.Cells[i, 1].Text = json.AddressDetail.AddrDetail;
                            spr80GA_Sheet1.Cells[i, 2].Text = json.AddressDetail.CityOrTownOrDistrict;
                            // The stored state code goes through TPITRMod1.DecodeState before
                            // display, so the grid holds that method's result and not the raw
                            // code.
                            spr80GA_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(json.AddressDetail.StateCode);
                            // The numeric PIN is turned into text with the Visual Basic
                            // Conversions helper.
                            spr80GA_Sheet1.Cells[i, 4].Text = Conversions.ToString(json.AddressDetail.PinCode);
                            // Amounts go into Value rather than Text, so the cell keeps the value
                            // as given instead of a formatted string.
                            spr80GA_Sheet1.Cells[i, 6].Value = json.DonationAmtCash;
                            spr80GA_Sheet1.Cells[i, 7].Value = json.DonationAmtOtherMode;
                            spr80GA_Sheet1.Cells[i, 8].Value = json.DonationAmt;
                            spr80GA_Sheet1.Cells[i, 9].Value = json.EligibleDonationAmt;
                            // The checked short increment throws OverflowException if a list goes
                            // past 32767 entries.
                            i = checked((short)(i + 1));
                        }
                    }

                    // These totals come from the return's own total fields; they are not summed
                    // from the grid rows just written.
                    txtCashDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100PercentCash);
                    txtOthDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                    txtAmtDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100Percent);
                    txtELgAmtDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotEligibleDon100Percent);
                }

                if (!(ITR3.Schedule80G.Don50PercentNoApprReqd == null))
                {
                    // Reset so that category B starts at row 0 of its own sheet, not after A's
                    // last row.
                    i = 0;
                    if (!(ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan == null))
                    {
                        foreach (ITR3_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson json in ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan)
                        {
                            // Same Count-based growth rule as section A, applied to the B sheet.
                            if (ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= spr80GB_Sheet1.RowCount - 1)
                                spr80GB_Sheet1.RowCount += 1;
                            spr80GB_Sheet1.Cells[i, 0].Text = json.DoneeWithPanName;
                            spr80GB_Sheet1.Cells[i, 5].Text = json.DoneePAN;
                            spr80GB_Sheet1.Cells[i, 1].Text = json.AddressDetail.AddrDetail;
                            spr80GB_Sheet1.Cells[i, 2].Text = json.AddressDetail.CityOrTownOrDistrict;
                            spr80GB_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(json.AddressDetail.StateCode);
                            spr80GB_Sheet1.Cells[i, 4].Text = Conversions.ToString(json.AddressDetail.PinCode);
                            spr80GB_Sheet1.Cells[i, 6].Value = json.DonationAmtCash;
                            spr80GB_Sheet1.Cells[i, 7].Value = json.DonationAmtOtherMode;
                            spr80GB_Sheet1.Cells[i, 8].Value = json.DonationAmt;
                            spr80GB_Sheet1.Cells[i, 9].Value = json.EligibleDonationAmt;
                            i = checked((short)(i + 1));
                        }
                    }

                    txtCashDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                    txtOthDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                    txtAmtDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                    txtELgAmtDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
                }

                // Category C follows the same steps and column layout as A and B, writing into
                // spr80GC and the C text boxes.
                if (!(ITR3.Schedule80G.Don100PercentApprReqd == null))
                {
                    i = 0;
                    if (!(ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan == null))
                    {
                        foreach (ITR3_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson json in ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan)
                        {
                            if (ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= spr80GC_Sheet1.RowCount - 1)
                                spr80GC_Sheet1.RowCount += 1;
                            spr80GC_Sheet1.Cells[i, 0].Text = json.DoneeWithPanName;
                            spr80GC_Sheet1.Cells[i, 5].Text = json.DoneePAN;
                            spr80GC_Sheet1.Cells[i, 1].Text = json.AddressDetail.AddrDetail;
                            spr80GC_Sheet1.Cells[i, 2].Text = json.AddressDetail.CityOrTownOrDistrict;
                            spr80GC_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(json.AddressDetail.StateCode);
                            spr80GC_Sheet1.Cells[i, 4].Text = Conversions.ToString(json.AddressDetail.PinCode);
                            spr80GC_Sheet1.Cells[i, 6].Value = json.DonationAmtCash;
                            spr80GC_Sheet1.Cells[i, 7].Value = json.DonationAmtOtherMode;
                            spr80GC_Sheet1.Cells[i, 8].Value = json.DonationAmt;
                            spr80GC_Sheet1.Cells[i, 9].Value = json.EligibleDonationAmt;
                            i = checked((short)(i + 1));
                        }
                    }

                    txtCashDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                    txtOthDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                    txtAmtDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
                    txtELgAmtDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
                }

                // Category D also carries an ARN number, so its grid has eleven columns.
                if (!(ITR3.Schedule80G.Don50PercentApprReqd == null))
                {
                    i = 0;
                    if (!(ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan == null))
                    {
                        foreach (var Don50PercentApprReqdDoneeWithPan in ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan)
                        {
                            // Same Count-based growth rule as the other sections, applied to the D
                            // sheet.
                            if (ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= spr80GD_Sheet1.RowCount - 1)
                                spr80GD_Sheet1.RowCount += 1;
                            spr80GD_Sheet1.Cells[i, 0].Text = Don50PercentApprReqdDoneeWithPan.DoneeWithPanName;
                            spr80GD_Sheet1.Cells[i, 5].Text = Don50PercentApprReqdDoneeWithPan.DoneePAN;
                            // The ARN text takes column 6, between PAN and the amounts.
                            spr80GD_Sheet1.Cells[i, 6].Text = Don50PercentApprReqdDoneeWithPan.ArnNbr;
                            spr80GD_Sheet1.Cells[i, 1].Text = Don50PercentApprReqdDoneeWithPan.AddressDetail.AddrDetail;
                            spr80GD_Sheet1.Cells[i, 2].Text = Don50PercentApprReqdDoneeWithPan.AddressDetail.CityOrTownOrDistrict;
                            spr80GD_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(Don50PercentApprReqdDoneeWithPan.AddressDetail.StateCode);
                            spr80GD_Sheet1.Cells[i, 4].Text = Conversions.ToString(Don50PercentApprReqdDoneeWithPan.AddressDetail.PinCode);
                            // Amount columns run 7 to 10 here, one place right of the other three
                            // grids.
                            spr80GD_Sheet1.Cells[i, 7].Value = Don50PercentApprReqdDoneeWithPan.DonationAmtCash;
                            spr80GD_Sheet1.Cells[i, 8].Value = Don50PercentApprReqdDoneeWithPan.DonationAmtOtherMode;
                            spr80GD_Sheet1.Cells[i, 9].Value = Don50PercentApprReqdDoneeWithPan.DonationAmt;
                            spr80GD_Sheet1.Cells[i, 10].Value = Don50PercentApprReqdDoneeWithPan.EligibleDonationAmt;
                            i = checked((short)(i + 1));
                        }
                    }

                    txtCashDonationd.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                    txtOthDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                    txtAmtDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                    txtELgAmtDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
                }

                // The schedule-wide totals are written whenever Schedule80G is present, even if
                // all four categories were null.
                txtTotalCashDonat80G.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80GCash);
                txtTotalOthDonat80G.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80GOtherMode);
                txtTotalDonations.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80G);
                txtTotalElgDonation.Text = Conversions.ToString(ITR3.Schedule80G.TotalEligibleDonationsUs80G);
            }
        }

        /// <summary>
        /// Sets the two senior-citizen combo boxes and the fifteen 80D amount boxes from
        /// Sec80DSelfFamSrCtznHealth. A null Schedule80D changes nothing.
        /// </summary>
        private void ImportSchedule80D(ref ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!(ITR3.Schedule80D == null))
            {
                // CompareString with false does a binary, case-sensitive match, so "y" does not
                // select anything. It treats a null string as empty. A flag that matches none of
                // the three codes leaves the combo's current selection unchanged.
                if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "Y", false) == 0)
                {
                    // Combo positions are fixed by code: Y is index 0, N is 1 and S is 2. The
                    // combo's item order must match.
                    cboSeniorCitizenFlag.SelectedIndex = 0;
                }
                else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "N", false) == 0)
                {
                    cboSeniorCitizenFlag.SelectedIndex = 1;
                }
                else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "S", false) == 0)
                {
                    cboSeniorCitizenFlag.SelectedIndex = 2;
                }

                txtSelfAndFamily.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
                txtHealthInsPremSlfFam.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);

                // The parents flag uses the codes Y, N and P instead of Y, N and S, under the same
                // case-sensitive rule and with no change when nothing matches.
                if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "Y", false) == 0)
                {
                    cboParentsSeniorCitizenFlag.SelectedIndex = 0;
                }
                else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "N", false) == 0)
                {
                    cboParentsSeniorCitizenFlag.SelectedIndex = 1;
                }
                else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "P", false) == 0)
                {
                    // P maps to index 2 of the parents combo, which mirrors S on the
                    // self-and-family combo.
                    cboParentsSeniorCitizenFlag.SelectedIndex = 2;
                }

                txtParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
                txtHlthInsPremParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
                txtPrevHlthChckUpParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
                txtParentsSeniorCitizen.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
                txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);
                // The eligible deduction is copied as given from the return; nothing here
                // recomputes it from the amounts above.
                txtEligibleAmountOfDedn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);
            }
        }

        /// <summary>
        /// Writes each research-association donation into spr80RA and the four 80RA totals into
        /// text boxes. Unlike 80G, the totals are written only when the donation list is non-null.
        /// </summary>
        private void ImportSchedule80RA(ref ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!(ITR3.Schedule80RA == null))
            {
                // A null donation list skips both the grid and the totals, even when Schedule80RA
                // itself exists.
                if (!(ITR3.Schedule80RA.DonationDtlsRsrchAssctn == null))
                {
                    // An int counter, so the checked increment overflows only past int.MaxValue
                    // entries.
                    int i = 0;
                    foreach (var json in ITR3.Schedule80RA.DonationDtlsRsrchAssctn)
                    {
                        // Growth depends on the counter, so one spare row stays after the last one
                        // written. Example: RowCount 1 with three donations grows to 2, 3 and then
                        // 4, and rows 0 to 2 are filled.
                        if (i >= spr80RA_Sheet1.RowCount - 1)
                            spr80RA_Sheet1.RowCount += 1;

                        // Columns 0 to 5 hold name, address, city, decoded state, PIN and PAN in
                        // order; 6 to 9 hold cash, other-mode, total and eligible amounts.
                        spr80RA_Sheet1.Cells[i, 0].Text = json.NameOfDonee;
                        spr80RA_Sheet1.Cells[i, 1].Text = json.AddressDetail.AddrDetail;
                        spr80RA_Sheet1.Cells[i, 2].Text = json.AddressDetail.CityOrTownOrDistrict;
                        spr80RA_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(json.AddressDetail.StateCode);
                        spr80RA_Sheet1.Cells[i, 4].Text = Conversions.ToString(json.AddressDetail.PinCode);
                        spr80RA_Sheet1.Cells[i, 5].Text = json.DoneePAN;
                        // Amounts are stored in Value, not Text, as in the 80G grids.
                        spr80RA_Sheet1.Cells[i, 6].Value = json.DonationAmtCash;
                        spr80RA_Sheet1.Cells[i, 7].Value = json.DonationAmtOtherMode;
                        spr80RA_Sheet1.Cells[i, 8].Value = json.DonationAmt;
                        spr80RA_Sheet1.Cells[i, 9].Value = json.EligibleDonationAmt;
                        i = checked(i + 1);
                    }

                    // Totals come from the return's own fields; they are not added up from the
                    // rows.
                    txt80RACash.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationAmtCash80RA);
                    txt80RAOthMode.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationAmtOtherMode80RA);
                    txt8RADonation.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationsUs80RA);
                    txt80RAEligibleDon.Text = Conversions.ToString(ITR3.Schedule80RA.TotalEligibleDonationAmt80RA);
                }
            }
        }
    }
}
