using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System;
using System.Drawing;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR1_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TabControl ITRTab { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtInterest234C { get; set; }

        private void txtGrossTotalIncomeinLTCG112a_TextChanged(object sender, EventArgs e)
        {
            txtTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text) - Conversion.Val(txtTotalDeduction.Text));
            if (Conversion.Val(txtTotalIncome.Text) <= 0d)
            {
                txtTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
            }
        }

        private void txtTotalDeduction_TextChanged(object sender, EventArgs e)
        {
            txtTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text) + (0d - Conversion.Val(txtTotalDeduction.Text)));
            txtTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
            if (Conversion.Val(txtTotalIncome.Text) <= 0d)
            {
                txtTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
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
                txtRefund.Text = Conversions.ToString(0);
            }
            else
            {
                txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text)));
                txtTaxPayable.Text = Conversions.ToString(0);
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
            if (e.AdvanceNext)
            {
                spr80GA_Sheet1.AddRows(spr80GA_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GB_Sheet1.AddRows(spr80GB_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GC_Sheet1.AddRows(spr80GC_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GD_Sheet1.AddRows(spr80GD_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void spr80DD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView tempRefspr80DD_Sheet1 = spr80DD_Sheet1;
                tempRefspr80DD_Sheet1.RowCount = checked(tempRefspr80DD_Sheet1.RowCount + 1);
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
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView tempRefspr80U_Sheet1 = spr80U_Sheet1;
                tempRefspr80U_Sheet1.RowCount = checked(tempRefspr80U_Sheet1.RowCount + 1);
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
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView tempRefspr80GGC_Sheet1 = spr80GGC_Sheet1;
                tempRefspr80GGC_Sheet1.RowCount = checked(tempRefspr80GGC_Sheet1.RowCount + 1);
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
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);
            int loopTo = checked((int)(spr80GGC_Sheet1.NonEmptyRowCount - 1));
            for (var i = 0; i <= loopTo; i = checked((int)unchecked(i + 1)))
            {
                // Total Donation amount
                spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value);
                // cash donation
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Value));
                // Other donation
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Value));
                // total donation
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Value));
                // Eligible donation
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Value));
            }
        }

        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            InsertRows(TPITRMod1.activeSpread);
        }

        public object InsertRows(Control crActiveControl)
        {
            TPITRMod1.sprSpreadSheet = ((FarPoint.Win.Spread.FpSpread)crActiveControl).ActiveSheet;
            object functionReturnValue = default;
            var cr = new FarPoint.Win.Spread.Model.CellRange(checked(TPITRMod1.sprSpreadSheet.ActiveRowIndex + 1), TPITRMod1.sprSpreadSheet.ActiveColumnIndex, 1, 1);
            TPITRMod1.sprSpreadSheet.AddRows(cr.Row, cr.RowCount);
            return functionReturnValue;
        }

        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                case "sprSalAllowance":
                    {
                        sprSalAllowance_Change(null, null);
                        break;
                    }

                case "sprSal89A":
                    {
                        sprSal89A_Change(null, null);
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
                        spr80GA_Change(null, null);
                        spr80GB_Change(null, null);
                        spr80GC_Change(null, null);
                        spr80GD_Change(null, null);
                        break;
                    }

                case "sprHPInterest":
                    {
                        sprHPInterest_Change(null, null);
                        break;
                    }

                case "sprInt80E":
                    {
                        sprInt80E_Change(null, null);
                        break;
                    }

                case "sprInt80EE":
                    {
                        sprInt80EE_Change(null, null);
                        break;
                    }

                case "sprInt80EEA":
                    {
                        sprInt80EEA_Change(null, null);
                        break;
                    }

                case "sprInt80EEB":
                    {
                        sprInt80EEB_Change(null, null);
                        break;
                    }

                case "spr80CDetails":
                    {
                        spr80CDetails_Change(null, null);
                        break;
                    }
            }
        }

        private void ITRTab_DrawItem(object sender, DrawItemEventArgs e)
        {
            var tabControl1 = (TabControl)sender;
            Graphics g = e.Graphics;
            string t = tabControl1.TabPages[e.Index].Text;
            var _with1 = g;
            SizeF stringSize = _with1.MeasureString(t, tabControl1.Font);
            int x = checked(e.Bounds.Left + 6);
            int y = checked((int)Math.Round(e.Bounds.Top + (e.Bounds.Height - stringSize.Height) / 2f));
            var _with2 = g;
            if (tabControl1.SelectedIndex == e.Index)
            {
                {
                    var withBlock = new StringFormat();
                    withBlock.Alignment = StringAlignment.Near;
                    withBlock.LineAlignment = StringAlignment.Center;
                    var fntBoldFont = new Font(ITRTab.Font, FontStyle.Bold);
                    e.Graphics.DrawString(ITRTab.TabPages[e.Index].Text, fntBoldFont, Brushes.Navy, e.Bounds, withBlock);
                }
            }
            else
            {
                _with2.DrawString(t, Font, Brushes.Black, x, y);
            }
        }

        private void sprTDS16AB_Advance1(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS16AB_Sheet1.AddRows(sprTDS16AB_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprTDS16A_Advance1(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS16A_Sheet1.AddRows(sprTDS16A_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprTxPayment_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTxPayment_Sheet1.AddRows(sprTxPayment_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprTDS16AB_Sheet1_CellChanged1(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
        {
            txtTotTaxDeductedFrmSal.Text = Conversions.ToString(0);
            int loopTo = checked(sprTDS16AB_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i = checked(i + 1))
                txtTotTaxDeductedFrmSal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxDeductedFrmSal.Text), sprTDS16AB_Sheet1.Cells[i, 3].Value));
        }
    }
}
