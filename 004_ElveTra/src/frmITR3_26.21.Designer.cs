using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        private void CalculateTotalCG()
        {
            double MaxVal;
            double stclg20;
            double stclg30;
            double STCGApp;
            double sttotalcg;
            double ltclg125;
            double ltotalcg;
            var lcount = default(short);
            var lcount1 = default(short);
            short loopTo;
            short loopTo1;

            stclg20 = 0.00;
            stclg30 = 0.00;
            STCGApp = 0.00;
            sttotalcg = 0.00;
            ltclg125 = 0.00;
            ltotalcg = 0.00;
            MaxVal = 0.0;

            for (lcount = 4, loopTo = checked((short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1)); lcount <= loopTo; lcount = checked((short)(lcount + 1)))
                STCGApp = STCGApp + Conversion.Val(sprSTCGLand_Sheet1.Cells[12, lcount].Value);
            txtTotalCGSTCG.Text = Conversions.ToString(STCGApp + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value)
                     + Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value)
                     + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value)
                     + Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[53, 4].Value) - Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[58, 4].Value));

            stclg20 = Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[54, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[59, 4].Value);
            stclg30 = Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[55, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[60, 4].Value);
            STCGApp = STCGApp + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[61, 4].Value);
            if (ChkManual.Checked)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                if (stclg20 < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-stclg20);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(stclg20);
                }

                if (stclg30 < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-stclg30);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(stclg30);
                }

                if (STCGApp < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-STCGApp);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(STCGApp);
                }

                sttotalcg = Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value);
                if (sttotalcg < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(-sttotalcg);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(sttotalcg);
                }

                if (sttotalcg > 0.0 & Conversion.Val(txtTotalCGSTCG.Text) == 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                }
            }

            ltclg125 = 0.0;
            for (lcount1 = 4, loopTo1 = checked((short)(sprLTCGLand_Sheet1.ColumnCount - 1)); lcount1 <= loopTo1; lcount1 = checked((short)(lcount1 + 1)))
                ltclg125 = ltclg125 + Conversion.Val(sprLTCGLand_Sheet1.Cells[15, lcount1].Value);
            txtTotalLTCG.Text = Conversions.ToString(ltclg125 + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[19, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[38, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[46, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[61, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[65, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[66, 4].Value) - Conversion.Val(sprLTCG_Sheet1.Cells[69, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[70, 4].Value));
            ltotalcg = Conversion.Val(txtTotalLTCG.Text);
            if (ChkManual.Checked)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                if (ltotalcg < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-ltotalcg);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ltotalcg);
                }

                MaxVal = Conversion.Val(sprLTCG_Sheet1.Cells[69, 4].Value);
                if (MaxVal < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value = -MaxVal;
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Value = MaxVal;
                }

                if (MaxVal > 0.0 & Conversion.Val(txtTotalLTCG.Text) == 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                }
            }
        }

        private void CGIntraSetoff()
        {
            System.Data.DataTable dtINC = new System.Data.DataTable();
            var lcount = default(short);
            short loopTo1;
            int lstRow = 0;
            string iscapitaltype = "";
            TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(TPITRMod1.strAY ?? "") + "'";
            dtINC = Connect.GetTable(TPITRMod1.strsql);
            for (int i = 1, loopTo = 6; i <= loopTo; i++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
            }

            if (dtINC.Rows.Count > 0)
            {
                for (lcount = 0, loopTo1 = checked((short)(dtINC.Rows.Count - 1)); lcount <= loopTo1; lcount = checked((short)(lcount + 1)))
                {
                    iscapitaltype = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtINC.Rows[lcount]["TypeOfCapital"].ToString()), "", dtINC.Rows[lcount]["TypeOfCapital"].ToString()));
                    if (!(iscapitaltype.Contains("Short Term Capital Gain @ 15 %") | iscapitaltype.Contains("Long Term Capital Gain @ 10%") | iscapitaltype.Contains("Long Term Capital Gain @20%")))
                    {
                        switch (iscapitaltype ?? "")
                        {
                            case "Loss to be set off":
                                {
                                    lstRow = 0;
                                    break;
                                }

                            case "Short Term Capital Gain @ 20 %":
                                {
                                    lstRow = 1;
                                    break;
                                }

                            case "Short Term Capital Gain @ 30 %":
                                {
                                    lstRow = 2;
                                    break;
                                }

                            case "Short Term Capital Gain @ App.":
                                {
                                    lstRow = 3;
                                    break;
                                }

                            case "Long Term Capital Gain @ 12.5 %":
                                {
                                    lstRow = 5;
                                    break;
                                }

                            case "Total Loss set off ":
                                {
                                    lstRow = 7;
                                    break;
                                }

                            case "Loss remaining after set off ":
                                {
                                    lstRow = 8;
                                    break;
                                }
                        }
                        sprCGSetOffLOsses_Sheet1.Cells[lstRow, 2].Value = Conversion.Val(dtINC.Rows[lcount]["Income"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[lstRow, 3].Value = Conversion.Val(dtINC.Rows[lcount]["STCG20"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[lstRow, 4].Value = Conversion.Val(dtINC.Rows[lcount]["STCG30"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[lstRow, 5].Value = Conversion.Val(dtINC.Rows[lcount]["STCGApp"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[lstRow, 7].Value = Conversion.Val(dtINC.Rows[lcount]["LTCG125"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[lstRow, 9].Value = Conversion.Val(dtINC.Rows[lcount]["CGafterSetOff"].ToString());
                    }
                }
            }
        }
    }
}
