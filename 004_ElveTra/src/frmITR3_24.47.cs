/*
 * Copies a deserialized ITR-3 return object into this form's controls. One method loads the
 * tax-payment, TDS, TCS and ESOP schedules into FarPoint Spread sheets, text boxes and the dtESOP
 * data table. The other loads the verification declaration and the tax return preparer details.
 * Both take the return object by reference but only read from it. List schedules are written row
 * by row from row 0, each schedule's total goes into its own text box, and a missing section is
 * skipped so its controls keep their current contents. ESOP event rows are added to dtESOP and
 * tagged with the assessee number and assessment year held in TPITRMod1.
 */
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Data.OleDb;
using MySql.Data.MySqlClient;
using BriteRex.API21;
using ElvaTec;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the advance tax, TDS on salary, TDS other than salary, 26QB, TCS and ESOP grids
        /// from the matching schedules. Each schedule has its own null check, so any of them can be
        /// absent without affecting the others.
        /// </summary>
        private void ImportScheduleTDS(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Shared row cursor for the list schedules. It is set back to 0 before each later
            // schedule, so every sheet is written from its first row.
            int i = 0;
            if (!Information.IsNothing(ITR3.ScheduleIT))
            {
                if (!Information.IsNothing(ITR3.ScheduleIT.TaxPayment))
                {
                    foreach (var ScheduleITTaxPayment in ITR3.ScheduleIT.TaxPayment)
                    {
                        // Adds a row when the cursor reaches the sheet's last row, which keeps one
                        // empty row below the data. Example: with RowCount 1, item 0 gives 0 >= 0,
                        // so RowCount becomes 2, data goes to row 0 and row 1 stays blank; item 1
                        // then gives 1 >= 1 and RowCount becomes 3. Rows below the imported items
                        // are not cleared.
                        if (i >= sprAdvanceTax_Sheet1.RowCount - 1)
                        {
                            var _with10 = sprAdvanceTax_Sheet1;
                            _with10.RowCount = _with10.RowCount + 1;
                        }

                        // A null payment type leaves column 0 as it was instead of writing an
                        // empty value.
                        if (ScheduleITTaxPayment.PaymentType != null)
                        {
                            sprAdvanceTax_Sheet1.Cells[i, 0].Text = ScheduleITTaxPayment.PaymentType;
                        }

                        sprAdvanceTax_Sheet1.Cells[i, 1].Text = ScheduleITTaxPayment.BSRCode;
                        // Only a value that Information.IsDate accepts is converted and shown as
                        // day/month/year, so a deposit date of 2023-07-15 becomes 15/07/2023.
                        // Anything else blanks the cell.
                        if (Information.IsDate(ScheduleITTaxPayment.DateDep))
                        {
                            sprAdvanceTax_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(ScheduleITTaxPayment.DateDep), "dd/MM/yyyy");
                        }
                        else
                        {
                            sprAdvanceTax_Sheet1.Cells[i, 2].Text = "";
                        }

                        // The challan serial number is turned into text with Conversions.ToString,
                        // while the amount in the next step is stored as a raw value.
                        sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(ScheduleITTaxPayment.SrlNoOfChaln);
                        // Assigning through Value instead of Text keeps the number itself in the
                        // cell and leaves the formatting to the column's cell type.
                        sprAdvanceTax_Sheet1.Cells[i, 4].Value = ScheduleITTaxPayment.Amt;
                        i = i + 1;
                    }
                }

                // The total comes from the schedule's own figure and is not summed from the rows.
                // It is written whenever ScheduleIT exists, even if its payment list is null.
                txtTotalAdvanceTax.Text = Conversions.ToString(ITR3.ScheduleIT.TotalTaxPayments);
            }

            if (!Information.IsNothing(ITR3.ScheduleTDS1))
            {
                i = 0;
                if (!Information.IsNothing(ITR3.ScheduleTDS1.TDSonSalary))
                {
                    foreach (var Schedule16TDSonSalary in ITR3.ScheduleTDS1.TDSonSalary)
                    {
                        if (i >= sprTDS16_Sheet1.RowCount - 1)
                        {
                            var _with11 = sprTDS16_Sheet1;
                            _with11.RowCount = _with11.RowCount + 1;
                        }

                        // Columns 0 to 3 hold the deductor TAN, the deductor name, the income
                        // chargeable under salaries and the TDS on salary, in that order.
                        sprTDS16_Sheet1.Cells[i, 0].Text = Schedule16TDSonSalary.EmployerOrDeductorOrCollectDetl.TAN;
                        sprTDS16_Sheet1.Cells[i, 1].Text = Schedule16TDSonSalary.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                        sprTDS16_Sheet1.Cells[i, 2].Value = Schedule16TDSonSalary.IncChrgSal;
                        sprTDS16_Sheet1.Cells[i, 3].Value = Schedule16TDSonSalary.TotalTDSSal;
                        i = i + 1;
                    }
                }

                // The salary TDS total is set whenever ScheduleTDS1 exists, whether or not it has
                // any rows.
                txtTotalTDS16.Text = Conversions.ToString(ITR3.ScheduleTDS1.TotalTDSonSalaries);
            }

            i = 0;
            if (!Information.IsNothing(ITR3.ScheduleTDS2))
            {
                if (!Information.IsNothing(ITR3.ScheduleTDS2.TDSOthThanSalaryDtls))
                {
                    foreach (var ScheduleTDS16A in ITR3.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        if (i >= sprTDS16A_Sheet1.RowCount - 1)
                        {
                            var _with12 = sprTDS16A_Sheet1;
                            _with12.RowCount = _with12.RowCount + 1;
                        }

                        // Operators.CompareString with textCompare false compares case-sensitively
                        // and treats null as an empty string. Only exactly "S" or "O" gets a
                        // label; "s", null or any other code blanks column 0.
                        if (Operators.CompareString(ScheduleTDS16A.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Operators.CompareString(ScheduleTDS16A.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "";
                        }

                        sprTDS16A_Sheet1.Cells[i, 1].Text = ScheduleTDS16A.PANofOtherPerson;
                        // The Aadhaar value goes through Conversions.ToString, while the PAN and
                        // TAN on either side are assigned directly as strings.
                        sprTDS16A_Sheet1.Cells[i, 2].Text = Conversions.ToString(ScheduleTDS16A.AadhaarOfOtherPerson);
                        sprTDS16A_Sheet1.Cells[i, 3].Text = ScheduleTDS16A.TANOfDeductor;
                        // Conversion.Val reads the leading numeric part of the year. A null,
                        // empty, non-numeric or zero year leaves column 4 as it was instead of
                        // showing 0.
                        if (ScheduleTDS16A.DeductedYr != null && Conversion.Val(ScheduleTDS16A.DeductedYr) > 0d)
                        {
                            sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(ScheduleTDS16A.DeductedYr);
                        }

                        // Columns 5 to 15 hold, in order: brought-forward TDS; the deducted
                        // amounts for own hands, income and TDS; the claimed amounts for own
                        // hands, income and TDS; the spouse or other person PAN; the gross amount;
                        // the head of income; and the amount carried forward.
                        sprTDS16A_Sheet1.Cells[i, 5].Text = Conversions.ToString(ScheduleTDS16A.BroughtFwdTDSAmt);
                        sprTDS16A_Sheet1.Cells[i, 6].Text = Conversions.ToString(ScheduleTDS16A.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 7].Text = Conversions.ToString(ScheduleTDS16A.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS16A_Sheet1.Cells[i, 8].Text = Conversions.ToString(ScheduleTDS16A.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS16A_Sheet1.Cells[i, 9].Text = Conversions.ToString(ScheduleTDS16A.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 10].Text = Conversions.ToString(ScheduleTDS16A.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS16A_Sheet1.Cells[i, 11].Text = Conversions.ToString(ScheduleTDS16A.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS16A_Sheet1.Cells[i, 12].Text = ScheduleTDS16A.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS16A_Sheet1.Cells[i, 13].Text = Conversions.ToString(ScheduleTDS16A.GrossAmount);
                        // Head of income is set through Value, so a list-type cell in column 14
                        // can match it against its items.
                        sprTDS16A_Sheet1.Cells[i, 14].Value = ScheduleTDS16A.HeadOfIncome;
                        sprTDS16A_Sheet1.Cells[i, 15].Text = Conversions.ToString(ScheduleTDS16A.AmtCarriedFwd);
                        i = i + 1;
                    }
                }

                // The total for TDS other than salary is written whenever ScheduleTDS2 exists.
                txtTDS16A.Text = Conversions.ToString(ITR3.ScheduleTDS2.TotalTDSonOthThanSals);
            }

            i = 0;
            if (!Information.IsNothing(ITR3.ScheduleTDS3))
            {
                if (!Information.IsNothing(ITR3.ScheduleTDS3.TDS3onOthThanSalDtls))
                {
                    foreach (var TDS26QB in ITR3.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        if (i >= sprTDS26QB_Sheet1.RowCount - 1)
                        {
                            var _with13 = sprTDS26QB_Sheet1;
                            _with13.RowCount = _with13.RowCount + 1;
                        }

                        // Column 3 of this sheet holds the buyer or tenant PAN. The deducted year
                        // in column 4 is written without the Val check used on the previous sheet.
                        // The S/O credit-name mapping is the same case-sensitive one as above.
                        if (Operators.CompareString(TDS26QB.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Operators.CompareString(TDS26QB.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
                        }

                        sprTDS26QB_Sheet1.Cells[i, 1].Text = TDS26QB.PANofOtherPerson;
                        sprTDS26QB_Sheet1.Cells[i, 2].Text = TDS26QB.AadhaarOfOtherPerson;
                        sprTDS26QB_Sheet1.Cells[i, 3].Text = TDS26QB.PANOfBuyerTenant;
                        sprTDS26QB_Sheet1.Cells[i, 4].Text = Conversions.ToString(TDS26QB.DeductedYr);
                        sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(TDS26QB.BroughtFwdTDSAmt);
                        sprTDS26QB_Sheet1.Cells[i, 6].Text = Conversions.ToString(TDS26QB.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 7].Text = Conversions.ToString(TDS26QB.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 8].Text = Conversions.ToString(TDS26QB.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 9].Text = Conversions.ToString(TDS26QB.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 10].Text = Conversions.ToString(TDS26QB.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS26QB_Sheet1.Cells[i, 11].Text = Conversions.ToString(TDS26QB.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 12].Text = TDS26QB.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS26QB_Sheet1.Cells[i, 13].Text = Conversions.ToString(TDS26QB.GrossAmount);
                        // As on the previous sheet, head of income is stored as a raw value so the
                        // cell type can resolve it.
                        sprTDS26QB_Sheet1.Cells[i, 14].Value = TDS26QB.HeadOfIncome;
                        sprTDS26QB_Sheet1.Cells[i, 15].Text = Conversions.ToString(TDS26QB.AmtCarriedFwd);
                        i = i + 1;
                    }
                }

                // The total comes straight from the schedule's own total field.
                txtSellerTDS.Text = Conversions.ToString(ITR3.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }

            i = 0;
            if (!Information.IsNothing(ITR3.ScheduleTCS))
            {
                if (!Information.IsNothing(ITR3.ScheduleTCS.TCS))
                {
                    foreach (var ScheduleTCS1 in ITR3.ScheduleTCS.TCS)
                    {
                        if (i >= sprTCS_Sheet1.RowCount - 1)
                        {
                            var _with14 = sprTCS_Sheet1;
                            _with14.RowCount = _with14.RowCount + 1;
                        }

                        // Owner codes "1" and "2" get labels. There is no fallback branch, so any
                        // other code, including null, leaves column 0 holding its previous text.
                        if (Operators.CompareString(ScheduleTCS1.TCSCreditOwner, "1", false) == 0)
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "1 - Self";
                        }
                        else if (Operators.CompareString(ScheduleTCS1.TCSCreditOwner, "2", false) == 0)
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "2 - Spouse or Other Person";
                        }

                        // Column 1 holds the collector's TAN and column 2 the spouse or other
                        // person PAN, both as given in the return.
                        sprTCS_Sheet1.Cells[i, 1].Text = ScheduleTCS1.EmployerOrDeductorOrCollectTAN;
                        sprTCS_Sheet1.Cells[i, 2].Text = ScheduleTCS1.PANOfSpouseOrOthrPrsn;
                        if (ScheduleTCS1.DeductedYr != null && Conversion.Val(ScheduleTCS1.DeductedYr) > 0d)
                        {
                            sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(ScheduleTCS1.DeductedYr);
                        }

                        sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(ScheduleTCS1.DeductedYr);
                        sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(ScheduleTCS1.BroughtFwdTDSAmt);
                        // TCS collected this year in the collectee's own hands goes to column 5
                        // and the amount in a spouse's or other person's hands to column 6, both
                        // as raw values.
                        sprTCS_Sheet1.Cells[i, 5].Value = ScheduleTCS1.TCSCurrFYDtls.TCSAmtCollOwnHand;
                        sprTCS_Sheet1.Cells[i, 6].Value = ScheduleTCS1.TCSCurrFYDtls.TCSAmtCollSpouseOrOthrHand;
                        // Claimed-this-year details are optional. Without them, columns 7 to 9
                        // keep their previous contents. Without the nested other-hands part, only
                        // column 7 is filled.
                        if (!Information.IsNothing(ScheduleTCS1.TCSClaimedThisYearDtls))
                        {
                            sprTCS_Sheet1.Cells[i, 7].Value = ScheduleTCS1.TCSClaimedThisYearDtls.TCSAmtCollOwnHand;
                            if (!Information.IsNothing(ScheduleTCS1.TCSClaimedThisYearDtls.TCSAmtCollOthrHands))
                            {
                                sprTCS_Sheet1.Cells[i, 8].Value = ScheduleTCS1.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TCSAmtCollSpouseOrOthrHand;
                                sprTCS_Sheet1.Cells[i, 9].Text = ScheduleTCS1.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfSpouseOrOthrPrsn;
                            }
                        }

                        // The carried-forward amount in column 10 is written whether or not claim
                        // details existed.
                        sprTCS_Sheet1.Cells[i, 10].Value = ScheduleTCS1.AmtCarriedFwd;
                        i = i + 1;
                    }
                }

                // The TCS total is set whenever ScheduleTCS exists.
                txtTotalTCS.Text = Conversions.ToString(ITR3.ScheduleTCS.TotalSchTCS);
            }

            // ESOP data uses fixed rows of sprESOP: row 0 for the 2122 type, row 1 for 2223, row 2
            // for 2324 and row 3 for 2425. Nothing here adds rows to that sheet. The PAN and DPIIT
            // number go to their text boxes first, without extra checks.
            if (!Information.IsNothing(ITR3.ScheduleESOP))
            {
                txtESOPPan.Text = ITR3.ScheduleESOP.PanofStartUp;
                txtESOPDpiit.Text = ITR3.ScheduleESOP.DPIITRegNo;
                // In each year block, columns 0 to 4 are the assessment year, tax deferred brought
                // forward, security type, ceased-employee flag and date of ceasing. Column 6 is
                // tax payable in the current year and column 7 is the balance carried forward;
                // column 5 is not written.
                if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2122_Type))
                {
                    sprESOP_Sheet1.Cells[0, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2122_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[0, 1].Value = ITR3.ScheduleESOP.ScheduleESOP2122_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[0, 2].Value = ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[0, 3].Value = ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        // The ceasing date is written only when it parses as a date. Otherwise
                        // column 4 keeps what it had.
                        if (Information.IsDate(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            sprESOP_Sheet1.Cells[0, 4].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }

                        if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            // Each event becomes a new dtESOP row keyed by the current assessee
                            // number and assessment year from TPITRMod1 and marked ITR-3. Rows are
                            // only added here, never removed, so rows already in dtESOP stay
                            // alongside the new ones.
                            foreach (var ESOP in ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                DataRow newRow = dtESOP.NewRow();
                                newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                newRow["AY"] = TPITRMod1.strAY;
                                // Col2 holds the event date as dd/MM/yyyy text and is left unset
                                // when the value is not a recognisable date. Col3 holds the tax
                                // attributed to the event as the raw value.
                                if (Information.IsDate(ESOP.Date))
                                {
                                    newRow["Col2"] = Strings.Format(Conversions.ToDate(ESOP.Date), "dd/MM/yyyy");
                                }

                                newRow["Col3"] = ESOP.TaxAttributedAmt;
                                newRow["ITRType"] = "ITR-3";
                                dtESOP.Rows.Add(newRow);
                            }

                            // These two figures are written only when the event list exists. A
                            // year with event details but no event list leaves columns 6 and 7
                            // unchanged.
                            sprESOP_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2122_Type.TaxPayableCurrentAY);
                            sprESOP_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2122_Type.BalanceTaxCF);
                        }
                    }
                }

                // The 2223 block repeats the 2122 handling on row 1 of the sheet and adds its
                // events to the same dtESOP table.
                if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2223_Type))
                {
                    sprESOP_Sheet1.Cells[1, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2223_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[1, 1].Value = ITR3.ScheduleESOP.ScheduleESOP2223_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[1, 2].Value = ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[1, 3].Value = ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (Information.IsDate(ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            sprESOP_Sheet1.Cells[1, 4].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }

                        if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            foreach (var ESOP in ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                DataRow newRow = dtESOP.NewRow();
                                newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                newRow["AY"] = TPITRMod1.strAY;
                                if (Information.IsDate(ESOP.Date))
                                {
                                    newRow["Col2"] = Strings.Format(Conversions.ToDate(ESOP.Date), "dd/MM/yyyy");
                                }

                                newRow["Col3"] = ESOP.TaxAttributedAmt;
                                newRow["ITRType"] = "ITR-3";
                                dtESOP.Rows.Add(newRow);
                            }

                            sprESOP_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2223_Type.TaxPayableCurrentAY);
                            sprESOP_Sheet1.Cells[1, 7].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2223_Type.BalanceTaxCF);
                        }
                    }
                }

                // The 2324 block repeats the same handling on row 2, again adding to dtESOP.
                if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2324_Type))
                {
                    sprESOP_Sheet1.Cells[2, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2324_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[2, 1].Value = ITR3.ScheduleESOP.ScheduleESOP2324_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[2, 2].Value = ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[2, 3].Value = ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (Information.IsDate(ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            sprESOP_Sheet1.Cells[2, 4].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }

                        if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            foreach (var ESOP in ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                DataRow newRow = dtESOP.NewRow();
                                newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                newRow["AY"] = TPITRMod1.strAY;
                                if (Information.IsDate(ESOP.Date))
                                {
                                    newRow["Col2"] = Strings.Format(Conversions.ToDate(ESOP.Date), "dd/MM/yyyy");
                                }

                                newRow["Col3"] = ESOP.TaxAttributedAmt;
                                newRow["ITRType"] = "ITR-3";
                                dtESOP.Rows.Add(newRow);
                            }

                            sprESOP_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2324_Type.TaxPayableCurrentAY);
                            sprESOP_Sheet1.Cells[2, 7].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2324_Type.BalanceTaxCF);
                        }
                    }
                }

                // The 2425 block fills only row 3's assessment year and, in column 6, its balance
                // carried forward. Its other columns keep their previous contents.
                if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2425_Type))
                {
                    sprESOP_Sheet1.Cells[3, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2425_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2425_Type.BalanceTaxCF);
                }
            }
        }

        /// <summary>
        /// Fills the verification section and the optional tax return preparer fields. Verification
        /// and its Declaration are read without a null check, so this method expects both to be
        /// present.
        /// </summary>
        private void ImportVerification(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            txtFullName.Text = ITR3.Verification.Declaration.AssesseeVerName;
            txtFatherName.Text = ITR3.Verification.Declaration.FatherName;
            txtVerificationPAN.Text = ITR3.Verification.Declaration.AssesseeVerPAN;
            // The signing date is written as dd/MM/yyyy only when it parses as a date. Otherwise
            // the masked box keeps its previous text.
            if (Information.IsDate(ITR3.Verification.Date))
            {
                mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR3.Verification.Date), "dd/MM/yyyy");
            }

            txtVerificationCity.Text = ITR3.Verification.Place;
            // A null capacity becomes an empty string, which matches no case. The codes S, R, K
            // and A select cboCapacity items 0 to 3 in that order, so the combo's item order must
            // match. An unknown code leaves the current selection unchanged.
            switch (ITR3.Verification.Capacity ?? "")
            {
                case "S":
                    {
                        cboCapacity.SelectedIndex = 0;
                        break;
                    }

                case "R":
                    {
                        cboCapacity.SelectedIndex = 1;
                        break;
                    }

                case "K":
                    {
                        cboCapacity.SelectedIndex = 2;
                        break;
                    }

                case "A":
                    {
                        cboCapacity.SelectedIndex = 3;
                        break;
                    }
            }

            // Preparer details are optional. When they are absent, the ID, name and reimbursement
            // boxes keep their existing text.
            if (!Information.IsNothing(ITR3.TaxReturnPreparer))
            {
                txtTRPIDNo.Text = ITR3.TaxReturnPreparer.IdentificationNoOfTRP;
                txtTRPName.Text = ITR3.TaxReturnPreparer.NameOfTRP;
                // The reimbursement amount is turned into text with Conversions.ToString before it
                // is shown.
                txtTRPAmount.Text = Conversions.ToString(ITR3.TaxReturnPreparer.ReImbFrmGov);
            }
        }
    }
}
