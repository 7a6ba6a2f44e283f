/*
 * Copies figures from the form's text boxes and FarPoint grids into the ITR7 JSON object's
 * Schedule IE parts and Schedule HP, and handles several small UI events for the capital-gains and
 * donation inputs. Each schedule object is created and filled only when at least one of its inputs
 * is nonzero or its grid has rows, so an all-blank schedule leaves the ITR7 object as it was. The
 * house-property grid holds one property per column, and its co-owner, tenant and loan-interest
 * grids point back to a property through the property number in their first column. The loop
 * counters i and j are declared outside these methods, so every loop here writes to that shared
 * state. The button handlers either open a detail panel or write a typed amount back into a grid
 * button cell and trigger recalculation.
 */
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Data.OleDb;
using OW = Microsoft.Office.Interop.Word;

namespace ElveTra {
    public partial class frmITR7_26 {
        /// <summary>
        /// Builds up to four IE sub-schedules independently. Each one is assigned only when its own
        /// inputs are present, so a caller can receive any mix of them.
        /// </summary>
        private void GenerteScheduleIE_1_2_3_4(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7) {
            // Uses the non-short-circuit | so all three boxes are always parsed. Conversion.Val
            // returns 0 for blank or non-numeric text, so empty boxes count as zero.
            if (Conversion.Val(txtTotRcptVoluntaryContr.Text) != 0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) != 0 | Conversion.Val(txtAccmltnOfInc.Text) != 0) {
                ITR7.ScheduleIE_I = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleIE_IJson();
                // Math.Round defaults to banker's rounding before the cast, so 2.5 becomes 2 and
                // 3.5 becomes 4.
                ITR7.ScheduleIE_I.TotRcptVoluntaryContr = (long)Math.Round(Conversion.Val(txtTotRcptVoluntaryContr.Text));
                ITR7.ScheduleIE_I.AppIncTwrdsObjInstn = (long)Math.Round(Conversion.Val(txtAppIncTwrdsObjInstn.Text));
                ITR7.ScheduleIE_I.AccmltnOfInc = (long)Math.Round(Conversion.Val(txtAccmltnOfInc.Text));
            }
            // Any of seven boxes being nonzero creates IE_II. The HP, BP, CG and OS amounts only
            // drive the Y/N flags below and are not stored themselves.
            if (Conversion.Val(txtIE2IncomeFromCG.Text) != 0 | Conversion.Val(txtIE2IncomeFromOS.Text) != 0 | Conversion.Val(txtIE2TotRcptVoluntaryContr.Text) != 0 | Conversion.Val(txtIE2AppIncTwrdsObjInstn.Text) != 0 | Conversion.Val(txtIE2AccmltnOfInc.Text) != 0 | Conversion.Val(txtIE2IncomeFromHP.Text) != 0 | Conversion.Val(txtIE2IncomeFromBP.Text) != 0) {
                ITR7.ScheduleIE_II = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleIE_IIJson();
                ITR7.ScheduleIE_II.TotRcptVoluntaryContr = (long)Math.Round(Conversion.Val(txtIE2TotRcptVoluntaryContr.Text));
                ITR7.ScheduleIE_II.AppIncTwrdsObjInstn = (long)Math.Round(Conversion.Val(txtIE2AppIncTwrdsObjInstn.Text));
                ITR7.ScheduleIE_II.AccmltnOfInc = (long)Math.Round(Conversion.Val(txtIE2AccmltnOfInc.Text));
                // The comparison is case-sensitive, so only the exact text "Yes" yields "Y".
                // Anything else, including "yes" or a blank combo, yields "N".
                ITR7.ScheduleIE_II.AnyIncomeTaxable = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboIE2AnyIncomeTaxable.Text, "Yes", false) == 0, "Y", "N"));
                // The flag is "Y" for any nonzero amount, including a negative one.
                if (Conversion.Val(txtIE2IncomeFromHP.Text) != 0) {
                    ITR7.ScheduleIE_II.HPIncome = "Y";
                } else {
                    ITR7.ScheduleIE_II.HPIncome = "N";
                }
                if (Conversion.Val(txtIE2IncomeFromBP.Text) != 0) {
                    ITR7.ScheduleIE_II.BPIncome = "Y";
                } else {
                    ITR7.ScheduleIE_II.BPIncome = "N";
                }
                if (Conversion.Val(txtIE2IncomeFromCG.Text) != 0) {
                    ITR7.ScheduleIE_II.CGIncome = "Y";
                } else {
                    ITR7.ScheduleIE_II.CGIncome = "N";
                }
                if (Conversion.Val(txtIE2IncomeFromOS.Text) != 0) {
                    ITR7.ScheduleIE_II.OSIncome = "Y";
                } else {
                    ITR7.ScheduleIE_II.OSIncome = "N";
                }
            }
            // Rows 0 through NonEmptyRowCount-1 are read in grid order, and each row becomes one
            // detail entry.
            if (sprSchduleIE3_Sheet1.NonEmptyRowCount > 0) {
                ITR7.ScheduleIE_III = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleIE_IIIJson();
                ITR7.ScheduleIE_III.ScheduleIEIIIDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson>();
                for (i = 0; i <= sprSchduleIE3_Sheet1.NonEmptyRowCount - 1; i++) {
                    var objScheduleIE_II = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson();
                    // Amount columns are read from Value rather than Text. Formatted text such as
                    // "1,000" would give 1 through Val, because Val stops at the comma.
                    objScheduleIE_II.ObjectiveOfInstitution = Conversions.ToString(sprSchduleIE3_Sheet1.Cells[i, 0].Value);
                    objScheduleIE_II.FlatDoorBlockNumber = sprSchduleIE3_Sheet1.Cells[i, 1].Text;
                    objScheduleIE_II.PremisesBuildingName = sprSchduleIE3_Sheet1.Cells[i, 2].Text;
                    objScheduleIE_II.RoadStreetPostOffice = sprSchduleIE3_Sheet1.Cells[i, 3].Text;
                    objScheduleIE_II.AreaLocality = sprSchduleIE3_Sheet1.Cells[i, 4].Text;
                    objScheduleIE_II.TownCityDistrict = sprSchduleIE3_Sheet1.Cells[i, 5].Text;
                    objScheduleIE_II.StateCode = TPITRMod1.EncodeState(sprSchduleIE3_Sheet1.Cells[i, 6].Text);
                    // The PIN is parsed from the cell text. Here it is cast to long, while the
                    // IE_IV loop below casts it to int.
                    objScheduleIE_II.PinCode = (long)Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 7].Text));
                    objScheduleIE_II.TotRcptVoluntaryContr = (long)Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 8].Value));
                    objScheduleIE_II.GovtGrants = (long)Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 9].Value));
                    objScheduleIE_II.AmountAppliedObj = (long)Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 10].Value));
                    objScheduleIE_II.BalanceAccumulated = (long)Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 11].Value));
                    ITR7.ScheduleIE_III.ScheduleIEIIIDtls.Add(objScheduleIE_II);
                }
            }
            if (sprSchduleIE4_Sheet1.NonEmptyRowCount > 0) {
                ITR7.ScheduleIE_IV = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleIE_IVJson();
                ITR7.ScheduleIE_IV.ScheduleIEIVDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson>();
                for (i = 0; i <= sprSchduleIE4_Sheet1.NonEmptyRowCount - 1; i++) {
                    var objScheduleIE_IV = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson();
                    objScheduleIE_IV.ObjectiveOfInstitution = Conversions.ToString(sprSchduleIE4_Sheet1.Cells[i, 0].Value);
                    objScheduleIE_IV.FlatDoorBlockNumber = sprSchduleIE4_Sheet1.Cells[i, 1].Text;
                    objScheduleIE_IV.PremisesBuildingName = sprSchduleIE4_Sheet1.Cells[i, 2].Text;
                    objScheduleIE_IV.RoadStreetPostOffice = sprSchduleIE4_Sheet1.Cells[i, 3].Text;
                    objScheduleIE_IV.AreaLocality = sprSchduleIE4_Sheet1.Cells[i, 4].Text;
                    objScheduleIE_IV.TownCityDistrict = sprSchduleIE4_Sheet1.Cells[i, 5].Text;
                    objScheduleIE_IV.StateCode = TPITRMod1.EncodeState(sprSchduleIE4_Sheet1.Cells[i, 6].Text);
                    // Same column layout as the IE_III grid, except that column 8 is gross annual
                    // receipts and there is no government-grants column.
                    objScheduleIE_IV.PinCode = (int)Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 7].Text));
                    objScheduleIE_IV.GrossAnnualReceipts = (long)Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 8].Value));
                    objScheduleIE_IV.AmountAppliedObj = (long)Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 9].Value));
                    objScheduleIE_IV.BalanceAccumulated = (long)Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 10].Value));
                    ITR7.ScheduleIE_IV.ScheduleIEIVDtls.Add(objScheduleIE_IV);
                }
                // The total is taken from txtIE4GrossAnnualReceipt, not summed from the rows added
                // above.
                ITR7.ScheduleIE_IV.SumGrossAnnualReceipts = (long)Math.Round(Conversion.Val(txtIE4GrossAnnualReceipt.Text));
            }
        }
        /// <summary>
        /// The house-property grid has fixed rows: 0 to 3 hold the address, 4 the co-owned flag, 5
        /// the share, 6 the occupancy type, 9 to 18 the rent figures, and 19 the owner. Properties
        /// occupy columns from 1 upward.
        /// </summary>
        private void GenerteScheduleHP(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7) {
            // The whole schedule is built only when column 1 has a nonzero value in row 9, 10, 11
            // or 16. Later columns are then checked one by one.
            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[9, 1].Value) != 0 | Conversion.Val(sprHouseProperty_Sheet1.Cells[10, 1].Value) != 0 | Conversion.Val(sprHouseProperty_Sheet1.Cells[11, 1].Value) != 0 | Conversion.Val(sprHouseProperty_Sheet1.Cells[16, 1].Value) != 0) {
                ITR7.ScheduleHP = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleHPJson();
                ITR7.ScheduleHP.PropertyDetails = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson>();
                // A column is exported only if one of the same four rows is nonzero. HPSNo is the
                // column index, so if columns 1 and 3 qualify but 2 does not, the numbers are 1
                // and 3.
                for (i = 1; i <= sprHouseProperty_Sheet1.ColumnCount - 1; i++) {
                    if (Conversion.Val(sprHouseProperty_Sheet1.Cells[9, i].Value) != 0 | Conversion.Val(sprHouseProperty_Sheet1.Cells[10, i].Value) != 0 | Conversion.Val(sprHouseProperty_Sheet1.Cells[11, i].Value) != 0 | Conversion.Val(sprHouseProperty_Sheet1.Cells[16, i].Value) != 0) {
                        var objPropertyDetails = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson();
                        objPropertyDetails.HPSNo = Conversions.ToInteger(i.ToString());
                        objPropertyDetails.AddressDetailWithZipCode = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.AddressDetailWithZipCodeJson();
                        objPropertyDetails.AddressDetailWithZipCode.AddrDetail = Strings.Trim(sprHouseProperty_Sheet1.Cells[0, i].Text);
                        objPropertyDetails.AddressDetailWithZipCode.CityOrTownOrDistrict = Strings.Trim(sprHouseProperty_Sheet1.Cells[1, i].Text);
                        objPropertyDetails.AddressDetailWithZipCode.StateCode = TPITRMod1.EncodeState(sprHouseProperty_Sheet1.Cells[2, i].Text);
                        // The country code is fixed at 91, passed as the string "91".
                        objPropertyDetails.AddressDetailWithZipCode.CountryCode = Conversions.ToString(91);
                        objPropertyDetails.AddressDetailWithZipCode.PinCode = (int)Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[3, i].Text));
                        // A blank owner cell defaults to "SE". Otherwise the trimmed cell value is
                        // used.
                        if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[19, i].Text, "", false) == 0) {
                            objPropertyDetails.PropertyOwner = "SE";
                        } else {
                            objPropertyDetails.PropertyOwner = Strings.Trim(Conversions.ToString(sprHouseProperty_Sheet1.Cells[19, i].Value));
                        }
                        // The text is upper-cased before comparing, so a cell showing "True" or
                        // "true" gives "YES". Anything else gives "NO".
                        if (Operators.CompareString(Strings.UCase(sprHouseProperty_Sheet1.Cells[4, i].Text), "TRUE", false) == 0) {
                            objPropertyDetails.PropCoOwnedFlg = "YES";
                        } else {
                            objPropertyDetails.PropCoOwnedFlg = "NO";
                        }
                        // The cell holds a fraction, so 0.5 is sent as 50.
                        objPropertyDetails.AssessePercentShareProp = Conversion.Val(sprHouseProperty_Sheet1.Cells[5, i].Value) * 100;
                        // The list is created whenever the co-owner grid has rows, even if none
                        // belong to this property, which leaves it empty.
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0) {
                            objPropertyDetails.CoOwners = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson>();
                            for (j = 0; j <= sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1; j++) {
                                if (Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text) == i) {
                                    var objopw = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson();
                                    // CoOwnersSNo is the property number read from column 0, not
                                    // the co-owner's position. Every co-owner of property 2
                                    // therefore gets 2.
                                    objopw.CoOwnersSNo = Conversions.ToInteger(Conversions.ToString(Conversion.Val(sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Value)));
                                    objopw.NameCoOwner = Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text);
                                    if (Operators.CompareString(Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text), "", false) != 0) {
                                        objopw.PAN_CoOwner = Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text);
                                    }
                                    if (Operators.CompareString(sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text, "", false) != 0) {
                                        // The share is stored as a fraction and scaled, so 0.25
                                        // becomes 25. It is left unset when the cell text is
                                        // blank.
                                        objopw.PercentShareProperty = Conversion.Val(sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Value) * 100;
                                    }
                                    objPropertyDetails.CoOwners.Add(objopw);
                                }
                            }
                        }
                        // Exact, case-sensitive matches map to "N" and "D". Any other text,
                        // including blank, is treated as let out ("Y").
                        if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[6, i].Text, "Self-Occupied", false) == 0) {
                            objPropertyDetails.ifLetOut = "N";
                        } else if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[6, i].Text, "Deemed let out", false) == 0) {
                            objPropertyDetails.ifLetOut = "D";
                        } else {
                            objPropertyDetails.ifLetOut = "Y";
                        }
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0) {
                            // n counts only the tenants matched to this property, so TenantSNo
                            // restarts at 1 for each property column.
                            short n = 0;
                            objPropertyDetails.TenantDetails = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson>();
                            for (j = 0; j <= sprTenantDetails_Sheet1.NonEmptyRowCount - 1; j++) {
                                if (Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[j, 0].Text) == i) {
                                    var objTD = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson();
                                    objTD.TenantSNo = Conversions.ToInteger((n + 1).ToString());
                                    objTD.NameofTenant = Strings.Trim(sprTenantDetails_Sheet1.Cells[j, 1].Text);
                                    // The PAN is set only when the untrimmed text is exactly 10
                                    // characters long. Leading or trailing spaces therefore make
                                    // it fail the check.
                                    if (Strings.Len(sprTenantDetails_Sheet1.Cells[j, 2].Text) == 10) {
                                        objTD.PANofTenant = Strings.Trim(sprTenantDetails_Sheet1.Cells[j, 2].Text);
                                    }
                                    n = (short)(n + 1);
                                    objPropertyDetails.TenantDetails.Add(objTD);
                                }
                            }
                        }
                        objPropertyDetails.Rentdetails = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.RentdetailsJson();
                        // Rows 9 to 18 map in order onto the rent fields. Each double from Val
                        // goes through a string before becoming a long, and nothing is computed
                        // here. Derived rows such as 12, 13 and 14 are copied as they appear in
                        // the grid.
                        objPropertyDetails.Rentdetails.AnnualLetableValue = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[9, i].Value)));
                        objPropertyDetails.Rentdetails.RentNotRealized = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[10, i].Value)));
                        objPropertyDetails.Rentdetails.LocalTaxes = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[11, i].Value)));
                        objPropertyDetails.Rentdetails.TotalUnrealizedAndTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[12, i].Value)));
                        objPropertyDetails.Rentdetails.BalanceALV = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, i].Value)));
                        objPropertyDetails.Rentdetails.ThirtyPercentOfBalance = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, i].Value)));
                        objPropertyDetails.Rentdetails.IntOnBorwCap = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[15, i].Value)));
                        objPropertyDetails.Rentdetails.TotalDeduct = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[16, i].Value)));
                        objPropertyDetails.Rentdetails.ArrearsUnrealizedRentRcvd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[17, i].Value)));
                        objPropertyDetails.Rentdetails.IncomeOfHP = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[18, i].Value)));
                        // The loan list and its total are rebuilt for each property column, since
                        // TotalIntUs24 starts at zero here.
                        if (sprHPInterest_Sheet1.NonEmptyRowCount > 0) {
                            double TotalIntUs24 = 0;
                            objPropertyDetails.Rentdetails.Section24B = new BriteRex.API21.ITR7_26MainJson.ITR7Json.Section24BJSon();
                            objPropertyDetails.Rentdetails.Section24B.Section24BDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.Section24BJSon.Section24BDtlsJson>();
                            for (j = 0; j <= sprHPInterest_Sheet1.NonEmptyRowCount - 1; j++) {
                                // Unlike the co-owner and tenant grids, this match is by text.
                                // Column 0 must read exactly "1" for property 1, so "01" or " 1"
                                // does not match.
                                if (Operators.CompareString(sprHPInterest_Sheet1.Cells[j, 0].Text, i.ToString(), false) == 0) {
                                    var objL24B = new BriteRex.API21.ITR7_26MainJson.ITR7Json.Section24BJSon.Section24BDtlsJson();
                                    objL24B.LoanTknFrom = Conversions.ToString(sprHPInterest_Sheet1.Cells[j, 1].Value);
                                    objL24B.BankOrInstnName = Strings.Trim(sprHPInterest_Sheet1.Cells[j, 2].Text);
                                    objL24B.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprHPInterest_Sheet1.Cells[j, 3].Text);
                                    // The loan date is set only when the text parses as a date
                                    // under the current culture, and it is written as yyyy-MM-dd.
                                    if (Information.IsDate(sprHPInterest_Sheet1.Cells[j, 4].Text)) {
                                        objL24B.DateofLoan = Strings.Format(Conversions.ToDate(sprHPInterest_Sheet1.Cells[j, 4].Text), "yyyy-MM-dd");
                                    }
                                    objL24B.TotalLoanAmt = (long)Math.Round(Conversion.Val(sprHPInterest_Sheet1.Cells[j, 5].Value));
                                    objL24B.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(sprHPInterest_Sheet1.Cells[j, 6].Value));
                                    objL24B.InterestUs24B = (long)Math.Round(Conversion.Val(sprHPInterest_Sheet1.Cells[j, 7].Value));
                                    // Unrounded amounts are summed and rounded once at the end.
                                    // Two entries of 100.4 give a total of 201, while each entry
                                    // alone rounds to 100.
                                    TotalIntUs24 = TotalIntUs24 + Conversion.Val(sprHPInterest_Sheet1.Cells[j, 7].Value);
                                    objPropertyDetails.Rentdetails.Section24B.Section24BDtls.Add(objL24B);
                                }
                            }
                            objPropertyDetails.Rentdetails.Section24B.TotalInterestUs24B = (long)Math.Round(TotalIntUs24);
                        }
                        ITR7.ScheduleHP.PropertyDetails.Add(objPropertyDetails);
                    }
                }
                // Both schedule-level totals come from text boxes after the loop and do not depend
                // on which property columns were exported.
                ITR7.ScheduleHP.PassThroghIncome = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtArrearRent25B.Text)));
                ITR7.ScheduleHP.TotalIncomeChargeableUnHP = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtHousePropIncome.Text)));
            }
        }
        /// <summary>
        /// Mirrors the user's interest-expense entry into txtIntExp57 on every keystroke.
        /// </summary>
        private void txtUsrIntExp57_TextChanged(object sender, System.EventArgs e) {
            txtIntExp57.Text = txtUsrIntExp57.Text;
        }
        private void txtCorpusFundDonationUS80G2b_TextChanged(object sender, System.EventArgs e) {
            // Recomputes the corpus total whenever this box changes, with Val treating blanks as
            // 0. For example, "100" and "" give "100".
            txtCorpusFundDonation.Text = Conversions.ToString(Conversion.Val(txtCorpusFundDonationUS80G2b.Text) + Conversion.Val(txtCorpusFundDonationOther80G2b.Text));
        }
        /// <summary>
        /// Row 60 is the DTAA button row that btnSTCG4 writes back to, and it opens pnlSTCG4 at a
        /// fixed spot (y = 355 + 52 = 407). Any other button row opens the shared details group
        /// instead.
        /// </summary>
        private void sprSTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) {
            if (e.Row == 60) {
                pnlSTCG4.BringToFront();
                pnlSTCG4.Visible = true;
                pnlSTCG4.Location = new System.Drawing.Point(158, (short)(355 + 52));
                pnlSTCG4.Size = new System.Drawing.Size((short)908, (short)213);
            } else {
                // Controls.Add moves grbITRDetails into TabPage19, removing it from any other
                // parent first, so the same group box can serve several grids.
                TabPage19.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                // The clicked cell's Tag is assigned to ITRDetailsTag before ITRDetailsSheet runs.
                ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }
        private void sprSTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) {
            TabPage19.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // Only rows 11 and 13 set a tag. A button in any other row leaves the previous
            // ITRDetailsTag in place when ITRDetailsSheet runs.
            if (e.Row == 11) {
                ITRDetailsTag = "STCG_LandDed";
            } else if (e.Row == 13) {
                ITRDetailsTag = "STCG_Land";
            }
            ITRDetailsSheet();
        }
        /// <summary>
        /// Hides the DTAA panel and replaces cell [89, 4] with a new button cell. Its caption is
        /// the raw text typed, while its value is the Val-parsed number.
        /// </summary>
        private void btnLTCG9_Click(object sender, System.EventArgs e) {
            pnlLTCG9.Visible = false;
            var buttonCellType1 = new ButtonCellType();
            buttonCellType1.Text = txtLTCGNotChargeableTaxDTAA.Text;
            // A fresh ButtonCellType is needed because the cell type's Text is what the button
            // displays.
            sprLTCG_Sheet1.Cells[89, 4].CellType = buttonCellType1;
            sprLTCG_Sheet1.Cells[89, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
        }
        private void btnSTCG4_Click(object sender, System.EventArgs e) {
            var buttonCellType1 = new ButtonCellType();
            buttonCellType1.Text = txtSTCGNotChargeableToTaxDTAA.Text;
            // Writes the typed amount into the row 60 button cell that sprSTCG_ButtonClicked
            // opened the panel from.
            sprSTCG_Sheet1.Cells[60, 4].CellType = buttonCellType1;
            sprSTCG_Sheet1.Cells[60, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
            pnlSTCG4.Visible = false;
            // The cell value is written first, and only then is the STCG grid's change handler
            // called directly, with null sender and args.
            sprSTCG_Change(null, null);
        }
        private void sprLTCG_Change(object sender, ChangeEventArgs e) {
            // Any edit in the LTCG grid re-runs CalculateTotalCG.
            CalculateTotalCG();
        }
    }
}
