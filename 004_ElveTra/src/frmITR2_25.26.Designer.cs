using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {
        private void HPCalculation(short intCol)
        {
            double intAnnualLetableValue = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
            double interestPayable = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
            double taxesPaidToLA = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);



            double TotalBPlusC = interestPayable + taxesPaidToLA;

            sprHouseProperty_Sheet1.Cells[12, intCol].Value = TotalBPlusC;

            sprHouseProperty_Sheet1.Cells[13, intCol].Value = intAnnualLetableValue - TotalBPlusC;
            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0)
            {
                sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
            }
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[5, intCol].Value) * Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
            }
            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) > 0.0)
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) * 0.3));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;
            }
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
            int num = checked(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
            for (int i = 1; i <= num; i = checked(i + 1))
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

        private void btnLTCG8_Click(object sender, EventArgs e)
        {
            pnlLTCG8.Visible = false;
            var btn = new FarPoint.Win.Spread.CellType.ButtonCellType();
            btn.Text = txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG_Sheet1.Cells[156, 4].CellType = btn;

            sprLTCG_Sheet1.Cells[156, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);

            CalculateTotalCG();

            pnlLTCG8.Visible = false;
        }
        private void sprTDS16_Change(object sender, ChangeEventArgs e)
        {
            txtIncChargableSal.Text = "";
            txtTotalTDS16.Text = "";
            int num = checked(sprTDS16_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                txtIncChargableSal.Text = Conversions.ToString(Conversion.Val(txtIncChargableSal.Text) + Conversion.Val(sprTDS16_Sheet1.Cells[i, 2].Value));
                txtTotalTDS16.Text = Conversions.ToString(Conversion.Val(txtTotalTDS16.Text) + Conversion.Val(sprTDS16_Sheet1.Cells[i, 3].Value));
            }
        }
        private void sprTDS16A_Change(object sender, ChangeEventArgs e)
        {
            txtTDS16A.Text = "";
            int num = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                txtTDS16A.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[i, 9].Value));
            }
        }

        private void sprTCS_Change(object sender, ChangeEventArgs e)
        {
            txtTotalTCS.Text = "";
            int num = checked(sprTCS_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value) + Conversion.Val(sprTCS_Sheet1.Cells[i, 8].Value));

                if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "1 - Self", false) == 0)
                {
                    sprTCS_Sheet1.Cells[i, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[i, 4].Value) + Conversion.Val(sprTCS_Sheet1.Cells[i, 5].Value) - Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value) - Conversion.Val(sprTCS_Sheet1.Cells[i, 8].Value);
                }
                if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "2 - Spouse or Other Person", false) == 0)
                {
                    sprTCS_Sheet1.Cells[i, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[i, 6].Value) - Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value);
                }
                if (Conversion.Val(sprTCS_Sheet1.Cells[i, 10].Value) < 0.0)
                {
                    sprTCS_Sheet1.Cells[i, 10].Value = 0;
                }
            }
        }
        private void sprAdvanceTax_Change(object sender, ChangeEventArgs e)
        {
            txtTotalAdvanceTax.Text = "";
            int num = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 4].Value));
            }
        }
        private void spr80GC_Paint(object sender, PaintEventArgs e)
        {
            spr80GC_Change(sender, new ChangeEventArgs(new SpreadView(spr80GC), spr80GC_Sheet1.ActiveRowIndex, spr80GC_Sheet1.ActiveColumnIndex));
        }
        private void spr80GD_Paint(object sender, PaintEventArgs e)
        {
            spr80GD_Change(sender, new ChangeEventArgs(new SpreadView(spr80GD), spr80GD_Sheet1.ActiveRowIndex, spr80GD_Sheet1.ActiveColumnIndex));
        }
        private void sprIncChargebleIT3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            int ratex = default;
            if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) != 0)
            {
                if (e.Column== 0)
                {
                    string aa = sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text;

                    switch (aa)
                    {
                        case "111A (STCG on shares where STT paid)":
                            ratex = 15;
                            break;
                        case "115AD (STCG for FIIs on securities where STT not paid)":
                            ratex = 30;
                            break;
                        case "112 proviso (LTCG on listed securities/ units without indexation)":
                            ratex = 10;
                            break;
                        case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                            ratex = 10;
                            break;
                        case "115AC (LTCG for non-resident on bonds/GDR)":
                            ratex = 10;
                            break;
                        case "115ACA (LTCG for an employee of specified company on GDR)":
                            ratex = 10;
                            break;
                        case "115AD (LTCG for FIIs on securities)":
                            ratex = 10;
                            break;
                        case "115E(b) - Income by way of long term capital gains":
                            ratex = 10;
                            break;
                        case "112 (LTCG on others)":
                            ratex = 20;
                            break;
                        case "115BBDA -Dividend income from domestic company":
                            ratex = 10;
                            break;
                        case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                            ratex = 30;
                            break;
                        case "115AC(1)(c)-LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                            ratex = 10;
                            break;
                        case "115BBH-Income from transfer of Virtual digital asset":
                            ratex = 30;
                            break;
                        default:
                            break;
                    }

                    sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString(ratex / 100.0);
                }
            }
        }
        private void txtTotalLTCG_TextChanged(object sender, EventArgs e)
        {
        }
        private void sprIncChargebleIT3_Change(object sender, ChangeEventArgs e)
        {
            txtSchdSITotal.Text = "";
            txtSIincTot.Text = "";
            txtSITAXTotal.Text = "";
            int num = checked(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                txtSIincTot.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSIincTot.Text), sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                txtSITAXTotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSITAXTotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
            }
        }
        private void sprBfCfLosses_Change(object sender, ChangeEventArgs e)
        {
            checked
            {
                short num = (short)(sprBfCfLosses_Sheet1.ColumnCount - 1);
                short num2 = 2;
                while (num2 <= num)
                {
                    if ((int)num2 == 5)       // for Bf Balance of RI of earlier yrs not to be used for set off of current year losses 
                    {
                        if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, (int)num2].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, (int)num2].Value))
                        {
                            sprBfCfLosses_Sheet1.Cells[11, (int)num2].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[8, (int)num2].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, (int)num2].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, (int)num2].Value));
                        }
                        else
                        {
                            double temp = Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, (int)num2].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, (int)num2].Value);
                            sprBfCfLosses_Sheet1.Cells[11, (int)num2].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[8, (int)num2].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, (int)num2].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, (int)num2].Value) - temp);
                        }
                    }
                    else if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, (int)num2].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, (int)num2].Value))
                    {
                        sprBfCfLosses_Sheet1.Cells[11, (int)num2].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[8, (int)num2].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, (int)num2].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, (int)num2].Value));
                    }
                    else
                    {
                        double temp = Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, (int)num2].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, (int)num2].Value);
                        sprBfCfLosses_Sheet1.Cells[11, (int)num2].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[8, (int)num2].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, (int)num2].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, (int)num2].Value) - temp);
                    }
                    num2 = (short)unchecked(num2 + 1);
                }
                txtLossesOfCrYear.Text = Conversions.ToString(0);
                int num3 = sprBfCfLosses_Sheet1.NonEmptyColumnCount - 1;
                for (int i = 2; i <= num3; i++)
                {
                    txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(txtLossesOfCrYear.Text) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, i].Value));
                }

            }
        }
        private void txtSITAXTotal_TextChanged(object sender, EventArgs e)
        {
            txtSplRateTax.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtSITAXTotal.Text) < 0.0, 0, Conversion.Val(txtSITAXTotal.Text))));
            txtSplIncome.Text = Conversions.ToString(Conversion.Val(txtSIincTot.Text));
        }
        private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
        {
            txtRelief91.Text = txtTotIncDTANotAppl.Text;
        }
        private void sprHouseProperty_Change(object sender, ChangeEventArgs e)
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
    }
}
