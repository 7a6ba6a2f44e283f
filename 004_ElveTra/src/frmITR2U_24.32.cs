/*
 * Fills a Word report from the form's grids and text boxes, and keeps derived form fields in step
 * as the user edits. Word80G_GGA walks five grid sheets and writes each non-empty row into a fixed
 * table of the document's first section, adding table rows as needed. After each grid it writes
 * that group's totals from text boxes at named bookmarks. The event handlers recompute totals with
 * Conversion.Val when a source box or grid changes, add a grid row when the user advances past the
 * last cell, and shade TCS grid cells by the choice in column 0. They also record the last-clicked
 * grid in the shared TPITRMod1.activeSpread, and expand or shrink grids on Enter and Leave.
 */
using System;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Newtonsoft.Json.Bson;
using Newtonsoft.Json.Converters;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Writes the four donation grids and the 80GGA grid into tables 52, 54, 56, 58 and 61 of
        /// section 0, in that order, and writes each group's totals after its grid. The ref
        /// parameters are only used and never reassigned, so one navigator and one character format
        /// are shared by every insert. Totals come straight from the text boxes as they stand and
        /// are not recomputed here, so the donation-grid handlers must already have updated them.
        /// </summary>
        private void Word80G_GGA(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // Row indexes the grid and Index the Word table row. Both are short, so a sheet with
            // more than 32767 non-empty rows would not fit.
            short Row, Index;
            {
                var withBlock = spr80GA_Sheet1;
                // The last non-empty row index. An empty grid gives -1, so the loop is skipped and
                // the template table is left as it is.
                var loopTo = (short)(withBlock.NonEmptyRowCount - ((short)1));
                for (Row = 0; Row <= loopTo; Row = (short)(Row + 1))
                {
                    // Data starts at table row 3, below the rows already in the template table.
                    // Grid row 0 goes to table row 3, grid row 1 to row 4, and so on.
                    Index = (short)(Row + ((short)3));
                    // The table is picked by a fixed position in section 0. Adding or removing a
                    // table before it in the template shifts every one of these indexes.
                    var WT = document.Sections[0].Tables[52];
                    // Rows are appended for every grid row except the last, so the template must
                    // already hold one empty data row at index 3. Example: with 3 non-empty rows,
                    // AddRow runs for Row 0 and 1, giving table rows 3, 4 and 5 for the three grid
                    // rows. Without the template row, the last grid row would index past the
                    // table.
                    if (Row < withBlock.NonEmptyRowCount - ((short)1))
                    {
                        WT.AddRow(true, true);
                    }

                    {
                        // Column 0 holds a 1-based serial number (Row + 1), not a grid value.
                        var withBlock1 = (WTextBody)WT[(int)(Index), 0];
                        withBlock1.AddParagraph().AppendText((Row + ((short)1)).ToString()).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock2 = (WTextBody)WT[(int)(Index), 1];
                        // Column 1 joins grid columns 0 to 4 into one cell, with two spaces
                        // between parts. Empty grid cells still add their separators.
                        withBlock2.AddParagraph().AppendText(withBlock.Cells[Row, 0].Text + "  " + withBlock.Cells[Row, 1].Text + "  " + withBlock.Cells[Row, 2].Text + "  " + withBlock.Cells[Row, 3].Text + "  " + withBlock.Cells[Row, 4].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock3 = (WTextBody)WT[(int)(Index), 2];
                        withBlock3.AddParagraph().AppendText(withBlock.Cells[Row, 5].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock4 = (WTextBody)WT[(int)(Index), 3];
                        withBlock4.AddParagraph().AppendText(withBlock.Cells[Row, 6].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock5 = (WTextBody)WT[(int)(Index), 4];
                        withBlock5.AddParagraph().AppendText(withBlock.Cells[Row, 7].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock6 = (WTextBody)WT[(int)(Index), 5];
                        withBlock6.AddParagraph().AppendText(withBlock.Cells[Row, 8].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock7 = (WTextBody)WT[(int)(Index), 6];
                        withBlock7.AddParagraph().AppendText(withBlock.Cells[Row, 9].Text).ApplyCharacterFormat(characterformat);
                    }
                }

                // Each MoveToBookmark must come before its InsertText, since InsertText writes at
                // the navigator's current bookmark. Swapping the pairs would put a total in the
                // wrong place.
                bookmarkNavigator.MoveToBookmark("Sch80GACash");
                bookmarkNavigator.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GAOth");
                bookmarkNavigator.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GADonTot");
                bookmarkNavigator.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GAelgTot");
                bookmarkNavigator.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(characterformat);
                // The second grid follows the same layout as the first, but goes into table 54 and
                // its own set of bookmarks.
                var withBlock8 = spr80GB_Sheet1;
                var loopTo1 = (short)(withBlock8.NonEmptyRowCount - ((short)1));
                for (Row = 0; Row <= loopTo1; Row = (short)(Row + 1))
                {
                    Index = (short)(Row + ((short)3));
                    var WT = document.Sections[0].Tables[54];
                    if (Row < withBlock8.NonEmptyRowCount - ((short)1))
                    {
                        WT.AddRow(true, true);
                    }

                    {
                        var withBlock9 = (WTextBody)WT[(int)(Index), 0];
                        withBlock9.AddParagraph().AppendText((Row + ((short)1)).ToString()).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock10 = (WTextBody)WT[(int)(Index), 1];
                        withBlock10.AddParagraph().AppendText(withBlock8.Cells[Row, 0].Text + "  " + withBlock8.Cells[Row, 1].Text + "  " + withBlock8.Cells[Row, 2].Text + "  " + withBlock8.Cells[Row, 3].Text + "  " + withBlock8.Cells[Row, 4].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock11 = (WTextBody)WT[(int)(Index), 2];
                        withBlock11.AddParagraph().AppendText(withBlock8.Cells[Row, 5].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock12 = (WTextBody)WT[(int)(Index), 3];
                        withBlock12.AddParagraph().AppendText(withBlock8.Cells[Row, 6].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock13 = (WTextBody)WT[(int)(Index), 4];
                        withBlock13.AddParagraph().AppendText(withBlock8.Cells[Row, 7].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock14 = (WTextBody)WT[(int)(Index), 5];
                        withBlock14.AddParagraph().AppendText(withBlock8.Cells[Row, 8].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock15 = (WTextBody)WT[(int)(Index), 6];
                        withBlock15.AddParagraph().AppendText(withBlock8.Cells[Row, 9].Text).ApplyCharacterFormat(characterformat);
                    }
                }

                bookmarkNavigator.MoveToBookmark("Sch80GBCash");
                bookmarkNavigator.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GBOth");
                bookmarkNavigator.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GBDonTot");
                bookmarkNavigator.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GBelgTot");
                bookmarkNavigator.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(characterformat);
                // The third grid goes into table 56.
                var withBlock16 = spr80GC_Sheet1;
                var loopTo2 = (short)(withBlock16.NonEmptyRowCount - ((short)1));
                for (Row = 0; Row <= loopTo2; Row = (short)(Row + 1))
                {
                    Index = (short)(Row + ((short)3));
                    var WT = document.Sections[0].Tables[56];
                    if (Row < withBlock16.NonEmptyRowCount - ((short)1))
                    {
                        WT.AddRow(true, true);
                    }

                    {
                        var withBlock17 = (WTextBody)WT[(int)(Index), 0];
                        withBlock17.AddParagraph().AppendText((Row + ((short)1)).ToString()).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock18 = (WTextBody)WT[(int)(Index), 1];
                        withBlock18.AddParagraph().AppendText(withBlock16.Cells[Row, 0].Text + "  " + withBlock16.Cells[Row, 1].Text + "  " + withBlock16.Cells[Row, 2].Text + "  " + withBlock16.Cells[Row, 3].Text + "  " + withBlock16.Cells[Row, 4].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock19 = (WTextBody)WT[(int)(Index), 2];
                        withBlock19.AddParagraph().AppendText(withBlock16.Cells[Row, 5].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock20 = (WTextBody)WT[(int)(Index), 3];
                        withBlock20.AddParagraph().AppendText(withBlock16.Cells[Row, 6].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock21 = (WTextBody)WT[(int)(Index), 4];
                        withBlock21.AddParagraph().AppendText(withBlock16.Cells[Row, 7].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock22 = (WTextBody)WT[(int)(Index), 5];
                        withBlock22.AddParagraph().AppendText(withBlock16.Cells[Row, 8].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock23 = (WTextBody)WT[(int)(Index), 6];
                        withBlock23.AddParagraph().AppendText(withBlock16.Cells[Row, 9].Text).ApplyCharacterFormat(characterformat);
                    }
                }

                bookmarkNavigator.MoveToBookmark("Sch80GCCash");
                bookmarkNavigator.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GCOth");
                bookmarkNavigator.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GCDonTot");
                bookmarkNavigator.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GCelgTot");
                bookmarkNavigator.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(characterformat);
                // The fourth grid goes into table 58. Its totals are followed by the grand totals
                // across all four grids.
                var withBlock24 = spr80GD_Sheet1;
                var loopTo3 = (short)(withBlock24.NonEmptyRowCount - ((short)1));
                for (Row = 0; Row <= loopTo3; Row = (short)(Row + 1))
                {
                    Index = (short)(Row + ((short)3));
                    var WT = document.Sections[0].Tables[58];
                    if (Row < withBlock24.NonEmptyRowCount - ((short)1))
                    {
                        WT.AddRow(true, true);
                    }

                    {
                        var withBlock25 = (WTextBody)WT[(int)(Index), 0];
                        withBlock25.AddParagraph().AppendText((Row + ((short)1)).ToString()).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock26 = (WTextBody)WT[(int)(Index), 1];
                        withBlock26.AddParagraph().AppendText(withBlock24.Cells[Row, 0].Text + "  " + withBlock24.Cells[Row, 1].Text + "  " + withBlock24.Cells[Row, 2].Text + "  " + withBlock24.Cells[Row, 3].Text + "  " + withBlock24.Cells[Row, 4].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock27 = (WTextBody)WT[(int)(Index), 2];
                        withBlock27.AddParagraph().AppendText(withBlock24.Cells[Row, 5].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock28 = (WTextBody)WT[(int)(Index), 3];
                        withBlock28.AddParagraph().AppendText(withBlock24.Cells[Row, 6].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock29 = (WTextBody)WT[(int)(Index), 4];
                        withBlock29.AddParagraph().AppendText(withBlock24.Cells[Row, 7].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock30 = (WTextBody)WT[(int)(Index), 5];
                        withBlock30.AddParagraph().AppendText(withBlock24.Cells[Row, 8].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock31 = (WTextBody)WT[(int)(Index), 6];
                        withBlock31.AddParagraph().AppendText(withBlock24.Cells[Row, 9].Text).ApplyCharacterFormat(characterformat);
                    }
                }

                bookmarkNavigator.MoveToBookmark("Sch80GDCash");
                // The cash total for the fourth group is read from txtCashDonationd, which is
                // spelled with a lower-case d, unlike the other three boxes in this group.
                bookmarkNavigator.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GDOth");
                bookmarkNavigator.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GDDonTot");
                bookmarkNavigator.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GDelgTot");
                bookmarkNavigator.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(characterformat);
                // Grand totals are copied from their own text boxes. They are not summed here from
                // the four groups written above.
                bookmarkNavigator.MoveToBookmark("Sch80GCash");
                bookmarkNavigator.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GOth");
                bookmarkNavigator.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GTotDontn");
                bookmarkNavigator.InsertText(txtTotalDonations.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GelgTot");
                bookmarkNavigator.InsertText(txtTotalElgDonation.Text).ApplyCharacterFormat(characterformat);

                // The 80GGA grid uses table 61 and an eight-column layout. Column 1 holds grid
                // column 0, and column 2 joins grid columns 1 to 5.
                var withBlock32 = spr80GGA_Sheet1;
                var loopTo4 = (short)(withBlock32.NonEmptyRowCount - ((short)1));
                for (Row = 0; Row <= loopTo4; Row = (short)(Row + 1))
                {
                    Index = (short)(Row + ((short)3));
                    var WT = document.Sections[0].Tables[61];
                    if (Row < withBlock32.NonEmptyRowCount - ((short)1))
                    {
                        WT.AddRow(true, true);
                    }

                    {
                        var withBlock33 = (WTextBody)WT[(int)(Index), 0];
                        withBlock33.AddParagraph().AppendText((Row + ((short)1)).ToString()).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock34 = (WTextBody)WT[(int)(Index), 1];
                        withBlock34.AddParagraph().AppendText(withBlock32.Cells[Row, 0].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock35 = (WTextBody)WT[(int)(Index), 2];
                        withBlock35.AddParagraph().AppendText(withBlock32.Cells[Row, 1].Text + "  " + withBlock32.Cells[Row, 2].Text + "  " + withBlock32.Cells[Row, 3].Text + "  " + withBlock32.Cells[Row, 4].Text + "  " + withBlock32.Cells[Row, 5].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        // Table columns 3 and 4 are both filled from grid column 7. Table columns
                        // 5 to 7 then take grid columns 8 to 10.
                        var withBlock36 = (WTextBody)WT[(int)(Index), 3];
                        withBlock36.AddParagraph().AppendText(withBlock32.Cells[Row, 7].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock37 = (WTextBody)WT[(int)(Index), 4];
                        withBlock37.AddParagraph().AppendText(withBlock32.Cells[Row, 7].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock38 = (WTextBody)WT[(int)(Index), 5];
                        withBlock38.AddParagraph().AppendText(withBlock32.Cells[Row, 8].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock39 = (WTextBody)WT[(int)(Index), 6];
                        withBlock39.AddParagraph().AppendText(withBlock32.Cells[Row, 9].Text).ApplyCharacterFormat(characterformat);
                    }

                    {
                        var withBlock40 = (WTextBody)WT[(int)(Index), 7];
                        withBlock40.AddParagraph().AppendText(withBlock32.Cells[Row, 10].Text).ApplyCharacterFormat(characterformat);
                    }
                }

                // These four bookmarks take the 80GGA totals from their own text boxes, in the
                // same move-then-insert pattern as above.
                bookmarkNavigator.MoveToBookmark("Sch80GGADIC");
                bookmarkNavigator.InsertText(txt80GGACash.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GGADIOM");
                bookmarkNavigator.InsertText(txt80GGAOthMode.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GGATotDontn");
                bookmarkNavigator.InsertText(txt80GGADonation.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GGATotal2");
                bookmarkNavigator.InsertText(txt80GGAEligibleDon.Text).ApplyCharacterFormat(characterformat);
            }
        }

        /// <summary>
        /// Sets txtCGC3 to the numeric sum of the capital gains total and txttotVDA. Conversion.Val
        /// reads the leading number of a string and gives 0 for empty or non-numeric text. Example:
        /// "1200" and "300" give "1500". This runs only when txtTotalCG changes, so a change to
        /// txttotVDA alone does not update txtCGC3 here.
        /// </summary>
        private void txtTotalCG_TextChanged(object sender, EventArgs e)
        {
            txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txttotVDA.Text));
        }

        /// <summary>
        /// Copies the numeric value of txtTotalVDA into two boxes. Because it goes through Val,
        /// text like "abc" is stored as "0" and "12.50" as "12.5".
        /// </summary>
        private void txtTotalVDA_TextChanged(object sender, EventArgs e)
        {
            txttotVDA.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text));
            txtBTI3d.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text));
        }

        /// <summary>
        /// Sets txtBTI3e to txtCGIncome plus txtBTI3d. It fires only on a change to txtCGIncome,
        /// even though txtBTI3d is also set by the handler above.
        /// </summary>
        private void txtCGIncome_TextChanged(object sender, EventArgs e)
        {
            txtBTI3e.Text = Conversions.ToString(Conversion.Val(txtCGIncome.Text) + Conversion.Val(txtBTI3d.Text));
        }

        /// <summary>
        /// After the combo in column 0 closes, greys the row's cells by the exact text chosen.
        /// CompareString with false does a binary, case-sensitive match, so any other spelling
        /// falls to the reset branch.
        /// </summary>
        private void sprTCS_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // "2-Spouse or Other Person" greys columns 5, 8 and 9.
            if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "2-Spouse or Other Person", false) == 0)
            {
                var argColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = argColor;
                var argColor1 = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = argColor1;
                var argColor2 = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = argColor2;
            }
            else if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "1-Self", false) == 0)
            {
                // "1-Self" greys columns 2 and 6. Neither shading branch clears the cells greyed
                // by the other. Switching straight from Spouse to Self leaves columns 5, 8 and 9
                // grey until a value outside both choices resets the row.
                var argColor3 = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = argColor3;
                var argColor4 = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = argColor4;
            }
            else
            {
                // Any other value, including an empty one, makes columns 1 to 9 transparent.
                // Column 0 keeps its colour.
                var argColor5 = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 1].BackColor = argColor5;
                var argColor6 = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = argColor6;
                var argColor7 = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 3].BackColor = argColor7;
                var argColor8 = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 4].BackColor = argColor8;
                var argColor9 = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = argColor9;
                var argColor10 = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = argColor10;
                var argColor11 = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 7].BackColor = argColor11;
                var argColor12 = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = argColor12;
                var argColor13 = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = argColor13;
            }
        }

        /// <summary>
        /// Whenever this box changes, its text is replaced by txtCity's. Anything typed here is
        /// overwritten with the city at once.
        /// </summary>
        private void txtVerPlace_TextChanged(object sender, EventArgs e)
        {
            txtVerPlace.Text = txtCity.Text;
        }

        private void cboOutNewTax_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Rebuilds the pass-through income total from scratch on each grid change. It resets the
        /// total to 0 and adds column 1 of every non-empty row. The running sum goes back through
        /// the text box each time. Example: 1000 and 250 give "1250".
        /// </summary>
        private void sprOSPTISI_Change(object sender, ChangeEventArgs e)
        {
            txtOS_SI_PassIncome.Text = Conversions.ToString(0);
            var loopTo = (short)(sprOSPTISI_Sheet1.NonEmptyRowCount - ((short)1));
            for (short r = 0, loopTo1 = loopTo; r <= loopTo1; r = (short)(r + 1))
            {
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSPTISI_Sheet1.Cells[r, 1].Value)));
            }
        }

        /// <summary>
        /// When the user advances past the grid's last cell, one row is added so entry can go on.
        /// This and the other Advance handlers below act only when AdvanceNext is true, so moving
        /// backward adds nothing.
        /// </summary>
        private void sprOSPTISI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = sprOSPTISI_Sheet1;
                withBlock.RowCount = (short)(withBlock.RowCount + 1);
            }
        }

        private void spr80GGC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = spr80GGC_Sheet1;
                withBlock.RowCount = (short)(withBlock.RowCount + 1);
            }
        }

        /// <summary>
        /// On any change, sets column 3 of each row to column 1 plus column 2, then sums columns 1
        /// to 4 into the four total boxes. Those boxes are reset to 0 first, so the totals never
        /// build up across events.
        /// </summary>
        private void spr80GGC_Change(object sender, ChangeEventArgs e)
        {
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);
            var loopTo = (short)(spr80GGC_Sheet1.NonEmptyRowCount - ((short)1));
            for (short r = 0, loopTo1 = loopTo; r <= loopTo1; r = (short)(r + 1))
            {
                // Operators.AddObject uses Visual Basic late-bound addition, so the result depends
                // on the runtime types of the two cell values. Example: 500 cash and 200 other
                // give 700.
                spr80GGC_Sheet1.Cells[r, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[r, 1].Value, spr80GGC_Sheet1.Cells[r, 2].Value);
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[r, 1].Value)));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[r, 2].Value)));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[r, 3].Value)));
                // The eligible total sums column 4 as the user entered it. This handler does not
                // compute that column.
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[r, 4].Value)));
            }
        }

        private void spr80DD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = spr80DD_Sheet1;
                withBlock.RowCount = (short)(withBlock.RowCount + 1);
            }
        }

        /// <summary>
        /// The grid last clicked replaces any earlier one in the shared TPITRMod1.activeSpread.
        /// Other code that reads this field acts on that grid.
        /// </summary>
        private void spr80GGC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGC;
        }

        private void spr80DD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DD;
        }

        /// <summary>
        /// Each Enter calls MaximiseSpread and the matching Leave calls MinimisedSprad, so the grid
        /// is enlarged only while it has focus.
        /// </summary>
        private void sprOSSI_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOSSI);
        }

        private void sprOSSI_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOSSI);
        }

        private void sprOSSI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSSI;
        }

        private void sprOSPTISI_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOSPTISI);
        }

        private void sprOSPTISI_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOSPTISI);
        }

        private void sprOSPTISI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSPTISI;
        }

        private void spr80GGC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80GGC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80GGC);
        }

        /// <summary>
        /// The two regime combos are enabled only when the user answers Yes. Any other answer
        /// leaves them as they were. Nothing here disables them again.
        /// </summary>
        private void piclocknewregime_Click(object sender, EventArgs e)
        {
            if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select manually?") == System.Windows.Forms.DialogResult.Yes)
            {
                cboNewTaxRegime.Enabled = true;
                cboOutNewTax.Enabled = true;
            }
        }

        /// <summary>
        /// Adds a row to the 80U grid when the user advances past its last cell.
        /// </summary>
        private void spr80U_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = spr80U_Sheet1;
                withBlock.RowCount = (short)(withBlock.RowCount + 1);
            }
        }

        /// <summary>
        /// Only the Leave handler is wired for spr80U, so MinimisedSprad runs when it loses focus
        /// but nothing here enlarges it.
        /// </summary>
        private void spr80U_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80U);
        }

        /// <summary>
        /// Sets the total of the five income heads: salary, house property, business, capital gains
        /// and other sources. Non-numeric boxes count as 0. It fires only when txtITRUSal changes,
        /// so edits to the other four heads do not refresh the total here.
        /// </summary>
        private void txtITRUSal_TextChanged(object sender, EventArgs e)
        {
            txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(txtITRUSal.Text) + Conversion.Val(txtITRUHP.Text) + Conversion.Val(txtITRUBP.Text) + Conversion.Val(txtITRUCG.Text) + Conversion.Val(txtITRUOS.Text));
        }

        /// <summary>
        /// The base formula is payable plus refund claimed, minus the sum of the last valid
        /// return's payable, regular self-assessment tax and the amount refundable. Example: 10000
        /// + 2000 − (3000 + 1000 + 0) = 8000. With neither refund amount above 0, only the
        /// not-issued box is set and the issued box is left unchanged.
        /// </summary>
        private void txtITRUAmtPayable_TextChanged(object sender, EventArgs e)
        {
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
            // With a refund claimed, the same base value is written again and the issued-refund
            // box is set to 0.
            if (Conversion.Val(txtITRURefundClaimed.Text) > 0)
            {
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(0);
            }

            // With a refund issued, the issued box gets the formula built on the refund issued,
            // and the not-issued box is set to 0. This check runs last, so if both refund amounts
            // are above 0, this result wins.
            if (Conversion.Val(txtITRURefundIssue.Text) > 0)
            {
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundIssue.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Despite its name, this handler grows sprITRUReturn_Sheet1 by one row when the user
        /// advances past its last cell.
        /// </summary>
        private void sprReturn_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUReturn_Sheet1.RowCount = (short)(sprITRUReturn_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Grows the reasons sheet by one row on forward advance.
        /// </summary>
        private void sprReasons_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUReasons_Sheet1.RowCount = (short)(sprITRUReasons_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Grows the first tax payment sheet by one row on forward advance.
        /// </summary>
        private void sprITRUTxPayment_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUTxPayment_Sheet1.RowCount = (short)(sprITRUTxPayment_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Grows the second tax payment sheet by one row on forward advance, the same way as the
        /// first.
        /// </summary>
        private void sprITRUTxPayment2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUTxPayment2_Sheet1.RowCount = (short)(sprITRUTxPayment2_Sheet1.RowCount + 1);
            }
        }
    }
}
