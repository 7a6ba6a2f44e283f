/*
 * Copies the tax-payment, TDS, TCS, ESOP and verification sections of a deserialized ITR-3 return
 * object into this form's spreadsheet grids, text boxes, combo box and the dtESOP table. Each
 * schedule is skipped when its object is null, so the matching controls keep whatever they already
 * showed. Detail lists are written from grid row 0 downward, and a sheet gains one row whenever
 * the next record would land on or past its last row. Each total text box is filled from the
 * schedule's own total field, not summed from the rows. The two methods write to different
 * controls and neither reads what the other writes, so they can run in either order.
 */
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3U_24
    {
        /// <summary>
        /// Fills the tax payment, TDS, TCS and ESOP grids from the imported return.
        /// </summary>
        /// <param name="ITR3"></param>
        private void ImportScheduleTDS(ref ITR3JSon ITR3)
        {
            // Grid row that receives the next record; each schedule section sets it back to 0
            // before filling its own sheet.
            int intRow = 0;

            // With no ScheduleIT the advance-tax grid and its total box are left exactly as they
            // were.
            if (!Information.IsNothing(ITR3.ScheduleIT))
            {
                if (!Information.IsNothing(ITR3.ScheduleIT.TaxPayment))
                {
                    foreach (ScheduleITJson.TaxPaymentJson payment in ITR3.ScheduleIT.TaxPayment)
                    {
                        // Grows the sheet one row at a time so a blank row always follows the last
                        // filled one: with RowCount 1, the first payment has intRow 0, 0 >= 0
                        // holds, RowCount becomes 2, row 0 is filled and row 1 stays empty.
                        if (intRow >= sprAdvanceTax_Sheet1.RowCount - 1)
                        {
                            sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1;
                        }
                        // A missing payment type leaves column 0 as it was rather than writing an
                        // empty string.
                        if (!Information.IsNothing(payment.PaymentType))
                        {
                            sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = payment.PaymentType;
                        }
                        sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = payment.BSRCode;
                        // IsDate accepts any string that converts to a date; the date is then
                        // rewritten as day/month/year, and a value that does not convert clears
                        // the cell so no earlier date survives.
                        if (Information.IsDate(payment.DateDep))
                        {
                            sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = Strings.Format(Conversions.ToDate(payment.DateDep), "dd/MM/yyyy");
                        }
                        else
                        {
                            sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = "";
                        }
                        sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(payment.SrlNoOfChaln);
                        // The amount is assigned as a cell Value rather than Text, so the cell
                        // keeps the number itself and not a formatted string.
                        sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = payment.Amt;
                        intRow++;
                    }
                }
                // The total is copied from the schedule's own TotalTaxPayments field and is set
                // even when the TaxPayment list is null, as long as ScheduleIT exists.
                txtTotalAdvanceTax.Text = Conversions.ToString(ITR3.ScheduleIT.TotalTaxPayments);
            }

            if (!Information.IsNothing(ITR3.ScheduleTDS1))
            {
                // Reset happens only when ScheduleTDS1 exists; when it is null nothing below in
                // this block runs, so the value of intRow does not matter here.
                intRow = 0;
                if (!Information.IsNothing(ITR3.ScheduleTDS1.TDSonSalary))
                {
                    foreach (ScheduleTDS1Json.TDSonSalaryJson salary in ITR3.ScheduleTDS1.TDSonSalary)
                    {
                        // Same growth rule as the advance-tax grid, keeping one spare row after
                        // the last salary TDS entry.
                        if (intRow >= sprTDS16_Sheet1.RowCount - 1)
                        {
                            sprTDS16_Sheet1.RowCount = sprTDS16_Sheet1.RowCount + 1;
                        }
                        sprTDS16_Sheet1.Cells[intRow, 0].Text = salary.EmployerOrDeductorOrCollectDetl.TAN;
                        sprTDS16_Sheet1.Cells[intRow, 1].Text = salary.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                        sprTDS16_Sheet1.Cells[intRow, 2].Value = salary.IncChrgSal;
                        sprTDS16_Sheet1.Cells[intRow, 3].Value = salary.TotalTDSSal;
                        intRow++;
                    }
                }
                // Salary TDS total comes straight from TotalTDSonSalaries, not from adding column
                // 3.
                txtTotalTDS16.Text = Conversions.ToString(ITR3.ScheduleTDS1.TotalTDSonSalaries);
            }

            intRow = 0;
            // Covers TDS on income other than salary; each entry fills one row of sprTDS16A_Sheet1
            // across columns 0 to 15.
            if (!Information.IsNothing(ITR3.ScheduleTDS2))
            {
                if (!Information.IsNothing(ITR3.ScheduleTDS2.TDSOthThanSalaryDtls))
                {
                    foreach (ScheduleTDS2Json.TDSOthThanSalaryDtlsJson tds in ITR3.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        if (intRow >= sprTDS16A_Sheet1.RowCount - 1)
                        {
                            sprTDS16A_Sheet1.RowCount = sprTDS16A_Sheet1.RowCount + 1;
                        }
                        // Only the single-letter codes "S" and "O" are turned into display text;
                        // any other value, null included, writes an empty string to column 0.
                        if (tds.TDSCreditName == "S")
                        {
                            sprTDS16A_Sheet1.Cells[intRow, 0].Text = "S - Self";
                        }
                        else if (tds.TDSCreditName == "O")
                        {
                            sprTDS16A_Sheet1.Cells[intRow, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[intRow, 0].Text = "";
                        }
                        sprTDS16A_Sheet1.Cells[intRow, 1].Text = tds.PANofOtherPerson;
                        sprTDS16A_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(tds.AadhaarOfOtherPerson);
                        sprTDS16A_Sheet1.Cells[intRow, 3].Text = tds.TANOfDeductor;
                        // Conversion.Val reads the leading number of the text, so "2023" gives
                        // 2023 and the year is shown, while "0", an empty string or text without a
                        // leading digit gives 0 and column 4 is left untouched.
                        if (!Information.IsNothing(tds.DeductedYr) && Conversion.Val(tds.DeductedYr) > 0d)
                        {
                            sprTDS16A_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(tds.DeductedYr);
                        }
                        sprTDS16A_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(tds.BroughtFwdTDSAmt);
                        sprTDS16A_Sheet1.Cells[intRow, 6].Text = Conversions.ToString(tds.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS16A_Sheet1.Cells[intRow, 7].Text = Conversions.ToString(tds.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS16A_Sheet1.Cells[intRow, 8].Text = Conversions.ToString(tds.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS16A_Sheet1.Cells[intRow, 9].Text = Conversions.ToString(tds.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS16A_Sheet1.Cells[intRow, 10].Text = Conversions.ToString(tds.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS16A_Sheet1.Cells[intRow, 11].Text = Conversions.ToString(tds.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS16A_Sheet1.Cells[intRow, 12].Text = tds.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS16A_Sheet1.Cells[intRow, 13].Text = Conversions.ToString(tds.GrossAmount);
                        // Head of income is assigned as a cell Value rather than Text, so the raw
                        // field value is handed to the cell unchanged.
                        sprTDS16A_Sheet1.Cells[intRow, 14].Value = tds.HeadOfIncome;
                        sprTDS16A_Sheet1.Cells[intRow, 15].Text = Conversions.ToString(tds.AmtCarriedFwd);
                        intRow++;
                    }
                }
                // The other-than-salary TDS total is copied from TotalTDSonOthThanSals and set
                // even when the detail list is null.
                txtTDS16A.Text = Conversions.ToString(ITR3.ScheduleTDS2.TotalTDSonOthThanSals);
            }

            intRow = 0;
            // Handles ScheduleTDS3 entries, which carry a buyer or tenant PAN in column 3 where
            // the TDS2 grid has the deductor's TAN.
            if (!Information.IsNothing(ITR3.ScheduleTDS3))
            {
                if (!Information.IsNothing(ITR3.ScheduleTDS3.TDS3onOthThanSalDtls))
                {
                    foreach (ScheduleTDS3Json.TDS3onOthThanSalDtlsJson tds3 in ITR3.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        if (intRow >= sprTDS26QB_Sheet1.RowCount - 1)
                        {
                            sprTDS26QB_Sheet1.RowCount = sprTDS26QB_Sheet1.RowCount + 1;
                        }
                        // Same "S"/"O" mapping as the TDS2 grid; any other code blanks column 0.
                        if (tds3.TDSCreditName == "S")
                        {
                            sprTDS26QB_Sheet1.Cells[intRow, 0].Text = "S - Self";
                        }
                        else if (tds3.TDSCreditName == "O")
                        {
                            sprTDS26QB_Sheet1.Cells[intRow, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS26QB_Sheet1.Cells[intRow, 0].Text = "";
                        }
                        sprTDS26QB_Sheet1.Cells[intRow, 1].Text = tds3.PANofOtherPerson;
                        sprTDS26QB_Sheet1.Cells[intRow, 2].Text = tds3.AadhaarOfOtherPerson;
                        sprTDS26QB_Sheet1.Cells[intRow, 3].Text = tds3.PANOfBuyerTenant;
                        sprTDS26QB_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(tds3.DeductedYr);
                        sprTDS26QB_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(tds3.BroughtFwdTDSAmt);
                        sprTDS26QB_Sheet1.Cells[intRow, 6].Text = Conversions.ToString(tds3.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS26QB_Sheet1.Cells[intRow, 7].Text = Conversions.ToString(tds3.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS26QB_Sheet1.Cells[intRow, 8].Text = Conversions.ToString(tds3.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS26QB_Sheet1.Cells[intRow, 9].Text = Conversions.ToString(tds3.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS26QB_Sheet1.Cells[intRow, 10].Text = Conversions.ToString(tds3.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS26QB_Sheet1.Cells[intRow, 11].Text = Conversions.ToString(tds3.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS26QB_Sheet1.Cells[intRow, 12].Text = tds3.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS26QB_Sheet1.Cells[intRow, 13].Text = Conversions.ToString(tds3.GrossAmount);
                        sprTDS26QB_Sheet1.Cells[intRow, 14].Value = tds3.HeadOfIncome;
                        sprTDS26QB_Sheet1.Cells[intRow, 15].Text = Conversions.ToString(tds3.AmtCarriedFwd);
                        intRow++;
                    }
                }
                // Total for this grid comes from TotalTDS3OnOthThanSal.
                txtSellerTDS.Text = Conversions.ToString(ITR3.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }

            intRow = 0;
            // TCS entries fill sprTCS_Sheet1 columns 0 to 10 using the same row counter and growth
            // rule as the grids above.
            if (!Information.IsNothing(ITR3.ScheduleTCS))
            {
                if (!Information.IsNothing(ITR3.ScheduleTCS.TCS))
                {
                    foreach (ScheduleTCSJson.TCSJson tcs in ITR3.ScheduleTCS.TCS)
                    {
                        if (intRow >= sprTCS_Sheet1.RowCount - 1)
                        {
                            sprTCS_Sheet1.RowCount = sprTCS_Sheet1.RowCount + 1;
                        }
                        // Credit owner codes "1" and "2" become display text; any other value
                        // leaves column 0 as it was, since there is no else branch.
                        if (tcs.TCSCreditOwner == "1")
                        {
                            sprTCS_Sheet1.Cells[intRow, 0].Text = "1 - Self";
                        }
                        else if (tcs.TCSCreditOwner == "2")
                        {
                            sprTCS_Sheet1.Cells[intRow, 0].Text = "2 - Spouse or Other Person";
                        }
                        sprTCS_Sheet1.Cells[intRow, 1].Text = tcs.EmployerOrDeductorOrCollectTAN;
                        sprTCS_Sheet1.Cells[intRow, 2].Text = tcs.PANOfSpouseOrOthrPrsn;
                        if (!Information.IsNothing(tcs.DeductedYr) && Conversion.Val(tcs.DeductedYr) > 0d)
                        {
                            sprTCS_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(tcs.DeductedYr);
                        }
                        sprTCS_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(tcs.DeductedYr);
                        sprTCS_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(tcs.BroughtFwdTDSAmt);
                        // TCSCurrFYDtls is read without a null check here, unlike
                        // TCSClaimedThisYearDtls below, so each TCS entry is expected to carry it.
                        sprTCS_Sheet1.Cells[intRow, 5].Value = tcs.TCSCurrFYDtls.TCSAmtCollOwnHand;
                        sprTCS_Sheet1.Cells[intRow, 6].Value = tcs.TCSCurrFYDtls.TCSAmtCollSpouseOrOthrHand;
                        // Claimed-this-year details are optional; when absent, columns 7 to 9 keep
                        // their earlier contents, and columns 8 and 9 further need the nested
                        // other-hands object.
                        if (!Information.IsNothing(tcs.TCSClaimedThisYearDtls))
                        {
                            sprTCS_Sheet1.Cells[intRow, 7].Value = tcs.TCSClaimedThisYearDtls.TCSAmtCollOwnHand;
                            if (!Information.IsNothing(tcs.TCSClaimedThisYearDtls.TCSAmtCollOthrHands))
                            {
                                sprTCS_Sheet1.Cells[intRow, 8].Value = tcs.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TCSAmtCollSpouseOrOthrHand;
                                sprTCS_Sheet1.Cells[intRow, 9].Text = tcs.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfSpouseOrOthrPrsn;
                            }
                        }
                        // Amount carried forward is set on every row regardless of whether the
                        // claimed details were present.
                        sprTCS_Sheet1.Cells[intRow, 10].Value = tcs.AmtCarriedFwd;
                        intRow++;
                    }
                }
                // The TCS total is taken from TotalSchTCS on the schedule.
                txtTotalTCS.Text = Conversions.ToString(ITR3.ScheduleTCS.TotalSchTCS);
            }

            // ESOP data goes to two text boxes, a fixed four-row grid and the dtESOP table; this
            // grid is never grown.
            if (!Information.IsNothing(ITR3.ScheduleESOP))
            {
                txtESOPPan.Text = ITR3.ScheduleESOP.PanofStartUp;
                txtESOPDpiit.Text = ITR3.ScheduleESOP.DPIITRegNo;

                // Each assessment-year block has its own fixed grid row: this one uses row 0, the
                // next two rows 1 and 2, and the last row 3.
                ScheduleESOPJson.ScheduleESOP2122_TypeJson esop2122 = ITR3.ScheduleESOP.ScheduleESOP2122_Type;
                if (!Information.IsNothing(esop2122))
                {
                    sprESOP_Sheet1.Cells[0, 0].Text = esop2122.AssessmentYear;
                    sprESOP_Sheet1.Cells[0, 1].Value = esop2122.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(esop2122.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[0, 2].Value = esop2122.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[0, 3].Value = esop2122.ScheduleESOPEventDtls.CeasedEmployee;
                        // The ceasing date is written only when it converts to a date; otherwise
                        // column 4 keeps its earlier contents.
                        if (Information.IsDate(esop2122.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            sprESOP_Sheet1.Cells[0, 4].Text = Strings.Format(Conversions.ToDate(esop2122.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }
                        // Event details are stored as rows of dtESOP rather than in the grid, one
                        // DataRow per event.
                        if (!Information.IsNothing(esop2122.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            foreach (ScheduleESOPJson.ScheduleESOP2122_TypeJson.ScheduleESOPEventDtlsJson.ScheduleESOPEventDtlsTypeJson esopEvent in esop2122.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                // Each new row is tagged with the current assessee number and
                                // assessment year from TPITRMod1 so that rows can be told apart by
                                // those fields.
                                DataRow drESOP = dtESOP.NewRow();
                                drESOP["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drESOP["AY"] = TPITRMod1.strAY;
                                // When the event date does not convert, Col2 is not assigned and
                                // keeps the default the new row received from its column.
                                if (Information.IsDate(esopEvent.Date))
                                {
                                    drESOP["Col2"] = Strings.Format(Conversions.ToDate(esopEvent.Date), "dd/MM/yyyy");
                                }
                                drESOP["Col3"] = esopEvent.TaxAttributedAmt;
                                drESOP["ITRType"] = "ITR-3";
                                // Rows are appended to whatever dtESOP already holds; nothing in
                                // this method removes earlier rows.
                                dtESOP.Rows.Add(drESOP);
                            }
                            // Tax payable and balance carried forward are written only inside this
                            // branch, so they stay unset when the event list is null.
                            sprESOP_Sheet1.Cells[0, 6].Text = Conversions.ToString(esop2122.TaxPayableCurrentAY);
                            sprESOP_Sheet1.Cells[0, 7].Text = Conversions.ToString(esop2122.BalanceTaxCF);
                        }
                    }
                }

                // Second assessment-year block, written to grid row 1 with the same steps as the
                // block above.
                ScheduleESOPJson.ScheduleESOP2223_TypeJson esop2223 = ITR3.ScheduleESOP.ScheduleESOP2223_Type;
                if (!Information.IsNothing(esop2223))
                {
                    sprESOP_Sheet1.Cells[1, 0].Text = esop2223.AssessmentYear;
                    sprESOP_Sheet1.Cells[1, 1].Value = esop2223.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(esop2223.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[1, 2].Value = esop2223.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[1, 3].Value = esop2223.ScheduleESOPEventDtls.CeasedEmployee;
                        if (Information.IsDate(esop2223.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            sprESOP_Sheet1.Cells[1, 4].Text = Strings.Format(Conversions.ToDate(esop2223.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }
                        // Events from this year are appended to the same dtESOP table with the
                        // same tags, so one table collects events from every year block.
                        if (!Information.IsNothing(esop2223.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            foreach (ScheduleESOPJson.ScheduleESOP2223_TypeJson.ScheduleESOPEventDtlsJson.ScheduleESOPEventDtlsTypeJson esopEvent in esop2223.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                DataRow drESOP = dtESOP.NewRow();
                                drESOP["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drESOP["AY"] = TPITRMod1.strAY;
                                if (Information.IsDate(esopEvent.Date))
                                {
                                    drESOP["Col2"] = Strings.Format(Conversions.ToDate(esopEvent.Date), "dd/MM/yyyy");
                                }
                                drESOP["Col3"] = esopEvent.TaxAttributedAmt;
                                drESOP["ITRType"] = "ITR-3";
                                dtESOP.Rows.Add(drESOP);
                            }
                            sprESOP_Sheet1.Cells[1, 6].Text = Conversions.ToString(esop2223.TaxPayableCurrentAY);
                            sprESOP_Sheet1.Cells[1, 7].Text = Conversions.ToString(esop2223.BalanceTaxCF);
                        }
                    }
                }

                // Third assessment-year block, written to grid row 2 with the same steps.
                ScheduleESOPJson.ScheduleESOP2324_TypeJson esop2324 = ITR3.ScheduleESOP.ScheduleESOP2324_Type;
                if (!Information.IsNothing(esop2324))
                {
                    sprESOP_Sheet1.Cells[2, 0].Text = esop2324.AssessmentYear;
                    sprESOP_Sheet1.Cells[2, 1].Value = esop2324.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(esop2324.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[2, 2].Value = esop2324.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[2, 3].Value = esop2324.ScheduleESOPEventDtls.CeasedEmployee;
                        if (Information.IsDate(esop2324.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            sprESOP_Sheet1.Cells[2, 4].Text = Strings.Format(Conversions.ToDate(esop2324.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }
                        if (!Information.IsNothing(esop2324.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            foreach (ScheduleESOPJson.ScheduleESOP2324_TypeJson.ScheduleESOPEventDtlsJson.ScheduleESOPEventDtlsTypeJson esopEvent in esop2324.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                DataRow drESOP = dtESOP.NewRow();
                                drESOP["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drESOP["AY"] = TPITRMod1.strAY;
                                if (Information.IsDate(esopEvent.Date))
                                {
                                    drESOP["Col2"] = Strings.Format(Conversions.ToDate(esopEvent.Date), "dd/MM/yyyy");
                                }
                                drESOP["Col3"] = esopEvent.TaxAttributedAmt;
                                drESOP["ITRType"] = "ITR-3";
                                dtESOP.Rows.Add(drESOP);
                            }
                            sprESOP_Sheet1.Cells[2, 6].Text = Conversions.ToString(esop2324.TaxPayableCurrentAY);
                            sprESOP_Sheet1.Cells[2, 7].Text = Conversions.ToString(esop2324.BalanceTaxCF);
                        }
                    }
                }

                // The fourth block fills only grid row 3: the assessment year in column 0 and the
                // balance in column 6.
                if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2425_Type))
                {
                    sprESOP_Sheet1.Cells[3, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2425_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2425_Type.BalanceTaxCF);
                }
            }
        }

        /// <summary>
        /// Fills the verification and tax return preparer details from the imported return.
        /// </summary>
        /// <param name="ITR3"></param>
        private void ImportVerification(ref ITR3JSon ITR3)
        {
            // The verification fields are copied straight into text boxes; Verification and
            // Declaration are read without null checks.
            txtFullName.Text = ITR3.Verification.Declaration.AssesseeVerName;
            txtFatherName.Text = ITR3.Verification.Declaration.FatherName;
            txtVerificationPAN.Text = ITR3.Verification.Declaration.AssesseeVerPAN;
            // The verification date is shown as day/month/year only when it converts; otherwise
            // mskFormDate keeps its current text.
            if (Information.IsDate(ITR3.Verification.Date))
            {
                mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR3.Verification.Date), "dd/MM/yyyy");
            }
            txtVerificationCity.Text = ITR3.Verification.Place;

            // Each single-letter capacity code selects a fixed position in cboCapacity, so the
            // combo's item order must stay S, R, K, A; an unknown code leaves the current
            // selection.
            switch (ITR3.Verification.Capacity)
            {
                case "S":
                    cboCapacity.SelectedIndex = 0;
                    break;
                case "R":
                    cboCapacity.SelectedIndex = 1;
                    break;
                case "K":
                    cboCapacity.SelectedIndex = 2;
                    break;
                case "A":
                    cboCapacity.SelectedIndex = 3;
                    break;
            }

            // The return preparer section is optional; when null the three preparer text boxes are
            // not changed.
            if (!Information.IsNothing(ITR3.TaxReturnPreparer))
            {
                txtTRPIDNo.Text = ITR3.TaxReturnPreparer.IdentificationNoOfTRP;
                txtTRPName.Text = ITR3.TaxReturnPreparer.NameOfTRP;
                // The reimbursement amount is converted to text for display in txtTRPAmount.
                txtTRPAmount.Text = Conversions.ToString(ITR3.TaxReturnPreparer.ReImbFrmGov);
            }
        }
    }
}
