using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        private void GenerateSchedule80G(ref BriteRex.API21.ITR2U_24MainJson.ITRJson.ITR2Json ITR2)
        {
            int i;
            ITR2.Schedule80G = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule80GJson();
            if (spr80GA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.Schedule80G.Don100Percent = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule80GJson.Don100PercentJson();
                ITR2.Schedule80G.Don100Percent.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
                var loopTo = spr80GA_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var tempDoneeWithPanJson = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
                    tempDoneeWithPanJson.DoneeWithPanName = spr80GA_Sheet1.Cells[i, 0].Text;
                    tempDoneeWithPanJson.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
                    tempDoneeWithPanJson.AddressDetail = new BriteRex.API21.ITR2U_24MainJson.ITRJson.AddressDetail80GJson();
                    tempDoneeWithPanJson.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[i, 1].Text;
                    tempDoneeWithPanJson.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[i, 2].Text;
                    tempDoneeWithPanJson.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);
                    tempDoneeWithPanJson.AddressDetail.PinCode = (long)System.Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 4].Text));
                    tempDoneeWithPanJson.DonationAmtCash = (long)System.Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value));
                    tempDoneeWithPanJson.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 8].Value));
                    tempDoneeWithPanJson.DonationAmt = (long)System.Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 9].Value));
                    tempDoneeWithPanJson.EligibleDonationAmt = (long)System.Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[i, 10].Value));
                    ITR2.Schedule80G.Don100Percent.DoneeWithPan.Add(tempDoneeWithPanJson);
                }

                ITR2.Schedule80G.Don100Percent.TotDon100PercentCash = (long)System.Math.Round(Conversion.Val(txtCashDonationA.Text));
                ITR2.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)System.Math.Round(Conversion.Val(txtOthDonationA.Text));
                ITR2.Schedule80G.Don100Percent.TotDon100Percent = (long)System.Math.Round(Conversion.Val(txtAmtDonationA.Text));
                ITR2.Schedule80G.Don100Percent.TotEligibleDon100Percent = (long)System.Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
            }

            if (spr80GB_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.Schedule80G.Don50PercentNoApprReqd = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule80GJson.Don50PercentNoApprReqdJson();
                ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
                var loopTo1 = spr80GB_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var tempDoneeWithPanJson1 = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
                    tempDoneeWithPanJson1.DoneeWithPanName = spr80GB_Sheet1.Cells[i, 0].Text;
                    tempDoneeWithPanJson1.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
                    tempDoneeWithPanJson1.AddressDetail = new BriteRex.API21.ITR2U_24MainJson.ITRJson.AddressDetail80GJson();
                    tempDoneeWithPanJson1.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
                    tempDoneeWithPanJson1.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[i, 2].Text;
                    tempDoneeWithPanJson1.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);
                    tempDoneeWithPanJson1.AddressDetail.PinCode = (long)System.Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 4].Text));
                    tempDoneeWithPanJson1.DonationAmtCash = (long)System.Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 7].Value));
                    tempDoneeWithPanJson1.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 8].Value));
                    tempDoneeWithPanJson1.DonationAmt = (long)System.Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 9].Value));
                    tempDoneeWithPanJson1.EligibleDonationAmt = (long)System.Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[i, 10].Value));
                    ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(tempDoneeWithPanJson1);
                }

                ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)System.Math.Round(Conversion.Val(txtCashDonationB.Text));
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)System.Math.Round(Conversion.Val(txtOthDonationB.Text));
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)System.Math.Round(Conversion.Val(txtAmtDonationB.Text));
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = (long)System.Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
            }

            if (spr80GC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.Schedule80G.Don100PercentApprReqd = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule80GJson.Don100PercentApprReqdJson();
                ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
                var loopTo2 = spr80GC_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var tempDoneeWithPanJson2 = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
                    tempDoneeWithPanJson2.DoneeWithPanName = spr80GC_Sheet1.Cells[i, 0].Text;
                    tempDoneeWithPanJson2.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
                    tempDoneeWithPanJson2.AddressDetail = new BriteRex.API21.ITR2U_24MainJson.ITRJson.AddressDetail80GJson();
                    tempDoneeWithPanJson2.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
                    tempDoneeWithPanJson2.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
                    tempDoneeWithPanJson2.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);
                    tempDoneeWithPanJson2.AddressDetail.PinCode = (long)System.Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 4].Value));
                    tempDoneeWithPanJson2.DonationAmtCash = (long)System.Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 7].Value));
                    tempDoneeWithPanJson2.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 8].Value));
                    tempDoneeWithPanJson2.DonationAmt = (long)System.Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 9].Value));
                    tempDoneeWithPanJson2.EligibleDonationAmt = (long)System.Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[i, 10].Value));
                    ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(tempDoneeWithPanJson2);
                }

                ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)System.Math.Round(Conversion.Val(txtCashDonationC.Text));
                ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)System.Math.Round(Conversion.Val(txtOthDonationC.Text));
                ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = (long)System.Math.Round(Conversion.Val(txtAmtDonationC.Text));
                ITR2.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = (long)System.Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
            }

            if (spr80GD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.Schedule80G.Don50PercentApprReqd = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule80GJson.Don50PercentApprReqdJson();
                ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
                var loopTo3 = spr80GD_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    var tempDoneeWithPanJson3 = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
                    tempDoneeWithPanJson3.DoneeWithPanName = spr80GD_Sheet1.Cells[i, 0].Text;
                    tempDoneeWithPanJson3.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
                    tempDoneeWithPanJson3.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
                    tempDoneeWithPanJson3.AddressDetail = new BriteRex.API21.ITR2U_24MainJson.ITRJson.AddressDetail80GJson();
                    tempDoneeWithPanJson3.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
                    tempDoneeWithPanJson3.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
                    tempDoneeWithPanJson3.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);
                    tempDoneeWithPanJson3.AddressDetail.PinCode = (long)System.Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 4].Value));
                    tempDoneeWithPanJson3.DonationAmtCash = (long)System.Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 7].Value));
                    tempDoneeWithPanJson3.DonationAmtOtherMode = (long)System.Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 8].Value));
                    tempDoneeWithPanJson3.DonationAmt = (long)System.Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 9].Value));
                    tempDoneeWithPanJson3.EligibleDonationAmt = (long)System.Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[i, 10].Value));
                    ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(tempDoneeWithPanJson3);
                }

                ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)System.Math.Round(Conversion.Val(txtCashDonationd.Text));
                ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)System.Math.Round(Conversion.Val(txtOthDonationD.Text));
                ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)System.Math.Round(Conversion.Val(txtAmtDonationD.Text));
                ITR2.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = (long)System.Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
            }

            ITR2.Schedule80G.TotalDonationsUs80GCash = (long)System.Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
            ITR2.Schedule80G.TotalDonationsUs80GOtherMode = (long)System.Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
            ITR2.Schedule80G.TotalDonationsUs80G = (long)System.Math.Round(Conversion.Val(txtTotalDonations.Text));
            ITR2.Schedule80G.TotalEligibleDonationsUs80G = (long)System.Math.Round(Conversion.Val(txtTotalElgDonation.Text));
        }

        private void GenerateSchedule80DD_80U_80GGC(ref BriteRex.API21.ITR2U_24MainJson.ITRJson.ITR2Json ITR2)
        {
        }

        private void TabControl1_DrawItem(object sender, System.Windows.Forms.DrawItemEventArgs e)
        {
            var tabControl = (System.Windows.Forms.TabControl)sender;
            var e_Graphics = e.Graphics;
            var tabText = tabControl.TabPages[e.Index].Text;
            var sizeF = e_Graphics.MeasureString(tabText, tabControl.Font);
            var sngLeft = (float)(e.Bounds.Left + 6);
            var sngTop = (float)System.Math.Round((double)(e.Bounds.Top + (e.Bounds.Height - sizeF.Height) / 2f));
            if (tabControl.SelectedIndex == e.Index)
            {
                var stringFormat = new System.Drawing.StringFormat();
                stringFormat.Alignment = System.Drawing.StringAlignment.Near;
                stringFormat.LineAlignment = System.Drawing.StringAlignment.Center;
                var fontBold = new System.Drawing.Font(TabControl1.Font, System.Drawing.FontStyle.Bold);
                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, fontBold, System.Drawing.Brushes.Navy, e.Bounds, new System.Drawing.StringFormat(stringFormat));
            }
            else
            {
                e_Graphics.DrawString(tabText, Font, System.Drawing.Brushes.Black, sngLeft, sngTop);
            }
        }

        private void cmdDetailsOfCoOwner_Click(object sender, System.EventArgs e)
        {
            if (!grbCoOwnProperty.Visible)
            {
                grbCoOwnProperty.Visible = true;
                grbCoOwnProperty.Location = new System.Drawing.Point((int)11.25, (int)56.25);
                grbCoOwnProperty.BringToFront();
                grbCoOwnProperty.Size = new System.Drawing.Size((int)700.0, 229);
                grbTenant.Visible = false;
            }
            else
            {
                grbCoOwnProperty.Visible = false;
            }
        }

        private void sprSalary_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSalary_Sheet1.RowCount += 1;
            }
        }

        private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GA_Sheet1.RowCount += 1;
            }
        }

        private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GB_Sheet1.AddRows(spr80GB_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GC_Sheet1.RowCount += 1;
            }
        }

        private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GD_Sheet1.RowCount += 1;
            }
        }

        private void sprMinorIncome_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprMinorIncome_Sheet1.RowCount += 1;
            }
        }


        private void sprIncChargebleIT3_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprIncChargebleIT3_Sheet1.RowCount += 1;
            }
        }

        private void sprAdvanceTax_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprAdvanceTax_Sheet1.RowCount += 1;
            }
        }

        private void sprTDS16_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS16_Sheet1.RowCount += 1;
            }
        }

        private void sprTDS16A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS16A_Sheet1.RowCount += 1;
            }
        }

        private void txtSTCG15Per_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG15Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTCGAppRate.Text) + Conversion.Val(txtSTCGSpecialRateDTAA.Text));
        }

        private void txtLTCGwithIndex_TextChanged(object sender, System.EventArgs e)
        {
            txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG10Per.Text) + Conversion.Val(txtLTCG20Per.Text) + Conversion.Val(txtLTCGSpecialRateDTAA.Text));
        }

        private void txtTotalSTCG_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtTotalSTCG.Text) < 0d)
            {
                txtTotalSTCG.Text = Conversions.ToString(0);
            }
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text));
        }

        private void txtOtherIncome_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
        }

        private void txtIncSplRate_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
        }

        private void txtSalIncome_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTotalOtherSourceIncome.Text) < 0d, 0, Conversion.Val(txtTotalOtherSourceIncome.Text)));
            txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHPIncome.Text) < 0d, 0, Conversion.Val(txtHPIncome.Text)));
            txtBTI3e.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBTI3e.Text) < 0d, 0, Conversion.Val(txtBTI3e.Text)));
            txtTotal.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBTI3e.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
        }

        private void txtTotal_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val((double)Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text)) < 0d)
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(0);
            }
            else
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
            }
        }

        private void txtBalanceAftSetOff_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val((double)Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text)) < 0d)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
            }
        }

        private void txtSplIncome_TextChanged(object sender, System.EventArgs e)
        {
            if (blnNewTaxRegime)
            {
                TPITRMod1.dblExemptionSlab = 300000d;
            }
            var tempBalanceTotalIncome = (long)System.Math.Round(Conversion.Val(txtBalanceTotalIncome.Text));
            var tempSplIncome = (long)System.Math.Round(Conversion.Val(txtSplIncome.Text));
            var tempIncomeAfterDeductionAllowed = (long)System.Math.Round(TPITRMod1.dblExemptionSlab - (tempBalanceTotalIncome - tempSplIncome));
            if (tempIncomeAfterDeductionAllowed > 0L)
            {
                txtSchSITotalIncome.Text = Conversions.ToString(tempSplIncome - tempIncomeAfterDeductionAllowed);
            }
            else
            {
                txtSchSITotalIncome.Text = Conversions.ToString(tempSplIncome);
            }
        }

        private void txtGrossTotalIncome_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val((double)Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text)) < 0d)
            {
                txtBalanceTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtBalanceTotalIncome.Text = Conversions.ToString(System.Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text))));
            }
        }
    }
}
