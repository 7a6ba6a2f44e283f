/*
 * Copies two sections of a deserialized ITR7 return, the ScheduleTR1 tax-relief data and the
 * ScheduleFA foreign-asset lists, into FarPoint Spread sheets and text boxes on this form. Each
 * list is written row by row from row 0, using the form field i as the row cursor; i is reset to
 * zero before every list, so each list's writes start at row 0 of its own sheet. A sheet grows one
 * row at a time while the list is at least as long as its row count minus one. Dates are rewritten
 * as dd/MM/yyyy only when they parse, and several string flags are shown as Yes or No. This method
 * clears no cells, so rows past the imported ones are left as they were.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Firefox;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using BriteRex.API21;
using static BriteRex.API21.ITR7_25MainJson;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the TR1 and FA grids and totals from ITR7. ITR7 is passed by ref but only read; no
        /// member of it is assigned here. Each section and each list is checked for null on its
        /// own, so an absent list leaves its sheet unchanged while the other lists are still
        /// written.
        /// </summary>
        private void ImportSchedule_TR1_FA(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            // Without ScheduleTR1 the whole tax-relief part is skipped, including the totals and
            // the refund text boxes below.
            if (!(ITR7.ScheduleTR1 == null))
            {
                if (!(ITR7.ScheduleTR1.ScheduleTR == null))
                {
                    // i is a form field, not a local, so whatever value it holds afterwards is
                    // visible to other code in the class; it ends equal to the number of rows
                    // written for the last non-null list.
                    i = 0;
                    foreach (var TR in ITR7.ScheduleTR1.ScheduleTR)
                    {
                        // The test compares the list's Count, not the cursor, with RowCount - 1,
                        // adding at most one row per pass. Example: 3 entries and RowCount 2 give
                        // 3 >= 1, 3 >= 2 and 3 >= 3, so three rows are added and the sheet ends
                        // with 5 rows; with RowCount 10 the test 3 >= 9 fails and the sheet keeps
                        // its 10 rows.
                        if (ITR7.ScheduleTR1.ScheduleTR.Count >= sprITR2SchdTR_Sheet1.RowCount - 1)
                        {
                            sprITR2SchdTR_Sheet1.RowCount += 1;
                        }
                        // Text columns get string properties; the amount columns below are set
                        // through Value, so the cell keeps the value as given rather than a
                        // string.
                        sprITR2SchdTR_Sheet1.Cells[i, 0].Text = TR.CountryName;
                        sprITR2SchdTR_Sheet1.Cells[i, 1].Text = TR.CountryCode;
                        sprITR2SchdTR_Sheet1.Cells[i, 2].Text = TR.TaxIdentificationNo;
                        sprITR2SchdTR_Sheet1.Cells[i, 3].Value = TR.TaxPaidOutsideIndia;
                        sprITR2SchdTR_Sheet1.Cells[i, 4].Value = TR.TaxReliefOutsideIndia;
                        sprITR2SchdTR_Sheet1.Cells[i, 5].Text = TR.ReliefClaimedUsSection;

                        // checked makes an int overflow throw OverflowException instead of
                        // wrapping to a negative row index.
                        i = checked(i + 1);
                    }
                }

                // These totals are written whenever ScheduleTR1 exists, even when its ScheduleTR
                // list is null and no grid rows were filled.
                txtTotTaxOnFSI.Text = Conversions.ToString(ITR7.ScheduleTR1.TotalTaxOutsideIndia);
                txtTotIncDTAAppl.Text = Conversions.ToString(ITR7.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
                txtTotIncDTANotAppl.Text = Conversions.ToString(ITR7.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
                // CompareString with false is a case-sensitive comparison, and a null flag
                // compares as an empty string, so only the exact text YES shows Yes; yes, Yes or
                // null all show No.
                cboTR.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleTR1.TaxPaidOutsideIndFlg, "YES", false) == 0, "Yes", "No"));
                // When the refunded amount is null the text box keeps its earlier content instead
                // of being cleared.
                if (!Information.IsNothing(ITR7.ScheduleTR1.AmtTaxRefunded))
                {
                    txtTotalTaxRefund.Text = Conversions.ToString(ITR7.ScheduleTR1.AmtTaxRefunded);
                }
                // The relief year is already a string and is copied as is when present.
                if (!Information.IsNothing(ITR7.ScheduleTR1.AssmtYrTaxRelief))
                {
                    txtTaxReliefAY.Text = ITR7.ScheduleTR1.AssmtYrTaxRelief;
                }
            }
            // Each FA list below repeats the same steps: null check, reset i, grow the sheet,
            // write one row per entry, advance i.
            if (!(ITR7.ScheduleFA == null))
            {
                if (!(ITR7.ScheduleFA.DetailsForiegnBank == null))
                {
                    i = 0;
                    foreach (var OB in ITR7.ScheduleFA.DetailsForiegnBank)
                    {
                        // Same growth rule as the TR grid, applied to the foreign bank sheet.
                        if (ITR7.ScheduleFA.DetailsForiegnBank.Count >= sprSchITR2FAA_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FAA_Sheet1.RowCount += 1;
                        }
                        sprSchITR2FAA_Sheet1.Cells[i, 0].Text = OB.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[i, 1].Text = OB.CountryCode;
                        sprSchITR2FAA_Sheet1.Cells[i, 2].Text = OB.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[i, 3].Text = OB.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[i, 4].Text = OB.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[i, 5].Text = OB.ForeignAccountNumber;
                        // Owner status goes in as a cell Value, not as text.
                        sprSchITR2FAA_Sheet1.Cells[i, 6].Value = OB.OwnerStatus;
                        // The null test runs first so IsDate never sees a missing field; an
                        // unparseable or missing date leaves column 7 untouched for that row.
                        if (!(OB.AccOpenDate == null) && Information.IsDate(OB.AccOpenDate))
                        {
                            sprSchITR2FAA_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(OB.AccOpenDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FAA_Sheet1.Cells[i, 8].Value = OB.PeakBalanceDuringYear;
                        sprSchITR2FAA_Sheet1.Cells[i, 9].Value = OB.ClosingBalance;
                        sprSchITR2FAA_Sheet1.Cells[i, 10].Value = OB.IntrstAccured;

                        i = checked(i + 1);
                    }
                }
                if (!(ITR7.ScheduleFA.DtlsForeignCustodialAcc == null))
                {
                    // Custodial accounts go to their own sheet, with the cursor starting again
                    // from row 0.
                    i = 0;
                    foreach (var CA in ITR7.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if (ITR7.ScheduleFA.DtlsForeignCustodialAcc.Count >= sprSchITR2FA2_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FA2_Sheet1.RowCount += 1;
                        }
                        sprSchITR2FA2_Sheet1.Cells[i, 0].Text = CA.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[i, 1].Text = CA.CountryCode;
                        sprSchITR2FA2_Sheet1.Cells[i, 2].Text = CA.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[i, 3].Text = CA.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[i, 4].Text = CA.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[i, 5].Text = CA.AccountNumber;
                        sprSchITR2FA2_Sheet1.Cells[i, 6].Value = CA.Status;
                        // Opening dates are parsed by the Visual Basic runtime and reformatted;
                        // anything IsDate rejects is skipped rather than raising an error.
                        if (!(CA.AccOpenDate == null) && Information.IsDate(CA.AccOpenDate))
                        {
                            sprSchITR2FA2_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(CA.AccOpenDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FA2_Sheet1.Cells[i, 8].Value = CA.PeakBalanceDuringPeriod;
                        sprSchITR2FA2_Sheet1.Cells[i, 9].Value = CA.ClosingBalance;
                        sprSchITR2FA2_Sheet1.Cells[i, 10].Value = CA.GrossAmtPaidCredited;
                        // This sheet has one more column than the bank sheet, holding the nature
                        // of the amount in column 11.
                        sprSchITR2FA2_Sheet1.Cells[i, 11].Value = CA.NatureOfAmount;

                        i = checked(i + 1);
                    }
                }

                if (!(ITR7.ScheduleFA.DtlsForeignEquityDebtInterest == null))
                {
                    // Equity and debt interests fill sheet FA3, with the acquisition date in
                    // column 6 instead of 7.
                    i = 0;
                    foreach (var EQ in ITR7.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (ITR7.ScheduleFA.DtlsForeignEquityDebtInterest.Count >= sprSchITR2FA3_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FA3_Sheet1.RowCount += 1;
                        }
                        sprSchITR2FA3_Sheet1.Cells[i, 0].Text = EQ.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[i, 1].Text = EQ.CountryCode;
                        sprSchITR2FA3_Sheet1.Cells[i, 2].Text = EQ.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 3].Text = EQ.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 4].Text = EQ.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[i, 5].Text = EQ.NatureOfEntity;
                        // The acquisition date follows the same rule as the other dates: only a
                        // present, parseable value is written.
                        if (!(EQ.InterestAcquiringDate == null) && Information.IsDate(EQ.InterestAcquiringDate))
                        {
                            sprSchITR2FA3_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(EQ.InterestAcquiringDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FA3_Sheet1.Cells[i, 7].Value = EQ.InitialValOfInvstmnt;
                        sprSchITR2FA3_Sheet1.Cells[i, 8].Value = EQ.PeakBalanceDuringPeriod;
                        sprSchITR2FA3_Sheet1.Cells[i, 9].Value = EQ.ClosingBalance;
                        sprSchITR2FA3_Sheet1.Cells[i, 10].Value = EQ.TotGrossAmtPaidCredited;
                        sprSchITR2FA3_Sheet1.Cells[i, 11].Value = EQ.TotGrossProceeds;

                        i = checked(i + 1);
                    }
                }

                if (!(ITR7.ScheduleFA.DtlsForeignCashValueInsurance == null))
                {
                    i = 0;
                    // Cash value insurance rows have eight columns, 0 to 7, with no account number
                    // or balance fields.
                    foreach (var IN in ITR7.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (ITR7.ScheduleFA.DtlsForeignCashValueInsurance.Count >= sprSchITR2FA4_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FA4_Sheet1.RowCount += 1;
                        }
                        sprSchITR2FA4_Sheet1.Cells[i, 0].Text = IN.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[i, 1].Text = IN.CountryCode;
                        sprSchITR2FA4_Sheet1.Cells[i, 2].Text = IN.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[i, 3].Text = IN.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[i, 4].Text = IN.ZipCode;
                        // The contract date lands in column 5; a missing or bad date leaves that
                        // cell as it was.
                        if (!(IN.ContractDate == null) && Information.IsDate(IN.ContractDate))
                        {
                            sprSchITR2FA4_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(IN.ContractDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FA4_Sheet1.Cells[i, 6].Value = IN.CashValOrSurrenderVal;
                        sprSchITR2FA4_Sheet1.Cells[i, 7].Value = IN.TotGrossAmtPaidCredited;

                        i = checked(i + 1);
                    }
                }

                if (!(ITR7.ScheduleFA.DetailsFinancialInterest == null))
                {
                    i = 0;
                    // Financial interest rows are written out of column order, as the next lines
                    // show.
                    foreach (var FI in ITR7.ScheduleFA.DetailsFinancialInterest)
                    {
                        if (ITR7.ScheduleFA.DetailsFinancialInterest.Count >= sprITR2SchFAB_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAB_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAB_Sheet1.Cells[i, 0].Text = FI.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[i, 1].Text = FI.CountryCode;
                        // The zip code goes to the last column, 13, not next to the country
                        // columns.
                        sprITR2SchFAB_Sheet1.Cells[i, 13].Text = FI.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[i, 2].Text = FI.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 3].Text = FI.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 4].Text = FI.AddressOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 5].Value = FI.NatureOfInt;
                        // The date held goes to column 6 under the same null and IsDate guard.
                        if (!(FI.DateHeld == null) && Information.IsDate(FI.DateHeld))
                        {
                            sprITR2SchFAB_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(FI.DateHeld), "dd/MM/yyyy");
                        }
                        sprITR2SchFAB_Sheet1.Cells[i, 7].Value = FI.TotalInvestment;
                        sprITR2SchFAB_Sheet1.Cells[i, 8].Value = FI.IncFromInt;
                        sprITR2SchFAB_Sheet1.Cells[i, 9].Text = FI.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[i, 10].Value = FI.IncTaxAmt;
                        sprITR2SchFAB_Sheet1.Cells[i, 11].Value = FI.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[i, 12].Value = FI.IncTaxSchNo;

                        i = checked(i + 1);
                    }
                }
                // Immovable property rows fill sheet FAC, columns 0 to 11.
                if (!(ITR7.ScheduleFA.DetailsImmovableProperty == null))
                {
                    i = 0;
                    foreach (var IM in ITR7.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (ITR7.ScheduleFA.DetailsImmovableProperty.Count >= sprITR2SchFAC_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAC_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAC_Sheet1.Cells[i, 0].Text = IM.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[i, 1].Text = IM.CountryCode;
                        // As in the financial interest sheet, the zip code is placed in the last
                        // column, here 11.
                        sprITR2SchFAC_Sheet1.Cells[i, 11].Text = IM.ZipCode;
                        // The property address is written only when present, so a null address
                        // leaves the cell unchanged instead of setting it to null.
                        if (!(IM.AddressOfProperty == null))
                        {
                            sprITR2SchFAC_Sheet1.Cells[i, 2].Text = IM.AddressOfProperty;
                        }

                        sprITR2SchFAC_Sheet1.Cells[i, 3].Value = IM.Ownership;
                        if (!(IM.DateOfAcq == null) && Information.IsDate(IM.DateOfAcq))
                        {
                            sprITR2SchFAC_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(IM.DateOfAcq), "dd/MM/yyyy");
                        }
                        sprITR2SchFAC_Sheet1.Cells[i, 5].Value = IM.TotalInvestment;
                        sprITR2SchFAC_Sheet1.Cells[i, 6].Value = IM.IncDrvProperty;
                        sprITR2SchFAC_Sheet1.Cells[i, 7].Value = IM.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[i, 8].Value = IM.IncTaxAmt;
                        sprITR2SchFAC_Sheet1.Cells[i, 9].Value = IM.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[i, 10].Value = IM.IncTaxSchNo;

                        i = checked(i + 1);
                    }
                }
                // Other assets use the same column layout as the property sheet, with the nature
                // of the asset in column 2.
                if (!(ITR7.ScheduleFA.DetailsOthAssets == null))
                {
                    i = 0;
                    foreach (var OA in ITR7.ScheduleFA.DetailsOthAssets)
                    {
                        if (ITR7.ScheduleFA.DetailsOthAssets.Count >= sprITR2SchFAD_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAD_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAD_Sheet1.Cells[i, 0].Text = OA.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[i, 1].Text = OA.CountryCode;
                        // Zip code again goes to column 11, after the income columns.
                        sprITR2SchFAD_Sheet1.Cells[i, 11].Text = OA.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[i, 2].Text = OA.NatureOfAsset;

                        sprITR2SchFAD_Sheet1.Cells[i, 3].Value = OA.Ownership;
                        if (!(OA.DateOfAcq == null) && Information.IsDate(OA.DateOfAcq))
                        {
                            sprITR2SchFAD_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(OA.DateOfAcq), "dd/MM/yyyy");
                        }
                        sprITR2SchFAD_Sheet1.Cells[i, 5].Value = OA.TotalInvestment;
                        sprITR2SchFAD_Sheet1.Cells[i, 6].Value = OA.IncDrvAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 7].Value = OA.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[i, 8].Value = OA.IncTaxAmt;
                        sprITR2SchFAD_Sheet1.Cells[i, 9].Value = OA.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[i, 10].Value = OA.IncTaxSchNo;

                        i = checked(i + 1);
                    }
                }

                if (!(ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth == null))
                {
                    i = 0;
                    // Accounts with signing authority start their row with the institution fields
                    // in columns 0 to 9; country name, country code and zip code follow in columns
                    // 10 to 12.
                    foreach (var AC in ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Count >= sprITR2SchFAE_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAE_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAE_Sheet1.Cells[i, 10].Text = AC.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[i, 11].Text = AC.CountryCode;
                        sprITR2SchFAE_Sheet1.Cells[i, 12].Text = AC.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[i, 0].Text = AC.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 1].Text = AC.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 2].Text = AC.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[i, 3].Text = AC.InstitutionAccountNumber;
                        sprITR2SchFAE_Sheet1.Cells[i, 4].Value = AC.PeakBalanceOrInvestment;
                        // Here the flag is matched against Y, not YES, with the same
                        // case-sensitive compare; any other value, including null, shows No.
                        sprITR2SchFAE_Sheet1.Cells[i, 5].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(AC.IncAccuredTaxFlag, "Y", false) == 0, "Yes", "No"));
                        sprITR2SchFAE_Sheet1.Cells[i, 6].Value = AC.IncAccuredInAcc;
                        sprITR2SchFAE_Sheet1.Cells[i, 7].Value = AC.IncOfferedAmt;
                        sprITR2SchFAE_Sheet1.Cells[i, 8].Value = AC.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[i, 9].Text = AC.IncOfferedSchNo;

                        i = checked(i + 1);
                    }
                }

                if (!(ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee == null))
                {
                    i = 0;
                    // This TR is a new loop variable scoped to this loop, separate from the TR
                    // used for the ScheduleTR rows above.
                    foreach (var TR in ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Count >= sprITR2SchFAF_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAF_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAF_Sheet1.Cells[i, 0].Text = TR.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[i, 1].Text = TR.CountryCode;
                        // The trust sheet has 17 columns, 0 to 16, with the zip code placed in the
                        // last one.
                        sprITR2SchFAF_Sheet1.Cells[i, 16].Text = TR.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[i, 2].Text = TR.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 3].Text = TR.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 4].Text = TR.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 5].Text = TR.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 6].Text = TR.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 7].Text = TR.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 8].Text = TR.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 9].Text = TR.AddressOfBeneficiaries;

                        // The date held goes to column 10 only when it is present and parses.
                        if (!(TR.DateHeld == null) && Information.IsDate(TR.DateHeld))
                        {
                            sprITR2SchFAF_Sheet1.Cells[i, 10].Text = Strings.Format(Conversions.ToDate(TR.DateHeld), "dd/MM/yyyy");
                        }

                        // Same Y to Yes mapping as the signing authority sheet; every other value
                        // becomes No.
                        sprITR2SchFAF_Sheet1.Cells[i, 11].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(TR.IncDrvTaxFlag, "Y", false) == 0, "Yes", "No"));
                        sprITR2SchFAF_Sheet1.Cells[i, 12].Value = TR.IncDrvFromTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 13].Value = TR.IncOfferedAmt;
                        sprITR2SchFAF_Sheet1.Cells[i, 14].Value = TR.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[i, 15].Text = TR.IncOfferedSchNo;
                        i = checked(i + 1);
                    }
                }
                if (!(ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia == null))
                {
                    i = 0;
                    // Income from other sources outside India fills sheet FAG, the last list
                    // handled here.
                    foreach (var OS in ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Count >= sprITR2SchFAG_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAG_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAG_Sheet1.Cells[i, 0].Text = OS.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[i, 1].Text = OS.CountryCode;
                        // Zip code goes to column 10, the last column of this sheet.
                        sprITR2SchFAG_Sheet1.Cells[i, 10].Text = OS.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[i, 2].Text = OS.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 3].Text = OS.AddressOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 4].Value = OS.IncDerived;
                        sprITR2SchFAG_Sheet1.Cells[i, 5].Value = OS.NatureOfInc;
                        sprITR2SchFAG_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(OS.IncDrvTaxFlag, "Y", false) == 0, "Yes", "No"));
                        // Unlike the other amounts, the offered amount is written as text produced
                        // by Conversions.ToString, not as a cell Value.
                        sprITR2SchFAG_Sheet1.Cells[i, 7].Text = Conversions.ToString(OS.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[i, 8].Value = OS.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[i, 9].Text = OS.IncOfferedSchNo;
                        i = checked(i + 1);
                    }
                }

            }

        }
    }
}
