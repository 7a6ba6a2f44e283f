/*
 * Copies a deserialized ITR6 object into the form's spreadsheet grids. ImportScheduleFA fills one
 * grid per list of ScheduleFA, ten in all. For each list it resets a row counter, grows the target
 * sheet as needed and writes each item's fields to fixed column positions. ImportScheduleESR
 * writes fixed cells of a single deduction grid without looping. Each method returns without
 * touching any grid when its schedule object is null. Neither clears rows before writing, so
 * existing content is overwritten from row 0 downward.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6U_25
    {
        /// <summary>
        /// Fills the ten Schedule FA grids from ITR6.ScheduleFA, one block per list, all following
        /// the same pattern. A null list is skipped; otherwise item k is written into row k, and a
        /// row is added first whenever k reaches the sheet's last row index. Rows are never removed
        /// or cleared, so rows beyond the imported count keep whatever they held before.
        /// </summary>
        private void ImportScheduleFA(ref ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Row index within the sheet currently being filled. It is reset to 0 before each list
            // so that every sheet starts at its first row, and each increment is cast back to
            // short.
            short i;

            // Information.IsNothing is true for a null reference, so a missing ScheduleFA leaves
            // all ten grids exactly as they were.
            if (!Information.IsNothing(ITR6.ScheduleFA))
            {
                // Foriegn Bank

                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsForiegnBank))
                {
                    foreach (var ListDetailsForiegnBank in ITR6.ScheduleFA.DetailsForiegnBank)
                    {
                        // The check runs before any write, so Cells[i, ...] always addresses an
                        // existing row. When the sheet starts with at least one row, one spare row
                        // stays below the last written one. Example with RowCount 2 and three
                        // banks: i=0 writes row 0. i=1 meets 1 >= 1, so RowCount becomes 3 and row
                        // 1 is written. i=2 meets 2 >= 2, so RowCount becomes 4, row 2 is written
                        // and row 3 is left empty.
                        if (i >= (sprSchITR2FAA_Sheet1.RowCount - 1))
                        {
                            sprSchITR2FAA_Sheet1.RowCount = (int)(sprSchITR2FAA_Sheet1.RowCount + 1);
                        }
                        // Columns set through Text receive strings. Columns set through Value
                        // (owner status, peak balance, closing balance, interest) receive the
                        // field object without any conversion to text here.
                        sprSchITR2FAA_Sheet1.Cells[i, 0].Text = ListDetailsForiegnBank.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[i, 1].Text = ListDetailsForiegnBank.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[i, 2].Text = ListDetailsForiegnBank.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[i, 3].Text = ListDetailsForiegnBank.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[i, 4].Text = ListDetailsForiegnBank.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[i, 5].Text = ListDetailsForiegnBank.ForeignAccountNumber;
                        sprSchITR2FAA_Sheet1.Cells[i, 6].Value = ListDetailsForiegnBank.OwnerStatus;
                        // AccOpenDate is written exactly as stored, with no date conversion,
                        // unlike DateOfAcq in the property and asset sheets.
                        sprSchITR2FAA_Sheet1.Cells[i, 7].Text = ListDetailsForiegnBank.AccOpenDate;
                        sprSchITR2FAA_Sheet1.Cells[i, 8].Value = ListDetailsForiegnBank.PeakBalanceDuringYear;
                        sprSchITR2FAA_Sheet1.Cells[i, 9].Value = ListDetailsForiegnBank.ClosingBalance;
                        sprSchITR2FAA_Sheet1.Cells[i, 10].Value = ListDetailsForiegnBank.IntrstAccured;

                        i = (short)(i + 1);
                    }
                }
                // The counter is reset, so the custodial-account sheet is filled from row 0 no
                // matter how many bank rows were written.
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DtlsForeignCustodialAcc))
                {
                    // Columns 0 to 7 are set as text, including Status, which the bank sheet's
                    // OwnerStatus sets through Value instead. Columns 8 to 11 take the two
                    // balances, the gross amount and NatureOfAmount through Value.
                    foreach (var ListSprSchITR2FA2 in ITR6.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if (i >= (sprSchITR2FA2_Sheet1.RowCount - 1))
                        {
                            sprSchITR2FA2_Sheet1.RowCount = (int)(sprSchITR2FA2_Sheet1.RowCount + 1);
                        }
                        sprSchITR2FA2_Sheet1.Cells[i, 0].Text = ListSprSchITR2FA2.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[i, 1].Text = ListSprSchITR2FA2.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[i, 2].Text = ListSprSchITR2FA2.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[i, 3].Text = ListSprSchITR2FA2.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[i, 4].Text = ListSprSchITR2FA2.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[i, 5].Text = ListSprSchITR2FA2.AccountNumber;
                        sprSchITR2FA2_Sheet1.Cells[i, 6].Text = ListSprSchITR2FA2.Status;
                        sprSchITR2FA2_Sheet1.Cells[i, 7].Text = ListSprSchITR2FA2.AccOpenDate;
                        sprSchITR2FA2_Sheet1.Cells[i, 8].Value = ListSprSchITR2FA2.PeakBalanceDuringPeriod;
                        sprSchITR2FA2_Sheet1.Cells[i, 9].Value = ListSprSchITR2FA2.ClosingBalance;
                        sprSchITR2FA2_Sheet1.Cells[i, 10].Value = ListSprSchITR2FA2.GrossAmtPaidCredited;
                        sprSchITR2FA2_Sheet1.Cells[i, 11].Value = ListSprSchITR2FA2.NatureOfAmount;

                        i = (short)(i + 1);
                    }
                }
                i = 0;
                // Same growth rule and fresh counter for the equity and debt interest sheet, which
                // has twelve columns, 0 to 11.
                if (!Information.IsNothing(ITR6.ScheduleFA.DtlsForeignEquityDebtInterest))
                {
                    foreach (var ITR6SchFA3 in ITR6.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (i >= (sprSchITR2FA3_Sheet1.RowCount - 1))
                        {
                            sprSchITR2FA3_Sheet1.RowCount = (int)(sprSchITR2FA3_Sheet1.RowCount + 1);
                        }
                        sprSchITR2FA3_Sheet1.Cells[i, 0].Text = ITR6SchFA3.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[i, 1].Text = ITR6SchFA3.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[i, 2].Text = ITR6SchFA3.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 3].Text = ITR6SchFA3.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 4].Text = ITR6SchFA3.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[i, 5].Text = ITR6SchFA3.NatureOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 6].Text = ITR6SchFA3.InterestAcquiringDate;
                        // InitialValOfInvstmnt is turned into a string with Conversions.ToString
                        // and written as text. The peak, closing and gross amounts in columns 8 to
                        // 11 go in through Value.
                        sprSchITR2FA3_Sheet1.Cells[i, 7].Text = Conversions.ToString(ITR6SchFA3.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[i, 8].Value = ITR6SchFA3.PeakBalanceDuringPeriod;
                        sprSchITR2FA3_Sheet1.Cells[i, 9].Value = ITR6SchFA3.ClosingBalance;
                        sprSchITR2FA3_Sheet1.Cells[i, 10].Value = ITR6SchFA3.TotGrossAmtPaidCredited;
                        sprSchITR2FA3_Sheet1.Cells[i, 11].Value = ITR6SchFA3.TotGrossProceeds;

                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DtlsForeignCashValueInsurance))
                {
                    // The cash-value insurance sheet uses eight columns, 0 to 7. Both of its
                    // amounts, the cash or surrender value and the gross amount, are written as
                    // text through Conversions.ToString rather than through Value.
                    foreach (var ListSprSchITR2FA4 in ITR6.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (i >= (sprSchITR2FA4_Sheet1.RowCount - 1))
                        {
                            sprSchITR2FA4_Sheet1.RowCount = (int)(sprSchITR2FA4_Sheet1.RowCount + 1);
                        }
                        sprSchITR2FA4_Sheet1.Cells[i, 0].Text = ListSprSchITR2FA4.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[i, 1].Text = Conversions.ToString(ListSprSchITR2FA4.GetHashCode());
                        sprSchITR2FA4_Sheet1.Cells[i, 2].Text = ListSprSchITR2FA4.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[i, 3].Text = ListSprSchITR2FA4.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[i, 4].Text = ListSprSchITR2FA4.ZipCode;
                        sprSchITR2FA4_Sheet1.Cells[i, 5].Text = ListSprSchITR2FA4.ContractDate;
                        sprSchITR2FA4_Sheet1.Cells[i, 6].Text = Conversions.ToString(ListSprSchITR2FA4.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[i, 7].Text = Conversions.ToString(ListSprSchITR2FA4.TotGrossAmtPaidCredited);
                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsFinancialInterest))
                {
                    // The financial-interest sheet holds entity and income fields in columns 2 to
                    // 12 and places the zip code last, in column 13.
                    foreach (var ListSprITR2SchFAB in ITR6.ScheduleFA.DetailsFinancialInterest)
                    {
                        if (i >= (sprITR2SchFAB_Sheet1.RowCount - 1))
                        {
                            sprITR2SchFAB_Sheet1.RowCount = (int)(sprITR2SchFAB_Sheet1.RowCount + 1);
                        }
                        sprITR2SchFAB_Sheet1.Cells[i, 0].Text = ListSprITR2SchFAB.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[i, 1].Text = ListSprITR2SchFAB.CountryCodeExcludingIndia;
                        // ZipCode is assigned before the other fields but lands in column 13. Each
                        // assignment targets its own cell, so the order of statements within a row
                        // does not change the result.
                        sprITR2SchFAB_Sheet1.Cells[i, 13].Text = ListSprITR2SchFAB.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[i, 2].Text = ListSprITR2SchFAB.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 3].Text = ListSprITR2SchFAB.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 4].Text = ListSprITR2SchFAB.AddressOfEntity;
                        // NatureOfInt, TotalInvestment, IncFromInt, NatureOfInc, IncTaxAmt and
                        // IncTaxSch go through Value. DateHeld and IncTaxSchNo are written as
                        // text.
                        sprITR2SchFAB_Sheet1.Cells[i, 5].Value = ListSprITR2SchFAB.NatureOfInt;
                        sprITR2SchFAB_Sheet1.Cells[i, 6].Text = ListSprITR2SchFAB.DateHeld;
                        sprITR2SchFAB_Sheet1.Cells[i, 7].Value = ListSprITR2SchFAB.TotalInvestment;
                        sprITR2SchFAB_Sheet1.Cells[i, 8].Value = ListSprITR2SchFAB.IncFromInt;
                        sprITR2SchFAB_Sheet1.Cells[i, 9].Value = ListSprITR2SchFAB.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[i, 10].Value = ListSprITR2SchFAB.IncTaxAmt;
                        sprITR2SchFAB_Sheet1.Cells[i, 11].Value = ListSprITR2SchFAB.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[i, 12].Text = ListSprITR2SchFAB.IncTaxSchNo;
                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsImmovableProperty))
                {
                    // The immovable-property sheet has columns 0 to 11. The zip code sits in
                    // column 11, after IncTaxSchNo in column 10, the same layout as the
                    // other-assets sheet.
                    foreach (var ListSprITR2SchFAC in ITR6.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (i >= (sprITR2SchFAC_Sheet1.RowCount - 1))
                        {
                            sprITR2SchFAC_Sheet1.RowCount = (int)(sprITR2SchFAC_Sheet1.RowCount + 1);
                        }
                        sprITR2SchFAC_Sheet1.Cells[i, 0].Text = ListSprITR2SchFAC.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[i, 1].Text = ListSprITR2SchFAC.CountryCode;
                        sprITR2SchFAC_Sheet1.Cells[i, 11].Text = ListSprITR2SchFAC.ZipCode;
                        sprITR2SchFAC_Sheet1.Cells[i, 2].Text = ListSprITR2SchFAC.AddressOfProperty;
                        sprITR2SchFAC_Sheet1.Cells[i, 3].Value = ListSprITR2SchFAC.Ownership;
                        // Conversions.ToDate turns DateOfAcq into a date, reading strings by the
                        // current culture, and throws InvalidCastException when it cannot. That
                        // exception leaves the method, so later rows and later sheets are not
                        // filled. Strings.Format then renders the date day first. In a .NET custom
                        // format '/' is the culture's date separator, so 5 March 2021 shows as
                        // 05/03/2021 where that separator is '/'.
                        sprITR2SchFAC_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(ListSprITR2SchFAC.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAC_Sheet1.Cells[i, 5].Value = ListSprITR2SchFAC.TotalInvestment;
                        sprITR2SchFAC_Sheet1.Cells[i, 6].Value = ListSprITR2SchFAC.IncDrvProperty;
                        sprITR2SchFAC_Sheet1.Cells[i, 7].Text = ListSprITR2SchFAC.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[i, 8].Value = ListSprITR2SchFAC.IncTaxAmt;
                        sprITR2SchFAC_Sheet1.Cells[i, 9].Value = ListSprITR2SchFAC.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[i, 10].Text = ListSprITR2SchFAC.IncTaxSchNo;

                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOthAssets))
                {
                    // The other-assets sheet mirrors the property sheet, with NatureOfAsset in
                    // column 2 and IncDrvAsset in column 6 in place of the address and property
                    // income.
                    foreach (var ListSprITR2SchFAD in ITR6.ScheduleFA.DetailsOthAssets)
                    {
                        if (i >= (sprITR2SchFAD_Sheet1.RowCount - 1))
                        {
                            sprITR2SchFAD_Sheet1.RowCount = (int)(sprITR2SchFAD_Sheet1.RowCount + 1);
                        }
                        sprITR2SchFAD_Sheet1.Cells[i, 0].Text = ListSprITR2SchFAD.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[i, 1].Text = ListSprITR2SchFAD.CountryCodeExcludingIndia;
                        sprITR2SchFAD_Sheet1.Cells[i, 11].Text = ListSprITR2SchFAD.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[i, 2].Text = ListSprITR2SchFAD.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 3].Value = ListSprITR2SchFAD.Ownership;
                        // Same date conversion as the property sheet. A DateOfAcq that cannot be
                        // converted throws and stops the rest of the import.
                        sprITR2SchFAD_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(ListSprITR2SchFAD.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAD_Sheet1.Cells[i, 5].Value = ListSprITR2SchFAD.TotalInvestment;
                        sprITR2SchFAD_Sheet1.Cells[i, 6].Value = ListSprITR2SchFAD.IncDrvAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 7].Text = ListSprITR2SchFAD.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[i, 8].Value = ListSprITR2SchFAD.IncTaxAmt;
                        sprITR2SchFAD_Sheet1.Cells[i, 9].Value = ListSprITR2SchFAD.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[i, 10].Text = ListSprITR2SchFAD.IncTaxSchNo;

                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
                {
                    // The signing-authority sheet puts institution and account fields in columns 0
                    // to 9. The country name, country code and zip code go in columns 10 to 12.
                    foreach (var ListSprITR2SchFAE in ITR6.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (i >= (sprITR2SchFAE_Sheet1.RowCount - 1))
                        {
                            sprITR2SchFAE_Sheet1.RowCount = (int)(sprITR2SchFAE_Sheet1.RowCount + 1);
                        }
                        sprITR2SchFAE_Sheet1.Cells[i, 0].Text = ListSprITR2SchFAE.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 1].Text = ListSprITR2SchFAE.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 10].Text = ListSprITR2SchFAE.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[i, 11].Text = ListSprITR2SchFAE.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[i, 12].Text = ListSprITR2SchFAE.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[i, 2].Text = ListSprITR2SchFAE.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[i, 3].Text = ListSprITR2SchFAE.InstitutionAccountNumber;
                        sprITR2SchFAE_Sheet1.Cells[i, 4].Value = ListSprITR2SchFAE.PeakBalanceOrInvestment;

                        // CompareString with false compares case-sensitively and treats a null
                        // string as empty. Only an exact "Y" shows "Yes"; "y", null or any other
                        // value shows "No", so column 5 is always overwritten.
                        if (Operators.CompareString(ListSprITR2SchFAE.IncAccuredTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAE_Sheet1.Cells[i, 5].Text = "Yes";
                        }
                        else
                        {
                            sprITR2SchFAE_Sheet1.Cells[i, 5].Text = "No";
                        }
                        // IncAccuredInAcc and IncOfferedAmt become text through
                        // Conversions.ToString. IncOfferedSch in column 8 goes through Value and
                        // IncOfferedSchNo in column 9 is written as text.
                        sprITR2SchFAE_Sheet1.Cells[i, 6].Text = Conversions.ToString(ListSprITR2SchFAE.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[i, 7].Text = Conversions.ToString(ListSprITR2SchFAE.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[i, 8].Value = ListSprITR2SchFAE.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[i, 9].Text = ListSprITR2SchFAE.IncOfferedSchNo;

                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
                {
                    // The trust sheet spans columns 0 to 16. Names and addresses of the trust, the
                    // other trustees, the settlor and the beneficiaries fill columns 2 to 9. The
                    // date held and the income fields fill columns 10 to 15, and the zip code
                    // takes the last column, 16.
                    foreach (var ListSprITR2SchFAF in ITR6.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (i >= (sprITR2SchFAF_Sheet1.RowCount - 1))
                        {
                            sprITR2SchFAF_Sheet1.RowCount = (int)(sprITR2SchFAF_Sheet1.RowCount + 1);
                        }
                        sprITR2SchFAF_Sheet1.Cells[i, 0].Text = ListSprITR2SchFAF.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[i, 1].Text = Conversions.ToString(ListSprITR2SchFAF.GetHashCode());
                        sprITR2SchFAF_Sheet1.Cells[i, 16].Text = ListSprITR2SchFAF.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[i, 2].Text = ListSprITR2SchFAF.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 3].Text = ListSprITR2SchFAF.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 4].Text = ListSprITR2SchFAF.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 5].Text = ListSprITR2SchFAF.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 6].Text = ListSprITR2SchFAF.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 7].Text = ListSprITR2SchFAF.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 8].Text = ListSprITR2SchFAF.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 9].Text = ListSprITR2SchFAF.AddressOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 10].Text = ListSprITR2SchFAF.DateHeld;

                        // The flag has two explicit cases: exactly "Y" gives "Yes" and exactly "N"
                        // gives "No". Any other value, null included since CompareString reads it
                        // as empty, leaves column 11 holding whatever text that row already had.
                        if (Operators.CompareString(ListSprITR2SchFAF.IncDrvTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAF_Sheet1.Cells[i, 11].Text = "Yes";
                        }
                        else if (Operators.CompareString(ListSprITR2SchFAF.IncDrvTaxFlag, "N", false) == 0)
                        {
                            sprITR2SchFAF_Sheet1.Cells[i, 11].Text = "No";
                        }
                        // IncDrvFromTrust and IncOfferedAmt are written as text through
                        // Conversions.ToString, and IncOfferedSch in column 14 through Value.
                        sprITR2SchFAF_Sheet1.Cells[i, 12].Text = Conversions.ToString(ListSprITR2SchFAF.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[i, 13].Text = Conversions.ToString(ListSprITR2SchFAF.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[i, 14].Value = ListSprITR2SchFAF.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[i, 15].Text = ListSprITR2SchFAF.IncOfferedSchNo;

                        i = (short)(i + 1);
                    }
                }
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
                {
                    // The sheet for income from other sources outside India places the zip code in
                    // column 10, after IncOfferedSchNo in column 9.
                    foreach (var ListSprITR2SchFAG in ITR6.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (i >= (sprITR2SchFAG_Sheet1.RowCount - 1))
                        {
                            sprITR2SchFAG_Sheet1.RowCount = (int)(sprITR2SchFAG_Sheet1.RowCount + 1);
                        }
                        sprITR2SchFAG_Sheet1.Cells[i, 0].Text = ListSprITR2SchFAG.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[i, 1].Text = ListSprITR2SchFAG.CountryCodeExcludingIndia;
                        sprITR2SchFAG_Sheet1.Cells[i, 10].Text = ListSprITR2SchFAG.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[i, 2].Text = ListSprITR2SchFAG.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 3].Text = ListSprITR2SchFAG.AddressOfPerson;
                        // IncDerived is turned into text with Conversions.ToString. NatureOfInc is
                        // already a string and is written as it is.
                        sprITR2SchFAG_Sheet1.Cells[i, 4].Text = Conversions.ToString(ListSprITR2SchFAG.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[i, 5].Text = ListSprITR2SchFAG.NatureOfInc;

                        // Same two-case flag handling as the trust sheet. A value other than
                        // exactly "Y" or "N" leaves column 6 unchanged for this row.
                        if (Operators.CompareString(ListSprITR2SchFAG.IncDrvTaxFlag, "Y", false) == 0)
                        {
                            sprITR2SchFAG_Sheet1.Cells[i, 6].Text = "Yes";
                        }
                        else if (Operators.CompareString(ListSprITR2SchFAG.IncDrvTaxFlag, "N", false) == 0)
                        {
                            sprITR2SchFAG_Sheet1.Cells[i, 6].Text = "No";
                        }
                        // IncOfferedAmt is written as text, IncOfferedSch through Value and
                        // IncOfferedSchNo as text, matching the trust sheet's last three income
                        // columns.
                        sprITR2SchFAG_Sheet1.Cells[i, 7].Text = Conversions.ToString(ListSprITR2SchFAG.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[i, 8].Value = ListSprITR2SchFAG.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[i, 9].Text = ListSprITR2SchFAG.IncOfferedSchNo;
                        i = (short)(i + 1);
                    }
                }
            }
        }

        /// <summary>
        /// Writes the nine sections under ScheduleESR.DeductionUs35 into rows 0 to 8 of the
        /// deduction grid, one section per row. The order is Section35_1_i, _1_ii, _1_iia, _1_iii,
        /// _1_iv, _2AA, _2AB, _CCC, _CCD. Column 0 is never written. Columns 1 to 3 receive
        /// AmtDebPL, AmtUs35Allowable and ExcessAmtOverDebPL through Value. Unlike the FA import,
        /// no rows are added here.
        /// </summary>
        private void ImportScheduleESR(ref ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Only ScheduleESR itself is null-checked. DeductionUs35, each Section object and its
            // DeductUs35 are dereferenced directly. A null anywhere in those chains throws
            // NullReferenceException, and the rows after the failing one stay unset.
            if (!Information.IsNothing(ITR6.ScheduleESR))
            {
                // Each row's three cells read one DeductUs35 object, so a row's debited, allowable
                // and excess amounts always come from the same section.
                this.sprDeduction35_Sheet1.Cells[0, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtDebPL;
                this.sprDeduction35_Sheet1.Cells[0, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtUs35Allowable;
                this.sprDeduction35_Sheet1.Cells[0, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.ExcessAmtOverDebPL;

                this.sprDeduction35_Sheet1.Cells[1, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtDebPL;
                this.sprDeduction35_Sheet1.Cells[1, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtUs35Allowable;
                this.sprDeduction35_Sheet1.Cells[1, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.ExcessAmtOverDebPL;

                this.sprDeduction35_Sheet1.Cells[2, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtDebPL;
                this.sprDeduction35_Sheet1.Cells[2, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtUs35Allowable;
                this.sprDeduction35_Sheet1.Cells[2, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.ExcessAmtOverDebPL;

                this.sprDeduction35_Sheet1.Cells[3, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtDebPL;
                this.sprDeduction35_Sheet1.Cells[3, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtUs35Allowable;
                this.sprDeduction35_Sheet1.Cells[3, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.ExcessAmtOverDebPL;

                this.sprDeduction35_Sheet1.Cells[4, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtDebPL;
                this.sprDeduction35_Sheet1.Cells[4, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtUs35Allowable;
                this.sprDeduction35_Sheet1.Cells[4, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.ExcessAmtOverDebPL;

                this.sprDeduction35_Sheet1.Cells[5, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtDebPL;
                this.sprDeduction35_Sheet1.Cells[5, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtUs35Allowable;
                this.sprDeduction35_Sheet1.Cells[5, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.ExcessAmtOverDebPL;

                this.sprDeduction35_Sheet1.Cells[6, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtDebPL;
                this.sprDeduction35_Sheet1.Cells[6, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtUs35Allowable;
                this.sprDeduction35_Sheet1.Cells[6, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.ExcessAmtOverDebPL;

                this.sprDeduction35_Sheet1.Cells[7, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtDebPL;
                this.sprDeduction35_Sheet1.Cells[7, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtUs35Allowable;
                this.sprDeduction35_Sheet1.Cells[7, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.ExcessAmtOverDebPL;

                this.sprDeduction35_Sheet1.Cells[8, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtDebPL;
                this.sprDeduction35_Sheet1.Cells[8, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtUs35Allowable;
                this.sprDeduction35_Sheet1.Cells[8, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.ExcessAmtOverDebPL;
            }
        }
    }
}
