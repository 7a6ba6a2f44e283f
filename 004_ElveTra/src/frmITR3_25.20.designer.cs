using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        private void sprSchIFPartenerDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAmtOfShare.Text = "";
            txtCapitalBalance.Text = "";
            for (int i = 0, loopTo = sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(txtTotalAmtOfShare.Text) + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Value));
                txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(txtCapitalBalance.Text) + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Value));
            }
        }

        private void txtTotalSch10A_TextChanged(object sender, EventArgs e)
        {
            txtDeduction10A.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text));
        }

        private void sprHPInterest_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txttotHPInt.Text = "";
            for (short i = 0, loopTo = checked((short)(sprHPInterest_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
                txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(sprHPInterest_Sheet1.Cells[(int)i, 7].Value));
        }

        private void sprHRACalculation_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double rntallow = 0d;
            sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(Conversion.Val(sprHRACalculation_Sheet1.Cells[4, 1].Text) + Conversion.Val(sprHRACalculation_Sheet1.Cells[5, 1].Text));
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) > 0d)
            {
                rntallow = Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.1d);
            }
            sprHRACalculation_Sheet1.Cells[6, 1].Value = Conversion.Val(sprHRACalculation_Sheet1.Cells[2, 1].Value) - rntallow;
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text) < 0d)
            {
                sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(0);
            }
            if (Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "Metro", false) == 0)
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.5d));
            }
            else
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.4d));
            }
            sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(TPITRMod1.GetMinimum(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Text)));
            txtTotalHRA.Text = Conversions.ToString(Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Text));
        }

        private void sprInt80EEB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80EEB_Sheet1.RowCount += 1;
            }
        }

        private void sprInt80EEA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80EEA_Sheet1.RowCount += 1;
            }
        }

        private void sprInt80EE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80EE_Sheet1.RowCount += 1;
            }
        }

        private void sprInt80E_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80E_Sheet1.RowCount += 1;
            }
        }

        private void sprInt80E_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80E;
        }

        private void sprInt80EE_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EE;
        }

        private void sprInt80EEA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEA;
        }

        private void sprInt80EEB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEB;
        }

        private void sprInt80E_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80E.Text = "";
            for (short i = 0, loopTo = checked((short)(sprInt80E_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
                txtTot80E.Text = Conversions.ToString(Conversion.Val(txtTot80E.Text) + Conversion.Val(sprInt80E_Sheet1.Cells[(int)i, 6].Value));
        }

        private void sprInt80EE_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EE.Text = "";
            for (short i = 0, loopTo = checked((short)(sprInt80EE_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
                txtTot80EE.Text = Conversions.ToString(Conversion.Val(txtTot80EE.Text) + Conversion.Val(sprInt80EE_Sheet1.Cells[(int)i, 6].Value));
        }

        private void sprInt80EEA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EEA.Text = "";
            for (short i = 0, loopTo = checked((short)(sprInt80EEA_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
                txtTot80EEA.Text = Conversions.ToString(Conversion.Val(txtTot80EEA.Text) + Conversion.Val(sprInt80EEA_Sheet1.Cells[(int)i, 6].Value));
        }

        private void sprInt80EEB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EEB.Text = "";
            for (short i = 0, loopTo = checked((short)(sprInt80EEB_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
                txtTot80EEB.Text = Conversions.ToString(Conversion.Val(txtTot80EEB.Text) + Conversion.Val(sprInt80EEB_Sheet1.Cells[(int)i, 6].Value));
        }

        private void spr80DHealthIns1a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns1a_Sheet1.RowCount += 1;
            }
        }

        private void spr80DHealthIns1b_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns1b_Sheet1.RowCount += 1;
            }
        }

        private void spr80DHealthIns2a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns2a_Sheet1.RowCount += 1;
            }
        }

        private void spr80DHealthIns2b_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns2b_Sheet1.RowCount += 1;
            }
        }

        private void spr80DHealthIns1a_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1a;
        }

        private void spr80DHealthIns2a_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2a;
        }

        private void spr80DHealthIns1b_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1b;
        }

        private void spr80DHealthIns2b_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2b;
        }

        private void spr80DHealthIns1a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHealthInsPremSlfFam.Text = "";
            for (short i = 0, loopTo = checked((short)(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
                txtHealthInsPremSlfFam.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[(int)i, 2].Value));
        }

        private void spr80DHealthIns2a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHlthInsPremParents.Text = "";
            for (short i = 0, loopTo = checked((short)(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
                txtHlthInsPremParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[(int)i, 2].Value));
        }

        private void spr80DHealthIns1b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHlthInsPremSlfFamSrCtzn.Text = "";
            for (short i = 0, loopTo = checked((short)(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[(int)i, 2].Value));
        }

        private void spr80DHealthIns2b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHlthInsPremParentsSrCtzn.Text = "";
            for (short i = 0, loopTo = checked((short)(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[(int)i, 2].Value));
        }

        private void spr80CDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80CDetails_Sheet1.RowCount += 1;
            }
        }

        private void spr80CDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80C.Text = "";
            for (short i = 0, loopTo = checked((short)(spr80CDetails_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
                txtTot80C.Text = Conversions.ToString(Conversion.Val(txtTot80C.Text) + Conversion.Val(spr80CDetails_Sheet1.Cells[(int)i, 0].Value));
        }

        private void spr80CDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80CDetails;
        }

        private void sprHPInterest_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprHPInterest_Sheet1.RowCount += 1;
            }
        }

        private void sprHPInterest_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHPInterest;
        }

        private void sprIncChargebleIT3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var mySection = 0;
            if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) != 0)
            {
                if (e.Column == 0)
                {
                    switch (sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text ?? "")
                    {
                        case "111A (STCG on shares where STT paid)":
                            {
                                mySection = 15;
                                break;
                            }

                        case "115AD (STCG for FIIs on securities where STT not paid)":
                            {
                                mySection = 30;
                                break;
                            }

                        case "112 proviso (LTCG on listed securities/ units without indexation)":
                            {
                                mySection = 10;
                                break;
                            }

                        case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                            {
                                mySection = 10;
                                break;
                            }

                        case "115AC (LTCG for non-resident on bonds/GDR)":
                            {
                                mySection = 10;
                                break;
                            }

                        case "115ACA (LTCG for an employee of specified company on GDR)":
                            {
                                mySection = 10;
                                break;
                            }

                        case "115AD (LTCG for FIIs on securities)":
                            {
                                mySection = 10;
                                break;
                            }

                        case "115E(b) - Income by way of long term capital gains":
                            {
                                mySection = 10;
                                break;
                            }

                        case "112 (LTCG on others)":
                            {
                                mySection = 20;
                                break;
                            }

                        case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                            {
                                mySection = 30;
                                break;
                            }

                        case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                            {
                                mySection = 10;
                                break;
                            }

                        case "115BBH - Tax on Income from Virtual Digital asset (Income under the head Capital Gains)":
                            {
                                mySection = 30;
                                break;
                            }

                        case "115BBH_BP - Tax on Income from Virtual Digital asset (Income under the head Business or profession)":
                            {
                                mySection = 30;
                                break;
                            }
                    }

                    sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString(mySection / 100d);
                }
            }
        }

        private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
        {
            if (grpITR2CoOwnProperty.Visible == false)
            {
                grpITR2CoOwnProperty.Visible = true;
                grpITR2CoOwnProperty.Location = new System.Drawing.Point(85, 168);
                grpITR2CoOwnProperty.Size = new System.Drawing.Size(731, 229);
                grpITR2CoOwnProperty.BringToFront();
            }
            else
            {
                grpITR2CoOwnProperty.Visible = false;
            }
        }

        private void sprDOA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double intindx;
            short i = 2;
            do
            {
                sprDOA_Sheet1.Cells[3, i].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[1, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[2, i].Value);
                if (Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) < 0d)
                {
                    sprDOA_Sheet1.Cells[3, i].Value = 0;
                }
                intindx = Conversion.Val(sprDOA_Sheet1.Cells[2, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[1, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[0, i].Value);
                sprDOA_Sheet1.Cells[6, i].Value = (Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) < 0d) ? 0 : (intindx > 0d ? Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) - intindx : Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value));
                if (Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) < 0d)
                {
                    sprDOA_Sheet1.Cells[6, i].Value = 0;
                }
                if (chkAutoCalculatrDEM.Checked & sprDOA_Sheet1.ActiveColumnIndex > 0)
                {
                    DOACalculation(e.Column);
                }
                sprDOA_Sheet1.Cells[9, i].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[8, i].Value);
                sprDOA_Sheet1.Cells[11, i].Value = Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[10, i].Value);
                if (Conversion.Val(sprDOA_Sheet1.Cells[14, i].Value) == 0d)
                {
                    sprDOA_Sheet1.Cells[15, i].Value = Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) == 0d ? Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value) < 0d ? 0 : Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value) : Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value) < 0d ? 0 : Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value);
                }
                else
                {
                    sprDOA_Sheet1.Cells[15, i].Value = 0;
                }
                i = unchecked((short)(i + 1));
            }
            while (i <= 7);
            sprDOA_Sheet1.Cells[15, 1].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, 1].Value);
            Cal_DEP_DCG();
        }
    }
}
