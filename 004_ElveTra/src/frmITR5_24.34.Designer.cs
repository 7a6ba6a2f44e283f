using System.Windows.Forms;
using Syncfusion.DocIO.DLS;

namespace ElveTra;

public partial class frmITR5_24 : Form
{
	private void WordSI(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
	{
		int lastSIRow = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
		i = 0;
		while (i <= lastSIRow)
		{
			j = i + 2;
			IWTable siTable = document.Sections[0].Tables[125];
			if (i < sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1)
			{
				siTable.AddRow(true, true);
			}
			((WTextBody)siTable[j, 0]).AddParagraph().AppendText(unchecked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
			((WTextBody)siTable[j, 1]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)siTable[j, 2]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)siTable[j, 3]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)siTable[j, 4]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
			i = unchecked(i + 1);
		}
		bookmarkNavigator.MoveToBookmark("SchSIIncomeTot");
		bookmarkNavigator.InsertText(txtSchdSITotal.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchSITaxTot");
		bookmarkNavigator.InsertText(txtSITAXTotal.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchIFpartner");
		bookmarkNavigator.InsertText(txtNumberOfFirms.Text).ApplyCharacterFormat(characterformat);
		if (sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0)
		{
			int lastPartnerRow = sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1;
			i = 0;
			while (i <= lastPartnerRow)
			{
				j = i + 2;
				IWTable partnerTable = document.Sections[0].Tables[129];
				if (i < sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1)
				{
					partnerTable.AddRow(true, true);
				}
				((WTextBody)partnerTable[j, 0]).AddParagraph().AppendText(unchecked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
				((WTextBody)partnerTable[j, 1]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)partnerTable[j, 2]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)partnerTable[j, 3]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)partnerTable[j, 4]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)partnerTable[j, 5]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)partnerTable[j, 6]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)partnerTable[j, 7]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				i = unchecked(i + 1);
			}
		}
		bookmarkNavigator.MoveToBookmark("SchIFTot1");
		bookmarkNavigator.InsertText(txtTotalAmtOfShare.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchIFTot2");
		bookmarkNavigator.InsertText(txtCapitalBalance.Text).ApplyCharacterFormat(characterformat);
		int lastPTIRow = sprPTI_Sheet1.NonEmptyRowCount - 1;
		i = 0;
		while (i <= lastPTIRow)
		{
			j = i + 2;
			IWTable ptiTable = document.Sections[0].Tables[137];
			if (i < sprPTI_Sheet1.NonEmptyRowCount - 1)
			{
				ptiTable.AddRow(true, true);
			}
			((WTextBody)ptiTable[j, 0]).AddParagraph().AppendText(unchecked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
			((WTextBody)ptiTable[j, 1]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)ptiTable[j, 2]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)ptiTable[j, 3]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)ptiTable[j, 4]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)ptiTable[j, 5]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)ptiTable[j, 6]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)ptiTable[j, 7]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)ptiTable[j, 8]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)ptiTable[j, 9]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
			i = unchecked(i + 1);
		}
		int lastFSIRow = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1;
		i = 0;
		while (i <= lastFSIRow)
		{
			j = i + 3;
			IWTable fsiTable = document.Sections[0].Tables[139];
			if (i < sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1)
			{
				fsiTable.AddRow(true, true);
			}
			((WTextBody)fsiTable[j, 0]).AddParagraph().AppendText(unchecked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
			((WTextBody)fsiTable[j, 1]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text + "  " + sprITR2SchdFSI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)fsiTable[j, 2]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)fsiTable[j, 3]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)fsiTable[j, 4]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)fsiTable[j, 5]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)fsiTable[j, 6]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)fsiTable[j, 7]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)fsiTable[j, 8]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
			i = unchecked(i + 1);
		}
	}

	private void WordIT_TDS(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
	{
		int lastAdvanceTaxRow = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
		int row = 0;
		while (row <= lastAdvanceTaxRow)
		{
			int tableRow = row + 4;
			IWTable advanceTaxTable = document.Sections[0].Tables[148];
			if (row < sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
			{
				advanceTaxTable.AddRow(true, true);
			}
			((WTextBody)advanceTaxTable[tableRow, 0]).AddParagraph().AppendText(unchecked(row + 1).ToString()).ApplyCharacterFormat(characterformat);
			((WTextBody)advanceTaxTable[tableRow, 1]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)advanceTaxTable[tableRow, 2]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)advanceTaxTable[tableRow, 3]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)advanceTaxTable[tableRow, 4]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)advanceTaxTable[tableRow, 5]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);
			row = unchecked(row + 1);
		}
		int lastTDSRow = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
		row = 0;
		while (row <= lastTDSRow)
		{
			int tableRow = row + 5;
			IWTable tdsTable = document.Sections[0].Tables[149];
			if (row < sprTDS16A_Sheet1.NonEmptyRowCount - 1)
			{
				tdsTable.AddRow(true, true);
			}
			((WTextBody)tdsTable[tableRow, 0]).AddParagraph().AppendText(unchecked(row + 1).ToString()).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 1]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 2]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 3]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 4]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 5]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 6]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 7]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 8]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 9]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 10]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 11]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 10].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 12]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 11].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 13]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 12].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 14]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 13].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 15]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 14].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tdsTable[tableRow, 16]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 15].Text).ApplyCharacterFormat(characterformat);
			row = unchecked(row + 1);
		}
		int lastTDS26QBRow = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
		row = 0;
		while (row <= lastTDS26QBRow)
		{
			int tableRow = row + 5;
			IWTable tds26QBTable = document.Sections[0].Tables[150];
			if (row < sprTDS26QB_Sheet1.NonEmptyRowCount - 1)
			{
				tds26QBTable.AddRow(true, true);
			}
			((WTextBody)tds26QBTable[tableRow, 0]).AddParagraph().AppendText(unchecked(row + 1).ToString()).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 1]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 2]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 3]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 4]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 5]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 6]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 7]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 8]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 9]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 10]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 11]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 10].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 12]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 11].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 13]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 12].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 14]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 13].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 15]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 14].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 16]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 15].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tds26QBTable[tableRow, 17]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 16].Text).ApplyCharacterFormat(characterformat);
			row = unchecked(row + 1);
		}
		int lastTCSRow = sprTCS_Sheet1.NonEmptyRowCount - 1;
		row = 0;
		while (row <= lastTCSRow)
		{
			int tableRow = row + 5;
			IWTable tcsTable = document.Sections[0].Tables[151];
			if (row < sprTCS_Sheet1.NonEmptyRowCount - 1)
			{
				tcsTable.AddRow(true, true);
			}
			((WTextBody)tcsTable[tableRow, 0]).AddParagraph().AppendText(unchecked(row + 1).ToString()).ApplyCharacterFormat(characterformat);
			((WTextBody)tcsTable[tableRow, 1]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tcsTable[tableRow, 2]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tcsTable[tableRow, 3]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tcsTable[tableRow, 4]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tcsTable[tableRow, 5]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tcsTable[tableRow, 6]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tcsTable[tableRow, 7]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tcsTable[tableRow, 8]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tcsTable[tableRow, 9]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tcsTable[tableRow, 10]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterformat);
			((WTextBody)tcsTable[tableRow, 11]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 10].Text).ApplyCharacterFormat(characterformat);
			row = unchecked(row + 1);
		}
	}
}
