namespace ElveTra
{
	public partial class frmITR3U_25 : System.Windows.Forms.Form
	{
		private void WriteErrorFile(int IntRowNum, string strText)
		{
			if (sprValidation_Sheet1.RowCount >= 50)
			{
				var argobjSheetView = sprValidation_Sheet1;
				argobjSheetView.RowCount = checked(argobjSheetView.RowCount + 1);
			}

			sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
		}
	}
}
