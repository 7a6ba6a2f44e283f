using System;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {

        private void CGIntraSetoff()
        {
            TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            var dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            string vartypeofCapital;
            short i = 0;
            for (int j = 1, loopTo = 6; j <= loopTo; j++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[j, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[j, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[j, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[j, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[j, 8].Text = "";
            }

            if (dt.Rows.Count > 0)
            {
                var loopTo1 = checked((short)(dt.Rows.Count - 1));
                for (short Counter = 0, loopTo2 = loopTo1; Counter <= loopTo2; Counter = checked((short)unchecked(Counter + 1)))
                {
                    vartypeofCapital = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[Counter]["TypeOfCapital"].ToString()), "", dt.Rows[Counter]["TypeOfCapital"].ToString()));
                    if (!(vartypeofCapital.Contains(("Short Term Capital Gain @ 15 %")) | vartypeofCapital.Contains(("Long Term Capital Gain @ 10%")) | vartypeofCapital.Contains(("Long Term Capital Gain @20%"))))
                    {
                        switch (vartypeofCapital ?? "")
                        {
                            case "Loss to be set off":
                                {
                                    i = 0;
                                    break;
                                }

                            case "Short Term Capital Gain @ 20 %":
                                {
                                    i = 1;
                                    break;
                                }

                            case "Short Term Capital Gain @ 30 %":
                                {
                                    i = 2;
                                    break;
                                }

                            case "Short Term Capital Gain @ App.":
                                {
                                    i = 3;
                                    break;
                                }

                            case "Long Term Capital Gain @ 12.5 %":
                                {
                                    i = 5;
                                    break;
                                }

                            case "Total Loss set off ":
                                {
                                    i = 7;
                                    break;
                                }

                            case "Loss remaining after set off ":
                                {
                                    i = 8;
                                    break;
                                }
                        }

                        sprCGSetOffLOsses_Sheet1.Cells[i, 2].Value = Conversion.Val(dt.Rows[Counter]["Income"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[i, 3].Value = Conversion.Val(dt.Rows[Counter]["STCG20"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[i, 4].Value = Conversion.Val(dt.Rows[Counter]["STCG30"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[i, 5].Value = Conversion.Val(dt.Rows[Counter]["STCGApp"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[i, 7].Value = Conversion.Val(dt.Rows[Counter]["LTCG125"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[i, 9].Value = Conversion.Val(dt.Rows[Counter]["CGafterSetOff"].ToString());
                    }
                }
            }
        }

        private void sprLTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage21.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            if (e.Row == 12)
            {
                ITRDetailsTag = "LTCG_LandDed";
            }
            else if (e.Row == 8)
            {
                ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
                ITRDetailsSheet();
            }
            else
            {
                ITRDetailsTag = "LTCG_Land";
            }

            ITRDetailsSheet();
        }

        private void sprLTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            if (ObjectType.ObjTst(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", false) == 0)
            {
                pnlLTCG9.Visible = true;
                pnlLTCG9.Size = new Size(908, 213);
                pnlLTCG9.Location = new Point(6, 426);
            }
            else
            {
                TabPage21.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;

                ITRDetailsTag = Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        private void sprCGDeduction54D_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54D_Sheet1.RowCount += 1;
            }
        }

        private void sprCGDeduction54EC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54EC_Sheet1.RowCount += 1;
            }
        }

        private void sprCGDeduction54G_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54G_Sheet1.RowCount += 1;
            }
        }

        private void sprCGDeduction54GA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54GA_Sheet1.RowCount += 1;
            }
        }

        private void sprBalanceSheet_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage16.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprBalanceSheet_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }

        private void sprSchBP_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage20.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }

        private void txtTotClosingBlc_TextChanged(object sender, EventArgs e)
        {
            sprBalanceSheet_Sheet1.Cells[2, 6].Value = Conversion.Val(txtTotClosingBlc.Text);
        }

        private void sprSchjA2_Change(object sender, ChangeEventArgs e)
        {
            txtA2TotOpeningBlc.Text = Conversions.ToString(0);
            txtA2TotLoanBorrow.Text = Conversions.ToString(0);
            txtA2TotAppliedPY.Text = Conversions.ToString(0);
            txtA2TotRepayment.Text = Conversions.ToString(0);
            txtA2TotClosingBlc.Text = Conversions.ToString(0);
            txtA2TotInvestment_11_5.Text = Conversions.ToString(0);
            var loopTo = checked((short)(sprSchjA2_Sheet1.NonEmptyRowCount - 1));
            for (short Counter = 0, loopTo1 = loopTo; Counter <= loopTo1; Counter = checked((short)unchecked(Counter + 1)))
            {
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[Counter, 0].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[Counter, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[Counter, 5].Value)) < 0d)
                {
                    sprSchjA2_Sheet1.Cells[Counter, 6].Value = 0;
                }
                else
                {
                    sprSchjA2_Sheet1.Cells[Counter, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[Counter, 0].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[Counter, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[Counter, 5].Value));
                }

                txtA2TotOpeningBlc.Text = Conversions.ToString(Conversion.Val(txtA2TotOpeningBlc.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[Counter, 0].Value)));
                txtA2TotLoanBorrow.Text = Conversions.ToString(Conversion.Val(txtA2TotLoanBorrow.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[Counter, 1].Value)));
                txtA2TotAppliedPY.Text = Conversions.ToString(Conversion.Val(txtA2TotAppliedPY.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[Counter, 2].Value)));
                txtA2TotRepayment.Text = Conversions.ToString(Conversion.Val(txtA2TotRepayment.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[Counter, 3].Value)));
                txtA2TotClosingBlc.Text = Conversions.ToString(Conversion.Val(txtA2TotClosingBlc.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[Counter, 5].Value)));
                txtA2TotInvestment_11_5.Text = Conversions.ToString(Conversion.Val(txtA2TotInvestment_11_5.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[Counter, 6].Value)));
            }

            txtRepaymentOfLoan.Text = Conversions.ToString(Conversion.Val(txtA2TotRepayment.Text));
        }

        private void txtCorpusDonationUS80G_TextChanged(object sender, EventArgs e)
        {
            txtVoluntryCorpus.Text = Conversions.ToString(Conversion.Val(txtCorpusDonationUS80G.Text) + Conversion.Val(txtCorpusOtherThan80G.Text));
        }

        private void txtT2STCG30Per_TextChanged(object sender, EventArgs e)
        {
            txtT2STCG.Text = Conversions.ToString(Conversion.Val(txtT2STCG30Per.Text) + Conversion.Val(txtT2STCGDTAA.Text) + Conversion.Val(txtT2STCGApp.Text) + Conversion.Val(txtT2STCG20Per.Text));
            if (Conversion.Val(txtT2STCG.Text) < 0d)
            {
                txtT2STCG.Text = Conversions.ToString(0);
            }
        }

        private void txtTISTCG30Per_TextChanged(object sender, EventArgs e)
        {
            txtShortTerm.Text = Conversions.ToString(Conversion.Val(txtTISTCG30Per.Text) + Conversion.Val(txtTISTCGDTAA.Text) + Conversion.Val(txtTISTCGApp.Text) + Conversion.Val(txtTISTCG20Per.Text));
            if (Conversion.Val(txtShortTerm.Text) < 0d)
            {
                txtShortTerm.Text = Conversions.ToString(0);
            }
        }

        private void txtTILTCG10Per_TextChanged(object sender, EventArgs e)
        {
            txtLongTerm.Text = Conversions.ToString(Conversion.Val(txtTILTCGDTAA.Text) + Conversion.Val(txtTILTCG125Per.Text));
            if (Conversion.Val(txtLongTerm.Text) < 0d)
            {
                txtLongTerm.Text = Conversions.ToString(0);
            }
        }

        private void txtT2LTCGDTAA_TextChanged(object sender, EventArgs e)
        {
            txtT2LTCG.Text = Conversions.ToString(Conversion.Val(txtT2LTCGDTAA.Text) + Conversion.Val(txtT2LTCG125Per.Text));
            if (Conversion.Val(txtT2LTCG.Text) < 0d)
            {
                txtT2LTCG.Text = Conversions.ToString(0);
            }
        }

        private void txtT2STCG_TextChanged(object sender, EventArgs e)
        {
            txtT2CG.Text = Conversions.ToString(Conversion.Val(txtT2STCG.Text) + Conversion.Val(txtT2LTCG.Text));
            if (Conversion.Val(txtT2CG.Text) < 0d)
            {
                txtT2CG.Text = Conversions.ToString(0);
            }
        }

        private void txtBt2IncomeFromHP_TextChanged(object sender, EventArgs e)
        {
            txtt2TotIncNotPart7And11Abv.Text = Conversions.ToString(Conversion.Val(txtBt2IncomeFromHP.Text) + Conversion.Val(txtt2ProfBusGain.Text) + Conversion.Val(txtPartB2CGe.Text) + Conversion.Val(txtT2OS.Text));
        }

        private void txtt2TotIncNotPart7And11Abv_TextChanged(object sender, EventArgs e)
        {
            txtt2GrossIncome.Text = Conversions.ToString(Conversion.Val(txtt2VoluntaryContributions.Text) + Conversion.Val(txtt2TotIncNotPart7And11Abv.Text) - Conversion.Val(txtIncChrgbleUS13A.Text) - Conversion.Val(txtIncChrgbleUS13B.Text) + Conversion.Val(txtIncChagbleUS113.Text));
        }

        private void txtt2GrossIncome_TextChanged(object sender, EventArgs e)
        {
            txtt2GrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtt2GrossIncome.Text) - Conversion.Val(txtt2CurrentYearLoss.Text));
        }

        private void txtt2GrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtt2GrossTotalIncome.Text) - Conversion.Val(txtt2IncChargeableTaxSplRates.Text) + Conversion.Val(txtNetAgriculturalIncome.Text) > 250000d)
            {
                txtt2AggregateIncome.Text = Conversions.ToString(Conversion.Val(txtt2GrossTotalIncome.Text) - Conversion.Val(txtt2IncChargeableTaxSplRates.Text) + Conversion.Val(txtNetAgriculturalIncome.Text));
            }
            else
            {
                txtt2AggregateIncome.Text = Conversions.ToString(0);
            }
        }

        private void sprschJB_Change(object sender, ChangeEventArgs e)
        {
            txtSchJBTot.Text = Conversions.ToString(0);
            double totAmt80G, totAmtOT, totAmtTVL;
            totAmt80G = 0d;
            totAmtOT = 0d;
            totAmtTVL = 0d;

            var loopTo = checked((short)(sprschJB_Sheet1.NonEmptyRowCount - 1));
            for (short Counter = 0, loopTo1 = loopTo; Counter <= loopTo1; Counter = checked((short)unchecked(Counter + 1)))
            {
                txtSchJBTot.Text = Conversions.ToString(Conversion.Val(txtSchJBTot.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprschJB_Sheet1.Cells[Counter, 3].Value)));
                if (ObjectType.ObjTst(sprschJB_Sheet1.Cells[Counter, 0].Value, "(CO80G)", false) == 0)
                {
                    totAmt80G += Conversion.Val(RuntimeHelpers.GetObjectValue(sprschJB_Sheet1.Cells[Counter, 3].Value));
                }
                else if (ObjectType.ObjTst(sprschJB_Sheet1.Cells[Counter, 0].Value, "(COOT)", false) == 0)
                {
                    totAmtOT += Conversion.Val(RuntimeHelpers.GetObjectValue(sprschJB_Sheet1.Cells[Counter, 3].Value));
                }
                else
                {
                    totAmtTVL += Conversion.Val(RuntimeHelpers.GetObjectValue(sprschJB_Sheet1.Cells[Counter, 3].Value));
                }
            }
        }

        private void txtTotInvestment_11_5_Other_TextChanged(object sender, EventArgs e)
        {
        }
    }
}
