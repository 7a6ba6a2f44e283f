using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        private void ImportSchedule80G_80GGA_80RA(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            short k;
            if (ITR5.Schedule80G is object)
            {
                // BodySchedule80G
                k = 0;
                if (ITR5.Schedule80G.Don100Percent is object)
                {
                    if (ITR5.Schedule80G.Don100Percent.DoneeDetail is object)
                    {
                        foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson tmpdata in ITR5.Schedule80G.Don100Percent.DoneeDetail)
                        {
                            if (k >= spr80GA_Sheet1.RowCount - 1)
                                spr80GA_Sheet1.RowCount += 1;
                            spr80GA_Sheet1.Cells[(int)k, 0].Text = tmpdata.DoneeName;
                            spr80GA_Sheet1.Cells[(int)k, 5].Text = tmpdata.DoneePAN;
                            spr80GA_Sheet1.Cells[(int)k, 1].Text = tmpdata.AddressDetail.AddrDetail;
                            spr80GA_Sheet1.Cells[(int)k, 2].Text = tmpdata.AddressDetail.CityOrTownOrDistrict;
                            spr80GA_Sheet1.Cells[(int)k, 3].Text = TPITRMod1.DecodeState(tmpdata.AddressDetail.StateCode);
                            spr80GA_Sheet1.Cells[(int)k, 4].Text = Conversions.ToString(tmpdata.AddressDetail.PinCode);
                            spr80GA_Sheet1.Cells[(int)k, 6].Value = tmpdata.DonationAmtCash;
                            spr80GA_Sheet1.Cells[(int)k, 7].Value = tmpdata.DonationAmtOtherMode;
                            spr80GA_Sheet1.Cells[(int)k, 8].Value = tmpdata.DonationAmt;
                            spr80GA_Sheet1.Cells[(int)k, 9].Value = tmpdata.DonationElgAmt;
                            k = (short)(k + 1);
                        }
                    }

                    txtCashDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100PercentCash);
                    txtOthDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                    txtAmtDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100Percent);
                    txtELgAmtDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotElgDon100Percent);
                }

                if (ITR5.Schedule80G.Don50PercentNoApprReqd is object)
                {
                    k = 0;
                    if (ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail is object)
                    {
                        foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson tmpdata in ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail)
                        {
                            if (k >= spr80GB_Sheet1.RowCount - 1)
                                spr80GB_Sheet1.RowCount += 1;
                            spr80GB_Sheet1.Cells[(int)k, 0].Text = tmpdata.DoneeName;
                            spr80GB_Sheet1.Cells[(int)k, 5].Text = tmpdata.DoneePAN;
                            spr80GB_Sheet1.Cells[(int)k, 1].Text = tmpdata.AddressDetail.AddrDetail;
                            spr80GB_Sheet1.Cells[(int)k, 2].Text = tmpdata.AddressDetail.CityOrTownOrDistrict;
                            spr80GB_Sheet1.Cells[(int)k, 3].Text = TPITRMod1.DecodeState(tmpdata.AddressDetail.StateCode);
                            spr80GB_Sheet1.Cells[(int)k, 4].Text = Conversions.ToString(tmpdata.AddressDetail.PinCode);
                            spr80GB_Sheet1.Cells[(int)k, 6].Value = tmpdata.DonationAmtCash;
                            spr80GB_Sheet1.Cells[(int)k, 7].Value = tmpdata.DonationAmtOtherMode;
                            spr80GB_Sheet1.Cells[(int)k, 8].Value = tmpdata.DonationAmt;
                            spr80GB_Sheet1.Cells[(int)k, 9].Value = tmpdata.DonationElgAmt;
                            k = (short)(k + 1);
                        }
                    }

                    txtCashDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                    txtOthDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                    txtAmtDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                    txtELgAmtDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd);
                }

                if (ITR5.Schedule80G.Don100PercentApprReqd is object)
                {
                    k = 0;
                    if (ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail is object)
                    {
                        foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson tmpdata in ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail)
                        {
                            if (k >= spr80GC_Sheet1.RowCount - 1)
                                spr80GC_Sheet1.RowCount += 1;
                            spr80GC_Sheet1.Cells[(int)k, 0].Text = tmpdata.DoneeName;
                            spr80GC_Sheet1.Cells[(int)k, 5].Text = tmpdata.DoneePAN;
                            spr80GC_Sheet1.Cells[(int)k, 1].Text = tmpdata.AddressDetail.AddrDetail;
                            spr80GC_Sheet1.Cells[(int)k, 2].Text = tmpdata.AddressDetail.CityOrTownOrDistrict;
                            spr80GC_Sheet1.Cells[(int)k, 3].Text = TPITRMod1.DecodeState(tmpdata.AddressDetail.StateCode);
                            spr80GC_Sheet1.Cells[(int)k, 4].Text = Conversions.ToString(tmpdata.AddressDetail.PinCode);
                            spr80GC_Sheet1.Cells[(int)k, 6].Value = tmpdata.DonationAmtCash;
                            spr80GC_Sheet1.Cells[(int)k, 7].Value = tmpdata.DonationAmtOtherMode;
                            spr80GC_Sheet1.Cells[(int)k, 8].Value = tmpdata.DonationAmt;
                            spr80GC_Sheet1.Cells[(int)k, 9].Value = tmpdata.DonationElgAmt;
                            k = (short)(k + 1);
                        }
                    }

                    txtCashDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                    txtOthDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                    txtAmtDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100Percent);
                    txtELgAmtDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent);
                }

                if (ITR5.Schedule80G.Don50PercentApprReqd is object)
                {
                    k = 0;
                    if (ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail is object)
                    {
                        foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson tmpdata in ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail)
                        {
                            if (k >= spr80GD_Sheet1.RowCount - 1)
                                spr80GD_Sheet1.RowCount += 1;
                            spr80GD_Sheet1.Cells[(int)k, 0].Text = tmpdata.DoneeName;
                            spr80GD_Sheet1.Cells[(int)k, 5].Text = tmpdata.DoneePAN;
                            spr80GD_Sheet1.Cells[(int)k, 6].Text = tmpdata.ArnNbr;
                            spr80GD_Sheet1.Cells[(int)k, 1].Text = tmpdata.AddressDetail.AddrDetail;
                            spr80GD_Sheet1.Cells[(int)k, 2].Text = tmpdata.AddressDetail.CityOrTownOrDistrict;
                            spr80GD_Sheet1.Cells[(int)k, 3].Text = TPITRMod1.DecodeState(tmpdata.AddressDetail.StateCode);
                            spr80GD_Sheet1.Cells[(int)k, 4].Text = Conversions.ToString(tmpdata.AddressDetail.PinCode);
                            spr80GD_Sheet1.Cells[(int)k, 7].Value = tmpdata.DonationAmtCash;
                            spr80GD_Sheet1.Cells[(int)k, 8].Value = tmpdata.DonationAmtOtherMode;
                            spr80GD_Sheet1.Cells[(int)k, 9].Value = tmpdata.DonationAmt;
                            spr80GD_Sheet1.Cells[(int)k, 10].Value = tmpdata.DonationElgAmt;
                            k = (short)(k + 1);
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

            // sch80GGA
            i = 0;
            if (ITR5.Schedule80GGA is object)
            {
                foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson tmpdata in ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
                {
                    if (i >= spr80GGA_Sheet1.RowCount - 1)
                        spr80GGA_Sheet1.RowCount += 1;
                    spr80GGA_Sheet1.Cells[i, 0].Value = tmpdata.RelevantClauseUndrDedClaimed;
                    spr80GGA_Sheet1.Cells[i, 1].Text = tmpdata.NameOfDonee;
                    spr80GGA_Sheet1.Cells[i, 2].Text = tmpdata.AddressDetail.AddrDetail;
                    spr80GGA_Sheet1.Cells[i, 3].Text = tmpdata.AddressDetail.CityOrTownOrDistrict;
                    spr80GGA_Sheet1.Cells[i, 4].Text = TPITRMod1.EncodeState(tmpdata.AddressDetail.StateCode);
                    spr80GGA_Sheet1.Cells[i, 5].Text = Conversions.ToString(tmpdata.AddressDetail.PinCode);
                    spr80GGA_Sheet1.Cells[i, 6].Text = tmpdata.DoneePAN;
                    spr80GGA_Sheet1.Cells[i, 7].Value = Conversion.Val(tmpdata.DonationAmtCash);
                    spr80GGA_Sheet1.Cells[i, 8].Value = Conversion.Val(tmpdata.DonationAmtOtherMode);
                    spr80GGA_Sheet1.Cells[i, 9].Value = Conversion.Val(tmpdata.DonationAmt);
                    spr80GGA_Sheet1.Cells[i, 10].Value = Conversion.Val(tmpdata.EligibleDonationAmt);
                    i += 1;
                }
                txt80GGACash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationAmtCash80GGA));
                txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationAmtOtherMode80GGA));
                txt80GGADonation.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationsUs80GGA));
                txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalEligibleDonationAmt80GGA));
            }

            // Sch.80RA 
            i = 0;
            if (ITR5.Schedule80RA is object)
            {
                foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Schedule80RAJson.DonationDtlsRsrchAssctnJson tmpdata in ITR5.Schedule80RA.DonationDtlsRsrchAssctn)
                {
                    if (i >= spr80RA_Sheet1.RowCount - 1)
                        spr80RA_Sheet1.RowCount += 1;
                    spr80RA_Sheet1.Cells[i, 0].Text = tmpdata.NameOfDonee;
                    spr80RA_Sheet1.Cells[i, 1].Text = tmpdata.AddressDetail.AddrDetail;
                    spr80RA_Sheet1.Cells[i, 2].Text = tmpdata.AddressDetail.CityOrTownOrDistrict;
                    spr80RA_Sheet1.Cells[i, 3].Text = TPITRMod1.EncodeState(tmpdata.AddressDetail.StateCode);
                    spr80RA_Sheet1.Cells[i, 4].Text = Conversions.ToString(tmpdata.AddressDetail.PinCode);
                    spr80RA_Sheet1.Cells[i, 5].Text = tmpdata.DoneePAN;
                    spr80RA_Sheet1.Cells[i, 6].Value = Conversion.Val(tmpdata.DonationAmtCash);
                    spr80RA_Sheet1.Cells[i, 7].Value = Conversion.Val(tmpdata.DonationAmtOtherMode);
                    spr80RA_Sheet1.Cells[i, 8].Value = Conversion.Val(tmpdata.DonationAmt);
                    spr80RA_Sheet1.Cells[i, 9].Value = Conversion.Val(tmpdata.EligibleDonationAmt);
                    i += 1;
                }
                txt80RACash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationAmtCash80RA));
                txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationAmtOtherMode80RA));
                txt80RADonation.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationsUs80RA));
                txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalEligibleDonationAmt80RA));
            }
        }

        private void ImportSchedule80GGC_80IAC_80LA(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            if (ITR5.Schedule80GGC is object)
            {
                i = 0;
                if (ITR5.Schedule80GGC.Schedule80GGCDetails is object)
                {
                    foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson tmpdata in ITR5.Schedule80GGC.Schedule80GGCDetails)
                    {
                        if (i >= spr80GGC_Sheet1.RowCount - 1)
                            spr80GGC_Sheet1.RowCount += 1;
                        if (Information.IsDate(tmpdata.DonationDate))
                        {
                            spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(tmpdata.DonationDate), "dd/MM/yyyy");
                        }

                        spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(tmpdata.DonationAmtCash));
                        spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(tmpdata.DonationAmtOtherMode));
                        spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(tmpdata.DonationAmt));
                        spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(tmpdata.EligibleDonationAmt));
                        spr80GGC_Sheet1.Cells[i, 5].Text = tmpdata.TransactionRefNum;
                        spr80GGC_Sheet1.Cells[i, 6].Text = tmpdata.IFSCCode;
                        i += 1;
                    }
                }

                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationAmtCash80GGC));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationAmtOtherMode80GGC));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationsUs80GGC));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalEligibleDonationAmt80GGC));
            }

            spr80GGC_Change(null, null);

            // Sch.80IAC 
            if (ITR5.Schedule80IAC is object)
            {
                i = 0;
                if (i >= sprSch80IAC_Sheet1.RowCount - 1)
                    sprSch80IAC_Sheet1.RowCount += 1;
                if (Information.IsDate(ITR5.Schedule80IAC.DateIncrpStrup))
                {
                    sprSch80IAC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(ITR5.Schedule80IAC.DateIncrpStrup), "dd/MM/yyyy");
                }

                sprSch80IAC_Sheet1.Cells[i, 1].Text = ITR5.Schedule80IAC.NatureOfBusiness;
                sprSch80IAC_Sheet1.Cells[i, 2].Text = ITR5.Schedule80IAC.InterMnstBoardCertNum;
                sprSch80IAC_Sheet1.Cells[i, 3].Text = ITR5.Schedule80IAC.FstAYDeduction;
                sprSch80IAC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80IAC.AmtDedCurAY));
                i += 1;
            }

            // Sch.80LA 
            if (ITR5.Schedule80LA is object)
            {
                i = 0;
                if (ITR5.Schedule80LA.Schedule80LADtls is object)
                {
                    foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon tmpdata in ITR5.Schedule80LA.Schedule80LADtls)
                    {
                        if (i >= sprsch80LA_Sheet1.RowCount - 1)
                            sprsch80LA_Sheet1.RowCount += 1;
                        sprsch80LA_Sheet1.Cells[i, 0].Text = tmpdata.SubSecDedClmd;
                        sprsch80LA_Sheet1.Cells[i, 1].Value = tmpdata.EntityType;
                        sprsch80LA_Sheet1.Cells[i, 2].Value = tmpdata.IncmTypeUnt;
                        sprsch80LA_Sheet1.Cells[i, 3].Text = tmpdata.RegGNTAuth;
                        if (Information.IsDate(tmpdata.RegDate))
                        {
                            sprsch80LA_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(tmpdata.RegDate), "dd/MM/yyyy");
                        }

                        sprsch80LA_Sheet1.Cells[i, 5].Text = tmpdata.RegNumber;
                        sprsch80LA_Sheet1.Cells[i, 6].Text = tmpdata.FstAYDeduction;
                        sprsch80LA_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(tmpdata.AmtDedCurAY));
                        i += 1;
                    }
                }

                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80LA.Total));
            }

            sprsch80LA_Change(null, null);
        }
    }
}
