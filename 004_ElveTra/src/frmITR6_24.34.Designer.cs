using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            if (sprValidation_Sheet1.RowCount >= 50)
            {
                FarPoint.Win.Spread.SheetView sheet = sprValidation_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }
    }
}
