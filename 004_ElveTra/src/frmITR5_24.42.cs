/*
 * Keeps two capital-gains grids on the form totalled and their rows computed: each edit recomputes
 * one row, and each change re-adds columns 5 to 13 of every filled row into text boxes.
 * Cal_Capital112A and Cal_Capital115AD fill a row's derived columns in a fixed order, because each
 * later column reads values set earlier in the same call. The change handlers copy the rounded
 * balance total into a fixed cell of sprLTCG_Sheet1. Unless blnLoadFormITR is true, they then run
 * sprLTCG_Change so that grid recalculates as well.
 */
using System;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Rebuilds the nine 112A total boxes from the grid. Each box acts as its own running sum:
        /// every pass reads it back with Conversion.Val, adds one cell and writes the result out
        /// again as text.
        /// </summary>
        private void sprCG112A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Blanking the boxes first makes the first Val read 0, so totals from an earlier
            // change are not added again.
            txtSaleValue112A.Text = "";
            txtCostAcqWithoutIndx112A.Text = "";
            txtAcquisitionCost112A.Text = "";
            txtLTCGBeforelowerB1B2112A.Text = "";
            txtFairMktValueCapAst112A.Text = "";
            txtFMV112A.Text = "";
            txtExpExclCnctTransfer112A.Text = "";
            txtDeductions112A.Text = "";
            txtBalance112A.Text = "";
            // The loop runs over rows 0 to NonEmptyRowCount−1; with no filled rows the bound is −1
            // and the loop body never runs.
            var loopTo = (short)(sprCG112A_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                // Columns 5 to 13 map to the boxes in order, except that column 9 feeds txtFMV112A
                // and column 10 feeds txtFairMktValueCapAst112A.
                txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 5].Value));
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 6].Value));
                txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 7].Value));
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 8].Value));
                txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 9].Value));
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 10].Value));
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 11].Value));
                txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 12].Value));
                txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 13].Value));
            }

            // Only these four totals keep four decimals. Sale value, the pre-limit gain and the
            // transfer expenses stay as summed, and all other totals are rounded to whole numbers.
            txtAcquisitionCost112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost112A.Text), 4));
            txtFMV112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV112A.Text), 4));
            txtDeductions112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions112A.Text), 4));
            txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text), 4));
            txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)));
            // Applies only when the rounded text is 15 to 18 characters long; it then rounds again
            // to length−14 decimals, so a 16-character value is rounded to 2 places.
            if (txtFairMktValueCapAst112A.Text.Length > 14 & txtFairMktValueCapAst112A.Text.Length - 14 > 0 & txtFairMktValueCapAst112A.Text.Length - 14 <= 4)
            {
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text), txtFairMktValueCapAst112A.Text.Length - 14));
            }

            txtBalance112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance112A.Text)));
            // The balance total is stored as a whole number in row 42, column 4 of sprLTCG_Sheet1.
            sprLTCG_Sheet1.Cells[42, 4].Value = Math.Round(Conversion.Val(txtBalance112A.Text));
            // While blnLoadFormITR is true the cascade is skipped, so sprLTCG is not recalculated
            // on every change during a load.
            if (blnLoadFormITR == false)
                sprLTCG_Change(null, null);
        }

        /// <summary>
        /// Recomputes only the row being edited, while the editor is still open.
        /// </summary>
        private void sprCG112A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            Cal_Capital112A((short)e.Row);
        }

        /// <summary>
        /// Works like sprCG112A_Change but over the 115AD grid; only the balance is rounded
        /// afterward, to four decimals in the box and to a whole number in row 77, column 4 of
        /// sprLTCG_Sheet1.
        /// </summary>
        private void sprCG115AD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSaleValue115AD.Text = "";
            txtCostAcqWithoutIndx115AD.Text = "";
            txtAcquisitionCost115AD.Text = "";
            txtLTCGBeforelowerB1B2115AD.Text = "";
            txtFairMktValueCapAst115AD.Text = "";
            txtFMV115AD.Text = "";
            txtExpExclCnctTransfer115AD.Text = "";
            txtDeductions115AD.Text = "";
            txtBalance115AD.Text = "";
            var loopTo = (short)(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 5].Value));
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 6].Value));
                txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 7].Value));
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 8].Value));
                txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 9].Value));
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 10].Value));
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 11].Value));
                txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 12].Value));
                txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 13].Value));
            }

            txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance115AD.Text), 4));
            sprLTCG_Sheet1.Cells[77, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));
            if (blnLoadFormITR == false)
                sprLTCG_Change(null, null);
        }

        /// <summary>
        /// Computes one 115AD row, rounding each result to four decimals. For example, column 3 =
        /// 100, column 4 = 50 and column 9 = 40 give column 5 = 5000 and column 10 = 4000. Column 8
        /// is then 4000, and with column 7 = 4500, column 6 is 4500. With column 11 = 100, column
        /// 12 is 4600 and column 13 is 400.
        /// </summary>
        private void Cal_Capital115AD(short intRow)
        {
            // The match is case-sensitive; for rows not marked "BE", column 5 keeps whatever was
            // entered.
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 0].Value, "BE", false))
            {
                sprCG115AD_Sheet1.Cells[intRow, 5].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value), 4);
            }

            sprCG115AD_Sheet1.Cells[intRow, 10].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value), 4);
            // Column 8 takes the smaller of columns 10 and 5; when they are equal, column 10's
            // value is used.
            sprCG115AD_Sheet1.Cells[intRow, 8].Value = Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value) > Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value));
            // Column 6 takes the larger of columns 8 and 7.
            sprCG115AD_Sheet1.Cells[intRow, 6].Value = Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value) < Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value));
            sprCG115AD_Sheet1.Cells[intRow, 12].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value), 4);
            // Column 13 is column 5 less column 12, so it can be negative when the deductions
            // exceed the column 5 value.
            sprCG115AD_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value) - Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value), 4);
        }

        /// <summary>
        /// Follows the same steps as Cal_Capital115AD, but columns 5, 6, 12 and 13 are rounded to
        /// whole numbers; only column 10 keeps decimals.
        /// </summary>
        private void Cal_Capital112A(short intRow)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[intRow, 0].Value, "BE", false))
            {
                sprCG112A_Sheet1.Cells[intRow, 5].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value));
            }

            sprCG112A_Sheet1.Cells[intRow, 10].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value), 4);
            // The check reads the cell's text after the four-decimal store. For example,
            // "123456789012.5678" is 17 characters long, so the product is recomputed and rounded
            // to 3 decimals.
            if (sprCG112A_Sheet1.Cells[intRow, 10].Text.Length > 14 & sprCG112A_Sheet1.Cells[intRow, 10].Text.Length - 14 > 0 & sprCG112A_Sheet1.Cells[intRow, 10].Text.Length - 14 <= 4)
            {
                sprCG112A_Sheet1.Cells[intRow, 10].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value), sprCG112A_Sheet1.Cells[intRow, 10].Text.Length - 14);
            }

            sprCG112A_Sheet1.Cells[intRow, 8].Value = Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value) > Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value));
            // IIf returns an object, so Math.Round is bound late: the boxed double picks the
            // single-argument overload at run time and yields a whole number. IIf evaluates both
            // branches whichever one it returns.
            sprCG112A_Sheet1.Cells[intRow, 6].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new[] { Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value) < Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value)) }, null, null, null);
            sprCG112A_Sheet1.Cells[intRow, 12].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value));
            sprCG112A_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value) - Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 12].Value));
        }

        /// <summary>
        /// Same as sprCG112A_EditChange, but for the 115AD grid.
        /// </summary>
        private void sprCG115AD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            Cal_Capital115AD((short)e.Row);
        }

        private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // A forward advance adds one row to the sheet, so there is always another row to move
            // into.
            if (e.AdvanceNext)
            {
                var argobjectInstance = sprCG115AD_Sheet1;
                argobjectInstance.RowCount = argobjectInstance.RowCount + 1;
            }
        }
    }
}
