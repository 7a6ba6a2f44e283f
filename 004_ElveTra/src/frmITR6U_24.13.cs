/*
 * Copies the foreign-asset and research-deduction schedules of an already parsed ITR6 JSON object
 * into the form's Spread sheets, so the imported figures appear in the grids. ImportScheduleFA
 * walks ten optional lists under ScheduleFA, each bound to its own sheet, writing one sheet row
 * per list item and adding rows as needed. ImportScheduleESR copies three amounts from each of
 * nine fixed sub-sections into set cells of a single sheet. Both methods do nothing when their
 * schedule is null, only read the ITR6 object, and write separate sheets, so neither depends on
 * the other having run first.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR6U_24MainJson;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Each list section follows the same pattern: reset the row counter, skip the section if
        /// its list is null, then for each item make sure the sheet has a spare row and write the
        /// item's fields to fixed column positions. Columns are addressed directly, so the order of
        /// the assignments inside a loop has no effect, and some sections put ZipCode or country
        /// fields in the last columns rather than beside the address. The ref parameter is never
        /// reassigned here, so the caller's reference is left as it was.
        /// </summary>
        private void ImportScheduleFA(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Shared by all ten sections and reset to 0 before each one. Because it is a short, a
            // section is capped at 32767 items; the checked increment throws OverflowException
            // past that.
            short row;
            // A null ScheduleFA leaves every foreign-asset sheet exactly as it was; nothing is
            // cleared.
            if (!(Information.IsNothing(ITR6.ScheduleFA)))
            {
                // Foreign Bank Account
                row = 0;
                // A null list skips this section and an empty list writes nothing. Neither case
                // clears rows already on the sheet.
                if (!(Information.IsNothing(ITR6.ScheduleFA.DetailsForiegnBank)))
                {
                    foreach (var bank in ITR6.ScheduleFA.DetailsForiegnBank)
                    {
                        // Keeps one empty row below the last written item. With RowCount 1, row 0
                        // meets 0 >= 0 and the sheet grows to 2; row 1 then meets 1 >= 1 and it
                        // grows to 3. After n items a sheet that started smaller holds n + 1 rows.
                        // A sheet that already has more rows than items is not shrunk, and rows
                        // past the last item keep their previous contents.
                        if (row >= sprSchITR2FAA_Sheet1.RowCount - 1)
                        {
                            // RowCount grows by at most one per item, so growth keeps pace with
                            // the counter and a row always exists at index row before it is
                            // written.
                            sprSchITR2FAA_Sheet1.RowCount += 1;
                        }
                        // Conversions.ToInteger widens the short counter for the int indexer of
                        // Cells. String fields go through Text, while amounts and coded fields are
                        // handed to Value as objects rather than converted to text here.
                        sprSchITR2FAA_Sheet1.Cells[Conversions.ToInteger(row), 0].Text = bank.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[Conversions.ToInteger(row), 1].Text = bank.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[Conversions.ToInteger(row), 2].Text = bank.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[Conversions.ToInteger(row), 3].Text = bank.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[Conversions.ToInteger(row), 4].Text = bank.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[Conversions.ToInteger(row), 5].Text = bank.ForeignAccountNumber;
                        // OwnerStatus is stored through Value, unlike the surrounding text fields,
                        // so the cell receives whatever type the JSON model holds for it.
                        sprSchITR2FAA_Sheet1.Cells[Conversions.ToInteger(row), 6].Value = bank.OwnerStatus;
                        sprSchITR2FAA_Sheet1.Cells[Conversions.ToInteger(row), 7].Text = bank.AccOpenDate;
                        sprSchITR2FAA_Sheet1.Cells[Conversions.ToInteger(row), 8].Value = bank.PeakBalanceDuringYear;
                        sprSchITR2FAA_Sheet1.Cells[Conversions.ToInteger(row), 9].Value = bank.ClosingBalance;
                        sprSchITR2FAA_Sheet1.Cells[Conversions.ToInteger(row), 10].Value = bank.IntrstAccured;
                        // checked turns an increment past short.MaxValue into an OverflowException
                        // instead of wrapping to a negative row index.
                        row = checked((short)(row + 1));
                    }
                }

                // Foreign Custodial Account
                row = 0;
                // Same grow-and-fill pattern as the bank section, applied to the custodial account
                // sheet.
                if (!(Information.IsNothing(ITR6.ScheduleFA.DtlsForeignCustodialAcc)))
                {
                    foreach (var custodialAcc in ITR6.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if (row >= sprSchITR2FA2_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FA2_Sheet1.RowCount += 1;
                        }
                        sprSchITR2FA2_Sheet1.Cells[Conversions.ToInteger(row), 0].Text = custodialAcc.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[Conversions.ToInteger(row), 1].Text = custodialAcc.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[Conversions.ToInteger(row), 2].Text = custodialAcc.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[Conversions.ToInteger(row), 3].Text = custodialAcc.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[Conversions.ToInteger(row), 4].Text = custodialAcc.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[Conversions.ToInteger(row), 5].Text = custodialAcc.AccountNumber;
                        // Status is written as text here, whereas the bank section writes its
                        // owner status through Value.
                        sprSchITR2FA2_Sheet1.Cells[Conversions.ToInteger(row), 6].Text = custodialAcc.Status;
                        sprSchITR2FA2_Sheet1.Cells[Conversions.ToInteger(row), 7].Text = custodialAcc.AccOpenDate;
                        sprSchITR2FA2_Sheet1.Cells[Conversions.ToInteger(row), 8].Value = custodialAcc.PeakBalanceDuringPeriod;
                        sprSchITR2FA2_Sheet1.Cells[Conversions.ToInteger(row), 9].Value = custodialAcc.ClosingBalance;
                        sprSchITR2FA2_Sheet1.Cells[Conversions.ToInteger(row), 10].Value = custodialAcc.GrossAmtPaidCredited;
                        // NatureOfAmount goes through Value, so column 11 of this sheet receives
                        // whatever type the model holds for it.
                        sprSchITR2FA2_Sheet1.Cells[Conversions.ToInteger(row), 11].Value = custodialAcc.NatureOfAmount;
                        row = checked((short)(row + 1));
                    }
                }

                // Foreign Equity and Debt Interest
                row = 0;
                if (!(Information.IsNothing(ITR6.ScheduleFA.DtlsForeignEquityDebtInterest)))
                {
                    foreach (var equityDebt in ITR6.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (row >= sprSchITR2FA3_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FA3_Sheet1.RowCount += 1;
                        }
                        sprSchITR2FA3_Sheet1.Cells[Conversions.ToInteger(row), 0].Text = equityDebt.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[Conversions.ToInteger(row), 1].Text = equityDebt.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[Conversions.ToInteger(row), 2].Text = equityDebt.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[Conversions.ToInteger(row), 3].Text = equityDebt.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[Conversions.ToInteger(row), 4].Text = equityDebt.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[Conversions.ToInteger(row), 5].Text = equityDebt.NatureOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[Conversions.ToInteger(row), 6].Text = equityDebt.InterestAcquiringDate;
                        // InitialValOfInvstmnt is turned into a string with Conversions.ToString
                        // and set as Text, while the peak, closing and gross figures that follow
                        // are set as Value.
                        sprSchITR2FA3_Sheet1.Cells[Conversions.ToInteger(row), 7].Text = Conversions.ToString(equityDebt.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[Conversions.ToInteger(row), 8].Value = equityDebt.PeakBalanceDuringPeriod;
                        sprSchITR2FA3_Sheet1.Cells[Conversions.ToInteger(row), 9].Value = equityDebt.ClosingBalance;
                        sprSchITR2FA3_Sheet1.Cells[Conversions.ToInteger(row), 10].Value = equityDebt.TotGrossAmtPaidCredited;
                        sprSchITR2FA3_Sheet1.Cells[Conversions.ToInteger(row), 11].Value = equityDebt.TotGrossProceeds;
                        row = checked((short)(row + 1));
                    }
                }

                // Foreign Cash Value Insurance
                row = 0;
                // Insurance rows fill only columns 0 to 7, and the contract values are written as
                // strings.
                if (!(Information.IsNothing(ITR6.ScheduleFA.DtlsForeignCashValueInsurance)))
                {
                    foreach (var insurance in ITR6.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (row >= sprSchITR2FA4_Sheet1.RowCount - 1)
                        {
                            sprSchITR2FA4_Sheet1.RowCount += 1;
                        }
                        sprSchITR2FA4_Sheet1.Cells[Conversions.ToInteger(row), 0].Text = insurance.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[Conversions.ToInteger(row), 1].Text = Conversions.ToString(insurance.GetHashCode());
                        sprSchITR2FA4_Sheet1.Cells[Conversions.ToInteger(row), 2].Text = insurance.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[Conversions.ToInteger(row), 3].Text = insurance.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[Conversions.ToInteger(row), 4].Text = insurance.ZipCode;
                        sprSchITR2FA4_Sheet1.Cells[Conversions.ToInteger(row), 5].Text = insurance.ContractDate;
                        // Both amounts here pass through Conversions.ToString, so these cells get
                        // text rather than numeric values.
                        sprSchITR2FA4_Sheet1.Cells[Conversions.ToInteger(row), 6].Text = Conversions.ToString(insurance.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[Conversions.ToInteger(row), 7].Text = Conversions.ToString(insurance.TotGrossAmtPaidCredited);
                        row = checked((short)(row + 1));
                    }
                }

                // Financial Interest
                row = 0;
                // Financial interest rows use fourteen columns, 0 to 13, with ZipCode placed last
                // in column 13.
                if (!(Information.IsNothing(ITR6.ScheduleFA.DetailsFinancialInterest)))
                {
                    foreach (var financialInterest in ITR6.ScheduleFA.DetailsFinancialInterest)
                    {
                        if (row >= sprITR2SchFAB_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAB_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 0].Text = financialInterest.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 1].Text = financialInterest.CountryCodeExcludingIndia;
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 13].Text = financialInterest.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 2].Text = financialInterest.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 3].Text = financialInterest.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 4].Text = financialInterest.AddressOfEntity;
                        // NatureOfInt, TotalInvestment, IncFromInt, NatureOfInc, IncTaxAmt and
                        // IncTaxSch go through Value, while the schedule number in column 12 is
                        // text.
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 5].Value = financialInterest.NatureOfInt;
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 6].Text = financialInterest.DateHeld;
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 7].Value = financialInterest.TotalInvestment;
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 8].Value = financialInterest.IncFromInt;
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 9].Value = financialInterest.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 10].Value = financialInterest.IncTaxAmt;
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 11].Value = financialInterest.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[Conversions.ToInteger(row), 12].Text = financialInterest.IncTaxSchNo;
                        row = checked((short)(row + 1));
                    }
                }

                // Immovable Property
                row = 0;
                // The loop variable here and in the next three sections is named ITR6JSonClass. It
                // is only the current list item, scoped to its own foreach.
                if (!(Information.IsNothing(ITR6.ScheduleFA.DetailsImmovableProperty)))
                {
                    foreach (var ITR6JSonClass in ITR6.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (row >= sprITR2SchFAC_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAC_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAC_Sheet1.Cells[Conversions.ToInteger(row), 0].Text = ITR6JSonClass.CountryName;
                        // This section reads CountryCode, whereas the other sections read
                        // CountryCodeExcludingIndia.
                        sprITR2SchFAC_Sheet1.Cells[Conversions.ToInteger(row), 1].Text = ITR6JSonClass.CountryCode;
                        sprITR2SchFAC_Sheet1.Cells[Conversions.ToInteger(row), 11].Text = ITR6JSonClass.ZipCode;
                        sprITR2SchFAC_Sheet1.Cells[Conversions.ToInteger(row), 2].Text = ITR6JSonClass.AddressOfProperty;
                        sprITR2SchFAC_Sheet1.Cells[Conversions.ToInteger(row), 3].Value = ITR6JSonClass.Ownership;
                        // Conversions.ToDate parses the JSON date string under the current culture
                        // and throws InvalidCastException if it cannot. That exception propagates
                        // out of ImportScheduleFA and leaves the later sections unfilled. The
                        // parsed date is then re-formatted day/month/year, where the slash in the
                        // pattern becomes the current culture's date separator.
                        sprITR2SchFAC_Sheet1.Cells[Conversions.ToInteger(row), 4].Text = Strings.Format(Conversions.ToDate(ITR6JSonClass.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAC_Sheet1.Cells[Conversions.ToInteger(row), 5].Value = ITR6JSonClass.TotalInvestment;
                        sprITR2SchFAC_Sheet1.Cells[Conversions.ToInteger(row), 6].Value = ITR6JSonClass.IncDrvProperty;
                        sprITR2SchFAC_Sheet1.Cells[Conversions.ToInteger(row), 7].Text = ITR6JSonClass.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[Conversions.ToInteger(row), 8].Value = ITR6JSonClass.IncTaxAmt;
                        sprITR2SchFAC_Sheet1.Cells[Conversions.ToInteger(row), 9].Value = ITR6JSonClass.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[Conversions.ToInteger(row), 10].Text = ITR6JSonClass.IncTaxSchNo;
                        row = checked((short)(row + 1));
                    }
                }

                // Other Assets
                row = 0;
                // Other assets follow the immovable property layout: ZipCode in column 11, the
                // date re-formatted in column 4, and amounts set through Value.
                if (!(Information.IsNothing(ITR6.ScheduleFA.DetailsOthAssets)))
                {
                    foreach (var ITR6JSonClass in ITR6.ScheduleFA.DetailsOthAssets)
                    {
                        if (row >= sprITR2SchFAD_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAD_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAD_Sheet1.Cells[Conversions.ToInteger(row), 0].Text = ITR6JSonClass.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[Conversions.ToInteger(row), 1].Text = ITR6JSonClass.CountryCodeExcludingIndia;
                        sprITR2SchFAD_Sheet1.Cells[Conversions.ToInteger(row), 11].Text = ITR6JSonClass.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[Conversions.ToInteger(row), 2].Text = ITR6JSonClass.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[Conversions.ToInteger(row), 3].Value = ITR6JSonClass.Ownership;
                        // Same date handling as the immovable property section, including the
                        // exception on an unparseable string.
                        sprITR2SchFAD_Sheet1.Cells[Conversions.ToInteger(row), 4].Text = Strings.Format(Conversions.ToDate(ITR6JSonClass.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAD_Sheet1.Cells[Conversions.ToInteger(row), 5].Value = ITR6JSonClass.TotalInvestment;
                        sprITR2SchFAD_Sheet1.Cells[Conversions.ToInteger(row), 6].Value = ITR6JSonClass.IncDrvAsset;
                        sprITR2SchFAD_Sheet1.Cells[Conversions.ToInteger(row), 7].Text = ITR6JSonClass.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[Conversions.ToInteger(row), 8].Value = ITR6JSonClass.IncTaxAmt;
                        sprITR2SchFAD_Sheet1.Cells[Conversions.ToInteger(row), 9].Value = ITR6JSonClass.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[Conversions.ToInteger(row), 10].Text = ITR6JSonClass.IncTaxSchNo;
                        row = checked((short)(row + 1));
                    }
                }

                // Accounts in which Beneficial Interest
                row = 0;
                // The DetailsOfAccntsHvngSigningAuth list feeds sheet FAE. Institution name and
                // address come first, and the country and zip fields sit in columns 10 to 12.
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
                {
                    foreach (var ITR6JSonClass in ITR6.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (row >= sprITR2SchFAE_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAE_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 0].Text = ITR6JSonClass.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 1].Text = ITR6JSonClass.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 10].Text = ITR6JSonClass.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 11].Text = ITR6JSonClass.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 12].Text = ITR6JSonClass.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 2].Text = ITR6JSonClass.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 3].Text = ITR6JSonClass.InstitutionAccountNumber;
                        sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 4].Value = ITR6JSonClass.PeakBalanceOrInvestment;
                        // Operators.CompareString with false as its last argument makes a
                        // case-sensitive binary comparison, so only an exact "Y" gives Yes. "y",
                        // "N", any other value and a null flag (treated as an empty string) all
                        // give No.
                        if (Operators.CompareString(ITR6JSonClass.IncAccuredTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 5].Text = "Yes";
                        }
                        else
                        {
                            sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 5].Text = "No";
                        }
                        // The accrued and offered amounts are converted to strings for Text, while
                        // the schedule in column 8 goes through Value.
                        sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 6].Text = Conversions.ToString(ITR6JSonClass.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 7].Text = Conversions.ToString(ITR6JSonClass.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 8].Value = ITR6JSonClass.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[Conversions.ToInteger(row), 9].Text = ITR6JSonClass.IncOfferedSchNo;
                        row = checked((short)(row + 1));
                    }
                }

                // Foreign Trust
                row = 0;
                // Foreign trust rows span seventeen columns, 0 to 16, with ZipCode last.
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
                {
                    foreach (var ITR6JSonClass in ITR6.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (row >= sprITR2SchFAF_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAF_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 0].Text = ITR6JSonClass.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 1].Text = Conversions.ToString(ITR6JSonClass.GetHashCode());
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 16].Text = ITR6JSonClass.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 2].Text = ITR6JSonClass.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 3].Text = ITR6JSonClass.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 4].Text = ITR6JSonClass.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 5].Text = ITR6JSonClass.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 6].Text = ITR6JSonClass.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 7].Text = ITR6JSonClass.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 8].Text = ITR6JSonClass.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 9].Text = ITR6JSonClass.AddressOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 10].Text = ITR6JSonClass.DateHeld;
                        // Unlike the signing-authority section, only an exact "Y" or "N" is
                        // mapped. Any other value, null included, leaves column 11 untouched, so
                        // it keeps whatever the row held before.
                        if (Operators.CompareString(ITR6JSonClass.IncDrvTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 11].Text = "Yes";
                        }
                        else if (Operators.CompareString(ITR6JSonClass.IncDrvTaxFlag, "N", false) == 0)
                        {
                            sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 11].Text = "No";
                        }
                        // Income derived from the trust and the offered amount are both written as
                        // strings.
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 12].Text = Conversions.ToString(ITR6JSonClass.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 13].Text = Conversions.ToString(ITR6JSonClass.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 14].Value = ITR6JSonClass.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[Conversions.ToInteger(row), 15].Text = ITR6JSonClass.IncOfferedSchNo;
                        row = checked((short)(row + 1));
                    }
                }

                // Other Sources of Income from Outside India
                row = 0;
                // The last section, other income from outside India, feeds sheet FAG with ZipCode
                // in column 10.
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
                {
                    foreach (var ITR6JSonClass in ITR6.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (row >= sprITR2SchFAG_Sheet1.RowCount - 1)
                        {
                            sprITR2SchFAG_Sheet1.RowCount += 1;
                        }
                        sprITR2SchFAG_Sheet1.Cells[Conversions.ToInteger(row), 0].Text = ITR6JSonClass.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[Conversions.ToInteger(row), 1].Text = ITR6JSonClass.CountryCodeExcludingIndia;
                        sprITR2SchFAG_Sheet1.Cells[Conversions.ToInteger(row), 10].Text = ITR6JSonClass.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[Conversions.ToInteger(row), 2].Text = ITR6JSonClass.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[Conversions.ToInteger(row), 3].Text = ITR6JSonClass.AddressOfPerson;
                        // IncDerived is converted with Conversions.ToString, while IncOfferedAmt
                        // below is assigned to Text directly.
                        sprITR2SchFAG_Sheet1.Cells[Conversions.ToInteger(row), 4].Text = Conversions.ToString(ITR6JSonClass.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[Conversions.ToInteger(row), 5].Text = ITR6JSonClass.NatureOfInc;
                        // Same two-way flag mapping as the trust section: a flag other than "Y" or
                        // "N" leaves column 6 as it was.
                        if (Operators.CompareString(ITR6JSonClass.IncDrvTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAG_Sheet1.Cells[Conversions.ToInteger(row), 6].Text = "Yes";
                        }
                        else if (Operators.CompareString(ITR6JSonClass.IncDrvTaxFlag, "N", false) == 0)
                        {
                            sprITR2SchFAG_Sheet1.Cells[Conversions.ToInteger(row), 6].Text = "No";
                        }
                        // IncOfferedAmt is assigned to Text without conversion, unlike the
                        // same-named field in the signing-authority and trust sections.
                        sprITR2SchFAG_Sheet1.Cells[Conversions.ToInteger(row), 7].Text = ITR6JSonClass.IncOfferedAmt;
                        sprITR2SchFAG_Sheet1.Cells[Conversions.ToInteger(row), 8].Value = ITR6JSonClass.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[Conversions.ToInteger(row), 9].Text = ITR6JSonClass.IncOfferedSchNo;
                        row = checked((short)(row + 1));
                    }
                }

            }
        }

        /// <summary>
        /// Fills a fixed 9-by-3 block of the section 35 deduction sheet. Rows 0 to 8 take the
        /// sub-sections in the order written below, and columns 1, 2 and 3 take AmtDebPL,
        /// AmtUs35Allowable and ExcessAmtOverDebPL. Column 0 is never written, and unlike the FA
        /// sheets no rows are added here.
        /// </summary>
        private void ImportScheduleESR(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Only ScheduleESR itself is tested for null. DeductionUs35, each Section35_ object
            // and each DeductUs35 are dereferenced directly, so a null among them raises
            // NullReferenceException partway through, after the earlier rows are already set.
            if (!(Information.IsNothing(ITR6.ScheduleESR)))
            {
                // Row 0 takes Section35_1_i, and each following group of three lines moves one row
                // down to the next sub-section.
                sprDeduction35_Sheet1.Cells[0, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[0, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[0, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[1, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[1, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[1, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[2, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[2, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[2, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[3, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[3, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[3, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[4, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[4, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[4, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.ExcessAmtOverDebPL;
                // Rows 5 to 8 take Section35_2AA, Section35_2AB, Section35_CCC and Section35_CCD
                // in that order.
                sprDeduction35_Sheet1.Cells[5, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[5, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[5, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[6, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[6, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[6, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[7, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[7, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[7, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.ExcessAmtOverDebPL;
                // Row 8 is the last row written. All amounts here go through Value, so the three
                // columns receive the model's values as objects.
                sprDeduction35_Sheet1.Cells[8, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[8, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[8, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.ExcessAmtOverDebPL;
            }
        }
    }
}
