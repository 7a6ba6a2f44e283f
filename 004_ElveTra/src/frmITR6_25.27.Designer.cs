using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_25 : System.Windows.Forms.Form
	{
		private void HPCalculation(short intCol)
		{

			double propertyIncome = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
			double propertyExpenses = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
			double propertyTax = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);
			double bPlusC = propertyExpenses + propertyTax;
			sprHouseProperty_Sheet1.Cells[12, intCol].Value = bPlusC;
			sprHouseProperty_Sheet1.Cells[13, intCol].Value = propertyIncome - bPlusC;
			if (Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0)
			{
				sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
			}

			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false)) // Self Occu
			{
				sprHouseProperty_Sheet1.Cells[14, intCol].Value = Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[5, intCol].Value) * Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value));
			}
			else
			{
				sprHouseProperty_Sheet1.Cells[14, intCol].Value = Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value));
			}

			if (Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) > 0)
			{
				sprHouseProperty_Sheet1.Cells[15, intCol].Value = Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) * 0.3);
			}
			else
			{
				sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;
			}

			sprHouseProperty_Sheet1.Cells[17, intCol].Value = Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, intCol].Value);
			sprHouseProperty_Sheet1.Cells[19, intCol].Value = Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) - Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[18, intCol].Value);

			txtTotalAnnualLetableValue.Text = "";
			txtRentUnrealised.Text = "";
			txtTaxesPaidToLA.Text = "";
			txtTotalBPlusC.Text = "";
			txtTotalBalance.Text = "";
			txTownedPropertyValue.Text = "";
			txtTotal30Perct.Text = "";
			txtTotalInterestPayable.Text = "";
			txtTotalHPIncome.Text = "";
			txtHPArrears.Text = "";
			txtTotalHousePropIncome.Text = "";

			for (int Col = 1, loopTo = (sprHouseProperty_Sheet1.NonEmptyColumnCount - 1); Col <= loopTo; Col++)
			{
				txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[9, Col].Value));
				txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[10, Col].Value));
				txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[11, Col].Value));
				txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[12, Col].Value));
				txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[13, Col].Value));
				txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, Col].Value)));
				txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, Col].Value));
				txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, Col].Value));
				txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, Col].Value));
				txtHPArrears.Text = Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[18, Col].Value));
				txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[19, Col].Value)));
			}
		}

		private void btnTenantDetails_Click(object sender, EventArgs e) // Handles btnTenantDetails.Click
		{
			if (!grbTenant.Visible)
			{
				grbTenant.Visible = true;
				grbTenant.Location = new System.Drawing.Point(11, 56);
				grbTenant.BringToFront();
				grbTenant.Size = new System.Drawing.Size(428, 155);
			}
			else
			{
				grbTenant.Visible = false;
			}
		}

		private void btnLTCG9_Click(object sender, EventArgs e) // Handles btnLTCG9.Click
		{
			pnlLTCG9.Visible = false;
			sprDeduct9_Change(null, null);
			sprLTCG_Change(null, null);
		}

		private void txtDTAA_TextChanged(object sender, EventArgs e) // Handles txtLTCGDTAARate.TextChanged, txtSTCGDTAARate.TextChanged
		{
		}

		void picValidateJson_Click(Object sender, EventArgs e) //Handles picValidateJson.Click
		{
			JsonValidationSW objJsonValid = new JsonValidationSW();
			objJsonValid.ITRSelection("6", "");
		}

		private void picValidateJson_MouseEnter(object sender, EventArgs e) // Handles picValidateJson.MouseEnter
		{
			ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");
		}

		void sprMATC_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)//Handles sprMATC.Change
		{
			txtAmtTaxCredUs115JAA.Text = Conversions.ToString(Conversion.Val(sprMATC_Sheet1.Cells[17,5].Value));
			txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Conversions.ToString(Conversion.Val(sprMATC_Sheet1.Cells[17,6].Value));
		}

		private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e) // Handles sprCGSetOffLOsses.Change
		{
			if (!chkEditGCSetoff.Checked)
			{
				// Set-off Current year Capital Loss with Income of Current Year

				CGIntraSetoff();

			}

			if (Chkmanual.Checked)
			{
				// Set-off Brought Forward Capital Loss with Capital Gain of Current Year

				CGSetOff();
			}

			txtSTCG15Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
			txtSTCG20Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
			txtSTCG30Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
			txtSTGCAppRate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
			txtSTCGDTAARate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
			txtLTCG15Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
			txtLTCG125Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
			txtLTCG20Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
			txtLTCGDTAARate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);

			txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
		}

		private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e) // Handles txtBalanceAftSetOff.TextChanged
		{
			if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0)
			{
				txtGrossTotalIncome.Text = Conversions.ToString(0);
			}
			else
			{
				txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
			}
		}

		private void txtTotal_TextChanged(object sender, EventArgs e) // Handles txtTotal.TextChanged
		{
			if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) > 0)
			{
				txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
			}
			else
			{
				txtBalanceAftSetOff.Text = Conversions.ToString(0);
			}
		}

		private void txtLossesOfCurrentYear_TextChanged(object sender, EventArgs e) // Handles txtLossesOfCurrentYear.TextChanged
		{

			if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) > 0)
			{
				txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
			}
			else
			{
				txtBalanceAftSetOff.Text = Conversions.ToString(0);
			}
		}

		private void txtBfLossesSetOff_TextChanged(object sender, EventArgs e) // Handles txtBfLossesSetOff.TextChanged
		{

			if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0)
			{
				txtGrossTotalIncome.Text =Conversions.ToString( 0);
			}
			else
			{
				txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
			}
		}

		private void txtTaxOthProvCurrAssYr_TextChanged(object sender, EventArgs e) // Handles txtTaxUs115JBCurrAssYr.TextChanged,  txtTaxOthProvCurrAssYr.TextChanged
		{

			if (Conversion.Val(txtTaxUs115JBCurrAssYr.Text) > Conversion.Val(txtTaxOthProvCurrAssYr.Text))
			{
				sprMATC_Sheet1.Cells[16, 2].Value = Conversion.Val(txtTaxUs115JBCurrAssYr.Text) - Conversion.Val(txtTaxOthProvCurrAssYr.Text);
			}
			else
			{
				sprMATC_Sheet1.Cells[16, 2].Value = 0;
			}

			if (Conversion.Val(txtTaxOthProvCurrAssYr.Text) > Conversion.Val(txtTaxUs115JBCurrAssYr.Text))
			{
				txtAmtOfTaxWithCred.Text = Conversions.ToString(Conversion.Val(txtTaxOthProvCurrAssYr.Text) - Conversion.Val(txtTaxUs115JBCurrAssYr.Text));
			}
			else
			{
				txtAmtOfTaxWithCred.Text = Conversions.ToString(0);
			}

			sprMATC_Change(null, null);
		}

		private void mnuInsertRow_Click(object sender, EventArgs e) // Handles mnuInsertRow.Click
		{
			TPITRMod1.InsertRows(TPITRMod1.activeSpread);
		}

		private void mnuDeleteRow_Click(object sender, EventArgs e) // Handles mnuDeleteRow.Click
		{
			if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) != 0)
			{
				TPITRMod1.DeleteRows(TPITRMod1.activeSpread);

                switch (TPITRMod1.activeSpread.Name)
                {
					case "sprOSOther":
						sprOSOther_Change(null, null);
						break;
					case "sprOS2":
						sprOS2_Change(null, null);
						break;
					case "sprDeduction":
						sprDeduction_Change(null, null);
						break;
					case "spr80GA":
						spr80GA_Change(null, null);
						break;
					case "spr80GB":
						spr80GB_Change(null, null);
						break;
					case "spr80GC":
						spr80GC_Change(null, null);
						break;
					case "spr80GD":
						spr80GD_Change(null, null);
						break;
					case "sprIncChargebleIT3":
						sprIncChargebleIT3_Change(null, null);
						break;
					case "sprAdvanceTax":
						sprAdvanceTax_Change(null, null);
						break;
					case "sprTDS16A":
						sprTDS16A_Change(null, null);
						break;
					case "sprTDS26QB":
						sprTDS26QB_Change(null, null);
						break;
					case "sprTCS":
						sprTCS_Change(null, null);
						break;
					case "sprITR2SchdTR":
						sprITR2SchdTR_Change(null, null);
						break;
					case "sprSchUD":
						sprSchUD_Change(null, null);
						break;
					case "sprSch10AA":
						sprSch10AA_Change(null, null);
						break;
					case "sprIASDetails":
						sprIASDetails_Change(null, null);
						break;
					case "sprSchICDS":
						sprSchICDS_Change(null, null);
						break;
					case "sprCG112A":
						sprCG112A_Change(null, null);
						break;
					case "sprCG115AD":
						sprCG115AD_Change(null, null);
						break;
					case "sprHPInteres":
						sprHPInterest_Change(null, null);
						break;
				}
			}
		}

	}
}
