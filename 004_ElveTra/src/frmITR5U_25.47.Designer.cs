using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ITR5_Json = BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json;

namespace ElveTra;

public partial class frmITR5U_25 : Form
{
    private void GenerateSchedule80G_80GGA_80RA(ref ITR5_Json ITR5)
    {
        ITR5.Schedule80G = new ITR5_Json.Schedule80GJson();
        //100%
        int i;
        if (spr80GA_Sheet1.NonEmptyRowCount > 0)
        {
            ITR5.Schedule80G.Don100Percent = new ITR5_Json.Schedule80GJson.Don100PercentJson();
            ITR5.Schedule80G.Don100Percent.DoneeDetail = new List<ITR5_Json.Schedule80GJson.DoneeDetailJson>();
            var loopTo = checked(spr80GA_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
            {
                var op = new ITR5_Json.Schedule80GJson.DoneeDetailJson();
                op.DoneeName = spr80GA_Sheet1.Cells[i, 0].Text;
                op.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
                op.AddressDetail = new ITR5_Json.AddressDetail80GJson();
                op.AddressDetail.AddrDetail = Strings.Trim(spr80GA_Sheet1.Cells[i, 1].Text);
                op.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GA_Sheet1.Cells[i, 2].Text);
                op.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);
                op.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 4].Value))));
                op.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 6].Value))));
                op.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 7].Value))));
                op.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 8].Value))));
                op.DonationElgAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 9].Value))));
                ITR5.Schedule80G.Don100Percent.DoneeDetail.Add(op);
            }

            ITR5.Schedule80G.Don100Percent.TotDon100PercentCash = checked((long)Math.Round(Conversion.Val(txtCashDonationA.Text)));
            ITR5.Schedule80G.Don100Percent.TotDon100PercentOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationA.Text)));
            ITR5.Schedule80G.Don100Percent.TotDon100Percent = checked((long)Math.Round(Conversion.Val(txtAmtDonationA.Text)));
            ITR5.Schedule80G.Don100Percent.TotElgDon100Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text)));
        }

        // 50%
        if (spr80GB_Sheet1.NonEmptyRowCount > 0)
        {
            ITR5.Schedule80G.Don50PercentNoApprReqd =
                new ITR5_Json.Schedule80GJson.Don50PercentNoApprReqdJson();
            ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail = new List<ITR5_Json.Schedule80GJson.DoneeDetailJson>();

            var loopTo1 = checked(spr80GB_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo1; i++)
            {
                var op = new ITR5_Json.Schedule80GJson.DoneeDetailJson();
                op.DoneeName = spr80GB_Sheet1.Cells[i, 0].Text;
                op.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
                op.AddressDetail = new ITR5_Json.AddressDetail80GJson();
                op.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
                op.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GB_Sheet1.Cells[i, 2].Text);
                op.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);
                op.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 4].Value))));
                op.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 6].Value))));
                op.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 7].Value))));
                op.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 8].Value))));
                op.DonationElgAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 9].Value))));
                ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail.Add(op);
            }

            ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash =
                checked((long)Math.Round(Conversion.Val(txtCashDonationB.Text)));
            ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode =
                checked((long)Math.Round(Conversion.Val(txtOthDonationB.Text)));
            ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd =
                checked((long)Math.Round(Conversion.Val(txtAmtDonationB.Text)));
            ITR5.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd =
                checked((long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text)));
        }
        // Donation Other than 80GGA & 80RA i.e. 100% with Qualifying Limit
        if (spr80GC_Sheet1.NonEmptyRowCount > 0)
        {
            ITR5.Schedule80G.Don100PercentApprReqd = new ITR5_Json.Schedule80GJson.Don100PercentApprReqdJson();
            ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail = new List<ITR5_Json.Schedule80GJson.DoneeDetailJson>();

            var loopTo2 = checked(spr80GC_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo2; i++)
            {
                var op = new ITR5_Json.Schedule80GJson.DoneeDetailJson();
                op.DoneeName = spr80GC_Sheet1.Cells[i, 0].Text;
                op.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
                op.AddressDetail = new ITR5_Json.AddressDetail80GJson();
                op.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
                op.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
                op.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);
                op.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 4].Value))));
                op.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 6].Value))));
                op.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 7].Value))));
                op.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 8].Value))));
                op.DonationElgAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 9].Value))));
                ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail.Add(op);
            }

            ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash =
                checked((long)Math.Round(Conversion.Val(txtCashDonationC.Text)));
            ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode =
                checked((long)Math.Round(Conversion.Val(txtOthDonationC.Text)));
            ITR5.Schedule80G.Don100PercentApprReqd.TotDon100Percent = checked((long)Math.Round(Conversion.Val(txtAmtDonationC.Text)));
            ITR5.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent =
                checked((long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text)));
        }

        // Donation of 50% with Qualifying Limit
        if (spr80GD_Sheet1.NonEmptyRowCount > 0)
        {
            ITR5.Schedule80G.Don50PercentApprReqd = new ITR5_Json.Schedule80GJson.Don50PercentApprReqdJson();
            ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail = new List<ITR5_Json.Schedule80GJson.DoneeDetailJson>();

            var loopTo3 = checked(spr80GD_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo3; i++)
            {
                var op = new ITR5_Json.Schedule80GJson.DoneeDetailJson();
                op.DoneeName = spr80GD_Sheet1.Cells[i, 0].Text;
                op.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
                op.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
                op.AddressDetail = new ITR5_Json.AddressDetail80GJson();
                op.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
                op.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
                op.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);
                op.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 4].Value))));
                op.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 7].Value))));
                op.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 8].Value))));
                op.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 9].Value))));
                op.DonationElgAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 10].Value))));
                ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail.Add(op);
            }

            ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash =
                checked((long)Math.Round(Conversion.Val(txtCashDonationd.Text)));
            ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode =
                checked((long)Math.Round(Conversion.Val(txtOthDonationD.Text)));
            ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd =
                checked((long)Math.Round(Conversion.Val(txtAmtDonationD.Text)));
            ITR5.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd =
                checked((long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text)));
        }

        // Total Schedule 80G
        ITR5.Schedule80G.TotalDonationsUs80GCash = checked((long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text)));
        ITR5.Schedule80G.TotalDonationsUs80GOtherMode = checked((long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text)));
        ITR5.Schedule80G.TotalDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalDonations.Text)));
        ITR5.Schedule80G.TotalEligibleDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalElgDonation.Text)));

        // Schedule 80 GGA - Donation Details for Scientific Research or Social Science or Statistical Research or
        // Rural Development etc
        if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
        {
            ITR5.Schedule80GGA = new ITR5_Json.Schedule80GGAJson();
            ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev =
                new List<ITR5_Json.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson>();
            var loopTo4 = checked(spr80GGA_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo4; i++)
            {
                var op = new ITR5_Json.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson();
                op.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[i, 0].Value);
                op.NameOfDonee = spr80GGA_Sheet1.Cells[i, 1].Text;
                op.AddressDetail = new ITR5_Json.AddressDetail80GJson();
                op.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[i, 2].Text;
                op.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[i, 3].Text;
                op.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[i, 4].Text);
                op.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 5].Value))));
                op.DoneePAN = spr80GGA_Sheet1.Cells[i, 6].Text;
                op.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 7].Value))));
                op.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 8].Value))));
                op.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 9].Value))));
                op.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 10].Value))));
                ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(op);
            }

            ITR5.Schedule80GGA.TotalDonationAmtCash80GGA = checked((long)Math.Round(Conversion.Val(txt80GGACash.Text)));
            ITR5.Schedule80GGA.TotalDonationAmtOtherMode80GGA =
                checked((long)Math.Round(Conversion.Val(txt80GGAOthMode.Text)));
            ITR5.Schedule80GGA.TotalDonationsUs80GGA = checked((long)Math.Round(Conversion.Val(txt80GGADonation.Text)));
            ITR5.Schedule80GGA.TotalEligibleDonationAmt80GGA =
                checked((long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text)));
        }

        // Schedule 80 RA - Donation Details for Research Association
        if (spr80RA_Sheet1.NonEmptyRowCount > 0)
        {
            ITR5.Schedule80RA = new ITR5_Json.Schedule80RAJson();
            ITR5.Schedule80RA.DonationDtlsRsrchAssctn = new List<ITR5_Json.Schedule80RAJson.DonationDtlsRsrchAssctnJson>();
            var loopTo5 = checked(spr80RA_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo5; i++)
            {
                var op = new ITR5_Json.Schedule80RAJson.DonationDtlsRsrchAssctnJson();
                op.NameOfDonee = spr80RA_Sheet1.Cells[i, 0].Text;
                op.AddressDetail = new ITR5_Json.AddressDetail80GJson();
                op.AddressDetail.AddrDetail = spr80RA_Sheet1.Cells[i, 1].Text;
                op.AddressDetail.CityOrTownOrDistrict = spr80RA_Sheet1.Cells[i, 2].Text;
                op.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80RA_Sheet1.Cells[i, 3].Text);
                op.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 4].Value))));
                op.DoneePAN = spr80RA_Sheet1.Cells[i, 5].Text;
                op.DonationAmtCash = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 6].Value)));
                op.DonationAmtOtherMode =
                    Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 7].Value)));
                op.DonationAmt = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 8].Value)));
                op.EligibleDonationAmt =
                    Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 9].Value)));
                ITR5.Schedule80RA.DonationDtlsRsrchAssctn.Add(op);
            }

            ITR5.Schedule80RA.TotalDonationAmtCash80RA = checked((long)Math.Round(Conversion.Val(txt80RACash.Text)));
            ITR5.Schedule80RA.TotalDonationAmtOtherMode80RA = checked((long)Math.Round(Conversion.Val(txt80RAOthMode.Text)));
            ITR5.Schedule80RA.TotalDonationsUs80RA = checked((long)Math.Round(Conversion.Val(txt80RADonation.Text)));
            ITR5.Schedule80RA.TotalEligibleDonationAmt80RA = checked((long)Math.Round(Conversion.Val(txt80RAEligibleDon.Text)));
        }
    }
}
