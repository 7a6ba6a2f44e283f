/*
 * Nine loss amounts sit in row 0 of sprCGSetOffLOsses_Sheet1 (columns 3 to 11) and nine income
 * amounts in column 12 (rows 1 to 9); the code splits each loss across the incomes and writes, for
 * every loss column, how much each income row absorbs. CGSetOff first blanks most of the result
 * cells, then reads the STCGApp option from TPITRMod1.dtOption to choose between two fixed orders
 * of income rows. It then walks the loss columns one after another, and for each one draws on the
 * income rows in turn until the loss or the incomes run out. The income balances are local
 * variables shared by all loss columns, so whatever an earlier column takes is gone for the later
 * ones, and the order of the blocks decides the result. Finally the unreduced column 12 amounts
 * are copied to sprCurrYearSetoff_Sheet1 and to several text boxes.
 */
namespace ElveTra;

using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

public partial class frmITR6_26 : Form
{
    /// <summary>
    /// Works only on grid state: it takes no arguments, returns nothing, and writes into columns 3
    /// to 11, rows 1 to 9, of the sheet it reads from. Every set-off step has the same shape. If
    /// the income is at least the loss, the loss is written and set to 0 and the income is reduced
    /// by it. Otherwise the income is written, subtracted from the loss, and set to 0. For a loss
    /// of 100 met by incomes of 60 and then 50, the two cells get 60 and 40, and 10 of the second
    /// income is left for later columns.
    /// </summary>
    private void CGSetOff()
    {
        // Income balances, one per row of column 12. The defaults are replaced by the reads below,
        // and each value shrinks as loss columns draw on it, so a later column sees only what the
        // earlier columns left.
        double dblSTSGap = default;
        double dblBFL = default;
        double dblHP = default;
        double dblDTAA = default;
        double dblLTSGap = default;
        double dblLTGCom = default;
        double dblBF_Ind = default;
        double dblLBF_Ind = default;
        double dblSTGCom = default;
        // Row 0 holds the losses to absorb, one per column from 3 to 11. Conversion.Val takes the
        // leading numeric part of the cell and gives 0 when there is none, so an empty loss cell
        // makes its whole block below skip, because each block starts with a "> 0" test.
        var dblSTGlsReminaing = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
        var dblLTBFLLosses = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
        var dblLTGLosses = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
        var dblDTAALosses = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
        // The column 7 loss is handled last in both branches, after every other loss column has
        // had its claim on the shared incomes.
        var dblHpLosses = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
        // The column 8 loss and the column 3 loss held in dblSTGlsReminaing are separate amounts,
        // handled by separate blocks that draw on different lists of income rows.
        var dblSTGLOsses = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
        var dblLTLosses = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
        var dblSTBFLLosses = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value);
        // The blocks below take the losses in the order column 5, 4, 3, 6, 8, 10, 9, 11, 7 rather
        // than in column order. Moving a block changes which column gets first claim on each
        // income.
        var dblLBFLosses = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value);
        {
            // Blanks rows 1 to 9 in columns 3, 4, 5, 7, 8, 9, 10 and 11 before the set-off runs.
            // In those columns, a cell that no later step writes shows empty instead of keeping a
            // figure from an earlier call. Row 0 (the losses) and column 12 (the incomes) are not
            // touched.
            var withBlock = sprCGSetOffLOsses_Sheet1.Cells;
            // argrow is a double and is converted to an int for every Get call. It steps from 1 to
            // 9, the same rows that hold the income amounts in column 12.
            double argrow = 1;
            withBlock.Get(Conversions.ToInteger(argrow), 3).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 4).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 5).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 7).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 8).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 9).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 10).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 11).Text = "";
            argrow = 2;
            withBlock.Get(Conversions.ToInteger(argrow), 3).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 4).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 5).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 7).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 8).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 9).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 10).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 11).Text = "";
            argrow = 3;
            withBlock.Get(Conversions.ToInteger(argrow), 3).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 4).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 5).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 7).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 8).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 9).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 10).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 11).Text = "";
            argrow = 4;
            withBlock.Get(Conversions.ToInteger(argrow), 3).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 4).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 5).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 7).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 8).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 9).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 10).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 11).Text = "";
            argrow = 5;
            withBlock.Get(Conversions.ToInteger(argrow), 3).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 4).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 5).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 7).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 8).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 9).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 10).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 11).Text = "";
            argrow = 6;
            withBlock.Get(Conversions.ToInteger(argrow), 3).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 4).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 5).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 7).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 8).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 9).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 10).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 11).Text = "";
            argrow = 7;
            withBlock.Get(Conversions.ToInteger(argrow), 3).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 4).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 5).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 7).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 8).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 9).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 10).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 11).Text = "";
            argrow = 8;
            withBlock.Get(Conversions.ToInteger(argrow), 3).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 4).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 5).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 7).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 8).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 9).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 10).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 11).Text = "";
            argrow = 9;
            withBlock.Get(Conversions.ToInteger(argrow), 3).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 4).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 5).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 7).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 8).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 9).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 10).Text = "";
            withBlock.Get(Conversions.ToInteger(argrow), 11).Text = "";
        }

        dblSTSGap = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
        dblBFL = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
        // The shares of dblSTSGap, dblBFL, dblLTSGap, dblHP, dblLBF_Ind and dblLTGCom are written
        // back into the same row they are read from (rows 1, 2, 3, 7, 6 and 9) in every column
        // that uses them. That makes it possible to trace these incomes across the grid.
        dblLTSGap = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
        dblSTGCom = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
        dblDTAA = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
        dblLBF_Ind = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
        dblHP = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
        dblBF_Ind = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
        dblLTGCom = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
        // Text value of the STCGApp option. It chooses which of the two set-off orders below runs.
        string strSTGCApp;
        // The same DataTable.Select filter runs twice, once to test for a match and once to fetch
        // it. When several rows match, only the first row's KeyValue is used.
        if (TPITRMod1.dtOption.Select("KeyName ='STCGApp'").Length > 0)
        {
            strSTGCApp = TPITRMod1.dtOption.Select("KeyName ='STCGApp'")[0]["KeyValue"].ToString();
        }
        else
        {
            // With no STCGApp row, the value defaults to false, which selects the else branch.
            strSTGCApp = "False";
        }

        // Conversions.ToBoolean accepts "True" or "False" text, or numeric text where any nonzero
        // value counts as true; other text throws InvalidCastException. The two branches differ
        // only in columns 5, 4 and 3. This branch tries dblSTGCom first in column 5 and second in
        // columns 4 and 3, while the else branch tries it sixth in all three. The later columns
        // have the same order in both branches.
        if (Conversions.ToBoolean(strSTGCApp))
        {
            // Column 5 loss comes first. Each step in this block checks only that its income is
            // positive, not that dblLTGLosses is still positive. Once the loss is used up, every
            // later positive income writes 0 into its cell rather than leaving it blank.
            if (dblLTGLosses > 0)
            {
                if (dblSTGCom > 0)
                {
                    // 3 will be as per the index in the sheet
                    if (dblSTGCom >= dblLTGLosses)
                    {
                        // Example: dblSTGCom 500 against a loss of 300 puts 300 in row 3 of column
                        // 5. dblSTGCom drops to 200 for later columns and the loss becomes 0.
                        sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = dblLTGLosses;
                        // The reduced dblSTGCom carries forward: the column 4, 3 and 7 blocks draw
                        // on what is left.
                        dblSTGCom = dblSTGCom - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        // The income is smaller than the loss, so the whole income is recorded.
                        // The loss keeps the remainder for the next income row, and this income is
                        // spent for every later column.
                        sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = dblSTGCom;
                        dblLTGLosses = dblLTGLosses - dblSTGCom;
                        dblSTGCom = 0;
                    }
                }

                // dblBFL, the row 2 income, is drawn on only by columns 5, 3 and 6; no other loss
                // column uses it.
                if (dblBFL > 0)
                {
                    // 2 will be as per the index in the sheet
                    if (dblBFL >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = dblLTGLosses;
                        dblBFL = dblBFL - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = dblBFL;
                        dblLTGLosses = dblLTGLosses - dblBFL;
                        dblBFL = 0;
                    }
                }

                // dblBF_Ind, the row 8 income, is the most widely shared: every loss column except
                // 10 draws on it. Whatever is taken here lowers what columns 4, 3, 6, 8, 9, 11 and
                // 7 can still use.
                if (dblBF_Ind > 0)
                {
                    // 8 will be as per the index in the sheet
                    if (dblBF_Ind >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = dblLTGLosses;
                        dblBF_Ind = dblBF_Ind - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = dblBF_Ind;
                        dblLTGLosses = dblLTGLosses - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }

                // dblSTSGap, the row 1 income, serves only columns 5, 4, 6 and 7.
                if (dblSTSGap > 0)
                {
                    // 1 will be as per the index in the sheet
                    if (dblSTSGap >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = dblLTGLosses;
                        dblSTSGap = dblSTSGap - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = dblSTSGap;
                        dblLTGLosses = dblLTGLosses - dblSTSGap;
                        dblSTSGap = 0;
                    }
                }

                // dblHP, the row 7 income, is drawn on by every loss column except 9.
                if (dblHP > 0)
                {
                    // 7 will be as per the index in the sheet
                    if (dblHP >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = dblLTGLosses;
                        dblHP = dblHP - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = dblHP;
                        dblLTGLosses = dblLTGLosses - dblHP;
                        dblHP = 0;
                    }
                }

                // dblLBF_Ind, the row 6 income, is drawn on by every loss column except 8.
                if (dblLBF_Ind > 0)
                {
                    // 6 will be as per the index in the sheet
                    if (dblLBF_Ind >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = dblLTGLosses;
                        dblLBF_Ind = dblLBF_Ind - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = dblLBF_Ind;
                        dblLTGLosses = dblLTGLosses - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }

                // dblDTAA serves only columns 5, 4, 3 and 6, and in every one of them it comes
                // after the income rows 8, 7 and 6 that those columns use.
                if (dblDTAA > 0)
                {
                    // 4 will be as per the index in the sheet
                    if (dblDTAA >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = dblLTGLosses;
                        dblDTAA = dblDTAA - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = dblDTAA;
                        dblLTGLosses = dblLTGLosses - dblDTAA;
                        dblDTAA = 0;
                    }
                }

                // dblLTGCom is last in every order that uses it, and every loss column except 11
                // uses it, so it absorbs whatever the other rows could not.
                if (dblLTGCom > 0)
                {
                    // 9 will be as per the index in the sheet
                    if (dblLTGCom >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = dblLTGLosses;
                        dblLTGCom = dblLTGCom - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = dblLTGCom;
                        dblLTGLosses = dblLTGLosses - dblLTGCom;
                        // Any part of dblLTGLosses still left after this step is not written
                        // anywhere. It stays in the local and is dropped when the method ends.
                        dblLTGCom = 0;
                    }
                }
            }

            // Column 4 loss. Only the steps for rows 8, 7, 6 and 9 also test that the loss is
            // still positive, so those cells stay blank once the loss is covered. The steps for
            // rows 3, 4, 1 and 5 still write 0 when their income is positive.
            if (dblLTBFLLosses > 0)
            {
                // Example: a loss of 1000 against dblLTSGap 400 puts 400 in row 3 of column 4 and
                // leaves 600 of the loss. dblLTSGap becomes 0, so the later row 3 steps in columns
                // 3 and 6, which need a positive income, are skipped.
                if (dblLTSGap > 0)
                {
                    // 3 will be as per the index in the sheet
                    if (dblLTSGap >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = dblLTBFLLosses;
                        dblLTSGap = dblLTSGap - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = dblLTSGap;
                        dblLTBFLLosses = dblLTBFLLosses - dblLTSGap;
                        dblLTSGap = 0;
                    }
                }

                // In this branch dblSTGCom is second in line for column 4. It may already have
                // been reduced by the column 5 block above.
                if (dblSTGCom > 0)
                {
                    // 4 will be as per the index in the sheet
                    if (dblSTGCom >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = dblLTBFLLosses;
                        dblSTGCom = dblSTGCom - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = dblSTGCom;
                        dblLTBFLLosses = dblLTBFLLosses - dblSTGCom;
                        dblSTGCom = 0;
                    }
                }

                if (dblLTBFLLosses > 0 && dblBF_Ind > 0)
                {
                    // 8 will be as per the index in the sheet
                    if (dblBF_Ind >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = dblLTBFLLosses;
                        dblBF_Ind = dblBF_Ind - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = dblBF_Ind;
                        dblLTBFLLosses = dblLTBFLLosses - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }

                // dblSTSGap here is what column 5 left. With no loss test, a positive balance
                // writes 0 to row 1 once the loss is already covered.
                if (dblSTSGap > 0)
                {
                    // 1 will be as per the index in the sheet
                    if (dblSTSGap >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = dblLTBFLLosses;
                        dblSTSGap = dblSTSGap - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = dblSTSGap;
                        dblLTBFLLosses = dblLTBFLLosses - dblSTSGap;
                        dblSTSGap = 0;
                    }
                }

                if (dblLTBFLLosses > 0 && dblHP > 0)
                {
                    // 7 will be as per the index in the sheet
                    if (dblHP >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = dblLTBFLLosses;
                        dblHP = dblHP - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = dblHP;
                        dblLTBFLLosses = dblLTBFLLosses - dblHP;
                        dblHP = 0;
                    }
                }

                if (dblLTBFLLosses > 0 && dblLBF_Ind > 0)
                {
                    // 6 will be as per the index in the sheet
                    if (dblLBF_Ind >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = dblLTBFLLosses;
                        dblLBF_Ind = dblLBF_Ind - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = dblLBF_Ind;
                        dblLTBFLLosses = dblLTBFLLosses - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }

                // dblDTAA has no loss test here either, so after the loss reaches 0 a positive
                // dblDTAA writes 0 to row 5 rather than leaving it blank.
                if (dblDTAA > 0)
                {
                    // 5 will be as per the index in the sheet
                    if (dblDTAA >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = dblLTBFLLosses;
                        dblDTAA = dblDTAA - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = dblDTAA;
                        dblLTBFLLosses = dblLTBFLLosses - dblDTAA;
                        dblDTAA = 0;
                    }
                }

                if (dblLTBFLLosses > 0 && dblLTGCom > 0)
                {
                    // 9 will be as per the index in the sheet
                    if (dblLTGCom >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = dblLTBFLLosses;
                        dblLTGCom = dblLTGCom - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = dblLTGCom;
                        dblLTBFLLosses = dblLTBFLLosses - dblLTGCom;
                        dblLTGCom = 0;
                    }
                }
            }

            // Column 3 loss. The steps for rows 8, 7, 6 and 9 test the loss as well; those for
            // rows 3, 4, 2 and 5 check only their income.
            if (dblSTGlsReminaing > 0)
            {
                if (dblLTSGap > 0)
                {
                    // 3 will be as per the index in the sheet
                    if (dblLTSGap >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = dblSTGlsReminaing;
                        dblLTSGap = dblLTSGap - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = dblLTSGap;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblLTSGap;
                        dblLTSGap = 0;
                    }
                }

                // Second in this branch for column 3. dblSTGCom reaches this point after columns 5
                // and 4 have both drawn on it.
                if (dblSTGCom > 0)
                {
                    // 4 will be as per the index in the sheet
                    if (dblSTGCom >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = dblSTGlsReminaing;
                        dblSTGCom = dblSTGCom - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = dblSTGCom;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblSTGCom;
                        dblSTGCom = 0;
                    }
                }

                // dblBFL arrives here reduced only by column 5, because column 4 never uses it.
                if (dblBFL > 0)
                {
                    // 2 will be as per the index in the sheet
                    if (dblBFL >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = dblSTGlsReminaing;
                        dblBFL = dblBFL - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = dblBFL;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblBFL;
                        dblBFL = 0;
                    }
                }

                if (dblSTGlsReminaing > 0 && dblBF_Ind > 0)
                {
                    // 8 will be as per the index in the sheet
                    if (dblBF_Ind >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = dblSTGlsReminaing;
                        dblBF_Ind = dblBF_Ind - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = dblBF_Ind;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }

                if (dblSTGlsReminaing > 0 && dblHP > 0)
                {
                    // 7 will be as per the index in the sheet
                    if (dblHP >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = dblSTGlsReminaing;
                        dblHP = dblHP - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = dblHP;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblHP;
                        dblHP = 0;
                    }
                }

                if (dblSTGlsReminaing > 0 && dblLBF_Ind > 0)
                {
                    // 6 will be as per the index in the sheet
                    if (dblLBF_Ind >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = dblSTGlsReminaing;
                        dblLBF_Ind = dblLBF_Ind - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = dblLBF_Ind;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }

                // Row 5 of column 3 records the dblDTAA share. dblDTAA may already be reduced by
                // columns 5 and 4.
                if (dblDTAA > 0)
                {
                    // 5 will be as per the index in the sheet
                    if (dblDTAA >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = dblSTGlsReminaing;
                        dblDTAA = dblDTAA - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = dblDTAA;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblDTAA;
                        dblDTAA = 0;
                    }
                }

                if (dblSTGlsReminaing > 0 && dblLTGCom > 0)
                {
                    // 9 will be as per the index in the sheet
                    if (dblLTGCom >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = dblSTGlsReminaing;
                        dblLTGCom = dblLTGCom - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = dblLTGCom;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblLTGCom;
                        dblLTGCom = 0;
                    }
                }
            }

            // Column 6 loss. This column is not among those blanked at the start, so a cell here
            // that no step writes keeps its earlier content. Every step also tests dblDTAALosses >
            // 0, so once the loss is covered the remaining cells are not written at all.
            if (dblDTAALosses > 0)
            {
                // For this first step the loss test repeats the enclosing if. For the later steps
                // it is what stops the writes once the loss is covered.
                if (dblDTAALosses > 0 && dblLTSGap > 0)
                {
                    // 3 will be as per the index in the sheet
                    if (dblLTSGap >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = dblDTAALosses;
                        dblLTSGap = dblLTSGap - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = dblLTSGap;
                        dblDTAALosses = dblDTAALosses - dblLTSGap;
                        dblLTSGap = 0;
                    }
                }

                // In this column row 8 comes before row 2, whereas columns 5 and 3 try dblBFL
                // before dblBF_Ind.
                if (dblDTAALosses > 0 && dblBF_Ind > 0)
                {
                    // 8 will be as per the index in the sheet
                    if (dblBF_Ind >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = dblDTAALosses;
                        dblBF_Ind = dblBF_Ind - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = dblBF_Ind;
                        dblDTAALosses = dblDTAALosses - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }

                if (dblDTAALosses > 0 && dblBFL > 0)
                {
                    // 2 will be as per the index in the sheet
                    if (dblBFL >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = dblDTAALosses;
                        dblBFL = dblBFL - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = dblBFL;
                        dblDTAALosses = dblDTAALosses - dblBFL;
                        dblBFL = 0;
                    }
                }

                // dblSTSGap reaching here has been reduced by columns 5 and 4 only, since column 3
                // does not use it.
                if (dblDTAALosses > 0 && dblSTSGap > 0)
                {
                    // 1 will be as per the index in the sheet
                    if (dblSTSGap >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = dblDTAALosses;
                        dblSTSGap = dblSTSGap - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = dblSTSGap;
                        dblDTAALosses = dblDTAALosses - dblSTSGap;
                        dblSTSGap = 0;
                    }
                }

                if (dblDTAALosses > 0 && dblHP > 0)
                {
                    // 7 will be as per the index in the sheet
                    if (dblHP >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = dblDTAALosses;
                        dblHP = dblHP - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = dblHP;
                        dblDTAALosses = dblDTAALosses - dblHP;
                        dblHP = 0;
                    }
                }

                if (dblDTAALosses > 0 && dblLBF_Ind > 0)
                {
                    // 6 will be as per the index in the sheet
                    if (dblLBF_Ind >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = dblDTAALosses;
                        dblLBF_Ind = dblLBF_Ind - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = dblLBF_Ind;
                        dblDTAALosses = dblDTAALosses - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }

                // dblDTAA appears last for this column before dblLTGCom. After column 6, no later
                // column draws on it.
                if (dblDTAALosses > 0 && dblDTAA > 0)
                {
                    // 5 will be as per the index in the sheet
                    if (dblDTAA >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = dblDTAALosses;
                        dblDTAA = dblDTAA - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = dblDTAA;
                        dblDTAALosses = dblDTAALosses - dblDTAA;
                        dblDTAA = 0;
                    }
                }

                if (dblDTAALosses > 0 && dblLTGCom > 0)
                {
                    // 9 will be as per the index in the sheet
                    if (dblLTGCom >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = dblDTAALosses;
                        dblLTGCom = dblLTGCom - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = dblLTGCom;
                        dblDTAALosses = dblDTAALosses - dblLTGCom;
                        dblLTGCom = 0;
                    }
                }
            }

            // Column 8 loss takes only from rows 8, 7 and 9. Here a zero or negative income writes
            // an explicit 0 into its cell, and a positive income writes 0 once the loss is
            // covered. So all three cells are filled whenever this loss is positive.
            if (dblSTGLOsses > 0)
            {
                if (dblBF_Ind > 0)
                {
                    // Example: a loss of 250 with dblBF_Ind 100, dblHP 0 and dblLTGCom 500 puts
                    // 100 in row 8, 0 in row 7 and 150 in row 9. dblLTGCom is left at 350.
                    if (dblBF_Ind >= dblSTGLOsses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = dblSTGLOsses;
                        dblBF_Ind = dblBF_Ind - dblSTGLOsses;
                        dblSTGLOsses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = dblBF_Ind;
                        dblSTGLOsses = dblSTGLOsses - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }
                else
                {
                    // Nothing is absorbed from this income, but the cell still gets 0 and no
                    // balance changes.
                    sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
                }

                if (dblHP > 0)
                {
                    if (dblHP >= dblSTGLOsses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = dblSTGLOsses;
                        dblHP = dblHP - dblSTGLOsses;
                        dblSTGLOsses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = dblHP;
                        dblSTGLOsses = dblSTGLOsses - dblHP;
                        dblHP = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                }

                // The last income for column 8. Any loss still left afterwards is dropped with the
                // other locals.
                if (dblLTGCom > 0)
                {
                    if (dblLTGCom >= dblSTGLOsses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = dblSTGLOsses;
                        dblLTGCom = dblLTGCom - dblSTGLOsses;
                        dblSTGLOsses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = dblLTGCom;
                        dblSTGLOsses = dblSTGLOsses - dblLTGCom;
                        dblLTGCom = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                }
            }

            // Column 10 loss draws on rows 7, 6 and 9 with the same fill-with-0 rule. It is the
            // only loss column that does not use dblBF_Ind.
            if (dblSTBFLLosses > 0)
            {
                if (dblHP > 0)
                {
                    if (dblHP >= dblSTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = dblSTBFLLosses;
                        dblHP = dblHP - dblSTBFLLosses;
                        dblSTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = dblHP;
                        dblSTBFLLosses = dblSTBFLLosses - dblHP;
                        dblHP = 0;
                    }
                }
                else
                {
                    // dblHP is zero or negative at this point, so row 7 of column 10 is set to 0
                    // and the whole loss passes to dblLBF_Ind.
                    sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
                }

                if (dblLBF_Ind > 0)
                {
                    if (dblLBF_Ind >= dblSTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = dblSTBFLLosses;
                        dblLBF_Ind = dblLBF_Ind - dblSTBFLLosses;
                        dblSTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = dblLBF_Ind;
                        dblSTBFLLosses = dblSTBFLLosses - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
                }

                // dblLTGCom here has already been reduced by every earlier column that uses it,
                // including column 8 just above.
                if (dblLTGCom > 0)
                {
                    if (dblLTGCom >= dblSTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = dblSTBFLLosses;
                        dblLTGCom = dblLTGCom - dblSTBFLLosses;
                        dblSTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = dblLTGCom;
                        dblSTBFLLosses = dblSTBFLLosses - dblLTGCom;
                        dblLTGCom = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                }
            }

            // Column 9 loss draws on rows 8, 6 and 9 and is the only column that never uses dblHP.
            if (dblLTLosses > 0)
            {

                if (dblBF_Ind > 0)
                {
                    if (dblBF_Ind >= dblLTLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = dblLTLosses;
                        dblBF_Ind = dblBF_Ind - dblLTLosses;
                        dblLTLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = dblBF_Ind;
                        dblLTLosses = dblLTLosses - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }
                else
                {
                    // A zero or negative dblBF_Ind still writes 0 so that row 8 of column 9 is not
                    // left blank.
                    sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
                }

                if (dblLBF_Ind > 0)
                {
                    if (dblLBF_Ind >= dblLTLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = dblLTLosses;
                        dblLBF_Ind = dblLBF_Ind - dblLTLosses;
                        dblLTLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = dblLBF_Ind;
                        dblLTLosses = dblLTLosses - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                }

                // As in the other columns, what dblLTGCom cannot cover stays unrecorded in
                // dblLTLosses.
                if (dblLTGCom > 0)
                {
                    if (dblLTGCom >= dblLTLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = dblLTLosses;
                        dblLTGCom = dblLTGCom - dblLTLosses;
                        dblLTLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = dblLTGCom;
                        dblLTLosses = dblLTLosses - dblLTGCom;
                        dblLTGCom = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                }
            }

            // Column 11 loss draws on rows 8, 7 and 6 and is the only column that never uses
            // dblLTGCom. Any part not covered by those three incomes stays unabsorbed.
            if (dblLBFLosses > 0)
            {

                if (dblBF_Ind > 0)
                {
                    if (dblBF_Ind >= dblLBFLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = dblLBFLosses;
                        dblBF_Ind = dblBF_Ind - dblLBFLosses;
                        dblLBFLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = dblBF_Ind;
                        dblLBFLosses = dblLBFLosses - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }
                else
                {
                    // dblBF_Ind may already have been used up by columns 5, 4, 3, 6, 8 and 9,
                    // which is when this else writes 0.
                    sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
                }

                if (dblHP > 0)
                {
                    if (dblHP >= dblLBFLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = dblLBFLosses;
                        dblHP = dblHP - dblLBFLosses;
                        dblLBFLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = dblHP;
                        dblLBFLosses = dblLBFLosses - dblHP;
                        dblHP = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
                }

                // dblLBF_Ind is the last income for column 11. After this, only column 7 can still
                // draw on it.
                if (dblLBF_Ind > 0)
                {
                    if (dblLBF_Ind >= dblLBFLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = dblLBFLosses;
                        dblLBF_Ind = dblLBF_Ind - dblLBFLosses;
                        dblLBFLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = dblLBF_Ind;
                        dblLBFLosses = dblLBFLosses - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                }
            }

            // Column 7 loss comes last, and its steps test neither the income nor the loss. Once
            // this block is entered, every one of its eight writes runs, filling rows 1 to 4 and 6
            // to 9 of column 7. After the loss is covered, the remaining steps write 0 for
            // non-negative incomes.
            if (dblHpLosses > 0)
            {
                // If dblLTSGap is 0, the else path writes 0 to row 3 and leaves the loss
                // unchanged.
                if (dblLTSGap >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = dblHpLosses;
                    dblLTSGap = dblLTSGap - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = dblLTSGap;
                    dblHpLosses = dblHpLosses - dblLTSGap;
                    dblLTSGap = 0;
                }

                if (dblBF_Ind >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = dblHpLosses;
                    dblBF_Ind = dblBF_Ind - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = dblBF_Ind;
                    dblHpLosses = dblHpLosses - dblBF_Ind;
                    dblBF_Ind = 0;
                }

                if (dblBF_Ind >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = dblHpLosses;
                    dblBF_Ind = dblBF_Ind - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = dblBF_Ind;
                    dblHpLosses = dblHpLosses - dblBF_Ind;
                    dblBF_Ind = 0;
                }

                if (dblSTSGap >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = dblHpLosses;
                    dblSTSGap = dblSTSGap - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = dblSTSGap;
                    dblHpLosses = dblHpLosses - dblSTSGap;
                    dblSTSGap = 0;
                }

                // Example: with 300 of the loss left and dblHP 120, row 7 gets 120 and the other
                // 180 goes on to dblLBF_Ind, then dblSTGCom, then dblLTGCom.
                if (dblHP >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = dblHpLosses;
                    dblHP = dblHP - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = dblHP;
                    dblHpLosses = dblHpLosses - dblHP;
                    dblHP = 0;
                }

                if (dblLBF_Ind >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = dblHpLosses;
                    dblLBF_Ind = dblLBF_Ind - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = dblLBF_Ind;
                    dblHpLosses = dblHpLosses - dblLBF_Ind;
                    dblLBF_Ind = 0;
                }

                // dblSTGCom is consulted here after the steps for rows 3, 2, 8, 1, 7 and 6. By
                // then it has been reduced by columns 5, 4 and 3 in either branch.
                if (dblSTGCom >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = dblHpLosses;
                    dblSTGCom = dblSTGCom - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = dblSTGCom;
                    dblHpLosses = dblHpLosses - dblSTGCom;
                    dblSTGCom = 0;
                }

                // This is the final set-off step of the branch. Whatever dblHpLosses still holds
                // is discarded together with the other local balances.
                if (dblLTGCom >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = dblHpLosses;
                    dblLTGCom = dblLTGCom - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = dblLTGCom;
                    dblHpLosses = dblHpLosses - dblLTGCom;
                    dblLTGCom = 0;
                }
            }
        }
        else
        {
            // Default order, used when the option is false or missing. For column 5 the incomes of
            // rows 2, 8, 1, 7 and 6 are taken before dblSTGCom, so dblSTGCom is reached only if
            // those five did not cover the loss.
            if (dblLTGLosses > 0)
            {
                // Example: a loss of 800 with dblBFL 300, dblBF_Ind 200, dblSTSGap 0 and dblHP 500
                // gives 300 in row 2, 200 in row 8 and 300 in row 7. Row 1 stays blank because its
                // step is skipped, and any later positive income writes 0 into rows 6, 3, 4 or 9.
                if (dblBFL > 0)
                {
                    // 2 will be as per the index in the sheet
                    if (dblBFL >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = dblLTGLosses;
                        dblBFL = dblBFL - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = dblBFL;
                        dblLTGLosses = dblLTGLosses - dblBFL;
                        dblBFL = 0;
                    }
                }

                if (dblBF_Ind > 0)
                {
                    // 8 will be as per the index in the sheet
                    if (dblBF_Ind >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = dblLTGLosses;
                        dblBF_Ind = dblBF_Ind - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = dblBF_Ind;
                        dblLTGLosses = dblLTGLosses - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }

                if (dblSTSGap > 0)
                {
                    // 1 will be as per the index in the sheet
                    if (dblSTSGap >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = dblLTGLosses;
                        dblSTSGap = dblSTSGap - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = dblSTSGap;
                        dblLTGLosses = dblLTGLosses - dblSTSGap;
                        dblSTSGap = 0;
                    }
                }

                if (dblHP > 0)
                {
                    // 7 is as per the index in the sheet
                    if (dblHP >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = dblLTGLosses;
                        dblHP = dblHP - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = dblHP;
                        dblLTGLosses = dblLTGLosses - dblHP;
                        dblHP = 0;
                    }
                }

                if (dblLBF_Ind > 0)
                {
                    // 6 will be as per the index in the sheet
                    if (dblLBF_Ind >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = dblLTGLosses;
                        dblLBF_Ind = dblLBF_Ind - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = dblLBF_Ind;
                        dblLTGLosses = dblLTGLosses - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }

                // Same row 3 cell as in the other branch, but reached sixth instead of first. Here
                // it only absorbs what rows 2, 8, 1, 7 and 6 left over.
                if (dblSTGCom > 0)
                {
                    // 3 will be as per the index in the sheet
                    if (dblSTGCom >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = dblLTGLosses;
                        dblSTGCom = dblSTGCom - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = dblSTGCom;
                        dblLTGLosses = dblLTGLosses - dblSTGCom;
                        dblSTGCom = 0;
                    }
                }

                // dblDTAA again has no loss test, so a positive dblDTAA writes 0 to row 4 when the
                // loss was covered earlier.
                if (dblDTAA > 0)
                {
                    // 4 is as per the index in the sheet
                    if (dblDTAA >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = dblLTGLosses;
                        dblDTAA = dblDTAA - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = dblDTAA;
                        dblLTGLosses = dblLTGLosses - dblDTAA;
                        dblDTAA = 0;
                    }
                }

                // Last step for column 5 in this branch. A loss still left after dblLTGCom is
                // dropped.
                if (dblLTGCom > 0)
                {
                    // 9 will be as per the index in the sheet
                    if (dblLTGCom >= dblLTGLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = dblLTGLosses;
                        dblLTGCom = dblLTGCom - dblLTGLosses;
                        dblLTGLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = dblLTGCom;
                        dblLTGLosses = dblLTGLosses - dblLTGCom;
                        dblLTGCom = 0;
                    }
                }
            }

            // Column 4 in the default order: dblSTGCom moves from second to sixth, after the steps
            // for rows 3, 8, 1, 7 and 6.
            if (dblLTBFLLosses > 0)
            {
                if (dblLTSGap > 0)
                {
                    // 3 will be as per the index in the sheet
                    if (dblLTSGap >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = dblLTBFLLosses;
                        dblLTSGap = dblLTSGap - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = dblLTSGap;
                        dblLTBFLLosses = dblLTBFLLosses - dblLTSGap;
                        dblLTSGap = 0;
                    }
                }

                // The loss test added here keeps row 8 blank when dblLTSGap alone covered the
                // loss.
                if (dblLTBFLLosses > 0 && dblBF_Ind > 0)
                {
                    // 8 will be as per the index in the sheet
                    if (dblBF_Ind >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = dblLTBFLLosses;
                        dblBF_Ind = dblBF_Ind - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = dblBF_Ind;
                        dblLTBFLLosses = dblLTBFLLosses - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }

                if (dblSTSGap > 0)
                {
                    // 1 will be as per the index in the sheet
                    if (dblSTSGap >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = dblLTBFLLosses;
                        dblSTSGap = dblSTSGap - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = dblSTSGap;
                        dblLTBFLLosses = dblLTBFLLosses - dblSTSGap;
                        dblSTSGap = 0;
                    }
                }

                if (dblLTBFLLosses > 0 && dblHP > 0)
                {
                    // 7 will be as per the index in the sheet
                    if (dblHP >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = dblLTBFLLosses;
                        dblHP = dblHP - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = dblHP;
                        dblLTBFLLosses = dblLTBFLLosses - dblHP;
                        dblHP = 0;
                    }
                }

                if (dblLTBFLLosses > 0 && dblLBF_Ind > 0)
                {
                    // 6 will be as per the index in the sheet
                    if (dblLBF_Ind >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = dblLTBFLLosses;
                        dblLBF_Ind = dblLBF_Ind - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = dblLBF_Ind;
                        dblLTBFLLosses = dblLTBFLLosses - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }

                // dblSTGCom has no loss test, so once dblLTBFLLosses is 0 a positive dblSTGCom
                // writes 0 to row 4.
                if (dblSTGCom > 0)
                {
                    // 4 will be as per the index in the sheet
                    if (dblSTGCom >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = dblLTBFLLosses;
                        dblSTGCom = dblSTGCom - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = dblSTGCom;
                        dblLTBFLLosses = dblLTBFLLosses - dblSTGCom;
                        dblSTGCom = 0;
                    }
                }

                if (dblDTAA > 0)
                {
                    // 5 will be as per the index in the sheet
                    if (dblDTAA >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = dblLTBFLLosses;
                        dblDTAA = dblDTAA - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = dblDTAA;
                        dblLTBFLLosses = dblLTBFLLosses - dblDTAA;
                        dblDTAA = 0;
                    }
                }

                if (dblLTBFLLosses > 0 && dblLTGCom > 0)
                {
                    // 9 will be as per the index in the sheet
                    if (dblLTGCom >= dblLTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = dblLTBFLLosses;
                        dblLTGCom = dblLTGCom - dblLTBFLLosses;
                        dblLTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = dblLTGCom;
                        dblLTBFLLosses = dblLTBFLLosses - dblLTGCom;
                        dblLTGCom = 0;
                    }
                }
            }

            // Column 3 in the default order, with dblSTGCom moved behind the steps for rows 3, 2,
            // 8, 7 and 6.
            if (dblSTGlsReminaing > 0)
            {
                if (dblLTSGap > 0)
                {
                    // 3 will be as per the index in the sheet
                    if (dblLTSGap >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = dblSTGlsReminaing;
                        dblLTSGap = dblLTSGap - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = dblLTSGap;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblLTSGap;
                        dblLTSGap = 0;
                    }
                }

                if (dblBFL > 0)
                {
                    // 2 will be as per the index in the sheet
                    if (dblBFL >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = dblSTGlsReminaing;
                        dblBFL = dblBFL - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = dblBFL;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblBFL;
                        dblBFL = 0;
                    }
                }

                if (dblSTGlsReminaing > 0 && dblBF_Ind > 0)
                {
                    // 8 will be as per the index in the sheet
                    if (dblBF_Ind >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = dblSTGlsReminaing;
                        dblBF_Ind = dblBF_Ind - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = dblBF_Ind;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }

                if (dblSTGlsReminaing > 0 && dblHP > 0)
                {
                    // 7 will be as per the index in the sheet
                    if (dblHP >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = dblSTGlsReminaing;
                        dblHP = dblHP - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = dblHP;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblHP;
                        dblHP = 0;
                    }
                }

                if (dblSTGlsReminaing > 0 && dblLBF_Ind > 0)
                {
                    // 6 will be as per the index in the sheet
                    if (dblLBF_Ind >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = dblSTGlsReminaing;
                        dblLBF_Ind = dblLBF_Ind - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = dblLBF_Ind;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }

                // Example: with 90 of the loss left after the earlier rows and dblSTGCom 40, row 4
                // gets 40. The remaining 50 goes on to dblDTAA and then dblLTGCom.
                if (dblSTGCom > 0)
                {
                    // 4 will be as per the index in the sheet
                    if (dblSTGCom >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = dblSTGlsReminaing;
                        dblSTGCom = dblSTGCom - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = dblSTGCom;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblSTGCom;
                        dblSTGCom = 0;
                    }
                }

                if (dblDTAA > 0)
                {
                    // 5 will be as per the index in the sheet
                    if (dblDTAA >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = dblSTGlsReminaing;
                        dblDTAA = dblDTAA - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = dblDTAA;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblDTAA;
                        dblDTAA = 0;
                    }
                }

                if (dblSTGlsReminaing > 0 && dblLTGCom > 0)
                {
                    // 9 will be as per the index in the sheet
                    if (dblLTGCom >= dblSTGlsReminaing)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = dblSTGlsReminaing;
                        dblLTGCom = dblLTGCom - dblSTGlsReminaing;
                        dblSTGlsReminaing = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = dblLTGCom;
                        dblSTGlsReminaing = dblSTGlsReminaing - dblLTGCom;
                        dblLTGCom = 0;
                    }
                }
            }

            // The column 6 code is the same in both branches. Its incomes, however, arrive after a
            // different pass over columns 5, 4 and 3, so the same code can fill different rows.
            if (dblDTAALosses > 0)
            {
                if (dblDTAALosses > 0 && dblLTSGap > 0)
                {
                    // 3 will be as per the index in the sheet
                    if (dblLTSGap >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = dblDTAALosses;
                        dblLTSGap = dblLTSGap - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = dblLTSGap;
                        dblDTAALosses = dblDTAALosses - dblLTSGap;
                        dblLTSGap = 0;
                    }
                }

                if (dblDTAALosses > 0 && dblBF_Ind > 0)
                {
                    // 8 will be as per the index in the sheet
                    if (dblBF_Ind >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = dblDTAALosses;
                        dblBF_Ind = dblBF_Ind - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = dblBF_Ind;
                        dblDTAALosses = dblDTAALosses - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }

                if (dblDTAALosses > 0 && dblBFL > 0)
                {
                    // 2 will be as per the index in the sheet
                    if (dblBFL >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = dblDTAALosses;
                        dblBFL = dblBFL - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = dblBFL;
                        dblDTAALosses = dblDTAALosses - dblBFL;
                        dblBFL = 0;
                    }
                }

                if (dblDTAALosses > 0 && dblSTSGap > 0)
                {
                    // 1 will be as per the index in the sheet
                    if (dblSTSGap >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = dblDTAALosses;
                        dblSTSGap = dblSTSGap - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = dblSTSGap;
                        dblDTAALosses = dblDTAALosses - dblSTSGap;
                        dblSTSGap = 0;
                    }
                }

                if (dblDTAALosses > 0 && dblHP > 0)
                {
                    // 7 will be as per the index in the sheet
                    if (dblHP >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = dblDTAALosses;
                        dblHP = dblHP - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = dblHP;
                        dblDTAALosses = dblDTAALosses - dblHP;
                        dblHP = 0;
                    }
                }

                if (dblDTAALosses > 0 && dblLBF_Ind > 0)
                {
                    // 6 will be as per the index in the sheet
                    if (dblLBF_Ind >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = dblDTAALosses;
                        dblLBF_Ind = dblLBF_Ind - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = dblLBF_Ind;
                        dblDTAALosses = dblDTAALosses - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }

                if (dblDTAALosses > 0 && dblDTAA > 0)
                {
                    // 5 will be as per the index in the sheet
                    if (dblDTAA >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = dblDTAALosses;
                        dblDTAA = dblDTAA - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = dblDTAA;
                        dblDTAALosses = dblDTAALosses - dblDTAA;
                        dblDTAA = 0;
                    }
                }

                if (dblDTAALosses > 0 && dblLTGCom > 0)
                {
                    // 9 will be as per the index in the sheet
                    if (dblLTGCom >= dblDTAALosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = dblDTAALosses;
                        dblLTGCom = dblLTGCom - dblDTAALosses;
                        dblDTAALosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = dblLTGCom;
                        dblDTAALosses = dblDTAALosses - dblLTGCom;
                        dblLTGCom = 0;
                    }
                }
            }

            // From here on, columns 8, 10, 9, 11 and 7 repeat the other branch step for step; only
            // the balances they start from differ.
            if (dblSTGLOsses > 0)
            {
                if (dblBF_Ind > 0)
                {
                    if (dblBF_Ind >= dblSTGLOsses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = dblSTGLOsses;
                        dblBF_Ind = dblBF_Ind - dblSTGLOsses;
                        dblSTGLOsses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = dblBF_Ind;
                        dblSTGLOsses = dblSTGLOsses - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
                }

                if (dblHP > 0)
                {
                    if (dblHP >= dblSTGLOsses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = dblSTGLOsses;
                        dblHP = dblHP - dblSTGLOsses;
                        dblSTGLOsses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = dblHP;
                        dblSTGLOsses = dblSTGLOsses - dblHP;
                        dblHP = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                }

                if (dblLTGCom > 0)
                {
                    if (dblLTGCom >= dblSTGLOsses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = dblSTGLOsses;
                        dblLTGCom = dblLTGCom - dblSTGLOsses;
                        dblSTGLOsses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = dblLTGCom;
                        dblSTGLOsses = dblSTGLOsses - dblLTGCom;
                        dblLTGCom = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                }
            }

            // Column 10 again uses rows 7, 6 and 9. dblHP reaching this point has been reduced by
            // columns 5, 4, 3, 6 and 8 in this branch's order.
            if (dblSTBFLLosses > 0)
            {
                if (dblHP > 0)
                {
                    if (dblHP >= dblSTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = dblSTBFLLosses;
                        dblHP = dblHP - dblSTBFLLosses;
                        dblSTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = dblHP;
                        dblSTBFLLosses = dblSTBFLLosses - dblHP;
                        dblHP = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
                }

                if (dblLBF_Ind > 0)
                {
                    if (dblLBF_Ind >= dblSTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = dblSTBFLLosses;
                        dblLBF_Ind = dblLBF_Ind - dblSTBFLLosses;
                        dblSTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = dblLBF_Ind;
                        dblSTBFLLosses = dblSTBFLLosses - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
                }

                if (dblLTGCom > 0)
                {
                    if (dblLTGCom >= dblSTBFLLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = dblSTBFLLosses;
                        dblLTGCom = dblLTGCom - dblSTBFLLosses;
                        dblSTBFLLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = dblLTGCom;
                        dblSTBFLLosses = dblSTBFLLosses - dblLTGCom;
                        dblLTGCom = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                }
            }

            // Column 9 again uses rows 8, 6 and 9 and writes 0 where an income is zero or
            // negative.
            if (dblLTLosses > 0)
            {
                if (dblBF_Ind > 0)
                {
                    if (dblBF_Ind >= dblLTLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = dblLTLosses;
                        dblBF_Ind = dblBF_Ind - dblLTLosses;
                        dblLTLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = dblBF_Ind;
                        dblLTLosses = dblLTLosses - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
                }

                if (dblLBF_Ind > 0)
                {
                    if (dblLBF_Ind >= dblLTLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = dblLTLosses;
                        dblLBF_Ind = dblLBF_Ind - dblLTLosses;
                        dblLTLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = dblLBF_Ind;
                        dblLTLosses = dblLTLosses - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                }

                if (dblLTGCom > 0)
                {
                    if (dblLTGCom >= dblLTLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = dblLTLosses;
                        dblLTGCom = dblLTGCom - dblLTLosses;
                        dblLTLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = dblLTGCom;
                        dblLTLosses = dblLTLosses - dblLTGCom;
                        dblLTGCom = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                }
            }

            // Column 11 again has no dblLTGCom step, so what rows 8, 7 and 6 cannot absorb is left
            // unrecorded.
            if (dblLBFLosses > 0)
            {
                if (dblBF_Ind > 0)
                {
                    if (dblBF_Ind >= dblLBFLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = dblLBFLosses;
                        dblBF_Ind = dblBF_Ind - dblLBFLosses;
                        dblLBFLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = dblBF_Ind;
                        dblLBFLosses = dblLBFLosses - dblBF_Ind;
                        dblBF_Ind = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
                }

                if (dblHP > 0)
                {
                    if (dblHP >= dblLBFLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = dblLBFLosses;
                        dblHP = dblHP - dblLBFLosses;
                        dblLBFLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = dblHP;
                        dblLBFLosses = dblLBFLosses - dblHP;
                        dblHP = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
                }

                if (dblLBF_Ind > 0)
                {
                    if (dblLBF_Ind >= dblLBFLosses)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = dblLBFLosses;
                        dblLBF_Ind = dblLBF_Ind - dblLBFLosses;
                        dblLBFLosses = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = dblLBF_Ind;
                        dblLBFLosses = dblLBFLosses - dblLBF_Ind;
                        dblLBF_Ind = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                }
            }

            // Column 7 in the default branch, with the same eight unconditional steps as in the
            // other branch.
            if (dblHpLosses > 0)
            {
                if (dblLTSGap >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = dblHpLosses;
                    dblLTSGap = dblLTSGap - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = dblLTSGap;
                    dblHpLosses = dblHpLosses - dblLTSGap;
                    dblLTSGap = 0;
                }

                if (dblBF_Ind >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = dblHpLosses;
                    dblBF_Ind = dblBF_Ind - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = dblBF_Ind;
                    dblHpLosses = dblHpLosses - dblBF_Ind;
                    dblBF_Ind = 0;
                }

                if (dblBF_Ind >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = dblHpLosses;
                    dblBF_Ind = dblBF_Ind - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = dblBF_Ind;
                    dblHpLosses = dblHpLosses - dblBF_Ind;
                    dblBF_Ind = 0;
                }

                if (dblSTSGap >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = dblHpLosses;
                    dblSTSGap = dblSTSGap - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = dblSTSGap;
                    dblHpLosses = dblHpLosses - dblSTSGap;
                    dblSTSGap = 0;
                }

                if (dblHP >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = dblHpLosses;
                    dblHP = dblHP - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = dblHP;
                    dblHpLosses = dblHpLosses - dblHP;
                    dblHP = 0;
                }

                if (dblLBF_Ind >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = dblHpLosses;
                    dblLBF_Ind = dblLBF_Ind - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = dblLBF_Ind;
                    dblHpLosses = dblHpLosses - dblLBF_Ind;
                    dblLBF_Ind = 0;
                }

                if (dblSTGCom >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = dblHpLosses;
                    dblSTGCom = dblSTGCom - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = dblSTGCom;
                    dblHpLosses = dblHpLosses - dblSTGCom;
                    dblSTGCom = 0;
                }

                // Last step of the default branch. An unabsorbed remainder of dblHpLosses is not
                // written anywhere.
                if (dblLTGCom >= dblHpLosses)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = dblHpLosses;
                    dblLTGCom = dblLTGCom - dblHpLosses;
                    dblHpLosses = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = dblLTGCom;
                    dblHpLosses = dblHpLosses - dblLTGCom;
                    dblLTGCom = 0;
                }
            }
        }

        {
            // Copies the column 12 incomes of rows 3, 4, 5, 9, 2 and 7 into column 1 of
            // sprCurrYearSetoff_Sheet1, rows 7, 8, 9, 12, 16 and 17, and into six text boxes.
            // Column 12 is never written by this method, so these are the amounts as read at the
            // start, not the balances left after set-off.
            var withBlock = sprCurrYearSetoff_Sheet1;
            withBlock.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
            withBlock.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
            withBlock.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));
            // The row 9 income goes to row 12 of the target sheet. Rows 10 and 11 there are not
            // written by this method.
            withBlock.Cells[12, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
            // Rows 16 and 17 receive the row 2 and row 7 incomes. The incomes of rows 1, 6 and 8
            // are not copied anywhere.
            withBlock.Cells[16, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
            withBlock.Cells[17, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
        }
    }
}
