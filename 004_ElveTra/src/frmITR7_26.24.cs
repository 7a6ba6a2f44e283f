/*
 * Copies the foreign tax relief schedule (TR1) and the foreign assets schedule (FA) from a
 * deserialized ITR7 return object into this form's spreadsheet grids and text boxes. Each list in
 * the object fills one sheet, row by row. The form-level counter i is reset to zero before each
 * list and used as the target row. Missing sections and missing lists are skipped, so their
 * controls keep whatever they held before. Dates are written as dd/MM/yyyy text, and the "Y"/"YES"
 * flags are turned into "Yes"/"No" for display.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using ElvaTec;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using System.IO.Compression;
using Microsoft.Office.Interop.Word;
using FarPoint.Win.Spread.CellType;
using System.Xml.XPath;
using formField = global::Microsoft.Office.Interop.Word.FormField;
using System.Data.SqlClient;
using System.Data.SqlTypes;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Reads from ITR7 and never reassigns it. Only controls that have matching data are
        /// overwritten. Sheet rows past the last imported entry, and text boxes whose source value
        /// is null, are left as they were. Callers that need a clean form must clear it before
        /// calling.
        /// </summary>
        private void ImportSchedule_TR1_FA(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            // Arithmetic in this block is overflow-checked. If the row counter or a RowCount
            // increment overflowed, an OverflowException would be thrown instead of the value
            // wrapping to a negative row index.
            checked
            {
                // When the whole TR1 section is absent, both the relief grid and the TR1 totals
                // below are skipped, and those controls keep their earlier contents.
                if (Information.IsNothing(ITR7.ScheduleTR1) == false)
                {
                    // The totals after this block are still filled when only the detail list is
                    // null. Just this grid loop depends on the list.
                    if (Information.IsNothing(ITR7.ScheduleTR1.ScheduleTR) == false)
                    {
                        // The row index is the shared form field i, not a local variable. It must
                        // be set to zero here so the first entry lands on row 0, whatever earlier
                        // code left in it.
                        i = 0;
                        foreach (var TR1Detail in ITR7.ScheduleTR1.ScheduleTR)
                        {
                            // Adds one row per pass while the list's total count is at least
                            // RowCount minus one. Each write therefore hits an existing row. For 3
                            // entries and a sheet of 2 rows, RowCount becomes 3, then 4, then 5,
                            // leaving two spare rows after the data. A sheet that already has more
                            // than count + 1 rows is never grown or shrunk.
                            if (ITR7.ScheduleTR1.ScheduleTR.Count >= sprITR2SchdTR_Sheet1.RowCount - 1)
                                sprITR2SchdTR_Sheet1.RowCount = sprITR2SchdTR_Sheet1.RowCount + 1;
                            // The country name goes into the column named TR1.CountryCode, and the
                            // country code goes into TR1.CountryCodeCol.
                            sprITR2SchdTR_Sheet1.Cells[i, (int)TR1.CountryCode].Text = TR1Detail.CountryName;
                            sprITR2SchdTR_Sheet1.Cells[i, (int)TR1.CountryCodeCol].Text = TR1Detail.CountryCode;
                            sprITR2SchdTR_Sheet1.Cells[i, (int)TR1.TIN].Text = TR1Detail.TaxIdentificationNo;
                            // The amounts are assigned through Value rather than Text, so the cell
                            // receives the object itself and its cell type decides how it is
                            // shown.
                            sprITR2SchdTR_Sheet1.Cells[i, (int)TR1.TaxPaid].Value = TR1Detail.TaxPaidOutsideIndia;
                            sprITR2SchdTR_Sheet1.Cells[i, (int)TR1.TaxRelief].Value = TR1Detail.TaxReliefOutsideIndia;
                            sprITR2SchdTR_Sheet1.Cells[i, (int)TR1.ReliefSec].Text = TR1Detail.ReliefClaimedUsSection;
                            i++;
                        }
                    }
                    // The three totals are written as text with the VB conversion functions. They
                    // are taken as given from the source object and are not recalculated from the
                    // grid rows above.
                    txtTotTaxOnFSI.Text = Conversions.ToString(ITR7.ScheduleTR1.TotalTaxOutsideIndia);
                    txtTotIncDTAAppl.Text = Conversions.ToString(ITR7.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
                    txtTotIncDTANotAppl.Text = Conversions.ToString(ITR7.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
                    // The comparison is binary, so it is case-sensitive. Only the exact string
                    // "YES" gives "Yes". "Yes", "yes" and a null flag all show "No", because the
                    // VB string compare treats null as an empty string.
                    cboTR.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleTR1.TaxPaidOutsideIndFlg, "YES", false) == 0, "Yes", "No"));
                    // The refund amount and the assessment year are optional. When either is null,
                    // its text box keeps its previous text instead of being blanked.
                    if (!Information.IsNothing(ITR7.ScheduleTR1.AmtTaxRefunded))
                    {
                        txtTotalTaxRefund.Text = Conversions.ToString(ITR7.ScheduleTR1.AmtTaxRefunded);
                    }
                    if (!Information.IsNothing(ITR7.ScheduleTR1.AssmtYrTaxRelief))
                    {
                        txtTaxReliefAY.Text = ITR7.ScheduleTR1.AssmtYrTaxRelief;
                    }
                }
                // Each of the FA lists below is checked on its own. A null list skips only its own
                // sheet, and the other sheets are still filled.
                if (Information.IsNothing(ITR7.ScheduleFA) == false)
                {
                    // The first four FA sheets address their columns by fixed numbers from 0
                    // upward. The later sheets use the FAB to FAG enums cast to int.
                    if (Information.IsNothing(ITR7.ScheduleFA.DetailsForiegnBank) == false)
                    {
                        // Reset again because i still holds the length of the previous list.
                        // Without this, bank rows would start below the TR1 rows' count.
                        i = 0;
                        foreach (var bankDetails in ITR7.ScheduleFA.DetailsForiegnBank)
                        {
                            // Uses the same row-growth rule as the TR1 grid, applied to
                            // sprSchITR2FAA_Sheet1 and the bank-account count.
                            if (ITR7.ScheduleFA.DetailsForiegnBank.Count >= sprSchITR2FAA_Sheet1.RowCount - 1)
                                sprSchITR2FAA_Sheet1.RowCount = sprSchITR2FAA_Sheet1.RowCount + 1;
                            sprSchITR2FAA_Sheet1.Cells[i, 0].Text = bankDetails.CountryName;
                            sprSchITR2FAA_Sheet1.Cells[i, 1].Text = bankDetails.CountryCode;
                            sprSchITR2FAA_Sheet1.Cells[i, 2].Text = bankDetails.Bankname;
                            sprSchITR2FAA_Sheet1.Cells[i, 3].Text = bankDetails.AddressOfBank;
                            sprSchITR2FAA_Sheet1.Cells[i, 4].Text = bankDetails.ZipCode;
                            sprSchITR2FAA_Sheet1.Cells[i, 5].Text = bankDetails.ForeignAccountNumber;
                            // The owner status is set as a raw Value so the cell's own type
                            // interprets it, the same as the numeric balances in columns 8 to 10.
                            sprSchITR2FAA_Sheet1.Cells[i, 6].Value = bankDetails.OwnerStatus;
                            // The date is converted only when it is present and parseable. A null,
                            // empty or unparseable value leaves column 7 untouched rather than
                            // throwing in Conversions.ToDate.
                            if (!Information.IsNothing(bankDetails.AccOpenDate) && Information.IsDate(bankDetails.AccOpenDate))
                            {
                                // Parses with the VB date rules for the current culture, then
                                // re-formats as day/month/year. For example, a source value of
                                // 2023-04-15 is shown as 15/04/2023.
                                sprSchITR2FAA_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(bankDetails.AccOpenDate), "dd/MM/yyyy");
                            }
                            sprSchITR2FAA_Sheet1.Cells[i, 8].Value = bankDetails.PeakBalanceDuringYear;
                            sprSchITR2FAA_Sheet1.Cells[i, 9].Value = bankDetails.ClosingBalance;
                            sprSchITR2FAA_Sheet1.Cells[i, 10].Value = bankDetails.IntrstAccured;
                            i++;
                        }
                    }
                    // Fills the custodial-account sheet (sprSchITR2FA2_Sheet1). Its layout matches
                    // the bank sheet up to column 10, and it adds the nature of the amount in
                    // column 11.
                    if (Information.IsNothing(ITR7.ScheduleFA.DtlsForeignCustodialAcc) == false)
                    {
                        i = 0;
                        foreach (var CustodianDetails in ITR7.ScheduleFA.DtlsForeignCustodialAcc)
                        {
                            // The growth test uses this list's count against this sheet's
                            // RowCount. Each FA sheet grows independently of the others.
                            if (ITR7.ScheduleFA.DtlsForeignCustodialAcc.Count >= sprSchITR2FA2_Sheet1.RowCount - 1)
                                sprSchITR2FA2_Sheet1.RowCount = sprSchITR2FA2_Sheet1.RowCount + 1;
                            sprSchITR2FA2_Sheet1.Cells[i, 0].Text = CustodianDetails.CountryName;
                            sprSchITR2FA2_Sheet1.Cells[i, 1].Text = CustodianDetails.CountryCode;
                            sprSchITR2FA2_Sheet1.Cells[i, 2].Text = CustodianDetails.FinancialInstName;
                            sprSchITR2FA2_Sheet1.Cells[i, 3].Text = CustodianDetails.FinancialInstAddress;
                            sprSchITR2FA2_Sheet1.Cells[i, 4].Text = CustodianDetails.ZipCode;
                            sprSchITR2FA2_Sheet1.Cells[i, 5].Text = CustodianDetails.AccountNumber;
                            sprSchITR2FA2_Sheet1.Cells[i, 6].Value = CustodianDetails.Status;
                            // Same guard as the bank date. An invalid opening date leaves the cell
                            // empty instead of writing partial text.
                            if (!Information.IsNothing(CustodianDetails.AccOpenDate) && Information.IsDate(CustodianDetails.AccOpenDate))
                            {
                                sprSchITR2FA2_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(CustodianDetails.AccOpenDate), "dd/MM/yyyy");
                            }
                            sprSchITR2FA2_Sheet1.Cells[i, 8].Value = CustodianDetails.PeakBalanceDuringPeriod;
                            sprSchITR2FA2_Sheet1.Cells[i, 9].Value = CustodianDetails.ClosingBalance;
                            sprSchITR2FA2_Sheet1.Cells[i, 10].Value = CustodianDetails.GrossAmtPaidCredited;
                            // The nature of the amount is written as a Value, not as Text. Its
                            // display depends on the cell type set up for column 11.
                            sprSchITR2FA2_Sheet1.Cells[i, 11].Value = CustodianDetails.NatureOfAmount;
                            i++;
                        }
                    }
                    // Fills the equity and debt interest sheet. It has twelve columns, 0 to 11,
                    // with the acquisition date at column 6 and the monetary amounts from 7 to 11.
                    if (Information.IsNothing(ITR7.ScheduleFA.DtlsForeignEquityDebtInterest) == false)
                    {
                        i = 0;
                        foreach (var EquityDebtInterestDetails in ITR7.ScheduleFA.DtlsForeignEquityDebtInterest)
                        {
                            // Grows sprSchITR2FA3_Sheet1 by the same rule: one row per entry until
                            // RowCount reaches the list count plus two.
                            if (ITR7.ScheduleFA.DtlsForeignEquityDebtInterest.Count >= sprSchITR2FA3_Sheet1.RowCount - 1)
                                sprSchITR2FA3_Sheet1.RowCount = sprSchITR2FA3_Sheet1.RowCount + 1;
                            sprSchITR2FA3_Sheet1.Cells[i, 0].Text = EquityDebtInterestDetails.CountryName;
                            sprSchITR2FA3_Sheet1.Cells[i, 1].Text = EquityDebtInterestDetails.CountryCode;
                            sprSchITR2FA3_Sheet1.Cells[i, 2].Text = EquityDebtInterestDetails.NameOfEntity;
                            sprSchITR2FA3_Sheet1.Cells[i, 3].Text = EquityDebtInterestDetails.AddressOfEntity;
                            sprSchITR2FA3_Sheet1.Cells[i, 4].Text = EquityDebtInterestDetails.ZipCode;
                            sprSchITR2FA3_Sheet1.Cells[i, 5].Text = EquityDebtInterestDetails.NatureOfEntity;
                            // Only a present, parseable acquisition date is formatted into column
                            // 6. Otherwise the cell keeps its earlier text.
                            if (!Information.IsNothing(EquityDebtInterestDetails.InterestAcquiringDate) && Information.IsDate(EquityDebtInterestDetails.InterestAcquiringDate))
                            {
                                sprSchITR2FA3_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(EquityDebtInterestDetails.InterestAcquiringDate), "dd/MM/yyyy");
                            }
                            sprSchITR2FA3_Sheet1.Cells[i, 7].Value = EquityDebtInterestDetails.InitialValOfInvstmnt;
                            sprSchITR2FA3_Sheet1.Cells[i, 8].Value = EquityDebtInterestDetails.PeakBalanceDuringPeriod;
                            sprSchITR2FA3_Sheet1.Cells[i, 9].Value = EquityDebtInterestDetails.ClosingBalance;
                            sprSchITR2FA3_Sheet1.Cells[i, 10].Value = EquityDebtInterestDetails.TotGrossAmtPaidCredited;
                            sprSchITR2FA3_Sheet1.Cells[i, 11].Value = EquityDebtInterestDetails.TotGrossProceeds;
                            i++;
                        }
                    }
                    // Fills the cash-value insurance sheet. It has eight columns, with the
                    // contract date at 5 and the two amounts at 6 and 7.
                    if (Information.IsNothing(ITR7.ScheduleFA.DtlsForeignCashValueInsurance) == false)
                    {
                        i = 0;
                        foreach (var cashValueInsurance in ITR7.ScheduleFA.DtlsForeignCashValueInsurance)
                        {
                            // The row-growth rule again, here for sprSchITR2FA4_Sheet1 against the
                            // insurance list count.
                            if (ITR7.ScheduleFA.DtlsForeignCashValueInsurance.Count >= sprSchITR2FA4_Sheet1.RowCount - 1)
                                sprSchITR2FA4_Sheet1.RowCount = sprSchITR2FA4_Sheet1.RowCount + 1;
                            sprSchITR2FA4_Sheet1.Cells[i, 0].Text = cashValueInsurance.CountryName;
                            sprSchITR2FA4_Sheet1.Cells[i, 1].Text = cashValueInsurance.CountryCode;
                            sprSchITR2FA4_Sheet1.Cells[i, 2].Text = cashValueInsurance.FinancialInstName;
                            sprSchITR2FA4_Sheet1.Cells[i, 3].Text = cashValueInsurance.FinancialInstAddress;
                            sprSchITR2FA4_Sheet1.Cells[i, 4].Text = cashValueInsurance.ZipCode;
                            // A missing or unparseable contract date leaves column 5 as it was.
                            if (!Information.IsNothing(cashValueInsurance.ContractDate) && Information.IsDate(cashValueInsurance.ContractDate))
                            {
                                sprSchITR2FA4_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(cashValueInsurance.ContractDate), "dd/MM/yyyy");
                            }
                            sprSchITR2FA4_Sheet1.Cells[i, 6].Value = cashValueInsurance.CashValOrSurrenderVal;
                            sprSchITR2FA4_Sheet1.Cells[i, 7].Value = cashValueInsurance.TotGrossAmtPaidCredited;
                            i++;
                        }
                    }
                    // From here on, the columns come from the FAB enum, so a column can be moved
                    // by changing the enum without touching this loop.
                    if (Information.IsNothing(ITR7.ScheduleFA.DetailsFinancialInterest) == false)
                    {
                        i = 0;
                        foreach (var financialInterest in ITR7.ScheduleFA.DetailsFinancialInterest)
                        {
                            // Grows sprITR2SchFAB_Sheet1 with the same count-based rule used for
                            // every other sheet in this method.
                            if (ITR7.ScheduleFA.DetailsFinancialInterest.Count >= sprITR2SchFAB_Sheet1.RowCount - 1)
                                sprITR2SchFAB_Sheet1.RowCount = sprITR2SchFAB_Sheet1.RowCount + 1;
                            // Text fields are set with Text. The nature of interest, the amounts
                            // and the schedule references further down are set with Value.
                            sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.CountryName].Text = financialInterest.CountryName;
                            sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.CountryCode].Text = financialInterest.CountryCode;
                            sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.ZipCode].Text = financialInterest.ZipCode;
                            sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.NatureOfEntity].Text = financialInterest.NatureOfEntity;
                            sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.NameOfTheEntity].Text = financialInterest.NameOfEntity;
                            sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.AddressOfTheEntity].Text = financialInterest.AddressOfEntity;
                            sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.NatureOfInterest].Value = financialInterest.NatureOfInt;
                            // A held date is written only when it passes IsDate, in the same
                            // day/month/year form as the other dates.
                            if (!Information.IsNothing(financialInterest.DateHeld) && Information.IsDate(financialInterest.DateHeld))
                            {
                                sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.DateHeld].Text = Strings.Format(Conversions.ToDate(financialInterest.DateHeld), "dd/MM/yyyy");
                            }
                            sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.TotalInvestment].Value = financialInterest.TotalInvestment;
                            sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.CurrentIncomeFromInterest].Value = financialInterest.IncFromInt;
                            sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.NatureOfIncome].Text = financialInterest.NatureOfInc;
                            sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.EstimatedTaxOnIncome].Value = financialInterest.IncTaxAmt;
                            sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.ScheduleOfTheITRReturnIncome].Value = financialInterest.IncTaxSch;
                            sprITR2SchFAB_Sheet1.Cells[i, (int)FAB.ItemNoOfTheSchedule].Value = financialInterest.IncTaxSchNo;
                            i++;
                        }
                    }
                    // Fills the immovable property sheet, with its columns taken from the FAC
                    // enum.
                    if (Information.IsNothing(ITR7.ScheduleFA.DetailsImmovableProperty) == false)
                    {
                        i = 0;
                        foreach (var immovableProperty in ITR7.ScheduleFA.DetailsImmovableProperty)
                        {
                            // The row-growth rule for sprITR2SchFAC_Sheet1, driven by the property
                            // list count.
                            if (ITR7.ScheduleFA.DetailsImmovableProperty.Count >= sprITR2SchFAC_Sheet1.RowCount - 1)
                                sprITR2SchFAC_Sheet1.RowCount = sprITR2SchFAC_Sheet1.RowCount + 1;
                            sprITR2SchFAC_Sheet1.Cells[i, (int)FAC.CountryName].Text = immovableProperty.CountryName;
                            sprITR2SchFAC_Sheet1.Cells[i, (int)FAC.CountryCode].Text = immovableProperty.CountryCode;
                            sprITR2SchFAC_Sheet1.Cells[i, (int)FAC.ZipCode].Text = immovableProperty.ZipCode;
                            // The address is written only when it is not null, so a property
                            // without an address keeps any text already in that cell.
                            if (!Information.IsNothing(immovableProperty.AddressOfProperty))
                            {
                                sprITR2SchFAC_Sheet1.Cells[i, (int)FAC.AddressOfProperty].Text = immovableProperty.AddressOfProperty;
                            }
                            // Ownership and the income fields are assigned as Values. NatureOfInc
                            // goes in as a Value here, while the FAB sheet writes it as Text.
                            sprITR2SchFAC_Sheet1.Cells[i, (int)FAC.Ownership].Value = immovableProperty.Ownership;
                            if (!Information.IsNothing(immovableProperty.DateOfAcq) && Information.IsDate(immovableProperty.DateOfAcq))
                            {
                                sprITR2SchFAC_Sheet1.Cells[i, (int)FAC.DateOfAcquiring].Text = Strings.Format(Conversions.ToDate(immovableProperty.DateOfAcq), "dd/MM/yyyy");
                            }
                            sprITR2SchFAC_Sheet1.Cells[i, (int)FAC.TotalInvestment].Value = immovableProperty.TotalInvestment;
                            sprITR2SchFAC_Sheet1.Cells[i, (int)FAC.CurrentInc].Value = immovableProperty.IncDrvProperty;
                            sprITR2SchFAC_Sheet1.Cells[i, (int)FAC.NatureOfIncome].Value = immovableProperty.NatureOfInc;
                            sprITR2SchFAC_Sheet1.Cells[i, (int)FAC.EstimatedTaxOnIncome].Value = immovableProperty.IncTaxAmt;
                            sprITR2SchFAC_Sheet1.Cells[i, (int)FAC.ScheduleOfTheITRReturnIncome].Value = immovableProperty.IncTaxSch;
                            sprITR2SchFAC_Sheet1.Cells[i, (int)FAC.ItemNoOfTheSchedule].Value = immovableProperty.IncTaxSchNo;
                            i++;
                        }
                    }
                    // Fills the other-assets sheet, with columns from the FAD enum. It has the
                    // same income and tax fields as the property sheet.
                    if (Information.IsNothing(ITR7.ScheduleFA.DetailsOthAssets) == false)
                    {
                        i = 0;
                        foreach (var assets in ITR7.ScheduleFA.DetailsOthAssets)
                        {
                            // Grows sprITR2SchFAD_Sheet1 by one row per entry until it holds the
                            // list count plus two rows.
                            if (ITR7.ScheduleFA.DetailsOthAssets.Count >= sprITR2SchFAD_Sheet1.RowCount - 1)
                                sprITR2SchFAD_Sheet1.RowCount = sprITR2SchFAD_Sheet1.RowCount + 1;
                            sprITR2SchFAD_Sheet1.Cells[i, (int)FAD.COUNTRYNAME].Text = assets.CountryName;
                            sprITR2SchFAD_Sheet1.Cells[i, (int)FAD.CountryCode].Text = assets.CountryCode;
                            sprITR2SchFAD_Sheet1.Cells[i, (int)FAD.ZipCode].Text = assets.ZipCode;
                            sprITR2SchFAD_Sheet1.Cells[i, (int)FAD.NatureOfAsset].Text = assets.NatureOfAsset;
                            sprITR2SchFAD_Sheet1.Cells[i, (int)FAD.Ownership].Value = assets.Ownership;
                            // An acquisition date that is missing or fails IsDate leaves the
                            // FAD.DateOfAcquiring cell unchanged.
                            if (!Information.IsNothing(assets.DateOfAcq) && Information.IsDate(assets.DateOfAcq))
                            {
                                sprITR2SchFAD_Sheet1.Cells[i, (int)FAD.DateOfAcquiring].Text = Strings.Format(Conversions.ToDate(assets.DateOfAcq), "dd/MM/yyyy");
                            }
                            sprITR2SchFAD_Sheet1.Cells[i, (int)FAD.TotalInvestment].Value = assets.TotalInvestment;
                            sprITR2SchFAD_Sheet1.Cells[i, (int)FAD.CurrentInc].Value = assets.IncDrvAsset;
                            sprITR2SchFAD_Sheet1.Cells[i, (int)FAD.NatureOfIncome].Value = assets.NatureOfInc;
                            sprITR2SchFAD_Sheet1.Cells[i, (int)FAD.EstimatedTaxOnIncome].Value = assets.IncTaxAmt;
                            sprITR2SchFAD_Sheet1.Cells[i, (int)FAD.ScheduleOfTheITRReturnIncome].Value = assets.IncTaxSch;
                            sprITR2SchFAD_Sheet1.Cells[i, (int)FAD.ItemNoOfTheSchedule].Value = assets.IncTaxSchNo;
                            i++;
                        }
                    }
                    // Fills the sheet for accounts with signing authority, with columns from the
                    // FAE enum.
                    if (Information.IsNothing(ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth) == false)
                    {
                        i = 0;
                        foreach (var accountsHvngSigningAuthDetails in ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                        {
                            // Uses the same growth rule as the other sheets, comparing against
                            // this list's count.
                            if (ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Count >= sprITR2SchFAE_Sheet1.RowCount - 1)
                                sprITR2SchFAE_Sheet1.RowCount = sprITR2SchFAE_Sheet1.RowCount + 1;
                            sprITR2SchFAE_Sheet1.Cells[i, (int)FAE.CountryName].Text = accountsHvngSigningAuthDetails.CountryName;
                            sprITR2SchFAE_Sheet1.Cells[i, (int)FAE.CountryCode].Text = accountsHvngSigningAuthDetails.CountryCode;
                            sprITR2SchFAE_Sheet1.Cells[i, (int)FAE.ZipCode].Text = accountsHvngSigningAuthDetails.ZipCode;
                            sprITR2SchFAE_Sheet1.Cells[i, (int)FAE.NameOfTheInstitution].Text = accountsHvngSigningAuthDetails.NameOfInstitution;
                            sprITR2SchFAE_Sheet1.Cells[i, (int)FAE.AddressOfTheInstitution].Text = accountsHvngSigningAuthDetails.AddressOfInstitution;
                            sprITR2SchFAE_Sheet1.Cells[i, (int)FAE.NameMntndHlderSgnngAthrty].Text = accountsHvngSigningAuthDetails.NameMentionedInAccnt;
                            sprITR2SchFAE_Sheet1.Cells[i, (int)FAE.AccntNum].Text = accountsHvngSigningAuthDetails.InstitutionAccountNumber;
                            sprITR2SchFAE_Sheet1.Cells[i, (int)FAE.PeakBalOrInvs].Value = accountsHvngSigningAuthDetails.PeakBalanceOrInvestment;
                            // Unlike the TR1 flag, this flag is matched against the single letter
                            // "Y", case-sensitively. Any other value, including null or "y", shows
                            // "No".
                            sprITR2SchFAE_Sheet1.Cells[i, (int)FAE.IncmAccOrAcrd].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(accountsHvngSigningAuthDetails.IncAccuredTaxFlag, "Y", false) == 0, "Yes", "No"));
                            sprITR2SchFAE_Sheet1.Cells[i, (int)FAE.IAAIA].Value = accountsHvngSigningAuthDetails.IncAccuredInAcc;
                            sprITR2SchFAE_Sheet1.Cells[i, (int)FAE.IAOAAIR].Value = accountsHvngSigningAuthDetails.IncOfferedAmt;
                            sprITR2SchFAE_Sheet1.Cells[i, (int)FAE.SOTITRI].Value = accountsHvngSigningAuthDetails.IncOfferedSch;
                            sprITR2SchFAE_Sheet1.Cells[i, (int)FAE.IONOSIAOAAIR].Text = accountsHvngSigningAuthDetails.IncOfferedSchNo;
                            i++;
                        }
                    }
                    // Fills the sheet for trusts outside India, with columns from the FAF enum.
                    // Each row holds the names and addresses of the trust, the other trustees, the
                    // settlor and the beneficiaries.
                    if (Information.IsNothing(ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee) == false)
                    {
                        i = 0;
                        foreach (var trusteeDetails in ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                        {
                            // The row-growth rule applied to sprITR2SchFAF_Sheet1 and the trust
                            // list count.
                            if (ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Count >= sprITR2SchFAF_Sheet1.RowCount - 1)
                                sprITR2SchFAF_Sheet1.RowCount = sprITR2SchFAF_Sheet1.RowCount + 1;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.CountryName].Text = trusteeDetails.CountryName;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.CountryCode].Text = trusteeDetails.CountryCode;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.ZipCode].Text = trusteeDetails.ZipCode;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.NameOfTheTrust].Text = trusteeDetails.NameOfTrust;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.AddresOfTheTrust].Text = trusteeDetails.AddressOfTrust;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.NameOfTheOtrTtee].Text = trusteeDetails.NameOfOtherTrustees;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.AddressOfTheOtrTtee].Text = trusteeDetails.AddressOfOtherTrustees;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.NameOfTheSettlor].Text = trusteeDetails.NameOfSettlor;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.AddressOfTheSettlor].Text = trusteeDetails.AddressOfSettlor;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.NameOfTheOtrBeneficiaries].Text = trusteeDetails.NameOfBeneficiaries;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.AddressOfTheOtrBeneficiaries].Text = trusteeDetails.AddressOfBeneficiaries;
                            // The held date is formatted only when present and valid. Otherwise
                            // FAF.DateHeld is left as it was.
                            if (!Information.IsNothing(trusteeDetails.DateHeld) && Information.IsDate(trusteeDetails.DateHeld))
                            {
                                sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.DateHeld].Text = Strings.Format(Conversions.ToDate(trusteeDetails.DateHeld), "dd/MM/yyyy");
                            }
                            // Same single-letter "Y" test as the signing-authority sheet. Anything
                            // else displays "No".
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.IncmDrvOrAccr].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(trusteeDetails.IncDrvTaxFlag, "Y", false) == 0, "Yes", "No"));
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.IDFT].Value = trusteeDetails.IncDrvFromTrust;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.IAOAAIR].Value = trusteeDetails.IncOfferedAmt;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.SOLITRI].Value = trusteeDetails.IncOfferedSch;
                            sprITR2SchFAF_Sheet1.Cells[i, (int)FAF.IONOSIAOAAIR].Text = trusteeDetails.IncOfferedSchNo;
                            i++;
                        }
                    }
                    // Fills the last sheet, for other income from outside India, with columns from
                    // the FAG enum.
                    if (Information.IsNothing(ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia) == false)
                    {
                        i = 0;
                        foreach (var sourcesInc in ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                        {
                            // The same growth rule, for sprITR2SchFAG_Sheet1 against this list's
                            // count.
                            if (ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Count >= sprITR2SchFAG_Sheet1.RowCount - 1)
                                sprITR2SchFAG_Sheet1.RowCount = sprITR2SchFAG_Sheet1.RowCount + 1;
                            sprITR2SchFAG_Sheet1.Cells[i, (int)FAG.CountryName].Text = sourcesInc.CountryName;
                            sprITR2SchFAG_Sheet1.Cells[i, (int)FAG.CountryCode].Text = sourcesInc.CountryCode;
                            sprITR2SchFAG_Sheet1.Cells[i, (int)FAG.Zipcode].Text = sourcesInc.ZipCode;
                            sprITR2SchFAG_Sheet1.Cells[i, (int)FAG.NameOfTheBusinessOrPerson].Text = sourcesInc.NameOfPerson;
                            sprITR2SchFAG_Sheet1.Cells[i, (int)FAG.AddressOfTheBusinessOrPerson].Text = sourcesInc.AddressOfPerson;
                            sprITR2SchFAG_Sheet1.Cells[i, (int)FAG.CurrentIncome].Value = sourcesInc.IncDerived;
                            sprITR2SchFAG_Sheet1.Cells[i, (int)FAG.Nature].Value = sourcesInc.NatureOfInc;
                            // The flag needs the exact, case-sensitive "Y" to show "Yes". A null
                            // flag shows "No".
                            sprITR2SchFAG_Sheet1.Cells[i, (int)FAG.IncmDrvOrAccr].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(sourcesInc.IncDrvTaxFlag, "Y", false) == 0, "Yes", "No"));
                            // This offered amount is written as converted text rather than as a
                            // Value, so the cell receives its string form instead of the number.
                            sprITR2SchFAG_Sheet1.Cells[i, (int)FAG.IAOAAIR].Text = Conversions.ToString(sourcesInc.IncOfferedAmt);
                            sprITR2SchFAG_Sheet1.Cells[i, (int)FAG.SOTITRI].Value = sourcesInc.IncOfferedSch;
                            sprITR2SchFAG_Sheet1.Cells[i, (int)FAG.IONOSIAOAAIR].Text = sourcesInc.IncOfferedSchNo;
                            i++;
                        }
                    }
                }
            }
        }
    }
}
