/*
 * Fills a Word report's bookmarks and tables from the form's spreadsheet grids, and keeps text-box
 * totals in step with grid edits. WordHRA_80E writes the HRA sheet into bookmarks, then hands each
 * Chapter VI-A grid to FillTableFromSheet, which appends numbered rows to tables in the document's
 * second section. Change handlers re-sum non-empty grid rows into text boxes, starting from zero
 * each time. Those boxes' TextChanged handlers pass values onward, e.g. txtTotalVDA feeds
 * txttotVDA and txtBTI3d, which feed txtCGC3 and txtBTI3e. Advance handlers add a grid row when
 * the grid advances forward, so grids grow as data is entered.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using ElveTra.My;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Microsoft.VisualBasic.ApplicationServices;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        private void WordHRA_80E(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            // HRA calculation values, one bookmark per row of the HRA sheet
            string[] hraBookmarks = { "HRAWP", "HRARecd", "HRARentPaid", "Salary171", "Bsalary", "DearAllwnc", "Salary10per", "Salary4050per", "HRAAllow" };
            // The position in hraBookmarks is the sheet row, so the array order must match the
            // sheet: i=0 writes row 0, column 1 into "HRAWP", and i=8 writes row 8 into
            // "HRAAllow".
            for (int i = 0; i < hraBookmarks.Length; i++)
            {
                bookmarkNavigator.MoveToBookmark(hraBookmarks[i]);
                bookmarkNavigator.InsertText(sprHRACalculation_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
            }

            // Chapter VI-A tables
            FillTableFromSheet(document, characterformat, spr80CDetails_Sheet1, 28, 2, 2, 0);
            // Table indexes 28 to 37 follow the document's table order; each call starts writing
            // at table row 2 unless noted.
            FillTableFromSheet(document, characterformat, spr80DHealthIns1a_Sheet1, 29, 2, 3, 0);
            FillTableFromSheet(document, characterformat, spr80DHealthIns1b_Sheet1, 30, 2, 3, 0);
            FillTableFromSheet(document, characterformat, spr80DHealthIns2a_Sheet1, 31, 2, 3, 0);
            FillTableFromSheet(document, characterformat, spr80DHealthIns2b_Sheet1, 32, 2, 3, 0);
            // firstColumn 1 skips this sheet's column 0, so sheet columns 1 to 7 land in table
            // cells 1 to 7.
            FillTableFromSheet(document, characterformat, sprHPInterest_Sheet1, 33, 2, 7, 1);
            FillTableFromSheet(document, characterformat, sprInt80E_Sheet1, 34, 2, 7, 0);
            FillTableFromSheet(document, characterformat, sprInt80EE_Sheet1, 35, 2, 7, 0);

            // The stamp value is a single bookmark rather than a table, so it is written between
            // tables 35 and 36.
            bookmarkNavigator.MoveToBookmark("StampValue80EEA");
            bookmarkNavigator.InsertText(txt80EEAStampValue.Text).ApplyCharacterFormat(characterformat);

            // firstRow 3 starts this table's data one row lower than the others.
            FillTableFromSheet(document, characterformat, sprInt80EEA_Sheet1, 36, 3, 7, 0);
            FillTableFromSheet(document, characterformat, sprInt80EEB_Sheet1, 37, 2, 8, 0);
        }

        // Writes the non-empty rows of a sheet into a report table: a serial number in the first cell,
        // then columnCount sheet columns starting at firstColumn.
        private void FillTableFromSheet(Syncfusion.DocIO.DLS.WordDocument document, Syncfusion.DocIO.DLS.WCharacterFormat characterformat, FarPoint.Win.Spread.SheetView sheet, int tableIndex, int firstRow, int columnCount, int firstColumn)
        {
            // An empty sheet gives lastRow -1, so the loop never runs and the table is left
            // unchanged.
            int lastRow = checked(sheet.NonEmptyRowCount - 1);
            for (int i = 0; i <= lastRow; i++)
            {
                int rowIndex = checked(i + firstRow);
                // Rows are added and written by index in the second section's table, so tableIndex
                // must match the template's table order.
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[1].Tables[tableIndex];
                // A row is appended for every sheet row except the last, so the table must already
                // hold at least firstRow+1 rows. With 3 sheet rows and firstRow 2, two rows are
                // added and rows 2, 3 and 4 are written.
                if (i < lastRow)
                    table.AddRow(true, true);

                // Cell 0 gets a 1-based serial number, so sheet row 0 is numbered "1".
                table[rowIndex, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                // Table cell col+1 takes sheet column firstColumn+col, shifting past the serial
                // cell.
                for (int col = 0; col < columnCount; col++)
                    table[rowIndex, col + 1].AddParagraph().AppendText(sheet.Cells[i, firstColumn + col].Text).ApplyCharacterFormat(characterformat);
            }
        }

        private void Label1_Click(object sender, System.EventArgs e)
        {
        }

        /// <summary>
        /// The comparison is case-sensitive, so only exactly "Yes" sets cboOutNewTax to "No"; any
        /// other text, including empty, sets it to "Yes".
        /// </summary>
        private void cboNewTaxRegime_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            if (string.Compare(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                cboOutNewTax.Text = "No";
            }
            else
            {
                cboOutNewTax.Text = "Yes";
            }
        }

        private void cboReturnType_SelectedIndexChanged_1(System.Object sender, System.EventArgs e)
        {
        }

        /// <summary>
        /// Each forward advance adds one row; checked makes an overflowing row count throw instead
        /// of wrapping.
        /// </summary>
        private void sprVDA_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprVDA_Sheet1.RowCount = checked(sprVDA_Sheet1.RowCount + 1);
        }

        /// <summary>
        /// Recomputes column 5 as column 4 minus column 3, floored at zero, and re-sums it into
        /// txtTotalVDA from an empty start, which Val reads as 0.
        /// </summary>
        private void sprVDA_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalVDA.Text = "";
            int loopTo = checked((int)Math.Round(Conversion.Val(sprVDA_Sheet1.NonEmptyRowCount) - 1d));
            for (int i = 0; i <= loopTo; i++)
            {
                // Example: column 4 = 300 and column 3 = 100 give 200; column 4 = 150 and column 3
                // = 200 give -50, which the next step turns into 0.
                sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 3].Value));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 5].Value)) < 0d)
                    sprVDA_Sheet1.Cells[i, 5].Value = 0;
                // Each assignment raises txtTotalVDA_TextChanged, so the dependent boxes are
                // updated on every loop pass, not just at the end.
                txtTotalVDA.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 5].Value)));
            }
        }

        private void txtTotalCG_TextChanged(System.Object sender, System.EventArgs e)
        {
            // txtCGC3 is the sum of txtTotalCG and txttotVDA; Val reads blank or non-numeric text
            // as 0.
            txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txttotVDA.Text));
        }

        private void txtTotalVDA_TextChanged(System.Object sender, System.EventArgs e)
        {
            // Copies the VDA total into both boxes as a number, so text that Val cannot read
            // becomes "0".
            txttotVDA.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text));
            txtBTI3d.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text));
        }

        private void txtCGIncome_TextChanged(object sender, System.EventArgs e)
        {
            // Takes txtBTI3d as it stands when txtCGIncome changes.
            txtBTI3e.Text = Conversions.ToString(Conversion.Val(txtCGIncome.Text) + Conversion.Val(txtBTI3d.Text));
        }

        private void sprTCS_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // The row's column 0 selection decides which cells are greyed: "2-Spouse or Other
            // Person" greys columns 5, 8 and 9, and "1-Self" greys columns 2 and 6.
            if (string.Compare(sprTCS_Sheet1.Cells[e.Row, 0].Text, "2-Spouse or Other Person", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
            }
            else if (string.Compare(sprTCS_Sheet1.Cells[e.Row, 0].Text, "1-Self", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
            }
            else
            {
                // Any other selection, including an empty one, clears the background of columns 1
                // to 9.
                sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 3].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 4].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.Transparent;
            }
        }

        private void txtVerPlace_TextChanged(System.Object sender, System.EventArgs e)
        {
            // Whenever this box changes, its text is replaced with txtCity's text.
            txtVerPlace.Text = txtCity.Text;
        }

        private void cboOutNewTax_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
        }

        private void sprOSPTISI_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {

            // The total is reset to 0 before re-summing, so rows that were removed stop counting.
            txtOS_SI_PassIncome.Text = Conversions.ToString(0);

            // The loop counter is a short, so a count above the short range makes the checked cast
            // throw an OverflowException.
            short loopTo = checked((short)Math.Round(Conversion.Val(sprOSPTISI_Sheet1.NonEmptyRowCount) - 1d));
            for (short i = 0; i <= loopTo; i = checked((short)unchecked((short)(i + 1))))
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSPTISI_Sheet1.Cells[i, 1].Value)));
        }

        private void sprOSPTISI_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprOSPTISI_Sheet1.RowCount = checked(sprOSPTISI_Sheet1.RowCount + 1);
        }

        private void spr80GGC_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GGC_Sheet1.RowCount = checked(spr80GGC_Sheet1.RowCount + 1);
        }

        private void spr80GGC_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // All four totals are reset to 0 before re-summing so they reflect only the current
            // rows.
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);

            short loopTo = checked((short)Math.Round(Conversion.Val(spr80GGC_Sheet1.NonEmptyRowCount) - 1d));
            for (short i = 0; i <= loopTo; i = checked((short)unchecked((short)(i + 1))))
            {
                // Column 3 is column 1 plus column 2 under Visual Basic late-bound + rules on the
                // stored values. Example: cash 500 and other 1000 give 1500.
                spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value);

                // Columns 1, 2, 3 and 4 are summed row by row into the cash, other, total and
                // eligible-amount boxes.
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 1].Value)));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 2].Value)));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 3].Value)));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 4].Value)));
            }
        }

        private void spr80DD_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80DD_Sheet1.RowCount = checked(spr80DD_Sheet1.RowCount + 1);
        }

        private void spr80GGC_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            // Stores this grid in the shared TPITRMod1.activeSpread field, so the field holds the
            // last grid pressed with the mouse.
            TPITRMod1.activeSpread = spr80GGC;
        }
    }
}
