/*
 * Copies the Schedule FA part of a parsed ITR2 return object into the form's FarPoint spreadsheet
 * grids, one grid for each kind of foreign holding or income. ImportScheduleFA first checks the
 * Schedule FA block. It then handles ten lists in a fixed order, from bank and custodial accounts
 * through equity interests, insurance, financial interests, property, other assets,
 * signing-authority accounts and trusts to other income. For each list it resets a shared row
 * counter, writes one grid row per entry, and adds a row to the grid whenever the counter reaches
 * its last row. Dates are reformatted to dd/MM/yyyy, many amounts are parsed with Conversion.Val,
 * and the other fields are copied as text or raw cell values.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using System;

namespace ElveTra
{
    public partial class frmITR2_26
    {
        /// <summary>
        /// Takes the parsed return by ref but only reads from it, fills the Schedule FA grids in
        /// place and returns nothing. It never clears a grid first, so rows past the imported
        /// entries, and cells it skips, keep whatever they held before the call.
        /// </summary>
        private void ImportScheduleFA(ref ITR2_26MainJson objJSon)
        {

            // One row index is shared by all ten sections and reset to 0 before each list, so
            // every grid is filled from its first row. As a short it can only count up to 32767.
            short iRowNum;
            // This is only an alias used to raise RowCount on whichever grid is being filled. It
            // carries nothing from one section to the next.
            FarPoint.Win.Spread.SheetView SViewSubSheetCommon;
            // When the return has no Schedule FA block at all, the method touches no grid.
            if ((objJSon.ITR.ITR2.ScheduleFA != null))
            {
                // Each list block below is skipped when its list is null. An empty list writes
                // nothing and leaves that grid as it was.
                iRowNum = 0;
                if ((objJSon.ITR.ITR2.ScheduleFA.DetailsForiegnBank != null))
                {
                    // Entries map to grid rows in list order, the first entry to row 0.
                    foreach (ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson objReqData in objJSon.ITR.ITR2.ScheduleFA.DetailsForiegnBank)
                    {
                        // A row is added when the index reaches the grid's last row, so the grid
                        // keeps a blank row after the data. Example: with RowCount 3, entries 0
                        // and 1 fit; at index 2 the test 2 >= 2 adds a row (RowCount 4), entry 2
                        // goes into row 2 and row 3 stays empty. With RowCount 0 the test passes
                        // every time and no spare row remains. Every section below uses the same
                        // rule.
                        if ((iRowNum >= (sprSchITR2FAA_Sheet1.RowCount - 1)))
                        {
                            SViewSubSheetCommon = sprSchITR2FAA_Sheet1;
                            // Raising RowCount through the alias is the same as setting it on
                            // sprSchITR2FAA_Sheet1 directly. The cell writes that follow rely on
                            // it once the index has reached the end of the grid.
                            SViewSubSheetCommon.RowCount = (SViewSubSheetCommon.RowCount + 1);
                        }

                        // Text fields are copied as they are. Columns 0 to 10 of this grid follow
                        // the JSON field order for a foreign bank account.
                        sprSchITR2FAA_Sheet1.Cells[iRowNum, 0].Text = objReqData.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[iRowNum, 1].Text = objReqData.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[iRowNum, 2].Text = objReqData.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[iRowNum, 3].Text = objReqData.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[iRowNum, 4].Text = objReqData.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[iRowNum, 5].Text = objReqData.ForeignAccountNumber;
                        // Value, not Text, is used here, so the owner status is stored without
                        // being turned into a string, unlike the name and address cells above.
                        sprSchITR2FAA_Sheet1.Cells[iRowNum, 6].Value = objReqData.OwnerStatus;
                        // The date cell is written only when a date string is present and parses.
                        // Otherwise column 7 keeps its earlier content. Conversions.ToDate and
                        // then Strings.Format turn, for example, "2019-04-15" into "15/04/2019".
                        if ((!Information.IsNothing(objReqData.AccOpenDate) && Information.IsDate(objReqData.AccOpenDate)))
                        {
                            sprSchITR2FAA_Sheet1.Cells[iRowNum, 7].Text = Strings.Format(Conversions.ToDate(objReqData.AccOpenDate), "dd/MM/yyyy");
                        }

                        // Conversion.Val reads the leading number and yields a double. So
                        // "1500.50" gives 1500.5, text with no leading digits gives 0, and "1,500"
                        // stops at the comma and gives 1.
                        sprSchITR2FAA_Sheet1.Cells[iRowNum, 8].Value = Conversion.Val(objReqData.PeakBalanceDuringYear);
                        sprSchITR2FAA_Sheet1.Cells[iRowNum, 9].Value = Conversion.Val(objReqData.ClosingBalance);
                        sprSchITR2FAA_Sheet1.Cells[iRowNum, 10].Value = Conversion.Val(objReqData.IntrstAccured);
                        // Convert.ToInt16 throws OverflowException if the count passes 32767.
                        // Later sections step the counter with a plain cast instead.
                        iRowNum = Convert.ToInt16((iRowNum + 1));
                    }

                }


                // SCHEDULE FA : DETAILS OF ACCOUNTS IN COUNTRY/TERRITORY OUTSIDE INDIA - CUSTODIAL ACCOUNTS
                iRowNum = 0;
                // Custodial accounts go to sprSchITR2FA2_Sheet1 with the same grow-and-fill
                // pattern. This grid uses twelve columns, 0 to 11.
                if ((objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCustodialAcc != null))
                {

                    foreach (ITR2_26MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson objReqData in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        // The growth test is checked against this section's own grid, so each
                        // grid's spare row depends only on its own row count.
                        if ((iRowNum >= (sprSchITR2FA2_Sheet1.RowCount - 1)))
                        {
                            SViewSubSheetCommon = sprSchITR2FA2_Sheet1;
                            SViewSubSheetCommon.RowCount = (SViewSubSheetCommon.RowCount + 1);
                        }

                        sprSchITR2FA2_Sheet1.Cells[iRowNum, 0].Text = objReqData.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[iRowNum, 1].Text = objReqData.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[iRowNum, 2].Text = objReqData.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[iRowNum, 3].Text = objReqData.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[iRowNum, 4].Text = objReqData.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[iRowNum, 5].Text = objReqData.AccountNumber;
                        // Status is stored as a raw value, like OwnerStatus in the bank grid.
                        sprSchITR2FA2_Sheet1.Cells[iRowNum, 6].Value = objReqData.Status;
                        if ((!Information.IsNothing(objReqData.AccOpenDate) && Information.IsDate(objReqData.AccOpenDate)))
                        {
                            sprSchITR2FA2_Sheet1.Cells[iRowNum, 7].Text = Strings.Format(Conversions.ToDate(objReqData.AccOpenDate), "dd/MM/yyyy");
                        }

                        // Peak balance, closing balance and gross amount go through Val and are
                        // stored as numbers.
                        sprSchITR2FA2_Sheet1.Cells[iRowNum, 8].Value = Conversion.Val(objReqData.PeakBalanceDuringPeriod);
                        sprSchITR2FA2_Sheet1.Cells[iRowNum, 9].Value = Conversion.Val(objReqData.ClosingBalance);
                        sprSchITR2FA2_Sheet1.Cells[iRowNum, 10].Value = Conversion.Val(objReqData.GrossAmtPaidCredited);
                        // NatureOfAmount goes in unconverted as a cell value, not through Val.
                        sprSchITR2FA2_Sheet1.Cells[iRowNum, 11].Value = objReqData.NatureOfAmount;
                        iRowNum = Convert.ToInt16((iRowNum + 1));
                    }
                    

                }


                // SCHEDULE FA : DETAILS OF FOREIGN EQUITY AND DEBT INTEREST
                iRowNum = 0;
                // Equity and debt interest rows go to sprSchITR2FA3_Sheet1. Here the date of
                // acquiring the interest sits in column 6 and the amounts move to columns 7 to 11.
                if ((objJSon.ITR.ITR2.ScheduleFA.DtlsForeignEquityDebtInterest != null))
                {
                    foreach (ITR2_26MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson objReqData in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if ((iRowNum >= (sprSchITR2FA3_Sheet1.RowCount - 1)))
                        {
                            SViewSubSheetCommon = sprSchITR2FA3_Sheet1;
                            SViewSubSheetCommon.RowCount = (SViewSubSheetCommon.RowCount + 1);
                        }

                        sprSchITR2FA3_Sheet1.Cells[iRowNum, 0].Text = objReqData.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[iRowNum, 1].Text = objReqData.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[iRowNum, 2].Text = objReqData.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[iRowNum, 3].Text = objReqData.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[iRowNum, 4].Text = objReqData.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[iRowNum, 5].Text = objReqData.NatureOfEntity;
                        // The acquiring date is written only when present and parseable, as with
                        // the account dates above.
                        if ((!Information.IsNothing(objReqData.InterestAcquiringDate) && Information.IsDate(objReqData.InterestAcquiringDate)))
                        {
                            sprSchITR2FA3_Sheet1.Cells[iRowNum, 6].Text = Strings.Format(Conversions.ToDate(objReqData.InterestAcquiringDate), "dd/MM/yyyy");
                        }
                        // The initial investment is written as text through Conversions.ToString,
                        // not parsed with Val, so the cell holds the value's string form rather
                        // than a number.
                        sprSchITR2FA3_Sheet1.Cells[iRowNum, 7].Text = Conversions.ToString(objReqData.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[iRowNum, 8].Value = Conversion.Val(objReqData.PeakBalanceDuringPeriod);
                        sprSchITR2FA3_Sheet1.Cells[iRowNum, 9].Value = Conversion.Val(objReqData.ClosingBalance);
                        sprSchITR2FA3_Sheet1.Cells[iRowNum, 10].Value = Conversion.Val(objReqData.TotGrossAmtPaidCredited);
                        // Total gross proceeds is assigned as given, without Val, unlike the three
                        // amounts just before it.
                        sprSchITR2FA3_Sheet1.Cells[iRowNum, 11].Value = objReqData.TotGrossProceeds;
                        // From here on the counter steps with a plain short cast rather than
                        // Convert.ToInt16.
                        iRowNum = (short)(iRowNum + 1);
                    }
                    

                }


                // SCHEDULE FA : DETAILS OF FOREIGN CASH VALUE INSURANCE CONTRACT             
                iRowNum = 0;
                // Cash value insurance contracts fill only columns 0 to 7 of sprSchITR2FA4_Sheet1,
                // with the contract date in column 5.
                if ((objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCashValueInsurance != null))
                {

                    foreach (ITR2_26MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson objReqData in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if ((iRowNum >= (sprSchITR2FA4_Sheet1.RowCount - 1)))
                        {
                            SViewSubSheetCommon = sprSchITR2FA4_Sheet1;
                            SViewSubSheetCommon.RowCount = (SViewSubSheetCommon.RowCount + 1);
                        }

                        sprSchITR2FA4_Sheet1.Cells[iRowNum, 0].Text = objReqData.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[iRowNum, 1].Text = objReqData.CountryCodeExcludingIndia;
                        sprSchITR2FA4_Sheet1.Cells[iRowNum, 2].Text = objReqData.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[iRowNum, 3].Text = objReqData.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[iRowNum, 4].Text = objReqData.ZipCode;
                        // The guard matches the other dates: a missing or unparseable contract
                        // date leaves column 5 as it was.
                        if ((!Information.IsNothing(objReqData.ContractDate) && Information.IsDate(objReqData.ContractDate)))
                        {
                            sprSchITR2FA4_Sheet1.Cells[iRowNum, 5].Text = Strings.Format(Conversions.ToDate(objReqData.ContractDate), "dd/MM/yyyy");
                        }
                        // Both amounts in this grid are stored as text through
                        // Conversions.ToString. Neither goes through Val.
                        sprSchITR2FA4_Sheet1.Cells[iRowNum, 6].Text = Conversions.ToString(objReqData.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[iRowNum, 7].Text = Conversions.ToString(objReqData.TotGrossAmtPaidCredited);
                        iRowNum = (short)(iRowNum + 1);
                    }
                    

                }



                // =================== Schedule FA : Part B (continue) ===================

                // Sheet =  sprITR2SchFAB_Sheet1

                iRowNum = 0;
                // Financial interest entries fill sprITR2SchFAB_Sheet1, the first of the Part B
                // grids, across columns 0 to 13.
                if ((objJSon.ITR.ITR2.ScheduleFA.DetailsFinancialInterest != null))
                {
                    foreach (ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson objReqData in objJSon.ITR.ITR2.ScheduleFA.DetailsFinancialInterest)
                    {
                        if ((iRowNum >= (sprITR2SchFAB_Sheet1.RowCount - 1)))
                        {
                            SViewSubSheetCommon = sprITR2SchFAB_Sheet1;
                            SViewSubSheetCommon.RowCount = (SViewSubSheetCommon.RowCount + 1);
                        }


                        sprITR2SchFAB_Sheet1.Cells[iRowNum, 0].Text = objReqData.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[iRowNum, 1].Text = objReqData.CountryCodeExcludingIndia;
                        // The zip code goes into column 13, the last column written, not beside
                        // the country columns 0 and 1. Entity fields take columns 2 to 4.
                        sprITR2SchFAB_Sheet1.Cells[iRowNum, 13].Text = objReqData.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[iRowNum, 2].Text = objReqData.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[iRowNum, 3].Text = objReqData.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[iRowNum, 4].Text = objReqData.AddressOfEntity;
                        // Nature of interest, and later the tax schedule, are stored as raw
                        // values. Nature of income and schedule number are stored as text.
                        sprITR2SchFAB_Sheet1.Cells[iRowNum, 5].Value = objReqData.NatureOfInt;
                        if ((!Information.IsNothing(objReqData.DateHeld) && Information.IsDate(objReqData.DateHeld)))
                        {
                            sprITR2SchFAB_Sheet1.Cells[iRowNum, 6].Text = Strings.Format(Conversions.ToDate(objReqData.DateHeld), "dd/MM/yyyy");
                        }

                        // Investment, income and tax amounts go through Val. Nature of income,
                        // which sits between them in column 9, stays text.
                        sprITR2SchFAB_Sheet1.Cells[iRowNum, 7].Value = Conversion.Val(objReqData.TotalInvestment);
                        sprITR2SchFAB_Sheet1.Cells[iRowNum, 8].Value = Conversion.Val(objReqData.IncFromInt);
                        sprITR2SchFAB_Sheet1.Cells[iRowNum, 9].Text = objReqData.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[iRowNum, 10].Value = Conversion.Val(objReqData.IncTaxAmt);
                        sprITR2SchFAB_Sheet1.Cells[iRowNum, 11].Value = objReqData.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[iRowNum, 12].Text = objReqData.IncTaxSchNo;
                        iRowNum = (short)(iRowNum + 1);
                    }

                }

                // SCHEDULE FA : DETAILS FOR COUNTRY/TERRITORY OUTSIDE INDIA - IMMOVABLE PROPERTY 
                iRowNum = 0;
                // Immovable property entries fill sprITR2SchFAC_Sheet1 in columns 0 to 11, with
                // the zip code written last into column 11.
                if ((objJSon.ITR.ITR2.ScheduleFA.DetailsImmovableProperty != null))
                {

                    foreach (ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson objReqData in objJSon.ITR.ITR2.ScheduleFA.DetailsImmovableProperty)
                    {
                        if ((iRowNum >= (sprITR2SchFAC_Sheet1.RowCount - 1)))
                        {
                            SViewSubSheetCommon = sprITR2SchFAC_Sheet1;
                            SViewSubSheetCommon.RowCount = (SViewSubSheetCommon.RowCount + 1);
                        }

                        sprITR2SchFAC_Sheet1.Cells[iRowNum, 0].Text = objReqData.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[iRowNum, 1].Text = objReqData.CountryCodeExcludingIndia;
                        sprITR2SchFAC_Sheet1.Cells[iRowNum, 2].Text = objReqData.AddressOfProperty;
                        // Ownership is kept as a raw cell value, like owner status in the bank
                        // grid.
                        sprITR2SchFAC_Sheet1.Cells[iRowNum, 3].Value = objReqData.Ownership;
                        if ((!Information.IsNothing(objReqData.DateOfAcq) && Information.IsDate(objReqData.DateOfAcq)))
                        {
                            sprITR2SchFAC_Sheet1.Cells[iRowNum, 4].Text = Strings.Format(Conversions.ToDate(objReqData.DateOfAcq), "dd/MM/yyyy");
                        }
                        // Investment and income derived from the property are parsed with Val. The
                        // tax amount in column 8 is handled the same way.
                        sprITR2SchFAC_Sheet1.Cells[iRowNum, 5].Value = Conversion.Val(objReqData.TotalInvestment);
                        sprITR2SchFAC_Sheet1.Cells[iRowNum, 6].Value = Conversion.Val(objReqData.IncDrvProperty);
                        sprITR2SchFAC_Sheet1.Cells[iRowNum, 7].Text = objReqData.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[iRowNum, 8].Value = Conversion.Val(objReqData.IncTaxAmt);
                        sprITR2SchFAC_Sheet1.Cells[iRowNum, 9].Value = objReqData.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[iRowNum, 10].Text = objReqData.IncTaxSchNo;
                        // The zip is set after the schedule number here. Write order does not
                        // matter, because each assignment targets its own column.
                        sprITR2SchFAC_Sheet1.Cells[iRowNum, 11].Text = objReqData.ZipCode;
                        iRowNum = (short)(iRowNum + 1);
                    }
                    

                }


                // SCHEDULE FA : DETAILS FOR COUNTRY/TERRITORY OUTSIDE INDIA - OTHER ASSETS
                iRowNum = 0;
                // Other assets fill sprITR2SchFAD_Sheet1 with the same column layout as the
                // property grid. Nature of asset takes the address slot in column 2, and the zip
                // again goes to column 11.
                if ((objJSon.ITR.ITR2.ScheduleFA.DetailsOthAssets != null))
                {

                    foreach (ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson objReqData in objJSon.ITR.ITR2.ScheduleFA.DetailsOthAssets)
                    {
                        if ((iRowNum >= (sprITR2SchFAD_Sheet1.RowCount - 1)))
                        {
                            SViewSubSheetCommon = sprITR2SchFAD_Sheet1;
                            SViewSubSheetCommon.RowCount = (SViewSubSheetCommon.RowCount + 1);
                        }

                        sprITR2SchFAD_Sheet1.Cells[iRowNum, 0].Text = objReqData.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[iRowNum, 1].Text = objReqData.CountryCodeExcludingIndia;
                        // The zip is written early in this block but still lands in column 11,
                        // after the schedule number column 10.
                        sprITR2SchFAD_Sheet1.Cells[iRowNum, 11].Text = objReqData.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[iRowNum, 2].Text = objReqData.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[iRowNum, 3].Value = objReqData.Ownership;
                        if ((!Information.IsNothing(objReqData.DateOfAcq) && Information.IsDate(objReqData.DateOfAcq)))
                        {
                            sprITR2SchFAD_Sheet1.Cells[iRowNum, 4].Text = Strings.Format(Conversions.ToDate(objReqData.DateOfAcq), "dd/MM/yyyy");
                        }
                        sprITR2SchFAD_Sheet1.Cells[iRowNum, 5].Value = Conversion.Val(objReqData.TotalInvestment);
                        // Income derived from the asset is parsed with Val, like the investment in
                        // column 5.
                        sprITR2SchFAD_Sheet1.Cells[iRowNum, 6].Value = Conversion.Val(objReqData.IncDrvAsset);
                        sprITR2SchFAD_Sheet1.Cells[iRowNum, 7].Text = objReqData.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[iRowNum, 8].Value = Conversion.Val(objReqData.IncTaxAmt);
                        sprITR2SchFAD_Sheet1.Cells[iRowNum, 9].Value = objReqData.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[iRowNum, 10].Text = objReqData.IncTaxSchNo;
                        iRowNum = (short)(iRowNum + 1);
                    }

                }


                // SCHEDULE FA : DETAILS OF OTHER ACCOUNTS HAVING SIGNING AUTHORITY IN COUNTRY/TERRITORY OUTSIDE INDIA
                iRowNum = 0;
                // Accounts with signing authority fill sprITR2SchFAE_Sheet1. This grid opens with
                // the institution name and address in columns 0 and 1, and puts country, country
                // code and zip at columns 10 to 12.
                if ((objJSon.ITR.ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth != null))
                {

                    foreach (ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson objReqData in objJSon.ITR.ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if ((iRowNum >= (sprITR2SchFAE_Sheet1.RowCount - 1)))
                        {
                            SViewSubSheetCommon = sprITR2SchFAE_Sheet1;
                            SViewSubSheetCommon.RowCount = (SViewSubSheetCommon.RowCount + 1);
                        }

                        sprITR2SchFAE_Sheet1.Cells[iRowNum, 0].Text = objReqData.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[iRowNum, 1].Text = objReqData.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[iRowNum, 10].Text = objReqData.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[iRowNum, 11].Text = objReqData.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[iRowNum, 12].Text = objReqData.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[iRowNum, 2].Text = objReqData.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[iRowNum, 3].Text = objReqData.InstitutionAccountNumber;
                        // Only the peak balance is parsed with Val here. The income accrued and
                        // income offered amounts below are written as text.
                        sprITR2SchFAE_Sheet1.Cells[iRowNum, 4].Value = Conversion.Val(objReqData.PeakBalanceOrInvestment);
                        // The tax flag is stored as a raw value, as is the offered schedule in
                        // column 8.
                        sprITR2SchFAE_Sheet1.Cells[iRowNum, 5].Value = objReqData.IncAccuredTaxFlag;
                        sprITR2SchFAE_Sheet1.Cells[iRowNum, 6].Text = Conversions.ToString(objReqData.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[iRowNum, 7].Text = Conversions.ToString(objReqData.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[iRowNum, 8].Value = objReqData.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[iRowNum, 9].Text = objReqData.IncOfferedSchNo;
                        iRowNum = (short)(iRowNum + 1);
                    }
                    

                }


                // SCHEDULE FA : DETAILS OF TRUST IN COUNTRY/TERRITORY OUTSIDE INDIA
                iRowNum = 0;
                // Trust entries fill sprITR2SchFAF_Sheet1, the widest grid here, using columns 0
                // to 16 with the zip in column 16.
                if ((objJSon.ITR.ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee != null))
                {

                    foreach (ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson objReqData in objJSon.ITR.ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if ((iRowNum >= (sprITR2SchFAF_Sheet1.RowCount - 1)))
                        {
                            SViewSubSheetCommon = sprITR2SchFAF_Sheet1;
                            SViewSubSheetCommon.RowCount = (SViewSubSheetCommon.RowCount + 1);
                        }

                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 0].Text = objReqData.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 1].Text = objReqData.CountryCodeExcludingIndia;
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 16].Text = objReqData.ZipCode;
                        // Names and addresses of the trust, the other trustees, the settlor and
                        // the beneficiaries take alternating columns 2 to 9.
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 2].Text = objReqData.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 3].Text = objReqData.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 4].Text = objReqData.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 5].Text = objReqData.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 6].Text = objReqData.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 7].Text = objReqData.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 8].Text = objReqData.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 9].Text = objReqData.AddressOfBeneficiaries;
                        // The date held goes to column 10 only when it is present and parses.
                        // Otherwise that cell keeps its earlier content.
                        if ((!Information.IsNothing(objReqData.DateHeld) && Information.IsDate(objReqData.DateHeld)))
                        {
                            sprITR2SchFAF_Sheet1.Cells[iRowNum, 10].Text = Strings.Format(Conversions.ToDate(objReqData.DateHeld), "dd/MM/yyyy");
                        }
                        // The flag and schedule are raw values. The derived and offered amounts
                        // are stored as text, and none of them goes through Val.
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 11].Value = objReqData.IncDrvTaxFlag;
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 12].Text = Conversions.ToString(objReqData.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 13].Text = Conversions.ToString(objReqData.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 14].Value = objReqData.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[iRowNum, 15].Text = objReqData.IncOfferedSchNo;
                        iRowNum = (short)(iRowNum + 1);
                    }
                    

                }

                // SCHEDULE FA : DETAILS OF OTHER INCOME DERIVED FROM SOURCES OUTSIDE INDIA
                iRowNum = 0;
                // Other foreign income fills sprITR2SchFAG_Sheet1 in columns 0 to 10, with the zip
                // in column 10.
                if ((objJSon.ITR.ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia != null))
                {

                    foreach (ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson objReqData in objJSon.ITR.ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if ((iRowNum >= (sprITR2SchFAG_Sheet1.RowCount - 1)))
                        {
                            SViewSubSheetCommon = sprITR2SchFAG_Sheet1;
                            SViewSubSheetCommon.RowCount = (SViewSubSheetCommon.RowCount + 1);
                        }

                        sprITR2SchFAG_Sheet1.Cells[iRowNum, 0].Text = objReqData.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[iRowNum, 1].Text = objReqData.CountryCodeExcludingIndia;
                        sprITR2SchFAG_Sheet1.Cells[iRowNum, 10].Text = objReqData.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[iRowNum, 2].Text = objReqData.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[iRowNum, 3].Text = objReqData.AddressOfPerson;
                        // Income derived is written as text through Conversions.ToString, so no
                        // amount in this grid is parsed as a number.
                        sprITR2SchFAG_Sheet1.Cells[iRowNum, 4].Text = Conversions.ToString(objReqData.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[iRowNum, 5].Text = objReqData.NatureOfInc;
                        sprITR2SchFAG_Sheet1.Cells[iRowNum, 6].Value = objReqData.IncDrvTaxFlag;
                        sprITR2SchFAG_Sheet1.Cells[iRowNum, 7].Text = Conversions.ToString(objReqData.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[iRowNum, 8].Value = objReqData.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[iRowNum, 9].Text = objReqData.IncOfferedSchNo;
                        // This is the last section. After it the method returns, and grid rows
                        // past the imported entries keep their earlier content.
                        iRowNum = (short)(iRowNum + 1);
                    }
                    

                }

            }

        }


    }
}
