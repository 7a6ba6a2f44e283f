namespace ElveTra {
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System.Runtime.CompilerServices;
    
    
    public partial class frmITR6_24 : System.Windows.Forms.Form {
        
        private void GenerateSchedule80G_80RA(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6) {
            ITR6.Schedule80G = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80GJSon();
            if ((this.spr80GA_Sheet1.NonEmptyRowCount > 0)) {
                ITR6.Schedule80G.Don100Percent = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Don100PercentJSon();
                ITR6.Schedule80G.Don100Percent.DoneeDetail = new System.Collections.Generic.List<BriteRex.API21.ITR6_24MainJson.ITRJSon.DoneeDetailJSon>();
                int i = 0;
                int loopTo = (this.spr80GA_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; (i <= loopTo); i++) {
                    BriteRex.API21.ITR6_24MainJson.ITRJSon.DoneeDetailJSon d80gj = new BriteRex.API21.ITR6_24MainJson.ITRJSon.DoneeDetailJSon();
                    d80gj.DoneeName = this.spr80GA_Sheet1.Cells[i, 0].Text;
                    d80gj.DoneePAN = this.spr80GA_Sheet1.Cells[i, 5].Text;
                    d80gj.AddressDetail = new BriteRex.API21.ITR6_24MainJson.ITRJSon.AddressDetailJSon();
                    d80gj.AddressDetail.AddrDetail = this.spr80GA_Sheet1.Cells[i, 1].Text;
                    d80gj.AddressDetail.CityOrTownOrDistrict = this.spr80GA_Sheet1.Cells[i, 2].Text;
                    d80gj.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GA_Sheet1.Cells[i, 3].Text);
                    d80gj.AddressDetail.PinCode = (long)System.Math.Round(Conversion.Val(this.spr80GA_Sheet1.Cells[i, 4].Text));
                    d80gj.DonationAmtCash = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[i, 6].Value)));
                    d80gj.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[i, 7].Value)));
                    d80gj.DonationAmt = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[i, 8].Value)));
                    d80gj.DonationElgAmt = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[i, 9].Value)));
                    ITR6.Schedule80G.Don100Percent.DoneeDetail.Add(d80gj);
                }

                ITR6.Schedule80G.Don100Percent.TotDon100PercentCash = (long) System.Math.Round(Conversion.Val(txtCashDonationA.Text));
                ITR6.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long) System.Math.Round(Conversion.Val(txtOthDonationA.Text));
                ITR6.Schedule80G.Don100Percent.TotDon100Percent = (long) System.Math.Round(Conversion.Val(txtAmtDonationA.Text));
                ITR6.Schedule80G.Don100Percent.TotElgDon100Percent = (long) System.Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
                
            }
            if ((this.spr80GB_Sheet1.NonEmptyRowCount > 0)) {
                ITR6.Schedule80G.Don50PercentNoApprReqd = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Don50PercentNoApprReqdJSon();
                ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail = new System.Collections.Generic.List<BriteRex.API21.ITR6_24MainJson.ITRJSon.Doneedetail1JSon>();
                int i = 0;
                int loopTo1 = (this.spr80GB_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; (i <= loopTo1); i++) {
                    BriteRex.API21.ITR6_24MainJson.ITRJSon.Doneedetail1JSon d80gj = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Doneedetail1JSon();
                    d80gj.DoneeName = this.spr80GB_Sheet1.Cells[i, 0].Text;
                    d80gj.DoneePAN = this.spr80GB_Sheet1.Cells[i, 5].Text;
                    d80gj.AddressDetail = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Addressdetail1JSon();
                    d80gj.AddressDetail.AddrDetail = this.spr80GB_Sheet1.Cells[i, 1].Text;
                    d80gj.AddressDetail.CityOrTownOrDistrict = this.spr80GB_Sheet1.Cells[i, 2].Text;
                    d80gj.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GB_Sheet1.Cells[i, 3].Text);
                    d80gj.AddressDetail.PinCode = (long)System.Math.Round(Conversion.Val(this.spr80GB_Sheet1.Cells[i, 4].Text));
                    d80gj.DonationAmtCash = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[i, 6].Value)));
                    d80gj.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[i, 7].Value)));
                    d80gj.DonationAmt = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[i, 8].Value)));
                    d80gj.DonationElgAmt = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[i, 9].Value)));
                    ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail.Add(d80gj);
                }

                ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long) System.Math.Round(Conversion.Val(txtCashDonationB.Text));
                ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long) System.Math.Round(Conversion.Val(txtOthDonationB.Text));
                ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long) System.Math.Round(Conversion.Val(txtAmtDonationB.Text));
                ITR6.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd = (long) System.Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
            }
            if ((this.spr80GC_Sheet1.NonEmptyRowCount > 0)) {
                ITR6.Schedule80G.Don100PercentApprReqd = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Don100PercentApprReqdJSon();
                ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail = new System.Collections.Generic.List<BriteRex.API21.ITR6_24MainJson.ITRJSon.Doneedetail2JSon>();
                int i = 0;
                int loopTo2 = (spr80GC_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; (i <= loopTo2); i++) {
                    BriteRex.API21.ITR6_24MainJson.ITRJSon.Doneedetail2JSon d80gj = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Doneedetail2JSon();
                    d80gj.DoneeName = this.spr80GC_Sheet1.Cells[i, 0].Text;
                    d80gj.DoneePAN = this.spr80GC_Sheet1.Cells[i, 5].Text;
                    d80gj.AddressDetail = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Addressdetail2JSon();
                    d80gj.AddressDetail.AddrDetail = this.spr80GC_Sheet1.Cells[i, 1].Text;
                    d80gj.AddressDetail.CityOrTownOrDistrict = this.spr80GC_Sheet1.Cells[i, 2].Text;
                    d80gj.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GC_Sheet1.Cells[i, 3].Text);
                    d80gj.AddressDetail.PinCode = (long)System.Math.Round(Conversion.Val(this.spr80GC_Sheet1.Cells[i, 4].Text));
                    d80gj.DonationAmtCash = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[i, 6].Value)));
                    d80gj.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[i, 7].Value)));
                    d80gj.DonationAmt = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[i, 8].Value)));
                    d80gj.DonationElgAmt = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[i, 9].Value)));
                    ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail.Add(d80gj);
                }

                ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long) System.Math.Round(Conversion.Val(txtCashDonationC.Text));
                ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long) System.Math.Round(Conversion.Val(txtOthDonationC.Text));
                ITR6.Schedule80G.Don100PercentApprReqd.TotDon100Percent = (long) System.Math.Round(Conversion.Val(txtAmtDonationC.Text));
                ITR6.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent = (long) System.Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
            }
            if ((spr80GD_Sheet1.NonEmptyRowCount > 0)) {
                ITR6.Schedule80G.Don50PercentApprReqd = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Don50PercentApprReqdJSon();
                ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail = new System.Collections.Generic.List<BriteRex.API21.ITR6_24MainJson.ITRJSon.Doneedetail3JSon>();
                int i = 0;
                int loopTo3 = (spr80GD_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; (i <= loopTo3); i++) {
                    BriteRex.API21.ITR6_24MainJson.ITRJSon.Doneedetail3JSon d80gj = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Doneedetail3JSon();
                    d80gj.DoneeName = spr80GD_Sheet1.Cells[i, 0].Text;
                    d80gj.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
                    d80gj.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
                    d80gj.AddressDetail = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Addressdetail3JSon();
                    d80gj.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
                    d80gj.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
                    d80gj.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GD_Sheet1.Cells[i, 3].Text);
                    d80gj.AddressDetail.PinCode = (long)System.Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 4].Text));
                    d80gj.DonationAmtCash = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 7].Value)));
                    d80gj.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 8].Value)));
                    d80gj.DonationAmt = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 9].Value)));
                    d80gj.DonationElgAmt = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 10].Value)));
                    ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail.Add(d80gj);
                }

                ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long) System.Math.Round(Conversion.Val(txtCashDonationd.Text));
                ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long) System.Math.Round(Conversion.Val(txtOthDonationD.Text));
                ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long) System.Math.Round(Conversion.Val(txtAmtDonationD.Text));
                ITR6.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd = (long) System.Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
            }
            ITR6.Schedule80G.TotalDonationsUs80GCash = (long) System.Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
            ITR6.Schedule80G.TotalDonationsUs80GOtherMode = (long) System.Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
            ITR6.Schedule80G.TotalDonationsUs80G = (long) System.Math.Round(Conversion.Val(txtTotalDonations.Text));
            ITR6.Schedule80G.TotalEligibleDonationsUs80G = (long) System.Math.Round(Conversion.Val(txtTotalElgDonation.Text));
            if ((this.spr80GGA_Sheet1.NonEmptyRowCount > 0)) {
                ITR6.Schedule80GGA = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80GGAJSon();
                ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new System.Collections.Generic.List<BriteRex.API21.ITR6_24MainJson.ITRJSon.DonationDtlsSciRsrchRuralDevJSon>();
                int i = 0;
                int loopTo4 = (spr80GGA_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; (i <= loopTo4); i++) {
                    BriteRex.API21.ITR6_24MainJson.ITRJSon.DonationDtlsSciRsrchRuralDevJSon d80gga = new BriteRex.API21.ITR6_24MainJson.ITRJSon.DonationDtlsSciRsrchRuralDevJSon();
                    d80gga.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[i, 0].Value);
                    d80gga.NameOfDonee = spr80GGA_Sheet1.Cells[i, 1].Text;
                    d80gga.AddressDetail = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Addressdetail4JSon();
                    d80gga.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[i, 2].Text;
                    d80gga.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[i, 3].Text;
                    d80gga.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[i, 4].Text);
                    d80gga.AddressDetail.PinCode = (int)System.Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 5].Text));
                    d80gga.DoneePAN = spr80GGA_Sheet1.Cells[i, 6].Text;
                    d80gga.DonationAmtCash = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 7].Value)));
                    d80gga.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GGA_Sheet1.Cells[i, 8].Value)));
                    d80gga.DonationAmt = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GGA_Sheet1.Cells[i, 9].Value)));
                    d80gga.EligibleDonationAmt = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 10].Value)));
                    ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(d80gga);
                }

                ITR6.Schedule80GGA.TotalDonationAmtCash80GGA = (long) System.Math.Round(Conversion.Val(txt80GGACash.Text));
                ITR6.Schedule80GGA.TotalDonationAmtOtherMode80GGA = (long) System.Math.Round(Conversion.Val(txt80GGAOthMode.Text));
                ITR6.Schedule80GGA.TotalDonationsUs80GGA = (long) System.Math.Round(Conversion.Val(txt80GGADonation.Text));
                ITR6.Schedule80GGA.TotalEligibleDonationAmt80GGA = (long) System.Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));
            }
            if ((this.spr80RA_Sheet1.NonEmptyRowCount > 0)) {
                ITR6.Schedule80RA = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80RAJSon();
                ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev = new System.Collections.Generic.List<BriteRex.API21.ITR6_24MainJson.ITRJSon.Donationdtlsscirsrchruraldev1JSon>();
                int i = 0;
                int loopTo5 = (spr80RA_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; (i <= loopTo5); i++) {
                    BriteRex.API21.ITR6_24MainJson.ITRJSon.Donationdtlsscirsrchruraldev1JSon d80ra = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Donationdtlsscirsrchruraldev1JSon();
                    d80ra.NameOfDonee = spr80RA_Sheet1.Cells[i, 0].Text;
                    d80ra.AddressDetail = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Addressdetail5JSon();
                    d80ra.AddressDetail.AddrDetail = spr80RA_Sheet1.Cells[i, 1].Text;
                    d80ra.AddressDetail.CityOrTownOrDistrict = spr80RA_Sheet1.Cells[i, 2].Text;
                    d80ra.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80RA_Sheet1.Cells[i, 3].Text);
                    d80ra.AddressDetail.PinCode = (long)System.Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 4].Text));
                    d80ra.DoneePAN = spr80RA_Sheet1.Cells[i, 5].Text;
                    d80ra.DonationAmtCash = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 6].Value)));
                    d80ra.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80RA_Sheet1.Cells[i, 7].Value)));
                    d80ra.DonationAmt = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80RA_Sheet1.Cells[i, 8].Value)));
                    d80ra.EligibleDonationAmt = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 9].Value)));
                    ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev.Add(d80ra);
                }

                ITR6.Schedule80RA.TotalDonationAmtCash80GGA = (long) System.Math.Round(Conversion.Val(txt80GGACash.Text));
                ITR6.Schedule80RA.TotalDonationAmtOtherMode80GGA = (long) System.Math.Round(Conversion.Val(txt80GGAOthMode.Text));
                ITR6.Schedule80RA.TotalDonationsUs80GGA = (long) System.Math.Round(Conversion.Val(txt80GGADonation.Text));
                ITR6.Schedule80RA.TotalEligibleDonationAmt80GGA = (long) System.Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));
            }
        }

        private void GenerateSchedule80GGC_80IAC_80LA(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6) {
            if ((this.spr80GGC_Sheet1.NonEmptyRowCount > 0)) {
                ITR6.Schedule80GGC = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80GGCJSon();
                ITR6.Schedule80GGC.Schedule80GGCDetails = new System.Collections.Generic.List<BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon>();

                int loopTo = (this.spr80GGC_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; (i <= loopTo); i++) {
                    BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon d80ggc = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon();
                    if (Information.IsDate(this.spr80GGC_Sheet1.Cells[i, 0].Text)) {
                        d80ggc.DonationDate = Strings.Format(Conversions.ToDate(this.spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }

                    d80ggc.DonationAmtCash = (long)System.Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[i, 1].Text));
                    d80ggc.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[i, 2].Text));
                    d80ggc.DonationAmt = (long)System.Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[i, 3].Text));
                    d80ggc.EligibleDonationAmt = (long)System.Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[i, 4].Text));
                    d80ggc.TransactionRefNum = this.spr80GGC_Sheet1.Cells[i, 5].Text;
                    d80ggc.IFSCCode = this.spr80GGC_Sheet1.Cells[i, 6].Text;

                    ITR6.Schedule80GGC.Schedule80GGCDetails.Add(d80ggc);
                }

                ITR6.Schedule80GGC.TotalDonationAmtCash80GGC = (long) System.Math.Round(Conversion.Val(txt80GGCCash.Text));
                ITR6.Schedule80GGC.TotalDonationAmtOtherMode80GGC = (long) System.Math.Round(Conversion.Val(txt80GGCOther.Text));
                ITR6.Schedule80GGC.TotalDonationsUs80GGC = (long) System.Math.Round(Conversion.Val(txt80GGCTotal.Text));
                ITR6.Schedule80GGC.TotalEligibleDonationAmt80GGC = (long) System.Math.Round(Conversion.Val(txt80GGCeligibleamt.Text));
            }
            if ((this.sprSch80IAC_Sheet1.NonEmptyRowCount > 0)) {
                ITR6.Schedule80IAC = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80IACJSon();
                int loopTo1 = (this.sprSch80IAC_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; (i <= loopTo1); i++) {
                    if (Information.IsDate(this.sprSch80IAC_Sheet1.Cells[i, 0].Text)) {
                        ITR6.Schedule80IAC.DateIncrpStrup = Strings.Format(Conversions.ToDate(this.sprSch80IAC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }

                    ITR6.Schedule80IAC.NatureOfBusiness = this.sprSch80IAC_Sheet1.Cells[i, 1].Text;
                    ITR6.Schedule80IAC.InterMnstBoardCertNum = this.sprSch80IAC_Sheet1.Cells[i, 2].Text;
                    ITR6.Schedule80IAC.FstAYDeduction = this.sprSch80IAC_Sheet1.Cells[i, 3].Text;
                    ITR6.Schedule80IAC.AmtDedCurAY = (long)System.Math.Round(Conversion.Val(this.sprSch80IAC_Sheet1.Cells[i, 4].Text));
                }
            }
            if ((this.sprsch80LA_Sheet1.NonEmptyRowCount > 0)) {
                ITR6.Schedule80LA = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80LAJson();
                ITR6.Schedule80LA.Schedule80LADtls = new System.Collections.Generic.List<BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon>();

                int loopTo2 = (sprsch80LA_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; (i <= loopTo2); i++) {
                    BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon d80la = new BriteRex.API21.ITR6_24MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon();
                    d80la.SubSecDedClmd = sprsch80LA_Sheet1.Cells[i, 0].Text;
                    d80la.EntityType = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 1].Value);
                    d80la.IncmTypeUnt = Conversions.ToString(sprsch80LA_Sheet1.Cells[i, 2].Value);
                    d80la.RegGNTAuth = sprsch80LA_Sheet1.Cells[i, 3].Text;
                    if (Information.IsDate(sprsch80LA_Sheet1.Cells[i, 4].Text)) {
                        d80la.RegDate = Strings.Format(Conversions.ToDate(sprsch80LA_Sheet1.Cells[i, 4].Text), "yyyy-MM-dd");
                    }

                    d80la.RegNumber = sprsch80LA_Sheet1.Cells[i, 5].Text;
                    d80la.FstAYDeduction = sprsch80LA_Sheet1.Cells[i, 6].Text;
                    d80la.AmtDedCurAY = (long)System.Math.Round(Conversion.Val(sprsch80LA_Sheet1.Cells[i, 7].Text));

                    ITR6.Schedule80LA.Schedule80LADtls.Add(d80la);
                }

                ITR6.Schedule80LA.Total = (long) System.Math.Round(Conversion.Val(txtsch80LATotal.Text));
            }
        }
    }
}
