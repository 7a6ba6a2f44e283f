/*
 * Builds the foreign-income, tax-relief, foreign-asset, spouse-apportionment and
 * assets-and-liabilities schedules of an ITR3 return object from the form's spreadsheet grids and
 * text boxes. One method walks the grids section by section and fills the ITR3 object it receives
 * by reference. It creates each schedule only when its grid or controls hold data, so a skipped
 * schedule keeps whatever ITR3 already held. Small static helpers turn cell values and text into
 * whole-number amounts and ISO dates. A per-head lookup merges several foreign-income rows of one
 * country into a single entry. That step writes a temporary marker into column 9 of the
 * foreign-income grid and clears it before moving on, so that column must be free for this use.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3U_25MainJson;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Fills ITR3 in five sections, each with its own guard; a section whose guard fails
        /// assigns nothing. Amounts pass through ToAmount, whose OverflowException is not caught
        /// here, and immovable-asset amounts pass through Conversions.ToLong, which can throw on
        /// bad text.
        /// </summary>
        private void GenerateScheduleFSITRFA5A(ref ITRJSon.ITR3JSon ITR3)
        {
            // Schedule FSI: one entry per country, with the five heads of income
            if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
            {
                // The FSI object is created whenever the grid has rows. If every row has a blank
                // country, the details list stays empty.
                ITR3.ScheduleFSI = new ITRJSon.ScheduleFSIJson();
                ITR3.ScheduleFSI.ScheduleFSIDtls = new List<ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson>();
                // Column 9 acts as a used flag. A row opens a new country entry only if it has a
                // country and no flag, and every row merged into an entry gets flagged, so later
                // rows of that country are skipped by this loop.
                int lastFsiRow = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1;
                for (int row = 0; row <= lastFsiRow; row++)
                {
                    string country = sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                    // Example: rows A/Salary, B/Salary, A/Capital Gain give two entries. Row 0
                    // opens A and flags rows 0 and 2, row 1 opens B, and row 2 is skipped as
                    // flagged. Rows with a blank country are never exported, whatever amounts they
                    // hold.
                    if (country != "" && sprITR2SchdFSI_Sheet1.Cells[row, 9].Text == "")
                    {
                        ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson details = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson();
                        // Country name, code and tax id come from the starting row only; rows
                        // merged in later add only their head amounts.
                        details.CountryName = country;
                        details.CountryCodeExcludingIndia = sprITR2SchdFSI_Sheet1.Cells[row, 1].Text;
                        details.TaxIdentificationNo = sprITR2SchdFSI_Sheet1.Cells[row, 2].Text;
                        // The start row is flagged before the head lookups. GetFsiHeadIncome does
                        // not test the flag, so it still matches this row when its search begins
                        // here.
                        sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";

                        // Running sums for this country: index 0 is income outside India, 1 is tax
                        // paid outside, 2 is tax payable in India and 3 is relief in India. They
                        // are summed unrounded and rounded once, so a total can differ from its
                        // rounded heads: heads of 10.4 and 10.4 export as 10 and 10, but the total
                        // is 21.
                        double[] totals = new double[4];
                        // Each head is searched from this row downward, and the head name must
                        // match the column 3 text exactly, including case and spacing. Earlier
                        // rows of the same country are already flagged, because this row is the
                        // first unflagged one for the country.
                        details.IncFromSal = GetFsiHeadIncome(country, row, "Salary", totals);
                        details.IncFromHP = GetFsiHeadIncome(country, row, "House Property", totals);
                        details.IncFromBusiness = GetFsiHeadIncome(country, row, "Business or Profession", totals);
                        details.IncCapGain = GetFsiHeadIncome(country, row, "Capital Gain", totals);
                        details.IncOthSrc = GetFsiHeadIncome(country, row, "Other Sources", totals);

                        // Country totals are filled only after all five lookups, so the totals
                        // array then holds every matched head.
                        details.TotalCountryWise = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalScheduleFSIIncTypeJSon();
                        details.TotalCountryWise.IncFrmOutsideInd = ToAmount(totals[0]);
                        details.TotalCountryWise.TaxPaidOutsideInd = ToAmount(totals[1]);
                        details.TotalCountryWise.TaxPayableinInd = ToAmount(totals[2]);
                        details.TotalCountryWise.TaxReliefinInd = ToAmount(totals[3]);
                        ITR3.ScheduleFSI.ScheduleFSIDtls.Add(details);
                    }
                }
            }
            // The flags are cleared on every call, even when the FSI section was skipped, so the
            // next export starts with column 9 empty. With no rows, the loop body never runs.
            int lastMarkedRow = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1;
            for (int row = 0; row <= lastMarkedRow; row++)
            {
                sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "";
            }

            // Schedule TR
            if (sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0)
            {
                // Unlike FSI, every TR row from 0 to NonEmptyRowCount - 1 is exported, including
                // rows with a blank country.
                ITR3.ScheduleTR1 = new ITRJSon.ScheduleTR1Json();
                ITR3.ScheduleTR1.ScheduleTR = new List<ITRJSon.ScheduleTR1Json.ScheduleTRJson>();
                int lastTrRow = sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1;
                for (int row = 0; row <= lastTrRow; row++)
                {
                    // One object is created per row and appended in grid order.
                    ITRJSon.ScheduleTR1Json.ScheduleTRJson relief = new ITRJSon.ScheduleTR1Json.ScheduleTRJson();
                    relief.CountryName = sprITR2SchdTR_Sheet1.Cells[row, 0].Text;
                    relief.CountryCodeExcludingIndia = sprITR2SchdTR_Sheet1.Cells[row, 1].Text;
                    relief.TaxIdentificationNo = sprITR2SchdTR_Sheet1.Cells[row, 2].Text;
                    // CellAmount reads the cell's Value through Conversion.Val, so non-numeric
                    // content becomes 0 rather than raising an error.
                    relief.TaxPaidOutsideIndia = CellAmount(sprITR2SchdTR_Sheet1.Cells[row, 3]);
                    relief.TaxReliefOutsideIndia = CellAmount(sprITR2SchdTR_Sheet1.Cells[row, 4]);
                    // The section is assigned only for a non-blank cell, so a blank cell leaves
                    // the property at its default instead of an empty string.
                    if (sprITR2SchdTR_Sheet1.Cells[row, 5].Text != "")
                    {
                        relief.ReliefClaimedUsSection = sprITR2SchdTR_Sheet1.Cells[row, 5].Text;
                    }
                    ITR3.ScheduleTR1.ScheduleTR.Add(relief);
                }
                // These totals come from the form's text boxes, not from summing the rows above,
                // so they reflect whatever those boxes currently show.
                ITR3.ScheduleTR1.TotalTaxPaidOutsideIndia = TextAmount(txtTotTaxOnFSI.Text);
                ITR3.ScheduleTR1.TotalTaxReliefOutsideIndia = TextAmount(txtTxReliefUS90A.Text);
                ITR3.ScheduleTR1.TaxReliefOutsideIndiaDTAA = TextAmount(txtTotIncDTAAppl.Text);
                ITR3.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA = TextAmount(txtTotIncDTANotAppl.Text);
                // If the combo reads exactly "Yes", the flag is YES and the refund amount and
                // assessment year are set. Otherwise a non-zero refund box still gives YES, but
                // without those two fields. Only when both tests fail is the flag NO. Example:
                // combo "No" with refund box "1500" yields YES and leaves AmtTaxRefunded unset.
                if (cboTR.Text == "Yes")
                {
                    ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
                    ITR3.ScheduleTR1.AmtTaxRefunded = TextAmount(txtTotalTaxRefund.Text);
                    ITR3.ScheduleTR1.AssmtYrTaxRelief = txtTaxReliefAY.Text;
                }
                else if (Conversion.Val(txtTotalTaxRefund.Text) != 0d)
                {
                    ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
                }
                else
                {
                    ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "NO";
                }
            }

            // Schedule FA
            if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 || sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0 || sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0
                || sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0 || sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 || sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0
                || sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 || sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 || sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0
                || sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
            {
                // Schedule FA exists when any of the ten FA grids has rows; each sub-list below is
                // then built only from its own grid.
                ITR3.ScheduleFA = new ITRJSon.ScheduleFAJson();

                if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.ScheduleFA.DetailsForiegnBank = new List<ITRJSon.ScheduleFAJson.DetailsForiegnBankJson>();
                    int lastBankRow = sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1;
                    for (int row = 0; row <= lastBankRow; row++)
                    {
                        ITRJSon.ScheduleFAJson.DetailsForiegnBankJson bank = new ITRJSon.ScheduleFAJson.DetailsForiegnBankJson();
                        bank.CountryName = sprSchITR2FAA_Sheet1.Cells[row, 0].Text;
                        bank.CountryCodeExcludingIndia = sprSchITR2FAA_Sheet1.Cells[row, 1].Text;
                        // Name and address are trimmed; country, code, zip and account number are
                        // copied exactly as shown.
                        bank.Bankname = sprSchITR2FAA_Sheet1.Cells[row, 2].Text.Trim();
                        bank.AddressOfBank = sprSchITR2FAA_Sheet1.Cells[row, 3].Text.Trim();
                        bank.ZipCode = sprSchITR2FAA_Sheet1.Cells[row, 4].Text;
                        bank.ForeignAccountNumber = sprSchITR2FAA_Sheet1.Cells[row, 5].Text;
                        // The owner status is taken from the cell's stored Value via
                        // Conversions.ToString, not from its displayed Text.
                        bank.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[row, 6].Value);
                        // A date that IsDate rejects, a blank cell included, is exported as an
                        // empty string rather than failing.
                        bank.AccOpenDate = ToIsoDate(sprSchITR2FAA_Sheet1.Cells[row, 7].Text);
                        bank.PeakBalanceDuringYear = CellAmount(sprSchITR2FAA_Sheet1.Cells[row, 8]);
                        bank.ClosingBalance = CellAmount(sprSchITR2FAA_Sheet1.Cells[row, 9]);
                        bank.IntrstAccured = CellAmount(sprSchITR2FAA_Sheet1.Cells[row, 10]);
                        ITR3.ScheduleFA.DetailsForiegnBank.Add(bank);
                    }
                }

                // This list is assigned whenever Schedule FA exists, with no row check of its own.
                // It therefore stays empty when only the other FA grids hold data.
                ITR3.ScheduleFA.DtlsForeignCustodialAcc = new List<ITRJSon.ScheduleFAJson.DtlsForeignCustodialAccJson>();
                int lastCustodialRow = sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1;
                for (int row = 0; row <= lastCustodialRow; row++)
                {
                    ITRJSon.ScheduleFAJson.DtlsForeignCustodialAccJson custodial = new ITRJSon.ScheduleFAJson.DtlsForeignCustodialAccJson();
                    custodial.CountryName = sprSchITR2FA2_Sheet1.Cells[row, 0].Text;
                    custodial.CountryCodeExcludingIndia = sprSchITR2FA2_Sheet1.Cells[row, 1].Text;
                    custodial.FinancialInstName = sprSchITR2FA2_Sheet1.Cells[row, 2].Text.Trim();
                    custodial.FinancialInstAddress = sprSchITR2FA2_Sheet1.Cells[row, 3].Text.Trim();
                    custodial.ZipCode = sprSchITR2FA2_Sheet1.Cells[row, 4].Text;
                    custodial.AccountNumber = sprSchITR2FA2_Sheet1.Cells[row, 5].Text;
                    custodial.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[row, 6].Value);
                    custodial.AccOpenDate = ToIsoDate(sprSchITR2FA2_Sheet1.Cells[row, 7].Text);
                    custodial.PeakBalanceDuringPeriod = CellAmount(sprSchITR2FA2_Sheet1.Cells[row, 8]);
                    custodial.ClosingBalance = CellAmount(sprSchITR2FA2_Sheet1.Cells[row, 9]);
                    custodial.GrossAmtPaidCredited = CellAmount(sprSchITR2FA2_Sheet1.Cells[row, 10]);
                    custodial.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[row, 11].Value);
                    ITR3.ScheduleFA.DtlsForeignCustodialAcc.Add(custodial);
                }

                // Some grids are tested with != 0 and others with > 0. A row count is not
                // negative, so both forms mean the grid has rows.
                if (sprSchITR2FA3_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR3.ScheduleFA.DtlsForeignEquityDebtInterest = new List<ITRJSon.ScheduleFAJson.DtlsForeignEquityDebtInterestJson>();
                    int lastEquityRow = sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1;
                    for (int row = 0; row <= lastEquityRow; row++)
                    {
                        ITRJSon.ScheduleFAJson.DtlsForeignEquityDebtInterestJson equity = new ITRJSon.ScheduleFAJson.DtlsForeignEquityDebtInterestJson();
                        equity.CountryName = sprSchITR2FA3_Sheet1.Cells[row, 0].Text;
                        equity.CountryCodeExcludingIndia = sprSchITR2FA3_Sheet1.Cells[row, 1].Text;
                        equity.NameOfEntity = sprSchITR2FA3_Sheet1.Cells[row, 2].Text.Trim();
                        equity.AddressOfEntity = sprSchITR2FA3_Sheet1.Cells[row, 3].Text.Trim();
                        equity.ZipCode = sprSchITR2FA3_Sheet1.Cells[row, 4].Text;
                        equity.NatureOfEntity = sprSchITR2FA3_Sheet1.Cells[row, 5].Text;
                        equity.InterestAcquiringDate = ToIsoDate(sprSchITR2FA3_Sheet1.Cells[row, 6].Text);
                        equity.InitialValOfInvstmnt = CellAmount(sprSchITR2FA3_Sheet1.Cells[row, 7]);
                        equity.PeakBalanceDuringPeriod = CellAmount(sprSchITR2FA3_Sheet1.Cells[row, 8]);
                        equity.ClosingBalance = CellAmount(sprSchITR2FA3_Sheet1.Cells[row, 9]);
                        equity.TotGrossAmtPaidCredited = CellAmount(sprSchITR2FA3_Sheet1.Cells[row, 10]);
                        equity.TotGrossProceeds = CellAmount(sprSchITR2FA3_Sheet1.Cells[row, 11]);
                        ITR3.ScheduleFA.DtlsForeignEquityDebtInterest.Add(equity);
                    }
                }

                if (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.ScheduleFA.DtlsForeignCashValueInsurance = new List<ITRJSon.ScheduleFAJson.DtlsForeignCashValueInsuranceJson>();
                    int lastInsuranceRow = sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1;
                    for (int row = 0; row <= lastInsuranceRow; row++)
                    {
                        ITRJSon.ScheduleFAJson.DtlsForeignCashValueInsuranceJson insurance = new ITRJSon.ScheduleFAJson.DtlsForeignCashValueInsuranceJson();
                        insurance.CountryName = sprSchITR2FA4_Sheet1.Cells[row, 0].Text;
                        insurance.CountryCodeExcludingIndia = sprSchITR2FA4_Sheet1.Cells[row, 1].Text;
                        insurance.FinancialInstName = sprSchITR2FA4_Sheet1.Cells[row, 2].Text.Trim();
                        insurance.FinancialInstAddress = sprSchITR2FA4_Sheet1.Cells[row, 3].Text.Trim();
                        insurance.ZipCode = sprSchITR2FA4_Sheet1.Cells[row, 4].Text;
                        insurance.ContractDate = ToIsoDate(sprSchITR2FA4_Sheet1.Cells[row, 5].Text);
                        insurance.CashValOrSurrenderVal = CellAmount(sprSchITR2FA4_Sheet1.Cells[row, 6]);
                        insurance.TotGrossAmtPaidCredited = CellAmount(sprSchITR2FA4_Sheet1.Cells[row, 7]);
                        ITR3.ScheduleFA.DtlsForeignCashValueInsurance.Add(insurance);
                    }
                }

                if (sprITR2SchFAB_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR3.ScheduleFA.DetailsFinancialInterest = new List<ITRJSon.ScheduleFAJson.DetailsFinancialInterestJson>();
                    int lastInterestRow = sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1;
                    for (int row = 0; row <= lastInterestRow; row++)
                    {
                        ITRJSon.ScheduleFAJson.DetailsFinancialInterestJson interest = new ITRJSon.ScheduleFAJson.DetailsFinancialInterestJson();
                        interest.CountryName = sprITR2SchFAB_Sheet1.Cells[row, 0].Text;
                        interest.CountryCodeExcludingIndia = sprITR2SchFAB_Sheet1.Cells[row, 1].Text;
                        // In this grid the zip code sits in the last column read, 13, after the
                        // tax-schedule columns, not beside the country.
                        interest.ZipCode = sprITR2SchFAB_Sheet1.Cells[row, 13].Text;
                        // Nature of entity is assigned only when the cell is non-blank, and it is
                        // trimmed.
                        if (sprITR2SchFAB_Sheet1.Cells[row, 2].Text != "")
                        {
                            interest.NatureOfEntity = sprITR2SchFAB_Sheet1.Cells[row, 2].Text.Trim();
                        }
                        interest.NameOfEntity = sprITR2SchFAB_Sheet1.Cells[row, 3].Text;
                        interest.AddressOfEntity = sprITR2SchFAB_Sheet1.Cells[row, 4].Text;
                        // CellValueText returns the stored Value only when the cell shows text;
                        // otherwise it returns the fallback, which here is an empty string.
                        interest.NatureOfInt = CellValueText(sprITR2SchFAB_Sheet1.Cells[row, 5], "");
                        interest.DateHeld = ToIsoDate(sprITR2SchFAB_Sheet1.Cells[row, 6].Text);
                        interest.TotalInvestment = CellAmount(sprITR2SchFAB_Sheet1.Cells[row, 7]);
                        interest.IncFromInt = CellAmount(sprITR2SchFAB_Sheet1.Cells[row, 8]);
                        interest.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[row, 9].Text);
                        interest.IncTaxAmt = CellAmount(sprITR2SchFAB_Sheet1.Cells[row, 10]);
                        interest.IncTaxSch = CellValueText(sprITR2SchFAB_Sheet1.Cells[row, 11], "");
                        interest.IncTaxSchNo = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[row, 12].Text.Trim());
                        ITR3.ScheduleFA.DetailsFinancialInterest.Add(interest);
                    }
                }

                if (sprITR2SchFAC_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR3.ScheduleFA.DetailsImmovableProperty = new List<ITRJSon.ScheduleFAJson.DetailsImmovablePropertyJson>();
                    int lastPropertyRow = sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1;
                    for (int row = 0; row <= lastPropertyRow; row++)
                    {
                        ITRJSon.ScheduleFAJson.DetailsImmovablePropertyJson property = new ITRJSon.ScheduleFAJson.DetailsImmovablePropertyJson();
                        property.CountryName = sprITR2SchFAC_Sheet1.Cells[row, 0].Text;
                        property.CountryCodeExcludingIndia = sprITR2SchFAC_Sheet1.Cells[row, 1].Text;
                        // The zip code is read from column 11, after the tax-schedule columns.
                        property.ZipCode = sprITR2SchFAC_Sheet1.Cells[row, 11].Text;
                        if (sprITR2SchFAC_Sheet1.Cells[row, 2].Text != "")
                        {
                            property.AddressOfProperty = sprITR2SchFAC_Sheet1.Cells[row, 2].Text;
                        }
                        property.Ownership = CellValueText(sprITR2SchFAC_Sheet1.Cells[row, 3], "");
                        property.DateOfAcq = ToIsoDate(sprITR2SchFAC_Sheet1.Cells[row, 4].Text);
                        property.TotalInvestment = CellAmount(sprITR2SchFAC_Sheet1.Cells[row, 5]);
                        property.IncDrvProperty = CellAmount(sprITR2SchFAC_Sheet1.Cells[row, 6]);
                        property.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[row, 7].Text);
                        property.IncTaxAmt = CellAmount(sprITR2SchFAC_Sheet1.Cells[row, 8]);
                        property.IncTaxSch = CellValueText(sprITR2SchFAC_Sheet1.Cells[row, 9], "");
                        property.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[row, 10].Text);
                        ITR3.ScheduleFA.DetailsImmovableProperty.Add(property);
                    }
                }

                if (sprITR2SchFAD_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR3.ScheduleFA.DetailsOthAssets = new List<ITRJSon.ScheduleFAJson.DetailsOthAssetsJson>();
                    int lastAssetRow = sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1;
                    for (int row = 0; row <= lastAssetRow; row++)
                    {
                        ITRJSon.ScheduleFAJson.DetailsOthAssetsJson asset = new ITRJSon.ScheduleFAJson.DetailsOthAssetsJson();
                        asset.CountryName = sprITR2SchFAD_Sheet1.Cells[row, 0].Text;
                        asset.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[row, 1].Text);
                        // As in the property grid, the zip code is in column 11, and only the
                        // country code is trimmed among the first two columns.
                        asset.ZipCode = sprITR2SchFAD_Sheet1.Cells[row, 11].Text;
                        asset.NatureOfAsset = sprITR2SchFAD_Sheet1.Cells[row, 2].Text;
                        asset.Ownership = CellValueText(sprITR2SchFAD_Sheet1.Cells[row, 3], "");
                        asset.DateOfAcq = ToIsoDate(sprITR2SchFAD_Sheet1.Cells[row, 4].Text);
                        asset.TotalInvestment = CellAmount(sprITR2SchFAD_Sheet1.Cells[row, 5]);
                        asset.IncDrvAsset = CellAmount(sprITR2SchFAD_Sheet1.Cells[row, 6]);
                        asset.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[row, 7].Text);
                        asset.IncTaxAmt = CellAmount(sprITR2SchFAD_Sheet1.Cells[row, 8]);
                        asset.IncTaxSch = CellValueText(sprITR2SchFAD_Sheet1.Cells[row, 9], "");
                        asset.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[row, 10].Text);
                        ITR3.ScheduleFA.DetailsOthAssets.Add(asset);
                    }
                }

                if (sprITR2SchFAE_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new List<ITRJSon.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson>();
                    int lastAccountRow = sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1;
                    for (int row = 0; row <= lastAccountRow; row++)
                    {
                        ITRJSon.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson account = new ITRJSon.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson();
                        // In this grid the institution's name and address come first, and the
                        // country, code and zip sit in columns 10 to 12.
                        account.NameOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[row, 0].Text);
                        account.AddressOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[row, 1].Text);
                        account.CountryName = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[row, 10].Text);
                        account.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[row, 11].Text);
                        account.ZipCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[row, 12].Text);
                        account.NameMentionedInAccnt = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[row, 2].Text);
                        account.InstitutionAccountNumber = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[row, 3].Text);
                        account.PeakBalanceOrInvestment = CellAmount(sprITR2SchFAE_Sheet1.Cells[row, 4]);
                        // A blank flag cell falls back to "N" rather than to an empty string; the
                        // trust and other-income flags below do the same.
                        account.IncAccuredTaxFlag = CellValueText(sprITR2SchFAE_Sheet1.Cells[row, 5], "N");
                        account.IncAccuredInAcc = CellAmount(sprITR2SchFAE_Sheet1.Cells[row, 6]);
                        account.IncOfferedAmt = CellAmount(sprITR2SchFAE_Sheet1.Cells[row, 7]);
                        account.IncOfferedSch = CellValueText(sprITR2SchFAE_Sheet1.Cells[row, 8], "");
                        account.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[row, 9].Text);
                        ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(account);
                    }
                }

                if (sprITR2SchFAF_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new List<ITRJSon.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson>();
                    int lastTrustRow = sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1;
                    for (int row = 0; row <= lastTrustRow; row++)
                    {
                        ITRJSon.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson trust = new ITRJSon.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson();
                        trust.CountryName = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[row, 0].Text);
                        trust.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[row, 1].Text);
                        // The zip code comes from column 16, the last column read for a trust row.
                        trust.ZipCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[row, 16].Text);
                        trust.NameOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[row, 2].Text);
                        trust.AddressOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[row, 3].Text);
                        trust.NameOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[row, 4].Text);
                        trust.AddressOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[row, 5].Text);
                        trust.NameOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[row, 6].Text);
                        trust.AddressOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[row, 7].Text);
                        trust.NameOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[row, 8].Text);
                        trust.AddressOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[row, 9].Text);
                        trust.DateHeld = ToIsoDate(sprITR2SchFAF_Sheet1.Cells[row, 10].Text);
                        trust.IncDrvTaxFlag = CellValueText(sprITR2SchFAF_Sheet1.Cells[row, 11], "N");
                        trust.IncDrvFromTrust = CellAmount(sprITR2SchFAF_Sheet1.Cells[row, 12]);
                        trust.IncOfferedAmt = CellAmount(sprITR2SchFAF_Sheet1.Cells[row, 13]);
                        trust.IncOfferedSch = CellValueText(sprITR2SchFAF_Sheet1.Cells[row, 14], "");
                        trust.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[row, 15].Text);
                        ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(trust);
                    }
                }

                if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new List<ITRJSon.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson>();
                    int lastOtherRow = sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1;
                    for (int row = 0; row <= lastOtherRow; row++)
                    {
                        ITRJSon.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson otherIncome = new ITRJSon.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson();
                        otherIncome.CountryName = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[row, 0].Text);
                        otherIncome.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[row, 1].Text);
                        // The zip code comes from column 10, after the offered-income columns.
                        otherIncome.ZipCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[row, 10].Text);
                        otherIncome.NameOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[row, 2].Text);
                        otherIncome.AddressOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[row, 3].Text);
                        otherIncome.IncDerived = CellAmount(sprITR2SchFAG_Sheet1.Cells[row, 4]);
                        otherIncome.NatureOfInc = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[row, 5].Text);
                        otherIncome.IncDrvTaxFlag = CellValueText(sprITR2SchFAG_Sheet1.Cells[row, 6], "N");
                        otherIncome.IncOfferedAmt = CellAmount(sprITR2SchFAG_Sheet1.Cells[row, 7]);
                        otherIncome.IncOfferedSch = CellValueText(sprITR2SchFAG_Sheet1.Cells[row, 8], "");
                        otherIncome.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[row, 9].Text);
                        ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(otherIncome);
                    }
                }
            }

            // Schedule 5A: apportionment of income with the spouse
            if (cboSch5A.Text == "Yes")
            {
                // Schedule 5A is built only when the combo reads exactly "Yes". The comparison is
                // ordinal, so "yes" or a blank combo skips it.
                ITR3.Schedule5A2014 = new ITRJSon.Schedule5A2014Json();
                // The spouse grid has a fixed layout: name in row 0, column 2; PAN in row 1,
                // column 2; Aadhaar in row 1, column 4; and one income head per row from 3 to 7.
                ITR3.Schedule5A2014.NameOfSpouse = sprITR2Sch5A_Sheet1.Cells[0, 2].Text;
                ITR3.Schedule5A2014.PANOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 2].Text;
                ITR3.Schedule5A2014.AadhaarOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 4].Text;
                // Rows 3 to 6 hold the four heads and row 7 the total. The total is read as
                // entered in the grid, not summed here.
                ITR3.Schedule5A2014.HPHeadIncome = GetSpouseHeadIncome(3);
                ITR3.Schedule5A2014.BusHeadIncome = GetSpouseHeadIncome(4);
                ITR3.Schedule5A2014.CapGainHeadIncome = GetSpouseHeadIncome(5);
                ITR3.Schedule5A2014.OtherSourcesHeadIncome = GetSpouseHeadIncome(6);
                ITR3.Schedule5A2014.TotalHeadIncome = GetSpouseHeadIncome(7);
            }

            // Schedule AL
            double movableTotal = 0d;
            // The sum covers column 1 of every row from 0 to the last counted row, not only the
            // rows later read into MovableAsset.
            int lastMovableRow = sprSchAlMobable_Sheet1.NonEmptyRowCount - 1;
            for (int row = 0; row <= lastMovableRow; row++)
            {
                movableTotal += Conversion.Val(sprSchAlMobable_Sheet1.Cells[row, 1].Value);
            }
            // Schedule AL is produced when income in the text box exceeds 5,000,000, the liability
            // box is non-zero, any movable amount is non-zero, or an immovable row exists.
            // Example: income 4,800,000 with empty grids and zero liability skips it, while
            // 5,000,001 includes it with zero movable amounts. Val reads only a leading number, so
            // "50,00,000" gives 50.
            if (Conversion.Val(txtBalanceTotalIncome.Text) > 5e+06 || Conversion.Val(txtScheduleAL.Text) != 0d || movableTotal != 0d || sprImmovableAsset_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleAL = new ITRJSon.ScheduleALJson();
                if (sprImmovableAsset_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.ScheduleAL.ImmovableDetails = new List<ITRJSon.ScheduleALJson.ImmovableDetailsJson>();
                    int lastImmovableRow = sprImmovableAsset_Sheet1.NonEmptyRowCount - 1;
                    for (int row = 0; row <= lastImmovableRow; row++)
                    {
                        ITRJSon.ScheduleALJson.ImmovableDetailsJson immovable = new ITRJSon.ScheduleALJson.ImmovableDetailsJson();
                        immovable.Description = sprImmovableAsset_Sheet1.Cells[row, 0].Text.Trim();
                        immovable.AddressAL = new ITRJSon.ScheduleALJson.AddressALJson();
                        immovable.AddressAL.ResidenceNo = sprImmovableAsset_Sheet1.Cells[row, 1].Text;
                        if (sprImmovableAsset_Sheet1.Cells[row, 2].Text != "")
                        {
                            immovable.AddressAL.ResidenceName = sprImmovableAsset_Sheet1.Cells[row, 2].Text;
                        }
                        immovable.AddressAL.RoadOrStreet = sprImmovableAsset_Sheet1.Cells[row, 3].Text;
                        immovable.AddressAL.LocalityOrArea = sprImmovableAsset_Sheet1.Cells[row, 4].Text;
                        immovable.AddressAL.CityOrTownOrDistrict = sprImmovableAsset_Sheet1.Cells[row, 5].Text;
                        // The state cell's text is passed to TPITRMod1.EncodeState, and its result
                        // is stored as the state code.
                        immovable.AddressAL.StateCode = TPITRMod1.EncodeState(sprImmovableAsset_Sheet1.Cells[row, 6].Text);
                        // The country cell is split on "-" and its second part is taken as the
                        // code; any further parts are ignored. Code "91" stores the postal code as
                        // a number in PinCode, while any other code stores the raw text in
                        // ZipCode.
                        string countryText = sprImmovableAsset_Sheet1.Cells[row, 7].Text;
                        if (countryText.Contains("-"))
                        {
                            string countryCode = Strings.Split(countryText, "-", -1, CompareMethod.Binary)[1];
                            immovable.AddressAL.CountryCode = countryCode;
                            if (countryCode != "91")
                            {
                                immovable.AddressAL.ZipCode = sprImmovableAsset_Sheet1.Cells[row, 8].Text;
                            }
                            else
                            {
                                // TextAmount uses Val, which skips blanks, so "560 001" becomes
                                // 560001. A letter ends the number, so only leading digits
                                // survive.
                                immovable.AddressAL.PinCode = TextAmount(sprImmovableAsset_Sheet1.Cells[row, 8].Text);
                            }
                        }
                        else
                        {
                            // Without a dash, the country code is set to an empty string, yet the
                            // postal code is still stored as a numeric PIN. The firm rows below
                            // use "91" in this case.
                            immovable.AddressAL.CountryCode = "";
                            immovable.AddressAL.PinCode = TextAmount(sprImmovableAsset_Sheet1.Cells[row, 8].Text);
                        }
                        string amountText = sprImmovableAsset_Sheet1.Cells[row, 9].Text;
                        // A blank amount becomes 0. Otherwise Conversions.ToLong parses the text
                        // and throws on text that is not a number, whereas the Val-based helpers
                        // would return 0.
                        immovable.Amount = amountText.Trim() == "" ? 0L : Conversions.ToLong(amountText);
                        ITR3.ScheduleAL.ImmovableDetails.Add(immovable);
                    }
                }

                // MovableAsset is created whenever Schedule AL is. Its fields come from fixed rows
                // of column 1: rows 5 to 9 for deposits through cash in hand, and rows 1 to 3 for
                // jewellery, art and vehicles.
                ITR3.ScheduleAL.MovableAsset = new ITRJSon.ScheduleALJson.MovableAssetJson();
                ITR3.ScheduleAL.MovableAsset.DepositsInBank = CellAmount(sprSchAlMobable_Sheet1.Cells[5, 1]);
                ITR3.ScheduleAL.MovableAsset.SharesAndSecurities = CellAmount(sprSchAlMobable_Sheet1.Cells[6, 1]);
                ITR3.ScheduleAL.MovableAsset.InsurancePolicies = CellAmount(sprSchAlMobable_Sheet1.Cells[7, 1]);
                ITR3.ScheduleAL.MovableAsset.LoansAndAdvancesGiven = CellAmount(sprSchAlMobable_Sheet1.Cells[8, 1]);
                ITR3.ScheduleAL.MovableAsset.CashInHand = CellAmount(sprSchAlMobable_Sheet1.Cells[9, 1]);
                ITR3.ScheduleAL.MovableAsset.JewelleryBullionEtc = CellAmount(sprSchAlMobable_Sheet1.Cells[1, 1]);
                ITR3.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt = CellAmount(sprSchAlMobable_Sheet1.Cells[2, 1]);
                ITR3.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts = CellAmount(sprSchAlMobable_Sheet1.Cells[3, 1]);

                // The flag and the list below both depend on whether the AOP grid has rows, so "Y"
                // always comes with a list and "N" with none.
                ITR3.ScheduleAL.InterstAOPFlag = sprAOPDetails_Sheet1.NonEmptyRowCount > 0 ? "Y" : "N";
                if (sprAOPDetails_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.ScheduleAL.InterestHeldInaAsset = new List<ITRJSon.ScheduleALJson.InterestHeldInaAssetJson>();
                    int lastFirmRow = sprAOPDetails_Sheet1.NonEmptyRowCount - 1;
                    for (int row = 0; row <= lastFirmRow; row++)
                    {
                        ITRJSon.ScheduleALJson.InterestHeldInaAssetJson firm = new ITRJSon.ScheduleALJson.InterestHeldInaAssetJson();
                        firm.NameOfFirm = sprAOPDetails_Sheet1.Cells[row, 0].Text.Trim();
                        firm.AddressAL = new ITRJSon.ScheduleALJson.AddressALJson();
                        firm.AddressAL.ResidenceNo = Strings.Trim(sprAOPDetails_Sheet1.Cells[row, 2].Text);
                        if (sprAOPDetails_Sheet1.Cells[row, 3].Text != "")
                        {
                            firm.AddressAL.ResidenceName = Strings.Trim(sprAOPDetails_Sheet1.Cells[row, 3].Text);
                        }
                        if (sprAOPDetails_Sheet1.Cells[row, 4].Text != "")
                        {
                            firm.AddressAL.RoadOrStreet = Strings.Trim(sprAOPDetails_Sheet1.Cells[row, 4].Text);
                        }
                        firm.AddressAL.LocalityOrArea = Strings.Trim(sprAOPDetails_Sheet1.Cells[row, 5].Text);
                        firm.AddressAL.CityOrTownOrDistrict = Strings.Trim(sprAOPDetails_Sheet1.Cells[row, 6].Text);
                        firm.AddressAL.StateCode = TPITRMod1.EncodeState(sprAOPDetails_Sheet1.Cells[row, 7].Text.Trim());
                        // The country is split on "-" exactly as for immovable assets, with the
                        // same rule of "91" giving a numeric PIN and any other code giving a text
                        // zip.
                        string firmCountryText = sprAOPDetails_Sheet1.Cells[row, 8].Text;
                        if (firmCountryText.Contains("-"))
                        {
                            string countryCode = Strings.Split(firmCountryText, "-", -1, CompareMethod.Binary)[1];
                            firm.AddressAL.CountryCode = countryCode;
                            if (countryCode != "91")
                            {
                                firm.AddressAL.ZipCode = sprAOPDetails_Sheet1.Cells[row, 9].Text;
                            }
                            else
                            {
                                firm.AddressAL.PinCode = TextAmount(sprAOPDetails_Sheet1.Cells[row, 9].Text);
                            }
                        }
                        else
                        {
                            // With no dash in the country text, the firm is treated as Indian:
                            // code "91" and a numeric PIN.
                            firm.AddressAL.CountryCode = "91";
                            firm.AddressAL.PinCode = TextAmount(sprAOPDetails_Sheet1.Cells[row, 9].Text);
                        }
                        // The PAN comes from column 1, between the firm name in column 0 and the
                        // address columns 2 to 9.
                        firm.PanOfFirm = sprAOPDetails_Sheet1.Cells[row, 1].Text;
                        firm.AssesseInvestment = CellAmount(sprAOPDetails_Sheet1.Cells[row, 10]);
                        ITR3.ScheduleAL.InterestHeldInaAsset.Add(firm);
                    }
                }
                // The liability is read from the text box whatever triggered the schedule, so a
                // blank box exports 0.
                ITR3.ScheduleAL.LiabilityInRelatAssets = TextAmount(txtScheduleAL.Text);
            }
        }

        // Finds the first row of the country (from startRow on) for the given head of income,
        // marks it as used and adds its amounts to the country totals.
        private ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType GetFsiHeadIncome(string country, int startRow, string head, double[] totals)
        {
            // A fresh object is returned on each call, so the heads share state only through the
            // totals array.
            ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType income = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
            int lastRow = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1;
            // The search starts at startRow and returns on the first match. A second row with the
            // same country and head is left unflagged, so the caller's loop opens another entry
            // for that country starting at it.
            for (int row = startRow; row <= lastRow; row++)
            {
                if (sprITR2SchdFSI_Sheet1.Cells[row, 0].Text == country && sprITR2SchdFSI_Sheet1.Cells[row, 3].Text == head)
                {
                    // Flagging here is what stops the caller's loop from opening a new entry at
                    // this row.
                    sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                    // Amounts are kept as doubles so the caller's totals keep their fractions;
                    // each head amount is rounded on its own by ToAmount.
                    double incomeOutside = Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value);
                    double taxPaidOutside = Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value);
                    double taxPayableInIndia = Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value);
                    double taxReliefInIndia = Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value);
                    income.IncFrmOutsideInd = ToAmount(incomeOutside);
                    income.TaxPaidOutsideInd = ToAmount(taxPaidOutside);
                    income.TaxPayableinInd = ToAmount(taxPayableInIndia);
                    income.TaxReliefinInd = ToAmount(taxReliefInIndia);
                    totals[0] += incomeOutside;
                    totals[1] += taxPaidOutside;
                    totals[2] += taxPayableInIndia;
                    totals[3] += taxReliefInIndia;
                    // The DTAA relief text in column 8 is copied as displayed, without trimming.
                    income.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                    return income;
                }
            }
            // When no row matches, the head is exported with zero amounts and empty relief text,
            // and the totals stay unchanged.
            income.IncFrmOutsideInd = 0L;
            income.TaxPaidOutsideInd = 0L;
            income.TaxPayableinInd = 0L;
            income.TaxReliefinInd = 0L;
            income.DTAAReliefUs90or90A = "";
            return income;
        }

        /// <summary>
        /// Reads columns 2 to 5 of one spouse-grid row: income under the head, the part apportioned
        /// to the spouse, TDS deducted, and the TDS apportioned to the spouse.
        /// </summary>
        private ITRJSon.Schedule5A2014Json.Sch5AIncType GetSpouseHeadIncome(int sheetRow)
        {
            ITRJSon.Schedule5A2014Json.Sch5AIncType headIncome = new ITRJSon.Schedule5A2014Json.Sch5AIncType();
            headIncome.IncRecvdUndHead = CellAmount(sprITR2Sch5A_Sheet1.Cells[sheetRow, 2]);
            headIncome.AmtApprndOfSpouse = CellAmount(sprITR2Sch5A_Sheet1.Cells[sheetRow, 3]);
            headIncome.AmtTDSDeducted = CellAmount(sprITR2Sch5A_Sheet1.Cells[sheetRow, 4]);
            headIncome.TDSApprndOfSpouse = CellAmount(sprITR2Sch5A_Sheet1.Cells[sheetRow, 5]);
            return headIncome;
        }

        /// <summary>
        /// Rounds to the nearest whole number with Math.Round's default to-even rule, so 2.5 gives
        /// 2 and 3.5 gives 4. The conversion is checked, so NaN or a value outside the long range
        /// throws OverflowException instead of wrapping.
        /// </summary>
        private static long ToAmount(double value)
        {
            return checked((long)Math.Round(value));
        }

        /// <summary>
        /// Reads the cell's stored Value, not its Text, through Conversion.Val, so content that
        /// does not start with a number gives 0.
        /// </summary>
        private static long CellAmount(Cell cell)
        {
            return ToAmount(Conversion.Val(cell.Value));
        }

        /// <summary>
        /// Applies the same conversion to text: "1500" gives 1500, while "" and "abc" give 0.
        /// </summary>
        private static long TextAmount(string text)
        {
            return ToAmount(Conversion.Val(text));
        }

        /// <summary>
        /// IsDate and ToDate both use the current culture. Under a day-first culture, "05/04/2024"
        /// reads as 5 April and exports "2024-04-05"; under a month-first one it reads as 4 May.
        /// Anything IsDate rejects, a blank included, returns an empty string.
        /// </summary>
        private static string ToIsoDate(string text)
        {
            if (Information.IsDate(text))
            {
                return Conversions.ToDate(text).ToString("yyyy-MM-dd");
            }
            return "";
        }

        /// <summary>
        /// Tests the displayed Text for emptiness but returns the stored Value as a string. A cell
        /// that shows text yields its value; a blank one yields emptyValue.
        /// </summary>
        private static string CellValueText(Cell cell, string emptyValue)
        {
            if (cell.Text != "")
            {
                return Conversions.ToString(cell.Value);
            }
            return emptyValue;
        }
    }
}
