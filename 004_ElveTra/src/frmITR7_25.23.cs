/*
 * Copies a parsed ITR-7 return into this form's text boxes, grid sheets and data tables. The
 * schedule methods take the deserialized ITR7Json, skip any schedule whose object is null, and
 * write values straight into controls without returning anything. ImportCGDeduction instead takes
 * a late-bound collection. Rows added to data tables carry the assessee number and assessment year
 * held in TPITRMod1, plus the type "ITR-7". Grid imports grow their sheets one row at a time as
 * entries arrive. After some grids are filled, their sheet's Change handler is invoked directly
 * with null or synthetic arguments.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR7_25MainJson;

namespace ElveTra
{

    public partial class frmITR7_25 : Form
    {

        /// <summary>
        /// Grid for Schedule IE-III entries; ImportScheduleIE_1_2_3_4 writes twelve columns per
        /// entry here, from the objective in column 0 through the balance accumulated in column 11.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchduleIE3_Sheet1 { get; set; }

        internal virtual TextBox txtArrearRent25B { get; set; }

        internal virtual TextBox txtIE2TotRcptVoluntaryContr { get; set; }

        internal virtual TextBox txtIE2AppIncTwrdsObjInstn { get; set; }

        internal virtual TextBox txtIE2AccmltnOfInc { get; set; }

        internal virtual TextBox txtTotRcptVoluntaryContr { get; set; }

        internal virtual TextBox txtAppIncTwrdsObjInstn { get; set; }

        internal virtual TextBox txtAccmltnOfInc { get; set; }

        /// <summary>
        /// Appends one row per element of the collection ITR3 to the table chosen by strTag:
        /// "LTCG_2dDed" selects dtLTCG_2dDed and "LTCG_10dDed" selects dtLTCG_10dDed. Each element
        /// is read through late binding for ExemptionSecCode and ExemptionAmount, so every item
        /// must expose both members or LateGet throws. ITR3 is passed by ref but never reassigned
        /// here.
        /// </summary>
        private void ImportCGDeduction(string strTag, ref object ITR3)
        {
            DataRow rowJson = null;
            foreach (var ITR1Sch4 in (System.Collections.IEnumerable)ITR3)
            {
                if (strTag == "LTCG_2dDed")
                    rowJson = dtLTCG_2dDed.NewRow();
                else if (strTag == "LTCG_10dDed")
                    rowJson = dtLTCG_10dDed.NewRow();

                // Key columns come from module-level state in TPITRMod1, so the current assessee
                // and year must be set there before importing.
                rowJson["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                rowJson["AY"] = TPITRMod1.strAY;
                // Description holds the tag itself, e.g. "LTCG_10dDed". Col1 and Col2 take the
                // section code and amount exactly as LateGet returns them, with no conversion.
                rowJson["Description"] = strTag;
                rowJson["Col1"] = NewLateBinding.LateGet(ITR1Sch4, null, "ExemptionSecCode", new object[0], null, null, null);
                rowJson["Col2"] = NewLateBinding.LateGet(ITR1Sch4, null, "ExemptionAmount", new object[0], null, null, null);
                rowJson["ITRType"] = "ITR-7";

                // The row is added only after all its columns are set, and it goes to the same
                // table it was created from because the same tag test is repeated.
                if (strTag == "LTCG_2dDed")
                    dtLTCG_2dDed.Rows.Add(rowJson);
                else if (strTag == "LTCG_10dDed")
                    dtLTCG_10dDed.Rows.Add(rowJson);
            }
        }

        /// <summary>
        /// Fills the Schedule AI text boxes and adds one dtAI_OthInc row per other-income detail;
        /// nothing is touched when ScheduleAI is null.
        /// </summary>
        private void ImportSchedule_AI_ER_EC(ref ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ScheduleAI))
            {
                 // Convert.ToString gives an empty string for a null value, so an absent amount
                 // leaves the box empty instead of throwing.
                 txtSchAIMainObject.Text = Convert.ToString(ITR7.ScheduleAI.RecptMainObj);
                txtSchAIIncidental.Text = Convert.ToString(ITR7.ScheduleAI.RecptsIncidentalObj);
                txtSchAIRent.Text = Convert.ToString(ITR7.ScheduleAI.Rent);
                txtSchAICommission.Text = Convert.ToString(ITR7.ScheduleAI.Commission);
                txtSchAIDivident.Text = Convert.ToString(ITR7.ScheduleAI.DividendIncome);
                txtSchAIInterest.Text = Convert.ToString(ITR7.ScheduleAI.InterestIncome);
                txtSchAIAgri.Text = Convert.ToString(ITR7.ScheduleAI.AgricultureIncome);
                txtSchAINetConsdrnTrnsfrCapAsst.Text = Convert.ToString(ITR7.ScheduleAI.NetConsdrnTrnsfrCapAsst);

                // Both the OthersInc container and its detail list are null-checked, since either
                // can be absent while ScheduleAI itself is present.
                if ((ITR7.ScheduleAI.OthersInc is not null) && (ITR7.ScheduleAI.OthersInc.OthersIncDtls is not null))
                {
                    foreach (var ITR6schAIRow in ITR7.ScheduleAI.OthersInc.OthersIncDtls)
                    {
                        // Each detail becomes a row whose Col1 is the nature of income and Col2
                        // its amount, the same Col1/Col2 layout ImportCGDeduction uses.
                        var rowJson = dtAI_OthInc.NewRow();
                        rowJson["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        rowJson["AY"] = TPITRMod1.strAY;
                        rowJson["Description"] = "AI_OthInc";

                        rowJson["Col1"] = ITR6schAIRow.OthNatOfInc;
                        rowJson["Col2"] = ITR6schAIRow.OthAmount;
                        rowJson["ITRType"] = "ITR-7";

                        dtAI_OthInc.Rows.Add(rowJson);
                    }
                }
                // These totals are copied as given in the return, not recomputed from the fields
                // filled above.
                txtPassThroughIncome.Text = Convert.ToString(ITR7.ScheduleAI.PassThroughIncome);
                txtSchAIOthers.Text = Convert.ToString(ITR7.ScheduleAI.TotalofOtherIncomes);
                txtSchAITotal.Text = Convert.ToString(ITR7.ScheduleAI.TotalofAggregateIncomes);

            } // 'Schedule AI

        }

        private void ImportScheduleIE_1_2_3_4(ref ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ScheduleIE_I))
            {
                txtTotRcptVoluntaryContr.Text = Convert.ToString(ITR7.ScheduleIE_I.TotRcptVoluntaryContr);
                txtAppIncTwrdsObjInstn.Text = Convert.ToString(ITR7.ScheduleIE_I.AppIncTwrdsObjInstn);
                txtAccmltnOfInc.Text = Convert.ToString(ITR7.ScheduleIE_I.AccmltnOfInc);
            } // ITR7.SchduleIE_I

            if (!Information.IsNothing(ITR7.ScheduleIE_II))
            {
                txtIE2TotRcptVoluntaryContr.Text = Convert.ToString(ITR7.ScheduleIE_II.TotRcptVoluntaryContr);
                txtIE2AppIncTwrdsObjInstn.Text = Convert.ToString(ITR7.ScheduleIE_II.AppIncTwrdsObjInstn);
                txtIE2AccmltnOfInc.Text = Convert.ToString(ITR7.ScheduleIE_II.AccmltnOfInc);
                // The flag is compared case-sensitively: exactly "Y" shows "Yes", and anything
                // else, including null or "y", shows "No".
                cboIE2AnyIncomeTaxable.Text = Convert.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleIE_II.AnyIncomeTaxable, "Y", false) == 0, "Yes", "No"));
            } // ITR7.SchduleIE_II

            // 'Nature of Institution Section I(a) and II(a)
            if ((ITR7.ScheduleIE_III is not null) && (ITR7.ScheduleIE_III.ScheduleIEIIIDtls is not null))
            {
                // The form-level field i is reset and used as the target row index, so entries
                // land in rows 0, 1, 2 and so on.
                i = 0;
                foreach (var ITR7IEIIIRow in ITR7.ScheduleIE_III.ScheduleIEIIIDtls)
                {
                    if (ITR7.ScheduleIE_III.ScheduleIEIIIDtls.Count >= sprSchduleIE3_Sheet1.RowCount - 1)
                        sprSchduleIE3_Sheet1.RowCount += 1;
                    sprSchduleIE3_Sheet1.Cells[i, 0].Value = ITR7IEIIIRow.ObjectiveOfInstitution;
                    sprSchduleIE3_Sheet1.Cells[i, 1].Text = ITR7IEIIIRow.FlatDoorBlockNumber;
                    sprSchduleIE3_Sheet1.Cells[i, 2].Text = ITR7IEIIIRow.PremisesBuildingName;
                    sprSchduleIE3_Sheet1.Cells[i, 3].Text = ITR7IEIIIRow.RoadStreetPostOffice;
                    sprSchduleIE3_Sheet1.Cells[i, 4].Text = ITR7IEIIIRow.AreaLocality;
                    sprSchduleIE3_Sheet1.Cells[i, 5].Text = ITR7IEIIIRow.TownCityDistrict;
                    // The state code is turned into display text by TPITRMod1.DecodeState, and the
                    // PIN code is stored as text.
                    sprSchduleIE3_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(ITR7IEIIIRow.StateCode);
                    sprSchduleIE3_Sheet1.Cells[i, 7].Text = Convert.ToString(ITR7IEIIIRow.PinCode);
                    // Amount columns are set through Value rather than Text, so the cells hold the
                    // numbers themselves.
                    sprSchduleIE3_Sheet1.Cells[i, 8].Value = ITR7IEIIIRow.TotRcptVoluntaryContr;
                    sprSchduleIE3_Sheet1.Cells[i, 9].Value = ITR7IEIIIRow.GovtGrants;
                    sprSchduleIE3_Sheet1.Cells[i, 10].Value = ITR7IEIIIRow.AmountAppliedObj;
                    sprSchduleIE3_Sheet1.Cells[i, 11].Value = ITR7IEIIIRow.BalanceAccumulated;
                    i += 1;
                }

            } // 'Nature of Institution Section I(b) and II(b)

            // 'Donation Details Section 12 Section I(c) and II(c)
            if (ITR7.ScheduleIE_IV is not null)
            {
                if ((ITR7.ScheduleIE_IV.ScheduleIEIVDtls is not null))
                {
                    // The same field i is reused as the row index for the IE-IV sheet and starts
                    // again from 0.
                    i = 0;
                    foreach (var ITR7IEIVRow in ITR7.ScheduleIE_IV.ScheduleIEIVDtls)
                    {
                        // A row is added whenever i reaches the last row, so the sheet keeps one
                        // spare row beyond the data. For example, with RowCount 3, writing entry 2
                        // first raises RowCount to 4.
                        if (i >= sprSchduleIE4_Sheet1.RowCount - 1)
                            sprSchduleIE4_Sheet1.RowCount += 1;
                        sprSchduleIE4_Sheet1.Cells[i, 0].Value = ITR7IEIVRow.ObjectiveOfInstitution;
                        sprSchduleIE4_Sheet1.Cells[i, 1].Text = ITR7IEIVRow.FlatDoorBlockNumber;
                        sprSchduleIE4_Sheet1.Cells[i, 2].Text = ITR7IEIVRow.PremisesBuildingName;
                        sprSchduleIE4_Sheet1.Cells[i, 3].Text = ITR7IEIVRow.RoadStreetPostOffice;
                        sprSchduleIE4_Sheet1.Cells[i, 4].Text = ITR7IEIVRow.AreaLocality;
                        sprSchduleIE4_Sheet1.Cells[i, 5].Text = ITR7IEIVRow.TownCityDistrict;
                        sprSchduleIE4_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(ITR7IEIVRow.StateCode);
                        sprSchduleIE4_Sheet1.Cells[i, 7].Text = Convert.ToString(ITR7IEIVRow.PinCode);
                        sprSchduleIE4_Sheet1.Cells[i, 8].Value = ITR7IEIVRow.GrossAnnualReceipts;
                        sprSchduleIE4_Sheet1.Cells[i, 9].Value = ITR7IEIVRow.AmountAppliedObj;
                        sprSchduleIE4_Sheet1.Cells[i, 10].Value = ITR7IEIVRow.BalanceAccumulated;
                        i += 1;
                    }
                };
                // The sum is read from the schedule even when its detail list is null.
                txtIE4GrossAnnualReceipt.Text = Convert.ToString(ITR7.ScheduleIE_IV.SumGrossAnnualReceipts);
            }

            // Runs the IE-IV sheet's Change handler with null arguments once the import ends,
            // whether or not any part was present.
            sprSchduleIE4_Change(null, null);
        }

        /// <summary>
        /// Loads Schedule HP, placing each property in its own column of sprHouseProperty.
        /// Co-owner, tenant and loan-interest rows go to separate sheets. Co-owner and tenant rows
        /// record their property number in column 0.
        /// </summary>
        private void ImportScheduleHP(ref ITR7Json ITR7)
        {
            // g, h and k are running row indexes for the co-owner, tenant and interest sheets;
            // they carry on across properties rather than restarting for each one.
            short HPSNo;
            short g;
            short h;
            int k;
            if (ITR7.ScheduleHP is not  null)
            {
                HPSNo = 0;
                g = 0;
                h = 0;
                k = 0;
                if (ITR7.ScheduleHP.PropertyDetails is not null)
                {
                    foreach (var HPSRow in ITR7.ScheduleHP.PropertyDetails)
                    {
                        // HPSNo in the return is 1-based. It is turned 0-based here, and column
                        // HPSNo + 1 is written, so property 1 lands in column 1 and column 0 is
                        // never written.
                        HPSNo = (short)(HPSRow.HPSNo - (short)1);
                        sprHouseProperty_Sheet1.Cells[0, HPSNo + 1].Text = Convert.ToString(HPSRow.AddressDetailWithZipCode.AddrDetail); // Case_114800
                        sprHouseProperty_Sheet1.Cells[1, HPSNo + 1].Text = Convert.ToString(HPSRow.AddressDetailWithZipCode.CityOrTownOrDistrict); // Case_114800
                        sprHouseProperty_Sheet1.Cells[2, HPSNo + 1].Text = TPITRMod1.DecodeState(HPSRow.AddressDetailWithZipCode.StateCode);
                        if ((HPSRow.AddressDetailWithZipCode.PinCode != null))
                            sprHouseProperty_Sheet1.Cells[3, HPSNo + 1].Text = Convert.ToString(HPSRow.AddressDetailWithZipCode.PinCode);

                        // Co-ownership is a case-sensitive match on "YES"; any other value,
                        // including "Y", stores false.
                        if (Operators.CompareString(HPSRow.PropCoOwnedFlg, "YES", false) == 0)
                            sprHouseProperty_Sheet1.Cells[4, HPSNo + 1].Value = true;
                        else
                            sprHouseProperty_Sheet1.Cells[4, HPSNo + 1].Value = false;
                        // ITR5 doesn't have this tag
                        sprHouseProperty_Sheet1.Cells[19, HPSNo + 1].Value = HPSRow.PropertyOwner;
                        // The share is stored as a fraction, so "50" becomes 0.5. Conversion.Val
                        // reads leading numeric text and gives 0 when there is none.
                        sprHouseProperty_Sheet1.Cells[5, HPSNo + 1].Value = Conversion.Val(HPSRow.AssessePercentShareProp) / 100;
                        if ((HPSRow.CoOwners is not null))
                        {
                            foreach (var ITR2CoOwnerRow in HPSRow.CoOwners)
                            {
                                // Same growth rule as the IE-IV sheet: one spare row is kept past
                                // the last co-owner written.
                                if (g >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                                    sprITR2CoOwnerProp_Sheet1.RowCount += 1;
                                sprITR2CoOwnerProp_Sheet1.Cells[g, 0].Text = Convert.ToString(HPSNo + 1);
                                sprITR2CoOwnerProp_Sheet1.Cells[g, 1].Text = ITR2CoOwnerRow.NameCoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[g, 2].Text = ITR2CoOwnerRow.PAN_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[g, 3].Text = ITR2CoOwnerRow.Aadhaar_CoOwner;
                                g = (short)(g + 1);
                            }
                        }

                        // The let-out codes Y, N and D map to three labels. Any other value leaves
                        // the cell as it was.
                        if (Operators.CompareString(HPSRow.ifLetOut, "Y", false) == 0)
                            sprHouseProperty_Sheet1.Cells[6, HPSNo + 1].Text = "Let Out";
                        else if (Operators.CompareString(HPSRow.ifLetOut, "N", false) == 0)
                            sprHouseProperty_Sheet1.Cells[6, HPSNo + 1].Text = "Self-Occupied";
                        else if (Operators.CompareString(HPSRow.ifLetOut, "D", false) == 0)
                            sprHouseProperty_Sheet1.Cells[6, HPSNo + 1].Text = "Deemed let out";
                        if ((HPSRow.TenantDetails is not null))
                        {
                            foreach (var ITR2TenantRow in HPSRow.TenantDetails)
                            {
                                // Tenant rows follow the same spare-row growth, indexed by h
                                // across all properties.
                                if (h >= sprTenantDetails_Sheet1.RowCount - 1)
                                    sprTenantDetails_Sheet1.RowCount += 1;
                                sprTenantDetails_Sheet1.Cells[h, 0].Text = Convert.ToString(HPSNo + 1);
                                sprTenantDetails_Sheet1.Cells[h, 1].Text = ITR2TenantRow.NameofTenant;
                                sprTenantDetails_Sheet1.Cells[h, 2].Text = ITR2TenantRow.PANofTenant;
                                h = (short)(h + 1);
                            }
                        }

                        if ((HPSRow.Rentdetails is not null))
                        {
                            // The annual letable value is set as a value, while the remaining rent
                            // figures are written as text.
                            sprHouseProperty_Sheet1.Cells[9, HPSNo + 1].Value = HPSRow.Rentdetails.AnnualLetableValue;
                            sprHouseProperty_Sheet1.Cells[10, HPSNo + 1].Text = Convert.ToString(HPSRow.Rentdetails.RentNotRealized);
                            sprHouseProperty_Sheet1.Cells[11, HPSNo + 1].Text = Convert.ToString(HPSRow.Rentdetails.LocalTaxes);
                            sprHouseProperty_Sheet1.Cells[12, HPSNo + 1].Text = Convert.ToString(HPSRow.Rentdetails.TotalUnrealizedAndTax);
                            sprHouseProperty_Sheet1.Cells[13, HPSNo + 1].Text = Convert.ToString(HPSRow.Rentdetails.BalanceALV);
                            sprHouseProperty_Sheet1.Cells[14, HPSNo + 1].Text = Convert.ToString(HPSRow.Rentdetails.ThirtyPercentOfBalance);
                            sprHouseProperty_Sheet1.Cells[15, HPSNo + 1].Text = Convert.ToString(HPSRow.Rentdetails.IntOnBorwCap);
                            sprHouseProperty_Sheet1.Cells[16, HPSNo + 1].Text = Convert.ToString(HPSRow.Rentdetails.TotalDeduct);
                            sprHouseProperty_Sheet1.Cells[17, HPSNo + 1].Text = Convert.ToString(HPSRow.Rentdetails.ArrearsUnrealizedRentRcvd);
                            sprHouseProperty_Sheet1.Cells[18, HPSNo + 1].Text = Convert.ToString(HPSRow.Rentdetails.IncomeOfHP);
                            if ((HPSRow.Rentdetails.Section24B is not null) && (HPSRow.Rentdetails.Section24B.Section24BDtls is not null))
                            {
                                foreach (var hpdeductRow in HPSRow.Rentdetails.Section24B.Section24BDtls)
                                {
                                    // Interest rows follow the same spare-row growth, indexed by k
                                    // across all properties.
                                    if (k >= sprHPInterest_Sheet1.RowCount - 1)
                                        sprHPInterest_Sheet1.RowCount += 1;
                                    sprHPInterest_Sheet1.Cells[k, 0].Text = Convert.ToString(i + 1);
                                    sprHPInterest_Sheet1.Cells[k, 1].Value = hpdeductRow.LoanTknFrom;
                                    sprHPInterest_Sheet1.Cells[k, 2].Text = hpdeductRow.BankOrInstnName;
                                    sprHPInterest_Sheet1.Cells[k, 3].Text = hpdeductRow.LoanAccNoOfBankOrInstnRefNo;
                                    // The loan date is written only when it parses as a date,
                                    // reformatted as day/month/year; otherwise column 4 keeps
                                    // whatever it held.
                                    if (Information.IsDate(hpdeductRow.DateofLoan))
                                        sprHPInterest_Sheet1.Cells[k, 4].Text = Strings.Format(Conversions.ToDate(hpdeductRow.DateofLoan), "dd/MM/yyyy");
                                    sprHPInterest_Sheet1.Cells[k, 5].Text = Convert.ToString(hpdeductRow.TotalLoanAmt);
                                    sprHPInterest_Sheet1.Cells[k, 6].Text = Convert.ToString(hpdeductRow.LoanOutstndngAmt);
                                    sprHPInterest_Sheet1.Cells[k, 7].Text = Convert.ToString(hpdeductRow.InterestUs24B);
                                    k = k + 1;
                                }

                                // The interest sheet's Change handler runs after each property's
                                // loan rows are added, not once at the end.
                                sprHPInterest_Change(null, null);
                            }
                        }

                        HPSNo = (short)(HPSNo + 1);
                    }

                } // 'House Property


                // Pass-through income and the chargeable total are taken from the schedule as
                // given.
                txtArrearRent25B.Text = Convert.ToString(ITR7.ScheduleHP.PassThroghIncome);
                txtHousePropIncome.Text = Convert.ToString(ITR7.ScheduleHP.TotalIncomeChargeableUnHP);
            }

            // Raises the house property sheet's Change handler with a built event for row 0,
            // column 1, and does so even when ScheduleHP is null.
            sprHouseProperty_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
        }

    }
}
