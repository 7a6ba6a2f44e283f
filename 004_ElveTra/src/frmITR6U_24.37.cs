/*
 * Writes a validation message into the first column of the validation spreadsheet at the given
 * row.
 */
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            // Once the sheet has 50 or more rows, each call adds one more row; below 50 the row
            // count stays the same.
            if (sprValidation_Sheet1.RowCount >= 50)
            {
                sprValidation_Sheet1.RowCount = checked(sprValidation_Sheet1.RowCount + 1);
            }
            sprValidation_Sheet1.Cells[checked(IntRowNum), 0].Text = strText;
        }
    }
}
