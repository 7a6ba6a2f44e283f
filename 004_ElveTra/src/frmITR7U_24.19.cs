/*
 * Loads an ITR-7 return, already parsed from JSON, into this form's controls and tables. Each
 * import method handles one schedule and skips it when that schedule object is null. Single totals
 * go to text boxes. Repeating details go either to grid sheets or to DataTables, where each row is
 * stamped with the assessee number, the assessment year and "ITR-7". The grid loops use the class
 * field i or local counters as a row cursor and add sheet rows as the sheet fills. After filling
 * the IE-IV and house property sheets, the code calls those sheets' change handlers directly, so
 * anything they derive from the cells runs once the import is done.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
public partial class frmITR7U_24 { int i = 0;
/// <summary>
/// Appends one DataRow per element of ITR3 to the table that strTag selects. strTag is also stored
/// as the row's Description, so rows from both deduction lists can be told apart later.
/// </summary>
private void ImportCGDeduction(string strTag, ref object ITR3)
{
// Declared outside the loop and given a fresh NewRow on every pass, so each element gets its own
// row.
DataRow withBlock = null;
// ITR3 arrives typed as object, so it is cast to the non-generic IEnumerable and each item stays
// untyped.
foreach (var item in (System.Collections.IEnumerable)ITR3)
                        {
// strTag picks the table for NewRow. The switch further down must pick the same table, because a
// DataRow can only be added to the table whose schema created it.
switch (strTag) { case "LTCG_2dDed": withBlock = dtLTCG_2dDed.NewRow(); break; case "LTCG_10dDed": withBlock = dtLTCG_10dDed.NewRow(); break; }
{
                            withBlock["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock["AY"] = TPITRMod1.strAY;
                            withBlock["Description"] = strTag;
                            // Late binding looks up ExemptionSecCode and ExemptionAmount by name
                            // at runtime, so any item type that exposes those properties works; a
                            // missing property throws at this point.
                            withBlock["Col1"] = NewLateBinding.LateGet(item, null, "ExemptionSecCode", new object[] {}, null, null, null);
                            withBlock["Col2"] = NewLateBinding.LateGet(item, null, "ExemptionAmount", new object[] {}, null, null, null);
                            withBlock["ITRType"] = "ITR-7";
 switch (strTag) { case "LTCG_2dDed": dtLTCG_2dDed.Rows.Add(withBlock); break; case "LTCG_10dDed": dtLTCG_10dDed.Rows.Add(withBlock); break; }
}
}
}
/// <summary>
/// Copies Schedule AI amounts into text boxes and appends its other-income detail lines to
/// dtAI_OthInc. If ScheduleAI is null, nothing changes.
/// </summary>
private void ImportSchedule_AI_ER_EC(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
{
 if (!ReferenceEquals(ITR7.ScheduleAI, null))
                {
                    txtSchAIMainObject.Text = Conversions.ToString(ITR7.ScheduleAI.RecptMainObj);
                    txtSchAIIncidental.Text = Conversions.ToString(ITR7.ScheduleAI.RecptsIncidentalObj);
                    txtSchAIRent.Text = Conversions.ToString(ITR7.ScheduleAI.Rent);
                    txtSchAICommission.Text = Conversions.ToString(ITR7.ScheduleAI.Commission);


                    txtSchAIDivident.Text = Conversions.ToString(ITR7.ScheduleAI.DividendIncome);
                    txtSchAIInterest.Text = Conversions.ToString(ITR7.ScheduleAI.InterestIncome);


                    txtSchAIAgri.Text = Conversions.ToString(ITR7.ScheduleAI.AgricultureIncome);

                    txtSchAINetConsdrnTrnsfrCapAsst.Text = Conversions.ToString(ITR7.ScheduleAI.NetConsdrnTrnsfrCapAsst);


                    // Both the OthersInc wrapper and its detail list must be non-null before the
                    // loop, since either can be absent in the JSON.
                    if (!ReferenceEquals(ITR7.ScheduleAI.OthersInc, null) && !ReferenceEquals(ITR7.ScheduleAI.OthersInc.OthersIncDtls, null))
                    {
                        foreach (var item in ITR7.ScheduleAI.OthersInc.OthersIncDtls)
                        {
                            // Each detail line becomes a row tagged "AI_OthInc". The nature of
                            // income goes in Col1 and the amount in Col2, the same column layout
                            // the deduction rows use.
                            DataRow withBlock = dtAI_OthInc.NewRow();
                            withBlock["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock["AY"] = TPITRMod1.strAY;
                            withBlock["Description"] = "AI_OthInc";
                            withBlock["Col1"] = item.OthNatOfInc;
                            withBlock["Col2"] = item.OthAmount;
                            withBlock["ITRType"] = "ITR-7";
                            dtAI_OthInc.Rows.Add(withBlock);
                        }
                    }

                    txtPassThroughIncome.Text = Conversions.ToString(ITR7.ScheduleAI.PassThroughIncome);

                    txtSchAIOthers.Text = Conversions.ToString(ITR7.ScheduleAI.TotalofOtherIncomes);
                    txtSchAITotal.Text = Conversions.ToString(ITR7.ScheduleAI.TotalofAggregateIncomes);
                }
}
/// <summary>
/// Fills Schedules IE-I and IE-II into text boxes and IE-III and IE-IV into grid sheets, then fires
/// the IE-IV sheet's change handler.
/// </summary>
private void ImportScheduleIE_1_2_3_4(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
{
 if (!ReferenceEquals(ITR7.ScheduleIE_I, null))
                {
                    txtTotRcptVoluntaryContr.Text = Conversions.ToString(ITR7.ScheduleIE_I.TotRcptVoluntaryContr);
                    txtAppIncTwrdsObjInstn.Text = Conversions.ToString(ITR7.ScheduleIE_I.AppIncTwrdsObjInstn);
                    txtAccmltnOfInc.Text = Conversions.ToString(ITR7.ScheduleIE_I.AccmltnOfInc);
                }


                if (!ReferenceEquals(ITR7.ScheduleIE_II, null))
                {
                    txtIE2TotRcptVoluntaryContr.Text = Conversions.ToString(ITR7.ScheduleIE_II.TotRcptVoluntaryContr);
                    txtIE2AppIncTwrdsObjInstn.Text = Conversions.ToString(ITR7.ScheduleIE_II.AppIncTwrdsObjInstn);
                    txtIE2AccmltnOfInc.Text = Conversions.ToString(ITR7.ScheduleIE_II.AccmltnOfInc);
                    // A null flag is coalesced to "" and becomes "No"; only an exact "Y" gives
                    // "Yes". IIf returns object, which is why its result is converted to a string.
                    cboIE2AnyIncomeTaxable.Text = Conversions.ToString(Interaction.IIf((ITR7.ScheduleIE_II.AnyIncomeTaxable ?? "") == "Y", "Yes", "No"));
                }

                if (!ReferenceEquals(ITR7.ScheduleIE_III, null) && !ReferenceEquals(ITR7.ScheduleIE_III.ScheduleIEIIIDtls, null))
                {
                    // The shared field i is reset so the IE-III rows start at sheet row 0.
                    i = 0;
                    foreach (var item in ITR7.ScheduleIE_III.ScheduleIEIIIDtls)
                    {
                        // This test compares the list's total count, not i, with the sheet size,
                        // so every pass adds a row while the count is at least RowCount - 1. For
                        // example, with 3 items and RowCount 2, the sheet grows to 3, then 4, then
                        // 5.
                        if (ITR7.ScheduleIE_III.ScheduleIEIIIDtls.Count >= sprSchduleIE3_Sheet1.RowCount - 1)
                        {
                            { var withBlock = sprSchduleIE3_Sheet1; withBlock.RowCount = withBlock.RowCount + 1; }
                        }

                        // The objective and the amounts are set through Value, which keeps their
                        // cell types. The address parts and pin code are set through Text.
                        sprSchduleIE3_Sheet1.Cells[i, 0].Value = item.ObjectiveOfInstitution;
                        sprSchduleIE3_Sheet1.Cells[i, 1].Text = item.FlatDoorBlockNumber;
                        sprSchduleIE3_Sheet1.Cells[i, 2].Text = item.PremisesBuildingName;
                        sprSchduleIE3_Sheet1.Cells[i, 3].Text = item.RoadStreetPostOffice;
                        sprSchduleIE3_Sheet1.Cells[i, 4].Text = item.AreaLocality;
                        sprSchduleIE3_Sheet1.Cells[i, 5].Text = item.TownCityDistrict;
                        // The state code is passed through TPITRMod1.DecodeState before it is
                        // shown.
                        sprSchduleIE3_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(item.StateCode);
                        sprSchduleIE3_Sheet1.Cells[i, 7].Text = Conversions.ToString(item.PinCode);
                        sprSchduleIE3_Sheet1.Cells[i, 8].Value = item.TotRcptVoluntaryContr;
                        sprSchduleIE3_Sheet1.Cells[i, 9].Value = item.GovtGrants;
                        sprSchduleIE3_Sheet1.Cells[i, 10].Value = item.AmountAppliedObj;
                        sprSchduleIE3_Sheet1.Cells[i, 11].Value = item.BalanceAccumulated;
                        i += 1;
                    }
                }

                if (!ReferenceEquals(ITR7.ScheduleIE_IV, null))
                {
                    if (!ReferenceEquals(ITR7.ScheduleIE_IV.ScheduleIEIVDtls, null))
                    {
                        // i is reset again because the IE-III loop left it at that list's count.
                        i = 0;
                        foreach (var item in ITR7.ScheduleIE_IV.ScheduleIEIVDtls)
                        {
                            // The sheet grows once the cursor reaches its last row, so a spare
                            // empty row stays at the bottom. For example, with RowCount 2, writing
                            // i = 1 first raises RowCount to 3.
                            if (i >= sprSchduleIE4_Sheet1.RowCount - 1)
                            {
                                { var withBlock = sprSchduleIE4_Sheet1; withBlock.RowCount = withBlock.RowCount + 1; }
                            }

                            sprSchduleIE4_Sheet1.Cells[i, 0].Value = item.ObjectiveOfInstitution;
                            sprSchduleIE4_Sheet1.Cells[i, 1].Text = item.FlatDoorBlockNumber;
                            sprSchduleIE4_Sheet1.Cells[i, 2].Text = item.PremisesBuildingName;
                            sprSchduleIE4_Sheet1.Cells[i, 3].Text = item.RoadStreetPostOffice;
                            sprSchduleIE4_Sheet1.Cells[i, 4].Text = item.AreaLocality;
                            sprSchduleIE4_Sheet1.Cells[i, 5].Text = item.TownCityDistrict;
                            sprSchduleIE4_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(item.StateCode);
                            sprSchduleIE4_Sheet1.Cells[i, 7].Text = Conversions.ToString(item.PinCode);
                            sprSchduleIE4_Sheet1.Cells[i, 8].Value = item.GrossAnnualReceipts;
                            sprSchduleIE4_Sheet1.Cells[i, 9].Value = item.AmountAppliedObj;
                            sprSchduleIE4_Sheet1.Cells[i, 10].Value = item.BalanceAccumulated;
                            i += 1;
                        }
                    }

                    // This is the schedule's own sum from the JSON, not a total computed from the
                    // rows above.
                    txtIE4GrossAnnualReceipt.Text = Conversions.ToString(ITR7.ScheduleIE_IV.SumGrossAnnualReceipts);
                }

                // Runs even when ScheduleIE_IV is null, with null sender and args, so the handler
                // must accept nulls.
                sprSchduleIE4_Change(null, null);
}
/// <summary>
/// Puts each property in its own column of the house property sheet. Co-owners and tenants are
/// listed on separate sheets, each row keyed by the property number.
/// </summary>
private void ImportScheduleHP(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
{
 // Kept as short, so every arithmetic step below is cast back to short.
 short I = 0, tenant_count = 0, co_owner_Count = 0;

            if (!ReferenceEquals(ITR7.ScheduleHP, null))
            {
                I = 0;
                tenant_count = 0;
                co_owner_Count = 0;
                if (!ReferenceEquals(ITR7.ScheduleHP.PropertyDetails, null))
                    foreach (var item in ITR7.ScheduleHP.PropertyDetails)
                    {

                        // HPSNo sets the column, not the list order. HPSNo 1 gives I = 0 and
                        // writes column 1, and HPSNo 3 writes column 3, whatever position it has
                        // in the list.
                        I = (short)(item.HPSNo - 1);
                        sprHouseProperty_Sheet1.Cells[(int)(0), (int)(I + 1)].Text = item.AddressDetailWithZipCode.AddrDetail;
                        sprHouseProperty_Sheet1.Cells[(int)(1), (int)(I + 1)].Text = item.AddressDetailWithZipCode.CityOrTownOrDistrict;
                        sprHouseProperty_Sheet1.Cells[(int)(2), (int)(I + 1)].Text = TPITRMod1.DecodeState(item.AddressDetailWithZipCode.StateCode);
                        // The pin code is written only when present, so a missing one leaves row 3
                        // as it was.
                        if (!ReferenceEquals(item.AddressDetailWithZipCode.PinCode, null))
                        {
                            sprHouseProperty_Sheet1.Cells[3, (int)(I + 1)].Text = Conversions.ToString(item.AddressDetailWithZipCode.PinCode);
                        }
                        // Only the exact string "YES" marks the property as co-owned. Null or any
                        // other value stores false in the row-4 check cell.
                        if ((item.PropCoOwnedFlg ?? "") == "YES")
                        {
                            sprHouseProperty_Sheet1.Cells[(int)(4), (int)(I + 1)].Value = true;
                        }
                        else
                        {
                            sprHouseProperty_Sheet1.Cells[(int)(4), (int)(I + 1)].Value = false;
                        }

                        sprHouseProperty_Sheet1.Cells[(int)(19), (int)(I + 1)].Value = item.PropertyOwner;
                        // The share arrives as text and is stored as a fraction. "50" gives 0.5
                        // and non-numeric text gives 0.
                        sprHouseProperty_Sheet1.Cells[(int)(5), (int)(I + 1)].Value = Conversion.Val(item.AssessePercentShareProp) / 100.0d;
                        if (!ReferenceEquals(item.CoOwners, null))
                            foreach (var co_owner_items in item.CoOwners)
                            {
                                // co_owner_Count is not reset per property, so co-owners of all
                                // properties go one after another down the same sheet, which grows
                                // while keeping a spare last row.
                                if (co_owner_Count >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                                {
                                    { var withBlock = sprITR2CoOwnerProp_Sheet1; withBlock.RowCount = withBlock.RowCount + 1; }
                                }
                                // Column 0 holds the property number (I + 1) so each co-owner row
                                // can be matched to its property column.
                                sprITR2CoOwnerProp_Sheet1.Cells[co_owner_Count, 0].Text = Conversions.ToString(I + 1);
                                sprITR2CoOwnerProp_Sheet1.Cells[co_owner_Count, 1].Text = co_owner_items.NameCoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[co_owner_Count, 2].Text = co_owner_items.PAN_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[co_owner_Count, 3].Text = co_owner_items.Aadhaar_CoOwner;
                                co_owner_Count = (short)(co_owner_Count + 1);
                            }
                        // Only "Y", "N" and "D" are mapped; any other value leaves row 6
                        // untouched.
                        if ((item.ifLetOut ?? "") == "Y")
                        {
                            sprHouseProperty_Sheet1.Cells[(int)(6), (int)(I + 1)].Text = "Let Out";
                        }
                        else if ((item.ifLetOut ?? "") == "N")
                        {
                            sprHouseProperty_Sheet1.Cells[(int)(6), (int)(I + 1)].Text = "Self-Occupied";
                        }
                        else if ((item.ifLetOut ?? "") == "D")
                        {
                            sprHouseProperty_Sheet1.Cells[(int)(6), (int)(I + 1)].Text = "Deemed let out";
                        }


                        if (!ReferenceEquals(item.TenantDetails, null))
                            foreach (var tenantItems in item.TenantDetails)
                            {
                                // Like the co-owner list, tenant_count runs across all properties
                                // and the sheet grows one row at a time.
                                if (tenant_count >= sprTenantDetails_Sheet1.RowCount - 1)
                                {
                                    { var withBlock = sprTenantDetails_Sheet1; withBlock.RowCount = withBlock.RowCount + 1; }
                                }
                                sprTenantDetails_Sheet1.Cells[tenant_count, 0].Text = Conversions.ToString(I + 1);
                                sprTenantDetails_Sheet1.Cells[tenant_count, 1].Text = tenantItems.NameofTenant;
                                sprTenantDetails_Sheet1.Cells[tenant_count, 2].Text = tenantItems.PANofTenant;
                                tenant_count = (short)(tenant_count + 1);
                            }
                        // Rent figures fill rows 9 to 18 of the property's column. The annual
                        // letable value goes in as Value and the rest as text.
                        if (!ReferenceEquals(item.Rentdetails, null))
                        {
                            sprHouseProperty_Sheet1.Cells[(int)(9), (int)(I + 1)].Value = item.Rentdetails.AnnualLetableValue;
                            sprHouseProperty_Sheet1.Cells[(int)(10), (int)(I + 1)].Text = Conversions.ToString(item.Rentdetails.RentNotRealized);
                            sprHouseProperty_Sheet1.Cells[(int)(11), (int)(I + 1)].Text = Conversions.ToString(item.Rentdetails.LocalTaxes);
                            sprHouseProperty_Sheet1.Cells[(int)(12), (int)(I + 1)].Text = Conversions.ToString(item.Rentdetails.TotalUnrealizedAndTax);
                            sprHouseProperty_Sheet1.Cells[(int)(13), (int)(I + 1)].Text = Conversions.ToString(item.Rentdetails.BalanceALV);
                            sprHouseProperty_Sheet1.Cells[(int)(14), (int)(I + 1)].Text = Conversions.ToString(item.Rentdetails.ThirtyPercentOfBalance);
                            sprHouseProperty_Sheet1.Cells[(int)(15), (int)(I + 1)].Text = Conversions.ToString(item.Rentdetails.IntOnBorwCap);
                            sprHouseProperty_Sheet1.Cells[(int)(16), (int)(I + 1)].Text = Conversions.ToString(item.Rentdetails.TotalDeduct);
                            sprHouseProperty_Sheet1.Cells[(int)(17), (int)(I + 1)].Text = Conversions.ToString(item.Rentdetails.ArrearsUnrealizedRentRcvd);
                            sprHouseProperty_Sheet1.Cells[(int)(18), (int)(I + 1)].Text = Conversions.ToString(item.Rentdetails.IncomeOfHP);
                        }

                        I = (short)(I + 1);
                    }
                // These totals come straight from the schedule and are set only when ScheduleHP
                // exists.
                txtArrearRent25B.Text = Conversions.ToString(ITR7.ScheduleHP.PassThroghIncome);
                txtHousePropIncome.Text = Conversions.ToString(ITR7.ScheduleHP.TotalIncomeChargeableUnHP);
            }
            // Fires the sheet's change handler as if row 0, column 1 had been edited, using a new
            // dummy sender. This runs even when ScheduleHP is null.
            sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
}
}
}
