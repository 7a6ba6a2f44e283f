using System;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using Newtonsoft.Json;
using Microsoft.VisualBasic;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        private void ImportSchedule80G_80GGA_80RA(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            Int16 num = 0;
            if ((ITR5.Schedule80G is object))
            {
                // default values
                num = 0;
                if ((ITR5.Schedule80G.Don100Percent is object))
                {
                    if ((ITR5.Schedule80G.Don100Percent.DoneeDetail is object))
                    {
                        foreach (var dtl in ITR5.Schedule80G.Don100Percent.DoneeDetail)
                        {
                            // Name Adress
                            if (num >= spr80GA_Sheet1.RowCount - 1)
                                spr80GA_Sheet1.RowCount += 1;

                            spr80GA_Sheet1.Cells[num, 0].Text = dtl.DoneeName;
                            spr80GA_Sheet1.Cells[num, 5].Text = dtl.DoneePAN;
                            spr80GA_Sheet1.Cells[num, 1].Text = dtl.AddressDetail.AddrDetail;
                            spr80GA_Sheet1.Cells[num, 2].Text = dtl.AddressDetail.CityOrTownOrDistrict;
                            spr80GA_Sheet1.Cells[num, 3].Text = TPITRMod1.DecodeState(dtl.AddressDetail.StateCode);
                            spr80GA_Sheet1.Cells[num, 4].Text = Conversions.ToString(dtl.AddressDetail.PinCode);
                            spr80GA_Sheet1.Cells[num, 6].Value = dtl.DonationAmtCash;
                            spr80GA_Sheet1.Cells[num, 7].Value = dtl.DonationAmtOtherMode;
                            spr80GA_Sheet1.Cells[num, 8].Value = dtl.DonationAmt;
                            spr80GA_Sheet1.Cells[num, 9].Value = dtl.DonationElgAmt;
                            num = (Int16)(num + 1);
                        }
                    }

                    txtCashDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100PercentCash);
                    txtOthDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                    txtAmtDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100Percent);
                    txtELgAmtDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotElgDon100Percent);
                }

                if ((ITR5.Schedule80G.Don50PercentNoApprReqd is object))
                {
                    // default values
                    num = 0;
                    if ((ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail is object))
                    {
                        foreach (var dtl1 in ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail)
                        {
                            // Name Adress
                            if (num >= spr80GB_Sheet1.RowCount - 1)
                                spr80GB_Sheet1.RowCount += 1;

                            spr80GB_Sheet1.Cells[num, 0].Text = dtl1.DoneeName;
                            spr80GB_Sheet1.Cells[num, 5].Text = dtl1.DoneePAN;
                            spr80GB_Sheet1.Cells[num, 1].Text = dtl1.AddressDetail.AddrDetail;
                            spr80GB_Sheet1.Cells[num, 2].Text = dtl1.AddressDetail.CityOrTownOrDistrict;
                            spr80GB_Sheet1.Cells[num, 3].Text = TPITRMod1.DecodeState(dtl1.AddressDetail.StateCode);
                            spr80GB_Sheet1.Cells[num, 4].Text = Conversions.ToString(dtl1.AddressDetail.PinCode);
                            spr80GB_Sheet1.Cells[num, 6].Value = dtl1.DonationAmtCash;
                            spr80GB_Sheet1.Cells[num, 7].Value = dtl1.DonationAmtOtherMode;
                            spr80GB_Sheet1.Cells[num, 8].Value = dtl1.DonationAmt;
                            spr80GB_Sheet1.Cells[num, 9].Value = dtl1.DonationElgAmt;
                            num = (Int16)(num + 1);
                        }
                    }

                    txtCashDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                    txtOthDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                    txtAmtDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                    txtELgAmtDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd);
                }

                if ((ITR5.Schedule80G.Don100PercentApprReqd is object))
                {
                    // default values
                    num = 0;
                    if (ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail is object)
                    {
                        foreach (var dtl2 in ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail)
                        {
                            // Name Adress
                            if (num >= spr80GC_Sheet1.RowCount - 1)
                                spr80GC_Sheet1.RowCount += 1;

                            spr80GC_Sheet1.Cells[num, 0].Text = dtl2.DoneeName;
                            spr80GC_Sheet1.Cells[num, 5].Text = dtl2.DoneePAN;
                            spr80GC_Sheet1.Cells[num, 1].Text = dtl2.AddressDetail.AddrDetail;
                            spr80GC_Sheet1.Cells[num, 2].Text = dtl2.AddressDetail.CityOrTownOrDistrict;
                            spr80GC_Sheet1.Cells[num, 3].Text = TPITRMod1.DecodeState(dtl2.AddressDetail.StateCode);
                            spr80GC_Sheet1.Cells[num, 4].Text = Conversions.ToString(dtl2.AddressDetail.PinCode);
                            spr80GC_Sheet1.Cells[num, 6].Value = dtl2.DonationAmtCash;
                            spr80GC_Sheet1.Cells[num, 7].Value = dtl2.DonationAmtOtherMode;
                            spr80GC_Sheet1.Cells[num, 8].Value = dtl2.DonationAmt;
                            spr80GC_Sheet1.Cells[num, 9].Value = dtl2.DonationElgAmt;
                            num = (Int16)(num + 1);
                        }
                    }

                    txtCashDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                    txtOthDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                    txtAmtDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100Percent);
                    txtELgAmtDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent);
                }

                if ((ITR5.Schedule80G.Don50PercentApprReqd is object))
                {
                    // default values
                    num = 0;
                    if ((ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail is object))
                    {
                        foreach (var dtl3 in ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail)
                        {
                            // Name Address
                            if (num >= spr80GD_Sheet1.RowCount - 1)
                                spr80GD_Sheet1.RowCount += 1;

                            spr80GD_Sheet1.Cells[num, 0].Text = dtl3.DoneeName;
                            spr80GD_Sheet1.Cells[num, 5].Text = dtl3.DoneePAN;
                            spr80GD_Sheet1.Cells[num, 6].Text = dtl3.ArnNbr;
                            spr80GD_Sheet1.Cells[num, 1].Text = dtl3.AddressDetail.AddrDetail;
                            spr80GD_Sheet1.Cells[num, 2].Text = dtl3.AddressDetail.CityOrTownOrDistrict;
                            spr80GD_Sheet1.Cells[num, 3].Text = TPITRMod1.DecodeState(dtl3.AddressDetail.StateCode);
                            spr80GD_Sheet1.Cells[num, 4].Text = Conversions.ToString(dtl3.AddressDetail.PinCode);
                            spr80GD_Sheet1.Cells[num, 7].Value = dtl3.DonationAmtCash;
                            spr80GD_Sheet1.Cells[num, 8].Value = dtl3.DonationAmtOtherMode;
                            spr80GD_Sheet1.Cells[num, 9].Value = dtl3.DonationAmt;
                            spr80GD_Sheet1.Cells[num, 10].Value = dtl3.DonationElgAmt;
                            num = (Int16)(num + 1);
                        }
                    }

                    txtCashDonationd.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                    txtOthDonationD.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                    txtAmtDonationD.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                    txtELgAmtDonationD.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd);
                }

                txtTotalCashDonat80G.Text = Conversions.ToString(ITR5.Schedule80G.TotalDonationsUs80GCash);
                txtTotalOthDonat80G.Text = Conversions.ToString(ITR5.Schedule80G.TotalDonationsUs80GOtherMode);
                txtTotalDonations.Text = Conversions.ToString(ITR5.Schedule80G.TotalDonationsUs80G);
                txtTotalElgDonation.Text = Conversions.ToString(ITR5.Schedule80G.TotalEligibleDonationsUs80G);
            }

            i = 0;
            if ((ITR5.Schedule80GGA is object))
            {
                foreach (var dtl4 in ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
                {
                    if (i >= spr80GGA_Sheet1.RowCount - 1)
                        spr80GGA_Sheet1.RowCount += 1;

                    spr80GGA_Sheet1.Cells[i, 0].Value = dtl4.RelevantClauseUndrDedClaimed;
                    spr80GGA_Sheet1.Cells[i, 1].Text = dtl4.NameOfDonee;
                    spr80GGA_Sheet1.Cells[i, 2].Text = dtl4.AddressDetail.AddrDetail;
                    spr80GGA_Sheet1.Cells[i, 3].Text = dtl4.AddressDetail.CityOrTownOrDistrict;
                    spr80GGA_Sheet1.Cells[i, 4].Text = TPITRMod1.EncodeState(dtl4.AddressDetail.StateCode);
                    spr80GGA_Sheet1.Cells[i, 5].Text = Conversions.ToString(dtl4.AddressDetail.PinCode);
                    spr80GGA_Sheet1.Cells[i, 6].Text = dtl4.DoneePAN;
                    spr80GGA_Sheet1.Cells[i, 7].Value = Conversion.Val(dtl4.DonationAmtCash);
                    spr80GGA_Sheet1.Cells[i, 8].Value = Conversion.Val(dtl4.DonationAmtOtherMode);
                    spr80GGA_Sheet1.Cells[i, 9].Value = Conversion.Val(dtl4.DonationAmt);
                    spr80GGA_Sheet1.Cells[i, 10].Value = Conversion.Val(dtl4.EligibleDonationAmt);
                    i += 1;
                }

                txt80GGACash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationAmtCash80GGA));
                txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationAmtOtherMode80GGA));
                txt80GGADonation.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationsUs80GGA));
                txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalEligibleDonationAmt80GGA));
            }

            i = 0;
            if ((ITR5.Schedule80RA is object))
            {
                foreach (var dtl5 in ITR5.Schedule80RA.DonationDtlsRsrchAssctn)
                {
                    if (i >= spr80RA_Sheet1.RowCount - 1)
                        spr80RA_Sheet1.RowCount += 1;

                    spr80RA_Sheet1.Cells[i, 0].Text = dtl5.NameOfDonee;
                    spr80RA_Sheet1.Cells[i, 1].Text = dtl5.AddressDetail.AddrDetail;
                    spr80RA_Sheet1.Cells[i, 2].Text = dtl5.AddressDetail.CityOrTownOrDistrict;
                    spr80RA_Sheet1.Cells[i, 3].Text = TPITRMod1.EncodeState(dtl5.AddressDetail.StateCode);
                    spr80RA_Sheet1.Cells[i, 4].Text = Conversions.ToString(dtl5.AddressDetail.PinCode);
                    spr80RA_Sheet1.Cells[i, 5].Text = dtl5.DoneePAN;
                    spr80RA_Sheet1.Cells[i, 6].Value = Conversion.Val(dtl5.DonationAmtCash);
                    spr80RA_Sheet1.Cells[i, 7].Value = Conversion.Val(dtl5.DonationAmtOtherMode);
                    spr80RA_Sheet1.Cells[i, 8].Value = Conversion.Val(dtl5.DonationAmt);
                    spr80RA_Sheet1.Cells[i, 9].Value = Conversion.Val(dtl5.EligibleDonationAmt);
                    i += 1;
                }

                txt80RACash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationAmtCash80RA));
                txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationAmtOtherMode80RA));
                txt80RADonation.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationsUs80RA));
                txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalEligibleDonationAmt80RA));
            }
        }

        private void ImportSchedule80GGC_80IAC_80LA(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            if ((ITR5.Schedule80GGC is object))
            {
                i = 0;
                if ((ITR5.Schedule80GGC.Schedule80GGCDetails is object))
                {
                    foreach (var dtl in ITR5.Schedule80GGC.Schedule80GGCDetails)
                    {
                        if (i >= spr80GGC_Sheet1.RowCount - 1)
                            spr80GGC_Sheet1.RowCount += 1;
                        if (Information.IsDate(dtl.DonationDate))
                            spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(dtl.DonationDate), "dd/MM/yyyy");
                        spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(dtl.DonationAmtCash));
                        spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(dtl.DonationAmtOtherMode));
                        spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(dtl.DonationAmt));
                        spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(dtl.EligibleDonationAmt));
                        spr80GGC_Sheet1.Cells[i, 5].Text = dtl.TransactionRefNum;
                        spr80GGC_Sheet1.Cells[i, 6].Text = dtl.IFSCCode;
                        i = i + 1;
                    }
                }

                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationAmtCash80GGC));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationAmtOtherMode80GGC));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationsUs80GGC));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalEligibleDonationAmt80GGC));
            }

            spr80GGC_Change(null, null);
            if ((ITR5.Schedule80IAC is object))
            {
                i = 0;
                if (i >= sprSch80IAC_Sheet1.RowCount - 1)
                    sprSch80IAC_Sheet1.RowCount += 1;
                if (Information.IsDate(ITR5.Schedule80IAC.DateIncrpStrup))
                    sprSch80IAC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(ITR5.Schedule80IAC.DateIncrpStrup), "dd/MM/yyyy");
                sprSch80IAC_Sheet1.Cells[i, 1].Text = ITR5.Schedule80IAC.NatureOfBusiness;
                sprSch80IAC_Sheet1.Cells[i, 2].Text = ITR5.Schedule80IAC.InterMnstBoardCertNum;
                sprSch80IAC_Sheet1.Cells[i, 3].Text = ITR5.Schedule80IAC.FstAYDeduction;
                sprSch80IAC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80IAC.AmtDedCurAY));
                i += 1;
            }

            if ((ITR5.Schedule80LA is object))
            {
                i = 0;
                if ((ITR5.Schedule80LA.Schedule80LADtls is object))
                {
                    foreach (var dtl1 in ITR5.Schedule80LA.Schedule80LADtls)
                    {
                        if (i >= sprsch80LA_Sheet1.RowCount - 1)
                            sprsch80LA_Sheet1.RowCount += 1;
                        sprsch80LA_Sheet1.Cells[i, 0].Text = dtl1.SubSecDedClmd;
                        sprsch80LA_Sheet1.Cells[i, 1].Value = dtl1.EntityType;
                        sprsch80LA_Sheet1.Cells[i, 2].Value = dtl1.IncmTypeUnt;
                        sprsch80LA_Sheet1.Cells[i, 3].Text = dtl1.RegGNTAuth;
                        if (Information.IsDate(dtl1.RegDate))
                            sprsch80LA_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(dtl1.RegDate), "dd/MM/yyyy");
                        sprsch80LA_Sheet1.Cells[i, 5].Text = dtl1.RegNumber;
                        sprsch80LA_Sheet1.Cells[i, 6].Text = dtl1.FstAYDeduction;
                        sprsch80LA_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(dtl1.AmtDedCurAY));
                        i = i + 1;
                    }
                }

                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80LA.Total));
            }

            sprsch80LA_Change(null, null);
        }

    }
}
