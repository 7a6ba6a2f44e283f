using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        private void HRACalculation()
        {
            if (!blnNewTaxRegime)
            {
                var withBlock = sprHRACalculation_Sheet1;
                TPITRMod1.strsql = "Select * from HRACalculation2025 where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
                var asseseeDt = Connect.GetTable(TPITRMod1.strsql);
                if (asseseeDt.Rows.Count > 0)
                {
                    withBlock.Cells[0, 1].Text = asseseeDt.Rows[0]["HRAWorkPlace"].ToString();
                    withBlock.Cells[1, 1].Text = asseseeDt.Rows[0]["ActualHRA"].ToString();
                    withBlock.Cells[2, 1].Text = asseseeDt.Rows[0]["ActualRent"].ToString();
                    withBlock.Cells[3, 1].Text = asseseeDt.Rows[0]["Salary17"].ToString();
                    withBlock.Cells[4, 1].Text = asseseeDt.Rows[0]["BasicSalaly"].ToString();
                    withBlock.Cells[5, 1].Text = asseseeDt.Rows[0]["DearnessAllowance"].ToString();
                    withBlock.Cells[6, 1].Text = asseseeDt.Rows[0]["Salary10"].ToString();
                    withBlock.Cells[7, 1].Text = asseseeDt.Rows[0]["Salary4050"].ToString();
                    withBlock.Cells[8, 1].Text = asseseeDt.Rows[0]["EligibleHRA"].ToString();
                }
            }
        }

        private void txtTaxPybleOnRebate_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtSurcharge_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtEduCess_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
        {
            txtOSTotSI.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(txtWinningonlinegame.Text) + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtOSPFIncome.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(txtDTAATotal1.Text));

            sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(txtDTAA.Text);
        }

        private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHousePropIncome.Text) < 0, 0, Conversion.Val(txtHousePropIncome.Text)));
            if (Conversion.Val(txtHousePropIncome.Text) < 0)
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(-Conversion.Val(txtHousePropIncome.Text)));
            else
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = "";
        }

        private void txtSalaryIncome_TextChanged(object sender, EventArgs e)
        {
            txtSalIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtSalaryIncome.Text) < 0, 0, Conversion.Val(txtSalaryIncome.Text)));
            sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtSalaryIncome.Text) < 0, 0, Conversion.Val(txtSalaryIncome.Text)));
        }

        private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            var withBlock = sprCurrYearSetoff_Sheet1;
            int lnCntr;
            var loopTo = 11;
            for (lnCntr = 1; lnCntr <= loopTo; lnCntr++)
                sprSetoffBfLosses_Sheet1.Cells[lnCntr - 1, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[lnCntr, 4].Value)));
            withBlock.Cells[13, 2].Value = Operators.SubtractObject(withBlock.Cells[0, 2].Value, withBlock.Cells[12, 2].Value);
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                withBlock.Cells[13, 2].Value = 0;
            }

            txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[12, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[12, 3].Value)));
        }

        private void sprITR2SchdFSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            var withBlock = sprITR2SchdFSI_Sheet1;
            if (Conversion.Val(withBlock.Cells[e.Row, 5].Value) > Conversion.Val(withBlock.Cells[e.Row, 6].Value))
                withBlock.Cells[e.Row, 7].Value = Conversion.Val(withBlock.Cells[e.Row, 6].Value);
            else
                withBlock.Cells[e.Row, 7].Value = Conversion.Val(withBlock.Cells[e.Row, 5].Value);
        }

        private void sprITR2SchdFSI_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var withBlock = sprITR2SchdFSI_Sheet1;
            string strDesc;
            if (withBlock.Cells[e.Row, 0].Text.Contains("-"))
            {
                strDesc = withBlock.Cells[e.Row, 0].Text;
                withBlock.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                withBlock.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            var withBlock = sprITR2SchdTR_Sheet1;
            txtTotTaxOnFSI.Text = Conversions.ToString(0);
            txtTxReliefUS90A.Text = Conversions.ToString(0);
            txtTotIncDTAAppl.Text = Conversions.ToString(0);
            txtTotIncDTANotAppl.Text = "";
            for (int lnCntr = 0, loopTo = sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1; lnCntr <= loopTo; lnCntr++)
            {
                txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), withBlock.Cells[lnCntr, 3].Value));
                txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), withBlock.Cells[lnCntr, 4].Value));
                if (Operators.CompareString(withBlock.Cells[lnCntr, 5].Text, "90", false) == 0 | Operators.CompareString(withBlock.Cells[lnCntr, 5].Text, "90A", false) == 0)
                {
                    txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[lnCntr, 4].Value)));
                }
                else if (Operators.CompareString(withBlock.Cells[lnCntr, 5].Text, "91", false) == 0)
                {
                    txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[lnCntr, 4].Value)));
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
            for (int lnCntr = 0, loopTo = sprSalary_Sheet1.NonEmptyRowCount - 1; lnCntr <= loopTo; lnCntr++)
            {
                sprSalary_Sheet1.Cells[lnCntr, 12].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[lnCntr, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[lnCntr, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[lnCntr, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[lnCntr, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[lnCntr, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[lnCntr, 11].Value));
                txtTotalGrossSalary.Text = Conversions.ToString(Conversion.Val(txtTotalGrossSalary.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[lnCntr, 12].Value)));
            }
        }

        private void sprSetoffBfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short lnCntr = 0;
            do
            {
                sprSetoffBfLosses_Sheet1.Cells[lnCntr, 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[lnCntr, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[lnCntr, 2].Value));
                lnCntr = (short)unchecked(lnCntr + 1);
            }
            while (lnCntr <= 10);
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[11, 2].Value)));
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
                else if (Operators.CompareString(sprITR2Sch5A_Sheet1.Cells[0, 2].Text, "", false) != 0)
                {
                    if (Interaction.MsgBox("Do you want to clear the details of Schedule 5A", Microsoft.VisualBasic.MsgBoxStyle.YesNo) == Microsoft.VisualBasic.MsgBoxResult.Yes)
                    {
                        sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, true);
                        sprITR2Sch5A_Sheet1.ClearRange(3, 2, sprITR2Sch5A_Sheet1.RowCount - 2, sprITR2Sch5A_Sheet1.ColumnCount, true);
                        sprITR2Sch5A.Enabled = false;
                    }
                }
                else
                {
                    sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, true);
                    sprITR2Sch5A_Sheet1.ClearRange(3, 2, sprITR2Sch5A_Sheet1.RowCount - 2, sprITR2Sch5A_Sheet1.ColumnCount, true);
                    sprITR2Sch5A.Enabled = false;
                }
            }
        }

        private void sprSchITR2FAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var withBlock = sprSchITR2FAA_Sheet1;
            string strDesc;
            if (withBlock.Cells[e.Row, 0].Text.Contains("-"))
            {
                strDesc = withBlock.Cells[e.Row, 0].Text;
                withBlock.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                withBlock.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprSchITR2FA2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var withBlock = sprSchITR2FA2_Sheet1;
            string strDesc;
            if (withBlock.Cells[e.Row, 0].Text.Contains("-"))
            {
                strDesc = withBlock.Cells[e.Row, 0].Text;
                withBlock.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                withBlock.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprSchITR2FA3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var withBlock = sprSchITR2FA3_Sheet1;
            string strDesc;
            if (withBlock.Cells[e.Row, 0].Text.Contains("-"))
            {
                strDesc = withBlock.Cells[e.Row, 0].Text;
                withBlock.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                withBlock.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprSchITR2FA4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var withBlock = sprSchITR2FA4_Sheet1;
            string strDesc;
            if (withBlock.Cells[e.Row, 0].Text.Contains("-"))
            {
                strDesc = withBlock.Cells[e.Row, 0].Text;
                withBlock.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                withBlock.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var withBlock = sprITR2SchFAB_Sheet1;
            string strDesc;
            if (withBlock.Cells[e.Row, 0].Text.Contains("-"))
            {
                strDesc = withBlock.Cells[e.Row, 0].Text;
                withBlock.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                withBlock.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAC_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var withBlock = sprITR2SchFAC_Sheet1;
            string strDesc;
            if (withBlock.Cells[e.Row, 0].Text.Contains("-"))
            {
                strDesc = withBlock.Cells[e.Row, 0].Text;
                withBlock.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                withBlock.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAD_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var withBlock = sprITR2SchFAD_Sheet1;
            string strDesc;
            if (withBlock.Cells[e.Row, 0].Text.Contains("-"))
            {
                strDesc = withBlock.Cells[e.Row, 0].Text;
                withBlock.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                withBlock.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAF_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var withBlock = sprITR2SchFAF_Sheet1;
            string strDesc;
            if (withBlock.Cells[e.Row, 0].Text.Contains("-"))
            {
                strDesc = withBlock.Cells[e.Row, 0].Text;
                withBlock.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                withBlock.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchdTR_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var withBlock = sprITR2SchdTR_Sheet1;
            string strDesc;
            if (withBlock.Cells[e.Row, 0].Text.Contains("-"))
            {
                strDesc = withBlock.Cells[e.Row, 0].Text;
                withBlock.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                withBlock.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strDesc, "-", -1, global::Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2CoOwnerProp_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITR2CoOwnerProp_Sheet1.RowCount += 1;
        }

        private void sprHouseProperty_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                HPAdvanceNext();
        }

        private void HPAdvanceNext()
        {
            sprHouseProperty_Sheet1.ColumnCount += 1;
            checked { sprHouseProperty_Sheet1.ColumnHeader.Columns[sprHouseProperty_Sheet1.ColumnCount - 1].Width = sprHouseProperty_Sheet1.ColumnHeader.Columns[sprHouseProperty_Sheet1.ColumnCount - 2].Width; }
            sprHouseProperty_Sheet1.ColumnHeader.Columns[checked(sprHouseProperty_Sheet1.ColumnCount - 1)].Label = Conversions.ToString(sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble("1"));
            checked { sprHouseProperty_Sheet1.ColumnHeader.Columns[sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.ColumnHeader.Columns[sprHouseProperty_Sheet1.ColumnCount - 2].Font; }
            int lnCnt;
            for (lnCnt = 0; lnCnt <= sprHouseProperty_Sheet1.NonEmptyRowCount - 1; lnCnt++)
            {
                checked { sprHouseProperty_Sheet1.Cells[lnCnt, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[lnCnt, sprHouseProperty_Sheet1.ColumnCount - 2].Font; }
                checked { sprHouseProperty_Sheet1.Cells[lnCnt, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[lnCnt, sprHouseProperty_Sheet1.ColumnCount - 2].CellType; }
                checked { sprHouseProperty_Sheet1.Cells[lnCnt, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[lnCnt, sprHouseProperty_Sheet1.ColumnCount - 2].Formula; }
            }
        }
    }
}
