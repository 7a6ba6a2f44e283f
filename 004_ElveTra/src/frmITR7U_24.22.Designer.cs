using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        private int j;
        internal virtual FarPoint.Win.Spread.SheetView sprSchduleIE3_Sheet1 { get; set; }
        internal virtual TextBox txtArrearRent25B { get; set; }
        internal virtual TextBox txtIE2TotRcptVoluntaryContr { get; set; }
        internal virtual TextBox txtIE2AppIncTwrdsObjInstn { get; set; }
        internal virtual TextBox txtIE2AccmltnOfInc { get; set; }
        internal virtual TextBox txtIE2IncomeFromHP { get; set; }
        internal virtual TextBox txtIE2IncomeFromBP { get; set; }
        internal virtual TextBox txtIE2IncomeFromCG { get; set; }
        internal virtual TextBox txtTotRcptVoluntaryContr { get; set; }
        internal virtual TextBox txtAppIncTwrdsObjInstn { get; set; }
        internal virtual TextBox txtAccmltnOfInc { get; set; }
        internal virtual TextBox txtIE2IncomeFromOS { get; set; }
        #region Generate JSON
        private void GenerteScheduleIE_1_2_3_4(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            if (Conversion.Val(txtTotRcptVoluntaryContr.Text) != 0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) != 0 | Conversion.Val(txtAccmltnOfInc.Text) != 0)
            {
                ITR7.ScheduleIE_I = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleIE_IJson();
                ITR7.ScheduleIE_I.TotRcptVoluntaryContr = (long)Math.Round(Conversion.Val(txtTotRcptVoluntaryContr.Text));
                ITR7.ScheduleIE_I.AppIncTwrdsObjInstn = (long)Math.Round(Conversion.Val(txtAppIncTwrdsObjInstn.Text));
                ITR7.ScheduleIE_I.AccmltnOfInc = (long)Math.Round(Conversion.Val(txtAccmltnOfInc.Text));
            }

            if (Conversion.Val(txtIE2IncomeFromCG.Text) != 0 | Conversion.Val(txtIE2IncomeFromOS.Text) != 0 | Conversion.Val(txtIE2TotRcptVoluntaryContr.Text) != 0 | Conversion.Val(txtIE2AppIncTwrdsObjInstn.Text) != 0 | Conversion.Val(txtIE2AccmltnOfInc.Text) != 0 | Conversion.Val(txtIE2IncomeFromHP.Text) != 0 | Conversion.Val(txtIE2IncomeFromBP.Text) != 0)
            {
                ITR7.ScheduleIE_II = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleIE_IIJson();
                ITR7.ScheduleIE_II.TotRcptVoluntaryContr = (long)Math.Round(Conversion.Val(txtIE2TotRcptVoluntaryContr.Text));
                ITR7.ScheduleIE_II.AppIncTwrdsObjInstn = (long)Math.Round(Conversion.Val(txtIE2AppIncTwrdsObjInstn.Text));
                ITR7.ScheduleIE_II.AccmltnOfInc = (long)Math.Round(Conversion.Val(txtIE2AccmltnOfInc.Text));
                ITR7.ScheduleIE_II.AnyIncomeTaxable = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboIE2AnyIncomeTaxable.Text, "Yes", false) == 0, "Y", "N"));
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

            if (sprSchduleIE3_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleIE_III = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleIE_IIIJson();
                ITR7.ScheduleIE_III.ScheduleIEIIIDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson>();
                int NR = sprSchduleIE3_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= NR; i++)
                {
                    var _ScheduleIE_IIIDtl = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson();
                    _ScheduleIE_IIIDtl.ObjectiveOfInstitution = Conversions.ToString(sprSchduleIE3_Sheet1.Cells[i, 0].Value);
                    _ScheduleIE_IIIDtl.FlatDoorBlockNumber = sprSchduleIE3_Sheet1.Cells[i, 1].Text;
                    _ScheduleIE_IIIDtl.PremisesBuildingName = sprSchduleIE3_Sheet1.Cells[i, 2].Text;
                    _ScheduleIE_IIIDtl.RoadStreetPostOffice = sprSchduleIE3_Sheet1.Cells[i, 3].Text;
                    _ScheduleIE_IIIDtl.AreaLocality = sprSchduleIE3_Sheet1.Cells[i, 4].Text;
                    _ScheduleIE_IIIDtl.TownCityDistrict = sprSchduleIE3_Sheet1.Cells[i, 5].Text;
                    _ScheduleIE_IIIDtl.StateCode = TPITRMod1.EncodeState(sprSchduleIE3_Sheet1.Cells[i, 6].Text);
                    _ScheduleIE_IIIDtl.PinCode = (long)Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 7].Text));
                    _ScheduleIE_IIIDtl.TotRcptVoluntaryContr = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE3_Sheet1.Cells[i, 8].Value)));
                    _ScheduleIE_IIIDtl.GovtGrants = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE3_Sheet1.Cells[i, 9].Value)));
                    _ScheduleIE_IIIDtl.AmountAppliedObj = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE3_Sheet1.Cells[i, 10].Value)));
                    _ScheduleIE_IIIDtl.BalanceAccumulated = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE3_Sheet1.Cells[i, 11].Value)));
                    ITR7.ScheduleIE_III.ScheduleIEIIIDtls.Add(_ScheduleIE_IIIDtl);
                }
            }

            if (sprSchduleIE4_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleIE_IV = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleIE_IVJson();
                ITR7.ScheduleIE_IV.ScheduleIEIVDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson>();
                int NR = sprSchduleIE4_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= NR; i++)
                {
                    var _ScheduleIE_IVDtl = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson();
                    _ScheduleIE_IVDtl.ObjectiveOfInstitution = Conversions.ToString(sprSchduleIE4_Sheet1.Cells[i, 0].Value);
                    _ScheduleIE_IVDtl.FlatDoorBlockNumber = sprSchduleIE4_Sheet1.Cells[i, 1].Text;
                    _ScheduleIE_IVDtl.PremisesBuildingName = sprSchduleIE4_Sheet1.Cells[i, 2].Text;
                    _ScheduleIE_IVDtl.RoadStreetPostOffice = sprSchduleIE4_Sheet1.Cells[i, 3].Text;
                    _ScheduleIE_IVDtl.AreaLocality = sprSchduleIE4_Sheet1.Cells[i, 4].Text;
                    _ScheduleIE_IVDtl.TownCityDistrict = sprSchduleIE4_Sheet1.Cells[i, 5].Text;
                    _ScheduleIE_IVDtl.StateCode = TPITRMod1.EncodeState(sprSchduleIE4_Sheet1.Cells[i, 6].Text);
                    _ScheduleIE_IVDtl.PinCode = (int)Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 7].Text));
                    _ScheduleIE_IVDtl.GrossAnnualReceipts = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE4_Sheet1.Cells[i, 8].Value)));
                    _ScheduleIE_IVDtl.AmountAppliedObj = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE4_Sheet1.Cells[i, 9].Value)));
                    _ScheduleIE_IVDtl.BalanceAccumulated = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchduleIE4_Sheet1.Cells[i, 10].Value)));
                    ITR7.ScheduleIE_IV.ScheduleIEIVDtls.Add(_ScheduleIE_IVDtl);
                }
                ITR7.ScheduleIE_IV.SumGrossAnnualReceipts = (long)Math.Round(Conversion.Val(txtIE4GrossAnnualReceipt.Text));
            }
        }

        private void GenerteScheduleHP(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, 1].Value)) != 0 | Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, 1].Value)) != 0 | Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, 1].Value)) != 0 | Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, 1].Value)) != 0)
            {
                ITR7.ScheduleHP = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleHPJson();
                ITR7.ScheduleHP.PropertyDetails = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson>();
                int NC = sprHouseProperty_Sheet1.ColumnCount - 1;
                for (i = 1; i <= NC; i++)
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, i].Value)) != 0 | Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, i].Value)) != 0 | Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, i].Value)) != 0 | Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, i].Value)) != 0)
                    {
                        var _PropertyDetails = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson();
                        _PropertyDetails.HPSNo = Conversions.ToInteger(i.ToString());
                        _PropertyDetails.AddressDetailWithZipCode = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.AddressDetailWithZipCodeJson();
                        _PropertyDetails.AddressDetailWithZipCode.AddrDetail = Strings.Trim(sprHouseProperty_Sheet1.Cells[0, i].Text);
                        _PropertyDetails.AddressDetailWithZipCode.CityOrTownOrDistrict = Strings.Trim(sprHouseProperty_Sheet1.Cells[1, i].Text);
                        _PropertyDetails.AddressDetailWithZipCode.StateCode = TPITRMod1.EncodeState(sprHouseProperty_Sheet1.Cells[2, i].Text);
                        _PropertyDetails.AddressDetailWithZipCode.CountryCode = Conversions.ToString(91);
                        _PropertyDetails.AddressDetailWithZipCode.PinCode = (int)Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[3, i].Text));

                        if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[19, i].Text, "", false) == 0)
                        {
                            _PropertyDetails.PropertyOwner = "SE";
                        }
                        else
                        {
                            _PropertyDetails.PropertyOwner = Strings.Trim(Conversions.ToString(sprHouseProperty_Sheet1.Cells[19, i].Value));
                        }

                        if (Operators.CompareString(Strings.UCase(sprHouseProperty_Sheet1.Cells[4, i].Text), "TRUE", false) == 0)
                        {
                            _PropertyDetails.PropCoOwnedFlg = "YES";
                        }
                        else
                        {
                            _PropertyDetails.PropCoOwnedFlg = "NO";
                        }

                        _PropertyDetails.AssessePercentShareProp = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[5, i].Value)) * 100d;
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                        {
                            _PropertyDetails.CoOwners = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson>();
                            int NR = sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1;
                            for (j = 0; j <= NR; j++)
                            {
                                if (Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text) == i)
                                {
                                    var _CoOwners = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson();
                                    _CoOwners.CoOwnersSNo = Conversions.ToInteger(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Value))));
                                    _CoOwners.NameCoOwner = Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text);
                                    if (Operators.CompareString(Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text), "", false) != 0)
                                    {
                                        _CoOwners.PAN_CoOwner = Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text);
                                    }

                                    if (Operators.CompareString(sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text, "", false) != 0)
                                    {
                                        _CoOwners.PercentShareProperty = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Value)) * 100d;
                                    }

                                    _PropertyDetails.CoOwners.Add(_CoOwners);
                                }
                            }
                        }

                        if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[6, i].Text, "Self-Occupied", false) == 0)
                        {
                            _PropertyDetails.ifLetOut = "N";
                        }
                        else if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[6, i].Text, "Deemed let out", false) == 0)
                        {
                            _PropertyDetails.ifLetOut = "D";
                        }
                        else
                        {
                            _PropertyDetails.ifLetOut = "Y";
                        }

                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            short f = 0;
                            _PropertyDetails.TenantDetails = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson>();
                            int NR = sprTenantDetails_Sheet1.NonEmptyRowCount - 1;
                            for (j = 0; j <= NR; j++)
                            {
                                if (Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[j, 0].Text) == i)
                                {
                                    var _TenantDetails = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson();
                                    f = checked((short)(f + 1));
                                    _TenantDetails.TenantSNo = Conversions.ToInteger(f.ToString());
                                    _TenantDetails.NameofTenant = Strings.Trim(sprTenantDetails_Sheet1.Cells[j, 1].Text);
                                    if (Strings.Len(sprTenantDetails_Sheet1.Cells[j, 2].Text) == 10)
                                    {
                                        _TenantDetails.PANofTenant = Strings.Trim(sprTenantDetails_Sheet1.Cells[j, 2].Text);
                                    }

                                    _PropertyDetails.TenantDetails.Add(_TenantDetails);
                                }
                            }
                        }

                        _PropertyDetails.Rentdetails = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.RentdetailsJson();
                        _PropertyDetails.Rentdetails.AnnualLetableValue = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, i].Value))));
                        _PropertyDetails.Rentdetails.RentNotRealized = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, i].Value))));
                        _PropertyDetails.Rentdetails.LocalTaxes = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, i].Value))));
                        _PropertyDetails.Rentdetails.TotalUnrealizedAndTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[12, i].Value))));
                        _PropertyDetails.Rentdetails.BalanceALV = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, i].Value))));
                        _PropertyDetails.Rentdetails.ThirtyPercentOfBalance = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, i].Value))));
                        _PropertyDetails.Rentdetails.IntOnBorwCap = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, i].Value))));
                        _PropertyDetails.Rentdetails.TotalDeduct = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, i].Value))));
                        _PropertyDetails.Rentdetails.ArrearsUnrealizedRentRcvd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[17, i].Value))));
                        _PropertyDetails.Rentdetails.IncomeOfHP = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[18, i].Value))));
                        ITR7.ScheduleHP.PropertyDetails.Add(_PropertyDetails);
                    }
                }

                ITR7.ScheduleHP.PassThroghIncome = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtArrearRent25B.Text)));
                ITR7.ScheduleHP.TotalIncomeChargeableUnHP = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtHousePropIncome.Text)));
            }
        }
        #endregion

        private void txtUsrIntExp57_TextChanged(object sender, EventArgs e)
        {
            txtIntExp57.Text = txtUsrIntExp57.Text;
        }

        private void txtCorpusFundDonationUS80G2b_TextChanged(object sender, EventArgs e)
        {
            txtCorpusFundDonation.Text = Conversions.ToString(Conversion.Val(txtCorpusFundDonationUS80G2b.Text) + Conversion.Val(txtCorpusFundDonationOther80G2b.Text));
        }

        private void sprSTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (e.Row == 57)
            {
                pnlSTCG4.BringToFront();
                pnlSTCG4.Visible = true;
                pnlSTCG4.Location = new System.Drawing.Point(158, 407);
                pnlSTCG4.Size = (System.Drawing.Size)new System.Drawing.Point(908, 213);
            }
            else
            {
                TabPage19.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        private void sprSTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage19.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;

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

        private void btnLTCG9_Click(object sender, EventArgs e)
        {
            pnlLTCG9.Visible = false;
            var _with3 = new FarPoint.Win.Spread.CellType.ButtonCellType();
            _with3.Text = txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG_Sheet1.Cells[105, 4].CellType = _with3;
            sprLTCG_Sheet1.Cells[105, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
        }

        private void btnSTCG4_Click(object sender, EventArgs e)
        {
            var _with4 = new FarPoint.Win.Spread.CellType.ButtonCellType();
            _with4.Text = txtSTCGNotChargeableToTaxDTAA.Text;
            sprSTCG_Sheet1.Cells[57, 4].CellType = _with4;
            sprSTCG_Sheet1.Cells[57, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
            pnlSTCG4.Visible = false;
            sprSTCG_Change(null, null);
        }

        private void sprLTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)) > 0)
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
                sprLTCG_Sheet1.Cells[96, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[95, 4].Value));
            }

            CalculateTotalCG();
        }
    }
}
