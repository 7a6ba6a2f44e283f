using System;
using System.Windows.Forms;
using System.Drawing;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
	public partial class frmITR5_24
	{
		private void sprRawmaterial_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprRawmaterial;
		}

		private void sprFinishedProduct_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprFinishedProduct_Sheet1.RowCount += 1;
			}
		}

		private void sprFinishedProduct_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprFinishedProduct;
		}

		private void txtHPIncome_TextChanged(object sender, EventArgs e)
		{
			txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
			txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(txtVDACG.Text) + Conversion.Val(txtCGIncome.Text));
		}

		private void txtPGFromBusiness_TextChanged(object sender, EventArgs e)
		{
			txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(txtPGFromBusiness.Text) + Conversion.Val(txtPFFromSpeculativeBusiness.Text) + Conversion.Val(txtPFFromSpecifiedBusiness.Text) + Conversion.Val(txtBP115BBF.Text));
		}

		private void txtSTCG15Per_TextChanged(object sender, EventArgs e)
		{
			txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG15Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTGCAppRate.Text) + Conversion.Val(txtSTCGDTAARate.Text));
		}

		private void txtLTCG15Per_TextChanged(object sender, EventArgs e)
		{
			txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG15Per.Text) + Conversion.Val(txtLTCG20Per.Text) + Conversion.Val(txtLTCGDTAARate.Text));
		}

		private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
		{
			txtCGIncome.Text = Conversions.ToString(Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text));
		}

		private void txtOtherIncome_TextChanged(object sender, EventArgs e)
		{
			txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
		}

		private void txtTotal_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) < 0)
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
			if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0)
			{
				txtGrossTotalIncome.Text = Conversions.ToString(0);
			}
			else
			{
				txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
			}
		}

		private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtIncNtFrmngPartOfTotalInc.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0)
			{
				txtBalanceTotalIncome.Text = Conversions.ToString(0);
			}
			else
			{
				txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtIncNtFrmngPartOfTotalInc.Text) - Conversion.Val(txtDeductionChapVIA.Text));
			}
		}

		private void txtDeduction10A_TextChanged(object sender, EventArgs e)
		{
			txtIncNtFrmngPartOfTotalInc.Text = Conversions.ToString(Conversion.Val(txtDeduction10A.Text) + Conversion.Val(txtIncInvstmntFundRefrd.Text) + Conversion.Val(txtIncBusTrustRefrd.Text));
		}

		private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
		{
			txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text));
		}

		public void txtBalanceTotalIncome_TextChanged(object sender, EventArgs e)
		{
			txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text))));

			if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text) < 0)
			{
				txtAggregateIncome.Text = Conversions.ToString(0);
			}
			else
			{
				txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text));
			}
			txtTotalIncItem13.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
		}

		private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
		{
			txtdeemedEducation.Text = Conversions.ToString((int)Math.Round(Conversion.Val(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04));
			txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
		}

		private void txtdeemedTax_TextChanged(object sender, EventArgs e)
		{
			txtGrossTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text)));
			sprSchAMTC_Sheet1.Cells[0, 5].Value = Conversion.Val(txtdeemedTax.Text);
			sprSchAMTC_Sheet1.Cells[1, 5].Value = Conversion.Val(txtGrossTaxLiability.Text);
		}

		private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text)) > 0)
			{
				txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text));
			}
			else
			{
				txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
			}
		}

		private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
		{
			txtEduCess.Text = Conversions.ToString((int)Math.Round(Conversion.Val(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotSurcharge.Text)) * 0.04));
			txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
		}

		private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text)) < 0)
			{
				txtTaxPayable115JD.Text = Conversions.ToString(0);
			}
			else
			{
				txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
			}
		}

		private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text)) < 0)
			{
				txtNetTaxLiability.Text = Conversions.ToString(0);
			}
			else
			{
				txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text));
			}
		}

		private void txtRelief90_TextChanged(object sender, EventArgs e)
		{
			txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
		}

		private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
		{
			txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
		}

		private void txtInt234A_TextChanged(object sender, EventArgs e)
		{
			txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text));
		}

		private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
		{
			txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
			txtRefund.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
		}

		private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
		{
			txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
		}

		private void sprITR2CoOwnerProp_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprITR2CoOwnerProp_Sheet1.RowCount += 1;
			}
		}

		private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprTenantDetails_Sheet1.RowCount += 1;
			}
		}

		private void sprHouseProperty_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				HPAdvanceNext();
			}
		}

		private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
		{
			if (!grpITR2CoOwnProperty.Visible)
			{
				grpITR2CoOwnProperty.Visible = true;
				grpITR2CoOwnProperty.BringToFront();
			}
			else
			{
				grpITR2CoOwnProperty.Visible = false;
			}
		}

		private void btnTenantDetails_Click(object sender, EventArgs e)
		{
			if (!grbTenant.Visible)
			{
				grbTenant.Visible = true;
				grbTenant.Location = new Point(11, 56);
				grbTenant.BringToFront();
			}
			else
			{
				grbTenant.Visible = false;
			}
		}

		private void sprHouseProperty_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprHouseProperty;
		}

		private void sprTenantDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTenantDetails;
		}

		private void sprITR2CoOwnerProp_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2CoOwnerProp;
		}

		private void HPAdvanceNext()
		{
			sprHouseProperty_Sheet1.ColumnCount += 1;

			// cell width and Label 
			{ var withBlock = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1);
				withBlock.Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
				withBlock.Label = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.ColumnCount) - Conversion.Val("1"));
				withBlock.Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font; }

			int lngRow = 0;
			for (lngRow = 0; lngRow <= sprHouseProperty_Sheet1.NonEmptyRowCount - 1; lngRow++)
			{
				// font
				sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
				// type
				sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
				// Formula
				sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
			}
		}

		private void sprHouseProperty_Change(object sender, ChangeEventArgs e)
		{
			short intCol = Convert.ToInt16(e.Column);
			if (intCol > 0)
			{
				HPCalculation(intCol);
			}
			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
			{
				sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
			}
		}

		private void HPCalculation(short intCol)
		{
			double NetAnnualValue = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
			double TaxesPaidLA = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);
			double ArrayRentUnreal = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
			double BCTotal = ArrayRentUnreal + TaxesPaidLA;

			sprHouseProperty_Sheet1.Cells[12, intCol].Value = BCTotal;

			sprHouseProperty_Sheet1.Cells[13, intCol].Value = NetAnnualValue - BCTotal;

			//if Negative, set it to zero
			if (Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < (double) 0)
			{
				sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
			}

			//(D)Income from house property
			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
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

			//Totals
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

			int i = 1;
			for (i = 1; i < sprHouseProperty_Sheet1.NonEmptyColumnCount; i++)
			{
				txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[9, i].Value));
				txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[10, i].Value));
				txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[11, i].Value));
				txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[12, i].Value));
				txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[13, i].Value));
				txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, i].Value)));
				txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, i].Value));
				txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, i].Value));
				txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, i].Value));
				txtHPArrears.Text = Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[18, i].Value)));
				txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[19, i].Value)));
			}
		}

		private void txtArrearRent25B_TextChanged(object sender, EventArgs e)
		{
			txtHPTotal.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtArrearRent25B.Text));
		}

		private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			txtHPTotal.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtArrearRent25B.Text));
		}
	}
}
