/*
 * Recalculates tax fields on this form as the user types, and copies two spreadsheet schedules
 * into bookmarked spots of a Word document. Field values are parsed with Conversion.Val, so empty
 * or non-numeric text counts as 0. The Section 115JC handler derives a balance, a tax at 18.5% and
 * two deemed figures that are never negative. The deemed income is taken from the tax field it has
 * just written, so those steps must stay in this order. The Word routine walks fixed row numbers
 * of each sheet and writes each cell to its matching bookmark.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        private void txtAdjustedUnderSec115JC_TextChanged(object sender, EventArgs e)
        {
            // Balance is the main figure minus the part in the "a" field, e.g. 500000 - 200000
            // gives 300000.
            txtAdjustedUnderSec115JCb.Text = Conversions.ToString(Conversion.Val(txtAdjustedUnderSec115JC.Text) - Conversion.Val(txtAdjustedUnderSec115JCa.Text));

            // When blnAMTApp is set, the 2,000,000 threshold is skipped and only a positive AMT
            // total is needed for tax to apply.
            if (blnAMTApp)
            {
                if (Conversion.Val(txtAMTTotal.Text) > 0)
                {
                    txtTaxPayableUnderSec115JC.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdjustedUnderSec115JC.Text) * 0.185));
                }
                else
                {
                    txtTaxPayableUnderSec115JC.Text = Conversions.ToString(0);
                }
            }
            else if (Conversion.Val(txtAdjustedUnderSec115JC.Text) > 2000000.0 & Conversion.Val(txtAMTTotal.Text) > 0)
            {
                // Tax is 18.5% rounded with Math.Round's default banker's rounding, e.g. 2,500,000
                // gives 462500; exactly 2,000,000 fails the strict test and gives 0.
                txtTaxPayableUnderSec115JC.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdjustedUnderSec115JC.Text) * 0.185));
            }
            else
            {
                txtTaxPayableUnderSec115JC.Text = Conversions.ToString(0);
            }

            // Uses the tax just written above, floored at 0; IIf evaluates both branches before
            // choosing, and the boxed result is turned back into text.
            txtdeemedIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTaxPayableUnderSec115JC.Text) < 0, 0, Conversion.Val(txtTaxPayableUnderSec115JC.Text)));
            // Deemed total mirrors the adjusted figure but floors negatives at 0, e.g. -5000 shows
            // 0.
            txtDeemedTot115JC.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAdjustedUnderSec115JC.Text) < 0, 0, Conversion.Val(txtAdjustedUnderSec115JC.Text)));
        }

        private void txtINFRAFAC_POWER_PLNT_TextChanged(object sender, EventArgs e)
        {
            // Infrastructure and power amounts are summed into the Schedule 80-IA total; a blank
            // box adds 0.
            txtTotSchedule80_IA.Text = Conversions.ToString(Conversion.Val(txtINFRAFAC.Text) + Conversion.Val(txtPOWER.Text));
        }

        /// <summary>
        /// Fills Word bookmarks from column 2 of the DEP and DCG sheets, each insert taking the
        /// shared character format. Rows 1 to 5 and 7 to 14 are read from each sheet, and row 6 is
        /// never read. Each bookmark must be moved to before its text is inserted, since InsertText
        /// writes at the navigator's current bookmark.
        /// </summary>
        private void WordDEP_DCG(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            bookmarkNavigator.MoveToBookmark("SchDEP1a");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDEP1b");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[2, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDEP1c");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[3, 2].Text).ApplyCharacterFormat(characterformat);

            // Row 4 goes to bookmark "schDEP45", which is inserted between 1c and 1d and spelled
            // with a lower-case s.
            bookmarkNavigator.MoveToBookmark("schDEP45");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[4, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDEP1d");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[5, 2].Text).ApplyCharacterFormat(characterformat);


            // Reading resumes at row 7, so row 6 of the sheet is not written to the document.
            bookmarkNavigator.MoveToBookmark("SchDEP2a");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[7, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDEP2b");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[8, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDEP2c");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[9, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP2d");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[10, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDEP3");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[11, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDEP4");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[12, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDEP5");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[13, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDEP6");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[14, 2].Text).ApplyCharacterFormat(characterformat);


            // The DCG sheet follows the same row layout as DEP, with its rows mapped to bookmarks
            // prefixed SchDCG.
            bookmarkNavigator.MoveToBookmark("SchDCG1a");
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDCG1b");
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[2, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDCG1c");
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[3, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDCG45");
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[4, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDCG1d");
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[5, 2].Text).ApplyCharacterFormat(characterformat);


            bookmarkNavigator.MoveToBookmark("SchDCG2a");
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[7, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDCG2b");
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[8, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDCG2c");
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[9, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG2d");
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[10, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDCG3");
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[11, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDCG4");
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[12, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDCG5");
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[13, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchDCG6");
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[14, 2].Text).ApplyCharacterFormat(characterformat);

        }
    }
}
