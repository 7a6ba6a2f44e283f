/*
 * Offsets the losses entered in row 0 of the sprCGSetOffLOsses sheet against the gains entered in
 * column 10 of rows 1 to 7. Each loss column is matched against gain rows in its own fixed order,
 * and the amount applied is written into the cell where that gain row meets that loss column. All
 * loss columns draw on one shared set of gain remainders, so the order of the blocks decides which
 * loss uses a gain first. Finally, the gains as entered are copied into sprCurrYearSetoff and into
 * several text boxes.
 */
namespace ElveTra
{
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System.CodeDom.Compiler;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR2U_24 : Form
    {
        /// <summary>
        /// Rebuilds the whole set-off grid from the sheet's current inputs on every call, so it can
        /// be re-run after any edit. It returns nothing, and its only outputs are cell values and
        /// text box contents.
        /// </summary>
        private void CGSetOff()
        {
            // The lossColN locals hold the row-0 loss of column N, and the gainRowN locals hold
            // the column-10 gain of row N. The set-off steps lower both as amounts are matched, so
            // each later step sees only what earlier steps left over.
            double lossCol3 = 0.0;
            double lossCol8 = 0.0;
            double lossCol9 = 0.0;
            double gainRow2 = 0.0;
            double gainRow3 = 0.0;
            double gainRow4 = 0.0;
            double gainRow5 = 0.0;
            double gainRow1 = 0.0;
            double gainRow6 = 0.0;
            double lossCol4 = 0.0;
            double lossCol5 = 0.0;
            double lossCol6 = 0.0;
            double lossCol7 = 0.0;
            // Conversion.Val turns a blank cell or non-numeric text into 0, so an empty loss cell
            // simply skips its block below.
            lossCol3 = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            lossCol4 = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
            lossCol5 = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            lossCol6 = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
            lossCol7 = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            lossCol8 = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
            lossCol9 = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
            // Blanks columns 3, 4, 5, 7 and 8 in rows 1 to 7. Any cell that a guarded step below
            // chooses not to write then shows empty instead of a result from an earlier run. The
            // loop runs seven times, for rows 1 through 7.
            int row = 1;
            do
            {
                this.sprCGSetOffLOsses_Sheet1.Cells[row, 3].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[row, 4].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[row, 5].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[row, 7].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[row, 8].Text = "";
                row = checked(row + 1);
            }
            while (row <= 7);
            gainRow1 = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            gainRow2 = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            gainRow3 = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            gainRow4 = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
            gainRow5 = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            gainRow6 = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            // Declared here rather than with the other gains, but it plays the same role as the
            // remainder of row 7.
            double gainRow7 = Conversions.ToDouble(this.sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);
            // Column 4 runs first, so it has first claim on the gains of rows 1, 3, 4, 6, 5 and 7,
            // taken in that order. For example, with loss 100, gainRow1 = 60 and gainRow3 = 70:
            // cell [1,4] gets 60 and the loss falls to 40. Cell [3,4] then gets 40, leaving
            // gainRow3 at 30 for the later columns.
            if (lossCol4 > 0.0)
            {
                // Each step applies the smaller of the gain and the remaining loss. It writes that
                // amount to the cell and subtracts it from both, so one of the two becomes 0.
                if (gainRow1 > 0.0)
                {
                    if (gainRow1 >= lossCol4)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = lossCol4;
                        gainRow1 -= lossCol4;
                        lossCol4 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = gainRow1;
                        lossCol4 -= gainRow1;
                        gainRow1 = 0.0;
                    }
                }
                // These steps test only the gain, not the remaining loss. Once the loss reaches 0,
                // every later row with a positive gain passes the >= test, and 0 is written into
                // its cell.
                if (gainRow3 > 0.0)
                {
                    if (gainRow3 >= lossCol4)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = lossCol4;
                        gainRow3 -= lossCol4;
                        lossCol4 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = gainRow3;
                        lossCol4 -= gainRow3;
                        gainRow3 = 0.0;
                    }
                }
                if (gainRow4 > 0.0)
                {
                    if (gainRow4 >= lossCol4)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = lossCol4;
                        gainRow4 -= lossCol4;
                        lossCol4 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = gainRow4;
                        lossCol4 -= gainRow4;
                        gainRow4 = 0.0;
                    }
                }
                if (gainRow6 > 0.0)
                {
                    if (gainRow6 >= lossCol4)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = lossCol4;
                        gainRow6 -= lossCol4;
                        lossCol4 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = gainRow6;
                        lossCol4 -= gainRow6;
                        gainRow6 = 0.0;
                    }
                }
                if (gainRow5 > 0.0)
                {
                    if (gainRow5 >= lossCol4)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = lossCol4;
                        gainRow5 -= lossCol4;
                        lossCol4 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = gainRow5;
                        lossCol4 -= gainRow5;
                        gainRow5 = 0.0;
                    }
                }
                if (gainRow7 > 0.0)
                {
                    if (gainRow7 >= lossCol4)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = lossCol4;
                        gainRow7 -= lossCol4;
                        lossCol4 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = gainRow7;
                        lossCol4 -= gainRow7;
                        gainRow7 = 0.0;
                    }
                }
            }
            // Column 3 uses rows 2, 3, 4, 6, 5 and 7. Rows 3 to 7 offer only what column 4 left.
            // Row 2 is untouched by column 4, so column 3 is the first to draw on it.
            if (lossCol3 > 0.0)
            {
                if (gainRow2 > 0.0)
                {
                    if (gainRow2 >= lossCol3)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = lossCol3;
                        gainRow2 -= lossCol3;
                        lossCol3 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = gainRow2;
                        lossCol3 -= gainRow2;
                        gainRow2 = 0.0;
                    }
                }
                if (gainRow3 > 0.0)
                {
                    if (gainRow3 >= lossCol3)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = lossCol3;
                        gainRow3 -= lossCol3;
                        lossCol3 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = gainRow3;
                        lossCol3 -= gainRow3;
                        gainRow3 = 0.0;
                    }
                }
                if (gainRow4 > 0.0)
                {
                    if (gainRow4 >= lossCol3)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = lossCol3;
                        gainRow4 -= lossCol3;
                        lossCol3 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = gainRow4;
                        lossCol3 -= gainRow4;
                        gainRow4 = 0.0;
                    }
                }
                // From here on, the remaining loss must be positive. After the loss is used up,
                // cells [6,3], [5,3] and [7,3] keep the blank set by the clearing loop instead of
                // receiving 0.
                if (lossCol3 > 0.0 && gainRow6 > 0.0)
                {
                    if (gainRow6 >= lossCol3)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = lossCol3;
                        gainRow6 -= lossCol3;
                        lossCol3 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = gainRow6;
                        lossCol3 -= gainRow6;
                        gainRow6 = 0.0;
                    }
                }
                if (lossCol3 > 0.0 && gainRow5 > 0.0)
                {
                    if (gainRow5 >= lossCol3)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = lossCol3;
                        gainRow5 -= lossCol3;
                        lossCol3 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = gainRow5;
                        lossCol3 -= gainRow5;
                        gainRow5 = 0.0;
                    }
                }
                if (lossCol3 > 0.0 && gainRow7 > 0.0)
                {
                    if (gainRow7 >= lossCol3)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = lossCol3;
                        gainRow7 -= lossCol3;
                        lossCol3 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = gainRow7;
                        lossCol3 -= gainRow7;
                        gainRow7 = 0.0;
                    }
                }
            }
            // Column 5 draws on row 6 first, then rows 1, 5, 4 and 7. The gains it sees are those
            // left after columns 4 and 3.
            if (lossCol5 > 0.0)
            {
                if (lossCol5 > 0.0 && gainRow6 > 0.0)
                {
                    if (gainRow6 >= lossCol5)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = lossCol5;
                        gainRow6 -= lossCol5;
                        lossCol5 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = gainRow6;
                        lossCol5 -= gainRow6;
                        gainRow6 = 0.0;
                    }
                }
                // This row-1 step has no guard on the remaining loss. If row 6 already covered the
                // whole loss and gainRow1 is still positive, cell [1,5] receives 0.
                if (gainRow1 > 0.0)
                {
                    if (gainRow1 >= lossCol5)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = lossCol5;
                        gainRow1 -= lossCol5;
                        lossCol5 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = gainRow1;
                        lossCol5 -= gainRow1;
                        gainRow1 = 0.0;
                    }
                }
                if (lossCol5 > 0.0 && gainRow5 > 0.0)
                {
                    if (gainRow5 >= lossCol5)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = lossCol5;
                        gainRow5 -= lossCol5;
                        lossCol5 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = gainRow5;
                        lossCol5 -= gainRow5;
                        gainRow5 = 0.0;
                    }
                }
                if (lossCol5 > 0.0 && gainRow4 > 0.0)
                {
                    if (gainRow4 >= lossCol5)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = lossCol5;
                        gainRow4 -= lossCol5;
                        lossCol5 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = gainRow4;
                        lossCol5 -= gainRow4;
                        gainRow4 = 0.0;
                    }
                }
                if (lossCol5 > 0.0 && gainRow7 > 0.0)
                {
                    if (gainRow7 >= lossCol5)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = lossCol5;
                        gainRow7 -= lossCol5;
                        lossCol5 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = gainRow7;
                        lossCol5 -= gainRow7;
                        gainRow7 = 0.0;
                    }
                }
            }
            // Column 7 draws only on rows 6 and 7. The else branches write an explicit 0 when the
            // gain is used up, so both cells always hold a number whenever this loss is positive.
            if (lossCol7 > 0.0)
            {
                if (gainRow6 > 0.0)
                {
                    if (gainRow6 >= lossCol7)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = lossCol7;
                        gainRow6 -= lossCol7;
                        lossCol7 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = gainRow6;
                        lossCol7 -= gainRow6;
                        gainRow6 = 0.0;
                    }
                }
                else
                {
                    // Shows 0 rather than the blank from the clearing loop, which marks that no
                    // row-6 gain was left for this loss.
                    this.sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = 0;
                }
                // This step is also unguarded on the loss. If row 6 absorbed the loss fully and
                // gainRow7 is positive, cell [7,7] gets 0.
                if (gainRow7 > 0.0)
                {
                    if (gainRow7 >= lossCol7)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = lossCol7;
                        gainRow7 -= lossCol7;
                        lossCol7 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = gainRow7;
                        lossCol7 -= gainRow7;
                        gainRow7 = 0.0;
                    }
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = 0;
                }
            }
            // Column 8 draws only on rows 5 and 7, which by now are reduced by every earlier
            // column that uses them. The else branches write 0 when no gain remains.
            if (lossCol8 > 0.0)
            {
                if (gainRow5 > 0.0)
                {
                    if (gainRow5 >= lossCol8)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = lossCol8;
                        gainRow5 -= lossCol8;
                        lossCol8 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = gainRow5;
                        lossCol8 -= gainRow5;
                        gainRow5 = 0.0;
                    }
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = 0;
                }
                if (gainRow7 > 0.0)
                {
                    if (gainRow7 >= lossCol8)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = lossCol8;
                        gainRow7 -= lossCol8;
                        lossCol8 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = gainRow7;
                        lossCol8 -= gainRow7;
                        gainRow7 = 0.0;
                    }
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                }
            }
            // Column 9 draws only on rows 5 and 6. The clearing loop does not reset column 9, but
            // both of these cells are written on every run in which this loss is positive.
            if (lossCol9 > 0.0)
            {
                if (gainRow5 > 0.0)
                {
                    if (gainRow5 >= lossCol9)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = lossCol9;
                        gainRow5 -= lossCol9;
                        lossCol9 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = gainRow5;
                        lossCol9 -= gainRow5;
                        gainRow5 = 0.0;
                    }
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = 0;
                }
                if (gainRow6 > 0.0)
                {
                    if (gainRow6 >= lossCol9)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = lossCol9;
                        gainRow6 -= lossCol9;
                        lossCol9 = 0.0;
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = gainRow6;
                        lossCol9 -= gainRow6;
                        gainRow6 = 0.0;
                    }
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                }
            }
            // Column 6 runs last, so it gets whatever gains columns 4, 3, 5, 7, 8 and 9 left,
            // taking rows 2, 1, 3, 6, 5 and 7 in that order. These steps test neither the gain nor
            // the loss, so all six cells are written whenever this loss is positive. Column 6 is
            // also outside the clearing loop.
            if (lossCol6 > 0.0)
            {
                // For example, with loss 50 and gainRow2 = 20: cell [2,6] gets 20 and the loss
                // falls to 30. If gainRow1 = 40, cell [1,6] then gets 30, gainRow1 drops to 10,
                // and the loss reaches 0. Every remaining cell in rows 3, 6, 5 and 7 then receives
                // 0.
                if (gainRow2 >= lossCol6)
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = lossCol6;
                    gainRow2 -= lossCol6;
                    lossCol6 = 0.0;
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = gainRow2;
                    lossCol6 -= gainRow2;
                    gainRow2 = 0.0;
                }
                if (gainRow1 >= lossCol6)
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = lossCol6;
                    gainRow1 -= lossCol6;
                    lossCol6 = 0.0;
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = gainRow1;
                    lossCol6 -= gainRow1;
                    gainRow1 = 0.0;
                }
                if (gainRow3 >= lossCol6)
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = lossCol6;
                    gainRow3 -= lossCol6;
                    lossCol6 = 0.0;
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = gainRow3;
                    lossCol6 -= gainRow3;
                    gainRow3 = 0.0;
                }
                if (gainRow6 >= lossCol6)
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = lossCol6;
                    gainRow6 -= lossCol6;
                    lossCol6 = 0.0;
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = gainRow6;
                    lossCol6 -= gainRow6;
                    gainRow6 = 0.0;
                }
                if (gainRow5 >= lossCol6)
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = lossCol6;
                    gainRow5 -= lossCol6;
                    lossCol6 = 0.0;
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = gainRow5;
                    lossCol6 -= gainRow5;
                    gainRow5 = 0.0;
                }
                if (gainRow7 >= lossCol6)
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = lossCol6;
                    gainRow7 -= lossCol6;
                    lossCol6 = 0.0;
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = gainRow7;
                    lossCol6 -= gainRow7;
                    gainRow7 = 0.0;
                }
            }
            // Reads column 10 from the sheet again rather than using the local remainders. Because
            // this method never writes column 10, the values copied are the gains as entered. Rows
            // 1, 2, 3, 5 and 6 go to rows 3, 4, 5, 7 and 8 of sprCurrYearSetoff and to the
            // matching text boxes. Rows 4 and 7 are not copied.
            this.sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            // The text box receives the same Val result as the cell above, so a blank or
            // non-numeric gain cell shows as "0".
            this.txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
            this.sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            this.txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));
            this.sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            this.txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
            this.sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            this.txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
            this.sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            this.txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
        }
    }
}
