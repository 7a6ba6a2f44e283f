using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        private void ITRDetailsLoad()
        {
            sprITRDetails_Sheet1.RowCount = 0;
            sprITRDetails_Sheet1.RowCount = 2;
            txtITRDetails.Text = Conversions.ToString(0);
            string detailsTag = ITRDetailsTag;
            switch (detailsTag)
            {
                case "Sal_89A":
                    for (short lastRow = checked((short)(dtSal_89A.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtSal_89A.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtSal_89A.Rows[row]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 2].Text = dtSal_89A.Rows[row]["col3"].ToString();
                    }
                    break;
                case "LTCG_Improve":
                    sprITRDetails_Sheet1.RowCount = 4;
                    for (short lastRow = checked((short)(dtLTCG_Improve.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_Improve.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_Improve.Rows[row]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_Improve.Rows[row]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_Improve.Rows[row]["col4"].ToString();
                    }
                    break;
                case "ESOP":
                    for (short lastRow = checked((short)(dtESOP.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtESOP.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtESOP.Rows[row]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 2].Text = dtESOP.Rows[row]["col3"].ToString();
                    }
                    break;
                case "LTCG_2dDed":
                    for (short lastRow = checked((short)(dtLTCG_2dDed.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_2dDed.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_2dDed.Rows[row]["col2"].ToString();
                    }
                    break;
                case "LTCG_2a":
                    sprITRDetails_Sheet1.RowCount = 1;
                    if (dtLTCG_2a.Rows.Count <= 0)
                    {
                        break;
                    }
                    sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
                    break;
                case "LTCG_10dDed":
                    for (short lastRow = checked((short)(dtLTCG_10dDed.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_10dDed.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_10dDed.Rows[row]["col2"].ToString();
                    }
                    break;
                case "LTCG_DeemedInc":
                    for (short lastRow = checked((short)(dtLTCG_DeemedInc.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_DeemedInc.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_DeemedInc.Rows[row]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_DeemedInc.Rows[row]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_DeemedInc.Rows[row]["col4"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 4].Text = dtLTCG_DeemedInc.Rows[row]["col5"].ToString();
                    }
                    break;
                case "LTCG_Land":
                    for (short lastRow = checked((short)(dtLTCG_Land.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_Land.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_Land.Rows[row]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_Land.Rows[row]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_Land.Rows[row]["col4"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 4].Text = dtLTCG_Land.Rows[row]["col5"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 5].Text = dtLTCG_Land.Rows[row]["col6"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 6].Text = dtLTCG_Land.Rows[row]["col7"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 7].Text = dtLTCG_Land.Rows[row]["col8"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 8].Text = dtLTCG_Land.Rows[row]["col9"].ToString();
                    }
                    break;
                case "LTCG_LandDed":
                    for (short lastRow = checked((short)(dtLTCG_LandDed.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_LandDed.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_LandDed.Rows[row]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_LandDed.Rows[row]["col3"].ToString();
                    }
                    break;
                case "STCG_DeemedCG":
                    for (short lastRow = checked((short)(dtSTCG_DeemedCG.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_DeemedCG.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_DeemedCG.Rows[row]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_DeemedCG.Rows[row]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 3].Text = dtSTCG_DeemedCG.Rows[row]["col4"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 4].Text = dtSTCG_DeemedCG.Rows[row]["col5"].ToString();
                    }
                    break;
                case "STCG_2a":
                    sprITRDetails_Sheet1.RowCount = 1;
                    if (dtSTCG_2a.Rows.Count <= 0)
                    {
                        break;
                    }
                    sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
                    sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
                    break;
                case "STCG_6FDed":
                    for (short lastRow = checked((short)(dtSTCG_6FDed.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_6FDed.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_6FDed.Rows[row]["col2"].ToString();
                    }
                    break;
                case "STCG_LandDed":
                    for (short lastRow = checked((short)(dtSTCG_LandDed.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_LandDed.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_LandDed.Rows[row]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_LandDed.Rows[row]["col3"].ToString();
                    }
                    break;
                case "STCG_Land":
                    for (short lastRow = checked((short)(dtSTCG_Land.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_Land.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_Land.Rows[row]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_Land.Rows[row]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 3].Text = dtSTCG_Land.Rows[row]["col4"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 4].Text = dtSTCG_Land.Rows[row]["col5"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 5].Text = dtSTCG_Land.Rows[row]["col6"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 6].Text = dtSTCG_Land.Rows[row]["col7"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 7].Text = dtSTCG_Land.Rows[row]["col8"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 8].Text = dtSTCG_Land.Rows[row]["col9"].ToString();
                    }
                    break;
                case "PL_TR_OOR":
                    for (short lastRow = checked((short)(dtPL_TR_OOR.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_TR_OOR.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_TR_OOR.Rows[row]["col2"].ToString();
                    }
                    break;
                case "PL_TR_ODE":
                    for (short lastRow = checked((short)(dtPL_TR_ODE.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_TR_ODE.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_TR_ODE.Rows[row]["col2"].ToString();
                    }
                    break;
                case "PL_AOI":
                    for (short lastRow = checked((short)(dtPL_AOI.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_AOI.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_AOI.Rows[row]["col2"].ToString();
                    }
                    break;
                case "PL_OthEx":
                    for (short lastRow = checked((short)(dtPL_OthEx.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_OthEx.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_OthEx.Rows[row]["col2"].ToString();
                    }
                    break;
                case "PL_BadD":
                    for (short lastRow = checked((short)(dtPL_BadD.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_BadD.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_BadD.Rows[row]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 2].Text = dtPL_BadD.Rows[row]["col3"].ToString();
                    }
                    break;
                case "PL_OthBadD":
                    for (short lastRow = checked((short)(dtPL_OthBadD.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_OthBadD.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_OthBadD.Rows[row]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 2].Text = dtPL_OthBadD.Rows[row]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 3].Text = dtPL_OthBadD.Rows[row]["col4"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 4].Text = dtPL_OthBadD.Rows[row]["col5"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 5].Text = dtPL_OthBadD.Rows[row]["col6"].ToString();
                        if (Strings.Len(dtPL_OthBadD.Rows[row]["col7"].ToString()) > 2)
                        {
                            sprITRDetails_Sheet1.Cells[row, 6].Text = dtPL_OthBadD.Rows[row]["col7"].ToString();
                        }
                        else
                        {
                            sprITRDetails_Sheet1.Cells[row, 6].Text = TPITRMod1.DecodeState(dtPL_OthBadD.Rows[row]["col7"].ToString());
                        }
                        sprITRDetails_Sheet1.Cells[row, 7].Text = dtPL_OthBadD.Rows[row]["col8"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 8].Text = dtPL_OthBadD.Rows[row]["col9"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 9].Text = dtPL_OthBadD.Rows[row]["col10"].ToString();
                    }
                    break;
                case "PL_44AE":
                    for (short lastRow = checked((short)(dtPL_44AE.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_44AE.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_44AE.Rows[row]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 2].Text = dtPL_44AE.Rows[row]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 3].Text = dtPL_44AE.Rows[row]["col4"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 4].Text = dtPL_44AE.Rows[row]["col5"].ToString();
                    }
                    break;
                case "BP_Exempt":
                    for (short lastRow = checked((short)(dtBP_Exempt.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                        {
                            sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                        }
                        sprITRDetails_Sheet1.Cells[row, 0].Text = dtBP_Exempt.Rows[row]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtBP_Exempt.Rows[row]["col2"].ToString();
                    }
                    break;
                case "BP_IncCredited":
                    sprITRDetails_Sheet1.RowCount = 2;
                    sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                    sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                    for (short lastRow = checked((short)(dtBP_IncCredited.Rows.Count - 1)), row = 0; row <= lastRow; row = checked((short)(row + 1)))
                    {
                        sprITRDetails_Sheet1.Cells[row, 1].Text = dtBP_IncCredited.Rows[row]["col2"].ToString();
                    }
                    break;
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
                    clsITRItems.SubResident(0, cboSubResident);
                    break;
                case 1:
                    clsITRItems.SubResident(1, cboSubResident);
                    grbnonResident.Enabled = true;
                    break;
                case 2:
                    clsITRItems.SubResident(2, cboSubResident);
                    break;
            }
        }
        private void spr80RA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 7].Value);
        }
        private void sprEmtDTAA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExemptDTAA.Text = Conversions.ToString(0);
            int lastRow = checked(sprEmtDTAA_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= lastRow; i = checked(i + 1))
            {
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprEmtDTAA_Sheet1.Cells[i, 0].Value)));
            }
        }
        private void sprEmtDTAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                string text = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-")[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-")[1]);
            }
        }
    }
}
