/*
 * Copies several schedules from a deserialized BriteRex.API21.ITR2_25MainJson object into the
 * FarPoint Spread grids and text boxes of frmITR2_25. One method handles the schedules in a fixed
 * order: special persons, special-rate income, exempt income, tax payments, the TDS and TCS
 * schedules, then pass-through income. Each block is skipped when its schedule object is null. A
 * block writes one sheet row by row using the shared cursor iCurrRow, which is reset to zero
 * first, then copies the schedule's totals from the JSON into a text box rather than adding up the
 * grid. After some grids are filled, their change handlers are called directly so the form's
 * recalculation runs on the loaded data.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Only reads objJSon and never assigns it, despite the ref modifier. The blocks run
        /// independently, so a missing schedule leaves its grid and total box exactly as they were.
        /// Nothing here clears rows below the last row written, and nothing sets text boxes whose
        /// schedule is null.
        /// </summary>
        private void ImportScheduleSPI_SI_PTI_EI_IT_TDS_1_2_3(ref BriteRex.API21.ITR2_25MainJson objJSon)
        {
            // Row cursor shared by every block. It is reset before each grid so each schedule
            // starts writing at row 0 of its own sheet.
            int iCurrRow;

            // Both the schedule and its list must be non-null, because the foreach would otherwise
            // enumerate a null reference.
            if (objJSon.ITR.ITR2.ScheduleSPI != null && objJSon.ITR.ITR2.ScheduleSPI.SpecifiedPerson != null)
            {
                iCurrRow = 0;
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleSPIJson.SpecifiedPersonJson st in objJSon.ITR.ITR2.ScheduleSPI.SpecifiedPerson)
                {
                    // Unlike the other grids, this one compares against NonEmptyRowCount, the rows
                    // that hold data, rather than RowCount. If the sheet holds no data,
                    // NonEmptyRowCount - 1 is -1, so a row is added before row 0 is written.
                    if (iCurrRow >= sprMinorIncome_Sheet1.NonEmptyRowCount - 1)
                        sprMinorIncome_Sheet1.RowCount += 1;
                    sprMinorIncome_Sheet1.Cells[iCurrRow, 0].Text = st.SpecifiedPersonName;
                    sprMinorIncome_Sheet1.Cells[iCurrRow, 1].Text = st.PANofSpecPerson;
                    sprMinorIncome_Sheet1.Cells[iCurrRow, 2].Text = st.AaadhaarOfSpecPerson;
                    sprMinorIncome_Sheet1.Cells[iCurrRow, 3].Text = st.ReltnShip;
                    // The amount is converted to text. Column 5 receives the raw value through
                    // Value, so the cell type on that column decides how it is shown.
                    sprMinorIncome_Sheet1.Cells[iCurrRow, 4].Text = Conversions.ToString(st.AmtIncluded);
                    sprMinorIncome_Sheet1.Cells[iCurrRow, 5].Value = st.HeadIncIncluded;
                    iCurrRow = iCurrRow + 1;
                }
            }
            // Reset here, outside the null check, so later blocks are not affected by whether this
            // schedule exists.
            iCurrRow = 0;
            if (objJSon.ITR.ITR2.ScheduleSI != null && objJSon.ITR.ITR2.ScheduleSI.SplCodeRateTax != null)
            {
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleSIJson.SplCodeRateTaxJson st in objJSon.ITR.ITR2.ScheduleSI.SplCodeRateTax)
                {
                    // Only entries whose income parses above zero get a row. Skipped entries do
                    // not advance iCurrRow, so written rows stay contiguous. Conversion.Val
                    // returns 0 for text that does not start with a number.
                    if (Conversion.Val(st.SplRateInc) > 0)
                    {
                        // Grows the sheet only when the cursor has passed the last existing row,
                        // so no spare empty row is kept here, unlike the grids that test RowCount
                        // - 1.
                        if (iCurrRow >= sprIncChargebleIT3_Sheet1.RowCount)
                            sprIncChargebleIT3_Sheet1.RowCount += 1;
                        sprIncChargebleIT3_Sheet1.Cells[iCurrRow, 0].Value = st.SecCode;
                        // The percentage is stored as a fraction. For example, a SplRatePercent of
                        // "20" gives Val 20, which divided by 100 is 0.2.
                        sprIncChargebleIT3_Sheet1.Cells[iCurrRow, 1].Text = Conversions.ToString(Conversion.Val(st.SplRatePercent) / 100);
                        sprIncChargebleIT3_Sheet1.Cells[iCurrRow, 2].Text = Conversions.ToString(st.SplRateInc);
                        sprIncChargebleIT3_Sheet1.Cells[iCurrRow, 4].Text = Conversions.ToString(st.SplRateIncTax);
                        // Column 3 starts with the tax from the JSON. The block below may replace
                        // it when that tax is zero.
                        sprIncChargebleIT3_Sheet1.Cells[iCurrRow, 3].Text = Conversions.ToString(st.SplTaxIncome);
                        // Takes effect only when the JSON tax is zero and income exists. In that
                        // case column 3 is computed from clsITRCalc.SIRate instead of left at
                        // zero.
                        if (Conversion.Val(st.SplTaxIncome) == 0 & Conversion.Val(st.SplRateInc) > 0)
                        {
                            var itrCalc = new clsITRCalc();
                            // Column 3 ends up as the smaller of the SIRate result and the income.
                            // For example, if SIRate returns 15000 and SplRateInc is 10000, column
                            // 3 becomes 10000. If SIRate returns 8000, column 3 becomes 8000.
                            if (itrCalc.SIRate(st.SplRateIncTax, st.SplRatePercent) > Conversion.Val(st.SplRateInc))
                            {
                                sprIncChargebleIT3_Sheet1.Cells[iCurrRow, 3].Text = Conversions.ToString(st.SplRateInc);
                            }

                            else
                            {
                                // SIRate is called a second time with the same arguments, so its
                                // result must not depend on state changed between the two calls.
                                sprIncChargebleIT3_Sheet1.Cells[iCurrRow, 3].Text = Conversions.ToString(itrCalc.SIRate(st.SplRateIncTax, st.SplRatePercent));
                            }
                        }

                        iCurrRow = iCurrRow + 1;
                    }
                }
                // The total comes straight from TotSplRateInc, so it can differ from the sum of
                // the written rows when entries with zero income were skipped.
                txtSIincTot.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleSI.TotSplRateInc);
            }
            // Runs the sheet's change handler with a synthetic ChangeEventArgs for cell 0,0 of a
            // new SpreadView over sprIncChargebleIT3. It runs whether or not ScheduleSI was
            // present.
            sprIncChargebleIT3_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));

            // The scalar exempt-income fields are copied first. The three detail lists that follow
            // each reset iCurrRow, and only ExcNetAgriInc, OthersInc and IncNotChrgblAsPerDTAA
            // themselves are null-checked.
            if (objJSon.ITR.ITR2.ScheduleEI != null)
            {
                txtInterestExmptIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.InterestInc);
                txtNetAgriIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.GrossAgriRecpt);
                txtExpenditureIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.ExpIncAgri);
                txtUnabsorbedAgriIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.UnabAgriLossPrev8);
                txtGrossAgri.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.NetAgriIncOrOthrIncRule7);
                iCurrRow = 0;
                if (objJSon.ITR.ITR2.ScheduleEI.ExcNetAgriInc !=null)
                {
                    foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleEIJson.ExcNetAgriIncJson.ExcNetAgriIncDtlsJson st in objJSon.ITR.ITR2.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                    {
                        // Testing against RowCount - 1 adds a row whenever the cursor reaches the
                        // last row. For example, with RowCount 3 and iCurrRow 2, RowCount becomes
                        // 4 and row 2 is written, so one empty row stays below the data.
                        if (iCurrRow >= sprEIagri_Sheet1.RowCount - 1)
                            sprEIagri_Sheet1.RowCount += 1;
                        sprEIagri_Sheet1.Cells[iCurrRow, 0].Text = st.NameOfDistrict;
                        sprEIagri_Sheet1.Cells[iCurrRow, 1].Text = Conversions.ToString(st.PinCode);
                        sprEIagri_Sheet1.Cells[iCurrRow, 2].Text = Conversions.ToString(st.MeasurementOfLand);
                        // The two flag columns get the raw values through Value, so the cell types
                        // set on the sheet decide their display.
                        sprEIagri_Sheet1.Cells[iCurrRow, 3].Value = st.AgriLandOwnedFlag;
                        sprEIagri_Sheet1.Cells[iCurrRow, 4].Value = st.AgriLandIrrigatedFlag;
                        iCurrRow = iCurrRow + 1;
                    }
                }

                iCurrRow = 0;
                if (objJSon.ITR.ITR2.ScheduleEI.OthersInc !=null)
                {
                    foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleEIJson.OthersIncJson.OthersIncDtlsJson st in objJSon.ITR.ITR2.ScheduleEI.OthersInc.OthersIncDtls)
                    {
                        if (iCurrRow >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                            sprOtherExemptDetails_Sheet1.RowCount += 1;
                        // NatureDesc goes in through Value, not Text, so column 0's cell type
                        // decides how the code is shown, while the amount in column 1 is written
                        // as text.
                        sprOtherExemptDetails_Sheet1.Cells[iCurrRow, 0].Value = st.NatureDesc;
                        sprOtherExemptDetails_Sheet1.Cells[iCurrRow, 1].Text = Conversions.ToString(st.OthAmount);
                        sprOtherExemptDetails_Sheet1.Cells[iCurrRow, 2].Text = st.OthNatOfInc;
                        iCurrRow = iCurrRow + 1;
                    }
                }
                // The total of other exempt income comes from the JSON field Others, not from the
                // rows written above.
                txtOtherExemptIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.Others);
                iCurrRow = 0;
                if (objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblAsPerDTAA !=null)
                {
                    foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleEIJson.IncNotChrgblAsPerDTAAJson.IncNotChrgblAsPerDTAADtlsJson st in objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                    {
                        if (iCurrRow >= sprEmtDTAA_Sheet1.RowCount - 1)
                            sprEmtDTAA_Sheet1.RowCount += 1;
                        sprEmtDTAA_Sheet1.Cells[iCurrRow, 0].Text = Conversions.ToString(st.AmountOfIncome);
                        sprEmtDTAA_Sheet1.Cells[iCurrRow, 1].Text = st.NatureOfIncome;
                        sprEmtDTAA_Sheet1.Cells[iCurrRow, 2].Text = st.CountryName;
                        sprEmtDTAA_Sheet1.Cells[iCurrRow, 3].Text = st.CountryCodeExcludingIndia;
                        sprEmtDTAA_Sheet1.Cells[iCurrRow, 4].Text = st.ArticleOfDTAA;
                        // Head of income and TRC flag are assigned as values, in the same way as
                        // the other coded columns in this method.
                        sprEmtDTAA_Sheet1.Cells[iCurrRow, 5].Value = st.HeadOfIncome;
                        sprEmtDTAA_Sheet1.Cells[iCurrRow, 6].Value = st.TRCFlag;
                        iCurrRow = iCurrRow + 1;
                    }
                    // The DTAA change handler is called with null sender and args, and only when
                    // DTAA details exist. For all other grids, the handler is not called at this
                    // point.
                    sprEmtDTAA_Change(null, null);
                }
                // These three totals come straight from the JSON, and they are set even when some
                // detail lists were absent.
                txtExemptDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblToTax);
                txtExemptPass.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.PassThrIncNotChrgblTax);
                txtISchEITotal.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.TotalExemptInc);
            }

            iCurrRow = 0;
            if (objJSon.ITR.ITR2.ScheduleIT != null)
            {
                if (objJSon.ITR.ITR2.ScheduleIT.TaxPayment !=null)
                {
                    foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleITJson.TaxPaymentJson st in objJSon.ITR.ITR2.ScheduleIT.TaxPayment)
                    {
                        if (iCurrRow >= sprAdvanceTax_Sheet1.RowCount - 1)
                            sprAdvanceTax_Sheet1.RowCount += 1;
                        // When PaymentType is null, column 0 is left untouched rather than
                        // cleared, so a value already in that row stays.
                        if (!Information.IsNothing(st.PaymentType))
                        {
                            sprAdvanceTax_Sheet1.Cells[iCurrRow, 0].Text = st.PaymentType;
                        }
                        sprAdvanceTax_Sheet1.Cells[iCurrRow, 1].Text = st.BSRCode;
                        // Only text that Information.IsDate accepts under the current culture is
                        // reformatted as day/month/year with slashes. Anything else, including
                        // null, gives an empty cell.
                        if (Information.IsDate(st.DateDep))
                        {
                            sprAdvanceTax_Sheet1.Cells[iCurrRow, 2].Text = Strings.Format(Conversions.ToDate(st.DateDep), "dd/MM/yyyy");
                        }
                        else
                        {
                            sprAdvanceTax_Sheet1.Cells[iCurrRow, 2].Text = "";
                        }

                        sprAdvanceTax_Sheet1.Cells[iCurrRow, 3].Text = Conversions.ToString(st.SrlNoOfChaln);
                        // The amount is stored through Value, so any numeric cell type on column 4
                        // keeps it as a number rather than text.
                        sprAdvanceTax_Sheet1.Cells[iCurrRow, 4].Value = st.Amt;
                        iCurrRow = iCurrRow + 1;
                    }
                }
                // The total of tax payments is set whenever ScheduleIT exists, even if TaxPayment
                // is null.
                txtTotalAdvanceTax.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleIT.TotalTaxPayments);
            }

            if (objJSon.ITR.ITR2.ScheduleTDS1 != null)
            {

                iCurrRow = 0;
                if (objJSon.ITR.ITR2.ScheduleTDS1.TDSonSalary !=null)
                {
                    foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleTDS1Json.TDSonSalaryJson st in objJSon.ITR.ITR2.ScheduleTDS1.TDSonSalary)
                    {
                        if (iCurrRow >= sprTDS16_Sheet1.RowCount - 1)
                            sprTDS16_Sheet1.RowCount += 1;
                        // Reads TAN and name through EmployerOrDeductorOrCollectDetl, so each
                        // salary entry is expected to carry that nested object.
                        sprTDS16_Sheet1.Cells[iCurrRow, 0].Text = st.EmployerOrDeductorOrCollectDetl.TAN;
                        sprTDS16_Sheet1.Cells[iCurrRow, 1].Text = st.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                        // Salary income and TDS go in as raw values for the sheet's cell types to
                        // format.
                        sprTDS16_Sheet1.Cells[iCurrRow, 2].Value = st.IncChrgSal;
                        sprTDS16_Sheet1.Cells[iCurrRow, 3].Value = st.TotalTDSSal;
                        iCurrRow = iCurrRow + 1;
                    }
                }
                // Taken from TotalTDSonSalaries whenever ScheduleTDS1 exists, independent of the
                // list.
                txtTotalTDS16.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS1.TotalTDSonSalaries);
            }
            iCurrRow = 0;
            // Unlike ScheduleTDS1, the list and its parent are checked together, so when the list
            // is null the total box below is also left unchanged.
            if (objJSon.ITR.ITR2.ScheduleTDS2 != null && objJSon.ITR.ITR2.ScheduleTDS2.TDSOthThanSalaryDtls != null)
            {
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson st in objJSon.ITR.ITR2.ScheduleTDS2.TDSOthThanSalaryDtls)
                {
                    if (iCurrRow >= sprTDS16A_Sheet1.RowCount - 1)
                        sprTDS16A_Sheet1.RowCount += 1;
                    // Compare with ignoreCase false is case-sensitive, so only an upper-case "S"
                    // or "O" maps to a label. Lower case, other codes or null give an empty cell.
                    if (string.Compare(st.TDSCreditName, "S", false) == 0)
                    {
                        sprTDS16A_Sheet1.Cells[iCurrRow, 0].Text = "S - Self";
                    }
                    else if (string.Compare(st.TDSCreditName, "O", false) == 0)
                    {
                        sprTDS16A_Sheet1.Cells[iCurrRow, 0].Text = "O - Other PAN";
                    }
                    else
                    {
                        sprTDS16A_Sheet1.Cells[iCurrRow, 0].Text = "";
                    }

                    sprTDS16A_Sheet1.Cells[iCurrRow, 1].Text = st.PANofOtherPerson;
                    sprTDS16A_Sheet1.Cells[iCurrRow, 2].Text = st.AadhaarOfOtherPerson;
                    sprTDS16A_Sheet1.Cells[iCurrRow, 3].Text = st.TANOfDeductor;
                    // A year is written only if present and it parses above zero. Otherwise column
                    // 4 keeps whatever it held before.
                    if (!Information.IsNothing(st.DeductedYr) && Conversion.Val(st.DeductedYr) > 0)
                    {
                        sprTDS16A_Sheet1.Cells[iCurrRow, 4].Text = Conversions.ToString(st.DeductedYr);
                    }

                    sprTDS16A_Sheet1.Cells[iCurrRow, 5].Text = Conversions.ToString(st.BroughtFwdTDSAmt);
                    // The deducted and claimed amounts come from the nested TaxDeductCreditDtls
                    // object and fill columns 6 through 12 in order.
                    sprTDS16A_Sheet1.Cells[iCurrRow, 6].Text = Conversions.ToString(st.TaxDeductCreditDtls.TaxDeductedOwnHands);
                    sprTDS16A_Sheet1.Cells[iCurrRow, 7].Text = Conversions.ToString(st.TaxDeductCreditDtls.TaxDeductedIncome);
                    sprTDS16A_Sheet1.Cells[iCurrRow, 8].Text = Conversions.ToString(st.TaxDeductCreditDtls.TaxDeductedTDS);
                    sprTDS16A_Sheet1.Cells[iCurrRow, 9].Text = Conversions.ToString(st.TaxDeductCreditDtls.TaxClaimedOwnHands);
                    sprTDS16A_Sheet1.Cells[iCurrRow, 10].Text = Conversions.ToString(st.TaxDeductCreditDtls.TaxClaimedIncome);
                    sprTDS16A_Sheet1.Cells[iCurrRow, 11].Text = Conversions.ToString(st.TaxDeductCreditDtls.TaxClaimedTDS);
                    sprTDS16A_Sheet1.Cells[iCurrRow, 12].Text = Conversions.ToString(st.TaxDeductCreditDtls.TaxClaimedTDS);
                    sprTDS16A_Sheet1.Cells[iCurrRow, 13].Text = Conversions.ToString(st.GrossAmount);
                    // Head of income and TDS section are assigned as raw values, matching the
                    // coded columns of the other sheets.
                    sprTDS16A_Sheet1.Cells[iCurrRow, 14].Value = st.HeadOfIncome;
                    sprTDS16A_Sheet1.Cells[iCurrRow, 15].Text = Conversions.ToString(st.AmtCarriedFwd);
                    sprTDS16A_Sheet1.Cells[iCurrRow, 16].Value = st.TDSSection;
                    iCurrRow = iCurrRow + 1;
                }
                // The TDS-other-than-salary total box is filled only when the detail list exists.
                txtTDS16A.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS2.TotalTDSonOthThanSals);
            }
            iCurrRow = 0;
            if (objJSon.ITR.ITR2.ScheduleTDS3 != null && objJSon.ITR.ITR2.ScheduleTDS3.TDS3onOthThanSalDtls != null)
            {

                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson st in objJSon.ITR.ITR2.ScheduleTDS3.TDS3onOthThanSalDtls)
                {
                    if (iCurrRow >= sprTDS26QB_Sheet1.RowCount - 1)
                        sprTDS26QB_Sheet1.RowCount += 1;
                    // Same case-sensitive "S"/"O" mapping as the TDS2 grid, so both sheets show
                    // identical labels for the credit owner.
                    if (string.Compare(st.TDSCreditName, "S", false) == 0)
                    {
                        sprTDS26QB_Sheet1.Cells[iCurrRow, 0].Text = "S - Self";
                    }
                    else if (string.Compare(st.TDSCreditName, "O", false) == 0)
                    {
                        sprTDS26QB_Sheet1.Cells[iCurrRow, 0].Text = "O - Other PAN";
                    }
                    else
                    {
                        sprTDS26QB_Sheet1.Cells[iCurrRow, 0].Text = "";
                    }

                    sprTDS26QB_Sheet1.Cells[iCurrRow, 1].Text = st.PANofOtherPerson;
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 2].Text = st.AadhaarOfOtherPerson;
                    // Column 3 holds the buyer or tenant PAN, where the TDS2 grid has the deductor
                    // TAN. Column 4 takes the year as-is, without the positive-year filter used
                    // for TDS2.
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 3].Text = st.PANOfBuyerTenant;
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 4].Text = Conversions.ToString(st.DeductedYr);
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 5].Text = Conversions.ToString(st.BroughtFwdTDSAmt);
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 6].Text = Conversions.ToString(st.TaxDeductCreditDtls.TaxDeductedOwnHands);
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 7].Text = Conversions.ToString(st.TaxDeductCreditDtls.TaxDeductedTDS);
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 8].Text = Conversions.ToString(st.TaxDeductCreditDtls.TaxDeductedTDS);
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 9].Text = Conversions.ToString(st.TaxDeductCreditDtls.TaxClaimedOwnHands);
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 10].Text = Conversions.ToString(st.TaxDeductCreditDtls.TaxClaimedIncome);
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 11].Text = Conversions.ToString(st.TaxDeductCreditDtls.TaxClaimedTDS);
                    // Column 12 gets the spouse or other person PAN as text, not an amount.
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 12].Text = st.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 13].Text = Conversions.ToString(st.GrossAmount);
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 14].Value = st.HeadOfIncome;
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 15].Text = Conversions.ToString(st.AmtCarriedFwd);
                    sprTDS26QB_Sheet1.Cells[iCurrRow, 15].Value = st.TDSSection;
                    iCurrRow = iCurrRow + 1;
                }
                // The total for this schedule comes from TotalTDS3OnOthThanSal.
                txtSellerTDS.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }
            iCurrRow = 0;
            if (objJSon.ITR.ITR2.ScheduleTCS != null && objJSon.ITR.ITR2.ScheduleTCS.TCS != null)
            {

                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleTCSJson.TCSJson st in objJSon.ITR.ITR2.ScheduleTCS.TCS)
                {
                    if (iCurrRow >= sprTCS_Sheet1.RowCount - 1)
                        sprTCS_Sheet1.RowCount += 1;
                    // The owner code is converted to a number, so text such as "1" maps the same
                    // way as a numeric 1. Values other than 1 or 2 leave column 0 empty.
                    if (Conversions.ToDouble(st.TCSCreditOwner) == 1)
                    {
                        sprTCS_Sheet1.Cells[iCurrRow, 0].Text = "1-Self";
                    }
                    else if (Conversions.ToDouble(st.TCSCreditOwner) == 2)
                    {
                        sprTCS_Sheet1.Cells[iCurrRow, 0].Text = "2-Spouse or Other Person";
                    }
                    else
                    {
                        sprTCS_Sheet1.Cells[iCurrRow, 0].Text = "";
                    }

                    sprTCS_Sheet1.Cells[iCurrRow, 1].Text = st.EmployerOrDeductorOrCollectTAN;
                    sprTCS_Sheet1.Cells[iCurrRow, 2].Text = st.PANOfSpouseOrOthrPrsn;
                    if (!Information.IsNothing(st.DeductedYr) && Conversion.Val(st.DeductedYr) > 0)
                    {
                        sprTCS_Sheet1.Cells[iCurrRow, 3].Text = Conversions.ToString(st.DeductedYr);
                    }


                    sprTCS_Sheet1.Cells[iCurrRow, 3].Text = Conversions.ToString(st.DeductedYr);
                    // The brought-forward amount is written as text. The current-year and claimed
                    // TCS amounts below are assigned as raw values.
                    sprTCS_Sheet1.Cells[iCurrRow, 4].Text = Conversions.ToString(st.BroughtFwdTDSAmt);
                    // Columns 5–6 come from TCSCurrFYDtls and columns 7–8 from
                    // TCSClaimedThisYearDtls, each split into own hands and spouse or other
                    // person.
                    sprTCS_Sheet1.Cells[iCurrRow, 5].Value = st.TCSCurrFYDtls.TCSAmtCollOwnHand;
                    sprTCS_Sheet1.Cells[iCurrRow, 6].Value = st.TCSCurrFYDtls.TCSAmtCollSpouseOrOthrHand;
                    sprTCS_Sheet1.Cells[iCurrRow, 7].Value = st.TCSClaimedThisYearDtls.TCSAmtCollOwnHand;
                    sprTCS_Sheet1.Cells[iCurrRow, 8].Value = st.TCSClaimedThisYearDtls.TCSAmtCollSpouseOrOthrHand;

                    // The PAN claimed for the spouse or other person comes from the
                    // claimed-this-year details, not from the top-level PANOfSpouseOrOthrPrsn in
                    // column 2.
                    sprTCS_Sheet1.Cells[iCurrRow, 9].Text = st.TCSClaimedThisYearDtls.PANOfSpouseOrOthrPrsn;
                    sprTCS_Sheet1.Cells[iCurrRow, 10].Value = st.AmtCarriedFwd;
                    iCurrRow = iCurrRow + 1;
                }
                // The TCS total is read from TotalSchTCS.
                txtTotalTCS.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTCS.TotalSchTCS);
            }
            iCurrRow = 0;

            // Each pass-through entry can expand into several rows, one per income category with a
            // non-zero amount. The cursor keeps running across entries, so all categories of all
            // entries stack in one list.
            if (objJSon.ITR.ITR2.SchedulePTI != null)
            {
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.SchedulePTIJson.SchedulePTIDtlsJson st in objJSon.ITR.ITR2.SchedulePTI.SchedulePTIDtls)
                {
                    if (iCurrRow >= sprPTI_Sheet1.RowCount)
                        sprPTI_Sheet1.RowCount += 1;
                    // The investment type, business name and PAN are read once and repeated in
                    // columns 0–2 of every row this entry produces.
                    string strpti = st.InvstmntCvrdUs115UA115UB;
                    string strbussiname = st.BusinessName;
                    string strbusiPAN = st.BusinessPAN;
                    if (iCurrRow >= sprPTI_Sheet1.RowCount - 1)
                        sprPTI_Sheet1.RowCount += 1;
                    // A category produces a row only if its object exists and its amount parses to
                    // non-zero, so negative amounts are kept. For example, an entry with house
                    // property 50000 and dividend 2000 yields two rows, labelled "House Property"
                    // and "Dividend".
                    if (!Information.IsNothing(st.IncFromHP) && Conversion.Val(st.IncFromHP.AmountOfInc) != 0)
                    {
                        sprPTI_Sheet1.Cells[iCurrRow, 0].Value = strpti;
                        sprPTI_Sheet1.Cells[iCurrRow, 1].Text = strbussiname;
                        sprPTI_Sheet1.Cells[iCurrRow, 2].Text = strbusiPAN;
                        // Column 3 holds the category label. Column 4 is left empty here because
                        // only the section B and C rows carry a section code.
                        sprPTI_Sheet1.Cells[iCurrRow, 3].Text = "House Property";
                        sprPTI_Sheet1.Cells[iCurrRow, 5].Text = Conversions.ToString(st.IncFromHP.AmountOfInc);
                        // Column 6, the loss share from the investment fund, is filled only for
                        // house property and the four capital-gains categories.
                        sprPTI_Sheet1.Cells[iCurrRow, 6].Text = Conversions.ToString(st.IncFromHP.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[iCurrRow, 7].Text = Conversions.ToString(st.IncFromHP.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[iCurrRow, 8].Text = Conversions.ToString(st.IncFromHP.TDSAmount);
                        iCurrRow = iCurrRow + 1;
                    }

                    // The capital-gains categories are read through CapitalGainsPTI, so every
                    // entry is expected to carry that object even when all its gains are zero.
                    if (!Information.IsNothing(st.CapitalGainsPTI.STCG_Sec111A) && Conversion.Val(st.CapitalGainsPTI.STCG_Sec111A.AmountOfInc) != 0)
                    {
                        if (iCurrRow >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[iCurrRow, 0].Value = strpti;
                        sprPTI_Sheet1.Cells[iCurrRow, 1].Text = strbussiname;
                        sprPTI_Sheet1.Cells[iCurrRow, 2].Text = strbusiPAN;
                        sprPTI_Sheet1.Cells[iCurrRow, 3].Text = "STCG_Sec111A";
                        sprPTI_Sheet1.Cells[iCurrRow, 5].Text = Conversions.ToString(st.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                        sprPTI_Sheet1.Cells[iCurrRow, 6].Text = Conversions.ToString(st.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[iCurrRow, 7].Text = Conversions.ToString(st.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[iCurrRow, 8].Text = Conversions.ToString(st.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                        iCurrRow = iCurrRow + 1;
                    }

                    // For the STCG_Others and LTCG_Others categories, the row is grown before the
                    // amount test rather than inside it, unlike the categories that combine both
                    // conditions.
                    if (!Information.IsNothing(st.CapitalGainsPTI.STCG_Others))
                    {
                        if (iCurrRow >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        if (Conversion.Val(st.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0)
                        {
                            sprPTI_Sheet1.Cells[iCurrRow, 0].Value = strpti;
                            sprPTI_Sheet1.Cells[iCurrRow, 1].Text = strbussiname;
                            sprPTI_Sheet1.Cells[iCurrRow, 2].Text = strbusiPAN;
                            sprPTI_Sheet1.Cells[iCurrRow, 3].Text = "STCG_Others";
                            sprPTI_Sheet1.Cells[iCurrRow, 5].Text = Conversions.ToString(st.CapitalGainsPTI.STCG_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[iCurrRow, 6].Text = Conversions.ToString(st.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[iCurrRow, 7].Text = Conversions.ToString(st.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[iCurrRow, 8].Text = Conversions.ToString(st.CapitalGainsPTI.STCG_Others.TDSAmount);
                            iCurrRow = iCurrRow + 1;
                        }
                    }

                    // The long-term categories follow the same pattern as the short-term ones: the
                    // label goes in column 3, and the amount, loss share, net figure and TDS go in
                    // columns 5–8.
                    if (!Information.IsNothing(st.CapitalGainsPTI.LTCG_Sec112A) && Conversion.Val(st.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0)
                    {
                        if (iCurrRow >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[iCurrRow, 0].Value = strpti;
                        sprPTI_Sheet1.Cells[iCurrRow, 1].Text = strbussiname;
                        sprPTI_Sheet1.Cells[iCurrRow, 2].Text = strbusiPAN;
                        sprPTI_Sheet1.Cells[iCurrRow, 3].Text = "LTCG_Sec112A";
                        sprPTI_Sheet1.Cells[iCurrRow, 5].Text = Conversions.ToString(st.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                        sprPTI_Sheet1.Cells[iCurrRow, 6].Text = Conversions.ToString(st.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[iCurrRow, 7].Text = Conversions.ToString(st.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[iCurrRow, 8].Text = Conversions.ToString(st.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                        iCurrRow = iCurrRow + 1;
                    }

                    if (!Information.IsNothing(st.CapitalGainsPTI.LTCG_Others))
                    {
                        if (iCurrRow >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        if (Conversion.Val(st.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0)
                        {
                            sprPTI_Sheet1.Cells[iCurrRow, 0].Value = strpti;
                            sprPTI_Sheet1.Cells[iCurrRow, 1].Text = strbussiname;
                            sprPTI_Sheet1.Cells[iCurrRow, 2].Text = strbusiPAN;
                            sprPTI_Sheet1.Cells[iCurrRow, 3].Text = "LTCG_Others";
                            sprPTI_Sheet1.Cells[iCurrRow, 5].Text = Conversions.ToString(st.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[iCurrRow, 6].Text = Conversions.ToString(st.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[iCurrRow, 7].Text = Conversions.ToString(st.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[iCurrRow, 8].Text = Conversions.ToString(st.CapitalGainsPTI.LTCG_Others.TDSAmount);
                            iCurrRow = iCurrRow + 1;
                        }
                    }

                    // Income claimed under Sec23FBB has no loss-share field, so column 6 stays
                    // empty for this row.
                    if (!Information.IsNothing(st.IncClmdPTI.Sec23FBB) && Conversion.Val(st.IncClmdPTI.Sec23FBB.AmountOfInc) != 0)
                    {
                        if (iCurrRow >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[iCurrRow, 0].Value = strpti;
                        sprPTI_Sheet1.Cells[iCurrRow, 1].Text = strbussiname;
                        sprPTI_Sheet1.Cells[iCurrRow, 2].Text = strbusiPAN;
                        sprPTI_Sheet1.Cells[iCurrRow, 3].Text = "Sec23FBB";
                        sprPTI_Sheet1.Cells[iCurrRow, 5].Text = Conversions.ToString(st.IncClmdPTI.Sec23FBB.AmountOfInc);
                        sprPTI_Sheet1.Cells[iCurrRow, 7].Text = Conversions.ToString(st.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[iCurrRow, 8].Text = Conversions.ToString(st.IncClmdPTI.Sec23FBB.TDSAmount);
                        iCurrRow = iCurrRow + 1;
                    }

                    // The null check is on SecBIncExmptDtl, but the amount is read from its nested
                    // SecBCIncExmptDtl. Column 4 receives the section code.
                    if (!Information.IsNothing(st.IncClmdPTI.SecBIncExmptDtl) && Conversion.Val(st.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
                    {
                        if (iCurrRow >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[iCurrRow, 0].Value = strpti;
                        sprPTI_Sheet1.Cells[iCurrRow, 1].Text = strbussiname;
                        sprPTI_Sheet1.Cells[iCurrRow, 2].Text = strbusiPAN;
                        sprPTI_Sheet1.Cells[iCurrRow, 3].Text = "SectionBIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[iCurrRow, 4].Text = st.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[iCurrRow, 5].Text = Conversions.ToString(st.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[iCurrRow, 7].Text = Conversions.ToString(st.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[iCurrRow, 8].Text = Conversions.ToString(st.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        iCurrRow = iCurrRow + 1;
                    }

                    // Section C rows mirror section B: same nested SecBCIncExmptDtl shape, label
                    // in column 3 and section code in column 4.
                    if (!Information.IsNothing(st.IncClmdPTI.SecCIncExmptDtl) && Conversion.Val(st.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
                    {
                        if (iCurrRow >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[iCurrRow, 0].Value = strpti;
                        sprPTI_Sheet1.Cells[iCurrRow, 1].Text = strbussiname;
                        sprPTI_Sheet1.Cells[iCurrRow, 2].Text = strbusiPAN;
                        sprPTI_Sheet1.Cells[iCurrRow, 3].Text = "SectionCIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[iCurrRow, 4].Text = st.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[iCurrRow, 5].Text = Conversions.ToString(st.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[iCurrRow, 7].Text = Conversions.ToString(st.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[iCurrRow, 8].Text = Conversions.ToString(st.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        iCurrRow = iCurrRow + 1;
                    }

                    // Dividend rows write amount, net income and TDS only, so columns 4 and 6 stay
                    // empty.
                    if (!Information.IsNothing(st.OS_Dividend) && Conversion.Val(st.OS_Dividend.AmountOfInc) != 0)
                    {
                        if (iCurrRow >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[iCurrRow, 0].Value = strpti;
                        sprPTI_Sheet1.Cells[iCurrRow, 1].Text = strbussiname;
                        sprPTI_Sheet1.Cells[iCurrRow, 2].Text = strbusiPAN;
                        sprPTI_Sheet1.Cells[iCurrRow, 3].Text = "Dividend";
                        sprPTI_Sheet1.Cells[iCurrRow, 5].Text = Conversions.ToString(st.OS_Dividend.AmountOfInc);
                        sprPTI_Sheet1.Cells[iCurrRow, 7].Text = Conversions.ToString(st.OS_Dividend.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[iCurrRow, 8].Text = Conversions.ToString(st.OS_Dividend.TDSAmount);
                        iCurrRow = iCurrRow + 1;
                    }

                    // Other-sources rows use the label "Others" and the same three amount columns
                    // as dividends.
                    if (!Information.IsNothing(st.OS_Others) && Conversion.Val(st.OS_Others.AmountOfInc) != 0)
                    {
                        if (iCurrRow >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[iCurrRow, 0].Value = strpti;
                        sprPTI_Sheet1.Cells[iCurrRow, 1].Text = strbussiname;
                        sprPTI_Sheet1.Cells[iCurrRow, 2].Text = strbusiPAN;
                        sprPTI_Sheet1.Cells[iCurrRow, 3].Text = "Others";
                        sprPTI_Sheet1.Cells[iCurrRow, 5].Text = Conversions.ToString(st.OS_Others.AmountOfInc);
                        sprPTI_Sheet1.Cells[iCurrRow, 7].Text = Conversions.ToString(st.OS_Others.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[iCurrRow, 8].Text = Conversions.ToString(st.OS_Others.TDSAmount);
                        iCurrRow = iCurrRow + 1;
                    }
                }
            }
            // Both handlers run with null arguments on every call to this method, even when their
            // schedules were absent, so the handlers must accept null sender and args.
            sprPTI_Change(null, null);
            sprOtherExemptDetails_Change(null, null);
        }
    }
}
