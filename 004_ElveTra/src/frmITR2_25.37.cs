/*
 * Copies the values entered on this form into a Word document built with Syncfusion DocIO. Single
 * text-box values go to named bookmarks through the bookmark navigator. Rows from the form's
 * spreadsheet sheets go into tables picked by fixed index from the document's first section:
 * WordOS fills tables 39, 41, 42, 43 and 45, and WordCYLA_BFLA_CFL fills tables 47, 48 and 49.
 * Both methods expect the caller to have opened the template and created the navigator over that
 * same document, and both format every inserted string with the one character format passed in.
 * The table indices and starting rows tie this code to the template's layout, so adding or
 * removing a table there shifts every index used here.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
	public partial class frmITR2_25 : Form
	{
		/// <summary>
		/// Writes the other-income figures into the document in template order: bookmarked fields
		/// first, then the growing tables, then the fixed accrual table. Nothing is returned,
		/// because the document passed in is changed in place. Each value is inserted at its
		/// bookmark rather than replacing it, so running this twice on the same document adds every
		/// value a second time.
		/// </summary>
		private void WordOS(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			// Most fields are copied exactly as typed, so an empty text box leaves its bookmark
			// empty; only the fields wrapped in Conversion.Val are turned into a number first.
			bookmarkNavigator.MoveToBookmark("SchOS1a");
			bookmarkNavigator.InsertText(txtDividendsIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1ai");
			bookmarkNavigator.InsertText(txtDividendOthThan22e.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1aii");
			bookmarkNavigator.InsertText(txtDividend22e.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1b");
			bookmarkNavigator.InsertText(txtInterestIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1b1");
			bookmarkNavigator.InsertText(txtOSbnksaving.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1b2");
			bookmarkNavigator.InsertText(txtOSTermDeposit.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1b3");
			// Conversion.Val reads leading digits and stops at the first character it cannot
			// parse. An empty box prints "0", "2500" prints "2500", and "1,250" prints "1" because
			// the comma ends the number.
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSTaxRefund.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1b4");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSPassInc.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1b5");
			bookmarkNavigator.InsertText(txtIntrstSec10XIFirstProviso.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1b6");
			bookmarkNavigator.InsertText(txtIntrstSec10XISecondProviso.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1b7");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1b8");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtIntrstSec10XIISecondProviso.Text))).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("SchOS1b9");
			bookmarkNavigator.InsertText(txtOSotherinterest.Text).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("SchOS1c");
			bookmarkNavigator.InsertText(txtRentalIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1d");
			bookmarkNavigator.InsertText(txtTot562x.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1d1");
			bookmarkNavigator.InsertText(txtOSaggrtvaluewithoutcons562x.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1d2");
			bookmarkNavigator.InsertText(txtimmovpropwithoutcons562x.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1d3");
			bookmarkNavigator.InsertText(txtimmovpropinadeqcons562x.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1d4");
			bookmarkNavigator.InsertText(txtanyotherpropwithoutcons562x.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS1d5");
			bookmarkNavigator.InsertText(txtanyotherpropinadeqcons562x.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOSFamilyPension");
			bookmarkNavigator.InsertText(txtFamilyPension.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SalNotified89A");
			bookmarkNavigator.InsertText(txtOSNotified89A.Text).ApplyCharacterFormat(characterformat);
			// a is the sheet row index reused by every loop below; b is the target table row
			// worked out from it.
			short a;
            short b;
			// NonEmptyRowCount minus one is the last filled row. With no rows it is -1 and the
			// loop body never runs. The result is forced to short, so a count above 32768 makes
			// the conversion throw.
			short loopTo = Conversions.ToShort(Operators.SubtractObject(sprOS89A_Sheet1.NonEmptyRowCount, 1));
			for (a = 0; a <= loopTo; a = Conversions.ToShort(unchecked((short) (a + 1))))
			{
				// The label in column 0 must match one of these three strings exactly, case
				// included, for its amount in column 1 to land at that country's bookmark. Rows
				// with any other label are skipped, and a repeated label inserts its amount again
				// at the same bookmark.
				if (Operators.CompareString(sprOS89A_Sheet1.Cells[a, 0].Text, "US-United States", false) == 0)
				{
					bookmarkNavigator.MoveToBookmark("OSUSA89A");
					bookmarkNavigator.InsertText(sprOS89A_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat(characterformat);
				}

				if (Operators.CompareString(sprOS89A_Sheet1.Cells[a, 0].Text, "UK-United Kingdom", false) == 0)
				{
					bookmarkNavigator.MoveToBookmark("OSUK89A");
					bookmarkNavigator.InsertText(sprOS89A_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat(characterformat);
				}

				if (Operators.CompareString(sprOS89A_Sheet1.Cells[a, 0].Text, "CA-Canada", false) == 0)
				{
					bookmarkNavigator.MoveToBookmark("OSCanada89A");
					bookmarkNavigator.InsertText(sprOS89A_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat(characterformat);
				}
			}

			bookmarkNavigator.MoveToBookmark("SalOthNotified89A");
			bookmarkNavigator.InsertText(txtOSOthNotified89A.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("schOS89AClaim");
			bookmarkNavigator.InsertText(txtIncomeNotifiedPrYr89AOS.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("schOS562Xii");
			bookmarkNavigator.InsertText(txtSec562XII.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("schOS562Xiii");
			bookmarkNavigator.InsertText(txtSec562XIII.Text).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("SchOS1eTot");
			bookmarkNavigator.InsertText(txtOSOthers.Text).ApplyCharacterFormat(characterformat);


			// Each loop from here copies one sheet into one template table, on the assumption that
			// the table already has one data row. A row is appended on every pass except the last.
			// A sheet of 3 rows therefore ends with 3 data rows: the existing one plus two
			// appended ones.
			short loopToX = Conversions.ToShort(Operators.SubtractObject(sprOSOther_Sheet1.NonEmptyRowCount, 1));
			for (a = 0; a <= loopToX; a = Conversions.ToShort(unchecked((short) (a + 1))))
			{
				// Table 39 starts its data at table row 1, so sheet row 0 goes to table row 1.
				// Cell 0 gets the serial number a + 1, giving 1, 2, 3 down the table, and cells 1
				// and 2 take sheet columns 0 and 1.
				b = Convert.ToInt16(a + 1);
                // The index counts tables in the first section from zero.
                var tOSOTH = document.Sections[0].Tables[39];
				// The row is appended before the writes, so table row b exists when it is indexed.
				// On the last pass the row written is the one appended on the previous pass or,
				// for a one-row sheet, the table's own row.
				if (a < sprOSOther_Sheet1.NonEmptyRowCount - 1)
					tOSOTH.AddRow(true, true);

				((WTextBody)tOSOTH[b, 0]).AddParagraph().AppendText(Conversions.ToString(Conversion.Val(a + 1))).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSOTH[b, 1]).AddParagraph().AppendText(sprOSOther_Sheet1.Cells[a, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSOTH[b, 2]).AddParagraph().AppendText(sprOSOther_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat(characterformat);
				b = Convert.ToInt16(b + 1);
			}

			bookmarkNavigator.MoveToBookmark("SchOS2");
			// From here to the special-rate total every field goes through Conversion.Val, so each
			// prints as a plain number, with "0" for an empty box.
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSTotSI.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS2a");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("schOS115BBJ");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtWinningonlinegame.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS2b");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSTot115BBE.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS2b1");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOS68.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS2b2");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOS69.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS2b3");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOS69A.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS2b4");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOS69B.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS2b5");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOS69C.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS2b6");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOS69D.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch2cAsYr");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSPFAY.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch2cIncBen");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSPFIncome.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch2cTaxben");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSPFTax.Text))).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch2DTot");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text))).ApplyCharacterFormat(characterformat);


			// Table 41 starts its data at table row 2, so sheet row 0 goes to table row 2. It has
			// the same three cells as table 39: serial number, then sheet columns 0 and 1.
			short loopToII = Conversions.ToShort(Operators.SubtractObject(sprOSSI_Sheet1.NonEmptyRowCount, 1));
			for (a = 0; a <= loopToII; a = Conversions.ToShort(unchecked((short) (a + 1))))
			{
				b = Convert.ToInt16(a + 2);
				var tOSSII = document.Sections[0].Tables[41];
				if (a < sprOSSI_Sheet1.NonEmptyRowCount - 1)
					tOSSII.AddRow(true, true);

				((WTextBody)tOSSII[b, 0]).AddParagraph().AppendText(Conversions.ToString(Conversion.Val(a + 1))).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSSII[b, 1]).AddParagraph().AppendText(sprOSSI_Sheet1.Cells[a, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSSII[b, 2]).AddParagraph().AppendText(sprOSSI_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat(characterformat);
				b = Convert.ToInt16(b + 1);
			}


			// Table 42 uses the same layout as table 41: data from table row 2, with a serial
			// number followed by sheet columns 0 and 1.
			short loopToI = Conversions.ToShort(Operators.SubtractObject(sprOSPTISI_Sheet1.NonEmptyRowCount, 1));
			for (a = 0; a <= loopToI; a = Conversions.ToShort(unchecked((short) (a + 1))))
			{
				b = Convert.ToInt16(a + 2);
                var tOSPTISI = document.Sections[0].Tables[42];
				if (a < sprOSPTISI_Sheet1.NonEmptyRowCount - 1)
					tOSPTISI.AddRow(true, true);


				((WTextBody)tOSPTISI[b, 0]).AddParagraph().AppendText(Conversions.ToString(Conversion.Val(a + 1))).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSPTISI[b, 1]).AddParagraph().AppendText(sprOSPTISI_Sheet1.Cells[a, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSPTISI[b, 2]).AddParagraph().AppendText(sprOSPTISI_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat(characterformat);
				b = Convert.ToInt16(b + 1);
			}

			bookmarkNavigator.MoveToBookmark("Sch2f");
			bookmarkNavigator.InsertText(txtOS_SI_PassIncome.Text).ApplyCharacterFormat(characterformat);


			// Table 43 starts its data at table row 3 and takes ten cells per row, appending rows
			// the same way as the tables above.
			short loopToOS2 = Conversions.ToShort(Operators.SubtractObject(sprOS2_Sheet1.NonEmptyRowCount, 1));
			for (a = 0; a <= loopToOS2; a = Conversions.ToShort(unchecked((short) (a + 1))))
			{
				b = Convert.ToInt16(a + 3);
                // Cell 0 is the serial number, and cells 1 and 2 take sheet columns 0 and 1. Cell
                // 3 joins sheet columns 2 and 3 with one space, so "A" and "B" become "A B", and
                // an empty column 3 leaves a trailing space. Cells 4 to 9 take sheet columns 4 to
                // 9 one to one.
                var tOSII = document.Sections[0].Tables[43];
				if (a < sprOS2_Sheet1.NonEmptyRowCount - 1)
					tOSII.AddRow(true, true);

				((WTextBody)tOSII[b, 0]).AddParagraph().AppendText(Conversions.ToString(Conversion.Val(a + 1))).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSII[b, 1]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[a, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSII[b, 2]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSII[b, 3]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[a, 2].Text + " " + sprOS2_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSII[b, 4]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSII[b, 5]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[a, 5].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSII[b, 6]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[a, 6].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSII[b, 7]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[a, 7].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSII[b, 8]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[a, 8].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOSII[b, 9]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[a, 9].Text).ApplyCharacterFormat(characterformat);
				b = Convert.ToInt16(b + 1);
			}
			bookmarkNavigator.MoveToBookmark("SchOS3a");
			bookmarkNavigator.InsertText(txtExpensesSec57.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS3b");
			bookmarkNavigator.InsertText(txtUsrIntExp57.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS3c");
			bookmarkNavigator.InsertText(txtIntExp57.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOSDepreciation");
			bookmarkNavigator.InsertText(txtDepreciationSec57.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS3c");
			bookmarkNavigator.InsertText(txtTotalSec57.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS4");
			bookmarkNavigator.InsertText(txtOSDed58.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS5");
			bookmarkNavigator.InsertText(txtOSDed59.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS5a");
			bookmarkNavigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS6");
			bookmarkNavigator.InsertText(txtIncomeFrmOthSrc.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS7");
			bookmarkNavigator.InsertText(txtOtherIncomeOthSource.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS8a");
			bookmarkNavigator.InsertText(txtReceiptRaceHorse.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS8b");
			bookmarkNavigator.InsertText(txtDeductionSec57RaceHorse.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS8c");
			bookmarkNavigator.InsertText(txtOSDed58RaceHor.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS8d");
			bookmarkNavigator.InsertText(txtOSDed59RaceHor.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS5a");
			bookmarkNavigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS8e");
			bookmarkNavigator.InsertText(txtBalanceRaceHorseIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchOS9");
			bookmarkNavigator.InsertText(txtOtherSourceIncome.Text).ApplyCharacterFormat(characterformat);


			// Table 45 gets no appended rows, so the template must already hold a row for every
			// filled sheet row from table row 3 onward. Sheet column 0 is not copied; sheet
			// columns 1 to 5 go to table cells 4 to 8, and cells 0 to 3 keep whatever the template
			// has.
			short loopTO = Conversions.ToShort(Operators.SubtractObject(sprOSAccruDtls_Sheet1.NonEmptyRowCount, 1));
			for (a = 0; a <= loopTO; a = Conversions.ToShort(unchecked((short) (a + 1))))
			{
				b = Convert.ToInt16(a + 3);
                var tOS = document.Sections[0].Tables[45];

				((WTextBody)tOS[b, 4]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOS[b, 5]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOS[b, 6]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOS[b, 7]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOS[b, 8]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[a, 5].Text).ApplyCharacterFormat(characterformat);
				b = Convert.ToInt16(b + 1);
			}
		}

		/// <summary>
		/// Fills three fixed template tables, 47, 48 and 49, from the set-off and loss sheets, each
		/// starting at table row 3. The counters here are int, so there is no short conversion that
		/// could overflow.
		/// </summary>
		private void WordCYLA_BFLA_CFL(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			int a;
			int b;

			// With an empty sheet the bound is -1 and nothing is written to table 47.
			int loopTO = sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1;
			for (a = 0; a <= loopTO; a++)
			{
				b = a + 3;
                // Sheet columns 1 to 4 go to table cells 3 to 6 in row a + 3. Sheet column 0 and
                // table cells 0 to 2 are left as the template has them.
                var tOS = document.Sections[0].Tables[47];
				if (a < sprOS2_Sheet1.NonEmptyRowCount - 1)
					tOS.AddRow(true, true);

				((WTextBody)tOS[b, 3]).AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOS[b, 4]).AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOS[b, 5]).AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOS[b, 6]).AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat(characterformat);
				b += 1;
			}

			// Table 48 is never extended, so it relies on the template having a row for each
			// filled sheet row. Sheet columns 1 to 3 go to cells 4 to 6.
			int loopOT = sprSetoffBfLosses_Sheet1.NonEmptyRowCount - 1;
			for (a = 0; a <= loopOT; a++)
			{
				b = a + 3;
                var tOS = document.Sections[0].Tables[48];
				((WTextBody)tOS[b, 4]).AddParagraph().AppendText(sprSetoffBfLosses_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOS[b, 5]).AddParagraph().AppendText(sprSetoffBfLosses_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tOS[b, 6]).AddParagraph().AppendText(sprSetoffBfLosses_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat(characterformat);
				b += 1;
			}

			// Table 49 is also filled in place without adding rows, starting at table row 3.
			int loopkk = sprBfCfLosses_Sheet1.NonEmptyRowCount - 1;
			for (a = 0; a <= loopkk; a++)
			{
				b = a + 3;
                var tOS = document.Sections[0].Tables[49];
				// The first eight sheet rows, which land in table rows 3 to 10, write sheet
				// columns 1 to 5 into cells 2 to 6. From sheet row 8 on, the same columns go one
				// cell further left, into cells 1 to 5. For example, sheet row 7 fills table row
				// 10 from cell 2, while sheet row 8 fills table row 11 from cell 1.
				if (a < 8)
				{
					((WTextBody)tOS[b, 2]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat(characterformat);
					((WTextBody)tOS[b, 3]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat(characterformat);
					((WTextBody)tOS[b, 4]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat(characterformat);
					((WTextBody)tOS[b, 5]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat(characterformat);
					((WTextBody)tOS[b, 6]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[a, 5].Text).ApplyCharacterFormat(characterformat);
					b++;
				}
				else
				{
					((WTextBody)tOS[b, 1]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[a, 1].Text).ApplyCharacterFormat(characterformat);
					((WTextBody)tOS[b, 2]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[a, 2].Text).ApplyCharacterFormat(characterformat);
					((WTextBody)tOS[b, 3]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[a, 3].Text).ApplyCharacterFormat(characterformat);
					((WTextBody)tOS[b, 4]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[a, 4].Text).ApplyCharacterFormat(characterformat);
					((WTextBody)tOS[b, 5]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[a, 5].Text).ApplyCharacterFormat(characterformat);
					b++;
				}
			}
		}
	}
}
