/*
 * Keeps tax totals on the form in step with grid edits, and copies HRA and deduction grids into a
 * Word document through bookmarks and tables. Two handlers both write txtNetTaxPayable as
 * txtTotalAdditionalTax minus txtTaxesPaid, so editing either the payment grid or the primary
 * adjustment amount refreshes the net figure. The other grid handlers resize a spread on focus,
 * add a row when the user advances past the end, or fill fixed texts when a combo picks "AE".
 * WordHRA_80E expects a document whose bookmarks and table layout already match the grids it
 * reads.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;

namespace ElveTra {
    public partial class frmITR3_26 {

        /// <summary>
        /// Hands the HRA grid to MaximiseSpread when it gets focus; sprPTI_Leave pairs with it
        /// through MinimisedSprad when focus goes.
        /// </summary>
        private void sprPTI_Enter(System.Object sender, System.EventArgs e) {
            MaximiseSpread(sprPTI);
        }

        private void sprPTI_Leave(System.Object sender, System.EventArgs e) {
            MinimisedSprad(sprPTI);
        }


        /// <summary>
        /// Recomputes the taxes paid total from scratch on each edit by summing column 4 of the
        /// payment grid, then refreshes the net tax payable.
        /// </summary>
        private void sprTPSAPaymentDetails_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) {
            // Clearing first makes the running sum start at zero, because Conversion.Val("")
            // returns 0.
            txtTaxesPaid.Text = "";
            // With no non-empty rows j is -1, the loop is skipped, and taxes paid stays empty,
            // which Val later reads as 0. Convert.ToInt16 throws OverflowException if the count
            // passes the short range.
            short j = Convert.ToInt16(checked(sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1));
            // Each pass writes the running sum back into the text box. For example, rows holding
            // 1000 and 2500 give "1000" after the first pass and "3500" after the second.
            for (short i = 0, loopTo = j; i <= loopTo; i = checked((short)unchecked(i + 1))) {
                txtTaxesPaid.Text = Convert.ToString(Conversion.Val(txtTaxesPaid.Text) + Conversion.Val(sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Value));
            }

            // Conversion.Val takes the leading numeric part of each text, so an empty or
            // non-numeric total counts as 0.
            txtNetTaxPayable.Text = System.Convert.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        /// <summary>
        /// Derives the additional tax chain from the primary adjustment amount. Each step reads the
        /// rounded text written by the step before, so rounding carries through the chain. For
        /// 100000: tax 18000, surcharge 2160, cess round(20160 × 0.04 = 806.4) = 806, total 20966.
        /// The net is that total minus taxes paid.
        /// </summary>
        private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, EventArgs e) {
            // Math.Round on a double rounds halves to the nearest even number, so 0.5 gives 0 and
            // 2.5 gives 2.
            txtAdditionalIncTax18PercAbove.Text = System.Convert.ToString(Math.Round(Conversion.Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18));
            txtSurcharge12Perc.Text = System.Convert.ToString(Math.Round(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) * 0.12));
            // The 4% is applied to the rounded surcharge plus the rounded 18% amount, not to the
            // raw primary amount.
            txtHealthEducationCess.Text = System.Convert.ToString(Math.Round((Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtAdditionalIncTax18PercAbove.Text)) * 0.04));
            txtTotalAdditionalTax.Text = System.Convert.ToString(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtHealthEducationCess.Text));
            // Same net formula as the payment grid handler. It repeats here so a change to the
            // primary amount also refreshes the net without editing the grid.
            txtNetTaxPayable.Text = Convert.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        /// <summary>
        /// Grows the payment grid by one row when the user moves forward past a cell. The user can
        /// then keep entering payments beyond the current last row. The checked addition throws
        /// rather than wraps if RowCount is at int.MaxValue.
        /// </summary>
        private void sprTPSAPaymentDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext)
                sprTPSAPaymentDetails_Sheet1.RowCount = checked(sprTPSAPaymentDetails_Sheet1.RowCount + 1);
        }

        /// <summary>
        /// Fills columns 2 and 3 of the edited row with fixed texts when column 0 holds "AE". Any
        /// other choice leaves those cells as they were, so texts set by an earlier "AE" pick
        /// remain.
        /// </summary>
        private void sprCG112A_ComboSelChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) {
            // The last argument false selects a binary, case-sensitive comparison, so "ae" does
            // not match.
            if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[e.Row, 0].Value, "AE", false)) {
                sprCG112A_Sheet1.Cells[e.Row, 2].Text = "INNOTREQUIRD";
                sprCG112A_Sheet1.Cells[e.Row, 3].Text = "CONSOLIDATED";
            }
        }

        /// <summary>
        /// Same rule as the 112A grid, applied to the 115AD grid: an "AE" in column 0 sets fixed
        /// texts in columns 2 and 3 of that row.
        /// </summary>
        private void sprCG115AD_ComboSelChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) {
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[e.Row, 0].Value, "AE", false)) {
                sprCG115AD_Sheet1.Cells[e.Row, 2].Text = "INNOTREQUIRD";
                sprCG115AD_Sheet1.Cells[e.Row, 3].Text = "CONSOLIDATED";
            }
        }

        /// <summary>
        /// Writes the HRA figures to named bookmarks, then fills tables 23 to 33 of the document's
        /// second section from the deduction grids. Every grid loop uses the same scheme. Grid row
        /// i goes to table row i+2 (i+3 for 80EEA), and column 0 gets the serial i+1. AddRow runs
        /// for every grid row except the last, so the template must already hold one data row at
        /// the first target index. For example, three grid rows add two table rows and write rows
        /// 2, 3 and 4. An empty grid leaves its table untouched.
        /// </summary>
        private void WordHRA_80E(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat,
                                 ref Syncfusion.DocIO.DLS.WordDocument document) {
            short j = 0;

            // HRA Details;
            bookmarkNavigator.MoveToBookmark("HRAWP");
            // MoveToBookmark must come before each InsertText, because the text goes in at the
            // navigator's current bookmark. Rows 0 to 8 of column 1 map one by one to the nine
            // bookmarks in this order.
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
            j = 0;

            // 80C - Amount Deducted Details;
            var loopTo = Convert.ToInt32(checked(spr80CDetails_Sheet1.NonEmptyRowCount - 1));
            for (int i = 0; i <= loopTo; i++) {
                j = Convert.ToInt16(checked(i + 2));
                // Tables is indexed by position within Sections[1], so adding or removing a table
                // earlier in that section shifts which table every loop here writes to.
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[23];
                // Skipping AddRow on the last pass matches the single data row the template
                // already provides. Adding a row every pass would leave one empty trailing row.
                if (i < checked(spr80CDetails_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                // AddParagraph appends a new paragraph to the cell, so any text the template or a
                // copied row already holds stays in the cell ahead of the inserted value.
                table[j, 0].AddParagraph().AppendText(checked((i + 1).ToString())).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
            }

            j = 0;

            // 80D-1A - Amount Deducted Details;
            var loopTo1 = Convert.ToInt32(checked(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1));
            // Health insurance grid 1A into table 24: grid columns 0 to 2 go to table columns 1 to
            // 3, after the serial number.
            for (int i = 0; i <= loopTo1; i++) {
                j = Convert.ToInt16(checked(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[24];
                if (i < checked(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }

            j = 0;

            // 80D-1B - Amount Deducted Details;
            var loopTo2 = Convert.ToInt32(checked(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1));
            // Grid 1B into table 25, with the same three-column layout as 1A.
            for (int i = 0; i <= loopTo2; i++) {
                j = Convert.ToInt16(checked(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[25];
                if (i < checked(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }

            j = 0;

            // 80D-2A - Amount Deducted Details;
            var loopTo3 = Convert.ToInt32(checked(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1));
            // Grid 2A into table 26, with the same three-column layout.
            for (int i = 0; i <= loopTo3; i++) {
                j = Convert.ToInt16(checked(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[26];
                if (i < checked(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }

            j = 0;

            // 80D-2B - Amount Deducted Details;
            var loopTo4 = Convert.ToInt32(checked(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1));
            // Grid 2B into table 27, with the same three-column layout.
            for (int i = 0; i <= loopTo4; i++) {
                j = Convert.ToInt16(checked(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[27];
                if (i < checked(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }

            j = 0;

            // HP - Amount Deducted Details;
            var loopTo5 = Convert.ToInt32(checked(sprHPInterest_Sheet1.NonEmptyRowCount - 1));
            // The HP interest grid goes to table 28. Its column 0 is not copied: grid columns 1 to
            // 7 land in table columns 1 to 7, and the serial number takes column 0.
            for (int i = 0; i <= loopTo5; i++) {
                j = Convert.ToInt16(checked(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[28];
                if (i < checked(sprHPInterest_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table[j, 7].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
            }

            j = 0;

            // 80E - Amount Deducted Details;
            var loopTo6 = Convert.ToInt32(checked(sprInt80E_Sheet1.NonEmptyRowCount - 1));
            // The 80E grid goes to table 29. Grid columns 0 to 6 shift one place right into table
            // columns 1 to 7.
            for (int i = 0; i <= loopTo6; i++) {
                j = Convert.ToInt16(checked(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[29];
                if (i < checked(sprInt80E_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[j, 7].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            j = 0;

            // 80EE - Amount Deducted Details;
            var loopTo7 = Convert.ToInt32(checked(sprInt80EE_Sheet1.NonEmptyRowCount - 1));
            // The 80EE grid goes to table 30 with the same seven-column shift as 80E.
            for (int i = 0; i <= loopTo7; i++) {
                j = Convert.ToInt16(checked(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[30];
                if (i < checked(sprInt80EE_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[j, 7].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            // The stamp value goes to its bookmark before the 80EEA table is filled. It comes from
            // a text box, not from a grid row.
            bookmarkNavigator.MoveToBookmark("StampValue80EEA");
            bookmarkNavigator.InsertText(txt80EEAStampValue.Text).ApplyCharacterFormat(characterformat);
            j = 0;

            // 80EEA - Amount Deducted Details;
            var loopTo8 = Convert.ToInt32(checked(sprInt80EEA_Sheet1.NonEmptyRowCount - 1));
            for (int i = 0; i <= loopTo8; i++) {
                // This table starts one row lower than the others, so its template must have data
                // beginning at row index 3.
                j = Convert.ToInt16(checked(i + 3));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[31];
                if (i < checked(sprInt80EEA_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[j, 7].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            j = 0;

            // 80EEB - Amount Deducted Details;
            var loopTo9 = Convert.ToInt32(checked(sprInt80EEB_Sheet1.NonEmptyRowCount - 1));
            // The 80EEB grid goes to table 32 and is the widest grid here: grid columns 0 to 7 map
            // to table columns 1 to 8.
            for (int i = 0; i <= loopTo9; i++) {
                j = Convert.ToInt16(checked(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[32];
                if (i < checked(sprInt80EEB_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[j, 7].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table[j, 8].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
            }

            j = 0;

            // 80CCC - Amount Deducted Details;
            var loopTo10 = Convert.ToInt32(checked(spr80cccPensionfund_Sheet1.NonEmptyRowCount - 1));
            // The pension fund grid goes to table 33, the last one written. Grid columns 0 to 2
            // land in table columns 1 to 3.
            for (int i = 0; i <= loopTo10; i++) {
                j = Convert.ToInt16(checked(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[33];
                if (i < checked(spr80cccPensionfund_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                table[j, 0].AddParagraph().AppendText(checked((i + 1).ToString())).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(spr80cccPensionfund_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(spr80cccPensionfund_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(spr80cccPensionfund_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }
        }
    }
}
