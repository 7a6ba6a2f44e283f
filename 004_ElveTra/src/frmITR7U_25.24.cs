/*
 * Copies parts of a deserialized ITR-7 return into this form's controls: scalar amounts go to text
 * boxes, repeating details go to Spread grid rows or to new DataTable rows. Each schedule loader
 * checks its schedule object for null and skips it if absent, leaving those controls as they were.
 * Every DataTable row is stamped with the assessee number and assessment year held in TPITRMod1
 * and with ITRType "ITR-7", so rows from different returns can share a table. Grid loaders write
 * from row 0 and grow each sheet while filling. Afterwards they call the grids' change handlers
 * directly rather than waiting for a user edit.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {

        /// <summary>
        /// Adds one DataRow per element of ITR3, which is enumerated without a static type, so
        /// ExemptionSecCode and ExemptionAmount are read by late binding and go into Col1 and Col2.
        /// strTag picks the target table and is also stored in Description.
        /// </summary>
        private void ImportCGDeduction(string strTag, ref object ITR3)
        {
            // Declared outside the loop, so it only holds a row once a tag below has matched.
            DataRow dr = null;
            foreach (var CG in (IEnumerable)ITR3)
            {
                object CGDed = RuntimeHelpers.GetObjectValue(CG);
                // The two switches must stay in step: the tag that picks the table for NewRow must
                // also pick the table the row is added to, since a row can only be added to the
                // table that created it.
                switch (strTag ?? "")
                {
                    case "LTCG_2dDed":
                        {
                            dr = dtLTCG_2dDed.NewRow();
                            break;
                        }

                    case "LTCG_10dDed":
                        {
                            dr = dtLTCG_10dDed.NewRow();
                            break;
                        }
                }

                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dr["AY"] = TPITRMod1.strAY;
                dr["Description"] = strTag;
                dr["Col1"] = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(CGDed, null, "ExemptionSecCode", new object[0], null, null, null));
                dr["Col2"] = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(CGDed, null, "ExemptionAmount", new object[0], null, null, null));
                dr["ITRType"] = "ITR-7";
                switch (strTag ?? "")
                {
                    case "LTCG_2dDed":
                        {
                            dtLTCG_2dDed.Rows.Add(dr);
                            break;
                        }

                    case "LTCG_10dDed":
                        {
                            dtLTCG_10dDed.Rows.Add(dr);
                            break;
                        }
                }
            }
        }

        /// <summary>
        /// Shows Schedule AI income figures in text boxes and appends one dtAI_OthInc row per
        /// "other income" entry. Conversions.ToString turns each JSON value into display text.
        /// </summary>
        private void ImportSchedule_AI_ER_EC(ref ITR7U_25MainJson.ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ScheduleAI))
            {
                txtSchAIMainObject.Text = Conversions.ToString(ITR7.ScheduleAI.RecptMainObj);
                txtSchAIIncidental.Text = Conversions.ToString(ITR7.ScheduleAI.RecptsIncidentalObj);
                txtSchAIRent.Text = Conversions.ToString(ITR7.ScheduleAI.Rent);
                txtSchAICommission.Text = Conversions.ToString(ITR7.ScheduleAI.Commission);
                txtSchAIDivident.Text = Conversions.ToString(ITR7.ScheduleAI.DividendIncome);
                txtSchAIInterest.Text = Conversions.ToString(ITR7.ScheduleAI.InterestIncome);
                txtSchAIAgri.Text = Conversions.ToString(ITR7.ScheduleAI.AgricultureIncome);
                txtSchAINetConsdrnTrnsfrCapAsst.Text = Conversions.ToString(ITR7.ScheduleAI.NetConsdrnTrnsfrCapAsst);
                // OthersInc and its detail list are both checked, because either can be absent in
                // the JSON while the rest of Schedule AI is present.
                if (!Information.IsNothing(ITR7.ScheduleAI.OthersInc) && !Information.IsNothing(ITR7.ScheduleAI.OthersInc.OthersIncDtls))
                {
                    foreach (var Others in ITR7.ScheduleAI.OthersInc.OthersIncDtls)
                    {
                        DataRow dr = dtAI_OthInc.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        // The fixed Description "AI_OthInc" marks these rows within dtAI_OthInc.
                        dr["Description"] = "AI_OthInc";
                        dr["Col1"] = Others.OthNatOfInc;
                        dr["Col2"] = Others.OthAmount;
                        dr["ITRType"] = "ITR-7";
                        dtAI_OthInc.Rows.Add(dr);
                    }
                }

                txtPassThroughIncome.Text = Conversions.ToString(ITR7.ScheduleAI.PassThroughIncome);
                txtSchAIOthers.Text = Conversions.ToString(ITR7.ScheduleAI.TotalofOtherIncomes);
                txtSchAITotal.Text = Conversions.ToString(ITR7.ScheduleAI.TotalofAggregateIncomes);
            }
        }

        /// <summary>
        /// Loads Schedules IE-I to IE-IV: IE-I and IE-II are scalars shown in text boxes, while
        /// IE-III and IE-IV hold one institution per grid row.
        /// </summary>
        private void ImportScheduleIE_1_2_3_4(ref ITR7U_25MainJson.ITR7Json ITR7)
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
                // CompareString with textCompare false is a binary, case-sensitive match, so only
                // an exact "Y" shows "Yes"; "y", null or anything else shows "No".
                cboIE2AnyIncomeTaxable.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleIE_II.AnyIncomeTaxable, "Y", false) == 0, "Yes", "No"));
            }

            if (!Information.IsNothing(ITR7.ScheduleIE_III) && !Information.IsNothing(ITR7.ScheduleIE_III.ScheduleIEIIIDtls))
            {
                // This i is a member of the form, not a local, so it is reset to 0 before each
                // grid is filled.
                i = 0;
                foreach (var IE in ITR7.ScheduleIE_III.ScheduleIEIIIDtls)
                {
                    if (ITR7.ScheduleIE_III.ScheduleIEIIIDtls.Count >= (sprSchduleIE3_Sheet1.RowCount - 1))
                        sprSchduleIE3_Sheet1.RowCount += 1;
                    sprSchduleIE3_Sheet1.Cells[i, 0].Value = IE.ObjectiveOfInstitution;
                    sprSchduleIE3_Sheet1.Cells[i, 1].Text = IE.FlatDoorBlockNumber;
                    sprSchduleIE3_Sheet1.Cells[i, 2].Text = IE.PremisesBuildingName;
                    sprSchduleIE3_Sheet1.Cells[i, 3].Text = IE.RoadStreetPostOffice;
                    sprSchduleIE3_Sheet1.Cells[i, 4].Text = IE.AreaLocality;
                    sprSchduleIE3_Sheet1.Cells[i, 5].Text = IE.TownCityDistrict;
                    // The state code is passed through TPITRMod1.DecodeState before display rather
                    // than shown raw.
                    sprSchduleIE3_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(IE.StateCode);
                    sprSchduleIE3_Sheet1.Cells[i, 7].Text = Conversions.ToString(IE.PinCode);
                    sprSchduleIE3_Sheet1.Cells[i, 8].Value = IE.TotRcptVoluntaryContr;
                    sprSchduleIE3_Sheet1.Cells[i, 9].Value = IE.GovtGrants;
                    sprSchduleIE3_Sheet1.Cells[i, 10].Value = IE.AmountAppliedObj;
                    sprSchduleIE3_Sheet1.Cells[i, 11].Value = IE.BalanceAccumulated;
                    i += 1;
                }
            }

            if (!Information.IsNothing(ITR7.ScheduleIE_IV))
            {
                if (!Information.IsNothing(ITR7.ScheduleIE_IV.ScheduleIEIVDtls))
                {
                    i = 0;
                    foreach (var IE in ITR7.ScheduleIE_IV.ScheduleIEIVDtls)
                    {
                        // Keeps one spare row below the last filled row. Example: with RowCount 3,
                        // at i = 2 the test 2 >= 2 grows the sheet to 4, so row 2 is filled and
                        // row 3 stays free.
                        if (i >= (sprSchduleIE4_Sheet1.RowCount - 1))
                            sprSchduleIE4_Sheet1.RowCount += 1;
                        sprSchduleIE4_Sheet1.Cells[i, 0].Value = IE.ObjectiveOfInstitution;
                        sprSchduleIE4_Sheet1.Cells[i, 1].Text = IE.FlatDoorBlockNumber;
                        sprSchduleIE4_Sheet1.Cells[i, 2].Text = IE.PremisesBuildingName;
                        sprSchduleIE4_Sheet1.Cells[i, 3].Text = IE.RoadStreetPostOffice;
                        sprSchduleIE4_Sheet1.Cells[i, 4].Text = IE.AreaLocality;
                        sprSchduleIE4_Sheet1.Cells[i, 5].Text = IE.TownCityDistrict;
                        sprSchduleIE4_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(IE.StateCode);
                        sprSchduleIE4_Sheet1.Cells[i, 7].Text = Conversions.ToString(IE.PinCode);
                        sprSchduleIE4_Sheet1.Cells[i, 8].Value = IE.GrossAnnualReceipts;
                        sprSchduleIE4_Sheet1.Cells[i, 9].Value = IE.AmountAppliedObj;
                        sprSchduleIE4_Sheet1.Cells[i, 10].Value = IE.BalanceAccumulated;
                        i += 1;
                    }
                }

                // The schedule's own total is shown as given in the JSON rather than being summed
                // from the grid.
                txtIE4GrossAnnualReceipt.Text = Conversions.ToString(ITR7.ScheduleIE_IV.SumGrossAnnualReceipts);
            }

            // Runs the IE-IV grid's change handler once with null sender and args, whether or not
            // Schedule IE-IV was present.
            sprSchduleIE4_Change(null, null);
        }

        /// <summary>
        /// Fills the house property grid, with one column per property, plus three detail grids for
        /// co-owners, tenants and loan interest. Each detail row carries its property's number so
        /// it can be matched back to that column.
        /// </summary>
        private void ImportScheduleHP(ref ITR7U_25MainJson.ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ScheduleHP))
            {
                // Local i hides the form's i within this method and holds the zero-based property
                // index.
                Int16 i = 0;
                // k1, k2 and k3 are write positions in the tenant, co-owner and interest grids.
                // They are not reset per property, so rows from all properties stack in one list
                // per grid.
                Int16 k1 = 0;
                Int16 k2 = 0;
                Int32 k3 = 0;
                if (!Information.IsNothing(ITR7.ScheduleHP.PropertyDetails))
                {
                    foreach (var HP in ITR7.ScheduleHP.PropertyDetails)
                    {
                        // The column comes from HPSNo, not from the loop order. Example: HPSNo 2
                        // gives i = 1, and data lands in column i + 1 = 2. The checked cast throws
                        // OverflowException if HPSNo - 1 does not fit in Int16.
                        i = checked((short)(HP.HPSNo - 1));
                        sprHouseProperty_Sheet1.Cells[0, i + 1].Text = HP.AddressDetailWithZipCode.AddrDetail;
                        sprHouseProperty_Sheet1.Cells[1, i + 1].Text = HP.AddressDetailWithZipCode.CityOrTownOrDistrict;
                        sprHouseProperty_Sheet1.Cells[2, i + 1].Text = TPITRMod1.DecodeState(HP.AddressDetailWithZipCode.StateCode);
                        if (!Information.IsNothing(HP.AddressDetailWithZipCode.PinCode))
                        {
                            sprHouseProperty_Sheet1.Cells[3, i + 1].Text = Conversions.ToString(HP.AddressDetailWithZipCode.PinCode);
                        }

                        // Case-sensitive exact match: only "YES" ticks the co-owned cell; any
                        // other value, including "Yes", stores false.
                        if (Operators.CompareString(HP.PropCoOwnedFlg, "YES", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[4, i + 1].Value = true;
                        }
                        else
                        {
                            sprHouseProperty_Sheet1.Cells[4, i + 1].Value = false;
                        }

                        sprHouseProperty_Sheet1.Cells[19, i + 1].Value = HP.PropertyOwner;
                        // The percentage becomes a fraction for the cell. Example: a share of 50
                        // gives Val 50 / 100 = 0.5.
                        sprHouseProperty_Sheet1.Cells[5, i + 1].Value = Conversion.Val(HP.AssessePercentShareProp) / 100.0;
                        if (!Information.IsNothing(HP.CoOwners))
                        {
                            foreach (var CoOwner in HP.CoOwners)
                            {
                                if (k2 >= (sprITR2CoOwnerProp_Sheet1.RowCount - 1))
                                    sprITR2CoOwnerProp_Sheet1.RowCount += 1;

                                // Column 0 stores the one-based property number, i + 1, which
                                // links this co-owner row to its property column.
                                sprITR2CoOwnerProp_Sheet1.Cells[k2, 0].Text = Conversions.ToString(i + 1);
                                sprITR2CoOwnerProp_Sheet1.Cells[k2, 1].Text = CoOwner.NameCoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[k2, 2].Text = CoOwner.PAN_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[k2, 3].Text = CoOwner.Aadhaar_CoOwner;
                                // checked makes the Int16 counter throw OverflowException rather
                                // than wrap past 32767.
                                k2 = checked((short)(k2 + 1));
                            }
                        }

                        // Maps the JSON flag to the grid's wording: "Y" to let out, "N" to
                        // self-occupied, "D" to deemed let out. Any other value leaves row 6
                        // unchanged.
                        if (Operators.CompareString(HP.ifLetOut, "Y", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Let Out";
                        }
                        else if (Operators.CompareString(HP.ifLetOut, "N", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Self-Occupied";
                        }
                        else if (Operators.CompareString(HP.ifLetOut, "D", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Deemed let out";
                        }

                        if (!Information.IsNothing(HP.TenantDetails))
                        {
                            foreach (var Tenant in HP.TenantDetails)
                            {
                                if (k1 >= (sprTenantDetails_Sheet1.RowCount - 1))
                                    sprTenantDetails_Sheet1.RowCount += 1;
                                // Tenant rows carry the property number in column 0 as well, for
                                // the same link back to the property column.
                                sprTenantDetails_Sheet1.Cells[k1, 0].Text = Conversions.ToString(i + 1);
                                sprTenantDetails_Sheet1.Cells[k1, 1].Text = Tenant.NameofTenant;
                                sprTenantDetails_Sheet1.Cells[k1, 2].Text = Tenant.PANofTenant;
                                k1 = checked((short)(k1 + 1));
                            }
                        }

                        if (!Information.IsNothing(HP.Rentdetails))
                        {
                            // Rows 9 to 18 hold the rent computation in form order. Only the
                            // annual letable value is set as Value; the rest are set as text.
                            sprHouseProperty_Sheet1.Cells[9, i + 1].Value = HP.Rentdetails.AnnualLetableValue;
                            sprHouseProperty_Sheet1.Cells[10, i + 1].Text = Conversions.ToString(HP.Rentdetails.RentNotRealized);
                            sprHouseProperty_Sheet1.Cells[11, i + 1].Text = Conversions.ToString(HP.Rentdetails.LocalTaxes);
                            sprHouseProperty_Sheet1.Cells[12, i + 1].Text = Conversions.ToString(HP.Rentdetails.TotalUnrealizedAndTax);
                            sprHouseProperty_Sheet1.Cells[13, i + 1].Text = Conversions.ToString(HP.Rentdetails.BalanceALV);
                            sprHouseProperty_Sheet1.Cells[14, i + 1].Text = Conversions.ToString(HP.Rentdetails.ThirtyPercentOfBalance);
                            sprHouseProperty_Sheet1.Cells[15, i + 1].Text = Conversions.ToString(HP.Rentdetails.IntOnBorwCap);
                            sprHouseProperty_Sheet1.Cells[16, i + 1].Text = Conversions.ToString(HP.Rentdetails.TotalDeduct);
                            sprHouseProperty_Sheet1.Cells[17, i + 1].Text = Conversions.ToString(HP.Rentdetails.ArrearsUnrealizedRentRcvd);
                            sprHouseProperty_Sheet1.Cells[18, i + 1].Text = Conversions.ToString(HP.Rentdetails.IncomeOfHP);
                        }

                        if (!Information.IsNothing(HP.Rentdetails.Section24B))
                        {
                            if (!Information.IsNothing(HP.Rentdetails.Section24B.Section24BDtls))
                            {
                                foreach (var Section24B in HP.Rentdetails.Section24B.Section24BDtls)
                                {
                                    if (k3 >= (sprHPInterest_Sheet1.RowCount - 1))
                                        sprHPInterest_Sheet1.RowCount += 1;
                                    sprHPInterest_Sheet1.Cells[k3, 0].Text = Conversions.ToString(i + 1);
                                    sprHPInterest_Sheet1.Cells[k3, 1].Value = Section24B.LoanTknFrom;
                                    sprHPInterest_Sheet1.Cells[k3, 2].Text = Section24B.BankOrInstnName;
                                    sprHPInterest_Sheet1.Cells[k3, 3].Text = Section24B.LoanAccNoOfBankOrInstnRefNo;
                                    // Only a value IsDate accepts is reformatted as dd/MM/yyyy;
                                    // otherwise the date cell is left as it was.
                                    if (Information.IsDate(Section24B.DateofLoan))
                                    {
                                        sprHPInterest_Sheet1.Cells[k3, 4].Text = Strings.Format(Conversions.ToDate(Section24B.DateofLoan), "dd/MM/yyyy");
                                    }

                                    sprHPInterest_Sheet1.Cells[k3, 5].Text = Conversions.ToString(Section24B.TotalLoanAmt);
                                    sprHPInterest_Sheet1.Cells[k3, 6].Text = Conversions.ToString(Section24B.LoanOutstndngAmt);
                                    sprHPInterest_Sheet1.Cells[k3, 7].Text = Conversions.ToString(Section24B.InterestUs24B);
                                    k3 += 1;
                                }

                                // Recalculates the interest grid after each property's loan list
                                // is loaded.
                                sprHPInterest_Change(null, null);
                            }
                        }

                        i = checked((short)(i + 1));
                    }
                }

                // These totals come straight from the JSON and are written after all property
                // columns are filled.
                txtArrearRent25B.Text = Conversions.ToString(ITR7.ScheduleHP.PassThroghIncome);
                txtHousePropIncome.Text = Conversions.ToString(ITR7.ScheduleHP.TotalIncomeChargeableUnHP);
            }

            // Runs the house property change handler with a placeholder sender and change args for
            // row 0, column 1 of a view on sprHouseProperty. It runs even when Schedule HP was
            // absent.
            sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprHouseProperty), 0, 1));
        }
    }
}
