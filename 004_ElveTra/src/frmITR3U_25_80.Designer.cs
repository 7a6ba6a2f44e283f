using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System;
namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        private void GenerateSchedule80G_80RA(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            int a;

            // ----------------------------------- Schedule 80G ------------------------------------
            if (Conversion.Val(txtTotalCashDonat80G.Text) > 0d | Conversion.Val(txtTotalOthDonat80G.Text) > 0d | Conversion.Val(txtTotalDonations.Text) > 0d | (long)Math.Round(Conversion.Val(txtTotalElgDonation.Text)) != 0L)
            {
                // 100% Donation without Qualifying Limit
                ITR3.Schedule80G = new Schedule80GJSon();
                if (spr80GA_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don100Percent = new Schedule80GJSon.Don100PercentJson();
                    ITR3.Schedule80G.Don100Percent.DoneeWithPan = new List<Schedule80GJSon.DoneeWithPanJson>();
                    var loopTo = spr80GA_Sheet1.NonEmptyRowCount - 1;
                    for (a = 0; a <= loopTo; a++)
                    {
                        var donee = new Schedule80GJSon.DoneeWithPanJson();
                        donee.DoneeWithPanName = Strings.Trim(spr80GA_Sheet1.Cells[a, 0].Text);
                        donee.DoneePAN = spr80GA_Sheet1.Cells[a, 5].Text;
                        donee.AddressDetail = new AddressDetail80GJson();
                        donee.AddressDetail.AddrDetail = Strings.Trim(spr80GA_Sheet1.Cells[a, 1].Text);
                        donee.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GA_Sheet1.Cells[a, 2].Text);
                        donee.AddressDetail.StateCode = TPITRMod1.EncodeState((spr80GA_Sheet1.Cells[a, 3].Text));
                        donee.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[a, 4].Value)));
                        donee.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[a, 6].Value)));
                        donee.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[a, 7].Value)));
                        donee.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[a, 8].Value)));
                        donee.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[a, 9].Value)));
                        ITR3.Schedule80G.Don100Percent.DoneeWithPan.Add(donee);
                    }

                    ITR3.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(txtCashDonationA.Text));
                    ITR3.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationA.Text));
                    ITR3.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationA.Text));
                    ITR3.Schedule80G.Don100Percent.TotEligibleDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
                }

                // 50% Donation without Qualifying Limit
                if (spr80GB_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don50PercentNoApprReqd = new Schedule80GJSon.Don50PercentNoApprReqdJson();
                    ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new List<Schedule80GJSon.DoneeWithPanJson>();
                    var loopTo1 = spr80GB_Sheet1.NonEmptyRowCount - 1;
                    for (a = 0; a <= loopTo1; a++)
                    {
                        var donee1 = new Schedule80GJSon.DoneeWithPanJson();
                        donee1.DoneeWithPanName = Strings.Trim(spr80GB_Sheet1.Cells[a, 0].Text);
                        donee1.DoneePAN = spr80GB_Sheet1.Cells[a, 5].Text;
                        donee1.AddressDetail = new AddressDetail80GJson();
                        donee1.AddressDetail.AddrDetail = Strings.Trim(spr80GB_Sheet1.Cells[a, 1].Text);
                        donee1.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GB_Sheet1.Cells[a, 2].Text);
                        donee1.AddressDetail.StateCode = TPITRMod1.EncodeState((spr80GB_Sheet1.Cells[a, 3].Text));
                        donee1.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[a, 4].Value)));
                        donee1.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[a, 6].Value)));
                        donee1.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[a, 7].Value)));
                        donee1.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[a, 8].Value)));
                        donee1.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[a, 9].Value)));
                        ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(donee1);
                    }

                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationB.Text));
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationB.Text));
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationB.Text));
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
                }

                // 100% Donation with Qualifying Limit
                if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don100PercentApprReqd = new Schedule80GJSon.Don100PercentApprReqdJson();
                    ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new List<Schedule80GJSon.DoneeWithPanJson>();
                    var loopTo2 = spr80GC_Sheet1.NonEmptyRowCount - 1;
                    for (a = 0; a <= loopTo2; a++)
                    {
                        var donee2 = new Schedule80GJSon.DoneeWithPanJson();
                        donee2.DoneeWithPanName = Strings.Trim(spr80GC_Sheet1.Cells[a, 0].Text);
                        donee2.DoneePAN = spr80GC_Sheet1.Cells[a, 5].Text;
                        donee2.AddressDetail = new AddressDetail80GJson();
                        donee2.AddressDetail.AddrDetail = (spr80GC_Sheet1.Cells[a, 1].Text);
                        donee2.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GC_Sheet1.Cells[a, 2].Text);
                        donee2.AddressDetail.StateCode = TPITRMod1.EncodeState((spr80GC_Sheet1.Cells[a, 3].Text));
                        donee2.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[a, 4].Value)));
                        donee2.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[a, 6].Value)));
                        donee2.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[a, 7].Value)));
                        donee2.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[a, 8].Value)));
                        donee2.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[a, 9].Value)));
                        ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(donee2);
                    }

                    ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationC.Text));
                    ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationC.Text));
                    ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationC.Text));
                    ITR3.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
                }

                // 50% Donation with Qualifying Limit
                if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don50PercentApprReqd = new Schedule80GJSon.Don50PercentApprReqdJson();
                    ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new List<Schedule80GJSon.DoneeWithPanJson>();
                    var loopTo3 = spr80GD_Sheet1.NonEmptyRowCount - 1;
                    for (a = 0; a <= loopTo3; a++)
                    {
                        var Donee = new Schedule80GJSon.DoneeWithPanJson();
                        Donee.DoneeWithPanName = Strings.Trim(spr80GD_Sheet1.Cells[a, 0].Text);
                        Donee.DoneePAN = spr80GD_Sheet1.Cells[a, 5].Text;
                        Donee.ArnNbr = spr80GD_Sheet1.Cells[a, 6].Text;
                        Donee.AddressDetail = new AddressDetail80GJson();
                        Donee.AddressDetail.AddrDetail = (spr80GD_Sheet1.Cells[a, 1].Text);
                        Donee.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GD_Sheet1.Cells[a, 2].Text);
                        Donee.AddressDetail.StateCode = TPITRMod1.EncodeState((spr80GD_Sheet1.Cells[a, 3].Text));
                        Donee.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[a, 4].Value)));
                        Donee.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[a, 7].Value)));
                        Donee.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[a, 8].Value)));
                        Donee.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[a, 9].Value)));
                        Donee.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[a, 10].Value)));
                        ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(Donee);
                    }

                    ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationd.Text));
                    ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationD.Text));
                    ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationD.Text));
                    ITR3.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
                }

                ITR3.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
                ITR3.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
                ITR3.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalDonations.Text));
                ITR3.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalElgDonation.Text));
            }

            // ------------------------------ Schedule 80D ------------------------------
            if (cboNewTaxRegime.Text ==("No"))
            {
                ITR3.Schedule80D = new Schedule80DJson();
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson();
                if (cboSeniorCitizenFlag.Text ==  ("Yes"))
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
                }
                else if (cboSeniorCitizenFlag.Text ==  ("No"))
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
                }
                else
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
                }

                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = (long)Math.Round(Conversion.Val(txtSelfAndFamily.Text));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = (long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = (long)Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = (long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = (long)Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
                if (cboParentsSeniorCitizenFlag.Text ==  ("Yes"))
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
                }
                else if (cboParentsSeniorCitizenFlag.Text ==  ("No"))
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
                }
                else
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
                }

                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = (long)Math.Round(Conversion.Val(txtParents.Text));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = (long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = (long)Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = (long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = (long)Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = (long)Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = (long)Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text));

                // Health Insurance premium of Self & Family
                if (Conversion.Val(txtHealthInsPremSlfFam.Text) > 0d)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DSelfFamHIDtlsJson();
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls = new List<Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();
                    var loopTo4 = spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1;
                    for (a = 0; a <= loopTo4; a++)
                    {
                        var Insurer = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        Insurer.InsurerName = spr80DHealthIns1a_Sheet1.Cells[a, 0].Text;
                        Insurer.PolicyNo = spr80DHealthIns1a_Sheet1.Cells[a, 1].Text;
                        Insurer.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[a, 2].Text));
                        ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.Add(Insurer);
                    }

                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text));
                }

                // Health Insurance premium of Self & Family, where such person is "Senior citizen"
                if (Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) > 0d)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DSelfFamSrCtznHIDtlsJson();
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls = new List<Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();
                    var loopTo5 = spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1;
                    for (a = 0; a <= loopTo5; a++)
                    {
                        var Insurer = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        Insurer.InsurerName = spr80DHealthIns1b_Sheet1.Cells[a, 0].Text;
                        Insurer.PolicyNo = spr80DHealthIns1b_Sheet1.Cells[a, 1].Text;
                        Insurer.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[a, 2].Text));
                        ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Add(Insurer);
                    }

                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text));
                }

                // Health Insurance premium of Parents
                if (Conversion.Val(txtHlthInsPremParents.Text) > 0d)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DParentsHIDtlsJson();
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls = new List<Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();
                    var loopTo6 = spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1;
                    for (a = 0; a <= loopTo6; a++)
                    {
                        var Insurer = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        Insurer.InsurerName = spr80DHealthIns2a_Sheet1.Cells[a, 0].Text;
                        Insurer.PolicyNo = spr80DHealthIns2a_Sheet1.Cells[a, 1].Text;
                        Insurer.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[a, 2].Text));
                        ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.Add(Insurer);
                    }

                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text));
                }

                // Health Insurance premium of Parents, where such person is "Senior citizen"
                if (Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) > 0d)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DParentsSrCtznHIDtlsJson();
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls = new List<Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();
                    var loopTo7 = spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1;
                    for (a = 0; a <= loopTo7; a++)
                    {
                        var Insurer = new Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        Insurer.InsurerName = spr80DHealthIns2b_Sheet1.Cells[a, 0].Text;
                        Insurer.PolicyNo = spr80DHealthIns2b_Sheet1.Cells[a, 1].Text;
                        Insurer.HealthInsAmt = (long)Math.Round(Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[a, 2].Text));
                        ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Add(Insurer);
                    }

                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments = (long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text));
                }
            }

            // ------------------------------ Schedule 80RA ------------------------------
            if (spr80RA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80RA = new Schedule80RAJson();
                ITR3.Schedule80RA.DonationDtlsRsrchAssctn = new List<Schedule80RAJson.DonationDtlsRsrchAssctnJson>();
                var loopTo8 = spr80RA_Sheet1.NonEmptyRowCount - 1;
                for (a = 0; a <= loopTo8; a++)
                {
                    var DonationDetail = new Schedule80RAJson.DonationDtlsRsrchAssctnJson();
                    DonationDetail.NameOfDonee = spr80RA_Sheet1.Cells[a, 0].Text;
                    DonationDetail.AddressDetail = new AddressDetail80GJson();
                    DonationDetail.AddressDetail.AddrDetail = spr80RA_Sheet1.Cells[a, 1].Text;
                    DonationDetail.AddressDetail.CityOrTownOrDistrict = spr80RA_Sheet1.Cells[a, 2].Text;
                    DonationDetail.AddressDetail.StateCode = TPITRMod1.EncodeState((spr80RA_Sheet1.Cells[a, 3].Text));
                    DonationDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[a, 4].Text));
                    DonationDetail.DoneePAN = spr80RA_Sheet1.Cells[a, 5].Text;
                    DonationDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[a, 6].Value)));
                    DonationDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[a, 7].Value)));
                    DonationDetail.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[a, 8].Value)));
                    DonationDetail.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[a, 9].Value)));
                    ITR3.Schedule80RA.DonationDtlsRsrchAssctn.Add(DonationDetail);
                }

                ITR3.Schedule80RA.TotalDonationAmtCash80RA = (long)Math.Round(Conversion.Val(txt80RACash.Text));
                ITR3.Schedule80RA.TotalDonationAmtOtherMode80RA = (long)Math.Round(Conversion.Val(txt80RAOthMode.Text));
                ITR3.Schedule80RA.TotalDonationsUs80RA = (long)Math.Round(Conversion.Val(txt8RADonation.Text));
                ITR3.Schedule80RA.TotalEligibleDonationAmt80RA = (long)Math.Round(Conversion.Val(txt80RAEligibleDon.Text));
            }
            if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80GGA = new Schedule80GGAJson();
                ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson>();
                var loopTo9 = spr80GGA_Sheet1.NonEmptyRowCount - 1;
                for (a = 0; a <= loopTo9; a++)
                {
                    var DonationDetail = new Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson();
                    DonationDetail.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[a, 0].Value);
                    DonationDetail.NameOfDonee = spr80GGA_Sheet1.Cells[a, 1].Text;
                    DonationDetail.AddressDetail = new AddressDetail80GJson();
                    DonationDetail.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[a, 2].Text;
                    DonationDetail.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[a, 3].Text;
                    DonationDetail.AddressDetail.StateCode = TPITRMod1.EncodeState((spr80GGA_Sheet1.Cells[a, 4].Text));
                    DonationDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[a, 5].Text));
                    DonationDetail.DoneePAN = spr80GGA_Sheet1.Cells[a, 6].Text;
                    DonationDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[a, 7].Value)));
                    DonationDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[a, 8].Value)));
                    DonationDetail.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[a, 9].Value)));
                    DonationDetail.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[a, 10].Value)));
                    ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(DonationDetail);
                }

                ITR3.Schedule80GGA.TotalDonationAmtCash80GGA = (long)Math.Round(Conversion.Val(txt80GGACash.Text));
                ITR3.Schedule80GGA.TotalDonationAmtOtherMode80GGA = (long)Math.Round(Conversion.Val(txt80GGAOthMode.Text));
                ITR3.Schedule80GGA.TotalDonationsUs80GGA = (long)Math.Round(Conversion.Val(txt80GGADonation.Text));
                ITR3.Schedule80GGA.TotalEligibleDonationAmt80GGA = (long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));
            }
        }
    }
}
