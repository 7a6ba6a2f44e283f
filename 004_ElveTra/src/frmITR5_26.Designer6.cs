/*
 * Recalculates dependent figures whenever certain income text boxes change, and fills a Word
 * template from two spreadsheet sheets. The first handler subtracts one adjusted amount from
 * another, works out a tax at 18.5 percent under conditions set by blnAMTApp and the AMT total,
 * and then copies the tax and the adjusted amount into two further boxes, with negatives clamped
 * to zero. The second handler totals two boxes. WordDEP_DCG copies column 2 of each sheet into
 * named bookmarks, applying the caller's character format.
 */
using System;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        private void txtAdjustedUnderSec115JC_TextChanged(System.Object sender, System.EventArgs e)
        {
            // Conversion.Val reads only the leading numeric part of the text and gives 0 for blank
            // text, so an empty box counts as zero. For example, 500000 minus 120000 shows 380000.
            txtAdjustedUnderSec115JCb.Text = Conversions.ToString(Conversion.Val(txtAdjustedUnderSec115JC.Text) - Conversion.Val(txtAdjustedUnderSec115JCa.Text));
            // With blnAMTApp set, only a positive AMT total is needed for a tax to be charged.
            // Otherwise the adjusted amount must also exceed 2,000,000. For example, with the flag
            // off, an adjusted 1,500,000 gives 0 even when the AMT total is positive.
            if (blnAMTApp == true)
            {
                if (Conversion.Val(txtAMTTotal.Text) > 0d)
                {
                    // An adjusted 2,500,000 gives 2,500,000 × 0.185 = 462,500. Math.Round uses
                    // banker's rounding by default, so an exact .5 goes to the nearest even whole
                    // number.
                    txtTaxPayableUnderSec115JC.Text = Conversions.ToString(Math.Round((double)(Conversion.Val(txtAdjustedUnderSec115JC.Text) * 0.185d)));
                }
                else
                {
                    txtTaxPayableUnderSec115JC.Text = Conversions.ToString(0);
                }
            }
            else if (Conversion.Val(txtAdjustedUnderSec115JC.Text) > 2000000d & Conversion.Val(txtAMTTotal.Text) > 0d)
            {
                txtTaxPayableUnderSec115JC.Text = Conversions.ToString(Math.Round((double)(Conversion.Val(txtAdjustedUnderSec115JC.Text) * 0.185d)));
            }
            else
            {
                txtTaxPayableUnderSec115JC.Text = Conversions.ToString(0);
            }

            // Interaction.IIf evaluates both branches and returns an object, which
            // Conversions.ToString then formats. A negative tax can arise in the flagged branch:
            // an adjusted -10,000 with a positive AMT total gives -1,850, and that is shown here
            // as 0.
            txtdeemedIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTaxPayableUnderSec115JC.Text) < 0d, 0, Conversion.Val(txtTaxPayableUnderSec115JC.Text)));
            // This applies the same clamp to the adjusted amount, so the second box never shows a
            // negative value.
            txtDeemedTot115JC.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAdjustedUnderSec115JC.Text) < 0d, 0, Conversion.Val(txtAdjustedUnderSec115JC.Text)));
        }

        private void txtINFRAFAC_POWER_PLNT_TextChanged(System.Object sender, System.EventArgs e)
        {
            // The total is the plain sum of the two parsed values. A blank box adds nothing.
            txtTotSchedule80_IA.Text = Conversions.ToString(Conversion.Val(txtINFRAFAC.Text) + Conversion.Val(txtPOWER.Text));
        }

        // WordDEP_DCG
        private void WordDEP_DCG(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // Each pair of calls moves the cursor to a named bookmark, inserts the text of one
            // cell at that point, and formats the inserted range. Cells are indexed [row, column],
            // and only column 2 is read. Rows 1 to 5 and rows 7 to 14 go to bookmarks, and row 6
            // is skipped. Row 4 goes to the bookmark ending in 45, which lies between the 1c and
            // 1d bookmarks. The ref parameters are only read here and are never reassigned.
            bookmarkNavigator.MoveToBookmark("SchDEP1a");
            bookmarkNavigator.InsertText((string)sprDEP_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP1b");
            bookmarkNavigator.InsertText((string)sprDEP_Sheet1.Cells[2, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP1c");
            bookmarkNavigator.InsertText((string)sprDEP_Sheet1.Cells[3, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("schDEP45");
            bookmarkNavigator.InsertText((string)sprDEP_Sheet1.Cells[4, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP1d");
            bookmarkNavigator.InsertText((string)sprDEP_Sheet1.Cells[5, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP2a");
            bookmarkNavigator.InsertText((string)sprDEP_Sheet1.Cells[7, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP2b");
            bookmarkNavigator.InsertText((string)sprDEP_Sheet1.Cells[8, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP2c");
            bookmarkNavigator.InsertText((string)sprDEP_Sheet1.Cells[9, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP2d");
            bookmarkNavigator.InsertText((string)sprDEP_Sheet1.Cells[10, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP3");
            bookmarkNavigator.InsertText((string)sprDEP_Sheet1.Cells[11, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP4");
            bookmarkNavigator.InsertText((string)sprDEP_Sheet1.Cells[12, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP5");
            bookmarkNavigator.InsertText((string)sprDEP_Sheet1.Cells[13, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP6");
            bookmarkNavigator.InsertText((string)sprDEP_Sheet1.Cells[14, 2].Text).ApplyCharacterFormat(characterformat);
            // The second sheet repeats the same row-to-bookmark layout exactly, using bookmarks
            // prefixed SchDCG. Row 4 again feeds the bookmark ending in 45, and row 6 is again
            // skipped.
            bookmarkNavigator.MoveToBookmark("SchDCG1a");
            bookmarkNavigator.InsertText((string)sprDCG_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG1b");
            bookmarkNavigator.InsertText((string)sprDCG_Sheet1.Cells[2, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG1c");
            bookmarkNavigator.InsertText((string)sprDCG_Sheet1.Cells[3, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG45");
            bookmarkNavigator.InsertText((string)sprDCG_Sheet1.Cells[4, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG1d");
            bookmarkNavigator.InsertText((string)sprDCG_Sheet1.Cells[5, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG2a");
            bookmarkNavigator.InsertText((string)sprDCG_Sheet1.Cells[7, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG2b");
            bookmarkNavigator.InsertText((string)sprDCG_Sheet1.Cells[8, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG2c");
            bookmarkNavigator.InsertText((string)sprDCG_Sheet1.Cells[9, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG2d");
            bookmarkNavigator.InsertText((string)sprDCG_Sheet1.Cells[10, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG3");
            bookmarkNavigator.InsertText((string)sprDCG_Sheet1.Cells[11, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG4");
            bookmarkNavigator.InsertText((string)sprDCG_Sheet1.Cells[12, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG5");
            bookmarkNavigator.InsertText((string)sprDCG_Sheet1.Cells[13, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG6");
            bookmarkNavigator.InsertText((string)sprDCG_Sheet1.Cells[14, 2].Text).ApplyCharacterFormat(characterformat);
        }
    }
}
