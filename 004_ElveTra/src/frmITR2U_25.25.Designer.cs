using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2U_25 : Form
	{
		private void HRACalculation()
		{
			if (!blnNewTaxRegime)
			{
				TPITRMod1.strsql = "Select * from HRACalculation2025 where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
				DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
				if (dataTable.Rows.Count > 0)
				{
					sprHRACalculation_Sheet1.Cells[0, 1].Text = dataTable.Rows[0]["HRAWorkPlace"].ToString();
					sprHRACalculation_Sheet1.Cells[1, 1].Text = dataTable.Rows[0]["ActualHRA"].ToString();
					sprHRACalculation_Sheet1.Cells[2, 1].Text = dataTable.Rows[0]["ActualRent"].ToString();
					sprHRACalculation_Sheet1.Cells[3, 1].Text = dataTable.Rows[0]["Salary17"].ToString();
					sprHRACalculation_Sheet1.Cells[4, 1].Text = dataTable.Rows[0]["BasicSalaly"].ToString();
					sprHRACalculation_Sheet1.Cells[5, 1].Text = dataTable.Rows[0]["DearnessAllowance"].ToString();
					sprHRACalculation_Sheet1.Cells[6, 1].Text = dataTable.Rows[0]["Salary10"].ToString();
					sprHRACalculation_Sheet1.Cells[7, 1].Text = dataTable.Rows[0]["Salary4050"].ToString();
					sprHRACalculation_Sheet1.Cells[8, 1].Text = dataTable.Rows[0]["EligibleHRA"].ToString();
				}
			}
		}

		private void txtTaxPybleOnRebate_TextChanged(object sender, EventArgs e)
		{
			txtEduCess.Text = Conversions.ToString(checked((int)Math.Round(Math.Round(Conversion.Val(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text)) * 0.04, 2))));
			txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
		}

		private void txtSurcharge_TextChanged(object sender, EventArgs e)
		{
			txtEduCess.Text = Conversions.ToString(checked((int)Math.Round(Math.Round(Conversion.Val(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text)) * 0.04, 2))));
			txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
		}

		private void txtEduCess_TextChanged(object sender, EventArgs e)
		{
			txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
		}

		private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
		{
			txtOSTotSI.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(txtWinningonlinegame.Text) + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtOSPFIncome.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(txtDTAA.Text));
			sprCurrYearSetoff_Sheet1.Cells[14, 1].Value = Conversion.Val(txtDTAA.Text);
		}

		private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			txtHPIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtHousePropIncome.Text) < 0.0, (object)0, (object)Conversion.Val(txtHousePropIncome.Text))));
			if (Conversion.Val(txtHousePropIncome.Text) < 0.0)
			{
				sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(-Conversion.Val(txtHousePropIncome.Text)));
			}
			else
			{
				sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = "";
			}
		}

		private void txtSalaryIncome_TextChanged(object sender, EventArgs e)
		{
			txtSalIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtSalaryIncome.Text) < 0.0, (object)0, (object)Conversion.Val(txtSalaryIncome.Text))));
			sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtSalaryIncome.Text) < 0.0, (object)0, (object)Conversion.Val(txtSalaryIncome.Text)));
		}

		private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			int i = 1;
			while (true)
			{
				int num = i;
				sprSetoffBfLosses_Sheet1.Cells[num - 1, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[num, 4].Value)));
				if (i == 14)
				{
					break;
				}
				checked
				{
					i++;
				}
			}
			sprCurrYearSetoff_Sheet1.Cells[16, 2].Value = RuntimeHelpers.GetObjectValue(Operators.SubtractObject(sprCurrYearSetoff_Sheet1.Cells[0, 2].Value, sprCurrYearSetoff_Sheet1.Cells[15, 2].Value));
			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
			{
				sprCurrYearSetoff_Sheet1.Cells[16, 2].Value = 0;
			}
			txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[15, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[15, 3].Value)));
		}

		private void sprITR2SchdFSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)))
			{
				sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value));
				return;
			}
			sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value));
		}

		private void sprITR2SchdFSI_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotTaxOnFSI.Text = Conversions.ToString(0);
			txtTxReliefUS90A.Text = Conversions.ToString(0);
			txtTotIncDTAAppl.Text = Conversions.ToString(0);
			txtTotIncDTANotAppl.Text = "";
			int num = checked(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[i, 3].Value));
				txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
				if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90", false) == 0 | Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90A", false) == 0)
				{
					txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i, 4].Value)));
				}
				else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "91", false) == 0)
				{
					txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i, 4].Value)));
				}
			}
		}

		private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtHPPassInc.Text));
		}

		private void sprSalary_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotalGrossSalary.Text = Conversions.ToString(0);
			int num = checked(sprSalary_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				sprSalary_Sheet1.Cells[i, 12].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 11].Value));
				txtTotalGrossSalary.Text = Conversions.ToString(Conversion.Val(txtTotalGrossSalary.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 12].Value)));
			}
		}

		private void sprSetoffBfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[14, 2].Value)));
			short i = checked((short)(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1));
			for (short num = 0; num <= i; num = checked((short)unchecked(num + 1)))
			{
				if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[num, 0].Text, "111A (STCG on shares where STT paid)", false) == 0)
				{
					sprIncChargebleIT3_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[2, 3].Value)));
				}
				if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[num, 0].Text, "112 (LTCG on others)", false) == 0)
				{
					sprIncChargebleIT3_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[9, 3].Value)));
				}
			}
		}

		private void cboYesNo_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (cboSch5A.SelectedIndex != -1)
			{
				if (Operators.CompareString(cboSch5A.Text, "Yes", false) == 0)
				{
					sprITR2Sch5A.Enabled = true;
					sprITR2Sch5A_Sheet1.SetActiveCell(0, 2);
				}
				else if (!(Operators.CompareString(sprITR2Sch5A_Sheet1.Cells[0, 2].Text, "", false) != 0))
				{
					sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, true);
					sprITR2Sch5A_Sheet1.ClearRange(3, 2, checked(sprITR2Sch5A_Sheet1.RowCount - 2), sprITR2Sch5A_Sheet1.ColumnCount, true);
					sprITR2Sch5A.Enabled = false;
				}
				else if (Interaction.MsgBox("Do you want to clear the details of Schedule 5A", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
				{
					sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, true);
					sprITR2Sch5A_Sheet1.ClearRange(3, 2, checked(sprITR2Sch5A_Sheet1.RowCount - 2), sprITR2Sch5A_Sheet1.ColumnCount, true);
					sprITR2Sch5A.Enabled = false;
				}
			}
		}

		private void sprSchITR2FAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprSchITR2FA2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprSchITR2FA3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprSchITR2FA4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchFAB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchFAC_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchFAD_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchFAF_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchdTR_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2CoOwnerProp_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheet = sprITR2CoOwnerProp_Sheet1;
				sheet.RowCount = checked(sheet.RowCount + 1);
			}
		}

		private void sprHouseProperty_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				HPAdvanceNext();
			}
		}

		private void HPAdvanceNext()
		{
			FarPoint.Win.Spread.SheetView sheet = sprHouseProperty_Sheet1;
			sheet.ColumnCount = checked(sheet.ColumnCount + 1);
			checked
			{
				sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
			}
			checked
			{
				sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = Conversions.ToString(sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(1.ToString()));
			}
			checked
			{
				sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
			}
			int num2 = checked(sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= num2; i = checked(i + 1))
			{
				checked
				{
					sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
				}
				checked
				{
					sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
				}
				checked
				{
					sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
				}
			}
		}
	}
}
