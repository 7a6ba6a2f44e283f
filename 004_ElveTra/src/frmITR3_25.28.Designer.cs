using System;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
#pragma warning disable CS0108, CS0114

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        private void sprEmtDTAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                string tmp = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(tmp, "-")[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(tmp, "-")[1]);
            }
        }

        private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtHPPassInc.Text));
        }

        private void lblChrome_Click(object sender, EventArgs e)
        {
            var bw = new System.ComponentModel.BackgroundWorker();
            bw.DoWork += bwDitLogin_DoWork;
            bw.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            bw.RunWorkerAsync();
        }

        private void bwDitLogin_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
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
            txtTotalDonations.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
        }

        private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
        }

        private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            var loopTo = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo; i++)
            {
                sprSTCGLand_Sheet1.Cells[9, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value);
                sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value);
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > 0.0 & Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value))
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value);
                }
            }

            CalculateTotalCG();
        }

        private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalBefore23July.Text = "";
            txtTotalAfter23July.Text = "";
            txtTotalExcessTax.Text = "";
            var loopTo = sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo; i++)
            {
                if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, i].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[23, i].Text))
                {
                    if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, i].Text), Conversions.ToDate("23/07/2024")) < 0 & DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, i].Text), Conversions.ToDate("23/07/2024")) >= 0)
                    {
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value);
                        if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
                        {
                            sprLTCGLand_Sheet1.Cells[7, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value);
                            sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[24, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value);
                        }
                        else
                        {
                            sprLTCGLand_Sheet1.Cells[7, i].Value = 0;
                            sprLTCGLand_Sheet1.Cells[11, i].Value = 0;
                        }

                        sprLTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);
                        if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
                        {
                            sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value);
                            if (Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) < 0.0)
                            {
                                sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                            }

                            sprLTCGLand_Sheet1.Cells[16, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value);
                        }

                        if (Conversion.Val(sprLTCGLand_Sheet1.Cells[16, i].Value) < 0.0)
                        {
                            sprLTCGLand_Sheet1.Cells[16, i].Value = 0;
                        }

                        if (Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value) > 0.0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value))
                        {
                            sprLTCGLand_Sheet1.Cells[15, i].Value = 0;
                        }
                        else
                        {
                            sprLTCGLand_Sheet1.Cells[15, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value);
                        }

                        if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
                        {
                            sprLTCGLand_Sheet1.Cells[18, i].Value = Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[15, i].Value) * 0.125);
                            if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[18, i].Value, 0, false))
                            {
                                sprLTCGLand_Sheet1.Cells[18, i].Value = 0;
                            }

                            sprLTCGLand_Sheet1.Cells[19, i].Value = Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[16, i].Value) * 0.2);
                            if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[19, i].Value, 0, false))
                            {
                                sprLTCGLand_Sheet1.Cells[19, i].Value = 0;
                            }

                            sprLTCGLand_Sheet1.Cells[20, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[18, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[19, i].Value);
                            if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[20, i].Value, 0, false))
                            {
                                sprLTCGLand_Sheet1.Cells[20, i].Value = 0;
                            }
                        }

                        txtTotalAfter23July.Text = Conversions.ToString(Conversion.Val(txtTotalAfter23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[15, i].Value));
                    }
                    else
                    {
                        sprLTCGLand_Sheet1.Cells[11, i].Value = 0;
                        sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value);
                        sprLTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);
                        if (Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value) > 0.0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value))
                        {
                            sprLTCGLand_Sheet1.Cells[15, i].Value = 0;
                        }
                        else
                        {
                            sprLTCGLand_Sheet1.Cells[15, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value);
                        }

                        txtTotalBefore23July.Text = Conversions.ToString(Conversion.Val(txtTotalBefore23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[15, i].Value));
                    }
                }

                txtTotalExcessTax.Text = Conversions.ToString(Conversion.Val(txtTotalExcessTax.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[20, i].Value));
                if (Conversion.Val(txtTotalExcessTax.Text) < 0.0)
                {
                    txtTotalExcessTax.Text = Conversions.ToString(0);
                }
            }

            if (!blnLoadFormITR)
            {
                CalculateTotalCG();
            }
        }

        private void sprGST_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var argnObj = sprGST_Sheet1;
                argnObj.RowCount += 1;
            }
        }

        private void sprEmtDTAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var argnObj = sprEmtDTAA_Sheet1;
                argnObj.RowCount += 1;
            }
        }

        private void sprTDS16A_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS16A_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = Color.White;
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 5].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 9].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
            }
        }

        private void sprTDS26QB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSellerTDS.Text = Conversions.ToString(0);
            var loopTo = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
                txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[i, 9].Value));
        }

        private void sprTDS16_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtIncChargableSal.Text = "";
            txtTotalTDS16.Text = "";
            var loopTo = sprTDS16_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                txtIncChargableSal.Text = Conversions.ToString(Conversion.Val(txtIncChargableSal.Text) + Conversion.Val(sprTDS16_Sheet1.Cells[i, 2].Value));
                txtTotalTDS16.Text = Conversions.ToString(Conversion.Val(txtTotalTDS16.Text) + Conversion.Val(sprTDS16_Sheet1.Cells[i, 3].Value));
            }
        }

        private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTDS16A.Text = "";
            var loopTo = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
                txtTDS16A.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[i, 9].Value));
        }

        private void sprTDS26QB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = Color.White;
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 5].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 9].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
            }
        }

        private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var argnObj = sprCG112A_Sheet1;
                argnObj.RowCount += 1;
            }
        }
    }
}
