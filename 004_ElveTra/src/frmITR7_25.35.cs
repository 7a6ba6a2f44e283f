/*
 * Spreads amounts read from row 0 of the sprCGSetOffLOsses grid over balances read from column 12
 * of rows 1 to 9. Each piece taken is written into the cell where the balance's row meets the
 * amount's column. Nine amounts are handled one after another, and each one draws on the balances
 * in a fixed order, taking the smaller of what it still needs and what the balance holds. The
 * balances are shared locals, so whatever an earlier pass takes is gone for the later ones. An
 * 'STCGApp' row in TPITRMod1.dtOption picks between two source orders, and
 * sprCurrYearSetoff_Change is called once everything is written.
 */
using System.Data;
using System.Windows.Forms;
using MySql.Data;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread.CellType;
using Newtonsoft.Json;
using FarPoint.Win;
using FarPoint.Win.Spread;
using System.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using Microsoft.Office.Interop.Word;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic.CompilerServices;
using static Microsoft.VisualBasic.CompilerServices.LikeOperator;
using System.Xml.XPath;
using ElvaTec;
using OpenQA.Selenium.Interactions;
using System.Runtime.CompilerServices;
using Syncfusion.DocIO.DLS;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Takes no parameters and returns nothing. It clears the old allocation cells, reloads
        /// every input from the grid, runs the nine passes and keeps its results only in the grid.
        /// Because all inputs are reread on each call, running it twice on unchanged input writes
        /// the same numbers into the same cells rather than stacking on the previous run's results.
        /// </summary>
        private void CGSetOff()
        {
            // These are the balances the row-0 amounts draw on, one per grid row. Setoff_CYLoss1
            // to Setoff_CYLoss8 come from rows 1 to 8 of column 12, and Setoff_CYLoss10 comes from
            // row 9. Whatever is left of each at the end is not written back to the grid.
            double Setoff_CYLoss2, Setoff_CYLoss3, Setoff_CYLoss5, Setoff_CYLoss8;
            // Setoff_CYLoss11_36 is read from row 0, column 4, like the LossUnder amounts. It is
            // drawn down by its own pass into column 4; no other pass draws on it.
            double Setoff_CYLoss10, Setoff_CYLoss11_36;
            // Each LossUnder amount comes from one row-0 column, and its pass writes its
            // allocations back into that same column in rows 1 to 9. The column map is: 3
            // LossUnder_XMPT, 4 Setoff_CYLoss11_36, 5 LossUnder_STCG, 6 LossUnder_LTCG, and 7 to
            // 11 LossUnder_LTCG1 to LossUnder_LTCG5.
            double LossUnder_STCG, LossUnder_XMPT, LossUnder_LTCG;
            // Every zero set here is overwritten by the grid reads below before any value is used,
            // so the starting figures come only from the sheet.
            LossUnder_STCG = 0;
            LossUnder_XMPT = 0;
            double LossUnder_LTCG1, LossUnder_LTCG2, LossUnder_LTCG3, LossUnder_LTCG4, LossUnder_LTCG5, Setoff_CYLoss4, Setoff_CYLoss1, Setoff_CYLoss6, Setoff_CYLoss7;
            LossUnder_LTCG1 = 0;
            // Holds the text of the STCGApp option. Both arms of the lookup below set it before
            // Conversions.ToBoolean reads it.
            var STCGApp = default(string);
            Setoff_CYLoss4 = 0;
            Setoff_CYLoss1 = 0;
            Setoff_CYLoss2 = 0;
            Setoff_CYLoss3 = 0;
            Setoff_CYLoss5 = 0;
            Setoff_CYLoss6 = 0;
            Setoff_CYLoss7 = 0;
            Setoff_CYLoss8 = 0;
            Setoff_CYLoss10 = 0;
            LossUnder_LTCG = 0;
            // Conversion.Val reads the leading number from the text of the cell value and gives 0
            // when the text has no leading number, so a non-numeric cell never throws here. For
            // example, "1200abc" gives 1200. Every pass starts with a "> 0" test, so a zero or
            // negative amount makes that whole pass skip.
            LossUnder_XMPT = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            // Row 0, column 4 feeds the column 4 pass, which is the second pass in both branches.
            Setoff_CYLoss11_36 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
            // Row 0, column 5 feeds the first pass. That pass gets the first claim on the balances
            // it uses.
            LossUnder_STCG = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            // Row 0, column 6 feeds the fourth pass, the first pass whose every step checks both
            // the amount and the balance.
            LossUnder_LTCG = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
            // Row 0, column 7 feeds the pass that runs last in both branches, so LossUnder_LTCG1
            // only sees what the other eight passes left of the balances.
            LossUnder_LTCG1 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            // Row 0, column 8 feeds a pass that may only draw on the balances from rows 8, 7 and 9
            // (Setoff_CYLoss8, Setoff_CYLoss7 and Setoff_CYLoss10).
            LossUnder_LTCG2 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
            // Row 0, column 9 feeds a pass limited to Setoff_CYLoss8, Setoff_CYLoss6 and
            // Setoff_CYLoss10. It runs after the column 10 pass, even though its column comes
            // earlier.
            LossUnder_LTCG3 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
            // Row 0, column 10 feeds a pass limited to Setoff_CYLoss7, Setoff_CYLoss6 and
            // Setoff_CYLoss10. It runs before the column 9 and 11 passes.
            LossUnder_LTCG4 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value);
            // Row 0, column 11 feeds a pass limited to Setoff_CYLoss8, Setoff_CYLoss7 and
            // Setoff_CYLoss6. It never draws on the row 9 balance.
            LossUnder_LTCG5 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value);
            // Blanks the allocation cells of rows 1 to 9 before anything is recomputed. A cell
            // that no step writes in this run then shows empty instead of keeping the figure from
            // an earlier call. Column 12 is left alone because it holds the balances read next.
            for (int i = 1, loopTo = 9; i <= loopTo; i++)
            {
                // The cells are cleared through Text, not set to 0. After the run, a blank cell
                // means no step touched it, and a cell showing 0 means some step ran and recorded
                // nothing.
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 11].Text = "";
            }

            Setoff_CYLoss1 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            Setoff_CYLoss2 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            Setoff_CYLoss3 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            Setoff_CYLoss4 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            Setoff_CYLoss5 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            Setoff_CYLoss6 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            Setoff_CYLoss7 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            Setoff_CYLoss8 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            // Row 9 feeds Setoff_CYLoss10. No balance is numbered 9, so row numbers and suffixes
            // only match for rows 1 to 8.
            Setoff_CYLoss10 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            // DataTable.Select filters dtOption on KeyName. Any match means the option row exists;
            // the filter is then run a second time to read its value.
            if (TPITRMod1.dtOption.Select("KeyName ='STCGApp'").Length > 0)
            {
                // When several rows share KeyName 'STCGApp', only the first returned row is used.
                // Its KeyValue is turned into text with ToString before the Boolean conversion.
                STCGApp = TPITRMod1.dtOption.Select("KeyName ='STCGApp'")[0]["KeyValue"].ToString();
            }
            else
            {
                // With no option row, the method acts as if the option were off and takes the else
                // branch.
                STCGApp = "False";
            }

            // Conversions.ToBoolean accepts "True" or "False" in any case and numeric text, where
            // nonzero means true; other text throws InvalidCastException. Both branches run the
            // same nine passes in the same order: columns 5, 4, 3, 6, 8, 10, 9, 11, then 7. The
            // only difference is how early Setoff_CYLoss4 is tried in the first three passes.
            if (Conversions.ToBoolean(STCGApp))
            {
                {
                    // This is the first pass with the option on. LossUnder_STCG draws on
                    // Setoff_CYLoss4, then 2, 8, 1, 7, 6, 5 and 10, writing into column 5. Because
                    // it runs first, it gets first claim on every balance it touches, and anything
                    // it takes is missing from all later passes.
                    if (LossUnder_STCG > 0)
                    {
                        // 20%
                        if (Setoff_CYLoss4 > 0)
                        {
                            // The test uses >=, so an exact match goes through the first arm. With
                            // Setoff_CYLoss4 = 400 and LossUnder_STCG = 400, the whole 400 is
                            // recorded and both end at 0.
                            if (Setoff_CYLoss4 >= LossUnder_STCG)
                            {
                                // The remaining amount fits in this balance. The full amount is
                                // recorded as taken from it, the balance keeps the difference for
                                // later passes, and the amount drops to 0. For example, a balance
                                // of 1000 against an amount of 300 records 300 and leaves 700.
                                sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = LossUnder_STCG;
                                Setoff_CYLoss4 = Setoff_CYLoss4 - (double)LossUnder_STCG;
                                LossUnder_STCG = 0;
                            }
                            else
                            {
                                // The balance is short. All of it is recorded, the shortfall
                                // carries on to the next source, and the balance is emptied. For
                                // example, a balance of 250 against an amount of 900 records 250
                                // and leaves 650 still to place.
                                sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = Setoff_CYLoss4;
                                LossUnder_STCG = LossUnder_STCG - (double)Setoff_CYLoss4;
                                Setoff_CYLoss4 = 0;
                            }
                        }

                        // Every step in this pass checks only that the balance is positive, not
                        // that anything is still needed. Once LossUnder_STCG reaches 0, a later
                        // positive balance still enters, passes the >= test against 0, and writes
                        // 0 into its cell. That cell then shows 0 instead of blank.
                        if (Setoff_CYLoss2 > 0)
                        {
                            if (Setoff_CYLoss2 >= LossUnder_STCG)
                            {
                                // Cell [2, 5] ends up holding the smaller of Setoff_CYLoss2 and
                                // whatever LossUnder_STCG still needs after Setoff_CYLoss4.
                                sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = LossUnder_STCG;
                                Setoff_CYLoss2 = Setoff_CYLoss2 - (double)LossUnder_STCG;
                                LossUnder_STCG = 0;
                            }
                            else
                            {
                                // Setoff_CYLoss2 is emptied here, so the column 3 and column 6
                                // passes, which also list row 2, skip it.
                                sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = Setoff_CYLoss2;
                                LossUnder_STCG = LossUnder_STCG - (double)Setoff_CYLoss2;
                                Setoff_CYLoss2 = 0;
                            }
                        }

                        // Setoff_CYLoss8 comes third, ahead of rows 1, 7 and 6. With
                        // Setoff_CYLoss8 = 500 and 800 still needed, cell [8, 5] gets 500 and 300
                        // moves on to Setoff_CYLoss1.
                        if (Setoff_CYLoss8 > 0)
                        {
                            if (Setoff_CYLoss8 >= LossUnder_STCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = (double)LossUnder_STCG;
                                Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_STCG);
                                LossUnder_STCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = (double)Setoff_CYLoss8;
                                LossUnder_STCG = (double)(LossUnder_STCG - Setoff_CYLoss8);
                                Setoff_CYLoss8 = 0;
                            }
                        }

                        // Setoff_CYLoss1 only sees what Setoff_CYLoss4, 2 and 8 left of the
                        // amount. If those covered it, this step still writes 0 into cell [1, 5]
                        // whenever Setoff_CYLoss1 is positive.
                        if (Setoff_CYLoss1 > 0)
                        {
                            if (Setoff_CYLoss1 >= LossUnder_STCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = LossUnder_STCG;
                                Setoff_CYLoss1 = Setoff_CYLoss1 - (double)LossUnder_STCG;
                                LossUnder_STCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = Setoff_CYLoss1;
                                LossUnder_STCG = LossUnder_STCG - (double)Setoff_CYLoss1;
                                Setoff_CYLoss1 = 0;
                            }
                        }

                        // Whatever Setoff_CYLoss7 gives up here is no longer available to the
                        // column 4, 3, 6, 8, 10, 11 and 7 passes, which all list row 7 as a
                        // source.
                        if (Setoff_CYLoss7 > 0)
                        {
                            if (Setoff_CYLoss7 >= LossUnder_STCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = (double)LossUnder_STCG;
                                Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_STCG);
                                LossUnder_STCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = (double)Setoff_CYLoss7;
                                LossUnder_STCG = (double)(LossUnder_STCG - Setoff_CYLoss7);
                                Setoff_CYLoss7 = 0;
                            }
                        }

                        // Setoff_CYLoss6 is shared with the column 4, 3, 6, 10, 9, 11 and 7
                        // passes, so an amount placed here reduces what each of them can take.
                        if (Setoff_CYLoss6 > 0)
                        {
                            if (Setoff_CYLoss6 >= LossUnder_STCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = (double)LossUnder_STCG;
                                Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_STCG);
                                LossUnder_STCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = (double)Setoff_CYLoss6;
                                LossUnder_STCG = (double)(LossUnder_STCG - Setoff_CYLoss6);
                                Setoff_CYLoss6 = 0;
                            }
                        }

                        // Setoff_CYLoss5 is next to last in this pass. It is also next to last,
                        // just before Setoff_CYLoss10, in the column 4 and column 3 passes.
                        if (Setoff_CYLoss5 > 0)
                        {
                            if (Setoff_CYLoss5 >= LossUnder_STCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = (double)LossUnder_STCG;
                                Setoff_CYLoss5 = Setoff_CYLoss5 - (double)LossUnder_STCG;
                                LossUnder_STCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = (double)Setoff_CYLoss5;
                                LossUnder_STCG = LossUnder_STCG - (double)Setoff_CYLoss5;
                                Setoff_CYLoss5 = 0;
                            }
                        }

                        // This is the last source for column 5. If LossUnder_STCG is still
                        // positive after it, the rest is not recorded anywhere, because there is
                        // no cell for an unplaced remainder.
                        if (Setoff_CYLoss10 > 0)
                        {
                            if (Setoff_CYLoss10 >= LossUnder_STCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = (double)LossUnder_STCG;
                                Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_STCG);
                                LossUnder_STCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = (double)Setoff_CYLoss10;
                                LossUnder_STCG = (double)(LossUnder_STCG - Setoff_CYLoss10);
                                Setoff_CYLoss10 = 0;
                            }
                        }
                    }

                    // This second pass fills column 4. Setoff_CYLoss11_36 draws on balances 3, 4,
                    // 8, 1, 7, 6, 5 and 10 in that order and never uses Setoff_CYLoss2. It runs
                    // after the column 5 pass, so most of these balances may already be reduced.
                    // Setoff_CYLoss3 is untouched by that pass and is tried first.
                    if (Setoff_CYLoss11_36 > 0)
                    {
                        // 15%
                        // 1,2,3,4

                        if (Setoff_CYLoss3 > 0)
                        {
                            // With Setoff_CYLoss3 = 700 and Setoff_CYLoss11_36 = 1000, the else
                            // arm runs. Cell [3, 4] gets 700, and 300 is left for Setoff_CYLoss4.
                            if (Setoff_CYLoss3 >= Setoff_CYLoss11_36)
                            {
                                // Cell [3, 4] takes the whole amount. Setoff_CYLoss3 keeps the
                                // difference, which the column 3, 6 and 7 passes can still use.
                                sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = (double)Setoff_CYLoss11_36;
                                Setoff_CYLoss3 = Setoff_CYLoss3 - (double)Setoff_CYLoss11_36;
                                Setoff_CYLoss11_36 = 0;
                            }
                            else
                            {
                                // Setoff_CYLoss3 is emptied here, so the column 3 and column 6
                                // passes skip their first step.
                                sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = (double)Setoff_CYLoss3;
                                Setoff_CYLoss11_36 = Setoff_CYLoss11_36 - (double)Setoff_CYLoss3;
                                Setoff_CYLoss3 = 0;
                            }
                        }

                        // With the option on, Setoff_CYLoss4 is the second source for column 4; in
                        // the else branch it comes sixth, after rows 8, 1, 7 and 6. It may already
                        // have been reduced by the column 5 pass, so only its remainder is offered
                        // here.
                        if (Setoff_CYLoss4 > 0)
                        {
                            if (Setoff_CYLoss4 >= Setoff_CYLoss11_36)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = (double)Setoff_CYLoss11_36;
                                Setoff_CYLoss4 = Setoff_CYLoss4 - (double)Setoff_CYLoss11_36;
                                Setoff_CYLoss11_36 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = (double)Setoff_CYLoss4;
                                Setoff_CYLoss11_36 = Setoff_CYLoss11_36 - (double)Setoff_CYLoss4;
                                Setoff_CYLoss4 = 0;
                            }
                        }

                        // The & operator on two bools evaluates both comparisons and is true only
                        // when both hold. Here it stops the step once Setoff_CYLoss11_36 is used
                        // up. The steps for rows 3, 4, 1 and 5 check only the balance, so they can
                        // write 0.
                        if (Setoff_CYLoss11_36 > 0 & Setoff_CYLoss8 > 0)
                        {
                            if (Setoff_CYLoss8 >= Setoff_CYLoss11_36)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = (double)Setoff_CYLoss11_36;
                                Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - Setoff_CYLoss11_36);
                                Setoff_CYLoss11_36 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = (double)Setoff_CYLoss8;
                                Setoff_CYLoss11_36 = (double)(Setoff_CYLoss11_36 - Setoff_CYLoss8);
                                Setoff_CYLoss8 = 0;
                            }
                        }

                        // Row 1 is checked on its balance alone. If Setoff_CYLoss11_36 is already
                        // 0, cell [1, 4] receives 0 and Setoff_CYLoss1 stays unchanged.
                        if (Setoff_CYLoss1 > 0)
                        {
                            if (Setoff_CYLoss1 >= Setoff_CYLoss11_36)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = (double)Setoff_CYLoss11_36;
                                Setoff_CYLoss1 = Setoff_CYLoss1 - (double)Setoff_CYLoss11_36;
                                Setoff_CYLoss11_36 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = (double)Setoff_CYLoss1;
                                Setoff_CYLoss11_36 = Setoff_CYLoss11_36 - (double)Setoff_CYLoss1;
                                Setoff_CYLoss1 = 0;
                            }
                        }

                        // Rows 7, 6 and 10 use the same double test. Once the amount is used up,
                        // their column 4 cells stay blank from the clearing loop.
                        if (Setoff_CYLoss11_36 > 0 & Setoff_CYLoss7 > 0)
                        {
                            if (Setoff_CYLoss7 >= Setoff_CYLoss11_36)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = (double)Setoff_CYLoss11_36;
                                Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - Setoff_CYLoss11_36);
                                Setoff_CYLoss11_36 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = (double)Setoff_CYLoss7;
                                Setoff_CYLoss11_36 = (double)(Setoff_CYLoss11_36 - Setoff_CYLoss7);
                                Setoff_CYLoss7 = 0;
                            }
                        }

                        // For example, Setoff_CYLoss6 = 200 with 500 still needed records 200 in
                        // [6, 4] and passes 300 on to Setoff_CYLoss5.
                        if (Setoff_CYLoss11_36 > 0 & Setoff_CYLoss6 > 0)
                        {
                            if (Setoff_CYLoss6 >= Setoff_CYLoss11_36)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = (double)Setoff_CYLoss11_36;
                                Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - Setoff_CYLoss11_36);
                                Setoff_CYLoss11_36 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = (double)Setoff_CYLoss6;
                                Setoff_CYLoss11_36 = (double)(Setoff_CYLoss11_36 - Setoff_CYLoss6);
                                Setoff_CYLoss6 = 0;
                            }
                        }

                        // Setoff_CYLoss5 writes to row 5 of column 4. Like rows 3, 4 and 1, its
                        // step is gated only by its balance.
                        if (Setoff_CYLoss5 > 0)
                        {
                            if (Setoff_CYLoss5 >= Setoff_CYLoss11_36)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = (double)Setoff_CYLoss11_36;
                                Setoff_CYLoss5 = (double)(Setoff_CYLoss5 - Setoff_CYLoss11_36);
                                Setoff_CYLoss11_36 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = (double)Setoff_CYLoss5;
                                Setoff_CYLoss11_36 = (double)(Setoff_CYLoss11_36 - Setoff_CYLoss5);
                                Setoff_CYLoss5 = 0;
                            }
                        }

                        // This is the last source for column 4. Any amount still positive after
                        // Setoff_CYLoss10 is dropped without being recorded.
                        if (Setoff_CYLoss11_36 > 0 & Setoff_CYLoss10 > 0)
                        {
                            if (Setoff_CYLoss10 >= Setoff_CYLoss11_36)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = (double)Setoff_CYLoss11_36;
                                Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - Setoff_CYLoss11_36);
                                Setoff_CYLoss11_36 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = (double)Setoff_CYLoss10;
                                Setoff_CYLoss11_36 = (double)(Setoff_CYLoss11_36 - Setoff_CYLoss10);
                                Setoff_CYLoss10 = 0;
                            }
                        }
                    }

                    // This third pass fills column 3. LossUnder_XMPT draws on balances 3, 4, 2, 8,
                    // 7, 6, 5 and 10 and skips Setoff_CYLoss1. It only sees what the column 5 and
                    // column 4 passes left; for instance, if the column 4 pass emptied
                    // Setoff_CYLoss3, the first step here is skipped.
                    if (LossUnder_XMPT > 0)
                    {
                        // ST - 15%
                        if (Setoff_CYLoss3 > 0)
                        {
                            // The steps for Setoff_CYLoss3, 4, 2 and 5 check only the balance, so
                            // they write 0 into column 3 once the amount is used up. The steps for
                            // 8, 7, 6 and 10 also check the amount and leave their cells blank in
                            // that case.
                            if (Setoff_CYLoss3 >= LossUnder_XMPT)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = (double)LossUnder_XMPT;
                                Setoff_CYLoss3 = (double)(Setoff_CYLoss3 - LossUnder_XMPT);
                                LossUnder_XMPT = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = (double)Setoff_CYLoss3;
                                LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss3);
                                Setoff_CYLoss3 = 0;
                            }
                        }

                        // Setoff_CYLoss4 is second here with the option on; the else branch moves
                        // it after row 6. Cell [4, 3] receives the smaller of Setoff_CYLoss4 and
                        // the remaining LossUnder_XMPT.
                        if (Setoff_CYLoss4 > 0)
                        {
                            if (Setoff_CYLoss4 >= LossUnder_XMPT)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = LossUnder_XMPT;
                                Setoff_CYLoss4 = Setoff_CYLoss4 - (double)LossUnder_XMPT;
                                LossUnder_XMPT = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = Setoff_CYLoss4;
                                LossUnder_XMPT = LossUnder_XMPT - (double)Setoff_CYLoss4;
                                Setoff_CYLoss4 = 0;
                            }
                        }

                        // Row 2's balance may have been cut by the column 5 pass, but the column 4
                        // pass never touches it.
                        if (Setoff_CYLoss2 > 0)
                        {
                            if (Setoff_CYLoss2 >= LossUnder_XMPT)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = (double)LossUnder_XMPT;
                                Setoff_CYLoss2 = (double)(Setoff_CYLoss2 - LossUnder_XMPT);
                                LossUnder_XMPT = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = (double)Setoff_CYLoss2;
                                LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss2);
                                Setoff_CYLoss2 = 0;
                            }
                        }

                        // For example, with 600 still needed and Setoff_CYLoss8 = 450, cell [8, 3]
                        // gets 450, 150 moves on to row 7, and Setoff_CYLoss8 is emptied for every
                        // later pass.
                        if (LossUnder_XMPT > 0 & Setoff_CYLoss8 > 0)
                        {
                            if (Setoff_CYLoss8 >= LossUnder_XMPT)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = (double)LossUnder_XMPT;
                                Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_XMPT);
                                LossUnder_XMPT = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = (double)Setoff_CYLoss8;
                                LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss8);
                                Setoff_CYLoss8 = 0;
                            }
                        }

                        if (LossUnder_XMPT > 0 & Setoff_CYLoss7 > 0)
                        {
                            if (Setoff_CYLoss7 >= LossUnder_XMPT)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = (double)LossUnder_XMPT;
                                Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_XMPT);
                                LossUnder_XMPT = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = (double)Setoff_CYLoss7;
                                LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss7);
                                Setoff_CYLoss7 = 0;
                            }
                        }

                        if (LossUnder_XMPT > 0 & Setoff_CYLoss6 > 0)
                        {
                            if (Setoff_CYLoss6 >= LossUnder_XMPT)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = (double)LossUnder_XMPT;
                                Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_XMPT);
                                LossUnder_XMPT = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = (double)Setoff_CYLoss6;
                                LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss6);
                                Setoff_CYLoss6 = 0;
                            }
                        }

                        // The Setoff_CYLoss5 step has no test on the amount. If LossUnder_XMPT is
                        // already 0 and the balance is positive, cell [5, 3] shows 0.
                        if (Setoff_CYLoss5 > 0)
                        {
                            if (Setoff_CYLoss5 >= LossUnder_XMPT)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = (double)LossUnder_XMPT;
                                Setoff_CYLoss5 = (double)(Setoff_CYLoss5 - LossUnder_XMPT);
                                LossUnder_XMPT = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = (double)Setoff_CYLoss5;
                                LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss5);
                                Setoff_CYLoss5 = 0;
                            }
                        }

                        // This is the last source for column 3. An amount left after
                        // Setoff_CYLoss10 is not recorded.
                        if (LossUnder_XMPT > 0 & Setoff_CYLoss10 > 0)
                        {
                            if (Setoff_CYLoss10 >= LossUnder_XMPT)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = (double)LossUnder_XMPT;
                                Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_XMPT);
                                LossUnder_XMPT = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = (double)Setoff_CYLoss10;
                                LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss10);
                                Setoff_CYLoss10 = 0;
                            }
                        }
                    }

                    // This fourth pass fills column 6. LossUnder_LTCG draws on balances 3, 8, 2,
                    // 1, 7, 6, 5 and 10 and never uses Setoff_CYLoss4. Every step checks both the
                    // amount and the balance, so once the amount is placed no further column 6
                    // cell is written. The order is the same in both branches of the option.
                    if (LossUnder_LTCG > 0)
                    {
                        // 20%

                        if (LossUnder_LTCG > 0 & Setoff_CYLoss3 > 0)
                        {
                            // For example, Setoff_CYLoss3 = 300 against 1000 needed records 300 in
                            // [3, 6] and leaves 700 for Setoff_CYLoss8.
                            if (Setoff_CYLoss3 >= LossUnder_LTCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = (double)LossUnder_LTCG;
                                Setoff_CYLoss3 = (double)(Setoff_CYLoss3 - LossUnder_LTCG);
                                LossUnder_LTCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = (double)Setoff_CYLoss3;
                                LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss3);
                                Setoff_CYLoss3 = 0;
                            }
                        }

                        // Setoff_CYLoss8 comes second here, ahead of row 2. This differs from
                        // columns 5 and 3, where row 2 is tried before row 8.
                        if (LossUnder_LTCG > 0 & Setoff_CYLoss8 > 0)
                        {
                            if (Setoff_CYLoss8 >= LossUnder_LTCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = (double)LossUnder_LTCG;
                                Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_LTCG);
                                LossUnder_LTCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = (double)Setoff_CYLoss8;
                                LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss8);
                                Setoff_CYLoss8 = 0;
                            }
                        }

                        // Row 2 is offered only what the column 5 and column 3 passes left of it.
                        if (LossUnder_LTCG > 0 & Setoff_CYLoss2 > 0)
                        {
                            if (Setoff_CYLoss2 >= LossUnder_LTCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = (double)LossUnder_LTCG;
                                Setoff_CYLoss2 = (double)(Setoff_CYLoss2 - LossUnder_LTCG);
                                LossUnder_LTCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = (double)Setoff_CYLoss2;
                                LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss2);
                                Setoff_CYLoss2 = 0;
                            }
                        }

                        // Row 1 was last touched by the column 5 and column 4 passes. Its
                        // remainder is split between this pass and the column 7 pass.
                        if (LossUnder_LTCG > 0 & Setoff_CYLoss1 > 0)
                        {
                            if (Setoff_CYLoss1 >= LossUnder_LTCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = (double)LossUnder_LTCG;
                                Setoff_CYLoss1 = (double)(Setoff_CYLoss1 - LossUnder_LTCG);
                                LossUnder_LTCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = (double)Setoff_CYLoss1;
                                LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss1);
                                Setoff_CYLoss1 = 0;
                            }
                        }

                        // For example, with 150 still needed and Setoff_CYLoss7 = 900, cell [7, 6]
                        // gets 150 and 750 stays in Setoff_CYLoss7 for columns 8, 10, 11 and 7.
                        if (LossUnder_LTCG > 0 & Setoff_CYLoss7 > 0)
                        {
                            if (Setoff_CYLoss7 >= LossUnder_LTCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = (double)LossUnder_LTCG;
                                Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_LTCG);
                                LossUnder_LTCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = (double)Setoff_CYLoss7;
                                LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss7);
                                Setoff_CYLoss7 = 0;
                            }
                        }

                        // If the amount was covered earlier, the combined test skips this step and
                        // cell [6, 6] is not written.
                        if (LossUnder_LTCG > 0 & Setoff_CYLoss6 > 0)
                        {
                            if (Setoff_CYLoss6 >= LossUnder_LTCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = (double)LossUnder_LTCG;
                                Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_LTCG);
                                LossUnder_LTCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = (double)Setoff_CYLoss6;
                                LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss6);
                                Setoff_CYLoss6 = 0;
                            }
                        }

                        // Setoff_CYLoss5 is used for the last time here. No later pass lists it.
                        if (LossUnder_LTCG > 0 & Setoff_CYLoss5 > 0)
                        {
                            if (Setoff_CYLoss5 >= LossUnder_LTCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = (double)LossUnder_LTCG;
                                Setoff_CYLoss5 = (double)(Setoff_CYLoss5 - LossUnder_LTCG);
                                LossUnder_LTCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = (double)Setoff_CYLoss5;
                                LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss5);
                                Setoff_CYLoss5 = 0;
                            }
                        }

                        // Last source for column 6. Anything still owed after Setoff_CYLoss10 is
                        // dropped.
                        if (LossUnder_LTCG > 0 & Setoff_CYLoss10 > 0)
                        {
                            if (Setoff_CYLoss10 >= LossUnder_LTCG)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = (double)LossUnder_LTCG;
                                Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_LTCG);
                                LossUnder_LTCG = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = (double)Setoff_CYLoss10;
                                LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss10);
                                Setoff_CYLoss10 = 0;
                            }
                        }
                    }

                    // This pass fills column 8, and LossUnder_LTCG2 can only draw on balances 8, 7
                    // and 10. Each step has an else that writes 0 when it is skipped, so with a
                    // positive starting amount all three cells end up holding a number. When
                    // LossUnder_LTCG2 starts at 0 or below, the block is skipped and they stay
                    // blank.
                    if (LossUnder_LTCG2 > 0)
                    {
                        // 30%

                        if (LossUnder_LTCG2 > 0 & Setoff_CYLoss8 > 0)
                        {
                            // Setoff_CYLoss8 is tried first. By now the column 5, 4, 3 and 6
                            // passes may have reduced it.
                            if (Setoff_CYLoss8 >= LossUnder_LTCG2)
                            {
                                // For example, Setoff_CYLoss8 = 2000 and LossUnder_LTCG2 = 500
                                // record 500 in [8, 8] and leave 1500 for the column 9, 11 and 7
                                // passes.
                                sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = (double)LossUnder_LTCG2;
                                Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_LTCG2);
                                LossUnder_LTCG2 = 0;
                            }
                            else
                            {
                                // In this arm Setoff_CYLoss8 is emptied, and the else arms of the
                                // column 9 and 11 passes then write 0 into their row 8 cells.
                                sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = (double)Setoff_CYLoss8;
                                LossUnder_LTCG2 = (double)(LossUnder_LTCG2 - Setoff_CYLoss8);
                                Setoff_CYLoss8 = 0;
                            }
                        }

                        else
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;

                        // Row 7 gets whatever row 8 left. If row 8 covered everything, the else
                        // below writes 0 into [7, 8] even when Setoff_CYLoss7 is positive.
                        if (LossUnder_LTCG2 > 0 & Setoff_CYLoss7 > 0)
                        {
                            if (Setoff_CYLoss7 >= LossUnder_LTCG2)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = (double)LossUnder_LTCG2;
                                Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_LTCG2);
                                LossUnder_LTCG2 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = (double)Setoff_CYLoss7;
                                LossUnder_LTCG2 = (double)(LossUnder_LTCG2 - Setoff_CYLoss7);
                                Setoff_CYLoss7 = 0;
                            }
                        }

                        else
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;

                        // This is the last source for column 8. An amount left after
                        // Setoff_CYLoss10 is not recorded.
                        if (LossUnder_LTCG2 > 0 & Setoff_CYLoss10 > 0)
                        {
                            if (Setoff_CYLoss10 >= LossUnder_LTCG2)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = (double)LossUnder_LTCG2;
                                Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_LTCG2);
                                LossUnder_LTCG2 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = (double)Setoff_CYLoss10;
                                LossUnder_LTCG2 = (double)(LossUnder_LTCG2 - Setoff_CYLoss10);
                                Setoff_CYLoss10 = 0;
                            }
                        }

                        else
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                    }

                    // This pass fills column 10 from balances 7, 6 and 10, with the same else arms
                    // that write 0. It runs before the column 9 and 11 passes, so its claims on
                    // rows 6, 7 and 10 come first even though column 10 comes later in the grid.
                    if (LossUnder_LTCG4 > 0)
                    {
                        // 35%
                        // 10

                        if (LossUnder_LTCG4 > 0 & Setoff_CYLoss7 > 0)
                        {
                            // For example, Setoff_CYLoss7 = 100 against 400 needed records 100 in
                            // [7, 10], leaves 300, and empties row 7 for the column 11 and 7
                            // passes.
                            if (Setoff_CYLoss7 >= LossUnder_LTCG4)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = (double)LossUnder_LTCG4;
                                Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_LTCG4);
                                LossUnder_LTCG4 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = (double)Setoff_CYLoss7;
                                LossUnder_LTCG4 = (double)(LossUnder_LTCG4 - Setoff_CYLoss7);
                                Setoff_CYLoss7 = 0;
                            }
                        }

                        else
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;

                        // Setoff_CYLoss6 is shared with the column 9, 11 and 7 passes that follow,
                        // so what is placed here reduces what they can take.
                        if (LossUnder_LTCG4 > 0 & Setoff_CYLoss6 > 0)
                        {
                            if (Setoff_CYLoss6 >= LossUnder_LTCG4)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = (double)LossUnder_LTCG4;
                                Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_LTCG4);
                                LossUnder_LTCG4 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = (double)Setoff_CYLoss6;
                                LossUnder_LTCG4 = (double)(LossUnder_LTCG4 - Setoff_CYLoss6);
                                Setoff_CYLoss6 = 0;
                            }
                        }

                        else
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;

                        // This is the last source for column 10. If both earlier steps already
                        // covered the amount, this step writes 0 into [9, 10].
                        if (LossUnder_LTCG4 > 0 & Setoff_CYLoss10 > 0)
                        {
                            if (Setoff_CYLoss10 >= LossUnder_LTCG4)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = (double)LossUnder_LTCG4;
                                Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_LTCG4);
                                LossUnder_LTCG4 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = (double)Setoff_CYLoss10;
                                LossUnder_LTCG4 = (double)(LossUnder_LTCG4 - Setoff_CYLoss10);
                                Setoff_CYLoss10 = 0;
                            }
                        }

                        else
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                    }

                    // This pass fills column 9 from balances 8, 6 and 10. It runs after the column
                    // 10 pass, so rows 6 and 10 hold only what LossUnder_LTCG4 left of them.
                    if (LossUnder_LTCG3 > 0)
                    {
                        // 15
                        if (LossUnder_LTCG3 > 0 & Setoff_CYLoss8 > 0)
                        {
                            // For example, with Setoff_CYLoss8 = 0 the combined test fails, [8, 9]
                            // gets 0 from the else, and the whole amount moves on to
                            // Setoff_CYLoss6.
                            if (Setoff_CYLoss8 >= LossUnder_LTCG3)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = (double)LossUnder_LTCG3;
                                Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_LTCG3);
                                LossUnder_LTCG3 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = (double)Setoff_CYLoss8;
                                LossUnder_LTCG3 = (double)(LossUnder_LTCG3 - Setoff_CYLoss8);
                                Setoff_CYLoss8 = 0;
                            }
                        }

                        else
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;


                        // Row 6 step. The skipped case writes 0 into [6, 9].
                        if (LossUnder_LTCG3 > 0 & Setoff_CYLoss6 > 0)
                        {
                            if (Setoff_CYLoss6 >= LossUnder_LTCG3)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = (double)LossUnder_LTCG3;
                                Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_LTCG3);
                                LossUnder_LTCG3 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = (double)Setoff_CYLoss6;
                                LossUnder_LTCG3 = (double)(LossUnder_LTCG3 - Setoff_CYLoss6);
                                Setoff_CYLoss6 = 0;
                            }
                        }

                        else
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;

                        // This is the last source for column 9. An amount left after it is
                        // dropped.
                        if (LossUnder_LTCG3 > 0 & Setoff_CYLoss10 > 0)
                        {
                            if (Setoff_CYLoss10 >= LossUnder_LTCG3)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = (double)LossUnder_LTCG3;
                                Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_LTCG3);
                                LossUnder_LTCG3 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = (double)Setoff_CYLoss10;
                                LossUnder_LTCG3 = (double)(LossUnder_LTCG3 - Setoff_CYLoss10);
                                Setoff_CYLoss10 = 0;
                            }
                        }

                        else
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                    }

                    // This pass fills column 11 from balances 8, 7 and 6. Unlike the column 8, 10
                    // and 9 passes, it has no row 9 step, so row 9 of column 11 stays blank.
                    if (LossUnder_LTCG5 > 0)
                    {
                        // 20
                        if (LossUnder_LTCG5 > 0 & Setoff_CYLoss8 > 0)
                        {
                            // For example, Setoff_CYLoss8 = 50 with 300 needed records 50 in [8,
                            // 11] and leaves 250 for Setoff_CYLoss7.
                            if (Setoff_CYLoss8 >= LossUnder_LTCG5)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = (double)LossUnder_LTCG5;
                                Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_LTCG5);
                                LossUnder_LTCG5 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = (double)Setoff_CYLoss8;
                                LossUnder_LTCG5 = (double)(LossUnder_LTCG5 - Setoff_CYLoss8);
                                Setoff_CYLoss8 = 0;
                            }
                        }

                        else
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;

                        // Row 7 holds only what the column 5, 4, 3, 6, 8 and 10 passes left of it.
                        if (LossUnder_LTCG5 > 0 & Setoff_CYLoss7 > 0)
                        {
                            if (Setoff_CYLoss7 >= LossUnder_LTCG5)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = (double)LossUnder_LTCG5;
                                Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_LTCG5);
                                LossUnder_LTCG5 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = (double)Setoff_CYLoss7;
                                LossUnder_LTCG5 = (double)(LossUnder_LTCG5 - Setoff_CYLoss7);
                                Setoff_CYLoss7 = 0;
                            }
                        }

                        else
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;

                        // This is the last source for column 11. Anything still needed after
                        // Setoff_CYLoss6 goes unrecorded.
                        if (LossUnder_LTCG5 > 0 & Setoff_CYLoss6 > 0)
                        {
                            if (Setoff_CYLoss6 >= LossUnder_LTCG5)
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = (double)LossUnder_LTCG5;
                                Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_LTCG5);
                                LossUnder_LTCG5 = 0;
                            }
                            else
                            {
                                sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = (double)Setoff_CYLoss6;
                                LossUnder_LTCG5 = (double)(LossUnder_LTCG5 - Setoff_CYLoss6);
                                Setoff_CYLoss6 = 0;
                            }
                        }

                        else
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                    }

                    // This last pass fills column 7, and only what all eight earlier passes left
                    // of the balances is available to it. The block is entered only when
                    // LossUnder_LTCG1 is positive, but none of its steps checks the balance or the
                    // amount. Every step therefore writes its cell: once LossUnder_LTCG1 reaches
                    // 0, each later step with a balance of 0 or more records 0 and subtracts 0.
                    if (LossUnder_LTCG1 > 0)
                    {
                        // With Setoff_CYLoss3 = 0, the else arm runs. Cell [3, 7] records 0 and
                        // LossUnder_LTCG1 is unchanged.
                        if (Setoff_CYLoss3 >= LossUnder_LTCG1)
                        {
                            // For example, Setoff_CYLoss3 = 800 and LossUnder_LTCG1 = 300 record
                            // 300 in [3, 7] and leave 500 in Setoff_CYLoss3, which no later step
                            // uses.
                            sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = (double)LossUnder_LTCG1;
                            Setoff_CYLoss3 = (double)(Setoff_CYLoss3 - LossUnder_LTCG1);
                            LossUnder_LTCG1 = 0;
                        }
                        else
                        {
                            // The balance is short: all of Setoff_CYLoss3 is recorded, and the
                            // rest of LossUnder_LTCG1 moves on.
                            sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = (double)Setoff_CYLoss3;
                            LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss3);
                            Setoff_CYLoss3 = 0;
                        }

                        if (Setoff_CYLoss8 >= LossUnder_LTCG1)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = (double)LossUnder_LTCG1;
                            Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_LTCG1);
                            LossUnder_LTCG1 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = (double)Setoff_CYLoss3;
                            LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss8);
                            Setoff_CYLoss8 = 0;
                        }

                        if (Setoff_CYLoss8 >= LossUnder_LTCG1)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = (double)LossUnder_LTCG1;
                            Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_LTCG1);
                            LossUnder_LTCG1 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = (double)Setoff_CYLoss8;
                            LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss8);
                            Setoff_CYLoss8 = 0;
                        }

                        // For example, with 300 still needed and Setoff_CYLoss1 = 1000, cell [1,
                        // 7] gets 300 and 700 is left unused, since no step after this one draws
                        // on row 1.
                        if (Setoff_CYLoss1 >= LossUnder_LTCG1)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = (double)LossUnder_LTCG1;
                            Setoff_CYLoss1 = (double)(Setoff_CYLoss1 - LossUnder_LTCG1);
                            LossUnder_LTCG1 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = (double)Setoff_CYLoss1;
                            LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss1);
                            Setoff_CYLoss1 = 0;
                        }

                        // Row 7 step. Any later step gets 0 from the amount once this step covers
                        // it.
                        if (Setoff_CYLoss7 >= LossUnder_LTCG1)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = (double)LossUnder_LTCG1;
                            Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_LTCG1);
                            LossUnder_LTCG1 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = (double)Setoff_CYLoss7;
                            LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss7);
                            Setoff_CYLoss7 = 0;
                        }

                        // Row 6 step. This is the final use of Setoff_CYLoss6 in the method.
                        if (Setoff_CYLoss6 >= LossUnder_LTCG1)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = (double)LossUnder_LTCG1;
                            Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_LTCG1);
                            LossUnder_LTCG1 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = (double)Setoff_CYLoss6;
                            LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss6);
                            Setoff_CYLoss6 = 0;
                        }

                        // Setoff_CYLoss4 comes late here. By now the column 5, 4 and 3 passes may
                        // have used it up, in which case [4, 7] records 0.
                        if (Setoff_CYLoss4 >= LossUnder_LTCG1)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = (double)LossUnder_LTCG1;
                            Setoff_CYLoss4 = (double)(Setoff_CYLoss4 - LossUnder_LTCG1);
                            LossUnder_LTCG1 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = (double)Setoff_CYLoss4;
                            LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss4);
                            Setoff_CYLoss4 = 0;
                        }

                        // This is the last step of the last pass. LossUnder_LTCG1 left after
                        // Setoff_CYLoss10 is dropped, and no remaining balance is written back.
                        if (Setoff_CYLoss10 >= LossUnder_LTCG1)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = (double)LossUnder_LTCG1;
                            Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_LTCG1);
                            LossUnder_LTCG1 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = (double)Setoff_CYLoss10;
                            LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss10);
                            Setoff_CYLoss10 = 0;
                        }
                    }
                }
            }
            else
            {
                // 20%
                if (LossUnder_STCG > 0)
                {
                    // With the option off, column 5 draws on balances 2, 8, 1, 7, 6, 4, 5 and 10,
                    // so Setoff_CYLoss4 drops from first to sixth. For example, with
                    // Setoff_CYLoss4 = 1000, Setoff_CYLoss2 = 400, rows 8, 1, 7 and 6 at 0, and
                    // LossUnder_STCG = 600, 400 comes from row 2 and 200 from Setoff_CYLoss4. With
                    // the option on, all 600 would have come from Setoff_CYLoss4.
                    if (Setoff_CYLoss2 > 0)
                    {
                        if (Setoff_CYLoss2 >= LossUnder_STCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = LossUnder_STCG;
                            Setoff_CYLoss2 = Setoff_CYLoss2 - (double)LossUnder_STCG;
                            LossUnder_STCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = Setoff_CYLoss2;
                            LossUnder_STCG = LossUnder_STCG - (double)Setoff_CYLoss2;
                            Setoff_CYLoss2 = 0;
                        }
                    }

                    // Row 8 is second in this order. As in the other branch, every column 5 step
                    // checks only the balance, so a covered amount still writes 0 into later
                    // cells.
                    if (Setoff_CYLoss8 > 0)
                    {
                        if (Setoff_CYLoss8 >= LossUnder_STCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = (double)LossUnder_STCG;
                            Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_STCG);
                            LossUnder_STCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = (double)Setoff_CYLoss8;
                            LossUnder_STCG = (double)(LossUnder_STCG - Setoff_CYLoss8);
                            Setoff_CYLoss8 = 0;
                        }
                    }

                    // Setoff_CYLoss1 is third here. For example, with 250 still needed and
                    // Setoff_CYLoss1 = 100, [1, 5] gets 100 and 150 moves on to row 7.
                    if (Setoff_CYLoss1 > 0)
                    {
                        if (Setoff_CYLoss1 >= LossUnder_STCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = LossUnder_STCG;
                            Setoff_CYLoss1 = Setoff_CYLoss1 - (double)LossUnder_STCG;
                            LossUnder_STCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = Setoff_CYLoss1;
                            LossUnder_STCG = LossUnder_STCG - (double)Setoff_CYLoss1;
                            Setoff_CYLoss1 = 0;
                        }
                    }

                    // Row 7 step. Its remainder goes on to the column 4, 3, 6, 8, 10, 11 and 7
                    // passes.
                    if (Setoff_CYLoss7 > 0)
                    {
                        if (Setoff_CYLoss7 >= LossUnder_STCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = (double)LossUnder_STCG;
                            Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_STCG);
                            LossUnder_STCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = (double)Setoff_CYLoss7;
                            LossUnder_STCG = (double)(LossUnder_STCG - Setoff_CYLoss7);
                            Setoff_CYLoss7 = 0;
                        }
                    }

                    // Row 6 step. It is the last balance tried before Setoff_CYLoss4 in this
                    // order.
                    if (Setoff_CYLoss6 > 0)
                    {
                        if (Setoff_CYLoss6 >= LossUnder_STCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = (double)LossUnder_STCG;
                            Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_STCG);
                            LossUnder_STCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = (double)Setoff_CYLoss6;
                            LossUnder_STCG = (double)(LossUnder_STCG - Setoff_CYLoss6);
                            Setoff_CYLoss6 = 0;
                        }
                    }

                    // Setoff_CYLoss4 is reached only after rows 2, 8, 1, 7 and 6. Like every step
                    // in this pass, it checks the balance alone.
                    if (Setoff_CYLoss4 > 0)
                    {
                        if (Setoff_CYLoss4 >= LossUnder_STCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = (double)LossUnder_STCG;
                            Setoff_CYLoss4 = Setoff_CYLoss4 - (double)LossUnder_STCG;
                            LossUnder_STCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = (double)Setoff_CYLoss4;
                            LossUnder_STCG = (double)(LossUnder_STCG - Setoff_CYLoss4);
                            Setoff_CYLoss4 = 0;
                        }
                    }

                    // Setoff_CYLoss5 step. In this order it still sits just before
                    // Setoff_CYLoss10.
                    if (Setoff_CYLoss5 > 0)
                    {
                        if (Setoff_CYLoss5 >= LossUnder_STCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = (double)LossUnder_STCG;
                            Setoff_CYLoss5 = (double)(Setoff_CYLoss5 - LossUnder_STCG);
                            LossUnder_STCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = (double)Setoff_CYLoss5;
                            LossUnder_STCG = (double)(LossUnder_STCG - Setoff_CYLoss5);
                            Setoff_CYLoss5 = 0;
                        }
                    }

                    // This is the last source for column 5 with the option off. An amount left
                    // after it is not recorded.
                    if (Setoff_CYLoss10 > 0)
                    {
                        if (Setoff_CYLoss10 >= LossUnder_STCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = (double)LossUnder_STCG;
                            Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_STCG);
                            LossUnder_STCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = (double)Setoff_CYLoss10;
                            LossUnder_STCG = (double)(LossUnder_STCG - Setoff_CYLoss10);
                            Setoff_CYLoss10 = 0;
                        }
                    }
                }

                // With the option off, column 4 uses the order 3, 8, 1, 7, 6, 4, 5, 10, so
                // Setoff_CYLoss4 again waits behind rows 8, 1, 7 and 6. Row 2 is still never used
                // for this column.
                if (Setoff_CYLoss11_36 > 0)
                {
                    // 15%
                    // 1,2,3,4

                    if (Setoff_CYLoss3 > 0)
                    {
                        if (Setoff_CYLoss3 >= Setoff_CYLoss11_36)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = (double)Setoff_CYLoss11_36;
                            Setoff_CYLoss3 = Setoff_CYLoss3 - (double)Setoff_CYLoss11_36;
                            Setoff_CYLoss11_36 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = (double)Setoff_CYLoss3;
                            Setoff_CYLoss11_36 = Setoff_CYLoss11_36 - (double)Setoff_CYLoss3;
                            Setoff_CYLoss3 = 0;
                        }
                    }

                    // The combined test applies to rows 8, 7, 6 and 10 here, as in the other
                    // branch. Rows 3, 1, 4 and 5 can still write 0 once the amount is placed.
                    if (Setoff_CYLoss11_36 > 0 & Setoff_CYLoss8 > 0)
                    {
                        if (Setoff_CYLoss8 >= Setoff_CYLoss11_36)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = (double)Setoff_CYLoss11_36;
                            Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - Setoff_CYLoss11_36);
                            Setoff_CYLoss11_36 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = (double)Setoff_CYLoss8;
                            Setoff_CYLoss11_36 = (double)(Setoff_CYLoss11_36 - Setoff_CYLoss8);
                            Setoff_CYLoss8 = 0;
                        }
                    }

                    // For example, with Setoff_CYLoss11_36 already 0, a positive Setoff_CYLoss1
                    // writes 0 into [1, 4].
                    if (Setoff_CYLoss1 > 0)
                    {
                        if (Setoff_CYLoss1 >= Setoff_CYLoss11_36)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = (double)Setoff_CYLoss11_36;
                            Setoff_CYLoss1 = Setoff_CYLoss1 - (double)Setoff_CYLoss11_36;
                            Setoff_CYLoss11_36 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = (double)Setoff_CYLoss1;
                            Setoff_CYLoss11_36 = Setoff_CYLoss11_36 - (double)Setoff_CYLoss1;
                            Setoff_CYLoss1 = 0;
                        }
                    }

                    if (Setoff_CYLoss11_36 > 0 & Setoff_CYLoss7 > 0)
                    {
                        if (Setoff_CYLoss7 >= Setoff_CYLoss11_36)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = (double)Setoff_CYLoss11_36;
                            Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - Setoff_CYLoss11_36);
                            Setoff_CYLoss11_36 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = (double)Setoff_CYLoss7;
                            Setoff_CYLoss11_36 = (double)(Setoff_CYLoss11_36 - Setoff_CYLoss7);
                            Setoff_CYLoss7 = 0;
                        }
                    }

                    if (Setoff_CYLoss11_36 > 0 & Setoff_CYLoss6 > 0)
                    {
                        if (Setoff_CYLoss6 >= Setoff_CYLoss11_36)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = (double)Setoff_CYLoss11_36;
                            Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - Setoff_CYLoss11_36);
                            Setoff_CYLoss11_36 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = (double)Setoff_CYLoss6;
                            Setoff_CYLoss11_36 = (double)(Setoff_CYLoss11_36 - Setoff_CYLoss6);
                            Setoff_CYLoss6 = 0;
                        }
                    }

                    // Setoff_CYLoss4 is sixth for column 4. It sees only what the column 5 pass
                    // and rows 3, 8, 1, 7 and 6 did not take.
                    if (Setoff_CYLoss4 > 0)
                    {
                        if (Setoff_CYLoss4 >= Setoff_CYLoss11_36)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = (double)Setoff_CYLoss11_36;
                            Setoff_CYLoss4 = Setoff_CYLoss4 - (double)Setoff_CYLoss11_36;
                            Setoff_CYLoss11_36 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = (double)Setoff_CYLoss4;
                            Setoff_CYLoss11_36 = (double)(Setoff_CYLoss11_36 - Setoff_CYLoss4);
                            Setoff_CYLoss4 = 0;
                        }
                    }

                    // Setoff_CYLoss5 writes to row 5 of column 4. It is checked on its balance
                    // alone.
                    if (Setoff_CYLoss5 > 0)
                    {
                        if (Setoff_CYLoss5 >= Setoff_CYLoss11_36)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = (double)Setoff_CYLoss11_36;
                            Setoff_CYLoss5 = (double)(Setoff_CYLoss5 - Setoff_CYLoss11_36);
                            Setoff_CYLoss11_36 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = (double)Setoff_CYLoss5;
                            Setoff_CYLoss11_36 = (double)(Setoff_CYLoss11_36 - Setoff_CYLoss5);
                            Setoff_CYLoss5 = 0;
                        }
                    }

                    // This is the last column 4 source. An amount left after Setoff_CYLoss10 is
                    // dropped.
                    if (Setoff_CYLoss11_36 > 0 & Setoff_CYLoss10 > 0)
                    {
                        if (Setoff_CYLoss10 >= Setoff_CYLoss11_36)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = (double)Setoff_CYLoss11_36;
                            Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - Setoff_CYLoss11_36);
                            Setoff_CYLoss11_36 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = (double)Setoff_CYLoss10;
                            Setoff_CYLoss11_36 = (double)(Setoff_CYLoss11_36 - Setoff_CYLoss10);
                            Setoff_CYLoss10 = 0;
                        }
                    }
                }

                // With the option off, column 3 draws on balances 3, 2, 8, 7, 6, 4, 5 and 10.
                // Setoff_CYLoss4 moves from second to sixth, and Setoff_CYLoss1 is still never
                // used.
                if (LossUnder_XMPT > 0)
                {
                    // ST - 15%
                    if (Setoff_CYLoss3 > 0)
                    {
                        if (Setoff_CYLoss3 >= LossUnder_XMPT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = (double)LossUnder_XMPT;
                            Setoff_CYLoss3 = (double)(Setoff_CYLoss3 - LossUnder_XMPT);
                            LossUnder_XMPT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = (double)Setoff_CYLoss3;
                            LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss3);
                            Setoff_CYLoss3 = 0;
                        }
                    }

                    // Row 2 comes right after row 3. The column 5 pass may already have emptied
                    // it.
                    if (Setoff_CYLoss2 > 0)
                    {
                        if (Setoff_CYLoss2 >= LossUnder_XMPT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = (double)LossUnder_XMPT;
                            Setoff_CYLoss2 = (double)(Setoff_CYLoss2 - LossUnder_XMPT);
                            LossUnder_XMPT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = (double)Setoff_CYLoss2;
                            LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss2);
                            Setoff_CYLoss2 = 0;
                        }
                    }

                    // For example, with 700 still needed and Setoff_CYLoss8 = 200, [8, 3] gets 200
                    // and 500 moves on to row 7.
                    if (LossUnder_XMPT > 0 & Setoff_CYLoss8 > 0)
                    {
                        if (Setoff_CYLoss8 >= LossUnder_XMPT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = (double)LossUnder_XMPT;
                            Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_XMPT);
                            LossUnder_XMPT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = (double)Setoff_CYLoss8;
                            LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss8);
                            Setoff_CYLoss8 = 0;
                        }
                    }

                    if (LossUnder_XMPT > 0 & Setoff_CYLoss7 > 0)
                    {
                        if (Setoff_CYLoss7 >= LossUnder_XMPT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = (double)LossUnder_XMPT;
                            Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_XMPT);
                            LossUnder_XMPT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = (double)Setoff_CYLoss7;
                            LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss7);
                            Setoff_CYLoss7 = 0;
                        }
                    }

                    if (LossUnder_XMPT > 0 & Setoff_CYLoss6 > 0)
                    {
                        if (Setoff_CYLoss6 >= LossUnder_XMPT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = (double)LossUnder_XMPT;
                            Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_XMPT);
                            LossUnder_XMPT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = (double)Setoff_CYLoss6;
                            LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss6);
                            Setoff_CYLoss6 = 0;
                        }
                    }

                    // Setoff_CYLoss4 follows rows 3, 2, 8, 7 and 6 here. Its step checks only the
                    // balance, so it may write 0 into [4, 3].
                    if (Setoff_CYLoss4 > 0)
                    {
                        if (Setoff_CYLoss4 >= LossUnder_XMPT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = (double)LossUnder_XMPT;
                            Setoff_CYLoss4 = Setoff_CYLoss4 - (double)LossUnder_XMPT;
                            LossUnder_XMPT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = (double)Setoff_CYLoss4;
                            LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss4);
                            Setoff_CYLoss4 = 0;
                        }
                    }

                    // Setoff_CYLoss5 is used for column 3 here and for column 6 once more below,
                    // then never again.
                    if (Setoff_CYLoss5 > 0)
                    {
                        if (Setoff_CYLoss5 >= LossUnder_XMPT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = (double)LossUnder_XMPT;
                            Setoff_CYLoss5 = (double)(Setoff_CYLoss5 - LossUnder_XMPT);
                            LossUnder_XMPT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = (double)Setoff_CYLoss5;
                            LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss5);
                            Setoff_CYLoss5 = 0;
                        }
                    }

                    // This is the last column 3 source. An amount left over is not recorded.
                    if (LossUnder_XMPT > 0 & Setoff_CYLoss10 > 0)
                    {
                        if (Setoff_CYLoss10 >= LossUnder_XMPT)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = (double)LossUnder_XMPT;
                            Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_XMPT);
                            LossUnder_XMPT = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = (double)Setoff_CYLoss10;
                            LossUnder_XMPT = (double)(LossUnder_XMPT - Setoff_CYLoss10);
                            Setoff_CYLoss10 = 0;
                        }
                    }
                }

                // From column 6 onward the option makes no difference. This pass and the column 8,
                // 10, 9, 11 and 7 passes below match the ones above step for step. The balances
                // they start from can still differ, because the earlier passes took from
                // Setoff_CYLoss4 and its neighbours in a different order.
                if (LossUnder_LTCG > 0)
                {
                    // 20%

                    if (LossUnder_LTCG > 0 & Setoff_CYLoss3 > 0)
                    {
                        if (Setoff_CYLoss3 >= LossUnder_LTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = (double)LossUnder_LTCG;
                            Setoff_CYLoss3 = (double)(Setoff_CYLoss3 - LossUnder_LTCG);
                            LossUnder_LTCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = (double)Setoff_CYLoss3;
                            LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss3);
                            Setoff_CYLoss3 = 0;
                        }
                    }

                    if (LossUnder_LTCG > 0 & Setoff_CYLoss8 > 0)
                    {
                        if (Setoff_CYLoss8 >= LossUnder_LTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = (double)LossUnder_LTCG;
                            Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_LTCG);
                            LossUnder_LTCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = (double)Setoff_CYLoss8;
                            LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss8);
                            Setoff_CYLoss8 = 0;
                        }
                    }

                    if (LossUnder_LTCG > 0 & Setoff_CYLoss2 > 0)
                    {
                        if (Setoff_CYLoss2 >= LossUnder_LTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = (double)LossUnder_LTCG;
                            Setoff_CYLoss2 = (double)(Setoff_CYLoss2 - LossUnder_LTCG);
                            LossUnder_LTCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = (double)Setoff_CYLoss2;
                            LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss2);
                            Setoff_CYLoss2 = 0;
                        }
                    }

                    if (LossUnder_LTCG > 0 & Setoff_CYLoss1 > 0)
                    {
                        if (Setoff_CYLoss1 >= LossUnder_LTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = (double)LossUnder_LTCG;
                            Setoff_CYLoss1 = (double)(Setoff_CYLoss1 - LossUnder_LTCG);
                            LossUnder_LTCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = (double)Setoff_CYLoss1;
                            LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss1);
                            Setoff_CYLoss1 = 0;
                        }
                    }

                    if (LossUnder_LTCG > 0 & Setoff_CYLoss7 > 0)
                    {
                        if (Setoff_CYLoss7 >= LossUnder_LTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = (double)LossUnder_LTCG;
                            Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_LTCG);
                            LossUnder_LTCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = (double)Setoff_CYLoss7;
                            LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss7);
                            Setoff_CYLoss7 = 0;
                        }
                    }

                    if (LossUnder_LTCG > 0 & Setoff_CYLoss6 > 0)
                    {
                        if (Setoff_CYLoss6 >= LossUnder_LTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = (double)LossUnder_LTCG;
                            Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_LTCG);
                            LossUnder_LTCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = (double)Setoff_CYLoss6;
                            LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss6);
                            Setoff_CYLoss6 = 0;
                        }
                    }

                    if (LossUnder_LTCG > 0 & Setoff_CYLoss5 > 0)
                    {
                        if (Setoff_CYLoss5 >= LossUnder_LTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = (double)LossUnder_LTCG;
                            Setoff_CYLoss5 = (double)(Setoff_CYLoss5 - LossUnder_LTCG);
                            LossUnder_LTCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = (double)Setoff_CYLoss5;
                            LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss5);
                            Setoff_CYLoss5 = 0;
                        }
                    }

                    if (LossUnder_LTCG > 0 & Setoff_CYLoss10 > 0)
                    {
                        if (Setoff_CYLoss10 >= LossUnder_LTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = (double)LossUnder_LTCG;
                            Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_LTCG);
                            LossUnder_LTCG = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = (double)Setoff_CYLoss10;
                            LossUnder_LTCG = (double)(LossUnder_LTCG - Setoff_CYLoss10);
                            Setoff_CYLoss10 = 0;
                        }
                    }
                }

                // This column 8 pass draws on balances 8, 7 and 10. Its else arms write 0 into any
                // row it skips.
                if (LossUnder_LTCG2 > 0)
                {
                    // 30%

                    if (LossUnder_LTCG2 > 0 & Setoff_CYLoss8 > 0)
                    {
                        if (Setoff_CYLoss8 >= LossUnder_LTCG2)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = (double)LossUnder_LTCG2;
                            Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_LTCG2);
                            LossUnder_LTCG2 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = (double)Setoff_CYLoss8;
                            LossUnder_LTCG2 = (double)(LossUnder_LTCG2 - Setoff_CYLoss8);
                            Setoff_CYLoss8 = 0;
                        }
                    }

                    else
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;

                    if (LossUnder_LTCG2 > 0 & Setoff_CYLoss7 > 0)
                    {
                        if (Setoff_CYLoss7 >= LossUnder_LTCG2)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = (double)LossUnder_LTCG2;
                            Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_LTCG2);
                            LossUnder_LTCG2 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = (double)Setoff_CYLoss7;
                            LossUnder_LTCG2 = (double)(LossUnder_LTCG2 - Setoff_CYLoss7);
                            Setoff_CYLoss7 = 0;
                        }
                    }

                    else
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;

                    if (LossUnder_LTCG2 > 0 & Setoff_CYLoss10 > 0)
                    {
                        if (Setoff_CYLoss10 >= LossUnder_LTCG2)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = (double)LossUnder_LTCG2;
                            Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_LTCG2);
                            LossUnder_LTCG2 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = (double)Setoff_CYLoss10;
                            LossUnder_LTCG2 = (double)(LossUnder_LTCG2 - Setoff_CYLoss10);
                            Setoff_CYLoss10 = 0;
                        }
                    }

                    else
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                }

                // This column 10 pass draws on balances 7, 6 and 10. It runs before columns 9 and
                // 11, so it claims those balances first.
                if (LossUnder_LTCG4 > 0)
                {
                    // 35%
                    // 10

                    if (LossUnder_LTCG4 > 0 & Setoff_CYLoss7 > 0)
                    {
                        if (Setoff_CYLoss7 >= LossUnder_LTCG4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = (double)LossUnder_LTCG4;
                            Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_LTCG4);
                            LossUnder_LTCG4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = (double)Setoff_CYLoss7;
                            LossUnder_LTCG4 = (double)(LossUnder_LTCG4 - Setoff_CYLoss7);
                            Setoff_CYLoss7 = 0;
                        }
                    }

                    else
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;

                    if (LossUnder_LTCG4 > 0 & Setoff_CYLoss6 > 0)
                    {
                        if (Setoff_CYLoss6 >= LossUnder_LTCG4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = (double)LossUnder_LTCG4;
                            Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_LTCG4);
                            LossUnder_LTCG4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = (double)Setoff_CYLoss6;
                            LossUnder_LTCG4 = (double)(LossUnder_LTCG4 - Setoff_CYLoss6);
                            Setoff_CYLoss6 = 0;
                        }
                    }

                    else
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;

                    if (LossUnder_LTCG4 > 0 & Setoff_CYLoss10 > 0)
                    {
                        if (Setoff_CYLoss10 >= LossUnder_LTCG4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = (double)LossUnder_LTCG4;
                            Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_LTCG4);
                            LossUnder_LTCG4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = (double)Setoff_CYLoss10;
                            LossUnder_LTCG4 = (double)(LossUnder_LTCG4 - Setoff_CYLoss10);
                            Setoff_CYLoss10 = 0;
                        }
                    }

                    else
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                }

                // This column 9 pass draws on balances 8, 6 and 10, using what the column 10 pass
                // left.
                if (LossUnder_LTCG3 > 0)
                {
                    // 15
                    if (LossUnder_LTCG3 > 0 & Setoff_CYLoss8 > 0)
                    {
                        if (Setoff_CYLoss8 >= LossUnder_LTCG3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = (double)LossUnder_LTCG3;
                            Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_LTCG3);
                            LossUnder_LTCG3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = (double)Setoff_CYLoss8;
                            LossUnder_LTCG3 = (double)(LossUnder_LTCG3 - Setoff_CYLoss8);
                            Setoff_CYLoss8 = 0;
                        }
                    }

                    else
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;


                    if (LossUnder_LTCG3 > 0 & Setoff_CYLoss6 > 0)
                    {
                        if (Setoff_CYLoss6 >= LossUnder_LTCG3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = (double)LossUnder_LTCG3;
                            Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_LTCG3);
                            LossUnder_LTCG3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = (double)Setoff_CYLoss6;
                            LossUnder_LTCG3 = (double)(LossUnder_LTCG3 - Setoff_CYLoss6);
                            Setoff_CYLoss6 = 0;
                        }
                    }

                    else
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;

                    if (LossUnder_LTCG3 > 0 & Setoff_CYLoss10 > 0)
                    {
                        if (Setoff_CYLoss10 >= LossUnder_LTCG3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = (double)LossUnder_LTCG3;
                            Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_LTCG3);
                            LossUnder_LTCG3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = (double)Setoff_CYLoss10;
                            LossUnder_LTCG3 = (double)(LossUnder_LTCG3 - Setoff_CYLoss10);
                            Setoff_CYLoss10 = 0;
                        }
                    }

                    else
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                }

                // This column 11 pass draws on balances 8, 7 and 6, with no row 9 step.
                if (LossUnder_LTCG5 > 0)
                {
                    // 20
                    if (LossUnder_LTCG5 > 0 & Setoff_CYLoss8 > 0)
                    {
                        if (Setoff_CYLoss8 >= LossUnder_LTCG5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = (double)LossUnder_LTCG5;
                            Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_LTCG5);
                            LossUnder_LTCG5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = (double)Setoff_CYLoss8;
                            LossUnder_LTCG5 = (double)(LossUnder_LTCG5 - Setoff_CYLoss8);
                            Setoff_CYLoss8 = 0;
                        }
                    }

                    else
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;

                    if (LossUnder_LTCG5 > 0 & Setoff_CYLoss7 > 0)
                    {
                        if (Setoff_CYLoss7 >= LossUnder_LTCG5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = (double)LossUnder_LTCG5;
                            Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_LTCG5);
                            LossUnder_LTCG5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = (double)Setoff_CYLoss7;
                            LossUnder_LTCG5 = (double)(LossUnder_LTCG5 - Setoff_CYLoss7);
                            Setoff_CYLoss7 = 0;
                        }
                    }

                    else
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;

                    if (LossUnder_LTCG5 > 0 & Setoff_CYLoss6 > 0)
                    {
                        if (Setoff_CYLoss6 >= LossUnder_LTCG5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = (double)LossUnder_LTCG5;
                            Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_LTCG5);
                            LossUnder_LTCG5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = (double)Setoff_CYLoss6;
                            LossUnder_LTCG5 = (double)(LossUnder_LTCG5 - Setoff_CYLoss6);
                            Setoff_CYLoss6 = 0;
                        }
                    }

                    else
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                }

                // This is the final column 7 pass, and none of its steps is gated. Each step
                // writes its cell whether or not anything is still needed, recording 0 once
                // LossUnder_LTCG1 is used up.
                if (LossUnder_LTCG1 > 0)
                {
                    if (Setoff_CYLoss3 >= LossUnder_LTCG1)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = (double)LossUnder_LTCG1;
                        Setoff_CYLoss3 = (double)(Setoff_CYLoss3 - LossUnder_LTCG1);
                        LossUnder_LTCG1 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = (double)Setoff_CYLoss3;
                        LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss3);
                        Setoff_CYLoss3 = 0;
                    }

                    if (Setoff_CYLoss8 >= LossUnder_LTCG1)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = (double)LossUnder_LTCG1;
                        Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_LTCG1);
                        LossUnder_LTCG1 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = (double)Setoff_CYLoss3;
                        LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss8);
                        Setoff_CYLoss8 = 0;
                    }

                    if (Setoff_CYLoss8 >= LossUnder_LTCG1)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = (double)LossUnder_LTCG1;
                        Setoff_CYLoss8 = (double)(Setoff_CYLoss8 - LossUnder_LTCG1);
                        LossUnder_LTCG1 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = (double)Setoff_CYLoss8;
                        LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss8);
                        Setoff_CYLoss8 = 0;
                    }

                    // For example, with 400 still needed and Setoff_CYLoss1 = 0, the else arm
                    // records 0 in [1, 7] and the 400 moves on to row 7.
                    if (Setoff_CYLoss1 >= LossUnder_LTCG1)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = (double)LossUnder_LTCG1;
                        Setoff_CYLoss1 = (double)(Setoff_CYLoss1 - LossUnder_LTCG1);
                        LossUnder_LTCG1 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = (double)Setoff_CYLoss1;
                        LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss1);
                        Setoff_CYLoss1 = 0;
                    }

                    if (Setoff_CYLoss7 >= LossUnder_LTCG1)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = (double)LossUnder_LTCG1;
                        Setoff_CYLoss7 = (double)(Setoff_CYLoss7 - LossUnder_LTCG1);
                        LossUnder_LTCG1 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = (double)Setoff_CYLoss7;
                        LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss7);
                        Setoff_CYLoss7 = 0;
                    }

                    if (Setoff_CYLoss6 >= LossUnder_LTCG1)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = (double)LossUnder_LTCG1;
                        Setoff_CYLoss6 = (double)(Setoff_CYLoss6 - LossUnder_LTCG1);
                        LossUnder_LTCG1 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = (double)Setoff_CYLoss6;
                        LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss6);
                        Setoff_CYLoss6 = 0;
                    }

                    if (Setoff_CYLoss4 >= LossUnder_LTCG1)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = (double)LossUnder_LTCG1;
                        Setoff_CYLoss4 = (double)(Setoff_CYLoss4 - LossUnder_LTCG1);
                        LossUnder_LTCG1 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = (double)Setoff_CYLoss4;
                        LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss4);
                        Setoff_CYLoss4 = 0;
                    }

                    // This is the last step of the method's allocations. LossUnder_LTCG1 left
                    // after Setoff_CYLoss10 is dropped.
                    if (Setoff_CYLoss10 >= LossUnder_LTCG1)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = (double)LossUnder_LTCG1;
                        Setoff_CYLoss10 = (double)(Setoff_CYLoss10 - LossUnder_LTCG1);
                        LossUnder_LTCG1 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = (double)Setoff_CYLoss10;
                        LossUnder_LTCG1 = (double)(LossUnder_LTCG1 - Setoff_CYLoss10);
                        Setoff_CYLoss10 = 0;
                    }
                }
            }

            // Called once, after every pass has written its cells, with null for both the sender
            // and the event arguments. Any exception thrown earlier in the method skips this call.
            sprCurrYearSetoff_Change(null, null);
        }
    }
}
