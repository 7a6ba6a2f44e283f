/*
 * Loads a parsed ITR-7 return into this form. Scalar schedule values go into text boxes. Repeating
 * entries become DataRows stamped with TPITRMod1.intAssesseeNo, TPITRMod1.strAY and "ITR-7", or
 * are written row by row into Spread sheets that grow as they fill. When a schedule section is
 * null it is skipped and its controls keep whatever they held. The two grid imports end by calling
 * the grid's change handler, and the IE-III and IE-IV loops share the form field i as their row
 * counter, resetting it to 0 before each sheet.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using ITR7Json = BriteRex.API21.ITR7_24MainJson.ITR7Json;

namespace ElveTra
{
    public partial class frmITR7_24 : Form
    {
        /// <summary>
        /// Adds one row per deduction entry in ITR3 to the DataTable chosen by strTag: "LTCG_2dDed"
        /// selects dtLTCG_2dDed and "LTCG_10dDed" selects dtLTCG_10dDed. The tag is also stored as
        /// the row's Description.
        /// </summary>
        private void ImportCGDeduction(string strTag, ref object ITR3)
        {
            // Declared outside the try so the finally block can reach it.
            IEnumerator enumerator = default;
            DataRow dataRow = default;
            try
            {
                // ITR3 must be a non-null IEnumerable. Otherwise the cast or the GetEnumerator
                // call throws before any row is added.
                enumerator = ((IEnumerable)ITR3).GetEnumerator();
                while (enumerator.MoveNext())
                {
                    object current = RuntimeHelpers.GetObjectValue(enumerator.Current);
                    string text = strTag;
                    // CompareString with false is a binary, case-sensitive comparison, so the tag
                    // must match exactly.
                    if (Operators.CompareString(text, "LTCG_2dDed", false) != 0)
                    {
                        if (Operators.CompareString(text, "LTCG_10dDed", false) == 0)
                        {
                            dataRow = dtLTCG_10dDed.NewRow();
                        }
                    }
                    else
                    {
                        dataRow = dtLTCG_2dDed.NewRow();
                    }
                    dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dataRow["AY"] = TPITRMod1.strAY;
                    dataRow["Description"] = strTag;
                    // The entries are only known as object, so ExemptionSecCode and
                    // ExemptionAmount are read by name at run time. An entry without such a
                    // property raises an exception at run time, and rows added before it stay in
                    // the table.
                    dataRow["Col1"] = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(current, null, "ExemptionSecCode", new object[0], null, null, null));
                    dataRow["Col2"] = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(current, null, "ExemptionAmount", new object[0], null, null, null));
                    dataRow["ITRType"] = "ITR-7";
                    // The same tag test runs again so the row is added to the table it was created
                    // from.
                    string text2 = strTag;
                    if (Operators.CompareString(text2, "LTCG_2dDed", false) != 0)
                    {
                        if (Operators.CompareString(text2, "LTCG_10dDed", false) == 0)
                        {
                            dtLTCG_10dDed.Rows.Add(dataRow);
                        }
                    }
                    else
                    {
                        dtLTCG_2dDed.Rows.Add(dataRow);
                    }
                }
            }
            finally
            {
                // A non-generic IEnumerator need not implement IDisposable, so it is checked
                // before Dispose is called.
                if (enumerator is IDisposable)
                {
                    (enumerator as IDisposable).Dispose();
                }
            }
        }

        /// <summary>
        /// Copies Schedule AI amounts into the txtSchAI boxes and appends each other-income entry
        /// to dtAI_OthInc with Description "AI_OthInc". Nothing happens when ScheduleAI is null.
        /// </summary>
        private void ImportSchedule_AI_ER_EC(ref ITR7Json ITR7)
        {
            List<ITR7_24MainJson.ITR7Json.ScheduleAIJson.OthersIncJson.OthersIncDtlsJson>.Enumerator enumerator = default;
            if (!Information.IsNothing(ITR7.ScheduleAI))
            {
                // Conversions.ToString formats each value with the current culture before it is
                // shown.
                txtSchAIMainObject.Text = Conversions.ToString(ITR7.ScheduleAI.RecptMainObj);
                txtSchAIIncidental.Text = Conversions.ToString(ITR7.ScheduleAI.RecptsIncidentalObj);
                txtSchAIRent.Text = Conversions.ToString(ITR7.ScheduleAI.Rent);
                txtSchAICommission.Text = Conversions.ToString(ITR7.ScheduleAI.Commission);
                txtSchAIDivident.Text = Conversions.ToString(ITR7.ScheduleAI.DividendIncome);
                txtSchAIInterest.Text = Conversions.ToString(ITR7.ScheduleAI.InterestIncome);
                txtSchAIAgri.Text = Conversions.ToString(ITR7.ScheduleAI.AgricultureIncome);
                txtSchAINetConsdrnTrnsfrCapAsst.Text = Conversions.ToString(ITR7.ScheduleAI.NetConsdrnTrnsfrCapAsst);
                // The rows need both OthersInc and its OthersIncDtls list. If either is null, no
                // rows are added, but the pass-through and total boxes below are still filled.
                if (!(Information.IsNothing(ITR7.ScheduleAI.OthersInc) || Information.IsNothing(ITR7.ScheduleAI.OthersInc.OthersIncDtls)))
                {
                    try
                    {
                        enumerator = ITR7.ScheduleAI.OthersInc.OthersIncDtls.GetEnumerator();
                        while (enumerator.MoveNext())
                        {
                            ITR7_24MainJson.ITR7Json.ScheduleAIJson.OthersIncJson.OthersIncDtlsJson current = enumerator.Current;
                            // Col1 holds the nature of income and Col2 the amount.
                            DataRow dataRow = dtAI_OthInc.NewRow();
                            dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow["AY"] = TPITRMod1.strAY;
                            dataRow["Description"] = "AI_OthInc";
                            dataRow["Col1"] = current.OthNatOfInc;
                            dataRow["Col2"] = current.OthAmount;
                            dataRow["ITRType"] = "ITR-7";
                            dtAI_OthInc.Rows.Add(dataRow);
                        }
                    }
                    finally
                    {
                        // The List enumerator is a struct, so Dispose is called on it directly
                        // without a type test.
                        enumerator.Dispose();
                    }
                }
                txtPassThroughIncome.Text = Conversions.ToString(ITR7.ScheduleAI.PassThroughIncome);
                txtSchAIOthers.Text = Conversions.ToString(ITR7.ScheduleAI.TotalofOtherIncomes);
                txtSchAITotal.Text = Conversions.ToString(ITR7.ScheduleAI.TotalofAggregateIncomes);
            }
        }

        /// <summary>
        /// Fills Schedule IE-I and IE-II into text boxes, then fills the IE-III and IE-IV grids
        /// from their detail lists, one row per entry. It ends by running the IE-IV change handler.
        /// </summary>
        private void ImportScheduleIE_1_2_3_4(ref ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ScheduleIE_I))
            {
                txtTotRcptVoluntaryContr.Text = Conversions.ToString(ITR7.ScheduleIE_I.TotRcptVoluntaryContr);
                txtAppIncTwrdsObjInstn.Text = Conversions.ToString(ITR7.ScheduleIE_I.AppIncTwrdsObjInstn);
                txtAccmltnOfInc.Text = Conversions.ToString(ITR7.ScheduleIE_I.AccmltnOfInc);
            }

            if (!Information.IsNothing(ITR7.ScheduleIE_II))
            {
                txtIE2TotRcptVoluntaryContr.Text = Conversions.ToString(ITR7.ScheduleIE_II.TotRcptVoluntaryContr);
                txtIE2AppIncTwrdsObjInstn.Text = Conversions.ToString(ITR7.ScheduleIE_II.AppIncTwrdsObjInstn);
                txtIE2AccmltnOfInc.Text = Conversions.ToString(ITR7.ScheduleIE_II.AccmltnOfInc);
                // Only an exact "Y" shows "Yes". Any other value, including null (which VB string
                // comparison treats as empty), shows "No".
                cboIE2AnyIncomeTaxable.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleIE_II.AnyIncomeTaxable, "Y", false) == 0, "Yes", "No"));
            }

            List<ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson>.Enumerator enumerator = default;
            ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson current;
            SheetView sprSchduleIE3_Sheet;
            // IE-III rows are written only when both the section and its detail list are present.
            if (!(Information.IsNothing(ITR7.ScheduleIE_III) || Information.IsNothing(ITR7.ScheduleIE_III.ScheduleIEIIIDtls)))
            {
                // i is a form field, not a local. It is reset here so writing starts at the top
                // row.
                i = 0;
                try
                {
                    enumerator = ITR7.ScheduleIE_III.ScheduleIEIIIDtls.GetEnumerator();
                    while (enumerator.MoveNext())
                    {
                        current = enumerator.Current;
                        // Growth here compares the list's Count, not i, with RowCount - 1. For
                        // example, with 3 entries and RowCount 3, the first pass grows the sheet
                        // to 4 rows and the second to 5. After that, 3 < 4 and the sheet stops
                        // growing.
                        if (ITR7.ScheduleIE_III.ScheduleIEIIIDtls.Count >= checked(sprSchduleIE3_Sheet1.RowCount - 1))
                        {
                            SheetView arg = sprSchduleIE3_Sheet1;
                            sprSchduleIE3_Sheet = arg;
                            arg.RowCount = checked(sprSchduleIE3_Sheet.RowCount + 1);
                        }

                        // Columns 0 and 8 to 11 take Value, keeping numbers numeric. Columns 1 to
                        // 7 take Text for the address parts.
                        sprSchduleIE3_Sheet1.Cells[i, 0].Value = current.ObjectiveOfInstitution;
                        sprSchduleIE3_Sheet1.Cells[i, 1].Text = current.FlatDoorBlockNumber;
                        sprSchduleIE3_Sheet1.Cells[i, 2].Text = current.PremisesBuildingName;
                        sprSchduleIE3_Sheet1.Cells[i, 3].Text = current.RoadStreetPostOffice;
                        sprSchduleIE3_Sheet1.Cells[i, 4].Text = current.AreaLocality;
                        sprSchduleIE3_Sheet1.Cells[i, 5].Text = current.TownCityDistrict;
                        // The state code is passed through TPITRMod1.DecodeState before it is
                        // written.
                        sprSchduleIE3_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(current.StateCode);
                        sprSchduleIE3_Sheet1.Cells[i, 7].Text = Conversions.ToString(current.PinCode);
                        sprSchduleIE3_Sheet1.Cells[i, 8].Value = current.TotRcptVoluntaryContr;
                        sprSchduleIE3_Sheet1.Cells[i, 9].Value = current.GovtGrants;
                        sprSchduleIE3_Sheet1.Cells[i, 10].Value = current.AmountAppliedObj;
                        sprSchduleIE3_Sheet1.Cells[i, 11].Value = current.BalanceAccumulated;
                        // Increments the field i through a ref local. Being checked, it throws
                        // OverflowException rather than wrapping.
                        ref int refi = ref i;
                        int num = refi;
                        refi = checked(num + 1);
                    }
                }
                finally
                {
                    ((IDisposable)enumerator).Dispose();
                }
            }

            List<ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson>.Enumerator enumerator2 = default;
            if (!Information.IsNothing(ITR7.ScheduleIE_IV))
            {
                if (!Information.IsNothing(ITR7.ScheduleIE_IV.ScheduleIEIVDtls))
                {
                    i = 0;
                    try
                    {
                        enumerator2 = ITR7.ScheduleIE_IV.ScheduleIEIVDtls.GetEnumerator();
                        while (enumerator2.MoveNext())
                        {
                            ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson current2 = enumerator2.Current;
                            // The sheet grows by one row when i reaches RowCount - 1, so a spare
                            // last row is always kept. For example, with RowCount 4 and i 3,
                            // RowCount becomes 5 and row 3 is written.
                            if (i >= checked(sprSchduleIE4_Sheet1.RowCount - 1))
                            {
                                SheetView arg2 = sprSchduleIE4_Sheet1;
                                // The local named for the IE-III sheet here holds the IE-IV sheet,
                                // so the row is added to IE-IV.
                                sprSchduleIE3_Sheet = arg2;
                                arg2.RowCount = checked(sprSchduleIE3_Sheet.RowCount + 1);
                            }

                            sprSchduleIE4_Sheet1.Cells[i, 0].Value = current2.ObjectiveOfInstitution;
                            sprSchduleIE4_Sheet1.Cells[i, 1].Text = current2.FlatDoorBlockNumber;
                            sprSchduleIE4_Sheet1.Cells[i, 2].Text = current2.PremisesBuildingName;
                            sprSchduleIE4_Sheet1.Cells[i, 3].Text = current2.RoadStreetPostOffice;
                            sprSchduleIE4_Sheet1.Cells[i, 4].Text = current2.AreaLocality;
                            sprSchduleIE4_Sheet1.Cells[i, 5].Text = current2.TownCityDistrict;
                            sprSchduleIE4_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(current2.StateCode);
                            sprSchduleIE4_Sheet1.Cells[i, 7].Text = Conversions.ToString(current2.PinCode);
                            sprSchduleIE4_Sheet1.Cells[i, 8].Value = current2.GrossAnnualReceipts;
                            sprSchduleIE4_Sheet1.Cells[i, 9].Value = current2.AmountAppliedObj;
                            sprSchduleIE4_Sheet1.Cells[i, 10].Value = current2.BalanceAccumulated;
                            ref int refi2 = ref i;
                            int num = refi2;
                            refi2 = checked(num + 1);
                        }
                    }
                    finally
                    {
                        if (enumerator2 is IDisposable)
                        {
                            ((IDisposable)enumerator2).Dispose();
                        }
                    }
                }

                // The gross receipts total is written even when the detail list is null.
                txtIE4GrossAnnualReceipt.Text = Conversions.ToString(ITR7.ScheduleIE_IV.SumGrossAnnualReceipts);
            }

            // Called with null sender and args after every import, even when nothing was loaded,
            // so the handler must accept nulls.
            sprSchduleIE4_Change(null, null);
        }

        /// <summary>
        /// Fills the house-property sheet, one column per property, with rows 0 to 19 as fields. It
        /// also fills the co-owner and tenant sheets, one row per person. Afterwards it sets the HP
        /// totals and runs the sheet's change handler.
        /// </summary>
        private void ImportScheduleHP(ref ITR7Json ITR7)
        {
            short propIndex;
            short coOwnerRow;
            short tenantRow;
            List<ITR7Json.ScheduleHPJson.PropertyDetailsJson>.Enumerator enumerator = default;
            ITR7Json.ScheduleHPJson.PropertyDetailsJson current;
            List<ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson>.Enumerator enumerator2 = default;
            ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson current2;
            SheetView sprITR2CoOwnerProp_Sheet;
            List<ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson>.Enumerator enumerator3 = default;
            if (!Information.IsNothing(ITR7.ScheduleHP))
            {
                // coOwnerRow and tenantRow are not reset per property, so the co-owners and
                // tenants of all properties stack in one sheet each.
                propIndex = 0;
                coOwnerRow = 0;
                tenantRow = 0;
                if (!Information.IsNothing(ITR7.ScheduleHP.PropertyDetails))
                {
                    try
                    {
                        enumerator = ITR7.ScheduleHP.PropertyDetails.GetEnumerator();
                        while (enumerator.MoveNext())
                        {
                            current = enumerator.Current;
                            // HPSNo picks the column: HPSNo 1 gives propIndex 0, which writes to
                            // column 1. Column 0 is never written here. An HPSNo of 0 or less
                            // gives column 0 or a negative column.
                            propIndex = checked((short)(current.HPSNo - 1));
                            sprHouseProperty_Sheet1.Cells[0, propIndex + 1].Text = current.AddressDetailWithZipCode.AddrDetail;
                            sprHouseProperty_Sheet1.Cells[1, propIndex + 1].Text = current.AddressDetailWithZipCode.CityOrTownOrDistrict;
                            sprHouseProperty_Sheet1.Cells[2, propIndex + 1].Text = TPITRMod1.DecodeState(current.AddressDetailWithZipCode.StateCode);
                            // When PinCode is absent, the pin cell keeps its previous text.
                            if (!Information.IsNothing(current.AddressDetailWithZipCode.PinCode))
                            {
                                sprHouseProperty_Sheet1.Cells[3, propIndex + 1].Text = Conversions.ToString(current.AddressDetailWithZipCode.PinCode);
                            }

                            // Only the exact text "YES" checks the co-owned box. "Yes" or null
                            // clears it.
                            if (Operators.CompareString(current.PropCoOwnedFlg, "YES", false) == 0)
                            {
                                sprHouseProperty_Sheet1.Cells[4, propIndex + 1].Value = true;
                            }
                            else
                            {
                                sprHouseProperty_Sheet1.Cells[4, propIndex + 1].Value = false;
                            }

                            sprHouseProperty_Sheet1.Cells[19, propIndex + 1].Value = current.PropertyOwner;
                            // Converts a percentage to a fraction: "50" becomes 0.5.
                            // Conversion.Val returns 0 for text that does not begin with a number.
                            sprHouseProperty_Sheet1.Cells[5, propIndex + 1].Value = Conversion.Val(current.AssessePercentShareProp) / 100.0;
                            if (!Information.IsNothing(current.CoOwners))
                            {
                                try
                                {
                                    enumerator2 = current.CoOwners.GetEnumerator();
                                    while (enumerator2.MoveNext())
                                    {
                                        current2 = enumerator2.Current;
                                        // The co-owner sheet grows when the counter reaches its
                                        // last row, keeping one spare row, the same rule as the
                                        // tenant sheet below.
                                        if (coOwnerRow >= checked(sprITR2CoOwnerProp_Sheet1.RowCount - 1))
                                        {
                                            SheetView arg = sprITR2CoOwnerProp_Sheet1;
                                            sprITR2CoOwnerProp_Sheet = arg;
                                            arg.RowCount = checked(sprITR2CoOwnerProp_Sheet.RowCount + 1);
                                        }

                                        // Column 0 holds propIndex + 1, which equals the
                                        // property's HPSNo, so each co-owner row can be matched to
                                        // its property column.
                                        sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 0].Text = Conversions.ToString(checked(propIndex + 1));
                                        sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 1].Text = current2.NameCoOwner;
                                        sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 2].Text = current2.PAN_CoOwner;
                                        sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 3].Text = current2.Aadhaar_CoOwner;
                                        coOwnerRow = checked((short)(coOwnerRow + 1));
                                    }
                                }
                                finally
                                {
                                    enumerator2.Dispose();
                                }
                            }

                            // "Y", "N" and "D" are mapped to display text. Any other value,
                            // including null, leaves row 6 unchanged.
                            if (Operators.CompareString(current.ifLetOut, "Y", false) == 0)
                            {
                                sprHouseProperty_Sheet1.Cells[6, propIndex + 1].Text = "Let Out";
                            }
                            else if (Operators.CompareString(current.ifLetOut, "N", false) == 0)
                            {
                                sprHouseProperty_Sheet1.Cells[6, propIndex + 1].Text = "Self-Occupied";
                            }
                            else if (Operators.CompareString(current.ifLetOut, "D", false) == 0)
                            {
                                sprHouseProperty_Sheet1.Cells[6, propIndex + 1].Text = "Deemed let out";
                            }

                            if (!Information.IsNothing(current.TenantDetails))
                            {
                                try
                                {
                                    enumerator3 = current.TenantDetails.GetEnumerator();
                                    while (enumerator3.MoveNext())
                                    {
                                        ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson current3 = enumerator3.Current;
                                        if (tenantRow >= checked(sprTenantDetails_Sheet1.RowCount - 1))
                                        {
                                            SheetView arg2 = sprTenantDetails_Sheet1;
                                            sprITR2CoOwnerProp_Sheet = arg2;
                                            // The co-owner sheet local is reused to hold the
                                            // tenant sheet, so the tenant sheet is the one that
                                            // grows.
                                            arg2.RowCount = checked(sprITR2CoOwnerProp_Sheet.RowCount + 1);
                                        }

                                        // Tenant rows carry the same property number in column 0
                                        // as the co-owner rows.
                                        sprTenantDetails_Sheet1.Cells[tenantRow, 0].Text = Conversions.ToString(checked(propIndex + 1));
                                        sprTenantDetails_Sheet1.Cells[tenantRow, 1].Text = current3.NameofTenant;
                                        sprTenantDetails_Sheet1.Cells[tenantRow, 2].Text = current3.PANofTenant;
                                        tenantRow = checked((short)(tenantRow + 1));
                                    }
                                }
                                finally
                                {
                                    enumerator3.Dispose();
                                }
                            }

                            // Rows 9 to 18 are filled only when Rentdetails exists. Row 9 takes a
                            // Value and the rest take formatted text.
                            if (!Information.IsNothing(current.Rentdetails))
                            {
                                sprHouseProperty_Sheet1.Cells[9, propIndex + 1].Value = current.Rentdetails.AnnualLetableValue;
                                sprHouseProperty_Sheet1.Cells[10, propIndex + 1].Text = Conversions.ToString(current.Rentdetails.RentNotRealized);
                                sprHouseProperty_Sheet1.Cells[11, propIndex + 1].Text = Conversions.ToString(current.Rentdetails.LocalTaxes);
                                sprHouseProperty_Sheet1.Cells[12, propIndex + 1].Text = Conversions.ToString(current.Rentdetails.TotalUnrealizedAndTax);
                                sprHouseProperty_Sheet1.Cells[13, propIndex + 1].Text = Conversions.ToString(current.Rentdetails.BalanceALV);
                                sprHouseProperty_Sheet1.Cells[14, propIndex + 1].Text = Conversions.ToString(current.Rentdetails.ThirtyPercentOfBalance);
                                sprHouseProperty_Sheet1.Cells[15, propIndex + 1].Text = Conversions.ToString(current.Rentdetails.IntOnBorwCap);
                                sprHouseProperty_Sheet1.Cells[16, propIndex + 1].Text = Conversions.ToString(current.Rentdetails.TotalDeduct);
                                sprHouseProperty_Sheet1.Cells[17, propIndex + 1].Text = Conversions.ToString(current.Rentdetails.ArrearsUnrealizedRentRcvd);
                                sprHouseProperty_Sheet1.Cells[18, propIndex + 1].Text = Conversions.ToString(current.Rentdetails.IncomeOfHP);
                            }

                            propIndex = checked((short)(propIndex + 1));
                        }
                    }
                    finally
                    {
                        enumerator.Dispose();
                    }
                }

                // Both boxes are filled from the schedule even when PropertyDetails is null.
                txtArrearRent25B.Text = Conversions.ToString(ITR7.ScheduleHP.PassThroghIncome);
                txtHousePropIncome.Text = Conversions.ToString(ITR7.ScheduleHP.TotalIncomeChargeableUnHP);
            }

            // Invokes the change handler as if cell (0, 1) of sprHouseProperty had been edited,
            // with a fresh object as the sender. It runs even when ScheduleHP is null.
            sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprHouseProperty), 0, 1));
        }
    }
}
