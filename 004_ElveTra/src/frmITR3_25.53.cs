/*
 * Copies the foreign-asset schedule of a parsed ITR3 return into the form's grid sheets, one sheet
 * per sub-list of ScheduleFA. Each non-null list is walked in order. A short row index restarts at
 * 0 for each list, and a sheet grows by one row whenever the index reaches its last row, so every
 * written row exists and one spare row stays below the data. Plain fields go into cell Text. Most
 * amounts pass through Conversion.Val into cell Value. A date is rewritten in
 * day/month/four-digit-year order only when it parses. The sections touch separate sheets, so
 * their order does not affect the result.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads ITR3 without assigning to it, despite the ref parameter. If ScheduleFA is null
        /// nothing is written. Writing starts at row 0 of each sheet and overwrites what is there;
        /// rows below the last imported one keep their earlier contents.
        /// </summary>
        private void ImportScheduleFA(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Shared row cursor for all ten sections, reset to 0 before each one. Because it is a
            // short, the checked increment throws an OverflowException if one list has more than
            // 32767 entries.
            short i;
            if (ITR3.ScheduleFA is not null)
            {
                // FAA
                i = 0;
                // A null list skips only this section; the remaining sections still run.
                if (ITR3.ScheduleFA.DetailsForiegnBank is not null)
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsForiegnBankJson row in ITR3.ScheduleFA.DetailsForiegnBank)
                    {
                        // Growth rule: with RowCount 5 and i 4, the test 4 >= 4 adds a row, making
                        // 6, so row 4 is filled and row 5 stays spare. On an empty sheet, RowCount
                        // 0 gives 0 >= -1, which adds row 0 before it is written. The same rule is
                        // repeated for every sheet below.
                        if (i >= checked(sprSchITR2FAA_Sheet1.RowCount - 1))
                            sprSchITR2FAA_Sheet1.RowCount += 1;
                        sprSchITR2FAA_Sheet1.Cells[i, 0].Text = row.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[i, 1].Text = row.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[i, 2].Text = row.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[i, 3].Text = row.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[i, 4].Text = row.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[i, 5].Text = row.ForeignAccountNumber;
                        // Written to Value exactly as read, unlike the amount columns, which go
                        // through Val.
                        sprSchITR2FAA_Sheet1.Cells[i, 6].Value = row.OwnerStatus;
                        // The null check runs before IsDate. A value that is missing or does not
                        // parse leaves the date cell unchanged, so it keeps any earlier text. A
                        // parsed date is reformatted, so 15 April 2019 shows as 15, 04, 2019 with
                        // the culture's date separator between them.
                        if (row.AccOpenDate is not null && Information.IsDate(row.AccOpenDate))
                            sprSchITR2FAA_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(row.AccOpenDate), "dd/MM/yyyy");
                        // When the source is text, Val reads only its leading number and uses a
                        // period as the decimal point. "12,500" becomes 12 because parsing stops
                        // at the comma, and text with no leading digits becomes 0.
                        sprSchITR2FAA_Sheet1.Cells[i, 8].Value = Conversion.Val(row.PeakBalanceDuringYear);
                        sprSchITR2FAA_Sheet1.Cells[i, 9].Value = Conversion.Val(row.ClosingBalance);
                        sprSchITR2FAA_Sheet1.Cells[i, 10].Value = Conversion.Val(row.IntrstAccured);
                        // Checked arithmetic, so an overflow throws rather than wrapping to a
                        // negative row index.
                        i = (short)checked(i + 1);
                    }
                }

                // FA2
                i = 0;
                // FA2 is filled the same way as the bank-account sheet, with one extra column at
                // index 11 for the nature of the amount.
                if (ITR3.ScheduleFA.DtlsForeignCustodialAcc is not null)
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCustodialAccJson row in ITR3.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if (i >= checked(sprSchITR2FA2_Sheet1.RowCount - 1))
                            sprSchITR2FA2_Sheet1.RowCount += 1;
                        sprSchITR2FA2_Sheet1.Cells[i, 0].Text = row.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[i, 1].Text = row.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[i, 2].Text = row.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[i, 3].Text = row.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[i, 4].Text = row.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[i, 5].Text = row.AccountNumber;
                        // Status is stored raw in Value, matching how owner status is handled in
                        // the previous section.
                        sprSchITR2FA2_Sheet1.Cells[i, 6].Value = row.Status;
                        // Same date guard as above; an unparseable opening date leaves column 7 as
                        // it was.
                        if (row.AccOpenDate is not null && Information.IsDate(row.AccOpenDate))
                            sprSchITR2FA2_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(row.AccOpenDate), "dd/MM/yyyy");
                        sprSchITR2FA2_Sheet1.Cells[i, 8].Value = Conversion.Val(row.PeakBalanceDuringPeriod);
                        sprSchITR2FA2_Sheet1.Cells[i, 9].Value = Conversion.Val(row.ClosingBalance);
                        sprSchITR2FA2_Sheet1.Cells[i, 10].Value = Conversion.Val(row.GrossAmtPaidCredited);
                        // NatureOfAmount goes to Value unconverted, while the three amount columns
                        // before it are passed through Val.
                        sprSchITR2FA2_Sheet1.Cells[i, 11].Value = row.NatureOfAmount;
                        i = (short)checked(i + 1);
                    }
                }

                // FA3
                i = 0;
                // FA3 puts the acquisition date in column 6 because this sheet has no
                // account-number column.
                if (ITR3.ScheduleFA.DtlsForeignEquityDebtInterest is not null)
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DtlsForeignEquityDebtInterestJson row in ITR3.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (i >= checked(sprSchITR2FA3_Sheet1.RowCount - 1))
                            sprSchITR2FA3_Sheet1.RowCount += 1;
                        sprSchITR2FA3_Sheet1.Cells[i, 0].Text = row.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[i, 1].Text = row.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[i, 2].Text = row.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 3].Text = row.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 4].Text = row.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[i, 5].Text = row.NatureOfEntity;
                        if (row.InterestAcquiringDate is not null && Information.IsDate(row.InterestAcquiringDate))
                            sprSchITR2FA3_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(row.InterestAcquiringDate), "dd/MM/yyyy");
                        // The initial investment is stored as text through Conversions.ToString
                        // rather than as a Val number, so it keeps the string form of the source
                        // value.
                        sprSchITR2FA3_Sheet1.Cells[i, 7].Text = Conversions.ToString(row.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[i, 8].Value = Conversion.Val(row.PeakBalanceDuringPeriod);
                        sprSchITR2FA3_Sheet1.Cells[i, 9].Value = Conversion.Val(row.ClosingBalance);
                        sprSchITR2FA3_Sheet1.Cells[i, 10].Value = Conversion.Val(row.TotGrossAmtPaidCredited);
                        // Total gross proceeds are written raw to Value and are not passed through
                        // Val like the three columns before it.
                        sprSchITR2FA3_Sheet1.Cells[i, 11].Value = row.TotGrossProceeds;
                        i = (short)checked(i + 1);
                    }
                }

                // FA4
                i = 0;
                // FA4 has only eight columns, and its two amounts are written as text rather than
                // numbers.
                if (ITR3.ScheduleFA.DtlsForeignCashValueInsurance is not null)
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCashValueInsuranceJson row in ITR3.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (i >= checked(sprSchITR2FA4_Sheet1.RowCount - 1))
                            sprSchITR2FA4_Sheet1.RowCount += 1;
                        sprSchITR2FA4_Sheet1.Cells[i, 0].Text = row.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[i, 1].Text = row.CountryCodeExcludingIndia;
                        sprSchITR2FA4_Sheet1.Cells[i, 2].Text = row.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[i, 3].Text = row.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[i, 4].Text = row.ZipCode;
                        // The contract date is handled by the same IsDate guard and reformatting
                        // as the other dates.
                        if (row.ContractDate is not null && Information.IsDate(row.ContractDate))
                            sprSchITR2FA4_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(row.ContractDate), "dd/MM/yyyy");
                        // Both amounts here use Conversions.ToString into Text, so no Val parsing
                        // or zero default is applied.
                        sprSchITR2FA4_Sheet1.Cells[i, 6].Text = Conversions.ToString(row.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[i, 7].Text = Conversions.ToString(row.TotGrossAmtPaidCredited);
                        i = (short)checked(i + 1);
                    }
                }

                // FAB 
                i = 0;
                // From FAB onward the zip code is not in column 4. Each sheet puts it at its own
                // index: 13 here, 11 for FAC and FAD, 12 for FAE, 16 for FAF and 10 for FAG.
                if (ITR3.ScheduleFA.DetailsFinancialInterest is not null)
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsFinancialInterestJson row in ITR3.ScheduleFA.DetailsFinancialInterest)
                    {
                        if (i >= checked(sprITR2SchFAB_Sheet1.RowCount - 1))
                            sprITR2SchFAB_Sheet1.RowCount += 1;
                        sprITR2SchFAB_Sheet1.Cells[i, 0].Text = row.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[i, 1].Text = row.CountryCodeExcludingIndia;
                        // Zip code goes to column 13, the last column of this sheet, so its place
                        // in the code does not follow the column order.
                        sprITR2SchFAB_Sheet1.Cells[i, 13].Text = row.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[i, 2].Text = row.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 3].Text = row.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 4].Text = row.AddressOfEntity;
                        // The nature of interest and the schedule field in column 11 are written
                        // raw to Value. The income amounts in columns 7, 8 and 10 go through Val.
                        sprITR2SchFAB_Sheet1.Cells[i, 5].Value = row.NatureOfInt;
                        // DateHeld follows the same rule as the other dates: it is written only
                        // when it is present and parses.
                        if (row.DateHeld is not null && Information.IsDate(row.DateHeld))
                            sprITR2SchFAB_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(row.DateHeld), "dd/MM/yyyy");
                        sprITR2SchFAB_Sheet1.Cells[i, 7].Value = Conversion.Val(row.TotalInvestment);
                        sprITR2SchFAB_Sheet1.Cells[i, 8].Value = Conversion.Val(row.IncFromInt);
                        sprITR2SchFAB_Sheet1.Cells[i, 9].Text = row.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[i, 10].Value = Conversion.Val(row.IncTaxAmt);
                        sprITR2SchFAB_Sheet1.Cells[i, 11].Value = row.IncTaxSch;
                        // The schedule number is plain text in column 12, next to the schedule
                        // choice stored as a value in column 11.
                        sprITR2SchFAB_Sheet1.Cells[i, 12].Text = row.IncTaxSchNo;
                        i = (short)checked(i + 1);
                    }
                }

                // FAC
                i = 0;
                // FAC places the zip code in its last column, 11, after the tax-schedule number.
                if (ITR3.ScheduleFA.DetailsImmovableProperty is not null)
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsImmovablePropertyJson row in ITR3.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (i >= checked(sprITR2SchFAC_Sheet1.RowCount - 1))
                            sprITR2SchFAC_Sheet1.RowCount += 1;
                        sprITR2SchFAC_Sheet1.Cells[i, 0].Text = row.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[i, 1].Text = row.CountryCodeExcludingIndia;
                        sprITR2SchFAC_Sheet1.Cells[i, 2].Text = row.AddressOfProperty;
                        // Ownership goes to Value unconverted; the acquisition date in column 4
                        // uses the usual guard.
                        sprITR2SchFAC_Sheet1.Cells[i, 3].Value = row.Ownership;
                        if (row.DateOfAcq is not null && Information.IsDate(row.DateOfAcq))
                            sprITR2SchFAC_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(row.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAC_Sheet1.Cells[i, 5].Value = Conversion.Val(row.TotalInvestment);
                        sprITR2SchFAC_Sheet1.Cells[i, 6].Value = Conversion.Val(row.IncDrvProperty);
                        sprITR2SchFAC_Sheet1.Cells[i, 7].Text = row.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[i, 8].Value = Conversion.Val(row.IncTaxAmt);
                        // Same pattern as FAB: Val for the amount columns 5, 6 and 8, raw Value
                        // for the schedule, and Text for its number.
                        sprITR2SchFAC_Sheet1.Cells[i, 9].Value = row.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[i, 10].Text = row.IncTaxSchNo;
                        sprITR2SchFAC_Sheet1.Cells[i, 11].Text = row.ZipCode;
                        i = (short)checked(i + 1);
                    }
                }

                // FAD
                i = 0;
                // FAD mirrors FAC except for the asset-nature column, and its zip code is written
                // early in the block into column 11.
                if (ITR3.ScheduleFA.DetailsOthAssets is not null)
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOthAssetsJson row in ITR3.ScheduleFA.DetailsOthAssets)
                    {
                        if (i >= checked(sprITR2SchFAD_Sheet1.RowCount - 1))
                            sprITR2SchFAD_Sheet1.RowCount += 1;
                        sprITR2SchFAD_Sheet1.Cells[i, 0].Text = row.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[i, 1].Text = row.CountryCodeExcludingIndia;
                        sprITR2SchFAD_Sheet1.Cells[i, 11].Text = row.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[i, 2].Text = row.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 3].Value = row.Ownership;
                        // An unparseable acquisition date leaves column 4 as it was.
                        if (row.DateOfAcq is not null && Information.IsDate(row.DateOfAcq))
                            sprITR2SchFAD_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(row.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAD_Sheet1.Cells[i, 5].Value = Conversion.Val(row.TotalInvestment);
                        // Income derived from the asset is parsed with Val, so a non-numeric
                        // string stores 0.
                        sprITR2SchFAD_Sheet1.Cells[i, 6].Value = Conversion.Val(row.IncDrvAsset);
                        sprITR2SchFAD_Sheet1.Cells[i, 7].Text = row.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[i, 8].Value = Conversion.Val(row.IncTaxAmt);
                        sprITR2SchFAD_Sheet1.Cells[i, 9].Value = row.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[i, 10].Text = row.IncTaxSchNo;
                        i = (short)checked(i + 1);
                    }
                }

                // FAE
                i = 0;
                // FAE begins with the institution name and address. Country name, code and zip
                // code come last, in columns 10 to 12.
                if (ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth is not null)
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson row in ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (i >= checked(sprITR2SchFAE_Sheet1.RowCount - 1))
                            sprITR2SchFAE_Sheet1.RowCount += 1;
                        sprITR2SchFAE_Sheet1.Cells[i, 0].Text = row.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 1].Text = row.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 10].Text = row.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[i, 11].Text = row.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[i, 12].Text = row.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[i, 2].Text = row.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[i, 3].Text = row.InstitutionAccountNumber;
                        // Only the peak balance goes through Val here. The accrued and offered
                        // income in columns 6 and 7 are stored as text.
                        sprITR2SchFAE_Sheet1.Cells[i, 4].Value = Conversion.Val(row.PeakBalanceOrInvestment);
                        // The taxable flag is written raw to Value and is not converted.
                        sprITR2SchFAE_Sheet1.Cells[i, 5].Value = row.IncAccuredTaxFlag;
                        // Conversions.ToString writes the number as text formatted for the current
                        // culture, so later reads of this cell get a string, not a numeric Value.
                        sprITR2SchFAE_Sheet1.Cells[i, 6].Text = Conversions.ToString(row.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[i, 7].Text = Conversions.ToString(row.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[i, 8].Value = row.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[i, 9].Text = row.IncOfferedSchNo;
                        i = (short)checked(i + 1);
                    }
                }

                // FAF
                i = 0;
                // FAF is the widest sheet. Trust, trustees, settlor and beneficiaries fill columns
                // 2 to 9, and the zip code sits in column 16.
                if (ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee is not null)
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson row in ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (i >= checked(sprITR2SchFAF_Sheet1.RowCount - 1))
                            sprITR2SchFAF_Sheet1.RowCount += 1;
                        sprITR2SchFAF_Sheet1.Cells[i, 0].Text = row.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[i, 1].Text = row.CountryCodeExcludingIndia;
                        sprITR2SchFAF_Sheet1.Cells[i, 16].Text = row.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[i, 2].Text = row.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 3].Text = row.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 4].Text = row.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 5].Text = row.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 6].Text = row.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 7].Text = row.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 8].Text = row.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 9].Text = row.AddressOfBeneficiaries;

                        // The date held is written to column 10 only when it is present and
                        // parses; otherwise the cell keeps its earlier text.
                        if (row.DateHeld is not null && Information.IsDate(row.DateHeld))
                            sprITR2SchFAF_Sheet1.Cells[i, 10].Text = Strings.Format(Conversions.ToDate(row.DateHeld), "dd/MM/yyyy");

                        // The taxable flag and the offered schedule in column 14 are written raw
                        // to Value. The two income amounts are stored as text.
                        sprITR2SchFAF_Sheet1.Cells[i, 11].Value = row.IncDrvTaxFlag;
                        sprITR2SchFAF_Sheet1.Cells[i, 12].Text = Conversions.ToString(row.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[i, 13].Text = Conversions.ToString(row.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[i, 14].Value = row.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[i, 15].Text = row.IncOfferedSchNo;
                        i = (short)checked(i + 1);
                    }
                }

                // FAG
                i = 0;
                // FAG covers income from other sources abroad. Its zip code is in column 10, after
                // the schedule number in column 9.
                if (ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia is not null)
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson row in ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (i >= checked(sprITR2SchFAG_Sheet1.RowCount - 1))
                            sprITR2SchFAG_Sheet1.RowCount += 1;
                        sprITR2SchFAG_Sheet1.Cells[i, 0].Text = row.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[i, 1].Text = row.CountryCodeExcludingIndia;
                        sprITR2SchFAG_Sheet1.Cells[i, 10].Text = row.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[i, 2].Text = row.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 3].Text = row.AddressOfPerson;
                        // Derived and offered income are stored as text with Conversions.ToString
                        // and get no Val parsing or zero default.
                        sprITR2SchFAG_Sheet1.Cells[i, 4].Text = Conversions.ToString(row.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[i, 5].Text = row.NatureOfInc;
                        // The taxable flag and the offered schedule in column 8 go to Value
                        // unconverted, as in the FAE and FAF sheets.
                        sprITR2SchFAG_Sheet1.Cells[i, 6].Value = row.IncDrvTaxFlag;
                        sprITR2SchFAG_Sheet1.Cells[i, 7].Text = Conversions.ToString(row.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[i, 8].Value = row.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[i, 9].Text = row.IncOfferedSchNo;
                        // This is the last section; after it the method returns without resizing
                        // or clearing any sheet further.
                        i = (short)checked(i + 1);
                    }
                }
            }
        }
    }
}
