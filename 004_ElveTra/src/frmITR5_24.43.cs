/*
 * Keeps derived textboxes on an income-tax form in step with their inputs, and writes depreciation
 * and capital-gains schedule values into a Word template. Each TextChanged handler reads textbox
 * text through Conversion.Val, so blank or non-numeric text counts as zero, and writes the
 * recomputed results back as strings. WordDEP_DCG is given a BookmarksNavigator and a character
 * format by its caller. It copies fixed cells from two spreadsheet sheets into named bookmarks,
 * formatting every inserted run the same way.
 */
using System;
using System.Net.Mail;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;


namespace ElveTra
{
    public partial class frmITR5_24
    {
        /// <summary>
        /// Recomputes the balance, the tax payable and the two deemed totals whenever the adjusted
        /// amount changes, so those boxes always reflect the current text.
        /// </summary>
        private void txtAdjustedUnderSec115JC_TextChanged(object sender, EventArgs e)
        {
            // The balance is the adjusted amount minus the deduction box, for example 500000 -
            // 200000 = 300000. Either box being blank reads as 0.
            txtAdjustedUnderSec115JCb.Text = Convert.ToString(Conversion.Val(txtAdjustedUnderSec115JC.Text) - Conversion.Val(txtAdjustedUnderSec115JCa.Text));
            // With blnAMTApp set, there is no size threshold, and tax depends only on txtAMTTotal
            // being positive. Otherwise, the adjusted amount must also exceed 2000000.
            if (blnAMTApp == true)
            {
                // Math.Round with no mode rounds halves to even. For example, 3000000 * 0.185
                // gives 555000, and an exact .5 product rounds to the nearest even whole number.
                if ((Conversion.Val(txtAMTTotal.Text) > 0))
                    txtTaxPayableUnderSec115JC.Text = Convert.ToString(Math.Round(Conversion.Val(txtAdjustedUnderSec115JC.Text) * 0.185));
                else
                    txtTaxPayableUnderSec115JC.Text = Convert.ToString(0);
            }
            else
            {
                // `&` evaluates both comparisons; with plain doubles this gives the same result as
                // `&&`. For example, 2500000 with a positive txtAMTTotal gives a tax of 462500,
                // while exactly 2000000 gives 0.
                if ((Conversion.Val(txtAdjustedUnderSec115JC.Text) > 2000000) & (Conversion.Val(txtAMTTotal.Text) > 0))
                    txtTaxPayableUnderSec115JC.Text = Convert.ToString(Math.Round(Conversion.Val(txtAdjustedUnderSec115JC.Text) * 0.185));
                else
                    txtTaxPayableUnderSec115JC.Text = Convert.ToString(0);
            }

            // Clamps at zero, because the blnAMTApp branch multiplies a negative adjusted amount
            // as it stands and can produce a negative tax. IIf evaluates both arguments before
            // choosing one.
            txtdeemedIncome.Text = Convert.ToString(Interaction.IIf(Conversion.Val(txtTaxPayableUnderSec115JC.Text) < 0, 0, Conversion.Val(txtTaxPayableUnderSec115JC.Text)));
            // Floors the deemed total at zero independently of the tax branch, so a negative
            // adjusted amount shows as 0 here.
            txtDeemedTot115JC.Text = Convert.ToString(Interaction.IIf(Conversion.Val(txtAdjustedUnderSec115JC.Text) < 0, 0, Conversion.Val(txtAdjustedUnderSec115JC.Text)));
        }
        /// <summary>
        /// Writes the sum of the two textboxes into the schedule total. For example, 1000 and 2500
        /// give 3500, and a blank box adds 0.
        /// </summary>
        private void txtINFRAFAC_POWER_PLNT_TextChanged(object sender, EventArgs e)
        {
            txtTotSchedule80_IA.Text = Convert.ToString(Conversion.Val(txtINFRAFAC.Text) + Conversion.Val(txtPOWER.Text));
        }

        /// <summary>
        /// The same navigator and format are reused for every pair of calls. Each InsertText lands
        /// at the bookmark most recently moved to, so each Move must come directly before its
        /// Insert. Bookmark names are matched as literal strings and must exist in the template as
        /// written.
        /// </summary>
        private void WordDEP_DCG(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // Rows 1 to 5 of column 2 fill the first group. Row 4 goes to schDEP45, ahead of
            // SchDEP1d, and row 6 is never read.
            bookmarkNavigator.MoveToBookmark("SchDEP1a");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP1b");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[2, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP1c");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[3, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("schDEP45");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[4, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP1d");
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[5, 2].Text).ApplyCharacterFormat(characterformat);
            // Rows 7 to 14 map in order to the remaining depreciation bookmarks.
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


            // Uses the same row-to-bookmark layout on the second sheet, including skipping row 6
            // and placing row 4 in the 45 bookmark.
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
