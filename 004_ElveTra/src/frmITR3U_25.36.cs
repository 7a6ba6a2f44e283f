/*
 * Copies figures from the form's grids and textboxes into a Word report, and keeps several tax
 * textboxes in step with user edits. WordHRA_80E works on a document, bookmark navigator and
 * character format supplied by its caller. It first fills nine bookmarks from the HRA grid, then
 * copies ten grids into tables 23 to 32 of the document's second section, adding one table row per
 * grid row. The payment grid's edit handler and the 92CE amount handler both finish by setting net
 * tax payable to total additional tax minus taxes paid, so whichever runs last sets it from the
 * current textbox values. The other handlers add rows to the payment grid, fill two capital-gains
 * columns from a combo choice, and pass the PTI grid to the form's maximise and minimise helpers
 * as focus changes.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The three ref parameters are used but never reassigned here, so every change lands in
        /// the caller's navigator, format and document. Tables are found by position (Sections[1]
        /// is the second section, then Tables[23] onward), so the Word document must hold these
        /// tables at exactly those indices. The loop counter i is not declared in this method, and
        /// every loop below writes to it.
        /// </summary>
        private void WordHRA_80E(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            // Holds the row index in the current Word table. Because it is a short, each checked
            // cast to it throws OverflowException if a grid row index plus its offset goes past
            // 32767.
            short a = 0;
            // Rows 0 to 8 in column 1 of the HRA grid go, in order, to nine bookmarks. The match
            // is by row position only, so moving a row in that grid sends its value to a different
            // bookmark. InsertText returns the inserted text range, and the shared character
            // format is applied to it.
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

            a = 0;

            // Every grid below is copied the same way: table row i+2 gets serial number i+1 in
            // column 0 and the grid's cells in the columns after it. The Word table must already
            // have a row at index 2, and a row is appended on every pass but the last, so the next
            // pass has a row to write into. With 3 non-empty grid rows, rows 2, 3 and 4 are
            // written and two rows are added. With 0 rows the loop does not run and the existing
            // row stays blank.
            for (i = 0; i <= checked(spr80CDetails_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
            {
                // The offset of 2 leaves table rows 0 and 1 untouched. The checked cast throws
                // instead of wrapping if the index leaves the short range.
                a = checked((short)(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[23];
                // Comparing with NonEmptyRowCount - 1 skips the append on the final pass, so the
                // report ends with no extra empty row.
                if (i < checked(spr80CDetails_Sheet1.NonEmptyRowCount - 1))
                {
                    // The result of AddRow is discarded, and the new row is reached later through
                    // table[a, ...]. Each cell write below adds a new paragraph to the cell
                    // instead of replacing any text the cell already holds.
                    _ = table.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 1]).AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 2]).AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
            }

            a = 0;

            // Same pattern for the first health-insurance grid into table 24: grid columns 0 to 2
            // go to table columns 1 to 3.
            for (i = 0; i <= checked(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
            {
                a = checked((short)(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[24];
                if (i < checked(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1))
                {
                    _ = table.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 1]).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 2]).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 3]).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }

            a = 0;

            // Same four-column layout, into table 25.
            for (i = 0; i <= checked(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
            {
                a = checked((short)(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[25];
                if (i < checked(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1))
                {
                    _ = table.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 1]).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 2]).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 3]).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }

            a = 0;

            // Same four-column layout, into table 26.
            for (i = 0; i <= checked(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
            {
                a = checked((short)(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[26];
                if (i < checked(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1))
                {
                    _ = table.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 1]).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 2]).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 3]).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }

            a = 0;

            // Same four-column layout, into table 27.
            for (i = 0; i <= checked(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
            {
                a = checked((short)(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[27];
                if (i < checked(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1))
                {
                    _ = table.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 1]).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 2]).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 3]).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }

            a = 0;

            // The house-property interest grid goes into table 28. Unlike the other grids, its
            // column 0 is not copied, and columns 1 to 7 go to the table columns with the same
            // numbers.
            for (i = 0; i <= checked(sprHPInterest_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
            {
                a = checked((short)(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[28];
                if (i < checked(sprHPInterest_Sheet1.NonEmptyRowCount - 1))
                {
                    _ = table.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 1]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 2]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 3]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 4]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 5]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 6]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 7]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
            }

            a = 0;

            // Grid columns 0 to 6 go to table columns 1 to 7 of table 29.
            for (i = 0; i <= checked(sprInt80E_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
            {
                a = checked((short)(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[29];
                if (i < checked(sprInt80E_Sheet1.NonEmptyRowCount - 1))
                {
                    _ = table.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 1]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 2]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 3]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 4]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 5]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 6]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 7]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            a = 0;
            // Same seven-column layout, into table 30.
            for (i = 0; i <= checked(sprInt80EE_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
            {
                a = checked((short)(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[30];
                if (i < checked(sprInt80EE_Sheet1.NonEmptyRowCount - 1))
                {
                    _ = table.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 1]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 2]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 3]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 4]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 5]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 6]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 7]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            // The stamp value comes from a textbox, not a grid, and is written between filling
            // tables 30 and 31.
            bookmarkNavigator.MoveToBookmark("StampValue80EEA");
            bookmarkNavigator.InsertText(txt80EEAStampValue.Text).ApplyCharacterFormat(characterformat);

            a = 0;
            // Table 31's data starts one row lower than in the other tables.
            for (i = 0; i <= checked(sprInt80EEA_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
            {
                // With an offset of 3, the table must already have a row at index 3. With 2 grid
                // rows, rows 3 and 4 are written and one row is added.
                a = checked((short)(i + 3));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[31];
                if (i < checked(sprInt80EEA_Sheet1.NonEmptyRowCount - 1))
                {
                    _ = table.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 1]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 2]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 3]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 4]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 5]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 6]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 7]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            a = 0;
            // Table 32 takes the widest layout here: eight grid columns, 0 to 7, go to table
            // columns 1 to 8.
            for (i = 0; i <= checked(sprInt80EEB_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
            {
                a = checked((short)(i + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[32];
                if (i < checked(sprInt80EEB_Sheet1.NonEmptyRowCount - 1))
                {
                    _ = table.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 1]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 2]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 3]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 4]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 5]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 6]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 7]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[a, 8]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
            }
        }

        /// <summary>
        /// Passes the PTI grid to the form's MaximiseSpread helper when it gains focus.
        /// sprPTI_Leave hands it to MinimisedSprad when focus leaves.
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
        /// On every cell edit, recomputes taxes paid from scratch by summing column 4 over the
        /// grid's non-empty rows, then refreshes net tax payable. The running sum is kept in the
        /// textbox text itself: each pass reads it back with Val and writes the new total, so
        /// values 1000 and 2500 give "", then "1000", then "3500". Val reads a leading number and
        /// returns 0 when there is none, so a non-numeric cell adds nothing.
        /// </summary>
        private void sprTPSAPaymentDetails_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // Clearing first makes the sum restart at 0 instead of adding to the previous total.
            txtTaxesPaid.Text = "";
            // With no data, num is -1, so the loop is skipped and taxes paid stays empty, which
            // Val reads as 0 below.
            short num = checked((short)(sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1));
            short row = 0;
            while (row <= num)
            {
                txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtTaxesPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTPSAPaymentDetails_Sheet1.Cells[row, 4].Value)));
                row = checked((short)unchecked(row + 1));
            }

            // Net is total additional tax minus taxes paid, for example 20966 - 3500 = 17466. A
            // negative result is written as it is.
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        /// <summary>
        /// Rebuilds the additional-tax chain whenever the 92CE amount text changes. Each step reads
        /// the textbox written by the step before it, so the order of these lines matters. For
        /// 100000: tax 18000, surcharge 2160, cess round(20160 × 0.04 = 806.4) = 806, total 20966.
        /// </summary>
        private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, EventArgs e)
        {
            // Math.Round with no mode given rounds halves to even, so 2.5 becomes 2 and 3.5
            // becomes 4. Each component is rounded on its own before the total is summed.
            txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18));
            txtSurcharge12Perc.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) * 0.12));
            // Cess is 4% of tax plus surcharge, not of tax alone. The inner sum is boxed and
            // passed back through Val before rounding.
            txtHealthEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val((object)((Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtAdditionalIncTax18PercAbove.Text)) * 0.04))));
            txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtHealthEducationCess.Text));
            // Uses the same formula as the payment grid's edit handler, so net payable stays
            // current whichever input changed last.
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        /// <summary>
        /// Runs when the user moves past the end of the grid. Moving forward (AdvanceNext true)
        /// adds one row so entry can go on; moving backward changes nothing. Both local variables
        /// refer to the same sheet.
        /// </summary>
        private void sprTPSAPaymentDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView obj = sprTPSAPaymentDetails_Sheet1;
                FarPoint.Win.Spread.SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        /// <summary>
        /// When column 0 of the row whose combo changed holds exactly "AE", columns 2 and 3 of that
        /// row get fixed texts; the last argument selects a binary, case-sensitive comparison. Only
        /// column 0 is tested, whichever column's combo fired, and any other value leaves columns 2
        /// and 3 as they were.
        /// </summary>
        private void sprCG112A_ComboSelChange(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[e.Row, 0].Value, "AE", false))
            {
                sprCG112A_Sheet1.Cells[e.Row, 2].Text = "INNOTREQUIRD";
                sprCG112A_Sheet1.Cells[e.Row, 3].Text = "CONSOLIDATED";
            }
        }

        /// <summary>
        /// Same rule as the 112A grid, applied to the 115AD grid.
        /// </summary>
        private void sprCG115AD_ComboSelChange(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[e.Row, 0].Value, "AE", false))
            {
                sprCG115AD_Sheet1.Cells[e.Row, 2].Text = "INNOTREQUIRD";
                sprCG115AD_Sheet1.Cells[e.Row, 3].Text = "CONSOLIDATED";
            }
        }
    }
}
