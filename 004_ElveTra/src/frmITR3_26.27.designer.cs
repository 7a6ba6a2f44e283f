using System;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        private void ITRDetailsLoad()
        {
            sprITRDetails_Sheet1.RowCount = 0;
            sprITRDetails_Sheet1.RowCount = 2;
            txtITRDetails.Text = Conversions.ToString(0);
            switch (ITRDetailsTag ?? "")
            {
                case "Sal_89A":
                    {
                        for (short i = 0, loopTo = checked((short)(dtSal_89A.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtLTCG_Improve.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtESOP.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtLTCG_2dDed.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtLTCG_10dDed.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtLTCG_DeemedInc.Rows.Count - 1)); i <= loopTo; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_DeemedInc.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_DeemedInc.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_DeemedInc.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_DeemedInc.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtLTCG_DeemedInc.Rows[i]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 5].Text = dtLTCG_DeemedInc.Rows[i]["col6"].ToString();
                        }

                        break;
                    }

                case "LTCG_Land":
                    {
                        for (short i = 0, loopTo = checked((short)(dtLTCG_Land.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtLTCG_LandDed.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtSTCG_DeemedCG.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtSTCG_6FDed.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtSTCG_LandDed.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtSTCG_Land.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtPL_TR_OOR.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtPL_TR_ODE.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtPL_AOI.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtPL_OthEx.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtPL_BadD.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtPL_OthBadD.Rows.Count - 1)); i <= loopTo; i++)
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
                            {
                                sprITRDetails_Sheet1.Cells[i, 6].Text = dtPL_OthBadD.Rows[i]["col7"].ToString();
                            }
                            else
                            {
                                sprITRDetails_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(dtPL_OthBadD.Rows[i]["col7"].ToString());
                            }

                            sprITRDetails_Sheet1.Cells[i, 7].Text = dtPL_OthBadD.Rows[i]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 8].Text = dtPL_OthBadD.Rows[i]["col9"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 9].Text = dtPL_OthBadD.Rows[i]["col10"].ToString();
                        }

                        break;
                    }

                case "PL_44AE":
                    {
                        for (short i = 0, loopTo = checked((short)(dtPL_44AE.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtBP_Exempt.Rows.Count - 1)); i <= loopTo; i++)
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
                        for (short i = 0, loopTo = checked((short)(dtBP_IncCredited.Rows.Count - 1)); i <= loopTo; i++)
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

        private void spr80RA_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 7].Value);
        }

        private void sprEmtDTAA_Change(object sender, ChangeEventArgs e)
        {
            txtExemptDTAA.Text = Conversions.ToString(0);
            var loopTo = sprEmtDTAA_Sheet1.NonEmptyRowCount - 1;
            i = 0;
            while (i <= loopTo)
            {
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[i, 0].Value));
                i = checked(i + 1);
            }
        }
    }
}
