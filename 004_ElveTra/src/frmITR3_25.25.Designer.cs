using System;
using System.Data;
using System.Data.Common;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        private void CGIntraSetoff()
        {
            TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            DataTable dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            string type = "";
            short r = 0;
            for (int i = 1; i <= 9; i++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 11].Text = "";
            }

            if (dt.Rows.Count > 0)
            {
                for (short i = 0; i <= (short)(dt.Rows.Count - 1); i++)
                {
                    type = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[i]["TypeOfCapital"].ToString()), "", dt.Rows[i]["TypeOfCapital"].ToString()));
                    switch (type ?? "")
                    {
                        case "Loss to be set off":
                            r = 0;
                            break;
                        case "Short Term Capital Gain @ 15 %":
                            r = 1;
                            break;
                        case "Short Term Capital Gain @ 20 %":
                            r = 2;
                            break;
                        case "Short Term Capital Gain @ 30 %":
                            r = 3;
                            break;
                        case "Short Term Capital Gain @ App.":
                            r = 4;
                            break;
                        case "Long Term Capital Gain @ 10%":
                            r = 6;
                            break;
                        case "Long Term Capital Gain @ 12.5 %":
                            r = 7;
                            break;
                        case "Long Term Capital Gain @20%":
                            r = 8;
                            break;
                        case "Total Loss set off ":
                            r = 10;
                            break;
                        case "Loss remaining after set off ":
                            r = 11;
                            break;
                    }

                    sprCGSetOffLOsses_Sheet1.Cells[r, 2].Value = Conversion.Val(dt.Rows[i]["Income"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[r, 3].Value = Conversion.Val(dt.Rows[i]["STCG15"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[r, 4].Value = Conversion.Val(dt.Rows[i]["STCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[r, 5].Value = Conversion.Val(dt.Rows[i]["STCG30"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[r, 6].Value = Conversion.Val(dt.Rows[i]["STCGApp"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[r, 8].Value = Conversion.Val(dt.Rows[i]["LTCG10"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[r, 9].Value = Conversion.Val(dt.Rows[i]["LTCG125"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[r, 10].Value = Conversion.Val(dt.Rows[i]["LTCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[r, 12].Value = Conversion.Val(dt.Rows[i]["CGafterSetOff"].ToString());
                }
            }
        }
    }
}
