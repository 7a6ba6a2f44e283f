using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{
		private void GenerateSchedule80G(ref BriteRex.API21.ITR2_24MainJson.ITRJson.ITR2Json ITR2)
		{
			ITR2.Schedule80G = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson();
			int i;

			//****************Details of donations entitling 100% deduction without qualifying limit U/s 80G(2)(a)(iv) or 80GGC(1)(b)********************
			if (spr80GA_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.Schedule80G.Don100Percent = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson.Don100PercentJson();
				ITR2.Schedule80G.Don100Percent.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
				var loopTo = checked(spr80GA_Sheet1.NonEmptyRowCount - 1);
				for (i = 0; i <= loopTo; i++)
				{
					var donee100 = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
					donee100.DoneeWithPanName = spr80GA_Sheet1.Cells[i, 0].Text;
					donee100.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
					donee100.AddressDetail = new BriteRex.API21.ITR2_24MainJson.ITRJson.AddressDetail80GJson();
					donee100.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[i, 1].Text;
					donee100.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[i, 2].Text;
					donee100.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);
					donee100.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val((string)spr80GA_Sheet1.Cells[i, 4].Text)));
					donee100.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 7].Value))));
					donee100.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 8].Value))));
					donee100.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 9].Value))));
					donee100.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 10].Value))));
					ITR2.Schedule80G.Don100Percent.DoneeWithPan.Add(donee100);
				}
				ITR2.Schedule80G.Don100Percent.TotDon100PercentCash = checked((long)Math.Round(Conversion.Val(txtCashDonationA.Text)));
				ITR2.Schedule80G.Don100Percent.TotDon100PercentOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationA.Text)));
				ITR2.Schedule80G.Don100Percent.TotDon100Percent = checked((long)Math.Round(Conversion.Val(txtAmtDonationA.Text)));
				ITR2.Schedule80G.Don100Percent.TotEligibleDon100Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text)));
			}

			//****************Details of donations entitling 50% deduction without qualifying limit U/s 80G(2)(a)(iv) or 80GGC(1)(b)********************
			if (spr80GB_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.Schedule80G.Don50PercentNoApprReqd = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson.Don50PercentNoApprReqdJson();
				ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
				var loopTo1 = checked(spr80GB_Sheet1.NonEmptyRowCount - 1);
				for (i = 0; i <= loopTo1; i++)
				{
					var donee = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
					donee.DoneeWithPanName = spr80GB_Sheet1.Cells[i, 0].Text;
					donee.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
					donee.AddressDetail = new BriteRex.API21.ITR2_24MainJson.ITRJson.AddressDetail80GJson();
					donee.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
					donee.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[i, 2].Text;
					donee.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);
					donee.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val((string)spr80GB_Sheet1.Cells[i, 4].Text)));
					donee.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 7].Value))));
					donee.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 8].Value))));
					donee.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 9].Value))));
					donee.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 10].Value))));
					ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(donee);
				}
				ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationB.Text)));
				ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationB.Text)));
				ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationB.Text)));
				ITR2.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text)));
			}

			//****************Details of donations entitling 100% deduction with qualifying limit U/s 80G(2)(a)(iv) or 80GGC(1)(b)********************
			if (spr80GC_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.Schedule80G.Don100PercentApprReqd = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson.Don100PercentApprReqdJson();
				ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
				var loopTo2 = checked(spr80GC_Sheet1.NonEmptyRowCount - 1);
				for (i = 0; i <= loopTo2; i++)
				{
					var donee1 = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
					donee1.DoneeWithPanName = spr80GC_Sheet1.Cells[i, 0].Text;
					donee1.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
					donee1.AddressDetail = new BriteRex.API21.ITR2_24MainJson.ITRJson.AddressDetail80GJson();
					donee1.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
					donee1.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
					donee1.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);
					donee1.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 4].Value))));
					donee1.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 7].Value))));
					donee1.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 8].Value))));
					donee1.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 9].Value))));
					donee1.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 10].Value))));
					ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(donee1);
				}
				ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationC.Text)));
				ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationC.Text)));
				ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationC.Text)));
				ITR2.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text)));
			}

			//****************Details of donations entitling 50% deduction with qualifying limit U/s 80G(2)(a)(iv) or 80GGC(1)(b)********************
			if (spr80GD_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.Schedule80G.Don50PercentApprReqd = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson.Don50PercentApprReqdJson();
				ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson>();
				var loopTo3 = checked(spr80GD_Sheet1.NonEmptyRowCount - 1);
				for (i = 0; i <= loopTo3; i++)
				{
					BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson donee2 = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule80GJson.DoneeWithPanJson();
					donee2.DoneeWithPanName = spr80GD_Sheet1.Cells[i, 0].Text;
					donee2.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
					donee2.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
					var obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.AddressDetail80GJson();
					obj.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
					obj.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
					obj.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);
					obj.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 4].Value))));
					donee2.AddressDetail = obj;
					donee2.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 7].Value))));
					donee2.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 8].Value))));
					donee2.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 9].Value))));
					donee2.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 10].Value))));
					ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(donee2);
				}
				ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationd.Text)));
				ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationD.Text)));
				ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationD.Text)));
				ITR2.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text)));
			}
			//Total
			ITR2.Schedule80G.TotalDonationsUs80GCash = checked((long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text)));
			ITR2.Schedule80G.TotalDonationsUs80GOtherMode = checked((long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text)));
			ITR2.Schedule80G.TotalDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalDonations.Text)));
			ITR2.Schedule80G.TotalEligibleDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalElgDonation.Text)));
		}

		private void GenerateSchedule80DD_80U_80GGC(ref BriteRex.API21.ITR2_24MainJson.ITRJson.ITR2Json ITR2)
		{ }

		private void TabControl1_DrawItem(object sender, System.Windows.Forms.DrawItemEventArgs e)
		{
			var tabControl = (System.Windows.Forms.TabControl)sender;
			var g = e.Graphics;
			string tabName = tabControl.TabPages[e.Index].Text;
			var stringSize = g.MeasureString(tabName, tabControl.Font);
			int posX = checked(e.Bounds.Left + 6);
			int posY = checked((int)Math.Round((double)(e.Bounds.Top + (e.Bounds.Height - stringSize.Height) / 2f)));
			if (tabControl.SelectedIndex == e.Index)
			{
				var sf = new System.Drawing.StringFormat();
				sf.Alignment = System.Drawing.StringAlignment.Near;
				sf.LineAlignment = System.Drawing.StringAlignment.Center;

				var f = new System.Drawing.Font(TabControl1.Font, System.Drawing.FontStyle.Bold);
				e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, f, System.Drawing.Brushes.Navy, e.Bounds, new System.Drawing.StringFormat(sf));
			}
			else
				g.DrawString(tabName, Font, System.Drawing.Brushes.Black, posX, posY);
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

		private void sprSalary_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					sprSalary_Sheet1.RowCount += 1;
				}
			}
		}

		private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					spr80GA_Sheet1.RowCount += 1;
				}
			}
		}

		private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					spr80GB_Sheet1.AddRows(spr80GB_Sheet1.NonEmptyRowCount, 1);
				}
			}
		}

		private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					spr80GC_Sheet1.RowCount += 1;
				}
			}
		}

		private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					spr80GD_Sheet1.RowCount += 1;
				}
			}
		}

		private void sprMinorIncome_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					sprMinorIncome_Sheet1.RowCount += 1;
				}
			}
		}

		private void sprIncChargebleIT3_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					sprIncChargebleIT3_Sheet1.RowCount += 1;
				}
			}
		}

		private void sprAdvanceTax_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					sprAdvanceTax_Sheet1.RowCount += 1;
				}
			}
		}

		private void sprTDS16_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					sprTDS16_Sheet1.RowCount += 1;
				}
			}
		}

		private void sprTDS16A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					sprTDS16A_Sheet1.RowCount += 1;
				}
			}
		}

		private void txtSTCG15Per_TextChanged(object sender, EventArgs e)
		{
			txtTotalSTCG.Text = Conversions.ToString(Conversion.Val((object)(Conversion.Val(txtSTCG15Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTCGAppRate.Text) + Conversion.Val(txtSTCGSpecialRateDTAA.Text))));
		}

		private void txtLTCGwithIndex_TextChanged(object sender, EventArgs e)
		{
			txtLTCG.Text = Conversions.ToString(Conversion.Val((object)(Conversion.Val(txtLTCG10Per.Text) + Conversion.Val(txtLTCG20Per.Text) + Conversion.Val(txtLTCGSpecialRateDTAA.Text))));
		}

		private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtTotalSTCG.Text) < 0d)
			{
				txtTotalSTCG.Text = Conversions.ToString(0);
			}
			txtCGIncome.Text = Conversions.ToString(Conversion.Val((object)(Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text))));
		}

		private void txtOtherIncome_TextChanged(object sender, EventArgs e)
		{
			txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val((object)(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text))));
		}

		private void txtIncSplRate_TextChanged(object sender, EventArgs e)
		{
			txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val((object)(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text))));
		}

		private void txtSalIncome_TextChanged(object sender, EventArgs e)
		{
			txtTotalOtherSourceIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTotalOtherSourceIncome.Text) < 0d, 0, Conversion.Val(txtTotalOtherSourceIncome.Text)));
			txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHPIncome.Text) < 0d, 0, Conversion.Val(txtHPIncome.Text)));
			txtBTI3e.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBTI3e.Text) < 0d, 0, Conversion.Val(txtBTI3e.Text)));
			txtTotal.Text = Conversions.ToString(Conversion.Val((object)(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBTI3e.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text))));
		}

		private void txtTotal_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val((object)(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text))) < 0d)
			{
				txtBalanceAftSetOff.Text = Conversions.ToString(0);
			}
			else
			{
				txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val((object)(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text))));
			}
		}

		private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val((object)(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text))) < 0d)
			{
				txtGrossTotalIncome.Text = Conversions.ToString(0);
			}
			else
			{
				txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val((object)(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text))));
			}
		}

		private void txtSplIncome_TextChanged(object sender, EventArgs e)
		{
			if (blnNewTaxRegime)
				TPITRMod1.dblExemptionSlab = 300000;

			var dblTotIinNonSpl = checked((long)Math.Round(Conversion.Val(txtBalanceTotalIncome.Text)));
			var dblTotIinSpl = checked((long)Math.Round(Conversion.Val(txtSplIncome.Text)));
			var lBSlabNonSpl = checked((long)Math.Round(TPITRMod1.dblExemptionSlab - (dblTotIinNonSpl - dblTotIinSpl)));
			if (lBSlabNonSpl > 0)
			{
				txtSchSITotalIncome.Text = Conversions.ToString(checked(dblTotIinSpl - lBSlabNonSpl));
			}
			else
			{
				txtSchSITotalIncome.Text = Conversions.ToString(dblTotIinSpl);
			}
		}

		private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val((object)(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text))) < 0d)
			{
				txtBalanceTotalIncome.Text = Conversions.ToString(0);
			}
			else
			{
				txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text))));
			}
		}
	}
}
