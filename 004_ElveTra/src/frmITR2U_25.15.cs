/*
 * Copies the foreign-asset schedule from a deserialized return object into ten spreadsheet grids
 * on this form, one grid for each list in the schedule. One method walks the lists in a fixed
 * order and writes one item per grid row, starting at row 0. It adds rows when it reaches the last
 * row of a grid. Strings go into cell Text, most amounts pass through Val into numeric cell
 * Values, and flags and scheme codes are stored as raw Values. Date strings are rewritten as day,
 * month, four-digit year. The grids are the only state touched, and apart from their row counts
 * they are only written, never read.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using ScheduleFAJson = BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson;
using BriteRex.API21;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        /// <summary>
        /// Reads ScheduleFA from objJSon.ITR.ITR2 and fills the grids. objJSon, ITR and ITR2 are
        /// dereferenced before any null test, so the caller must pass them non-null. A null
        /// ScheduleFA or a null section list is simply skipped. Cells in rows the loops never
        /// reach, and date cells whose input is missing or unparseable, keep whatever they already
        /// held. Whether the grids are cleared beforehand is up to the caller.
        /// </summary>
        private void ImportScheduleFA(ref ITR2U_25MainJson objJSon)
        {
            // The checked block makes integer overflow throw OverflowException instead of
            // wrapping. It covers the short row counter and each RowCount increment, so a huge
            // section ends the import with an exception rather than writing to a negative row.
            checked
            {
                // Import SCHEDULE-FA
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA))
                {
                    // One counter serves all ten sections and is reset to 0 before each one,
                    // because each section fills its own grid from the top. Being a short inside
                    // the checked block, incrementing it past 32767 throws, which limits how many
                    // items a single section can load.
                    short lngRowIndex = 0;

                    // 1. Details of Foreign Bank
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsForiegnBank))
                    {
                        // Items are written in list order, so grid row i holds list item i. No
                        // item is filtered or skipped, so an item whose fields are all null still
                        // takes up a row.
                        foreach (ScheduleFAJson.DetailsForiegnBankJson objJson in objJSon.ITR.ITR2.ScheduleFA.DetailsForiegnBank)
                        {
                            // Every section uses this growth rule: a row is added when the counter
                            // reaches the grid's last row. With RowCount 3, items 0 and 1 fit. At
                            // item 2 the test 2 >= 2 raises RowCount to 4, leaving one blank row
                            // below the data. With RowCount 0, the test 0 >= -1 grows the grid to
                            // 1 before the first write, and no blank row remains after the last
                            // item.
                            if (lngRowIndex >= sprSchITR2FAA_Sheet1.RowCount - 1)
                                sprSchITR2FAA_Sheet1.RowCount += 1;

                            // Columns 0 to 5 take the strings unchanged into cell Text, with no
                            // trimming, length check or validation of the country code or zip
                            // code.
                            sprSchITR2FAA_Sheet1.Cells[lngRowIndex, 0].Text = objJson.CountryName;
                            sprSchITR2FAA_Sheet1.Cells[lngRowIndex, 1].Text = objJson.CountryCodeExcludingIndia;
                            sprSchITR2FAA_Sheet1.Cells[lngRowIndex, 2].Text = objJson.Bankname;
                            sprSchITR2FAA_Sheet1.Cells[lngRowIndex, 3].Text = objJson.AddressOfBank;
                            sprSchITR2FAA_Sheet1.Cells[lngRowIndex, 4].Text = objJson.ZipCode;
                            sprSchITR2FAA_Sheet1.Cells[lngRowIndex, 5].Text = objJson.ForeignAccountNumber;
                            // OwnerStatus is assigned as a raw Value, not as Text. How it appears
                            // therefore depends on the cell type configured for column 6 in the
                            // grid.
                            sprSchITR2FAA_Sheet1.Cells[lngRowIndex, 6].Value = objJson.OwnerStatus;
                            // The outer test skips a missing date, and the inner test skips a
                            // string that cannot be parsed as a date. This means ToDate below only
                            // ever sees convertible input, and column 7 is left as it was in both
                            // skipped cases.
                            if (!Information.IsNothing(objJson.AccOpenDate))
                            {
                                if (Information.IsDate(objJson.AccOpenDate))
                                {
                                    // ToDate parses using the current culture, so an ambiguous
                                    // day/month string is read according to that culture. The
                                    // format then puts the day first and the year last as four
                                    // digits. In a .NET custom format the slash stands for the
                                    // culture's date separator, so the character shown can vary by
                                    // culture.
                                    sprSchITR2FAA_Sheet1.Cells[lngRowIndex, 7].Text = Conversions.ToDate(objJson.AccOpenDate).ToString("dd/MM/yyyy");
                                }
                            }
                            // Val turns the amount into a Double stored as the cell Value, so the
                            // grid can format it numerically. For text input, Val reads only the
                            // leading number and ignores the rest: "12.5 USD" gives 12.5, and text
                            // with no leading digits gives 0.
                            sprSchITR2FAA_Sheet1.Cells[lngRowIndex, 8].Value = Conversion.Val(objJson.PeakBalanceDuringYear);
                            sprSchITR2FAA_Sheet1.Cells[lngRowIndex, 9].Value = Conversion.Val(objJson.ClosingBalance);
                            sprSchITR2FAA_Sheet1.Cells[lngRowIndex, 10].Value = Conversion.Val(objJson.IntrstAccured);
                            // The counter advances only after every cell of the item is written.
                            // The growth check for the next item therefore tests the row about to
                            // be filled.
                            ++lngRowIndex;
                        }
                    }

                    // 2. Details of Foreign Custodial Account
                    lngRowIndex = 0;
                    // The custodial-account section repeats the bank layout on its own grid. It
                    // adds a twelfth column, 11, where NatureOfAmount is stored as a raw Value.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCustodialAcc))
                    {
                        foreach (ScheduleFAJson.DtlsForeignCustodialAccJson objJson in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCustodialAcc)
                        {
                            if (lngRowIndex >= sprSchITR2FA2_Sheet1.RowCount - 1)
                                sprSchITR2FA2_Sheet1.RowCount += 1;

                            sprSchITR2FA2_Sheet1.Cells[lngRowIndex, 0].Text = objJson.CountryName;
                            sprSchITR2FA2_Sheet1.Cells[lngRowIndex, 1].Text = objJson.CountryCodeExcludingIndia;
                            sprSchITR2FA2_Sheet1.Cells[lngRowIndex, 2].Text = objJson.FinancialInstName;
                            sprSchITR2FA2_Sheet1.Cells[lngRowIndex, 3].Text = objJson.FinancialInstAddress;
                            sprSchITR2FA2_Sheet1.Cells[lngRowIndex, 4].Text = objJson.ZipCode;
                            sprSchITR2FA2_Sheet1.Cells[lngRowIndex, 5].Text = objJson.AccountNumber;
                            // Status is assigned as a raw Value, like OwnerStatus in the first
                            // section, so column 6 shows it according to its cell type.
                            sprSchITR2FA2_Sheet1.Cells[lngRowIndex, 6].Value = objJson.Status;
                            if (!Information.IsNothing(objJson.AccOpenDate))
                            {
                                if (Information.IsDate(objJson.AccOpenDate))
                                {
                                    // Uses the same two-step date check and day-first reformatting
                                    // as the bank section, again into column 7.
                                    sprSchITR2FA2_Sheet1.Cells[lngRowIndex, 7].Text = Conversions.ToDate(objJson.AccOpenDate).ToString("dd/MM/yyyy");
                                }
                            }
                            sprSchITR2FA2_Sheet1.Cells[lngRowIndex, 8].Value = Conversion.Val(objJson.PeakBalanceDuringPeriod);
                            sprSchITR2FA2_Sheet1.Cells[lngRowIndex, 9].Value = Conversion.Val(objJson.ClosingBalance);
                            // Columns 8 to 10 all go through Val, so empty or non-numeric text
                            // lands as 0 rather than as a blank cell.
                            sprSchITR2FA2_Sheet1.Cells[lngRowIndex, 10].Value = Conversion.Val(objJson.GrossAmtPaidCredited);
                            sprSchITR2FA2_Sheet1.Cells[lngRowIndex, 11].Value = objJson.NatureOfAmount;
                            ++lngRowIndex;
                        }
                    }

                    // 3. Details of Foreign Equity Debt Interest
                    lngRowIndex = 0;
                    // In the equity-and-debt section column 5 holds NatureOfEntity and there is no
                    // owner-status column. The acquisition date therefore sits in column 6, one
                    // column earlier than in the first two sections.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DtlsForeignEquityDebtInterest))
                    {
                        foreach (ScheduleFAJson.DtlsForeignEquityDebtInterestJson objJson in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignEquityDebtInterest)
                        {
                            if (lngRowIndex >= sprSchITR2FA3_Sheet1.RowCount - 1)
                                sprSchITR2FA3_Sheet1.RowCount += 1;

                            sprSchITR2FA3_Sheet1.Cells[lngRowIndex, 0].Text = objJson.CountryName;
                            sprSchITR2FA3_Sheet1.Cells[lngRowIndex, 1].Text = objJson.CountryCodeExcludingIndia;
                            sprSchITR2FA3_Sheet1.Cells[lngRowIndex, 2].Text = objJson.NameOfEntity;
                            sprSchITR2FA3_Sheet1.Cells[lngRowIndex, 3].Text = objJson.AddressOfEntity;
                            sprSchITR2FA3_Sheet1.Cells[lngRowIndex, 4].Text = objJson.ZipCode;
                            sprSchITR2FA3_Sheet1.Cells[lngRowIndex, 5].Text = objJson.NatureOfEntity;
                            if (!Information.IsNothing(objJson.InterestAcquiringDate))
                            {
                                if (Information.IsDate(objJson.InterestAcquiringDate))
                                {
                                    sprSchITR2FA3_Sheet1.Cells[lngRowIndex, 6].Text = Conversions.ToDate(objJson.InterestAcquiringDate).ToString("dd/MM/yyyy");
                                }
                            }
                            // InitialValOfInvstmnt goes through Conversions.ToString into Text,
                            // unlike the Val-converted amounts in columns 8 to 10. This cell ends
                            // up holding a string rather than a numeric Value.
                            sprSchITR2FA3_Sheet1.Cells[lngRowIndex, 7].Text = Conversions.ToString(objJson.InitialValOfInvstmnt);
                            sprSchITR2FA3_Sheet1.Cells[lngRowIndex, 8].Value = Conversion.Val(objJson.PeakBalanceDuringPeriod);
                            sprSchITR2FA3_Sheet1.Cells[lngRowIndex, 9].Value = Conversion.Val(objJson.ClosingBalance);
                            sprSchITR2FA3_Sheet1.Cells[lngRowIndex, 10].Value = Conversion.Val(objJson.TotGrossAmtPaidCredited);
                            // TotGrossProceeds is stored as a raw Value without Val. The cell
                            // receives whatever type the deserialized property has, and
                            // non-numeric text is not turned into 0 here.
                            sprSchITR2FA3_Sheet1.Cells[lngRowIndex, 11].Value = objJson.TotGrossProceeds;
                            ++lngRowIndex;
                        }
                    }

                    // 4. Details of Foreign Cash Value Insurance
                    lngRowIndex = 0;
                    // The insurance section has eight columns, 0 to 7. It has no account number or
                    // status, and the contract date sits in column 5.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCashValueInsurance))
                    {
                        foreach (ScheduleFAJson.DtlsForeignCashValueInsuranceJson objJson in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCashValueInsurance)
                        {
                            if (lngRowIndex >= sprSchITR2FA4_Sheet1.RowCount - 1)
                                sprSchITR2FA4_Sheet1.RowCount += 1;

                            sprSchITR2FA4_Sheet1.Cells[lngRowIndex, 0].Text = objJson.CountryName;
                            sprSchITR2FA4_Sheet1.Cells[lngRowIndex, 1].Text = objJson.CountryCodeExcludingIndia;
                            sprSchITR2FA4_Sheet1.Cells[lngRowIndex, 2].Text = objJson.FinancialInstName;
                            sprSchITR2FA4_Sheet1.Cells[lngRowIndex, 3].Text = objJson.FinancialInstAddress;
                            sprSchITR2FA4_Sheet1.Cells[lngRowIndex, 4].Text = objJson.ZipCode;
                            if (!Information.IsNothing(objJson.ContractDate))
                            {
                                if (Information.IsDate(objJson.ContractDate))
                                {
                                    sprSchITR2FA4_Sheet1.Cells[lngRowIndex, 5].Text = Conversions.ToDate(objJson.ContractDate).ToString("dd/MM/yyyy");
                                }
                            }
                            // Both amounts in this section use Conversions.ToString into Text.
                            // Neither cell gets a numeric Value, so any numeric formatting set on
                            // these columns depends on how the grid treats text.
                            sprSchITR2FA4_Sheet1.Cells[lngRowIndex, 6].Text = Conversions.ToString(objJson.CashValOrSurrenderVal);
                            sprSchITR2FA4_Sheet1.Cells[lngRowIndex, 7].Text = Conversions.ToString(objJson.TotGrossAmtPaidCredited);
                            ++lngRowIndex;
                        }
                    }

                    // 5. Details of Financial Interest
                    lngRowIndex = 0;
                    // The financial-interest section stores ZipCode in its last column, 13,
                    // instead of after the address. It is written before columns 2 to 12, but the
                    // order of these assignments does not change the result because each one
                    // targets its own cell.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsFinancialInterest))
                    {
                        foreach (ScheduleFAJson.DetailsFinancialInterestJson objJson in objJSon.ITR.ITR2.ScheduleFA.DetailsFinancialInterest)
                        {
                            if (lngRowIndex >= sprITR2SchFAB_Sheet1.RowCount - 1)
                                sprITR2SchFAB_Sheet1.RowCount += 1;

                            sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 0].Text = objJson.CountryName;
                            sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 1].Text = objJson.CountryCodeExcludingIndia;
                            sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 13].Text = objJson.ZipCode;
                            sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 2].Text = objJson.NatureOfEntity;
                            sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 3].Text = objJson.NameOfEntity;
                            sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 4].Text = objJson.AddressOfEntity;
                            // NatureOfInt is stored as a raw Value, so column 5 shows it according
                            // to its cell type, as with the status columns above.
                            sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 5].Value = objJson.NatureOfInt;
                            if (!Information.IsNothing(objJson.DateHeld))
                            {
                                if (Information.IsDate(objJson.DateHeld))
                                {
                                    sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 6].Text = Conversions.ToDate(objJson.DateHeld).ToString("dd/MM/yyyy");
                                }
                            }
                            // Columns 7, 8 and 10 are amounts converted by Val. Column 9, between
                            // them, keeps NatureOfInc as plain text.
                            sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 7].Value = Conversion.Val(objJson.TotalInvestment);
                            sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 8].Value = Conversion.Val(objJson.IncFromInt);
                            sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 9].Text = objJson.NatureOfInc;
                            sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 10].Value = Conversion.Val(objJson.IncTaxAmt);
                            // IncTaxSch is stored as a raw Value, while the matching schedule
                            // number in column 12 is written as Text. A grid that pairs a scheme
                            // code with its item number needs both cells filled.
                            sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 11].Value = objJson.IncTaxSch;
                            sprITR2SchFAB_Sheet1.Cells[lngRowIndex, 12].Text = objJson.IncTaxSchNo;
                            ++lngRowIndex;
                        }
                    }

                    // 6. Details of Immovable Property
                    lngRowIndex = 0;
                    // The immovable-property section has no entity name or zip column near the
                    // front: the address is in column 2 and ZipCode is last in column 11, written
                    // after the tax fields.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsImmovableProperty))
                    {
                        foreach (ScheduleFAJson.DetailsImmovablePropertyJson objJson in objJSon.ITR.ITR2.ScheduleFA.DetailsImmovableProperty)
                        {
                            if (lngRowIndex >= sprITR2SchFAC_Sheet1.RowCount - 1)
                                sprITR2SchFAC_Sheet1.RowCount += 1;

                            sprITR2SchFAC_Sheet1.Cells[lngRowIndex, 0].Text = objJson.CountryName;
                            sprITR2SchFAC_Sheet1.Cells[lngRowIndex, 1].Text = objJson.CountryCodeExcludingIndia;
                            sprITR2SchFAC_Sheet1.Cells[lngRowIndex, 2].Text = objJson.AddressOfProperty;
                            // Ownership is assigned as a raw Value. The same treatment is applied
                            // in the other-assets section, where column 3 plays the same role.
                            sprITR2SchFAC_Sheet1.Cells[lngRowIndex, 3].Value = objJson.Ownership;
                            if (!Information.IsNothing(objJson.DateOfAcq))
                            {
                                if (Information.IsDate(objJson.DateOfAcq))
                                {
                                    sprITR2SchFAC_Sheet1.Cells[lngRowIndex, 4].Text = Conversions.ToDate(objJson.DateOfAcq).ToString("dd/MM/yyyy");
                                }
                            }
                            sprITR2SchFAC_Sheet1.Cells[lngRowIndex, 5].Value = Conversion.Val(objJson.TotalInvestment);
                            sprITR2SchFAC_Sheet1.Cells[lngRowIndex, 6].Value = Conversion.Val(objJson.IncDrvProperty);
                            sprITR2SchFAC_Sheet1.Cells[lngRowIndex, 7].Text = objJson.NatureOfInc;
                            sprITR2SchFAC_Sheet1.Cells[lngRowIndex, 8].Value = Conversion.Val(objJson.IncTaxAmt);
                            sprITR2SchFAC_Sheet1.Cells[lngRowIndex, 9].Value = objJson.IncTaxSch;
                            sprITR2SchFAC_Sheet1.Cells[lngRowIndex, 10].Text = objJson.IncTaxSchNo;
                            sprITR2SchFAC_Sheet1.Cells[lngRowIndex, 11].Text = objJson.ZipCode;
                            ++lngRowIndex;
                        }
                    }

                    // 7. Details of Other Assets
                    lngRowIndex = 0;
                    // The other-assets section reuses the property layout column for column from 3
                    // to 10, with IncDrvAsset in place of IncDrvProperty. NatureOfAsset fills
                    // column 2, and ZipCode is written early but still lands in the last column,
                    // 11.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOthAssets))
                    {
                        foreach (ScheduleFAJson.DetailsOthAssetsJson objJson in objJSon.ITR.ITR2.ScheduleFA.DetailsOthAssets)
                        {
                            if (lngRowIndex >= sprITR2SchFAD_Sheet1.RowCount - 1)
                                sprITR2SchFAD_Sheet1.RowCount += 1;

                            sprITR2SchFAD_Sheet1.Cells[lngRowIndex, 0].Text = objJson.CountryName;
                            sprITR2SchFAD_Sheet1.Cells[lngRowIndex, 1].Text = objJson.CountryCodeExcludingIndia;
                            sprITR2SchFAD_Sheet1.Cells[lngRowIndex, 11].Text = objJson.ZipCode;
                            sprITR2SchFAD_Sheet1.Cells[lngRowIndex, 2].Text = objJson.NatureOfAsset;
                            sprITR2SchFAD_Sheet1.Cells[lngRowIndex, 3].Value = objJson.Ownership;
                            if (!Information.IsNothing(objJson.DateOfAcq))
                            {
                                if (Information.IsDate(objJson.DateOfAcq))
                                {
                                    sprITR2SchFAD_Sheet1.Cells[lngRowIndex, 4].Text = Conversions.ToDate(objJson.DateOfAcq).ToString("dd/MM/yyyy");
                                }
                            }
                            sprITR2SchFAD_Sheet1.Cells[lngRowIndex, 5].Value = Conversion.Val(objJson.TotalInvestment);
                            sprITR2SchFAD_Sheet1.Cells[lngRowIndex, 6].Value = Conversion.Val(objJson.IncDrvAsset);
                            sprITR2SchFAD_Sheet1.Cells[lngRowIndex, 7].Text = objJson.NatureOfInc;
                            sprITR2SchFAD_Sheet1.Cells[lngRowIndex, 8].Value = Conversion.Val(objJson.IncTaxAmt);
                            sprITR2SchFAD_Sheet1.Cells[lngRowIndex, 9].Value = objJson.IncTaxSch;
                            sprITR2SchFAD_Sheet1.Cells[lngRowIndex, 10].Text = objJson.IncTaxSchNo;
                            ++lngRowIndex;
                        }
                    }

                    // 8. Details of Accounts Holding Signing Authority
                    lngRowIndex = 0;
                    // The signing-authority section reverses the usual order. Institution name and
                    // address take columns 0 and 1, while country name, country code and ZipCode
                    // move to columns 10, 11 and 12.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
                    {
                        foreach (ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson objJson in objJSon.ITR.ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                        {
                            if (lngRowIndex >= sprITR2SchFAE_Sheet1.RowCount - 1)
                                sprITR2SchFAE_Sheet1.RowCount += 1;

                            sprITR2SchFAE_Sheet1.Cells[lngRowIndex, 0].Text = objJson.NameOfInstitution;
                            sprITR2SchFAE_Sheet1.Cells[lngRowIndex, 1].Text = objJson.AddressOfInstitution;
                            sprITR2SchFAE_Sheet1.Cells[lngRowIndex, 10].Text = objJson.CountryName;
                            sprITR2SchFAE_Sheet1.Cells[lngRowIndex, 11].Text = objJson.CountryCodeExcludingIndia;
                            sprITR2SchFAE_Sheet1.Cells[lngRowIndex, 12].Text = objJson.ZipCode;
                            sprITR2SchFAE_Sheet1.Cells[lngRowIndex, 2].Text = objJson.NameMentionedInAccnt;
                            sprITR2SchFAE_Sheet1.Cells[lngRowIndex, 3].Text = objJson.InstitutionAccountNumber;
                            // PeakBalanceOrInvestment is this section's only amount converted with
                            // Val. The income amounts in columns 6 and 7 become strings through
                            // Conversions.ToString.
                            sprITR2SchFAE_Sheet1.Cells[lngRowIndex, 4].Value = Conversion.Val(objJson.PeakBalanceOrInvestment);
                            // IncAccuredTaxFlag is stored as a raw Value. Columns 6 to 9 carry the
                            // related income and scheme fields, and are filled whatever value the
                            // flag has.
                            sprITR2SchFAE_Sheet1.Cells[lngRowIndex, 5].Value = objJson.IncAccuredTaxFlag;
                            sprITR2SchFAE_Sheet1.Cells[lngRowIndex, 6].Text = Conversions.ToString(objJson.IncAccuredInAcc);
                            sprITR2SchFAE_Sheet1.Cells[lngRowIndex, 7].Text = Conversions.ToString(objJson.IncOfferedAmt);
                            sprITR2SchFAE_Sheet1.Cells[lngRowIndex, 8].Value = objJson.IncOfferedSch;
                            sprITR2SchFAE_Sheet1.Cells[lngRowIndex, 9].Text = objJson.IncOfferedSchNo;
                            ++lngRowIndex;
                        }
                    }

                    // 9. Details of Trust Outside India Trustee
                    lngRowIndex = 0;
                    // The trust section is the widest grid, reaching column 16 for ZipCode.
                    // Columns 2 to 9 hold name and address pairs for the trust, the other
                    // trustees, the settlor and the beneficiaries, in that order.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
                    {
                        foreach (ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson objJson in objJSon.ITR.ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                        {
                            if (lngRowIndex >= sprITR2SchFAF_Sheet1.RowCount - 1)
                                sprITR2SchFAF_Sheet1.RowCount += 1;

                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 0].Text = objJson.CountryName;
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 1].Text = objJson.CountryCodeExcludingIndia;
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 16].Text = objJson.ZipCode;
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 2].Text = objJson.NameOfTrust;
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 3].Text = objJson.AddressOfTrust;
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 4].Text = objJson.NameOfOtherTrustees;
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 5].Text = objJson.AddressOfOtherTrustees;
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 6].Text = objJson.NameOfSettlor;
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 7].Text = objJson.AddressOfSettlor;
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 8].Text = objJson.NameOfBeneficiaries;
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 9].Text = objJson.AddressOfBeneficiaries;
                            if (!Information.IsNothing(objJson.DateHeld))
                            {
                                if (Information.IsDate(objJson.DateHeld))
                                {
                                    // The date the interest was held goes to column 10 after the
                                    // same null and IsDate checks, so an unparseable value leaves
                                    // that cell unchanged.
                                    sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 10].Text = Conversions.ToDate(objJson.DateHeld).ToString("dd/MM/yyyy");
                                }
                            }
                            // The flag in column 11 is a raw Value, while both amounts in columns
                            // 12 and 13 are written as Text through Conversions.ToString. This
                            // section has no Val-converted numeric cells.
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 11].Value = objJson.IncDrvTaxFlag;
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 12].Text = Conversions.ToString(objJson.IncDrvFromTrust);
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 13].Text = Conversions.ToString(objJson.IncOfferedAmt);
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 14].Value = objJson.IncOfferedSch;
                            sprITR2SchFAF_Sheet1.Cells[lngRowIndex, 15].Text = objJson.IncOfferedSchNo;
                            ++lngRowIndex;
                        }
                    }

                    // 10. Details of Other Sources Income Outside India
                    lngRowIndex = 0;
                    // The other-sources section is the last and has eleven columns, with ZipCode
                    // in column 10. The income amounts in columns 4 and 7 are text and the tax
                    // flag in column 6 is a raw Value.
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
                    {
                        foreach (ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson objJson in objJSon.ITR.ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                        {
                            if (lngRowIndex >= sprITR2SchFAG_Sheet1.RowCount - 1)
                                sprITR2SchFAG_Sheet1.RowCount += 1;

                            sprITR2SchFAG_Sheet1.Cells[lngRowIndex, 0].Text = objJson.CountryName;
                            sprITR2SchFAG_Sheet1.Cells[lngRowIndex, 1].Text = objJson.CountryCodeExcludingIndia;
                            sprITR2SchFAG_Sheet1.Cells[lngRowIndex, 10].Text = objJson.ZipCode;
                            sprITR2SchFAG_Sheet1.Cells[lngRowIndex, 2].Text = objJson.NameOfPerson;
                            sprITR2SchFAG_Sheet1.Cells[lngRowIndex, 3].Text = objJson.AddressOfPerson;
                            sprITR2SchFAG_Sheet1.Cells[lngRowIndex, 4].Text = Conversions.ToString(objJson.IncDerived);
                            sprITR2SchFAG_Sheet1.Cells[lngRowIndex, 5].Text = objJson.NatureOfInc;
                            sprITR2SchFAG_Sheet1.Cells[lngRowIndex, 6].Value = objJson.IncDrvTaxFlag;
                            sprITR2SchFAG_Sheet1.Cells[lngRowIndex, 7].Text = Conversions.ToString(objJson.IncOfferedAmt);
                            // The scheme code is stored as a raw Value and the schedule number in
                            // column 9 as Text, matching the offered-income fields of the
                            // signing-authority and trust sections.
                            sprITR2SchFAG_Sheet1.Cells[lngRowIndex, 8].Value = objJson.IncOfferedSch;
                            sprITR2SchFAG_Sheet1.Cells[lngRowIndex, 9].Text = objJson.IncOfferedSchNo;
                            ++lngRowIndex;
                        }
                    }
                }
            }
        }
    }
}
