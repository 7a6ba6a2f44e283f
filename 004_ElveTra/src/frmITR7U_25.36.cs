/*
 * Builds parts of an income-tax return JSON object from the form's text boxes and spreadsheet
 * grids, and handles a few capital-gains and donation UI events. GenerteScheduleIE_1_2_3_4 and
 * GenerteScheduleHP each receive the return object by ref. They attach a schedule only when the
 * form holds non-zero data for it; otherwise that property is left untouched. Amounts are read
 * with Conversion.Val, which yields 0 for blank or non-numeric text, and most are rounded to whole
 * numbers. The loop counters i and j are form members rather than locals, so both builders share
 * and overwrite them. The button handlers move values between pop-up panels and grid cells, and
 * hand off to ITRDetailsSheet through the ITRDetailsTag field.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills schedules IE_I to IE_IV in turn, and each block is independent, so any subset may
        /// be created. Because | does not short-circuit, every text box in a condition is parsed
        /// even after one has been found non-zero.
        /// </summary>
        private void GenerteScheduleIE_1_2_3_4(ref ITR7U_25MainJson.ITR7Json ITR7)
        {
            // IE_I is created if any one of its three boxes is non-zero; a negative entry such as
            // "-5" also counts. The other two fields are then written even when they are 0.
            if (Conversion.Val(txtTotRcptVoluntaryContr.Text) != 0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) != 0 | Conversion.Val(txtAccmltnOfInc.Text) != 0)
            {
                ITR7.ScheduleIE_I = new ITR7U_25MainJson.ITR7Json.ScheduleIE_IJson();
                // Math.Round uses banker's rounding by default, so 2.5 becomes 2 and 3.5 becomes 4
                // before the cast to long.
                ITR7.ScheduleIE_I.TotRcptVoluntaryContr = (long)Math.Round(Conversion.Val(txtTotRcptVoluntaryContr.Text));
                ITR7.ScheduleIE_I.AppIncTwrdsObjInstn = (long)Math.Round(Conversion.Val(txtAppIncTwrdsObjInstn.Text));
                ITR7.ScheduleIE_I.AccmltnOfInc = (long)Math.Round(Conversion.Val(txtAccmltnOfInc.Text));
            }

            // Optional ScheduleIE_II
            if (Conversion.Val(txtIE2IncomeFromCG.Text) != 0 | Conversion.Val(txtIE2IncomeFromOS.Text) != 0 | Conversion.Val(txtIE2TotRcptVoluntaryContr.Text) != 0 | Conversion.Val(txtIE2AppIncTwrdsObjInstn.Text) != 0 | Conversion.Val(txtIE2AccmltnOfInc.Text) != 0 | Conversion.Val(txtIE2IncomeFromHP.Text) != 0 | Conversion.Val(txtIE2IncomeFromBP.Text) != 0)
            {
                ITR7.ScheduleIE_II = new ITR7U_25MainJson.ITR7Json.ScheduleIE_IIJson();
                ITR7.ScheduleIE_II.TotRcptVoluntaryContr = (long)Math.Round(Conversion.Val(txtIE2TotRcptVoluntaryContr.Text));
                ITR7.ScheduleIE_II.AppIncTwrdsObjInstn = (long)Math.Round(Conversion.Val(txtIE2AppIncTwrdsObjInstn.Text));
                ITR7.ScheduleIE_II.AccmltnOfInc = (long)Math.Round(Conversion.Val(txtIE2AccmltnOfInc.Text));
                // Only the exact text "Yes" maps to "Y"; blank, "yes" or any other choice gives
                // "N". IIf returns object, hence the ToString conversion.
                ITR7.ScheduleIE_II.AnyIncomeTaxable = Conversions.ToString(Interaction.IIf(cboIE2AnyIncomeTaxable.Text == "Yes", "Y", "N"));
                // Each income flag is "Y" exactly when its amount box is non-zero; for example "0"
                // or "abc" gives Val 0 and so "N". IE_II stores only these flags, not the four
                // amounts themselves.
                if (Conversion.Val(txtIE2IncomeFromHP.Text) != 0)
                {
                    ITR7.ScheduleIE_II.HPIncome = "Y";
                }
                else
                {
                    ITR7.ScheduleIE_II.HPIncome = "N";
                }

                if (Conversion.Val(txtIE2IncomeFromBP.Text) != 0)
                {
                    ITR7.ScheduleIE_II.BPIncome = "Y";
                }
                else
                {
                    ITR7.ScheduleIE_II.BPIncome = "N";
                }

                if (Conversion.Val(txtIE2IncomeFromCG.Text) != 0)
                {
                    ITR7.ScheduleIE_II.CGIncome = "Y";
                }
                else
                {
                    ITR7.ScheduleIE_II.CGIncome = "N";
                }

                if (Conversion.Val(txtIE2IncomeFromOS.Text) != 0)
                {
                    ITR7.ScheduleIE_II.OSIncome = "Y";
                }
                else
                {
                    ITR7.ScheduleIE_II.OSIncome = "N";
                }
            }

            // Optional ScheduleIE_III
            if (sprSchduleIE3_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleIE_III = new ITR7U_25MainJson.ITR7Json.ScheduleIE_IIIJson();
                ITR7.ScheduleIE_III.ScheduleIEIIIDtls = new List<ITR7U_25MainJson.ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson>();
                var loopTo = sprSchduleIE3_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var ScheduleIEIIIDtls = new ITR7U_25MainJson.ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson();
                    // Column 0 is read from the cell's Value, while the address columns use the
                    // displayed Text.
                    ScheduleIEIIIDtls.ObjectiveOfInstitution = Conversions.ToString(sprSchduleIE3_Sheet1.Cells[i, 0].Value);
                    ScheduleIEIIIDtls.FlatDoorBlockNumber = sprSchduleIE3_Sheet1.Cells[i, 1].Text;
                    ScheduleIEIIIDtls.PremisesBuildingName = sprSchduleIE3_Sheet1.Cells[i, 2].Text;
                    ScheduleIEIIIDtls.RoadStreetPostOffice = sprSchduleIE3_Sheet1.Cells[i, 3].Text;
                    ScheduleIEIIIDtls.AreaLocality = sprSchduleIE3_Sheet1.Cells[i, 4].Text;
                    ScheduleIEIIIDtls.TownCityDistrict = sprSchduleIE3_Sheet1.Cells[i, 5].Text;
                    // EncodeState turns the state shown in column 6 into the code stored in the
                    // return.
                    ScheduleIEIIIDtls.StateCode = TPITRMod1.EncodeState(sprSchduleIE3_Sheet1.Cells[i, 6].Text);
                    // Val skips spaces and reads the leading digits, so "123 456" gives 123456.
                    // Any text after the first non-digit is dropped.
                    ScheduleIEIIIDtls.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 7].Text)));
                    ScheduleIEIIIDtls.TotRcptVoluntaryContr = (long)Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 8].Value));
                    ScheduleIEIIIDtls.GovtGrants = (long)Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 9].Value));
                    ScheduleIEIIIDtls.AmountAppliedObj = (long)Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 10].Value));
                    ScheduleIEIIIDtls.BalanceAccumulated = (long)Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 11].Value));
                    // A counted row whose cells are blank still produces an entry, with zeros and
                    // empty strings.
                    ITR7.ScheduleIE_III.ScheduleIEIIIDtls.Add(ScheduleIEIIIDtls);
                }
            }

            // Optional ScheduleIE_IV
            if (sprSchduleIE4_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleIE_IV = new ITR7U_25MainJson.ITR7Json.ScheduleIE_IVJson();
                ITR7.ScheduleIE_IV.ScheduleIEIVDtls = new List<ITR7U_25MainJson.ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson>();
                var loopTo1 = sprSchduleIE4_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var ScheduleIEIVDtls = new ITR7U_25MainJson.ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson();
                    ScheduleIEIVDtls.ObjectiveOfInstitution = Conversions.ToString(sprSchduleIE4_Sheet1.Cells[i, 0].Value);
                    ScheduleIEIVDtls.FlatDoorBlockNumber = sprSchduleIE4_Sheet1.Cells[i, 1].Text;
                    ScheduleIEIVDtls.PremisesBuildingName = sprSchduleIE4_Sheet1.Cells[i, 2].Text;
                    ScheduleIEIVDtls.RoadStreetPostOffice = sprSchduleIE4_Sheet1.Cells[i, 3].Text;
                    ScheduleIEIVDtls.AreaLocality = sprSchduleIE4_Sheet1.Cells[i, 4].Text;
                    ScheduleIEIVDtls.TownCityDistrict = sprSchduleIE4_Sheet1.Cells[i, 5].Text;
                    ScheduleIEIVDtls.StateCode = TPITRMod1.EncodeState(sprSchduleIE4_Sheet1.Cells[i, 6].Text);
                    // Convert.ToInt32 throws OverflowException when the rounded number is outside
                    // the int range, and that stops the whole build.
                    ScheduleIEIVDtls.PinCode = Convert.ToInt32(Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 7].Text)));
                    ScheduleIEIVDtls.GrossAnnualReceipts = (long)Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 8].Value));
                    ScheduleIEIVDtls.AmountAppliedObj = (long)Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 9].Value));
                    ScheduleIEIVDtls.BalanceAccumulated = (long)Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 10].Value));
                    ITR7.ScheduleIE_IV.ScheduleIEIVDtls.Add(ScheduleIEIVDtls);
                }

                // The total comes from txtIE4GrossAnnualReceipt rather than from summing the rows.
                // It therefore agrees with the rows only if that box is kept in step with the
                // grid.
                ITR7.ScheduleIE_IV.SumGrossAnnualReceipts = (long)Math.Round(Conversion.Val(txtIE4GrossAnnualReceipt.Text));
            }
        }

        /// <summary>
        /// Builds ScheduleHP with one entry per property column of sprHouseProperty. Co-owner,
        /// tenant and loan-interest rows are linked to a property by the number in their first
        /// column. Column 0 is skipped, and rows 9, 10, 11 and 16 hold the amounts that decide
        /// whether a column is used.
        /// </summary>
        private void GenerteScheduleHP(ref ITR7U_25MainJson.ITR7Json ITR7)
        {
            // The schedule is created only when the first property column has a non-zero amount in
            // row 9, 10, 11 or 16.
            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[9, 1].Value) != 0 | Conversion.Val(sprHouseProperty_Sheet1.Cells[10, 1].Value) != 0 | Conversion.Val(sprHouseProperty_Sheet1.Cells[11, 1].Value) != 0 | Conversion.Val(sprHouseProperty_Sheet1.Cells[16, 1].Value) != 0)
            {
                ITR7.ScheduleHP = new ITR7U_25MainJson.ITR7Json.ScheduleHPJson();
                ITR7.ScheduleHP.PropertyDetails = new List<ITR7U_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson>();
                var loopTo = sprHouseProperty_Sheet1.ColumnCount - 1;
                // i doubles as the property serial: the column number becomes HPSNo and is the key
                // used in the other grids. A column whose four amounts are all zero is skipped, so
                // serials can have gaps, such as 1 and 3.
                for (i = 1; i <= loopTo; i++)
                {
                    if (Conversion.Val(sprHouseProperty_Sheet1.Cells[9, i].Value) != 0 | Conversion.Val(sprHouseProperty_Sheet1.Cells[10, i].Value) != 0 | Conversion.Val(sprHouseProperty_Sheet1.Cells[11, i].Value) != 0 | Conversion.Val(sprHouseProperty_Sheet1.Cells[16, i].Value) != 0)
                    {
                        var PropertyDetails = new ITR7U_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson();
                        PropertyDetails.HPSNo = Conversions.ToInteger(i.ToString());
                        PropertyDetails.AddressDetailWithZipCode = new ITR7U_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.AddressDetailWithZipCodeJson();
                        PropertyDetails.AddressDetailWithZipCode.AddrDetail = Strings.Trim(sprHouseProperty_Sheet1.Cells[0, i].Text);
                        PropertyDetails.AddressDetailWithZipCode.CityOrTownOrDistrict = Strings.Trim(sprHouseProperty_Sheet1.Cells[1, i].Text);
                        PropertyDetails.AddressDetailWithZipCode.StateCode = TPITRMod1.EncodeState(sprHouseProperty_Sheet1.Cells[2, i].Text);
                        PropertyDetails.AddressDetailWithZipCode.CountryCode = Conversions.ToString(91);
                        PropertyDetails.AddressDetailWithZipCode.PinCode = Convert.ToInt32(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[3, i].Text)));
                        // A blank owner cell defaults to "SE"; otherwise the trimmed cell value is
                        // used as it stands.
                        if (sprHouseProperty_Sheet1.Cells[19, i].Text == "")
                        {
                            PropertyDetails.PropertyOwner = "SE";
                        }
                        else
                        {
                            PropertyDetails.PropertyOwner = Strings.Trim(Conversions.ToString(sprHouseProperty_Sheet1.Cells[19, i].Value)); // Added on 22-07-2025
                        }

                        // The co-owned cell is compared by its upper-cased text, so "True" and
                        // "TRUE" both give "YES" and anything else gives "NO".
                        if (Strings.UCase(sprHouseProperty_Sheet1.Cells[4, i].Text) == "TRUE")
                        {
                            PropertyDetails.PropCoOwnedFlg = "YES";
                        }
                        else
                        {
                            PropertyDetails.PropCoOwnedFlg = "NO";
                        }

                        // The cell holds a fraction that is scaled to a percentage, so 0.5 becomes
                        // 50.
                        PropertyDetails.AssessePercentShareProp = Conversion.Val(sprHouseProperty_Sheet1.Cells[5, i].Value) * 100;
                        // The co-owner list is created whenever that grid has rows, even if none
                        // belong to this property; in that case it stays empty.
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                        {
                            PropertyDetails.CoOwners = new List<ITR7U_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson>();
                            var loopTo1 = sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1;
                            for (j = 0; j <= loopTo1; j++)
                            {
                                if (Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text) == i)
                                {
                                    var CoOwners = new ITR7U_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson();
                                    // CoOwnersSNo is the property number from column 0, not a
                                    // running count, so all co-owners of one property share it.
                                    CoOwners.CoOwnersSNo = Conversions.ToInteger(Conversions.ToString(Conversion.Val(sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Value)));
                                    CoOwners.NameCoOwner = Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text);
                                    // PAN and share are set only when their cells are non-blank;
                                    // otherwise those fields keep their defaults.
                                    if ((Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text) ?? "") != "")
                                    {
                                        CoOwners.PAN_CoOwner = Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text);
                                    }

                                    if (sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text != "")
                                    {
                                        CoOwners.PercentShareProperty = Conversion.Val(sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Value) * 100;
                                    }

                                    PropertyDetails.CoOwners.Add(CoOwners);
                                }
                            }
                        }

                        // Exact text "Self-Occupied" gives "N" and "Deemed let out" gives "D". Any
                        // other text, blank included, gives "Y".
                        if (sprHouseProperty_Sheet1.Cells[6, i].Text == "Self-Occupied")
                        {
                            PropertyDetails.ifLetOut = "N";
                        }
                        else if (sprHouseProperty_Sheet1.Cells[6, i].Text == "Deemed let out")
                        {
                            PropertyDetails.ifLetOut = "D";
                        }
                        else
                        {
                            PropertyDetails.ifLetOut = "Y";
                        }

                        short k;
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            // k counts only this property's tenants, so TenantSNo restarts at 1
                            // for each property.
                            k = 0;
                            // Ticket #18076 Square Bracket is added Occured in ITR 4 / 5 / 6 / 7
                            PropertyDetails.TenantDetails = new List<ITR7U_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson>();
                            var loopTo2 = sprTenantDetails_Sheet1.NonEmptyRowCount - 1;
                            for (j = 0; j <= loopTo2; j++)
                            {
                                if (Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[j, 0].Text) == i)
                                {
                                    var TenantDetails = new ITR7U_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson();
                                    TenantDetails.TenantSNo = Conversions.ToInteger((k + 1).ToString());
                                    TenantDetails.NameofTenant = Strings.Trim(sprTenantDetails_Sheet1.Cells[j, 1].Text);
                                    // The length is checked before trimming, so a PAN with
                                    // surrounding spaces fails the 10-character test and is left
                                    // out.
                                    if (Strings.Len(sprTenantDetails_Sheet1.Cells[j, 2].Text) == 10)
                                    {
                                        TenantDetails.PANofTenant = Strings.Trim(sprTenantDetails_Sheet1.Cells[j, 2].Text);
                                    }

                                    k = (short)(k + 1);
                                    PropertyDetails.TenantDetails.Add(TenantDetails);
                                }
                            }
                        }

                        PropertyDetails.Rentdetails = new ITR7U_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.RentdetailsJson();
                        // Each rent figure is rounded, turned into text and then back into long,
                        // so 1234.5 is stored as 1234. Rows 9 to 18 map in order to these ten
                        // fields.
                        PropertyDetails.Rentdetails.AnnualLetableValue = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[9, i].Value))));
                        PropertyDetails.Rentdetails.RentNotRealized = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[10, i].Value))));
                        PropertyDetails.Rentdetails.LocalTaxes = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[11, i].Value))));
                        PropertyDetails.Rentdetails.TotalUnrealizedAndTax = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[12, i].Value))));
                        PropertyDetails.Rentdetails.BalanceALV = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, i].Value))));
                        PropertyDetails.Rentdetails.ThirtyPercentOfBalance = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, i].Value))));
                        PropertyDetails.Rentdetails.IntOnBorwCap = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[15, i].Value))));
                        PropertyDetails.Rentdetails.TotalDeduct = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[16, i].Value))));
                        PropertyDetails.Rentdetails.ArrearsUnrealizedRentRcvd = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[17, i].Value))));
                        PropertyDetails.Rentdetails.IncomeOfHP = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[18, i].Value))));
                        // Section24B is attached whenever the interest grid has rows, even if none
                        // match this property. In that case the detail list is empty and the total
                        // is 0.
                        if (sprHPInterest_Sheet1.NonEmptyRowCount > 0)
                        {
                            double TotalInterestUs24B = 0;
                            PropertyDetails.Rentdetails.Section24B = new ITR7U_25MainJson.ITR7Json.Section24BJSon();
                            PropertyDetails.Rentdetails.Section24B.Section24BDtls = new List<ITR7U_25MainJson.ITR7Json.Section24BJSon.Section24BDtlsJson>();
                            var loopTo3 = sprHPInterest_Sheet1.NonEmptyRowCount - 1;
                            for (j = 0; j <= loopTo3; j++)
                            {
                                // Unlike the co-owner and tenant loops, this match compares text.
                                // The first column must read exactly "2" for property 2, so "2.0"
                                // or " 2" does not match.
                                if (sprHPInterest_Sheet1.Cells[j, 0].Text == i.ToString())
                                {
                                    var Section24BDtls = new ITR7U_25MainJson.ITR7Json.Section24BJSon.Section24BDtlsJson();
                                    Section24BDtls.LoanTknFrom = Conversions.ToString(sprHPInterest_Sheet1.Cells[j, 1].Value);
                                    Section24BDtls.BankOrInstnName = Strings.Trim(sprHPInterest_Sheet1.Cells[j, 2].Text);
                                    Section24BDtls.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprHPInterest_Sheet1.Cells[j, 3].Text);
                                    // The loan date is written only when the text parses as a
                                    // date, and then in yyyy-MM-dd form; otherwise it stays unset.
                                    if (Information.IsDate(sprHPInterest_Sheet1.Cells[j, 4].Text))
                                    {
                                        Section24BDtls.DateofLoan = Strings.Format(Conversions.ToDate(sprHPInterest_Sheet1.Cells[j, 4].Text), "yyyy-MM-dd");
                                    }

                                    Section24BDtls.TotalLoanAmt = Convert.ToInt64(Math.Round(Conversion.Val(sprHPInterest_Sheet1.Cells[j, 5].Value)));
                                    Section24BDtls.LoanOutstndngAmt = Convert.ToInt64(Math.Round(Conversion.Val(sprHPInterest_Sheet1.Cells[j, 6].Value)));
                                    Section24BDtls.InterestUs24B = Convert.ToInt64(Math.Round(Conversion.Val(sprHPInterest_Sheet1.Cells[j, 7].Value)));
                                    // The total adds the unrounded values and rounds once, so it
                                    // can differ from the sum of the row figures. For example,
                                    // 100.5 and 100.5 give rows of 100 each but a total of 201.
                                    TotalInterestUs24B += Conversion.Val(sprHPInterest_Sheet1.Cells[j, 7].Value);
                                    PropertyDetails.Rentdetails.Section24B.Section24BDtls.Add(Section24BDtls);
                                }
                            }

                            PropertyDetails.Rentdetails.Section24B.TotalInterestUs24B = Convert.ToInt64(Math.Round(TotalInterestUs24B));
                        }

                        ITR7.ScheduleHP.PropertyDetails.Add(PropertyDetails);
                    }
                }

                // These two totals come from text boxes, not from the property entries built
                // above.
                ITR7.ScheduleHP.PassThroghIncome = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtArrearRent25B.Text)));
                ITR7.ScheduleHP.TotalIncomeChargeableUnHP = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtHousePropIncome.Text)));
            }
        }

        // Handles txtUsrIntExp57.TextChanged
        private void txtUsrIntExp57_TextChanged(object sender, EventArgs e)
        {
            // Copies the user's entry verbatim into txtIntExp57 on every text change.
            txtIntExp57.Text = txtUsrIntExp57.Text;
        }

        // Handles txtCorpusFundDonationUS80G2b.TextChanged
        private void txtCorpusFundDonationUS80G2b_TextChanged(object sender, EventArgs e)
        {
            // The sum is recomputed from both boxes, and blank or non-numeric text counts as 0, so
            // "100" and "" give "100".
            txtCorpusFundDonation.Text = Conversions.ToString(Conversion.Val(txtCorpusFundDonationUS80G2b.Text) + Conversion.Val(txtCorpusFundDonationOther80G2b.Text));
        }

        // Handles btnLTCG9.Click
        private void btnLTCG9_Click(object sender, EventArgs e)
        {
            // Closing the panel turns cell (89, 4) into a button cell. Its caption is the raw text
            // and its Value is Val of that text, so "12.50" shows "12.50" and stores 12.5.
            pnlLTCG9.Visible = false;
            var buttonCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
            buttonCell.Text = txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG_Sheet1.Cells[89, 4].CellType = buttonCell;
            sprLTCG_Sheet1.Cells[89, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
        }

        // Handles btnSTCG4.Click
        private void btnSTCG4_Click(object sender, EventArgs e)
        {
            // Works like the long-term handler but writes cell (60, 4), the cell that
            // sprSTCG_ButtonClicked reopens this panel for.
            var buttonCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
            buttonCell.Text = txtSTCGNotChargeableToTaxDTAA.Text;
            sprSTCG_Sheet1.Cells[60, 4].CellType = buttonCell;
            sprSTCG_Sheet1.Cells[60, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
            pnlSTCG4.Visible = false;
            // Recalculation runs with a null sender and args after the cell value is set, so it
            // sees the new amount.
            sprSTCG_Change(null, null);
        }

        // Handles sprSTCG.ButtonClicked
        private void sprSTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Row 60 opens the amount panel at a fixed position and size; any other row opens the
            // shared details group box.
            if (e.Row == 60 ) // TICKET-29530
            {
                pnlSTCG4.BringToFront();
                pnlSTCG4.Visible = true;
                pnlSTCG4.Location = new Point(158, 407);
                pnlSTCG4.Size = new Size(908, 213);
            }

            else
            {
                // Adding the group box to TabPage19 moves it out of its previous parent, which
                // lets one box serve several grids.
                TabPage19.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                // The clicked cell's Tag is stored in ITRDetailsTag before ITRDetailsSheet is
                // called, so the form field holds the current selection.
                ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        // Handles sprSTCGLand.ButtonClicked
        private void sprSTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage19.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // Only rows 11 and 13 set a tag. A click on any other button row leaves ITRDetailsTag
            // as an earlier click set it.
            if (e.Row == 11)
            {
                ITRDetailsTag = "STCG_LandDed";
            }
            else if (e.Row == 13)
            {
                ITRDetailsTag = "STCG_Land";
            }

            ITRDetailsSheet();
        }
    }
}
