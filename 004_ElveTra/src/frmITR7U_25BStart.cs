/*
 * Builds the foreign tax relief and foreign asset sections of an ITR7 JSON object from the form's
 * spreadsheet grids and text boxes. GenerateSchedule_TR1_FA fills ScheduleTR1 when the TR grid has
 * rows, and fills ScheduleFA when any of ten asset grids has rows. A section whose grids are all
 * empty is never assigned, so whatever the caller's object already held there stays. Each grid is
 * read row by row from fixed column positions, giving one JSON entry per row, and every loop
 * shares the form-level counter i. Amounts are parsed and rounded to whole numbers, dates are
 * rewritten as year-month-day text, and yes/no cells become flag strings.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using BriteRex.API21;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25
    {
        /// <summary>
        /// Works on the passed object by setting its properties and never reassigns the reference
        /// itself. Two kinds of conversion can throw partway through and leave the object partly
        /// filled. The checked casts raise OverflowException for values outside the long range. The
        /// direct ToLong calls on text raise an exception for blank or non-numeric input.
        /// </summary>
        private void GenerateSchedule_TR1_FA(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            // Schedule TR1 is built only when the TR grid reports at least one non-empty row.
            // Otherwise ScheduleTR1 is not touched at all, including the totals and the flag
            // below.
            if (sprITR2SchdTR_Sheet1.NonEmptyRowCount != 0)
            {
                // A fresh section and list replace any earlier ScheduleTR1, so calling the method
                // twice does not append duplicate rows.
                ITR7.ScheduleTR1 = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTR1Json();
                ITR7.ScheduleTR1.ScheduleTR = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson>();
                // Rows 0 to NonEmptyRowCount - 1 are read; a count of 3 reads rows 0, 1 and 2.
                // Each index becomes one entry, with blank cells included as empty or zero fields.
                var loopTo = sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1;
                // i is a member of the form, not a local declared here; each later loop resets it
                // to 0 before use.
                for (i = 0; i <= loopTo; i++)
                {
                    BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson scrTRList = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson();
                    scrTRList.CountryName = sprITR2SchdTR_Sheet1.Cells[i, 0].Text;
                    scrTRList.CountryCode = sprITR2SchdTR_Sheet1.Cells[i, 1].Text;
                    // Only the tax identification number is trimmed; the country name and code in
                    // columns 0 and 1 are copied exactly as shown in the grid.
                    scrTRList.TaxIdentificationNo = Strings.Trim(sprITR2SchdTR_Sheet1.Cells[i, 2].Text);
                    // Val reads the leading number from the cell and yields 0 for blank text. The
                    // Double result is turned to text and then to Long. Val stops at the first
                    // character it cannot read, so a cell holding the text 1,250 gives 1 rather
                    // than 1250.
                    scrTRList.TaxPaidOutsideIndia = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 3].Value)));
                    scrTRList.TaxReliefOutsideIndia = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value)));
                    // The relief section is copied from the cell's display text with no trimming
                    // or mapping.
                    scrTRList.ReliefClaimedUsSection = sprITR2SchdTR_Sheet1.Cells[i, 5].Text;
                    ITR7.ScheduleTR1.ScheduleTR.Add(scrTRList);
                }

                // The totals are taken from the text boxes, not summed from the grid rows.
                // Math.Round rounds halves to even, so 100.5 gives 100 and 101.5 gives 102. The
                // checked cast makes a value outside the long range throw OverflowException
                // instead of wrapping.
                ITR7.ScheduleTR1.TotalTaxOutsideIndia = checked((long)Math.Round(Conversion.Val(txtTotTaxOnFSI.Text)));
                ITR7.ScheduleTR1.TaxReliefOutsideIndiaDTAA = checked((long)Math.Round(Conversion.Val(txtTotIncDTAAppl.Text)));
                ITR7.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA = checked((long)Math.Round(Conversion.Val(txtTotIncDTANotAppl.Text)));
                // The comparison is binary and case-sensitive. Only the exact text Yes sets the
                // flag; yes, YES or a blank combo box all lead to NO.
                if (Operators.CompareString(cboTR.Text, "Yes", false) == 0)
                {
                    ITR7.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
                    // Unlike the Val-based amounts, this converts the text box directly. A blank
                    // or non-numeric refund throws instead of becoming 0, so the box has to hold a
                    // number whenever Yes is chosen.
                    ITR7.ScheduleTR1.AmtTaxRefunded = Conversions.ToLong(txtTotalTaxRefund.Text);
                    // The assessment year is copied as entered, with no parsing or trimming.
                    ITR7.ScheduleTR1.AssmtYrTaxRelief = txtTaxReliefAY.Text;
                }
                else
                    ITR7.ScheduleTR1.TaxPaidOutsideIndFlg = "NO";
            }

            // The single | operators evaluate all ten row counts before testing, and ScheduleFA is
            // created when any one grid has rows. Each sub-list below is created only for its own
            // non-empty grid. An empty grid therefore leaves its list unassigned rather than set
            // to an empty list.
            if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
            {
                // A new ScheduleFA replaces any earlier one, so lists from a previous call are
                // dropped rather than merged.
                ITR7.ScheduleFA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleFAJson();
                if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                {
                    // Bank accounts come from the FAA grid. Columns 0 to 10 hold country, code,
                    // bank, address, zip, account, status, opening date and three amounts.
                    ITR7.ScheduleFA.DetailsForiegnBank = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsForiegnBankJson>();
                    var loopTo1 = sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo1; i++)
                    {
                        BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsForiegnBankJson DetailsForiegnBankList = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsForiegnBankJson();
                        // When the country text contains a hyphen, only the part before the first
                        // hyphen is kept, and it is not trimmed. For example, ABC - XYZ yields ABC
                        // followed by a space. This same rule is repeated for every FA grid below.
                        if (sprSchITR2FAA_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            DetailsForiegnBankList.CountryName = sprSchITR2FAA_Sheet1.Cells[i, 0].Text.Split('-')[0];
                        }
                        else
                        {
                            DetailsForiegnBankList.CountryName = sprSchITR2FAA_Sheet1.Cells[i, 0].Text;
                        }

                        DetailsForiegnBankList.CountryCode = sprSchITR2FAA_Sheet1.Cells[i, 1].Text;
                        // Bank name and address are trimmed; zip code and account number in
                        // columns 4 and 5 are copied untrimmed.
                        DetailsForiegnBankList.Bankname = sprSchITR2FAA_Sheet1.Cells[i, 2].Text.Trim();
                        DetailsForiegnBankList.AddressOfBank = sprSchITR2FAA_Sheet1.Cells[i, 3].Text.Trim();
                        DetailsForiegnBankList.ZipCode = sprSchITR2FAA_Sheet1.Cells[i, 4].Text;
                        DetailsForiegnBankList.ForeignAccountNumber = sprSchITR2FAA_Sheet1.Cells[i, 5].Text;
                        // OwnerStatus reads the cell's Value rather than its Text, unlike the text
                        // columns around it.
                        DetailsForiegnBankList.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[i, 6].Value);
                        // IsDate parses with the current culture. A cell that does not parse,
                        // including a blank one, yields an empty string rather than an exception.
                        if (Information.IsDate(sprSchITR2FAA_Sheet1.Cells[i, 7].Text))
                        {
                            // The parsed date is written with a four-digit year, two-digit month
                            // and two-digit day joined by hyphens, whatever the display format in
                            // the grid.
                            DetailsForiegnBankList.AccOpenDate = Conversions.ToDate(sprSchITR2FAA_Sheet1.Cells[i, 7].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DetailsForiegnBankList.AccOpenDate = "";
                        }

                        // The three amounts use the rounding cast. A blank cell gives Val 0, and
                        // so a stored 0.
                        DetailsForiegnBankList.PeakBalanceDuringYear = checked((long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i, 8].Value)));
                        DetailsForiegnBankList.ClosingBalance = checked((long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i, 9].Value)));
                        DetailsForiegnBankList.IntrstAccured = checked((long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i, 10].Value)));
                        ITR7.ScheduleFA.DetailsForiegnBank.Add(DetailsForiegnBankList);
                    }
                }

                if (sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0)
                {
                    // Custodial accounts from the FA2 grid follow the same column order as the
                    // bank grid through column 10, with one extra column.
                    ITR7.ScheduleFA.DtlsForeignCustodialAcc = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.DtlsForeignCustodialAccJson>();
                    var loopTo2 = sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo2; i++)
                    {
                        BriteRex.API21.ITR7U_25MainJson.ITR7Json.DtlsForeignCustodialAccJson DtlsForeignCustodialAccList = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.DtlsForeignCustodialAccJson();
                        if (sprSchITR2FA2_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            DtlsForeignCustodialAccList.CountryName = sprSchITR2FA2_Sheet1.Cells[i, 0].Text.Split('-')[0];
                        }
                        else
                        {
                            DtlsForeignCustodialAccList.CountryName = sprSchITR2FA2_Sheet1.Cells[i, 0].Text;
                        }

                        DtlsForeignCustodialAccList.CountryCode = sprSchITR2FA2_Sheet1.Cells[i, 1].Text;
                        DtlsForeignCustodialAccList.FinancialInstName = sprSchITR2FA2_Sheet1.Cells[i, 2].Text.Trim();
                        DtlsForeignCustodialAccList.FinancialInstAddress = sprSchITR2FA2_Sheet1.Cells[i, 3].Text.Trim();
                        DtlsForeignCustodialAccList.ZipCode = sprSchITR2FA2_Sheet1.Cells[i, 4].Text;
                        DtlsForeignCustodialAccList.AccountNumber = sprSchITR2FA2_Sheet1.Cells[i, 5].Text;
                        // Status, like OwnerStatus above, comes from the cell Value.
                        DtlsForeignCustodialAccList.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 6].Value);
                        if (Information.IsDate(sprSchITR2FA2_Sheet1.Cells[i, 7].Text))
                        {
                            DtlsForeignCustodialAccList.AccOpenDate = Conversions.ToDate(sprSchITR2FA2_Sheet1.Cells[i, 7].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DtlsForeignCustodialAccList.AccOpenDate = "";
                        }

                        // The peak balance, closing balance and gross amount use halves-to-even
                        // rounding under a checked cast, so an overflowing value throws.
                        DtlsForeignCustodialAccList.PeakBalanceDuringPeriod = checked((long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i, 8].Value)));
                        DtlsForeignCustodialAccList.ClosingBalance = checked((long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i, 9].Value)));
                        DtlsForeignCustodialAccList.GrossAmtPaidCredited = checked((long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i, 10].Value)));
                        // The nature of the amount is the twelfth column, index 11, taken from its
                        // Value.
                        DtlsForeignCustodialAccList.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 11].Value);
                        ITR7.ScheduleFA.DtlsForeignCustodialAcc.Add(DtlsForeignCustodialAccList);
                    }
                }

                if (sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0)
                {
                    // Equity and debt interests come from the FA3 grid. Nature of entity is at
                    // column 5 and the acquisition date at column 6, followed by five amounts in
                    // columns 7 to 11.
                    ITR7.ScheduleFA.DtlsForeignEquityDebtInterest = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson>();
                    var loopTo3 = sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo3; i++)
                    {
                        BriteRex.API21.ITR7U_25MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson DtlsForeignEquityDebtInterestList = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson();
                        if (sprSchITR2FA3_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            DtlsForeignEquityDebtInterestList.CountryName = sprSchITR2FA3_Sheet1.Cells[i, 0].Text.Split('-')[0];
                        }
                        else
                        {
                            DtlsForeignEquityDebtInterestList.CountryName = sprSchITR2FA3_Sheet1.Cells[i, 0].Text;
                        }

                        DtlsForeignEquityDebtInterestList.CountryCode = sprSchITR2FA3_Sheet1.Cells[i, 1].Text;
                        DtlsForeignEquityDebtInterestList.NameOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 2].Text.Trim();
                        DtlsForeignEquityDebtInterestList.AddressOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 3].Text.Trim();
                        DtlsForeignEquityDebtInterestList.ZipCode = sprSchITR2FA3_Sheet1.Cells[i, 4].Text;
                        DtlsForeignEquityDebtInterestList.NatureOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 5].Text;
                        // The acquiring date uses the same parse-or-empty rule as the account
                        // opening dates.
                        if (Information.IsDate(sprSchITR2FA3_Sheet1.Cells[i, 6].Text))
                        {
                            DtlsForeignEquityDebtInterestList.InterestAcquiringDate = Conversions.ToDate(sprSchITR2FA3_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DtlsForeignEquityDebtInterestList.InterestAcquiringDate = "";
                        }

                        // The five investment figures, from initial value to gross proceeds, are
                        // each rounded independently; no total is computed here.
                        DtlsForeignEquityDebtInterestList.InitialValOfInvstmnt = checked((long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 7].Value)));
                        DtlsForeignEquityDebtInterestList.PeakBalanceDuringPeriod = checked((long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 8].Value)));
                        DtlsForeignEquityDebtInterestList.ClosingBalance = checked((long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 9].Value)));
                        DtlsForeignEquityDebtInterestList.TotGrossAmtPaidCredited = checked((long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 10].Value)));
                        DtlsForeignEquityDebtInterestList.TotGrossProceeds = checked((long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 11].Value)));
                        ITR7.ScheduleFA.DtlsForeignEquityDebtInterest.Add(DtlsForeignEquityDebtInterestList);
                    }
                }

                if (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0)
                {
                    // Cash-value insurance comes from the FA4 grid, which has no account number.
                    // The contract date is at column 5 and two amounts follow at columns 6 and 7.
                    ITR7.ScheduleFA.DtlsForeignCashValueInsurance = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson>();
                    var loopTo4 = sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo4; i++)
                    {
                        BriteRex.API21.ITR7U_25MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson DtlsForeignCashValueInsuranceList = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson();
                        if (sprSchITR2FA4_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            DtlsForeignCashValueInsuranceList.CountryName = sprSchITR2FA4_Sheet1.Cells[i, 0].Text.Split('-')[0];
                        }
                        else
                        {
                            DtlsForeignCashValueInsuranceList.CountryName = sprSchITR2FA4_Sheet1.Cells[i, 0].Text;
                        }

                        DtlsForeignCashValueInsuranceList.CountryCode = sprSchITR2FA4_Sheet1.Cells[i, 1].Text;
                        DtlsForeignCashValueInsuranceList.FinancialInstName = sprSchITR2FA4_Sheet1.Cells[i, 2].Text.Trim();
                        DtlsForeignCashValueInsuranceList.FinancialInstAddress = sprSchITR2FA4_Sheet1.Cells[i, 3].Text.Trim();
                        DtlsForeignCashValueInsuranceList.ZipCode = sprSchITR2FA4_Sheet1.Cells[i, 4].Text;
                        if (Information.IsDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text))
                        {
                            // A contract date that parses is written in the same hyphenated
                            // year-month-day form; any other text gives an empty string.
                            DtlsForeignCashValueInsuranceList.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DtlsForeignCashValueInsuranceList.ContractDate = "";
                        }

                        // Surrender value and gross amount are rounded to even under a checked
                        // cast.
                        DtlsForeignCashValueInsuranceList.CashValOrSurrenderVal = checked((long)Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[i, 6].Value)));
                        DtlsForeignCashValueInsuranceList.TotGrossAmtPaidCredited = checked((long)Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[i, 7].Value)));
                        ITR7.ScheduleFA.DtlsForeignCashValueInsurance.Add(DtlsForeignCashValueInsuranceList);
                    }
                }

                if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                {
                    // Financial interests come from the FAB grid. Its zip code is read from the
                    // last column, 13, while the other fields run in order from column 2.
                    ITR7.ScheduleFA.DetailsFinancialInterest = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsFinancialInterestJson>();
                    var loopTo5 = sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo5; i++)
                    {
                        BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsFinancialInterestJson DetailsFinancialInterestList = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsFinancialInterestJson();
                        if (sprITR2SchFAB_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            DetailsFinancialInterestList.CountryName = sprITR2SchFAB_Sheet1.Cells[i, 0].Text.Split('-')[0];
                        }
                        else
                        {
                            DetailsFinancialInterestList.CountryName = sprITR2SchFAB_Sheet1.Cells[i, 0].Text;
                        }

                        DetailsFinancialInterestList.CountryCode = sprITR2SchFAB_Sheet1.Cells[i, 1].Text;
                        DetailsFinancialInterestList.ZipCode = sprITR2SchFAB_Sheet1.Cells[i, 13].Text;
                        // NatureOfEntity is assigned only for non-empty text. A blank cell leaves
                        // the property at whatever the new object starts with, instead of setting
                        // an empty string.
                        if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i, 2].Text, "", false) != 0)
                        {
                            DetailsFinancialInterestList.NatureOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 2].Text;
                        }

                        DetailsFinancialInterestList.NameOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 3].Text;
                        DetailsFinancialInterestList.AddressOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 4].Text;
                        // The nature of interest uses the cell Value, so the text passed on is
                        // whatever that Value converts to.
                        DetailsFinancialInterestList.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 5].Value);
                        if (Information.IsDate(sprITR2SchFAB_Sheet1.Cells[i, 6].Text))
                        {
                            // The date held follows the same parse-or-empty rule, written as
                            // year-month-day with hyphens.
                            DetailsFinancialInterestList.DateHeld = Conversions.ToDate(sprITR2SchFAB_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DetailsFinancialInterestList.DateHeld = "";
                        }

                        // From this grid onward, amounts go through Val, then text, then ToLong,
                        // instead of the checked rounding cast used for the bank, custodial,
                        // equity and insurance grids.
                        DetailsFinancialInterestList.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 7].Value)));
                        DetailsFinancialInterestList.IncFromInt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 8].Value)));
                        DetailsFinancialInterestList.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 9].Text);
                        DetailsFinancialInterestList.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 10].Value)));
                        // The schedule comes from the cell Value, while the schedule number in
                        // column 12 is trimmed display text.
                        DetailsFinancialInterestList.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 11].Value);
                        DetailsFinancialInterestList.IncTaxSchNo = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 12].Text);
                        ITR7.ScheduleFA.DetailsFinancialInterest.Add(DetailsFinancialInterestList);
                    }
                }

                if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                {
                    // Immovable property comes from the FAC grid. Its zip code is at column 11,
                    // after the ten data columns.
                    ITR7.ScheduleFA.DetailsImmovableProperty = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsImmovablePropertyJson>();
                    var loopTo6 = sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo6; i++)
                    {
                        BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsImmovablePropertyJson DetailsImmovablePropertyList = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsImmovablePropertyJson();
                        if (sprITR2SchFAC_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            DetailsImmovablePropertyList.CountryName = sprITR2SchFAC_Sheet1.Cells[i, 0].Text.Split('-')[0];
                        }
                        else
                        {
                            DetailsImmovablePropertyList.CountryName = sprITR2SchFAC_Sheet1.Cells[i, 0].Text;
                        }

                        DetailsImmovablePropertyList.CountryCode = sprITR2SchFAC_Sheet1.Cells[i, 1].Text;
                        DetailsImmovablePropertyList.ZipCode = sprITR2SchFAC_Sheet1.Cells[i, 11].Text;
                        // The address is assigned only when the cell is non-empty, which mirrors
                        // the NatureOfEntity rule in the FAB loop.
                        if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i, 2].Text, "", false) != 0)
                        {
                            DetailsImmovablePropertyList.AddressOfProperty = sprITR2SchFAC_Sheet1.Cells[i, 2].Text;
                        }

                        // Ownership here is taken from the cell Value as is, unlike the FAD grid
                        // below, which maps its text to fixed codes.
                        DetailsImmovablePropertyList.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 3].Value);
                        if (Information.IsDate(sprITR2SchFAC_Sheet1.Cells[i, 4].Text))
                        {
                            DetailsImmovablePropertyList.DateOfAcq = Conversions.ToDate(sprITR2SchFAC_Sheet1.Cells[i, 4].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DetailsImmovablePropertyList.DateOfAcq = "";
                        }

                        // Investment, income and tax amounts, at columns 5, 6 and 8, parse with
                        // Val, so blanks become 0.
                        DetailsImmovablePropertyList.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 5].Value)));
                        DetailsImmovablePropertyList.IncDrvProperty = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 6].Value)));
                        DetailsImmovablePropertyList.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 7].Text);
                        DetailsImmovablePropertyList.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 8].Value)));
                        DetailsImmovablePropertyList.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 9].Value);
                        DetailsImmovablePropertyList.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 10].Text);
                        ITR7.ScheduleFA.DetailsImmovableProperty.Add(DetailsImmovablePropertyList);
                    }
                }

                if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                {
                    // Other assets come from the FAD grid, with the zip code at column 11, the
                    // same position as in FAC.
                    ITR7.ScheduleFA.DetailsOthAssets = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsOthAssetsJson>();
                    var loopTo7 = sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo7; i++)
                    {
                        BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsOthAssetsJson DetailsOthAssetsList = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsOthAssetsJson();
                        if (sprITR2SchFAD_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            DetailsOthAssetsList.CountryName = sprITR2SchFAD_Sheet1.Cells[i, 0].Text.Split('-')[0];
                        }
                        else
                        {
                            DetailsOthAssetsList.CountryName = sprITR2SchFAD_Sheet1.Cells[i, 0].Text;
                        }

                        DetailsOthAssetsList.CountryCode = sprITR2SchFAD_Sheet1.Cells[i, 1].Text;
                        DetailsOthAssetsList.ZipCode = sprITR2SchFAD_Sheet1.Cells[i, 11].Text;
                        DetailsOthAssetsList.NatureOfAsset = sprITR2SchFAD_Sheet1.Cells[i, 2].Text;
                        // Ownership text is matched exactly and case-sensitively against three
                        // labels, and each match is mapped to a fixed code written as it stands.
                        // Any other text, blank included, gives an empty string. For example,
                        // Direct gives DIRECT, but direct gives an empty string.
                        var argexpression1 = sprITR2SchFAD_Sheet1.Cells[i, 3].Text;
                        if (Operators.CompareString(argexpression1, "Direct", false) == 0)
                        {
                            DetailsOthAssetsList.Ownership = "DIRECT";
                        }
                        else if (Operators.CompareString(argexpression1, "Beneficial owner", false) == 0)
                        {
                            DetailsOthAssetsList.Ownership = "BENEFICIAL_OWNER";
                        }
                        else if (Operators.CompareString(argexpression1, "Beneficiary", false) == 0)
                        {
                            DetailsOthAssetsList.Ownership = "BENIFICIARY";
                        }
                        else
                            DetailsOthAssetsList.Ownership = "";
                        // The acquisition date is read from column 4, the same position as in the
                        // property grid.
                        if (Information.IsDate(sprITR2SchFAD_Sheet1.Cells[i, 4].Text))
                        {
                            DetailsOthAssetsList.DateOfAcq = Conversions.ToDate(sprITR2SchFAD_Sheet1.Cells[i, 4].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DetailsOthAssetsList.DateOfAcq = "";
                        }

                        // These amounts follow the Val-then-ToLong path, so a text cell such as
                        // 12abc contributes 12.
                        DetailsOthAssetsList.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 5].Value)));
                        DetailsOthAssetsList.IncDrvAsset = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 6].Value)));
                        DetailsOthAssetsList.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 7].Text);
                        DetailsOthAssetsList.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 8].Value)));
                        DetailsOthAssetsList.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i, 9].Value);
                        DetailsOthAssetsList.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 10].Text);
                        ITR7.ScheduleFA.DetailsOthAssets.Add(DetailsOthAssetsList);
                    }
                }

                if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                {
                    // Signing-authority accounts come from the FAE grid, which is laid out
                    // differently. Institution fields occupy columns 0 to 9, and the country name,
                    // code and zip sit at columns 10, 11 and 12.
                    ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson>();
                    var loopTo8 = sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo8; i++)
                    {
                        BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson DetailsOfAccntsHvngSigningAuthList = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson();
                        // The country name is read from column 10 here, not column 0, but the
                        // hyphen rule is the same.
                        if (sprITR2SchFAE_Sheet1.Cells[i, 10].Text.Contains("-"))
                        {
                            DetailsOfAccntsHvngSigningAuthList.CountryName = sprITR2SchFAE_Sheet1.Cells[i, 10].Text.Split('-')[0];
                        }
                        else
                        {
                            DetailsOfAccntsHvngSigningAuthList.CountryName = sprITR2SchFAE_Sheet1.Cells[i, 10].Text;
                        }

                        // In this grid, the country code and zip are trimmed, unlike in the bank
                        // and asset grids above.
                        DetailsOfAccntsHvngSigningAuthList.CountryCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 11].Text);
                        DetailsOfAccntsHvngSigningAuthList.ZipCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 12].Text);
                        DetailsOfAccntsHvngSigningAuthList.NameOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 0].Text);
                        DetailsOfAccntsHvngSigningAuthList.AddressOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 1].Text);
                        DetailsOfAccntsHvngSigningAuthList.NameMentionedInAccnt = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 2].Text);
                        DetailsOfAccntsHvngSigningAuthList.InstitutionAccountNumber = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 3].Text);
                        DetailsOfAccntsHvngSigningAuthList.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 4].Value)));
                        // Only the exact text Yes sets Y. This check is case-sensitive, unlike the
                        // trust and other-income grids, which convert to upper case first.
                        if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[i, 5].Text, "Yes", false) == 0)
                        {
                            DetailsOfAccntsHvngSigningAuthList.IncAccuredTaxFlag = "Y";
                        }
                        else
                        {
                            DetailsOfAccntsHvngSigningAuthList.IncAccuredTaxFlag = "N";
                        }

                        // The accrued income and offered amount both parse with Val, so blanks
                        // become 0 whatever the flag says.
                        DetailsOfAccntsHvngSigningAuthList.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 6].Value)));
                        DetailsOfAccntsHvngSigningAuthList.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 7].Value)));
                        DetailsOfAccntsHvngSigningAuthList.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i, 8].Value);
                        DetailsOfAccntsHvngSigningAuthList.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 9].Text);
                        ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(DetailsOfAccntsHvngSigningAuthList);
                    }
                }

                if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                {
                    // Trustee details come from the FAF grid, the widest one, with 17 columns.
                    // Names and addresses are in pairs at columns 2 to 9, and the zip code is at
                    // column 16.
                    ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson>();
                    var loopTo9 = sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo9; i++)
                    {
                        BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson DetailsOfTrustOutIndiaTrusteeList = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson();
                        if (sprITR2SchFAF_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            DetailsOfTrustOutIndiaTrusteeList.CountryName = sprITR2SchFAF_Sheet1.Cells[i, 0].Text.Split('-')[0];
                        }
                        else
                        {
                            DetailsOfTrustOutIndiaTrusteeList.CountryName = sprITR2SchFAF_Sheet1.Cells[i, 0].Text;
                        }

                        // Every text field from this grid is trimmed, including the country code
                        // and zip.
                        DetailsOfTrustOutIndiaTrusteeList.CountryCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 1].Text);
                        DetailsOfTrustOutIndiaTrusteeList.ZipCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 16].Text);
                        DetailsOfTrustOutIndiaTrusteeList.NameOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 2].Text);
                        DetailsOfTrustOutIndiaTrusteeList.AddressOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 3].Text);
                        DetailsOfTrustOutIndiaTrusteeList.NameOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 4].Text);
                        DetailsOfTrustOutIndiaTrusteeList.AddressOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 5].Text);
                        DetailsOfTrustOutIndiaTrusteeList.NameOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 6].Text);
                        DetailsOfTrustOutIndiaTrusteeList.AddressOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 7].Text);
                        DetailsOfTrustOutIndiaTrusteeList.NameOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 8].Text);
                        DetailsOfTrustOutIndiaTrusteeList.AddressOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 9].Text);
                        if (Information.IsDate(sprITR2SchFAF_Sheet1.Cells[i, 10].Text))
                        {
                            // The date held is in column 10 and follows the same parse-or-empty
                            // rule.
                            DetailsOfTrustOutIndiaTrusteeList.DateHeld = Conversions.ToDate(sprITR2SchFAF_Sheet1.Cells[i, 10].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DetailsOfTrustOutIndiaTrusteeList.DateHeld = "";
                        }

                        // UCase makes this match case-insensitive, so Yes, yes and YES all give Y.
                        // Anything else, blank included, gives N.
                        if (Operators.CompareString(Strings.UCase(sprITR2SchFAF_Sheet1.Cells[i, 11].Text), "YES", false) == 0)
                        {
                            DetailsOfTrustOutIndiaTrusteeList.IncDrvTaxFlag = "Y";
                        }
                        else
                        {
                            DetailsOfTrustOutIndiaTrusteeList.IncDrvTaxFlag = "N";
                        }

                        // The derived income and offered amount, at columns 12 and 13, use the Val
                        // path; the schedule and its number follow at columns 14 and 15.
                        DetailsOfTrustOutIndiaTrusteeList.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i, 12].Value)));
                        DetailsOfTrustOutIndiaTrusteeList.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i, 13].Value)));
                        DetailsOfTrustOutIndiaTrusteeList.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i, 14].Value);
                        DetailsOfTrustOutIndiaTrusteeList.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 15].Text);
                        ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(DetailsOfTrustOutIndiaTrusteeList);
                    }
                }

                if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                {
                    // Other-source income comes from the FAG grid, with the zip code at column 10
                    // and the person's name and address at columns 2 and 3.
                    ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson>();
                    var loopTo10 = sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo10; i++)
                    {
                        BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson DetailsOfOthSourcesIncOutsideIndiaList = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson();
                        if (sprITR2SchFAG_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            DetailsOfOthSourcesIncOutsideIndiaList.CountryName = sprITR2SchFAG_Sheet1.Cells[i, 0].Text.Split('-')[0];
                        }
                        else
                        {
                            DetailsOfOthSourcesIncOutsideIndiaList.CountryName = sprITR2SchFAG_Sheet1.Cells[i, 0].Text;
                        }

                        DetailsOfOthSourcesIncOutsideIndiaList.CountryCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 1].Text);
                        DetailsOfOthSourcesIncOutsideIndiaList.ZipCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 10].Text);
                        DetailsOfOthSourcesIncOutsideIndiaList.NameOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 2].Text);
                        DetailsOfOthSourcesIncOutsideIndiaList.AddressOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 3].Text);
                        DetailsOfOthSourcesIncOutsideIndiaList.IncDerived = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[i, 4].Value)));
                        DetailsOfOthSourcesIncOutsideIndiaList.NatureOfInc = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 5].Text);
                        // The tax flag uses the same upper-casing match as the trust grid.
                        if (Operators.CompareString(Strings.UCase(sprITR2SchFAG_Sheet1.Cells[i, 6].Text), "YES", false) == 0)
                        {
                            DetailsOfOthSourcesIncOutsideIndiaList.IncDrvTaxFlag = "Y";
                        }
                        else
                        {
                            DetailsOfOthSourcesIncOutsideIndiaList.IncDrvTaxFlag = "N";
                        }

                        // IncOfferedAmt converts the trimmed text directly, not through Val. A
                        // blank or non-numeric cell therefore throws, which stops the method with
                        // ScheduleFA partly filled.
                        DetailsOfOthSourcesIncOutsideIndiaList.IncOfferedAmt = Conversions.ToLong(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 7].Text));
                        DetailsOfOthSourcesIncOutsideIndiaList.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i, 8].Value);
                        DetailsOfOthSourcesIncOutsideIndiaList.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 9].Text);
                        // After the last grid, each FA list that was created holds exactly one
                        // entry per counted row, in grid order.
                        ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(DetailsOfOthSourcesIncOutsideIndiaList);
                    }
                }
            }
        }
    }
}
