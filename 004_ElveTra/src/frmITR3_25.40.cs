/*
 * Fills bookmarks and tables of a Word document from the form's spreadsheet grids, and keeps a
 * chain of tax text boxes in step as the user edits. WordHRA_80E writes nine cells of the HRA grid
 * into named bookmarks, then copies each deduction or interest grid row by row into a table at a
 * fixed index in the document's second section, growing that table as it goes. Two handlers share
 * txtTaxesPaid and txtTotalAdditionalTax and both rewrite txtNetTaxPayable from them, so either
 * one changing leaves the net consistent. The remaining handlers resize a grid on focus, extend a
 * payment grid and fill fixed cell text.
 */
using Microsoft.VisualBasic;

using Microsoft.VisualBasic.CompilerServices;

using System;

using System.Windows.Forms;




using Syncfusion.DocIO.DLS;



namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Expects the template to hold the HRA bookmarks and at least 33 tables in Sections[1];
		/// the references are passed by ref but never reassigned here.
		/// </summary>
		private void WordHRA_80E(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			short row = default;
			// Each bookmark receives the text of column 1 of the HRA grid, rows 0 to 8 in order,
			// all formatted with the caller's characterformat.
			bookmarkNavigator.MoveToBookmark("HRAWP");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("HRARecd");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("HRARentPaid");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("Salary171");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[3, 1].Text).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("Bsalary");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[4, 1].Text).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("DearAllwnc");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[5, 1].Text).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("Salary10per");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[6, 1].Text).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("Salary4050per");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[7, 1].Text).ApplyCharacterFormat(characterformat);

			bookmarkNavigator.MoveToBookmark("HRAAllow");
			bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[8, 1].Text).ApplyCharacterFormat(characterformat);

			// The loop counter i is a class member, not a local, so every loop below reuses it and
			// it keeps its last value after the method returns.
			row = 0;

			for (i = 0; i <= spr80CDetails_Sheet1.NonEmptyRowCount - 1; (i)++)
			{
				// Data starts at table row 2, so the template must already hold two rows above it
				// plus one blank data row for the first entry.
				row = (short)(i + 2);
				// Tables are picked by position (23 to 32 across the loops), so inserting or
				// removing a table earlier in the template shifts every grid into the wrong table.
				var tb1 = document.Sections[1].Tables[23];
				// A row is appended for every entry but the last, because the template's blank row
				// covers one entry; with 3 grid rows, AddRow runs twice and rows 2, 3 and 4 are
				// filled. An empty grid skips the loop and leaves the blank row untouched.
				if (i < spr80CDetails_Sheet1.NonEmptyRowCount - 1)
				{
					tb1.AddRow();
				}
				// Column 0 gets a 1-based serial number, and the grid's columns shift one place to
				// the right in the table.
				tb1[row, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				tb1[row, 1].AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 2].AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
			}






			row = 0;

			// Same grow-and-fill pattern as above, but with three grid columns copied into table
			// 24.
			for (i = 0; i <= spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1; (i)++)
			{
				row = (short)(i + 2);
				var tb1 = document.Sections[1].Tables[24];
				if (i < spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1)
				{
					tb1.AddRow();
				}
				tb1[row, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				tb1[row, 1].AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 2].AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 3].AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			}



			row = 0;

			for (i = 0; i <= spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1; (i)++)
			{
				row = (short)(i + 2);
				var tb1 = document.Sections[1].Tables[25];
				if (i < spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1)
				{
					tb1.AddRow();
				}
				tb1[row, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				tb1[row, 1].AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 2].AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 3].AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			}



			row = 0;

			for (i = 0; i <= spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1; (i)++)
			{
				row = (short)(i + 2);
				var tb1 = document.Sections[1].Tables[26];
				if (i < spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1)
				{
					tb1.AddRow();
				}
				tb1[row, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				tb1[row, 1].AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 2].AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 3].AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			}



			row = 0;

			for (i = 0; i <= spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1; (i)++)
			{
				row = (short)(i + 2);
				var tb1 = document.Sections[1].Tables[27];
				if (i < spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1)
				{
					tb1.AddRow();
				}
				tb1[row, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				tb1[row, 1].AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 2].AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 3].AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			}



			row = 0;

			// Unlike the other grids, this one is read from column 1 onward, so grid column 0 is
			// not written to table 28 and grid column n lands in table column n.
			for (i = 0; i <= sprHPInterest_Sheet1.NonEmptyRowCount - 1; (i)++)
			{
				row = (short)(i + 2);
				var tb1 = document.Sections[1].Tables[28];
				if (i < sprHPInterest_Sheet1.NonEmptyRowCount - 1)
				{
					tb1.AddRow();
				}
				tb1[row, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				tb1[row, 1].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 2].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 3].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 4].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 5].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 6].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 7].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
			}



			row = 0;

			// The 80E, 80EE, 80EEA and 80EEB loops each copy seven or eight grid columns into
			// consecutive tables 29 to 32.
			for (i = 0; i <= sprInt80E_Sheet1.NonEmptyRowCount - 1; (i)++)
			{
				row = (short)(i + 2);
				var tb1 = document.Sections[1].Tables[29];
				if (i < sprInt80E_Sheet1.NonEmptyRowCount - 1)
				{
					tb1.AddRow();
				}
				tb1[row, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				tb1[row, 1].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 2].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 3].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 4].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 5].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 6].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 7].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			}



			row = 0;

			for (i = 0; i <= sprInt80EE_Sheet1.NonEmptyRowCount - 1; (i)++)
			{
				row = (short)(i + 2);
				var tb1 = document.Sections[1].Tables[30];
				if (i < sprInt80EE_Sheet1.NonEmptyRowCount - 1)
				{
					tb1.AddRow();
				}
				tb1[row, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				tb1[row, 1].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 2].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 3].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 4].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 5].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 6].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 7].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			}

			// This bookmark is filled from a text box rather than a grid, between the two loops
			// that write tables 30 and 31.
			bookmarkNavigator.MoveToBookmark("StampValue80EEA");
			bookmarkNavigator.InsertText(txt80EEAStampValue.Text).ApplyCharacterFormat(characterformat);

			row = 0;

			for (i = 0; i <= sprInt80EEA_Sheet1.NonEmptyRowCount - 1; (i)++)
			{
				// Table 31 has three rows above its first data row, so the offset is 3 here; with
				// 2 grid rows the entries land in rows 3 and 4.
				row = (short)(i + 3);
				var tb1 = document.Sections[1].Tables[31];
				if (i < sprInt80EEA_Sheet1.NonEmptyRowCount - 1)
				{
					tb1.AddRow();
				}
				tb1[row, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				tb1[row, 1].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 2].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 3].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 4].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 5].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 6].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 7].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			}


			row = 0;

			for (i = 0; i <= sprInt80EEB_Sheet1.NonEmptyRowCount - 1; (i)++)
			{
				row = (short)(i + 2);
				var tb1 = document.Sections[1].Tables[32];
				if (i < sprInt80EEB_Sheet1.NonEmptyRowCount - 1)
				{
					tb1.AddRow();
				}
				tb1[row, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				tb1[row, 1].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 2].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 3].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 4].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 5].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 6].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				tb1[row, 7].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				// This table is one column wider than the previous three, taking grid columns 0 to
				// 7 into table columns 1 to 8.
				tb1[row, 8].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
			}
		}

		/// <summary>
		/// Calls MaximiseSpread when the grid gets focus; the Leave handler below calls
		/// MinimisedSprad with the same grid, so the two run as a pair.
		/// </summary>
		private void sprPTI_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprPTI);
		}

		private void sprPTI_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprPTI);
		}
		/// <summary>
		/// Recomputes taxes paid from scratch on each edit by clearing the box and summing column 4
		/// of every non-empty row.
		/// </summary>
		private void sprTPSAPaymentDetails_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtTaxesPaid.Text = "";
			// NonEmptyRowCount minus one gives the last index; an empty grid gives -1, so the loop
			// is skipped and taxes paid reads back as 0 through Conversion.Val of an empty string.
			int loopTo = (short)(sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0; i <= loopTo; i = (short)unchecked((short)(i + 1)))
				txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtTaxesPaid.Text) + Conversion.Val(sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Value));
			// Net tax payable is total additional tax minus taxes paid, e.g. 5000 - 3500 = 1500;
			// the same formula ends the adjustment handler below.
			txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
		}

		/// <summary>
		/// Rebuilds the whole additional-tax chain from the adjustment amount, each step reading
		/// the previous box's text, so every step works on an already rounded figure.
		/// </summary>
		private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, EventArgs e)
		{
			// Tax at 18 percent, rounded by Math.Round, which rounds halves to the even neighbour
			// by default; 100000 gives 18000.
			txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18d));
			// Surcharge at 12 percent of the rounded tax: 18000 gives 2160.
			txtSurcharge12Perc.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) * 0.12d));
			// Cess at 4 percent of tax plus surcharge: (18000 + 2160) * 0.04 = 806.4, which rounds
			// to 806.
			txtHealthEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val((Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtAdditionalIncTax18PercAbove.Text)) * 0.04d)));
			// The total is the sum of the three rounded figures, 18000 + 2160 + 806 = 20966, and
			// is not rounded again.
			txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtHealthEducationCess.Text));
			// Uses whatever taxes paid the payment grid last produced, so this box updates even
			// when only the adjustment amount changed.
			txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
		}

		/// <summary>
		/// Runs when navigation reaches the edge of the sheet; only forward movement adds one row,
		/// so the user can keep entering payments past the last row.
		/// </summary>
		private void sprTPSAPaymentDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprTPSAPaymentDetails_Sheet1.RowCount = sprTPSAPaymentDetails_Sheet1.RowCount + 1;
			}
		}

		private void sprCG112A_ComboSelChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// The comparison is a binary, case-sensitive match on the column 0 value, so only the
			// exact text "AE" triggers the fill.
			if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[e.Row, 0].Value, "AE", false))
			{
				// Columns 2 and 3 are overwritten with fixed text for that row; any other
				// selection leaves whatever the user typed there.
				sprCG112A_Sheet1.Cells[e.Row, 2].Text = "INNOTREQUIRD";
				sprCG112A_Sheet1.Cells[e.Row, 3].Text = "CONSOLIDATED";
			}
		}

		private void sprCG115AD_ComboSelChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// Same rule as the 112A grid, applied to the 115AD grid's row that raised the event.
			if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[e.Row, 0].Value, "AE", false))
			{
				sprCG115AD_Sheet1.Cells[e.Row, 2].Text = "INNOTREQUIRD";
				sprCG115AD_Sheet1.Cells[e.Row, 3].Text = "CONSOLIDATED";
			}
		}
	}
}
