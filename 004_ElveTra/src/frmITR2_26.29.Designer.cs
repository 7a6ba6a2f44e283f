using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR2_26 : System.Windows.Forms.Form
	{

		private void WordIT_TDS(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
		{
			Syncfusion.DocIO.DLS.IWTable table;

			// Details of Advance Tax
			int k;
			var loopTo = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
			for (k = 0; k <= loopTo; k++)
			{
				// Populate Advance Tax details
				int tbl_RowIndex = k + 2;
				table = document.Sections[0].Tables[92];
				if (k < sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
					table.AddRow(true, true);
				table[tbl_RowIndex, 0].AddParagraph().AppendText((k + 1).ToString()).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 1].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[k, 1].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 2].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[k, 2].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 3].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[k, 3].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 4].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[k, 4].Text).ApplyCharacterFormat(characterformat);
			}

			// Details of Tax Deducted at Source 16
			var loopTo1 = sprTDS16_Sheet1.NonEmptyRowCount - 1;
			for (k = 0; k <= loopTo1; k++)
			{
				// Populate TDS 16 details
				int tbl_RowIndex = k + 3;
				table = document.Sections[0].Tables[95];
				if (k < sprTDS16_Sheet1.NonEmptyRowCount - 1)
					table.AddRow(true, true);
				table[tbl_RowIndex, 0].AddParagraph().AppendText((k + 1).ToString()).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 1].AddParagraph().AppendText(sprTDS16_Sheet1.Cells[k, 0].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 2].AddParagraph().AppendText(sprTDS16_Sheet1.Cells[k, 1].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 3].AddParagraph().AppendText(sprTDS16_Sheet1.Cells[k, 2].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 4].AddParagraph().AppendText(sprTDS16_Sheet1.Cells[k, 3].Text).ApplyCharacterFormat(characterformat);
			}

			// Details of Tax Deducted at Source 16A
			var loopTo2 = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
			for (k = 0; k <= loopTo2; k++)
			{
				int tbl_RowIndex = k + 5;
				table = document.Sections[1].Tables[0];
				if (k < sprTDS16A_Sheet1.NonEmptyRowCount - 1)
					table.AddRow(true, true);
				table[tbl_RowIndex, 0].AddParagraph().AppendText((k + 1).ToString()).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 1].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 0].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 2].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 1].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 3].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 2].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 4].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 3].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 5].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 4].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 6].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 5].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 7].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 6].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 8].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 7].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 9].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 8].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 10].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 9].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 11].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 10].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 12].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 11].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 13].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 12].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 14].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 13].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 15].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 14].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 16].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[k, 15].Text).ApplyCharacterFormat(characterformat);
			}

			// Details of Tax Deducted at Source 26QB
			var loopTo3 = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
			for (k = 0; k <= loopTo3; k++)
			{
				int tbl_RowIndex = k + 5;
				table = document.Sections[1].Tables[2];
				if (k < sprTDS26QB_Sheet1.NonEmptyRowCount - 1)
					table.AddRow(true, true);
				table[tbl_RowIndex, 0].AddParagraph().AppendText((k + 1).ToString()).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 1].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 0].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 2].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 1].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 3].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 2].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 4].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 3].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 5].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 4].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 6].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 5].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 7].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 6].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 8].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 7].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 9].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 8].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 10].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 9].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 11].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 10].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 12].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 11].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 13].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 12].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 14].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 13].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 15].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 14].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 16].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[k, 15].Text).ApplyCharacterFormat(characterformat);
			}

			// Details of TCS
			var loopTo4 = sprTCS_Sheet1.NonEmptyRowCount - 1;
			for (k = 0; k <= loopTo4; k++)
			{
				int tbl_RowIndex = k + 5;
				table = document.Sections[1].Tables[4];
				if (k < sprTCS_Sheet1.NonEmptyRowCount - 1)
					table.AddRow(true, true);
				table[tbl_RowIndex, 0].AddParagraph().AppendText((k + 1).ToString()).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 1].AddParagraph().AppendText(sprTCS_Sheet1.Cells[k, 0].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 2].AddParagraph().AppendText(sprTCS_Sheet1.Cells[k, 1].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 3].AddParagraph().AppendText(sprTCS_Sheet1.Cells[k, 2].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 4].AddParagraph().AppendText(sprTCS_Sheet1.Cells[k, 3].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 5].AddParagraph().AppendText(sprTCS_Sheet1.Cells[k, 4].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 6].AddParagraph().AppendText(sprTCS_Sheet1.Cells[k, 5].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 7].AddParagraph().AppendText(sprTCS_Sheet1.Cells[k, 6].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 8].AddParagraph().AppendText(sprTCS_Sheet1.Cells[k, 7].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 9].AddParagraph().AppendText(sprTCS_Sheet1.Cells[k, 8].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 10].AddParagraph().AppendText(sprTCS_Sheet1.Cells[k, 9].Text).ApplyCharacterFormat(characterformat);
				table[tbl_RowIndex, 11].AddParagraph().AppendText(sprTCS_Sheet1.Cells[k, 10].Text).ApplyCharacterFormat(characterformat);
			}
		}
	}
}
