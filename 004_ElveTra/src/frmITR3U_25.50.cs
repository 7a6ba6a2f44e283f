/*
 * Copies the foreign-asset schedule from a parsed return object into ten spreadsheet grids on this
 * form, with one source list per grid. ImportScheduleFA walks each list under ScheduleFA in a
 * fixed sequence and writes record N into row N of that list's grid. It adds a row only when the
 * next write would land on or past the grid's last row. Nothing is returned. The only state
 * touched is the form's grid sheets, whose existing cells are overwritten where a value is written
 * and otherwise left as they were. Dates are validated and reformatted, most amounts pass through
 * Visual Basic Val, and text fields are copied straight into cell text.
 */
using System.Windows.Forms;
using ElveTra;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Fills the ten grids from ITR3.ScheduleFA and only reads from the argument, even though
        /// it is passed by reference. Each list is handled by the same pattern: skip it if it is
        /// null, otherwise loop over its indexes and grow the grid ahead of each write. Every field
        /// of the record is then written to a fixed column. The ten sections do not depend on each
        /// other, so reordering them changes nothing except the order of writes.
        /// </summary>
        private void ImportScheduleFA(ref ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // One row index shared by all ten loops; each for statement resets it to 0, so no
            // value carries over from one section to the next.
            short StrRow;
            // Plain alias for whichever grid is being grown; it holds no state that later code
            // relies on.
            FarPoint.Win.Spread.SheetView withBlock;
            // A missing ScheduleFA means there is nothing to import, and returning here keeps
            // every grid exactly as it was before the call.
            var scheduleFA = ITR3.ScheduleFA;
            if (Information.IsNothing(scheduleFA))
                return;

            // Each list is optional on its own, so one null list skips only its own grid and the
            // remaining sections still run.
            if (!Information.IsNothing(scheduleFA.DetailsForiegnBank))
            {
                // The upper bound is inclusive, so Count - 1 covers every record; an empty list
                // gives -1, the loop body never runs and the grid is left untouched.
                var loopTo = scheduleFA.DetailsForiegnBank.Count - 1;
                for (StrRow = 0; StrRow <= loopTo; StrRow++)
                {
                    // Grows the grid before writing whenever the target row is the last row or
                    // beyond it, so the grid always has one row past the one being written. Trace
                    // with RowCount 1 and three records: row 0 raises RowCount to 2, row 1 raises
                    // it to 3 and row 2 raises it to 4, ending with one empty row. A grid that
                    // already has 5 rows gets no new rows for three records.
                    if (StrRow >= sprSchITR2FAA_Sheet1.RowCount - 1)
                    {
                        withBlock = sprSchITR2FAA_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 1;
                    }

                    // Identity and address fields go into cell Text unchanged, so whatever string
                    // the record holds, including an empty one, replaces the cell's previous text.
                    sprSchITR2FAA_Sheet1.Cells[StrRow, 0].Text = scheduleFA.DetailsForiegnBank[StrRow].CountryName;
                    sprSchITR2FAA_Sheet1.Cells[StrRow, 1].Text = scheduleFA.DetailsForiegnBank[StrRow].CountryCodeExcludingIndia;
                    sprSchITR2FAA_Sheet1.Cells[StrRow, 2].Text = scheduleFA.DetailsForiegnBank[StrRow].Bankname;
                    sprSchITR2FAA_Sheet1.Cells[StrRow, 3].Text = scheduleFA.DetailsForiegnBank[StrRow].AddressOfBank;
                    sprSchITR2FAA_Sheet1.Cells[StrRow, 4].Text = scheduleFA.DetailsForiegnBank[StrRow].ZipCode;
                    sprSchITR2FAA_Sheet1.Cells[StrRow, 5].Text = scheduleFA.DetailsForiegnBank[StrRow].ForeignAccountNumber;
                    // The owner status goes through Value without any conversion, unlike the
                    // amount columns, so the cell receives the record's own value as it is.
                    sprSchITR2FAA_Sheet1.Cells[StrRow, 6].Value = scheduleFA.DetailsForiegnBank[StrRow].OwnerStatus;
                    // The date is written only when it is present and IsDate accepts it. In that
                    // case it is parsed and rewritten as day/month/four-digit year, so a value
                    // read as 5 March 2021 shows as 05/03/2021. An absent or unparseable date
                    // leaves column 7 holding whatever it held before.
                    if (!Information.IsNothing(scheduleFA.DetailsForiegnBank[StrRow].AccOpenDate) && Information.IsDate(scheduleFA.DetailsForiegnBank[StrRow].AccOpenDate))
                        sprSchITR2FAA_Sheet1.Cells[StrRow, 7].Text = Strings.Format(Conversions.ToDate(scheduleFA.DetailsForiegnBank[StrRow].AccOpenDate), "dd/MM/yyyy");
                    // Val reads only the leading numeric characters of the value's text form, so
                    // "2500.75" becomes 2500.75 and text with no leading digits becomes 0. The
                    // cell therefore always receives a double, never the raw string.
                    sprSchITR2FAA_Sheet1.Cells[StrRow, 8].Value = Conversion.Val((object)scheduleFA.DetailsForiegnBank[StrRow].PeakBalanceDuringYear);
                    sprSchITR2FAA_Sheet1.Cells[StrRow, 9].Value = Conversion.Val((object)scheduleFA.DetailsForiegnBank[StrRow].ClosingBalance);
                    sprSchITR2FAA_Sheet1.Cells[StrRow, 10].Value = Conversion.Val((object)scheduleFA.DetailsForiegnBank[StrRow].IntrstAccured);
                }
            }
            // Second grid, for the custodial account records. It uses the same grow-then-write
            // pattern as the first, with one extra trailing column, 11.
            if (!Information.IsNothing(scheduleFA.DtlsForeignCustodialAcc))
            {
                var loopTo1 = scheduleFA.DtlsForeignCustodialAcc.Count - 1;
                for (StrRow = 0; StrRow <= loopTo1; StrRow++)
                {
                    // Same growth rule as the first grid, checked against this grid's own row
                    // count.
                    if (StrRow >= sprSchITR2FA2_Sheet1.RowCount - 1)
                    {
                        withBlock = sprSchITR2FA2_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 1;
                    }
                    sprSchITR2FA2_Sheet1.Cells[StrRow, 0].Text = scheduleFA.DtlsForeignCustodialAcc[StrRow].CountryName;
                    sprSchITR2FA2_Sheet1.Cells[StrRow, 1].Text = scheduleFA.DtlsForeignCustodialAcc[StrRow].CountryCodeExcludingIndia;
                    sprSchITR2FA2_Sheet1.Cells[StrRow, 2].Text = scheduleFA.DtlsForeignCustodialAcc[StrRow].FinancialInstName;
                    sprSchITR2FA2_Sheet1.Cells[StrRow, 3].Text = scheduleFA.DtlsForeignCustodialAcc[StrRow].FinancialInstAddress;
                    sprSchITR2FA2_Sheet1.Cells[StrRow, 4].Text = scheduleFA.DtlsForeignCustodialAcc[StrRow].ZipCode;
                    sprSchITR2FA2_Sheet1.Cells[StrRow, 5].Text = scheduleFA.DtlsForeignCustodialAcc[StrRow].AccountNumber;
                    // Status is passed through Value untouched, like the owner status in the first
                    // grid.
                    sprSchITR2FA2_Sheet1.Cells[StrRow, 6].Value = scheduleFA.DtlsForeignCustodialAcc[StrRow].Status;
                    // Same date guard and dd/MM/yyyy formatting as the first grid, here for the
                    // account opening date in column 7.
                    if (!Information.IsNothing(scheduleFA.DtlsForeignCustodialAcc[StrRow].AccOpenDate) && Information.IsDate(scheduleFA.DtlsForeignCustodialAcc[StrRow].AccOpenDate))
                        sprSchITR2FA2_Sheet1.Cells[StrRow, 7].Text = Strings.Format(Conversions.ToDate(scheduleFA.DtlsForeignCustodialAcc[StrRow].AccOpenDate), "dd/MM/yyyy");
                    // Peak balance, closing balance and gross amount in columns 8 to 10 are
                    // numbers produced by Val, so non-numeric input shows as 0.
                    sprSchITR2FA2_Sheet1.Cells[StrRow, 8].Value = Conversion.Val((object)scheduleFA.DtlsForeignCustodialAcc[StrRow].PeakBalanceDuringPeriod);
                    sprSchITR2FA2_Sheet1.Cells[StrRow, 9].Value = Conversion.Val((object)scheduleFA.DtlsForeignCustodialAcc[StrRow].ClosingBalance);
                    sprSchITR2FA2_Sheet1.Cells[StrRow, 10].Value = Conversion.Val((object)scheduleFA.DtlsForeignCustodialAcc[StrRow].GrossAmtPaidCredited);
                    // NatureOfAmount is stored through Value without conversion, so column 11 gets
                    // the record's value as it is.
                    sprSchITR2FA2_Sheet1.Cells[StrRow, 11].Value = scheduleFA.DtlsForeignCustodialAcc[StrRow].NatureOfAmount;
                }
            }
            // Third grid, for equity and debt interest records. Here the acquisition date sits in
            // column 6, ahead of the amounts, instead of column 7.
            if (!Information.IsNothing(scheduleFA.DtlsForeignEquityDebtInterest))
            {
                var loopTo2 = scheduleFA.DtlsForeignEquityDebtInterest.Count - 1;
                for (StrRow = 0; StrRow <= loopTo2; StrRow++)
                {
                    if (StrRow >= sprSchITR2FA3_Sheet1.RowCount - 1)
                    {
                        withBlock = sprSchITR2FA3_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 1;
                    }
                    // Columns 0 to 5 take text fields in the same order the properties are read.
                    sprSchITR2FA3_Sheet1.Cells[StrRow, 0].Text = scheduleFA.DtlsForeignEquityDebtInterest[StrRow].CountryName;
                    sprSchITR2FA3_Sheet1.Cells[StrRow, 1].Text = scheduleFA.DtlsForeignEquityDebtInterest[StrRow].CountryCodeExcludingIndia;
                    sprSchITR2FA3_Sheet1.Cells[StrRow, 2].Text = scheduleFA.DtlsForeignEquityDebtInterest[StrRow].NameOfEntity;
                    sprSchITR2FA3_Sheet1.Cells[StrRow, 3].Text = scheduleFA.DtlsForeignEquityDebtInterest[StrRow].AddressOfEntity;
                    sprSchITR2FA3_Sheet1.Cells[StrRow, 4].Text = scheduleFA.DtlsForeignEquityDebtInterest[StrRow].ZipCode;
                    sprSchITR2FA3_Sheet1.Cells[StrRow, 5].Text = scheduleFA.DtlsForeignEquityDebtInterest[StrRow].NatureOfEntity;
                    // An invalid or missing acquisition date leaves column 6 unchanged; a valid
                    // one is rewritten as dd/MM/yyyy.
                    if (!Information.IsNothing(scheduleFA.DtlsForeignEquityDebtInterest[StrRow].InterestAcquiringDate) && Information.IsDate(scheduleFA.DtlsForeignEquityDebtInterest[StrRow].InterestAcquiringDate))
                        sprSchITR2FA3_Sheet1.Cells[StrRow, 6].Text = Strings.Format(Conversions.ToDate(scheduleFA.DtlsForeignEquityDebtInterest[StrRow].InterestAcquiringDate), "dd/MM/yyyy");
                    // The initial investment value is converted with the Visual Basic string
                    // conversion and put into Text. Unlike the Val-converted columns after it, the
                    // cell therefore holds a string rather than a number.
                    sprSchITR2FA3_Sheet1.Cells[StrRow, 7].Text = Conversions.ToString(scheduleFA.DtlsForeignEquityDebtInterest[StrRow].InitialValOfInvstmnt);
                    // Columns 8 to 10 go through Val and become doubles; non-numeric text becomes
                    // 0.
                    sprSchITR2FA3_Sheet1.Cells[StrRow, 8].Value = Conversion.Val((object)scheduleFA.DtlsForeignEquityDebtInterest[StrRow].PeakBalanceDuringPeriod);
                    sprSchITR2FA3_Sheet1.Cells[StrRow, 9].Value = Conversion.Val((object)scheduleFA.DtlsForeignEquityDebtInterest[StrRow].ClosingBalance);
                    sprSchITR2FA3_Sheet1.Cells[StrRow, 10].Value = Conversion.Val((object)scheduleFA.DtlsForeignEquityDebtInterest[StrRow].TotGrossAmtPaidCredited);
                    // Gross proceeds in column 11 are assigned through Value without Val, so the
                    // cell keeps whatever value type the record provides.
                    sprSchITR2FA3_Sheet1.Cells[StrRow, 11].Value = scheduleFA.DtlsForeignEquityDebtInterest[StrRow].TotGrossProceeds;
                }
            }
            // Fourth grid, for cash value insurance records, with eight columns numbered 0 to 7.
            if (!Information.IsNothing(scheduleFA.DtlsForeignCashValueInsurance))
            {
                var loopTo3 = scheduleFA.DtlsForeignCashValueInsurance.Count - 1;
                for (StrRow = 0; StrRow <= loopTo3; StrRow++)
                {
                    // Same growth rule, checked against this grid's row count.
                    if (StrRow >= sprSchITR2FA4_Sheet1.RowCount - 1)
                    {
                        withBlock = sprSchITR2FA4_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 1;
                    }
                    sprSchITR2FA4_Sheet1.Cells[StrRow, 0].Text = scheduleFA.DtlsForeignCashValueInsurance[StrRow].CountryName;
                    sprSchITR2FA4_Sheet1.Cells[StrRow, 1].Text = scheduleFA.DtlsForeignCashValueInsurance[StrRow].CountryCodeExcludingIndia;
                    sprSchITR2FA4_Sheet1.Cells[StrRow, 2].Text = scheduleFA.DtlsForeignCashValueInsurance[StrRow].FinancialInstName;
                    sprSchITR2FA4_Sheet1.Cells[StrRow, 3].Text = scheduleFA.DtlsForeignCashValueInsurance[StrRow].FinancialInstAddress;
                    sprSchITR2FA4_Sheet1.Cells[StrRow, 4].Text = scheduleFA.DtlsForeignCashValueInsurance[StrRow].ZipCode;
                    // The contract date in column 5 is written only when it parses as a date,
                    // using the same dd/MM/yyyy layout.
                    if (!Information.IsNothing(scheduleFA.DtlsForeignCashValueInsurance[StrRow].ContractDate) && Information.IsDate(scheduleFA.DtlsForeignCashValueInsurance[StrRow].ContractDate))
                        sprSchITR2FA4_Sheet1.Cells[StrRow, 5].Text = Strings.Format(Conversions.ToDate(scheduleFA.DtlsForeignCashValueInsurance[StrRow].ContractDate), "dd/MM/yyyy");
                    // Both amount columns in this grid are converted to text rather than run
                    // through Val, so the cells hold strings and no value is replaced by 0.
                    sprSchITR2FA4_Sheet1.Cells[StrRow, 6].Text = Conversions.ToString(scheduleFA.DtlsForeignCashValueInsurance[StrRow].CashValOrSurrenderVal);
                    sprSchITR2FA4_Sheet1.Cells[StrRow, 7].Text = Conversions.ToString(scheduleFA.DtlsForeignCashValueInsurance[StrRow].TotGrossAmtPaidCredited);
                }
            }
            // Fifth grid, for financial interest records. Its column order does not follow the
            // order the properties are read.
            if (!Information.IsNothing(scheduleFA.DetailsFinancialInterest))
            {
                var loopTo4 = scheduleFA.DetailsFinancialInterest.Count - 1;
                for (StrRow = 0; StrRow <= loopTo4; StrRow++)
                {
                    // Same growth rule, checked against this grid's row count.
                    if (StrRow >= sprITR2SchFAB_Sheet1.RowCount - 1)
                    {
                        withBlock = sprITR2SchFAB_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 1;
                    }
                    sprITR2SchFAB_Sheet1.Cells[StrRow, 0].Text = scheduleFA.DetailsFinancialInterest[StrRow].CountryName;
                    sprITR2SchFAB_Sheet1.Cells[StrRow, 1].Text = scheduleFA.DetailsFinancialInterest[StrRow].CountryCodeExcludingIndia;
                    // The zip code goes into column 13, after all other fields, even though it is
                    // written right after the country columns.
                    sprITR2SchFAB_Sheet1.Cells[StrRow, 13].Text = scheduleFA.DetailsFinancialInterest[StrRow].ZipCode;
                    sprITR2SchFAB_Sheet1.Cells[StrRow, 2].Text = scheduleFA.DetailsFinancialInterest[StrRow].NatureOfEntity;
                    sprITR2SchFAB_Sheet1.Cells[StrRow, 3].Text = scheduleFA.DetailsFinancialInterest[StrRow].NameOfEntity;
                    sprITR2SchFAB_Sheet1.Cells[StrRow, 4].Text = scheduleFA.DetailsFinancialInterest[StrRow].AddressOfEntity;
                    // The nature of the interest is assigned through Value without conversion.
                    sprITR2SchFAB_Sheet1.Cells[StrRow, 5].Value = scheduleFA.DetailsFinancialInterest[StrRow].NatureOfInt;
                    // The date held is written to column 6 only when it is present and parses as a
                    // date.
                    if (!Information.IsNothing(scheduleFA.DetailsFinancialInterest[StrRow].DateHeld) && Information.IsDate(scheduleFA.DetailsFinancialInterest[StrRow].DateHeld))
                        sprITR2SchFAB_Sheet1.Cells[StrRow, 6].Text = Strings.Format(Conversions.ToDate(scheduleFA.DetailsFinancialInterest[StrRow].DateHeld), "dd/MM/yyyy");
                    // Total investment, income and tax amount in columns 7, 8 and 10 are Val
                    // results, so unreadable text becomes 0. The nature of income between them
                    // stays text.
                    sprITR2SchFAB_Sheet1.Cells[StrRow, 7].Value = Conversion.Val((object)scheduleFA.DetailsFinancialInterest[StrRow].TotalInvestment);
                    sprITR2SchFAB_Sheet1.Cells[StrRow, 8].Value = Conversion.Val((object)scheduleFA.DetailsFinancialInterest[StrRow].IncFromInt);
                    sprITR2SchFAB_Sheet1.Cells[StrRow, 9].Text = scheduleFA.DetailsFinancialInterest[StrRow].NatureOfInc;
                    sprITR2SchFAB_Sheet1.Cells[StrRow, 10].Value = Conversion.Val((object)scheduleFA.DetailsFinancialInterest[StrRow].IncTaxAmt);
                    // The schedule reference goes in as a raw Value in column 11, and its number
                    // goes in as text in column 12.
                    sprITR2SchFAB_Sheet1.Cells[StrRow, 11].Value = scheduleFA.DetailsFinancialInterest[StrRow].IncTaxSch;
                    sprITR2SchFAB_Sheet1.Cells[StrRow, 12].Text = scheduleFA.DetailsFinancialInterest[StrRow].IncTaxSchNo;
                }
            }
            // Sixth grid, for immovable property records, with the zip code moved to the last
            // column, 11.
            if (!Information.IsNothing(scheduleFA.DetailsImmovableProperty))
            {
                var loopTo5 = scheduleFA.DetailsImmovableProperty.Count - 1;
                for (StrRow = 0; StrRow <= loopTo5; StrRow++)
                {
                    // Same growth rule, checked against this grid's row count.
                    if (StrRow >= sprITR2SchFAC_Sheet1.RowCount - 1)
                    {
                        withBlock = sprITR2SchFAC_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 1;
                    }
                    sprITR2SchFAC_Sheet1.Cells[StrRow, 0].Text = scheduleFA.DetailsImmovableProperty[StrRow].CountryName;
                    sprITR2SchFAC_Sheet1.Cells[StrRow, 1].Text = scheduleFA.DetailsImmovableProperty[StrRow].CountryCodeExcludingIndia;
                    sprITR2SchFAC_Sheet1.Cells[StrRow, 2].Text = scheduleFA.DetailsImmovableProperty[StrRow].AddressOfProperty;
                    // Ownership is assigned through Value unchanged, like the status fields of the
                    // earlier grids.
                    sprITR2SchFAC_Sheet1.Cells[StrRow, 3].Value = scheduleFA.DetailsImmovableProperty[StrRow].Ownership;
                    // The acquisition date goes to column 4 in dd/MM/yyyy form only if it parses;
                    // otherwise column 4 is left as it was.
                    if (!Information.IsNothing(scheduleFA.DetailsImmovableProperty[StrRow].DateOfAcq) && Information.IsDate(scheduleFA.DetailsImmovableProperty[StrRow].DateOfAcq))
                        sprITR2SchFAC_Sheet1.Cells[StrRow, 4].Text = Strings.Format(Conversions.ToDate(scheduleFA.DetailsImmovableProperty[StrRow].DateOfAcq), "dd/MM/yyyy");
                    // The investment, derived income and tax amount columns are Val results. Their
                    // neighbouring text and schedule columns keep their source values.
                    sprITR2SchFAC_Sheet1.Cells[StrRow, 5].Value = Conversion.Val((object)scheduleFA.DetailsImmovableProperty[StrRow].TotalInvestment);
                    sprITR2SchFAC_Sheet1.Cells[StrRow, 6].Value = Conversion.Val((object)scheduleFA.DetailsImmovableProperty[StrRow].IncDrvProperty);
                    sprITR2SchFAC_Sheet1.Cells[StrRow, 7].Text = scheduleFA.DetailsImmovableProperty[StrRow].NatureOfInc;
                    sprITR2SchFAC_Sheet1.Cells[StrRow, 8].Value = Conversion.Val((object)scheduleFA.DetailsImmovableProperty[StrRow].IncTaxAmt);
                    sprITR2SchFAC_Sheet1.Cells[StrRow, 9].Value = scheduleFA.DetailsImmovableProperty[StrRow].IncTaxSch;
                    sprITR2SchFAC_Sheet1.Cells[StrRow, 10].Text = scheduleFA.DetailsImmovableProperty[StrRow].IncTaxSchNo;
                    // The zip code is written last, into column 11, the final column of this grid.
                    sprITR2SchFAC_Sheet1.Cells[StrRow, 11].Text = scheduleFA.DetailsImmovableProperty[StrRow].ZipCode;
                }
            }
            // Seventh grid, for other asset records. Its layout mirrors the immovable property
            // grid, with the asset nature in column 2 in place of the address.
            if (!Information.IsNothing(scheduleFA.DetailsOthAssets))
            {
                var loopTo6 = scheduleFA.DetailsOthAssets.Count - 1;
                for (StrRow = 0; StrRow <= loopTo6; StrRow++)
                {
                    // Same growth rule, checked against this grid's row count.
                    if (StrRow >= sprITR2SchFAD_Sheet1.RowCount - 1)
                    {
                        withBlock = sprITR2SchFAD_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 1;
                    }
                    sprITR2SchFAD_Sheet1.Cells[StrRow, 0].Text = scheduleFA.DetailsOthAssets[StrRow].CountryName;
                    sprITR2SchFAD_Sheet1.Cells[StrRow, 1].Text = scheduleFA.DetailsOthAssets[StrRow].CountryCodeExcludingIndia;
                    // The zip code is placed in column 11 at the end of the row, although it is
                    // written third.
                    sprITR2SchFAD_Sheet1.Cells[StrRow, 11].Text = scheduleFA.DetailsOthAssets[StrRow].ZipCode;
                    sprITR2SchFAD_Sheet1.Cells[StrRow, 2].Text = scheduleFA.DetailsOthAssets[StrRow].NatureOfAsset;
                    sprITR2SchFAD_Sheet1.Cells[StrRow, 3].Value = scheduleFA.DetailsOthAssets[StrRow].Ownership;
                    // The acquisition date follows the same parse check and dd/MM/yyyy formatting,
                    // in column 4.
                    if (!Information.IsNothing(scheduleFA.DetailsOthAssets[StrRow].DateOfAcq) && Information.IsDate(scheduleFA.DetailsOthAssets[StrRow].DateOfAcq))
                        sprITR2SchFAD_Sheet1.Cells[StrRow, 4].Text = Strings.Format(Conversions.ToDate(scheduleFA.DetailsOthAssets[StrRow].DateOfAcq), "dd/MM/yyyy");
                    // Columns 5, 6 and 8 receive doubles from Val, so text without leading digits
                    // appears as 0.
                    sprITR2SchFAD_Sheet1.Cells[StrRow, 5].Value = Conversion.Val((object)scheduleFA.DetailsOthAssets[StrRow].TotalInvestment);
                    sprITR2SchFAD_Sheet1.Cells[StrRow, 6].Value = Conversion.Val((object)scheduleFA.DetailsOthAssets[StrRow].IncDrvAsset);
                    sprITR2SchFAD_Sheet1.Cells[StrRow, 7].Text = scheduleFA.DetailsOthAssets[StrRow].NatureOfInc;
                    sprITR2SchFAD_Sheet1.Cells[StrRow, 8].Value = Conversion.Val((object)scheduleFA.DetailsOthAssets[StrRow].IncTaxAmt);
                    // The schedule value goes in through Value and its number as text, matching
                    // the layout of the previous two grids.
                    sprITR2SchFAD_Sheet1.Cells[StrRow, 9].Value = scheduleFA.DetailsOthAssets[StrRow].IncTaxSch;
                    sprITR2SchFAD_Sheet1.Cells[StrRow, 10].Text = scheduleFA.DetailsOthAssets[StrRow].IncTaxSchNo;
                }
            }
            // Eighth grid, for accounts with signing authority. Institution details come first
            // here, and the country and zip columns sit at the end, in columns 10 to 12.
            if (!Information.IsNothing(scheduleFA.DetailsOfAccntsHvngSigningAuth))
            {
                var loopTo7 = scheduleFA.DetailsOfAccntsHvngSigningAuth.Count - 1;
                for (StrRow = 0; StrRow <= loopTo7; StrRow++)
                {
                    // Same growth rule, checked against this grid's row count.
                    if (StrRow >= sprITR2SchFAE_Sheet1.RowCount - 1)
                    {
                        withBlock = sprITR2SchFAE_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 1;
                    }
                    sprITR2SchFAE_Sheet1.Cells[StrRow, 0].Text = scheduleFA.DetailsOfAccntsHvngSigningAuth[StrRow].NameOfInstitution;
                    sprITR2SchFAE_Sheet1.Cells[StrRow, 1].Text = scheduleFA.DetailsOfAccntsHvngSigningAuth[StrRow].AddressOfInstitution;
                    // Country name, country code and zip code fill columns 10, 11 and 12 even
                    // though they are written before columns 2 to 9.
                    sprITR2SchFAE_Sheet1.Cells[StrRow, 10].Text = scheduleFA.DetailsOfAccntsHvngSigningAuth[StrRow].CountryName;
                    sprITR2SchFAE_Sheet1.Cells[StrRow, 11].Text = scheduleFA.DetailsOfAccntsHvngSigningAuth[StrRow].CountryCodeExcludingIndia;
                    sprITR2SchFAE_Sheet1.Cells[StrRow, 12].Text = scheduleFA.DetailsOfAccntsHvngSigningAuth[StrRow].ZipCode;
                    sprITR2SchFAE_Sheet1.Cells[StrRow, 2].Text = scheduleFA.DetailsOfAccntsHvngSigningAuth[StrRow].NameMentionedInAccnt;
                    sprITR2SchFAE_Sheet1.Cells[StrRow, 3].Text = scheduleFA.DetailsOfAccntsHvngSigningAuth[StrRow].InstitutionAccountNumber;
                    // Only the peak balance in this grid goes through Val. The accrued and offered
                    // income amounts below are converted to text instead.
                    sprITR2SchFAE_Sheet1.Cells[StrRow, 4].Value = Conversion.Val((object)scheduleFA.DetailsOfAccntsHvngSigningAuth[StrRow].PeakBalanceOrInvestment);
                    // The tax flag is passed through Value unchanged, so the cell shows whatever
                    // value the record carries.
                    sprITR2SchFAE_Sheet1.Cells[StrRow, 5].Value = scheduleFA.DetailsOfAccntsHvngSigningAuth[StrRow].IncAccuredTaxFlag;
                    // Accrued and offered amounts are stored as strings in Text, so no numeric
                    // parsing happens and empty or non-numeric input is kept as it is.
                    sprITR2SchFAE_Sheet1.Cells[StrRow, 6].Text = Conversions.ToString(scheduleFA.DetailsOfAccntsHvngSigningAuth[StrRow].IncAccuredInAcc);
                    sprITR2SchFAE_Sheet1.Cells[StrRow, 7].Text = Conversions.ToString(scheduleFA.DetailsOfAccntsHvngSigningAuth[StrRow].IncOfferedAmt);
                    // The offered schedule goes in as a raw Value and its number as text,
                    // following the pattern used for the income schedule columns elsewhere.
                    sprITR2SchFAE_Sheet1.Cells[StrRow, 8].Value = scheduleFA.DetailsOfAccntsHvngSigningAuth[StrRow].IncOfferedSch;
                    sprITR2SchFAE_Sheet1.Cells[StrRow, 9].Text = scheduleFA.DetailsOfAccntsHvngSigningAuth[StrRow].IncOfferedSchNo;
                }
            }
            // Ninth grid, for trusts, with seventeen columns numbered 0 to 16 and the zip code in
            // the last one.
            if (!Information.IsNothing(scheduleFA.DetailsOfTrustOutIndiaTrustee))
            {
                var loopTo8 = scheduleFA.DetailsOfTrustOutIndiaTrustee.Count - 1;
                for (StrRow = 0; StrRow <= loopTo8; StrRow++)
                {
                    // Same growth rule, checked against this grid's row count.
                    if (StrRow >= sprITR2SchFAF_Sheet1.RowCount - 1)
                    {
                        withBlock = sprITR2SchFAF_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 1;
                    }
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 0].Text = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].CountryName;
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 1].Text = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].CountryCodeExcludingIndia;
                    // The zip code lands in column 16, after every other field of the row.
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 16].Text = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].ZipCode;
                    // Trust, other trustee, settlor and beneficiary names and addresses fill
                    // columns 2 to 9 in pairs, each copied straight into Text.
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 2].Text = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].NameOfTrust;
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 3].Text = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].AddressOfTrust;
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 4].Text = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].NameOfOtherTrustees;
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 5].Text = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].AddressOfOtherTrustees;
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 6].Text = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].NameOfSettlor;
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 7].Text = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].AddressOfSettlor;
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 8].Text = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].NameOfBeneficiaries;
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 9].Text = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].AddressOfBeneficiaries;
                    // The date held is written to column 10 in dd/MM/yyyy form only when it is
                    // present and valid.
                    if (!Information.IsNothing(scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].DateHeld) && Information.IsDate(scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].DateHeld))
                        sprITR2SchFAF_Sheet1.Cells[StrRow, 10].Text = Strings.Format(Conversions.ToDate(scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].DateHeld), "dd/MM/yyyy");
                    // The flag in column 11 and the offered schedule in column 14 are raw Values.
                    // The two amounts between them are converted to text, so none of these columns
                    // is run through Val.
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 11].Value = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].IncDrvTaxFlag;
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 12].Text = Conversions.ToString(scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].IncDrvFromTrust);
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 13].Text = Conversions.ToString(scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].IncOfferedAmt);
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 14].Value = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].IncOfferedSch;
                    sprITR2SchFAF_Sheet1.Cells[StrRow, 15].Text = scheduleFA.DetailsOfTrustOutIndiaTrustee[StrRow].IncOfferedSchNo;
                }
            }
            // Tenth and final grid, for other income outside India, with the zip code in column 10
            // after the rest of the fields.
            if (!Information.IsNothing(scheduleFA.DetailsOfOthSourcesIncOutsideIndia))
            {
                var loopTo9 = scheduleFA.DetailsOfOthSourcesIncOutsideIndia.Count - 1;
                for (StrRow = 0; StrRow <= loopTo9; StrRow++)
                {
                    // Same growth rule, checked against this grid's row count.
                    if (StrRow >= sprITR2SchFAG_Sheet1.RowCount - 1)
                    {
                        withBlock = sprITR2SchFAG_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 1;
                    }
                    sprITR2SchFAG_Sheet1.Cells[StrRow, 0].Text = scheduleFA.DetailsOfOthSourcesIncOutsideIndia[StrRow].CountryName;
                    sprITR2SchFAG_Sheet1.Cells[StrRow, 1].Text = scheduleFA.DetailsOfOthSourcesIncOutsideIndia[StrRow].CountryCodeExcludingIndia;
                    // The zip code goes to column 10, the last column of this grid, although it is
                    // written third.
                    sprITR2SchFAG_Sheet1.Cells[StrRow, 10].Text = scheduleFA.DetailsOfOthSourcesIncOutsideIndia[StrRow].ZipCode;
                    sprITR2SchFAG_Sheet1.Cells[StrRow, 2].Text = scheduleFA.DetailsOfOthSourcesIncOutsideIndia[StrRow].NameOfPerson;
                    sprITR2SchFAG_Sheet1.Cells[StrRow, 3].Text = scheduleFA.DetailsOfOthSourcesIncOutsideIndia[StrRow].AddressOfPerson;
                    // The derived income is converted to text rather than parsed with Val, so the
                    // cell keeps the source value's text form.
                    sprITR2SchFAG_Sheet1.Cells[StrRow, 4].Text = Conversions.ToString(scheduleFA.DetailsOfOthSourcesIncOutsideIndia[StrRow].IncDerived);
                    sprITR2SchFAG_Sheet1.Cells[StrRow, 5].Text = scheduleFA.DetailsOfOthSourcesIncOutsideIndia[StrRow].NatureOfInc;
                    // The tax flag is a raw Value, like the flags in the signing-authority and
                    // trust grids.
                    sprITR2SchFAG_Sheet1.Cells[StrRow, 6].Value = scheduleFA.DetailsOfOthSourcesIncOutsideIndia[StrRow].IncDrvTaxFlag;
                    // Offered amount, schedule and schedule number fill columns 7 to 9. The amount
                    // is stored as text, the schedule as a raw value and the number as text.
                    sprITR2SchFAG_Sheet1.Cells[StrRow, 7].Text = Conversions.ToString(scheduleFA.DetailsOfOthSourcesIncOutsideIndia[StrRow].IncOfferedAmt);
                    sprITR2SchFAG_Sheet1.Cells[StrRow, 8].Value = scheduleFA.DetailsOfOthSourcesIncOutsideIndia[StrRow].IncOfferedSch;
                    sprITR2SchFAG_Sheet1.Cells[StrRow, 9].Text = scheduleFA.DetailsOfOthSourcesIncOutsideIndia[StrRow].IncOfferedSchNo;
                }
            }
        }
    }
}
