/*
 * Sets capital-gain losses and set-off amounts against gain buckets on a spreadsheet grid. Nine
 * amounts from row 0 are matched one at a time against nine gains from column 12 of rows 1 to 9,
 * and the part taken from each gain is written under that amount's own column. The gains live in
 * locals that every pass reduces, so a gain used by an earlier amount is not there for a later
 * one. The order of passes, and of buckets within each pass, therefore decides the result. A
 * stored option picks between two orderings, and the column 12 figures are then copied to a second
 * grid and to text boxes.
 */
#pragma warning disable
using System.Data;
using System.Drawing.Printing;
using System.Linq;
using System.Windows.Forms;
using ElveTra;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using FarPoint.Win.Spread;
using System.Data.SqlClient;

namespace ElveTra
{
public partial class frmITR5U_25 : System.Windows.Forms.Form
{
        /// <summary>
        /// Takes no arguments and returns nothing. Input comes from sprCGSetOffLOsses_Sheet1 and
        /// TPITRMod1.dtOption, and output goes to grid cells and eight text boxes. Row 0 and column
        /// 12 are only read. Any amount that no gain can absorb is left in a local and dropped when
        /// the method returns, so a leftover appears nowhere on screen.
        /// </summary>
        private void CGSetOff()
        {
            // Nine of these locals hold amounts to set off, read from row 0: ITOS20Per, BT,
            // CURPLOSS, PREPLOSS, LTCGAPPR, STCGAPPPR, LTCGPR125, LTCGDTAAAPPR and STCGDTAAAPPR.
            // The other nine hold gain buckets from column 12. All of them are working copies that
            // the passes below subtract from. Nothing is written back except the recorded set-off
            // amounts.
            double STCGPR20 = 0;
            double ITOS20Per = 0;
            double STCGPR15 = 0;
            double BT = 0;
            double LTCGPR20 = 0;
            double STCGPR30 = 0;
            double LTCGPR10 = 0;
            double STCGAPPPR = 0;
            double PREPLOSS = 0;
            double CURPLOSS = 0;
            double LTCGPR125 = 0;
            double LTCGAPPR = 0;
            double STCGDTAAAPPR = 0;
            double LTCGDTAAAPPR = 0;
            double STCGDTAAGAIN = 0;
            double LTCG125GAIN = 0;
            double LTCG20GAIN = 0;
            double LTCGDTAAGAIN = 0;

            // Row 0, columns 3 to 11, holds one amount per result column. Each amount is read from
            // the same column its results are later written into for rows 1 to 9. Conversion.Val
            // takes the leading number of the value's text and gives 0 when there is none. A
            // non-numeric cell therefore counts as nothing to set off, and the > 0 test skips that
            // whole pass.
            ITOS20Per = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            BT = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
            CURPLOSS = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            PREPLOSS = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
            LTCGAPPR = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            STCGAPPPR = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
            LTCGPR125 = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
            LTCGDTAAAPPR = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value);
            STCGDTAAAPPR = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value);

            // Blanks the result area (rows 1 to 9, columns 3, 4, 5 and 7 to 11) before any pass
            // runs. Cells in those columns that no step reaches then show empty rather than a
            // figure left from an earlier call. Rows 1 to 9 are the gain rows whose column 12
            // values are read next.
            int k = 0;
            for (k = 1; k <= 9; k++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[k, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[k, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[k, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[k, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[k, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[k, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[k, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[k, 11].Text = "";
            }
            STCGPR20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            STCGPR15 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            STCGPR30 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            LTCGPR20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            STCGDTAAGAIN = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            LTCGPR10 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            LTCG125GAIN = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            LTCG20GAIN = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            LTCGDTAAGAIN = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);

            string check;
            // Looks up the STCGApp entry in the shared option table with a DataTable.Select
            // filter. The same query runs twice, once to test for a match and once to read
            // KeyValue from the first matching row. When no row matches, the text False is used,
            // so the second ordering below is the default.
            if (TPITRMod1.dtOption.Select("KeyName ='STCGApp'").Length > 0)
            {
                check = TPITRMod1.dtOption.Select("KeyName ='STCGApp'")[0]["KeyValue"].ToString();
            }
            else
            {
                check = "False";
            }
            // Conversions.ToBoolean accepts the words True and False and numeric text, where
            // non-zero means true; any other stored KeyValue throws here. Both branches run the
            // same nine passes in the same order of amounts. The true branch tries LTCGPR20
            // earlier in the CURPLOSS, BT and ITOS20Per passes.
            if (Conversions.ToBoolean(check) == true)
            {
                // CURPLOSS pass, with results in column 5. In this ordering the gains are tried as
                // LTCGPR20, STCGPR15, LTCG20GAIN, STCGPR20, LTCG125GAIN, LTCGPR10, STCGDTAAGAIN,
                // LTCGDTAAGAIN. STCGPR30 is not offered to CURPLOSS in either branch, so it
                // reaches the BT pass untouched by this one.
                if (CURPLOSS > 0)
                {
                    // Every step in this method has this shape. If the gain covers what is left of
                    // the amount, the amount is recorded in the cell and taken off the gain.
                    // Otherwise the whole gain is recorded and subtracted from the amount, and the
                    // gain drops to 0. Example: CURPLOSS 100 and LTCGPR20 150 give cell [3,5] =
                    // 100, LTCGPR20 = 50 and CURPLOSS = 0. With LTCGPR20 at 60 instead, the cell
                    // gets 60, CURPLOSS = 40 and LTCGPR20 = 0.
                    if (LTCGPR20 > 0)
                    {
                        if (LTCGPR20 >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = CURPLOSS;
                            LTCGPR20 = LTCGPR20 - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = LTCGPR20;
                            CURPLOSS = CURPLOSS - LTCGPR20;
                            LTCGPR20 = 0;
                        }
                    }
                    // These steps test only the gain, not what remains of CURPLOSS. Once CURPLOSS
                    // has reached 0, a positive gain still satisfies gain >= 0, so the cell gets 0
                    // and the gain is unchanged. Continuing the example, CURPLOSS 0 and STCGPR15
                    // 40 leave [2,5] = 0 and STCGPR15 = 40. A zero gain skips the step, leaving
                    // the cell blank from the clearing loop.
                    if (STCGPR15 > 0)
                    {
                        if (STCGPR15 >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = CURPLOSS;
                            STCGPR15 = STCGPR15 - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = STCGPR15;
                            CURPLOSS = CURPLOSS - STCGPR15;
                            STCGPR15 = 0;
                        }
                    }
                    // LTCG20GAIN, the row 8 bucket, is offered to CURPLOSS before STCGPR20. A
                    // large CURPLOSS can exhaust it here, which cuts what STCGAPPPR, LTCGPR125,
                    // STCGDTAAAPPR and LTCGAPPR can later take from it.
                    if (LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = CURPLOSS;
                            LTCG20GAIN = LTCG20GAIN - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = LTCG20GAIN;
                            CURPLOSS = CURPLOSS - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    // Example of this ordering: CURPLOSS 300 with LTCGPR20 0, STCGPR15 100,
                    // LTCG20GAIN 150 and STCGPR20 80. The LTCGPR20 step is skipped, [2,5] gets 100
                    // and [8,5] gets 150. The remaining 50 lands in [1,5], leaving STCGPR20 at 30
                    // for the BT pass.
                    if (STCGPR20 > 0)
                    {
                        if (STCGPR20 >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = CURPLOSS;
                            STCGPR20 = STCGPR20 - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = STCGPR20;
                            CURPLOSS = CURPLOSS - STCGPR20;
                            STCGPR20 = 0;
                        }
                    }
                    if (LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = CURPLOSS;
                            LTCG125GAIN = LTCG125GAIN - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = LTCG125GAIN;
                            CURPLOSS = CURPLOSS - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    if (LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = CURPLOSS;
                            LTCGPR10 = LTCGPR10 - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = LTCGPR10;
                            CURPLOSS = CURPLOSS - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    // STCGDTAAGAIN and LTCGDTAAGAIN are offered last, so they take part of
                    // CURPLOSS only after the six buckets above have given all they hold.
                    if (STCGDTAAGAIN > 0)
                    {
                        if (STCGDTAAGAIN >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = CURPLOSS;
                            STCGDTAAGAIN = STCGDTAAGAIN - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = STCGDTAAGAIN;
                            CURPLOSS = CURPLOSS - STCGDTAAGAIN;
                            STCGDTAAGAIN = 0;
                        }
                    }
                    // LTCGDTAAGAIN is the final CURPLOSS bucket. If it is smaller than what
                    // remains, the rest of CURPLOSS stays in the local and is not recorded
                    // anywhere.
                    if (LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = CURPLOSS;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = LTCGDTAAGAIN;
                            CURPLOSS = CURPLOSS - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                }

                // BT pass, with results in column 4 and buckets in the order STCGPR30, LTCGPR20,
                // LTCG20GAIN, STCGPR20, LTCG125GAIN, LTCGPR10, STCGDTAAGAIN, LTCGDTAAGAIN.
                // STCGPR15 is not offered to BT in either branch. Example: BT 500 with STCGPR30
                // 200, LTCGPR20 100 and LTCG20GAIN 300 records 200 in [3,4], 100 in [4,4] and 200
                // in [8,4]. That leaves LTCG20GAIN at 100 and BT at 0.
                if (BT > 0)
                {
                    if (STCGPR30 > 0)
                    {
                        if (STCGPR30 >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = BT;
                            STCGPR30 = STCGPR30 - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = STCGPR30;
                            BT = BT - STCGPR30;
                            STCGPR30 = 0;
                        }
                    }
                    // LTCGPR20 arrives here net of whatever CURPLOSS took from it first, so its
                    // [4,4] entry is at most that remainder.
                    if (LTCGPR20 > 0)
                    {
                        if (LTCGPR20 >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = BT;
                            LTCGPR20 = LTCGPR20 - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = LTCGPR20;
                            BT = BT - LTCGPR20;
                            LTCGPR20 = 0;
                        }
                    }
                    // Steps guarded by BT > 0 as well as the gain are skipped entirely once BT is
                    // used up, so their cell stays blank. The unguarded steps write 0 in that
                    // situation: STCGPR30, LTCGPR20, STCGPR20 and STCGDTAAGAIN. The amounts are
                    // the same either way; only whether a cell shows 0 or nothing differs.
                    if (BT > 0 && LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = BT;
                            LTCG20GAIN = LTCG20GAIN - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = LTCG20GAIN;
                            BT = BT - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    if (STCGPR20 > 0)
                    {
                        if (STCGPR20 >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = BT;
                            STCGPR20 = STCGPR20 - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = STCGPR20;
                            BT = BT - STCGPR20;
                            STCGPR20 = 0;
                        }
                    }
                    if (BT > 0 && LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = BT;
                            LTCG125GAIN = LTCG125GAIN - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = LTCG125GAIN;
                            BT = BT - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    if (BT > 0 && LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = BT;
                            LTCGPR10 = LTCGPR10 - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = LTCGPR10;
                            BT = BT - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    // With no BT > 0 check, a positive STCGDTAAGAIN records 0 in [5,4] once BT is
                    // spent and keeps its value. ITOS20Per and PREPLOSS are the only later passes
                    // that offer it.
                    if (STCGDTAAGAIN > 0)
                    {
                        if (STCGDTAAGAIN >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = BT;
                            STCGDTAAGAIN = STCGDTAAGAIN - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = STCGDTAAGAIN;
                            BT = BT - STCGDTAAGAIN;
                            STCGDTAAGAIN = 0;
                        }
                    }
                    if (BT > 0 && LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = BT;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = LTCGDTAAGAIN;
                            BT = BT - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                }

                // ITOS20Per pass, with results in column 3 and buckets in the order STCGPR30,
                // LTCGPR20, STCGPR15, LTCG20GAIN, LTCG125GAIN, LTCGPR10, STCGDTAAGAIN,
                // LTCGDTAAGAIN. STCGPR20 is not offered to ITOS20Per in either branch. STCGPR30
                // and LTCGPR20 may already be cut by BT, so this pass gets only what is left of
                // them.
                if (ITOS20Per > 0)
                {
                    if (STCGPR30 > 0)
                    {
                        if (STCGPR30 >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = ITOS20Per;
                            STCGPR30 = STCGPR30 - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = STCGPR30;
                            ITOS20Per = ITOS20Per - STCGPR30;
                            STCGPR30 = 0;
                        }
                    }
                    if (LTCGPR20 > 0)
                    {
                        if (LTCGPR20 >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = ITOS20Per;
                            LTCGPR20 = LTCGPR20 - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = LTCGPR20;
                            ITOS20Per = ITOS20Per - LTCGPR20;
                            LTCGPR20 = 0;
                        }
                    }
                    // STCGPR15 is only checked for a positive value. When ITOS20Per is already 0,
                    // the step records 0 in [2,3] and STCGPR15 keeps its whole remainder for the
                    // PREPLOSS and LTCGAPPR passes.
                    if (STCGPR15 > 0)
                    {
                        if (STCGPR15 >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = ITOS20Per;
                            STCGPR15 = STCGPR15 - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = STCGPR15;
                            ITOS20Per = ITOS20Per - STCGPR15;
                            STCGPR15 = 0;
                        }
                    }
                    // From here the steps also require ITOS20Per > 0, so once it is spent these
                    // cells stay blank. The STCGDTAAGAIN step below has no such check and writes 0
                    // instead.
                    if (ITOS20Per > 0 && LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = ITOS20Per;
                            LTCG20GAIN = LTCG20GAIN - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = LTCG20GAIN;
                            ITOS20Per = ITOS20Per - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    if (ITOS20Per > 0 && LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = ITOS20Per;
                            LTCG125GAIN = LTCG125GAIN - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = LTCG125GAIN;
                            ITOS20Per = ITOS20Per - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    if (ITOS20Per > 0 && LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = ITOS20Per;
                            LTCGPR10 = LTCGPR10 - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = LTCGPR10;
                            ITOS20Per = ITOS20Per - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    if (STCGDTAAGAIN > 0)
                    {
                        if (STCGDTAAGAIN >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = ITOS20Per;
                            STCGDTAAGAIN = STCGDTAAGAIN - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = STCGDTAAGAIN;
                            ITOS20Per = ITOS20Per - STCGDTAAGAIN;
                            STCGDTAAGAIN = 0;
                        }
                    }
                    // Last ITOS20Per bucket. An ITOS20Per of 1000 against offered buckets
                    // totalling 600 records 600 across column 3, and the other 400 is dropped when
                    // the method ends.
                    if (ITOS20Per > 0 && LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = ITOS20Per;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = LTCGDTAAGAIN;
                            ITOS20Per = ITOS20Per - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                }

                // PREPLOSS pass, with results in column 6 and buckets in the order STCGPR30,
                // LTCG20GAIN, STCGPR15, STCGPR20, LTCG125GAIN, LTCGPR10, STCGDTAAGAIN,
                // LTCGDTAAGAIN. This order is the same in both branches, and LTCGPR20 is not
                // offered here. Every step checks PREPLOSS > 0, so once it is used up no further
                // cell in column 6 is written.
                if (PREPLOSS > 0)
                {
                    if (PREPLOSS > 0 && STCGPR30 > 0)
                    {
                        if (STCGPR30 >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = PREPLOSS;
                            STCGPR30 = STCGPR30 - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = STCGPR30;
                            PREPLOSS = PREPLOSS - STCGPR30;
                            STCGPR30 = 0;
                        }
                    }
                    // LTCG20GAIN is offered second, ahead of STCGPR15 and STCGPR20. Example:
                    // PREPLOSS 90 with STCGPR30 0 and LTCG20GAIN 60 skips the first step, records
                    // 60 in [8,6] and leaves 30 for STCGPR15.
                    if (PREPLOSS > 0 && LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = PREPLOSS;
                            LTCG20GAIN = LTCG20GAIN - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = LTCG20GAIN;
                            PREPLOSS = PREPLOSS - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    if (PREPLOSS > 0 && STCGPR15 > 0)
                    {
                        if (STCGPR15 >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = PREPLOSS;
                            STCGPR15 = STCGPR15 - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = STCGPR15;
                            PREPLOSS = PREPLOSS - STCGPR15;
                            STCGPR15 = 0;
                        }
                    }
                    if (PREPLOSS > 0 && STCGPR20 > 0)
                    {
                        if (STCGPR20 >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = PREPLOSS;
                            STCGPR20 = STCGPR20 - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = STCGPR20;
                            PREPLOSS = PREPLOSS - STCGPR20;
                            STCGPR20 = 0;
                        }
                    }
                    if (PREPLOSS > 0 && LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = PREPLOSS;
                            LTCG125GAIN = LTCG125GAIN - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = LTCG125GAIN;
                            PREPLOSS = PREPLOSS - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    if (PREPLOSS > 0 && LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = PREPLOSS;
                            LTCGPR10 = LTCGPR10 - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = LTCGPR10;
                            PREPLOSS = PREPLOSS - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    // No pass after this one offers STCGDTAAGAIN, so whatever is left of it after
                    // PREPLOSS goes unused.
                    if (PREPLOSS > 0 && STCGDTAAGAIN > 0)
                    {
                        if (STCGDTAAGAIN >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = PREPLOSS;
                            STCGDTAAGAIN = STCGDTAAGAIN - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = STCGDTAAGAIN;
                            PREPLOSS = PREPLOSS - STCGDTAAGAIN;
                            STCGDTAAGAIN = 0;
                        }
                    }
                    if (PREPLOSS > 0 && LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = PREPLOSS;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = LTCGDTAAGAIN;
                            PREPLOSS = PREPLOSS - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                }
                // STCGAPPPR pass, with results in column 8, limited to three buckets: LTCG20GAIN,
                // LTCG125GAIN and LTCGDTAAGAIN, in that order. None of the buckets read from rows
                // 1 to 5 is offered to this amount.
                if (STCGAPPPR > 0)
                {
                    if (LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= STCGAPPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = STCGAPPPR;
                            LTCG20GAIN = LTCG20GAIN - STCGAPPPR;
                            STCGAPPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = LTCG20GAIN;
                            STCGAPPPR = STCGAPPPR - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    else
                    {
                        // When the bucket is not positive, this pass writes an explicit 0 rather
                        // than leaving the cell blank. A positive bucket met after STCGAPPPR is
                        // spent also records 0 through the first path. A 0 in column 8 can
                        // therefore mean either an empty bucket or nothing left to cover.
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
                    }
                    if (LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= STCGAPPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = STCGAPPPR;
                            LTCG125GAIN = LTCG125GAIN - STCGAPPPR;
                            STCGAPPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = LTCG125GAIN;
                            STCGAPPPR = STCGAPPPR - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                    }
                    // LTCGDTAAGAIN is reached last. Example: STCGAPPPR 200 with LTCG20GAIN 50 and
                    // LTCG125GAIN 0 gives [8,8] = 50 and [7,8] = 0 from the else branch. [9,8]
                    // then gets the remaining 150 if LTCGDTAAGAIN holds at least that much.
                    if (LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= STCGAPPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = STCGAPPPR;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - STCGAPPPR;
                            STCGAPPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = LTCGDTAAGAIN;
                            STCGAPPPR = STCGAPPPR - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                    }
                }
                // LTCGDTAAAPPR pass, with results in column 10, drawing on LTCG125GAIN, LTCGPR10
                // and LTCGDTAAGAIN in that order. Example: LTCGDTAAAPPR 300 with LTCG125GAIN 0,
                // LTCGPR10 120 and LTCGDTAAGAIN 500. That gives [7,10] = 0, [6,10] = 120 and
                // [9,10] = 180, leaving LTCGDTAAGAIN at 320.
                if (LTCGDTAAAPPR > 0)
                {
                    if (LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= LTCGDTAAAPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = LTCGDTAAAPPR;
                            LTCG125GAIN = LTCG125GAIN - LTCGDTAAAPPR;
                            LTCGDTAAAPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = LTCG125GAIN;
                            LTCGDTAAAPPR = LTCGDTAAAPPR - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
                    }
                    // LTCGPR10 is also used afterwards by the LTCGPR125, STCGDTAAAPPR and LTCGAPPR
                    // passes. Whatever this pass takes from it lowers what they can take.
                    if (LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= LTCGDTAAAPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = LTCGDTAAAPPR;
                            LTCGPR10 = LTCGPR10 - LTCGDTAAAPPR;
                            LTCGDTAAAPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = LTCGPR10;
                            LTCGDTAAAPPR = LTCGDTAAAPPR - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
                    }
                    if (LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= LTCGDTAAAPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = LTCGDTAAAPPR;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - LTCGDTAAAPPR;
                            LTCGDTAAAPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = LTCGDTAAGAIN;
                            LTCGDTAAAPPR = LTCGDTAAAPPR - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                    }
                }
                // LTCGPR125 is read from row 0 column 9 and is handled as an amount to set off,
                // not as a gain. Its results go to column 9, drawing on LTCG20GAIN, LTCGPR10 and
                // LTCGDTAAGAIN in that order, each possibly already reduced by the passes above.
                if (LTCGPR125 > 0)
                {
                    if (LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= LTCGPR125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = LTCGPR125;
                            LTCG20GAIN = LTCG20GAIN - LTCGPR125;
                            LTCGPR125 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = LTCG20GAIN;
                            LTCGPR125 = LTCGPR125 - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
                    }
                    // Example: LTCGPR125 400 with LTCG20GAIN 100 and LTCGPR10 250 gives [8,9] =
                    // 100 and [6,9] = 250. That leaves 50 for LTCGDTAAGAIN at [9,9], with both
                    // earlier buckets at 0.
                    if (LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= LTCGPR125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = LTCGPR125;
                            LTCGPR10 = LTCGPR10 - LTCGPR125;
                            LTCGPR125 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = LTCGPR10;
                            LTCGPR125 = LTCGPR125 - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                    }
                    if (LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= LTCGPR125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = LTCGPR125;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - LTCGPR125;
                            LTCGPR125 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = LTCGDTAAGAIN;
                            LTCGPR125 = LTCGPR125 - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                    }
                }
                // STCGDTAAAPPR pass, with results in column 11, drawing on LTCG20GAIN, LTCG125GAIN
                // and LTCGPR10. LTCGDTAAGAIN is not among its buckets, so any STCGDTAAAPPR these
                // three cannot cover is dropped.
                if (STCGDTAAAPPR > 0)
                {
                    if (LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= STCGDTAAAPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = STCGDTAAAPPR;
                            LTCG20GAIN = LTCG20GAIN - STCGDTAAAPPR;
                            STCGDTAAAPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = LTCG20GAIN;
                            STCGDTAAAPPR = STCGDTAAAPPR - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
                    }
                    if (LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= STCGDTAAAPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = STCGDTAAAPPR;
                            LTCG125GAIN = LTCG125GAIN - STCGDTAAAPPR;
                            STCGDTAAAPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = LTCG125GAIN;
                            STCGDTAAAPPR = STCGDTAAAPPR - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
                    }
                    // LTCGPR10 is the last bucket for STCGDTAAAPPR. After this pass, only LTCGAPPR
                    // can still reduce it.
                    if (LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= STCGDTAAAPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = STCGDTAAAPPR;
                            LTCGPR10 = LTCGPR10 - STCGDTAAAPPR;
                            STCGDTAAAPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = LTCGPR10;
                            STCGDTAAAPPR = STCGDTAAAPPR - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                    }
                }

                // LTCGAPPR pass, with results in column 7; it is the last pass before the final
                // copy. It offers eight buckets: STCGPR30, STCGPR15, LTCG20GAIN, STCGPR20,
                // LTCG125GAIN, LTCGPR10, LTCGPR20, LTCGDTAAGAIN. STCGDTAAGAIN is not offered. No
                // step here tests the gain or the remaining amount first, so all eight cells in
                // column 7 are written whenever LTCGAPPR starts above 0.
                if (LTCGAPPR > 0)
                {
                    // Example: LTCGAPPR 250 with STCGPR30 100 and STCGPR15 0 records 100 in [3,7],
                    // leaving 150. At the next step 0 >= 150 is false, so the else branch records
                    // 0 in [2,7] and subtracts nothing. Once LTCGAPPR reaches 0, each later step
                    // takes the first path and records 0.
                    if (STCGPR30 >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = LTCGAPPR;
                        STCGPR30 = STCGPR30 - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = STCGPR30;
                        LTCGAPPR = LTCGAPPR - STCGPR30;
                        STCGPR30 = 0;
                    }

                    if (STCGPR15 >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = LTCGAPPR;
                        STCGPR15 = STCGPR15 - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = STCGPR15;
                        LTCGAPPR = LTCGAPPR - STCGPR15;
                        STCGPR15 = 0;
                    }

                    if (LTCG20GAIN >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = LTCGAPPR;
                        LTCG20GAIN = LTCG20GAIN - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = LTCG20GAIN;
                        LTCGAPPR = LTCGAPPR - LTCG20GAIN;
                        LTCG20GAIN = 0;
                    }

                    if (STCGPR20 >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = LTCGAPPR;
                        STCGPR20 = STCGPR20 - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = STCGPR20;
                        LTCGAPPR = LTCGAPPR - STCGPR20;
                        STCGPR20 = 0;
                    }

                    if (LTCG125GAIN >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = LTCGAPPR;
                        LTCG125GAIN = LTCG125GAIN - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = LTCG125GAIN;
                        LTCGAPPR = LTCGAPPR - LTCG125GAIN;
                        LTCG125GAIN = 0;
                    }

                    if (LTCGPR10 >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LTCGAPPR;
                        LTCGPR10 = LTCGPR10 - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LTCGPR10;
                        LTCGAPPR = LTCGAPPR - LTCGPR10;
                        LTCGPR10 = 0;
                    }

                    // LTCGPR20 is offered near the end of this pass in both orderings. This is the
                    // only pass after ITOS20Per that uses LTCGPR20.
                    if (LTCGPR20 >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = LTCGAPPR;
                        LTCGPR20 = LTCGPR20 - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = LTCGPR20;
                        LTCGAPPR = LTCGAPPR - LTCGPR20;
                        LTCGPR20 = 0;
                    }

                    // LTCGDTAAGAIN closes the pass, and any LTCGAPPR left after it is dropped. The
                    // reduced gain locals are not written back either, because the copy below
                    // reads column 12.
                    if (LTCGDTAAGAIN >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = LTCGAPPR;
                        LTCGDTAAGAIN = LTCGDTAAGAIN - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = LTCGDTAAGAIN;
                        LTCGAPPR = LTCGAPPR - LTCGDTAAGAIN;
                        LTCGDTAAGAIN = 0;
                    }
                }
            }
            else
            {
                // Second ordering, used when STCGApp is false or missing. This CURPLOSS pass
                // offers STCGPR15, LTCG20GAIN, STCGPR20, LTCG125GAIN and LTCGPR10 before LTCGPR20.
                // The cells written are the same as in the first ordering; only the split among
                // buckets changes. Example, with other buckets at 0: CURPLOSS 100, LTCGPR20 80 and
                // STCGPR15 50 give [2,5] = 50 and [3,5] = 50 here. The first ordering gives [3,5]
                // = 80 and [2,5] = 20.
                if (CURPLOSS > 0)
                {
                    if (STCGPR15 > 0)
                    {
                        if (STCGPR15 >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = CURPLOSS;
                            STCGPR15 = STCGPR15 - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = STCGPR15;
                            CURPLOSS = CURPLOSS - STCGPR15;
                            STCGPR15 = 0;
                        }
                    }
                    if (LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = CURPLOSS;
                            LTCG20GAIN = LTCG20GAIN - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = LTCG20GAIN;
                            CURPLOSS = CURPLOSS - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    if (STCGPR20 > 0)
                    {
                        if (STCGPR20 >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = CURPLOSS;
                            STCGPR20 = STCGPR20 - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = STCGPR20;
                            CURPLOSS = CURPLOSS - STCGPR20;
                            STCGPR20 = 0;
                        }
                    }
                    if (LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = CURPLOSS;
                            LTCG125GAIN = LTCG125GAIN - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = LTCG125GAIN;
                            CURPLOSS = CURPLOSS - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    if (LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = CURPLOSS;
                            LTCGPR10 = LTCGPR10 - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = LTCGPR10;
                            CURPLOSS = CURPLOSS - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    // LTCGPR20 is reached only after five other buckets here, so more of it can
                    // remain for BT, ITOS20Per and LTCGAPPR, the later passes that offer it.
                    if (LTCGPR20 > 0)
                    {
                        if (LTCGPR20 >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = CURPLOSS;
                            LTCGPR20 = LTCGPR20 - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = LTCGPR20;
                            CURPLOSS = CURPLOSS - LTCGPR20;
                            LTCGPR20 = 0;
                        }
                    }
                    if (STCGDTAAGAIN > 0)
                    {
                        if (STCGDTAAGAIN >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = CURPLOSS;
                            STCGDTAAGAIN = STCGDTAAGAIN - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = STCGDTAAGAIN;
                            CURPLOSS = CURPLOSS - STCGDTAAGAIN;
                            STCGDTAAGAIN = 0;
                        }
                    }
                    if (LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= CURPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = CURPLOSS;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - CURPLOSS;
                            CURPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = LTCGDTAAGAIN;
                            CURPLOSS = CURPLOSS - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                }

                // BT pass in the second ordering: STCGPR30, LTCG20GAIN, STCGPR20, LTCG125GAIN,
                // LTCGPR10, then LTCGPR20, STCGDTAAGAIN and LTCGDTAAGAIN. Compared with the first
                // ordering, LTCGPR20 moves from second to sixth place and nothing else changes.
                if (BT > 0)
                {
                    if (STCGPR30 > 0)
                    {
                        if (STCGPR30 >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = BT;
                            STCGPR30 = STCGPR30 - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = STCGPR30;
                            BT = BT - STCGPR30;
                            STCGPR30 = 0;
                        }
                    }
                    if (BT > 0 && LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = BT;
                            LTCG20GAIN = LTCG20GAIN - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = LTCG20GAIN;
                            BT = BT - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    if (STCGPR20 > 0)
                    {
                        if (STCGPR20 >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = BT;
                            STCGPR20 = STCGPR20 - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = STCGPR20;
                            BT = BT - STCGPR20;
                            STCGPR20 = 0;
                        }
                    }
                    if (BT > 0 && LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = BT;
                            LTCG125GAIN = LTCG125GAIN - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = LTCG125GAIN;
                            BT = BT - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    if (BT > 0 && LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = BT;
                            LTCGPR10 = LTCGPR10 - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = LTCGPR10;
                            BT = BT - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    // LTCGPR20 has no BT > 0 check. Once BT is used up, this step still writes 0
                    // into [4,4] when LTCGPR20 is positive.
                    if (LTCGPR20 > 0)
                    {
                        if (LTCGPR20 >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = BT;
                            LTCGPR20 = LTCGPR20 - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = LTCGPR20;
                            BT = BT - LTCGPR20;
                            LTCGPR20 = 0;
                        }
                    }
                    if (STCGDTAAGAIN > 0)
                    {
                        if (STCGDTAAGAIN >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = BT;
                            STCGDTAAGAIN = STCGDTAAGAIN - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = STCGDTAAGAIN;
                            BT = BT - STCGDTAAGAIN;
                            STCGDTAAGAIN = 0;
                        }
                    }
                    if (BT > 0 && LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= BT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = BT;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - BT;
                            BT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = LTCGDTAAGAIN;
                            BT = BT - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                }

                // ITOS20Per pass in the second ordering: STCGPR30, STCGPR15, LTCG20GAIN,
                // LTCG125GAIN, LTCGPR10, LTCGPR20, STCGDTAAGAIN, LTCGDTAAGAIN. LTCGPR20 moves from
                // second to sixth place, and STCGPR20 is again not offered.
                if (ITOS20Per > 0)
                {
                    if (STCGPR30 > 0)
                    {
                        if (STCGPR30 >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = ITOS20Per;
                            STCGPR30 = STCGPR30 - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = STCGPR30;
                            ITOS20Per = ITOS20Per - STCGPR30;
                            STCGPR30 = 0;
                        }
                    }
                    if (STCGPR15 > 0)
                    {
                        if (STCGPR15 >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = ITOS20Per;
                            STCGPR15 = STCGPR15 - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = STCGPR15;
                            ITOS20Per = ITOS20Per - STCGPR15;
                            STCGPR15 = 0;
                        }
                    }
                    if (ITOS20Per > 0 && LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = ITOS20Per;
                            LTCG20GAIN = LTCG20GAIN - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = LTCG20GAIN;
                            ITOS20Per = ITOS20Per - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    if (ITOS20Per > 0 && LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = ITOS20Per;
                            LTCG125GAIN = LTCG125GAIN - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = LTCG125GAIN;
                            ITOS20Per = ITOS20Per - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    if (ITOS20Per > 0 && LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = ITOS20Per;
                            LTCGPR10 = LTCGPR10 - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = LTCGPR10;
                            ITOS20Per = ITOS20Per - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    if (LTCGPR20 > 0)
                    {
                        if (LTCGPR20 >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = ITOS20Per;
                            LTCGPR20 = LTCGPR20 - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = LTCGPR20;
                            ITOS20Per = ITOS20Per - LTCGPR20;
                            LTCGPR20 = 0;
                        }
                    }
                    if (STCGDTAAGAIN > 0)
                    {
                        if (STCGDTAAGAIN >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = ITOS20Per;
                            STCGDTAAGAIN = STCGDTAAGAIN - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = STCGDTAAGAIN;
                            ITOS20Per = ITOS20Per - STCGDTAAGAIN;
                            STCGDTAAGAIN = 0;
                        }
                    }
                    if (ITOS20Per > 0 && LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= ITOS20Per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = ITOS20Per;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - ITOS20Per;
                            ITOS20Per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = LTCGDTAAGAIN;
                            ITOS20Per = ITOS20Per - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                }

                // From PREPLOSS on, the two orderings are identical. PREPLOSS, STCGAPPPR,
                // LTCGDTAAAPPR, LTCGPR125, STCGDTAAAPPR and LTCGAPPR visit the same buckets in the
                // same order and write the same cells. Any difference in their results comes only
                // from how much the first three passes left in each gain.
                if (PREPLOSS > 0)
                {
                    if (PREPLOSS > 0 && STCGPR30 > 0)
                    {
                        if (STCGPR30 >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = PREPLOSS;
                            STCGPR30 = STCGPR30 - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = STCGPR30;
                            PREPLOSS = PREPLOSS - STCGPR30;
                            STCGPR30 = 0;
                        }
                    }
                    if (PREPLOSS > 0 && LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = PREPLOSS;
                            LTCG20GAIN = LTCG20GAIN - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = LTCG20GAIN;
                            PREPLOSS = PREPLOSS - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    if (PREPLOSS > 0 && STCGPR15 > 0)
                    {
                        if (STCGPR15 >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = PREPLOSS;
                            STCGPR15 = STCGPR15 - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = STCGPR15;
                            PREPLOSS = PREPLOSS - STCGPR15;
                            STCGPR15 = 0;
                        }
                    }
                    if (PREPLOSS > 0 && STCGPR20 > 0)
                    {
                        if (STCGPR20 >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = PREPLOSS;
                            STCGPR20 = STCGPR20 - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = STCGPR20;
                            PREPLOSS = PREPLOSS - STCGPR20;
                            STCGPR20 = 0;
                        }
                    }
                    if (PREPLOSS > 0 && LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = PREPLOSS;
                            LTCG125GAIN = LTCG125GAIN - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = LTCG125GAIN;
                            PREPLOSS = PREPLOSS - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    if (PREPLOSS > 0 && LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = PREPLOSS;
                            LTCGPR10 = LTCGPR10 - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = LTCGPR10;
                            PREPLOSS = PREPLOSS - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    if (PREPLOSS > 0 && STCGDTAAGAIN > 0)
                    {
                        if (STCGDTAAGAIN >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = PREPLOSS;
                            STCGDTAAGAIN = STCGDTAAGAIN - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = STCGDTAAGAIN;
                            PREPLOSS = PREPLOSS - STCGDTAAGAIN;
                            STCGDTAAGAIN = 0;
                        }
                    }
                    if (PREPLOSS > 0 && LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= PREPLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = PREPLOSS;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - PREPLOSS;
                            PREPLOSS = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = LTCGDTAAGAIN;
                            PREPLOSS = PREPLOSS - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                }
                // Same three-bucket STCGAPPPR pass as in the first ordering, writing explicit
                // zeros for buckets that are not positive. Because the passes are duplicated, a
                // change here has to be repeated in the first branch for the two orderings to stay
                // alike from PREPLOSS on.
                if (STCGAPPPR > 0)
                {
                    if (LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= STCGAPPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = STCGAPPPR;
                            LTCG20GAIN = LTCG20GAIN - STCGAPPPR;
                            STCGAPPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = LTCG20GAIN;
                            STCGAPPPR = STCGAPPPR - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
                    }
                    if (LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= STCGAPPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = STCGAPPPR;
                            LTCG125GAIN = LTCG125GAIN - STCGAPPPR;
                            STCGAPPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = LTCG125GAIN;
                            STCGAPPPR = STCGAPPPR - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                    }
                    if (LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= STCGAPPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = STCGAPPPR;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - STCGAPPPR;
                            STCGAPPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = LTCGDTAAGAIN;
                            STCGAPPPR = STCGAPPPR - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                    }
                }
                // Same LTCGDTAAAPPR pass as in the first ordering, drawing on LTCG125GAIN,
                // LTCGPR10 and LTCGDTAAGAIN and writing column 10.
                if (LTCGDTAAAPPR > 0)
                {
                    if (LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= LTCGDTAAAPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = LTCGDTAAAPPR;
                            LTCG125GAIN = LTCG125GAIN - LTCGDTAAAPPR;
                            LTCGDTAAAPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = LTCG125GAIN;
                            LTCGDTAAAPPR = LTCGDTAAAPPR - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
                    }
                    if (LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= LTCGDTAAAPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = LTCGDTAAAPPR;
                            LTCGPR10 = LTCGPR10 - LTCGDTAAAPPR;
                            LTCGDTAAAPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = LTCGPR10;
                            LTCGDTAAAPPR = LTCGDTAAAPPR - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
                    }
                    if (LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= LTCGDTAAAPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = LTCGDTAAAPPR;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - LTCGDTAAAPPR;
                            LTCGDTAAAPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = LTCGDTAAGAIN;
                            LTCGDTAAAPPR = LTCGDTAAAPPR - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                    }
                }
                // Same LTCGPR125 pass as in the first ordering, with column 9 fed from LTCG20GAIN,
                // LTCGPR10 and LTCGDTAAGAIN.
                if (LTCGPR125 > 0)
                {
                    if (LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= LTCGPR125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = LTCGPR125;
                            LTCG20GAIN = LTCG20GAIN - LTCGPR125;
                            LTCGPR125 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = LTCG20GAIN;
                            LTCGPR125 = LTCGPR125 - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
                    }
                    if (LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= LTCGPR125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = LTCGPR125;
                            LTCGPR10 = LTCGPR10 - LTCGPR125;
                            LTCGPR125 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = LTCGPR10;
                            LTCGPR125 = LTCGPR125 - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                    }
                    if (LTCGDTAAGAIN > 0)
                    {
                        if (LTCGDTAAGAIN >= LTCGPR125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = LTCGPR125;
                            LTCGDTAAGAIN = LTCGDTAAGAIN - LTCGPR125;
                            LTCGPR125 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = LTCGDTAAGAIN;
                            LTCGPR125 = LTCGPR125 - LTCGDTAAGAIN;
                            LTCGDTAAGAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                    }
                }
                // Same STCGDTAAAPPR pass as in the first ordering. Its leftover, after LTCG20GAIN,
                // LTCG125GAIN and LTCGPR10, is dropped.
                if (STCGDTAAAPPR > 0)
                {
                    if (LTCG20GAIN > 0)
                    {
                        if (LTCG20GAIN >= STCGDTAAAPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = STCGDTAAAPPR;
                            LTCG20GAIN = LTCG20GAIN - STCGDTAAAPPR;
                            STCGDTAAAPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = LTCG20GAIN;
                            STCGDTAAAPPR = STCGDTAAAPPR - LTCG20GAIN;
                            LTCG20GAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
                    }
                    if (LTCG125GAIN > 0)
                    {
                        if (LTCG125GAIN >= STCGDTAAAPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = STCGDTAAAPPR;
                            LTCG125GAIN = LTCG125GAIN - STCGDTAAAPPR;
                            STCGDTAAAPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = LTCG125GAIN;
                            STCGDTAAAPPR = STCGDTAAAPPR - LTCG125GAIN;
                            LTCG125GAIN = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
                    }
                    if (LTCGPR10 > 0)
                    {
                        if (LTCGPR10 >= STCGDTAAAPPR)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = STCGDTAAAPPR;
                            LTCGPR10 = LTCGPR10 - STCGDTAAAPPR;
                            STCGDTAAAPPR = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = LTCGPR10;
                            STCGDTAAAPPR = STCGDTAAAPPR - LTCGPR10;
                            LTCGPR10 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                    }
                }

                // Same unguarded LTCGAPPR pass as in the first ordering, which writes all eight
                // column 7 cells once it is entered.
                if (LTCGAPPR > 0)
                {
                    if (STCGPR30 >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = LTCGAPPR;
                        STCGPR30 = STCGPR30 - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = STCGPR30;
                        LTCGAPPR = LTCGAPPR - STCGPR30;
                        STCGPR30 = 0;
                    }

                    if (STCGPR15 >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = LTCGAPPR;
                        STCGPR15 = STCGPR15 - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = STCGPR15;
                        LTCGAPPR = LTCGAPPR - STCGPR15;
                        STCGPR15 = 0;
                    }

                    if (LTCG20GAIN >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = LTCGAPPR;
                        LTCG20GAIN = LTCG20GAIN - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = LTCG20GAIN;
                        LTCGAPPR = LTCGAPPR - LTCG20GAIN;
                        LTCG20GAIN = 0;
                    }

                    if (STCGPR20 >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = LTCGAPPR;
                        STCGPR20 = STCGPR20 - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = STCGPR20;
                        LTCGAPPR = LTCGAPPR - STCGPR20;
                        STCGPR20 = 0;
                    }

                    if (LTCG125GAIN >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = LTCGAPPR;
                        LTCG125GAIN = LTCG125GAIN - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = LTCG125GAIN;
                        LTCGAPPR = LTCGAPPR - LTCG125GAIN;
                        LTCG125GAIN = 0;
                    }

                    if (LTCGPR10 >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LTCGAPPR;
                        LTCGPR10 = LTCGPR10 - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LTCGPR10;
                        LTCGAPPR = LTCGAPPR - LTCGPR10;
                        LTCGPR10 = 0;
                    }

                    if (LTCGPR20 >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = LTCGAPPR;
                        LTCGPR20 = LTCGPR20 - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = LTCGPR20;
                        LTCGAPPR = LTCGAPPR - LTCGPR20;
                        LTCGPR20 = 0;
                    }

                    if (LTCGDTAAGAIN >= LTCGAPPR)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = LTCGAPPR;
                        LTCGDTAAGAIN = LTCGDTAAGAIN - LTCGAPPR;
                        LTCGAPPR = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = LTCGDTAAGAIN;
                        LTCGAPPR = LTCGAPPR - LTCGDTAAGAIN;
                        LTCGDTAAGAIN = 0;
                    }
                }
            }
            // The figures shown elsewhere are read again from column 12 of the grid, not from the
            // gain locals the passes reduced. The copied values are therefore whatever column 12
            // holds, and the set-off amounts appear only in columns 3 to 11. Conversion.Val is
            // used for this copy.
            sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            // Each copied value is also put into a text box by formatting the same Val result with
            // Conversions.ToString. Rows 1, 3, 4, 5, 6, 8 and 9 of column 12 fill rows 4 to 10 of
            // column 1 in sprCurrYearSetoff_Sheet1, in that order.
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
            // Rows 2 and 7 of column 12 go to rows 14 and 15 of the second grid, apart from the
            // block above. Rows 11 to 13 of that grid are not touched here.
            sprCurrYearSetoff_Sheet1.Cells[14, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[15, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
        }
    }
}
