using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{
        private void spr80GD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }

        private void sprDeduction_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprDeduction_Sheet1.RowCount += 1;
            }
        }

        private void sprDeduction_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction.Text = 0.ToString();
            txtTotalDeductionAllowable.Text = 0.ToString();
            txtDeductVIAI.Text = 0.ToString();
            txtDeductVIAII.Text = 0.ToString();

            for (int iCount = 0; iCount <= sprDeduction_Sheet1.NonEmptyRowCount - 1; iCount++)
            {
                var deductionSection = sprDeduction_Sheet1.Cells[iCount, 0].Text.Trim();
                if (deductionSection == "80G" || deductionSection == "80GGA" || deductionSection == "80GGC")
                    txtDeductVIAI.Text = (Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[iCount, 2].Value)).ToString();
                else
                    txtDeductVIAII.Text = (Conversion.Val(txtDeductVIAII.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[iCount, 2].Value)).ToString();

                txtTotalDeduction.Text = (Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[iCount, 1].Value)).ToString();

                txtTotalDeductionAllowable.Text = (Conversion.Val(txtTotalDeductionAllowable.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[iCount, 2].Value)).ToString();
            }
        }

        private void sprDeduction_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduction;
        }

        private void sprSchAMTC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {

            if (Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) > Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value))
            {
                var _with1 = sprSchAMTC_Sheet1.Cells[20, 1];
                _with1.Text = (Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) - Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value)).ToString();
            }
            else
                sprSchAMTC_Sheet1.Cells[20, 1].Text = 0.ToString();
            txtTaxPaid115JD.Text = (Conversion.Val(sprSchAMTC_Sheet1.Cells[22, 5].Value)).ToString();

        }

        private void sprIncChargebleIT3_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprIncChargebleIT3_Sheet1.RowCount += 1;
            }
        }

        private void sprIncChargebleIT3_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchdSITotal.Text = "";
            txtSITAXTotal.Text = "";
            for (int iCount = 0; iCount <= sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1; iCount++)
            {
                txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[iCount, 2].Value));
                txtSITAXTotal.Text = (Conversion.Val(txtSITAXTotal.Text) + Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[iCount, 3].Text)).ToString();
            }
        }

        private void sprIncChargebleIT3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            int rateLevied = 0;
            if (sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text != "" && e.Column == 0)
            {
                var section = sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text;
                switch (section)
                {
                    case "111A (STCG on shares where STT paid)":
                        rateLevied = 15;
                        break;
                    case "115AD (STCG for FIIs on securities where STT not paid)":
                        rateLevied = 30;
                        break;
                    case "112 proviso (LTCG on listed securities/ units without indexation)":
                        rateLevied = 10;
                        break;
                    case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                        rateLevied = 10;
                        break;
                    case "115AC (LTCG for non-resident on bonds/GDR)":
                        rateLevied = 10;
                        break;
                    case "115ACA (LTCG for an employee of specified company on GDR)":
                        rateLevied = 10;
                        break;
                    case "115AD (LTCG for FIIs on securities)":
                        rateLevied = 10;
                        break;
                    case "115E(b) - Income by way of long term capital gains":
                        rateLevied = 10;
                        break;
                    case "112 (LTCG on others)":
                        rateLevied = 20;
                        break;
                    case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                        rateLevied = 30;
                        break;
                    case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                        rateLevied = 10;
                        break;
                    case "115B - Profits and gains of life insurance business":
                        rateLevied = 12;
                        break;
                    default:
                        break;
                }

                sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = (rateLevied / 100.0).ToString();
            }
        }

        private void sprIncChargebleIT3_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprIncChargebleIT3;
        }
        private void txtSchdSITotal_TextChanged(object sender, System.EventArgs e)
        {

            txtSplIncome.Text = txtSchdSITotal.Text;
            txtSchSITotalIncome.Text = txtSchdSITotal.Text;
        }

        private void txtSITAXTotal_TextChanged(object sender, System.EventArgs e)
        {
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }

        private void txtGrossAgri_TextChanged(object sender, System.EventArgs e)
        {
            txtAgriIncome.Text = (Interaction.IIf((Conversion.Val(txtNetAgriIncome.Text) < 0), 0, Conversion.Val(txtNetAgriIncome.Text))).ToString();


            txtISchEITotal.Text = (Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtNetAgriIncome.Text)).ToString();
        }

        private void sprAdvanceTax_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprAdvanceTax_Sheet1.RowCount += 1;
            }
        }

        private void sprAdvanceTax_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAdvanceTax.Text = "";
            for (int iCount = 0; iCount <= sprAdvanceTax_Sheet1.NonEmptyRowCount - 1; iCount++)
            {
                txtTotalAdvanceTax.Text = (Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[iCount, 4].Value)).ToString();

            }

            if (blnAutoCalculate)
            {
                txtAdvTaxPaid.Text = 0.ToString();
                txtSATaxPaid.Text = 0.ToString();
                for (int iCount = 0; iCount <= sprAdvanceTax_Sheet1.NonEmptyRowCount - 1; iCount++)
                {
                    if (sprAdvanceTax_Sheet1.Cells[iCount, 0].Text == "Advance Tax")
                        txtAdvTaxPaid.Text = (Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[iCount, 4].Value)).ToString();
                    else
                        txtSATaxPaid.Text = (Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[iCount, 4].Value)).ToString();
                }
            }
        }

        private void sprAdvanceTax_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAdvanceTax;
        }

        private void sprTDS16A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS16A_Sheet1.RowCount += 1;
            }
        }

        private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTDS2.Text = 0.ToString();
            for (int iCount = 0; iCount <= sprTDS16A_Sheet1.NonEmptyRowCount - 1; iCount++)
            {
                txtTotalTDS2.Text = (Conversion.Val(txtTotalTDS2.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[iCount, 9].Value)).ToString();
            }
        }

        private void sprEIagri_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprEIagri);
        }

        private void sprEIagri6A_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprEIagri);
        }

        private void sprTDS16A_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprTDS16A);
        }

        private void sprTDS16A_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprTDS16A);
        }

        private void sprTDS26QB_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprTDS26QB);
        }

        private void sprTDS26QB_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprTDS26QB);
        }

        private void sprTDS16A_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16A;
        }

        private void sprTDS26QB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS26QB_Sheet1.RowCount += 1;
            }
        }

        private void sprTDS26QB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTDS3.Text = 0.ToString();
            for (int iCount = 0; iCount <= sprTDS26QB_Sheet1.NonEmptyRowCount - 1; iCount++)
            {
                txtTotalTDS3.Text = (Conversion.Val(txtTotalTDS3.Text) + Conversion.Val(sprTDS26QB_Sheet1.Cells[iCount, 10].Value)).ToString();
            }
        }

        private void sprTDS26QB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprTDS26QB_Sheet1.Cells[e.Row, 0].Text == "O - Other PAN")
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = (Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 9].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = (Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
            }
        }

        private void sprTDS16A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprTDS16A_Sheet1.Cells[e.Row, 0].Text == "O - Other PAN")
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = (Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = (Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
            }
        }


        private void sprTDS26QB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QB;
        }

        private void txtTotalTDS3_TextChanged(object sender, System.EventArgs e)
        {
            txtTDSPaid.Text = (Conversion.Val(txtTotalTDS2.Text) + (Conversion.Val(txtTotalTDS3.Text))).ToString();
        }

        private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTCS_Sheet1.RowCount += 1;
            }
        }

        private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTCS.Text = "";
            for (int iCount = 0; iCount <= sprTCS_Sheet1.NonEmptyRowCount - 1; iCount++)
            {
                txtTotalTCS.Text = (Conversion.Val(txtTotalTCS.Text) + Conversion.Val(sprTCS_Sheet1.Cells[iCount, 7].Value) + Conversion.Val(sprTCS_Sheet1.Cells[iCount, 8].Value)).ToString();

                if (sprTCS_Sheet1.Cells[iCount, 0].Text == "S - Self")
                {
                    sprTCS_Sheet1.Cells[iCount, 10].Value = (Conversion.Val(sprTCS_Sheet1.Cells[iCount, 4].Value) + Conversion.Val(sprTCS_Sheet1.Cells[iCount, 5].Value) - Conversion.Val(sprTCS_Sheet1.Cells[iCount, 7].Value) - Conversion.Val(sprTCS_Sheet1.Cells[iCount, 8].Value));
                }
                if (sprTCS_Sheet1.Cells[iCount, 0].Text == "O - Other Person")
                {
                    sprTCS_Sheet1.Cells[iCount, 10].Value = (Conversion.Val(sprTCS_Sheet1.Cells[iCount, 6].Value) - Conversion.Val(sprTCS_Sheet1.Cells[iCount, 7].Value));
                }
                if (Conversion.Val(sprTCS_Sheet1.Cells[iCount, 10].Value) < 0)
                {
                    sprTCS_Sheet1.Cells[iCount, 10].Value = 0;
                }
            }
        }

        private void sprTCS_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        private void txtTotalTCS_TextChanged(object sender, System.EventArgs e)
        {
            txtTCSPaid.Text = (Conversion.Val(txtTotalTCS.Text)).ToString();
        }
        private void sprITR2SchdFSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprITR2SchdFSI_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string query = "";
            if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                query = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(query.Split('-')[0]);
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(query.Split('-')[1]);
            }
        }

        private void sprITR2SchdFSI_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string query = "";
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    query = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(query.Split('-')[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(query.Split('-')[1]);
                }
            }
        }

        private void sprITR2SchdFSI_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string query = "";
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    query = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(query.Split('-')[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(query.Split('-')[1]);
                }
            }
        }

        private void sprITR2SchdFSI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        private void sprITR2SchdFSI_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        private void sprITR2SchdTR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchdTR_Sheet1.RowCount += 1;
            }
        }
    }
}
