/*
 * Recalculates the derived totals in column 5 of sprSchBP_Sheet1 whenever that spreadsheet
 * changes. Each total is rebuilt from cells parsed with Conversion.Val, and later rows use totals
 * written earlier in the same pass, so the statement order matters. The results then go to two
 * text boxes and to BPSetOff, and the sprCurrYearSetoff and sprVDA handlers run so they work from
 * the new figures. sprBPSetOff_Change calls BPSetOff again with the row 110 total, without
 * recalculating anything.
 */
using System.Runtime.CompilerServices;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Overwrites every formula row on every change, so anything typed into those rows of
        /// column 5 is replaced. Only column 5 is read or written here.
        /// </summary>
        private void sprSchBP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Copies rows 91–101 into rows 10–20 one to one. This must happen before the row 21
            // sum below, which reads rows 10–20.
            sprSchBP_Sheet1.Cells[10, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value);
            sprSchBP_Sheet1.Cells[11, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value);
            sprSchBP_Sheet1.Cells[12, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value);
            sprSchBP_Sheet1.Cells[13, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[94, 5].Value);
            sprSchBP_Sheet1.Cells[14, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[95, 5].Value); 
            sprSchBP_Sheet1.Cells[15, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[96, 5].Value); 
            sprSchBP_Sheet1.Cells[16, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[97, 5].Value); 
            sprSchBP_Sheet1.Cells[17, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[98, 5].Value); 
            sprSchBP_Sheet1.Cells[18, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[99, 5].Value); 
            sprSchBP_Sheet1.Cells[19, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value); 
            sprSchBP_Sheet1.Cells[20, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value);
            // Because rows 10–20 mirror rows 91–101, row 21 ends up equal to the row 102 total
            // computed further down.
            sprSchBP_Sheet1.Cells[21, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[10, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[14, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[15, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[16, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[17, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[18, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[19, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[20, 5].Value);
            sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[23, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[24, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[25, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[26, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[27, 5].Value);
            sprSchBP_Sheet1.Cells[33, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[31, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value);
            // Row 34 starts from row 1 and subtracts rows 2–9 plus the subtotals in rows 21, 22,
            // 28 and 33, so those subtotals must already be up to date. Example: row 1 = 1000, row
            // 21 = 300, row 28 = 200, row 33 = 100, all others 0 gives 400, and the result can go
            // negative.
            sprSchBP_Sheet1.Cells[34, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value)-Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[3, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[9, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[21, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[22, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value);
            sprSchBP_Sheet1.Cells[43, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[35, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[36, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[37, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[38, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[39, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[40, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[41, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[42, 5].Value);
            // Row 44 adds the row 43 total, built just above, to row 34. Row 50 below then adds
            // row 45 to this and subtracts the row 49 total.
            sprSchBP_Sheet1.Cells[44, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[34, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[43, 5].Value);
            sprSchBP_Sheet1.Cells[49, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[47, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[48, 5].Value);
            sprSchBP_Sheet1.Cells[50, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[44, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[45, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[49, 5].Value);
            sprSchBP_Sheet1.Cells[70, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[58, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[59, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[60, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[61, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[62, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[63, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[64, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[65, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[66, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[68, 5].Value);
            sprSchBP_Sheet1.Cells[78, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[74, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[75, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[76, 5].Value);
            // Row 80 mixes the single cells in rows 51–57, 71, 72 and 79 with the subtotals in
            // rows 70 and 78, which is why those two are computed first.
            sprSchBP_Sheet1.Cells[80, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[51, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[52, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[53, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[54, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[55, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[56, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[57, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[71, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[72, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[78, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value);
            sprSchBP_Sheet1.Cells[88, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[82, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[83, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[84, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[85, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value);
            // Row 89 combines rows 50 and 80, less row 88. All three are final by this point.
            sprSchBP_Sheet1.Cells[89, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[50, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[80, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[88, 5].Value);
            sprSchBP_Sheet1.Cells[102, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[94, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[95, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[96, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[97, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[98, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[99, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value);
            // Row 103 adds the row 102 total to row 89, and row 109 copies it. The copy has to
            // happen before row 110 is summed, because row 110 includes row 109.
            sprSchBP_Sheet1.Cells[103, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[89, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[102, 5].Value);
            sprSchBP_Sheet1.Cells[109, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[103, 5].Value);
            sprSchBP_Sheet1.Cells[110, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[108, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[109, 5].Value);
            // Row 111 is row 28 less rows 106–108. A negative result is stored as 0, so this cell
            // never holds a value below zero after a change.
            sprSchBP_Sheet1.Cells[111, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[108, 5].Value);
            if (Conversion.Val(sprSchBP_Sheet1.Cells[111, 5].Value) < 0.0)
            {
                sprSchBP_Sheet1.Cells[111, 5].Value = 0;
            }
            // Rows 116 and 121 follow the same pattern of two cells added and a third subtracted.
            // Row 123 then subtracts row 122 from row 121. These results are stored as they are,
            // even when negative.
            sprSchBP_Sheet1.Cells[116, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[114, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[115, 5].Value);
            sprSchBP_Sheet1.Cells[121, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[118, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[119, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value);
            sprSchBP_Sheet1.Cells[123, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[121, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[122, 5].Value);
            // The net total is row 110 plus rows 116 and 123, where a negative value in either of
            // those two counts as 0. Example: rows 113, 114 and 115 at 100, 20 and 150 give row
            // 116 = −30, which adds nothing. IIf returns an object, which is why
            // Operators.AddObject does the addition.
            txtNetTotalFromBP.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) < 0.0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value))), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value) < 0.0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value))));
            // Shows the sum of rows 7, 8 and 9 as text. These are entered cells, so no earlier
            // step changes them.
            txtBP115BBF.Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[9, 5].Value));
            BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[110, 5].Value));
            // Runs the set-off sheet's change handler directly with a view over sprCurrYearSetoff
            // at row 0, column 0. This comes after BPSetOff, so the handler sees the values
            // BPSetOff has just produced.
            sprCurrYearSetoff_Change(RuntimeHelpers.GetObjectValue(sender), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprCurrYearSetoff), 0, 0));
            // Called last, with both arguments null, after the totals, BPSetOff and the set-off
            // handler have all run.
            sprVDA_Change(null, null);
        }

        /// <summary>
        /// Does not recalculate sprSchBP_Sheet1. It reuses whatever row 110 currently holds from
        /// the last sprSchBP_Change.
        /// </summary>
        private void sprBPSetOff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[110, 5].Value));
        }
    }
}
