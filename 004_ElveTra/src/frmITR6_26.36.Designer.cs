using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        private void Cal_Capital115AD(short intRow)
        {
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 0].Value, "BE", false)))
            {
                decimal @decimal = Convert.ToDecimal(sprCG115AD_Sheet1.Cells[intRow, 4].Value);
                decimal decimal2 = Convert.ToDecimal(sprCG115AD_Sheet1.Cells[intRow, 5].Value);
                sprCG115AD_Sheet1.Cells[intRow, 6].Value = Math.Round(decimal.Multiply(@decimal, decimal2), 0, MidpointRounding.AwayFromZero);
            }
            else
            {
                sprCG115AD_Sheet1.Cells[intRow, 6].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    sprCG115AD_Sheet1.Cells[intRow, 6].Value,
                    0,
                    MidpointRounding.AwayFromZero
                }, null, null, null));
            }
            sprCG115AD_Sheet1.Cells[intRow, 11].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value));
            sprCG115AD_Sheet1.Cells[intRow, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value) > Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value)));
            sprCG115AD_Sheet1.Cells[intRow, 7].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
            {
                RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value) < Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value)))
            }, null, null, null));
            sprCG115AD_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value));
            sprCG115AD_Sheet1.Cells[intRow, 14].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 13].Value));
        }

        private void Cal_Capital112A(short intRow)
        {
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[intRow, 0].Value, "BE", false)))
            {
                decimal @decimal = Convert.ToDecimal(sprCG112A_Sheet1.Cells[intRow, 4].Value);
                decimal decimal2 = Convert.ToDecimal(sprCG112A_Sheet1.Cells[intRow, 5].Value);
                sprCG112A_Sheet1.Cells[intRow, 6].Value = Math.Round(decimal.Multiply(@decimal, decimal2), 0, MidpointRounding.AwayFromZero);
            }
            else
            {
                sprCG112A_Sheet1.Cells[intRow, 6].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    sprCG112A_Sheet1.Cells[intRow, 6].Value,
                    0,
                    MidpointRounding.AwayFromZero
                }, null, null, null));
            }
            sprCG112A_Sheet1.Cells[intRow, 11].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value));
            sprCG112A_Sheet1.Cells[intRow, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value) > Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value)));
            sprCG112A_Sheet1.Cells[intRow, 7].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value) < Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value)));
            sprCG112A_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 12].Value));
            sprCG112A_Sheet1.Cells[intRow, 14].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 13].Value));
        }

        private void sprCG115AD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            Cal_Capital115AD(checked((short)e.Row));
        }

        private void sprVDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprVDA_Sheet1.RowCount = checked(sprVDA_Sheet1.RowCount + 1);
            }
        }

        private void sprVDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalVDABP.Text = "";
            txtTotalVDACG.Text = "";
            int num = checked(sprVDA_Sheet1.NonEmptyRowCount - 1);
            int i = 0;
            while (i <= num)
            {
                sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value);
                if (Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value) < 0.0)
                {
                    sprVDA_Sheet1.Cells[i, 5].Value = 0;
                }
                if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "BI : Business Income", false) == 0)
                {
                    txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
                }
                else if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "CG : Capital Gain", false) == 0)
                {
                    txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
                }
                i = checked(i + 1);
            }
            txtVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
            txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
        }
        private void sprTCS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "O - Other Person", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                return;
            }
            if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                return;
            }
            sprTCS_Sheet1.Cells[e.Row, 1].BackColor = System.Drawing.Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 3].BackColor = System.Drawing.Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 4].BackColor = System.Drawing.Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.Transparent;
        }

        private void txtVDACG_TextChanged(object sender, EventArgs e)
        {
            txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(txtCGIncome.Text) + Conversion.Val(txtVDACG.Text));
        }

        private void txtTotalCG_TextChanged(object sender, EventArgs e)
        {
            txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text));
        }

        private void sprVDA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprVDA;
        }

        private void sprVDA_MouseEnter(object sender, EventArgs e)
        {
            TPITRMod1.activeSpread = sprVDA;
        }

        private void sprSchIFPartenerDetail_MouseEnter(object sender, EventArgs e)
        {
            TPITRMod1.activeSpread = sprSchIFPartenerDetail;
        }

        private void sprTPSAPaymentDetails_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            txtTaxesPaid.Text = "";
            txtTotalAmountDeposited.Text = "";
            short num = checked((short)(sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1));
            short num2 = 0;
            while (num2 <= num)
            {
                txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtTaxesPaid.Text) + Conversion.Val(sprTPSAPaymentDetails_Sheet1.Cells[(int)num2, 4].Value));
                txtTotalAmountDeposited.Text = Conversions.ToString(Conversion.Val(txtTotalAmountDeposited.Text) + Conversion.Val(sprTPSAPaymentDetails_Sheet1.Cells[(int)num2, 4].Value));
                num2 = checked((short)unchecked((int)num2 + 1));
            }
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, EventArgs e)
        {
            txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18));
            txtSurcharge12Perc.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) * 0.12));
            txtHealthEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val((Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtAdditionalIncTax18PercAbove.Text)) * 0.04)));
            txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtHealthEducationCess.Text));
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        private void sprTPSAPaymentDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (Conversions.ToBoolean(e.AdvanceNext))
            {
                FarPoint.Win.Spread.SheetView sheetView = this.sprTPSAPaymentDetails_Sheet1;
                FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprSchIFPartenerDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAmtOfShare.Text = "";
            txtCapitalBalance.Text = "";
            short num = checked((short)(sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1));
            short num2 = 0;
            while (num2 <= num)
            {
                txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(txtTotalAmtOfShare.Text) + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[(int)num2, 5].Value));
                txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(txtCapitalBalance.Text) + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[(int)num2, 6].Value));
                num2 = checked((short)unchecked((int)num2 + 1));
            }
        }

        private void sprSchIFPartenerDetail_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (Conversions.ToBoolean(e.AdvanceNext))
            {
                FarPoint.Win.Spread.SheetView sheetView = this.sprSchIFPartenerDetail_Sheet1;
                FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprSchIFPartenerDetail_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchIFPartenerDetail;
        }

        private void sprTPSAPaymentDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTPSAPaymentDetails;
        }

        private void sprDeduct9_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAmtNotTaxUsDTAALtcg.Text = "";
            txtTotalAmtTaxUsDTAALtcg.Text = "";
            TextBox54.Text = "";
            short num = checked((short)(sprDeduct9_Sheet1.NonEmptyRowCount - 1));
            short num2 = 0;
            while (num2 <= num)
            {
                TextBox54.Text = Conversions.ToString(Conversion.Val(TextBox54.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[(int)num2, 0].Value));
                if (Operators.CompareString(sprDeduct9_Sheet1.Cells[(int)num2, 6].Text, "No", false) == 0)
                {
                    txtTotalAmtTaxUsDTAALtcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtTaxUsDTAALtcg.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[(int)num2, 0].Value));
                }
                else
                {
                    txtTotalAmtNotTaxUsDTAALtcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[(int)num2, 0].Value));
                }
                num2 = checked((short)unchecked((int)num2 + 1));
            }
            sprLTCG_Sheet1.Cells[121, 4].Value = Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text);
        }

        private void sprDeduct9_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduct9;
        }

        private void sprSTCG4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string text = "";
            if (this.sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                text = this.sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                this.sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                this.sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprSTCG4_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSTCG4;
        }

        private void sprDeduct9_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string text = "";
            if (this.sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                text = this.sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
                this.sprDeduct9_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                this.sprDeduct9_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void cbo115BA_TextChanged(object sender, EventArgs e)
        {

        }

        private void txtOS562xii_TextChanged(object sender, EventArgs e)
        {
            sprOS2_Change(null, null);
        }

        private void sprSch80IAC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSch80IAC;
        }

        private void sprSch80IAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (Conversions.ToBoolean(e.AdvanceNext))
            {
                FarPoint.Win.Spread.SheetView sheetView = this.sprSch80IAC_Sheet1;
                FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void sprSch80LA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprsch80LA;
        }

        private void sprsch80LA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (Conversions.ToBoolean(e.AdvanceNext))
            {
                FarPoint.Win.Spread.SheetView sheetView = this.sprsch80LA_Sheet1;
                FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void spr80GGC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGC;
        }

        private void spr80GGB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGB;
        }

        private void spr80GGC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (Conversions.ToBoolean(e.AdvanceNext))
            {
                FarPoint.Win.Spread.SheetView sheetView = this.spr80GGC_Sheet1;
                FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void spr80GGB_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GGB);
        }

        private void spr80GGB_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GGB);
        }

        private void sprsch80LA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprsch80LA);
        }

        private void sprsch80LA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprsch80LA);
        }

        private void sprSch80IAC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSch80IAC);
        }

        private void sprSch80IAC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSch80IAC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GGC);
        }

        private void Panel1_Paint(object sender, System.Windows.Forms.PaintEventArgs e)
        {

        }

        private void TabPage7_Click(object sender, EventArgs e)
        {

        }

        private void sprHPInterest_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txttotHPInt.Text = "";
            short num = checked((short)(sprHPInterest_Sheet1.NonEmptyRowCount - 1));
            short num2 = 0;
            while (num2 <= num)
            {
                txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(sprHPInterest_Sheet1.Cells[(int)num2, 7].Value));
                num2 = checked((short)unchecked((int)num2 + 1));
            }
        }

        private void sprHPInterest_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (Conversions.ToBoolean(e.AdvanceNext))
            {
                FarPoint.Win.Spread.SheetView sheetView = this.sprHPInterest_Sheet1;
                FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }
    }
}
