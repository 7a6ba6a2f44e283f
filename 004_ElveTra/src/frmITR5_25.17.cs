/*
 * Fills the verification fields and the house-property schedule of an ITR-5 form from a parsed
 * return object. Declaration values go straight into text boxes, with the date shown as dd/MM/yyyy
 * and the capacity code turned into a combo-box index. Each property then takes one column of the
 * house-property sheet, at column i + 1 and rows 0 to 20. Its co-owners, tenants and Section 24B
 * loans are added as rows to three other sheets, each with its own running row counter that
 * carries on across properties. After the loops, the form's change handlers are called so the
 * logic tied to the grids runs on the loaded data.
 */
using System.Windows.Forms;

using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using BriteRex.API21;
using Microsoft.VisualBasic;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
        /// <summary>
        /// ITR5 is passed by ref but is only read here. Verification.Declaration is used without a
        /// null check, so it must be present.
        /// </summary>
        private void ImportVerification_HP(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            int tenantRow;
            int coOwnerRow;
            int interestRow;

            txtFullName.Text = ITR5.Verification.Declaration.AssesseeVerName;
            txtFatherName.Text = ITR5.Verification.Declaration.FatherName;
            txtVerificationPAN.Text = ITR5.Verification.Declaration.AssesseeVerPAN;
            txtFormPlace.Text = ITR5.Verification.Declaration.Place;
            // Only null is screened out here. Any non-null Date must therefore parse as a date for
            // Conversions.ToDate to succeed.
            if (!Information.IsNothing(ITR5.Verification.Declaration.Date))
            {
                mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR5.Verification.Declaration.Date), "dd/MM/yyyy");
            }

            // A null Capacity becomes "" and matches no case. Any unlisted code also matches
            // nothing. In both cases cboCapacity keeps whatever index it already had.
            switch (ITR5.Verification.Declaration.Capacity ?? "")
            {
                case "MP":
                    {
                        cboCapacity.SelectedIndex = 0;
                        break;
                    }
                case "DP":
                    {
                        cboCapacity.SelectedIndex = 1;
                        break;
                    }
                case "PA":
                    {
                        cboCapacity.SelectedIndex = 2;
                        break;
                    }
                case "PO":
                    {
                        cboCapacity.SelectedIndex = 3;
                        break;
                    }
                case "ME":
                    {
                        cboCapacity.SelectedIndex = 4;
                        break;
                    }
                case "LQ":
                    {
                        cboCapacity.SelectedIndex = 5;
                        break;
                    }
                case "RP":
                    {
                        cboCapacity.SelectedIndex = 6;
                        break;
                    }
                case "TR":
                    {
                        cboCapacity.SelectedIndex = 7;
                        break;
                    }
                case "EX":
                    {
                        cboCapacity.SelectedIndex = 8;
                        break;
                    }
                case "RA":
                    {
                        cboCapacity.SelectedIndex = 9;
                        break;
                    }
                case "AS":
                    {
                        cboCapacity.SelectedIndex = 10;
                        break;
                    }
                case "OA":
                    {
                        cboCapacity.SelectedIndex = 11;
                        break;
                    }
            }
            // All three row counters start at zero and are never reset between properties. Each
            // detail sheet therefore holds the rows of every property in sequence.
            coOwnerRow = 0;
            tenantRow = 0;
            // i is a member of the form, not a local. It is reset here and used as the zero-based
            // property index, so property n is written to sheet column n + 1.
            i = 0;
            interestRow = 0;
            if (!Information.IsNothing(ITR5.ScheduleHP) && !Information.IsNothing(ITR5.ScheduleHP.PropertyDetails))
            {
                foreach (var item in ITR5.ScheduleHP.PropertyDetails)
                {
                    // When i reaches the sheet's last column (ColumnCount - 1), HPAdvanceNext is
                    // called before this property's cells are written.
                    if (i >= sprHouseProperty_Sheet1.ColumnCount - 1)
                    {
                        HPAdvanceNext();
                    }

                    sprHouseProperty_Sheet1.Cells[0, i + 1].Text = item.AddressDetailWithZipCode.AddrDetail;
                    sprHouseProperty_Sheet1.Cells[1, i + 1].Text = item.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    // The state code is not written raw; TPITRMod1.DecodeState turns it into the
                    // text the cell displays.
                    sprHouseProperty_Sheet1.Cells[2, i + 1].Text = TPITRMod1.DecodeState(item.AddressDetailWithZipCode.StateCode);
                    sprHouseProperty_Sheet1.Cells[3, i + 1].Text = Conversions.ToString(item.AddressDetailWithZipCode.PinCode);
                    sprHouseProperty_Sheet1.Cells[20, i + 1].Value = item.PropertyOwner;
                    // The comparison is ordinal and case-sensitive, so "Yes" or "yes" leave the
                    // co-owned checkbox false.
                    if (Operators.CompareString(item.PropCoOwnedFlg, "YES", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[4, i + 1].Value = true;
                    }
                    else
                    {
                        sprHouseProperty_Sheet1.Cells[4, i + 1].Value = false;
                    }

                    // The share arrives as a whole-number percentage and is stored as a fraction.
                    // For example, Val("50") / 100 gives 0.5. A missing or non-numeric value gives
                    // Val 0, so the share is 0.
                    sprHouseProperty_Sheet1.Cells[5, i + 1].Value = Conversion.Val(item.AssessePercentShareProp) / 100d;

                    if (!Information.IsNothing(item.CoOwners))
                    {
                        foreach (var coOwner in item.CoOwners)
                        {
                            // The sheet grows by one row whenever the counter reaches its last
                            // row. This keeps a spare empty row at the bottom. For example, with
                            // RowCount 3 and coOwnerRow 2, RowCount becomes 4 and row 2 is filled
                            // while row 3 stays blank.
                            if (coOwnerRow >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                            {
                                {
                                    var withBlock = sprITR2CoOwnerProp_Sheet1;
                                    withBlock.RowCount += 1;
                                }
                            }
                            // Co-owner rows are tagged with the property's HPSNo, which links them
                            // back to their property.
                            sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 0].Text = Conversions.ToString(item.HPSNo);
                            sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 1].Text = coOwner.NameCoOwner;
                            sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 2].Text = coOwner.PAN_CoOwner;
                            sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 3].Text = TPITRMod1.TrimSpaces(coOwner.Aadhaar_CoOwner);
                            sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 4].Text = Conversions.ToString(Conversion.Val(coOwner.PercentShareProperty) / 100.0);
                            coOwnerRow += 1;
                        }
                    }


                    // Only the exact codes Y, N and D set row 6. Any other value leaves the
                    // let-out cell as it was.
                    if (Operators.CompareString(item.ifLetOut, "Y", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Let out";
                    }
                    else if (Operators.CompareString(item.ifLetOut, "N", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Self-Occupied";
                    }
                    else if (Operators.CompareString(item.ifLetOut, "D", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Deemed let out";
                    }

                    if (!Information.IsNothing(item.TenantDetails))
                    {
                        foreach (var tenant in item.TenantDetails)
                        {
                            if (tenantRow >= sprTenantDetails_Sheet1.RowCount - 1)
                            {
                                {
                                    var withBlock = sprTenantDetails_Sheet1;
                                    withBlock.RowCount += 1;
                                }
                            }
                            // Like co-owners, tenant rows carry HPSNo and use the same grow-by-one
                            // rule, with their own counter.
                            sprTenantDetails_Sheet1.Cells[tenantRow, 0].Text = Conversions.ToString(item.HPSNo);
                            sprTenantDetails_Sheet1.Cells[tenantRow, 1].Text = tenant.NameofTenant;
                            sprTenantDetails_Sheet1.Cells[tenantRow, 2].Text = tenant.PANofTenant;
                            sprTenantDetails_Sheet1.Cells[tenantRow, 3].Text = TPITRMod1.TrimSpaces(tenant.AadhaarofTenant);
                            sprTenantDetails_Sheet1.Cells[tenantRow, 4].Text = tenant.PANTANofTenant;
                            tenantRow += 1;
                        }
                    }

                    // Rentdetails is used without a null check, so every property must have it.
                    // Row 9 receives a numeric Value, while rows 10 to 19 receive Val results
                    // converted to text. Non-numeric input becomes "0".
                    sprHouseProperty_Sheet1.Cells[9, i + 1].Value = Conversion.Val(item.Rentdetails.AnnualLetableValue);
                    sprHouseProperty_Sheet1.Cells[10, i + 1].Text = Conversions.ToString(Conversion.Val(item.Rentdetails.RentNotRealized));
                    sprHouseProperty_Sheet1.Cells[11, i + 1].Text = Conversions.ToString(Conversion.Val(item.Rentdetails.LocalTaxes));
                    sprHouseProperty_Sheet1.Cells[12, i + 1].Text = Conversions.ToString(Conversion.Val(item.Rentdetails.TotalUnrealizedAndTax));
                    sprHouseProperty_Sheet1.Cells[13, i + 1].Text = Conversions.ToString(Conversion.Val(item.Rentdetails.BalanceALV));
                    sprHouseProperty_Sheet1.Cells[14, i + 1].Text = Conversions.ToString(Conversion.Val(item.Rentdetails.AnnualOfPropOwned));
                    sprHouseProperty_Sheet1.Cells[15, i + 1].Text = Conversions.ToString(Conversion.Val(item.Rentdetails.ThirtyPercentOfBalance));
                    sprHouseProperty_Sheet1.Cells[16, i + 1].Text = Conversions.ToString(Conversion.Val(item.Rentdetails.IntOnBorwCap));
                    sprHouseProperty_Sheet1.Cells[17, i + 1].Text = Conversions.ToString(Conversion.Val(item.Rentdetails.TotalDeduct));
                    sprHouseProperty_Sheet1.Cells[18, i + 1].Text = Conversions.ToString(Conversion.Val(item.Rentdetails.ArrearsUnrealizedRentRcvd));
                    sprHouseProperty_Sheet1.Cells[19, i + 1].Text = Conversions.ToString(Conversion.Val(item.Rentdetails.IncomeOfHP));

                    // Section 24B
                    if (!Information.IsNothing(item.Rentdetails.Section24B) && !Information.IsNothing(item.Rentdetails.Section24B.Section24BDtls))
                    {
                        foreach (var section24B in item.Rentdetails.Section24B.Section24BDtls)
                        {
                            // Loan rows use the same spare-row growth as the other detail sheets,
                            // driven by interestRow.
                            if (interestRow >= sprHPInterest_Sheet1.RowCount - 1)
                            {
                                {
                                    var withBlock = sprHPInterest_Sheet1;
                                    withBlock.RowCount += 1;
                                }
                            }
                            // Loan rows are tagged with i + 1, the property's column position,
                            // rather than with HPSNo.
                            sprHPInterest_Sheet1.Cells[interestRow, 0].Text = Conversions.ToString(i + 1);
                            sprHPInterest_Sheet1.Cells[interestRow, 1].Value = section24B.LoanTknFrom;
                            sprHPInterest_Sheet1.Cells[interestRow, 2].Text = section24B.BankOrInstnName;
                            sprHPInterest_Sheet1.Cells[interestRow, 3].Text = section24B.LoanAccNoOfBankOrInstnRefNo;
                            // Unlike the declaration date, this date is checked with IsDate first.
                            // An unparseable date leaves column 4 empty instead of being
                            // converted.
                            if (Information.IsDate(section24B.DateofLoan))
                            {
                                sprHPInterest_Sheet1.Cells[interestRow, 4].Text = Strings.Format(Conversions.ToDate(section24B.DateofLoan), "dd/MM/yyyy");
                            }
                            // Loan amounts are written as text, converted directly with no Val
                            // step.
                            sprHPInterest_Sheet1.Cells[interestRow, 5].Text = Conversions.ToString(section24B.TotalLoanAmt);
                            sprHPInterest_Sheet1.Cells[interestRow, 6].Text = Conversions.ToString(section24B.LoanOutstndngAmt);
                            sprHPInterest_Sheet1.Cells[interestRow, 7].Text = Conversions.ToString(section24B.InterestUs24B);
                            interestRow += 1;
                        }
                        // The interest-sheet handler runs once per property that has Section 24B
                        // entries, after all of that property's loan rows are written. It is
                        // called with null sender and arguments.
                        sprHPInterest_Change(null, null);
                    }

                    // i is advanced only after every detail sheet has used it. The next property
                    // therefore lands in the next column, and its loans are tagged with the next
                    // number.
                    i += 1;
                }
                // The pass-through and total house-property figures are set only when ScheduleHP
                // and its property list exist. Otherwise these text boxes keep their earlier
                // values.
                txtArrearRent25B.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleHP.PassThroghIncome));
                txtHPTotal.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleHP.TotalIncomeChargeableUnHP));

            }
            // This runs even when ScheduleHP is null. It calls the house-property change handler
            // as though the cell at row 0, column 1 had been edited, using a new object as the
            // sender.
            sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprHouseProperty), 0, 1));
        }
    }
}
