/*
 * Recomputes the derived totals in column 5 of sprSchBP_Sheet1 whenever that grid changes, shows
 * two of the results in text boxes, and then runs the set-off and other dependent grids again. The
 * sheet's cells are the only state shared between steps. Order matters: each total is written
 * before any later row that reads it, so the whole schedule settles in one pass. Row 110 is then
 * passed to BPSetOff, and the current-year set-off and VDA handlers are called directly so they
 * update too. sprBPSetOff_Change reruns only the set-off step, using row 110 as last stored.
 */
namespace ElveTra;

using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

public partial class frmITR5_24 : Form
{
    /// <summary>
    /// Every cell is read through Conversion.Val, so a blank cell or text with no leading number
    /// counts as 0, and a value like "12abc" reads as 12.
    /// </summary>
    private void sprSchBP_Change(object sender, ChangeEventArgs e)
    {
        // Rows 10 to 20 are overwritten one-to-one from rows 91 to 101 on every change, so
        // anything typed straight into rows 10 to 20 is lost. The copy must come before row 21
        // sums those rows.
        this.sprSchBP_Sheet1.Cells[10, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[91, 5].Value);
        this.sprSchBP_Sheet1.Cells[11, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[92, 5].Value);
        this.sprSchBP_Sheet1.Cells[12, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[93, 5].Value);
        this.sprSchBP_Sheet1.Cells[13, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[94, 5].Value);
        this.sprSchBP_Sheet1.Cells[14, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[95, 5].Value);
        this.sprSchBP_Sheet1.Cells[15, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[96, 5].Value);
        this.sprSchBP_Sheet1.Cells[16, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[97, 5].Value);
        this.sprSchBP_Sheet1.Cells[17, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[98, 5].Value);
        this.sprSchBP_Sheet1.Cells[18, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[99, 5].Value);
        this.sprSchBP_Sheet1.Cells[19, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[100, 5].Value);
        this.sprSchBP_Sheet1.Cells[20, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[101, 5].Value);
        // Row 21 sums rows 10 to 20, so after the copy above it equals the sum of rows 91 to 101.
        this.sprSchBP_Sheet1.Cells[21, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[10, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[11, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[12, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[13, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[14, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[15, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[16, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[17, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[18, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[19, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[20, 5].Value);
        // Row 28 is the subtotal of rows 23 to 27. Row 111 reuses it further down.
        this.sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[23, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[24, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[25, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[26, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[27, 5].Value);
        this.sprSchBP_Sheet1.Cells[33, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[30, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[31, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[32, 5].Value);
        // Row 34 is row 1 minus rows 2 to 9, 21, 22, 28 and 33, and it relies on the three
        // subtotals written just above. For example, with row 1 = 1000, row 21 = 300, row 28 = 100
        // and all other rows 0, row 34 becomes 600.
        this.sprSchBP_Sheet1.Cells[34, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[1, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[2, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[3, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[4, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[5, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[6, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[7, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[8, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[9, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[21, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[22, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[28, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[33, 5].Value);
        this.sprSchBP_Sheet1.Cells[43, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[35, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[36, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[37, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[38, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[39, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[40, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[41, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[42, 5].Value);
        // Row 44 adds the row 43 subtotal (rows 35 to 42) to the net in row 34.
        this.sprSchBP_Sheet1.Cells[44, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[34, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[43, 5].Value);
        this.sprSchBP_Sheet1.Cells[49, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[47, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[48, 5].Value);
        // Row 50 is row 44 plus row 45, minus the row 49 subtotal of rows 47 and 48. Row 46 is not
        // read.
        this.sprSchBP_Sheet1.Cells[50, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[44, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[45, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[49, 5].Value);
        // Row 70 sums rows 58 to 68 and row 78 sums rows 73 to 76. Rows 69 and 77 are not
        // included.
        this.sprSchBP_Sheet1.Cells[70, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[58, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[59, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[60, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[61, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[62, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[63, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[64, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[65, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[66, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[68, 5].Value);
        this.sprSchBP_Sheet1.Cells[78, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[74, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[75, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[76, 5].Value);
        // Row 80 combines rows 51 to 57, 71, 72 and 79 with the subtotals in rows 70 and 78, so
        // those two must already be updated.
        this.sprSchBP_Sheet1.Cells[80, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[51, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[52, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[53, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[54, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[55, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[56, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[57, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[71, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[72, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[78, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[79, 5].Value);
        this.sprSchBP_Sheet1.Cells[88, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[82, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[83, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[84, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[85, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[86, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[87, 5].Value);
        // Row 89 is row 50 plus row 80, minus the row 88 subtotal of rows 81 to 87.
        this.sprSchBP_Sheet1.Cells[89, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[50, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[80, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[88, 5].Value);
        // Row 102 sums rows 91 to 101 directly, giving the same amount as row 21.
        this.sprSchBP_Sheet1.Cells[102, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[91, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[92, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[93, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[94, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[95, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[96, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[97, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[98, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[99, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[100, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[101, 5].Value);
        this.sprSchBP_Sheet1.Cells[103, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[89, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[102, 5].Value);
        // Row 109 copies row 103, which is row 89 plus row 102. Row 110 then adds it to rows 104
        // to 108, making row 110 the total that is passed to BPSetOff.
        this.sprSchBP_Sheet1.Cells[109, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[103, 5].Value);
        this.sprSchBP_Sheet1.Cells[110, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[106, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[107, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[108, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[109, 5].Value);
        // Row 111 is row 28 minus rows 106 to 108, and a negative result is floored at 0. For
        // example, 500 minus 700 gives -200, which is stored as 0.
        this.sprSchBP_Sheet1.Cells[111, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[28, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[106, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[107, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[108, 5].Value);
        if (Conversion.Val(this.sprSchBP_Sheet1.Cells[111, 5].Value) < 0.0)
        {
            this.sprSchBP_Sheet1.Cells[111, 5].Value = 0;
        }

        // Rows 116, 121 and 123 are each computed as two amounts minus a third. Row 123 depends on
        // row 121, so row 121 must be written first.
        this.sprSchBP_Sheet1.Cells[116, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[113, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[114, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[115, 5].Value);
        this.sprSchBP_Sheet1.Cells[121, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[118, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[119, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[120, 5].Value);
        this.sprSchBP_Sheet1.Cells[123, 5].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[121, 5].Value) - Conversion.Val(this.sprSchBP_Sheet1.Cells[122, 5].Value);
        // The net total is row 110 plus rows 116 and 123, where a negative value in either of
        // those two rows counts as 0. Row 110 itself is not floored. For example, 1000 + (-50 → 0)
        // + 200 gives 1200. IIf evaluates both branches, and AddObject adds the boxed results
        // late-bound.
        this.txtNetTotalFromBP.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(Conversion.Val(this.sprSchBP_Sheet1.Cells[110, 5].Value), Interaction.IIf(Conversion.Val(this.sprSchBP_Sheet1.Cells[116, 5].Value) < 0.0, 0, Conversion.Val(this.sprSchBP_Sheet1.Cells[116, 5].Value))), Interaction.IIf(Conversion.Val(this.sprSchBP_Sheet1.Cells[123, 5].Value) < 0.0, 0, Conversion.Val(this.sprSchBP_Sheet1.Cells[123, 5].Value))));
        // This text box shows the sum of rows 7, 8 and 9, the same rows that are subtracted into
        // row 34.
        this.txtBP115BBF.Text = Conversions.ToString(Conversion.Val(this.sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(this.sprSchBP_Sheet1.Cells[9, 5].Value));
        this.BPSetOff(Conversions.ToDouble(this.sprSchBP_Sheet1.Cells[110, 5].Value));
        // The current-year set-off handler is called directly, with a change event built on a new
        // view of that grid at row 0, column 0. It runs after BPSetOff on every schedule change.
        this.sprCurrYearSetoff_Change(RuntimeHelpers.GetObjectValue(sender), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprCurrYearSetoff), 0, 0));
        // The VDA recalculation is called with null for both sender and arguments, as a plain
        // recalculation rather than a response to an edit on that grid.
        this.sprVDA_Change(null, null);
    }

    /// <summary>
    /// Only the set-off step is rerun, using whatever row 110 held after the last sprSchBP_Change.
    /// The schedule totals are not recomputed.
    /// </summary>
    private void sprBPSetOff_Change(object sender, ChangeEventArgs e) => this.BPSetOff(Conversions.ToDouble(this.sprSchBP_Sheet1.Cells[110, 5].Value));
}
