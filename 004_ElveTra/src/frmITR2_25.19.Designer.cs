using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR2_25MainJson;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        private void GenerateSchedule80G(ref BriteRex.API21.ITR2_25MainJson.ITRJson.ITR2Json ITR2)
        {
            ITR2.Schedule80G = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson();
            int rw;
            if ((spr80GA_Sheet1.NonEmptyRowCount > 0))
            {
                ITR2.Schedule80G.Don100Percent = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.Don100PercentJson();
                ITR2.Schedule80G.Don100Percent.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
                for (rw = 0; (rw <= (spr80GA_Sheet1.NonEmptyRowCount - 1)); rw++)
                {
                    BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson groupDetails = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
                    groupDetails.DoneeWithPanName = spr80GA_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonName].Text;
                    groupDetails.DoneePAN = spr80GA_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonPAN].Text;
                    groupDetails.AddressDetail = new BriteRex.API21.ITR2_25MainJson.ITRJson.AddressDetail80GJson();
                    groupDetails.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonAddr].Text;
                    groupDetails.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonCity].Text;
                    groupDetails.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonState].Text);
                    groupDetails.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonPin].Text));
                    groupDetails.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GCashDon].Value));
                    groupDetails.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GChqAmt].Value));
                    groupDetails.DonationAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonAmt].Value));
                    groupDetails.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GElgDonAmt].Value));
                    ITR2.Schedule80G.Don100Percent.DoneeWithPan.Add(groupDetails);
                }
                ITR2.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(txtCashDonationA.Text));
                ITR2.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationA.Text));
                ITR2.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationA.Text));
                ITR2.Schedule80G.Don100Percent.TotEligibleDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
            }

            if ((spr80GB_Sheet1.NonEmptyRowCount > 0))
            {
                ITR2.Schedule80G.Don50PercentNoApprReqd = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.Don50PercentNoApprReqdJson();
                ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
                for (rw = 0; (rw <= (spr80GB_Sheet1.NonEmptyRowCount - 1)); rw++)
                {
                    BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson groupDetails = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
                    groupDetails.DoneeWithPanName = spr80GB_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonName].Text;
                    groupDetails.DoneePAN = spr80GB_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonPAN].Text;
                    groupDetails.AddressDetail = new BriteRex.API21.ITR2_25MainJson.ITRJson.AddressDetail80GJson();
                    groupDetails.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonAddr].Text;
                    groupDetails.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonCity].Text;
                    groupDetails.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonState].Text);
                    groupDetails.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonPin].Text));
                    groupDetails.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GCashDon].Value));
                    groupDetails.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GChqAmt].Value));
                    groupDetails.DonationAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonAmt].Value));
                    groupDetails.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GElgDonAmt].Value));
                    ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(groupDetails);
                }
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationB.Text));
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationB.Text));
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationB.Text));
                ITR2.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
            }

            if ((spr80GC_Sheet1.NonEmptyRowCount > 0))
            {
                ITR2.Schedule80G.Don100PercentApprReqd = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.Don100PercentApprReqdJson();
                ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
                for (rw = 0; (rw <= (spr80GC_Sheet1.NonEmptyRowCount - 1)); rw++)
                {
                    BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson groupDetails = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
                    groupDetails.DoneeWithPanName = spr80GC_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonName].Text;
                    groupDetails.DoneePAN = spr80GC_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonPAN].Text;
                    groupDetails.AddressDetail = new BriteRex.API21.ITR2_25MainJson.ITRJson.AddressDetail80GJson();
                    groupDetails.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonAddr].Text;
                    groupDetails.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonCity].Text;
                    groupDetails.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonState].Text);
                    groupDetails.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonPin].Value));
                    groupDetails.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GCashDon].Value));
                    groupDetails.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GChqAmt].Value));
                    groupDetails.DonationAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonAmt].Value));
                    groupDetails.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GElgDonAmt].Value));
                    ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(groupDetails);
                }
                ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationC.Text));
                ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationC.Text));
                ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationC.Text));
                ITR2.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
            }

            if ((spr80GD_Sheet1.NonEmptyRowCount > 0))
            {
                ITR2.Schedule80G.Don50PercentApprReqd = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.Don50PercentApprReqdJson();
                ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
                for (rw = 0; (rw <= (spr80GD_Sheet1.NonEmptyRowCount - 1)); rw++)
                {
                    BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson groupDetails = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
                    groupDetails.DoneeWithPanName = spr80GD_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonName].Text;
                    groupDetails.DoneePAN = spr80GD_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonPAN].Text;
                    groupDetails.ArnNbr = spr80GD_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GArn].Text;
                    groupDetails.AddressDetail = new BriteRex.API21.ITR2_25MainJson.ITRJson.AddressDetail80GJson();
                    groupDetails.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonAddr].Text;
                    groupDetails.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonCity].Text;
                    groupDetails.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonState].Text);
                    groupDetails.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonPin].Value));
                    groupDetails.DonationAmtCash = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GCashDon].Value));
                    groupDetails.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GChqAmt].Value));
                    groupDetails.DonationAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GDonAmt].Value));
                    groupDetails.EligibleDonationAmt = (long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[rw, (int)clsPFGrid.clg80GM.clg80GElgDonAmt].Value));
                    ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(groupDetails);
                }
                ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationd.Text));
                ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationD.Text));
                ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationD.Text));
                ITR2.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
            }

            ITR2.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
            ITR2.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
            ITR2.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalDonations.Text));
            ITR2.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalElgDonation.Text));
        }

        private void TabControl1_DrawItem(object sender, System.Windows.Forms.DrawItemEventArgs e)
        {
            System.Windows.Forms.TabControl ts = (System.Windows.Forms.TabControl)sender;
            Graphics g = e.Graphics; 
            string tabName = ts.TabPages[e.Index].Text;
            // Measure the string.
            System.Drawing.SizeF stringSize = g.MeasureString(tabName, ts.Font);
            int stringX = e.Bounds.Left + 6;
            int stringY = (int)Math.Round((float)(e.Bounds.Top + ((e.Bounds.Height - stringSize.Height) / 2)));

            if (ts.SelectedIndex == e.Index)
            {
                StringFormat stringFormat = default(StringFormat);
                stringFormat = new StringFormat();
                stringFormat.Alignment = StringAlignment.Near;
                stringFormat.LineAlignment = StringAlignment.Center;
                System.Drawing.Font TabFont = new System.Drawing.Font(TabControl1.Font, FontStyle.Bold);

                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, TabFont, Brushes.Navy, e.Bounds, new StringFormat(stringFormat));
            }
            else
            {
                g.DrawString(tabName, this.Font, Brushes.Black, stringX, stringY);
            }
        }

        private void cmdDetailsOfCoOwner_Click(object sender, System.EventArgs e)
        {
            if ((grbCoOwnProperty.Visible == false))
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

        private void sprSalary_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSalary_Sheet1.RowCount = sprSalary_Sheet1.RowCount + 1;
            }
        }

        private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GA_Sheet1.RowCount = spr80GA_Sheet1.RowCount + 1;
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
                spr80GC_Sheet1.RowCount = spr80GC_Sheet1.RowCount + 1;
            }
        }

        private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GD_Sheet1.RowCount = spr80GD_Sheet1.RowCount + 1;
            }
        }

        private void sprMinorIncome_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1;
            }
        }

        private void sprIncChargebleIT3_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1;
            }
        }
        private void sprAdvanceTax_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1;
            }
        }

        private void sprTDS16_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS16_Sheet1.RowCount = sprTDS16_Sheet1.RowCount + 1;
            }
        }

        private void sprTDS16A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS16A_Sheet1.RowCount = sprTDS16A_Sheet1.RowCount + 1;
            }
        }

        private void txtSTCG15Per_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG15Per.Text) + Conversion.Val(txtSTCG20Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTCGAppRate.Text) + Conversion.Val(txtSTCGSpecialRateDTAA.Text));
        }

        private void txtLTCGwithIndex_TextChanged(object sender, System.EventArgs e)
        {
            txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG10Per.Text) + Conversion.Val(txtLTCG125Per.Text) + Conversion.Val(txtLTCG20Per.Text) + Conversion.Val(txtLTCGSpecialRateDTAA.Text));
        }

        private void txtTotalSTCG_TextChanged(object sender, System.EventArgs e)
        {
            if ((Conversion.Val(txtTotalSTCG.Text) < 0))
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
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(txtTotalOtherSourceIncome.Text) < 0), 0, Conversion.Val(txtTotalOtherSourceIncome.Text)));
            txtHPIncome.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(txtHPIncome.Text) < 0), 0, Conversion.Val(txtHPIncome.Text)));
            txtBTI3e.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(txtBTI3e.Text) < 0), 0, Conversion.Val(txtBTI3e.Text)));
            txtTotal.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBTI3e.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
        }

        private void txtTotal_TextChanged(object sender, System.EventArgs e)
        {
            if ((Conversion.Val((Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text))) < 0))
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(0);
            }
            else
            {
                txtBalanceAftSetOff.Text = Conversions.ToString((Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text)));
            }
        }

        private void txtBalanceAftSetOff_TextChanged(object sender, System.EventArgs e)
        {
            if ((Conversion.Val((Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text))) < 0))
            {
                txtGrossTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString((Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text)));
            }
        }

        private void txtSplIncome_TextChanged(object sender, System.EventArgs e)
        {
            if ((blnNewTaxRegime == true))
            {
                TPITRMod1.dblExemptionSlab = 300000.0;
            }

            Int64 lTotInc = (long)Math.Round(Conversion.Val(txtBalanceTotalIncome.Text));
            Int64 lSplIncome = (long)Math.Round(Conversion.Val(txtSplIncome.Text));
            txtSchSITotalIncome.Text = Conversions.ToString(lSplIncome);
        }

        private void txtGrossTotalIncome_TextChanged(object sender, System.EventArgs e)
        {
            if ((Conversion.Val((Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text))) < 0))
            {
                txtBalanceTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text))));
            }
        }

        private void txtBalanceTotalIncome_TextChanged(object sender, System.EventArgs e)
        {
            if ((Conversion.Val(txtSchSITotalIncome.Text) < 0))
            {
                txtSchSITotalIncome.Text = Conversions.ToString(0);
            }
            if ((blnNewTaxRegime == true))
            {
                TPITRMod1.dblExemptionSlab = 300000.0;
            }
            txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text))));
            if ((Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text)) < 0)
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }
            if (((Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text)) > TPITRMod1.dblExemptionSlab) && Conversion.Val(txtAgriIncome.Text) == 0)
            {
                txtAggregateIncome.Text = Conversions.ToString((Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text)));
            }
            else if (((Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text)) > TPITRMod1.dblExemptionSlab) && Conversion.Val(txtAgriIncome.Text) > 0)
            {
                txtAggregateIncome.Text = Conversions.ToString((Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text)));
            }
            else
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }

            txtAMTTotInc.Text = Conversions.ToString((Conversion.Val(txtBalanceTotalIncome.Text)));

            if (cboNewTaxRegime.Text == "No")
            {
                txtAMTTotInc.Text = Conversions.ToString((Conversion.Val(txtBalanceTotalIncome.Text)));
            }
            else
            {
                txtAMTTotInc.Text = Conversions.ToString(0);
            }
        }
    }    
}
