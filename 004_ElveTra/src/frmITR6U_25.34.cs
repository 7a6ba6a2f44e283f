/*
 * Writes a message into the first column of a given row of the validation sheet.
 */
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {

        private void WriteErrorFile(int IntRowNum, string strText)
        {
            // Below 50 rows the sheet keeps its size; from 50 on, each call adds one row first.
            if (sprValidation_Sheet1.RowCount >= 50)
            {
                sprValidation_Sheet1.RowCount++;
            }
            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }
    }
}
