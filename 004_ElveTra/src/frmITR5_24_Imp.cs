/*
 * Loads a deserialized ITR-5 return into the form's verification controls and its house-property
 * grids. The single method copies the declaration fields into text boxes, maps the two-letter
 * capacity code to a combo index, then walks the property list. Each property gets its own column
 * in the house-property sheet. Co-owner and tenant entries are appended as rows to two separate
 * sheets, tagged with the property's serial number. The column counter `i` is a field shared with
 * the rest of the partial class, and `HPAdvanceNext` is called whenever the sheet runs out of
 * columns. The method ends by calling `sprHouseProperty_Change` as if the cell at row 0, column 1
 * had been edited.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using static BriteRex.API21.ITR5_24MainJson;

namespace ElveTra
{
    public partial class frmITR5_24
    {
        /// <summary>
        /// Only reads from `ITR5`; the `ref` lets the caller pass its own instance without copying.
        /// Control values that have no matching field in the JSON keep whatever they held before.
        /// </summary>
        private void ImportVerification_HP(ref ITRJson.ITR5Json ITR5)
        {
            txtFullName.Text = ITR5.Verification.Declaration.AssesseeVerName;
            txtFatherName.Text = ITR5.Verification.Declaration.FatherName;
            txtVerificationPAN.Text = ITR5.Verification.Declaration.AssesseeVerPAN;
            txtFormPlace.Text = ITR5.Verification.Declaration.Place;
            // The date is parsed with `Conversions.ToDate`, so a non-date string throws rather
            // than being skipped; a null date leaves the masked box unchanged.
            if ((ITR5.Verification.Declaration.Date is not null))
                mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR5.Verification.Declaration.Date), "dd/MM/yyyy");
            // A null capacity becomes an empty string, which, like any unknown code, matches no
            // case and leaves the combo selection as it was. The case indexes must stay in step
            // with the order of the combo's items.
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

            // HP Block
            int j = 0, q = 0;
            // `i` is a class field and is reset here. Column 0 of the house-property sheet is
            // never written, so property n lands in column n+1. `j` and `q` are not reset per
            // property, so co-owner and tenant rows accumulate across all properties.
            i = 0;
            if (ITR5.ScheduleHP is not null && ITR5.ScheduleHP.PropertyDetails is not null)
            {
                foreach (var HP in ITR5.ScheduleHP.PropertyDetails)
                {
                    // `HPAdvanceNext` is called before writing column i+1, which would otherwise
                    // lie past the last column. For example, with ColumnCount 2 the first property
                    // writes column 1, and the second property (i = 1) triggers the call first.
                    if (i >= sprHouseProperty_Sheet1.ColumnCount - 1)
                    {
                        HPAdvanceNext();
                    }

                    sprHouseProperty_Sheet1.Cells[0, i + 1].Text = HP.AddressDetailWithZipCode.AddrDetail;
                    sprHouseProperty_Sheet1.Cells[1, i + 1].Text = HP.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprHouseProperty_Sheet1.Cells[2, i + 1].Text = TPITRMod1.DecodeState(HP.AddressDetailWithZipCode.StateCode);
                    sprHouseProperty_Sheet1.Cells[3, i + 1].Text = Conversions.ToString(HP.AddressDetailWithZipCode.PinCode);
                    sprHouseProperty_Sheet1.Cells[20, i + 1].Value = HP.PropertyOwner;
                    // The comparison is binary and case-sensitive, so "Yes" or "Y" leaves the
                    // co-owned checkbox false.
                    if (Operators.CompareString(HP.PropCoOwnedFlg, "YES", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[4, i + 1].Value = true;
                    }
                    else
                    {
                        sprHouseProperty_Sheet1.Cells[4, i + 1].Value = false;
                    }

                    // The share is stored as a fraction: "50" becomes 0.5. `Val` yields 0 for a
                    // non-numeric or empty string.
                    sprHouseProperty_Sheet1.Cells[5, i + 1].Value = Conversion.Val(HP.AssessePercentShareProp) / 100;

                    // Co-owner 
                    if (HP.CoOwners is not null)
                    {
                        foreach (var HPC in HP.CoOwners)
                        {
                           // One spare row is kept beyond the last filled row. With RowCount 3,
                           // writing row 2 first raises RowCount to 4.
                           if (j >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                            {
                                sprITR2CoOwnerProp_Sheet1.RowCount += 1;
                            }

                            // The property serial number in column 0 is the only link between a
                            // co-owner row and its property column.
                            sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text = Conversions.ToString(HP.HPSNo);
                            sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text = HPC.NameCoOwner;
                            sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text = HPC.PAN_CoOwner;
                            sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text = HPC.Aadhaar_CoOwner;
                            sprITR2CoOwnerProp_Sheet1.Cells[j, 4].Text = Conversions.ToString(Conversion.Val(HPC.PercentShareProperty) / 100);
                            j = j + 1;
                        }
                    }

                    // Only "Y", "N" and "D" are recognised; any other value leaves the let-out
                    // cell untouched.
                    if (Operators.CompareString(HP.ifLetOut, "Y", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Let out";
                    }
                    else if (Operators.CompareString(HP.ifLetOut, "N", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Self-Occupied";
                    }
                    else if (Operators.CompareString(HP.ifLetOut, "D", false) == 0)
                    {
                        sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Deemed let out";
                    }

                    if (HP.TenantDetails is not null)
                    {
                        foreach (var TD in HP.TenantDetails)
                        {
                            // Tenant rows follow the same spare-row rule as co-owner rows, using
                            // their own counter `q`.
                            if (q >= sprTenantDetails_Sheet1.RowCount - 1)
                            {
                                sprTenantDetails_Sheet1.RowCount += 1;
                            }

                            sprTenantDetails_Sheet1.Cells[q, 0].Text = Conversions.ToString(HP.HPSNo);
                            sprTenantDetails_Sheet1.Cells[q, 1].Text = TD.NameofTenant;
                            sprTenantDetails_Sheet1.Cells[q, 2].Text = TD.PANofTenant;
                            sprTenantDetails_Sheet1.Cells[q, 3].Text = TD.AadhaarofTenant;
                            sprTenantDetails_Sheet1.Cells[q, 4].Text = TD.PANTANofTenant;
                            q = q + 1;
                        }
                    }

                    // Row 9 receives a numeric `Value` while rows 10 to 19 receive text. Each
                    // amount goes through `Val`, so missing figures appear as 0.
                    sprHouseProperty_Sheet1.Cells[9, i + 1].Value = Conversion.Val(HP.Rentdetails.AnnualLetableValue);
                    sprHouseProperty_Sheet1.Cells[10, i + 1].Text = Conversions.ToString(Conversion.Val(HP.Rentdetails.RentNotRealized));
                    sprHouseProperty_Sheet1.Cells[11, i + 1].Text = Conversions.ToString(Conversion.Val(HP.Rentdetails.LocalTaxes));
                    sprHouseProperty_Sheet1.Cells[12, i + 1].Text = Conversions.ToString(Conversion.Val(HP.Rentdetails.TotalUnrealizedAndTax));
                    sprHouseProperty_Sheet1.Cells[13, i + 1].Text = Conversions.ToString(Conversion.Val(HP.Rentdetails.BalanceALV));
                    sprHouseProperty_Sheet1.Cells[14, i + 1].Text = Conversions.ToString(Conversion.Val(HP.Rentdetails.AnnualOfPropOwned));
                    sprHouseProperty_Sheet1.Cells[15, i + 1].Text = Conversions.ToString(Conversion.Val(HP.Rentdetails.ThirtyPercentOfBalance));
                    sprHouseProperty_Sheet1.Cells[16, i + 1].Text = Conversions.ToString(Conversion.Val(HP.Rentdetails.IntOnBorwCap));
                    sprHouseProperty_Sheet1.Cells[17, i + 1].Text = Conversions.ToString(Conversion.Val(HP.Rentdetails.TotalDeduct));
                    sprHouseProperty_Sheet1.Cells[18, i + 1].Text = Conversions.ToString(Conversion.Val(HP.Rentdetails.ArrearsUnrealizedRentRcvd));
                    sprHouseProperty_Sheet1.Cells[19, i + 1].Text = Conversions.ToString(Conversion.Val(HP.Rentdetails.IncomeOfHP));
                    i += 1;
                }

                // These totals are set only when the property schedule and its list are present;
                // otherwise both boxes keep their previous text.
                txtArrearRent25B.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleHP.PassThroghIncome));
                txtHPTotal.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleHP.TotalIncomeChargeableUnHP));
            }

            // This runs even when no property was imported, passing a new `ChangeEventArgs` for
            // row 0, column 1 of the house-property sheet.
            sprHouseProperty_Change(new object(), new ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
        }
    }
}
