/*
 * Writes a message into column 0 of a given row of the validation grid, adding one row first when
 * it has 50 or more rows.
 */
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            if (sprValidation_Sheet1.RowCount >= 50)
            {
                {
                    var m = sprValidation_Sheet1;
                    // The checked addition throws OverflowException at int.MaxValue rather than
                    // wrapping.
                    m.RowCount = checked(m.RowCount + 1);
                }
            }

            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }
    }
}
