/*
 * Writes a message into column 0 of the given row of the validation sheet, adding one row to the
 * sheet once it already holds 50 or more rows.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;
using ElveTra.My.Resources;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        private void WriteErrorFile(Int32 IntRowNum, string strText)
        {
            // Below 50 rows the count stays unchanged, so IntRowNum must already be inside the
            // sheet; at 50 rows, for example, the sheet grows to 51.
            if (this.sprValidation_Sheet1.RowCount >= 50)
            {
                SheetView val = this.sprValidation_Sheet1;
                SheetView val2 = val;
                val.RowCount = checked(val2.RowCount + 1);
            }

            this.sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }
    }
}
