using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
	public partial class frmITR1_26 : Form
	{
		private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GGA;
		}
		private void sprOS_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[(int)e.Row, 0].Value, "NOT89A", false))
			{
				var argSht1 = sprOS_Sheet1;
				TPITRMod1.Set80ComboCellTypeText("89A", (short)e.Row, ref argSht1);
				sprOS_Sheet1 = argSht1;
			}
		}
		
		private void txtDed57iia_TextChanged(object sender, EventArgs e)
		{
			double ttlanlbl = 0;
			for (short i = 0; i <= sprOS_Sheet1.NonEmptyRowCount - 1; i++)
			{
				ttlanlbl += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value));
			}
			txtOtherIncome.Text = Conversions.ToString(ttlanlbl - Conversion.Val(txtDed57iia.Text));
		}
		
		private void sprclauseiv7provisio139iType_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprclauseiv7provisio139iType;
		}
		
		private void spr80CDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				FarPoint.Win.Spread.SheetView argvwSheet2 = spr80CDetails_Sheet1;
				argvwSheet2.RowCount = argvwSheet2.RowCount + 1;
				spr80CDetails_Sheet1 = argvwSheet2;
			}
		}

		private void spr80CDetails_Change(object sender, ChangeEventArgs e)
		{
			
			txtTot80C.Text = "";
			for (short i = 0; i <= spr80CDetails_Sheet1.NonEmptyRowCount - 1; i++)
			{
				txtTot80C.Text = Conversions.ToString(Conversion.Val(txtTot80C.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80CDetails_Sheet1.Cells[i, 0].Value)));
			}
		}
		
		private void spr80CDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80CDetails;
		}
		
		private void sprInt80E_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprInt80E);
		}
		
		private void sprInt80E_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprInt80E);
		}
		
		
		private void sprInt80EE_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprInt80EE);
		}
		
		private void sprInt80EE_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprInt80EE);
		}
		
		private void sprInt80EEA_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprInt80EEA);
		}
		
		private void sprInt80EEA_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprInt80EEA);
		}
		
		private void sprInt80EEB_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprInt80EEB);
		}
		
		private void sprInt80EEB_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprInt80EEB);
		}
		
		private void spr80DHealthIns1a_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				var argvwSheet2 = spr80DHealthIns1a_Sheet1;
				argvwSheet2.RowCount = argvwSheet2.RowCount + 1;
				spr80DHealthIns1a_Sheet1 = argvwSheet2;
			}
		}
		
		
		private void spr80DHealthIns1b_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				var argvwSheet2 = spr80DHealthIns1b_Sheet1;
				argvwSheet2.RowCount = argvwSheet2.RowCount + 1;
				spr80DHealthIns1b_Sheet1 = argvwSheet2;
			}
		}
		
		private void spr80DHealthIns2a_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				var argvwSheet2 = spr80DHealthIns2a_Sheet1;
				argvwSheet2.RowCount = argvwSheet2.RowCount + 1;
				spr80DHealthIns2a_Sheet1 = argvwSheet2;
			}
		}
		
		private void spr80DHealthIns2b_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				var argvwSheet2 = spr80DHealthIns2b_Sheet1;
				argvwSheet2.RowCount = argvwSheet2.RowCount + 1;
				spr80DHealthIns2b_Sheet1 = argvwSheet2;
			}
		}
		
		private void spr80DHealthIns1a_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80DHealthIns1a;
		}
		
		private void spr80DHealthIns2a_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80DHealthIns2a;
		}
		
		private void spr80DHealthIns1b_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80DHealthIns1b;
		}
		
		private void spr80DHealthIns2b_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80DHealthIns2b;
		}
		
		
		
		private void spr80DHealthIns1a_Change(object sender, ChangeEventArgs e)
		{
			
			txtHealthInsPremSlfFam.Text = "";
			for (short i = 0; i <= spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1; i++)
			{
				txtHealthInsPremSlfFam.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns1a_Sheet1.Cells[i, 2].Value)));
			}
		}
		
		private void spr80DHealthIns2a_Change(object sender, ChangeEventArgs e)
		{
			txtHlthInsPremParents.Text = "";
			for (short i = 0; i <= spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1; i++)
			{
				txtHlthInsPremParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns2a_Sheet1.Cells[i, 2].Value)));
			}
		}
		
		private void spr80DHealthIns1b_Change(object sender, ChangeEventArgs e)
		{
			txtHlthInsPremSlfFamSrCtzn.Text = "";
			for (short i = 0; i <= spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1; i++)
			{
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns1b_Sheet1.Cells[i, 2].Value)));
			}
		}
		
		private void spr80DHealthIns2b_Change(object sender, ChangeEventArgs e)
		{
			txtHlthInsPremParentsSrCtzn.Text = "";
			for (short i = 0; i <= spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1; i++)
			{
				txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns2b_Sheet1.Cells[i, 2].Value)));
			}
		}
		private void Panel1_Paint(object sender, PaintEventArgs e)
		{
			
		}
		
		private void txtAddress3_TextChanged(object sender, EventArgs e)
		{
			
		}
		
		private void txtSecAddress4_TextChanged(object sender, EventArgs e)
		{
			
		}
		
		private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
		{
			if (!grbCoOwnProperty.Visible)
			{
				grbCoOwnProperty.Visible = true;
				grbCoOwnProperty.Location = new Point(11, 56);
				grbCoOwnProperty.BringToFront();
				grbCoOwnProperty.Size = new Size(700, 229);
				grbTenant.Visible = false;
			}
			else
			{
				grbCoOwnProperty.Visible = false;
			}
		}
		
		private void btnTenantDetails_Click(object sender, EventArgs e)
		{
			
				if (!grbTenant.Visible)
			{
				grbTenant.Visible = true;
				grbTenant.Location = new Point(11, 56);
				grbTenant.BringToFront();
				grbTenant.Size = new Size(700, 200);
				grbCoOwnProperty.Visible = false;
			}
			else
			{
				grbTenant.Visible = false;
			}
		}
		//House Property Code
		
		private void sprHouseProperty_Change(object sender, ChangeEventArgs e)
		{
			
			for (short i = 1; i <= sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; i++)
			{
				HPCalculation(i);
				if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, (int)i].Value, "False", false))
				{
					sprHouseProperty_Sheet1.Cells[5, (int)i].Value = 1;
				}
			}
		}

		private void sprITR2CoOwnerProp_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				var argvwSheet2 = sprITR2CoOwnerProp_Sheet1;
				argvwSheet2.RowCount = argvwSheet2.RowCount + 1;
				sprITR2CoOwnerProp_Sheet1 = argvwSheet2;
			}
		}
		
		private void sprHouseProperty_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				HPAdvanceNext();
			}
		}

		private void HPAdvanceNext()
		{
			var argvwSheet = sprHouseProperty_Sheet1;
			argvwSheet.ColumnCount = argvwSheet.ColumnCount + 1;
			sprHouseProperty_Sheet1 = argvwSheet;
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = Conversions.ToString(sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(1.ToString()));
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
			for (int i = 0; i <= sprHouseProperty_Sheet1.NonEmptyRowCount - 1; i++)
			{
				sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
				sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
				sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
			}
		}
		
		private void HPCalculation(short intCol)
		{
			var Annual_Letable_Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, (int)intCol].Value));
			var Taxes_Paid_Lessee = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, (int)intCol].Value));
			var Tax_Paid_To_Local_Authority = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, (int)intCol].Value));
			var Total_ABC = Taxes_Paid_Lessee + Tax_Paid_To_Local_Authority;

			sprHouseProperty_Sheet1.Cells[12, (int)intCol].Value = Total_ABC;

			sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value = Annual_Letable_Value - Total_ABC;
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)) < 0)
			{
				sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value = 0;
			}

			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, (int)intCol].Value, "True", false))
			{
				sprHouseProperty_Sheet1.Cells[14, (int)intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[5, (int)intCol].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)), 0));
			}
			else
			{
				sprHouseProperty_Sheet1.Cells[14, (int)intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)), 0));
			}


			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) > 0)
			{
				sprHouseProperty_Sheet1.Cells[15, (int)intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) * 0.3, 0));
			}
			else
			{
				sprHouseProperty_Sheet1.Cells[15, (int)intCol].Value = 0;
			}
			sprHouseProperty_Sheet1.Cells[17, (int)intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, (int)intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, (int)intCol].Value)));

			sprHouseProperty_Sheet1.Cells[19, (int)intCol].Text = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, (int)intCol].Text) - Conversion.Val(sprHouseProperty_Sheet1.Cells[17, (int)intCol].Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[18, (int)intCol].Text));
			
			txtTotalAnnualLetableValue.Text = "";
			txtRentUnrealised.Text = "";
			txtTaxesPaidToLA.Text = "";
			txtTotalBPlusC.Text = "";
			txtTotalBalance.Text = "";
			txTownedPropertyValue.Text = "";
			txtTotal30Perct.Text = "";
			txtTotalInterestPayable.Text = "";
			txtTotalHPIncome.Text = "";
			txtTotalHousePropIncome.Text = "";
			txtHPArrears.Text = "";
			for (int i = 1, loopTo = sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; i <= loopTo; i++)
			{
				txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, (int)i].Value)));
				txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, (int)i].Value)));
				txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, (int)i].Value)));
				txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[12, (int)i].Value)));
				txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)i].Value)));
				txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, (int)i].Value))));
				txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, (int)i].Value)));
				txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, (int)i].Value)));
				txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[17, (int)i].Value)));
				txtHPArrears.Text =  Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[18, (int)i].Value))));
				txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[19, (int)i].Value))));
				
			}
		}
		
		private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text));
		}
		
		private void sprHouseProperty_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprHouseProperty;
		}
		
		
		private void sprITR2CoOwnerProp_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2CoOwnerProp;
		}

		
		private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprTenantDetails_Sheet1.AddRows((int)sprTenantDetails_Sheet1.NonEmptyRowCount, (int)1);
			}
		}

		private void sprTenantDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTenantDetails;
		}

		private void spr80cccPensionfund_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80cccPensionfund;
		}
		
		private void spr80cccPensionfund_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				var argvwSheet2 = spr80cccPensionfund_Sheet1;
				argvwSheet2.RowCount = argvwSheet2.RowCount + 1;
				spr80cccPensionfund_Sheet1 = argvwSheet2;
			}
		}

		private void spr80cccPensionfund_Change(object sender, ChangeEventArgs e)
		{
			
			txtTot80CCC.Text = "";
			for (short i = 0; i <= spr80cccPensionfund_Sheet1.NonEmptyRowCount - 1; i++)
			{
				txtTot80CCC.Text = Conversions.ToString(Conversion.Val(txtTot80CCC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80cccPensionfund_Sheet1.Cells[i, 2].Value)));
			}
		}

		
		private void cboSecAdd_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboSecAdd.Text, "Yes", false) == 0)
			{
				txtSecAddress1.Text = dtAssesseeInfo.Rows[0]["PAFlat"].ToString();
				txtSecAddress2.Text = dtAssesseeInfo.Rows[0]["PAPremises"].ToString();
				txtSecAddress3.Text = dtAssesseeInfo.Rows[0]["PARoad"].ToString();
				txtSecAddress4.Text = dtAssesseeInfo.Rows[0]["PAArea"].ToString();
				txtCity.Text = dtAssesseeInfo.Rows[0]["PATown"].ToString();
				txtPIN.Text = dtAssesseeInfo.Rows[0]["PAPin"].ToString();
				cboState.Text = dtAssesseeInfo.Rows[0]["PAState"].ToString();
			}
			else
			{
				txtSecAddress1.Text = dtAssesseeInfo.Rows[0]["RAFlat"].ToString();
				txtSecAddress2.Text = dtAssesseeInfo.Rows[0]["RAPremises"].ToString();
				txtSecAddress3.Text = dtAssesseeInfo.Rows[0]["RARoad"].ToString();
				txtSecAddress4.Text = dtAssesseeInfo.Rows[0]["RAArea"].ToString();
				txtCity1.Text = dtAssesseeInfo.Rows[0]["RATown"].ToString();
				txtPIN1.Text = dtAssesseeInfo.Rows[0]["RAPin"].ToString();
				cboState1.Text = dtAssesseeInfo.Rows[0]["RAState"].ToString();
				if (Operators.CompareString(Strings.Trim(dtAssesseeInfo.Rows[0]["CountryName"].ToString()), "", false) != 0)
				{
					cboCountry.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
					cboCountry1.Text = dtAssesseeInfo.Rows[0]["CountryName"].ToString();
				}
				else
				{
					cboCountry.Text = "India";
					cboCountry1.Text = "India";
				}
			}
			
		}

		private void sprPRANNo_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprPRANNo;
		}

		private void sprPRANNo_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				var argvwSheet = sprPRANNo_Sheet1;
				argvwSheet.RowCount = argvwSheet.RowCount + 1;
				sprPRANNo_Sheet1 = argvwSheet;
			}
		}
		private void txtAadharNo_TextChanged(object sender, EventArgs e)
		{
			txtAadharNo.Text = System.Text.RegularExpressions.Regex.Replace(txtAadharNo.Text, "[^\\d]", "");
			if (txtAadharNo.Text.Length > 12)
			{
				txtAadharNo.Text = txtAadharNo.Text.Substring(0, 12);
			}
			txtAadharNo.SelectionStart = txtAadharNo.Text.Length;
		}

		private void Label78_Click(object sender, EventArgs e)
		{
			
		}

		private void txtLTCG112A_TextChanged(object sender, EventArgs e)
		{
			txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
		}

		private void txtMobileNo1_Leave(object sender, EventArgs e)
		{
			if (Information.IsNumeric(txtMobileNo1.Text) == false)
			{
				TPITRMod1.ShowErrorMessage("Enter the Numeric value only");
			}
		}

		private void txtAadharNo_Leave(object sender, EventArgs e)
		{
			if (Information.IsNumeric(txtAadharNo.Text) == false)
			{
				TPITRMod1.ShowErrorMessage("Enter the Numeric value only");
			}
		}
		
		private void piclocknewregime_Click(object sender, EventArgs e)
		{
			if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select maually?") == DialogResult.Yes)
			{
				cboNewTaxRegime.Enabled = true;
				cboNewregmOUT.Enabled = true;
			}
		}
		
		private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001)
			{
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
			}
			txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
			if (Conversion.Val(txtSelfAndFamily.Text) >= 25001)
			{
				txtSelfAndFamily.Text = Conversions.ToString(25000);
			}
		}
	}
}
