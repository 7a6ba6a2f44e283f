/*
 * Fills the form's grids and text boxes from an ITR7 object. The tax-relief part (ScheduleTR1)
 * goes to one sheet and a set of summary boxes, and each list under ScheduleFA goes to its own
 * sheet. Every list is copied the same way: the shared row counter i is reset to 0, the sheet
 * grows one row at a time while needed, and each item is written across fixed column positions.
 * Strings go to cell Text and most amounts and codes go to cell Value. Date strings are
 * reformatted as dd/MM/yyyy only when they parse, and any missing schedule or list is skipped,
 * leaving its controls as they were.
 */
#pragma warning disable
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using ElveTra;
using BriteRex.API21;

namespace ElveTra
{
public partial class frmITR7_24 : Form
{
/// <summary>
/// The TR1 block and the FA block run independently, so an object carrying only one of them still
/// fills that one. The field i is left holding the item count of the last non-null list copied.
/// </summary>
private void ImportSchedule_TR1_FA(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
{
    // When ScheduleTR1 is null, the TR grid, the three totals, the combo box and the refund and
    // assessment-year boxes are all skipped; nothing is cleared.
    if (!Information.IsNothing(ITR7.ScheduleTR1))
    {
        // The row list is optional even when ScheduleTR1 exists; without it the totals below are
        // still copied.
        if (!Information.IsNothing(ITR7.ScheduleTR1.ScheduleTR))
        {
            // i is a form field, not a local, so it must be reset before each list. It is the next
            // sheet row to write, and after the loop it equals the number of items copied.
            this.i = 0;
            foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson scheduleTRJson in ITR7.ScheduleTR1.ScheduleTR)
            {
                // The growth test compares the list size, not the current row i, with RowCount -
                // 1, so a row is added on each pass while RowCount <= Count + 1. For example,
                // RowCount 1 with 3 items grows to 2, 3 and 4 before rows 0, 1 and 2 are written.
                // RowCount 4 with 3 items grows once, to 5. RowCount 6 with 3 items adds nothing.
                // In each case row i exists before it is written, and rows past the list are not
                // emptied here.
                if (ITR7.ScheduleTR1.ScheduleTR.Count >= unchecked(this.sprITR2SchdTR_Sheet1.RowCount - 1))
                {
                    // checked makes an overflowing row count throw OverflowException instead of
                    // wrapping to a negative size.
                    this.sprITR2SchdTR_Sheet1.RowCount = checked(this.sprITR2SchdTR_Sheet1.RowCount + 1);
                }
                // Columns 0 to 5 hold country name, country code, tax id, the two tax amounts and
                // the relief section, in that order.
                this.sprITR2SchdTR_Sheet1.Cells[this.i, 0].Text = scheduleTRJson.CountryName;
                this.sprITR2SchdTR_Sheet1.Cells[this.i, 1].Text = scheduleTRJson.CountryCode;
                this.sprITR2SchdTR_Sheet1.Cells[this.i, 2].Text = scheduleTRJson.TaxIdentificationNo;
                // The amounts are assigned as Value, so the cell receives the object itself rather
                // than its text.
                this.sprITR2SchdTR_Sheet1.Cells[this.i, 3].Value = scheduleTRJson.TaxPaidOutsideIndia;
                this.sprITR2SchdTR_Sheet1.Cells[this.i, 4].Value = scheduleTRJson.TaxReliefOutsideIndia;
                this.sprITR2SchdTR_Sheet1.Cells[this.i, 5].Text = scheduleTRJson.ReliefClaimedUsSection;
                // The counter advances once per item, whether or not any of that item's fields
                // were null.
                this.i = checked(this.i + 1);
            }
        }
        // The three totals are converted with Conversions.ToString and written with no null guard.
        // The refund and assessment-year fields below are only written when present.
        this.txtTotTaxOnFSI.Text = Conversions.ToString(ITR7.ScheduleTR1.TotalTaxOutsideIndia);
        this.txtTotIncDTAAppl.Text = Conversions.ToString(ITR7.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
        this.txtTotIncDTANotAppl.Text = Conversions.ToString(ITR7.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
        // The flag must equal "YES" exactly, because the third argument false selects a binary,
        // case-sensitive compare. So "Yes", "yes" or a null flag (compared as an empty string) all
        // put "No" in the combo box.
        this.cboTR.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleTR1.TaxPaidOutsideIndFlg, "YES", false) == 0, "Yes", "No"));
        // When the refund is null, the box keeps whatever text it already had instead of being
        // blanked.
        if (!Information.IsNothing(ITR7.ScheduleTR1.AmtTaxRefunded))
        {
            this.txtTotalTaxRefund.Text = Conversions.ToString(ITR7.ScheduleTR1.AmtTaxRefunded);
        }
        // AssmtYrTaxRelief goes in as it is, with no conversion; on null the box keeps its old
        // text.
        if (!Information.IsNothing(ITR7.ScheduleTR1.AssmtYrTaxRelief))
        {
            this.txtTaxReliefAY.Text = ITR7.ScheduleTR1.AssmtYrTaxRelief;
        }
    }
    // ScheduleFA is checked separately from TR1. Each of its ten lists below has its own null
    // guard and its own sheet, so the lists can arrive in any combination.
    if (!Information.IsNothing(ITR7.ScheduleFA))
    {
        if (!Information.IsNothing(ITR7.ScheduleFA.DetailsForiegnBank))
        {
            // Foreign bank accounts use the same pattern as the TR loop: reset i, grow the sheet
            // while RowCount <= Count + 1, and write one item per row.
            this.i = 0;
            foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsForiegnBankJson detailsForiegnBankJson in ITR7.ScheduleFA.DetailsForiegnBank)
            {
                if (ITR7.ScheduleFA.DetailsForiegnBank.Count >= unchecked(this.sprSchITR2FAA_Sheet1.RowCount - 1))
                {
                    this.sprSchITR2FAA_Sheet1.RowCount = checked(this.sprSchITR2FAA_Sheet1.RowCount + 1);
                }
                this.sprSchITR2FAA_Sheet1.Cells[this.i, 0].Text = detailsForiegnBankJson.CountryName;
                this.sprSchITR2FAA_Sheet1.Cells[this.i, 1].Text = detailsForiegnBankJson.CountryCode;
                this.sprSchITR2FAA_Sheet1.Cells[this.i, 2].Text = detailsForiegnBankJson.Bankname;
                this.sprSchITR2FAA_Sheet1.Cells[this.i, 3].Text = detailsForiegnBankJson.AddressOfBank;
                this.sprSchITR2FAA_Sheet1.Cells[this.i, 4].Text = detailsForiegnBankJson.ZipCode;
                this.sprSchITR2FAA_Sheet1.Cells[this.i, 5].Text = detailsForiegnBankJson.ForeignAccountNumber;
                // OwnerStatus is assigned as Value, unlike the six text columns before it.
                this.sprSchITR2FAA_Sheet1.Cells[this.i, 6].Value = detailsForiegnBankJson.OwnerStatus;
                // The null test runs first and && short-circuits. A string that is not a date
                // skips the cell entirely, so column 7 of that row keeps any earlier text.
                if (!Information.IsNothing(detailsForiegnBankJson.AccOpenDate) && Information.IsDate(detailsForiegnBankJson.AccOpenDate))
                {
                    // For example, an AccOpenDate of "2015-04-01" parses and is written as
                    // 01/04/2015. The "/" in the pattern is the current culture's date separator,
                    // so the output can differ on other cultures.
                    this.sprSchITR2FAA_Sheet1.Cells[this.i, 7].Text = Strings.Format(Conversions.ToDate(detailsForiegnBankJson.AccOpenDate), "dd/MM/yyyy");
                }
                this.sprSchITR2FAA_Sheet1.Cells[this.i, 8].Value = detailsForiegnBankJson.PeakBalanceDuringYear;
                this.sprSchITR2FAA_Sheet1.Cells[this.i, 9].Value = detailsForiegnBankJson.ClosingBalance;
                this.sprSchITR2FAA_Sheet1.Cells[this.i, 10].Value = detailsForiegnBankJson.IntrstAccured;
                this.i = checked(this.i + 1);
            }
        }
        // Custodial accounts use twelve columns, 0 to 11. Status goes in column 6 as Value, the
        // opening date in column 7, and NatureOfAmount last, in column 11.
        if (!Information.IsNothing(ITR7.ScheduleFA.DtlsForeignCustodialAcc))
        {
            this.i = 0;
            foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.DtlsForeignCustodialAccJson dtlsForeignCustodialAccJson in ITR7.ScheduleFA.DtlsForeignCustodialAcc)
            {
                if (ITR7.ScheduleFA.DtlsForeignCustodialAcc.Count >= unchecked(this.sprSchITR2FA2_Sheet1.RowCount - 1))
                {
                    this.sprSchITR2FA2_Sheet1.RowCount = checked(this.sprSchITR2FA2_Sheet1.RowCount + 1);
                }
                this.sprSchITR2FA2_Sheet1.Cells[this.i, 0].Text = dtlsForeignCustodialAccJson.CountryName;
                this.sprSchITR2FA2_Sheet1.Cells[this.i, 1].Text = dtlsForeignCustodialAccJson.CountryCode;
                this.sprSchITR2FA2_Sheet1.Cells[this.i, 2].Text = dtlsForeignCustodialAccJson.FinancialInstName;
                this.sprSchITR2FA2_Sheet1.Cells[this.i, 3].Text = dtlsForeignCustodialAccJson.FinancialInstAddress;
                this.sprSchITR2FA2_Sheet1.Cells[this.i, 4].Text = dtlsForeignCustodialAccJson.ZipCode;
                this.sprSchITR2FA2_Sheet1.Cells[this.i, 5].Text = dtlsForeignCustodialAccJson.AccountNumber;
                this.sprSchITR2FA2_Sheet1.Cells[this.i, 6].Value = dtlsForeignCustodialAccJson.Status;
                if (!Information.IsNothing(dtlsForeignCustodialAccJson.AccOpenDate) && Information.IsDate(dtlsForeignCustodialAccJson.AccOpenDate))
                {
                    this.sprSchITR2FA2_Sheet1.Cells[this.i, 7].Text = Strings.Format(Conversions.ToDate(dtlsForeignCustodialAccJson.AccOpenDate), "dd/MM/yyyy");
                }
                this.sprSchITR2FA2_Sheet1.Cells[this.i, 8].Value = dtlsForeignCustodialAccJson.PeakBalanceDuringPeriod;
                this.sprSchITR2FA2_Sheet1.Cells[this.i, 9].Value = dtlsForeignCustodialAccJson.ClosingBalance;
                this.sprSchITR2FA2_Sheet1.Cells[this.i, 10].Value = dtlsForeignCustodialAccJson.GrossAmtPaidCredited;
                // NatureOfAmount is written as Value, like the amounts before it, not as Text.
                this.sprSchITR2FA2_Sheet1.Cells[this.i, 11].Value = dtlsForeignCustodialAccJson.NatureOfAmount;
                this.i = checked(this.i + 1);
            }
        }
        // For equity and debt interests, the acquisition date lands in column 6, right after
        // NatureOfEntity, rather than in column 7 as in the two account sheets.
        if (!Information.IsNothing(ITR7.ScheduleFA.DtlsForeignEquityDebtInterest))
        {
            this.i = 0;
            foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson dtlsForeignEquityDebtInterestJson in ITR7.ScheduleFA.DtlsForeignEquityDebtInterest)
            {
                if (ITR7.ScheduleFA.DtlsForeignEquityDebtInterest.Count >= unchecked(this.sprSchITR2FA3_Sheet1.RowCount - 1))
                {
                    this.sprSchITR2FA3_Sheet1.RowCount = checked(this.sprSchITR2FA3_Sheet1.RowCount + 1);
                }
                this.sprSchITR2FA3_Sheet1.Cells[this.i, 0].Text = dtlsForeignEquityDebtInterestJson.CountryName;
                this.sprSchITR2FA3_Sheet1.Cells[this.i, 1].Text = dtlsForeignEquityDebtInterestJson.CountryCode;
                this.sprSchITR2FA3_Sheet1.Cells[this.i, 2].Text = dtlsForeignEquityDebtInterestJson.NameOfEntity;
                this.sprSchITR2FA3_Sheet1.Cells[this.i, 3].Text = dtlsForeignEquityDebtInterestJson.AddressOfEntity;
                this.sprSchITR2FA3_Sheet1.Cells[this.i, 4].Text = dtlsForeignEquityDebtInterestJson.ZipCode;
                this.sprSchITR2FA3_Sheet1.Cells[this.i, 5].Text = dtlsForeignEquityDebtInterestJson.NatureOfEntity;
                // The same parse-or-skip date rule applies; an unparseable InterestAcquiringDate
                // leaves column 6 as it was.
                if (!Information.IsNothing(dtlsForeignEquityDebtInterestJson.InterestAcquiringDate) && Information.IsDate(dtlsForeignEquityDebtInterestJson.InterestAcquiringDate))
                {
                    this.sprSchITR2FA3_Sheet1.Cells[this.i, 6].Text = Strings.Format(Conversions.ToDate(dtlsForeignEquityDebtInterestJson.InterestAcquiringDate), "dd/MM/yyyy");
                }
                // Columns 7 to 11 take the five amounts as Value, from initial investment through
                // gross proceeds.
                this.sprSchITR2FA3_Sheet1.Cells[this.i, 7].Value = dtlsForeignEquityDebtInterestJson.InitialValOfInvstmnt;
                this.sprSchITR2FA3_Sheet1.Cells[this.i, 8].Value = dtlsForeignEquityDebtInterestJson.PeakBalanceDuringPeriod;
                this.sprSchITR2FA3_Sheet1.Cells[this.i, 9].Value = dtlsForeignEquityDebtInterestJson.ClosingBalance;
                this.sprSchITR2FA3_Sheet1.Cells[this.i, 10].Value = dtlsForeignEquityDebtInterestJson.TotGrossAmtPaidCredited;
                this.sprSchITR2FA3_Sheet1.Cells[this.i, 11].Value = dtlsForeignEquityDebtInterestJson.TotGrossProceeds;
                this.i = checked(this.i + 1);
            }
        }
        // Cash-value insurance uses only eight columns: the contract date in column 5, then the
        // two amounts in columns 6 and 7.
        if (!Information.IsNothing(ITR7.ScheduleFA.DtlsForeignCashValueInsurance))
        {
            this.i = 0;
            foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson dtlsForeignCashValueInsuranceJson in ITR7.ScheduleFA.DtlsForeignCashValueInsurance)
            {
                if (ITR7.ScheduleFA.DtlsForeignCashValueInsurance.Count >= unchecked(this.sprSchITR2FA4_Sheet1.RowCount - 1))
                {
                    this.sprSchITR2FA4_Sheet1.RowCount = checked(this.sprSchITR2FA4_Sheet1.RowCount + 1);
                }
                this.sprSchITR2FA4_Sheet1.Cells[this.i, 0].Text = dtlsForeignCashValueInsuranceJson.CountryName;
                this.sprSchITR2FA4_Sheet1.Cells[this.i, 1].Text = dtlsForeignCashValueInsuranceJson.CountryCode;
                this.sprSchITR2FA4_Sheet1.Cells[this.i, 2].Text = dtlsForeignCashValueInsuranceJson.FinancialInstName;
                this.sprSchITR2FA4_Sheet1.Cells[this.i, 3].Text = dtlsForeignCashValueInsuranceJson.FinancialInstAddress;
                this.sprSchITR2FA4_Sheet1.Cells[this.i, 4].Text = dtlsForeignCashValueInsuranceJson.ZipCode;
                // With no parseable ContractDate, column 5 is left untouched rather than blanked.
                if (!Information.IsNothing(dtlsForeignCashValueInsuranceJson.ContractDate) && Information.IsDate(dtlsForeignCashValueInsuranceJson.ContractDate))
                {
                    this.sprSchITR2FA4_Sheet1.Cells[this.i, 5].Text = Strings.Format(Conversions.ToDate(dtlsForeignCashValueInsuranceJson.ContractDate), "dd/MM/yyyy");
                }
                this.sprSchITR2FA4_Sheet1.Cells[this.i, 6].Value = dtlsForeignCashValueInsuranceJson.CashValOrSurrenderVal;
                this.sprSchITR2FA4_Sheet1.Cells[this.i, 7].Value = dtlsForeignCashValueInsuranceJson.TotGrossAmtPaidCredited;
                this.i = checked(this.i + 1);
            }
        }
        // Financial interests use the same growth and counter reset as the sheets above, on the
        // sprITR2SchFAB sheet.
        if (!Information.IsNothing(ITR7.ScheduleFA.DetailsFinancialInterest))
        {
            this.i = 0;
            foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsFinancialInterestJson detailsFinancialInterestJson in ITR7.ScheduleFA.DetailsFinancialInterest)
            {
                if (ITR7.ScheduleFA.DetailsFinancialInterest.Count >= unchecked(this.sprITR2SchFAB_Sheet1.RowCount - 1))
                {
                    this.sprITR2SchFAB_Sheet1.RowCount = checked(this.sprITR2SchFAB_Sheet1.RowCount + 1);
                }
                this.sprITR2SchFAB_Sheet1.Cells[this.i, 0].Text = detailsFinancialInterestJson.CountryName;
                this.sprITR2SchFAB_Sheet1.Cells[this.i, 1].Text = detailsFinancialInterestJson.CountryCode;
                // ZipCode is written to column 13, the last column, not to column 4 as in the four
                // sheets above. Columns 2 onward carry the entity and income fields.
                this.sprITR2SchFAB_Sheet1.Cells[this.i, 13].Text = detailsFinancialInterestJson.ZipCode;
                this.sprITR2SchFAB_Sheet1.Cells[this.i, 2].Text = detailsFinancialInterestJson.NatureOfEntity;
                this.sprITR2SchFAB_Sheet1.Cells[this.i, 3].Text = detailsFinancialInterestJson.NameOfEntity;
                this.sprITR2SchFAB_Sheet1.Cells[this.i, 4].Text = detailsFinancialInterestJson.AddressOfEntity;
                // NatureOfInt goes in as Value, while NatureOfInc in column 9 goes in as Text; the
                // two nature fields are assigned differently.
                this.sprITR2SchFAB_Sheet1.Cells[this.i, 5].Value = detailsFinancialInterestJson.NatureOfInt;
                if (!Information.IsNothing(detailsFinancialInterestJson.DateHeld) && Information.IsDate(detailsFinancialInterestJson.DateHeld))
                {
                    this.sprITR2SchFAB_Sheet1.Cells[this.i, 6].Text = Strings.Format(Conversions.ToDate(detailsFinancialInterestJson.DateHeld), "dd/MM/yyyy");
                }
                this.sprITR2SchFAB_Sheet1.Cells[this.i, 7].Value = detailsFinancialInterestJson.TotalInvestment;
                this.sprITR2SchFAB_Sheet1.Cells[this.i, 8].Value = detailsFinancialInterestJson.IncFromInt;
                this.sprITR2SchFAB_Sheet1.Cells[this.i, 9].Text = detailsFinancialInterestJson.NatureOfInc;
                // Columns 10 to 12 take the tax amount, the schedule and the schedule number, all
                // as Value.
                this.sprITR2SchFAB_Sheet1.Cells[this.i, 10].Value = detailsFinancialInterestJson.IncTaxAmt;
                this.sprITR2SchFAB_Sheet1.Cells[this.i, 11].Value = detailsFinancialInterestJson.IncTaxSch;
                this.sprITR2SchFAB_Sheet1.Cells[this.i, 12].Value = detailsFinancialInterestJson.IncTaxSchNo;
                this.i = checked(this.i + 1);
            }
        }
        // Immovable property places ZipCode at column 11, after the ten data columns.
        if (!Information.IsNothing(ITR7.ScheduleFA.DetailsImmovableProperty))
        {
            this.i = 0;
            foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsImmovablePropertyJson detailsImmovablePropertyJson in ITR7.ScheduleFA.DetailsImmovableProperty)
            {
                if (ITR7.ScheduleFA.DetailsImmovableProperty.Count >= unchecked(this.sprITR2SchFAC_Sheet1.RowCount - 1))
                {
                    this.sprITR2SchFAC_Sheet1.RowCount = checked(this.sprITR2SchFAC_Sheet1.RowCount + 1);
                }
                this.sprITR2SchFAC_Sheet1.Cells[this.i, 0].Text = detailsImmovablePropertyJson.CountryName;
                this.sprITR2SchFAC_Sheet1.Cells[this.i, 1].Text = detailsImmovablePropertyJson.CountryCode;
                this.sprITR2SchFAC_Sheet1.Cells[this.i, 11].Text = detailsImmovablePropertyJson.ZipCode;
                // AddressOfProperty is the only text field in this loop with its own null check.
                // When it is null, column 2 keeps its earlier text.
                if (!Information.IsNothing(detailsImmovablePropertyJson.AddressOfProperty))
                {
                    this.sprITR2SchFAC_Sheet1.Cells[this.i, 2].Text = detailsImmovablePropertyJson.AddressOfProperty;
                }
                this.sprITR2SchFAC_Sheet1.Cells[this.i, 3].Value = detailsImmovablePropertyJson.Ownership;
                // The acquisition date goes to column 4 under the same parse-or-skip rule.
                if (!Information.IsNothing(detailsImmovablePropertyJson.DateOfAcq) && Information.IsDate(detailsImmovablePropertyJson.DateOfAcq))
                {
                    this.sprITR2SchFAC_Sheet1.Cells[this.i, 4].Text = Strings.Format(Conversions.ToDate(detailsImmovablePropertyJson.DateOfAcq), "dd/MM/yyyy");
                }
                this.sprITR2SchFAC_Sheet1.Cells[this.i, 5].Value = detailsImmovablePropertyJson.TotalInvestment;
                this.sprITR2SchFAC_Sheet1.Cells[this.i, 6].Value = detailsImmovablePropertyJson.IncDrvProperty;
                // NatureOfInc is set as Value here, whereas the financial-interest sheet sets the
                // same-named field as Text.
                this.sprITR2SchFAC_Sheet1.Cells[this.i, 7].Value = detailsImmovablePropertyJson.NatureOfInc;
                this.sprITR2SchFAC_Sheet1.Cells[this.i, 8].Value = detailsImmovablePropertyJson.IncTaxAmt;
                this.sprITR2SchFAC_Sheet1.Cells[this.i, 9].Value = detailsImmovablePropertyJson.IncTaxSch;
                this.sprITR2SchFAC_Sheet1.Cells[this.i, 10].Value = detailsImmovablePropertyJson.IncTaxSchNo;
                this.i = checked(this.i + 1);
            }
        }
        // Other assets use the same column layout as the immovable-property sheet: NatureOfAsset
        // in column 2, IncDrvAsset in column 6 and ZipCode in column 11.
        if (!Information.IsNothing(ITR7.ScheduleFA.DetailsOthAssets))
        {
            this.i = 0;
            foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsOthAssetsJson detailsOthAssetsJson in ITR7.ScheduleFA.DetailsOthAssets)
            {
                if (ITR7.ScheduleFA.DetailsOthAssets.Count >= unchecked(this.sprITR2SchFAD_Sheet1.RowCount - 1))
                {
                    this.sprITR2SchFAD_Sheet1.RowCount = checked(this.sprITR2SchFAD_Sheet1.RowCount + 1);
                }
                this.sprITR2SchFAD_Sheet1.Cells[this.i, 0].Text = detailsOthAssetsJson.CountryName;
                this.sprITR2SchFAD_Sheet1.Cells[this.i, 1].Text = detailsOthAssetsJson.CountryCode;
                this.sprITR2SchFAD_Sheet1.Cells[this.i, 11].Text = detailsOthAssetsJson.ZipCode;
                this.sprITR2SchFAD_Sheet1.Cells[this.i, 2].Text = detailsOthAssetsJson.NatureOfAsset;
                this.sprITR2SchFAD_Sheet1.Cells[this.i, 3].Value = detailsOthAssetsJson.Ownership;
                if (!Information.IsNothing(detailsOthAssetsJson.DateOfAcq) && Information.IsDate(detailsOthAssetsJson.DateOfAcq))
                {
                    this.sprITR2SchFAD_Sheet1.Cells[this.i, 4].Text = Strings.Format(Conversions.ToDate(detailsOthAssetsJson.DateOfAcq), "dd/MM/yyyy");
                }
                this.sprITR2SchFAD_Sheet1.Cells[this.i, 5].Value = detailsOthAssetsJson.TotalInvestment;
                this.sprITR2SchFAD_Sheet1.Cells[this.i, 6].Value = detailsOthAssetsJson.IncDrvAsset;
                this.sprITR2SchFAD_Sheet1.Cells[this.i, 7].Value = detailsOthAssetsJson.NatureOfInc;
                this.sprITR2SchFAD_Sheet1.Cells[this.i, 8].Value = detailsOthAssetsJson.IncTaxAmt;
                this.sprITR2SchFAD_Sheet1.Cells[this.i, 9].Value = detailsOthAssetsJson.IncTaxSch;
                this.sprITR2SchFAD_Sheet1.Cells[this.i, 10].Value = detailsOthAssetsJson.IncTaxSchNo;
                this.i = checked(this.i + 1);
            }
        }
        // Signing-authority accounts reverse the layout. Institution fields start at column 0, and
        // country name, country code and ZIP sit in columns 10 to 12.
        if (!Information.IsNothing(ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
        {
            this.i = 0;
            foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson detailsOfAccntsHvngSigningAuthJson in ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
            {
                if (ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Count >= unchecked(this.sprITR2SchFAE_Sheet1.RowCount - 1))
                {
                    this.sprITR2SchFAE_Sheet1.RowCount = checked(this.sprITR2SchFAE_Sheet1.RowCount + 1);
                }
                this.sprITR2SchFAE_Sheet1.Cells[this.i, 10].Text = detailsOfAccntsHvngSigningAuthJson.CountryName;
                this.sprITR2SchFAE_Sheet1.Cells[this.i, 11].Text = detailsOfAccntsHvngSigningAuthJson.CountryCode;
                this.sprITR2SchFAE_Sheet1.Cells[this.i, 12].Text = detailsOfAccntsHvngSigningAuthJson.ZipCode;
                this.sprITR2SchFAE_Sheet1.Cells[this.i, 0].Text = detailsOfAccntsHvngSigningAuthJson.NameOfInstitution;
                this.sprITR2SchFAE_Sheet1.Cells[this.i, 1].Text = detailsOfAccntsHvngSigningAuthJson.AddressOfInstitution;
                this.sprITR2SchFAE_Sheet1.Cells[this.i, 2].Text = detailsOfAccntsHvngSigningAuthJson.NameMentionedInAccnt;
                this.sprITR2SchFAE_Sheet1.Cells[this.i, 3].Text = detailsOfAccntsHvngSigningAuthJson.InstitutionAccountNumber;
                this.sprITR2SchFAE_Sheet1.Cells[this.i, 4].Value = detailsOfAccntsHvngSigningAuthJson.PeakBalanceOrInvestment;
                // The flag must be exactly "Y", compared case-sensitively, so "y", "YES" or null
                // all display "No". The word is written as Text, so the cell shows Yes or No
                // rather than the raw flag.
                this.sprITR2SchFAE_Sheet1.Cells[this.i, 5].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(detailsOfAccntsHvngSigningAuthJson.IncAccuredTaxFlag, "Y", false) == 0, "Yes", "No"));
                this.sprITR2SchFAE_Sheet1.Cells[this.i, 6].Value = detailsOfAccntsHvngSigningAuthJson.IncAccuredInAcc;
                this.sprITR2SchFAE_Sheet1.Cells[this.i, 7].Value = detailsOfAccntsHvngSigningAuthJson.IncOfferedAmt;
                // The schedule goes in as Value but the schedule number in column 9 goes in as
                // Text.
                this.sprITR2SchFAE_Sheet1.Cells[this.i, 8].Value = detailsOfAccntsHvngSigningAuthJson.IncOfferedSch;
                this.sprITR2SchFAE_Sheet1.Cells[this.i, 9].Text = detailsOfAccntsHvngSigningAuthJson.IncOfferedSchNo;
                this.i = checked(this.i + 1);
            }
        }
        // Trusts use seventeen columns, 0 to 16. ZipCode is last at 16, and columns 2 to 9 hold
        // name and address pairs for the trust, the other trustees, the settlor and the
        // beneficiaries.
        if (!Information.IsNothing(ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
        {
            this.i = 0;
            foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson detailsOfTrustOutIndiaTrusteeJson in ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
            {
                if (ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Count >= unchecked(this.sprITR2SchFAF_Sheet1.RowCount - 1))
                {
                    this.sprITR2SchFAF_Sheet1.RowCount = checked(this.sprITR2SchFAF_Sheet1.RowCount + 1);
                }
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 0].Text = detailsOfTrustOutIndiaTrusteeJson.CountryName;
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 1].Text = detailsOfTrustOutIndiaTrusteeJson.CountryCode;
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 16].Text = detailsOfTrustOutIndiaTrusteeJson.ZipCode;
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 2].Text = detailsOfTrustOutIndiaTrusteeJson.NameOfTrust;
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 3].Text = detailsOfTrustOutIndiaTrusteeJson.AddressOfTrust;
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 4].Text = detailsOfTrustOutIndiaTrusteeJson.NameOfOtherTrustees;
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 5].Text = detailsOfTrustOutIndiaTrusteeJson.AddressOfOtherTrustees;
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 6].Text = detailsOfTrustOutIndiaTrusteeJson.NameOfSettlor;
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 7].Text = detailsOfTrustOutIndiaTrusteeJson.AddressOfSettlor;
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 8].Text = detailsOfTrustOutIndiaTrusteeJson.NameOfBeneficiaries;
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 9].Text = detailsOfTrustOutIndiaTrusteeJson.AddressOfBeneficiaries;
                // The date goes to column 10 only when it parses; otherwise the cell keeps its
                // earlier content.
                if (!Information.IsNothing(detailsOfTrustOutIndiaTrusteeJson.DateHeld) && Information.IsDate(detailsOfTrustOutIndiaTrusteeJson.DateHeld))
                {
                    this.sprITR2SchFAF_Sheet1.Cells[this.i, 10].Text = Strings.Format(Conversions.ToDate(detailsOfTrustOutIndiaTrusteeJson.DateHeld), "dd/MM/yyyy");
                }
                // This is the same "Y"-only, case-sensitive test as on the signing-authority
                // sheet, written to column 11 as Yes or No.
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 11].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(detailsOfTrustOutIndiaTrusteeJson.IncDrvTaxFlag, "Y", false) == 0, "Yes", "No"));
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 12].Value = detailsOfTrustOutIndiaTrusteeJson.IncDrvFromTrust;
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 13].Value = detailsOfTrustOutIndiaTrusteeJson.IncOfferedAmt;
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 14].Value = detailsOfTrustOutIndiaTrusteeJson.IncOfferedSch;
                this.sprITR2SchFAF_Sheet1.Cells[this.i, 15].Text = detailsOfTrustOutIndiaTrusteeJson.IncOfferedSchNo;
                this.i = checked(this.i + 1);
            }
        }
        // Other-source income places ZipCode at column 10 and the Yes/No tax flag at column 6.
        if (!Information.IsNothing(ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
        {
            this.i = 0;
            foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson detailsOfOthSourcesIncOutsideIndiaJson in ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
            {
                if (ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Count >= unchecked(this.sprITR2SchFAG_Sheet1.RowCount - 1))
                {
                    this.sprITR2SchFAG_Sheet1.RowCount = checked(this.sprITR2SchFAG_Sheet1.RowCount + 1);
                }
                this.sprITR2SchFAG_Sheet1.Cells[this.i, 0].Text = detailsOfOthSourcesIncOutsideIndiaJson.CountryName;
                this.sprITR2SchFAG_Sheet1.Cells[this.i, 1].Text = detailsOfOthSourcesIncOutsideIndiaJson.CountryCode;
                this.sprITR2SchFAG_Sheet1.Cells[this.i, 10].Text = detailsOfOthSourcesIncOutsideIndiaJson.ZipCode;
                this.sprITR2SchFAG_Sheet1.Cells[this.i, 2].Text = detailsOfOthSourcesIncOutsideIndiaJson.NameOfPerson;
                this.sprITR2SchFAG_Sheet1.Cells[this.i, 3].Text = detailsOfOthSourcesIncOutsideIndiaJson.AddressOfPerson;
                this.sprITR2SchFAG_Sheet1.Cells[this.i, 4].Value = detailsOfOthSourcesIncOutsideIndiaJson.IncDerived;
                this.sprITR2SchFAG_Sheet1.Cells[this.i, 5].Value = detailsOfOthSourcesIncOutsideIndiaJson.NatureOfInc;
                this.sprITR2SchFAG_Sheet1.Cells[this.i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(detailsOfOthSourcesIncOutsideIndiaJson.IncDrvTaxFlag, "Y", false) == 0, "Yes", "No"));
                // IncOfferedAmt is converted to a string and set as Text here, while the matching
                // amount in the two sheets above is set as Value. Column 7 therefore receives
                // formatted text rather than the amount object.
                this.sprITR2SchFAG_Sheet1.Cells[this.i, 7].Text = Conversions.ToString(detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedAmt);
                this.sprITR2SchFAG_Sheet1.Cells[this.i, 8].Value = detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSch;
                this.sprITR2SchFAG_Sheet1.Cells[this.i, 9].Text = detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSchNo;
                // After this last list, i holds its item count; the method does not read it again.
                this.i = checked(this.i + 1);
            }
        }
    }
}
}
}

#pragma warning restore
