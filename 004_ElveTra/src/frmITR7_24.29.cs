using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Drawing;
using System.Windows.Forms;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread.CellType;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Fills the four IE schedules in order. Every amount goes through Conversion.Val, which
        /// yields 0 for blank or non-numeric text and reads only the leading number (for example
        /// "12abc" gives 12). Math.Round then uses banker's rounding before the cast to long, so
        /// 2.5 becomes 2 and 3.5 becomes 4.
        /// </summary>
        private void GenerteScheduleIE_1_2_3_4(ref ITR7_24MainJson.ITR7Json ITR7)
        {
            // Schedule IE_I is created only if at least one of its three boxes is nonzero. A
            // negative value also counts as nonzero.
            if (Conversion.Val(txtTotRcptVoluntaryContr.Text) != 0d || Conversion.Val(txtAppIncTwrdsObjInstn.Text) != 0d || Conversion.Val(txtAccmltnOfInc.Text) != 0d)
            {
                ITR7.ScheduleIE_I = new ITR7_24MainJson.ITR7Json.ScheduleIE_IJson();
                ITR7.ScheduleIE_I.TotRcptVoluntaryContr = (long)Math.Round(Conversion.Val(txtTotRcptVoluntaryContr.Text));
                ITR7.ScheduleIE_I.AppIncTwrdsObjInstn = (long)Math.Round(Conversion.Val(txtAppIncTwrdsObjInstn.Text));
                ITR7.ScheduleIE_I.AccmltnOfInc = (long)Math.Round(Conversion.Val(txtAccmltnOfInc.Text));
            }

            // The gate also checks the four head-of-income boxes, but their amounts are never
            // copied. They only drive the Y/N flags below.
            if (Conversion.Val(txtIE2IncomeFromCG.Text) != 0d || Conversion.Val(txtIE2IncomeFromOS.Text) != 0d || Conversion.Val(txtIE2TotRcptVoluntaryContr.Text) != 0d || Conversion.Val(txtIE2AppIncTwrdsObjInstn.Text) != 0d || Conversion.Val(txtIE2AccmltnOfInc.Text) != 0d || Conversion.Val(txtIE2IncomeFromHP.Text) != 0d || Conversion.Val(txtIE2IncomeFromBP.Text) != 0d)
            {
                ITR7.ScheduleIE_II = new ITR7_24MainJson.ITR7Json.ScheduleIE_IIJson();
                ITR7.ScheduleIE_II.TotRcptVoluntaryContr = (long)Math.Round(Conversion.Val(txtIE2TotRcptVoluntaryContr.Text));
                ITR7.ScheduleIE_II.AppIncTwrdsObjInstn = (long)Math.Round(Conversion.Val(txtIE2AppIncTwrdsObjInstn.Text));
                ITR7.ScheduleIE_II.AccmltnOfInc = (long)Math.Round(Conversion.Val(txtIE2AccmltnOfInc.Text));
                // The comparison is case-sensitive, and IIf evaluates both branches. Only the
                // exact text "Yes" gives "Y"; anything else, including an empty combo, gives "N".
                ITR7.ScheduleIE_II.AnyIncomeTaxable = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboIE2AnyIncomeTaxable.Text, "Yes", false) == 0, "Y", "N"));
                // Each income flag is "Y" whenever the matching box parses to a nonzero value,
                // negative amounts included, and "N" otherwise.
                if (Conversion.Val(txtIE2IncomeFromHP.Text) != 0d)
                {
                    ITR7.ScheduleIE_II.HPIncome = "Y";
                }
                else
                {
                    ITR7.ScheduleIE_II.HPIncome = "N";
                }

                if (Conversion.Val(txtIE2IncomeFromBP.Text) != 0d)
                {
                    ITR7.ScheduleIE_II.BPIncome = "Y";
                }
                else
                {
                    ITR7.ScheduleIE_II.BPIncome = "N";
                }

                if (Conversion.Val(txtIE2IncomeFromCG.Text) != 0d)
                {
                    ITR7.ScheduleIE_II.CGIncome = "Y";
                }
                else
                {
                    ITR7.ScheduleIE_II.CGIncome = "N";
                }

                if (Conversion.Val(txtIE2IncomeFromOS.Text) != 0d)
                {
                    ITR7.ScheduleIE_II.OSIncome = "Y";
                }
                else
                {
                    ITR7.ScheduleIE_II.OSIncome = "N";
                }
            }

            // Rows are read from index 0 up to NonEmptyRowCount - 1. The schedule and its list
            // exist only when that count is positive.
            if (sprSchduleIE3_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleIE_III = new ITR7_24MainJson.ITR7Json.ScheduleIE_IIIJson();
                ITR7.ScheduleIE_III.ScheduleIEIIIDtls = new List<ITR7_24MainJson.ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson>();
                i = 0;
                // The count is at least 1 inside this branch, so the checked subtraction cannot
                // overflow.
                var loopTo = checked(sprSchduleIE3_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo; i++)
                {
                    var tempScheduleIE3 = new ITR7_24MainJson.ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson();
                    // Address columns are taken from the displayed Text, while the amount columns
                    // further down are taken from the cell Value. Either way, an empty amount cell
                    // parses to 0.
                    tempScheduleIE3.ObjectiveOfInstitution = Conversions.ToString(sprSchduleIE3_Sheet1.Cells[i, 0].Value);
                    tempScheduleIE3.FlatDoorBlockNumber = sprSchduleIE3_Sheet1.Cells[i, 1].Text;
                    tempScheduleIE3.PremisesBuildingName = sprSchduleIE3_Sheet1.Cells[i, 2].Text;
                    tempScheduleIE3.RoadStreetPostOffice = sprSchduleIE3_Sheet1.Cells[i, 3].Text;
                    tempScheduleIE3.AreaLocality = sprSchduleIE3_Sheet1.Cells[i, 4].Text;
                    tempScheduleIE3.TownCityDistrict = sprSchduleIE3_Sheet1.Cells[i, 5].Text;
                    tempScheduleIE3.StateCode = TPITRMod1.EncodeState(sprSchduleIE3_Sheet1.Cells[i, 6].Text);
                    // Because Val stops at the first non-numeric character, a PIN typed with an
                    // inner space becomes only its leading digits.
                    tempScheduleIE3.PinCode = (long)Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 7].Text));
                    tempScheduleIE3.TotRcptVoluntaryContr = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE3_Sheet1.Cells[i, 8].Value)));
                    tempScheduleIE3.GovtGrants = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE3_Sheet1.Cells[i, 9].Value)));
                    tempScheduleIE3.AmountAppliedObj = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE3_Sheet1.Cells[i, 10].Value)));
                    tempScheduleIE3.BalanceAccumulated = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE3_Sheet1.Cells[i, 11].Value)));
                    ITR7.ScheduleIE_III.ScheduleIEIIIDtls.Add(tempScheduleIE3);
                }
            }

            if (sprSchduleIE4_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleIE_IV = new ITR7_24MainJson.ITR7Json.ScheduleIE_IVJson();
                ITR7.ScheduleIE_IV.ScheduleIEIVDtls = new List<ITR7_24MainJson.ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson>();
                i = 0;
                var loopTo1 = checked(sprSchduleIE4_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo1; i++)
                {
                    var tempScheduleIE4 = new ITR7_24MainJson.ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson();
                    tempScheduleIE4.ObjectiveOfInstitution = Conversions.ToString(sprSchduleIE4_Sheet1.Cells[i, 0].Value);
                    tempScheduleIE4.FlatDoorBlockNumber = sprSchduleIE4_Sheet1.Cells[i, 1].Text;
                    tempScheduleIE4.PremisesBuildingName = sprSchduleIE4_Sheet1.Cells[i, 2].Text;
                    tempScheduleIE4.RoadStreetPostOffice = sprSchduleIE4_Sheet1.Cells[i, 3].Text;
                    tempScheduleIE4.AreaLocality = sprSchduleIE4_Sheet1.Cells[i, 4].Text;
                    tempScheduleIE4.TownCityDistrict = sprSchduleIE4_Sheet1.Cells[i, 5].Text;
                    tempScheduleIE4.StateCode = TPITRMod1.EncodeState(sprSchduleIE4_Sheet1.Cells[i, 6].Text);
                    // Here the PIN is rounded into an int, whereas the IE III loop casts it to
                    // long.
                    tempScheduleIE4.PinCode = (int)Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 7].Text));
                    tempScheduleIE4.GrossAnnualReceipts = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE4_Sheet1.Cells[i, 8].Value)));
                    tempScheduleIE4.AmountAppliedObj = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE4_Sheet1.Cells[i, 9].Value)));
                    tempScheduleIE4.BalanceAccumulated = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE4_Sheet1.Cells[i, 10].Value)));
                    ITR7.ScheduleIE_IV.ScheduleIEIVDtls.Add(tempScheduleIE4);
                }

                // The total is taken from the text box as entered, not summed from the rows added
                // above.
                ITR7.ScheduleIE_IV.SumGrossAnnualReceipts = (long)Math.Round(Conversion.Val(txtIE4GrossAnnualReceipt.Text));
            }
        }

        /// <summary>
        /// Builds Schedule HP from the house-property sheet. Each column from 1 onward is one
        /// property, and rows hold its fields: 0 to 3 for the address, 4 for co-owned, 5 for the
        /// share, 6 for the let-out status, 9 to 18 for the rent figures and 19 for the owner.
        /// Co-owner and tenant rows on separate sheets are linked to a property by the property's
        /// column number in their column 0.
        /// </summary>
        private void GenerteScheduleHP(ref ITR7_24MainJson.ITR7Json ITR7)
        {
            // Only column 1 is tested here. The schedule is built only when the first property
            // column has a nonzero value in row 9, 10, 11 or 16, and after that each column is
            // tested again on its own.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, 1].Value)) != 0d || Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, 1].Value)) != 0d || Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, 1].Value)) != 0d || Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, 1].Value)) != 0d)
            {
                ITR7.ScheduleHP = new ITR7_24MainJson.ITR7Json.ScheduleHPJson();
                ITR7.ScheduleHP.PropertyDetails = new List<ITR7_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson>();
                i = 1;
                // Column 0 is skipped, so property data starts at column 1.
                var loopTo = (int)sprHouseProperty_Sheet1.ColumnCount - 1;
                for (i = 1; i <= loopTo; i++)
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, i].Value)) != 0d || Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, i].Value)) != 0d || Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, i].Value)) != 0d || Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, i].Value)) != 0d)
                    {
                        var tempScheduleHP = new ITR7_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson();
                        // The serial number is the column index itself. If properties sit in
                        // columns 1 and 3 with column 2 empty, the output numbers are 1 and 3.
                        tempScheduleHP.HPSNo = Conversions.ToInteger(i.ToString());
                        tempScheduleHP.AddressDetailWithZipCode = new ITR7_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.AddressDetailWithZipCodeJson();
                        tempScheduleHP.AddressDetailWithZipCode.AddrDetail = Strings.Trim(sprHouseProperty_Sheet1.Cells[0, i].Text);
                        tempScheduleHP.AddressDetailWithZipCode.CityOrTownOrDistrict = Strings.Trim(sprHouseProperty_Sheet1.Cells[1, i].Text);
                        tempScheduleHP.AddressDetailWithZipCode.StateCode = TPITRMod1.EncodeState(sprHouseProperty_Sheet1.Cells[2, i].Text);
                        // The country code is always the text "91" for every property.
                        tempScheduleHP.AddressDetailWithZipCode.CountryCode = Conversions.ToString(91);
                        tempScheduleHP.AddressDetailWithZipCode.PinCode = (int)Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[3, i].Text));
                        // A blank owner cell defaults to "SE". Otherwise the trimmed cell value is
                        // used.
                        if (string.IsNullOrEmpty(sprHouseProperty_Sheet1.Cells[19, i].Text))
                        {
                            tempScheduleHP.PropertyOwner = "SE";
                        }
                        else
                        {
                            tempScheduleHP.PropertyOwner = Strings.Trim(Conversions.ToString(sprHouseProperty_Sheet1.Cells[19, i].Value));
                        }

                        // The co-owned cell's text is upper-cased before it is compared with
                        // "TRUE". Any other text, including empty, gives "NO".
                        if (Strings.UCase(sprHouseProperty_Sheet1.Cells[4, i].Text) == "TRUE")
                        {
                            tempScheduleHP.PropCoOwnedFlg = "YES";
                        }
                        else
                        {
                            tempScheduleHP.PropCoOwnedFlg = "NO";
                        }

                        // The share cell holds a fraction, so 0.5 becomes 50.
                        tempScheduleHP.AssessePercentShareProp = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[5, i].Value)) * 100d;
                        // The co-owner list is created for every property whenever the co-owner
                        // sheet has any rows. A property with no matching rows therefore gets an
                        // empty list, not a missing one.
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                        {
                            tempScheduleHP.CoOwners = new List<ITR7_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson>();
                            j = 0;
                            var loopTo1 = checked(sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1);
                            for (j = 0; j <= loopTo1; j++)
                            {
                                if (Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text) == i)
                                {
                                    var tempCoOwnerssScheduleHP = new ITR7_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson();
                                    // The co-owner serial is the property number from column 0,
                                    // not a running count. All co-owners of property 2 get serial
                                    // 2.
                                    tempCoOwnerssScheduleHP.CoOwnersSNo = Conversions.ToInteger(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Value))));
                                    tempCoOwnerssScheduleHP.NameCoOwner = Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text);
                                    // PAN and percentage are set only when their cells are not
                                    // blank. Otherwise those fields stay at their defaults.
                                    if (!string.IsNullOrEmpty(Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text)))
                                    {
                                        tempCoOwnerssScheduleHP.PAN_CoOwner = Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text);
                                    }

                                    if (!string.IsNullOrEmpty(sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text))
                                    {
                                        tempCoOwnerssScheduleHP.PercentShareProperty = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Value)) * 100d;
                                    }

                                    tempScheduleHP.CoOwners.Add(tempCoOwnerssScheduleHP);
                                }
                            }
                        }

                        // The match is exact and case-sensitive: "Self-Occupied" gives N and
                        // "Deemed let out" gives D. Any other text, including a blank cell, is
                        // treated as let out (Y).
                        if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[6, i].Text, "Self-Occupied", false) == 0)
                        {
                            tempScheduleHP.ifLetOut = "N";
                        }
                        else if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[6, i].Text, "Deemed let out", false) == 0)
                        {
                            tempScheduleHP.ifLetOut = "D";
                        }
                        else
                        {
                            tempScheduleHP.ifLetOut = "Y";
                        }

                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            // z counts matching tenants for this property only, so tenant serials
                            // restart at 1 for each property. Two tenant rows tagged 3 give
                            // serials 1 and 2 for property 3.
                            short z = 0;
                            tempScheduleHP.TenantDetails = new List<ITR7_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson>();
                            j = 0;
                            var loopTo2 = checked(sprTenantDetails_Sheet1.NonEmptyRowCount - 1);
                            for (j = 0; j <= loopTo2; j++)
                            {
                                if (Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[j, 0].Text) == i)
                                {
                                    var tempTenantScheduleHP = new ITR7_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson();
                                    tempTenantScheduleHP.TenantSNo = Conversions.ToInteger(checked((short)(z + 1)).ToString());
                                    tempTenantScheduleHP.NameofTenant = Strings.Trim(sprTenantDetails_Sheet1.Cells[j, 1].Text);
                                    // A tenant PAN is copied only when the untrimmed text is
                                    // exactly 10 characters long. Any other length leaves it
                                    // unset.
                                    if (Strings.Len(sprTenantDetails_Sheet1.Cells[j, 2].Text) == 10)
                                    {
                                        tempTenantScheduleHP.PANofTenant = Strings.Trim(sprTenantDetails_Sheet1.Cells[j, 2].Text);
                                    }

                                    z = checked((short)(z + 1));
                                    tempScheduleHP.TenantDetails.Add(tempTenantScheduleHP);
                                }
                            }
                        }

                        tempScheduleHP.Rentdetails = new ITR7_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.RentdetailsJson();
                        // Rows 9 to 18 of the column map in order to the rent details. Each value
                        // is parsed by Val, turned into text and parsed back to a whole number by
                        // ToLong, so a blank cell gives 0.
                        tempScheduleHP.Rentdetails.AnnualLetableValue = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, i].Value))));
                        tempScheduleHP.Rentdetails.RentNotRealized = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, i].Value))));
                        tempScheduleHP.Rentdetails.LocalTaxes = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, i].Value))));
                        tempScheduleHP.Rentdetails.TotalUnrealizedAndTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[12, i].Value))));
                        tempScheduleHP.Rentdetails.BalanceALV = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, i].Value))));
                        tempScheduleHP.Rentdetails.ThirtyPercentOfBalance = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, i].Value))));
                        tempScheduleHP.Rentdetails.IntOnBorwCap = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, i].Value))));
                        tempScheduleHP.Rentdetails.TotalDeduct = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, i].Value))));
                        tempScheduleHP.Rentdetails.ArrearsUnrealizedRentRcvd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[17, i].Value))));
                        tempScheduleHP.Rentdetails.IncomeOfHP = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[18, i].Value))));
                        ITR7.ScheduleHP.PropertyDetails.Add(tempScheduleHP);
                    }
                }

                // The schedule totals come from two text boxes and are not summed from the
                // properties added above.
                ITR7.ScheduleHP.PassThroghIncome = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtArrearRent25B.Text)));
                ITR7.ScheduleHP.TotalIncomeChargeableUnHP = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtHousePropIncome.Text)));
            }
        }

        /// <summary>
        /// Mirrors the typed interest expense into txtIntExp57 on every keystroke.
        /// </summary>
        private void txtUsrIntExp57_TextChanged(object sender, EventArgs e)
        {
            txtIntExp57.Text = txtUsrIntExp57.Text;
        }
        /// <summary>
        /// Sets the corpus-donation total to the sum of the two 80G(2)(b) boxes, for example 1000
        /// and 500 giving "1500". A blank box counts as 0. Only edits to this box trigger the
        /// recalculation here.
        /// </summary>
        private void txtCorpusFundDonationUS80G2b_TextChanged(object sender, EventArgs e)
        {
            txtCorpusFundDonation.Text = Conversions.ToString(Conversion.Val(txtCorpusFundDonationUS80G2b.Text) + Conversion.Val(txtCorpusFundDonationOther80G2b.Text));
        }
        /// <summary>
        /// Row 57 opens the DTAA panel at a fixed position and size. Every other button row opens
        /// the shared details group, keyed by the clicked cell's Tag.
        /// </summary>
        private void sprSTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (e.Row == 57)
            {
                pnlSTCG4.BringToFront();
                pnlSTCG4.Visible = true;
                pnlSTCG4.Location = new Point(158, 407);
                pnlSTCG4.Size = new Size(908, 213);
            }
            else
            {
                // Adding the group box to TabPage19 re-parents it there, because a WinForms
                // control has only one parent. The same box is shared with the other sheets'
                // handlers.
                TabPage19.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                // The tag is stored before ITRDetailsSheet is called, so it is in place when that
                // method runs.
                ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }
        private void sprSTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage19.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // Only rows 11 and 13 set a tag. A click on any other button row leaves ITRDetailsTag
            // at whatever value a previous click left.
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
        /// <summary>
        /// Hides the DTAA panel and writes its amount back into the LTCG sheet at row 105, column
        /// 4. The cell becomes a button whose caption is the raw text and whose Value is the parsed
        /// number.
        /// </summary>
        private void btnLTCG9_Click(object sender, EventArgs e)
        {
            pnlLTCG9.Visible = false;
            var btn = new ButtonCellType();
            btn.Text = txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG_Sheet1.Cells[105, 4].CellType = btn;
            sprLTCG_Sheet1.Cells[105, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
        }
        /// <summary>
        /// Does the same for the STCG sheet at row 57, column 4, the row whose button opens this
        /// panel.
        /// </summary>
        private void btnSTCG4_Click(object sender, EventArgs e)
        {
            var btn = new ButtonCellType();
            btn.Text = txtSTCGNotChargeableToTaxDTAA.Text;
            sprSTCG_Sheet1.Cells[57, 4].CellType = btn;
            sprSTCG_Sheet1.Cells[57, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
            pnlSTCG4.Visible = false;
            // Reruns the STCG change handler with null arguments so the figures that depend on the
            // new value are recomputed at once.
            sprSTCG_Change(null, null);
        }
        /// <summary>
        /// Sets row 96 from rows 94 and 95 in column 4, then recalculates the capital-gains totals
        /// through CalculateTotalCG.
        /// </summary>
        private void sprLTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // When row 94 is positive, the result is clamped at zero. For example, 1000 less 1500
            // gives 0, while 1000 less 300 gives 700.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)) > 0d)
            {
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[95, 4].Value)) >= Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)))
                {
                    sprLTCG_Sheet1.Cells[96, 4].Value = 0;
                }
                else
                {
                    sprLTCG_Sheet1.Cells[96, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[95, 4].Value));
                }
            }
            else
            {
                // When row 94 is zero or negative, the difference is stored unclamped. For
                // example, -200 less 100 gives -300.
                sprLTCG_Sheet1.Cells[96, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[95, 4].Value));
            }

            CalculateTotalCG();
        }
    }
}
