using Microsoft.VisualBasic;
using System;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        private void ITRDetailsLoad()
        {
            this.sprITRDetails_Sheet1.RowCount = 0;
sprITRDetails_Sheet1.RowCount = 2;
txtITRDetails.Text = Conversions.ToString(0);
switch (ITRDetailsTag ?? "")
        {
            case "Sal_89A":
            {
                var loopTo = (short)(dtSal_89A.Rows.Count - 1);
                for (var i = 0; i <= loopTo; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtSal_89A.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtSal_89A.Rows[i]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 2].Text = dtSal_89A.Rows[i]["col3"].ToString();
                }

                break;
            }

            case "LTCG_Improve":
            {
                sprITRDetails_Sheet1.RowCount = 4;
                var loopTo1 = (short)(dtLTCG_Improve.Rows.Count - 1);
                for (var i = 0; i <= loopTo1; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_Improve.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_Improve.Rows[i]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_Improve.Rows[i]["col3"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_Improve.Rows[i]["col4"].ToString();
                }

                break;
            }

            case "ESOP":
            {
                var loopTo2 = (short)(dtESOP.Rows.Count - 1);
                for (var i = 0; i <= loopTo2; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtESOP.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtESOP.Rows[i]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 2].Text = dtESOP.Rows[i]["col3"].ToString();
                }

                break;
            }

            case "LTCG_2dDed":
            {
                var loopTo3 = (short)(dtLTCG_2dDed.Rows.Count - 1);
                for (var i = 0; i <= loopTo3; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_2dDed.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_2dDed.Rows[i]["col2"].ToString();
                }

                break;
            }

            case "LTCG_2a":
            {
                sprITRDetails_Sheet1.RowCount = 1;
                if (dtLTCG_2a.Rows.Count > 0)
                {
                    sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
                }

                break;
            }

            case "LTCG_10dDed":
            {
                var loopTo4 = (short)(dtLTCG_10dDed.Rows.Count - 1);
                for (var i = 0; i <= loopTo4; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_10dDed.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_10dDed.Rows[i]["col2"].ToString();
                }

                break;
            }

            case "LTCG_DeemedInc":
            {
                var loopTo5 = (short)(dtLTCG_DeemedInc.Rows.Count - 1);
                for (var i = 0; i <= loopTo5; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_DeemedInc.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_DeemedInc.Rows[i]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_DeemedInc.Rows[i]["col3"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_DeemedInc.Rows[i]["col4"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 4].Text = dtLTCG_DeemedInc.Rows[i]["col5"].ToString();
                }

                break;
            }

            case "LTCG_Land":
            {
                var loopTo6 = (short)(dtLTCG_Land.Rows.Count - 1);
                for (var i = 0; i <= loopTo6; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_Land.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_Land.Rows[i]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_Land.Rows[i]["col3"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_Land.Rows[i]["col4"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 4].Text = dtLTCG_Land.Rows[i]["col5"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 5].Text = dtLTCG_Land.Rows[i]["col6"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 6].Text = dtLTCG_Land.Rows[i]["col7"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 7].Text = dtLTCG_Land.Rows[i]["col8"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 8].Text = dtLTCG_Land.Rows[i]["col9"].ToString();
                }

                break;
            }

            case "LTCG_LandDed":
            {
                var loopTo7 = (short)(dtLTCG_LandDed.Rows.Count - 1);
                for (var i = 0; i <= loopTo7; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_LandDed.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_LandDed.Rows[i]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_LandDed.Rows[i]["col3"].ToString();
                }

                break;
            }

            case "STCG_DeemedCG":
            {
                var loopTo8 = (short)(dtSTCG_DeemedCG.Rows.Count - 1);
                for (var i = 0; i <= loopTo8; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_DeemedCG.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_DeemedCG.Rows[i]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_DeemedCG.Rows[i]["col3"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 3].Text = dtSTCG_DeemedCG.Rows[i]["col4"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 4].Text = dtSTCG_DeemedCG.Rows[i]["col5"].ToString();
                }

                break;
            }

            case "STCG_2a":
            {
                sprITRDetails_Sheet1.RowCount = 1;
                if (dtSTCG_2a.Rows.Count > 0)
                {
                    sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
                }

                break;
            }

            case "STCG_6FDed":
            {
                var loopTo9 = (short)(dtSTCG_6FDed.Rows.Count - 1);
                for (var i = 0; i <= loopTo9; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_6FDed.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_6FDed.Rows[i]["col2"].ToString();
                }

                break;
            }

            case "STCG_LandDed":
            {
                var loopTo10 = (short)(dtSTCG_LandDed.Rows.Count - 1);
                for (var i = 0; i <= loopTo10; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_LandDed.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_LandDed.Rows[i]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_LandDed.Rows[i]["col3"].ToString();
                }

                break;
            }

            case "STCG_Land":
            {
                var loopTo11 = (short)(dtSTCG_Land.Rows.Count - 1);
                for (var i = 0; i <= loopTo11; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_Land.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_Land.Rows[i]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_Land.Rows[i]["col3"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 3].Text = dtSTCG_Land.Rows[i]["col4"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 4].Text = dtSTCG_Land.Rows[i]["col5"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 5].Text = dtSTCG_Land.Rows[i]["col6"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 6].Text = dtSTCG_Land.Rows[i]["col7"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 7].Text = dtSTCG_Land.Rows[i]["col8"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 8].Text = dtSTCG_Land.Rows[i]["col9"].ToString();
                }

                break;
            }

            case "PL_TR_OOR":
            {
                var loopTo12 = (short)(dtPL_TR_OOR.Rows.Count - 1);
                for (var i = 0; i <= loopTo12; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_TR_OOR.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_TR_OOR.Rows[i]["col2"].ToString();
                }

                break;
            }

            case "PL_TR_ODE":
            {
                var loopTo13 = (short)(dtPL_TR_ODE.Rows.Count - 1);
                for (var i = 0; i <= loopTo13; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_TR_ODE.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_TR_ODE.Rows[i]["col2"].ToString();
                }

                break;
            }

            case "PL_AOI":
            {
                var loopTo14 = (short)(dtPL_AOI.Rows.Count - 1);
                for (var i = 0; i <= loopTo14; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_AOI.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_AOI.Rows[i]["col2"].ToString();
                }

                break;
            }

            case "PL_OthEx":
            {
                var loopTo15 = (short)(dtPL_OthEx.Rows.Count - 1);
                for (var i = 0; i <= loopTo15; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_OthEx.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_OthEx.Rows[i]["col2"].ToString();
                }

                break;
            }

            case "PL_BadD":
            {
                var loopTo16 = (short)(dtPL_BadD.Rows.Count - 1);
                for (var i = 0; i <= loopTo16; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_BadD.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_BadD.Rows[i]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 2].Text = dtPL_BadD.Rows[i]["col3"].ToString();
                }

                break;
            }

            case "PL_OthBadD":
            {
                var loopTo17 = (short)(dtPL_OthBadD.Rows.Count - 1);
                for (var i = 0; i <= loopTo17; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_OthBadD.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_OthBadD.Rows[i]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 2].Text = dtPL_OthBadD.Rows[i]["col3"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 3].Text = dtPL_OthBadD.Rows[i]["col4"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 4].Text = dtPL_OthBadD.Rows[i]["col5"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 5].Text = dtPL_OthBadD.Rows[i]["col6"].ToString();
                    if (Strings.Len(dtPL_OthBadD.Rows[i]["col7"].ToString()) > 2)
                        sprITRDetails_Sheet1.Cells[i, 6].Text = dtPL_OthBadD.Rows[i]["col7"].ToString();
                    else
                        sprITRDetails_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(dtPL_OthBadD.Rows[i]["col7"].ToString());
                    sprITRDetails_Sheet1.Cells[i, 7].Text = dtPL_OthBadD.Rows[i]["col8"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 8].Text = dtPL_OthBadD.Rows[i]["col9"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 9].Text = dtPL_OthBadD.Rows[i]["col10"].ToString();
                }

                break;
            }

            case "PL_44AE":
            {
                var loopTo18 = (short)(dtPL_44AE.Rows.Count - 1);
                for (var i = 0; i <= loopTo18; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_44AE.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_44AE.Rows[i]["col2"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 2].Text = dtPL_44AE.Rows[i]["col3"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 3].Text = dtPL_44AE.Rows[i]["col4"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 4].Text = dtPL_44AE.Rows[i]["col5"].ToString();
                }

                break;
            }

            case "BP_Exempt":
            {
                var loopTo19 = (short)(dtBP_Exempt.Rows.Count - 1);
                for (var i = 0; i <= loopTo19; i++)
                {
                    if (i >= sprITRDetails_Sheet1.RowCount - 1)
                        sprITRDetails_Sheet1.RowCount += 1;
                    sprITRDetails_Sheet1.Cells[i, 0].Text = dtBP_Exempt.Rows[i]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_Exempt.Rows[i]["col2"].ToString();
                }

                break;
            }

            case "BP_IncCredited":
            {
                sprITRDetails_Sheet1.RowCount = 2;
                sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                var loopTo20 = (short)(dtBP_IncCredited.Rows.Count - 1);
                for (var i = 0; i <= loopTo20; i++)
                    sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_IncCredited.Rows[i]["col2"].ToString();
                break;
            }
        }

        sprITRDetails_Change(null, null);
        }

        private void cboResStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            cboSubResident.Items.Clear();
            grbnonResident.Enabled = false;
            switch (cboResStatus.SelectedIndex)
            {
                case 0:
                {
                    clsITRItems.SubResident(0, cboSubResident);
                    break;
                }

                case 1:
                {
                    clsITRItems.SubResident(1, cboSubResident);
                    grbnonResident.Enabled = true;
                    break;
                }

                case 2:
                {
                    clsITRItems.SubResident(2, cboSubResident);
                    break;
                }
            }
        }

        private void spr80RA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 7].Value);
        }

        private void sprEmtDTAA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExemptDTAA.Text = Conversions.ToString(0);
            int loopTo = sprEmtDTAA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[i, 0].Value));
        }

        private void sprEmtDTAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                string value = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(value, "-")[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(value, "-")[1]);
            }
        }
    }
}
