using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Drawing;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR4_26 : Form
	{

		void sprInt80EEB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTot80EEB.Text = "";
			for (short intRowCount = 0; intRowCount <= sprInt80EEB_Sheet1.NonEmptyRowCount - 1; intRowCount++)
				txtTot80EEB.Text = Conversions.ToString(Conversion.Val(txtTot80EEB.Text) + Conversion.Val(sprInt80EEB_Sheet1.Cells[(int)intRowCount, 6].Value));
		}

		void spr80CDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				spr80CDetails_Sheet1.RowCount = Convert.ToInt32(Convert.ToDouble(spr80CDetails_Sheet1.RowCount) + 1);
		}

		void spr80CDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTot80C.Text = "";
			for (short intRowCount = 0; intRowCount <= spr80CDetails_Sheet1.NonEmptyRowCount - 1; intRowCount++)
				txtTot80C.Text = Conversions.ToString(Conversion.Val(txtTot80C.Text) + Conversion.Val(spr80CDetails_Sheet1.Cells[(int)intRowCount, 0].Value));
		}

		void spr80CDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80CDetails;
		}

		void sprInt80E_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtTot80E.Text = "";
			for (short intRowCount = 0; intRowCount <= sprInt80E_Sheet1.NonEmptyRowCount - 1; intRowCount++)
				txtTot80E.Text = Conversions.ToString(Conversion.Val(txtTot80E.Text) + Conversion.Val(sprInt80E_Sheet1.Cells[(int)intRowCount, 6].Value));
		}

		void sprInt80EE_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtTot80EE.Text = "";
			for (short intRowCount = 0; intRowCount <= sprInt80EE_Sheet1.NonEmptyRowCount - 1; intRowCount++)
				txtTot80EE.Text = Conversions.ToString(Conversion.Val(txtTot80EE.Text) + Conversion.Val(sprInt80EE_Sheet1.Cells[(int)intRowCount, 6].Value));
		}

		void sprInt80EEA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtTot80EEA.Text = "";
			for (short intRowCount = 0; intRowCount <= sprInt80EEA_Sheet1.NonEmptyRowCount - 1; intRowCount++)
				txtTot80EEA.Text = Conversions.ToString(Conversion.Val(txtTot80EEA.Text) + Conversion.Val(sprInt80EEA_Sheet1.Cells[(int)intRowCount, 6].Value));
		}

		void sprInt80EEB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtTot80EEB.Text = "";
			for (short intRowCount = 0; intRowCount <= sprInt80EEB_Sheet1.NonEmptyRowCount - 1; intRowCount++)
				txtTot80EEB.Text = Conversions.ToString(Conversion.Val(txtTot80EEB.Text) + Conversion.Val(sprInt80EEB_Sheet1.Cells[(int)intRowCount, 6].Value));
		}

		void txtLTCG112A_TextChanged(object sender, EventArgs e)
		{
			txtGrossTotIncomeIncLTCG112A.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
		}

		void spr80DHealthIns1a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtHealthInsPremSlfFam.Text = "";
			for (short intRowCount = 0; intRowCount <= spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1; intRowCount++)
				txtHealthInsPremSlfFam.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[(int)intRowCount, 2].Value));
		}

		void spr80DHealthIns2a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtHlthInsPremParents.Text = "";
			for (short intRowCount = 0; intRowCount <= spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1; intRowCount++)
				txtHlthInsPremParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[(int)intRowCount, 2].Value));
		}

		void spr80DHealthIns1b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtHlthInsPremSlfFamSrCtzn.Text = "";
			for (short intRowCount = 0; intRowCount <= spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1; intRowCount++)
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[(int)intRowCount, 2].Value));
		}

		void spr80DHealthIns2b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtHlthInsPremParentsSrCtzn.Text = "";
			for (short intRowCount = 0; intRowCount <= spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1; intRowCount++)
				txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[(int)intRowCount, 2].Value));
		}

		void spr80DHealthIns1a_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtHealthInsPremSlfFam.Text = "";
			for (short intRowCount = 0; intRowCount <= spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1; intRowCount++)
				txtHealthInsPremSlfFam.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[(int)intRowCount, 2].Value));
		}

		void pnlH_Paint(object sender, PaintEventArgs e)
		{
		}

		void txtAddress3_TextChanged(object sender, EventArgs e)
		{
		}

		void TabPage1_Click(object sender, EventArgs e)
		{
		}

		void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
		{
			if (!(grbCoOwnProperty.Visible))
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

		void btnTenantDetails_Click(object sender, EventArgs e)
		{
			if (!(grbTenant.Visible))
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

		void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			for (short intCol = 1; intCol <= sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; intCol++)
			{
				HPCalculation(intCol);
				if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "False", false))
					sprHouseProperty_Sheet1.Cells[5, intCol].Value = 1;
			}
		}

		void sprITR2CoOwnerProp_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				sprITR2CoOwnerProp_Sheet1.RowCount = Convert.ToInt32(Convert.ToDouble(sprITR2CoOwnerProp_Sheet1.RowCount) + 1);
		}

		void sprHouseProperty_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				HPAdvanceNext();
		}

		private void HPAdvanceNext()
		{
			sprHouseProperty_Sheet1.ColumnCount = Convert.ToInt32(Convert.ToDouble(sprHouseProperty_Sheet1.ColumnCount) + 1);
			checked
			{
				sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
			}
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(sprHouseProperty_Sheet1.ColumnCount - 1)).Label = Conversions.ToString((double)sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(Convert.ToInt32(1).ToString()));
			checked
			{
				sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
			}
			for (int intRow = 0; intRow <= sprHouseProperty_Sheet1.NonEmptyRowCount - 1; intRow++)
			{
				checked
				{
					sprHouseProperty_Sheet1.Cells[intRow, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[intRow, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
				}
				checked
				{
					sprHouseProperty_Sheet1.Cells[intRow, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[intRow, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
				}
				checked
				{
					sprHouseProperty_Sheet1.Cells[intRow, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[intRow, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
				}
			}
		}
		private void HPCalculation(short intCol)
		{
			double Rent = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
			double MuncpltxPayable = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
			double MuncpltxPaid = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);
			double BC = MuncpltxPayable + MuncpltxPaid;
			sprHouseProperty_Sheet1.Cells[12, intCol].Value = BC;
			sprHouseProperty_Sheet1.Cells[13, intCol].Value = Rent - BC;
			if (Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0)
				sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;


			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
				sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[5, intCol].Value) * Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
			else
				sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));

			if (Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) > 0)
				sprHouseProperty_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) * 0.3));
			else
				sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;

			sprHouseProperty_Sheet1.Cells[17, intCol].Text = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, intCol].Value));
			sprHouseProperty_Sheet1.Cells[19, intCol].Text = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Text) - Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intCol].Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[18, intCol].Text));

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

			for (int i = 1; i <= sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; i++)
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
		void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text));
		}
		void sprHPInterest_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txttotHPInt.Text = "";
			for (short intRowCount = 0; intRowCount <= sprHPInterest_Sheet1.NonEmptyRowCount - 1; intRowCount++)
				txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(sprHPInterest_Sheet1.Cells[(int)intRowCount, 7].Value));
		}

		void sprHPInterest_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				sprHPInterest_Sheet1.RowCount = Convert.ToInt32(Convert.ToDouble(sprHPInterest_Sheet1.RowCount) + 1);
		}

		void sprHPInterest_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprHPInterest;
		}

		void piclocknewregime_Click(object sender, EventArgs e)
		{
			if (TPITRMod1.ShowDialogMSG("Are you sure want to Enabled Tax Regime Option ?") != System.Windows.Forms.DialogResult.No)
			{
				TabControl1.SelectTab(0);
				cboNewTaxRegime.Enabled = true;
				PnlTaxRegime.Enabled = true;
			}
		}
		void sprHouseProperty_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprHouseProperty;
		}

		private bool IsValidEmail(string email)
		{
			string pattern = @"^[^@\s]+@[^@\s]+\.[^@\s]+$";
			return System.Text.RegularExpressions.Regex.IsMatch(email, pattern);
		}

		void txtPIN_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (!char.IsDigit(e.KeyChar) && e.KeyChar != 8)
				e.Handled = true;
		}

		void txtEmail_Leave(object sender, EventArgs e)
		{
			if (!IsValidEmail(txtEmail.Text))
			{
				MessageBox.Show("Please enter a proper email address");
				txtEmail.Focus();
			}
		}

		void spr80cccPensionfund_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80cccPensionfund;

		}

		void spr80cccPensionfund_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				spr80cccPensionfund_Sheet1.RowCount = Convert.ToInt32(Convert.ToDouble(spr80cccPensionfund_Sheet1.RowCount) + 1);
		}

		void spr80cccPensionfund_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTot80CCC.Text = "";
			for (short intRowCount = 0; intRowCount <= spr80cccPensionfund_Sheet1.NonEmptyRowCount - 1; intRowCount++)
				txtTot80CCC.Text = Conversions.ToString(Conversion.Val(txtTot80CCC.Text) + Conversion.Val(spr80cccPensionfund_Sheet1.Cells[(int)intRowCount, 2].Value));
		}

		void cboOutNewTax_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (cboOutNewTax.SelectedIndex == 0)
			{
				cbo3.SelectedIndex = -1;
			}
			else
			{
				cbo1.SelectedIndex = -1;
				cbo2.SelectedIndex = -1;
			}
			EnableDisableControls();
		}
		void cbo1_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (cbo1.SelectedIndex == 1)
				cbo2.SelectedIndex = -1;
			EnableDisableControls();
		}

		void cboSecAdd_SelectedIndexChanged(object sender, EventArgs e)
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
		private void ClearDisabled()
		{
			if (txtForm10IEAAckNo.Enabled == false)
				txtForm10IEAAckNo.Clear();
			if (txtForm10IEAAckNo1.Enabled == false)
				txtForm10IEAAckNo1.Clear();
			if (mskForm10IEADate2.Enabled == false)
				mskForm10IEADate2.Clear();
			if (txtForm10IEAAckNo2.Enabled == false)
				txtForm10IEAAckNo2.Clear();
			if (mskForm10IEADate3.Enabled == false)
				mskForm10IEADate3.Clear();
			if (txtForm10IEAAckNo3.Enabled == false)
				txtForm10IEAAckNo3.Clear();
		}
	}
}
