using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        private void ImportSchedule80G_80GGA(ref BriteRex.API21.ITR2U_24MainJson objJSon)
        {
            var row = 0;

            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G))
            {
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don100Percent))
                {
                    if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan))
                    {
                        objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan.ForEach(objDR =>
                        {
                            if (objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan.Count >= (spr80GA_Sheet1.RowCount - 1))
                            {
                                spr80GA_Sheet1.RowCount += 1;
                            }
                            spr80GA_Sheet1.Cells[row, 0].Text = objDR.DoneeWithPanName;
                            spr80GA_Sheet1.Cells[row, 5].Text = objDR.DoneePAN;
                            spr80GA_Sheet1.Cells[row, 1].Text = objDR.AddressDetail.AddrDetail;
                            spr80GA_Sheet1.Cells[row, 2].Text = objDR.AddressDetail.CityOrTownOrDistrict;
                            spr80GA_Sheet1.Cells[row, 3].Text = TPITRMod1.DecodeState(objDR.AddressDetail.StateCode);
                            spr80GA_Sheet1.Cells[row, 4].Text = Conversions.ToString(objDR.AddressDetail.PinCode);
                            spr80GA_Sheet1.Cells[row, 6].Value = objDR.DonationAmtCash;
                            spr80GA_Sheet1.Cells[row, 7].Value = objDR.DonationAmtOtherMode;
                            spr80GA_Sheet1.Cells[row, 8].Value = objDR.DonationAmt;
                            spr80GA_Sheet1.Cells[row, 9].Value = objDR.EligibleDonationAmt;
                            row += 1;
                        });
                    }

                    txtCashDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100PercentCash);
                    txtOthDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                    txtAmtDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100Percent);
                    txtELgAmtDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotEligibleDon100Percent);
                }

                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd))
                {
                    if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan))
                    {
                        row = 0;
                        objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.ForEach(objDR =>
                        {
                            if (objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= (spr80GB_Sheet1.RowCount - 1))
                            {
                                spr80GB_Sheet1.RowCount += 1;
                            }
                            spr80GB_Sheet1.Cells[row, 0].Text = objDR.DoneeWithPanName;
                            spr80GB_Sheet1.Cells[row, 5].Text = objDR.DoneePAN;
                            spr80GB_Sheet1.Cells[row, 1].Text = objDR.AddressDetail.AddrDetail;
                            spr80GB_Sheet1.Cells[row, 2].Text = objDR.AddressDetail.CityOrTownOrDistrict;
                            spr80GB_Sheet1.Cells[row, 3].Text = TPITRMod1.DecodeState(objDR.AddressDetail.StateCode);
                            spr80GB_Sheet1.Cells[row, 4].Text = Conversions.ToString(objDR.AddressDetail.PinCode);
                            spr80GB_Sheet1.Cells[row, 6].Value = objDR.DonationAmtCash;
                            spr80GB_Sheet1.Cells[row, 7].Value = objDR.DonationAmtOtherMode;
                            spr80GB_Sheet1.Cells[row, 8].Value = objDR.DonationAmt;
                            spr80GB_Sheet1.Cells[row, 9].Value = objDR.EligibleDonationAmt;
                            row += 1;
                        });
                    }

                    txtCashDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                    txtOthDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                    txtAmtDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                    txtELgAmtDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
                }

                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd))
                {
                    row = 0;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan))
                    {
                        objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan.ForEach(objDR =>
                        {
                            if (objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= (spr80GC_Sheet1.RowCount - 1))
                            {
                                spr80GC_Sheet1.RowCount += 1;
                            }
                            spr80GC_Sheet1.Cells[row, 0].Text = objDR.DoneeWithPanName;
                            spr80GC_Sheet1.Cells[row, 5].Text = objDR.DoneePAN;
                            spr80GC_Sheet1.Cells[row, 1].Text = objDR.AddressDetail.AddrDetail;
                            spr80GC_Sheet1.Cells[row, 2].Text = objDR.AddressDetail.CityOrTownOrDistrict;
                            spr80GC_Sheet1.Cells[row, 3].Text = TPITRMod1.DecodeState(objDR.AddressDetail.StateCode);
                            spr80GC_Sheet1.Cells[row, 4].Text = Conversions.ToString(objDR.AddressDetail.PinCode);
                            spr80GC_Sheet1.Cells[row, 6].Value = objDR.DonationAmtCash;
                            spr80GC_Sheet1.Cells[row, 7].Value = objDR.DonationAmtOtherMode;
                            spr80GC_Sheet1.Cells[row, 8].Value = objDR.DonationAmt;
                            spr80GC_Sheet1.Cells[row, 9].Value = objDR.EligibleDonationAmt;
                            row += 1;
                        });
                    }

                    txtCashDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                    txtOthDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                    txtAmtDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
                    txtELgAmtDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
                }

                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd))
                {
                    row = 0;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan))
                    {
                        objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan.ForEach(objDR =>
                        {
                            if (objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= (spr80GD_Sheet1.RowCount - 1))
                            {
                                spr80GD_Sheet1.RowCount += 1;
                            }
                            spr80GD_Sheet1.Cells[row, 0].Text = objDR.DoneeWithPanName;
                            spr80GD_Sheet1.Cells[row, 5].Text = objDR.DoneePAN;
                            spr80GD_Sheet1.Cells[row, 1].Text = objDR.AddressDetail.AddrDetail;
                            spr80GD_Sheet1.Cells[row, 2].Text = objDR.AddressDetail.CityOrTownOrDistrict;
                            spr80GD_Sheet1.Cells[row, 3].Text = TPITRMod1.DecodeState(objDR.AddressDetail.StateCode);
                            spr80GD_Sheet1.Cells[row, 4].Text = Conversions.ToString(objDR.AddressDetail.PinCode);
                            spr80GD_Sheet1.Cells[row, 6].Value = objDR.ArnNbr;
                            spr80GD_Sheet1.Cells[row, 7].Value = objDR.DonationAmtCash;
                            spr80GD_Sheet1.Cells[row, 8].Value = objDR.DonationAmtOtherMode;
                            spr80GD_Sheet1.Cells[row, 9].Value = objDR.DonationAmt;
                            spr80GD_Sheet1.Cells[row, 10].Value = objDR.EligibleDonationAmt;
                            row += 1;
                        });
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

            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80GGA))
            {
                row = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80GGA.DonationDtlsSciRsrchRuralDev))
                {
                    objJSon.ITR.ITR2.Schedule80GGA.DonationDtlsSciRsrchRuralDev.ForEach(objDR =>
                    {
                        if (row >= (spr80GGA_Sheet1.RowCount - 1))
                        {
                            spr80GGA_Sheet1.RowCount += 1;
                        }
                        spr80GGA_Sheet1.Cells[row, 0].Value = objDR.RelevantClauseUndrDedClaimed;
                        spr80GGA_Sheet1.Cells[row, 1].Text = objDR.NameOfDonee;
                        spr80GGA_Sheet1.Cells[row, 2].Text = objDR.AddressDetail.AddrDetail;
                        spr80GGA_Sheet1.Cells[row, 3].Text = objDR.AddressDetail.CityOrTownOrDistrict;
                        spr80GGA_Sheet1.Cells[row, 4].Text = TPITRMod1.DecodeState(objDR.AddressDetail.StateCode);
                        spr80GGA_Sheet1.Cells[row, 5].Text = Conversions.ToString(objDR.AddressDetail.PinCode);
                        spr80GGA_Sheet1.Cells[row, 6].Text = objDR.DoneePAN;
                        spr80GGA_Sheet1.Cells[row, 7].Text = Conversions.ToString(objDR.DonationAmtCash);
                        spr80GGA_Sheet1.Cells[row, 8].Text = Conversions.ToString(objDR.DonationAmtOtherMode);
                        spr80GGA_Sheet1.Cells[row, 9].Text = Conversions.ToString(objDR.DonationAmt);
                        spr80GGA_Sheet1.Cells[row, 10].Text = Conversions.ToString(objDR.EligibleDonationAmt);
                        row += 1;
                    });
                }
            }

            spr80GGA_Change(null, null);
            row = 0;
            var schedule80DD = objJSon.ITR.ITR2.Schedule80DD;
            if (!Information.IsNothing(schedule80DD))
            {
                if (row >= (spr80DD_Sheet1.RowCount - 1))
                {
                    spr80DD_Sheet1.RowCount += 1;
                }
                spr80DD_Sheet1.Cells[row, 0].Value = schedule80DD.NatureOfDisability;
                if (Conversion.Val(schedule80DD.DeductionAmount) > 0d)
                {
                    spr80DD_Sheet1.Cells[row, 1].Text = Conversions.ToString(schedule80DD.DeductionAmount);
                }
                spr80DD_Sheet1.Cells[row, 2].Value = schedule80DD.DependentType;
                spr80DD_Sheet1.Cells[row, 3].Text = schedule80DD.DependentPan;
                spr80DD_Sheet1.Cells[row, 4].Text = schedule80DD.DependentAadhaar;
                if (Information.IsDate(schedule80DD.Form10IAFilingDate))
                    spr80DD_Sheet1.Cells[row, 5].Text = Strings.Format(Conversions.ToDate(schedule80DD.Form10IAFilingDate), "dd/MM/yyyy");
                spr80DD_Sheet1.Cells[row, 6].Text = schedule80DD.Form10IAAckNum;
                spr80DD_Sheet1.Cells[row, 7].Text = schedule80DD.UDIDNum;
                row += 1;
            }
            row = 0;
            var schedule80U = objJSon.ITR.ITR2.Schedule80U;
            if (!Information.IsNothing(schedule80U))
            {
                if (row >= (spr80U_Sheet1.RowCount - 1))
                {
                    spr80U_Sheet1.RowCount += 1;
                }
                spr80U_Sheet1.Cells[row, 0].Value = schedule80U.NatureOfDisability;
                if (Conversion.Val(schedule80U.DeductionAmount) > 0d)
                {
                    spr80U_Sheet1.Cells[row, 1].Text = Conversions.ToString(schedule80U.DeductionAmount);
                }
                if (Information.IsDate(schedule80U.Form10IAFilingDate))
                    spr80U_Sheet1.Cells[row, 2].Text = Strings.Format(Conversions.ToDate(schedule80U.Form10IAFilingDate), "dd/MM/yyyy");
                spr80U_Sheet1.Cells[row, 3].Text = schedule80U.Form10IAAckNum;
                spr80U_Sheet1.Cells[row, 4].Text = schedule80U.UDIDNum;
                row += 1;
            }

            row = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80GGC) && !Information.IsNothing(objJSon.ITR.ITR2.Schedule80GGC.Schedule80GGCDetails))
            {
                objJSon.ITR.ITR2.Schedule80GGC.Schedule80GGCDetails.ForEach(objDetail =>
                {
                    if (row >= (spr80GGC_Sheet1.RowCount - 1))
                    {
                        spr80GGC_Sheet1.RowCount += 1;
                    }
                    if (Information.IsDate(objDetail.DonationDate))
                        spr80GGC_Sheet1.Cells[row, 0].Text = Strings.Format(Conversions.ToDate(objDetail.DonationDate), "dd/MM/yyyy");
                    spr80GGC_Sheet1.Cells[row, 1].Text = Conversions.ToString(objDetail.DonationAmtCash);
                    spr80GGC_Sheet1.Cells[row, 2].Text = Conversions.ToString(objDetail.DonationAmtOtherMode);
                    spr80GGC_Sheet1.Cells[row, 3].Text = Conversions.ToString(objDetail.DonationAmt);
                    spr80GGC_Sheet1.Cells[row, 4].Text = Conversions.ToString(objDetail.EligibleDonationAmt);
                    spr80GGC_Sheet1.Cells[row, 5].Text = objDetail.TransactionRefNum;
                    spr80GGC_Sheet1.Cells[row, 6].Text = objDetail.IFSCCode;
                    row += 1;
                });
            }
            spr80GGC_Change(null, null);
        }
        private void ImportScheduleAL(ref BriteRex.API21.ITR2U_24MainJson objJSon)
        {
            var row = 0;
            // For Schedule AL
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleAL))
            {
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleAL.ImmovableDetails))
                {
                    objJSon.ITR.ITR2.ScheduleAL.ImmovableDetails.ForEach(objAL17 =>
                    {
                        if (row >= (sprImmovableAsset_Sheet1.RowCount - 1))
                        {
                            sprImmovableAsset_Sheet1.RowCount += 1;
                        }
                        sprImmovableAsset_Sheet1.Cells[row, 0].Text = objAL17.Description;
                        sprImmovableAsset_Sheet1.Cells[row, 1].Text = objAL17.AddressAL.ResidenceNo;
                        sprImmovableAsset_Sheet1.Cells[row, 2].Text = objAL17.AddressAL.ResidenceName;
                        sprImmovableAsset_Sheet1.Cells[row, 3].Text = objAL17.AddressAL.RoadOrStreet;
                        sprImmovableAsset_Sheet1.Cells[row, 4].Text = objAL17.AddressAL.LocalityOrArea;
                        sprImmovableAsset_Sheet1.Cells[row, 5].Text = objAL17.AddressAL.CityOrTownOrDistrict;
                        sprImmovableAsset_Sheet1.Cells[row, 6].Text = TPITRMod1.DecodeState(objAL17.AddressAL.StateCode);
                        if (Operators.CompareString(objAL17.AddressAL.CountryCode, "91", false) == 0)
                        {
                            sprImmovableAsset_Sheet1.Cells[row, 7].Text = "INDIA-91";
                        }
                        else
                        {
                            sprImmovableAsset_Sheet1.Cells[row, 7].Text = TPITRMod1.GetCountryName(objAL17.AddressAL.CountryCode);
                        }

                        sprImmovableAsset_Sheet1.Cells[row, 8].Text = Conversions.ToString(objAL17.AddressAL.PinCode);
                        if (Operators.CompareString(objAL17.AddressAL.CountryCode, "91", false) != 0)
                        {
                            sprImmovableAsset_Sheet1.Cells[row, 8].Text = objAL17.AddressAL.ZipCode;
                        }

                        sprImmovableAsset_Sheet1.Cells[row, 9].Text = Conversions.ToString(objAL17.Amount);
                        row += 1;
                    });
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
