/*
 * Fills the capital-gains part of a bookmarked Word template from the form's spreadsheet grids and
 * text boxes. Some figures are summed across the land-and-building sheets' columns. Others are
 * copied one cell at a time from fixed rows of column 4 on the short-term and long-term sheets.
 * Variable-length lists are written into fixed-position tables of the document's first section,
 * which grow by one row per extra sheet row. The caller supplies the open document, a bookmark
 * navigator and one shared character format that is applied to every piece of inserted text.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Parsing;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR2_24 : Form
    {
        /// <summary>
        /// Takes the navigator, format and document by ref but only reads through them and never
        /// reassigns them. Scalar values go in through bookmarks on the navigator, while list data
        /// goes straight into document.Sections[0].Tables by index. Table positions are fixed by
        /// the template: adding rows never changes how many tables there are, so the later indices
        /// stay valid however long the earlier lists grow.
        /// </summary>
        private void WordCG(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // Template7 is reused as the inclusive upper bound of every loop below and j as the
            // loop counter. Both are short, so a sheet whose last index exceeds 32767 makes the
            // checked cast throw OverflowException before its loop starts.
            short Template7, j;
            // Running totals for the land-and-building tables. The same variables are zeroed and
            // reused for the short-term sheet and then for the long-term sheet, so each bookmark
            // block has to read them before they are reset. DeemedTransferCGST2 is only filled on
            // the long-term pass.
            double TotalTransferCGST, TotalConsiCGST, TotalDedCGST, TotalFairCGST, TotalStampDutyCGST, TotalPurchaseCGST, TotalImproveCGST, TotalExpTransferCGST, ToalBooksValueCGST, DeemedTransferCGST, DeemedTransferCGST2;

            //Short-Term Capital Gain Land and Building (Table A)
            TotalTransferCGST = 0;
            TotalConsiCGST = 0;
            TotalDedCGST = 0;
            TotalFairCGST = 0;
            TotalPurchaseCGST = 0;
            TotalImproveCGST = 0;
            TotalStampDutyCGST = 0;
            TotalExpTransferCGST = 0;
            ToalBooksValueCGST = 0;
            DeemedTransferCGST = 0;
            // Last column index of the short-term land sheet. For a sheet of 7 columns this is 6,
            // so the loop below visits columns 4, 5 and 6.
            Template7 = checked((short)(sprSTCGLand_Sheet1.ColumnCount - 1));
            // Columns 0 to 3 are left out of the totals. Only columns from index 4 onward are
            // treated as per-property amounts and summed across.
            for (j = 4; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                // Conversion.Val reads the leading number of the cell text and yields 0 for blank
                // or non-numeric text. For example, cells "1500", "" and "abc" in row 2 add up to
                // 1500.
                TotalTransferCGST = TotalTransferCGST + Conversion.Val(sprSTCGLand_Sheet1.Cells[2, j].Text);
                TotalConsiCGST = TotalConsiCGST + Conversion.Val(sprSTCGLand_Sheet1.Cells[3, j].Text);
                TotalDedCGST = TotalDedCGST + Conversion.Val(sprSTCGLand_Sheet1.Cells[4, j].Text);
                // Row 5 is never read here: the totals come from rows 2 to 4 and 6 to 12, one row
                // per total.
                TotalFairCGST = TotalFairCGST + Conversion.Val(sprSTCGLand_Sheet1.Cells[6, j].Text);
                TotalPurchaseCGST = TotalPurchaseCGST + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, j].Text);
                TotalImproveCGST = TotalImproveCGST + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, j].Text);
                TotalStampDutyCGST = TotalStampDutyCGST + Conversion.Val(sprSTCGLand_Sheet1.Cells[9, j].Text);
                TotalExpTransferCGST = TotalExpTransferCGST + Conversion.Val(sprSTCGLand_Sheet1.Cells[10, j].Text);
                ToalBooksValueCGST = ToalBooksValueCGST + Conversion.Val(sprSTCGLand_Sheet1.Cells[11, j].Text);
                DeemedTransferCGST = DeemedTransferCGST + Conversion.Val(sprSTCGLand_Sheet1.Cells[12, j].Text);
            }
            // Each total is turned into text with double.ToString, which gives no thousands
            // separators. A sum of 1500 is written as "1500" and 1500.5 as "1500.5", and the text
            // is inserted at the bookmark in the shared format.
            bookmarkNavigator.MoveToBookmark("SchCGA1a1");
            bookmarkNavigator.InsertText(TotalTransferCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1a2");
            bookmarkNavigator.InsertText(TotalConsiCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1a3");
            bookmarkNavigator.InsertText(TotalDedCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1b1");
            bookmarkNavigator.InsertText(TotalFairCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1b2");
            bookmarkNavigator.InsertText(TotalPurchaseCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1b3");
            bookmarkNavigator.InsertText(TotalImproveCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1b4");
            bookmarkNavigator.InsertText(TotalStampDutyCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1c");
            bookmarkNavigator.InsertText(TotalExpTransferCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1d");
            bookmarkNavigator.InsertText(ToalBooksValueCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1e");
            bookmarkNavigator.InsertText(DeemedTransferCGST.ToString()).ApplyCharacterFormat(characterformat);

            //Buyer Details
            Template7 = checked((short)(sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1));
            // The bound is the sheet's NonEmptyRowCount minus one. When that count is 0 the bound
            // is -1, so the loop body never runs and the table keeps only its template rows.
            for (j = 0; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                // Document row index is sheet row plus one, so sheet row 0 lands in table row 1,
                // below the single row at index 0.
                int i = checked(j + 1);
                // The table is looked up by its position in the first section on every pass. The
                // index 13 refers to the same table each time because only rows are added, never
                // tables.
                WTable table13 = (WTable)document.Sections[0].Tables[13];
                // A row is appended on every pass except the last. With 3 sheet rows, j runs 0 to
                // 2 and two rows are added. Rows 1, 2 and 3 are then filled, which requires the
                // template to already hold the row at index 1 for the first pass.
                if (j < checked(sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1))
                {
                    // AddRow(true, true) copies the formatting of the existing row and creates its
                    // cells. That is why the cells at the next index already exist when the
                    // following pass writes into them.
                    table13.AddRow(true, true);
                }
                ((WTextBody)table13[i, 0]).AddParagraph().AppendText(checked(j + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table13[i, 1]).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table13[i, 2]).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table13[i, 3]).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table13[i, 4]).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[j, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table13[i, 5]).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[j, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table13[i, 6]).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[j, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table13[i, 7]).AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[j, 8].Text).ApplyCharacterFormat(characterformat);
            }

            //Short-Term Capital Gain on Assets other than Land and Building
            bookmarkNavigator.MoveToBookmark("SchCG2a");
            // The short-term sheet is read only in column 4, at fixed row numbers. Moving a row in
            // that sheet changes which figure lands in which bookmark.
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG2b1");
            // Row 2 of the sheet is skipped between the first bookmark and this one, so it never
            // appears in the document.
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG2b2");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG2b3");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG2b4");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG2c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG2d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);

            //Full Value of Consideration in relation to rights in an unlisted company or shares
            bookmarkNavigator.MoveToBookmark("SchCGA3a");
            // Row 10 is not read. This block takes rows 11 and 12, then jumps to rows 15 to 19.
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4a1a");
            // Rows 13 and 14 are not read before this group.
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[15, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4a1b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4a1c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[17, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4a2");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[18, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4a3");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[19, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4b1");
            // Row 20 is skipped between rows 19 and 21.
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[21, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4b2");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4b3");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[23, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4b4");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[25, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[26, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA4e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[27, 4].Text).ApplyCharacterFormat(characterformat);

            //Deemed Capital Gain U/s 50C
            bookmarkNavigator.MoveToBookmark("SchCGA5a1a");
            // This group reads rows 30 to 34 and 36 to 42. Rows 28, 29 and 35 are not copied.
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[30, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5a1b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[31, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5a1c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[32, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5a2");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[33, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5a3");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[34, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5b1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[36, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5b2");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[37, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5b3");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[38, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5b4");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[39, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[40, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[41, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[42, 4].Text).ApplyCharacterFormat(characterformat);

            //Deemed Capital Gain (Recomputation U/s 50CA)
            if (Operators.CompareString(sprSTCG_Sheet1.Cells[43, 4].Text, "Yes", false) == 0)
            {
                // Operators.CompareString with the third argument false is an exact,
                // case-sensitive comparison that returns 0 on a match. Only "Yes", "No" or "NA" in
                // row 43 picks a bookmark. Text such as "yes", blank or anything else marks none
                // of the three.
                bookmarkNavigator.MoveToBookmark("SchCGA6aYes");
                // The same literal "v" serves as the mark for each of the three choices. Only the
                // bookmark it goes into differs, and its appearance comes from the shared
                // character format.
                bookmarkNavigator.InsertText("v").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(sprSTCG_Sheet1.Cells[43, 4].Text, "No", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchCGA6aNo");
                bookmarkNavigator.InsertText("v").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(sprSTCG_Sheet1.Cells[43, 4].Text, "NA", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchCGA6aNotAPP");
                bookmarkNavigator.InsertText("v").ApplyCharacterFormat(characterformat);
            }
            // Row 44 of the short-term sheet sits between the flag row 43 and the rows 45 to 50
            // below, and it is not copied. This loop draws its rows from a separate grid instead.
            Template7 = checked((short)(sprSTCG1_Sheet1.NonEmptyRowCount - 1));
            for (j = 0; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                // Document row index is sheet row plus two. Table 15 therefore has two rows above
                // the first data row, and the template must hold row 2 for the first pass.
                int i = checked(j + 2);
                // Table 15 follows the same grow-by-one scheme as table 13. It numbers rows from 1
                // in column 0 and copies sheet columns 0 to 4 into document columns 1 to 5.
                WTable table15 = (WTable)document.Sections[0].Tables[15];
                if (j < checked(sprSTCG1_Sheet1.NonEmptyRowCount - 1))
                {
                    table15.AddRow(true, true);
                }
                ((WTextBody)table15[i, 0]).AddParagraph().AppendText(checked(j + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table15[i, 1]).AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[j, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table15[i, 2]).AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table15[i, 3]).AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table15[i, 4]).AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table15[i, 5]).AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchCG6b");
            // These six bookmarks continue the short-term sheet at rows 45 to 50 in column 4,
            // after the table has been filled.
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[45, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6TotAmt");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[46, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[47, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[48, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);

            //Income From Indirect Transfer
            Template7 = checked((short)(sprSTCG2_Sheet1.NonEmptyRowCount - 1));
            // The same scheme applied to the indirect-transfer grid. An empty grid gives a bound
            // of -1 and no rows.
            for (j = 0; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                // The offset of three means table 17 has three rows above its first data row.
                // Sheet row 0 lands in document row 3.
                int i = checked(j + 3);
                // Sheet column 3 is not copied. Document columns 4 to 9 take sheet columns 4 to 9,
                // while columns 1 to 3 take sheet columns 0 to 2.
                WTable table17 = (WTable)document.Sections[0].Tables[17];
                if (j < checked(sprSTCG2_Sheet1.NonEmptyRowCount - 1))
                {
                    table17.AddRow(true, true);
                }
                ((WTextBody)table17[i, 0]).AddParagraph().AppendText(checked(j + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table17[i, 1]).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[j, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table17[i, 2]).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table17[i, 3]).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table17[i, 4]).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table17[i, 5]).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[j, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table17[i, 6]).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[j, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table17[i, 7]).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[j, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table17[i, 8]).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[j, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table17[i, 9]).AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[j, 9].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchCGA9");
            // Text box contents are inserted exactly as typed, with no numeric parsing. A blank
            // box leaves the bookmark with empty text.
            bookmarkNavigator.InsertText(txtTotalCGSTCG.Text).ApplyCharacterFormat(characterformat);

            //Long-Term Capital Gain Land and Building (Table B)
            TotalTransferCGST = 0.0;
            // The accumulators are zeroed again so the long-term totals do not include the
            // short-term sums already written above.
            TotalPurchaseCGST = 0.0;
            TotalConsiCGST = 0.0;
            TotalDedCGST = 0.0;
            TotalFairCGST = 0.0;
            TotalImproveCGST = 0.0;
            TotalStampDutyCGST = 0.0;
            TotalExpTransferCGST = 0.0;
            ToalBooksValueCGST = 0.0;
            DeemedTransferCGST = 0.0;
            DeemedTransferCGST2 = 0.0;
            // Same column rule as the short-term sheet: columns 0 to 3 are excluded and the sum
            // runs from column 4 to the last column.
            var loopTo4 = checked((short)(sprLTCGLand_Sheet1.ColumnCount - 1));
            for (j = 4; j <= loopTo4; j = checked((short)unchecked(j + 1)))
            {
                // Unlike the short-term pass, row 13 is also summed here into DeemedTransferCGST2.
                // Row 5 is again not read.
                TotalTransferCGST = TotalTransferCGST + Conversion.Val(sprLTCGLand_Sheet1.Cells[2, j].Text);
                TotalConsiCGST = TotalConsiCGST + Conversion.Val(sprLTCGLand_Sheet1.Cells[3, j].Text);
                TotalDedCGST = TotalDedCGST + Conversion.Val(sprLTCGLand_Sheet1.Cells[4, j].Text);
                TotalFairCGST = TotalFairCGST + Conversion.Val(sprLTCGLand_Sheet1.Cells[6, j].Text);
                TotalPurchaseCGST = TotalPurchaseCGST + Conversion.Val(sprLTCGLand_Sheet1.Cells[7, j].Text);
                TotalImproveCGST = TotalImproveCGST + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, j].Text);
                TotalStampDutyCGST = TotalStampDutyCGST + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, j].Text);
                TotalExpTransferCGST = TotalExpTransferCGST + Conversion.Val(sprLTCGLand_Sheet1.Cells[10, j].Text);
                ToalBooksValueCGST = ToalBooksValueCGST + Conversion.Val(sprLTCGLand_Sheet1.Cells[11, j].Text);
                DeemedTransferCGST = DeemedTransferCGST + Conversion.Val(sprLTCGLand_Sheet1.Cells[12, j].Text);
                DeemedTransferCGST2 = DeemedTransferCGST2 + Conversion.Val(sprLTCGLand_Sheet1.Cells[13, j].Text);
            }
            bookmarkNavigator.MoveToBookmark("SchCGB1a1");
            bookmarkNavigator.InsertText(TotalTransferCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1a2");
            bookmarkNavigator.InsertText(TotalConsiCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1a3");
            bookmarkNavigator.InsertText(TotalDedCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1b12");
            // The order here differs from the short-term block. The purchase total (row 7) goes to
            // SchCGB1b12 and the fair total (row 6) to SchCGB1b1. The improvement, stamp-duty and
            // transfer-expense totals are then shifted one bookmark letter compared with table A.
            bookmarkNavigator.InsertText(TotalPurchaseCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1b1");
            bookmarkNavigator.InsertText(TotalFairCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1b2");
            bookmarkNavigator.InsertText(TotalImproveCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1b3");
            bookmarkNavigator.InsertText(TotalStampDutyCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1b4");
            bookmarkNavigator.InsertText(TotalExpTransferCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1c");
            bookmarkNavigator.InsertText(ToalBooksValueCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1d");
            bookmarkNavigator.InsertText(DeemedTransferCGST.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1e");
            bookmarkNavigator.InsertText(DeemedTransferCGST2.ToString()).ApplyCharacterFormat(characterformat);

            //Buyer Details
            Template7 = checked((short)(sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1));
            // Long-term buyer grid, filled the same way as the short-term buyer grid.
            for (j = 0; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                // One row sits above the data in table 19, so sheet row 0 goes into document row
                // 1.
                int i = checked(j + 1);
                WTable table19 = (WTable)document.Sections[0].Tables[19];
                if (j < checked(sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1))
                {
                    // Table 19 copies sheet columns 1 to 8 into document columns 1 to 8 and
                    // ignores sheet column 0. The short-term buyer table, by contrast, skips sheet
                    // column 3.
                    table19.AddRow(true, true);
                }
                ((WTextBody)table19[i, 0]).AddParagraph().AppendText(checked(j + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table19[i, 1]).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table19[i, 2]).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table19[i, 3]).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table19[i, 4]).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table19[i, 5]).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[j, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table19[i, 6]).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[j, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table19[i, 7]).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[j, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table19[i, 8]).AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[j, 8].Text).ApplyCharacterFormat(characterformat);
            }

            //Long-Term Capital Gain on Assets other than Land and Building 
            bookmarkNavigator.MoveToBookmark("SchCGB2a");
            // Long-term sheet, column 4 only. Rows 1 and 3 to 9 feed this group, and row 2 is not
            // read.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2b1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2b2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2b3");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2b4");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);

            //Full Value of Consideration in relation to rights in an unlisted company or shares (Table B)
            bookmarkNavigator.MoveToBookmark("SchCGB3a");
            // Row 12 is skipped between rows 11 and 13.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3b1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3b2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3b3");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[15, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3b4");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[17, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[18, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[19, 4].Text).ApplyCharacterFormat(characterformat);

            //Deemed Capital Gain U/s 50C (Table B)
            bookmarkNavigator.MoveToBookmark("SchCGB4D");
            // This group reads rows 31, 33, 34 and 36 to 38. Rows 20 to 30, 32 and 35 of the
            // long-term sheet are not copied anywhere in this method.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[31, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4E");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[33, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4F");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[34, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB5a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[36, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB5b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[37, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB5c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[38, 4].Text).ApplyCharacterFormat(characterformat);

            //Deemed Capital Gain (Recomputation U/s 50CA) (Table B)
            bookmarkNavigator.MoveToBookmark("SchCGB6a1a");
            // Rows 41 to 45 and 47 to 53 feed this block, and rows 39, 40 and 46 are skipped.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[41, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6a1b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[42, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6a1c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[43, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6a2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[44, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6a3");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[45, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6b1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[47, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6b2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[48, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6b3");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6b4");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[51, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[52, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[53, 4].Text).ApplyCharacterFormat(characterformat);

            //Income From Indirect Transfer (Table B)
            bookmarkNavigator.MoveToBookmark("SchCGB7d");
            // Only rows 65, 67 and 68 are read here. Rows 54 to 64 and 66 are not copied.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[65, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[67, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7f");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[68, 4].Text).ApplyCharacterFormat(characterformat);

            //Accured or reveived early on exbinguishment of rights in a company (Table B)
            bookmarkNavigator.MoveToBookmark("SchCGB8a");
            // Rows 70 to 75 map one-to-one onto the letters a to f of this group.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[70, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB8b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[71, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB8c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[72, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB8d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[73, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB8e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[74, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB8f");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[75, 4].Text).ApplyCharacterFormat(characterformat);

            //Full Value of Consideration in case of transfer of shares of co-operative society in contravention of the conditions specified in section 194LBC
            bookmarkNavigator.MoveToBookmark("SchLTCG9a1a");
            // Rows 78 to 82 and 84 to 90 feed this group. Rows 76, 77 and 83 are skipped.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[78, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9a1b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[79, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9a1c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[80, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9a2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[81, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9a3");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[82, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9b1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[84, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9b2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[85, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9b3");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[86, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9b4");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[87, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[88, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[89, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[90, 4].Text).ApplyCharacterFormat(characterformat);

            //Deemed Capital Gain (Recomputation U/s 50CA) (Table B)
            if (Operators.CompareString(sprLTCG_Sheet1.Cells[91, 4].Text, "Yes", false) == 0)
            {
                // Row 91 uses the same exact, case-sensitive "Yes"/"No"/"NA" test as row 43 of the
                // short-term sheet. The not-applicable bookmark here is named SchLTCG10aNA rather
                // than NotAPP.
                bookmarkNavigator.MoveToBookmark("SchLTCG10aYes");
                bookmarkNavigator.InsertText("v").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(sprLTCG_Sheet1.Cells[91, 4].Text, "No", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchLTCG10aNo");
                bookmarkNavigator.InsertText("v").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(sprLTCG_Sheet1.Cells[91, 4].Text, "NA", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchLTCG10aNA");
                bookmarkNavigator.InsertText("v").ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("SchLTCGB12a");
            // These two boxes are parsed with Val and turned back into text. A blank or
            // non-numeric box is therefore written as "0", and "250abc" as "250", unlike the other
            // text boxes, which are copied verbatim.
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCGB12b");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCGB11");
            // Row 95 is written before rows 93 and 94. The order of bookmark writes does not
            // matter because each one targets its own bookmark.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[95, 4].Text).ApplyCharacterFormat(characterformat);

            // Grid feeding table 23, filled with the same grow-by-one scheme and a two-row offset.
            Template7 = checked((short)(sprDeduct7_Sheet1.NonEmptyRowCount - 1));
            for (j = 0; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                // Sheet row 0 goes into document row 2.
                int i = checked(j + 2);
                WTable table23 = (WTable)document.Sections[0].Tables[23];
                if (j < checked(sprDeduct7_Sheet1.NonEmptyRowCount - 1))
                {
                    // Only columns 3 to 8 of table 23 are written. Columns 0 to 2 of each added
                    // row keep whatever the copied row format gives them.
                    table23.AddRow(true, true);
                }
                ((WTextBody)table23[i, 3]).AddParagraph().AppendText(FormatRoman(checked(j + 1), 2)).ApplyCharacterFormat(characterformat);
                ((WTextBody)table23[i, 4]).AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[j, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table23[i, 5]).AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table23[i, 6]).AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table23[i, 7]).AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table23[i, 8]).AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchLTCG10B");
            // Rows 93 and 94, placed after table 23 is filled.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[93, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG10Totamt");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[94, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchLTCGB11a");
            // Rows 96 to 98 finish the long-term sheet. Row 92 is not read.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[96, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCGB11a2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[97, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCGB11b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[98, 4].Text).ApplyCharacterFormat(characterformat);

            // Lower Common Table
            Template7 = checked((short)(sprDeduct8_Sheet1.NonEmptyRowCount - 1));
            // Lower common table, filled with the same pattern. k plays the role that i plays in
            // the other loops.
            for (j = 0; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                // Two rows sit above the data, so sheet row j lands in document row j + 2.
                var k = checked(j + 2);
                WTable table25 = (WTable)document.Sections[0].Tables[25];
                if (j < checked(sprDeduct8_Sheet1.NonEmptyRowCount - 1))
                {
                    // The template must already hold row 2 of table 25. Each pass except the last
                    // appends the row the next pass writes into.
                    table25.AddRow(true, true);
                }
                ((WTextBody)table25[k, 2]).AddParagraph().AppendText(FormatRoman(checked(j + 1), 2)).ApplyCharacterFormat(characterformat);
                ((WTextBody)table25[k, 3]).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[j, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table25[k, 4]).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table25[k, 5]).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[j, 2].Text + " " + sprDeduct8_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table25[k, 6]).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table25[k, 7]).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[j, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table25[k, 8]).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[j, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table25[k, 9]).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[j, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table25[k, 10]).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[j, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table25[k, 11]).AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[j, 9].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchLTCGC");
            // Overall capital-gains total, taken verbatim from its text box.
            bookmarkNavigator.InsertText(txtTotalCG.Text).ApplyCharacterFormat(characterformat);

            //Other financial assets 995(1)(a)(IIc)
            bookmarkNavigator.MoveToBookmark("SchCGc2");
            // Two more text box values copied as typed into the bookmarks for this part.
            bookmarkNavigator.InsertText(txttotVDA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGc3");
            bookmarkNavigator.InsertText(txtCGC3.Text).ApplyCharacterFormat(characterformat);

            //Schedule CG Loss Set Off
            //Deduction Claim 54 and others (i+ii)
            Template7 = checked((short)(sprCGDeduction54_Sheet1.NonEmptyRowCount - 1));
            // Deduction grid for table 28, filled with the same grow-by-one scheme.
            for (j = 0; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                // Two rows sit above the data, so sheet row 0 goes into document row 2.
                int i = checked(j + 2);
                WTable table28 = (WTable)document.Sections[0].Tables[28];
                if (j < checked(sprCGDeduction54_Sheet1.NonEmptyRowCount - 1))
                {
                    // Rows are appended before the cells are written, so at the last pass no row
                    // is added and the row filled is the one appended one pass earlier.
                    table28.AddRow(true, true);
                }
                ((WTextBody)table28[i, 0]).AddParagraph().AppendText(checked(j + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table28[i, 1]).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[j, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table28[i, 2]).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table28[i, 3]).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table28[i, 4]).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table28[i, 8]).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table28[i, 5]).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[j, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table28[i, 6]).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[j, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table28[i, 7]).AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[j, 7].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchCGDed54");
            // The grid's total comes from a text box, not from summing the rows just written.
            bookmarkNavigator.InsertText(txtTotalDeduction54.Text).ApplyCharacterFormat(characterformat);

            //Special rate of Capital Gain (ii)
            Template7 = checked((short)(sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1));
            // Grid for table 29, handled exactly like table 28 with the same column swap.
            for (j = 0; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                int i = checked(j + 2);
                WTable table29 = (WTable)document.Sections[0].Tables[29];
                if (j < checked(sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1))
                {
                    // Same two-row offset and grow-by-one rule as table 28.
                    table29.AddRow(true, true);
                }
                ((WTextBody)table29[i, 0]).AddParagraph().AppendText(checked(j + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table29[i, 1]).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[j, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table29[i, 2]).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table29[i, 3]).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table29[i, 4]).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table29[i, 8]).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table29[i, 5]).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[j, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table29[i, 6]).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[j, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table29[i, 7]).AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[j, 7].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchCGDed54B");
            bookmarkNavigator.InsertText(txtTotalDeduction54B.Text).ApplyCharacterFormat(characterformat);

            //Deduction 54EC (iii)
            Template7 = checked((short)(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1));
            // Grid for table 30. This one has only five written columns: a one-based number in
            // column 0 and sheet columns 0 to 3.
            for (j = 0; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                int i = checked(j + 2);
                WTable table30 = (WTable)document.Sections[0].Tables[30];
                if (j < checked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1))
                {
                    // The template must hold row 2 of table 30. One row is appended per sheet row
                    // after the first.
                    table30.AddRow(true, true);
                }
                ((WTextBody)table30[i, 0]).AddParagraph().AppendText(checked(j + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table30[i, 1]).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[j, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table30[i, 2]).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table30[i, 3]).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table30[i, 4]).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchCGDed54EC");
            // Total for this grid from its own text box, inserted as typed.
            bookmarkNavigator.InsertText(txtTotalDeduction54EC.Text).ApplyCharacterFormat(characterformat);
            //Deduction 54F (iv)
            Template7 = checked((short)(sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1));
            // Grid for table 31, with the same column swap as tables 28 and 29.
            for (j = 0; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                int i = checked(j + 2);
                WTable table31 = (WTable)document.Sections[0].Tables[31];
                if (j < checked(sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1))
                {
                    // Two-row offset; the template row at index 2 receives sheet row 0.
                    table31.AddRow(true, true);
                }
                ((WTextBody)table31[i, 0]).AddParagraph().AppendText(checked(j + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table31[i, 1]).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[j, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table31[i, 2]).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table31[i, 3]).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table31[i, 4]).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table31[i, 8]).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table31[i, 5]).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[j, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table31[i, 6]).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[j, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table31[i, 7]).AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[j, 7].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchCGDed54F");
            bookmarkNavigator.InsertText(txtTotalDeduction54F.Text).ApplyCharacterFormat(characterformat);

            //Deduction Claim 115F and others (v)
            Template7 = checked((short)(sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1));
            // Grid for table 33, laid out like table 30 with a one-based number plus sheet columns
            // 0 to 3.
            for (j = 0; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                int i = checked(j + 2);
                WTable table33 = (WTable)document.Sections[0].Tables[33];
                if (j < checked(sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1))
                {
                    // Same two-row offset and grow-by-one scheme as the other deduction tables.
                    table33.AddRow(true, true);
                }
                ((WTextBody)table33[i, 0]).AddParagraph().AppendText(checked(j + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table33[i, 1]).AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[j, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table33[i, 2]).AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table33[i, 3]).AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table33[i, 4]).AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchCGDed115F");
            bookmarkNavigator.InsertText(txtTotalDeduction115F.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGGTotDed");
            // Grand total of the deduction claims, copied from its text box after the five
            // per-section totals.
            bookmarkNavigator.InsertText(txtTotalDeductClaim.Text).ApplyCharacterFormat(characterformat);

            //Set Off Losses
            Template7 = checked((short)(sprCGSetOffLOsses_Sheet1.NonEmptyRowCount - 1));
            // Set-off grid for table 35. Unlike the other loops, this one never calls AddRow, so
            // the template must already contain a row for every sheet row counted.
            for (j = 0; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                // Four rows sit above the data, so sheet row j lands in document row j + 4. Three
                // sheet rows fill rows 4, 5 and 6.
                int i = checked(j + 4);
                // Only document columns 4 to 12 are written, taking sheet columns 2 to 10. Sheet
                // columns 0 and 1 and document columns 0 to 3 are left as they are in the
                // template.
                WTable table35 = (WTable)document.Sections[0].Tables[35];
                ((WTextBody)table35[i, 4]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table35[i, 5]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table35[i, 6]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table35[i, 7]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[j, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table35[i, 8]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[j, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table35[i, 9]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[j, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table35[i, 10]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[j, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table35[i, 11]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[j, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table35[i, 12]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[j, 10].Text).ApplyCharacterFormat(characterformat);
            }

            //Current year set-off of CG loss
            Template7 = checked((short)(sprSetOffCY_Sheet1.NonEmptyRowCount - 1));
            // Current-year set-off grid for table 37, which does grow by one row per sheet row
            // after the first.
            for (j = 0; j <= Template7; j = checked((short)unchecked(j + 1)))
            {
                // Two rows sit above the data in table 37.
                int i = checked(j + 2);
                WTable table37 = (WTable)document.Sections[0].Tables[37];
                if (j < checked(sprSetOffCY_Sheet1.NonEmptyRowCount - 1))
                {
                    // Document columns 3 to 7 receive sheet columns 1 to 5. Sheet column 0 is not
                    // copied and no row number is written.
                    table37.AddRow(true, true);
                }
                ((WTextBody)table37[i, 3]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table37[i, 4]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table37[i, 5]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table37[i, 6]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table37[i, 7]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[j, 5].Text).ApplyCharacterFormat(characterformat);
            }
        }
    }
}
