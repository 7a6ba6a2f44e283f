/*
 * Copies an imported ITR7 JSON object into the form's FarPoint spreadsheet grids and text boxes.
 * It covers the foreign tax-relief schedule and each foreign-asset sub-list. ImportSchedule_TR1_FA
 * only reads from the passed object and writes into the controls. Each sub-list follows the same
 * routine: skip it if it is absent, reset the class-level counter i to 0, then walk the list and
 * fill one grid row per item, adding rows as needed. Dates are reformatted to dd/MM/yyyy.
 * "Y"/"YES" flags are turned into "Yes"/"No" display text. Cells with nothing to write are left
 * untouched, so they keep whatever content they already held.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// Fills the Schedule TR controls first and then the Schedule FA grids; the two halves are
        /// independent, so either may be absent. Each grid's rows are filled from index 0 in list
        /// order, and the shared counter i is reset before every list so one list never continues
        /// at the row where another stopped.
        /// </summary>
        private void ImportSchedule_TR1_FA(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            // When ScheduleTR1 is missing, the whole TR block is skipped, including the totals,
            // the flag combo and the refund fields, so those controls keep their current contents.
            if (!Information.IsNothing(ITR7.ScheduleTR1))
            {
                // Only the row list is optional here; the totals below are still written when
                // ScheduleTR1 exists but has no ScheduleTR entries.
                if (!Information.IsNothing(ITR7.ScheduleTR1.ScheduleTR))
                {
                    // i is not declared in this method, so it is shared with the rest of the
                    // class; it serves as the target row index for the foreach below.
                    i = 0;
                    foreach (var ScheduleTRData in ITR7.ScheduleTR1.ScheduleTR)
                    {
                        // Runs before each row is written, so row i always exists when written. It
                        // adds one row per pass until RowCount reaches Count + 2. For example,
                        // with 3 items and RowCount 2, the row count goes 3, 4, 5; with 3 items
                        // and RowCount 10, nothing is added. Rows beyond the item count are
                        // neither removed nor cleared.
                        if (ITR7.ScheduleTR1.ScheduleTR.Count >= sprITR2SchdTR_Sheet1.RowCount - 1)
                        {
                            sprITR2SchdTR_Sheet1.RowCount += 1;
                        }
                        // Identifying strings go through Text. Amounts and coded values in this
                        // method go through Value, which leaves formatting to the column's cell
                        // type.
                        sprITR2SchdTR_Sheet1.Cells[i, 0].Text = ScheduleTRData.CountryName;
                        sprITR2SchdTR_Sheet1.Cells[i, 1].Text = ScheduleTRData.CountryCode;
                        sprITR2SchdTR_Sheet1.Cells[i, 2].Text = ScheduleTRData.TaxIdentificationNo;
                        // Columns 3 and 4 receive the tax paid abroad and the relief claimed;
                        // their numeric display depends on how those spreadsheet columns are set
                        // up.
                        sprITR2SchdTR_Sheet1.Cells[i, 3].Value = ScheduleTRData.TaxPaidOutsideIndia;
                        sprITR2SchdTR_Sheet1.Cells[i, 4].Value = ScheduleTRData.TaxReliefOutsideIndia;
                        sprITR2SchdTR_Sheet1.Cells[i, 5].Text = ScheduleTRData.ReliefClaimedUsSection;
                        i += 1;
                    }
                }
                // The three totals are copied from the JSON as they are and are not recomputed
                // from the rows written above.
                txtTotTaxOnFSI.Text = Conversions.ToString(ITR7.ScheduleTR1.TotalTaxOutsideIndia);
                txtTotIncDTAAppl.Text = Conversions.ToString(ITR7.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
                txtTotIncDTANotAppl.Text = Conversions.ToString(ITR7.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
                // The comparison is ordinal and case-sensitive: only exactly "YES" shows "Yes",
                // and "Yes", "yes", an empty string or any other value all show "No".
                cboTR.Text = Conversions.ToString(Interaction.IIf(string.CompareOrdinal(ITR7.ScheduleTR1.TaxPaidOutsideIndFlg, "YES") == 0, "Yes", "No"));
                // The refund amount and the assessment year below are only written when present,
                // so an import without them leaves the text boxes' earlier text in place.
                if (!Information.IsNothing(ITR7.ScheduleTR1.AmtTaxRefunded))
                {
                    txtTotalTaxRefund.Text = Conversions.ToString(ITR7.ScheduleTR1.AmtTaxRefunded);
                }
                if (!Information.IsNothing(ITR7.ScheduleTR1.AssmtYrTaxRelief))
                {
                    txtTaxReliefAY.Text = ITR7.ScheduleTR1.AssmtYrTaxRelief;
                }
            }
            // Schedule FA holds several independent lists, each mapped to its own grid, and each
            // one is checked separately for absence.
            if (!Information.IsNothing(ITR7.ScheduleFA))
            {
                // Bank accounts go to sprSchITR2FAA_Sheet1, using the same grow-then-write pattern
                // and shared i as the TR rows.
                if (!Information.IsNothing(ITR7.ScheduleFA.DetailsForiegnBank))
                {
                    i = 0;
                    foreach (var DetailsForiegnBankData in ITR7.ScheduleFA.DetailsForiegnBank)
                    {
                        if (ITR7.ScheduleFA.DetailsForiegnBank.Count >= sprSchITR2FAA_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FAA_Sheet1.RowCount += 1;
                        }
                        sprSchITR2FAA_Sheet1.Cells[i, 0].Text = DetailsForiegnBankData.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[i, 1].Text = DetailsForiegnBankData.CountryCode;
                        sprSchITR2FAA_Sheet1.Cells[i, 2].Text = DetailsForiegnBankData.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[i, 3].Text = DetailsForiegnBankData.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[i, 4].Text = DetailsForiegnBankData.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[i, 5].Text = DetailsForiegnBankData.ForeignAccountNumber;
                        // OwnerStatus is set through Value rather than Text, so the cell type
                        // decides how the code is shown.
                        sprSchITR2FAA_Sheet1.Cells[i, 6].Value = DetailsForiegnBankData.OwnerStatus;
                        // IsDate is checked before ToDate so that an unparseable string skips the
                        // cell instead of making the conversion throw; in both skip cases the date
                        // cell keeps its previous text.
                        if (!Information.IsNothing(DetailsForiegnBankData.AccOpenDate) && Information.IsDate(DetailsForiegnBankData.AccOpenDate))
                        {
                            // A parseable value such as "2019-04-01" is reformatted to
                            // "01/04/2019". The parse goes through the Visual Basic date
                            // conversion, so an ambiguous day/month string is read by the current
                            // culture's rules.
                            sprSchITR2FAA_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(DetailsForiegnBankData.AccOpenDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FAA_Sheet1.Cells[i, 8].Value = DetailsForiegnBankData.PeakBalanceDuringYear;
                        sprSchITR2FAA_Sheet1.Cells[i, 9].Value = DetailsForiegnBankData.ClosingBalance;
                        sprSchITR2FAA_Sheet1.Cells[i, 10].Value = DetailsForiegnBankData.IntrstAccured;
                        i += 1;
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleFA.DtlsForeignCustodialAcc))
                {
                    i = 0;
                    foreach (var DtlsForeignCustodialAccData in ITR7.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        // Custodial accounts go to sprSchITR2FA2_Sheet1, which has one more column
                        // than the bank grid; column 11 holds the nature of the amount.
                        if (ITR7.ScheduleFA.DtlsForeignCustodialAcc.Count >= sprSchITR2FA2_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FA2_Sheet1.RowCount += 1;
                        }
                        sprSchITR2FA2_Sheet1.Cells[i, 0].Text = DtlsForeignCustodialAccData.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[i, 1].Text = DtlsForeignCustodialAccData.CountryCode;
                        sprSchITR2FA2_Sheet1.Cells[i, 2].Text = DtlsForeignCustodialAccData.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[i, 3].Text = DtlsForeignCustodialAccData.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[i, 4].Text = DtlsForeignCustodialAccData.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[i, 5].Text = DtlsForeignCustodialAccData.AccountNumber;
                        sprSchITR2FA2_Sheet1.Cells[i, 6].Value = DtlsForeignCustodialAccData.Status;
                        // Same guarded date handling as for bank accounts: the opening date is
                        // written only when present and parseable.
                        if (!Information.IsNothing(DtlsForeignCustodialAccData.AccOpenDate) && Information.IsDate(DtlsForeignCustodialAccData.AccOpenDate))
                        {
                            sprSchITR2FA2_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(DtlsForeignCustodialAccData.AccOpenDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FA2_Sheet1.Cells[i, 8].Value = DtlsForeignCustodialAccData.PeakBalanceDuringPeriod;
                        sprSchITR2FA2_Sheet1.Cells[i, 9].Value = DtlsForeignCustodialAccData.ClosingBalance;
                        sprSchITR2FA2_Sheet1.Cells[i, 10].Value = DtlsForeignCustodialAccData.GrossAmtPaidCredited;
                        // NatureOfAmount is assigned through Value, like the amounts, rather than
                        // through Text.
                        sprSchITR2FA2_Sheet1.Cells[i, 11].Value = DtlsForeignCustodialAccData.NatureOfAmount;
                        i += 1;
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleFA.DtlsForeignEquityDebtInterest))
                {
                    i = 0;
                    foreach (var DtlsForeignEquityDebtInterestData in ITR7.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        // Equity and debt interests go to sprSchITR2FA3_Sheet1. Here the
                        // acquisition date sits in column 6 and the amounts follow from column 7,
                        // so the date is one column earlier than in the account grids.
                        if (ITR7.ScheduleFA.DtlsForeignEquityDebtInterest.Count >= sprSchITR2FA3_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FA3_Sheet1.RowCount += 1;
                        }
                        sprSchITR2FA3_Sheet1.Cells[i, 0].Text = DtlsForeignEquityDebtInterestData.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[i, 1].Text = DtlsForeignEquityDebtInterestData.CountryCode;
                        sprSchITR2FA3_Sheet1.Cells[i, 2].Text = DtlsForeignEquityDebtInterestData.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 3].Text = DtlsForeignEquityDebtInterestData.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 4].Text = DtlsForeignEquityDebtInterestData.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[i, 5].Text = DtlsForeignEquityDebtInterestData.NatureOfEntity;
                        // A missing or non-date acquisition date leaves column 6 unchanged for
                        // that row.
                        if (!Information.IsNothing(DtlsForeignEquityDebtInterestData.InterestAcquiringDate) && Information.IsDate(DtlsForeignEquityDebtInterestData.InterestAcquiringDate))
                        {
                            sprSchITR2FA3_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(DtlsForeignEquityDebtInterestData.InterestAcquiringDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FA3_Sheet1.Cells[i, 7].Value = DtlsForeignEquityDebtInterestData.InitialValOfInvstmnt;
                        sprSchITR2FA3_Sheet1.Cells[i, 8].Value = DtlsForeignEquityDebtInterestData.PeakBalanceDuringPeriod;
                        sprSchITR2FA3_Sheet1.Cells[i, 9].Value = DtlsForeignEquityDebtInterestData.ClosingBalance;
                        sprSchITR2FA3_Sheet1.Cells[i, 10].Value = DtlsForeignEquityDebtInterestData.TotGrossAmtPaidCredited;
                        sprSchITR2FA3_Sheet1.Cells[i, 11].Value = DtlsForeignEquityDebtInterestData.TotGrossProceeds;
                        i += 1;
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleFA.DtlsForeignCashValueInsurance))
                {
                    i = 0;
                    foreach (var DtlsForeignCashValueInsuranceData in ITR7.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        // Cash-value insurance contracts go to sprSchITR2FA4_Sheet1, the narrowest
                        // FA grid, with eight columns written (0 to 7).
                        if (ITR7.ScheduleFA.DtlsForeignCashValueInsurance.Count >= sprSchITR2FA4_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FA4_Sheet1.RowCount += 1;
                        }
                        sprSchITR2FA4_Sheet1.Cells[i, 0].Text = DtlsForeignCashValueInsuranceData.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[i, 1].Text = DtlsForeignCashValueInsuranceData.CountryCode;
                        sprSchITR2FA4_Sheet1.Cells[i, 2].Text = DtlsForeignCashValueInsuranceData.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[i, 3].Text = DtlsForeignCashValueInsuranceData.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[i, 4].Text = DtlsForeignCashValueInsuranceData.ZipCode;
                        // The contract date goes into column 5, immediately after the zip code,
                        // and is guarded the same way as the other dates.
                        if (!Information.IsNothing(DtlsForeignCashValueInsuranceData.ContractDate) && Information.IsDate(DtlsForeignCashValueInsuranceData.ContractDate))
                        {
                            sprSchITR2FA4_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(DtlsForeignCashValueInsuranceData.ContractDate), "dd/MM/yyyy");
                        }
                        sprSchITR2FA4_Sheet1.Cells[i, 6].Value = DtlsForeignCashValueInsuranceData.CashValOrSurrenderVal;
                        sprSchITR2FA4_Sheet1.Cells[i, 7].Value = DtlsForeignCashValueInsuranceData.TotGrossAmtPaidCredited;
                        i += 1;
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleFA.DetailsFinancialInterest))
                {
                    i = 0;
                    foreach (var DetailsFinancialInterestData in ITR7.ScheduleFA.DetailsFinancialInterest)
                    {
                        // Financial interests go to sprITR2SchFAB_Sheet1. Unlike the earlier FA
                        // grids, this one keeps the zip code in its last column rather than next
                        // to the country fields.
                        if (ITR7.ScheduleFA.DetailsFinancialInterest.Count >= sprITR2SchFAB_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAB_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAB_Sheet1.Cells[i, 0].Text = DetailsFinancialInterestData.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[i, 1].Text = DetailsFinancialInterestData.CountryCode;
                        // Column 13 is written before columns 2 to 12; because each assignment
                        // targets a fixed index, the order of statements does not affect the
                        // result.
                        sprITR2SchFAB_Sheet1.Cells[i, 13].Text = DetailsFinancialInterestData.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[i, 2].Text = DetailsFinancialInterestData.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 3].Text = DetailsFinancialInterestData.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 4].Text = DetailsFinancialInterestData.AddressOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 5].Value = DetailsFinancialInterestData.NatureOfInt;
                        // DateHeld is written to column 6 only when present and parseable.
                        if (!Information.IsNothing(DetailsFinancialInterestData.DateHeld) && Information.IsDate(DetailsFinancialInterestData.DateHeld))
                        {
                            sprITR2SchFAB_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(DetailsFinancialInterestData.DateHeld), "dd/MM/yyyy");
                        }
                        sprITR2SchFAB_Sheet1.Cells[i, 7].Value = DetailsFinancialInterestData.TotalInvestment;
                        sprITR2SchFAB_Sheet1.Cells[i, 8].Value = DetailsFinancialInterestData.IncFromInt;
                        sprITR2SchFAB_Sheet1.Cells[i, 9].Text = DetailsFinancialInterestData.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[i, 10].Value = DetailsFinancialInterestData.IncTaxAmt;
                        // Columns 10 to 12 take the taxable amount, the schedule and the schedule
                        // number, all through Value.
                        sprITR2SchFAB_Sheet1.Cells[i, 11].Value = DetailsFinancialInterestData.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[i, 12].Value = DetailsFinancialInterestData.IncTaxSchNo;
                        i += 1;
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleFA.DetailsImmovableProperty))
                {
                    i = 0;
                    foreach (var DetailsImmovablePropertyData in ITR7.ScheduleFA.DetailsImmovableProperty)
                    {
                        // Immovable property goes to sprITR2SchFAC_Sheet1, with the zip code in
                        // column 11.
                        if (ITR7.ScheduleFA.DetailsImmovableProperty.Count >= sprITR2SchFAC_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAC_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAC_Sheet1.Cells[i, 0].Text = DetailsImmovablePropertyData.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[i, 1].Text = DetailsImmovablePropertyData.CountryCode;
                        sprITR2SchFAC_Sheet1.Cells[i, 11].Text = DetailsImmovablePropertyData.ZipCode;
                        // Only the property address has a null guard among this grid's text
                        // fields. A missing address leaves column 2 as it was, while the other
                        // text fields are assigned without a check.
                        if (!Information.IsNothing(DetailsImmovablePropertyData.AddressOfProperty))
                        {
                            sprITR2SchFAC_Sheet1.Cells[i, 2].Text = DetailsImmovablePropertyData.AddressOfProperty;
                        }
                        // Ownership goes through Value, leaving its display to the column's cell
                        // type.
                        sprITR2SchFAC_Sheet1.Cells[i, 3].Value = DetailsImmovablePropertyData.Ownership;
                        if (!Information.IsNothing(DetailsImmovablePropertyData.DateOfAcq) && Information.IsDate(DetailsImmovablePropertyData.DateOfAcq))
                        {
                            sprITR2SchFAC_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(DetailsImmovablePropertyData.DateOfAcq), "dd/MM/yyyy");
                        }
                        sprITR2SchFAC_Sheet1.Cells[i, 5].Value = DetailsImmovablePropertyData.TotalInvestment;
                        sprITR2SchFAC_Sheet1.Cells[i, 6].Value = DetailsImmovablePropertyData.IncDrvProperty;
                        sprITR2SchFAC_Sheet1.Cells[i, 7].Value = DetailsImmovablePropertyData.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[i, 8].Value = DetailsImmovablePropertyData.IncTaxAmt;
                        sprITR2SchFAC_Sheet1.Cells[i, 9].Value = DetailsImmovablePropertyData.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[i, 10].Value = DetailsImmovablePropertyData.IncTaxSchNo;
                        i += 1;
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleFA.DetailsOthAssets))
                {
                    i = 0;
                    foreach (var DetailsOthAssetsData in ITR7.ScheduleFA.DetailsOthAssets)
                    {
                        // Other assets go to sprITR2SchFAD_Sheet1, which uses the same column
                        // layout as the immovable-property grid: zip code in 11, acquisition date
                        // in 4, income fields in 5 to 10.
                        if (ITR7.ScheduleFA.DetailsOthAssets.Count >= sprITR2SchFAD_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAD_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAD_Sheet1.Cells[i, 0].Text = DetailsOthAssetsData.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[i, 1].Text = DetailsOthAssetsData.CountryCode;
                        // As in the FAC grid, the zip code is placed after all the income columns.
                        sprITR2SchFAD_Sheet1.Cells[i, 11].Text = DetailsOthAssetsData.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[i, 2].Text = DetailsOthAssetsData.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 3].Value = DetailsOthAssetsData.Ownership;
                        if (!Information.IsNothing(DetailsOthAssetsData.DateOfAcq) && Information.IsDate(DetailsOthAssetsData.DateOfAcq))
                        {
                            sprITR2SchFAD_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(DetailsOthAssetsData.DateOfAcq), "dd/MM/yyyy");
                        }
                        sprITR2SchFAD_Sheet1.Cells[i, 5].Value = DetailsOthAssetsData.TotalInvestment;
                        sprITR2SchFAD_Sheet1.Cells[i, 6].Value = DetailsOthAssetsData.IncDrvAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 7].Value = DetailsOthAssetsData.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[i, 8].Value = DetailsOthAssetsData.IncTaxAmt;
                        sprITR2SchFAD_Sheet1.Cells[i, 9].Value = DetailsOthAssetsData.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[i, 10].Value = DetailsOthAssetsData.IncTaxSchNo;
                        i += 1;
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
                {
                    i = 0;
                    foreach (var DetailsOfAccntsHvngSigningAuthData in ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        // Accounts with signing authority go to sprITR2SchFAE_Sheet1. This grid
                        // reverses the usual layout: institution details start at column 0, and
                        // country name, country code and zip code occupy columns 10 to 12.
                        if (ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Count >= sprITR2SchFAE_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAE_Sheet1.RowCount += 1;
                        }
                        // The country fields are written first but land in the last three columns
                        // of the row.
                        sprITR2SchFAE_Sheet1.Cells[i, 10].Text = DetailsOfAccntsHvngSigningAuthData.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[i, 11].Text = DetailsOfAccntsHvngSigningAuthData.CountryCode;
                        sprITR2SchFAE_Sheet1.Cells[i, 12].Text = DetailsOfAccntsHvngSigningAuthData.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[i, 0].Text = DetailsOfAccntsHvngSigningAuthData.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 1].Text = DetailsOfAccntsHvngSigningAuthData.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 2].Text = DetailsOfAccntsHvngSigningAuthData.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[i, 3].Text = DetailsOfAccntsHvngSigningAuthData.InstitutionAccountNumber;
                        sprITR2SchFAE_Sheet1.Cells[i, 4].Value = DetailsOfAccntsHvngSigningAuthData.PeakBalanceOrInvestment;
                        // Only exactly "Y" (ordinal, case-sensitive) yields "Yes"; any other flag
                        // value shows "No".
                        sprITR2SchFAE_Sheet1.Cells[i, 5].Text = Conversions.ToString(Interaction.IIf(string.CompareOrdinal(DetailsOfAccntsHvngSigningAuthData.IncAccuredTaxFlag, "Y") == 0, "Yes", "No"));
                        sprITR2SchFAE_Sheet1.Cells[i, 6].Value = DetailsOfAccntsHvngSigningAuthData.IncAccuredInAcc;
                        sprITR2SchFAE_Sheet1.Cells[i, 7].Value = DetailsOfAccntsHvngSigningAuthData.IncOfferedAmt;
                        sprITR2SchFAE_Sheet1.Cells[i, 8].Value = DetailsOfAccntsHvngSigningAuthData.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[i, 9].Text = DetailsOfAccntsHvngSigningAuthData.IncOfferedSchNo;
                        i += 1;
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
                {
                    i = 0;
                    foreach (var DetailsOfTrustOutIndiaTrusteeData in ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        // Trusts where the filer is a trustee go to sprITR2SchFAF_Sheet1, the
                        // widest grid here, with columns 0 to 16. The zip code is in column 16.
                        if (ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Count >= sprITR2SchFAF_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAF_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAF_Sheet1.Cells[i, 0].Text = DetailsOfTrustOutIndiaTrusteeData.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[i, 1].Text = DetailsOfTrustOutIndiaTrusteeData.CountryCode;
                        // The zip code is kept apart from the country columns, at the far right of
                        // the row.
                        sprITR2SchFAF_Sheet1.Cells[i, 16].Text = DetailsOfTrustOutIndiaTrusteeData.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[i, 2].Text = DetailsOfTrustOutIndiaTrusteeData.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 3].Text = DetailsOfTrustOutIndiaTrusteeData.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 4].Text = DetailsOfTrustOutIndiaTrusteeData.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 5].Text = DetailsOfTrustOutIndiaTrusteeData.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 6].Text = DetailsOfTrustOutIndiaTrusteeData.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 7].Text = DetailsOfTrustOutIndiaTrusteeData.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 8].Text = DetailsOfTrustOutIndiaTrusteeData.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 9].Text = DetailsOfTrustOutIndiaTrusteeData.AddressOfBeneficiaries;
                        if (!Information.IsNothing(DetailsOfTrustOutIndiaTrusteeData.DateHeld) && Information.IsDate(DetailsOfTrustOutIndiaTrusteeData.DateHeld))
                        {
                            sprITR2SchFAF_Sheet1.Cells[i, 10].Text = Strings.Format(Conversions.ToDate(DetailsOfTrustOutIndiaTrusteeData.DateHeld), "dd/MM/yyyy");
                        }
                        // The income-taxable flag is converted like the other single-letter flags:
                        // "Y" gives "Yes", and anything else gives "No".
                        sprITR2SchFAF_Sheet1.Cells[i, 11].Text = Conversions.ToString(Interaction.IIf(string.CompareOrdinal(DetailsOfTrustOutIndiaTrusteeData.IncDrvTaxFlag, "Y") == 0, "Yes", "No"));
                        sprITR2SchFAF_Sheet1.Cells[i, 12].Value = DetailsOfTrustOutIndiaTrusteeData.IncDrvFromTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 13].Value = DetailsOfTrustOutIndiaTrusteeData.IncOfferedAmt;
                        sprITR2SchFAF_Sheet1.Cells[i, 14].Value = DetailsOfTrustOutIndiaTrusteeData.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[i, 15].Text = DetailsOfTrustOutIndiaTrusteeData.IncOfferedSchNo;
                        i += 1;
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
                {
                    i = 0;
                    foreach (var DetailsOfOthSourcesIncOutsideIndiaData in ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        // Other-source foreign income goes to sprITR2SchFAG_Sheet1, with the zip
                        // code in column 10 after the income columns.
                        if (ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Count >= sprITR2SchFAG_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAG_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAG_Sheet1.Cells[i, 0].Text = DetailsOfOthSourcesIncOutsideIndiaData.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[i, 1].Text = DetailsOfOthSourcesIncOutsideIndiaData.CountryCode;
                        // As in the FAB to FAF grids, the zip code is written out of column order
                        // to the right-hand end.
                        sprITR2SchFAG_Sheet1.Cells[i, 10].Text = DetailsOfOthSourcesIncOutsideIndiaData.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[i, 2].Text = DetailsOfOthSourcesIncOutsideIndiaData.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 3].Text = DetailsOfOthSourcesIncOutsideIndiaData.AddressOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 4].Value = DetailsOfOthSourcesIncOutsideIndiaData.IncDerived;
                        sprITR2SchFAG_Sheet1.Cells[i, 5].Value = DetailsOfOthSourcesIncOutsideIndiaData.NatureOfInc;
                        // Uses the same "Y"-only rule: a lowercase "y" or a missing flag displays
                        // "No".
                        sprITR2SchFAG_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(string.CompareOrdinal(DetailsOfOthSourcesIncOutsideIndiaData.IncDrvTaxFlag, "Y") == 0, "Yes", "No"));
                        // The offered amount is converted to a string and set as Text rather than
                        // Value, so it does not pass through the column's numeric cell type the
                        // way the amounts in the other grids do.
                        sprITR2SchFAG_Sheet1.Cells[i, 7].Text = Conversions.ToString(DetailsOfOthSourcesIncOutsideIndiaData.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[i, 8].Value = DetailsOfOthSourcesIncOutsideIndiaData.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[i, 9].Text = DetailsOfOthSourcesIncOutsideIndiaData.IncOfferedSchNo;
                        i += 1;
                    }
                }
            }
        }
    }
}
