/*
 * Loads an ITR-5 return object into the form. Verification fields go to text boxes and the
 * capacity combo. Each house property fills one column of the house-property sheet, and its
 * co-owners, tenants and Section 24B loans are added as rows in three side sheets. The form field
 * i is reset to 0 and counts properties, so it picks the target column (i + 1) and the property
 * number written on each loan row. Separate running counters let rows from every property collect
 * in one list per side sheet. After loading, the change handlers of the loan sheet and the
 * house-property sheet are called directly, as if those sheets had been edited.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using static BriteRex.API21.ITR5U_25MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        /// <summary>
        /// Import the Verification and House Property of the ITR-5 JSON
        /// </summary>
        /// <param name="ITR5">ITR-5 JSON</param>
        private void ImportVerification_HP(ref ITR5Json ITR5)
        {
            txtFullName.Text = ITR5.Verification.Declaration.AssesseeVerName;
            txtFatherName.Text = ITR5.Verification.Declaration.FatherName;
            txtVerificationPAN.Text = ITR5.Verification.Declaration.AssesseeVerPAN;
            txtFormPlace.Text = ITR5.Verification.Declaration.Place;
            // The date is formatted only when present. Conversions.ToDate throws if the text is
            // not a date, unlike the IsDate guard used for loan dates further down.
            if ((ITR5.Verification.Declaration.Date is object))
            {
                mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR5.Verification.Declaration.Date), "dd/MM/yyyy");
            }

            // capacity
            switch (ITR5.Verification.Declaration.Capacity ?? "")
            {
                case "MP":
                    {
                        cboCapacity.SelectedIndex = 0;
                        break;
                    }
                // Member of a partnership firm
                case "DP":
                    {
                        cboCapacity.SelectedIndex = 1;
                        break;
                    }
                // Director in a company
                case "PA":
                    {
                        cboCapacity.SelectedIndex = 2;
                        break;
                    }
                // Partner in a firm
                case "PO":
                    {
                        cboCapacity.SelectedIndex = 3;
                        break;
                    }
                // Proprietor in a business
                case "ME":
                    {
                        cboCapacity.SelectedIndex = 4;
                        break;
                    }
                // Member of public company
                case "LQ":
                    {
                        cboCapacity.SelectedIndex = 5;
                        break;
                    }
                // Liquidator
                case "RP":
                    {
                        cboCapacity.SelectedIndex = 6;
                        break;
                    }
                // Representative Assessee - Representative
                case "TR":
                    {
                        cboCapacity.SelectedIndex = 7;
                        break;
                    }
                // Representative Assessee - trustee
                case "EX":
                    {
                        cboCapacity.SelectedIndex = 8;
                        break;
                    }
                // Representative Assessee - Executor
                case "RA":
                    {
                        cboCapacity.SelectedIndex = 9;
                        break;
                    }
                // Receiver/Recivership/Administrator
                case "AS":
                    {
                        cboCapacity.SelectedIndex = 10;
                        break;
                    }
                // Administrator
                case "OA":
                    {
                        cboCapacity.SelectedIndex = 11;
                        break;
                    }
                    // Other Authorised person
            }
            // These row counters are not reset per property, so the co-owner and tenant rows of
            // the second property follow those of the first in the same sheet.
            int CNum = 0;       // co-owners

            int TnD = 0;        // Tenant DEtails
            // i is a form field, not a local. Resetting it here makes the first property land in
            // column 1.
            i = 0;
            int S24 = 0;
            if (ITR5.ScheduleHP is object && ITR5.ScheduleHP.PropertyDetails is object)
            {
                foreach (var p in ITR5.ScheduleHP.PropertyDetails)
                {
                    // Extra columns are requested before writing once column i + 1 would reach the
                    // last column. For example, with ColumnCount 3, the third property has i = 2
                    // and 2 >= 2 triggers HPAdvanceNext.
                    if (i >= sprHouseProperty_Sheet1.ColumnCount - 1)
                        HPAdvanceNext();
                    // Property k (counting from 0) is written to column k + 1. Column 0 is never
                    // written by this method.
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.AddressLine1, i + 1].Text = p.AddressDetailWithZipCode.AddrDetail;
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.TownCity, i + 1].Text = p.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.StateCode, i + 1].Text = TPITRMod1.DecodeState(p.AddressDetailWithZipCode.StateCode);
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.PincodeProp, i + 1].Text = Conversions.ToString(p.AddressDetailWithZipCode.PinCode);
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.PropOwnerName, i + 1].Value = p.PropertyOwner;
                    // The comparison is binary and case-sensitive, so only the exact text "YES"
                    // ticks the co-owned box. "Yes", null or anything else stores false.
                    if (Operators.CompareString(p.PropCoOwnedFlg, "YES", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[(int)HouseProp32.CoOwned, i + 1].Value = true;
                    }
                    else
                    {
                        sprHouseProperty_Sheet1.Cells[(int)HouseProp32.CoOwned, i + 1].Value = false;
                    }

                    // The percentage is stored as a fraction. Val("50") / 100 gives 0.5, and Val
                    // reads only the leading number, so "12.5%" gives 0.125.
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.AssesseeSharePercent, i + 1].Value = Conversion.Val(p.AssessePercentShareProp) / 100d;
                    if (p.CoOwners is object)
                    {
                        foreach (var c in p.CoOwners)
                        {
                            // A row is added whenever the next free row would be the last one, so
                            // one spare row always stays below the data. With RowCount 1 and CNum
                            // 0, the test 0 >= 0 raises RowCount to 2 before row 0 is written.
                            if (CNum >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                            {
                                sprITR2CoOwnerProp_Sheet1.RowCount += 1;
                            }

                            // Each co-owner row is tied to its property by p.HPSNo, taken from the
                            // JSON, not by the column position i + 1.
                            sprITR2CoOwnerProp_Sheet1.Cells[CNum, 0].Text = Conversions.ToString(p.HPSNo);
                            sprITR2CoOwnerProp_Sheet1.Cells[CNum, 1].Text = c.NameCoOwner;
                            sprITR2CoOwnerProp_Sheet1.Cells[CNum, 2].Text = c.PAN_CoOwner;
                            sprITR2CoOwnerProp_Sheet1.Cells[CNum, 3].Text = TPITRMod1.TrimSpaces(c.Aadhaar_CoOwner);
                            sprITR2CoOwnerProp_Sheet1.Cells[CNum, 4].Text = Conversions.ToString(Conversion.Val(c.PercentShareProperty) / 100d);
                            CNum += 1;
                        }
                    }

                    // Only "Y", "N" and "D" are recognised. Any other value, including null,
                    // leaves the let-out cell as it was.
                    if (Operators.CompareString(p.ifLetOut, "Y", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[(int)HouseProp32.LetOutFlag, i + 1].Text = "Let out";
                    }
                    else if (Operators.CompareString(p.ifLetOut, "N", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[(int)HouseProp32.LetOutFlag, i + 1].Text = "Self-Occupied";
                    }
                    else if (Operators.CompareString(p.ifLetOut, "D", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[(int)HouseProp32.LetOutFlag, i + 1].Text = "Deemed let out";
                    }

                    if (p.TenantDetails is object)
                    {
                        foreach (var t in p.TenantDetails)
                        {
                            // This uses the same growth rule as the co-owner sheet: one row is
                            // added before writing whenever TnD reaches RowCount - 1.
                            if (TnD >= sprTenantDetails_Sheet1.RowCount - 1)
                            {
                                sprTenantDetails_Sheet1.RowCount += 1;
                            }

                            sprTenantDetails_Sheet1.Cells[TnD, 0].Text = Conversions.ToString(p.HPSNo);
                            sprTenantDetails_Sheet1.Cells[TnD, 1].Text = t.NameofTenant;
                            sprTenantDetails_Sheet1.Cells[TnD, 2].Text = t.PANofTenant;
                            sprTenantDetails_Sheet1.Cells[TnD, 3].Text = TPITRMod1.TrimSpaces(t.AadhaarofTenant);
                            sprTenantDetails_Sheet1.Cells[TnD, 4].Text = t.PANTANofTenant;
                            TnD += 1;
                        }
                    }

                    // Annual letable value is stored as a numeric Value. The remaining rent
                    // figures are written as text built from Val, so an unparsable amount appears
                    // as "0".
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.AnnualLetableValue, i + 1].Value = Conversion.Val(p.Rentdetails.AnnualLetableValue);
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.RentNotRealized, i + 1].Text = Conversions.ToString(Conversion.Val(p.Rentdetails.RentNotRealized));
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.LocalTax, i + 1].Text = Conversions.ToString(Conversion.Val(p.Rentdetails.LocalTaxes));
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.Total_UnRealised_Tax, i + 1].Text = Conversions.ToString(Conversion.Val(p.Rentdetails.TotalUnrealizedAndTax));
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.BalanceALV, i + 1].Text = Conversions.ToString(Conversion.Val(p.Rentdetails.BalanceALV));
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.AnnualOfPropOwned, i + 1].Text = Conversions.ToString(Conversion.Val(p.Rentdetails.AnnualOfPropOwned));
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.ThirtyPercentAV, i + 1].Text = Conversions.ToString(Conversion.Val(p.Rentdetails.ThirtyPercentOfBalance));
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.InterestDeduct, i + 1].Text = Conversions.ToString(Conversion.Val(p.Rentdetails.IntOnBorwCap));
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.TotalDeduct, i + 1].Text = Conversions.ToString(Conversion.Val(p.Rentdetails.TotalDeduct));
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.ArrearsRentRecieved, i + 1].Text = Conversions.ToString(Conversion.Val(p.Rentdetails.ArrearsUnrealizedRentRcvd));
                    sprHouseProperty_Sheet1.Cells[(int)HouseProp32.IncomeChargeable, i + 1].Text = Conversions.ToString(Conversion.Val(p.Rentdetails.IncomeOfHP));

                    // Both levels are checked for null. A property without loan details adds no
                    // loan rows and does not trigger the loan-sheet handler.
                    if (p.Rentdetails.Section24B is object)
                    {
                        if (p.Rentdetails.Section24B.Section24BDtls is object)
                        {
                            foreach (var s in p.Rentdetails.Section24B.Section24BDtls)
                            {
                                // Loan rows use the same spare-row growth rule as the other side
                                // sheets, with S24 running across all properties.
                                if (S24 >= sprHPInterest_Sheet1.RowCount - 1)
                                {
                                    sprHPInterest_Sheet1.RowCount += 1;
                                }

                                // The property number here is the position i + 1, not p.HPSNo as
                                // on the co-owner and tenant sheets. The two differ whenever the
                                // JSON serial numbers are not 1, 2, 3 in order.
                                sprHPInterest_Sheet1.Cells[S24, 0].Text = Conversions.ToString(i + 1);
                                sprHPInterest_Sheet1.Cells[S24, 1].Value = s.LoanTknFrom;
                                sprHPInterest_Sheet1.Cells[S24, 2].Text = s.BankOrInstnName;
                                sprHPInterest_Sheet1.Cells[S24, 3].Text = s.LoanAccNoOfBankOrInstnRefNo;
                                // The IsDate guard skips unparsable loan dates and leaves the cell
                                // blank instead of throwing.
                                if (Information.IsDate(s.DateofLoan))
                                {
                                    sprHPInterest_Sheet1.Cells[S24, 4].Text = Strings.Format(Conversions.ToDate(s.DateofLoan), "dd/MM/yyyy");
                                }

                                // The loan amounts are converted straight to text without Val, so
                                // they keep whatever form the JSON values have.
                                sprHPInterest_Sheet1.Cells[S24, 5].Text = Conversions.ToString(s.TotalLoanAmt);
                                sprHPInterest_Sheet1.Cells[S24, 6].Text = Conversions.ToString(s.LoanOutstndngAmt);
                                sprHPInterest_Sheet1.Cells[S24, 7].Text = Conversions.ToString(s.InterestUs24B);
                                S24 += 1;
                            }

                            // The loan-sheet handler runs once per property that has loan details,
                            // after that property's rows are written, with null sender and
                            // arguments.
                            sprHPInterest_Change(null, null);
                        }
                    }

                    // This moves i on to the next property, so the next column and the next
                    // loan-row property number are both one higher.
                    System.Threading.Interlocked.Increment(ref i);
                }

                // The schedule-level totals are read only inside the ScheduleHP check, so they
                // keep their old values when there is no schedule.
                txtArrearRent25B.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleHP.PassThroghIncome));
                txtHPTotal.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleHP.TotalIncomeChargeableUnHP));
            }

            // This runs even when ScheduleHP is missing. It sends a fresh object as sender and a
            // change event for row 0, column 1 of the house-property sheet.
            sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprHouseProperty), 0, 1));
        }
    }
}
