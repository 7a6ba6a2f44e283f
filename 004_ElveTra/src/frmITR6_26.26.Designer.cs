#pragma warning disable format
namespace ElveTra
{
    using Microsoft.VisualBasic.CompilerServices;
    using FarPoint.Win.Spread;

    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// This Procedure add the Errors into the Validation File
        /// </summary>
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            if (this.sprValidation_Sheet1.RowCount >= 50)
            {
                var _with1 = this.sprValidation_Sheet1;
                _with1.RowCount = checked(_with1.RowCount + 1);
            }
            this.sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }

    }
}
