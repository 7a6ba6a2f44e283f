using System.ComponentModel;
using System.Windows.Forms;

using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using MySql.Data.MySqlClient;

using Newtonsoft.Json;

using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;

using BriteRex.API21;

using static ElveTra.TPITRMod1;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        private void ImportSchedule80G_80GGA(ref BriteRex.API21.ITR2_25MainJson objJSon)
        {
            short spr80GARowCount = 0;

            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G))
            {
                // Schedule 80G - section a
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don100Percent))
                {
                    if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan))
                    {
                        foreach (var DoneeWithPan in objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan)
                        {
                            if (objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan.Count >= spr80GA_Sheet1.RowCount - 1)
                                spr80GA_Sheet1.RowCount += 1;

                            spr80GA_Sheet1.Cells[spr80GARowCount, 0].Text = DoneeWithPan.DoneeWithPanName;
                            spr80GA_Sheet1.Cells[spr80GARowCount, 5].Text = DoneeWithPan.DoneePAN;
                            spr80GA_Sheet1.Cells[spr80GARowCount, 1].Text = DoneeWithPan.AddressDetail.AddrDetail;
                            spr80GA_Sheet1.Cells[spr80GARowCount, 2].Text = DoneeWithPan.AddressDetail.CityOrTownOrDistrict;
                            spr80GA_Sheet1.Cells[spr80GARowCount, 3].Text = DecodeState(DoneeWithPan.AddressDetail.StateCode);
                            spr80GA_Sheet1.Cells[spr80GARowCount, 4].Text = Conversions.ToString(DoneeWithPan.AddressDetail.PinCode);
                            spr80GA_Sheet1.Cells[spr80GARowCount, 6].Value = DoneeWithPan.DonationAmtCash;
                            spr80GA_Sheet1.Cells[spr80GARowCount, 7].Value = DoneeWithPan.DonationAmtOtherMode;
                            spr80GA_Sheet1.Cells[spr80GARowCount, 8].Value = (DoneeWithPan.DonationAmt);
                            spr80GA_Sheet1.Cells[spr80GARowCount, 9].Value = (DoneeWithPan.EligibleDonationAmt);
                            spr80GARowCount = (short)(spr80GARowCount + 1);
                        }
                    }

                    txtCashDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100PercentCash);
                    txtOthDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                    txtAmtDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100Percent);
                    txtELgAmtDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotEligibleDon100Percent);
                }

                // Schedule 80G - section b
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd))
                {
                    if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan))
                    {
                        spr80GARowCount = 0;
                        foreach (var DoneeWithPan in objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan)
                        {
                            if (objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= spr80GB_Sheet1.RowCount - 1)
                                spr80GB_Sheet1.RowCount += 1;

                            spr80GB_Sheet1.Cells[spr80GARowCount, 0].Text = DoneeWithPan.DoneeWithPanName;
                            spr80GB_Sheet1.Cells[spr80GARowCount, 5].Text = DoneeWithPan.DoneePAN;
                            spr80GB_Sheet1.Cells[spr80GARowCount, 1].Text = DoneeWithPan.AddressDetail.AddrDetail;
                            spr80GB_Sheet1.Cells[spr80GARowCount, 2].Text = DoneeWithPan.AddressDetail.CityOrTownOrDistrict;
                            spr80GB_Sheet1.Cells[spr80GARowCount, 3].Text = DecodeState(DoneeWithPan.AddressDetail.StateCode);
                            spr80GB_Sheet1.Cells[spr80GARowCount, 4].Text = Conversions.ToString(DoneeWithPan.AddressDetail.PinCode);
                            spr80GB_Sheet1.Cells[spr80GARowCount, 6].Value = DoneeWithPan.DonationAmtCash;
                            spr80GB_Sheet1.Cells[spr80GARowCount, 7].Value = DoneeWithPan.DonationAmtOtherMode;
                            spr80GB_Sheet1.Cells[spr80GARowCount, 8].Value = (DoneeWithPan.DonationAmt);
                            spr80GB_Sheet1.Cells[spr80GARowCount, 9].Value = (DoneeWithPan.EligibleDonationAmt);
                            spr80GARowCount = (short)(spr80GARowCount + 1);
                        }

                    }

                    txtCashDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                    txtOthDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                    txtAmtDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                    txtELgAmtDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
                }

                // Schedule 80G - section c
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd))
                {
                    spr80GARowCount = 0;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan))
                    {
                        foreach (var DoneeWithPan in objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan)
                        {
                            if (objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= spr80GC_Sheet1.RowCount - 1)
                                spr80GC_Sheet1.RowCount += 1;

                            spr80GC_Sheet1.Cells[spr80GARowCount, 0].Text = DoneeWithPan.DoneeWithPanName;
                            spr80GC_Sheet1.Cells[spr80GARowCount, 5].Text = DoneeWithPan.DoneePAN;
                            spr80GC_Sheet1.Cells[spr80GARowCount, 1].Text = DoneeWithPan.AddressDetail.AddrDetail;
                            spr80GC_Sheet1.Cells[spr80GARowCount, 2].Text = DoneeWithPan.AddressDetail.CityOrTownOrDistrict;
                            spr80GC_Sheet1.Cells[spr80GARowCount, 3].Text = DecodeState(DoneeWithPan.AddressDetail.StateCode);
                            spr80GC_Sheet1.Cells[spr80GARowCount, 4].Text = Conversions.ToString(DoneeWithPan.AddressDetail.PinCode);
                            spr80GC_Sheet1.Cells[spr80GARowCount, 6].Value = DoneeWithPan.DonationAmtCash;
                            spr80GC_Sheet1.Cells[spr80GARowCount, 7].Value = (DoneeWithPan.DonationAmtOtherMode);
                            spr80GC_Sheet1.Cells[spr80GARowCount, 8].Value = (DoneeWithPan.DonationAmt);
                            spr80GC_Sheet1.Cells[spr80GARowCount, 9].Value = (DoneeWithPan.EligibleDonationAmt);
                            spr80GARowCount = (short)(spr80GARowCount + 1);
                        }
                    }

                    txtCashDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                    txtOthDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                    txtAmtDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
                    txtELgAmtDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
                }

                // Schedule 80G - section d
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd))
                {
                    spr80GARowCount = 0;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan))
                    {
                        foreach (var DoneeWithPan in objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan)
                        {
                            if (objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= spr80GD_Sheet1.RowCount - 1)
                                spr80GD_Sheet1.RowCount += 1;

                            spr80GD_Sheet1.Cells[spr80GARowCount, 0].Text = DoneeWithPan.DoneeWithPanName;
                            spr80GD_Sheet1.Cells[spr80GARowCount, 5].Text = DoneeWithPan.DoneePAN;
                            spr80GD_Sheet1.Cells[spr80GARowCount, 1].Text = DoneeWithPan.AddressDetail.AddrDetail;
                            spr80GD_Sheet1.Cells[spr80GARowCount, 2].Text = DoneeWithPan.AddressDetail.CityOrTownOrDistrict;
                            spr80GD_Sheet1.Cells[spr80GARowCount, 3].Text = DecodeState(DoneeWithPan.AddressDetail.StateCode);
                            spr80GD_Sheet1.Cells[spr80GARowCount, 4].Text = Conversions.ToString(DoneeWithPan.AddressDetail.PinCode);
                            spr80GD_Sheet1.Cells[spr80GARowCount, 6].Value = (DoneeWithPan.ArnNbr);
                            spr80GD_Sheet1.Cells[spr80GARowCount, 7].Value = DoneeWithPan.DonationAmtCash;
                            spr80GD_Sheet1.Cells[spr80GARowCount, 8].Value = (DoneeWithPan.DonationAmtOtherMode);
                            spr80GD_Sheet1.Cells[spr80GARowCount, 9].Value = DoneeWithPan.DonationAmt;
                            spr80GD_Sheet1.Cells[spr80GARowCount, 10].Value = DoneeWithPan.EligibleDonationAmt;
                            spr80GARowCount = (short)(spr80GARowCount + 1);
                        }
                    }

                    txtCashDonationd.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                    txtOthDonationD.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                    txtAmtDonationD.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                    txtELgAmtDonationD.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
                }

                txtTotalCashDonat80G.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.TotalDonationsUs80GCash);
                txtTotalOthDonat80G.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.TotalDonationsUs80GOtherMode);
                txtTotalDonations.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.TotalDonationsUs80G);
                txtTotalElgDonation.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.TotalEligibleDonationsUs80G);
            }

            // Read Schedule 80GGA
            short spr80GGARowCount;
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80GGA))
            {
                spr80GGARowCount = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80GGA.DonationDtlsSciRsrchRuralDev))
                {
                    foreach (var DonationDtlsSciRsrchRuralDev in objJSon.ITR.ITR2.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
                    {
                        if (spr80GGARowCount >= spr80GGA_Sheet1.RowCount - 1)
                            spr80GGA_Sheet1.RowCount += 1;

                        spr80GGA_Sheet1.Cells[spr80GGARowCount, 0].Value = (DonationDtlsSciRsrchRuralDev.RelevantClauseUndrDedClaimed);
                        spr80GGA_Sheet1.Cells[spr80GGARowCount, 1].Text = (DonationDtlsSciRsrchRuralDev.NameOfDonee);
                        spr80GGA_Sheet1.Cells[spr80GGARowCount, 2].Text = (DonationDtlsSciRsrchRuralDev.AddressDetail.AddrDetail);
                        spr80GGA_Sheet1.Cells[spr80GGARowCount, 3].Text = (DonationDtlsSciRsrchRuralDev.AddressDetail.CityOrTownOrDistrict);
                        spr80GGA_Sheet1.Cells[spr80GGARowCount, 4].Text = (DecodeState(DonationDtlsSciRsrchRuralDev.AddressDetail.StateCode));
                        spr80GGA_Sheet1.Cells[spr80GGARowCount, 5].Text = (Conversions.ToString(DonationDtlsSciRsrchRuralDev.AddressDetail.PinCode));
                        spr80GGA_Sheet1.Cells[spr80GGARowCount, 6].Text = (DonationDtlsSciRsrchRuralDev.DoneePAN);
                        spr80GGA_Sheet1.Cells[spr80GGARowCount, 7].Text = (Conversions.ToString(DonationDtlsSciRsrchRuralDev.DonationAmtCash));
                        spr80GGA_Sheet1.Cells[spr80GGARowCount, 8].Text = (Conversions.ToString(DonationDtlsSciRsrchRuralDev.DonationAmtOtherMode));
                        spr80GGA_Sheet1.Cells[spr80GGARowCount, 9].Text = (Conversions.ToString(DonationDtlsSciRsrchRuralDev.DonationAmt));
                        spr80GGA_Sheet1.Cells[spr80GGARowCount, 10].Text = (Conversions.ToString(DonationDtlsSciRsrchRuralDev.EligibleDonationAmt));
                        spr80GGARowCount = (short)(spr80GGARowCount + 1);
                    }
                }
            }

            spr80GGA_Change(null, null);

            // Read 80DD
            spr80GARowCount = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80DD))
            {
                if (spr80GARowCount >= spr80DD_Sheet1.RowCount - 1)
                    spr80DD_Sheet1.RowCount += 1;

                spr80DD_Sheet1.Cells[spr80GARowCount, 0].Value = (objJSon.ITR.ITR2.Schedule80DD.NatureOfDisability);
                if (Conversion.Val(objJSon.ITR.ITR2.Schedule80DD.DeductionAmount) > 0)
                    spr80DD_Sheet1.Cells[spr80GARowCount, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80DD.DeductionAmount);

                spr80DD_Sheet1.Cells[spr80GARowCount, 2].Value = (objJSon.ITR.ITR2.Schedule80DD.DependentType);
                spr80DD_Sheet1.Cells[spr80GARowCount, 3].Text = (objJSon.ITR.ITR2.Schedule80DD.DependentPan);
                spr80DD_Sheet1.Cells[spr80GARowCount, 4].Text = (objJSon.ITR.ITR2.Schedule80DD.DependentAadhaar);
                if (Information.IsDate(objJSon.ITR.ITR2.Schedule80DD.Form10IAFilingDate))
                    spr80DD_Sheet1.Cells[spr80GARowCount, 5].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.Schedule80DD.Form10IAFilingDate), "dd/MM/yyyy");

                spr80DD_Sheet1.Cells[spr80GARowCount, 6].Text = (objJSon.ITR.ITR2.Schedule80DD.Form10IAAckNum);
                spr80DD_Sheet1.Cells[spr80GARowCount, 7].Text = (objJSon.ITR.ITR2.Schedule80DD.UDIDNum);
                spr80DD_Sheet1.Cells[spr80GARowCount, 8].Value = (objJSon.ITR.ITR2.Schedule80DD.TypeOfDisability);
                spr80DD_Sheet1.Cells[spr80GARowCount, 9].Text = (objJSon.ITR.ITR2.Schedule80DD.FormAckNum11A);
                spr80GARowCount = (short)(spr80GARowCount + 1);
            }

            // Read 80U
            spr80GARowCount = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80U))
            {
                if (spr80GARowCount >= spr80U_Sheet1.RowCount - 1)
                    spr80U_Sheet1.RowCount += 1;

                spr80U_Sheet1.Cells[spr80GARowCount, 0].Value = (objJSon.ITR.ITR2.Schedule80U.NatureOfDisability);
                if (Conversion.Val(objJSon.ITR.ITR2.Schedule80U.DeductionAmount) > 0)
                    spr80U_Sheet1.Cells[spr80GARowCount, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80U.DeductionAmount);

                if (Information.IsDate(objJSon.ITR.ITR2.Schedule80U.Form10IAFilingDate))
                    spr80U_Sheet1.Cells[spr80GARowCount, 2].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.Schedule80U.Form10IAFilingDate), "dd/MM/yyyy");

                spr80U_Sheet1.Cells[spr80GARowCount, 3].Text = (objJSon.ITR.ITR2.Schedule80U.Form10IAAckNum);
                spr80U_Sheet1.Cells[spr80GARowCount, 4].Text = (objJSon.ITR.ITR2.Schedule80U.UDIDNum);
                spr80U_Sheet1.Cells[spr80GARowCount, 5].Value = (objJSon.ITR.ITR2.Schedule80U.TypeOfDisability);
                spr80U_Sheet1.Cells[spr80GARowCount, 6].Text = (objJSon.ITR.ITR2.Schedule80U.FormAckNum11A);
                spr80GARowCount = (short)(spr80GARowCount + 1);
            }

            // Read Schedule 80GGC
            spr80GARowCount = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80GGC))
            {
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80GGC.Schedule80GGCDetails))
                {
                    foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GGCJSon.Schedule80GGCDetailsJson Schedule80GGCDetails in
                        objJSon.ITR.ITR2.Schedule80GGC.Schedule80GGCDetails)
                    {
                        if (spr80GARowCount >= spr80GGC_Sheet1.RowCount - 1)
                            spr80GGC_Sheet1.RowCount += 1;

                        if (Information.IsDate(Schedule80GGCDetails.DonationDate))
                            spr80GGC_Sheet1.Cells[spr80GARowCount, 0].Text = Strings.Format(Conversions.ToDate(Schedule80GGCDetails.DonationDate), "dd/MM/yyyy");
                        spr80GGC_Sheet1.Cells[spr80GARowCount, 1].Text = Conversions.ToString(Schedule80GGCDetails.DonationAmtCash);
                        spr80GGC_Sheet1.Cells[spr80GARowCount, 2].Text = Conversions.ToString(Schedule80GGCDetails.DonationAmtOtherMode);
                        spr80GGC_Sheet1.Cells[spr80GARowCount, 3].Text = Conversions.ToString(Schedule80GGCDetails.DonationAmt);
                        spr80GGC_Sheet1.Cells[spr80GARowCount, 4].Text = Conversions.ToString(Schedule80GGCDetails.EligibleDonationAmt);
                        spr80GGC_Sheet1.Cells[spr80GARowCount, 5].Text = (Schedule80GGCDetails.TransactionRefNum);
                        spr80GGC_Sheet1.Cells[spr80GARowCount, 6].Text = (Schedule80GGCDetails.IFSCCode);
                        spr80GARowCount = (short)(spr80GARowCount + 1);
                    }
                }
            }

            spr80GGC_Change(null, null);
        }
        private void ImportScheduleAL(ref BriteRex.API21.ITR2_25MainJson objJSon)
        {
            short intRowCount;

            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleAL))
            {
                intRowCount = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleAL.ImmovableDetails))
                {
                    foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson ImmovableDetails in
                        objJSon.ITR.ITR2.ScheduleAL.ImmovableDetails)
                    {
                        if (intRowCount >= sprImmovableAsset_Sheet1.RowCount - 1)
                            sprImmovableAsset_Sheet1.RowCount += 1;

                        sprImmovableAsset_Sheet1.Cells[intRowCount, 0].Text = ImmovableDetails.Description;
                        sprImmovableAsset_Sheet1.Cells[intRowCount, 1].Text = (ImmovableDetails.AddressAL.ResidenceNo);
                        sprImmovableAsset_Sheet1.Cells[intRowCount, 2].Text = (ImmovableDetails.AddressAL.ResidenceName);
                        sprImmovableAsset_Sheet1.Cells[intRowCount, 3].Text = (ImmovableDetails.AddressAL.RoadOrStreet);
                        sprImmovableAsset_Sheet1.Cells[intRowCount, 4].Text = (ImmovableDetails.AddressAL.LocalityOrArea);
                        sprImmovableAsset_Sheet1.Cells[intRowCount, 5].Text = (ImmovableDetails.AddressAL.CityOrTownOrDistrict);
                        sprImmovableAsset_Sheet1.Cells[intRowCount, 6].Text = (DecodeState(ImmovableDetails.AddressAL.StateCode));
                        if (Operators.CompareString(ImmovableDetails.AddressAL.CountryCode, "91", false) == 0)
                        {
                            sprImmovableAsset_Sheet1.Cells[intRowCount, 7].Text = ("INDIA-91");
                        }
                        else
                        {
                            sprImmovableAsset_Sheet1.Cells[intRowCount, 7].Text = GetCountryName(ImmovableDetails.AddressAL.CountryCode);
                        }
                        sprImmovableAsset_Sheet1.Cells[intRowCount, 8].Text = Conversions.ToString(ImmovableDetails.AddressAL.PinCode);
                        if (Operators.CompareString(ImmovableDetails.AddressAL.CountryCode, "91", false) != 0)
                        {
                            sprImmovableAsset_Sheet1.Cells[intRowCount, 8].Text = ImmovableDetails.AddressAL.ZipCode;
                        }
                        sprImmovableAsset_Sheet1.Cells[intRowCount, 9].Text = Conversions.ToString(ImmovableDetails.Amount);
                        intRowCount = (short)(intRowCount + 1);
                    }
                }

                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleAL.MovableAsset))
                {
                    sprSchAL17_Sheet1.Cells[5, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.DepositsInBank);
                    sprSchAL17_Sheet1.Cells[6, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.SharesAndSecurities);
                    sprSchAL17_Sheet1.Cells[7, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.InsurancePolicies);
                    sprSchAL17_Sheet1.Cells[8, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.LoansAndAdvancesGiven);
                    sprSchAL17_Sheet1.Cells[9, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.CashInHand);
                    sprSchAL17_Sheet1.Cells[1, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.JewelleryBullionEtc);
                    sprSchAL17_Sheet1.Cells[2, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt);
                    sprSchAL17_Sheet1.Cells[3, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts);
                }

                txtScheduleAL.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.LiabilityInRelatAssets);
            }
        }
    }
}
