/*
 * Fills a Word template with data from the form's FarPoint grids, and keeps several totals on the
 * form up to date as grids and text boxes change. WordHRA_80E writes nine sprHRACalculation cells
 * into named bookmarks. It then copies the non-empty rows of ten grids into tables at fixed
 * positions in the document's second section, adding table rows as it goes. The grid Change
 * handlers recompute derived cells and running totals on every edit, and the Advance handlers
 * append a grid row when the user moves forward past the end. The TextChanged handlers form a
 * chain: a new txtTotalVDA feeds txttotVDA and txtBTI3d, which the txtTotalCG and txtCGIncome
 * handlers read when their own boxes change.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {
        /// <summary>
        /// The three arguments are only used here, never reassigned, so passing them by ref does
        /// not change the caller's variables. The document must be the one the navigator walks:
        /// text goes in through the navigator's bookmarks, and tables are reached through
        /// document.Sections[1].
        /// </summary>
        private void WordHRA_80E(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // cnt is the row index inside the Word table being filled. It is a short, so the
            // checked casts below throw OverflowException once a grid has more than about 32,765
            // rows.
            short cnt = 0;
            // Each MoveToBookmark must come right before its InsertText, because the insert lands
            // at the navigator's current position. Rows 0 to 8 of column 1 of sprHRACalculation
            // map, in order, to these nine bookmarks.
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
            cnt = 0;
            // For N non-empty grid rows, loopTo is N-1. When N is 0, loopTo is -1, the loop body
            // never runs, and the template table is left as it was.
            int loopTo = checked(spr80CDetails_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo; i = checked(i + 1))
            {
                // The first two rows of this table are skipped, so grid row i lands in table row
                // i+2.
                cnt = checked((short)(i + 2));
                // The table is picked by its fixed position in the second section. Adding or
                // removing a table ahead of it in the template shifts every index from 28 to 37.
                IWTable table = document.Sections[1].Tables[28];
                // A row is added on every pass except the last. The template is expected to
                // already hold one data row after its headers. Example: with N = 3, passes 0 and 1
                // add a row each, and rows 2, 3 and 4 are filled, so the table needs 3 rows to
                // start with and ends with 5.
                if (i < checked(spr80CDetails_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // Column 0 gets a 1-based serial number. The grid's columns then follow in order
                // from column 1.
                table[(int)cnt, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 1].AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 2].AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
            }

            cnt = 0;
            // Same pattern as above: spr80DHealthIns1a goes into table 29, with grid columns 0 to
            // 2 in table columns 1 to 3.
            int loopTo1 = checked(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo1; i = checked(i + 1))
            {
                cnt = checked((short)(i + 2));
                IWTable table = document.Sections[1].Tables[29];
                if (i < checked(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[(int)cnt, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 1].AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 2].AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 3].AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }

            cnt = 0;
            // spr80DHealthIns1b goes into table 30 with the same layout as the previous table.
            int loopTo2 = checked(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo2; i = checked(i + 1))
            {
                cnt = checked((short)(i + 2));
                IWTable table = document.Sections[1].Tables[30];
                if (i < checked(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[(int)cnt, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 1].AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 2].AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 3].AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }

            cnt = 0;
            // spr80DHealthIns2a goes into table 31, three grid columns after the serial number.
            int loopTo3 = checked(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo3; i = checked(i + 1))
            {
                cnt = checked((short)(i + 2));
                IWTable table = document.Sections[1].Tables[31];
                if (i < checked(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[(int)cnt, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 1].AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 2].AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 3].AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }

            cnt = 0;
            // spr80DHealthIns2b goes into table 32, three grid columns after the serial number.
            int loopTo4 = checked(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo4; i = checked(i + 1))
            {
                cnt = checked((short)(i + 2));
                IWTable table = document.Sections[1].Tables[32];
                if (i < checked(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[(int)cnt, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 1].AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 2].AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 3].AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }

            cnt = 0;
            // sprHPInterest goes into table 33, which has eight columns.
            int loopTo5 = checked(sprHPInterest_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo5; i = checked(i + 1))
            {
                cnt = checked((short)(i + 2));
                IWTable table = document.Sections[1].Tables[33];
                if (i < checked(sprHPInterest_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[(int)cnt, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                // Unlike the other grids, this one is read from column 1 up to column 7, so grid
                // column 0 is not copied. Grid column k lands in table column k.
                table[(int)cnt, 1].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 2].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 3].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 4].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 5].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 6].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 7].AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
            }

            cnt = 0;
            // sprInt80E goes into table 34: grid columns 0 to 6 go to table columns 1 to 7.
            int loopTo6 = checked(sprInt80E_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo6; i = checked(i + 1))
            {
                cnt = checked((short)(i + 2));
                IWTable table = document.Sections[1].Tables[34];
                if (i < checked(sprInt80E_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[(int)cnt, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 1].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 2].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 3].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 4].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 5].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 6].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 7].AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            cnt = 0;
            // sprInt80EE goes into table 35 with the same seven-column mapping as table 34.
            int loopTo7 = checked(sprInt80EE_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo7; i = checked(i + 1))
            {
                cnt = checked((short)(i + 2));
                IWTable table = document.Sections[1].Tables[35];
                if (i < checked(sprInt80EE_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[(int)cnt, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 1].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 2].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 3].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 4].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 5].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 6].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 7].AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            // This single bookmark value is written before the table-36 rows are filled.
            bookmarkNavigator.MoveToBookmark("StampValue80EEA");
            bookmarkNavigator.InsertText(txt80EEAStampValue.Text).ApplyCharacterFormat(characterformat);
            cnt = 0;
            int loopTo8 = checked(sprInt80EEA_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo8; i = checked(i + 1))
            {
                // Table 36 has three header rows, so data starts at row 3 here instead of row 2.
                // The template still needs one blank data row, at index 3.
                cnt = checked((short)(i + 3));
                IWTable table = document.Sections[1].Tables[36];
                if (i < checked(sprInt80EEA_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[(int)cnt, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 1].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 2].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 3].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 4].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 5].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 6].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 7].AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            cnt = 0;
            // sprInt80EEB goes into table 37, the widest one: eight grid columns after the serial
            // number, nine table columns in all.
            int loopTo9 = checked(sprInt80EEB_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo9; i = checked(i + 1))
            {
                cnt = checked((short)(i + 2));
                IWTable table = document.Sections[1].Tables[37];
                if (i < checked(sprInt80EEB_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[(int)cnt, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 1].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 2].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 3].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 4].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 5].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 6].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 7].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table[(int)cnt, 8].AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
            }
        }

        private void Label1_Click(object sender, EventArgs e)
        {
        }

        private void cboNewTaxRegime_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Binary, case-sensitive compare: only the exact text "Yes" sets cboOutNewTax to "No".
            // Anything else, including "yes" or an empty box, sets it to "Yes", so the two combos
            // always end up opposite.
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                cboOutNewTax.Text = "No";
            }
            else
            {
                cboOutNewTax.Text = "Yes";
            }
        }

        private void cboReturnType_SelectedIndexChanged_1(object sender, EventArgs e)
        {
        }

        private void sprVDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // This handler fires when navigation runs off the edge of the sheet. Only moving
            // forward adds a row, which gives the user a fresh row to type into. Moving backward
            // changes nothing.
            if (e.AdvanceNext)
                sprVDA_Sheet1.RowCount = checked(sprVDA_Sheet1.RowCount + 1);
        }

        private void sprVDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalVDA.Text = "";
            // On each edit, column 5 and the total are rebuilt from scratch over every non-empty
            // row. Setting the text to empty first makes Val start the sum at 0.
            int loopTo = checked(sprVDA_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo; i = checked(i + 1))
            {
                // Column 5 is column 4 minus column 3. Example: column 3 = 100 and column 4 = 150
                // give 50.
                sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 3].Value));
                // A negative result is clamped to 0. Example: column 3 = 200 and column 4 = 150
                // give -50, which is stored as 0. Negative rows therefore add nothing to the
                // total.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 5].Value)) < 0.0)
                {
                    sprVDA_Sheet1.Cells[i, 5].Value = 0;
                }

                // The running sum is kept as text: on each pass it is parsed with Val, the row's
                // value is added, and the result is written back. The last pass leaves the full
                // total in the box.
                txtTotalVDA.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 5].Value)));
            }
        }

        private void txtTotalCG_TextChanged(object sender, EventArgs e)
        {
            // The result depends on whatever value txttotVDA holds at the moment txtTotalCG
            // changes.
            txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txttotVDA.Text));
        }

        private void txtTotalVDA_TextChanged(object sender, EventArgs e)
        {
            // Both boxes receive the numeric form of the VDA total. Because Val stops at the first
            // character that isn't part of a number, "12abc" becomes 12 and a non-numeric string
            // becomes 0.
            txttotVDA.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text));
            txtBTI3d.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text));
        }

        private void txtCGIncome_TextChanged(object sender, EventArgs e)
        {
            // The value of txtBTI3d used here is whatever it holds when txtCGIncome changes.
            // txtBTI3d itself is set by the txtTotalVDA handler above.
            txtBTI3e.Text = Conversions.ToString(Conversion.Val(txtCGIncome.Text) + Conversion.Val(txtBTI3d.Text));
        }

        private void sprTCS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // The exact text in column 0 of the edited row decides which cells are shaded grey
            // (224,224,224). "2-Spouse or Other Person" greys columns 5, 8 and 9.
            if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "2-Spouse or Other Person", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
            }
            else if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "1-Self", false) == 0)
            {
                // "1-Self" greys columns 2 and 6.
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
            }
            else
            {
                // Any other value, including an empty cell, resets columns 1 to 9 of the row to
                // Transparent.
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

        private void txtVerPlace_TextChanged(object sender, EventArgs e)
        {
            // Whenever this box's text changes, it is overwritten with txtCity's text, so a typed
            // value is replaced by the city.
            txtVerPlace.Text = txtCity.Text;
        }

        private void cboOutNewTax_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        private void sprOSPTISI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOS_SI_PassIncome.Text = Conversions.ToString(0);
            // The row count is cast to short with overflow checking, so a sheet with more than
            // 32,768 non-empty rows throws OverflowException before the loop starts.
            short loopTo = checked((short)(sprOSPTISI_Sheet1.NonEmptyRowCount - 1));
            for (short i = 0; i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                // Sums column 1 of every non-empty row, using the same parse-add-write text
                // pattern as the VDA total. Cells whose value Val cannot read as a number count as
                // 0.
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSPTISI_Sheet1.Cells[i, 1].Value)));
            }
        }

        private void sprOSPTISI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSPTISI_Sheet1.RowCount = checked(sprOSPTISI_Sheet1.RowCount + 1);
            }
        }

        private void spr80GGC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GGC_Sheet1.RowCount = checked(spr80GGC_Sheet1.RowCount + 1);
            }
        }

        private void spr80GGC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // All four totals are reset to "0" before the rows are summed again, so earlier
            // results never pile up across edits.
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);
            short loopTo = checked((short)(spr80GGC_Sheet1.NonEmptyRowCount - 1));
            for (short i = 0; i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                // Column 3 is set to column 1 + column 2 using Visual Basic's late-bound addition.
                // Two numeric values add, so 100 and 50 give 150. The result is stored before the
                // totals below read it.
                spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value);
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 1].Value)));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 2].Value)));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 3].Value)));
                // Column 4 is only summed here, not computed, so the eligible total reflects
                // whatever was typed in that column.
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 4].Value)));
            }
        }

        private void spr80DD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DD_Sheet1.RowCount = checked(spr80DD_Sheet1.RowCount + 1);
            }
        }

        private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
        {
            // Stores this grid in the static field TPITRMod1.activeSpread, replacing whichever
            // grid was stored there before. Any code that reads that field then sees spr80GGC.
            TPITRMod1.activeSpread = spr80GGC;
        }
    }
}
