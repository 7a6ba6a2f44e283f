/*
 * Exports the donation schedules of this tax-return form into a Word document built with
 * Syncfusion DocIO, and keeps the form's grids and derived totals up to date while the user edits.
 * Word80G_GGA copies rows from the FarPoint grid sheets into fixed tables of the document's first
 * section and copies text-box totals into named bookmarks. TextChanged and grid Change handlers
 * recompute totals from text using Visual Basic Conversion.Val, and the Advance handlers add a row
 * when the user moves forward. Focus and click handlers pass the grid to shared helpers and the
 * shared field in TPITRMod1. A confirmation prompt unlocks the new-tax-regime combo boxes.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The four donation grid sheets are each read by Word80G_GGA from row 0 to
        /// NonEmptyRowCount - 1, and each sheet goes into its own Word table.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1 { get; set; }
        /// <summary>
        /// Word80G_GGA copies the Text of these total boxes into bookmarks without parsing it, so
        /// the document shows exactly what each box shows.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalDonations { get; set; }
        internal virtual System.Windows.Forms.TextBox txtAmtDonationD { get; set; }
        internal virtual System.Windows.Forms.TextBox txtAmtDonationC { get; set; }
        internal virtual System.Windows.Forms.TextBox txtAmtDonationB { get; set; }
        internal virtual System.Windows.Forms.TextBox txtAmtDonationA { get; set; }
        /// <summary>
        /// In the code shown, only piclocknewregime_Click enables this combo, and it does so only
        /// after the user confirms.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboNewTaxRegime { get; set; }

        /// <summary>
        /// Fills the document in a fixed order. Four grids go into tables 52, 54, 56 and 58 of
        /// section 0, and each table is followed by its four bookmark totals. The overall totals
        /// come next, and then the spr80GGA grid goes into table 61 with its own bookmarks. Tables
        /// are found by their position, so adding or removing a table earlier in the template
        /// shifts every index. Every piece of text gets the same characterformat.
        /// </summary>
        private void Word80G_GGA(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // i is the sheet row, starting at 0. r is the matching table row, three rows lower, so
            // data starts at table row 3.
            short i, r;

            // The loop's upper bound is NonEmptyRowCount - 1. For an empty sheet the bound is -1,
            // so the loop does not run and the table stays as the template has it.
            short _d13d01 = (short)(spr80GA_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= _d13d01; i++)
            {
                r = (short)(i + 3);
                var table = document.Sections[0].Tables[52];
                // A row is appended on every pass except the last, so the table grows by count - 1
                // rows. With three sheet rows and a template whose last row is index 3, the passes
                // append rows 4 and 5 and write rows 3, 4 and 5. The template must already contain
                // row 3.
                if (i < (short)spr80GA_Sheet1.NonEmptyRowCount - 1) { table.AddRow(true, true); }
                (table[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                (table[r, 1]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 0].Text + "  " + spr80GA_Sheet1.Cells[i, 1].Text + "  " + spr80GA_Sheet1.Cells[i, 2].Text + "  " + spr80GA_Sheet1.Cells[i, 3].Text + "  "
                        + spr80GA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                (table[r, 2]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                (table[r, 3]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                (table[r, 4]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                (table[r, 5]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                (table[r, 6]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
            }
            // These inserts run after the table is filled. They put this schedule's cash,
            // other-mode, donation total and eligible total at their bookmarks, using the text-box
            // contents as they are.
            bookmarkNavigator.MoveToBookmark("Sch80GACash"); bookmarkNavigator.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GAOth"); bookmarkNavigator.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GADonTot"); bookmarkNavigator.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GAelgTot"); bookmarkNavigator.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(characterformat);

            // This block repeats the pattern above for the second grid and table 54: the same row
            // offset, the same growth rule and the same column layout.
            short _d17d01 = (short)(spr80GB_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= _d17d01; i++)
            {
                r = (short)(i + 3);
                var table = document.Sections[0].Tables[54];
                if (i < (short)spr80GB_Sheet1.NonEmptyRowCount - 1) { table.AddRow(true, true); }
                (table[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                (table[r, 1]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 0].Text + "  " + spr80GB_Sheet1.Cells[i, 1].Text + "  " + spr80GB_Sheet1.Cells[i, 2].Text + "  " + spr80GB_Sheet1.Cells[i, 3].Text + "  "
                        + spr80GB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                (table[r, 2]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                (table[r, 3]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                (table[r, 4]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                (table[r, 5]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                (table[r, 6]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
            }
            // These are the second schedule's four bookmark values, in the same order as the first
            // schedule's.
            bookmarkNavigator.MoveToBookmark("Sch80GBCash"); bookmarkNavigator.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GBOth"); bookmarkNavigator.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GBDonTot"); bookmarkNavigator.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GBelgTot"); bookmarkNavigator.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(characterformat);

            // The same pattern again, for the third grid and table 56.
            short _d20d01 = (short)(spr80GC_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= _d20d01; i++)
            {
                r = (short)(i + 3);
                var table = document.Sections[0].Tables[56];
                if (i < (short)spr80GC_Sheet1.NonEmptyRowCount - 1) { table.AddRow(true, true); }
                (table[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                (table[r, 1]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 0].Text + "  " + spr80GC_Sheet1.Cells[i, 1].Text + "  " + spr80GC_Sheet1.Cells[i, 2].Text + "  " + spr80GC_Sheet1.Cells[i, 3].Text + "  "
                        + spr80GC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                (table[r, 2]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                (table[r, 3]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                (table[r, 4]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                (table[r, 5]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                (table[r, 6]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
            }
            // These are the third schedule's bookmark values.
            bookmarkNavigator.MoveToBookmark("Sch80GCCash"); bookmarkNavigator.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GCOth"); bookmarkNavigator.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GCDonTot"); bookmarkNavigator.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GCelgTot"); bookmarkNavigator.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(characterformat);

            // The same pattern again, for the fourth grid and table 58.
            short _d23d01 = (short)(spr80GD_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= _d23d01; i++)
            {
                r = (short)(i + 3);
                var table = document.Sections[0].Tables[58];
                if (i < (short)spr80GD_Sheet1.NonEmptyRowCount - 1) { table.AddRow(true, true); }
                (table[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                (table[r, 1]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 0].Text + "  " + spr80GD_Sheet1.Cells[i, 1].Text + "  " + spr80GD_Sheet1.Cells[i, 2].Text + "  " + spr80GD_Sheet1.Cells[i, 3].Text + "  "
                        + spr80GD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                (table[r, 2]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                (table[r, 3]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                (table[r, 4]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                (table[r, 5]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                (table[r, 6]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
            }
            // These are the fourth schedule's bookmark values.
            bookmarkNavigator.MoveToBookmark("Sch80GDCash"); bookmarkNavigator.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GDOth"); bookmarkNavigator.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GDDonTot"); bookmarkNavigator.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GDelgTot"); bookmarkNavigator.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(characterformat);

            // The overall totals are read from their own text boxes. Nothing in this method adds
            // up the per-schedule values, so those boxes must already hold the sums.
            bookmarkNavigator.MoveToBookmark("Sch80GCash"); bookmarkNavigator.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GOth"); bookmarkNavigator.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GTotDontn"); bookmarkNavigator.InsertText(txtTotalDonations.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GelgTot"); bookmarkNavigator.InsertText(txtTotalElgDonation.Text).ApplyCharacterFormat(characterformat);
            // The spr80GGA grid fills table 61, which has eight columns. Column 0 is the serial
            // number, column 1 is sheet column 0, and column 2 is sheet columns 1 to 5 joined by
            // two spaces. The remaining table columns each take a single sheet cell.
            short _d25d01 = (short)(spr80GGA_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= _d25d01; i++)
            {
                r = (short)(i + 3);
                var table = document.Sections[0].Tables[61];
                // The growth rule is the same as for the tables above, so the template's table 61
                // must already contain row 3.
                if (i < (short)spr80GGA_Sheet1.NonEmptyRowCount - 1) { table.AddRow(true, true); }
                (table[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                (table[r, 1]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                (table[r, 2]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 1].Text + "  " + spr80GGA_Sheet1.Cells[i, 2].Text + "  " + spr80GGA_Sheet1.Cells[i, 3].Text + "  " + spr80GGA_Sheet1.Cells[i, 4].Text + "  "
                        + spr80GGA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                (table[r, 3]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                (table[r, 4]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                (table[r, 5]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                (table[r, 6]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                (table[r, 7]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
            }
            // MoveToBookmark finds each bookmark by name, so these names must match the template's
            // bookmarks exactly.
            bookmarkNavigator.MoveToBookmark("Sch80GGADIC"); bookmarkNavigator.InsertText(txt80GGACash.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGADIOM"); bookmarkNavigator.InsertText(txt80GGAOthMode.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGATotDontn"); bookmarkNavigator.InsertText(txt80GGADonation.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGATotal2"); bookmarkNavigator.InsertText(txt80GGAEligibleDon.Text).ApplyCharacterFormat(characterformat);

        }

        /// <summary>
        /// Sets txtCGC3 to the numeric sum of txtTotalCG and txttotVDA. Conversion.Val reads only
        /// the leading number and treats blank text as 0, so a blank box plus '250abc' gives 250.
        /// This sum is refreshed only when txtTotalCG changes, and txttotVDA is read as it stands
        /// at that moment.
        /// </summary>
        private void txtTotalCG_TextChanged(object sender, EventArgs e)
        {
            txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txttotVDA.Text));
        }

        /// <summary>
        /// Copies txtTotalVDA into txttotVDA and txtBTI3d as a parsed number, so '00120' becomes
        /// '120' and blank text becomes '0'.
        /// </summary>
        private void txtTotalVDA_TextChanged(object sender, EventArgs e)
        {
            txttotVDA.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text));
            txtBTI3d.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text));
        }

        /// <summary>
        /// Sets txtBTI3e to txtCGIncome plus txtBTI3d. txtBTI3d is written by
        /// txtTotalVDA_TextChanged, so this sum uses whatever value that handler last stored.
        /// </summary>
        private void txtCGIncome_TextChanged(object sender, EventArgs e)
        {
            txtBTI3e.Text = Conversions.ToString(Conversion.Val(txtCGIncome.Text) + Conversion.Val(txtBTI3d.Text));
        }

        /// <summary>
        /// When the combo in column 0 closes, greys cells of the edited row according to the chosen
        /// text. CompareString with false is a case-sensitive match, so the cell text must equal
        /// the option text exactly.
        /// </summary>
        private void sprTCS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // The spouse option greys columns 5, 8 and 9 with light grey.
            if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "2-Spouse or Other Person", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
            else if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "1-Self", false) == 0)
            {
                // The self option greys columns 2 and 6. Neither greying branch clears colours set
                // earlier; only the branch below resets the row.
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
            else
            {
                // Any other value, including an empty cell, resets columns 1 to 9 to transparent.
                sprTCS_Sheet1.Cells[e.Row, 1].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 3].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 4].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.Transparent;
            }
        }

        /// <summary>
        /// Whenever txtVerPlace changes, its text is replaced with txtCity's, so the box shows the
        /// city rather than anything typed into it.
        /// </summary>
        private void txtVerPlace_TextChanged(object sender, EventArgs e)
        {
            txtVerPlace.Text = txtCity.Text;
        }

        private void cboOutNewTax_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Rebuilds the pass-through income total on every grid change. The box is set to 0, then
        /// each non-empty row's column 1 value is added to it. For example, rows of 1000, 250.5 and
        /// a blank cell give 1250.5. The running sum is kept in the box's Text and is parsed again
        /// with Val at each step.
        /// </summary>
        private void sprOSPTISI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOS_SI_PassIncome.Text = Conversions.ToString(0);
            short _d46d01 = (short)(sprOSPTISI_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= _d46d01; i = (short)unchecked((short)(i + 1)))
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSPTISI_Sheet1.Cells[i, 1].Value)));
        }

        /// <summary>
        /// When the grid reports a forward advance, one row is added so the user can keep entering
        /// data. RowCount is raised with checked arithmetic, so at the int limit it throws rather
        /// than wrapping.
        /// </summary>
        private void sprOSPTISI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var rowcount = sprOSPTISI_Sheet1;
                rowcount.RowCount = checked(rowcount.RowCount + 1);
            }
        }

        /// <summary>
        /// The same row-growing rule applies to the spr80GGC grid.
        /// </summary>
        private void spr80GGC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var rowCount = spr80GGC_Sheet1;
                rowCount.RowCount = checked(rowCount.RowCount + 1);
            }
        }

        /// <summary>
        /// Recomputes the 80GGC row totals and the four summary boxes on each grid change. All four
        /// boxes are zeroed first so that sums from the previous run do not carry over.
        /// </summary>
        private void spr80GGC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80GGCCash.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
            txt80GGCOther.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
            txt80GGCTotal.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
            txt80GGCeligibleamt.Text=Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
            // This cast is checked, so a row count outside the short range throws instead of
            // wrapping.
            short _d47d01 = checked((short)(spr80GGC_Sheet1.NonEmptyRowCount - 1));
            for (short i = 0; i <= _d47d01; i = (short)unchecked((short)(i + 1)))
            {
                // Column 3 is written before it is summed, so txt80GGCTotal adds the fresh row
                // total. For example, cash of 500 and other of 1500 make column 3 equal 2000.
                // AddObject follows Visual Basic + rules for the cell values.
                spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value);
                // Columns 1, 2, 3 and 4 feed the cash, other, total and eligible boxes in that
                // order, and each box holds its running sum as text between rows.
                txt80GGCCash.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txt80GGCCash.Text) + Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 1].Value)));
                txt80GGCOther.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txt80GGCOther.Text) + Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 2].Value)));
                txt80GGCTotal.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txt80GGCTotal.Text) + Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 3].Value)));
                txt80GGCeligibleamt.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txt80GGCeligibleamt.Text) + Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 4].Value)));
            }
        }

        /// <summary>
        /// The same row-growing rule applies to spr80DD.
        /// </summary>
        private void spr80DD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var rowcount = spr80DD_Sheet1;
                rowcount.RowCount = checked(rowcount.RowCount + 1);
            }
        }

        /// <summary>
        /// Stores this grid in the shared TPITRMod1.activeSpread. Every MouseDown handler here
        /// overwrites that field, so it holds the grid clicked last.
        /// </summary>
        private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGC;
        }

        private void spr80DD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DD;
        }

        /// <summary>
        /// Each grid has a pair of handlers: entering it calls TPITRMod1.MaximiseSpread, and
        /// leaving it calls TPITRMod1.MinimisedSprad on the same control.
        /// </summary>
        private void sprOSSI_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOSSI);
        }

        private void sprOSSI_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOSSI);
        }

        private void sprOSSI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSSI;
        }

        /// <summary>
        /// This is the Enter/Leave pair for sprOSPTISI.
        /// </summary>
        private void sprOSPTISI_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOSPTISI);
        }

        private void sprOSPTISI_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOSPTISI);
        }

        private void sprOSPTISI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSPTISI;
        }

        /// <summary>
        /// This is the Leave/Enter pair for spr80GGC.
        /// </summary>
        private void spr80GGC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80GGC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80GGC);
        }

        /// <summary>
        /// Asks the user to confirm before unlocking the two regime combo boxes. Only a Yes answer
        /// enables cboNewTaxRegime and cboOutNewTax, and nothing in this file disables them again.
        /// </summary>
        private void piclocknewregime_Click(object sender, EventArgs e)
        {
            if (TPITRMod1.ShowDialogMSG($"Dear User, Please select New Tax regime option (Yes/No) in the computation. {Constants.vbCrLf}{Constants.vbCrLf}Please Do not select it manually in the ITR Form.{Constants.vbCrLf}{Constants.vbCrLf}Do you sure want to select manually?") == DialogResult.Yes)
            {
                cboNewTaxRegime.Enabled = true;
                cboOutNewTax.Enabled = true;
            }
        }
        /// <summary>
        /// The same row-growing rule applies to spr80U, with checked growth of RowCount.
        /// </summary>
        private void spr80U_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var rowCount = spr80U_Sheet1;
                rowCount.RowCount = checked(rowCount.RowCount + 1);
            }
        }

        /// <summary>
        /// This is the Leave/Enter pair for spr80U.
        /// </summary>
        private void spr80U_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80U);
        }

        private void spr80U_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80U);
        }

        /// <summary>
        /// This records spr80U as the shared active grid, overwriting the grid stored before it.
        /// </summary>
        private void spr80U_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80U;
        }

        private void ChkuploadITR_CheckedChanged(object sender, EventArgs e)
        {
        }
    }
}
