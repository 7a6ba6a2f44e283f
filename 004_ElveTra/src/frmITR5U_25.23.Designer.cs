using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{

		private void txtInt234A_TextChanged(object sender, System.EventArgs e)
		{
			txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text));
		}

		private void txtAggregateLiability_TextChanged(object sender, System.EventArgs e)
		{
			txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
			txtRefund.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
		}

		private void txtAdvTaxPaid_TextChanged(object sender, System.EventArgs e)
		{
			txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
		}

		private void sprITR2CoOwnerProp_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					sprITR2CoOwnerProp_Sheet1.RowCount++;
				}
			}
		}

		private void sprTenantDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					sprTenantDetails_Sheet1.RowCount++;
				}
			}
		}

		private void sprHouseProperty_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				HPAdvanceNext();
			}
		}

		private void cmdDetailsOfCoOwner_Click(object sender, System.EventArgs e)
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

		private void btnTenantDetails_Click(object sender, System.EventArgs e)
		{
			if (!grbTenant.Visible)
			{
				grbTenant.Visible = true;
				grbTenant.Location = new System.Drawing.Point(11, 56);
				grbTenant.BringToFront();
			}
			else
			{
				grbTenant.Visible = false;
			}
		}

		private void sprHouseProperty_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprHouseProperty;
		}

		private void sprTenantDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTenantDetails;
		}

		private void sprITR2CoOwnerProp_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2CoOwnerProp;
		}

		private void HPAdvanceNext()
		{
			checked
			{
				sprHouseProperty_Sheet1.ColumnCount++;
				sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
				sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = Conversions.ToString((double)sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(1.ToString()));
				sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
				int lastRow = sprHouseProperty_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= lastRow; i++)
				{
					sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
					sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
					sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
				}
			}
		}

		private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			if (e.Column > 0)
			{
				HPCalculation(checked((short)e.Column));
			}
			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
			{
				sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
			}
		}

		private void HPCalculation(short intCol)
		{
			checked
			{
				double letableValue = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
				double rentUnrealised = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
				double taxesPaid = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);
				double deductions = rentUnrealised + taxesPaid;
				sprHouseProperty_Sheet1.Cells[12, intCol].Value = deductions;
				sprHouseProperty_Sheet1.Cells[13, intCol].Value = letableValue - deductions;
				if (Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0.0)
				{
					sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
				}
				if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
				{
					sprHouseProperty_Sheet1.Cells[14, intCol].Value = Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[5, intCol].Value) * Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value));
				}
				else
				{
					sprHouseProperty_Sheet1.Cells[14, intCol].Value = Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value));
				}
				if (Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) > 0.0)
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
				int lastCol = sprHouseProperty_Sheet1.NonEmptyColumnCount - 1;
				for (int i = 1; i <= lastCol; i++)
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
		}

		private void txtArrearRent25B_TextChanged(object sender, System.EventArgs e)
		{
			txtHPTotal.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtArrearRent25B.Text));
		}

		private void txtTotalHousePropIncome_TextChanged(object sender, System.EventArgs e)
		{
			txtHPTotal.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtArrearRent25B.Text));
		}

		private void txtHPTotal_TextChanged(object sender, System.EventArgs e)
		{
			txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHPTotal.Text) < 0.0, 0, Conversion.Val(txtHPTotal.Text)));
			if (Conversion.Val(txtHPTotal.Text) < 0.0)
			{
				txtHPLoss.Text = Conversions.ToString(Conversion.Val(-Conversion.Val(txtHPTotal.Text)));
				sprCurrYearSetoff_Sheet1.Cells[0, 1].Value = 0;
			}
			else
			{
				txtHPLoss.Text = "";
				sprCurrYearSetoff_Sheet1.Cells[0, 1].Value = txtHPTotal.Text;
			}
			sprCurrYearSetoff_Change(RuntimeHelpers.GetObjectValue(sender), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprCurrYearSetoff), 0, 0));
		}

		private void sprHouseProperty_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (e.Row == 4)
			{
				if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, false, false))
				{
					sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
				}
				else
				{
					sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 0;
				}
			}
		}
	}
}
