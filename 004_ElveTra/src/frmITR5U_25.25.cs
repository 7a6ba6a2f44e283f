/*
 * Copies the foreign-asset schedule of a parsed ITR5 JSON object into ten spread sheets on the
 * form, and handles a few form-level navigation events. ImportScheduleFA works through each list
 * under ScheduleFA in a fixed order. For each list it writes one item per row, starting at row 0,
 * and grows the sheet so that at least one row exists after the last item. A null ScheduleFA or a
 * null list is skipped and leaves its sheet untouched. The only state shared between sections is
 * the row counter, which is reset before each list. sprSchBA_Advance appends rows when the user
 * moves forward past the end of that sheet, and btnPrev/btnNext step the tab control, with Next
 * wrapping from the last tab back to the first.
 */
#pragma warning disable
using System;
using System.Data.SqlClient;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using static Microsoft.VisualBasic.Interaction;
using static BriteRex.API21.ITR5U_25MainJson.ITRJson;
using static BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json;
using static BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.ScheduleFAJson;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {

        #region Import

        /// <summary>
        /// Fills the Schedule FA grids from ITR5.ScheduleFA. The object is only read here and is
        /// never reassigned, despite being passed by ref. Rows are overwritten from row 0 down.
        /// Rows past the last imported item are not cleared, so any leftover content below the
        /// imported data stays as it was.
        /// </summary>
        private void ImportScheduleFA(ref ITR5Json ITR5)
        {
            // Row index into whichever sheet is currently being filled. The same variable is
            // reused for every section, so each section must set it back to 0 before its loop.
            Int16 i;
            // With no ScheduleFA at all, the method returns without changing any sheet.
            if (!ReferenceEquals(ITR5.ScheduleFA, null))
            {
                // Start the foreign bank account section at the first grid row.
                i = 0;
                // Each list is checked separately, so a missing section leaves only its own sheet
                // unchanged while the others are still imported.
                if (ITR5.ScheduleFA.DetailsForiegnBank is not null)
                {
                    foreach (DetailsForiegnBankJson DetailsForiegnBank in ITR5.ScheduleFA.DetailsForiegnBank)
                    {
                        // Grows the sheet one row at a time so row i+1 always exists after row i
                        // is written. For example, with RowCount 1: at i=0, 0 >= 0 gives RowCount
                        // 2. At i=1, 1 >= 1 gives RowCount 3. If the sheet already has 5 rows and
                        // there are 2 items, it is not resized.
                        if (i >= sprSchITR2FAA_Sheet1.RowCount - 1)
                            sprSchITR2FAA_Sheet1.RowCount += 1;
                        // Columns 0 to 10 follow the JSON item's field order. String fields go
                        // through Text.
                        sprSchITR2FAA_Sheet1.Cells[i, 0].Text = DetailsForiegnBank.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[i, 1].Text = DetailsForiegnBank.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[i, 2].Text = DetailsForiegnBank.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[i, 3].Text = DetailsForiegnBank.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[i, 4].Text = DetailsForiegnBank.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[i, 5].Text = DetailsForiegnBank.ForeignAccountNumber;
                        // OwnerStatus, the balances and the interest are assigned through Value,
                        // so the cell receives the object as it is rather than its string form.
                        sprSchITR2FAA_Sheet1.Cells[i, 6].Value = DetailsForiegnBank.OwnerStatus;
                        sprSchITR2FAA_Sheet1.Cells[i, 7].Text = DetailsForiegnBank.AccOpenDate;
                        sprSchITR2FAA_Sheet1.Cells[i, 8].Value = DetailsForiegnBank.PeakBalanceDuringYear;
                        sprSchITR2FAA_Sheet1.Cells[i, 9].Value = DetailsForiegnBank.ClosingBalance;
                        sprSchITR2FAA_Sheet1.Cells[i, 10].Value = DetailsForiegnBank.IntrstAccured;
                        i += 1;
                    }
                }

                // Reset for the custodial account section, which uses the same growth rule on
                // sprSchITR2FA2.
                i = 0;
                if (ITR5.ScheduleFA.DtlsForeignCustodialAcc is not null)
                {
                    foreach (DtlsForeignCustodialAccJson DtlsForeignCustodialAcc in ITR5.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        // Same check as the first section: keep one row available after the
                        // current one.
                        if (i >= sprSchITR2FA2_Sheet1.RowCount - 1)
                            sprSchITR2FA2_Sheet1.RowCount += 1;
                        sprSchITR2FA2_Sheet1.Cells[i, 0].Text = DtlsForeignCustodialAcc.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[i, 1].Text = DtlsForeignCustodialAcc.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[i, 2].Text = DtlsForeignCustodialAcc.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[i, 3].Text = DtlsForeignCustodialAcc.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[i, 4].Text = DtlsForeignCustodialAcc.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[i, 5].Text = DtlsForeignCustodialAcc.AccountNumber;
                        sprSchITR2FA2_Sheet1.Cells[i, 6].Text = DtlsForeignCustodialAcc.Status;
                        sprSchITR2FA2_Sheet1.Cells[i, 7].Text = DtlsForeignCustodialAcc.AccOpenDate;
                        sprSchITR2FA2_Sheet1.Cells[i, 8].Value = DtlsForeignCustodialAcc.PeakBalanceDuringPeriod;
                        sprSchITR2FA2_Sheet1.Cells[i, 9].Value = DtlsForeignCustodialAcc.ClosingBalance;
                        sprSchITR2FA2_Sheet1.Cells[i, 10].Value = DtlsForeignCustodialAcc.GrossAmtPaidCredited;
                        // NatureOfAmount is set through Value like the numeric fields, not through
                        // Text.
                        sprSchITR2FA2_Sheet1.Cells[i, 11].Value = DtlsForeignCustodialAcc.NatureOfAmount;
                        i += 1;
                    } 
                }

                // Reset for the equity and debt interest section on sprSchITR2FA3.
                i = 0;
                if (ITR5.ScheduleFA.DtlsForeignEquityDebtInterest is not null)
                {
                    foreach (DtlsForeignEquityDebtInterestJson DtlsForeignEquityDebtInterest in ITR5.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (i >= sprSchITR2FA3_Sheet1.RowCount - 1)
                            sprSchITR2FA3_Sheet1.RowCount += 1;
                        sprSchITR2FA3_Sheet1.Cells[i, 0].Text = DtlsForeignEquityDebtInterest.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[i, 1].Text = DtlsForeignEquityDebtInterest.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[i, 2].Text = DtlsForeignEquityDebtInterest.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 3].Text = DtlsForeignEquityDebtInterest.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 4].Text = DtlsForeignEquityDebtInterest.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[i, 5].Text = DtlsForeignEquityDebtInterest.NatureOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 6].Text = DtlsForeignEquityDebtInterest.InterestAcquiringDate;
                        // The initial investment is turned into text with the VB conversion
                        // because this cell is written through Text, while the later amounts use
                        // Value.
                        sprSchITR2FA3_Sheet1.Cells[i, 7].Text = Conversions.ToString(DtlsForeignEquityDebtInterest.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[i, 8].Value = DtlsForeignEquityDebtInterest.PeakBalanceDuringPeriod;
                        sprSchITR2FA3_Sheet1.Cells[i, 9].Value = DtlsForeignEquityDebtInterest.ClosingBalance;
                        sprSchITR2FA3_Sheet1.Cells[i, 10].Value = DtlsForeignEquityDebtInterest.TotGrossAmtPaidCredited;
                        sprSchITR2FA3_Sheet1.Cells[i, 11].Value = DtlsForeignEquityDebtInterest.TotGrossProceeds;
                        i += 1;
                    }
                }

                // Reset for the cash-value insurance section, which fills only columns 0 to 7.
                i = 0;
                if (ITR5.ScheduleFA.DtlsForeignCashValueInsurance is not null)
                {
                    foreach (DtlsForeignCashValueInsuranceJson DtlsForeignCashValueInsurance in ITR5.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (i >= sprSchITR2FA4_Sheet1.RowCount - 1)
                            sprSchITR2FA4_Sheet1.RowCount += 1;
                        sprSchITR2FA4_Sheet1.Cells[i, 0].Text = DtlsForeignCashValueInsurance.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[i, 1].Text = Conversions.ToString(DtlsForeignCashValueInsurance.GetHashCode());
                        sprSchITR2FA4_Sheet1.Cells[i, 2].Text = DtlsForeignCashValueInsurance.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[i, 3].Text = DtlsForeignCashValueInsurance.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[i, 4].Text = DtlsForeignCashValueInsurance.ZipCode;
                        sprSchITR2FA4_Sheet1.Cells[i, 5].Text = DtlsForeignCashValueInsurance.ContractDate;
                        // Cash or surrender value and gross amount are stored as their string form
                        // in Text cells.
                        sprSchITR2FA4_Sheet1.Cells[i, 6].Text = Conversions.ToString(DtlsForeignCashValueInsurance.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[i, 7].Text = Conversions.ToString(DtlsForeignCashValueInsurance.TotGrossAmtPaidCredited);
                        i += 1;
                    }
                }

                // Reset for the financial interest section on sprITR2SchFAB.
                i = 0;
                if (ITR5.ScheduleFA.DetailsFinancialInterest is not null)
                {
                    foreach (DetailsFinancialInterestJson DetailsFinancialInterest in ITR5.ScheduleFA.DetailsFinancialInterest)
                    {
                        // Same growth rule applied to sprITR2SchFAB.
                        if (i >= sprITR2SchFAB_Sheet1.RowCount - 1)
                            sprITR2SchFAB_Sheet1.RowCount += 1;
                        sprITR2SchFAB_Sheet1.Cells[i, 0].Text = DetailsFinancialInterest.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[i, 1].Text = DetailsFinancialInterest.CountryCodeExcludingIndia;
                        // The ZIP code goes to column 13, after the other fields in columns 0 to
                        // 12. The assignments below are therefore not in column order.
                        sprITR2SchFAB_Sheet1.Cells[i, 13].Text = DetailsFinancialInterest.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[i, 2].Text = DetailsFinancialInterest.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 3].Text = DetailsFinancialInterest.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 4].Text = DetailsFinancialInterest.AddressOfEntity;
                        // NatureOfInt, and later NatureOfInc and IncTaxSch, are set through Value,
                        // like the amount columns.
                        sprITR2SchFAB_Sheet1.Cells[i, 5].Value = DetailsFinancialInterest.NatureOfInt;
                        sprITR2SchFAB_Sheet1.Cells[i, 6].Text = DetailsFinancialInterest.DateHeld;
                        sprITR2SchFAB_Sheet1.Cells[i, 7].Value = DetailsFinancialInterest.TotalInvestment;
                        sprITR2SchFAB_Sheet1.Cells[i, 8].Value = DetailsFinancialInterest.IncFromInt;
                        sprITR2SchFAB_Sheet1.Cells[i, 9].Value = DetailsFinancialInterest.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[i, 10].Value = DetailsFinancialInterest.IncTaxAmt;
                        sprITR2SchFAB_Sheet1.Cells[i, 11].Value = DetailsFinancialInterest.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[i, 12].Text = DetailsFinancialInterest.IncTaxSchNo;
                        i += 1;
                    }
                }

                // Reset for the immovable property section on sprITR2SchFAC, where the ZIP code
                // sits in column 11.
                i = 0;
                if (ITR5.ScheduleFA.DetailsImmovableProperty is not null)
                {
                    foreach (DetailsImmovablePropertyJson DetailsImmovableProperty in ITR5.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (i >= sprITR2SchFAC_Sheet1.RowCount - 1)
                            sprITR2SchFAC_Sheet1.RowCount += 1;
                        // Columns 0 to 10 hold the property fields in order, and column 11 holds
                        // the ZIP code.
                        sprITR2SchFAC_Sheet1.Cells[i, 0].Text = DetailsImmovableProperty.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[i, 1].Text = DetailsImmovableProperty.CountryCodeExcludingIndia;
                        sprITR2SchFAC_Sheet1.Cells[i, 11].Text = DetailsImmovableProperty.ZipCode;
                        sprITR2SchFAC_Sheet1.Cells[i, 2].Text = DetailsImmovableProperty.AddressOfProperty;
                        sprITR2SchFAC_Sheet1.Cells[i, 3].Value = DetailsImmovableProperty.Ownership;
                        // The acquisition date is written only when it parses as a date. It is
                        // then re-rendered as day/month/year, so a parsable value such as
                        // 2020-04-15 becomes 15/04/2020. Otherwise column 4 of that row is not
                        // touched and keeps whatever it held before.
                        if (Information.IsDate(DetailsImmovableProperty.DateOfAcq))
                            sprITR2SchFAC_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(DetailsImmovableProperty.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAC_Sheet1.Cells[i, 5].Value = DetailsImmovableProperty.TotalInvestment;
                        sprITR2SchFAC_Sheet1.Cells[i, 6].Value = DetailsImmovableProperty.IncDrvProperty;
                        sprITR2SchFAC_Sheet1.Cells[i, 7].Text = DetailsImmovableProperty.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[i, 8].Value = DetailsImmovableProperty.IncTaxAmt;
                        sprITR2SchFAC_Sheet1.Cells[i, 9].Value = DetailsImmovableProperty.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[i, 10].Text = DetailsImmovableProperty.IncTaxSchNo;
                        i += 1;
                    }
                }

                // Reset for the other-assets section on sprITR2SchFAD. It mirrors the immovable
                // property layout, with the ZIP code in column 11 and the date in column 4.
                i = 0;
                if (ITR5.ScheduleFA.DetailsOthAssets is not null)
                {
                    foreach (DetailsOthAssetsJson DetailsOthAssets in ITR5.ScheduleFA.DetailsOthAssets)
                    {
                        if (i >= sprITR2SchFAD_Sheet1.RowCount - 1)
                            sprITR2SchFAD_Sheet1.RowCount += 1;
                        sprITR2SchFAD_Sheet1.Cells[i, 0].Text = DetailsOthAssets.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[i, 1].Text = DetailsOthAssets.CountryCodeExcludingIndia;
                        sprITR2SchFAD_Sheet1.Cells[i, 11].Text = DetailsOthAssets.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[i, 2].Text = DetailsOthAssets.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 3].Value = DetailsOthAssets.Ownership;
                        // Same date rule as the property sheet: only a value that parses as a date
                        // is reformatted to dd/MM/yyyy and written.
                        if (Information.IsDate(DetailsOthAssets.DateOfAcq))
                            sprITR2SchFAD_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(DetailsOthAssets.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAD_Sheet1.Cells[i, 5].Value = DetailsOthAssets.TotalInvestment;
                        sprITR2SchFAD_Sheet1.Cells[i, 6].Value = DetailsOthAssets.IncDrvAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 7].Text = DetailsOthAssets.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[i, 8].Value = DetailsOthAssets.IncTaxAmt;
                        sprITR2SchFAD_Sheet1.Cells[i, 9].Value = DetailsOthAssets.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[i, 10].Text = DetailsOthAssets.IncTaxSchNo;
                        i += 1;
                    }
                }

                // Reset for the signing-authority accounts section on sprITR2SchFAE.
                i = 0;
                if (ITR5.ScheduleFA.DetailsOfAccntsHvngSigningAuth is not null)
                {
                    foreach (DetailsOfAccntsHvngSigningAuthJson DetailsOfAccntsHvngSigningAuth in ITR5.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (i >= sprITR2SchFAE_Sheet1.RowCount - 1)
                            sprITR2SchFAE_Sheet1.RowCount += 1;
                        sprITR2SchFAE_Sheet1.Cells[i, 0].Text = DetailsOfAccntsHvngSigningAuth.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 1].Text = DetailsOfAccntsHvngSigningAuth.AddressOfInstitution;
                        // On this sheet the country name, country code and ZIP code occupy the
                        // trailing columns 10 to 12. The institution details start at column 0.
                        sprITR2SchFAE_Sheet1.Cells[i, 10].Text = DetailsOfAccntsHvngSigningAuth.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[i, 11].Text = DetailsOfAccntsHvngSigningAuth.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[i, 12].Text = DetailsOfAccntsHvngSigningAuth.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[i, 2].Text = DetailsOfAccntsHvngSigningAuth.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[i, 3].Text = DetailsOfAccntsHvngSigningAuth.InstitutionAccountNumber;
                        sprITR2SchFAE_Sheet1.Cells[i, 4].Value = DetailsOfAccntsHvngSigningAuth.PeakBalanceOrInvestment;
                        // Case-sensitive binary comparison, so only an exact "Y" shows Yes. Every
                        // other value, including "y" or an empty string, is displayed as No.
                        if (Operators.CompareString(DetailsOfAccntsHvngSigningAuth.IncAccuredTaxFlag, "Y", false) == 0)
                            sprITR2SchFAE_Sheet1.Cells[i, 5].Text = "Yes";
                        else
                            sprITR2SchFAE_Sheet1.Cells[i, 5].Text = "No";
                        // Accrued and offered amounts are stored as text. The schedule reference
                        // in column 8 is set through Value.
                        sprITR2SchFAE_Sheet1.Cells[i, 6].Text = Conversions.ToString(DetailsOfAccntsHvngSigningAuth.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[i, 7].Text = Conversions.ToString(DetailsOfAccntsHvngSigningAuth.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[i, 8].Value = DetailsOfAccntsHvngSigningAuth.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[i, 9].Text = DetailsOfAccntsHvngSigningAuth.IncOfferedSchNo;
                        i += 1;
                    }
                }

                // Reset for the section on trusts outside India, on sprITR2SchFAF, which uses
                // columns 0 to 16 with the ZIP code last.
                i = 0;
                if (ITR5.ScheduleFA.DetailsOfTrustOutIndiaTrustee is not null)
                {
                    foreach (DetailsOfTrustOutIndiaTrusteeJson DetailsOfTrustOutIndiaTrustee in ITR5.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (i >= sprITR2SchFAF_Sheet1.RowCount - 1)
                            sprITR2SchFAF_Sheet1.RowCount += 1;
                        sprITR2SchFAF_Sheet1.Cells[i, 0].Text = DetailsOfTrustOutIndiaTrustee.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[i, 1].Text = Conversions.ToString(DetailsOfTrustOutIndiaTrustee.GetHashCode());
                        sprITR2SchFAF_Sheet1.Cells[i, 16].Text = DetailsOfTrustOutIndiaTrustee.ZipCode;
                        // Columns 2 to 9 pair the trust, other trustees, settlor and beneficiaries
                        // as name and address, one after the other.
                        sprITR2SchFAF_Sheet1.Cells[i, 2].Text = DetailsOfTrustOutIndiaTrustee.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 3].Text = DetailsOfTrustOutIndiaTrustee.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 4].Text = DetailsOfTrustOutIndiaTrustee.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 5].Text = DetailsOfTrustOutIndiaTrustee.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 6].Text = DetailsOfTrustOutIndiaTrustee.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 7].Text = DetailsOfTrustOutIndiaTrustee.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 8].Text = DetailsOfTrustOutIndiaTrustee.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 9].Text = DetailsOfTrustOutIndiaTrustee.AddressOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 10].Text = DetailsOfTrustOutIndiaTrustee.DateHeld;
                        // Unlike the signing-authority sheet, this is a three-way mapping. "Y"
                        // gives Yes and "N" gives No. Any other value writes nothing, so column 11
                        // keeps its previous content for that row.
                        if (Operators.CompareString(DetailsOfTrustOutIndiaTrustee.IncDrvTaxFlag, "Y", false) == 0)
                            sprITR2SchFAF_Sheet1.Cells[i, 11].Text = "Yes";
                        else if (Operators.CompareString(DetailsOfTrustOutIndiaTrustee.IncDrvTaxFlag, "N", false) == 0)
                            sprITR2SchFAF_Sheet1.Cells[i, 11].Text = "No";
                        // Derived and offered income amounts are written as their string form. The
                        // offered schedule in column 14 goes through Value.
                        sprITR2SchFAF_Sheet1.Cells[i, 12].Text = Conversions.ToString(DetailsOfTrustOutIndiaTrustee.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[i, 13].Text = Conversions.ToString(DetailsOfTrustOutIndiaTrustee.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[i, 14].Value = DetailsOfTrustOutIndiaTrustee.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[i, 15].Text = DetailsOfTrustOutIndiaTrustee.IncOfferedSchNo;
                        i += 1;
                    }
                }

                // Reset for the section on other-source income outside India, on sprITR2SchFAG,
                // with the ZIP code in column 10.
                i = 0;
                if (ITR5.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia is not null)
                {
                    foreach (DetailsOfOthSourcesIncOutsideIndiaJson DetailsOfOthSourcesIncOutsideIndia in ITR5.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (i >= sprITR2SchFAG_Sheet1.RowCount - 1)
                            sprITR2SchFAG_Sheet1.RowCount += 1;
                        sprITR2SchFAG_Sheet1.Cells[i, 0].Text = DetailsOfOthSourcesIncOutsideIndia.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[i, 1].Text = DetailsOfOthSourcesIncOutsideIndia.CountryCodeExcludingIndia;
                        // The ZIP code is written ahead of the name and address, but it lands in
                        // the sheet's last column.
                        sprITR2SchFAG_Sheet1.Cells[i, 10].Text = DetailsOfOthSourcesIncOutsideIndia.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[i, 2].Text = DetailsOfOthSourcesIncOutsideIndia.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 3].Text = DetailsOfOthSourcesIncOutsideIndia.AddressOfPerson;
                        // Income derived is converted to text for a Text cell. The nature of
                        // income that follows is already a string.
                        sprITR2SchFAG_Sheet1.Cells[i, 4].Text = Conversions.ToString(DetailsOfOthSourcesIncOutsideIndia.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[i, 5].Text = DetailsOfOthSourcesIncOutsideIndia.NatureOfInc;
                        // Same three-way flag handling as the trust sheet: only an exact "Y" or
                        // "N" sets column 6, and any other value leaves it unchanged.
                        if (Operators.CompareString(DetailsOfOthSourcesIncOutsideIndia.IncDrvTaxFlag, "Y", false) == 0)
                            sprITR2SchFAG_Sheet1.Cells[i, 6].Text = "Yes";
                        else if (Operators.CompareString(DetailsOfOthSourcesIncOutsideIndia.IncDrvTaxFlag, "N", false) == 0)
                            sprITR2SchFAG_Sheet1.Cells[i, 6].Text = "No";
                        // Offered amount as text, offered schedule through Value and schedule
                        // number as text, in columns 7 to 9.
                        sprITR2SchFAG_Sheet1.Cells[i, 7].Text = Conversions.ToString(DetailsOfOthSourcesIncOutsideIndia.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[i, 8].Value = DetailsOfOthSourcesIncOutsideIndia.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[i, 9].Text = DetailsOfOthSourcesIncOutsideIndia.IncOfferedSchNo;
                        i += 1;
                    }
                }
            }
        }

        #endregion


        #region Advance Event

        /// <summary>
        /// Raised by the spread when the user moves past the edge of sprSchBA's cells. Moving
        /// forward appends one row so entry can continue, while moving backward does nothing.
        /// </summary>
        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
        {
            // Only a forward advance grows the sheet. Each forward advance adds exactly one row.
            if (e.AdvanceNext)
                sprSchBA_Sheet1.RowCount += 1;
        }

        #endregion


        /// <summary>
        /// Steps the tab control back by one page. On the first page (index 0) nothing happens, so
        /// Prev does not wrap around.
        /// </summary>
        private void btnPrev_Click(object sender, EventArgs e)
        {
            // The guard keeps SelectTab from being asked for index -1 when the first tab is
            // already selected.
            if (TabControl1.SelectedIndex > 0)
                TabControl1.SelectTab(TabControl1.SelectedIndex - 1);
        }

        /// <summary>
        /// Steps the tab control forward by one page and wraps to the first page from the last one.
        /// </summary>
        private void btnNext_Click(object sender, EventArgs e)
        {
            // Below the last index, move to the next tab. On the last tab the else branch computes
            // SelectedIndex - (TabCount - 1), which is always 0 there. For example, with 5 tabs at
            // index 4 it gives 4 - 4 = 0.
            if (TabControl1.SelectedIndex < TabControl1.TabCount - 1)
                TabControl1.SelectTab(TabControl1.SelectedIndex + 1);
            else
                TabControl1.SelectTab(TabControl1.SelectedIndex - (TabControl1.TabCount - 1));
        }
    }
}
