using System;

namespace ElveTra
{
public partial class frmITR3U_24 : System.Windows.Forms.Form {

    private void GenerateSchedule80G_80RA(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3) {
        int I;

        if ((Microsoft.VisualBasic.Conversion.Val(txtTotalCashDonat80G.Text) > 0 |
                                    Microsoft.VisualBasic.Conversion.Val(txtTotalOthDonat80G.Text) > 0 |
                                    Microsoft.VisualBasic.Conversion.Val(txtTotalDonations.Text) > 0) |
                                    (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotalElgDonation.Text)) != 0)
        {
            ITR3.Schedule80G = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon();

            if (spr80GA_Sheet1.NonEmptyRowCount > 0) {
                ITR3.Schedule80G.Don100Percent = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.Don100PercentJson();
                ITR3.Schedule80G.Don100Percent.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson>();

                for (I = 0; I <= spr80GA_Sheet1.NonEmptyRowCount - 1; I++) {
                    BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson Modvar=new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();
                    Modvar.DoneeWithPanName = Microsoft.VisualBasic.Strings.Trim(spr80GA_Sheet1.Cells[I, 0].Text);
                    Modvar.DoneePAN = spr80GA_Sheet1.Cells[I, 5].Text;
                    Modvar.AddressDetail = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.AddressDetail80GJson();
                    Modvar.AddressDetail.AddrDetail = Microsoft.VisualBasic.Strings.Trim(spr80GA_Sheet1.Cells[I, 1].Text);
                    Modvar.AddressDetail.CityOrTownOrDistrict = Microsoft.VisualBasic.Strings.Trim(spr80GA_Sheet1.Cells[I, 2].Text);
                    Modvar.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[I, 3].Text);
                    Modvar.AddressDetail.PinCode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GA_Sheet1.Cells[I, 4].Value));
                    Modvar.DonationAmtCash = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GA_Sheet1.Cells[I, 6].Value));
                    Modvar.DonationAmtOtherMode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GA_Sheet1.Cells[I, 7].Value));
                    Modvar.DonationAmt = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GA_Sheet1.Cells[I, 8].Value));
                    Modvar.EligibleDonationAmt = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GA_Sheet1.Cells[I, 9].Value));

                    ITR3.Schedule80G.Don100Percent.DoneeWithPan.Add(Modvar);
                }

                ITR3.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtCashDonationA.Text));
                ITR3.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtOthDonationA.Text));
                ITR3.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAmtDonationA.Text));
                ITR3.Schedule80G.Don100Percent.TotEligibleDon100Percent = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtELgAmtDonationA.Text));
            }

            if (spr80GB_Sheet1.NonEmptyRowCount > 0) {
                ITR3.Schedule80G.Don50PercentNoApprReqd = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.Don50PercentNoApprReqdJson();
                ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson>();

                for (I = 0; I <= spr80GB_Sheet1.NonEmptyRowCount - 1; I++) {
                    BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson Modvar=new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();
                    Modvar.DoneeWithPanName = Microsoft.VisualBasic.Strings.Trim(spr80GB_Sheet1.Cells[I, 0].Text);
                    Modvar.DoneePAN = spr80GB_Sheet1.Cells[I, 5].Text;
                    Modvar.AddressDetail = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.AddressDetail80GJson();
                    Modvar.AddressDetail.AddrDetail = Microsoft.VisualBasic.Strings.Trim(spr80GB_Sheet1.Cells[I, 1].Text);
                    Modvar.AddressDetail.CityOrTownOrDistrict = Microsoft.VisualBasic.Strings.Trim(spr80GB_Sheet1.Cells[I, 2].Text);
                    Modvar.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[I, 3].Text);
                    Modvar.AddressDetail.PinCode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GB_Sheet1.Cells[I, 4].Value));
                    Modvar.DonationAmtCash = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GB_Sheet1.Cells[I, 6].Value));
                    Modvar.DonationAmtOtherMode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GB_Sheet1.Cells[I, 7].Value));
                    Modvar.DonationAmt = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GB_Sheet1.Cells[I, 8].Value));
                    Modvar.EligibleDonationAmt = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GB_Sheet1.Cells[I, 9].Value));

                    ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(Modvar);
                }

                ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtCashDonationB.Text));
                ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtOthDonationB.Text));
                ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAmtDonationB.Text));
                ITR3.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtELgAmtDonationB.Text));
            }

            if (spr80GC_Sheet1.NonEmptyRowCount > 0) {
                ITR3.Schedule80G.Don100PercentApprReqd = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.Don100PercentApprReqdJson();
                ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson>();

                for (I = 0; I <= spr80GC_Sheet1.NonEmptyRowCount - 1; I++) {
                    BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson Modvar=new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();
                    Modvar.DoneeWithPanName = Microsoft.VisualBasic.Strings.Trim(spr80GC_Sheet1.Cells[I, 0].Text);
                    Modvar.DoneePAN = spr80GC_Sheet1.Cells[I, 5].Text;
                    Modvar.AddressDetail = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.AddressDetail80GJson();
                    Modvar.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[I, 1].Text;
                    Modvar.AddressDetail.CityOrTownOrDistrict = Microsoft.VisualBasic.Strings.Trim(spr80GC_Sheet1.Cells[I, 2].Text);
                    Modvar.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[I, 3].Text);
                    Modvar.AddressDetail.PinCode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GC_Sheet1.Cells[I, 4].Value));
                    Modvar.DonationAmtCash = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GC_Sheet1.Cells[I, 6].Value));
                    Modvar.DonationAmtOtherMode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GC_Sheet1.Cells[I, 7].Value));
                    Modvar.DonationAmt = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GC_Sheet1.Cells[I, 8].Value));
                    Modvar.EligibleDonationAmt = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GC_Sheet1.Cells[I, 9].Value));

                    ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(Modvar);
                }

                ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtCashDonationC.Text));
                ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtOthDonationC.Text));
                ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAmtDonationC.Text));
                ITR3.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtELgAmtDonationC.Text));
            }

            if (spr80GD_Sheet1.NonEmptyRowCount > 0) {
                ITR3.Schedule80G.Don50PercentApprReqd = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.Don50PercentApprReqdJson();
                ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson>();

                for (I = 0; I <= spr80GD_Sheet1.NonEmptyRowCount - 1; I++) {
                    BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson Modvar = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();
                    Modvar.DoneeWithPanName = Microsoft.VisualBasic.Strings.Trim(spr80GD_Sheet1.Cells[I, 0].Text);
                    Modvar.DoneePAN = spr80GD_Sheet1.Cells[I, 5].Text;
                    Modvar.ArnNbr = spr80GD_Sheet1.Cells[I, 6].Text;
                    Modvar.AddressDetail = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.AddressDetail80GJson();
                    Modvar.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[I, 1].Text;
                    Modvar.AddressDetail.CityOrTownOrDistrict = Microsoft.VisualBasic.Strings.Trim(spr80GD_Sheet1.Cells[I, 2].Text);
                    Modvar.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[I, 3].Text);
                    Modvar.AddressDetail.PinCode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GD_Sheet1.Cells[I, 4].Value));
                    Modvar.DonationAmtCash = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GD_Sheet1.Cells[I, 7].Value));
                    Modvar.DonationAmtOtherMode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GD_Sheet1.Cells[I, 8].Value));
                    Modvar.DonationAmt = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GD_Sheet1.Cells[I, 9].Value));
                    Modvar.EligibleDonationAmt = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GD_Sheet1.Cells[I, 10].Value));

                    ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(Modvar);
                }

                ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtCashDonationd.Text));
                ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtOthDonationD.Text));
                ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAmtDonationD.Text));
                ITR3.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtELgAmtDonationD.Text));
            }

            ITR3.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotalCashDonat80G.Text));
            ITR3.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotalOthDonat80G.Text));
            ITR3.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotalDonations.Text));
            ITR3.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotalElgDonation.Text));
        }

        if (cboNewTaxRegime.Text == "No") {
            ITR3.Schedule80D = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80DJson();
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson();

            if (cboSeniorCitizenFlag.Text == "Yes") {
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
            }
            else if (cboSeniorCitizenFlag.Text == "No") {
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
            }
            else {
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
            }

            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtSelfAndFamily.Text));
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtHealthInsPremSlfFam.Text));
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtSelfAndFamilySeniorCitizen.Text));
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text));
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text));
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));

            if (cboParentsSeniorCitizenFlag.Text == "Yes") {
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
            }
            else if (cboParentsSeniorCitizenFlag.Text == "No") {
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
            }
            else {
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
            }

            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtParents.Text));
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtHlthInsPremParents.Text));
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtPrevHlthChckUpParents.Text));
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtParentsSeniorCitizen.Text));
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtHlthInsPremParentsSrCtzn.Text));
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text));
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
            ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txtEligibleAmountOfDedn.Text));
        }

        if (spr80RA_Sheet1.NonEmptyRowCount > 0) {
            ITR3.Schedule80RA = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80RAJson();
            ITR3.Schedule80RA.DonationDtlsRsrchAssctn = new System.Collections.Generic.List<BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80RAJson.DonationDtlsRsrchAssctnJson>();

            for (I = 0; I <= spr80RA_Sheet1.NonEmptyRowCount - 1; I++) {
                BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80RAJson.DonationDtlsRsrchAssctnJson Modvar=new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80RAJson.DonationDtlsRsrchAssctnJson();
                Modvar.NameOfDonee = spr80RA_Sheet1.Cells[I, 0].Text;
                Modvar.AddressDetail = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.AddressDetail80GJson();
                Modvar.AddressDetail.AddrDetail = spr80RA_Sheet1.Cells[I, 1].Text;
                Modvar.AddressDetail.CityOrTownOrDistrict = spr80RA_Sheet1.Cells[I, 2].Text;
                Modvar.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80RA_Sheet1.Cells[I, 3].Text);
                Modvar.AddressDetail.PinCode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80RA_Sheet1.Cells[I, 4].Text));
                Modvar.DoneePAN = spr80RA_Sheet1.Cells[I, 5].Text;
                Modvar.DonationAmtCash = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80RA_Sheet1.Cells[I, 6].Value));
                Modvar.DonationAmtOtherMode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80RA_Sheet1.Cells[I, 7].Value));
                Modvar.DonationAmt = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80RA_Sheet1.Cells[I, 8].Value));
                Modvar.EligibleDonationAmt = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80RA_Sheet1.Cells[I, 9].Value));

                ITR3.Schedule80RA.DonationDtlsRsrchAssctn.Add(Modvar);
            }

            ITR3.Schedule80RA.TotalDonationAmtCash80RA = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt80RACash.Text));
            ITR3.Schedule80RA.TotalDonationAmtOtherMode80RA = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt80RAOthMode.Text));
            ITR3.Schedule80RA.TotalDonationsUs80RA = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt8RADonation.Text));
            ITR3.Schedule80RA.TotalEligibleDonationAmt80RA = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt80RAEligibleDon.Text));
        }

        if (spr80GGA_Sheet1.NonEmptyRowCount > 0) {
            ITR3.Schedule80GGA = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GGAJson();
            ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new System.Collections.Generic.List<BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson>();

            for (I = 0; I <= spr80GGA_Sheet1.NonEmptyRowCount - 1; I++) {
                BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson Modvar=new BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson();
                Modvar.RelevantClauseUndrDedClaimed = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(spr80GGA_Sheet1.Cells[I, 0].Value);
                Modvar.NameOfDonee = spr80GGA_Sheet1.Cells[I, 1].Text;
                Modvar.AddressDetail = new BriteRex.API21.ITR3U_24MainJson.ITRJSon.AddressDetail80GJson();
                Modvar.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[I, 2].Text;
                Modvar.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[I, 3].Text;
                Modvar.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[I, 4].Text);
                Modvar.AddressDetail.PinCode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GGA_Sheet1.Cells[I, 5].Text));
                Modvar.DoneePAN = spr80GGA_Sheet1.Cells[I, 6].Text;
                Modvar.DonationAmtCash = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GGA_Sheet1.Cells[I, 7].Value));
                Modvar.DonationAmtOtherMode = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GGA_Sheet1.Cells[I, 8].Value));
                Modvar.DonationAmt = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GGA_Sheet1.Cells[I, 9].Value));
                Modvar.EligibleDonationAmt = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(spr80GGA_Sheet1.Cells[I, 10].Value));

                ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(Modvar);
            }

            ITR3.Schedule80GGA.TotalDonationAmtCash80GGA = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt80GGACash.Text));
            ITR3.Schedule80GGA.TotalDonationAmtOtherMode80GGA = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt80GGAOthMode.Text));
            ITR3.Schedule80GGA.TotalDonationsUs80GGA = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt80GGADonation.Text));
            ITR3.Schedule80GGA.TotalEligibleDonationAmt80GGA = (long)Math.Round(Microsoft.VisualBasic.Conversion.Val(txt80GGAEligibleDon.Text));
        }
    }
}
}
