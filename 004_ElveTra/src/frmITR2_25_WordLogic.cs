/*
 * Fills a Word tax return template from this form's controls: text boxes, combo boxes and
 * spreadsheet sheets. Each method takes a bookmark navigator, a shared character format and the
 * document by ref. Single values go in by moving the navigator to a named bookmark and inserting
 * text with that format. Variable-length lists go in as rows of tables that are found by their
 * fixed position in the document's first section. Bookmarks are reached only through the navigator
 * and tables only through the document, so both must refer to the same template.
 */
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.Pdf;
using Syncfusion.DocToPDFConverter;
using System.Windows.Forms;
using System.Data.OleDb;
using ElvaTec;
using FarPoint.Win.Spread;
using ListBox = System.Windows.Forms.ListBox;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR2_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Writes the income and tax computation bookmarks, fills table 88 with two lists in a row,
		/// marks the yes/no answer for outside India, and ends with the verification fields. Every
		/// value is copied as the control's displayed text, with no parsing or checks, so an empty
		/// box inserts empty text.
		/// </summary>
		private void WordBTI_BTII(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			// Each InsertText goes in at the bookmark the navigator was last moved to, so every
			// MoveToBookmark must come right before its own InsertText. Reordering a pair would
			// put a value in the wrong place.
			bookmarkNavigator.MoveToBookmark("SchTI1");
			// InsertText returns the inserted text range, and the shared format is applied to that
			// range only. A change to characterformat before the call would affect every value
			// written after it.
			bookmarkNavigator.InsertText(txtSalIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI2");
			bookmarkNavigator.InsertText(txtHPIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3ai");
			bookmarkNavigator.InsertText(txtSTCG15Per.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3ai2");
			bookmarkNavigator.InsertText(txtSTCG20Per.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3aii");
			bookmarkNavigator.InsertText(txtSTCG30Per.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3aiii");
			bookmarkNavigator.InsertText(txtSTCGAppRate.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3aiv");
			bookmarkNavigator.InsertText(txtSTCGSpecialRateDTAA.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3av");
			bookmarkNavigator.InsertText(txtTotalSTCG.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3bi");
			bookmarkNavigator.InsertText(txtLTCG10Per.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3bib");
			bookmarkNavigator.InsertText(txtLTCG125Per.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3bii");
			bookmarkNavigator.InsertText(txtLTCG20Per.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3biii");
			bookmarkNavigator.InsertText(txtLTCGSpecialRateDTAA.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3biv");
			bookmarkNavigator.InsertText(txtLTCG.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3c");
			bookmarkNavigator.InsertText(txtCGIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3d");
			bookmarkNavigator.InsertText(txtBTI3d.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI3e");
			bookmarkNavigator.InsertText(txtBTI3e.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI4a");
			bookmarkNavigator.InsertText(txtOtherIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI4b");
			bookmarkNavigator.InsertText(txtIncSplRate.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI4c");
			bookmarkNavigator.InsertText(txtRaceHorseIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI4d");
			bookmarkNavigator.InsertText(txtTotalOtherSourceIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI5");
			bookmarkNavigator.InsertText(txtTotal.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI6");
			bookmarkNavigator.InsertText(txtLossesOfCurrentYear.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI7");
			bookmarkNavigator.InsertText(txtBalanceAftSetOff.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI8");
			bookmarkNavigator.InsertText(txtBfLossesSetOff.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI9");
			bookmarkNavigator.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI10");
			bookmarkNavigator.InsertText(txtSplIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI11");
			bookmarkNavigator.InsertText(txtDeductionChapVIA.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI12");
			bookmarkNavigator.InsertText(txtBalanceTotalIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI13");
			bookmarkNavigator.InsertText(txtSchSITotalIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI14");
			bookmarkNavigator.InsertText(txtAgriIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI15");
			bookmarkNavigator.InsertText(txtAggregateIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI16");
			bookmarkNavigator.InsertText(txtLossesOfCrYear.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTI17");
			bookmarkNavigator.InsertText(txtTI115JC.Text).ApplyCharacterFormat(characterformat);
			// The SchTT bookmarks start here and follow the same pairing. Each bookmark name is
			// bound to exactly one text box, so a bookmark renamed in the template must also be
			// renamed here.
			bookmarkNavigator.MoveToBookmark("SchTT1a");
			bookmarkNavigator.InsertText(txtdeemedIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT1b");
			bookmarkNavigator.InsertText(txtDeemedSurcharge.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT1c");
			bookmarkNavigator.InsertText(txtdeemedEducation.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT1d");
			bookmarkNavigator.InsertText(txtdeemedTax.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2a");
			bookmarkNavigator.InsertText(txtNormalRateTax.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2b");
			bookmarkNavigator.InsertText(txtSplRateTax.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2c");
			bookmarkNavigator.InsertText(txtRebate.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2d");
			bookmarkNavigator.InsertText(txtTaxPayableOnTotalIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2e");
			bookmarkNavigator.InsertText(txtRebate87A.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2f");
			bookmarkNavigator.InsertText(txtTaxPybleOnRebate.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2gi");
			bookmarkNavigator.InsertText(txtSurcharge25per.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2gii");
			bookmarkNavigator.InsertText(txtSurcharge.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT2giii");
			bookmarkNavigator.InsertText(txtTotSurcharge.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTTh");
			bookmarkNavigator.InsertText(txtEduCess.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTTi");
			bookmarkNavigator.InsertText(txtGrossTaxLiability.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT3");
			bookmarkNavigator.InsertText(txtGrossTaxPayable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT4");
			bookmarkNavigator.InsertText(txtTaxPaid115JD.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT5");
			bookmarkNavigator.InsertText(txtTaxPayable115JD.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT11a");
			bookmarkNavigator.InsertText(txtRelief89.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT11b");
			bookmarkNavigator.InsertText(txtRelief90.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT11c");
			bookmarkNavigator.InsertText(txtRelief91.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT11d");
			bookmarkNavigator.InsertText(txtTotalRelief.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT12");
			bookmarkNavigator.InsertText(txtNetTaxLiability.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT13a");
			bookmarkNavigator.InsertText(txtInt234A.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT13b");
			bookmarkNavigator.InsertText(txtInt234B.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT13c");
			bookmarkNavigator.InsertText(txtInt234C.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT13d");
			bookmarkNavigator.InsertText(txtInt234F.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT13e");
			bookmarkNavigator.InsertText(txtTotalInterest.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT14");
			bookmarkNavigator.InsertText(txtAggregateLiability.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT15a");
			bookmarkNavigator.InsertText(txtAdvTaxPaid.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT15b");
			bookmarkNavigator.InsertText(txtTDSPaid.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT15c");
			bookmarkNavigator.InsertText(txtTCSPaid.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT15d");
			bookmarkNavigator.InsertText(txtSATaxPaid.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT15e");
			bookmarkNavigator.InsertText(txtTotalTaxesPaid.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT16");
			bookmarkNavigator.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTT17");
			bookmarkNavigator.InsertText(txtRefund.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchBA");
			// A tick is inserted at SchBA on every call, whatever the sheet holds.
			bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			// rowIndex is shared by both loops below. tableRow carries over from the first loop so
			// the second can continue after it.
			int rowIndex;
			// tableRow starts at 0 so that, when the SchBA sheet has no non-empty rows, the bank
			// rows begin at table row 1 (0 + 1).
			int tableRow = default(int);
			// With zero non-empty rows, loopTo is -1 and the loop body never runs. The checked
			// arithmetic raises OverflowException instead of wrapping.
			int loopTo = checked(sprSchBA_Sheet1.NonEmptyRowCount - 1);
			for (rowIndex = 0; rowIndex <= loopTo; rowIndex = checked(rowIndex + 1))
			{
				// Sheet row 0 goes to table row 1, so table row 0 is never written by this loop.
				tableRow = checked(rowIndex + 1);
				// The table is found by its position, 88, in the first section. Adding or removing
				// an earlier table in the template shifts this index and sends the rows elsewhere.
				var table = document.Sections[0].Tables[88];
				// A row is added for every sheet row except the last, so the template's single
				// existing data row takes one entry. For example, 3 sheet rows add 2 rows, and
				// table rows 1, 2 and 3 are filled.
				if (rowIndex < checked(sprSchBA_Sheet1.NonEmptyRowCount - 1))
				{
					// AddRow copies the last row's format and creates its cells, then appends the
					// row at the end of the table. The indexes therefore line up only while the
					// rows being filled are the table's last ones.
					table.AddRow(true, true);
				}

				// Only columns 2 to 7 are written; columns 0 and 1 keep whatever the template has.
				// AddParagraph adds a new paragraph to the cell body and does not replace existing
				// content.
				IWParagraph withBlock = ((WTextBody)table[tableRow, 2]).AddParagraph();
				// The serial number is 1-based: sheet row 0 is shown as 1.
				int serialNumber = checked(rowIndex + 1);
				withBlock.AppendText(serialNumber.ToString()).ApplyCharacterFormat(characterformat);
				((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[rowIndex, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[rowIndex, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[rowIndex, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[rowIndex, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[rowIndex, 4].Text).ApplyCharacterFormat(characterformat);
			}

			// The bank rows continue in the same table 88, just after the last SchBA row. For
			// example, after 3 SchBA rows tableRow is 3, so the first bank row goes to table row
			// 4.
			int bankStartRow = checked(tableRow + 1);
			int loopTo1 = checked(sprBankForeign_Sheet1.NonEmptyRowCount - 1);
			for (rowIndex = 0; rowIndex <= loopTo1; rowIndex = checked(rowIndex + 1))
			{
				// Table row = bank sheet row + bankStartRow. With bankStartRow 4, sheet rows 0 and
				// 1 go to table rows 4 and 5.
				tableRow = checked(rowIndex + bankStartRow);
				var table = document.Sections[0].Tables[88];
				// rowIndex never reaches NonEmptyRowCount inside this loop, so a row is added for
				// every bank sheet row, including the last. These rows fill only columns 2 to 6,
				// and their serial numbers restart at 1.
				if (rowIndex < sprBankForeign_Sheet1.NonEmptyRowCount)
				{
					table.AddRow(true, true);
				}

				((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(checked(rowIndex + 1).ToString()).ApplyCharacterFormat(characterformat);
				((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[rowIndex, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[rowIndex, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[rowIndex, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[rowIndex, 3].Text).ApplyCharacterFormat(characterformat);
			}

			// Only index 0 ticks the Yes bookmark. Any other index, including -1 when nothing is
			// selected, ticks No.
			if (cboYNOutsideIndia.SelectedIndex == 0)
			{
				bookmarkNavigator.MoveToBookmark("SchBA15Yes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			else
			{
				bookmarkNavigator.MoveToBookmark("SchBA15No");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}

			// The verification fields take the control text as shown. The date is the masked box's
			// Text, so its format is whatever the mask displays, including any unfilled
			// placeholders.
			bookmarkNavigator.MoveToBookmark("VerFullName");
			bookmarkNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("VerFatherName");
			bookmarkNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("VerPAN");
			bookmarkNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("VerPlace");
			bookmarkNavigator.InsertText(txtVerPlace.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("VerDate");
			bookmarkNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("VerCapacity");
			bookmarkNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(characterformat);
		}

		/// <summary>
		/// Writes the 5A fields from fixed cells of one sheet, lists the immovable assets in table
		/// 82, then writes the asset amounts from a second sheet and the total from a text box. The
		/// cell coordinates are tied to the sheet layouts, so moving a sheet row or column changes
		/// what lands at each bookmark.
		/// </summary>
		private void Word5A_AL(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			bookmarkNavigator.MoveToBookmark("Sch5AName");
			// Name and PAN come from column 2 of sheet rows 0 and 1. Rows 3, 5 and 6 then fill
			// columns 2 to 5 each. Row 2 and row 4 are not read.
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[0, 2].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5APAN");
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A12");
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[3, 2].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A13");
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[3, 3].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A14");
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A15");
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[3, 5].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A32");
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[5, 2].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A33");
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[5, 3].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A34");
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A35");
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[5, 5].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A42");
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[6, 2].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A43");
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[6, 3].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A44");
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch5A45");
			bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[6, 5].Text).ApplyCharacterFormat(characterformat);
			{
				// The braces keep rowIndex and tableRow local to this loop.
				int rowIndex;
				int tableRow;
				// An empty asset sheet gives loopTo -1, so nothing is written to table 82.
				int loopTo = checked(sprImmovableAsset_Sheet1.NonEmptyRowCount - 1);
				for (rowIndex = 0; rowIndex <= loopTo; rowIndex = checked(rowIndex + 1))
				{
					// Sheet row 0 goes to table row 4, so table rows 0 to 3 are left as the
					// template has them.
					tableRow = checked(rowIndex + 4);
					// Table 82 is found by position, like table 88 above, and the same shift
					// applies if earlier tables change. Cell 3 joins sheet columns 1 to 8 with
					// single spaces, so empty cells leave runs of spaces. Column 9 goes to cell 4.
					var table = document.Sections[0].Tables[82];
					// One row is added for every asset except the last. For example, 2 assets add
					// 1 row, filling table rows 4 and 5.
					if (rowIndex < checked(sprImmovableAsset_Sheet1.NonEmptyRowCount - 1))
					{
						table.AddRow(true, true);
					}

					((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(checked(rowIndex + 1).ToString()).ApplyCharacterFormat(characterformat);
					((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(sprImmovableAsset_Sheet1.Cells[rowIndex, 0].Text).ApplyCharacterFormat(characterformat);
					((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(sprImmovableAsset_Sheet1.Cells[rowIndex, 1].Text + " " + sprImmovableAsset_Sheet1.Cells[rowIndex, 2].Text + " " + sprImmovableAsset_Sheet1.Cells[rowIndex, 3].Text + " " + sprImmovableAsset_Sheet1.Cells[rowIndex, 4].Text + " " + sprImmovableAsset_Sheet1.Cells[rowIndex, 5].Text + " " + sprImmovableAsset_Sheet1.Cells[rowIndex, 6].Text + " " + sprImmovableAsset_Sheet1.Cells[rowIndex, 7].Text + " " + sprImmovableAsset_Sheet1.Cells[rowIndex, 8].Text).ApplyCharacterFormat(characterformat);
					((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(sprImmovableAsset_Sheet1.Cells[rowIndex, 9].Text).ApplyCharacterFormat(characterformat);
				}
			}
			// The asset amounts come from column 1 of the SchAL17 sheet, rows 1, 2 and 3, then
			// rows 5 to 9. Rows 0 and 4 are not read.
			bookmarkNavigator.MoveToBookmark("SchALJewellery");
			bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALArchaeology");
			bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALVehicles");
			bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[3, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALBank");
			bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[5, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALShares");
			bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[6, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALInsurance");
			bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[7, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALLoans");
			bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[8, 1].Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchALCash");
			bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[9, 1].Text).ApplyCharacterFormat(characterformat);
			// The SchALD total is taken from a text box, not from the sheet, so it is not
			// recalculated from the amounts written above.
			bookmarkNavigator.MoveToBookmark("SchALD");
			bookmarkNavigator.InsertText(txtScheduleAL.Text).ApplyCharacterFormat(characterformat);
		}
    }
}
