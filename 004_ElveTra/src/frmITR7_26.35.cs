/*
 * Places nine current-year amounts from a FarPoint Spread sheet against nine balances and writes
 * how much each balance absorbs from each amount. The amounts come from row 0, columns 3 to 11,
 * and the balances from column 12, rows 1 to 9. Each amount is placed in turn, column by column in
 * a fixed order, by taking from the balances in a per-column order; each take is written to the
 * cell at the balance's row and the amount's column. The nine balances are shared local state, so
 * whatever an earlier column uses up is gone for every later column, and the order of the columns
 * decides the result. The STCGApp entry in TPITRMod1.dtOption picks one of two orderings for
 * columns 5, 4 and 3, while the other columns run the same way under both. After all writes, the
 * sprCurrYearSetoff_Change handler runs against the finished sheet.
 */
namespace ElveTra;

using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

public partial class frmITR7_26 : System.Windows.Forms.Form
{
    /// <summary>
    /// Works in two phases on sprCGSetOffLOsses_Sheet1. First it snapshots the inputs and clears
    /// the output area, then it repeats one take-the-smaller step many times. Each step compares a
    /// balance with the amount still to place. If the balance covers it, the whole remainder is
    /// written and subtracted from the balance, and the remainder becomes 0. Otherwise the whole
    /// balance is written and subtracted from the remainder, and the balance drops to 0. Example: a
    /// remainder of 5000 against balances of 3000 and then 4000 writes 3000 and 2000, leaving the
    /// balances at 0 and 2000. Leftover remainders and balances stay in locals and are never
    /// written back.
    /// </summary>
    private void CGSetOff()
    {
        // Nine running balances, one for each sheet row from 1 to 9. Each is overwritten from
        // column 12 further down before any calculation, so these zero initialisers never take
        // part in a result.
        double stcg_before_143_1_11ly = 0;
        double stcg_11ly = 0;
        double stcg_12ly = 0;
        double ltcg_before_10_1a_9ly = 0;
        double ltcg_10_1a_9ly = 0;
        double ltcg_10_1a_10ly = 0;
        double ltcg_before_143_1_11ly = 0;
        double ltcg_112_11ly = 0;
        double ltcg_112_12ly = 0;
        // Row 0 holds the amounts to place, one per column from 3 to 11. The column index of each
        // read is also the column that its takes are written to below. Conversion.Val parses the
        // leading numeric part of the cell and gives 0 when the text does not begin with a number,
        // so such a cell just means nothing is placed for that column.
        double tmpcg_10_1a_9ly = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
        double tmpcg_111a = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
        double tmpcg_112 = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
        double tmpcg_112a = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
        // The column 7 amount. Its steps further down never test for a positive balance or a
        // remaining amount, so each of its eight target rows is written whenever this value is
        // positive.
        double tmpcgset_curyr_ltcg_10_1a = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
        // The amounts for columns 8 to 11 each draw on only three of the nine balances. They are
        // placed after columns 5, 4, 3 and 6, so they see balances that those columns have already
        // reduced.
        double tmpcg112_brought = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
        double tmpcg10_1a_brought = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
        double tmpcg10_1a_after_143_1_11 = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value);
        double tmpcg112_after_143_1_11 = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value);
        {
            // Clears the allocation cells in rows 1 to 9 before anything is written. A cell that
            // no step below touches then shows empty rather than a figure left from an earlier
            // run. The loop clears columns 3, 4, 5 and 7 to 11.
            var withBlock = this.sprCGSetOffLOsses_Sheet1;
            for (int i = 1; i <= 9; i++)
            {
                withBlock.Cells[i, 3].Text = "";
                withBlock.Cells[i, 4].Text = "";
                withBlock.Cells[i, 5].Text = "";
                withBlock.Cells[i, 7].Text = "";
                withBlock.Cells[i, 8].Text = "";
                withBlock.Cells[i, 9].Text = "";
                withBlock.Cells[i, 10].Text = "";
                withBlock.Cells[i, 11].Text = "";
            }
        }

        stcg_before_143_1_11ly = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
        stcg_11ly = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
        stcg_12ly = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
        ltcg_before_10_1a_9ly = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
        ltcg_10_1a_9ly = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
        ltcg_10_1a_10ly = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
        ltcg_before_143_1_11ly = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
        ltcg_112_11ly = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
        ltcg_112_12ly = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
        // Looks up the STCGApp option in the shared option table. DataTable.Select returns every
        // row whose KeyName matches, and only the KeyValue of the first match is used. With no
        // matching row the text is "False", which selects the else branch.
        string appSetoffFlag =
            TPITRMod1.dtOption.Select("KeyName ='STCGApp'").Length > 0
            ? TPITRMod1.dtOption.Select("KeyName ='STCGApp'")[0]["KeyValue"].ToString()
            : "False";
        // Conversions.ToBoolean parses the option text, such as "True" or "False", and throws
        // InvalidCastException on text it cannot read. When true, ltcg_before_10_1a_9ly is drawn
        // on earlier in columns 5, 4 and 3. The blocks for columns 6 to 11 and column 7 follow the
        // same sequence in both branches.
        if (Conversions.ToBoolean(appSetoffFlag))
        {
            // Column 5 is placed first, so it sees the full column 12 balances. In this branch the
            // order is ltcg_before_10_1a_9ly, stcg_11ly, ltcg_112_11ly, stcg_before_143_1_11ly,
            // ltcg_before_143_1_11ly, ltcg_10_1a_10ly, ltcg_10_1a_9ly, ltcg_112_12ly. No step in
            // this column checks whether anything remains. Once the amount is used up, each later
            // positive balance still enters its covering branch and gets a 0 written to its cell.
            if (tmpcg_112 > 0d)
            {
                // The take from ltcg_before_10_1a_9ly is written to row 3 of column 5, the same
                // cell the else branch fills from this balance.
                if (ltcg_before_10_1a_9ly > 0d)
                {
                    // Example: a balance of 8000 against an amount of 5000 writes 5000, leaves the
                    // balance at 3000 and the amount at 0. With a balance of 2000 instead, 2000 is
                    // written, the amount falls to 3000 and the balance to 0.
                    if (ltcg_before_10_1a_9ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = tmpcg_112;
                        ltcg_before_10_1a_9ly = ltcg_before_10_1a_9ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = ltcg_before_10_1a_9ly;
                        tmpcg_112 = tmpcg_112 - ltcg_before_10_1a_9ly;
                        ltcg_before_10_1a_9ly = 0;
                    }
                }

                // stcg_11ly is the second source here and the first in the else branch. Its take
                // goes to row 2, and columns 3, 6 and 7 later use whatever is left of it.
                if (stcg_11ly > 0d)
                {
                    if (stcg_11ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = tmpcg_112;
                        stcg_11ly = stcg_11ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = stcg_11ly;
                        tmpcg_112 = tmpcg_112 - stcg_11ly;
                        stcg_11ly = 0;
                    }
                }

                // ltcg_112_11ly's take goes to row 8. What it gives up here is no longer available
                // to columns 4, 3, 6, 8, 9, 11 and 7, which all draw on it later.
                if (ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = tmpcg_112;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = ltcg_112_11ly;
                        tmpcg_112 = tmpcg_112 - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }

                // stcg_before_143_1_11ly's take goes to row 1. None of columns 3 or 8 to 11 uses
                // this balance, so after this column only columns 4, 6 and 7 can still take from
                // it.
                if (stcg_before_143_1_11ly > 0d)
                {
                    if (stcg_before_143_1_11ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = tmpcg_112;
                        stcg_before_143_1_11ly = stcg_before_143_1_11ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = stcg_before_143_1_11ly;
                        tmpcg_112 = tmpcg_112 - stcg_before_143_1_11ly;
                        stcg_before_143_1_11ly = 0;
                    }
                }

                // ltcg_before_143_1_11ly's take goes to row 7. This balance is also a source for
                // columns 4, 3, 6, 8, 10, 11 and 7, so a large take here leaves less for all of
                // them.
                if (ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = tmpcg_112;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = ltcg_before_143_1_11ly;
                        tmpcg_112 = tmpcg_112 - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }

                // ltcg_10_1a_10ly's take goes to row 6. Columns 4, 3, 6, 10, 9, 11 and 7 use what
                // remains of it.
                if (ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = tmpcg_112;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = ltcg_10_1a_10ly;
                        tmpcg_112 = tmpcg_112 - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }

                // ltcg_10_1a_9ly's take goes to row 4 of column 5 in both branches.
                if (ltcg_10_1a_9ly > 0d)
                {
                    if (ltcg_10_1a_9ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = tmpcg_112;
                        ltcg_10_1a_9ly = ltcg_10_1a_9ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = ltcg_10_1a_9ly;
                        tmpcg_112 = tmpcg_112 - ltcg_10_1a_9ly;
                        ltcg_10_1a_9ly = 0;
                    }
                }

                // ltcg_112_12ly is the last source in every column that uses it, so it only
                // absorbs what the other balances could not cover. Anything still left in
                // tmpcg_112 after this step is dropped and written nowhere.
                if (ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = tmpcg_112;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = ltcg_112_12ly;
                        tmpcg_112 = tmpcg_112 - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
            }

            // Column 4 is placed second and works from the balances that column 5 left. Order:
            // stcg_12ly, ltcg_before_10_1a_9ly, ltcg_112_11ly, stcg_before_143_1_11ly,
            // ltcg_before_143_1_11ly, ltcg_10_1a_10ly, ltcg_10_1a_9ly, ltcg_112_12ly. stcg_12ly
            // comes first, and column 5 never draws on it, so here it still holds its full column
            // 12 value.
            if (tmpcg_111a > 0d)
            {
                // The outer test already ensures the amount is positive, so the first step needs
                // only the balance test. The take goes to row 3.
                if (stcg_12ly > 0d)
                {
                    if (stcg_12ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = tmpcg_111a;
                        stcg_12ly = stcg_12ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = stcg_12ly;
                        tmpcg_111a = tmpcg_111a - stcg_12ly;
                        stcg_12ly = 0;
                    }
                }

                // ltcg_before_10_1a_9ly is second in this branch and sixth in the else branch. In
                // both it writes to row 4 of this column, not row 3 as in column 5.
                if (ltcg_before_10_1a_9ly > 0d)
                {
                    if (ltcg_before_10_1a_9ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = tmpcg_111a;
                        ltcg_before_10_1a_9ly = ltcg_before_10_1a_9ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = ltcg_before_10_1a_9ly;
                        tmpcg_111a = tmpcg_111a - ltcg_before_10_1a_9ly;
                        ltcg_before_10_1a_9ly = 0;
                    }
                }

                // Steps that also test the remaining amount are skipped once it reaches 0, so
                // their cell stays empty from the clearing loop. Untested steps, such as those for
                // stcg_before_143_1_11ly and ltcg_10_1a_9ly here, write 0 into the cell of a
                // positive balance instead. A 0 and an empty cell can both mean nothing was taken.
                if (tmpcg_111a > 0d && ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = tmpcg_111a;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = ltcg_112_11ly;
                        tmpcg_111a = tmpcg_111a - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }

                // This step does not test the remaining amount. If column 4 is already fully
                // placed, a positive stcg_before_143_1_11ly gets an explicit 0 in row 1.
                if (stcg_before_143_1_11ly > 0d)
                {
                    if (stcg_before_143_1_11ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = tmpcg_111a;
                        stcg_before_143_1_11ly = stcg_before_143_1_11ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = stcg_before_143_1_11ly;
                        tmpcg_111a = tmpcg_111a - stcg_before_143_1_11ly;
                        stcg_before_143_1_11ly = 0;
                    }
                }

                // This step is skipped completely once the column 4 amount is spent, leaving row 7
                // empty.
                if (tmpcg_111a > 0d && ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = tmpcg_111a;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = ltcg_before_143_1_11ly;
                        tmpcg_111a = tmpcg_111a - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }

                // ltcg_10_1a_10ly's take goes to row 6. The remaining-amount test leaves the cell
                // empty once nothing is left.
                if (tmpcg_111a > 0d && ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = tmpcg_111a;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = ltcg_10_1a_10ly;
                        tmpcg_111a = tmpcg_111a - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }

                // ltcg_10_1a_9ly's take for this column goes to row 5. With no remaining-amount
                // test, a positive balance gets 0 here after the amount is spent.
                if (ltcg_10_1a_9ly > 0d)
                {
                    if (ltcg_10_1a_9ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = tmpcg_111a;
                        ltcg_10_1a_9ly = ltcg_10_1a_9ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = ltcg_10_1a_9ly;
                        tmpcg_111a = tmpcg_111a - ltcg_10_1a_9ly;
                        ltcg_10_1a_9ly = 0;
                    }
                }

                // The last source for column 4. Any amount still unplaced after this step is
                // discarded.
                if (tmpcg_111a > 0d && ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = tmpcg_111a;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = ltcg_112_12ly;
                        tmpcg_111a = tmpcg_111a - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
            }

            // Column 3 is placed third. Order: stcg_12ly, ltcg_before_10_1a_9ly, stcg_11ly,
            // ltcg_112_11ly, ltcg_before_143_1_11ly, ltcg_10_1a_10ly, ltcg_10_1a_9ly,
            // ltcg_112_12ly. stcg_before_143_1_11ly is not a source for this column in either
            // branch, so row 1 of column 3 is always left empty.
            if (tmpcg_10_1a_9ly > 0d)
            {
                // stcg_12ly now holds only what column 4 left. Example: it starts at 10000 and
                // column 4 took 7000, so at most 3000 is available here, and that amount goes to
                // row 3.
                if (stcg_12ly > 0d)
                {
                    if (stcg_12ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = tmpcg_10_1a_9ly;
                        stcg_12ly = stcg_12ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = stcg_12ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - stcg_12ly;
                        stcg_12ly = 0;
                    }
                }

                // As in column 4, ltcg_before_10_1a_9ly writes to row 4 and comes second in this
                // branch.
                if (ltcg_before_10_1a_9ly > 0d)
                {
                    if (ltcg_before_10_1a_9ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = tmpcg_10_1a_9ly;
                        ltcg_before_10_1a_9ly = ltcg_before_10_1a_9ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = ltcg_before_10_1a_9ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - ltcg_before_10_1a_9ly;
                        ltcg_before_10_1a_9ly = 0;
                    }
                }

                // stcg_11ly is third here and second in the else branch. Its take goes to row 2.
                // Whatever column 5 left of it is all that is available.
                if (stcg_11ly > 0d)
                {
                    if (stcg_11ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = tmpcg_10_1a_9ly;
                        stcg_11ly = stcg_11ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = stcg_11ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - stcg_11ly;
                        stcg_11ly = 0;
                    }
                }

                // Guarded by the remaining amount, so this step is skipped once column 3 is fully
                // placed.
                if (tmpcg_10_1a_9ly > 0d && ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = tmpcg_10_1a_9ly;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = ltcg_112_11ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }

                // ltcg_before_143_1_11ly's take goes to row 7, skipped when nothing remains.
                if (tmpcg_10_1a_9ly > 0d && ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = tmpcg_10_1a_9ly;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = ltcg_before_143_1_11ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }

                // ltcg_10_1a_10ly's take goes to row 6, skipped when nothing remains.
                if (tmpcg_10_1a_9ly > 0d && ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = tmpcg_10_1a_9ly;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = ltcg_10_1a_10ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }

                // Not guarded by the remaining amount. If the column 3 amount is already spent, a
                // positive ltcg_10_1a_9ly gets 0 in row 5.
                if (ltcg_10_1a_9ly > 0d)
                {
                    if (ltcg_10_1a_9ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = tmpcg_10_1a_9ly;
                        ltcg_10_1a_9ly = ltcg_10_1a_9ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = ltcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - ltcg_10_1a_9ly;
                        ltcg_10_1a_9ly = 0;
                    }
                }

                // The final source for column 3. Any amount still left is not carried into any
                // other column.
                if (tmpcg_10_1a_9ly > 0d && ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = tmpcg_10_1a_9ly;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = ltcg_112_12ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
            }

            // Column 6 is placed fourth, and every step checks that something remains, so once the
            // amount is placed the rest of this column stays empty. Order: stcg_12ly,
            // ltcg_112_11ly, stcg_11ly, stcg_before_143_1_11ly, ltcg_before_143_1_11ly,
            // ltcg_10_1a_10ly, ltcg_10_1a_9ly, ltcg_112_12ly. ltcg_before_10_1a_9ly is not a
            // source. This block matches the else branch step for step.
            if (tmpcg_112a > 0d)
            {
                // stcg_12ly here is what columns 4 and 3 left of it. The take goes to row 3.
                if (tmpcg_112a > 0d && stcg_12ly > 0d)
                {
                    if (stcg_12ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = tmpcg_112a;
                        stcg_12ly = stcg_12ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = stcg_12ly;
                        tmpcg_112a = tmpcg_112a - stcg_12ly;
                        stcg_12ly = 0;
                    }
                }

                // ltcg_112_11ly's take goes to row 8. In this column it comes before stcg_11ly.
                if (tmpcg_112a > 0d && ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = tmpcg_112a;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = ltcg_112_11ly;
                        tmpcg_112a = tmpcg_112a - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }

                // stcg_11ly's take goes to row 2. Example: with 1500 left to place and a balance
                // of 900, row 2 gets 900 and 600 carries on.
                if (tmpcg_112a > 0d && stcg_11ly > 0d)
                {
                    if (stcg_11ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = tmpcg_112a;
                        stcg_11ly = stcg_11ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = stcg_11ly;
                        tmpcg_112a = tmpcg_112a - stcg_11ly;
                        stcg_11ly = 0;
                    }
                }

                // stcg_before_143_1_11ly's take goes to row 1.
                if (tmpcg_112a > 0d && stcg_before_143_1_11ly > 0d)
                {
                    if (stcg_before_143_1_11ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = tmpcg_112a;
                        stcg_before_143_1_11ly = stcg_before_143_1_11ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = stcg_before_143_1_11ly;
                        tmpcg_112a = tmpcg_112a - stcg_before_143_1_11ly;
                        stcg_before_143_1_11ly = 0;
                    }
                }

                // ltcg_before_143_1_11ly's take goes to row 7.
                if (tmpcg_112a > 0d && ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = tmpcg_112a;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = ltcg_before_143_1_11ly;
                        tmpcg_112a = tmpcg_112a - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }

                // ltcg_10_1a_10ly's take goes to row 6.
                if (tmpcg_112a > 0d && ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = tmpcg_112a;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = ltcg_10_1a_10ly;
                        tmpcg_112a = tmpcg_112a - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }

                // ltcg_10_1a_9ly's take goes to row 5, matching columns 4 and 3.
                if (tmpcg_112a > 0d && ltcg_10_1a_9ly > 0d)
                {
                    if (ltcg_10_1a_9ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = tmpcg_112a;
                        ltcg_10_1a_9ly = ltcg_10_1a_9ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = ltcg_10_1a_9ly;
                        tmpcg_112a = tmpcg_112a - ltcg_10_1a_9ly;
                        ltcg_10_1a_9ly = 0;
                    }
                }

                // The last source for column 6. Any leftover amount is dropped.
                if (tmpcg_112a > 0d && ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = tmpcg_112a;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = ltcg_112_12ly;
                        tmpcg_112a = tmpcg_112a - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
            }

            // Columns 8, 10, 9 and 11 are handled next, in that order, and each uses three
            // balances. Column 8 draws on ltcg_112_11ly (row 8), ltcg_before_143_1_11ly (row 7)
            // and ltcg_112_12ly (row 9). Here a balance at or below 0 writes an explicit 0 instead
            // of leaving the cell empty, so all three rows get a value whenever the column amount
            // is positive.
            if (tmpcg112_brought > 0d)
            {
                // Example: earlier columns have reduced ltcg_112_11ly to 0 and the amount is 4000.
                // The else branch writes 0 to row 8, and the full 4000 moves on to
                // ltcg_before_143_1_11ly.
                if (ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg112_brought)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = tmpcg112_brought;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg112_brought;
                        tmpcg112_brought = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = ltcg_112_11ly;
                        tmpcg112_brought = tmpcg112_brought - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;

                // ltcg_before_143_1_11ly's take goes to row 7, with 0 written when the balance is
                // exhausted.
                if (ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg112_brought)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = tmpcg112_brought;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg112_brought;
                        tmpcg112_brought = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = ltcg_before_143_1_11ly;
                        tmpcg112_brought = tmpcg112_brought - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;

                // Even when the remainder is already 0, a positive ltcg_112_12ly enters the
                // covering branch and writes 0 to row 9. So row 9 of column 8 is never left empty
                // once this block runs.
                if (ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg112_brought)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = tmpcg112_brought;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg112_brought;
                        tmpcg112_brought = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = ltcg_112_12ly;
                        tmpcg112_brought = tmpcg112_brought - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
            }

            // Column 10 is handled before column 9. Its sources are ltcg_before_143_1_11ly (row
            // 7), ltcg_10_1a_10ly (row 6) and ltcg_112_12ly (row 9), each writing 0 when
            // exhausted. Running first gives it first call on ltcg_10_1a_10ly and ltcg_112_12ly,
            // which column 9 also uses.
            if (tmpcg10_1a_after_143_1_11 > 0d)
            {
                if (ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg10_1a_after_143_1_11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = tmpcg10_1a_after_143_1_11;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg10_1a_after_143_1_11;
                        tmpcg10_1a_after_143_1_11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = ltcg_before_143_1_11ly;
                        tmpcg10_1a_after_143_1_11 = tmpcg10_1a_after_143_1_11 - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;

                // ltcg_10_1a_10ly's take goes to row 6. After columns 5, 4, 3 and 6 it may already
                // be 0, in which case row 6 gets 0.
                if (ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg10_1a_after_143_1_11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = tmpcg10_1a_after_143_1_11;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg10_1a_after_143_1_11;
                        tmpcg10_1a_after_143_1_11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = ltcg_10_1a_10ly;
                        tmpcg10_1a_after_143_1_11 = tmpcg10_1a_after_143_1_11 - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;

                // ltcg_112_12ly's take goes to row 9, and it is the last source for column 10.
                if (ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg10_1a_after_143_1_11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = tmpcg10_1a_after_143_1_11;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg10_1a_after_143_1_11;
                        tmpcg10_1a_after_143_1_11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = ltcg_112_12ly;
                        tmpcg10_1a_after_143_1_11 = tmpcg10_1a_after_143_1_11 - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
            }

            // Column 9 draws on ltcg_112_11ly (row 8), ltcg_10_1a_10ly (row 6) and ltcg_112_12ly
            // (row 9), with the same explicit-zero handling. Only what columns 8 and 10 left of
            // these balances is still available.
            if (tmpcg10_1a_brought > 0d)
            {
                if (ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg10_1a_brought)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = tmpcg10_1a_brought;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg10_1a_brought;
                        tmpcg10_1a_brought = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = ltcg_112_11ly;
                        tmpcg10_1a_brought = tmpcg10_1a_brought - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;

                // ltcg_10_1a_10ly, already reduced by column 10 just before, supplies row 6.
                if (ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg10_1a_brought)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = tmpcg10_1a_brought;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg10_1a_brought;
                        tmpcg10_1a_brought = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = ltcg_10_1a_10ly;
                        tmpcg10_1a_brought = tmpcg10_1a_brought - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;

                // ltcg_112_12ly, reduced by both columns 8 and 10, supplies row 9 last.
                if (ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg10_1a_brought)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = tmpcg10_1a_brought;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg10_1a_brought;
                        tmpcg10_1a_brought = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = ltcg_112_12ly;
                        tmpcg10_1a_brought = tmpcg10_1a_brought - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
            }

            // Column 11 draws on ltcg_112_11ly (row 8), ltcg_before_143_1_11ly (row 7) and
            // ltcg_10_1a_10ly (row 6). It is the one column among 8 to 11 that does not use
            // ltcg_112_12ly.
            if (tmpcg112_after_143_1_11 > 0d)
            {
                if (ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg112_after_143_1_11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = tmpcg112_after_143_1_11;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg112_after_143_1_11;
                        tmpcg112_after_143_1_11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = ltcg_112_11ly;
                        tmpcg112_after_143_1_11 = tmpcg112_after_143_1_11 - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;

                // ltcg_before_143_1_11ly's take goes to row 7, with 0 written when the balance is
                // exhausted.
                if (ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg112_after_143_1_11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = tmpcg112_after_143_1_11;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg112_after_143_1_11;
                        tmpcg112_after_143_1_11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = ltcg_before_143_1_11ly;
                        tmpcg112_after_143_1_11 = tmpcg112_after_143_1_11 - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;

                // ltcg_10_1a_10ly's take goes to row 6, the last source for column 11.
                if (ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg112_after_143_1_11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = tmpcg112_after_143_1_11;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg112_after_143_1_11;
                        tmpcg112_after_143_1_11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = ltcg_10_1a_10ly;
                        tmpcg112_after_143_1_11 = tmpcg112_after_143_1_11 - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
            }

            // Column 7 runs last, so it sees the smallest balances. None of its eight steps tests
            // for a positive balance or remaining amount, so every target row is written. The rows
            // are 3, 2, 8, 1, 7, 6, 4 and 9, in that order, from stcg_12ly, stcg_11ly,
            // ltcg_112_11ly, stcg_before_143_1_11ly, ltcg_before_143_1_11ly, ltcg_10_1a_10ly,
            // ltcg_before_10_1a_9ly and ltcg_112_12ly. ltcg_10_1a_9ly is not a source for this
            // column.
            if (tmpcgset_curyr_ltcg_10_1a > 0d)
            {
                // Example: an amount of 6000 with stcg_12ly at 0 fails the test, so row 3 gets 0
                // and all 6000 moves on. If stcg_11ly is 10000, row 2 gets 6000, and every later
                // row gets 0 because the remainder is now 0.
                if (stcg_12ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    stcg_12ly = stcg_12ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = stcg_12ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - stcg_12ly;
                    stcg_12ly = 0;
                }

                // stcg_11ly's take goes to row 2. With nothing left to place, 0 is written either
                // way.
                if (stcg_11ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    stcg_11ly = stcg_11ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = stcg_11ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - stcg_11ly;
                    stcg_11ly = 0;
                }

                // ltcg_112_11ly, already used by columns 5, 4, 3, 6, 8, 9 and 11, supplies row 8.
                if (ltcg_112_11ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    ltcg_112_11ly = ltcg_112_11ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = ltcg_112_11ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - ltcg_112_11ly;
                    ltcg_112_11ly = 0;
                }

                // stcg_before_143_1_11ly's take goes to row 1.
                if (stcg_before_143_1_11ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    stcg_before_143_1_11ly = stcg_before_143_1_11ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = stcg_before_143_1_11ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - stcg_before_143_1_11ly;
                    stcg_before_143_1_11ly = 0;
                }

                // ltcg_before_143_1_11ly's take goes to row 7.
                if (ltcg_before_143_1_11ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = ltcg_before_143_1_11ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - ltcg_before_143_1_11ly;
                    ltcg_before_143_1_11ly = 0;
                }

                // ltcg_10_1a_10ly's take goes to row 6.
                if (ltcg_10_1a_10ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = ltcg_10_1a_10ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - ltcg_10_1a_10ly;
                    ltcg_10_1a_10ly = 0;
                }

                // ltcg_before_10_1a_9ly's take goes to row 4. It is never a source for columns 6
                // or 8 to 11, so only columns 5, 4 and 3 can have reduced it.
                if (ltcg_before_10_1a_9ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    ltcg_before_10_1a_9ly = ltcg_before_10_1a_9ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = ltcg_before_10_1a_9ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - ltcg_before_10_1a_9ly;
                    ltcg_before_10_1a_9ly = 0;
                }

                // ltcg_112_12ly closes column 7 in row 9. Any amount still unplaced is discarded.
                if (ltcg_112_12ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    ltcg_112_12ly = ltcg_112_12ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = ltcg_112_12ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - ltcg_112_12ly;
                    ltcg_112_12ly = 0;
                }
            }
        }
        else
        {
            // Without the option, column 5 starts with stcg_11ly and moves ltcg_before_10_1a_9ly
            // to sixth place, still writing its take to row 3. The other sources keep their
            // relative order. Because the balances are shared, this reordering also changes what
            // columns 4, 3 and 7 can take from ltcg_before_10_1a_9ly and from the balances ahead
            // of it.
            if (tmpcg_112 > 0d)
            {
                // stcg_11ly is the first source in this branch, so it sees its full column 12
                // value.
                if (stcg_11ly > 0d)
                {
                    if (stcg_11ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = tmpcg_112;
                        stcg_11ly = stcg_11ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = stcg_11ly;
                        tmpcg_112 = tmpcg_112 - stcg_11ly;
                        stcg_11ly = 0;
                    }
                }

                // ltcg_112_11ly's take goes to row 8.
                if (ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = tmpcg_112;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = ltcg_112_11ly;
                        tmpcg_112 = tmpcg_112 - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }

                // stcg_before_143_1_11ly's take goes to row 1.
                if (stcg_before_143_1_11ly > 0d)
                {
                    if (stcg_before_143_1_11ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = tmpcg_112;
                        stcg_before_143_1_11ly = stcg_before_143_1_11ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = stcg_before_143_1_11ly;
                        tmpcg_112 = tmpcg_112 - stcg_before_143_1_11ly;
                        stcg_before_143_1_11ly = 0;
                    }
                }

                // ltcg_before_143_1_11ly's take goes to row 7.
                if (ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = tmpcg_112;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = ltcg_before_143_1_11ly;
                        tmpcg_112 = tmpcg_112 - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }

                // ltcg_10_1a_10ly's take goes to row 6.
                if (ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = tmpcg_112;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = ltcg_10_1a_10ly;
                        tmpcg_112 = tmpcg_112 - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }

                // Example: an amount of 9000 against stcg_11ly 2000, ltcg_112_11ly 3000 and
                // ltcg_before_10_1a_9ly 6000, with the others at 0. Rows 2 and 8 get 2000 and
                // 3000, and the zero balances are skipped. Row 3 then gets the remaining 4000,
                // leaving 2000 of this balance. With the option on, the same inputs put 6000 in
                // row 3 first, then 2000 in row 2 and 1000 in row 8.
                if (ltcg_before_10_1a_9ly > 0d)
                {
                    if (ltcg_before_10_1a_9ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = tmpcg_112;
                        ltcg_before_10_1a_9ly = ltcg_before_10_1a_9ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = ltcg_before_10_1a_9ly;
                        tmpcg_112 = tmpcg_112 - ltcg_before_10_1a_9ly;
                        ltcg_before_10_1a_9ly = 0;
                    }
                }

                // ltcg_10_1a_9ly's take goes to row 4, as in the option-on block.
                if (ltcg_10_1a_9ly > 0d)
                {
                    if (ltcg_10_1a_9ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = tmpcg_112;
                        ltcg_10_1a_9ly = ltcg_10_1a_9ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = ltcg_10_1a_9ly;
                        tmpcg_112 = tmpcg_112 - ltcg_10_1a_9ly;
                        ltcg_10_1a_9ly = 0;
                    }
                }

                // The last source for column 5. Any leftover tmpcg_112 is dropped.
                if (ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg_112)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = tmpcg_112;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg_112;
                        tmpcg_112 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = ltcg_112_12ly;
                        tmpcg_112 = tmpcg_112 - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
            }

            // Column 4 in this branch draws on stcg_12ly, ltcg_112_11ly, stcg_before_143_1_11ly,
            // ltcg_before_143_1_11ly, ltcg_10_1a_10ly, ltcg_before_10_1a_9ly, ltcg_10_1a_9ly,
            // ltcg_112_12ly. ltcg_before_10_1a_9ly again moves from second to sixth and still
            // writes to row 4.
            if (tmpcg_111a > 0d)
            {
                if (stcg_12ly > 0d)
                {
                    if (stcg_12ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = tmpcg_111a;
                        stcg_12ly = stcg_12ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = stcg_12ly;
                        tmpcg_111a = tmpcg_111a - stcg_12ly;
                        stcg_12ly = 0;
                    }
                }

                // Guarded by the remaining amount, so row 8 stays empty once column 4 is placed.
                if (tmpcg_111a > 0d && ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = tmpcg_111a;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = ltcg_112_11ly;
                        tmpcg_111a = tmpcg_111a - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }

                // Not guarded. A positive stcg_before_143_1_11ly gets 0 in row 1 after the amount
                // is spent.
                if (stcg_before_143_1_11ly > 0d)
                {
                    if (stcg_before_143_1_11ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = tmpcg_111a;
                        stcg_before_143_1_11ly = stcg_before_143_1_11ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = stcg_before_143_1_11ly;
                        tmpcg_111a = tmpcg_111a - stcg_before_143_1_11ly;
                        stcg_before_143_1_11ly = 0;
                    }
                }

                // ltcg_before_143_1_11ly's take goes to row 7, skipped when nothing remains.
                if (tmpcg_111a > 0d && ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = tmpcg_111a;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = ltcg_before_143_1_11ly;
                        tmpcg_111a = tmpcg_111a - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }

                // ltcg_10_1a_10ly's take goes to row 6, skipped when nothing remains.
                if (tmpcg_111a > 0d && ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = tmpcg_111a;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = ltcg_10_1a_10ly;
                        tmpcg_111a = tmpcg_111a - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }

                // Not guarded. If nothing is left, a positive ltcg_before_10_1a_9ly gets 0 in row
                // 4.
                if (ltcg_before_10_1a_9ly > 0d)
                {
                    if (ltcg_before_10_1a_9ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = tmpcg_111a;
                        ltcg_before_10_1a_9ly = ltcg_before_10_1a_9ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = ltcg_before_10_1a_9ly;
                        tmpcg_111a = tmpcg_111a - ltcg_before_10_1a_9ly;
                        ltcg_before_10_1a_9ly = 0;
                    }
                }

                // ltcg_10_1a_9ly's take goes to row 5, also without a remaining-amount test.
                if (ltcg_10_1a_9ly > 0d)
                {
                    if (ltcg_10_1a_9ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = tmpcg_111a;
                        ltcg_10_1a_9ly = ltcg_10_1a_9ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = ltcg_10_1a_9ly;
                        tmpcg_111a = tmpcg_111a - ltcg_10_1a_9ly;
                        ltcg_10_1a_9ly = 0;
                    }
                }

                // The last source for column 4 in this branch.
                if (tmpcg_111a > 0d && ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg_111a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = tmpcg_111a;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg_111a;
                        tmpcg_111a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = ltcg_112_12ly;
                        tmpcg_111a = tmpcg_111a - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
            }

            // Column 3 in this branch draws on stcg_12ly, stcg_11ly, ltcg_112_11ly,
            // ltcg_before_143_1_11ly, ltcg_10_1a_10ly, ltcg_before_10_1a_9ly, ltcg_10_1a_9ly,
            // ltcg_112_12ly. ltcg_before_10_1a_9ly moves from second to sixth, and
            // stcg_before_143_1_11ly is again not used.
            if (tmpcg_10_1a_9ly > 0d)
            {
                if (stcg_12ly > 0d)
                {
                    if (stcg_12ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = tmpcg_10_1a_9ly;
                        stcg_12ly = stcg_12ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = stcg_12ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - stcg_12ly;
                        stcg_12ly = 0;
                    }
                }

                // stcg_11ly moves up to second here. Its take goes to row 2.
                if (stcg_11ly > 0d)
                {
                    if (stcg_11ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = tmpcg_10_1a_9ly;
                        stcg_11ly = stcg_11ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = stcg_11ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - stcg_11ly;
                        stcg_11ly = 0;
                    }
                }

                // Guarded. Row 8 stays empty once column 3 is placed.
                if (tmpcg_10_1a_9ly > 0d && ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = tmpcg_10_1a_9ly;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = ltcg_112_11ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }

                // ltcg_before_143_1_11ly's take goes to row 7, skipped when nothing remains.
                if (tmpcg_10_1a_9ly > 0d && ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = tmpcg_10_1a_9ly;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = ltcg_before_143_1_11ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }

                // ltcg_10_1a_10ly's take goes to row 6, skipped when nothing remains.
                if (tmpcg_10_1a_9ly > 0d && ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = tmpcg_10_1a_9ly;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = ltcg_10_1a_10ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }

                // Not guarded. ltcg_before_10_1a_9ly writes 0 to row 4 if it is positive and the
                // amount is spent.
                if (ltcg_before_10_1a_9ly > 0d)
                {
                    if (ltcg_before_10_1a_9ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = tmpcg_10_1a_9ly;
                        ltcg_before_10_1a_9ly = ltcg_before_10_1a_9ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = ltcg_before_10_1a_9ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - ltcg_before_10_1a_9ly;
                        ltcg_before_10_1a_9ly = 0;
                    }
                }

                // ltcg_10_1a_9ly's take goes to row 5.
                if (ltcg_10_1a_9ly > 0d)
                {
                    if (ltcg_10_1a_9ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = tmpcg_10_1a_9ly;
                        ltcg_10_1a_9ly = ltcg_10_1a_9ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = ltcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - ltcg_10_1a_9ly;
                        ltcg_10_1a_9ly = 0;
                    }
                }

                // The final source for column 3. Any leftover amount is dropped.
                if (tmpcg_10_1a_9ly > 0d && ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg_10_1a_9ly)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = tmpcg_10_1a_9ly;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg_10_1a_9ly;
                        tmpcg_10_1a_9ly = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = ltcg_112_12ly;
                        tmpcg_10_1a_9ly = tmpcg_10_1a_9ly - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
            }

            // Column 6 repeats the option-on block step for step. Only its starting balances
            // differ, because columns 5, 4 and 3 used them up in a different order.
            if (tmpcg_112a > 0d)
            {
                if (tmpcg_112a > 0d && stcg_12ly > 0d)
                {
                    if (stcg_12ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = tmpcg_112a;
                        stcg_12ly = stcg_12ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = stcg_12ly;
                        tmpcg_112a = tmpcg_112a - stcg_12ly;
                        stcg_12ly = 0;
                    }
                }

                // ltcg_112_11ly's take goes to row 8.
                if (tmpcg_112a > 0d && ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = tmpcg_112a;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = ltcg_112_11ly;
                        tmpcg_112a = tmpcg_112a - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }

                // stcg_11ly's take goes to row 2.
                if (tmpcg_112a > 0d && stcg_11ly > 0d)
                {
                    if (stcg_11ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = tmpcg_112a;
                        stcg_11ly = stcg_11ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = stcg_11ly;
                        tmpcg_112a = tmpcg_112a - stcg_11ly;
                        stcg_11ly = 0;
                    }
                }

                // stcg_before_143_1_11ly's take goes to row 1.
                if (tmpcg_112a > 0d && stcg_before_143_1_11ly > 0d)
                {
                    if (stcg_before_143_1_11ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = tmpcg_112a;
                        stcg_before_143_1_11ly = stcg_before_143_1_11ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = stcg_before_143_1_11ly;
                        tmpcg_112a = tmpcg_112a - stcg_before_143_1_11ly;
                        stcg_before_143_1_11ly = 0;
                    }
                }

                // ltcg_before_143_1_11ly's take goes to row 7.
                if (tmpcg_112a > 0d && ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = tmpcg_112a;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = ltcg_before_143_1_11ly;
                        tmpcg_112a = tmpcg_112a - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }

                // ltcg_10_1a_10ly's take goes to row 6.
                if (tmpcg_112a > 0d && ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = tmpcg_112a;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = ltcg_10_1a_10ly;
                        tmpcg_112a = tmpcg_112a - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }

                // ltcg_10_1a_9ly's take goes to row 5.
                if (tmpcg_112a > 0d && ltcg_10_1a_9ly > 0d)
                {
                    if (ltcg_10_1a_9ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = tmpcg_112a;
                        ltcg_10_1a_9ly = ltcg_10_1a_9ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = ltcg_10_1a_9ly;
                        tmpcg_112a = tmpcg_112a - ltcg_10_1a_9ly;
                        ltcg_10_1a_9ly = 0;
                    }
                }

                // The last source for column 6. Any remainder is dropped.
                if (tmpcg_112a > 0d && ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg_112a)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = tmpcg_112a;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg_112a;
                        tmpcg_112a = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = ltcg_112_12ly;
                        tmpcg_112a = tmpcg_112a - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
            }

            // Columns 8, 10, 9 and 11 repeat the option-on logic exactly, including the explicit
            // zeros for exhausted balances. Differences in their output come only from the
            // balances left by the earlier columns.
            if (tmpcg112_brought > 0d)
            {
                if (ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg112_brought)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = tmpcg112_brought;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg112_brought;
                        tmpcg112_brought = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = ltcg_112_11ly;
                        tmpcg112_brought = tmpcg112_brought - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;

                // ltcg_before_143_1_11ly's take goes to row 7, or 0 when the balance is exhausted.
                if (ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg112_brought)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = tmpcg112_brought;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg112_brought;
                        tmpcg112_brought = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = ltcg_before_143_1_11ly;
                        tmpcg112_brought = tmpcg112_brought - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;

                // ltcg_112_12ly's take goes to row 9, or 0 when the balance is exhausted.
                if (ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg112_brought)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = tmpcg112_brought;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg112_brought;
                        tmpcg112_brought = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = ltcg_112_12ly;
                        tmpcg112_brought = tmpcg112_brought - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
            }

            // Column 10 comes before column 9 here as well, drawing on rows 7, 6 and 9.
            if (tmpcg10_1a_after_143_1_11 > 0d)
            {
                if (ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg10_1a_after_143_1_11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = tmpcg10_1a_after_143_1_11;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg10_1a_after_143_1_11;
                        tmpcg10_1a_after_143_1_11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = ltcg_before_143_1_11ly;
                        tmpcg10_1a_after_143_1_11 = tmpcg10_1a_after_143_1_11 - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;

                // ltcg_10_1a_10ly's take goes to row 6, or 0 when the balance is exhausted.
                if (ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg10_1a_after_143_1_11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = tmpcg10_1a_after_143_1_11;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg10_1a_after_143_1_11;
                        tmpcg10_1a_after_143_1_11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = ltcg_10_1a_10ly;
                        tmpcg10_1a_after_143_1_11 = tmpcg10_1a_after_143_1_11 - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;

                // ltcg_112_12ly's take goes to row 9, or 0 when the balance is exhausted.
                if (ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg10_1a_after_143_1_11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = tmpcg10_1a_after_143_1_11;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg10_1a_after_143_1_11;
                        tmpcg10_1a_after_143_1_11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = ltcg_112_12ly;
                        tmpcg10_1a_after_143_1_11 = tmpcg10_1a_after_143_1_11 - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
            }

            // Column 9 draws on ltcg_112_11ly, ltcg_10_1a_10ly and ltcg_112_12ly after columns 8
            // and 10 have taken their share.
            if (tmpcg10_1a_brought > 0d)
            {
                if (ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg10_1a_brought)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = tmpcg10_1a_brought;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg10_1a_brought;
                        tmpcg10_1a_brought = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = ltcg_112_11ly;
                        tmpcg10_1a_brought = tmpcg10_1a_brought - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;

                // ltcg_10_1a_10ly's take goes to row 6.
                if (ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg10_1a_brought)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = tmpcg10_1a_brought;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg10_1a_brought;
                        tmpcg10_1a_brought = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = ltcg_10_1a_10ly;
                        tmpcg10_1a_brought = tmpcg10_1a_brought - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;

                // ltcg_112_12ly's take goes to row 9.
                if (ltcg_112_12ly > 0d)
                {
                    if (ltcg_112_12ly >= tmpcg10_1a_brought)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = tmpcg10_1a_brought;
                        ltcg_112_12ly = ltcg_112_12ly - tmpcg10_1a_brought;
                        tmpcg10_1a_brought = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = ltcg_112_12ly;
                        tmpcg10_1a_brought = tmpcg10_1a_brought - ltcg_112_12ly;
                        ltcg_112_12ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
            }

            // Column 11 draws on ltcg_112_11ly, ltcg_before_143_1_11ly and ltcg_10_1a_10ly,
            // writing rows 8, 7 and 6.
            if (tmpcg112_after_143_1_11 > 0d)
            {
                if (ltcg_112_11ly > 0d)
                {
                    if (ltcg_112_11ly >= tmpcg112_after_143_1_11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = tmpcg112_after_143_1_11;
                        ltcg_112_11ly = ltcg_112_11ly - tmpcg112_after_143_1_11;
                        tmpcg112_after_143_1_11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = ltcg_112_11ly;
                        tmpcg112_after_143_1_11 = tmpcg112_after_143_1_11 - ltcg_112_11ly;
                        ltcg_112_11ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;

                // ltcg_before_143_1_11ly's take goes to row 7.
                if (ltcg_before_143_1_11ly > 0d)
                {
                    if (ltcg_before_143_1_11ly >= tmpcg112_after_143_1_11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = tmpcg112_after_143_1_11;
                        ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcg112_after_143_1_11;
                        tmpcg112_after_143_1_11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = ltcg_before_143_1_11ly;
                        tmpcg112_after_143_1_11 = tmpcg112_after_143_1_11 - ltcg_before_143_1_11ly;
                        ltcg_before_143_1_11ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;

                // ltcg_10_1a_10ly's take goes to row 6, the last source for column 11.
                if (ltcg_10_1a_10ly > 0d)
                {
                    if (ltcg_10_1a_10ly >= tmpcg112_after_143_1_11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = tmpcg112_after_143_1_11;
                        ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcg112_after_143_1_11;
                        tmpcg112_after_143_1_11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = ltcg_10_1a_10ly;
                        tmpcg112_after_143_1_11 = tmpcg112_after_143_1_11 - ltcg_10_1a_10ly;
                        ltcg_10_1a_10ly = 0;
                    }
                }
                else
                    sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
            }

            // Column 7 also matches the option-on block. Each of its eight rows is written, using
            // whatever balances remain after all other columns.
            if (tmpcgset_curyr_ltcg_10_1a > 0d)
            {
                if (stcg_12ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    stcg_12ly = stcg_12ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = stcg_12ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - stcg_12ly;
                    stcg_12ly = 0;
                }

                // stcg_11ly's take goes to row 2.
                if (stcg_11ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    stcg_11ly = stcg_11ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = stcg_11ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - stcg_11ly;
                    stcg_11ly = 0;
                }

                // ltcg_112_11ly's take goes to row 8.
                if (ltcg_112_11ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    ltcg_112_11ly = ltcg_112_11ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = ltcg_112_11ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - ltcg_112_11ly;
                    ltcg_112_11ly = 0;
                }

                // stcg_before_143_1_11ly's take goes to row 1.
                if (stcg_before_143_1_11ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    stcg_before_143_1_11ly = stcg_before_143_1_11ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = stcg_before_143_1_11ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - stcg_before_143_1_11ly;
                    stcg_before_143_1_11ly = 0;
                }

                // ltcg_before_143_1_11ly's take goes to row 7.
                if (ltcg_before_143_1_11ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    ltcg_before_143_1_11ly = ltcg_before_143_1_11ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = ltcg_before_143_1_11ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - ltcg_before_143_1_11ly;
                    ltcg_before_143_1_11ly = 0;
                }

                // ltcg_10_1a_10ly's take goes to row 6.
                if (ltcg_10_1a_10ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    ltcg_10_1a_10ly = ltcg_10_1a_10ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = ltcg_10_1a_10ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - ltcg_10_1a_10ly;
                    ltcg_10_1a_10ly = 0;
                }

                // ltcg_before_10_1a_9ly's take goes to row 4. Its value here depends on the
                // branch, since this branch reaches it later in columns 5, 4 and 3.
                if (ltcg_before_10_1a_9ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    ltcg_before_10_1a_9ly = ltcg_before_10_1a_9ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = ltcg_before_10_1a_9ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - ltcg_before_10_1a_9ly;
                    ltcg_before_10_1a_9ly = 0;
                }

                // ltcg_112_12ly closes column 7 in row 9.
                if (ltcg_112_12ly >= tmpcgset_curyr_ltcg_10_1a)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = tmpcgset_curyr_ltcg_10_1a;
                    ltcg_112_12ly = ltcg_112_12ly - tmpcgset_curyr_ltcg_10_1a;
                    tmpcgset_curyr_ltcg_10_1a = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = ltcg_112_12ly;
                    tmpcgset_curyr_ltcg_10_1a = tmpcgset_curyr_ltcg_10_1a - ltcg_112_12ly;
                    ltcg_112_12ly = 0;
                }
            }
        }

        // Calls the current-year set-off change handler directly, with null for both sender and
        // event arguments. It comes after every write, so it sees the final allocation values in
        // all columns.
        this.sprCurrYearSetoff_Change(null, null);
    }
}
