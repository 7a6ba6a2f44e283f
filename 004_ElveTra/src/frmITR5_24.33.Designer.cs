using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {

        private DataTable dtLTCG_9dDed;

        private DataTable dtLTCG_DeemedInc;

        private DataTable dtLTCG_Land;

        private DataTable dtLTCG_LandDed;

        private DataTable dtLTCG_2a;

        private DataTable dtLTCG_Improve;

        private DataTable dtSTCG_DeemedCG;

        private DataTable dtSTCG_6FDed;

        private DataTable dtSTCG_LandDed;

        private DataTable dtSTCG_Land;

        private DataTable dtSTCG_2a;

        private DataTable dtPL_TR_OOR;

        private DataTable dtPL_TR_ODE;

        private DataTable dtPL_AOI;

        private DataTable dtPL_OthEx;

        private DataTable dtPL_BadD;

        private DataTable dtPL_OthBadD;

        private DataTable dtPL_44AE;

        private DataTable dtBP_Exempt;

        private DataTable dtBP_IncCredited;

        private void ITRDetailsLoad()
        {
            sprITRDetails_Sheet1.RowCount = 0;
            sprITRDetails_Sheet1.RowCount = 2;
            txtITRDetails.Text = Conversions.ToString(0);
            switch (ITRDetailsTag ?? "")
            {
                case "BP_IncCredited":
                    {
                        {
                            var withBlock = sprITRDetails_Sheet1;
                            withBlock.RowCount = 2;
                            withBlock.Cells[0, 0].Text = "Dividend Income";
                            withBlock.Cells[1, 0].Text = "Other than Dividend Income";
                            var loopTo = (short)(dtBP_IncCredited.Rows.Count - 1);
                            for (short i = 0; i <= loopTo; i++)
                                withBlock.Cells[i, 1].Text = dtBP_IncCredited.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                case "LTCG_Improve":
                    {
                        {
                            var withBlock1 = sprITRDetails_Sheet1;
                            withBlock1.RowCount = 4;
                            var loopTo1 = (short)(dtLTCG_Improve.Rows.Count - 1);
                            for (short i = 0; i <= loopTo1; i++)
                            {
                                if (i >= withBlock1.RowCount - 1)
                                {
                                    var withBlock2 = withBlock1;
                                    withBlock2.RowCount = withBlock2.RowCount + 1;
                                }

                                withBlock1.Cells[i, 0].Text = dtLTCG_Improve.Rows[i]["col1"].ToString();
                                withBlock1.Cells[i, 1].Text = dtLTCG_Improve.Rows[i]["col2"].ToString();
                                withBlock1.Cells[i, 2].Text = dtLTCG_Improve.Rows[i]["col3"].ToString();
                                withBlock1.Cells[i, 3].Text = dtLTCG_Improve.Rows[i]["col4"].ToString();
                            }
                        }

                        break;
                    }

                case "LTCG_9dDed":
                    {
                        {
                            var withBlock3 = sprITRDetails_Sheet1;
                            var loopTo2 = (short)(dtLTCG_9dDed.Rows.Count - 1);
                            for (short i = 0; i <= loopTo2; i++)
                            {
                                if (i >= withBlock3.RowCount - 1)
                                {
                                    var withBlock4 = withBlock3;
                                    withBlock4.RowCount = withBlock4.RowCount + 1;
                                }

                                withBlock3.Cells[i, 0].Text = dtLTCG_9dDed.Rows[i]["col1"].ToString();
                                withBlock3.Cells[i, 1].Text = dtLTCG_9dDed.Rows[i]["col2"].ToString();
                            }
                        }

                        break;
                    }

                case "LTCG_2a":
                    {
                        {
                            var withBlock5 = sprITRDetails_Sheet1;
                            withBlock5.RowCount = 1;
                            if (dtLTCG_2a.Rows.Count <= 0)
                                break;
                            withBlock5.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
                            withBlock5.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
                        }

                        break;
                    }

                case "LTCG_DeemedInc":
                    {
                        {
                            var withBlock6 = sprITRDetails_Sheet1;
                            var loopTo3 = (short)(dtLTCG_DeemedInc.Rows.Count - 1);
                            for (short i = 0; i <= loopTo3; i++)
                            {
                                if (i >= withBlock6.RowCount - 1)
                                {
                                    var withBlock7 = withBlock6;
                                    withBlock7.RowCount = withBlock7.RowCount + 1;
                                }

                                withBlock6.Cells[i, 0].Text = dtLTCG_DeemedInc.Rows[i]["col1"].ToString();
                                withBlock6.Cells[i, 1].Text = dtLTCG_DeemedInc.Rows[i]["col2"].ToString();
                                withBlock6.Cells[i, 2].Text = dtLTCG_DeemedInc.Rows[i]["col3"].ToString();
                                withBlock6.Cells[i, 3].Text = dtLTCG_DeemedInc.Rows[i]["col4"].ToString();
                                withBlock6.Cells[i, 4].Text = dtLTCG_DeemedInc.Rows[i]["col5"].ToString();
                            }
                        }

                        break;
                    }

                case "LTCG_Land":
                    {
                        {
                            var withBlock8 = sprITRDetails_Sheet1;
                            var loopTo4 = (short)(dtLTCG_Land.Rows.Count - 1);
                            for (short i = 0; i <= loopTo4; i++)
                            {
                                if (i >= withBlock8.RowCount - 1)
                                {
                                    var withBlock9 = withBlock8;
                                    withBlock9.RowCount = withBlock9.RowCount + 1;
                                }

                                withBlock8.Cells[i, 0].Text = dtLTCG_Land.Rows[i]["col1"].ToString();
                                withBlock8.Cells[i, 1].Text = dtLTCG_Land.Rows[i]["col2"].ToString();
                                withBlock8.Cells[i, 2].Text = dtLTCG_Land.Rows[i]["col3"].ToString();
                                withBlock8.Cells[i, 3].Text = dtLTCG_Land.Rows[i]["col4"].ToString();
                                withBlock8.Cells[i, 4].Text = dtLTCG_Land.Rows[i]["col5"].ToString();
                                withBlock8.Cells[i, 5].Text = dtLTCG_Land.Rows[i]["col6"].ToString();
                                withBlock8.Cells[i, 6].Text = dtLTCG_Land.Rows[i]["col7"].ToString();
                                withBlock8.Cells[i, 7].Text = dtLTCG_Land.Rows[i]["col8"].ToString();
                                withBlock8.Cells[i, 8].Text = dtLTCG_Land.Rows[i]["col9"].ToString();
                            }
                        }

                        break;
                    }

                case "LTCG_LandDed":
                    {
                        {
                            var withBlock10 = sprITRDetails_Sheet1;
                            var loopTo5 = (short)(dtLTCG_LandDed.Rows.Count - 1);
                            for (short i = 0; i <= loopTo5; i++)
                            {
                                if (i >= withBlock10.RowCount - 1)
                                {
                                    var withBlock11 = withBlock10;
                                    withBlock11.RowCount = withBlock11.RowCount + 1;
                                }

                                withBlock10.Cells[i, 0].Text = dtLTCG_LandDed.Rows[i]["col1"].ToString();
                                withBlock10.Cells[i, 1].Text = dtLTCG_LandDed.Rows[i]["col2"].ToString();
                                withBlock10.Cells[i, 2].Text = dtLTCG_LandDed.Rows[i]["col3"].ToString();
                            }
                        }

                        break;
                    }

                case "STCG_DeemedCG":
                    {
                        {
                            var withBlock12 = sprITRDetails_Sheet1;
                            var loopTo6 = (short)(dtSTCG_DeemedCG.Rows.Count - 1);
                            for (short i = 0; i <= loopTo6; i++)
                            {
                                if (i >= withBlock12.RowCount - 1)
                                {
                                    var withBlock13 = withBlock12;
                                    withBlock13.RowCount = withBlock13.RowCount + 1;
                                }

                                withBlock12.Cells[i, 0].Text = dtSTCG_DeemedCG.Rows[i]["col1"].ToString();
                                withBlock12.Cells[i, 1].Text = dtSTCG_DeemedCG.Rows[i]["col2"].ToString();
                                withBlock12.Cells[i, 2].Text = dtSTCG_DeemedCG.Rows[i]["col3"].ToString();
                                withBlock12.Cells[i, 3].Text = dtSTCG_DeemedCG.Rows[i]["col4"].ToString();
                                withBlock12.Cells[i, 4].Text = dtSTCG_DeemedCG.Rows[i]["col5"].ToString();
                            }
                        }

                        break;
                    }

                case "STCG_2a":
                    {
                        {
                            var withBlock14 = sprITRDetails_Sheet1;
                            withBlock14.RowCount = 1;
                            if (dtSTCG_2a.Rows.Count <= 0)
                                break;
                            withBlock14.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
                            withBlock14.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
                        }

                        break;
                    }

                case "STCG_6FDed":
                    {
                        {
                            var withBlock15 = sprITRDetails_Sheet1;
                            var loopTo7 = (short)(dtSTCG_6FDed.Rows.Count - 1);
                            for (short i = 0; i <= loopTo7; i++)
                            {
                                if (i >= withBlock15.RowCount - 1)
                                {
                                    var withBlock16 = withBlock15;
                                    withBlock16.RowCount = withBlock16.RowCount + 1;
                                }

                                withBlock15.Cells[i, 0].Text = dtSTCG_6FDed.Rows[i]["col1"].ToString();
                                withBlock15.Cells[i, 1].Text = dtSTCG_6FDed.Rows[i]["col2"].ToString();
                            }
                        }

                        break;
                    }

                case "STCG_LandDed":
                    {
                        {
                            var withBlock17 = sprITRDetails_Sheet1;
                            var loopTo8 = (short)(dtSTCG_LandDed.Rows.Count - 1);
                            for (short i = 0; i <= loopTo8; i++)
                            {
                                if (i >= withBlock17.RowCount - 1)
                                {
                                    var withBlock18 = withBlock17;
                                    withBlock18.RowCount = withBlock18.RowCount + 1;
                                }

                                withBlock17.Cells[i, 0].Text = dtSTCG_LandDed.Rows[i]["col1"].ToString();
                                withBlock17.Cells[i, 1].Text = dtSTCG_LandDed.Rows[i]["col2"].ToString();
                                withBlock17.Cells[i, 2].Text = dtSTCG_LandDed.Rows[i]["col3"].ToString();
                            }
                        }

                        break;
                    }

                case "STCG_Land":
                    {
                        {
                            var withBlock19 = sprITRDetails_Sheet1;
                            var loopTo9 = (short)(dtSTCG_Land.Rows.Count - 1);
                            for (short i = 0; i <= loopTo9; i++)
                            {
                                if (i >= withBlock19.RowCount - 1)
                                {
                                    var withBlock20 = withBlock19;
                                    withBlock20.RowCount = withBlock20.RowCount + 1;
                                }

                                withBlock19.Cells[i, 0].Text = dtSTCG_Land.Rows[i]["col1"].ToString();
                                withBlock19.Cells[i, 1].Text = dtSTCG_Land.Rows[i]["col2"].ToString();
                                withBlock19.Cells[i, 2].Text = dtSTCG_Land.Rows[i]["col3"].ToString();
                                withBlock19.Cells[i, 3].Text = dtSTCG_Land.Rows[i]["col4"].ToString();
                                withBlock19.Cells[i, 4].Text = dtSTCG_Land.Rows[i]["col5"].ToString();
                                withBlock19.Cells[i, 5].Text = dtSTCG_Land.Rows[i]["col6"].ToString();
                                withBlock19.Cells[i, 6].Text = dtSTCG_Land.Rows[i]["col7"].ToString();
                                withBlock19.Cells[i, 7].Text = dtSTCG_Land.Rows[i]["col8"].ToString();
                                withBlock19.Cells[i, 8].Text = dtSTCG_Land.Rows[i]["col9"].ToString();
                            }
                        }

                        break;
                    }

                case "PL_TR_OOR":
                    {
                        {
                            var withBlock21 = sprITRDetails_Sheet1;
                            var loopTo10 = (short)(dtPL_TR_OOR.Rows.Count - 1);
                            for (short i = 0; i <= loopTo10; i++)
                            {
                                if (i >= withBlock21.RowCount - 1)
                                {
                                    var withBlock22 = withBlock21;
                                    withBlock22.RowCount = withBlock22.RowCount + 1;
                                }

                                withBlock21.Cells[i, 0].Text = dtPL_TR_OOR.Rows[i]["col1"].ToString();
                                withBlock21.Cells[i, 1].Text = dtPL_TR_OOR.Rows[i]["col2"].ToString();
                            }
                        }

                        break;
                    }

                case "PL_TR_ODE":
                    {
                        {
                            var withBlock23 = sprITRDetails_Sheet1;
                            var loopTo11 = (short)(dtPL_TR_ODE.Rows.Count - 1);
                            for (short i = 0; i <= loopTo11; i++)
                            {
                                if (i >= withBlock23.RowCount - 1)
                                {
                                    var withBlock24 = withBlock23;
                                    withBlock24.RowCount = withBlock24.RowCount + 1;
                                }

                                withBlock23.Cells[i, 0].Text = dtPL_TR_ODE.Rows[i]["col1"].ToString();
                                withBlock23.Cells[i, 1].Text = dtPL_TR_ODE.Rows[i]["col2"].ToString();
                            }
                        }

                        break;
                    }

                case "PL_AOI":
                    {
                        {
                            var withBlock25 = sprITRDetails_Sheet1;
                            var loopTo12 = (short)(dtPL_AOI.Rows.Count - 1);
                            for (short i = 0; i <= loopTo12; i++)
                            {
                                if (i >= withBlock25.RowCount - 1)
                                {
                                    var withBlock26 = withBlock25;
                                    withBlock26.RowCount = withBlock26.RowCount + 1;
                                }

                                withBlock25.Cells[i, 0].Text = dtPL_AOI.Rows[i]["col1"].ToString();
                                withBlock25.Cells[i, 1].Text = dtPL_AOI.Rows[i]["col2"].ToString();
                            }
                        }

                        break;
                    }

                case "PL_OthEx":
                    {
                        {
                            var withBlock27 = sprITRDetails_Sheet1;
                            var loopTo13 = (short)(dtPL_OthEx.Rows.Count - 1);
                            for (short i = 0; i <= loopTo13; i++)
                            {
                                if (i >= withBlock27.RowCount - 1)
                                {
                                    var withBlock28 = withBlock27;
                                    withBlock28.RowCount = withBlock28.RowCount + 1;
                                }

                                withBlock27.Cells[i, 0].Text = dtPL_OthEx.Rows[i]["col1"].ToString();
                                withBlock27.Cells[i, 1].Text = dtPL_OthEx.Rows[i]["col2"].ToString();
                            }
                        }

                        break;
                    }

                case "PL_BadD":
                    {
                        {
                            var withBlock29 = sprITRDetails_Sheet1;
                            var loopTo14 = (short)(dtPL_BadD.Rows.Count - 1);
                            for (short i = 0; i <= loopTo14; i++)
                            {
                                if (i >= withBlock29.RowCount - 1)
                                {
                                    var withBlock30 = withBlock29;
                                    withBlock30.RowCount = withBlock30.RowCount + 1;
                                }

                                withBlock29.Cells[i, 0].Text = dtPL_BadD.Rows[i]["col1"].ToString();
                                withBlock29.Cells[i, 1].Text = dtPL_BadD.Rows[i]["col2"].ToString();
                            }
                        }

                        break;
                    }

                case "PL_OthBadD":
                    {
                        {
                            var withBlock31 = sprITRDetails_Sheet1;
                            var loopTo15 = (short)(dtPL_OthBadD.Rows.Count - 1);
                            for (short i = 0; i <= loopTo15; i++)
                            {
                                if (i >= withBlock31.RowCount - 1)
                                {
                                    var withBlock32 = withBlock31;
                                    withBlock32.RowCount = withBlock32.RowCount + 1;
                                }

                                withBlock31.Cells[i, 0].Text = dtPL_OthBadD.Rows[i]["col1"].ToString();
                                withBlock31.Cells[i, 1].Text = dtPL_OthBadD.Rows[i]["col2"].ToString();
                                withBlock31.Cells[i, 2].Text = dtPL_OthBadD.Rows[i]["col3"].ToString();
                                withBlock31.Cells[i, 3].Text = dtPL_OthBadD.Rows[i]["col4"].ToString();
                                withBlock31.Cells[i, 4].Text = dtPL_OthBadD.Rows[i]["col5"].ToString();
                                withBlock31.Cells[i, 5].Text = dtPL_OthBadD.Rows[i]["col6"].ToString();
                                withBlock31.Cells[i, 6].Text = TPITRMod1.DecodeState(dtPL_OthBadD.Rows[i]["col7"].ToString());
                                withBlock31.Cells[i, 7].Text = dtPL_OthBadD.Rows[i]["col8"].ToString();
                                withBlock31.Cells[i, 8].Text = dtPL_OthBadD.Rows[i]["col9"].ToString();
                                withBlock31.Cells[i, 9].Text = dtPL_OthBadD.Rows[i]["col10"].ToString();
                            }
                        }

                        break;
                    }

                case "PL_44AE":
                    {
                        {
                            var withBlock33 = sprITRDetails_Sheet1;
                            var loopTo16 = (short)(dtPL_44AE.Rows.Count - 1);
                            for (short i = 0; i <= loopTo16; i++)
                            {
                                if (i >= withBlock33.RowCount - 1)
                                {
                                    var withBlock34 = withBlock33;
                                    withBlock34.RowCount = withBlock34.RowCount + 1;
                                }

                                withBlock33.Cells[i, 0].Text = dtPL_44AE.Rows[i]["col1"].ToString();
                                withBlock33.Cells[i, 1].Text = dtPL_44AE.Rows[i]["col2"].ToString();
                                withBlock33.Cells[i, 2].Text = dtPL_44AE.Rows[i]["col3"].ToString();
                                withBlock33.Cells[i, 3].Text = dtPL_44AE.Rows[i]["col4"].ToString();
                                withBlock33.Cells[i, 4].Text = dtPL_44AE.Rows[i]["col5"].ToString();
                            }
                        }

                        break;
                    }

                case "BP_Exempt":
                    {
                        {
                            var withBlock35 = sprITRDetails_Sheet1;
                            var loopTo17 = (short)(dtBP_Exempt.Rows.Count - 1);
                            for (short i = 0; i <= loopTo17; i++)
                            {
                                if (i >= withBlock35.RowCount - 1)
                                {
                                    var withBlock36 = withBlock35;
                                    withBlock36.RowCount = withBlock36.RowCount + 1;
                                }

                                withBlock35.Cells[i, 0].Text = dtBP_Exempt.Rows[i]["col1"].ToString();
                                withBlock35.Cells[i, 1].Text = dtBP_Exempt.Rows[i]["col2"].ToString();
                            }
                        }

                        break;
                    }
            }

            sprITRDetails_Change(null, null);
        }
    }
}
