/*
 * Copies the foreign-asset data of a parsed ITR-2 JSON object into the form's FarPoint Spread
 * sheets, so that an imported return shows up in the grids. ImportScheduleFA walks the ScheduleFA
 * node one sub-list at a time and maps each sub-list to its own sheet. Each item in a sub-list
 * fills one row, written from row 0 downward. Every block reuses one row counter and grows its
 * sheet on demand. Microsoft.VisualBasic helpers do the null checks, date parsing and numeric
 * parsing on the way in.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra;

public partial class frmITR2_25 : Form
{
    /// <summary>
    /// Only reads objJSon; the object is not reassigned or changed, so passing it by ref has no
    /// effect on the caller here. The ten blocks are independent: each checks its own list for
    /// null, resets the row counter to 0 and writes to its own sheet. The order of the blocks
    /// therefore does not change the result. Rows below the last imported item, and any cell a
    /// block does not write, keep whatever the sheet already held.
    /// </summary>
    private void ImportScheduleFA(ref ITR2_25MainJson objJSon)
    {
        // A single row index is shared by all ten blocks and reset to 0 before each one. It is a
        // short, and every increment is checked, so a sub-list longer than 32767 items throws
        // OverflowException.
        short num;
        // If the whole ScheduleFA node is missing, the method returns without touching any sheet.
        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA))
        {
            num = 0;
            // A null sub-list skips its block entirely, while an empty list runs zero iterations.
            // Both leave the sheet unchanged.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsForiegnBank))
            {
                foreach (ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson item in objJSon.ITR.ITR2.ScheduleFA.DetailsForiegnBank)
                {
                    // Grows the sheet one row at a time before writing. Once row num reaches the
                    // last existing row, a row is added, so a sheet that started with at least one
                    // row always keeps one empty row below the data. Example with 3 rows: items 0
                    // and 1 fit, item 2 sees 2 >= 2, so RowCount becomes 4 and row 3 stays blank.
                    // An empty sheet also works: 0 >= -1 adds row 0 first.
                    if (num >= checked(sprSchITR2FAA_Sheet1.RowCount - 1))
                    {
                        sprSchITR2FAA_Sheet1.RowCount++;
                    }

                    // Text cells get the string property as is, with no trimming or validation.
                    sprSchITR2FAA_Sheet1.Cells[num, 0].Text = item.CountryName;
                    sprSchITR2FAA_Sheet1.Cells[num, 1].Text = item.CountryCodeExcludingIndia;
                    sprSchITR2FAA_Sheet1.Cells[num, 2].Text = item.Bankname;
                    sprSchITR2FAA_Sheet1.Cells[num, 3].Text = item.AddressOfBank;
                    sprSchITR2FAA_Sheet1.Cells[num, 4].Text = item.ZipCode;
                    sprSchITR2FAA_Sheet1.Cells[num, 5].Text = item.ForeignAccountNumber;
                    // Assigned through Value rather than Text, so the property's own object is
                    // stored in the cell without any conversion to a string.
                    sprSchITR2FAA_Sheet1.Cells[num, 6].Value = item.OwnerStatus;
                    // Only a non-null value that IsDate accepts is written. Otherwise the date
                    // cell is not assigned at all and keeps its earlier content.
                    if (!Information.IsNothing(item.AccOpenDate) && Information.IsDate(item.AccOpenDate))
                    {
                        // IsDate and ToDate parse using the current culture, and the result is
                        // rewritten as day/month/year. For example, a parsed date of 5 April 2023
                        // becomes "05/04/2023".
                        string text = Strings.Format(Conversions.ToDate(item.AccOpenDate), "dd/MM/yyyy");
                        sprSchITR2FAA_Sheet1.Cells[num, 7].Text = text;
                    }

                    // Conversion.Val reads only the leading numeric part of its input. "1500.50"
                    // gives 1500.5, but "1,500" gives 1, because the comma stops the scan. The
                    // amount cells therefore receive doubles, not the original text.
                    sprSchITR2FAA_Sheet1.Cells[num, 8].Value = Conversion.Val(item.PeakBalanceDuringYear);
                    sprSchITR2FAA_Sheet1.Cells[num, 9].Value = Conversion.Val(item.ClosingBalance);
                    sprSchITR2FAA_Sheet1.Cells[num, 10].Value = Conversion.Val(item.IntrstAccured);
                    // Advances the row only after all cells of the item are written, so item k
                    // always lands in row k of this sheet.
                    num = (short)checked(num + 1);
                }
            }

            // Reset so this sheet is also filled from row 0, whatever count the previous block
            // reached.
            num = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCustodialAcc))
            {
                foreach (ITR2_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson item2 in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCustodialAcc)
                {
                    // Uses the same grow-by-one rule, applied to sprSchITR2FA2_Sheet1's own
                    // RowCount.
                    if (num >= checked(sprSchITR2FA2_Sheet1.RowCount - 1))
                    {
                        sprSchITR2FA2_Sheet1.RowCount++;
                    }

                    sprSchITR2FA2_Sheet1.Cells[num, 0].Text = item2.CountryName;
                    sprSchITR2FA2_Sheet1.Cells[num, 1].Text = item2.CountryCodeExcludingIndia;
                    sprSchITR2FA2_Sheet1.Cells[num, 2].Text = item2.FinancialInstName;
                    sprSchITR2FA2_Sheet1.Cells[num, 3].Text = item2.FinancialInstAddress;
                    sprSchITR2FA2_Sheet1.Cells[num, 4].Text = item2.ZipCode;
                    sprSchITR2FA2_Sheet1.Cells[num, 5].Text = item2.AccountNumber;
                    // Stored through Value like the status cell of the first block, with no string
                    // conversion.
                    sprSchITR2FA2_Sheet1.Cells[num, 6].Value = item2.Status;
                    if (!Information.IsNothing(item2.AccOpenDate) && Information.IsDate(item2.AccOpenDate))
                    {
                        string text = Strings.Format(Conversions.ToDate(item2.AccOpenDate), "dd/MM/yyyy");
                        sprSchITR2FA2_Sheet1.Cells[num, 7].Text = text;
                    }

                    // These amounts are parsed with Val into doubles, while column 11 below stores
                    // NatureOfAmount unchanged through Value.
                    sprSchITR2FA2_Sheet1.Cells[num, 8].Value = Conversion.Val(item2.PeakBalanceDuringPeriod);
                    sprSchITR2FA2_Sheet1.Cells[num, 9].Value = Conversion.Val(item2.ClosingBalance);
                    sprSchITR2FA2_Sheet1.Cells[num, 10].Value = Conversion.Val(item2.GrossAmtPaidCredited);
                    sprSchITR2FA2_Sheet1.Cells[num, 11].Value = item2.NatureOfAmount;
                    num = (short)checked(num + 1);
                }
            }

            // The third sub-list fills sprSchITR2FA3_Sheet1 from row 0.
            num = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DtlsForeignEquityDebtInterest))
            {
                foreach (ITR2_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson item3 in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignEquityDebtInterest)
                {
                    if (num >= checked(sprSchITR2FA3_Sheet1.RowCount - 1))
                    {
                        sprSchITR2FA3_Sheet1.RowCount++;
                    }

                    sprSchITR2FA3_Sheet1.Cells[num, 0].Text = item3.CountryName;
                    sprSchITR2FA3_Sheet1.Cells[num, 1].Text = item3.CountryCodeExcludingIndia;
                    sprSchITR2FA3_Sheet1.Cells[num, 2].Text = item3.NameOfEntity;
                    sprSchITR2FA3_Sheet1.Cells[num, 3].Text = item3.AddressOfEntity;
                    sprSchITR2FA3_Sheet1.Cells[num, 4].Text = item3.ZipCode;
                    sprSchITR2FA3_Sheet1.Cells[num, 5].Text = item3.NatureOfEntity;
                    // Column 6 holds the acquisition date. It follows the same rule: it is written
                    // only when IsDate accepts the value, otherwise the cell is left as it was.
                    if (!Information.IsNothing(item3.InterestAcquiringDate) && Information.IsDate(item3.InterestAcquiringDate))
                    {
                        string text = Strings.Format(Conversions.ToDate(item3.InterestAcquiringDate), "dd/MM/yyyy");
                        sprSchITR2FA3_Sheet1.Cells[num, 6].Text = text;
                    }

                    // This figure goes in as text through Conversions.ToString, not as a
                    // Val-parsed number, so it shows exactly as the conversion renders it.
                    sprSchITR2FA3_Sheet1.Cells[num, 7].Text = Conversions.ToString(item3.InitialValOfInvstmnt);
                    sprSchITR2FA3_Sheet1.Cells[num, 8].Value = Conversion.Val(item3.PeakBalanceDuringPeriod);
                    sprSchITR2FA3_Sheet1.Cells[num, 9].Value = Conversion.Val(item3.ClosingBalance);
                    sprSchITR2FA3_Sheet1.Cells[num, 10].Value = Conversion.Val(item3.TotGrossAmtPaidCredited);
                    // This field is set through Value unchanged, unlike columns 8 to 10, which go
                    // through Val.
                    sprSchITR2FA3_Sheet1.Cells[num, 11].Value = item3.TotGrossProceeds;
                    num = (short)checked(num + 1);
                }
            }

            // This block writes eight columns, 0 to 7, and has no status or account-number cells.
            num = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCashValueInsurance))
            {
                foreach (ITR2_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson item4 in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCashValueInsurance)
                {
                    if (num >= checked(sprSchITR2FA4_Sheet1.RowCount - 1))
                    {
                        sprSchITR2FA4_Sheet1.RowCount++;
                    }

                    sprSchITR2FA4_Sheet1.Cells[num, 0].Text = item4.CountryName;
                    sprSchITR2FA4_Sheet1.Cells[num, 1].Text = item4.CountryCodeExcludingIndia;
                    sprSchITR2FA4_Sheet1.Cells[num, 2].Text = item4.FinancialInstName;
                    sprSchITR2FA4_Sheet1.Cells[num, 3].Text = item4.FinancialInstAddress;
                    sprSchITR2FA4_Sheet1.Cells[num, 4].Text = item4.ZipCode;
                    // The contract date sits in column 5 here, because this sheet has no account
                    // or status columns before it.
                    if (!Information.IsNothing(item4.ContractDate) && Information.IsDate(item4.ContractDate))
                    {
                        string text = Strings.Format(Conversions.ToDate(item4.ContractDate), "dd/MM/yyyy");
                        sprSchITR2FA4_Sheet1.Cells[num, 5].Text = text;
                    }

                    // Both amounts in this block are written as text with Conversions.ToString;
                    // none goes through Val.
                    sprSchITR2FA4_Sheet1.Cells[num, 6].Text = Conversions.ToString(item4.CashValOrSurrenderVal);
                    sprSchITR2FA4_Sheet1.Cells[num, 7].Text = Conversions.ToString(item4.TotGrossAmtPaidCredited);
                    num = (short)checked(num + 1);
                }
            }

            // The fifth sub-list fills sprITR2SchFAB_Sheet1 from row 0.
            num = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsFinancialInterest))
            {
                foreach (ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson item5 in objJSon.ITR.ITR2.ScheduleFA.DetailsFinancialInterest)
                {
                    if (num >= checked(sprITR2SchFAB_Sheet1.RowCount - 1))
                    {
                        sprITR2SchFAB_Sheet1.RowCount++;
                    }

                    sprITR2SchFAB_Sheet1.Cells[num, 0].Text = item5.CountryName;
                    sprITR2SchFAB_Sheet1.Cells[num, 1].Text = item5.CountryCodeExcludingIndia;
                    // ZipCode goes to the last column, 13, rather than next to the country
                    // columns. The remaining fields then follow from column 2.
                    sprITR2SchFAB_Sheet1.Cells[num, 13].Text = item5.ZipCode;
                    sprITR2SchFAB_Sheet1.Cells[num, 2].Text = item5.NatureOfEntity;
                    sprITR2SchFAB_Sheet1.Cells[num, 3].Text = item5.NameOfEntity;
                    sprITR2SchFAB_Sheet1.Cells[num, 4].Text = item5.AddressOfEntity;
                    // The nature-of-interest field and, further down, the schedule field in column
                    // 11 are stored through Value without conversion.
                    sprITR2SchFAB_Sheet1.Cells[num, 5].Value = item5.NatureOfInt;
                    if (!Information.IsNothing(item5.DateHeld) && Information.IsDate(item5.DateHeld))
                    {
                        string text = Strings.Format(Conversions.ToDate(item5.DateHeld), "dd/MM/yyyy");
                        sprITR2SchFAB_Sheet1.Cells[num, 6].Text = text;
                    }

                    sprITR2SchFAB_Sheet1.Cells[num, 7].Value = Conversion.Val(item5.TotalInvestment);
                    sprITR2SchFAB_Sheet1.Cells[num, 8].Value = Conversion.Val(item5.IncFromInt);
                    sprITR2SchFAB_Sheet1.Cells[num, 9].Text = item5.NatureOfInc;
                    sprITR2SchFAB_Sheet1.Cells[num, 10].Value = Conversion.Val(item5.IncTaxAmt);
                    // Column 11 takes the schedule field unchanged, while column 12 takes the
                    // schedule number as text.
                    sprITR2SchFAB_Sheet1.Cells[num, 11].Value = item5.IncTaxSch;
                    sprITR2SchFAB_Sheet1.Cells[num, 12].Text = item5.IncTaxSchNo;
                    num = (short)checked(num + 1);
                }
            }

            // The sixth sub-list fills sprITR2SchFAC_Sheet1. Here ZipCode is written last, in
            // column 11.
            num = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsImmovableProperty))
            {
                foreach (ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson item6 in objJSon.ITR.ITR2.ScheduleFA.DetailsImmovableProperty)
                {
                    if (num >= checked(sprITR2SchFAC_Sheet1.RowCount - 1))
                    {
                        sprITR2SchFAC_Sheet1.RowCount++;
                    }

                    sprITR2SchFAC_Sheet1.Cells[num, 0].Text = item6.CountryName;
                    sprITR2SchFAC_Sheet1.Cells[num, 1].Text = item6.CountryCodeExcludingIndia;
                    sprITR2SchFAC_Sheet1.Cells[num, 2].Text = item6.AddressOfProperty;
                    // Ownership is stored through Value with no conversion, and the acquisition
                    // date follows in column 4.
                    sprITR2SchFAC_Sheet1.Cells[num, 3].Value = item6.Ownership;
                    if (!Information.IsNothing(item6.DateOfAcq) && Information.IsDate(item6.DateOfAcq))
                    {
                        string text = Strings.Format(Conversions.ToDate(item6.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAC_Sheet1.Cells[num, 4].Text = text;
                    }

                    // Investment, derived income and tax amount (columns 5, 6 and 8) are parsed
                    // with Val into doubles.
                    sprITR2SchFAC_Sheet1.Cells[num, 5].Value = Conversion.Val(item6.TotalInvestment);
                    sprITR2SchFAC_Sheet1.Cells[num, 6].Value = Conversion.Val(item6.IncDrvProperty);
                    sprITR2SchFAC_Sheet1.Cells[num, 7].Text = item6.NatureOfInc;
                    sprITR2SchFAC_Sheet1.Cells[num, 8].Value = Conversion.Val(item6.IncTaxAmt);
                    sprITR2SchFAC_Sheet1.Cells[num, 9].Value = item6.IncTaxSch;
                    sprITR2SchFAC_Sheet1.Cells[num, 10].Text = item6.IncTaxSchNo;
                    sprITR2SchFAC_Sheet1.Cells[num, 11].Text = item6.ZipCode;
                    num = (short)checked(num + 1);
                }
            }

            // The seventh sub-list fills sprITR2SchFAD_Sheet1 from row 0.
            num = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOthAssets))
            {
                foreach (ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson item7 in objJSon.ITR.ITR2.ScheduleFA.DetailsOthAssets)
                {
                    if (num >= checked(sprITR2SchFAD_Sheet1.RowCount - 1))
                    {
                        sprITR2SchFAD_Sheet1.RowCount++;
                    }

                    sprITR2SchFAD_Sheet1.Cells[num, 0].Text = item7.CountryName;
                    sprITR2SchFAD_Sheet1.Cells[num, 1].Text = item7.CountryCodeExcludingIndia;
                    // As in the sprITR2SchFAB_Sheet1 block, ZipCode goes to the final column, 11,
                    // ahead of the other fields in code order.
                    sprITR2SchFAD_Sheet1.Cells[num, 11].Text = item7.ZipCode;
                    sprITR2SchFAD_Sheet1.Cells[num, 2].Text = item7.NatureOfAsset;
                    sprITR2SchFAD_Sheet1.Cells[num, 3].Value = item7.Ownership;
                    if (!Information.IsNothing(item7.DateOfAcq) && Information.IsDate(item7.DateOfAcq))
                    {
                        string text = Strings.Format(Conversions.ToDate(item7.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAD_Sheet1.Cells[num, 4].Text = text;
                    }

                    sprITR2SchFAD_Sheet1.Cells[num, 5].Value = Conversion.Val(item7.TotalInvestment);
                    sprITR2SchFAD_Sheet1.Cells[num, 6].Value = Conversion.Val(item7.IncDrvAsset);
                    sprITR2SchFAD_Sheet1.Cells[num, 7].Text = item7.NatureOfInc;
                    sprITR2SchFAD_Sheet1.Cells[num, 8].Value = Conversion.Val(item7.IncTaxAmt);
                    // The schedule field is stored through Value, and its number goes to column 10
                    // as text.
                    sprITR2SchFAD_Sheet1.Cells[num, 9].Value = item7.IncTaxSch;
                    sprITR2SchFAD_Sheet1.Cells[num, 10].Text = item7.IncTaxSchNo;
                    num = (short)checked(num + 1);
                }
            }

            // The eighth sub-list fills sprITR2SchFAE_Sheet1. Its column layout starts with the
            // institution, not the country.
            num = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
            {
                foreach (ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson item8 in objJSon.ITR.ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                {
                    if (num >= checked(sprITR2SchFAE_Sheet1.RowCount - 1))
                    {
                        sprITR2SchFAE_Sheet1.RowCount++;
                    }

                    sprITR2SchFAE_Sheet1.Cells[num, 0].Text = item8.NameOfInstitution;
                    sprITR2SchFAE_Sheet1.Cells[num, 1].Text = item8.AddressOfInstitution;
                    // The country name, country code and ZipCode go to the trailing columns 10 to
                    // 12. Columns 0 to 9 hold the institution and income fields.
                    sprITR2SchFAE_Sheet1.Cells[num, 10].Text = item8.CountryName;
                    sprITR2SchFAE_Sheet1.Cells[num, 11].Text = item8.CountryCodeExcludingIndia;
                    sprITR2SchFAE_Sheet1.Cells[num, 12].Text = item8.ZipCode;
                    sprITR2SchFAE_Sheet1.Cells[num, 2].Text = item8.NameMentionedInAccnt;
                    sprITR2SchFAE_Sheet1.Cells[num, 3].Text = item8.InstitutionAccountNumber;
                    // Only the peak balance goes through Val. The two income amounts below are
                    // written as text with Conversions.ToString.
                    sprITR2SchFAE_Sheet1.Cells[num, 4].Value = Conversion.Val(item8.PeakBalanceOrInvestment);
                    // The flag is stored through Value without conversion, so the cell gets the
                    // property's own object.
                    sprITR2SchFAE_Sheet1.Cells[num, 5].Value = item8.IncAccuredTaxFlag;
                    sprITR2SchFAE_Sheet1.Cells[num, 6].Text = Conversions.ToString(item8.IncAccuredInAcc);
                    sprITR2SchFAE_Sheet1.Cells[num, 7].Text = Conversions.ToString(item8.IncOfferedAmt);
                    sprITR2SchFAE_Sheet1.Cells[num, 8].Value = item8.IncOfferedSch;
                    sprITR2SchFAE_Sheet1.Cells[num, 9].Text = item8.IncOfferedSchNo;
                    num = (short)checked(num + 1);
                }
            }

            // The ninth sub-list fills sprITR2SchFAF_Sheet1, the widest sheet here, which uses
            // columns 0 to 16.
            num = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
            {
                foreach (ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson item9 in objJSon.ITR.ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                {
                    if (num >= checked(sprITR2SchFAF_Sheet1.RowCount - 1))
                    {
                        sprITR2SchFAF_Sheet1.RowCount++;
                    }

                    sprITR2SchFAF_Sheet1.Cells[num, 0].Text = item9.CountryName;
                    sprITR2SchFAF_Sheet1.Cells[num, 1].Text = item9.CountryCodeExcludingIndia;
                    // ZipCode is written to column 16, the last one. The trust, trustee, settlor
                    // and beneficiary names and addresses take columns 2 to 9.
                    sprITR2SchFAF_Sheet1.Cells[num, 16].Text = item9.ZipCode;
                    sprITR2SchFAF_Sheet1.Cells[num, 2].Text = item9.NameOfTrust;
                    sprITR2SchFAF_Sheet1.Cells[num, 3].Text = item9.AddressOfTrust;
                    sprITR2SchFAF_Sheet1.Cells[num, 4].Text = item9.NameOfOtherTrustees;
                    sprITR2SchFAF_Sheet1.Cells[num, 5].Text = item9.AddressOfOtherTrustees;
                    sprITR2SchFAF_Sheet1.Cells[num, 6].Text = item9.NameOfSettlor;
                    sprITR2SchFAF_Sheet1.Cells[num, 7].Text = item9.AddressOfSettlor;
                    sprITR2SchFAF_Sheet1.Cells[num, 8].Text = item9.NameOfBeneficiaries;
                    sprITR2SchFAF_Sheet1.Cells[num, 9].Text = item9.AddressOfBeneficiaries;
                    // The held date goes to column 10, only when IsDate accepts it.
                    if (!Information.IsNothing(item9.DateHeld) && Information.IsDate(item9.DateHeld))
                    {
                        string text = Strings.Format(Conversions.ToDate(item9.DateHeld), "dd/MM/yyyy");
                        sprITR2SchFAF_Sheet1.Cells[num, 10].Text = text;
                    }

                    // The flag and the schedule field in column 14 are stored through Value. The
                    // two amounts in columns 12 and 13 go in as text.
                    sprITR2SchFAF_Sheet1.Cells[num, 11].Value = item9.IncDrvTaxFlag;
                    sprITR2SchFAF_Sheet1.Cells[num, 12].Text = Conversions.ToString(item9.IncDrvFromTrust);
                    sprITR2SchFAF_Sheet1.Cells[num, 13].Text = Conversions.ToString(item9.IncOfferedAmt);
                    sprITR2SchFAF_Sheet1.Cells[num, 14].Value = item9.IncOfferedSch;
                    sprITR2SchFAF_Sheet1.Cells[num, 15].Text = item9.IncOfferedSchNo;
                    num = (short)checked(num + 1);
                }
            }

            // The tenth and last sub-list fills sprITR2SchFAG_Sheet1 from row 0.
            num = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
            {
                foreach (ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson item10 in objJSon.ITR.ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                {
                    if (num >= checked(sprITR2SchFAG_Sheet1.RowCount - 1))
                    {
                        sprITR2SchFAG_Sheet1.RowCount++;
                    }

                    sprITR2SchFAG_Sheet1.Cells[num, 0].Text = item10.CountryName;
                    sprITR2SchFAG_Sheet1.Cells[num, 1].Text = item10.CountryCodeExcludingIndia;
                    // ZipCode is placed in the final column, 10, after the person and income
                    // fields.
                    sprITR2SchFAG_Sheet1.Cells[num, 10].Text = item10.ZipCode;
                    sprITR2SchFAG_Sheet1.Cells[num, 2].Text = item10.NameOfPerson;
                    sprITR2SchFAG_Sheet1.Cells[num, 3].Text = item10.AddressOfPerson;
                    // The derived income and the offered amount (column 7) are written as text
                    // with Conversions.ToString rather than parsed with Val.
                    sprITR2SchFAG_Sheet1.Cells[num, 4].Text = Conversions.ToString(item10.IncDerived);
                    sprITR2SchFAG_Sheet1.Cells[num, 5].Text = item10.NatureOfInc;
                    // The flag and the schedule field in column 8 are set through Value unchanged,
                    // and the schedule number goes to column 9 as text.
                    sprITR2SchFAG_Sheet1.Cells[num, 6].Value = item10.IncDrvTaxFlag;
                    sprITR2SchFAG_Sheet1.Cells[num, 7].Text = Conversions.ToString(item10.IncOfferedAmt);
                    sprITR2SchFAG_Sheet1.Cells[num, 8].Value = item10.IncOfferedSch;
                    sprITR2SchFAG_Sheet1.Cells[num, 9].Text = item10.IncOfferedSchNo;
                    // Moves to the next row of sprITR2SchFAG_Sheet1. The counter is checked, as in
                    // the earlier blocks.
                    num = (short)checked(num + 1);
                }
            }
        }
    }
}
