using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        private void sprSchUD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtUD1.Text = Conversions.ToString(0);
            txtUD2.Text = Conversions.ToString(0);
            txtUD3.Text = Conversions.ToString(0);
            txtUD4.Text = Conversions.ToString(0);
            txtUD5.Text = Conversions.ToString(0);
            txtUD6.Text = Conversions.ToString(0);
            txtUD7.Text = Conversions.ToString(0);
            int count = sprSchUD_Sheet1.NonEmptyRowCount - 1;
            for (int i = 1; i <= count; i++)
            {
                sprSchUD_Sheet1.Cells[i, 4].Value = Conversion.Val(sprSchUD_Sheet1.Cells[i, 1].Value) - Conversion.Val(sprSchUD_Sheet1.Cells[i, 2].Value) - Conversion.Val(sprSchUD_Sheet1.Cells[i, 3].Value);
                sprSchUD_Sheet1.Cells[i, 7].Value = Conversion.Val(sprSchUD_Sheet1.Cells[i, 5].Value) - Conversion.Val(sprSchUD_Sheet1.Cells[i, 6].Value);
            }
            count = sprSchUD_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0, loopTo1 = count; i <= loopTo1; i++)
            {
                txtUD1.Text = Conversions.ToString(Conversion.Val(txtUD1.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 1].Value));
                txtUD7.Text = Conversions.ToString(Conversion.Val(txtUD7.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 2].Value));
                txtUD2.Text = Conversions.ToString(Conversion.Val(txtUD2.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 3].Value));
                txtUD3.Text = Conversions.ToString(Conversion.Val(txtUD3.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 4].Value));
                txtUD4.Text = Conversions.ToString(Conversion.Val(txtUD4.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 5].Value));
                txtUD5.Text = Conversions.ToString(Conversion.Val(txtUD5.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 6].Value));
                txtUD6.Text = Conversions.ToString(Conversion.Val(txtUD6.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 7].Value));
            }
            sprBfCfLosses_Change(null, null);
        }
        private void sprSch10AA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalSch10AA.Text = Conversions.ToString(0d);
            int count = sprSch10AA_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= count; i++)
            {
                txtTotalSch10AA.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text) + Conversion.Val(sprSch10AA_Sheet1.Cells[i, 1].Value));
            }
        }

        private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GA_Sheet1.RowCount += 1;
        }

        private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GB_Sheet1.RowCount += 1;
        }

        private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GC_Sheet1.RowCount += 1;
        }

        private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GD_Sheet1.RowCount += 1;
        }

        private void sprAdvanceTax_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprAdvanceTax_Sheet1.RowCount += 1;
        }
        private void sprAdvanceTax_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAdvanceTax.Text = "";
            int count = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= count; i++)
            {
                txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 4].Value));
            }
            if (blnAutoCalculate)
            {
                txtAdvTaxPaid.Text = Conversions.ToString(0d);
                txtSATaxPaid.Text = Conversions.ToString(0d);
                count = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= count; i++)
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
        private void sprITR2SchdTR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITR2SchdTR_Sheet1.RowCount += 1;
        }
        public void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotTaxOnFSI.Text = Conversions.ToString(0d);
            txtTxReliefUS90A.Text = Conversions.ToString(0d);
            txtTotIncDTAAppl.Text = Conversions.ToString(0d);
            txtTotIncDTANotAppl.Text = Conversions.ToString(0d);
            int count = sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= count; i++)
            {
                txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[i, 3].Value));
                txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90", false) == 0 | Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90A", false) == 0)
                {
                    txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                }
                else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "91", false) == 0)
                {
                    txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                }
            }
        }
        private void sprITR2SchdTR_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        private void sprITR2SchdTR_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        private void sprITR2SchdTR_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        private void sprITR2SchdTR_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdTR;
        }
        private void sprITR2SchdFSI_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        private void sprFrnCompImmediatePrntCompDtls_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprFrnCompImmediatePrntCompDtls;
        }

        private void sprFrnCompUltimatePrntCompDtls_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprFrnCompUltimatePrntCompDtls;
        }
        private void sprITR2SchdFSI_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string sAcRegClaimFor = "";
                {
                    if (Strings.InStr(sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
                    {
                        sAcRegClaimFor = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                        sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                        sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
                    }
                }
            }
        }
        private void sprITR2SchdFSI_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string sAcRegClaimFor = "";
                {
                    if (Strings.InStr(sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
                    {
                        sAcRegClaimFor = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                        sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                        sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
                    }
                }
            }
        }
        private void sprITR2SchdFSI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }
        private void sprSchITR2FAB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
            sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);
        }
        private void sprITR2SchFAB_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        private void sprITR2SchFAB_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        private void sprITR2SchFAB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAB;
        }
        private void sprSchITR2FAC_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
            sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
        }
        private void sprITR2SchFAC_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        private void sprITR2SchFAC_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        private void sprITR2SchFAC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAC;
        }

        private void sprSchITR2FAD_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
            sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
        }
        private void sprITR2SchFAD_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        private void sprITR2SchFAD_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
        private void sprSchITR2FAF_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
            sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);
        }
        private void sprITR2SchFAF_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string sAcRegClaimFor = "";
            if (Strings.InStr(sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text, "-") > 0)
            {
                sAcRegClaimFor = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sAcRegClaimFor, "-")[1]);
            }
        }
    }
}
