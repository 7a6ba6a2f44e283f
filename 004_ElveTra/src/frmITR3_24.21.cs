/*
 * Sets off the current-year capital losses of each tax-rate group against the gains of the other
 * groups on the set-off grid, then copies the gains to the current-year set-off grid and the text
 * boxes. Losses come from row 0 of the grid and gains from column 10. Each loss is used up
 * greedily against a fixed list of gain rows, and the amount taken is written into the cell at
 * that gain's row and that loss's column. The loss groups run one after another and all reduce the
 * same local gain totals, so what a later group can absorb depends on what earlier groups left.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static System.Math;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win;
namespace ElveTra;

public partial class frmITR3_24 : Form
{
    /// <summary>
    /// Runs the loss groups in this order: 30, 15, applicable rate, 10, 20, long-term DTAA,
    /// short-term DTAA. Within a group each step takes the smaller of the remaining loss and the
    /// remaining gain, writes it to the grid and subtracts it from both. Moving a block therefore
    /// changes the amounts in every block after it. Nothing is returned; the results live only in
    /// the grid cells and the controls set at the end.
    /// </summary>
    private void CGSetOff()
    {
        // Gain totals for grid rows 1 to 7: stg15 is row 1, stg30 row 2, stgAppRate row 3, stgDTAA
        // row 4, ltg10 row 5, ltg20 row 6 and ltgDTAA row 7. They are cut down in place as losses
        // absorb them.
        double stg15 = 0.0;
        double stg30 = 0.0;
        double stgAppRate = 0.0;
        double stgDTAA = 0.0;
        double ltg10 = 0.0;
        double ltg20 = 0.0;
        double ltgDTAA = 0.0;
        // Loss totals read from row 0. setoff15 is column 3, setoff30 column 4, setoffAppRate
        // column 5, setoffSTDTAA column 6, setoff10 column 7, setoff20 column 8 and setoffLTDTAA
        // column 9. Each is cut down as gains absorb it.
        double setoff15 = 0.0;
        double setoff30 = 0.0;
        double setoffAppRate = 0.0;
        double setoffSTDTAA = 0.0;
        double setoff10 = 0.0;
        double setoff20 = 0.0;
        double setoffLTDTAA = 0.0;

        // Row 0 holds the current year losses of each rate group
        setoff15 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
        // Val reads the leading number of the cell's value and gives 0 for an empty cell. A blank
        // loss cell therefore skips its whole block below.
        setoff30 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
        setoffAppRate = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
        setoffSTDTAA = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
        setoff10 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
        setoff20 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
        setoffLTDTAA = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);

        // Blanks the set-off cells of columns 3, 4, 5, 7 and 8 in rows 1 to 7. Without this,
        // amounts from an earlier run would stay in cells that this run's guarded steps leave
        // untouched.
        for (int j = 1, loopTo = 7; j <= loopTo; j++)
        {
            sprCGSetOffLOsses_Sheet1.Cells[j, 3].Text = "";
            sprCGSetOffLOsses_Sheet1.Cells[j, 4].Text = "";
            sprCGSetOffLOsses_Sheet1.Cells[j, 5].Text = "";
            sprCGSetOffLOsses_Sheet1.Cells[j, 7].Text = "";
            sprCGSetOffLOsses_Sheet1.Cells[j, 8].Text = "";
        }

        // Column 10 holds the current year gains of each rate group
        stg15 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
        stg30 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
        stgAppRate = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
        stgDTAA = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
        ltg10 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
        ltg20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
        ltgDTAA = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);

        // The 30 group is taken from stg15, stgAppRate, stgDTAA, ltg20, ltg10 and ltgDTAA, in that
        // order. Example: setoff30 = 100, stg15 = 60, stgAppRate = 30, stgDTAA = 50 gives 60 in
        // [1,4], 30 in [3,4] and 10 in [4,4], leaving stgDTAA at 40 for the later groups.
        if (setoff30 > 0.0d)
        {
            if (stg15 > 0.0d)
            {
                // The steps in this block do not check that loss remains. Once setoff30 is 0, any
                // later gain above 0 passes the >= test and gets 0 written into its cell.
                if (stg15 >= setoff30)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = setoff30;
                    stg15 -= setoff30;
                    setoff30 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = stg15;
                    setoff30 -= stg15;
                    stg15 = 0.0d;
                }
            }

            if (stgAppRate > 0.0d)
            {
                if (stgAppRate >= setoff30)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = setoff30;
                    stgAppRate -= setoff30;
                    setoff30 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = stgAppRate;
                    setoff30 -= stgAppRate;
                    stgAppRate = 0.0d;
                }
            }

            if (stgDTAA > 0.0d)
            {
                if (stgDTAA >= setoff30)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = setoff30;
                    stgDTAA -= setoff30;
                    setoff30 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = stgDTAA;
                    setoff30 -= stgDTAA;
                    stgDTAA = 0.0d;
                }
            }

            // ltg20 (row 6) is used before ltg10 (row 5), so the row-6 gain is drawn down first.
            if (ltg20 > 0.0d)
            {
                if (ltg20 >= setoff30)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = setoff30;
                    ltg20 -= setoff30;
                    setoff30 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = ltg20;
                    setoff30 -= ltg20;
                    ltg20 = 0.0d;
                }
            }

            if (ltg10 > 0.0d)
            {
                if (ltg10 >= setoff30)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = setoff30;
                    ltg10 -= setoff30;
                    setoff30 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = ltg10;
                    setoff30 -= ltg10;
                    ltg10 = 0.0d;
                }
            }

            if (ltgDTAA > 0.0d)
            {
                if (ltgDTAA >= setoff30)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = setoff30;
                    ltgDTAA -= setoff30;
                    setoff30 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = ltgDTAA;
                    setoff30 -= ltgDTAA;
                    ltgDTAA = 0.0d;
                }
            }
        }

        // Runs after the 30 group, so stgAppRate and stgDTAA here are whatever that group left.
        // The order is stg30, stgAppRate, stgDTAA, then the long-term rows 6, 5 and 7.
        if (setoff15 > 0.0d)
        {
            if (stg30 > 0.0d)
            {
                if (stg30 >= setoff15)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = setoff15;
                    stg30 -= setoff15;
                    setoff15 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = stg30;
                    setoff15 -= stg30;
                    stg30 = 0.0d;
                }
            }

            if (stgAppRate > 0.0d)
            {
                if (stgAppRate >= setoff15)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = setoff15;
                    stgAppRate -= setoff15;
                    setoff15 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = stgAppRate;
                    setoff15 -= stgAppRate;
                    stgAppRate = 0.0d;
                }
            }

            if (stgDTAA > 0.0d)
            {
                if (stgDTAA >= setoff15)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = setoff15;
                    stgDTAA -= setoff15;
                    setoff15 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = stgDTAA;
                    setoff15 -= stgDTAA;
                    stgDTAA = 0.0d;
                }
            }

            // The long-term steps also need loss left. Once setoff15 reaches 0, these cells stay
            // blank instead of getting 0, while the short-term steps above still write 0.
            if (setoff15 > 0.0d && ltg20 > 0.0d)
            {
                if (ltg20 >= setoff15)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = setoff15;
                    ltg20 -= setoff15;
                    setoff15 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = ltg20;
                    setoff15 -= ltg20;
                    ltg20 = 0.0d;
                }
            }

            if (setoff15 > 0.0d && ltg10 > 0.0d)
            {
                if (ltg10 >= setoff15)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = setoff15;
                    ltg10 -= setoff15;
                    setoff15 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = ltg10;
                    setoff15 -= ltg10;
                    ltg10 = 0.0d;
                }
            }

            if (setoff15 > 0.0d && ltgDTAA > 0.0d)
            {
                if (ltgDTAA >= setoff15)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = setoff15;
                    ltgDTAA -= setoff15;
                    setoff15 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = ltgDTAA;
                    setoff15 -= ltgDTAA;
                    ltgDTAA = 0.0d;
                }
            }
        }

        // The applicable-rate loss takes ltg20 first, then stg15, ltg10, stgDTAA and ltgDTAA. Each
        // of those gains is what the 30 and 15 groups left.
        if (setoffAppRate > 0.0d)
        {
            if (setoffAppRate > 0.0d && ltg20 > 0.0d)
            {
                if (ltg20 >= setoffAppRate)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = setoffAppRate;
                    ltg20 -= setoffAppRate;
                    setoffAppRate = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = ltg20;
                    setoffAppRate -= ltg20;
                    ltg20 = 0.0d;
                }
            }

            // This step has no remaining-loss check. If setoffAppRate was used up against ltg20,
            // stg15 above 0 gets 0 in [1,5].
            if (stg15 > 0.0d)
            {
                if (stg15 >= setoffAppRate)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = setoffAppRate;
                    stg15 -= setoffAppRate;
                    setoffAppRate = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = stg15;
                    setoffAppRate -= stg15;
                    stg15 = 0.0d;
                }
            }

            if (setoffAppRate > 0.0d && ltg10 > 0.0d)
            {
                if (ltg10 >= setoffAppRate)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = setoffAppRate;
                    ltg10 -= setoffAppRate;
                    setoffAppRate = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = ltg10;
                    setoffAppRate -= ltg10;
                    ltg10 = 0.0d;
                }
            }

            if (setoffAppRate > 0.0d && stgDTAA > 0.0d)
            {
                if (stgDTAA >= setoffAppRate)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = setoffAppRate;
                    stgDTAA -= setoffAppRate;
                    setoffAppRate = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = stgDTAA;
                    setoffAppRate -= stgDTAA;
                    stgDTAA = 0.0d;
                }
            }

            if (setoffAppRate > 0.0d && ltgDTAA > 0.0d)
            {
                if (ltgDTAA >= setoffAppRate)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = setoffAppRate;
                    ltgDTAA -= setoffAppRate;
                    setoffAppRate = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = ltgDTAA;
                    setoffAppRate -= ltgDTAA;
                    ltgDTAA = 0.0d;
                }
            }
        }

        // The 10 group is set off only against the long-term gains ltg20 (row 6) and ltgDTAA (row
        // 7). Column 7 is not touched when setoff10 is 0, so it stays blank from the clearing
        // loop.
        if (setoff10 > 0.0d)
        {
            if (ltg20 > 0.0d)
            {
                if (ltg20 >= setoff10)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = setoff10;
                    ltg20 -= setoff10;
                    setoff10 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = ltg20;
                    setoff10 -= ltg20;
                    ltg20 = 0.0d;
                }
            }
            else
            {
                // Writes an explicit 0 when the gain is nil, so the cell shows 0 rather than blank
                // whenever this group has a loss.
                sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = 0;
            }

            if (ltgDTAA > 0.0d)
            {
                if (ltgDTAA >= setoff10)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = setoff10;
                    ltgDTAA -= setoff10;
                    setoff10 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = ltgDTAA;
                    setoff10 -= ltgDTAA;
                    ltgDTAA = 0.0d;
                }
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = 0;
            }
        }

        // The 20 group is set off against ltg10 (row 5) and then ltgDTAA (row 7), with 0 written
        // where the gain is nil. Example: setoff20 = 50, ltg10 = 20, ltgDTAA = 100 gives 20 in
        // [5,8] and 30 in [7,8].
        if (setoff20 > 0.0d)
        {
            if (ltg10 > 0.0d)
            {
                if (ltg10 >= setoff20)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = setoff20;
                    ltg10 -= setoff20;
                    setoff20 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = ltg10;
                    setoff20 -= ltg10;
                    ltg10 = 0.0d;
                }
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = 0;
            }

            if (ltgDTAA > 0.0d)
            {
                if (ltgDTAA >= setoff20)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = setoff20;
                    ltgDTAA -= setoff20;
                    setoff20 = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = ltgDTAA;
                    setoff20 -= ltgDTAA;
                    ltgDTAA = 0.0d;
                }
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
            }
        }

        // The long-term DTAA loss draws on ltg10 (row 5) and then ltg20 (row 6). It runs after the
        // 10 and 20 groups, so those rows may already be reduced to 0.
        if (setoffLTDTAA > 0.0d)
        {
            if (ltg10 > 0.0d)
            {
                if (ltg10 >= setoffLTDTAA)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = setoffLTDTAA;
                    ltg10 -= setoffLTDTAA;
                    setoffLTDTAA = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = ltg10;
                    setoffLTDTAA -= ltg10;
                    ltg10 = 0.0d;
                }
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = 0;
            }

            if (ltg20 > 0.0d)
            {
                if (ltg20 >= setoffLTDTAA)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = setoffLTDTAA;
                    ltg20 -= setoffLTDTAA;
                    setoffLTDTAA = 0.0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = ltg20;
                    setoffLTDTAA -= ltg20;
                    ltg20 = 0.0d;
                }
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
            }
        }

        // Last group: short-term DTAA against rows 2, 1, 3, 6, 5 and 7, in that order, with no
        // gain-above-0 checks. All six cells of column 6 are written whenever this loss is
        // positive.
        if (setoffSTDTAA > 0.0d)
        {
            // A nil gain fails the >= test while loss remains, so 0 is written and the loss
            // carries on. Example: loss 50, stg30 20, stg15 0, stgAppRate 40 gives 20 in [2,6], 0
            // in [1,6] and 30 in [3,6]. The remaining rows then get 0.
            if (stg30 >= setoffSTDTAA)
            {
                sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = setoffSTDTAA;
                stg30 -= setoffSTDTAA;
                setoffSTDTAA = 0.0d;
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = stg30;
                setoffSTDTAA -= stg30;
                stg30 = 0.0d;
            }

            if (stg15 >= setoffSTDTAA)
            {
                sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = setoffSTDTAA;
                stg15 -= setoffSTDTAA;
                setoffSTDTAA = 0.0d;
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = stg15;
                setoffSTDTAA -= stg15;
                stg15 = 0.0d;
            }

            if (stgAppRate >= setoffSTDTAA)
            {
                sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = setoffSTDTAA;
                stgAppRate -= setoffSTDTAA;
                setoffSTDTAA = 0.0d;
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = stgAppRate;
                setoffSTDTAA -= stgAppRate;
                stgAppRate = 0.0d;
            }

            if (ltg20 >= setoffSTDTAA)
            {
                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = setoffSTDTAA;
                ltg20 -= setoffSTDTAA;
                setoffSTDTAA = 0.0d;
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = ltg20;
                setoffSTDTAA -= ltg20;
                ltg20 = 0.0d;
            }

            if (ltg10 >= setoffSTDTAA)
            {
                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = setoffSTDTAA;
                ltg10 -= setoffSTDTAA;
                setoffSTDTAA = 0.0d;
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = ltg10;
                setoffSTDTAA -= ltg10;
                ltg10 = 0.0d;
            }

            if (ltgDTAA >= setoffSTDTAA)
            {
                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = setoffSTDTAA;
                ltgDTAA -= setoffSTDTAA;
                setoffSTDTAA = 0.0d;
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = ltgDTAA;
                setoffSTDTAA -= ltgDTAA;
                ltgDTAA = 0.0d;
            }
        }

        // Re-reads column 10 of the grid, which this method never writes, so rows 6 to 12 of the
        // current-year grid and the seven text boxes show the gains as entered, not the reduced
        // local totals.
        sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
        this.txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));

        sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
        this.txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));

        sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
        this.txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));

        sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
        this.txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value));

        sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
        this.txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));

        sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
        this.txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));

        sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);
        this.txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
    }
}
