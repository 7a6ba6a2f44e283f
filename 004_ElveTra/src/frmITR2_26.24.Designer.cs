using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        private void HPCalculation(short intCol)
        {
            double sAGV = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
            double lS23 = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
            double lS24 = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);
            double lS25 = lS23 + lS24;
            sprHouseProperty_Sheet1.Cells[12, intCol].Value = lS25;
            sprHouseProperty_Sheet1.Cells[13, intCol].Value = sAGV - lS25;

            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0)
            {
                sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
            }

            //For Let Out Property
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[5, intCol].Value) * Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
            }

            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) > 0)
            {
                //30% of the Net Annual Value
                sprHouseProperty_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) * 0.30));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;
            }

            sprHouseProperty_Sheet1.Cells[17, intCol].Text = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, intCol].Value));

            sprHouseProperty_Sheet1.Cells[19, intCol].Text = Conversions.ToString((Conversion.Val((sprHouseProperty_Sheet1.Cells[14, intCol].Text)) - Conversion.Val((sprHouseProperty_Sheet1.Cells[17, intCol].Text))) + Conversion.Val((sprHouseProperty_Sheet1.Cells[18, intCol].Text)));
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
            int NonEmptyColumn = sprHouseProperty_Sheet1.NonEmptyColumnCount - 1;
            for (int j = 1; j <= NonEmptyColumn; j++)
            {
                txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[9, j].Value));
                txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[10, j].Value));
                txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[11, j].Value));
                txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[12, j].Value));
                txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[13, j].Value));
                txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, j].Value)));
                txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, j].Value));
                txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, j].Value));
                txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, j].Value));
                txtHPArrears.Text = Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[18, j].Value)));
                txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[19, j].Value)));
            }
        }

        private void btnLTCG8_Click(object sender, System.EventArgs e)
        {
            pnlLTCG8.Visible = false;
            FarPoint.Win.Spread.CellType.ButtonCellType sBTN90 = new FarPoint.Win.Spread.CellType.ButtonCellType();
            sBTN90.Text = Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text));
            sprLTCG_Sheet1.Cells[63, 4].CellType = sBTN90;
            sprLTCG_Sheet1.Cells[63, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
            CalculateTotalCG();
            pnlLTCG8.Visible = false;
        }

        private void sprTDS16_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtIncChargableSal.Text = ""; //S2 Sec16 - Income chargeable under section Salaries
            txtTotalTDS16.Text = ""; //S4 Sec -S2 Tax Deposited
            int NonEmptyRowCount = sprTDS16_Sheet1.NonEmptyRowCount - 1;
            for (int intRow = 0; intRow <= NonEmptyRowCount; intRow++)
            {
                txtIncChargableSal.Text = Conversions.ToString(Conversion.Val(txtIncChargableSal.Text) + Conversion.Val(sprTDS16_Sheet1.Cells[intRow, 2].Value));
                txtTotalTDS16.Text = Conversions.ToString(Conversion.Val(txtTotalTDS16.Text) + Conversion.Val(sprTDS16_Sheet1.Cells[intRow, 3].Value));
            }
        }

        private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTDS16A.Text = ""; //STDSTOT-Total Of TDS (from either (or) Part B
            int NonEmptyRowCount = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            for (int intRow = 0; intRow <= NonEmptyRowCount; intRow++)
            {
                txtTDS16A.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[intRow, 9].Value));
            }
        }

        private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTCS.Text = ""; //Total of Row 9 & 10
            int NonEmptyRowCount = sprTCS_Sheet1.NonEmptyRowCount - 1;
            for (int intRow = 0; intRow <= NonEmptyRowCount; intRow++)
            {
                txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(sprTCS_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprTCS_Sheet1.Cells[intRow, 8].Value));

                if (Operators.CompareString(sprTCS_Sheet1.Cells[intRow, 0].Text, "1 - Self", false) == 0)
                {
                    //tcs on sale of goods receipt from buyer
                    // tcs on foreign remittanceS

                    sprTCS_Sheet1.Cells[intRow, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[intRow, 4].Value) + Conversion.Val(sprTCS_Sheet1.Cells[intRow, 5].Value) - Conversion.Val(sprTCS_Sheet1.Cells[intRow, 7].Value) - Conversion.Val(sprTCS_Sheet1.Cells[intRow, 8].Value);

                }
                if (Operators.CompareString(sprTCS_Sheet1.Cells[intRow, 0].Text, "2 - Spouse or Other Person", false) == 0)
                {
                    //tcs on sale of goods receipt from buyer
                    sprTCS_Sheet1.Cells[intRow, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprTCS_Sheet1.Cells[intRow, 7].Value);
                }
                if (Conversion.Val(sprTCS_Sheet1.Cells[intRow, 10].Value) < 0)
                {
                    sprTCS_Sheet1.Cells[intRow, 10].Value = 0;
                }
            }
        }

        private void sprAdvanceTax_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAdvanceTax.Text = "";  //S6 Sec -S2 Total
            int NonEmptyRowCount = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
            for (int intRow = 0; intRow <= NonEmptyRowCount; intRow++)
            {
                txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[intRow, 4].Value));
            }
        }

        private void spr80GC_Paint(object sender, System.Windows.Forms.PaintEventArgs e)
        {
            spr80GC_Change(RuntimeHelpers.GetObjectValue(sender), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(spr80GC), spr80GC_Sheet1.ActiveRowIndex, spr80GC_Sheet1.ActiveColumnIndex));
        }

        private void spr80GD_Paint(object sender, System.Windows.Forms.PaintEventArgs e)
        {
            spr80GD_Change(RuntimeHelpers.GetObjectValue(sender), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(spr80GD), spr80GD_Sheet1.ActiveRowIndex, spr80GD_Sheet1.ActiveColumnIndex));
        }

        private void txtTotalLTCG_TextChanged(object sender, System.EventArgs e)
        {
        }

        private void sprIncChargebleIT3_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e) //Schedule SI - Income Chargeable to Tax
        {
            txtSchdSITotal.Text = ""; //S6 Sec - S3 Amount of Tax thereon
            txtSIincTot.Text = "";
            txtSITAXTotal.Text = "";
            int NonEmptyRowCount = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (int intRow = 0; intRow <= NonEmptyRowCount; intRow++)
            {
                txtSIincTot.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSIincTot.Text), sprIncChargebleIT3_Sheet1.Cells[intRow, 2].Value));
                txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[intRow, 3].Value));
                txtSITAXTotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSITAXTotal.Text), sprIncChargebleIT3_Sheet1.Cells[intRow, 4].Value));
            }
        }

        private void sprBfCfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e) //Brought & Carried Forward Losses
        {
            short intCol;
            int NonEmptyColumn = sprBfCfLosses_Sheet1.ColumnCount - 1;

            //Current Year House Property Loss (-) 4 & Current Available Income 5 Balnce To Carry Forward - Losses Adjusted Against Current Income (9) + Balnce brought  Forward Loses (10)

            for (intCol = 2; intCol <= NonEmptyColumn; intCol++)
            {
                if ((intCol == 5))
                {
                    if ((Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, intCol].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, intCol].Value)))
                    {
                        sprBfCfLosses_Sheet1.Cells[11, intCol].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[8, intCol].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, intCol].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, intCol].Value));
                    }
                    else
                    {
                        double dblValue2 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, intCol].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, intCol].Value);
                        sprBfCfLosses_Sheet1.Cells[11, intCol].Text = Conversions.ToString((Conversion.Val(sprBfCfLosses_Sheet1.Cells[8, intCol].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, intCol].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, intCol].Value)) - dblValue2);
                    }
                }
                else
                {
                    if ((Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, intCol].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, intCol].Value)))
                    {
                        sprBfCfLosses_Sheet1.Cells[11, intCol].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[8, intCol].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, intCol].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, intCol].Value));
                    }
                    else
                    {
                        double dblValue = Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, intCol].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, intCol].Value);
                        sprBfCfLosses_Sheet1.Cells[11, intCol].Text = Conversions.ToString((Conversion.Val(sprBfCfLosses_Sheet1.Cells[8, intCol].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, intCol].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, intCol].Value)) - dblValue);
                    }
                }
            }
            txtLossesOfCrYear.Text = Conversions.ToString(0);
            int NonEmptyColumnCount1 = sprBfCfLosses_Sheet1.NonEmptyColumnCount - 1;
            for (int iCol = 2; iCol <= NonEmptyColumnCount1; iCol++)
            {
                txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(txtLossesOfCrYear.Text) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, iCol].Value));
            }
        }

        private void txtSITAXTotal_TextChanged(object sender, System.EventArgs e)
        {
            txtSplRateTax.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(txtSITAXTotal.Text) < 0), 0, Conversion.Val(txtSITAXTotal.Text)));
            txtSplIncome.Text = Conversions.ToString(Conversion.Val(txtSIincTot.Text));
        }

        private void txtTotIncDTANotAppl_TextChanged(object sender, System.EventArgs e)
        {
            txtRelief91.Text = txtTotIncDTANotAppl.Text;
        }

        private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if ((e.Column > 0))
            {
                HPCalculation(Conversions.ToShort(e.Column));
            }

            //Re-Selected the default
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
            {
                sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
            }
        }
    }
}
