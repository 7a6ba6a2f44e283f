using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {

        private void sprITR2SchFAB_KeyUp(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAB;
        }

        private void sprSchITR2FAC_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprITR2SchFAC_KeyDown(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAC_KeyUp(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAC;
        }

        private void sprSchITR2FAD_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprITR2SchFAD_KeyDown(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAD_KeyUp(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprSchITR2FAF_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprITR2SchFAF_KeyDown(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAF_KeyUp(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAG_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAG_KeyDown(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAG_KeyUp(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprSchITR2FAA_ComboCloseUp1(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
            sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                str = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprSchITR2FA2_ComboCloseUp1(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
            sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FA3_ComboCloseUp1(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
            sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FA4_ComboCloseUp1(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
            sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
        }


        private void sprITR2SchFAE_ComboCloseUp1(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text.Contains("-"))
            {
                str = sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text;
                sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAE_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }

        private void sprTDS16A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprTDS16A_Sheet1;
                int rowCount = sheet.RowCount;
                sheet.RowCount = checked(rowCount + 1);
            }
        }

        private void sprTDS26QB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprTDS26QB_Sheet1;
                int rowCount = sheet.RowCount;
                sheet.RowCount = checked(rowCount + 1);
            }
        }

        private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprTCS_Sheet1;
                int rowCount = sheet.RowCount;
                sheet.RowCount = checked(rowCount + 1);
            }
        }

        private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtTotalTCS.Text = "";
            int num1 = checked(this.sprTCS_Sheet1.NonEmptyRowCount - 1);
            int index = 0;
            while (index <= num1)
            {
                this.txtTotalTCS.Text = Conversions.ToString(Conversion.Val(this.txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[index, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[index, 8].Value)));
                if (Operators.CompareString(this.sprTCS_Sheet1.Cells[index, 0].Text, "S - Self", false) == 0)
                    this.sprTCS_Sheet1.Cells[index, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[index, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[index, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[index, 8].Value));
                if (Operators.CompareString(this.sprTCS_Sheet1.Cells[index, 0].Text, "O - Other Person", false) == 0)
                    this.sprTCS_Sheet1.Cells[index, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[index, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[index, 7].Value));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[index, 10].Value)) < 0.0)
                    this.sprTCS_Sheet1.Cells[index, 10].Value = 0;
                checked { ++index; }
            }
        }

        private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtTDS16A.Text = "";
            int num1 = checked(this.sprTDS16A_Sheet1.NonEmptyRowCount - 1);
            int index = 0;
            while (index <= num1)
            {
                this.txtTDS16A.Text = Conversions.ToString(Conversion.Val(this.txtTDS16A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[index, 9].Value)));
                checked { ++index; }
            }
        }

        private void sprTDS26QB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtSellerTDS.Text = Conversions.ToString(0);
            int num1 = checked(this.sprTDS26QB_Sheet1.NonEmptyRowCount - 1);
            int index = 0;
            while (index <= num1)
            {
                this.txtSellerTDS.Text = Conversions.ToString(Operators.AddObject((object)Conversion.Val(this.txtSellerTDS.Text), this.sprTDS26QB_Sheet1.Cells[index, 10].Value));
                checked { ++index; }
            }
        }


        private void sprBBSDetail_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprBBSDetail_Sheet1;
                int rowCount = sheet.RowCount;
                sheet.RowCount = checked(rowCount + 1);
            }
        }

        private void txtPGFromBusiness_TextChanged(object sender, EventArgs e)
        {
            this.txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(this.txtPGFromBusiness.Text) + Conversion.Val(this.txtPFFromSpeculativeBusiness.Text) + Conversion.Val(this.txtPFFromSpecifiedBusiness.Text) + Conversion.Val(this.txt115BBG.Text) + Conversion.Val(this.txtRawdiambusiness.Text));
        }

        private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtHousePropIncome.Text) >= 0.0)
            {
                this.txtHPIncome.Text = Conversions.ToString(Conversion.Val(this.txtHousePropIncome.Text));
                this.sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(this.txtHousePropIncome.Text);
                this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = 0;
            }
            else
            {
                this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = -Conversion.Val(this.txtHousePropIncome.Text);
                this.sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
                this.txtHPIncome.Text = Conversions.ToString(0);
            }
            this.sprCurrYearSetoff_Change((object)null, (FarPoint.Win.Spread.ChangeEventArgs)null);
        }

        private void txtIncSplRate_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(this.txtOtherIncome.Text) + Conversion.Val(this.txtIncSplRate.Text) + Conversion.Val(this.txtRaceHorseIncome.Text));
        }

        private void txtTotalSch10AA_TextChanged(object sender, EventArgs e)
        {
            this.txtDeduction10A.Text = Conversions.ToString(Conversion.Val(this.txtTotalSch10AA.Text));
        }

        private void txtSTGCAppRate_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(this.txtSTCG15Per.Text) + Conversion.Val(this.txtSTCG30Per.Text) + Conversion.Val(this.txtSTGCAppRate.Text) + Conversion.Val(this.txtSTCGDTAARate.Text) + Conversion.Val(this.txtSTCG20Per.Text));
        }

        private void txtLTCG15Per_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtLTCG15Per.Text) + Conversion.Val(this.txtLTCG20Per.Text) + Conversion.Val(this.txtLTCGDTAARate.Text) + Conversion.Val(this.txtLTCG125Per.Text) > 0.0)
                this.txtLTCG.Text = Conversions.ToString(Conversion.Val(this.txtLTCG15Per.Text) + Conversion.Val(this.txtLTCG20Per.Text) + Conversion.Val(this.txtLTCGDTAARate.Text) + Conversion.Val(this.txtLTCG125Per.Text));
            else
                this.txtLTCG.Text = Conversions.ToString(0);
        }

        private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtTotalSTCG.Text) + Conversion.Val(this.txtLTCG.Text) > 0.0)
                this.txtCGIncome.Text = Conversions.ToString(Conversion.Val(this.txtTotalSTCG.Text) + Conversion.Val(this.txtLTCG.Text));
            else
                this.txtCGIncome.Text = Conversions.ToString(0);
        }

        private void txtAmtTaxCredUs115JAA_TextChanged(object sender, EventArgs e)
        {
            this.txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(this.txtAmtTaxCredUs115JAA.Text));
        }
    }
}
