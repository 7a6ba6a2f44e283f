/*
 * Copies the foreign-asset schedule of a parsed return object into ten FarPoint Spread grid
 * sheets, one list per sheet, so the user can see and edit it on the form. The method walks ten
 * lists in a fixed order, and each list fills its own sheet from the top row down. Each list is
 * handled on its own: a missing list leaves its sheet as it was, and a missing schedule leaves
 * every sheet alone. Dates are turned into dd/MM/yyyy text, and amounts become doubles or text
 * depending on the column. Rows are added to a sheet when it runs short, so the grids need not be
 * sized for the data first.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json.Linq;
using System.Data.OleDb;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson;

namespace ElveTra
{
    public partial class frmITR2U_24
    {
        /// <summary>
        /// Fills the schedule grids from objJSon. It only reads from the object and never assigns a
        /// new one, so the caller's reference stays the same after the call. The null checks start
        /// at ScheduleFA, so ITR and ITR2 must already be set when this is called.
        /// </summary>
        private void ImportScheduleFA(ref ITR2U_24MainJson objJSon)
        {
            // One row counter is shared by all ten sections. It is set back to zero before each
            // one, so every sheet starts at its row 0 whatever the sections before it wrote.
            short iRow = default;  //Row Cursor
            // With no schedule in the data, the method returns without touching any sheet, so any
            // rows typed in by hand stay as they were.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA))
            {
                //'---------------------Start CountryWise FA A ---------------------
                iRow = 0;
                // A null list skips this sheet. An empty list runs the loop zero times, which
                // gives the same result: no rows change.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsForiegnBank))
                {
                    // Items are written in list order, so item k of the list goes to row k of the
                    // sheet.
                    foreach (DetailsForiegnBankJson objapi in objJSon.ITR.ITR2.ScheduleFA.DetailsForiegnBank)
                    {
                        // Adds one row when the cursor reaches the sheet's last row, so one blank
                        // row always stays below the data. Example: with RowCount 5, items 0 to 3
                        // fit as they are. At item 4 the check 4 >= 4 is true, so RowCount becomes
                        // 6, and row 4 is written with row 5 left blank. With RowCount 0, the
                        // check 0 >= -1 is true, so the sheet grows to 1 before row 0 is written.
                        if ((iRow >= (sprSchITR2FAA_Sheet1.RowCount - 1)))
                        {
                            // argsender points to the same sheet object, so setting RowCount
                            // through it resizes the grid itself.
                            SheetView argsender = sprSchITR2FAA_Sheet1;
                            argsender.RowCount = (sprSchITR2FAA_Sheet1.RowCount + 1);
                        }
                        // Text cells take the string as it is. A null property is handed to the
                        // Text setter without any conversion here.
                        sprSchITR2FAA_Sheet1.Cells[iRow, 0].Text = objapi.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[iRow, 1].Text = objapi.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[iRow, 2].Text = objapi.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[iRow, 3].Text = objapi.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[iRow, 4].Text = objapi.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[iRow, 5].Text = objapi.ForeignAccountNumber;
                        // OwnerStatus goes into Value, not Text, so the cell gets the raw object
                        // with no formatting, which suits a cell type that matches on the stored
                        // value.
                        sprSchITR2FAA_Sheet1.Cells[iRow, 6].Value = objapi.OwnerStatus;
                        // The date is written only when it is present and can be read as a date.
                        // Otherwise the cell is left as it was. Example: "2023-04-15" becomes
                        // "15/04/2023". Day comes before month, so the column always reads the
                        // same way no matter how the source wrote the date.
                        if (!Information.IsNothing(objapi.AccOpenDate) && Information.IsDate(objapi.AccOpenDate))
                            sprSchITR2FAA_Sheet1.Cells[iRow, 7].Text = Conversions.ToDate(objapi.AccOpenDate).ToString("dd/MM/yyyy");
                        // Conversion.Val gives a double from the leading numeric part of the
                        // value. For example, "1500.50" gives 1500.5, and text with no leading
                        // number gives 0. The cell therefore holds a number it can sum or format.
                        sprSchITR2FAA_Sheet1.Cells[iRow, 8].Value = Conversion.Val(objapi.PeakBalanceDuringYear);
                        sprSchITR2FAA_Sheet1.Cells[iRow, 9].Value = Conversion.Val(objapi.ClosingBalance);
                        sprSchITR2FAA_Sheet1.Cells[iRow, 10].Value = Conversion.Val(objapi.IntrstAccured);
                        // The counter is a short, so it is cast back after the addition. Rows past
                        // the last item are not touched by this loop.
                        iRow = (short)(iRow + 1);
                    } //objapi
                }
                //'---------------------Stop CountryWise FA A ---------------------
                //'---------------------Start CountryWise FA 2 ---------------------
                iRow = 0;
                // Custodial accounts fill their own sheet, using the same growth rule and the same
                // column layout up to column 10.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCustodialAcc))
                {
                    foreach (DtlsForeignCustodialAccJson objapi in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if ((iRow >= (sprSchITR2FA2_Sheet1.RowCount - 1)))
                        {
                            SheetView argsender = sprSchITR2FA2_Sheet1;
                            argsender.RowCount = (sprSchITR2FA2_Sheet1.RowCount + 1);
                        }
                        sprSchITR2FA2_Sheet1.Cells[iRow, 0].Text = objapi.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[iRow, 1].Text = objapi.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[iRow, 2].Text = objapi.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[iRow, 3].Text = objapi.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[iRow, 4].Text = objapi.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[iRow, 5].Text = objapi.AccountNumber;
                        // Status is stored as a raw Value, like OwnerStatus in the bank-account
                        // sheet.
                        sprSchITR2FA2_Sheet1.Cells[iRow, 6].Value = objapi.Status;
                        if (!Information.IsNothing(objapi.AccOpenDate) && Information.IsDate(objapi.AccOpenDate))
                            sprSchITR2FA2_Sheet1.Cells[iRow, 7].Text = Conversions.ToDate(objapi.AccOpenDate).ToString("dd/MM/yyyy");
                        sprSchITR2FA2_Sheet1.Cells[iRow, 8].Value = Conversion.Val(objapi.PeakBalanceDuringPeriod);
                        sprSchITR2FA2_Sheet1.Cells[iRow, 9].Value = Conversion.Val(objapi.ClosingBalance);
                        sprSchITR2FA2_Sheet1.Cells[iRow, 10].Value = Conversion.Val(objapi.GrossAmtPaidCredited);
                        // NatureOfAmount goes into the extra column 11, which the bank-account
                        // sheet has no counterpart for. It is written as a raw Value.
                        sprSchITR2FA2_Sheet1.Cells[iRow, 11].Value = objapi.NatureOfAmount;
                        iRow = (short)(iRow + 1);
                    } //objapi
                }
                //'---------------------Stop CountryWise FA 2 ---------------------
                //'---------------------Start CountryWise FA 3 ---------------------
                iRow = 0;
                // Equity and debt interests: the date falls in column 6 here, one place earlier
                // than in the two sheets before, because this sheet has no account-number column.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DtlsForeignEquityDebtInterest))
                {
                    foreach (DtlsForeignEquityDebtInterestJson objapi in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if ((iRow >= (sprSchITR2FA3_Sheet1.RowCount - 1)))
                        {
                            SheetView argsender = sprSchITR2FA3_Sheet1;
                            argsender.RowCount = (sprSchITR2FA3_Sheet1.RowCount + 1);
                        }
                        sprSchITR2FA3_Sheet1.Cells[iRow, 0].Text = objapi.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[iRow, 1].Text = objapi.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[iRow, 2].Text = objapi.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[iRow, 3].Text = objapi.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[iRow, 4].Text = objapi.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[iRow, 5].Text = objapi.NatureOfEntity;
                        if (!Information.IsNothing(objapi.InterestAcquiringDate) && Information.IsDate(objapi.InterestAcquiringDate))
                            sprSchITR2FA3_Sheet1.Cells[iRow, 6].Text = Conversions.ToDate(objapi.InterestAcquiringDate).ToString("dd/MM/yyyy");
                        // The initial investment is written as text through Conversions.ToString
                        // rather than Val. The cell holds a string form of the value, not a
                        // double.
                        sprSchITR2FA3_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(objapi.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[iRow, 8].Value = Conversion.Val(objapi.PeakBalanceDuringPeriod);
                        sprSchITR2FA3_Sheet1.Cells[iRow, 9].Value = Conversion.Val(objapi.ClosingBalance);
                        sprSchITR2FA3_Sheet1.Cells[iRow, 10].Value = Conversion.Val(objapi.TotGrossAmtPaidCredited);
                        // Gross proceeds are assigned to Value as they are, with no Val
                        // conversion, unlike the three amount columns before them.
                        sprSchITR2FA3_Sheet1.Cells[iRow, 11].Value = objapi.TotGrossProceeds;
                        iRow = (short)(iRow + 1);
                    } //objapi
                }
                //'---------------------Stop CountryWise FA 3 ---------------------
                //'---------------------Start CountryWise FA 4 ---------------------
                iRow = 0;
                // Cash-value insurance uses a shorter layout that ends at column 7, so it has no
                // balance columns.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCashValueInsurance))
                {
                    foreach (DtlsForeignCashValueInsuranceJson objapi in objJSon.ITR.ITR2.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if ((iRow >= (sprSchITR2FA4_Sheet1.RowCount - 1)))
                        {
                            SheetView argsender = sprSchITR2FA4_Sheet1;
                            argsender.RowCount = (sprSchITR2FA4_Sheet1.RowCount + 1);
                        }
                        sprSchITR2FA4_Sheet1.Cells[iRow, 0].Text = objapi.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[iRow, 1].Text = objapi.CountryCodeExcludingIndia;
                        sprSchITR2FA4_Sheet1.Cells[iRow, 2].Text = objapi.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[iRow, 3].Text = objapi.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[iRow, 4].Text = objapi.ZipCode;
                        if (!Information.IsNothing(objapi.ContractDate) && Information.IsDate(objapi.ContractDate))
                            sprSchITR2FA4_Sheet1.Cells[iRow, 5].Text = Conversions.ToDate(objapi.ContractDate).ToString("dd/MM/yyyy");
                        // Both amounts in this sheet are stored as text strings through
                        // Conversions.ToString, not as doubles.
                        sprSchITR2FA4_Sheet1.Cells[iRow, 6].Text = Conversions.ToString(objapi.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(objapi.TotGrossAmtPaidCredited);
                        iRow = (short)(iRow + 1);
                    } //objapi
                }
                //'---------------------Stop CountryWise FA 4 ---------------------
                //'---------------------Start Financial Interest in any Entity---------------------
                iRow = 0;
                // This entity sheet writes its columns out of field order. The zip code is placed
                // in the last column, 13, while the other fields fill columns 2 to 12. A change to
                // the grid layout needs these indices changed to match.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsFinancialInterest))
                {
                    foreach (DetailsFinancialInterestJson objapi in objJSon.ITR.ITR2.ScheduleFA.DetailsFinancialInterest)
                    {
                        if ((iRow >= (sprITR2SchFAB_Sheet1.RowCount - 1)))
                        {
                            SheetView argsender = sprITR2SchFAB_Sheet1;
                            argsender.RowCount = (sprITR2SchFAB_Sheet1.RowCount + 1);
                        }
                        sprITR2SchFAB_Sheet1.Cells[iRow, 0].Text = objapi.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[iRow, 1].Text = objapi.CountryCodeExcludingIndia;
                        sprITR2SchFAB_Sheet1.Cells[iRow, 13].Text = objapi.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[iRow, 2].Text = objapi.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[iRow, 3].Text = objapi.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[iRow, 4].Text = objapi.AddressOfEntity;
                        // The nature of interest, the tax schedule in column 11 and similar
                        // code-like fields are stored as raw Values. Free text such as NatureOfInc
                        // goes into Text.
                        sprITR2SchFAB_Sheet1.Cells[iRow, 5].Value = objapi.NatureOfInt;
                        // Same date rule as before: an unreadable or missing DateHeld leaves
                        // column 6 unchanged.
                        if (!Information.IsNothing(objapi.DateHeld) && Information.IsDate(objapi.DateHeld))
                            sprITR2SchFAB_Sheet1.Cells[iRow, 6].Text = Conversions.ToDate(objapi.DateHeld).ToString("dd/MM/yyyy");
                        // Investment, income and tax amounts go through Val, so each is a double
                        // or 0. The schedule number in column 12 stays text.
                        sprITR2SchFAB_Sheet1.Cells[iRow, 7].Value = Conversion.Val(objapi.TotalInvestment);
                        sprITR2SchFAB_Sheet1.Cells[iRow, 8].Value = Conversion.Val(objapi.IncFromInt);
                        sprITR2SchFAB_Sheet1.Cells[iRow, 9].Text = objapi.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[iRow, 10].Value = Conversion.Val(objapi.IncTaxAmt);
                        sprITR2SchFAB_Sheet1.Cells[iRow, 11].Value = objapi.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[iRow, 12].Text = objapi.IncTaxSchNo;
                        iRow = (short)(iRow + 1);
                    }
                }
                //'---------------------Stop Financial Interest in any Entity---------------------
                //'---------------------Start Immovable Property---------------------
                iRow = 0;
                // Immovable property has no entity name or nature, and the address of the property
                // sits in column 2. The zip code goes last, in column 11.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsImmovableProperty))
                {
                    foreach (DetailsImmovablePropertyJson objapi in objJSon.ITR.ITR2.ScheduleFA.DetailsImmovableProperty)
                    {
                        if ((iRow >= (sprITR2SchFAC_Sheet1.RowCount - 1)))
                        {
                            SheetView argsender = sprITR2SchFAC_Sheet1;
                            argsender.RowCount = (sprITR2SchFAC_Sheet1.RowCount + 1);
                        }
                        sprITR2SchFAC_Sheet1.Cells[iRow, 0].Text = objapi.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[iRow, 1].Text = objapi.CountryCodeExcludingIndia;
                        sprITR2SchFAC_Sheet1.Cells[iRow, 2].Text = objapi.AddressOfProperty;
                        // Ownership is a raw Value here and in the other-assets sheet, the same
                        // way status is handled in the account sheets.
                        sprITR2SchFAC_Sheet1.Cells[iRow, 3].Value = objapi.Ownership;
                        if (!Information.IsNothing(objapi.DateOfAcq) && Information.IsDate(objapi.DateOfAcq))
                            sprITR2SchFAC_Sheet1.Cells[iRow, 4].Text = Conversions.ToDate(objapi.DateOfAcq).ToString("dd/MM/yyyy");
                        sprITR2SchFAC_Sheet1.Cells[iRow, 5].Value = Conversion.Val(objapi.TotalInvestment);
                        sprITR2SchFAC_Sheet1.Cells[iRow, 6].Value = Conversion.Val(objapi.IncDrvProperty);
                        // The text column NatureOfInc sits between the two numeric groups. Income
                        // from the property is in column 6 and the tax amount is in column 8.
                        sprITR2SchFAC_Sheet1.Cells[iRow, 7].Text = objapi.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[iRow, 8].Value = Conversion.Val(objapi.IncTaxAmt);
                        sprITR2SchFAC_Sheet1.Cells[iRow, 9].Value = objapi.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[iRow, 10].Text = objapi.IncTaxSchNo;
                        sprITR2SchFAC_Sheet1.Cells[iRow, 11].Text = objapi.ZipCode;
                        iRow = (short)(iRow + 1);
                    }
                }
                //'---------------------Stop Immovable Property---------------------
                //'---------------------Start Other Assets ---------------------
                iRow = 0;
                // Other assets follow the immovable-property layout, except that column 2 holds
                // the nature of the asset and the zip code is written to column 11 before the
                // rest.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOthAssets))
                {
                    foreach (DetailsOthAssetsJson objapi in objJSon.ITR.ITR2.ScheduleFA.DetailsOthAssets)
                    {
                        if ((iRow >= (sprITR2SchFAD_Sheet1.RowCount - 1)))
                        {
                            SheetView argsender = sprITR2SchFAD_Sheet1;
                            argsender.RowCount = (sprITR2SchFAD_Sheet1.RowCount + 1);
                        }
                        sprITR2SchFAD_Sheet1.Cells[iRow, 0].Text = objapi.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[iRow, 1].Text = objapi.CountryCodeExcludingIndia;
                        // The zip code is set before the fields to its left. Each assignment
                        // targets an explicit column, so the order of these lines does not affect
                        // the result.
                        sprITR2SchFAD_Sheet1.Cells[iRow, 11].Text = objapi.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[iRow, 2].Text = objapi.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[iRow, 3].Value = objapi.Ownership;
                        if (!Information.IsNothing(objapi.DateOfAcq) && Information.IsDate(objapi.DateOfAcq))
                            sprITR2SchFAD_Sheet1.Cells[iRow, 4].Text = Conversions.ToDate(objapi.DateOfAcq).ToString("dd/MM/yyyy");
                        sprITR2SchFAD_Sheet1.Cells[iRow, 5].Value = Conversion.Val(objapi.TotalInvestment);
                        sprITR2SchFAD_Sheet1.Cells[iRow, 6].Value = Conversion.Val(objapi.IncDrvAsset);
                        sprITR2SchFAD_Sheet1.Cells[iRow, 7].Text = objapi.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[iRow, 8].Value = Conversion.Val(objapi.IncTaxAmt);
                        sprITR2SchFAD_Sheet1.Cells[iRow, 9].Value = objapi.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[iRow, 10].Text = objapi.IncTaxSchNo;
                        iRow = (short)(iRow + 1);
                    }
                }
                //'---------------------Stop Other Assets ---------------------
                //'---------------------Start Accounts held as Signing Authority ---------------------
                iRow = 0;
                // In the signing-authority sheet the institution comes first, in columns 0 and 1.
                // Country, code and zip move to columns 10 to 12 at the end.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth))
                {
                    foreach (DetailsOfAccntsHvngSigningAuthJson objapi in objJSon.ITR.ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if ((iRow >= (sprITR2SchFAE_Sheet1.RowCount - 1)))
                        {
                            SheetView argsender = sprITR2SchFAE_Sheet1;
                            argsender.RowCount = (sprITR2SchFAE_Sheet1.RowCount + 1);
                        }
                        sprITR2SchFAE_Sheet1.Cells[iRow, 0].Text = objapi.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[iRow, 1].Text = objapi.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[iRow, 10].Text = objapi.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[iRow, 11].Text = objapi.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[iRow, 12].Text = objapi.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[iRow, 2].Text = objapi.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[iRow, 3].Text = objapi.InstitutionAccountNumber;
                        // Only the peak balance goes through Val. The two income amounts after it
                        // are written as strings through Conversions.ToString.
                        sprITR2SchFAE_Sheet1.Cells[iRow, 4].Value = Conversion.Val(objapi.PeakBalanceOrInvestment);
                        // IncAccuredTaxFlag is stored as a raw Value, so a flag cell gets exactly
                        // what the data held.
                        sprITR2SchFAE_Sheet1.Cells[iRow, 5].Value = objapi.IncAccuredTaxFlag;
                        sprITR2SchFAE_Sheet1.Cells[iRow, 6].Text = Conversions.ToString(objapi.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(objapi.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[iRow, 8].Value = objapi.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[iRow, 9].Text = objapi.IncOfferedSchNo;
                        iRow = (short)(iRow + 1);
                    }
                }
                //'---------------------Stop Accounts held as Signing Authority---------------------
                //'---------------------Start Trusts Outside India   ---------------------
                iRow = 0;
                // The trusts sheet is the widest, running to column 16. Country fields lead, then
                // name and address pairs for the trust, the other trustees, the settlor and the
                // beneficiaries.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee))
                {
                    foreach (DetailsOfTrustOutIndiaTrusteeJson objapi in objJSon.ITR.ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if ((iRow >= (sprITR2SchFAF_Sheet1.RowCount - 1)))
                        {
                            SheetView argsender = sprITR2SchFAF_Sheet1;
                            argsender.RowCount = (sprITR2SchFAF_Sheet1.RowCount + 1);
                        }
                        sprITR2SchFAF_Sheet1.Cells[iRow, 0].Text = objapi.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[iRow, 1].Text = objapi.CountryCodeExcludingIndia;
                        // The zip code goes to the final column, 16, while the name and address
                        // pairs take columns 2 to 9 in order.
                        sprITR2SchFAF_Sheet1.Cells[iRow, 16].Text = objapi.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[iRow, 2].Text = objapi.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[iRow, 3].Text = objapi.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[iRow, 4].Text = objapi.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[iRow, 5].Text = objapi.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[iRow, 6].Text = objapi.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[iRow, 7].Text = objapi.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[iRow, 8].Text = objapi.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[iRow, 9].Text = objapi.AddressOfBeneficiaries;
                        // DateHeld lands in column 10 only when it can be read as a date.
                        // Otherwise the cell keeps its earlier content.
                        if (!Information.IsNothing(objapi.DateHeld) && Information.IsDate(objapi.DateHeld))
                            sprITR2SchFAF_Sheet1.Cells[iRow, 10].Text = Conversions.ToDate(objapi.DateHeld).ToString("dd/MM/yyyy");
                        // The tax flag and the offered schedule in column 14 are raw Values. The
                        // amounts in columns 12 and 13 are strings.
                        sprITR2SchFAF_Sheet1.Cells[iRow, 11].Value = objapi.IncDrvTaxFlag;
                        sprITR2SchFAF_Sheet1.Cells[iRow, 12].Text = Conversions.ToString(objapi.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[iRow, 13].Text = Conversions.ToString(objapi.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[iRow, 14].Value = objapi.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[iRow, 15].Text = objapi.IncOfferedSchNo;
                        iRow = (short)(iRow + 1);
                    }
                }
                //'---------------------Stop Trusts Outside India---------------------
                //'---------------------Start Other Sources outside India---------------------
                iRow = 0;
                // Income from other sources outside India fills the last sheet. It has no date
                // column, and the zip code is in column 10.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia))
                {
                    foreach (DetailsOfOthSourcesIncOutsideIndiaJson objapi in objJSon.ITR.ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if ((iRow >= (sprITR2SchFAG_Sheet1.RowCount - 1)))
                        {
                            SheetView argsender = sprITR2SchFAG_Sheet1;
                            argsender.RowCount = (sprITR2SchFAG_Sheet1.RowCount + 1);
                        }
                        sprITR2SchFAG_Sheet1.Cells[iRow, 0].Text = objapi.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[iRow, 1].Text = objapi.CountryCodeExcludingIndia;
                        sprITR2SchFAG_Sheet1.Cells[iRow, 10].Text = objapi.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[iRow, 2].Text = objapi.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[iRow, 3].Text = objapi.AddressOfPerson;
                        // IncDerived is written as text, not as a double, so this sheet holds
                        // every amount as a string.
                        sprITR2SchFAG_Sheet1.Cells[iRow, 4].Text = Conversions.ToString(objapi.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[iRow, 5].Text = objapi.NatureOfInc;
                        // The flag and schedule cells take raw Values, the same as in the trusts
                        // and signing-authority sheets. After this loop no more sheets are filled
                        // and the method ends.
                        sprITR2SchFAG_Sheet1.Cells[iRow, 6].Value = objapi.IncDrvTaxFlag;
                        sprITR2SchFAG_Sheet1.Cells[iRow, 7].Text = Conversions.ToString(objapi.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[iRow, 8].Value = objapi.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[iRow, 9].Text = objapi.IncOfferedSchNo;
                        iRow = (short)(iRow + 1);
                    }
                }
                //'---------------------Stop Other Sources outside India---------------------
            }
        }
    }
}
