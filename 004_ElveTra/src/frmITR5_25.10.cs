/*
 * Recomputes the derived figures in column 5 of sprSchBP_Sheet1 whenever that sheet changes, then
 * passes the results on to two text boxes and to other set-off logic on the form. Input cells are
 * read with Conversion.Val, so blank or non-numeric cells count as zero. Each subtotal is written
 * back into its own row before later formulas read it, so the order of the statements is a chain
 * of dependencies. Row 110, the main result, goes to BPSetOff both from here and from the
 * sprBPSetOff change handler, which reuses the stored value without recalculating. Once the
 * schedule is refreshed, the current-year set-off and sprVDA handlers are called directly so they
 * work from the new figures.
 */
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    [DesignerGenerated]
    public partial class frmITR5_25 : Form
    {

        /// <summary>
        /// Runs on any change to the sprSchBP sheet but ignores which cell changed. It rebuilds
        /// every derived row in column 5 from top to bottom, so one edit refreshes the whole
        /// schedule. Of its arguments, only sender is used, and only to pass on to
        /// sprCurrYearSetoff_Change.
        /// </summary>
        private void sprSchBP_Change(object sender, ChangeEventArgs e)
        {
            // Rows 10 to 20 are copied one-for-one from rows 91 to 101, so those eleven rows are
            // overwritten on every change and anything typed into them directly is replaced. Rows
            // 91 to 101 are added up again, with row 126, into row 102 further down.
            sprSchBP_Sheet1.Cells[10, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[91, 5].Value));
            sprSchBP_Sheet1.Cells[11, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[92, 5].Value));
            sprSchBP_Sheet1.Cells[12, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[93, 5].Value));
            sprSchBP_Sheet1.Cells[13, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[94, 5].Value));
            sprSchBP_Sheet1.Cells[14, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[95, 5].Value));
            sprSchBP_Sheet1.Cells[15, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[96, 5].Value));
            sprSchBP_Sheet1.Cells[16, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[97, 5].Value));
            sprSchBP_Sheet1.Cells[17, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[98, 5].Value));
            sprSchBP_Sheet1.Cells[18, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[99, 5].Value));
            sprSchBP_Sheet1.Cells[19, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[100, 5].Value));
            sprSchBP_Sheet1.Cells[20, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[101, 5].Value));
            // Row 21 totals the just-copied rows 10 to 20 plus row 125. It must come after the
            // copies above, or it would add the previous values.
            sprSchBP_Sheet1.Cells[21, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[10, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[11, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[13, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[14, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[15, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[16, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[17, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[18, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[19, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[20, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[125, 5].Value));
            // Rows 28 and 33 are plain subtotals of rows 23 to 27 and 30 to 32. Both feed the
            // deduction in row 34, and row 28 also feeds the zero-floored figure in row 111.
            sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[23, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[24, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[25, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[26, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[27, 5].Value));
            sprSchBP_Sheet1.Cells[33, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[30, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[31, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[32, 5].Value));
            // Row 34 starts from row 1 and subtracts rows 2 to 9 and the subtotals in rows 21, 22,
            // 28 and 33. Example: row 1 = 1000, row 21 = 200, row 28 = 100, row 33 = 50 and the
            // rest 0 gives 650. It sits here because rows 21, 28 and 33 must already be
            // recomputed.
            sprSchBP_Sheet1.Cells[34, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[1, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[2, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[3, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[8, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[9, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[21, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[22, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[28, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[33, 5].Value));
            sprSchBP_Sheet1.Cells[43, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[35, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[36, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[37, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[38, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[39, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[40, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[41, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[42, 5].Value));
            // Row 44 adds the row 43 subtotal to row 34. Row 50 then adds row 45 and subtracts the
            // row 49 subtotal, so rows 43 and 49 are each computed before they are used.
            sprSchBP_Sheet1.Cells[44, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[34, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[43, 5].Value));
            sprSchBP_Sheet1.Cells[49, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[47, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[48, 5].Value));
            sprSchBP_Sheet1.Cells[50, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[44, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[45, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[49, 5].Value));
            sprSchBP_Sheet1.Cells[70, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[58, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[59, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[60, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[60, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[61, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[62, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[63, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[64, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[65, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[66, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[67, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[68, 5].Value));
            sprSchBP_Sheet1.Cells[78, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[73, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[74, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[75, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[75, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[76, 5].Value));
            // Row 80 combines the single rows 51 to 57, 71, 72 and 79 with the subtotals in rows
            // 70 and 78, which is why those two are computed on the lines just above.
            sprSchBP_Sheet1.Cells[80, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[51, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[52, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[53, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[54, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[55, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[56, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[57, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[70, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[71, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[72, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[78, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[79, 5].Value));
            sprSchBP_Sheet1.Cells[88, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[81, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[82, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[83, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[84, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[85, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[86, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[87, 5].Value));
            // Row 89 is row 50 plus row 80 less the row 88 subtotal. Row 103 then adds the row 102
            // total to it.
            sprSchBP_Sheet1.Cells[89, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[50, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[80, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[88, 5].Value));
            sprSchBP_Sheet1.Cells[102, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[91, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[92, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[93, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[94, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[95, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[96, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[97, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[98, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[99, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[100, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[101, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[126, 5].Value));
            sprSchBP_Sheet1.Cells[103, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[89, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[102, 5].Value));
            // Row 109 repeats row 103 so that it enters the row 110 total alongside rows 104 to
            // 108. Row 110 is the figure used for the net total text box and passed to BPSetOff.
            sprSchBP_Sheet1.Cells[109, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[103, 5].Value));
            sprSchBP_Sheet1.Cells[110, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[104, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[105, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[106, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[107, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[108, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[109, 5].Value));
            // Row 111 is row 28 less rows 106, 107 and 108, floored at zero by the check below.
            // Example: 100 − 60 − 30 − 20 = −10, which is stored as 0.
            sprSchBP_Sheet1.Cells[111, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[28, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[106, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[107, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[108, 5].Value));
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[111, 5].Value)) < 0.0)
            {
                sprSchBP_Sheet1.Cells[111, 5].Value = 0;
            }

            // Rows 116 and 121 each add two rows and subtract a third, and row 123 reduces row 121
            // by row 122. All three may be negative in the sheet; they are floored only when added
            // into the net total.
            sprSchBP_Sheet1.Cells[116, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[113, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[114, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[115, 5].Value));
            sprSchBP_Sheet1.Cells[121, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[118, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[119, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[120, 5].Value));
            sprSchBP_Sheet1.Cells[123, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[121, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[122, 5].Value));
            // The net total is row 110 plus rows 116 and 123, with each of those two counted only
            // when it is not negative. Example: 500, −30 and 40 give 540. Interaction.IIf
            // evaluates both branches and returns an object, so the sum goes through
            // Operators.AddObject before it is converted to text.
            txtNetTotalFromBP.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[110, 5].Value)), RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value)) < 0.0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value))))), RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[123, 5].Value)) < 0.0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[123, 5].Value))))));
            // Rows 7, 8 and 9 are added for this text box; they are the same three rows that row
            // 34 subtracts.
            txtBP115BBF.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[8, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[9, 5].Value)));
            // BPSetOff gets row 110 only after it has been recomputed above; calling it any
            // earlier would pass the previous total.
            BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[110, 5].Value));
            // The current-year set-off handler is called directly with a new ChangeEventArgs built
            // on a view of sprCurrYearSetoff at row 0, column 0. It runs as if that sheet had
            // changed, though nothing was edited there.
            sprCurrYearSetoff_Change(RuntimeHelpers.GetObjectValue(sender), new ChangeEventArgs(new SpreadView(sprCurrYearSetoff), 0, 0));
            // sprVDA_Change is called with null for both the sender and the event arguments.
            sprVDA_Change(null, null);
        }

        private void sprBPSetOff_Change(object sender, ChangeEventArgs e)
        {
            BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[110, 5].Value));
        }
    }
}
