using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        private void GenerateSchedule80G_80RA(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            ITR6.Schedule80G = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule80GJSon();

            //-----------------------------------------------------Sch 80G
            if (spr80GA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80G.Don100Percent = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Don100PercentJSon();
                ITR6.Schedule80G.Don100Percent.DoneeDetail = new System.Collections.Generic.List<BriteRex.API21.ITR6_25MainJson.ITRJSon.DoneeDetailJSon>();
                for (int i = 0, loopTo = spr80GA_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
                {
                    var DoneeDetail = new BriteRex.API21.ITR6_25MainJson.ITRJSon.DoneeDetailJSon();

                    DoneeDetail.DoneeName = spr80GA_Sheet1.Cells[i, 0].Text;
                    DoneeDetail.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
                    DoneeDetail.AddressDetail = new BriteRex.API21.ITR6_25MainJson.ITRJSon.AddressDetailJSon();
                    DoneeDetail.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[i, 1].Text;
                    DoneeDetail.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[i, 2].Text;
                    DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);
                    DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 4].Text));
                    DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 6].Value));
                    DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value));
                    DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 8].Value));
                    DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 9].Value));
                    ITR6.Schedule80G.Don100Percent.DoneeDetail.Add(DoneeDetail);
                }

                ITR6.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(txtCashDonationA.Text));
                ITR6.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationA.Text));
                ITR6.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationA.Text));
                ITR6.Schedule80G.Don100Percent.TotElgDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
            }

            if (spr80GB_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80G.Don50PercentNoApprReqd = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Don50PercentNoApprReqdJSon();
                ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail = new System.Collections.Generic.List<BriteRex.API21.ITR6_25MainJson.ITRJSon.Doneedetail1JSon>();
                for (int i = 0, loopTo1 = spr80GB_Sheet1.NonEmptyRowCount - 1; i <= loopTo1; i++)
                {
                    var DoneeDetail = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Doneedetail1JSon();

                    DoneeDetail.DoneeName = spr80GB_Sheet1.Cells[i, 0].Text;
                    DoneeDetail.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
                    DoneeDetail.AddressDetail = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Addressdetail1JSon();
                    DoneeDetail.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
                    DoneeDetail.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[i, 2].Text;
                    DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);
                    DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 4].Text));
                    DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 6].Value));
                    DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 7].Value));
                    DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 8].Value));
                    DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 9].Value));
                    ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail.Add(DoneeDetail);
                }

                ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationB.Text));
                ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationB.Text));
                ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationB.Text));
                ITR6.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
            }

            if (spr80GC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80G.Don100PercentApprReqd = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Don100PercentApprReqdJSon();
                ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail = new System.Collections.Generic.List<BriteRex.API21.ITR6_25MainJson.ITRJSon.Doneedetail2JSon>();
                for (int i = 0, loopTo2 = spr80GC_Sheet1.NonEmptyRowCount - 1; i <= loopTo2; i++)
                {
                    var DoneeDetail = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Doneedetail2JSon();

                    DoneeDetail.DoneeName = spr80GC_Sheet1.Cells[i, 0].Text;
                    DoneeDetail.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
                    DoneeDetail.AddressDetail = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Addressdetail2JSon();
                    DoneeDetail.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
                    DoneeDetail.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
                    DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);
                    DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 4].Text));
                    DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 6].Value));
                    DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 7].Value));
                    DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 8].Value));
                    DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 9].Value));
                    ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail.Add(DoneeDetail);
                }

                ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationC.Text));
                ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationC.Text));
                ITR6.Schedule80G.Don100PercentApprReqd.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationC.Text));
                ITR6.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
            }

            if (spr80GD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80G.Don50PercentApprReqd = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Don50PercentApprReqdJSon();
                ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail = new System.Collections.Generic.List<BriteRex.API21.ITR6_25MainJson.ITRJSon.Doneedetail3JSon>();
                for (int i = 0, loopTo3 = spr80GD_Sheet1.NonEmptyRowCount - 1; i <= loopTo3; i++)
                {
                    var DoneeDetail = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Doneedetail3JSon();

                    DoneeDetail.DoneeName = spr80GD_Sheet1.Cells[i, 0].Text;
                    DoneeDetail.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
                    DoneeDetail.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
                    DoneeDetail.AddressDetail = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Addressdetail3JSon();
                    DoneeDetail.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
                    DoneeDetail.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
                    DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);
                    DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 4].Text));
                    DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 7].Value));
                    DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 8].Value));
                    DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 9].Value));
                    DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 10].Value));
                    ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail.Add(DoneeDetail);
                }

                ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationd.Text));
                ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationD.Text));
                ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationD.Text));
                ITR6.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
            }

            ITR6.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
            ITR6.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
            ITR6.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalDonations.Text));
            ITR6.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalElgDonation.Text));

            //-----------------------------------------------------Sch 80GGA
            if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80GGA = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule80GGAJSon();
                ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new System.Collections.Generic.List<BriteRex.API21.ITR6_25MainJson.ITRJSon.DonationDtlsSciRsrchRuralDevJSon>();
                for (int i = 0, loopTo4 = spr80GGA_Sheet1.NonEmptyRowCount - 1; i <= loopTo4; i++)
                {
                    var DonationDtlsSciRsrchRuralDev = new BriteRex.API21.ITR6_25MainJson.ITRJSon.DonationDtlsSciRsrchRuralDevJSon();

                    DonationDtlsSciRsrchRuralDev.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[i, 0].Value);
                    DonationDtlsSciRsrchRuralDev.NameOfDonee = spr80GGA_Sheet1.Cells[i, 1].Text;
                    DonationDtlsSciRsrchRuralDev.AddressDetail = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Addressdetail4JSon();
                    DonationDtlsSciRsrchRuralDev.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[i, 2].Text;
                    DonationDtlsSciRsrchRuralDev.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[i, 3].Text;
                    DonationDtlsSciRsrchRuralDev.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[i, 4].Text);
                    DonationDtlsSciRsrchRuralDev.AddressDetail.PinCode = (int)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 5].Text));
                    DonationDtlsSciRsrchRuralDev.DoneePAN = spr80GGA_Sheet1.Cells[i, 6].Text;
                    DonationDtlsSciRsrchRuralDev.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
                    DonationDtlsSciRsrchRuralDev.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
                    DonationDtlsSciRsrchRuralDev.DonationAmt = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
                    DonationDtlsSciRsrchRuralDev.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
                    ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(DonationDtlsSciRsrchRuralDev);
                }

                ITR6.Schedule80GGA.TotalDonationAmtCash80GGA = (long)Math.Round(Conversion.Val(txt80GGACash.Text));
                ITR6.Schedule80GGA.TotalDonationAmtOtherMode80GGA = (long)Math.Round(Conversion.Val(txt80GGAOthMode.Text));
                ITR6.Schedule80GGA.TotalDonationsUs80GGA = (long)Math.Round(Conversion.Val(txt80GGADonation.Text));
                ITR6.Schedule80GGA.TotalEligibleDonationAmt80GGA = (long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));
            }

            //-----------------------------------------------------Sch 80RA
            if (spr80RA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80RA = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule80RAJSon();
                ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev = new System.Collections.Generic.List<BriteRex.API21.ITR6_25MainJson.ITRJSon.Donationdtlsscirsrchruraldev1JSon>();
                for (int i = 0, loopTo5 = spr80RA_Sheet1.NonEmptyRowCount - 1; i <= loopTo5; i++)
                {
                    var DonationDtlsSciRsrchRuralDev = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Donationdtlsscirsrchruraldev1JSon();
                    DonationDtlsSciRsrchRuralDev.NameOfDonee = spr80RA_Sheet1.Cells[i, 0].Text;
                    DonationDtlsSciRsrchRuralDev.AddressDetail = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Addressdetail5JSon();
                    DonationDtlsSciRsrchRuralDev.AddressDetail.AddrDetail = spr80RA_Sheet1.Cells[i, 1].Text;
                    DonationDtlsSciRsrchRuralDev.AddressDetail.CityOrTownOrDistrict = spr80RA_Sheet1.Cells[i, 2].Text;
                    DonationDtlsSciRsrchRuralDev.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80RA_Sheet1.Cells[i, 3].Text);
                    DonationDtlsSciRsrchRuralDev.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 4].Text));
                    DonationDtlsSciRsrchRuralDev.DoneePAN = spr80RA_Sheet1.Cells[i, 5].Text;
                    DonationDtlsSciRsrchRuralDev.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 6].Value));
                    DonationDtlsSciRsrchRuralDev.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 7].Value));
                    DonationDtlsSciRsrchRuralDev.DonationAmt = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 8].Value));
                    DonationDtlsSciRsrchRuralDev.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 9].Value));
                    ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev.Add(DonationDtlsSciRsrchRuralDev);
                }

                ITR6.Schedule80RA.TotalDonationAmtCash80GGA = (long)Math.Round(Conversion.Val(txt80GGACash.Text));
                ITR6.Schedule80RA.TotalDonationAmtOtherMode80GGA = (long)Math.Round(Conversion.Val(txt80GGAOthMode.Text));
                ITR6.Schedule80RA.TotalDonationsUs80GGA = (long)Math.Round(Conversion.Val(txt80GGADonation.Text));
                ITR6.Schedule80RA.TotalEligibleDonationAmt80GGA = (long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));
            }
        }

        private void GenerateSchedule80GGC_80IAC_80LA(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80GGC = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule80GGCJSon();
                ITR6.Schedule80GGC.Schedule80GGCDetails = new System.Collections.Generic.List<BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon>();
                for (i = 0; i <= spr80GGC_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var Schedule80GGCDetails = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon();
                    if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text))
                    {
                        Schedule80GGCDetails.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }

                    Schedule80GGCDetails.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text));
                    Schedule80GGCDetails.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text));
                    Schedule80GGCDetails.DonationAmt = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text));
                    Schedule80GGCDetails.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text));
                    Schedule80GGCDetails.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                    Schedule80GGCDetails.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                    ITR6.Schedule80GGC.Schedule80GGCDetails.Add(Schedule80GGCDetails);
                }

                ITR6.Schedule80GGC.TotalDonationAmtCash80GGC = (long)Math.Round(Conversion.Val(txt80GGCCash.Text));
                ITR6.Schedule80GGC.TotalDonationAmtOtherMode80GGC = (long)Math.Round(Conversion.Val(txt80GGCOther.Text));
                ITR6.Schedule80GGC.TotalDonationsUs80GGC = (long)Math.Round(Conversion.Val(txt80GGCTotal.Text));
                ITR6.Schedule80GGC.TotalEligibleDonationAmt80GGC = (long)Math.Round(Conversion.Val(txt80GGCeligibleamt.Text));
            }

            if (sprSch80IAC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80IAC = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule80IACJSon();
                for (i = 0; i <= sprSch80IAC_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    if (Information.IsDate(sprSch80IAC_Sheet1.Cells[i, 0].Text))
                    {
                        ITR6.Schedule80IAC.DateIncrpStrup = Strings.Format(Conversions.ToDate(sprSch80IAC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }

                    ITR6.Schedule80IAC.NatureOfBusiness = sprSch80IAC_Sheet1.Cells[i, 1].Text;
                    ITR6.Schedule80IAC.InterMnstBoardCertNum = sprSch80IAC_Sheet1.Cells[i, 2].Text;
                    ITR6.Schedule80IAC.FstAYDeduction = sprSch80IAC_Sheet1.Cells[i, 3].Text;
                    ITR6.Schedule80IAC.AmtDedCurAY = (long)Math.Round(Conversion.Val(sprSch80IAC_Sheet1.Cells[i, 4].Text));
                }
            }

            if (sprsch80LA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule80LA = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule80LAJson();
                ITR6.Schedule80LA.Schedule80LADtls = new System.Collections.Generic.List<BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon>();
                for (i = 0; i <= sprsch80LA_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var Schedule80LADtls = new BriteRex.API21.ITR6_25MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon();
                    Schedule80LADtls.SubSecDedClmd = sprsch80LA_Sheet1.Cells[i, 0].Text;
                    Schedule80LADtls.EntityType = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 1].Value);
                    Schedule80LADtls.IncmTypeUnt = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 2].Value);
                    Schedule80LADtls.RegGNTAuth = sprsch80LA_Sheet1.Cells[i, 3].Text;
                    if (Information.IsDate(sprsch80LA_Sheet1.Cells[i, 4].Text))
                    {
                        Schedule80LADtls.RegDate = Strings.Format(Conversions.ToDate(sprsch80LA_Sheet1.Cells[i, 4].Text), "yyyy-MM-dd");
                    }

                    Schedule80LADtls.RegNumber = sprsch80LA_Sheet1.Cells[i, 5].Text;
                    Schedule80LADtls.FstAYDeduction = sprsch80LA_Sheet1.Cells[i, 6].Text;
                    Schedule80LADtls.AmtDedCurAY = (long)Math.Round(Conversion.Val(sprsch80LA_Sheet1.Cells[i, 7].Text));
                    ITR6.Schedule80LA.Schedule80LADtls.Add(Schedule80LADtls);
                }

                ITR6.Schedule80LA.Total = (long)Math.Round(Conversion.Val(txtsch80LATotal.Text));
            }
        }
    }
}
