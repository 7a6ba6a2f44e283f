/*
 * Holds the Schedule FA import and the tab navigation of the frmITR5_26 form. ImportScheduleFA
 * copies each list under ITR5.ScheduleFA into its own FarPoint grid, one list item per grid row
 * starting at row 0. Every section runs the same loop: reset the row counter, skip the section if
 * its list is null, grow the grid when the counter nears its last row, then write the item's
 * fields into fixed columns. sprSchBA_Advance adds a row to the sprSchBA grid when the user moves
 * forward past its end. btnPrev_Click and btnNext_Click move the tab control back or forward one
 * page, and Next wraps from the last page to the first.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        /// <summary>
        /// Fills ten grids from the parsed Schedule FA object and returns nothing. Each section is
        /// independent, so a null list leaves only its own grid untouched. Rows are written from
        /// row 0 over whatever the grid already holds, and the grid is never cleared or shrunk, so
        /// rows past the imported count keep their earlier content. ITR5 is passed by ref, but the
        /// method only reads it.
        /// </summary>
        private void ImportScheduleFA(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            // Row counter shared by all ten sections and reset to 0 before each one, so every grid
            // is filled from its top row.
            short i;
            // With no Schedule FA object at all, no grid is touched.
            if (!Information.IsNothing(ITR5.ScheduleFA))
            {
                //SchFA DetailsForiegnBank
                i = 0;
                // Information.IsNothing is true for a null list. An empty list runs no loop and
                // leaves the grid as it was.
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsForiegnBank))
                {
                    foreach (ITR5_26MainJson.ITRJson.ITR5Json.ScheduleFAJson.DetailsForiegnBankJson obj in ITR5.ScheduleFA.DetailsForiegnBank)
                    {
                        // Grows the grid by one row when the row about to be written is at or past
                        // the last row. This keeps one spare row below the data. For example, a
                        // grid with RowCount 3 writes rows 0 and 1 as they are. At i = 2 the test
                        // 2 >= 2 raises RowCount to 4 before writing. The same test and growth
                        // step is repeated in every section below.
                        if (i >= (sprSchITR2FAA_Sheet1.RowCount - 1))
                        {
                            // The local only names the sheet so the row count can be read and
                            // raised in one statement. It is the same sheet object, not a copy.
                            SheetView localSheetView = sprSchITR2FAA_Sheet1;
                            localSheetView.RowCount = localSheetView.RowCount + 1;
                        }
                        // Columns 0 to 10 follow the field order of a foreign bank entry. String
                        // fields go through Text, while status and amounts go through Value so the
                        // cell's own type handles them.
                        sprSchITR2FAA_Sheet1.Cells[i, 0].Text = obj.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[i, 1].Text = obj.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[i, 2].Text = obj.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[i, 3].Text = obj.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[i, 4].Text = obj.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[i, 5].Text = obj.ForeignAccountNumber;
                        // Owner status is set through Value rather than Text, so the column's cell
                        // type decides how it is shown.
                        sprSchITR2FAA_Sheet1.Cells[i, 6].Value = obj.OwnerStatus;
                        sprSchITR2FAA_Sheet1.Cells[i, 7].Text = obj.AccOpenDate;
                        sprSchITR2FAA_Sheet1.Cells[i, 8].Value = obj.PeakBalanceDuringYear;
                        sprSchITR2FAA_Sheet1.Cells[i, 9].Value = obj.ClosingBalance;
                        sprSchITR2FAA_Sheet1.Cells[i, 10].Value = obj.IntrstAccured;
                        i += 1;
                    }
                }
                //SchFA DtlsForeignCustodialAcc
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DtlsForeignCustodialAcc))
                {
                    // Custodial accounts fill sprSchITR2FA2 in columns 0 to 11. Here Status is
                    // written as text, and the nature of the amount is written through Value.
                    foreach (var obj in ITR5.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if (i >= (sprSchITR2FA2_Sheet1.RowCount - 1))
                        {
                            SheetView localSheetView = sprSchITR2FA2_Sheet1;
                            localSheetView.RowCount = localSheetView.RowCount + 1;
                        }
                        // The row index here is the same i as in the growth check above, so the
                        // written row always exists.
                        sprSchITR2FA2_Sheet1.Cells[i, 0].Text = obj.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[i, 1].Text = obj.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[i, 2].Text = obj.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[i, 3].Text = obj.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[i, 4].Text = obj.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[i, 5].Text = obj.AccountNumber;
                        sprSchITR2FA2_Sheet1.Cells[i, 6].Text = obj.Status;
                        sprSchITR2FA2_Sheet1.Cells[i, 7].Text = obj.AccOpenDate;
                        sprSchITR2FA2_Sheet1.Cells[i, 8].Value = obj.PeakBalanceDuringPeriod;
                        sprSchITR2FA2_Sheet1.Cells[i, 9].Value = obj.ClosingBalance;
                        sprSchITR2FA2_Sheet1.Cells[i, 10].Value = obj.GrossAmtPaidCredited;
                        sprSchITR2FA2_Sheet1.Cells[i, 11].Value = obj.NatureOfAmount;
                        i += 1;
                    }
                }
                //SchFA DtlsForeignEquityDebtInterest
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DtlsForeignEquityDebtInterest))
                {
                    // Equity and debt interests fill sprSchITR2FA3 in columns 0 to 11.
                    foreach (var obj in ITR5.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (i >= (sprSchITR2FA3_Sheet1.RowCount - 1))
                        {
                            SheetView localSheetView = sprSchITR2FA3_Sheet1;
                            localSheetView.RowCount = localSheetView.RowCount + 1;
                        }
                        sprSchITR2FA3_Sheet1.Cells[i, 0].Text = obj.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[i, 1].Text = obj.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[i, 2].Text = obj.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 3].Text = obj.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 4].Text = obj.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[i, 5].Text = obj.NatureOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 6].Text = obj.InterestAcquiringDate;
                        // The initial investment value is turned into a string with the Visual
                        // Basic conversion and written as text. The balances after it are assigned
                        // through Value.
                        sprSchITR2FA3_Sheet1.Cells[i, 7].Text = Conversions.ToString(obj.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[i, 8].Value = obj.PeakBalanceDuringPeriod;
                        sprSchITR2FA3_Sheet1.Cells[i, 9].Value = obj.ClosingBalance;
                        sprSchITR2FA3_Sheet1.Cells[i, 10].Value = obj.TotGrossAmtPaidCredited;
                        sprSchITR2FA3_Sheet1.Cells[i, 11].Value = obj.TotGrossProceeds;
                        i += 1;
                    }
                }
                //SchFA DtlsForeignCashValueInsurance
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DtlsForeignCashValueInsurance))
                {
                    // Cash value insurance entries fill sprSchITR2FA4 in columns 0 to 7. The
                    // surrender value and gross amount are written as converted text, not as
                    // Value.
                    foreach (var obj in ITR5.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (i >= (sprSchITR2FA4_Sheet1.RowCount - 1))
                        {
                            SheetView localSheetView = sprSchITR2FA4_Sheet1;
                            localSheetView.RowCount = localSheetView.RowCount + 1;
                        }
                        sprSchITR2FA4_Sheet1.Cells[i, 0].Text = obj.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[i, 1].Text = Conversions.ToString(obj.GetHashCode());
                        sprSchITR2FA4_Sheet1.Cells[i, 2].Text = obj.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[i, 3].Text = obj.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[i, 4].Text = obj.ZipCode;
                        sprSchITR2FA4_Sheet1.Cells[i, 5].Text = obj.ContractDate;
                        sprSchITR2FA4_Sheet1.Cells[i, 6].Text = Conversions.ToString(obj.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[i, 7].Text = Conversions.ToString(obj.TotGrossAmtPaidCredited);
                        i += 1;
                    }
                }
                //SchFA DetailsFinancialInterest
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsFinancialInterest))
                {
                    // Financial interests fill sprITR2SchFAB. Unlike the sheets above, the zip
                    // code goes to column 13, after the tax columns 0 to 12.
                    foreach (ITR5_26MainJson.ITRJson.ITR5Json.ScheduleFAJson.DetailsFinancialInterestJson obj in ITR5.ScheduleFA.DetailsFinancialInterest)
                    {
                        if (i >= (sprITR2SchFAB_Sheet1.RowCount - 1))
                        {
                            SheetView localSheetView = sprITR2SchFAB_Sheet1;
                            localSheetView.RowCount = localSheetView.RowCount + 1;
                        }
                        sprITR2SchFAB_Sheet1.Cells[i, 0].Text = obj.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[i, 1].Text = obj.CountryCodeExcludingIndia;
                        // The zip code is written out of column order. Columns 2 to 12 then
                        // continue with the entity and income fields.
                        sprITR2SchFAB_Sheet1.Cells[i, 13].Text = obj.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[i, 2].Text = obj.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 3].Text = obj.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 4].Text = obj.AddressOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 5].Value = obj.NatureOfInt;
                        sprITR2SchFAB_Sheet1.Cells[i, 6].Text = obj.DateHeld;
                        sprITR2SchFAB_Sheet1.Cells[i, 7].Value = obj.TotalInvestment;
                        sprITR2SchFAB_Sheet1.Cells[i, 8].Value = obj.IncFromInt;
                        sprITR2SchFAB_Sheet1.Cells[i, 9].Value = obj.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[i, 10].Value = obj.IncTaxAmt;
                        sprITR2SchFAB_Sheet1.Cells[i, 11].Value = obj.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[i, 12].Text = obj.IncTaxSchNo;
                        i += 1;
                    }
                }
                //SchFA DetailsImmovableProperty
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsImmovableProperty))
                {
                    // Immovable property entries fill sprITR2SchFAC, with the zip code in column
                    // 11 and the other fields in columns 0 to 10.
                    foreach (ITR5_26MainJson.ITRJson.ITR5Json.ScheduleFAJson.DetailsImmovablePropertyJson obj in ITR5.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (i >= (sprITR2SchFAC_Sheet1.RowCount - 1))
                        {
                            SheetView localSheetView = sprITR2SchFAC_Sheet1;
                            localSheetView.RowCount = localSheetView.RowCount + 1;
                        }
                        sprITR2SchFAC_Sheet1.Cells[i, 0].Text = obj.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[i, 1].Text = obj.CountryCodeExcludingIndia;
                        sprITR2SchFAC_Sheet1.Cells[i, 11].Text = obj.ZipCode;
                        sprITR2SchFAC_Sheet1.Cells[i, 2].Text = obj.AddressOfProperty;
                        sprITR2SchFAC_Sheet1.Cells[i, 3].Value = obj.Ownership;
                        // The acquisition date is only written when Information.IsDate accepts the
                        // string. Otherwise column 4 keeps whatever it held before.
                        if (Information.IsDate(obj.DateOfAcq))
                        {
                            // Parses the date string and writes it back as day/month/year with
                            // two-digit day and month. For example, a value that parses as 5 March
                            // 2021 is shown as 05/03/2021.
                            sprITR2SchFAC_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(obj.DateOfAcq), "dd/MM/yyyy");
                        }

                        sprITR2SchFAC_Sheet1.Cells[i, 5].Value = obj.TotalInvestment;
                        sprITR2SchFAC_Sheet1.Cells[i, 6].Value = obj.IncDrvProperty;
                        sprITR2SchFAC_Sheet1.Cells[i, 7].Text = obj.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[i, 8].Value = obj.IncTaxAmt;
                        sprITR2SchFAC_Sheet1.Cells[i, 9].Value = obj.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[i, 10].Text = obj.IncTaxSchNo;
                        i += 1;
                    }
                }
                //SchFA DetailsOthAssets
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsOthAssets))
                {
                    // Other assets fill sprITR2SchFAD with the same layout as the immovable
                    // property grid: zip in column 11, and column 4 filled only for a parsable
                    // date.
                    foreach (ITR5_26MainJson.ITRJson.ITR5Json.ScheduleFAJson.DetailsOthAssetsJson obj in ITR5.ScheduleFA.DetailsOthAssets)
                    {
                        if (i >= (sprITR2SchFAD_Sheet1.RowCount - 1))
                        {
                            SheetView localSheetView = sprITR2SchFAD_Sheet1;
                            localSheetView.RowCount = localSheetView.RowCount + 1;
                        }
                        sprITR2SchFAD_Sheet1.Cells[i, 0].Text = obj.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[i, 1].Text = obj.CountryCodeExcludingIndia;
                        sprITR2SchFAD_Sheet1.Cells[i, 11].Text = obj.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[i, 2].Text = obj.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 3].Value = obj.Ownership;
                        if (Information.IsDate(obj.DateOfAcq))
                        {
                            sprITR2SchFAD_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(obj.DateOfAcq), "dd/MM/yyyy");
                        }

                        sprITR2SchFAD_Sheet1.Cells[i, 5].Value = obj.TotalInvestment;
                        sprITR2SchFAD_Sheet1.Cells[i, 6].Value = obj.IncDrvAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 7].Text = obj.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[i, 8].Value = obj.IncTaxAmt;
                        sprITR2SchFAD_Sheet1.Cells[i, 9].Value = obj.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[i, 10].Text = obj.IncTaxSchNo;
                        i += 1;
                    }
                }
                //SchFA DetailsOfAccntsHvngSigningAuth
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
                {
                    // Accounts with signing authority fill sprITR2SchFAE. Institution fields go in
                    // columns 0 to 9, and country, code and zip code go in columns 10 to 12.
                    foreach (var obj in ITR5.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (i >= (sprITR2SchFAE_Sheet1.RowCount - 1))
                        {
                            SheetView localSheetView = sprITR2SchFAE_Sheet1;
                            localSheetView.RowCount = localSheetView.RowCount + 1;
                        }
                        sprITR2SchFAE_Sheet1.Cells[i, 0].Text = obj.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 1].Text = obj.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 10].Text = obj.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[i, 11].Text = obj.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[i, 12].Text = obj.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[i, 2].Text = obj.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[i, 3].Text = obj.InstitutionAccountNumber;
                        sprITR2SchFAE_Sheet1.Cells[i, 4].Value = obj.PeakBalanceOrInvestment;
                        // CompareString with false does a case-sensitive binary compare, and it
                        // treats a null flag as an empty string. So only an exact "Y" gives Yes,
                        // and every other value, including null or "y", gives No.
                        if (Operators.CompareString(obj.IncAccuredTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAE_Sheet1.Cells[i, 5].Text = "Yes";
                        }
                        else
                        {
                            sprITR2SchFAE_Sheet1.Cells[i, 5].Text = "No";
                        }

                        // The accrued and offered amounts are written as converted text. The
                        // schedule is written through Value.
                        sprITR2SchFAE_Sheet1.Cells[i, 6].Text = Conversions.ToString(obj.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[i, 7].Text = Conversions.ToString(obj.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[i, 8].Value = obj.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[i, 9].Text = obj.IncOfferedSchNo;
                        i += 1;
                    }
                }
                //SchFA DetailsOfTrustOutIndiaTrustee
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
                {
                    // Trusts fill sprITR2SchFAF in columns 0 to 15, with the zip code placed last
                    // in column 16.
                    foreach (var obj in ITR5.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (i >= (sprITR2SchFAF_Sheet1.RowCount - 1))
                        {
                            SheetView localSheetView = sprITR2SchFAF_Sheet1;
                            localSheetView.RowCount = localSheetView.RowCount + 1;
                        }
                        sprITR2SchFAF_Sheet1.Cells[i, 0].Text = obj.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[i, 1].Text = Conversions.ToString(obj.GetHashCode());
                        sprITR2SchFAF_Sheet1.Cells[i, 16].Text = obj.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[i, 2].Text = obj.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 3].Text = obj.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 4].Text = obj.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 5].Text = obj.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 6].Text = obj.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 7].Text = obj.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 8].Text = obj.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 9].Text = obj.AddressOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 10].Text = obj.DateHeld;
                        // Unlike the signing authority sheet, this flag has three outcomes. "Y"
                        // gives Yes and "N" gives No. Any other value, null included, leaves
                        // column 11 unchanged from its earlier content.
                        if (Operators.CompareString(obj.IncDrvTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAF_Sheet1.Cells[i, 11].Text = "Yes";
                        }
                        else if (Operators.CompareString(obj.IncDrvTaxFlag, "N", false) == 0)
                        {
                            sprITR2SchFAF_Sheet1.Cells[i, 11].Text = "No";
                        }

                        sprITR2SchFAF_Sheet1.Cells[i, 12].Text = Conversions.ToString(obj.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[i, 13].Text = Conversions.ToString(obj.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[i, 14].Value = obj.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[i, 15].Text = obj.IncOfferedSchNo;
                        i += 1;
                    }
                }
                //SchFA DetailsOfOthSourcesIncOutsideIndia
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
                {
                    // Income from other sources outside India fills sprITR2SchFAG in columns 0 to
                    // 9, with the zip code in column 10.
                    foreach (ITR5_26MainJson.ITRJson.ITR5Json.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson obj in ITR5.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (i >= (sprITR2SchFAG_Sheet1.RowCount - 1))
                        {
                            SheetView localSheetView = sprITR2SchFAG_Sheet1;
                            localSheetView.RowCount = localSheetView.RowCount + 1;
                        }
                        sprITR2SchFAG_Sheet1.Cells[i, 0].Text = obj.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[i, 1].Text = obj.CountryCodeExcludingIndia;
                        sprITR2SchFAG_Sheet1.Cells[i, 10].Text = obj.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[i, 2].Text = obj.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 3].Text = obj.AddressOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 4].Text = Conversions.ToString(obj.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[i, 5].Text = obj.NatureOfInc;
                        // The tax flag follows the same three-way rule as the trust sheet. Only
                        // "Y" or "N" writes column 6, and anything else leaves it unchanged.
                        if (Operators.CompareString(obj.IncDrvTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAG_Sheet1.Cells[i, 6].Text = "Yes";
                        }
                        else if (Operators.CompareString(obj.IncDrvTaxFlag, "N", false) == 0)
                        {
                            sprITR2SchFAG_Sheet1.Cells[i, 6].Text = "No";
                        }
                        sprITR2SchFAG_Sheet1.Cells[i, 7].Text = Conversions.ToString(obj.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[i, 8].Value = obj.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[i, 9].Text = obj.IncOfferedSchNo;
                        i += 1;
                    }
                }
            }
        }

        /// <summary>
        /// Handles the grid's Advance event, which FarPoint raises when keyboard navigation runs
        /// past the sheet's edge.
        /// </summary>
        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
        {
            // AdvanceNext is true only when moving forward. A backward move adds nothing, so only
            // moving forward extends the sheet by one row.
            if (e.AdvanceNext)
            {
                sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1;
            }
        }

        private void btnPrev_Click(object sender, EventArgs e)
        {
            // On the first tab (index 0) the Prev button does nothing, so moving back never wraps
            // around.
            if (TabControl1.SelectedIndex > 0)
            {
                TabControl1.SelectTab(TabControl1.SelectedIndex - 1);
            }
        }

        private void btnNext_Click(object sender, EventArgs e)
        {
            // Moves forward one tab while the current tab is not the last. For example, with 5
            // tabs, indexes 0 to 3 go to the next index.
            if (TabControl1.SelectedIndex < (TabControl1.TabCount - 1))
            {
                TabControl1.SelectTab(TabControl1.SelectedIndex + 1);
            }
            else
            {
                // On the last tab this selects the index minus itself, which is 0, so Next wraps
                // to the first tab. With 5 tabs, index 4 gives 4 - 4 = 0.
                TabControl1.SelectTab(TabControl1.SelectedIndex - (TabControl1.TabCount - 1));
            }
        }

    }
}
