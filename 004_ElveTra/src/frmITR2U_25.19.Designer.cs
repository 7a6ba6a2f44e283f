using ElveTra;
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using static System.Windows.Forms.AxHost;
using System.Drawing;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        private void GenerateSchedule80G(ref BriteRex.API21.ITR2U_25MainJson.ITRJson.ITR2Json ITR2)
        {
            ITR2.Schedule80G = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80GJson();
            int index;
            if (spr80GA.Sheets[0].NonEmptyRowCount > 0)
            {
                ITR2.Schedule80G.Don100Percent = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80GJson.Don100PercentJson();
                ITR2.Schedule80G.Don100Percent.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
                var loopTo = checked(spr80GA.Sheets[0].NonEmptyRowCount - 1);
                for (index = 0; index <= loopTo; index = checked(index + 1))
                {
                    var einfo = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
                    einfo.DoneeWithPanName = spr80GA.Sheets[0].Cells[index, 0].Text;
                    einfo.DoneePAN = spr80GA.Sheets[0].Cells[index, 5].Text;
                    einfo.AddressDetail = new BriteRex.API21.ITR2U_25MainJson.ITRJson.AddressDetail80GJson();
                    einfo.AddressDetail.AddrDetail = spr80GA.Sheets[0].Cells[index, 1].Text;
                    einfo.AddressDetail.CityOrTownOrDistrict = spr80GA.Sheets[0].Cells[index, 2].Text;
                    einfo.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA.Sheets[0].Cells[index, 3].Text);
                    einfo.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80GA.Sheets[0].Cells[index, 4].Text)));
                    einfo.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA.Sheets[0].Cells[index, 7].Value))));
                    einfo.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA.Sheets[0].Cells[index, 8].Value))));
                    einfo.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA.Sheets[0].Cells[index, 9].Value))));
                    einfo.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA.Sheets[0].Cells[index, 10].Value))));
                    ITR2.Schedule80G.Don100Percent.DoneeWithPan.Add(einfo);
                }

                ITR2.Schedule80G.Don100Percent.TotDon100PercentCash = checked((long)Math.Round(Conversion.Val(txtCashDonationA.Text)));
                ITR2.Schedule80G.Don100Percent.TotDon100PercentOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationA.Text)));
                ITR2.Schedule80G.Don100Percent.TotDon100Percent = checked((long)Math.Round(Conversion.Val(txtAmtDonationA.Text)));
                ITR2.Schedule80G.Don100Percent.TotEligibleDon100Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text)));
            }

            if (spr80GB.Sheets[0].NonEmptyRowCount > 0)
            {
                ITR2.Schedule80G.Don50PercentNoApprReqd = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80GJson.Don50PercentNoApprReqdJson();
                ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
                var loopTo1 = checked(spr80GB.Sheets[0].NonEmptyRowCount - 1);
                for (index = 0; index <= loopTo1; index = checked(index + 1))
                {
                    var einfo = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
                    einfo.DoneeWithPanName = spr80GB.Sheets[0].Cells[index, 0].Text;
                    einfo.DoneePAN = spr80GB.Sheets[0].Cells[index, 5].Text;
                    einfo.AddressDetail = new BriteRex.API21.ITR2U_25MainJson.ITRJson.AddressDetail80GJson();
                    einfo.AddressDetail.AddrDetail = spr80GB.Sheets[0].Cells[index, 1].Text;
                    einfo.AddressDetail.CityOrTownOrDistrict = spr80GB.Sheets[0].Cells[index, 2].Text;
                    einfo.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB.Sheets[0].Cells[index, 3].Text);
                    einfo.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80GB.Sheets[0].Cells[index, 4].Text)));
                    einfo.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB.Sheets[0].Cells[index, 7].Value))));
                    einfo.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB.Sheets[0].Cells[index, 8].Value))));
                    einfo.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB.Sheets[0].Cells[index, 9].Value))));
                    einfo.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB.Sheets[0].Cells[index, 10].Value))));
                    ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(einfo);
                }

                ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationB.Text)));
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationB.Text)));
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationB.Text)));
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text)));
            }

            if (spr80GC.Sheets[0].NonEmptyRowCount > 0)
            {
                ITR2.Schedule80G.Don100PercentApprReqd = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80GJson.Don100PercentApprReqdJson();
                ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
                var loopTo2 = checked(spr80GC.Sheets[0].NonEmptyRowCount - 1);
                for (index = 0; index <= loopTo2; index = checked(index + 1))
                {
                    var einfo = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
                    einfo.DoneeWithPanName = spr80GC.Sheets[0].Cells[index, 0].Text;
                    einfo.DoneePAN = spr80GC.Sheets[0].Cells[index, 5].Text;
                    einfo.AddressDetail = new BriteRex.API21.ITR2U_25MainJson.ITRJson.AddressDetail80GJson();
                    einfo.AddressDetail.AddrDetail = spr80GC.Sheets[0].Cells[index, 1].Text;
                    einfo.AddressDetail.CityOrTownOrDistrict = spr80GC.Sheets[0].Cells[index, 2].Text;
                    einfo.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC.Sheets[0].Cells[index, 3].Text);
                    einfo.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC.Sheets[0].Cells[index, 4].Value))));
                    einfo.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC.Sheets[0].Cells[index, 7].Value))));
                    einfo.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC.Sheets[0].Cells[index, 8].Value))));
                    einfo.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC.Sheets[0].Cells[index, 9].Value))));
                    einfo.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC.Sheets[0].Cells[index, 10].Value))));
                    ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(einfo);
                }

                ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationC.Text)));
                ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationC.Text)));
                ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationC.Text)));
                ITR2.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text)));
            }

            if (spr80GD.Sheets[0].NonEmptyRowCount > 0)
            {
                ITR2.Schedule80G.Don50PercentApprReqd = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80GJson.Don50PercentApprReqdJson();
                ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
                var loopTo3 = checked(spr80GD.Sheets[0].NonEmptyRowCount - 1);
                for (index = 0; index <= loopTo3; index = checked(index + 1))
                {
                    var einfo = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
                    einfo.DoneeWithPanName = spr80GD.Sheets[0].Cells[index, 0].Text;
                    einfo.DoneePAN = spr80GD.Sheets[0].Cells[index, 5].Text;
                    einfo.ArnNbr = spr80GD.Sheets[0].Cells[index, 6].Text;
                    einfo.AddressDetail = new BriteRex.API21.ITR2U_25MainJson.ITRJson.AddressDetail80GJson();
                    einfo.AddressDetail.AddrDetail = spr80GD.Sheets[0].Cells[index, 1].Text;
                    einfo.AddressDetail.CityOrTownOrDistrict = spr80GD.Sheets[0].Cells[index, 2].Text;
                    einfo.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD.Sheets[0].Cells[index, 3].Text);
                    einfo.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD.Sheets[0].Cells[index, 4].Value))));
                    einfo.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD.Sheets[0].Cells[index, 7].Value))));
                    einfo.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD.Sheets[0].Cells[index, 8].Value))));
                    einfo.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD.Sheets[0].Cells[index, 9].Value))));
                    einfo.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD.Sheets[0].Cells[index, 10].Value))));
                    ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(einfo);
                }

                ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationd.Text)));
                ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationD.Text)));
                ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationD.Text)));
                ITR2.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text)));
            }

            ITR2.Schedule80G.TotalDonationsUs80GCash = checked((long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text)));
            ITR2.Schedule80G.TotalDonationsUs80GOtherMode = checked((long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text)));
            ITR2.Schedule80G.TotalDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalDonations.Text)));
            ITR2.Schedule80G.TotalEligibleDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalElgDonation.Text)));
        }

        private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
        {
            var objDraw = e.Graphics;
            TabControl tc = (TabControl)sender;
            string tabName = tc.TabPages[e.Index].Text;
            var loc = objDraw.MeasureString(tabName, tc.Font);
            var xPosition = checked(e.Bounds.Left + 6);
            var yPosition = checked((int)Math.Round(e.Bounds.Top + (e.Bounds.Height - loc.Height) / 2f));
            if (tc.SelectedIndex == e.Index)
            {
                var objText = new System.Drawing.StringFormat();
                objText.Alignment = StringAlignment.Near;
                objText.LineAlignment = StringAlignment.Center;
                var objBoldFont = new Font(TabControl1.Font, System.Drawing.FontStyle.Bold);
                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, objBoldFont, Brushes.Navy, e.Bounds, new System.Drawing.StringFormat(objText));
            }
            else
            {
                objDraw.DrawString(tabName, Font, Brushes.Black, xPosition, yPosition);
            }
        }

        private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
        {
            if (!grbCoOwnProperty.Visible)
            {
                grbCoOwnProperty.Visible = true;
                grbCoOwnProperty.Location = new System.Drawing.Point(11, 56);
                grbCoOwnProperty.BringToFront();
                grbCoOwnProperty.Size = new System.Drawing.Size(700, 229);
                grbTenant.Visible = false;
            }
            else
            {
                grbCoOwnProperty.Visible = false;
            }
        }

        private void sprSalary_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSalary.Sheets[0].RowCount = checked(sprSalary.Sheets[0].RowCount + 1);
            }
        }

        private void spr80GA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GA.Sheets[0].RowCount = checked(spr80GA.Sheets[0].RowCount + 1);
            }
        }

        private void spr80GB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GB.Sheets[0].AddRows(spr80GB.Sheets[0].NonEmptyRowCount, 1);                
            }
        }

        private void spr80GC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GC.Sheets[0].RowCount = checked(spr80GC.Sheets[0].RowCount + 1);
            }
        }

        private void spr80GD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GD.Sheets[0].RowCount = checked(spr80GD.Sheets[0].RowCount + 1);
            }
        }

        private void sprMinorIncome_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprMinorIncome.Sheets[0].RowCount = checked(sprMinorIncome.Sheets[0].RowCount + 1);
            }
        }

        private void sprIncChargebleIT3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprIncChargebleIT3.Sheets[0].RowCount = checked(sprIncChargebleIT3.Sheets[0].RowCount + 1);
            }
        }

        private void sprAdvanceTax_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprAdvanceTax.Sheets[0].RowCount = checked(sprAdvanceTax.Sheets[0].RowCount + 1);
            }
        }

        private void sprTDS16_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS16.Sheets[0].RowCount = checked(sprTDS16.Sheets[0].RowCount + 1);
            }
        }

        private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS16A.Sheets[0].RowCount = checked(sprTDS16A.Sheets[0].RowCount + 1);
            }
        }

        private void txtSTCG15Per_TextChanged(object sender, EventArgs e)
        {
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG15Per.Text) + Conversion.Val(txtSTCG20Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTCGAppRate.Text) + Conversion.Val(txtSTCGSpecialRateDTAA.Text));
        }

        private void txtLTCGwithIndex_TextChanged(object sender, EventArgs e)
        {
            txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG10Per.Text) + Conversion.Val(txtLTCG125Per.Text) + Conversion.Val(txtLTCG20Per.Text) + Conversion.Val(txtLTCGSpecialRateDTAA.Text));
        }

        private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
        {

            if (Conversion.Val(txtTotalSTCG.Text) < 0)
            {
                txtTotalSTCG.Text = Conversions.ToString(0);
            }
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text));
        }

        private void txtOtherIncome_TextChanged(object sender, EventArgs e)
        {

            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
            
        }

        private void txtIncSplRate_TextChanged(object sender, EventArgs e)
        {

            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
        }

        private void txtSalIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTotalOtherSourceIncome.Text) < 0, 0, Conversion.Val(txtTotalOtherSourceIncome.Text)));
            txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHPIncome.Text) < 0, 0, Conversion.Val(txtHPIncome.Text)));
            txtBTI3e.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBTI3e.Text) < 0, 0, Conversion.Val(txtBTI3e.Text)));
            txtTotal.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBTI3e.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
        }

        private void txtTotal_TextChanged(object sender, EventArgs e)
        {
            if ((Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text)) < 0)
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(0);
            }
            else
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
            }
        }

        private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
        {
            if ((Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text)) < 0)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
            }
        }

        private void txtSplIncome_TextChanged(object sender, EventArgs e)
        {
            if(blnNewTaxRegime==true)
            {
                TPITRMod1.dblExemptionSlab = 300000;
            }
            long gtotalInc = checked((long)Math.Round(Conversion.Val(txtBalanceTotalIncome.Text)));
            long splrateinc = checked((long)Math.Round(Conversion.Val(txtSplIncome.Text)));
            txtSchSITotalIncome.Text = Conversions.ToString(splrateinc);
        }


        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            if ((Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text)) < 0)

            {
                txtBalanceTotalIncome.Text = Conversions.ToString(0);
            }

            else

            {
                txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text))));
            }
        }

        private void txtBalanceTotalIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtSchSITotalIncome.Text) < 0)
            {
                txtSchSITotalIncome.Text = Conversions.ToString(0d);
            }
            if(blnNewTaxRegime == true)
            {
                TPITRMod1.dblExemptionSlab = 300000;
            }
            txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text))));
            if ((Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text)) < 0)
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }
            if ((Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text)) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) == 0)
            {
                txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text));
            }
            else if ((Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text)) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) > 0)
            {
                txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text));
            }
            else
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }
            txtAMTTotInc.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
            if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
            {
                txtAMTTotInc.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
            }
            else
            {
                txtAMTTotInc.Text = Conversions.ToString(0);
            }
        }

    }
}
