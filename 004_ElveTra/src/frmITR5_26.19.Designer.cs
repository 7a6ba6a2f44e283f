using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win;
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        // spr80GD Control MouseDown Event
        private void spr80GD_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }

        // sprDeduction Control Advance Event
        private void sprDeduction_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprDeduction_Sheet1;
                    withBlock.RowCount = withBlock.RowCount + 1;
                }
            }
        }

        // sprDeduction Control Change Event
        private void sprDeduction_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction.Text = Conversions.ToString(0);
            txtTotalDeductionAllowable.Text = Conversions.ToString(0);
            txtDeductVIAI.Text = Conversions.ToString(0);
            txtDeductVIAII.Text = Conversions.ToString(0);
            for (int i = 0, loopTo = sprDeduction_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                string strSection = sprDeduction_Sheet1.Cells[i, 0].Text.Trim();
                switch (strSection ?? "")
                {
                    case "80G":
                    case "80GGA":
                    case "80GGC":
                        {
                            txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }
                    default:
                        {
                            txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(txtDeductVIAII.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }
                }

                txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                txtTotalDeductionAllowable.Text = Conversions.ToString(Conversion.Val(txtTotalDeductionAllowable.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
            }
        }

        // sprDeduction Control MouseDown Event
        private void sprDeduction_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduction;
        }

        // sprSchAMTC Control Change Event
        private void sprSchAMTC_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) > Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value))
            {
                sprSchAMTC_Sheet1.Cells[21, 1].Text = Conversions.ToString(Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) - Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value));
            }
            else
            {
                sprSchAMTC_Sheet1.Cells[21, 1].Text = Conversions.ToString(0);
            }

            txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(sprSchAMTC_Sheet1.Cells[23, 5].Value));
        }

        // sprIncChargebleIT3 Control Advance Event
        private void sprIncChargebleIT3_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprIncChargebleIT3_Sheet1;
                    withBlock.RowCount = withBlock.RowCount + 1;
                }
            }
        }

        // sprIncChargebleIT3 Control Change Event
        private void sprIncChargebleIT3_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchdSITotal.Text = "";
            txtSITAXTotal.Text = "";
            for (int i = 0, loopTo = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                txtSITAXTotal.Text = Conversions.ToString(Conversion.Val(txtSITAXTotal.Text) + Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Text));
            }
        }

        // sprIncChargebleIT3 Control ComboCloseUp Event
        private void sprIncChargebleIT3_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            int strDefaultTaxRate;
            if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) != 0 && e.Column == 0)
            {
                string argstrSpecialIncomeType = Conversions.ToString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text);
                switch (argstrSpecialIncomeType ?? "")
                {
                    case var @case when @case == "111A (STCG on shares where STT paid)":
                        {
                            strDefaultTaxRate = 15;
                            break;
                        }

                    case var case1 when case1 == "115AD (STCG for FIIs on securities where STT not paid)":
                        {
                            strDefaultTaxRate = 30;
                            break;
                        }

                    case var case2 when case2 == "112 proviso (LTCG on listed securities/ units without indexation)":
                        {
                            strDefaultTaxRate = 10;
                            break;
                        }

                    case var case3 when case3 == "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                        {
                            strDefaultTaxRate = 10;
                            break;
                        }

                    case var case4 when case4 == "115AC (LTCG for non-resident on bonds/GDR)":
                        {
                            strDefaultTaxRate = 10;
                            break;
                        }

                    case var case5 when case5 == "115ACA (LTCG for an employee of specified company on GDR)":
                        {
                            strDefaultTaxRate = 10;
                            break;
                        }

                    case var case6 when case6 == "115AD (LTCG for FIIs on securities)":
                        {
                            strDefaultTaxRate = 10;
                            break;
                        }

                    case var case7 when case7 == "115E(b) - Income by way of long term capital gains":
                        {
                            strDefaultTaxRate = 10;
                            break;
                        }

                    case var case8 when case8 == "112 (LTCG on others)":
                        {
                            strDefaultTaxRate = 20;
                            break;
                        }

                    case var case9 when case9 == "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                        {
                            strDefaultTaxRate = 30;
                            break;
                        }

                    case var case10 when case10 == "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                        {
                            strDefaultTaxRate = 10;
                            break;
                        }

                    case var case11 when case11 == "115B - Profits and gains of life insurance business":
                        {
                            strDefaultTaxRate = 12;
                            break;
                        }

                    default:
                        {
                            strDefaultTaxRate = 0;
                            break;
                        }
                }

                sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString(strDefaultTaxRate / 100.0d);
            }
        }

        // sprIncChargebleIT3 Control MouseDown Event
        private void sprIncChargebleIT3_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprIncChargebleIT3;
        }

        // txtSchdSITotal Control TextChanged Event
        private void txtSchdSITotal_TextChanged(object sender, System.EventArgs e)
        {
            txtSplIncome.Text = txtSchdSITotal.Text;
            txtSchSITotalIncome.Text = txtSchdSITotal.Text;
        }

        // txtSITAXTotal Control TextChanged Event
        private void txtSITAXTotal_TextChanged(object sender, System.EventArgs e)
        {
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }

        // txtGrossAgri Control TextChanged Event
        private void txtGrossAgri_TextChanged(object sender, System.EventArgs e)
        {
            txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtNetAgriIncome.Text) < 0d, 0, Conversion.Val(txtNetAgriIncome.Text)));
            txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtNetAgriIncome.Text));
        }

        // sprAdvanceTax Control Advance Event
        private void sprAdvanceTax_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprAdvanceTax_Sheet1;
                    withBlock.RowCount = withBlock.RowCount + 1;
                }
            }
        }

        // sprAdvanceTax Control Change Event
        private void sprAdvanceTax_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAdvanceTax.Text = "";
            for (int i = 0, loopTo = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
                txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 4].Value));
            if (blnAutoCalculate)
            {
                txtAdvTaxPaid.Text = Conversions.ToString(0);
                txtSATaxPaid.Text = Conversions.ToString(0);
                for (int i = 0, loopTo1 = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1; i <= loopTo1; i++)
                {
                    if (Operators.CompareString(sprAdvanceTax_Sheet1.Cells[i, 0].Text, "Advance Tax", false) == 0)
                    {
                        txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 4].Value));
                    }
                    else
                    {
                        txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 4].Value));
                    }
                }
            }
        }

        // sprAdvanceTax Control MouseDown Event
        private void sprAdvanceTax_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAdvanceTax;
        }

        // sprTDS16A Control Advance Event
        private void sprTDS16A_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprTDS16A_Sheet1;
                    withBlock.RowCount = withBlock.RowCount + 1;
                }
            }
        }

        // sprTDS16A Control Change Event
        private void sprTDS16A_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTDS2.Text = Conversions.ToString(0);
            for (int i = 0, loopTo = sprTDS16A_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
                txtTotalTDS2.Text = Conversions.ToString(Conversion.Val(txtTotalTDS2.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[i, 9].Value));
        }

        // sprEIagri Control Enter Event
        private void sprEIagri_Enter(System.Object sender, System.EventArgs e)
        {
            MaximiseSpread(sprEIagri);
        }

        // sprEIagri Control Leave Event
        private void sprEIagri6A_Leave(System.Object sender, System.EventArgs e)
        {
            MinimisedSprad(sprEIagri);
        }

        // sprTDS16A Control Enter Event
        private void sprTDS16A_Enter(System.Object sender, System.EventArgs e)
        {
            MaximiseSpread(sprTDS16A);
        }

        // sprTDS16A Control Leave Event
        private void sprTDS16A_Leave(System.Object sender, System.EventArgs e)
        {
            MinimisedSprad(sprTDS16A);
        }

        // sprTDS26QB Control Enter Event
        private void sprTDS26QB_Enter(System.Object sender, System.EventArgs e)
        {
            MaximiseSpread(sprTDS26QB);
        }

        // sprTDS26QB Control Leave Event
        private void sprTDS26QB_Leave(System.Object sender, System.EventArgs e)
        {
            MinimisedSprad(sprTDS26QB);
        }

        // sprTDS16A Control MouseDown Event
        private void sprTDS16A_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16A;
        }

        // sprTDS26QB Control Advance Event
        private void sprTDS26QB_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprTDS26QB_Sheet1;
                    withBlock.RowCount = withBlock.RowCount + 1;
                }
            }
        }

        // sprTDS26QB Control Change Event
        private void sprTDS26QB_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTDS3.Text = Conversions.ToString(0);
            for (int i = 0, loopTo = sprTDS26QB_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
                txtTotalTDS3.Text = Conversions.ToString(Conversion.Val(txtTotalTDS3.Text) + Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 10].Value));
        }

        // sprTDS26QB Control EditChange Event
        private void sprTDS26QB_EditChange(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 9].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
            }
        }

        // sprTDS16A Control EditChange Event
        private void sprTDS16A_EditChange(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
        }

        // sprTDS26QB Control MouseDown Event
        private void sprTDS26QB_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QB;
        }

        // txtTotalTDS3 Control TextChanged Event
        private void txtTotalTDS3_TextChanged(object sender, System.EventArgs e)
        {
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTDS2.Text) + Conversion.Val(txtTotalTDS3.Text));
        }

        // sprTCS Control Advance Event
        private void sprTCS_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprTCS_Sheet1;
                    withBlock.RowCount = withBlock.RowCount + 1;
                }
            }
        }

        // sprTCS Control Change Event
        private void sprTCS_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTCS.Text = "";
            for (int i = 0, loopTo = sprTCS_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value) + Conversion.Val(sprTCS_Sheet1.Cells[i, 8].Value));
                if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "S - Self", false) == 0)
                {
                    sprTCS_Sheet1.Cells[i, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[i, 4].Value) + Conversion.Val(sprTCS_Sheet1.Cells[i, 5].Value) - Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value) - Conversion.Val(sprTCS_Sheet1.Cells[i, 8].Value);
                }

                if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "O - Other Person", false) == 0)
                {
                    sprTCS_Sheet1.Cells[i, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[i, 6].Value) - Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value);
                }

                if (Conversion.Val(sprTCS_Sheet1.Cells[i, 10].Value) < 0d)
                    sprTCS_Sheet1.Cells[i, 10].Value = 0;
            }
        }

        // sprTCS Control MouseDown Event
        private void sprTCS_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        // sprITR2SchdFSI Control Advance Event
        private void sprITR2SchdFSI_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        // sprITR2SchdFSI Control ComboCloseUp Event
        private void sprITR2SchdFSI_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strAddress = "";
            if (Strings.InStr(sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text, "-") > 0)
            {
                strAddress = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strAddress, "-")[0]);
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strAddress, "-")[1]);
            }
        }

        // sprITR2SchdFSI Control KeyDown Event
        private void sprITR2SchdFSI_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string strAddress = "";
                if (Strings.InStr(sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
                {
                    strAddress = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(strAddress, "-")[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(strAddress, "-")[1]);
                }
            }
        }

        // sprITR2SchdFSI Control KeyUp Event
        private void sprITR2SchdFSI_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string strAddress = "";
                if (Strings.InStr(sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
                {
                    strAddress = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(strAddress, "-")[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(strAddress, "-")[1]);
                }
            }
        }

        // sprITR2SchdFSI Control MouseDown Event
        private void sprITR2SchdFSI_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        // sprITR2SchdFSI Control MouseMove Event
        private void sprITR2SchdFSI_MouseMove(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        // sprITR2SchdTR Control Advance Event
        private void sprITR2SchdTR_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprITR2SchdTR_Sheet1;
                    withBlock.RowCount = withBlock.RowCount + 1;
                }
            }
        }
    }
}
