using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using ElveTra;
using System.Data.SqlClient;
namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form {
        private void ITRDetailsLoad()
        {
            if (Operators.CompareString(ITRDetailsTag, "BP_IncCredited", false) != 0 & Operators.CompareString(ITRDetailsTag, "BP_Expendebited", false) != 0)
            {
                sprITRDetails_Sheet1.RowCount = 0;
                sprITRDetails_Sheet1.RowCount = 2;
            }
            txtITRDetails.Text = Conversions.ToString(0);

            switch (ITRDetailsTag ?? "")
            {
                case "BS_OthRes":
                    {
                        short i = 0;
                        var loopTo = (short)(dtBS_OthRes.Rows.Count - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;

                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtBS_OthRes.Rows[i ]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBS_OthRes.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                case "BP_IncCredited":
                    {
                        for (short i = 0; i <= dtBP_IncCredited.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtBP_IncCredited.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_IncCredited.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                case "BP_Exempt":
                    {
                        for (short i = 0; i <= dtBP_Exempt.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtBP_Exempt.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_Exempt.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                case "BP_Expendebited":
                    {
                        short i = 0;
                        var loopTo2 = (short)(dtBP_Expendebited.Rows.Count - 1);
                        for (i = 0; i <= loopTo2; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtBP_Expendebited.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_Expendebited.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                case "ER_Expenses":
                    {
                        short i = 0;
              
                        var loopTo3 = (short)(dtER_Expenses.Rows.Count - 1);
                        for (i = 0; i <= loopTo3; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;

                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtER_Expenses.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtER_Expenses.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                case "ER_OthInc":
                    {
                        for (short i = 0; i <= dtER_OthInc.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;

                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtER_OthInc.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtER_OthInc.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtER_OthInc.Rows[i]["col3"].ToString();
                        }

                        break;
                    }

                case "EC_CapitalExp":
                    {
                        for (short i = 0; i <= dtEC_CapitalExp.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtEC_CapitalExp.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtEC_CapitalExp.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                case "EC_OthInc":
                    {
                        for (short i = 0; i <= dtEC_OthInc.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtEC_OthInc.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtEC_OthInc.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                case "AI_OthInc":
                    {
                        for (short i = 0; i <= dtAI_OthInc.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtAI_OthInc.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtAI_OthInc.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                case "STCG_DeemedCG":
                    {
                        for (short i = 0; i <= dtSTCG_DeemedCG.Rows.Count - 1; i++)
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

                case "STCG_6FDed":
                    {
                        for (short i = 0; i <= dtSTCG_6FDed.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_6FDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_6FDed.Rows[i]["col2"].ToString();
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

                case "STCG_LandDed":
                    {
                        for (short i = 0; i <= dtSTCG_LandDed.Rows.Count - 1; i++)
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
                        for (short i = 0; i <= dtSTCG_Land.Rows.Count - 1; i++)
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

                case "LTCG_2dDed":
                    {
                        for (short i = 0; i <= dtLTCG_2dDed.Rows.Count - 1; i++)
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
                        for (short i = 0; i <= dtLTCG_10dDed.Rows.Count - 1; i++)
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
                        for (short i = 0; i <= dtLTCG_DeemedInc.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_DeemedInc.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_DeemedInc.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_DeemedInc.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_DeemedInc.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtLTCG_DeemedInc.Rows[i]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtLTCG_DeemedInc.Rows[i]["col6"].ToString();
                        }
                        break;
                    }

                case "LTCG_Improve":
                    {
                        sprITRDetails_Sheet1.RowCount = 4;
                        for (short i = 0; i <= dtLTCG_Improve.Rows.Count - 1; i++)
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

                case "LTCG_Land":
                    {
                        for (short i = 0; i <= dtLTCG_Land.Rows.Count - 1; i++)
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
                        for (short i = 0; i <= dtLTCG_LandDed.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_LandDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_LandDed.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_LandDed.Rows[i]["col3"].ToString();
                        }

                        break;
                    }
            }

            sprITRDetails_Change(null, null);
        }
    }
}
