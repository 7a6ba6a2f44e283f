using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR1U_24 : System.Windows.Forms.Form
    {
        private void frmITR1U_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
            {
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F6)
            {
                PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F7)
            {
                picValidateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F9)
            {
            }
            else if (e.KeyCode == Keys.F10)
            {
                PicImportJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F12)
            {
                PicDSC_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
        }

        private void TextBox2_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(txtFirstName, "First Name");
        }

        private void TextBox3_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(txtMiddleName, "Middle Name");
        }

        private void TextBox4_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(txtLastName, "Last Name");
        }

        private void ToolTip1_Draw(object sender, DrawToolTipEventArgs e)
        {
            e.DrawBackground();
            e.DrawBorder();
            e.DrawText();
        }

        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtTotalDeduction.Text));
            if (Conversion.Val(txtTotalIncome.Text) <= 0d)
            {
                txtTotalIncome.Text = Conversions.ToString((double)0);
            }
            else
            {
                txtTotalIncome.Text = Conversions.ToString(Math.Round((double)TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
            }
        }

        private void txtTotalDeduction_TextChanged(object sender, EventArgs e)
        {
            txtTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtTotalDeduction.Text));
            txtTotalIncome.Text = Conversions.ToString(Math.Round((double)TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
            if (Conversion.Val(txtTotalIncome.Text) <= 0d)
            {
                txtTotalIncome.Text = Conversions.ToString((double)0);
            }
            else
            {
                txtTotalIncome.Text = Conversions.ToString(Math.Round((double)TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
            }
        }

        private void txtTaxPayableIncome_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text));
        }

        private void txtTaxPlusSCEduCess_TextChanged(object sender, EventArgs e)
        {
            txtBalanceTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTaxPlusSCEduCess.Text) - Conversion.Val(txtRelief89.Text));
        }

        private void txtRelief89_TextChanged(object sender, EventArgs e)
        {
            txtBalanceTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTaxPlusSCEduCess.Text) - Conversion.Val(txtRelief89.Text));
        }

        private void txtInterest234C_TextChanged(object sender, EventArgs e)
        {
            txtTotIntrstPayable.Text = Conversions.ToString(Conversion.Val(txtInterest234A.Text) + Conversion.Val(txtInterest234B.Text) + Conversion.Val(txtInterest234C.Text) + Conversion.Val(txtInterest234F.Text));
        }

        private void txtBalanceTaxPayable_TextChanged(object sender, EventArgs e)
        {
            txtTotTxplsIntrst.Text = Conversions.ToString(Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text));
        }

        private void txtTotIntrstPayable_TextChanged(object sender, EventArgs e)
        {
            txtTotTxplsIntrst.Text = Conversions.ToString(Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text));
        }

        private void txtTotTxplsIntrst_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtTotTxplsIntrst.Text) > Conversion.Val(txtTotalTaxPaid.Text))
            {
                txtTaxPayable.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text)));
                txtRefund.Text = Conversions.ToString((double)0);
            }
            else
            {
                txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text)));
                txtTaxPayable.Text = Conversions.ToString((double)0);
            }
        }

        private void txtCashDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
        }

        private void txtOthDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
        }

        private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalDonat80G.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
        }

        private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotEligibleDonat80G.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
        }

        private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                spr80GA_Sheet1.AddRows((int)(spr80GA_Sheet1.NonEmptyRowCount - 0L), 1);
            }
        }

        private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                spr80GB_Sheet1.AddRows((int)(spr80GB_Sheet1.NonEmptyRowCount - 0L), 1);
            }
        }

        private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                spr80GC_Sheet1.AddRows((int)(spr80GC_Sheet1.NonEmptyRowCount - 0L), 1);
            }
        }

        private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                spr80GD_Sheet1.AddRows((int)(spr80GD_Sheet1.NonEmptyRowCount - 0L), 1);
            }
        }

        private void spr80DD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                spr80DD_Sheet1.RowCount = checked((int)(long)unchecked(spr80DD_Sheet1.RowCount + 1L));
            }
        }

        private void spr80DD_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80DD);
        }

        private void spr80DD_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80DD);
        }

        private void spr80DD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DD;
        }

        private void spr80U_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                spr80U_Sheet1.RowCount = checked((int)(long)unchecked(spr80U_Sheet1.RowCount + 1L));
            }
        }

        private void spr80U_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80U);
        }

        private void spr80U_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80U);
        }

        private void spr80U_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80U;
        }

        private void spr80GGC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                spr80GGC_Sheet1.RowCount = checked((int)(long)unchecked(spr80GGC_Sheet1.RowCount + 1L));
            }
        }

        private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGC;
        }

        private void spr80GGC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80GGC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80GGC);
        }

        private void spr80GGC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80GGCCash.Text = Conversions.ToString((double)0);
            txt80GGCOther.Text = Conversions.ToString((double)0);
            txt80GGCTotal.Text = Conversions.ToString((double)0);
            txt80GGCeligibleamt.Text = Conversions.ToString((double)0);
            var loopTo = checked((short)(spr80GGC_Sheet1.NonEmptyRowCount - 1L));
            for (short i = 0; i <= loopTo; i = checked((short)unchecked((short)(i + 1))))
            {
                spr80GGC_Sheet1.Cells[(int)i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[(int)i, 1].Value, spr80GGC_Sheet1.Cells[(int)i, 2].Value);
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[(int)i, 1].Value)));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[(int)i, 2].Value)));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[(int)i, 3].Value)));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[(int)i, 4].Value)));
            }
        }

        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            Control crActiveControl = TPITRMod1.activeSpread;
            InsertRows(crActiveControl);
        }

        public object InsertRows(Control crActiveControl)
        {
            object functionReturnValue = null;
            TPITRMod1.sprSpreadSheet = ((FarPoint.Win.Spread.FpSpread)crActiveControl).ActiveSheet;
            var crCellRange = new FarPoint.Win.Spread.Model.CellRange((int)(TPITRMod1.sprSpreadSheet.ActiveRowIndex + 1L), TPITRMod1.sprSpreadSheet.ActiveColumnIndex, 1, 1);
            TPITRMod1.sprSpreadSheet.AddRows(crCellRange.Row, crCellRange.RowCount);
            return functionReturnValue;
        }

        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
            string tstr;
            tstr = TPITRMod1.activeSpread.Name;
            switch (tstr ?? "")
            {
                case "sprSal89A":
                    {
                        sprSal89A_Change(null, null);
                        break;
                    }

                case "sprSalAllowance":
                    {
                        sprSalAllowance_Change(null, null);
                        break;
                    }

                case "sprTDS16AB":
                    {
                        sprTDS16AB_Change(null, null);
                        break;
                    }

                case "sprExemptIncome":
                    {
                        sprExemptIncome_Change(null, null);
                        break;
                    }

                case "sprTxPayment":
                    {
                        sprTxPayment_Change(null, null);
                        break;
                    }

                case "sprTDS16A":
                    {
                        sprTDS16A_Change(null, null);
                        break;
                    }

                case "sprTCS":
                    {
                        sprTCS_Change(null, null);
                        break;
                    }

                case "spr80GGA":
                    {
                        spr80GGA_Change(null, null);
                        break;
                    }

                case "spr80GA":
                    {
                        {
                            spr80GA_Change(null, null);
                            spr80GB_Change(null, null);
                            spr80GC_Change(null, null);
                            spr80GD_Change(null, null);
                            break;
                        }
                    }
            }
        }

        private void ITRTab_DrawItem(object sender, DrawItemEventArgs e)
        {
            Graphics g;
            string tabName;
            int newLeft;
            int newTop;
            SizeF strSize;
            var tabControl = (TabControl)sender;
            g = e.Graphics;
            tabName = tabControl.TabPages[e.Index].Text;
            strSize = g.MeasureString(tabName, tabControl.Font);
            newLeft = checked(e.Bounds.Left + 6);
            newTop = checked((int)Math.Round(e.Bounds.Top + (e.Bounds.Height - strSize.Height) / 2f));
            if (tabControl.SelectedIndex == e.Index)
            {
                var _with1 = new StringFormat();
                _with1.Alignment = StringAlignment.Near;
                _with1.LineAlignment = StringAlignment.Center;
                var f = new Font(ITRTab.Font, FontStyle.Bold);
                e.Graphics.DrawString(ITRTab.TabPages[e.Index].Text, f, Brushes.Navy, e.Bounds, new StringFormat(_with1));
            }
            else
            {
                g.DrawString(tabName, this.Font, Brushes.Black, newLeft, newTop);
            }
        }

        private void sprTDS16AB_Advance1(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprTDS16AB_Sheet1.AddRows((int)(sprTDS16AB_Sheet1.NonEmptyRowCount - 0L), 1);
            }
        }

        private void sprTDS16A_Advance1(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprTDS16A_Sheet1.AddRows((int)(sprTDS16A_Sheet1.NonEmptyRowCount - 0L), 1);
            }
        }

        private void sprTxPayment_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprTxPayment_Sheet1.AddRows((int)(sprTxPayment_Sheet1.NonEmptyRowCount - 0L), 1);
            }
        }

        private void sprTDS16AB_Sheet1_CellChanged1(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
        {
            txtTotTaxDeductedFrmSal.Text = Conversions.ToString((double)0);
            var loopTo = sprTDS16AB_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i = checked(i + 1))
                txtTotTaxDeductedFrmSal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxDeductedFrmSal.Text), sprTDS16AB_Sheet1.Cells[i, 3].Value));
        }
    }
}
