/*
 * Copies the verification declaration and the house-property schedule of an ITR5 JSON object into
 * this form's controls and spreadsheet grids. Declaration fields fill text boxes, a masked date
 * box and a capacity combo. Each property fills one column of the house-property sheet, one column
 * to the right of the one before. Its co-owners and tenants are appended as rows to separate
 * sheets, each row tagged with the property's serial number. The field i is shared with the rest
 * of the class and ends holding the number of properties read, and the sheet's change handler runs
 * once at the end.
 */
using global::Microsoft.VisualBasic;
using global::Microsoft.VisualBasic.CompilerServices;
using global::FarPoint.Win;
using global::FarPoint.Win.Spread;
using global::System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR5U_24MainJson.ITRJson;



namespace ElveTra;

public partial class frmITR5U_24 : Form
{
    /// <summary>
    /// Property cursor for the house-property import: property number i is written to sheet column
    /// i + 1, and after the import the field holds the property count.
    /// </summary>
    private int i;

    /// <summary>
    /// The ITR5 object is only read here, never reassigned, even though it is passed by ref.
    /// </summary>
    private void ImportVerification_HP(ref ITR5Json ITR5)
    {
        txtFullName.Text = ITR5.Verification.Declaration.AssesseeVerName;
        txtFatherName.Text = ITR5.Verification.Declaration.FatherName;
        txtVerificationPAN.Text = ITR5.Verification.Declaration.AssesseeVerPAN;
        txtFormPlace.Text = ITR5.Verification.Declaration.Place;
        // The date is converted only when present; Conversions.ToDate throws on text it cannot
        // parse, and the value is shown as day/month/year.
        if (!(ITR5.Verification.Declaration.Date is null))
            mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR5.Verification.Declaration.Date), "dd/MM/yyyy");
        // The twelve capacity codes map to combo positions 0 to 11 in order; a null or unknown
        // code matches no case and leaves the current selection unchanged.
        switch (ITR5.Verification.Declaration.Capacity)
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

        // These row counters run across all properties, not per property: if property 1 has two
        // co-owners in rows 0 and 1, property 2's first co-owner goes to row 2.
        int coOwnerRow = 0;
        int tenantRow = 0;
        i = 0;
        // With no schedule or no property list, no cells or totals are written, but the change
        // handler below still runs.
        if (!(ITR5.ScheduleHP is null) && !(ITR5.ScheduleHP.PropertyDetails is null))
        {
            foreach (var property in ITR5.ScheduleHP.PropertyDetails)
            {
                // Before a property would be written past the sheet's last column, HPAdvanceNext
                // is called; with ColumnCount 3, properties 0 and 1 use columns 1 and 2, and
                // property 2 triggers the call.
                if (i >= sprHouseProperty_Sheet1.ColumnCount - 1)
                {
                    HPAdvanceNext();
                }

                // AddressDetailWithZipCode must not be null here, or this line throws
                // NullReferenceException.
                sprHouseProperty_Sheet1.Cells[0, i + 1].Text = property.AddressDetailWithZipCode.AddrDetail;
                sprHouseProperty_Sheet1.Cells[1, i + 1].Text = property.AddressDetailWithZipCode.CityOrTownOrDistrict;
                sprHouseProperty_Sheet1.Cells[2, i + 1].Text = TPITRMod1.DecodeState(property.AddressDetailWithZipCode.StateCode);
                sprHouseProperty_Sheet1.Cells[3, i + 1].Text = Conversions.ToString(property.AddressDetailWithZipCode.PinCode);
                sprHouseProperty_Sheet1.Cells[20, i + 1].Value = property.PropertyOwner;
                // Only an exact, case-sensitive "YES" ticks the co-owned cell; any other text, or
                // null (compared as empty), clears it.
                if (Operators.CompareString(property.PropCoOwnedFlg, "YES", false) == 0)
                {
                    sprHouseProperty_Sheet1.Cells[4, i + 1].Value = true;
                }
                else
                {
                    sprHouseProperty_Sheet1.Cells[4, i + 1].Value = false;
                }

                // The share is stored as a fraction: "50" becomes 0.5, and non-numeric text gives
                // 0.
                sprHouseProperty_Sheet1.Cells[5, i + 1].Value = Conversion.Val(property.AssessePercentShareProp) / 100.0;
                if (!(property.CoOwners is null))
                {
                    foreach (var coOwner in property.CoOwners)
                    {
                        // The sheet keeps one spare row: with RowCount 5, writing row 4 first
                        // grows it to 6.
                        if (coOwnerRow >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                        {
                            var coOwnerSheet = sprITR2CoOwnerProp_Sheet1;
                            coOwnerSheet.RowCount = coOwnerSheet.RowCount + 1;
                        }

                        // The property serial number ties each co-owner row back to its property
                        // column.
                        sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 0].Text = Conversions.ToString(property.HPSNo);
                        sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 1].Text = coOwner.NameCoOwner;
                        sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 2].Text = coOwner.PAN_CoOwner;
                        sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 3].Text = coOwner.Aadhaar_CoOwner;
                        // The share is stored as text of the fraction, so "25" is written as
                        // "0.25".
                        sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 4].Text = Conversions.ToString(Conversion.Val(coOwner.PercentShareProperty) / 100.0);
                        coOwnerRow += 1;
                    }
                }

                // Y, N and D map to the three occupancy labels; any other value leaves the cell as
                // it was.
                if (Operators.CompareString(property.ifLetOut, "Y", false) == 0)
                {
                    sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Let out";
                }
                else if (Operators.CompareString(property.ifLetOut, "N", false) == 0)
                {
                    sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Self-Occupied";
                }
                else if (Operators.CompareString(property.ifLetOut, "D", false) == 0)
                {
                    sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Deemed let out";
                }

                if (!(property.TenantDetails is null))
                {
                    foreach (var tenant in property.TenantDetails)
                    {
                        // Same growth rule as the co-owner sheet: one empty row always stays after
                        // the last tenant.
                        if (tenantRow >= sprTenantDetails_Sheet1.RowCount - 1)
                        {
                            var tenantSheet = sprTenantDetails_Sheet1;
                            tenantSheet.RowCount = tenantSheet.RowCount + 1;
                        }

                        sprTenantDetails_Sheet1.Cells[tenantRow, 0].Text = Conversions.ToString(property.HPSNo);
                        sprTenantDetails_Sheet1.Cells[tenantRow, 1].Text = tenant.NameofTenant;
                        sprTenantDetails_Sheet1.Cells[tenantRow, 2].Text = tenant.PANofTenant;
                        sprTenantDetails_Sheet1.Cells[tenantRow, 3].Text = tenant.AadhaarofTenant;
                        sprTenantDetails_Sheet1.Cells[tenantRow, 4].Text = tenant.PANTANofTenant;
                        tenantRow += 1;
                    }
                }

                // Rentdetails must not be null. This value is stored as a number, while the
                // figures below are stored as text of their Val result.
                sprHouseProperty_Sheet1.Cells[9, i + 1].Value = Conversion.Val(property.Rentdetails.AnnualLetableValue);
                sprHouseProperty_Sheet1.Cells[10, i + 1].Text = Conversions.ToString(Conversion.Val(property.Rentdetails.RentNotRealized));
                sprHouseProperty_Sheet1.Cells[11, i + 1].Text = Conversions.ToString(Conversion.Val(property.Rentdetails.LocalTaxes));
                sprHouseProperty_Sheet1.Cells[12, i + 1].Text = Conversions.ToString(Conversion.Val(property.Rentdetails.TotalUnrealizedAndTax));
                sprHouseProperty_Sheet1.Cells[13, i + 1].Text = Conversions.ToString(Conversion.Val(property.Rentdetails.BalanceALV));
                sprHouseProperty_Sheet1.Cells[14, i + 1].Text = Conversions.ToString(Conversion.Val(property.Rentdetails.AnnualOfPropOwned));
                sprHouseProperty_Sheet1.Cells[15, i + 1].Text = Conversions.ToString(Conversion.Val(property.Rentdetails.ThirtyPercentOfBalance));
                sprHouseProperty_Sheet1.Cells[16, i + 1].Text = Conversions.ToString(Conversion.Val(property.Rentdetails.IntOnBorwCap));
                sprHouseProperty_Sheet1.Cells[17, i + 1].Text = Conversions.ToString(Conversion.Val(property.Rentdetails.TotalDeduct));
                sprHouseProperty_Sheet1.Cells[18, i + 1].Text = Conversions.ToString(Conversion.Val(property.Rentdetails.ArrearsUnrealizedRentRcvd));
                sprHouseProperty_Sheet1.Cells[19, i + 1].Text = Conversions.ToString(Conversion.Val(property.Rentdetails.IncomeOfHP));
                // The cursor advances only after every cell for the property is filled, so the
                // next property goes one column to the right.
                i += 1;
            }

            // The schedule's pass-through income is shown in the arrear-rent box.
            txtArrearRent25B.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleHP.PassThroghIncome));
            txtHPTotal.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleHP.TotalIncomeChargeableUnHP));
        }

        // The handler is called directly with a dummy sender and a change at row 0, column 1, so
        // its work runs once after import, including when no property was loaded.
        sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprHouseProperty), 0, 1));
    }
}
