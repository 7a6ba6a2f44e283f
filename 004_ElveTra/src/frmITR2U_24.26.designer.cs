using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_24 : Form
    {
        private void sprSalary_Change(object sender, ChangeEventArgs e)
        {
            txtTotalGrossSalary.Text = Conversions.ToString(0);
            int num = checked(sprSalary_Sheet1.NonEmptyRowCount - 1);
            for (int index = 0; index <= num; index = checked(index + 1))
            {
                sprSalary_Sheet1.Cells[index, 12].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[index, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[index, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[index, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[index, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[index, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[index, 11].Value));
                txtTotalGrossSalary.Text = Conversions.ToString(Conversion.Val(txtTotalGrossSalary.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[index, 12].Value)));
            }
        }

        private void sprSetoffBfLosses_Change(object sender, ChangeEventArgs e)
        {
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[11, 2].Value)));
            short num = checked((short)(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1));
            for (short index = 0; index <= num; index = checked((short)(index + 1)))
            {
                if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[(int)index, 0].Text, "111A (STCG on shares where STT paid)", false) == 0)
                    sprIncChargebleIT3_Sheet1.Cells[(int)index, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[2, 3].Value)));
                if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[(int)index, 0].Text, "112 (LTCG on others)", false) == 0)
                    sprIncChargebleIT3_Sheet1.Cells[(int)index, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[7, 3].Value)));
            }
        }

        private void cboYesNo_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (cboSch5A.SelectedIndex == -1)
                return;

            if (Operators.CompareString(cboSch5A.Text, "Yes", false) == 0)
            {
                sprITR2Sch5A.Enabled = true;
                sprITR2Sch5A_Sheet1.SetActiveCell(0, 2);
            }
            else if (Operators.CompareString(sprITR2Sch5A_Sheet1.Cells[0, 2].Text, "", false) != 0)
            {
                if (Interaction.MsgBox("Do you want to clear the details of Schedule 5A", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
                {
                    sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, true);
                    sprITR2Sch5A_Sheet1.ClearRange(3, 2, checked(sprITR2Sch5A_Sheet1.RowCount - 2), sprITR2Sch5A_Sheet1.ColumnCount, true);
                    sprITR2Sch5A.Enabled = false;
                }
            }
            else
            {
                sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, true);
                sprITR2Sch5A_Sheet1.ClearRange(3, 2, checked(sprITR2Sch5A_Sheet1.RowCount - 2), sprITR2Sch5A_Sheet1.ColumnCount, true);
                sprITR2Sch5A.Enabled = false;
            }
        }

        private void sprSchITR2FAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (!sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-")) return;
            str = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
            sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
            sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);

        }

        private void sprSchITR2FA2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (!sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-")) return;
            str = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
            sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
            sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);

        }

        private void sprSchITR2FA3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (!sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-")) return;
            str = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
            sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
            sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);
        }

        private void sprSchITR2FA4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (!sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-")) return;
            str = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
            sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
            sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);
        }

        private void sprITR2SchFAB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (!sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-")) return;
            str = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
            sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
            sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);
        }

        private void sprITR2SchFAC_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (!sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-")) return;
            str = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
            sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
            sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);
        }

        private void sprITR2SchFAD_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (!sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-")) return;
            str = sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
            sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
            sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);
        }

        private void sprITR2SchFAF_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (!sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-")) return;
            str = sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
            sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
            sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);
        }

        private void sprITR2SchdTR_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (!sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-")) return;
            str = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
            sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
            sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);
        }

        private void sprITR2CoOwnerProp_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext) return;
            SheetView sheet1 = sprITR2CoOwnerProp_Sheet1;
            int rowCount = sheet1.RowCount;
            sheet1.RowCount = checked(rowCount + 1);
        }

        private void sprHouseProperty_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext) return;
            HPAdvanceNext();
        }

        private void HPAdvanceNext()
        {
            SheetView sheet1 = sprHouseProperty_Sheet1;
            FarPoint.Win.Spread.SheetView sheetView = sheet1;
            int columnCount1 = sheet1.ColumnCount;
            sheetView.ColumnCount = checked(columnCount1 + 1);
            checked
            {
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
            }
            Column column = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(sprHouseProperty_Sheet1.ColumnCount - 1));
            double num = sprHouseProperty_Sheet1.ColumnCount;
            int num2 = 1;
            string str = Conversions.ToString(num - Conversions.ToDouble(num2.ToString()));
            column.Label = str;
            checked
            {
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
            }
            int num3 = checked(sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
            for (int index = 0; index <= num3; index = checked(index + 1))
            {
                checked
                {
                    sprHouseProperty_Sheet1.Cells[index, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[index, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
                }
                checked
                {
                    sprHouseProperty_Sheet1.Cells[index, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[index, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
                }
                checked
                {
                    sprHouseProperty_Sheet1.Cells[index, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[index, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
                }
            }
        }

        private void HPCalculation(short intCol)
        {
            double num1 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, (int)intCol].Value));
            double num2 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, (int)intCol].Value));
            double num3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, (int)intCol].Value));
            double num4 = num2 + num3;
            sprHouseProperty_Sheet1.Cells[12, (int)intCol].Value = num4;
            sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value = (num1 - num4);
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)) < 0.0)
                sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value = 0;
            if (Operators.ConditionalCompareObjectEqual(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[4, (int)intCol].Value), "True", false))
                sprHouseProperty_Sheet1.Cells[14, (int)intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[5, (int)intCol].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value))));
            else
                sprHouseProperty_Sheet1.Cells[14, (int)intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value))));
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) > 0.0)
                sprHouseProperty_Sheet1.Cells[15, (int)intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) * 0.3));
            else
                sprHouseProperty_Sheet1.Cells[15, (int)intCol].Value = 0;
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
            int num5 = checked(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
            for (int index = 1; index <= num5; index = checked(index + 1))
            {
                txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, index].Value)));
                txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, index].Value)));
                txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, index].Value)));
                txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[12, index].Value)));
                txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, index].Value)));
                txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, index].Value))));
                txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, index].Value)));
                txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, index].Value)));
                txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[17, index].Value)));
                txtHPArrears.Text = Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[18, index].Value))));
                txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[19, index].Value))));
            }
        }

        private void btnLTCG8_Click(object sender, EventArgs e)
        {
            pnlLTCG8.Visible = false;
            ButtonCellType cellType = new ButtonCellType();
            cellType.Text = txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG_Sheet1.Cells[99, 4].CellType = cellType;
            sprLTCG_Sheet1.Cells[99, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
            CalculateTotalCG();
            pnlLTCG8.Visible = false;
        }

        private void sprTDS16_Change(object sender, ChangeEventArgs e)
        {
            txtIncChargableSal.Text = "";
            txtTotalTDS16.Text = "";
            int num = checked(sprTDS16_Sheet1.NonEmptyRowCount - 1);
            for (int index = 0; index <= num; index = checked(index + 1))
            {
                txtIncChargableSal.Text = Conversions.ToString(Conversion.Val(txtIncChargableSal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16_Sheet1.Cells[index, 2].Value)));
                txtTotalTDS16.Text = Conversions.ToString(Conversion.Val(txtTotalTDS16.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16_Sheet1.Cells[index, 3].Value)));
            }
        }

        private void sprTDS16A_Change(object sender, ChangeEventArgs e)
        {
            txtTDS16A.Text = "";
            int num = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
            for (int index = 0; index <= num; index = checked(index + 1))
                txtTDS16A.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[index, 9].Value)));
        }

        private void sprTCS_Change(object sender, ChangeEventArgs e)
        {
            txtTotalTCS.Text = "";
            int num = checked(sprTCS_Sheet1.NonEmptyRowCount - 1);
            for (int index = 0; index <= num; index = checked(index + 1))
            {
                txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 8].Value)));
                if (Operators.CompareString(sprTCS_Sheet1.Cells[index, 0].Text, "1 - Self", false) == 0)
                    sprTCS_Sheet1.Cells[index, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 8].Value));
                if (Operators.CompareString(sprTCS_Sheet1.Cells[index, 0].Text, "2 - Spouse or Other Person", false) == 0)
                    sprTCS_Sheet1.Cells[index, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 7].Value));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[index, 10].Value)) < 0.0)
                    sprTCS_Sheet1.Cells[index, 10].Value = 0;
            }
        }
    }
}
