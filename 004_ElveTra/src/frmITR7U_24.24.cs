/*
 * Copies the foreign tax relief schedule and the foreign asset schedule of an imported ITR7 JSON
 * object into the form's spreadsheet grids and text boxes. ImportSchedule_TR1_FA handles
 * ITR7.ScheduleTR1 first and then each list under ITR7.ScheduleFA. For each list it walks the
 * items in order and writes item k into row k of one FarPoint sheet. Every loop shares the row
 * counter i, which each block sets back to 0 first, and each loop grows its sheet one row at a
 * time with the same count test. A schedule or list that is null is skipped, and its controls keep
 * whatever they already showed.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using global::ElveTra;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_24 : global::System.Windows.Forms.Form
    {
        #region Original declarations

        /// <summary>
        /// Fills the Schedule TR grid and totals, then the nine Schedule FA grids, from the parsed
        /// object. ITR7 is passed by ref but is only read here, never reassigned. Rows past the
        /// last imported item are not cleared, so a sheet that already held more rows keeps those
        /// extra rows below the new data.
        /// </summary>
        private void ImportSchedule_TR1_FA(ref ITR7U_24MainJson.ITR7Json ITR7)
        {
            // The whole TR part, including the total boxes and the Yes/No combo, runs only when
            // ScheduleTR1 is present. When ScheduleTR1 is null, those controls are left untouched.
            if (ITR7.ScheduleTR1 != null)
            {
                if (ITR7.ScheduleTR1.ScheduleTR != null)
                {
                    // i is shared by every loop in this method, so it must go back to 0 before
                    // each list, or the rows would start where the previous list stopped.
                    i = 0;
                    foreach (var TR1Data in ITR7.ScheduleTR1.ScheduleTR)
                    {
                        // The test uses the list's total Count, not i, and reduces to Count >=
                        // RowCount - 1. It adds one row per pass until RowCount passes Count + 1,
                        // so row i is never missing when it is written. Example: Count 3 and
                        // RowCount 1 give RowCount 2, 3, 4 over the three passes, filling rows 0
                        // to 2 and leaving row 3 blank. Count 3 and RowCount 10 add nothing.
                        if (ITR7.ScheduleTR1.ScheduleTR.Count >= sprITR2SchdTR_Sheet1.RowCount - 1 - 1 + 1)
                        {
                            sprITR2SchdTR_Sheet1.RowCount += 1;
                        }

                        // Columns 0 to 5 follow the item's fields in order. Text is used for the
                        // string fields, and Value for the two amounts, so the cell's own type
                        // handles the numbers.
                        sprITR2SchdTR_Sheet1.Cells[i, 0].Text = TR1Data.CountryName;
                        sprITR2SchdTR_Sheet1.Cells[i, 1].Text = TR1Data.CountryCode;
                        sprITR2SchdTR_Sheet1.Cells[i, 2].Text = TR1Data.TaxIdentificationNo;
                        sprITR2SchdTR_Sheet1.Cells[i, 3].Value = TR1Data.TaxPaidOutsideIndia;
                        sprITR2SchdTR_Sheet1.Cells[i, 4].Value = TR1Data.TaxReliefOutsideIndia;
                        sprITR2SchdTR_Sheet1.Cells[i, 5].Text = TR1Data.ReliefClaimedUsSection;
                        i += 1;
                    }
                }

                // These three totals are converted with ToString and are not null-checked, unlike
                // the two fields below.
                txtTotTaxOnFSI.Text = ITR7.ScheduleTR1.TotalTaxOutsideIndia.ToString();
                txtTotIncDTAAppl.Text = ITR7.ScheduleTR1.TaxReliefOutsideIndiaDTAA.ToString();
                txtTotIncDTANotAppl.Text = ITR7.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA.ToString();
                // The comparison is exact and case-sensitive, so only "YES" shows Yes. "Yes",
                // "yes" or a null flag all show No. IIf evaluates both branches, which is harmless
                // here because both are constants.
                cboTR.Text = Conversions.ToString(Interaction.IIf(ITR7.ScheduleTR1.TaxPaidOutsideIndFlg == "YES", "Yes", "No"));
                // A null refund amount leaves txtTotalTaxRefund with its previous text instead of
                // writing an empty string.
                if (ITR7.ScheduleTR1.AmtTaxRefunded != null)
                {
                    txtTotalTaxRefund.Text = ITR7.ScheduleTR1.AmtTaxRefunded.ToString();
                }

                // AssmtYrTaxRelief is already a string and is assigned directly, but only when
                // present.
                if (ITR7.ScheduleTR1.AssmtYrTaxRelief != null)
                {
                    txtTaxReliefAY.Text = ITR7.ScheduleTR1.AssmtYrTaxRelief;
                }
            }

            // Each of the nine FA lists below is imported on its own. A null list skips only its
            // own grid, and the other lists still load.
            if (ITR7.ScheduleFA != null)
            {
                // ForeignAccounts
                if (ITR7.ScheduleFA.DetailsForiegnBank != null)
                {
                    // Foreign bank accounts go to sprSchITR2FAA, one row per account, in columns 0
                    // to 10.
                    i = 0;
                    foreach (var ForeignAccounts in ITR7.ScheduleFA.DetailsForiegnBank)
                    {
                        if (ITR7.ScheduleFA.DetailsForiegnBank.Count >= sprSchITR2FAA_Sheet1.RowCount - 1 - 1 + 1)
                        {
                            sprSchITR2FAA_Sheet1.RowCount += 1;
                        }

                        sprSchITR2FAA_Sheet1.Cells[i, 0].Text = (ForeignAccounts.CountryName);
                        sprSchITR2FAA_Sheet1.Cells[i, 1].Text = (ForeignAccounts.CountryCode);
                        sprSchITR2FAA_Sheet1.Cells[i, 2].Text = (ForeignAccounts.Bankname);
                        sprSchITR2FAA_Sheet1.Cells[i, 3].Text = (ForeignAccounts.AddressOfBank);
                        sprSchITR2FAA_Sheet1.Cells[i, 4].Text = (ForeignAccounts.ZipCode);
                        sprSchITR2FAA_Sheet1.Cells[i, 5].Text = (ForeignAccounts.ForeignAccountNumber);
                        // OwnerStatus goes through Value, so whatever object the JSON field holds
                        // is handed to the cell as is.
                        sprSchITR2FAA_Sheet1.Cells[i, 6].Value = (ForeignAccounts.OwnerStatus);
                        // A date is written only if it is non-null and Information.IsDate accepts
                        // it. Otherwise column 7 keeps its old content rather than being blanked.
                        if ((ForeignAccounts.AccOpenDate != null) && Information.IsDate(ForeignAccounts.AccOpenDate))
                        {
                            // The parsed date is re-rendered as day/month/year. For example,
                            // "2023-04-15" becomes "15/04/2023".
                            sprSchITR2FAA_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(ForeignAccounts.AccOpenDate), "dd/MM/yyyy");
                        }

                        sprSchITR2FAA_Sheet1.Cells[i, 8].Value = (ForeignAccounts.PeakBalanceDuringYear);
                        sprSchITR2FAA_Sheet1.Cells[i, 9].Value = (ForeignAccounts.ClosingBalance);
                        sprSchITR2FAA_Sheet1.Cells[i, 10].Value = (ForeignAccounts.IntrstAccured);
                        i += 1;
                    }
                }

                // ForeignCustodialAccounts
                if (ITR7.ScheduleFA.DtlsForeignCustodialAcc != null)
                {
                    // Custodial accounts use sprSchITR2FA2 and twelve columns, 0 to 11. That is
                    // one more than the bank sheet, because it adds the paid or credited amount
                    // and its nature.
                    i = 0;
                    foreach (var ForeignCustodialAccouts in ITR7.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if (ITR7.ScheduleFA.DtlsForeignCustodialAcc.Count >= sprSchITR2FA2_Sheet1.RowCount - 1 - 1 + 1)
                        {
                            sprSchITR2FA2_Sheet1.RowCount += 1;
                        }

                        sprSchITR2FA2_Sheet1.Cells[i, 0].Text = (ForeignCustodialAccouts.CountryName);
                        sprSchITR2FA2_Sheet1.Cells[i, 1].Text = (ForeignCustodialAccouts.CountryCode);
                        sprSchITR2FA2_Sheet1.Cells[i, 2].Text = (ForeignCustodialAccouts.FinancialInstName);
                        sprSchITR2FA2_Sheet1.Cells[i, 3].Text = (ForeignCustodialAccouts.FinancialInstAddress);
                        sprSchITR2FA2_Sheet1.Cells[i, 4].Text = (ForeignCustodialAccouts.ZipCode);
                        sprSchITR2FA2_Sheet1.Cells[i, 5].Text = (ForeignCustodialAccouts.AccountNumber);
                        sprSchITR2FA2_Sheet1.Cells[i, 6].Value = (ForeignCustodialAccouts.Status);
                        // The date rule is the same as for bank accounts: column 7 is filled only
                        // for a value that IsDate accepts.
                        if ((ForeignCustodialAccouts.AccOpenDate != null) && Information.IsDate(ForeignCustodialAccouts.AccOpenDate))
                        {
                            sprSchITR2FA2_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(ForeignCustodialAccouts.AccOpenDate), "dd/MM/yyyy");
                        }

                        sprSchITR2FA2_Sheet1.Cells[i, 8].Value = (ForeignCustodialAccouts.PeakBalanceDuringPeriod);
                        sprSchITR2FA2_Sheet1.Cells[i, 9].Value = (ForeignCustodialAccouts.ClosingBalance);
                        sprSchITR2FA2_Sheet1.Cells[i, 10].Value = (ForeignCustodialAccouts.GrossAmtPaidCredited);
                        // NatureOfAmount is written through Value even though it describes a kind
                        // of amount, so the cell type decides how it is displayed.
                        sprSchITR2FA2_Sheet1.Cells[i, 11].Value = (ForeignCustodialAccouts.NatureOfAmount);

                        i += 1;
                    }
                }

                // ForeignEquityDebtInterest
                if (ITR7.ScheduleFA.DtlsForeignEquityDebtInterest != null)
                {
                    // Equity and debt interests fill sprSchITR2FA3, columns 0 to 11. Here the
                    // acquisition date sits in column 6, before the five amount columns.
                    i = 0;
                    foreach (var ForeignEquityDebtInterest in ITR7.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (ITR7.ScheduleFA.DtlsForeignEquityDebtInterest.Count >= sprSchITR2FA3_Sheet1.RowCount - 1 - 1 + 1)
                        {
                            sprSchITR2FA3_Sheet1.RowCount += 1;
                        }

                        sprSchITR2FA3_Sheet1.Cells[i, 0].Text = (ForeignEquityDebtInterest.CountryName);
                        sprSchITR2FA3_Sheet1.Cells[i, 1].Text = (ForeignEquityDebtInterest.CountryCode);
                        sprSchITR2FA3_Sheet1.Cells[i, 2].Text = (ForeignEquityDebtInterest.NameOfEntity);
                        sprSchITR2FA3_Sheet1.Cells[i, 3].Text = (ForeignEquityDebtInterest.AddressOfEntity);
                        sprSchITR2FA3_Sheet1.Cells[i, 4].Text = (ForeignEquityDebtInterest.ZipCode);
                        sprSchITR2FA3_Sheet1.Cells[i, 5].Text = (ForeignEquityDebtInterest.NatureOfEntity);
                        // An acquisition date that is missing or unparsable leaves column 6 as it
                        // was.
                        if ((ForeignEquityDebtInterest.InterestAcquiringDate != null) && Information.IsDate(ForeignEquityDebtInterest.InterestAcquiringDate))
                        {
                            sprSchITR2FA3_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(ForeignEquityDebtInterest.InterestAcquiringDate), "dd/MM/yyyy");
                        }

                        sprSchITR2FA3_Sheet1.Cells[i, 7].Value = (ForeignEquityDebtInterest.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[i, 8].Value = (ForeignEquityDebtInterest.PeakBalanceDuringPeriod);
                        sprSchITR2FA3_Sheet1.Cells[i, 9].Value = (ForeignEquityDebtInterest.ClosingBalance);
                        sprSchITR2FA3_Sheet1.Cells[i, 10].Value = (ForeignEquityDebtInterest.TotGrossAmtPaidCredited);
                        sprSchITR2FA3_Sheet1.Cells[i, 11].Value = (ForeignEquityDebtInterest.TotGrossProceeds);

                        i += 1;
                    }
                }

                // ForeignCashValueInsurance
                if (ITR7.ScheduleFA.DtlsForeignCashValueInsurance != null)
                {
                    // Cash value insurance contracts fill sprSchITR2FA4 and use only columns 0 to
                    // 7.
                    i = 0;
                    foreach (var ForeignCashValueInsurance in ITR7.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (ITR7.ScheduleFA.DtlsForeignCashValueInsurance.Count >= sprSchITR2FA4_Sheet1.RowCount - 1 - 1 + 1)
                        {
                            sprSchITR2FA4_Sheet1.RowCount += 1;
                        }

                        sprSchITR2FA4_Sheet1.Cells[i, 0].Text = (ForeignCashValueInsurance.CountryName);
                        sprSchITR2FA4_Sheet1.Cells[i, 1].Text = (ForeignCashValueInsurance.CountryCode);
                        sprSchITR2FA4_Sheet1.Cells[i, 2].Text = (ForeignCashValueInsurance.FinancialInstName);
                        sprSchITR2FA4_Sheet1.Cells[i, 3].Text = (ForeignCashValueInsurance.FinancialInstAddress);
                        sprSchITR2FA4_Sheet1.Cells[i, 4].Text = (ForeignCashValueInsurance.ZipCode);
                        // The contract date lands in column 5, followed by the two amount columns
                        // 6 and 7.
                        if ((ForeignCashValueInsurance.ContractDate != null) && Information.IsDate(ForeignCashValueInsurance.ContractDate))
                        {
                            sprSchITR2FA4_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(ForeignCashValueInsurance.ContractDate), "dd/MM/yyyy");
                        }

                        sprSchITR2FA4_Sheet1.Cells[i, 6].Value = (ForeignCashValueInsurance.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[i, 7].Value = (ForeignCashValueInsurance.TotGrossAmtPaidCredited);
                        i += 1;
                    }
                }

                // DetailsFinancialInterest
                if (ITR7.ScheduleFA.DetailsFinancialInterest != null)
                {
                    // Financial interests fill sprITR2SchFAB. The columns do not follow the field
                    // order, because ZipCode is placed last in column 13.
                    i = 0;
                    foreach (var DetailsFinancialInterest in ITR7.ScheduleFA.DetailsFinancialInterest)
                    {
                        if (ITR7.ScheduleFA.DetailsFinancialInterest.Count >= sprITR2SchFAB_Sheet1.RowCount - 1 - 1 + 1)
                        {
                            sprITR2SchFAB_Sheet1.RowCount += 1;
                        }

                        sprITR2SchFAB_Sheet1.Cells[i, 0].Text = (DetailsFinancialInterest.CountryName);
                        sprITR2SchFAB_Sheet1.Cells[i, 1].Text = (DetailsFinancialInterest.CountryCode);
                        // Writing column 13 before columns 2 to 12 has no effect on the result,
                        // since each cell assignment is independent.
                        sprITR2SchFAB_Sheet1.Cells[i, 13].Text = (DetailsFinancialInterest.ZipCode);
                        sprITR2SchFAB_Sheet1.Cells[i, 2].Text = (DetailsFinancialInterest.NatureOfEntity);
                        sprITR2SchFAB_Sheet1.Cells[i, 3].Text = (DetailsFinancialInterest.NameOfEntity);
                        sprITR2SchFAB_Sheet1.Cells[i, 4].Text = (DetailsFinancialInterest.AddressOfEntity);
                        sprITR2SchFAB_Sheet1.Cells[i, 5].Value = (DetailsFinancialInterest.NatureOfInt);


                        // DateHeld goes to column 6 only when IsDate accepts it, using the same
                        // dd/MM/yyyy rendering as the other sheets.
                        if ((DetailsFinancialInterest.DateHeld != null) && Information.IsDate(DetailsFinancialInterest.DateHeld))
                        {
                            sprITR2SchFAB_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(DetailsFinancialInterest.DateHeld), "dd/MM/yyyy");
                        }

                        sprITR2SchFAB_Sheet1.Cells[i, 7].Value = (DetailsFinancialInterest.TotalInvestment);
                        sprITR2SchFAB_Sheet1.Cells[i, 8].Value = (DetailsFinancialInterest.IncFromInt);
                        // NatureOfInc is set as Text here, while the matching field in the
                        // property and other asset sheets is set through Value.
                        sprITR2SchFAB_Sheet1.Cells[i, 9].Text = (DetailsFinancialInterest.NatureOfInc);
                        sprITR2SchFAB_Sheet1.Cells[i, 10].Value = (DetailsFinancialInterest.IncTaxAmt);
                        sprITR2SchFAB_Sheet1.Cells[i, 11].Value = (DetailsFinancialInterest.IncTaxSch);
                        sprITR2SchFAB_Sheet1.Cells[i, 12].Value = (DetailsFinancialInterest.IncTaxSchNo);
                        i += 1;
                    }
                }

                // ImmovablePropertyHeldAtAnyTime
                if (ITR7.ScheduleFA.DetailsImmovableProperty != null)
                {
                    // Immovable property fills sprITR2SchFAC, with ZipCode in the last column, 11.
                    i = 0;
                    foreach (var DetailsImmovableProperty in ITR7.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (ITR7.ScheduleFA.DetailsImmovableProperty.Count >= sprITR2SchFAC_Sheet1.RowCount - 1 - 1 + 1)
                        {
                            sprITR2SchFAC_Sheet1.RowCount += 1;
                        }

                        sprITR2SchFAC_Sheet1.Cells[i, 0].Text = (DetailsImmovableProperty.CountryName);
                        sprITR2SchFAC_Sheet1.Cells[i, 1].Text = (DetailsImmovableProperty.CountryCode);
                        sprITR2SchFAC_Sheet1.Cells[i, 11].Text = (DetailsImmovableProperty.ZipCode);
                        // In this sheet, AddressOfProperty is the only text field guarded against
                        // null. A null address leaves column 2 with its previous text.
                        if (DetailsImmovableProperty.AddressOfProperty != null)
                        {
                            sprITR2SchFAC_Sheet1.Cells[i, 2].Text = (DetailsImmovableProperty.AddressOfProperty);
                        }

                        sprITR2SchFAC_Sheet1.Cells[i, 3].Value = (DetailsImmovableProperty.Ownership);
                        // The acquisition date fills column 4 only when it parses. Columns 5 to 10
                        // then take the amount and schedule fields through Value.
                        if ((DetailsImmovableProperty.DateOfAcq != null) && Information.IsDate(DetailsImmovableProperty.DateOfAcq))
                        {
                            sprITR2SchFAC_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(DetailsImmovableProperty.DateOfAcq), "dd/MM/yyyy");
                        }

                        sprITR2SchFAC_Sheet1.Cells[i, 5].Value = (DetailsImmovableProperty.TotalInvestment);
                        sprITR2SchFAC_Sheet1.Cells[i, 6].Value = (DetailsImmovableProperty.IncDrvProperty);
                        sprITR2SchFAC_Sheet1.Cells[i, 7].Value = (DetailsImmovableProperty.NatureOfInc);
                        sprITR2SchFAC_Sheet1.Cells[i, 8].Value = (DetailsImmovableProperty.IncTaxAmt);
                        sprITR2SchFAC_Sheet1.Cells[i, 9].Value = (DetailsImmovableProperty.IncTaxSch);
                        sprITR2SchFAC_Sheet1.Cells[i, 10].Value = (DetailsImmovableProperty.IncTaxSchNo);
                        i += 1;
                    }
                }

                // DetailsOthAssets
                if (ITR7.ScheduleFA.DetailsOthAssets != null)
                {
                    // Other assets fill sprITR2SchFAD with the same layout as the property sheet.
                    // The differences are that NatureOfAsset replaces the address and IncDrvAsset
                    // replaces IncDrvProperty.
                    i = 0;
                    foreach (var item in ITR7.ScheduleFA.DetailsOthAssets)
                    {
                        if (ITR7.ScheduleFA.DetailsOthAssets.Count >= sprITR2SchFAD_Sheet1.RowCount - 1 - 1 + 1)
                        {
                            sprITR2SchFAD_Sheet1.RowCount += 1;
                        }

                        sprITR2SchFAD_Sheet1.Cells[i, 0].Text = (item.CountryName);
                        sprITR2SchFAD_Sheet1.Cells[i, 1].Text = (item.CountryCode);
                        // ZipCode again goes to the rightmost column, 11, after the ten data
                        // columns.
                        sprITR2SchFAD_Sheet1.Cells[i, 11].Text = (item.ZipCode);
                        sprITR2SchFAD_Sheet1.Cells[i, 2].Text = (item.NatureOfAsset);
                        sprITR2SchFAD_Sheet1.Cells[i, 3].Value = (item.Ownership);
                        // The date rule is unchanged: column 4 is written only for a non-null
                        // value that IsDate accepts.
                        if ((item.DateOfAcq != null) && Information.IsDate(item.DateOfAcq))
                        {
                            sprITR2SchFAD_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(item.DateOfAcq), "dd/MM/yyyy");
                        }

                        sprITR2SchFAD_Sheet1.Cells[i, 5].Value = (item.TotalInvestment);
                        sprITR2SchFAD_Sheet1.Cells[i, 6].Value = (item.IncDrvAsset);
                        sprITR2SchFAD_Sheet1.Cells[i, 7].Value = (item.NatureOfInc);
                        sprITR2SchFAD_Sheet1.Cells[i, 8].Value = (item.IncTaxAmt);
                        sprITR2SchFAD_Sheet1.Cells[i, 9].Value = (item.IncTaxSch);
                        sprITR2SchFAD_Sheet1.Cells[i, 10].Value = (item.IncTaxSchNo);
                        i += 1;
                    }
                }

                // AccountsHeldOrShareInvestments
                if (ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth != null)
                {
                    // Accounts with signing authority fill sprITR2SchFAE. Unlike every other sheet
                    // here, this one puts the institution details in columns 0 to 9 and the
                    // country name, country code and ZipCode in columns 10 to 12.
                    i = 0;
                    foreach (var eDetailsOfAccntsHvngSigningAuth in ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Count >= sprITR2SchFAE_Sheet1.RowCount - 1 - 1 + 1)
                        {
                            sprITR2SchFAE_Sheet1.RowCount += 1;
                        }

                        sprITR2SchFAE_Sheet1.Cells[i, 10].Text = (eDetailsOfAccntsHvngSigningAuth.CountryName);
                        sprITR2SchFAE_Sheet1.Cells[i, 11].Text = (eDetailsOfAccntsHvngSigningAuth.CountryCode);
                        sprITR2SchFAE_Sheet1.Cells[i, 12].Text = (eDetailsOfAccntsHvngSigningAuth.ZipCode);
                        sprITR2SchFAE_Sheet1.Cells[i, 0].Text = (eDetailsOfAccntsHvngSigningAuth.NameOfInstitution);
                        sprITR2SchFAE_Sheet1.Cells[i, 1].Text = (eDetailsOfAccntsHvngSigningAuth.AddressOfInstitution);
                        sprITR2SchFAE_Sheet1.Cells[i, 2].Text = (eDetailsOfAccntsHvngSigningAuth.NameMentionedInAccnt);
                        sprITR2SchFAE_Sheet1.Cells[i, 3].Text = (eDetailsOfAccntsHvngSigningAuth.InstitutionAccountNumber);
                        sprITR2SchFAE_Sheet1.Cells[i, 4].Value = (eDetailsOfAccntsHvngSigningAuth.PeakBalanceOrInvestment);
                        // This flag is compared with "Y", not "YES" as in the TR flag. Any other
                        // value, including null, shows No.
                        sprITR2SchFAE_Sheet1.Cells[i, 5].Text = Conversions.ToString(Interaction.IIf(eDetailsOfAccntsHvngSigningAuth.IncAccuredTaxFlag == "Y", "Yes", "No"));
                        sprITR2SchFAE_Sheet1.Cells[i, 6].Value = eDetailsOfAccntsHvngSigningAuth.IncAccuredInAcc;
                        sprITR2SchFAE_Sheet1.Cells[i, 7].Value = eDetailsOfAccntsHvngSigningAuth.IncOfferedAmt;
                        sprITR2SchFAE_Sheet1.Cells[i, 8].Value = eDetailsOfAccntsHvngSigningAuth.IncOfferedSch;
                        // The offered schedule number is set as Text, while the amounts before it
                        // are set through Value.
                        sprITR2SchFAE_Sheet1.Cells[i, 9].Text = (eDetailsOfAccntsHvngSigningAuth.IncOfferedSchNo);
                        i += 1;
                    }
                }

                // DetailsOfTrustOutIndiaTrustee
                if (ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee != null)
                {
                    // Trusts fill sprITR2SchFAF, the widest sheet, with ZipCode in column 16 after
                    // the fifteen trust columns.
                    i = 0;
                    foreach (var item in ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Count >= sprITR2SchFAF_Sheet1.RowCount - 1 - 1 + 1)
                        {
                            sprITR2SchFAF_Sheet1.RowCount += 1;
                        }

                        sprITR2SchFAF_Sheet1.Cells[i, 0].Text = (item.CountryName);
                        sprITR2SchFAF_Sheet1.Cells[i, 1].Text = (item.CountryCode);
                        sprITR2SchFAF_Sheet1.Cells[i, 16].Text = (item.ZipCode);
                        // Columns 2 to 9 hold name and address pairs for the trust, the other
                        // trustees, the settlor and the beneficiaries, in that order.
                        sprITR2SchFAF_Sheet1.Cells[i, 2].Text = (item.NameOfTrust);
                        sprITR2SchFAF_Sheet1.Cells[i, 3].Text = (item.AddressOfTrust);
                        sprITR2SchFAF_Sheet1.Cells[i, 4].Text = (item.NameOfOtherTrustees);
                        sprITR2SchFAF_Sheet1.Cells[i, 5].Text = (item.AddressOfOtherTrustees);
                        sprITR2SchFAF_Sheet1.Cells[i, 6].Text = (item.NameOfSettlor);
                        sprITR2SchFAF_Sheet1.Cells[i, 7].Text = (item.AddressOfSettlor);
                        sprITR2SchFAF_Sheet1.Cells[i, 8].Text = (item.NameOfBeneficiaries);
                        sprITR2SchFAF_Sheet1.Cells[i, 9].Text = (item.AddressOfBeneficiaries);
                        // DateHeld fills column 10 only when it is non-null and parses as a date.
                        if ((item.DateHeld != null) && Information.IsDate(item.DateHeld))
                        {
                            sprITR2SchFAF_Sheet1.Cells[i, 10].Text = Strings.Format(Conversions.ToDate(item.DateHeld), "dd/MM/yyyy");
                        }

                        // A flag equal to "Y" becomes Yes, and anything else becomes No, so column
                        // 11 never stays empty for an imported row.
                        sprITR2SchFAF_Sheet1.Cells[i, 11].Text = Conversions.ToString(Interaction.IIf(item.IncDrvTaxFlag == "Y", "Yes", "No"));
                        sprITR2SchFAF_Sheet1.Cells[i, 12].Value = (item.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[i, 13].Value = (item.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[i, 14].Value = (item.IncOfferedSch);
                        sprITR2SchFAF_Sheet1.Cells[i, 15].Text = (item.IncOfferedSchNo);
                        i += 1;
                    }
                }

                // DetailsOfOthSourcesIncOutsideIndia
                if (ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia != null)
                {
                    // Other income from outside the country fills sprITR2SchFAG, with ZipCode in
                    // column 10.
                    i = 0;
                    foreach (var item in ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Count >= sprITR2SchFAG_Sheet1.RowCount - 1 - 1 + 1)
                        {
                            sprITR2SchFAG_Sheet1.RowCount += 1;
                        }

                        sprITR2SchFAG_Sheet1.Cells[i, 0].Text = (item.CountryName);
                        sprITR2SchFAG_Sheet1.Cells[i, 1].Text = (item.CountryCode);
                        sprITR2SchFAG_Sheet1.Cells[i, 10].Text = (item.ZipCode);
                        sprITR2SchFAG_Sheet1.Cells[i, 2].Text = (item.NameOfPerson);
                        sprITR2SchFAG_Sheet1.Cells[i, 3].Text = (item.AddressOfPerson);
                        sprITR2SchFAG_Sheet1.Cells[i, 4].Value = (item.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[i, 5].Value = (item.NatureOfInc);
                        // The income-taxable flag uses the same "Y" test as the trust and signing
                        // authority sheets.
                        sprITR2SchFAG_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(item.IncDrvTaxFlag == "Y", "Yes", "No"));
                        // IncOfferedAmt is converted to a string and set as Text, while the
                        // matching amount in the trust and signing authority sheets is set through
                        // Value. This column therefore receives a formatted string rather than a
                        // number.
                        sprITR2SchFAG_Sheet1.Cells[i, 7].Text = Conversions.ToString(item.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[i, 8].Value = (item.IncOfferedSch);
                        sprITR2SchFAG_Sheet1.Cells[i, 9].Text = (item.IncOfferedSchNo);
                        i += 1;
                    }
                }
            }
        }
        #endregion
    }
}
