/*
 * Loads the saved capital-gains set-off rows for the current assessee and assessment year and
 * writes them into the set-off grid on this form. The query is built from the shared TPITRMod1
 * values and run through Connect.GetTable. The gain columns of grid rows 1 to 9 are blanked first.
 * Each returned row is then written into a grid row chosen by its TypeOfCapital text.
 */
using System.Data;
using System.Data.SqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Grid rows are fixed per category, so placement depends on TypeOfCapital matching the
        /// case labels exactly, including their spacing and trailing spaces.
        /// </summary>
        private void CGIntraSetoff()
        {
            // TPITRMod1.strsql is overwritten here with the select for this assessee and year, so
            // any query text held there before is replaced.
            TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "'";
            DataTable dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            string SSGStatus = "";
            short xTempStatus = 0;

            // "GRID RESET
            var loopTo = 9;
            // Clears rows 1 to 9 in columns 3 to 5 and 7 to 11 before loading.
            for (int i = 1, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = ""; // STCG15
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = ""; // STCG20
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = ""; // STCG30
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = ""; // LTCG10
                sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text = ""; // LTCG125
                sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text = ""; // LTCG20
                sprCGSetOffLOsses_Sheet1.Cells[i, 11].Text = "";
            }

            if (dt.Rows.Count > 0)
            {
                var loopTo2 = (short)(dt.Rows.Count - 1);
                // Each table row overwrites the grid row its category selects, so a later row with
                // the same category replaces an earlier one.
                for (short i = 0; i <= loopTo2; i++)
                {
                    SSGStatus = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[i]["TypeOfCapital"].ToString()), "", dt.Rows[i]["TypeOfCapital"].ToString()));
                    // Maps category text to a grid row. Losses to be set off go to row 0, the four
                    // short-term rates to rows 1 to 4, and the three long-term rates to rows 6 to
                    // 8. The two totals go to rows 10 and 11, and rows 5 and 9 receive no
                    // category. Unmatched text leaves xTempStatus at its value from the previous
                    // row, or 0 for the first.
                    switch (SSGStatus ?? "")
                    {
                        case "Loss to be set off":
                            {
                                xTempStatus = 0;
                                break;
                            }

                        case "Short Term Capital Gain @ 15 %":
                            {
                                xTempStatus = 1;
                                break;
                            }

                        case "Short Term Capital Gain @ 20 %":
                            {
                                xTempStatus = 2;
                                break;
                            }

                        case "Short Term Capital Gain @ 30 %":
                            {
                                xTempStatus = 3;
                                break;
                            }

                        case "Short Term Capital Gain @ App.":
                            {
                                xTempStatus = 4;
                                break;
                            }

                        case "Long Term Capital Gain @ 10%":
                            {
                                xTempStatus = 6;
                                break;
                            }

                        case "Long Term Capital Gain @ 12.5 %":
                            {
                                xTempStatus = 7;
                                break;
                            }

                        case "Long Term Capital Gain @20%":
                            {
                                xTempStatus = 8;
                                break;
                            }

                        case "Total Loss set off ":
                            {
                                xTempStatus = 10;
                                break;
                            }

                        case "Loss remaining after set off ":
                            {
                                xTempStatus = 11;
                                break;
                            }
                    }

                    // Conversion.Val takes the leading number of each stored value and gives 0
                    // when there is none, so empty fields show as 0. For example, a row of type
                    // "Short Term Capital Gain @ 20 %" with STCG20 "1500" puts 1500 in row 2,
                    // column 4.
                    sprCGSetOffLOsses_Sheet1.Cells[xTempStatus, 2].Value = Conversion.Val(dt.Rows[i]["Income"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[xTempStatus, 3].Value = Conversion.Val(dt.Rows[i]["STCG15"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[xTempStatus, 4].Value = Conversion.Val(dt.Rows[i]["STCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[xTempStatus, 5].Value = Conversion.Val(dt.Rows[i]["STCG30"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[xTempStatus, 6].Value = Conversion.Val(dt.Rows[i]["STCGApp"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[xTempStatus, 8].Value = Conversion.Val(dt.Rows[i]["LTCG10"].ToString());

                    sprCGSetOffLOsses_Sheet1.Cells[xTempStatus, 9].Value = Conversion.Val(dt.Rows[i]["LTCG125"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[xTempStatus, 10].Value = Conversion.Val(dt.Rows[i]["LTCG20"].ToString());
                    // Column 7 is not written for any row. The after-set-off amount goes to column
                    // 12.
                    sprCGSetOffLOsses_Sheet1.Cells[xTempStatus, 12].Value = Conversion.Val(dt.Rows[i]["CGafterSetOff"].ToString());
                }
            }
        }
    }
}
