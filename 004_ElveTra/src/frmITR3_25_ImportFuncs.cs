/*
 * Copies an ITR-3 return, already parsed into the ITR3JSon object model, onto the controls of this
 * form. ImportScheduleTDS goes through the tax-paid schedules in turn: advance and self-assessment
 * payments, salary TDS, non-salary TDS, property-sale TDS, TCS and ESOP deferral. For each
 * schedule it fills one spread sheet row by row and sets that schedule's total text box. ESOP
 * event lines are also added to the dtESOP table, stamped with the assessee number and assessment
 * year held in TPITRMod1. ImportVerification fills the declaration fields, the capacity combo and
 * the tax return preparer boxes. Neither method clears grids or boxes first, so any cell or box it
 * does not write keeps its earlier content.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Each block checks that its schedule and its item list are not Nothing before reading
        /// them. A return without a schedule therefore leaves that grid and its total untouched. A
        /// schedule whose list is Nothing still sets its total box. Cell writes use .Text for
        /// values turned into strings and .Value where the raw object is passed straight to the
        /// cell.
        /// </summary>
        private void ImportScheduleTDS(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // One counter is shared by every block below and set back to zero before each grid, so
            // each schedule starts filling at the top row of its own sheet.
            int Row;
            // Advance Tax
            Row = 0;
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleIT))
            {
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleIT.TaxPayment))
                {
                    foreach (var item in ITR3.ScheduleIT.TaxPayment)
                    {
                        // Adds a row when the next write would land on the sheet's last row, which
                        // keeps a spare row below the data. Example: with RowCount 5, items 0 to 3
                        // fit without growth; at Row 4 the test 4 >= 4 is true, RowCount becomes
                        // 6, item 4 goes in row 4 and row 5 stays empty.
                        if (Row >= sprAdvanceTax_Sheet1.RowCount - 1)
                        {
                            sprAdvanceTax_Sheet1.RowCount += 1;
                        }
                        // When PaymentType is Nothing the cell is not written, so it keeps
                        // whatever it held before.
                        if (!Microsoft.VisualBasic.Information.IsNothing(item.PaymentType))
                        {
                            sprAdvanceTax_Sheet1.Cells[Row, 0].Text = item.PaymentType;
                        }
                        sprAdvanceTax_Sheet1.Cells[Row, 1].Text = item.BSRCode;
                        // IsDate accepts a DateTime or a string that converts to a date, and the
                        // cell is then reformatted day first. For example, 15 March 2024 shows as
                        // 15/03/2024. Anything that does not convert blanks the cell rather than
                        // leaving old text.
                        if (Microsoft.VisualBasic.Information.IsDate(item.DateDep))
                        {
                            sprAdvanceTax_Sheet1.Cells[Row, 2].Text = Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(item.DateDep), "dd/MM/yyyy");
                        }
                        else
                        {
                            sprAdvanceTax_Sheet1.Cells[Row, 2].Text = "";
                        }
                        // The challan serial number is written as text. The amount in the next
                        // column goes in through .Value, so the cell receives the number itself
                        // rather than a string.
                        sprAdvanceTax_Sheet1.Cells[Row, 3].Text = Conversions.ToString(item.SrlNoOfChaln);
                        sprAdvanceTax_Sheet1.Cells[Row, 4].Value = item.Amt;
                        Row = Row + 1;
                    }
                }
                // The total is copied from the return's own TotalTaxPayments and is not summed
                // from the rows written above, so the box shows the filed figure even if it
                // differs from the grid.
                txtTotalAdvanceTax.Text = Conversions.ToString(ITR3.ScheduleIT.TotalTaxPayments);
            }

            //Salary TDS
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleTDS1))
            {
                // Unlike the other blocks, the reset here sits inside the schedule check. Row is
                // already back at zero only if this is the first block, so the reset keeps the
                // salary grid starting at row 0 either way.
                Row = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleTDS1.TDSonSalary))
                {
                    foreach (var item in ITR3.ScheduleTDS1.TDSonSalary)
                    {
                        if (Row >= sprTDS16_Sheet1.RowCount - 1)
                        {
                            sprTDS16_Sheet1.RowCount += 1;
                        }

                        // TAN and deductor name come from the nested
                        // EmployerOrDeductorOrCollectDetl of each salary item. The income charged
                        // and TDS figures in columns 2 and 3 are passed as values.
                        sprTDS16_Sheet1.Cells[Row, 0].Text = item.EmployerOrDeductorOrCollectDetl.TAN;
                        sprTDS16_Sheet1.Cells[Row, 1].Text = item.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                        sprTDS16_Sheet1.Cells[Row, 2].Value = item.IncChrgSal;
                        sprTDS16_Sheet1.Cells[Row, 3].Value = item.TotalTDSSal;
                        Row = Row + 1;
                    }
                }
                // As with advance tax, the salary TDS total is the return's TotalTDSonSalaries and
                // does not depend on how many rows were written.
                txtTotalTDS16.Text = Conversions.ToString(ITR3.ScheduleTDS1.TotalTDSonSalaries);
            }

            // TDS of anthor than a salary
            Row = 0;
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleTDS2))
            {
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleTDS2.TDSOthThanSalaryDtls))
                {
                    foreach (var item in ITR3.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        if (Row >= sprTDS16A_Sheet1.RowCount - 1)
                        {
                            sprTDS16A_Sheet1.RowCount += 1;
                        }

                        // CompareString with false compares binary and case-sensitively, and
                        // treats Nothing as an empty string. So "S" and "O" get their labels,
                        // while "s", Nothing or any other code clears column 0.
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(item.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[Row, 0].Text = "S - Self";
                        }
                        else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(item.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[Row, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[Row, 0].Text = "";
                        }

                        sprTDS16A_Sheet1.Cells[Row, 1].Text = item.PANofOtherPerson;
                        sprTDS16A_Sheet1.Cells[Row, 2].Text = Conversions.ToString(item.AadhaarOfOtherPerson);
                        sprTDS16A_Sheet1.Cells[Row, 3].Text = item.TANOfDeductor;
                        // Val reads the leading number of the year. A value such as 2023 gives
                        // 2023 > 0 and is written. Nothing, 0 or text with no leading digits
                        // leaves column 4 as it was.
                        if (!Microsoft.VisualBasic.Information.IsNothing(item.DeductedYr)
                            && Microsoft.VisualBasic.Conversion.Val(item.DeductedYr) > 0)
                        {
                            sprTDS16A_Sheet1.Cells[Row, 4].Text = Conversions.ToString(item.DeductedYr);
                        }
                        // Columns 5 to 11 hold the brought-forward TDS and then the deducted and
                        // claimed amounts. Each is split into own hands, income and TDS parts from
                        // TaxDeductCreditDtls, all stored as text.
                        sprTDS16A_Sheet1.Cells[Row, 5].Text = Conversions.ToString(item.BroughtFwdTDSAmt);
                        sprTDS16A_Sheet1.Cells[Row, 6].Text = Conversions.ToString(item.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS16A_Sheet1.Cells[Row, 7].Text = Conversions.ToString(item.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS16A_Sheet1.Cells[Row, 8].Text = Conversions.ToString(item.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS16A_Sheet1.Cells[Row, 9].Text = Conversions.ToString(item.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS16A_Sheet1.Cells[Row, 10].Text = Conversions.ToString(item.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS16A_Sheet1.Cells[Row, 11].Text = Conversions.ToString(item.TaxDeductCreditDtls.TaxClaimedTDS);
                        //SpouseOthPrsnPAN
                        sprTDS16A_Sheet1.Cells[Row, 12].Text = item.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS16A_Sheet1.Cells[Row, 13].Text = Conversions.ToString(item.GrossAmount);
                        // Head of income and TDS section are stored through .Value, so the cell
                        // gets the code object from the return rather than a formatted string.
                        // Gross amount and carried-forward amount beside them are text.
                        sprTDS16A_Sheet1.Cells[Row, 14].Value = item.HeadOfIncome;
                        sprTDS16A_Sheet1.Cells[Row, 15].Text = Conversions.ToString(item.AmtCarriedFwd);
                        sprTDS16A_Sheet1.Cells[Row, 16].Value = item.TDSSection;
                        Row = Row + 1;
                    }
                }
                // The non-salary TDS total box takes TotalTDSonOthThanSals straight from the
                // return.
                txtTDS16A.Text = Conversions.ToString(ITR3.ScheduleTDS2.TotalTDSonOthThanSals);
            }

            //TDS on 26QB Sale of Immovable Property
            Row = 0;
            // This grid mirrors the non-salary TDS layout column for column, except that column 3
            // holds the buyer or tenant PAN in place of the deductor TAN.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleTDS3))
            {
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleTDS3.TDS3onOthThanSalDtls))
                {
                    foreach (var item in ITR3.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        if (Row >= sprTDS26QB_Sheet1.RowCount - 1)
                        {
                            sprTDS26QB_Sheet1.RowCount += 1;
                        }

                        // Same case-sensitive S/O mapping as the non-salary grid; any other code,
                        // including Nothing, blanks column 0.
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(item.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[Row, 0].Text = "S - Self";
                        }
                        else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(item.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[Row, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS26QB_Sheet1.Cells[Row, 0].Text = "";
                        }

                        sprTDS26QB_Sheet1.Cells[Row, 1].Text = item.PANofOtherPerson;
                        sprTDS26QB_Sheet1.Cells[Row, 2].Text = item.AadhaarOfOtherPerson;
                        sprTDS26QB_Sheet1.Cells[Row, 3].Text = item.PANOfBuyerTenant;
                        // Here the deduction year is written without the Val test used in the
                        // other grids, so a zero year appears as "0" instead of leaving the cell
                        // alone.
                        sprTDS26QB_Sheet1.Cells[Row, 4].Text = Conversions.ToString(item.DeductedYr);
                        sprTDS26QB_Sheet1.Cells[Row, 5].Text = Conversions.ToString(item.BroughtFwdTDSAmt);
                        sprTDS26QB_Sheet1.Cells[Row, 6].Text = Conversions.ToString(item.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS26QB_Sheet1.Cells[Row, 7].Text = Conversions.ToString(item.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS26QB_Sheet1.Cells[Row, 8].Text = Conversions.ToString(item.TaxDeductCreditDtls.TaxDeductedTDS); // TaxDeductedIncome does not exists in ScheduleTDS3
                        sprTDS26QB_Sheet1.Cells[Row, 9].Text = Conversions.ToString(item.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS26QB_Sheet1.Cells[Row, 10].Text = Conversions.ToString(item.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS26QB_Sheet1.Cells[Row, 11].Text = Conversions.ToString(item.TaxDeductCreditDtls.TaxClaimedTDS);
                        //SpouseOthPrsnPAN
                        sprTDS26QB_Sheet1.Cells[Row, 12].Text = item.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS26QB_Sheet1.Cells[Row, 13].Text = Conversions.ToString(item.GrossAmount);
                        sprTDS26QB_Sheet1.Cells[Row, 14].Value = item.HeadOfIncome;
                        sprTDS26QB_Sheet1.Cells[Row, 15].Text = Conversions.ToString(item.AmtCarriedFwd);
                        sprTDS26QB_Sheet1.Cells[Row, 16].Value = item.TDSSection;
                        Row = Row + 1;
                    }
                }
                // The property-sale TDS total comes from TotalTDS3OnOthThanSal in the return.
                txtSellerTDS.Text = Conversions.ToString(ITR3.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }


            //TCS
            Row = 0;
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleTCS))
            {
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleTCS.TCS))
                {
                    foreach (var item in ITR3.ScheduleTCS.TCS)
                    {
                        if (Row >= sprTCS_Sheet1.RowCount - 1)
                        {
                            sprTCS_Sheet1.RowCount += 1;
                        }

                        // TCS owner codes are "1" and "2", compared case-sensitively. There is no
                        // else branch, so any other value leaves column 0 with its previous text
                        // instead of clearing it.
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(item.TCSCreditOwner, "1", false) == 0)
                        {
                            sprTCS_Sheet1.Cells[Row, 0].Text = "1 - Self";
                        }
                        else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(item.TCSCreditOwner, "2", false) == 0)
                        {
                            sprTCS_Sheet1.Cells[Row, 0].Text = "2 - Spouse or Other Person";
                        }
                        sprTCS_Sheet1.Cells[Row, 1].Text = item.EmployerOrDeductorOrCollectTAN;
                        sprTCS_Sheet1.Cells[Row, 2].Text = item.PANOfSpouseOrOthrPrsn;
                        if (!Microsoft.VisualBasic.Information.IsNothing(item.DeductedYr)
                            && Microsoft.VisualBasic.Conversion.Val(item.DeductedYr) > 0)
                        {
                            sprTCS_Sheet1.Cells[Row, 3].Text = Conversions.ToString(item.DeductedYr);
                        }
                        sprTCS_Sheet1.Cells[Row, 3].Text = Conversions.ToString(item.DeductedYr);
                        // Brought-forward TCS is written as text. The two amounts collected in the
                        // current year, in own hands and in the spouse's or other person's hands,
                        // go in as values from TCSCurrFYDtls.
                        sprTCS_Sheet1.Cells[Row, 4].Text = Conversions.ToString(item.BroughtFwdTDSAmt);
                        sprTCS_Sheet1.Cells[Row, 5].Value = item.TCSCurrFYDtls.TCSAmtCollOwnHand;
                        sprTCS_Sheet1.Cells[Row, 6].Value = item.TCSCurrFYDtls.TCSAmtCollSpouseOrOthrHand;

                        //TCSClaimedThisYearDtls
                        if (!Microsoft.VisualBasic.Information.IsNothing(item.TCSClaimedThisYearDtls))
                        {
                            sprTCS_Sheet1.Cells[Row, 7].Value = item.TCSClaimedThisYearDtls.TCSAmtCollOwnHand;
                            if (!Microsoft.VisualBasic.Information.IsNothing(item.TCSClaimedThisYearDtls.TCSAmtCollOthrHands))
                            {
                                sprTCS_Sheet1.Cells[Row, 8].Value = item.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TCSAmtCollSpouseOrOthrHand;
                                sprTCS_Sheet1.Cells[Row, 9].Text = item.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfSpouseOrOthrPrsn;
                            }
                        }
                        // The carried-forward TCS amount is written for every item, whether or not
                        // claim details were present.
                        sprTCS_Sheet1.Cells[Row, 10].Value = item.AmtCarriedFwd;
                        Row = Row + 1;
                    }
                }
                // The TCS total box shows TotalSchTCS as filed.
                txtTotalTCS.Text = Conversions.ToString(ITR3.ScheduleTCS.TotalSchTCS);
            }

            //ESOP
            if (!Information.IsNothing(ITR3.ScheduleESOP))
            {
                // Start-up PAN and DPIIT registration number go to plain text boxes before the
                // per-year rows are filled.
                txtESOPPan.Text = ITR3.ScheduleESOP.PanofStartUp;
                txtESOPDpiit.Text = ITR3.ScheduleESOP.DPIITRegNo;

                // Each ESOP year type owns a fixed sheet row: 2122 goes to row 0, 2223 to row 1,
                // 2324 to row 2 and 2425 to row 3. No rows are added to the ESOP sheet.
                if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2122_Type))
                {

                    sprESOP_Sheet1.Cells[0, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2122_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[0, 1].Value = ITR3.ScheduleESOP.ScheduleESOP2122_Type.TaxDeferredBFEarlierAY;

                    if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[0, 2].Value = ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[0, 3].Value = ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        // The ceasing date is written only when it converts to a date. Otherwise
                        // column 4 keeps its previous text; the advance tax grid, by contrast,
                        // blanks the cell.
                        if (Information.IsDate(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing))
                        {
                            sprESOP_Sheet1.Cells[0, 4].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                        }

                        if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                        {
                            // Each sale or transfer event becomes a new dtESOP row carrying the
                            // current assessee number and assessment year, the event date in Col2
                            // and the tax attributed in Col3. Rows are appended to whatever the
                            // table already holds.
                            foreach (var ySOPEventDtlsType in ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                var drESOP = dtESOP.NewRow();
                                drESOP["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drESOP["AY"] = TPITRMod1.strAY;
                                // A date that does not convert leaves Col2 unassigned on the new
                                // row.
                                if (Information.IsDate(ySOPEventDtlsType.Date))
                                {
                                    drESOP["Col2"] = Strings.Format(Conversions.ToDate(ySOPEventDtlsType.Date), "dd/MM/yyyy");
                                }
                                drESOP["Col3"] = ySOPEventDtlsType.TaxAttributedAmt;
                                drESOP["ITRType"] = "ITR-3";
                                dtESOP.Rows.Add(drESOP);
                            }

                            // Tax payable this year and balance carried forward are written only
                            // when the event list exists. A year with event details but no event
                            // list leaves columns 6 and 7 unchanged.
                            sprESOP_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2122_Type.TaxPayableCurrentAY);
                            sprESOP_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2122_Type.BalanceTaxCF);
                        }
                    }
                }

                if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2223_Type))
                {
                    // Same steps as the 2122 block, writing into sheet row 1.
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
                            foreach (var ySOPEventDtlsType in ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                // Events of this year are appended to the same dtESOP table as
                                // those of the other years, so the table mixes all years' events
                                // for the assessee.
                                var drESOP = dtESOP.NewRow();
                                drESOP["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drESOP["AY"] = TPITRMod1.strAY;
                                if (Information.IsDate(ySOPEventDtlsType.Date))
                                {
                                    drESOP["Col2"] = Strings.Format(Conversions.ToDate(ySOPEventDtlsType.Date), "dd/MM/yyyy");
                                }
                                drESOP["Col3"] = ySOPEventDtlsType.TaxAttributedAmt;
                                drESOP["ITRType"] = "ITR-3";
                                dtESOP.Rows.Add(drESOP);

                            }

                            sprESOP_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2223_Type.TaxPayableCurrentAY);
                            sprESOP_Sheet1.Cells[1, 7].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2223_Type.BalanceTaxCF);
                        }
                    }

                }

                if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2324_Type))
                {
                    // Same steps as the 2122 block, writing into sheet row 2.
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
                            foreach (var ySOPEventDtlsType in ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                // Events of this year are appended to dtESOP in the same way.
                                var drESOP = dtESOP.NewRow();
                                drESOP["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drESOP["AY"] = TPITRMod1.strAY;
                                if (Information.IsDate(ySOPEventDtlsType.Date))
                                {
                                    drESOP["Col2"] = Strings.Format(Conversions.ToDate(ySOPEventDtlsType.Date), "dd/MM/yyyy");
                                }
                                drESOP["Col3"] = ySOPEventDtlsType.TaxAttributedAmt;
                                drESOP["ITRType"] = "ITR-3";
                                dtESOP.Rows.Add(drESOP);
                            }

                            sprESOP_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2324_Type.TaxPayableCurrentAY);
                            sprESOP_Sheet1.Cells[2, 7].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2324_Type.BalanceTaxCF);
                        }
                    }

                }

                // The 2425 year fills only the assessment year and the balance carried forward.
                // The balance goes to column 6 of row 3, the column that holds tax payable in the
                // rows above.
                if (!Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2425_Type))
                {
                    sprESOP_Sheet1.Cells[3, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2425_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2425_Type.BalanceTaxCF);
                }

            }


        }

        /// <summary>
        /// Fills the verification section from Verification and its Declaration, then the preparer
        /// fields. Verification and Declaration are read without a Nothing check, unlike the
        /// preparer block.
        /// </summary>
        private void ImportVerification(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            txtFullName.Text = ITR3.Verification.Declaration.AssesseeVerName;
            txtFatherName.Text = ITR3.Verification.Declaration.FatherName;
            txtVerificationPAN.Text = ITR3.Verification.Declaration.AssesseeVerPAN;
            // The verification date is shown day first only when it converts. Otherwise
            // mskFormDate keeps its current text.
            if (Microsoft.VisualBasic.Information.IsDate(ITR3.Verification.Date))
            {
                mskFormDate.Text = Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(ITR3.Verification.Date), "dd/MM/yyyy");
            }

            txtVerificationCity.Text = ITR3.Verification.Place;

            string strCapacity;
            strCapacity = ITR3.Verification.Capacity;
            // The capacity codes are compared case-sensitively and mapped to combo positions: S to
            // 0, R to 1, K to 2 and A to 3. The combo's item order must match this mapping. Any
            // other code, or Nothing, leaves the current selection as it is.
            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(strCapacity, "S", false) == 0)
            {
                cboCapacity.SelectedIndex = 0;
            }
            else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(strCapacity, "R", false) == 0)
            {
                cboCapacity.SelectedIndex = 1;
            }
            else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(strCapacity, "K", false) == 0)
            {
                cboCapacity.SelectedIndex = 2;
            }
            else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(strCapacity, "A", false) == 0)
            {
                cboCapacity.SelectedIndex = 3;
            }

            // The preparer section is optional. When it is absent the three preparer boxes keep
            // their previous content. The reimbursement from government is shown as text.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.TaxReturnPreparer))
            {
                txtTRPIDNo.Text = ITR3.TaxReturnPreparer.IdentificationNoOfTRP;
                txtTRPName.Text = ITR3.TaxReturnPreparer.NameOfTRP;
                txtTRPAmount.Text = Conversions.ToString(ITR3.TaxReturnPreparer.ReImbFrmGov);
            }
        }

    }
}
